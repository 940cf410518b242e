' Sends a fixed amount to each phone number in a list by issuing USSD requests through a serial
' modem, and logs each accepted request to the shahnT table of a local database under the batch
' number in txtEnumSH. lstNumbers and lstStatus are parallel lists kept index for index, and "NA"
' marks a number still to be sent, so a later run skips every row already given a result. Load
' opens the database, finds and checks the modem, picks the next batch number and starts Timer1,
' which polls signal strength. btnRun_Click seeds the statuses, asks for confirmation and calls
' TestNumbers, which calls chargeThisNumber and then AdjTelNum for each pending number and updates
' the counters and time estimates. All modem I/O runs on the UI thread with Thread.Sleep, and the
' form stays responsive only through Application.DoEvents.
Imports System.Threading

Public Class frmDialerTra
    ''' <summary>
    ''' Database wrapper built by Reset; GetNextCode, AdjTelNum and chkIfThisNumberCharge all query
    ''' it, so Reset must run before any of them.
    ''' </summary>
    Dim objData As CData
    Dim objDataTabletemp As DataTable
    Dim objDataBook As DataTable
    Dim CurrIndex As Integer
    Dim CLICODE As String
    ''' <summary>
    ''' Points objData at the database file under the data folder beside the executable; Load calls
    ''' this before GetNextCode.
    ''' </summary>
    Private Sub Reset()
        On Error Resume Next
        objData = New CData(Application.StartupPath & "\data\icharge.ngm")
    End Sub
    ''' <summary>
    ''' Returns one more than the highest batch number already stored, or 1 for an empty table; rows
    ''' are sorted ascending so the last row holds the highest, e.g. stored 1, 2, 7 gives 8.
    ''' </summary>
    Private Function GetNextCode() As Integer
        On Error Resume Next
        objDataTabletemp = objData.QueryDatabase("SELECT distinct enum FROM shahnT order by enum")
        Dim NextCode As Integer
        Dim LastNumRow As Integer
        LastNumRow = objDataTabletemp.Rows.Count - 1
        If LastNumRow >= 0 Then
            NextCode = Val(objDataTabletemp.Rows.Item(LastNumRow).Item("enum")) + 1
        Else
            NextCode = 1
        End If
        GetNextCode = NextCode
    End Function


    ''' <summary>
    ''' Set by Cancel or by a connection error in TestNumbers, and cleared again at the start and
    ''' end of btnRun_Click.
    ''' </summary>
    Private CancelFlag As Boolean
    ''' <summary>
    ''' Latches after the first weak-signal reading so the network-mode switch in the signal
    ''' handlers is sent at most once per form.
    ''' </summary>
    Private Apply2G As Boolean
    ''' <summary>
    ''' 1 only after btnCancel_Click; btnRun_Click resets it to 0 before each run and reads it to
    ''' decide on shutdown.
    ''' </summary>
    Private EndTheRun As Integer = 0
    ''' <summary>
    ''' Tick count taken when TestNumbers starts; elapsed time, speed and remaining time are all
    ''' measured from it.
    ''' </summary>
    Private begainTime As Long
    Private ElapsTimec As Long
    ''' <summary>
    ''' Counts signal readings of 0 or 99 from either signal handler.
    ''' </summary>
    Private Signalerror As Integer
    Private CurrIndexCharges As Integer
    Private msgIndex As Integer
    Private msgStat As String
    Private msgSentNum As String
    Private msgSentD As String
    Private msgSentT As String
    Private msgSrng As String


    ''' <summary>
    ''' Seeds lstStatus with one "NA" per number only when lstStatus is empty, so results from an
    ''' earlier run survive and TestNumbers skips them. The summary counters are reset only in that
    ''' same case.
    ''' </summary>
    Private Sub ClearlstStatus()
        On Error Resume Next
        If lstStatus.Items.Count > 0 Then Exit Sub
        lstStatus.Items.Clear()
        Dim I As Integer = 0
        If lstNumbers.Items.Count > 0 Then
            Do While I <= lstNumbers.Items.Count - 1
                lstStatus.Items.Add("NA")
                I = I + 1
            Loop
        End If
        ChargedCountLabel.Text = "0"
        RemainingCountLabel.Text = "0"
        TotalTransferredLabel.Text = "0"
        RequiredAmountLabel.Text = "0"
    End Sub


    ''' <summary>
    ''' Removes every row whose status is "OK" from both lists and lowers lblCount and
    ''' ChargedCountLabel to match.
    ''' </summary>
    Private Sub ClearNumbersSentB4()
        On Error Resume Next
        Dim I As Integer = 0
        Dim counter As Integer = 0
        If lstStatus.Items.Count > 0 Then
            ' The bound is re-read on each pass because rows are removed inside the loop.
            Do While I <= lstNumbers.Items.Count - 1
                If lstStatus.Items.Item(I) = "OK" Then
                    lstStatus.Items.RemoveAt(I)
                    lstNumbers.Items.RemoveAt(I)
                    lblCount.Text = Val(lblCount.Text) - 1
                    ChargedCountLabel.Text = Val(ChargedCountLabel.Text) - 1
                    I = I - 1
                    counter = counter + 1
                End If
                I = I + 1
            Loop
        End If
        If counter > 0 Then
            txtInfo.Text = "تم شحن وحذف خطوط عددها" _
                           & counter & vbCrLf _
                           & txtInfo.Text
        End If
    End Sub

    ''' <summary>
    ''' Builds a 12-hour clock string, e.g. 15:07:09 gives "03:07:09 PM"; hours 0 to 12 are kept as
    ''' they are, and AM or PM is chosen from the unconverted hour.
    ''' </summary>
    Private Function GettimefromNow() As String
        On Error Resume Next
        Dim TimeText As String
        Dim Hour As Integer = Now.Hour
        If Hour > 12 Then
            Hour = Hour - 12
        End If
        TimeText = Hour.ToString("00") & ":" & Now.Minute.ToString("00") & ":" & Now.Second.ToString("00")
        If Now.Hour >= 12 Then
            TimeText = TimeText & " PM"
        Else
            TimeText = TimeText & " AM"
        End If
        GettimefromNow = TimeText
    End Function

    ''' <summary>
    ''' Records one accepted request as a shahnT row and recomputes the summary labels from the
    ''' counts and the amount now in txtEmony.
    ''' </summary>
    Private Sub AdjTelNum(eeTel As String)
        On Error Resume Next
        Dim SQL As String
        Dim IEmoney As Integer

        IEmoney = Val(txtEmony.Text)
        SQL = "Insert Into shahnT "
        SQL = SQL & "(etime,ckdate,enum,emony,telnum)"
        SQL = SQL + "Values ("
        SQL = SQL & "'" & GettimefromNow() & "', "
        SQL = SQL & "#" & Date.Today & "#, "
        SQL = SQL & " " & Val(txtEnumSH.Text) & " , "
        SQL = SQL & " " & IEmoney & " , "
        ' Single quotes are doubled so a quote inside the number cannot end the SQL string
        ' literal.
        SQL = SQL & "'" & eeTel.Replace("'", "''") & "') "
        objData.DatabaseCommand(SQL)

        ' With lblCount 10, a third success and amount 5: remaining 7, transferred 15, required
        ' 35, and estimated balance is the first balance minus 15.
        ChargedCountLabel.Text = Val(ChargedCountLabel.Text) + 1
        RemainingCountLabel.Text = Val(lblCount.Text) - Val(ChargedCountLabel.Text)
        TotalTransferredLabel.Text = Val(ChargedCountLabel.Text) * IEmoney
        EstimatedBalanceLabel.Text = Val(lblFirstBalance.Text) - Val(TotalTransferredLabel.Text)
        RequiredAmountLabel.Text = Val(RemainingCountLabel.Text) * IEmoney
    End Sub

    ''' <summary>
    ''' Returns the stored amount of the first shahnT row for this number, or 0 when there is none;
    ''' TestNumbers treats any positive result as already charged.
    ''' </summary>
    Private Function chkIfThisNumberCharge(TelNum As String) As Integer
        On Error Resume Next
        Dim SQL As String
        Dim IEmoney As Integer
        SQL = "SELECT emony FROM shahnT where telnum = '" & TelNum.Replace("'", "''") & "' "
        objDataTabletemp = objData.QueryDatabase(SQL)
        If objDataTabletemp.Rows.Count > 0 Then
            IEmoney = objDataTabletemp.Rows.Item(0).Item("emony")
        Else
            IEmoney = 0
        End If
        chkIfThisNumberCharge = IEmoney
    End Function
    ''' <summary>
    ''' Walks the list once from the top and sends each number still marked "NA", stopping early on
    ''' a connection error or after a cancel.
    ''' </summary>
    Private Sub TestNumbers()
        On Error Resume Next
        Dim I As Integer = 0
        Dim EarlierAmount As Integer
        lblTestSpeed.Text = ""
        lblRemTime.Text = ""
        lblFinTime.Text = ""
        Dim msgReply As String
        Dim SpeedInSecs As Long
        Dim SpeedInHours As Long
        Dim RemTimeInSecs As Long


        begainTime = Now.Ticks
        ' The upper bound is re-read on each pass, so it follows any change to the list made
        ' during DoEvents.
        Do Until I > lstNumbers.Items.Count - 1
            ' Rows that already hold a result are skipped, which is what lets a cancelled run be
            ' resumed.
            If lstStatus.Items.Item(I) <> "NA" Then GoTo NextNumber
            lblProgress.Text = "جارى شحن رقم  " & lstNumbers.Items(I)
            Application.DoEvents()

            ' lblConnect is the only channel through which a modem failure reaches this loop.
            If lblConnect.Text = "ERROR" Then
                txtInfo.Text = "مشكلة فى الخط والرصيد" & vbCrLf _
                               & txtInfo.Text
                Application.DoEvents()
                CancelFlag = True
                Exit Sub
            End If
            msgReply = "NA"
            ' With the option checked, a number that already has a shahnT row is copied with its
            ' stored amount into the second pair of lists and is not sent again.
            If chkDontCharge.Checked = True Then
                EarlierAmount = chkIfThisNumberCharge(lstNumbers.Items.Item(I))
                If EarlierAmount > 0 Then
                    lstStatus.Items(I) = "Charged B4"
                    lstNumbers2.Items.Add(lstNumbers.Items.Item(I))
                    lstStatus2.Items.Add(EarlierAmount)
                    GoTo NextNumber
                End If
            End If
            ' Selecting the row in both lists keeps it visible while the blocking request runs.
            CurrIndexCharges = I

            lstStatus.SelectedIndex = I
            lstNumbers.SelectedIndex = I
            msgReply = chargeThisNumber(lstNumbers.Items.Item(I))
            Application.DoEvents()
            lstStatus.Items(I) = msgReply
            ' Any reply other than "NA" or "ERROR", including "UnKhown", is written to the
            ' database and counted as charged.
            If msgReply <> "NA" And msgReply <> "ERROR" Then
                AdjTelNum(lstNumbers.Items.Item(I))
            End If
            ' A cancel seen above ends the run once this number's reply is stored.
            If EndTheRun = 1 Then Exit Do
            Application.DoEvents()
            If lblConnect.Text = "ERROR" Then
                txtInfo.Text = "مشكلة فى الخط والمودم" & vbCrLf _
                               & txtInfo.Text
                CancelFlag = True
                Exit Sub
            End If


            ElapsTimec = Now.Ticks - begainTime
            lblElapsTime.Text = GetTimeElpsFromNum(ElapsTimec)
            If Val(ChargedCountLabel.Text) >= 1 Then
                ' Ticks become seconds here, when converting back below and in GetTimeElpsFromNum.
                ' With 300 s elapsed over 15 charges, SpeedInSecs is 20 and SpeedInHours is
                ' Int(3600 / 20) = 180.
                SpeedInSecs = Int(ElapsTimec / TimeSpan.TicksPerSecond / Val(ChargedCountLabel.Text))
                ' The guard keeps the division from hitting zero when each number takes under a
                ' second; SpeedInHours then keeps its previous value.
                If Not SpeedInSecs < 1 Then _
                    SpeedInHours = Int(3600 / SpeedInSecs)
                lblTestSpeed.Text = SpeedInHours & " /Hr"
                ' With 7 numbers remaining at 20 s each, RemTimeInSecs is 140 and the finish time
                ' is now plus 140 seconds.
                RemTimeInSecs = Val(RemainingCountLabel.Text) * SpeedInSecs
                lblRemTime.Text = GetTimeElpsFromNum(RemTimeInSecs * TimeSpan.TicksPerSecond)
                lblFinTime.Text = DateAdd(DateInterval.Second, RemTimeInSecs, Now).ToString
            End If
NextNumber:
            Application.DoEvents()
            I = I + 1
        Loop
    End Sub

    ''' <summary>
    ''' Converts ticks back to seconds as TestNumbers does; 3725 s format as "01:02:05".
    ''' </summary>
    Private Function GetTimeElpsFromNum(Ticks As Long) As String
        ' Errors are ignored, so a failure part-way leaves the string as built so far.
        On Error Resume Next
        Dim TimeText As String
        Dim Total As Long = Ticks / TimeSpan.TicksPerSecond
        Dim Hours As Integer
        Dim Minutes As Integer
        Dim Seconds As Integer
        Hours = Int(Total / 3600)
        Total = Total - (Hours * 3600)
        Minutes = Int(Total / 60)
        Total = Total - (Minutes * 60)
        ' Whatever is left after removing whole hours and minutes is the seconds.
        Seconds = Total

        TimeText = Hours.ToString("00") & ":" & Minutes.ToString("00") & ":" & Seconds.ToString("00")
        GetTimeElpsFromNum = TimeText
    End Function


    ''' <summary>
    ''' Sends one USSD request for this number and polls the port until the network replies or
    ''' polling gives up. It returns "OK", "ERROR" or "UnKhown".
    ''' </summary>
    Private Function chargeThisNumber(TelNum As String) As String
        On Error Resume Next
        Dim OutCommand As String
        Dim INCommand As String
        Dim i2 As Integer
        Dim Request, Amount As String


        ' The request is refused without touching the modem unless the trimmed number has exactly
        ' 11 characters, publicdic.ChargePass has at least 4 characters and the amount is at least
        ' 1.
        If TelNum.Trim.Length <> 11 Or publicdic.ChargePass.Length < 4 Or Val(txtEmony.Text) < 1 Then
            chargeThisNumber = "ERROR"
            Exit Function
        End If

        ' AT+CUSD=2 cancels any open USSD session so this request starts a new one.
        OutCommand = "AT+CUSD=2"
        ModemPort.WriteLine(OutCommand & vbCr)
        Thread.Sleep(200)

        Amount = Val(txtEmony.Text).ToString


        ' For number 01000000000 and amount 5 the request is "*557*01000000000*5#", sent with data
        ' coding scheme 15.
        Request = "*557*" & _
            TelNum.Trim & "*" & Amount + "#"
        OutCommand = "AT+CUSD=1,""" & Request & """,15"

        ModemPort.WriteLine(OutCommand & vbCr)
        Thread.Sleep(500)
        Application.DoEvents()
ChargingAgain:
        Do
            Application.DoEvents()
            ' Up to 41 reads, each after a pause of txtWaiting2 milliseconds.
            For i2 = 0 To 40
                Thread.Sleep(Val(txtWaiting2.Text))
                INCommand = ModemPort.ReadExisting
                If INCommand.Contains("005700650020006100720065002000700072006F0063006500730073006900") Then
                    chargeThisNumber = "OK"
                    Exit Function
                End If
                ' For this hex-encoded prompt the code answers "1" in the same session and
                ' restarts the Do, which resets the read count; there is no limit on how often
                ' this can repeat.
                If INCommand.Contains("0059006F0075002000610072006500200067006F0069006E006700200074006F0020007400720061006E0073006600650072") Then
                    Request = "1"
                    OutCommand = "AT+CUSD=1,""" & Request & """,15"
                    ModemPort.WriteLine(OutCommand & vbCr)
                    Thread.Sleep(500)
                    GoTo ChargingAgain
                End If

                ' "+CUSD: 0," is a final network reply with no further action expected, so it is
                ' classified against the known fragments and the function returns.
                If INCommand.Contains("+CUSD: 0,") Then
                    If INCommand.Contains("D732282C2F83E0F2F7B83C9FA7DD6750FE") Then
                        chargeThisNumber = "OK"
                    ElseIf INCommand.Contains("We are processing") Then
                        chargeThisNumber = "OK"
                    ElseIf INCommand.Contains("D3B75C9E6781F2EF3A282C2F83DC6F3A28CC66BFEF65") Then
                        txtInfo.Text = "Sorry, you are not allowed to use this service" & vbCrLf _
                                       & txtInfo.Text
                        chargeThisNumber = "ERROR"
                    ElseIf INCommand.Contains("Sorry") Then
                        txtInfo.Text = "Sorry, you are not allowed to use this service" & vbCrLf _
                                       & txtInfo.Text
                        chargeThisNumber = "ERROR"
                    Else
                        chargeThisNumber = "UnKhown"
                    End If
                    Exit Function
                End If
                Application.DoEvents()
            Next
            Exit Do
        Loop
        ' Reached only when no matching reply arrived in 41 reads; it waits txtWaiting
        ' milliseconds more before giving up.
        Thread.Sleep(Val(txtWaiting.Text))
        chargeThisNumber = "UnKhown"
        Exit Function
    End Function

    ''' <summary>
    ''' Looks through Windows Plug and Play devices (WMI Win32_PnPEntity) for names containing the
    ''' expected modem label, takes the port name from each, and stops at the first port that passes
    ''' TryToConnectThisModem.
    ''' </summary>
    Private Sub TryToConnect()
        On Error Resume Next
        Dim Manufacturer As String = ""
        Dim ManufacturerF As String
        Dim nKey As System.Management.ManagementBaseObject
        Dim searcher As New System.Management.ManagementObjectSearcher("root\CIMV2", "SELECT * FROM Win32_PnPEntity")
        Dim Collection As System.Management.ManagementObjectCollection
        Dim NewPort, AllNames As String

        Collection = searcher.Get()
        For Each nKey In Collection
            If CType(nKey.Properties("name").Value, String).Contains("ZTE NMEA Device") Then
                Manufacturer = CType(nKey.Properties("name").Value, String)
                ManufacturerF = Manufacturer
                ' Removing the label, parentheses and spaces leaves the port, e.g. a name ending
                ' "(COM5)" gives "COM5".
                ManufacturerF = ManufacturerF.Replace("ZTE NMEA Device", "")
                ManufacturerF = ManufacturerF.Replace("(", "")
                ManufacturerF = ManufacturerF.Replace(")", "")
                ManufacturerF = ManufacturerF.Replace(" ", "")
                NewPort = ManufacturerF
                If TryToConnectThisModem(NewPort) Then Exit Sub
            End If


        Next


        ' With no modem found, a message is shown and End stops the whole application.
        lblConnect.Text = "Faild"
        MsgBox("قم بتركيب المودم الخاص بكم ورقمة" _
               & vbCrLf & IMStand, vbOKOnly Or vbCritical, "نجم المبيعات")
        End
    End Sub


    ''' <summary>
    ''' Opens the given port and accepts the modem only if its AT+CIMI reply contains the expected
    ''' code and an AT+CGSN reply contains IMStand. Any exception jumps to L1 and returns False.
    ''' </summary>
    Private Function TryToConnectThisModem(Eport As String) As Boolean
        Dim INCommand As String
        Dim i As Integer
        Dim OutSNCommand As String


        On Error GoTo L1


        Dim PortName As String = Eport

        ' Closing first lets PortName be changed, since it cannot be set while the port is open.
        If ModemPort.IsOpen = True Then ModemPort.Close()
        ModemPort.PortName = PortName
        lblPort.Text = PortName
        If ModemPort.IsOpen = False Then
            ModemPort.Open()
        End If

        ModemPort.WriteLine("AT+CIMI" & Chr(13))
        lblConnect.Text = "Connecting ...."
        Application.DoEvents()
        Thread.Sleep(300)
        INCommand = ModemPort.ReadExisting
        If INCommand.Contains("60203") Then
            lblProgress.Text = "Trying To Get IMEI Number >>>>>"
            ModemPort.WriteLine("AT+CGSN" & Chr(13))
            Application.DoEvents()
            Thread.Sleep(150)
            INCommand = ModemPort.ReadExisting
            i = 0
            ' AT+CGSN is repeated every 150 ms until the reply contains IMStand, with at most 8
            ' retries before giving up.
            Do Until INCommand.Contains(IMStand)
                ModemPort.WriteLine("AT+CGSN" & Chr(13))
                Thread.Sleep(150)
                INCommand = ModemPort.ReadExisting
                Application.DoEvents()
                i = i + 1
                If i >= 8 Then GoTo L1
            Loop


            ' AT+CFUN=1 sets full functionality; only after this are the connected state and the
            ' Run button set.
            ModemPort.WriteLine("AT+CFUN=1" & Chr(13))
            Thread.Sleep(500)
            btnReConnect.Text = "متصل"
            lblConnect.Text = "Connected"
            btnReConnect.Enabled = False
            lblIMEI.Text = IMStand
            lblProgress.Text = "OK Listen"
            btnRun.Enabled = True
            Return True
        End If
L1:
        Return False
    End Function

    ''' <summary>
    ''' Resets the modem on the port shown in lblPort with AT+CFUN=1,1, waits about 10.5 seconds (21
    ''' pauses of 500 ms) while pumping the UI, then sets network mode, caller-ID display and
    ''' command echo.
    ''' </summary>
    Private Sub TryToREConnect()
        On Error Resume Next
        Dim INCommand As String
        Dim I As Integer
        lblConnect.Text = "Identifing ...."
        Application.DoEvents()
        If ModemPort.IsOpen = True Then ModemPort.Close()
        ModemPort.PortName = lblPort.Text
        If ModemPort.IsOpen = False Then
            ModemPort.Open()
        End If
        ModemPort.WriteLine("AT+CFUN=1,1" & vbCr)
        For I = 0 To 20
            Application.DoEvents()
            Thread.Sleep(500)
        Next
        ModemPort.WriteLine("AT^SYSCFG=14,0,3FFFFFFF,1,2" & vbCr)
        Thread.Sleep(300)
        ModemPort.WriteLine("AT+CIMI" & vbCr)
        ' The connected state is set without checking the replies, which are read and discarded.
        lblConnect.Text = "Connected"
        Application.DoEvents()
        Thread.Sleep(300)
        INCommand = ModemPort.ReadExisting
        Application.DoEvents()
        Thread.Sleep(300)
        INCommand = ModemPort.ReadExisting
        ModemPort.WriteLine("AT+CLIP=1" & vbCr)
        Thread.Sleep(300)
        ModemPort.WriteLine("ATE1" & vbCr)
        Thread.Sleep(300)
    End Sub

    ''' <summary>
    ''' Parses the number after "RSSI:" in an unsolicited report; Val stops at the first non-digit,
    ''' so trailing lines do not matter.
    ''' </summary>
    Private Sub SetSignalStrenth(Reply As String)
        On Error Resume Next
        Dim StartAt As Integer
        Dim CurSignal As Integer
        If Reply.Length > 0 Then
            StartAt = Reply.IndexOf("RSSI:")
            If StartAt >= 0 Then
                CurSignal = Val(Reply.Substring(StartAt + 5, Reply.Length - 5 - StartAt).Trim)
                ' 0 and 99 mean no usable signal; they show as "00 %" in red and end the handler
                ' before any mode change.
                If CurSignal = 0 Or CurSignal = 99 Then
                    lblSignal.Text = "00 %"
                    lblSignal.BackColor = Color.Red
                    Signalerror += 1
                    txtInfo.Text = "اشارة الشبكة ضعيفة" & vbCrLf _
                                   & txtInfo.Text
                    Application.DoEvents()
                    Exit Sub
                End If
                ' A reading from 1 to 4 sends one network-mode change, and Apply2G stops it from
                ' being sent again.
                If CurSignal >= 1 And CurSignal < 5 And Apply2G = False Then
                    Apply2G = True
                    ModemPort.WriteLine("AT^SYSCFG=13,1,3FFFFFFF,2,4" & vbCr)
                    Thread.Sleep(300)
                End If
                If CurSignal >= 1 And CurSignal < 14 Then
                    lblSignal.BackColor = Color.PaleVioletRed
                End If
                If CurSignal >= 14 And CurSignal < 18 Then
                    lblSignal.BackColor = Color.PaleGreen
                End If
                If CurSignal >= 18 And CurSignal <= 31 Then
                    lblSignal.BackColor = Color.Green
                End If
                ' The percent format multiplies by 100, so a reading of 20 becomes 0.6 and shows
                ' as "60 %"; 31 shows as "93 %".
                lblSignal.Text = Format(CurSignal * 3 / 100, "00 %")
            End If
        End If

        Application.DoEvents()
    End Sub
    ''' <summary>
    ''' Does the same as SetSignalStrenth for an AT+CSQ reply; e.g. "+CSQ: 20,99" gives 20, because
    ''' Val stops at the comma.
    ''' </summary>
    Private Sub SetSignalStrenthCSQ(Reply As String)
        On Error Resume Next
        Dim StartAt As Integer
        Dim CurSignal As Integer
        If Reply.Length > 0 Then
            StartAt = Reply.IndexOf("CSQ:")
            If StartAt >= 0 Then

                CurSignal = Val(Reply.Substring(StartAt + 4, Reply.Length - 4 - StartAt).Trim)
                If CurSignal = 0 Or CurSignal = 99 Then
                    lblSignal.Text = "00 %"
                    lblSignal.BackColor = Color.Red
                    Signalerror += 1
                    txtInfo.Text = "اشارة الشبكة متقطعة" & vbCrLf _
                                   & txtInfo.Text
                    Application.DoEvents()
                    Exit Sub
                End If
                If CurSignal >= 1 And CurSignal < 5 And Apply2G = False Then
                    Apply2G = True
                    ModemPort.WriteLine("AT^SYSCFG=13,1,3FFFFFFF,2,4" & vbCr)
                    Thread.Sleep(300)
                End If
                If CurSignal >= 1 And CurSignal < 14 Then
                    lblSignal.BackColor = Color.PaleVioletRed
                End If
                If CurSignal >= 14 And CurSignal < 18 Then
                    lblSignal.BackColor = Color.PaleGreen
                End If
                If CurSignal >= 18 And CurSignal <= 31 Then
                    lblSignal.BackColor = Color.Green
                End If
                lblSignal.Text = Format(CurSignal * 3 / 100, "00 %")
            End If
        End If
        Application.DoEvents()
    End Sub
    ''' <summary>
    ''' Closing this form brings the main form back.
    ''' </summary>
    Private Sub frmDialerTra_Disposed(sender As Object, e As EventArgs) Handles Me.Disposed
        frmMain.Show()
    End Sub

    ''' <summary>
    ''' Checks that there are numbers and a connected modem, asks for confirmation and runs
    ''' TestNumbers, then restores the buttons whether the run finished or stopped early.
    ''' </summary>
    Private Sub btnRun_Click(sender As Object, e As EventArgs) Handles btnRun.Click
        On Error Resume Next
        Dim Answer As Integer

        If Val(lblCount.Text) <= 0 Then Exit Sub
        ' A reconnect is attempted only when the modem is not connected and no port has been
        ' recorded yet.
        If lblConnect.Text <> "Connected" And lblPort.Text.Length = 0 Then TryToConnect()

        ' btnReConnect is disabled only after a successful connect, so it being enabled means
        ' there is no modem.
        If btnReConnect.Enabled = True Then Exit Sub
        btnCkBalance.Enabled = False
        btnRun.Enabled = False
        ' Signal polling is paused so Timer1_Tick cannot read port data meant for the charging
        ' loop.
        Timer1.Enabled = False
        Application.DoEvents()
        CancelFlag = False
        If lstNumbers.Items.Count > 0 Then ClearlstStatus()
        If CancelFlag = True Then GoTo EndEndp
        Answer = MsgBox("هل تريد تحويل رصيد الى الخطوط المحددة", vbOKCancel Or vbQuestion, "نجم المبيعات")
        If Answer = vbCancel Then
            btnCkBalance.Enabled = True
            btnRun.Enabled = True
            Exit Sub
        End If

        btnCancel.Enabled = True
        txtInfo.Text = "بدا التنفيذ"
        Application.DoEvents()
        txtInfo.Text = "جارى شحن الارقام" & vbCrLf _
                       & txtInfo.Text

        If lblConnect.Text = "ERROR" Then GoTo EndEndp
        If CancelFlag Then GoTo EndEndp

        EndTheRun = 0

        Application.DoEvents()
        TestNumbers()

        ' EndTheRun is set only by Cancel, so a run that stopped on a connection error still
        ' reaches this shutdown check; shutdown also needs the option checked and Timer2 off.
        If chkShutDown.Checked = True And EndTheRun = 0 And Timer2.Enabled = False Then ' Shutdown the Computer
            frmShutdown.Show()
        End If

EndEndp:
        txtInfo.Text = "تم الانتهاء من التنفيذ" & vbCrLf _
                       & txtInfo.Text
        lblProgress.Text = "OK Done"
        Application.DoEvents()
        btnCkBalance.Enabled = True
        btnRun.Enabled = True
        btnCancel.Enabled = False
        CancelFlag = False
    End Sub


    ''' <summary>
    ''' These handlers keep the selection of each parallel list on the same index as its partner.
    ''' </summary>
    Private Sub lstNumbers_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lstNumbers.SelectedIndexChanged
        On Error Resume Next
        If lstStatus.Items.Count <= 0 Then Exit Sub
        If lstNumbers.SelectedIndex < 0 Then Exit Sub
        lstStatus.SelectedIndex = lstNumbers.SelectedIndex
    End Sub

    Private Sub lstStatus_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lstStatus.SelectedIndexChanged
        On Error Resume Next
        If lstStatus.SelectedIndex < 0 Then Exit Sub
        lstNumbers.SelectedIndex = lstStatus.SelectedIndex
    End Sub

    Private Sub btnReConnect_Click(sender As Object, e As EventArgs) Handles btnReConnect.Click
        On Error Resume Next
        TryToConnect()
    End Sub

    ''' <summary>
    ''' Order matters: the database must open before GetNextCode, and TryToConnect ends the
    ''' application when no modem is found.
    ''' </summary>
    Private Sub frmDialerTra_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        On Error Resume Next
        Me.Text = Maintitletxt
        Signalerror = 0
        Reset()
        TryToConnect()
        txtEnumSH.Text = GetNextCode()
        Timer1.Enabled = True
        Apply2G = False
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        On Error Resume Next
        ' Takes effect when TestNumbers next checks EndTheRun, after the current number's request
        ' returns. Run stays disabled until the run under way ends and enables it.
        CancelFlag = True
        EndTheRun = 1
        btnCancel.Enabled = False
    End Sub

    ''' <summary>
    ''' Only backspace (8) and the ASCII digits 48 to 57 pass; for any other key KeyChar is
    ''' overwritten.
    ''' </summary>
    Private Sub txtEmony_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtEmony.KeyPress
        On Error Resume Next
        If Asc(e.KeyChar) = 8 Then Exit Sub
        If Asc(e.KeyChar) < 48 Or Asc(e.KeyChar) > 57 Then e.KeyChar = ""
    End Sub

    Private Sub txtEnumSH_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtEnumSH.KeyPress
        On Error Resume Next
        If Asc(e.KeyChar) = 8 Then Exit Sub
        If Asc(e.KeyChar) < 48 Or Asc(e.KeyChar) > 57 Then e.KeyChar = ""
    End Sub

    ''' <summary>
    ''' Sends a USSD balance query, decodes the reply and updates lblBalance; the first balance read
    ''' is also kept as the base for the estimated-balance label.
    ''' </summary>
    Private Sub btnCkBalance_Click(sender As Object, e As EventArgs) Handles btnCkBalance.Click
        On Error Resume Next
        Dim INCommand As String
        Dim i As Integer
        Dim pos As Integer
        Dim OutCommand As String
        Dim ReplyText As String
        Dim Balance As Double

        If lblConnect.Text <> "Connected" Then
            txtInfo.Text = "مشكلة فى المودم" & vbCrLf _
                           & txtInfo.Text
            Exit Sub
        End If

        Timer1.Enabled = False
        btnCkBalance.Enabled = False
        ' Sets SMS text mode, new-message indications and SIM storage before the query; those
        ' replies are read and discarded.
        ModemPort.WriteLine("AT+CMGF=1" & vbCr)
        Thread.Sleep(100)
        ModemPort.WriteLine("AT+CNMI=1,1,0,0,0" & vbCr)
        Thread.Sleep(100)
        ModemPort.WriteLine("AT+CPMS=""SM""" & vbCr)
        Thread.Sleep(150)
        INCommand = ModemPort.ReadExisting
        Application.DoEvents()
        txtInfo.Text = "جارى الاستعلام عن الرصيد" & vbCrLf _
                       & txtInfo.Text

        Application.DoEvents()


        Dim Request As String = "*888#"
        Dim HexText As String
        Request = Encode7Bit(Request)

        OutCommand = "AT+CUSD=1,""" & Request & """,15"

        ModemPort.WriteLine(OutCommand & vbCr)

        Thread.Sleep(500)
        Application.DoEvents()
        ' Polls up to 101 times at 500 ms intervals, about 50 seconds, stopping at the first reply
        ' that contains the balance phrase.
        For i = 0 To 100
            Thread.Sleep(500)
            INCommand = ModemPort.ReadExisting
            If INCommand.Contains("+CUSD: 0,") Then
                pos = INCommand.IndexOf("+CUSD: 0,")
                ' Skipping 10 characters passes the 9-character "+CUSD: 0," prefix and one more
                ' character before the hex payload.
                INCommand = INCommand.Substring(pos + 10, INCommand.Length - pos - 10).Trim.Trim("o").Trim(vbCrLf).Trim(vbCrLf).Trim
                pos = INCommand.IndexOf(",")
                HexText = INCommand.Substring(0, pos).Trim.Trim("""").Trim(",").Trim("""")

                ' The hex text is turned into bytes and read as big-endian UTF-16.
                Dim bytes As Byte() = StrToByteArray(HexText.Trim("""").Trim(",").Trim(""""))
                ReplyText = System.Text.Encoding.BigEndianUnicode.GetString(bytes)
                If ReplyText.Contains("رصيدك الحالى") Then
                    pos = ReplyText.IndexOf("الحالى")
                    ' The 7 characters after the marker word are read as the number, and Val takes
                    ' the leading numeric part.
                    Balance = Val(ReplyText.Substring(pos + 6, 7).Trim(""""))
                    txtInfo.Text = "تحديث الرصيد" & vbCrLf _
                                   & txtInfo.Text
                    lblBalance.Text = Balance
                    ' lblFirstBalance holds "ND" until the first successful query, so only that
                    ' query sets the base for AdjTelNum's estimates.
                    If lblFirstBalance.Text = "ND" Then
                        lblFirstBalance.Text = lblBalance.Text
                        EstimatedBalanceLabel.Text = lblBalance.Text
                    End If
                    Application.DoEvents()
                    Exit For
                End If
            End If
            Application.DoEvents()
        Next

        Application.DoEvents()
        btnCkBalance.Enabled = True
    End Sub

    ''' <summary>
    ''' Turns itself off first so a slow modem read cannot overlap the next tick; it stays off until
    ''' something enables it again.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        On Error Resume Next
        Timer1.Enabled = False
        Dim INCommand As String = ModemPort.ReadExisting
        ' An unsolicited RSSI report already waiting in the buffer is used instead of sending
        ' AT+CSQ.
        If INCommand.Contains("RSSI:") Then
            SetSignalStrenth(INCommand)
            GoTo EndFinTimer1
        End If
        ModemPort.WriteLine("AT+CSQ" & vbCr)

        Thread.Sleep(100)
        INCommand = ModemPort.ReadExisting
        If INCommand.Contains("CSQ:") Then
            SetSignalStrenthCSQ(INCommand)
        End If
EndFinTimer1:
    End Sub

    Private Sub lstNumbers2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lstNumbers2.SelectedIndexChanged
        On Error Resume Next
        If lstStatus2.Items.Count <= 0 Then Exit Sub
        If lstNumbers2.SelectedIndex < 0 Then Exit Sub
        lstStatus2.SelectedIndex = lstNumbers2.SelectedIndex
    End Sub

    Private Sub lstStatus2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lstStatus2.SelectedIndexChanged
        On Error Resume Next
        If lstStatus2.SelectedIndex < 0 Then Exit Sub
        lstNumbers2.SelectedIndex = lstStatus2.SelectedIndex
    End Sub

    ''' <summary>
    ''' The status row is removed at the selected index before the number, while that index is still
    ''' valid; On Error Resume Next lets the number be removed even when lstStatus has not been
    ''' filled yet.
    ''' </summary>
    Private Sub btnDelOne_Click(sender As Object, e As EventArgs) Handles btnDelOne.Click
        On Error Resume Next
        If lstNumbers.SelectedItems.Count <= 0 Then Exit Sub
        lstStatus.Items.RemoveAt(lstNumbers.SelectedIndex)
        lstNumbers.Items.RemoveAt(lstNumbers.SelectedIndex)
        lblCount.Text = lstNumbers.Items.Count
    End Sub

    ''' <summary>
    ''' Asks for confirmation, then removes every row marked "OK" through ClearNumbersSentB4.
    ''' </summary>
    Private Sub btnDelOK_Click(sender As Object, e As EventArgs) Handles btnDelOK.Click
        On Error Resume Next
        Dim Answer As Integer
        Answer = MsgBox("هل تريد حذف كل الخطوط التى تم الارسال لها بنجاح", vbYesNo Or vbQuestion, "نجم المبيعات")
        If Answer = vbNo Then Exit Sub
        ClearNumbersSentB4()
    End Sub
End Class
