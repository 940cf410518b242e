' Sends one text message through a serial GSM modem to every number in lstNumbers and records each
' result in the parallel lstStatus list. When the form loads, it finds the modem's port with a WMI
' device query and checks the modem's replies before it enables btnRun. A run clears the SIM
' message store and switches the modem to PDU mode. Then, for each number still marked NA, it
' builds one or more PDUs from txtSMS, writes them with AT+CMGS and looks for ERROR in the reply.
' The sent and remaining counters and the speed labels are updated after each number, and
' btnCancel stops the loop through a flag that the loop sees during DoEvents.
Imports System.Threading
Imports System.Text
Imports System.Data.OleDb.OleDbDataAdapter
Imports System.Data.OleDb.OleDbCommand
Imports System.Data.OleDb.OleDbDataReader
Imports System.Data.OleDb.OleDbConnection
Imports System.Data.OleDb.OleDbParameter
Imports System.Management


Public Class frmSendSmsE
    Dim objDataTabletemp As DataTable
    Dim objDataBook As DataTable
    Dim CurrIndex As Integer

    Dim CLICODE As String
    ''' <summary>
    ''' CancelFlag is reset at the start and end of each run, while EndTheRun stays 1 after a cancel
    ''' so btnRun_Click can skip the shutdown form.
    ''' </summary>
    Dim CancelFlag As Boolean
    Dim EndTheRun As Integer = 0

    ''' <summary>
    ''' Tick count when sending starts, the base for the elapsed time and speed figures.
    ''' </summary>
    Dim begainTime As Long
    Dim ElapsTimec As Long

    ''' <summary>
    ''' Characters per part used by the length counter: 70 for UCS2 text, 160 for the default
    ''' alphabet.
    ''' </summary>
    Dim SmsMaxLength As Integer
    ''' <summary>
    ''' Cleared before each number and set by SendPDU when any part gets an ERROR reply.
    ''' </summary>
    Dim SendFailed As Boolean

    Dim msgIndex As Integer
    ''' <summary>
    ''' Integer coding scheme chosen by SendSMS and passed to GetPDU, separate from the unused enum
    ''' field DataCodingScheme.
    ''' </summary>
    Dim DataCodingSchem As Integer


    Dim msgStat As String
    Dim msgSentNum As String
    Dim msgSentD As String
    Dim msgSentT As String
    Dim msgSrng As String
    Dim SMSObject As Object
    Dim DataCodingScheme As SMS.Encoder.SMS.ENUM_TP_DCS
    Dim ValidPeriod As SMS.Encoder.SMS.ENUM_TP_VPF
    Dim PDUCodes As String()

    ''' <summary>
    ''' Builds a 12-hour clock string from the current time. For example, 15:04:09 gives "03:04:09
    ''' PM", and noon stays 12 with PM.
    ''' </summary>
    Private Function GettimefromNow() As String
        On Error Resume Next
        Dim TimeText As String
        Dim Hour As Integer
        Hour = Now.Hour
        If Hour > 12 Then Hour = Hour - 12
        TimeText = Hour.ToString("00") & ":" & Now.Minute.ToString("00") & ":" & Now.Second.ToString("00")
        If Now.Hour >= 12 Then
            TimeText = TimeText & " " & "PM"
        Else
            TimeText = TimeText & " " & "AM"
        End If
        Return TimeText
    End Function

    ''' <summary>
    ''' Puts the modem in text mode and selects SIM storage, then deletes storage slots 0 to 30 one
    ''' by one. With the 200 ms pauses, this takes more than six seconds before any message is sent.
    ''' </summary>
    Private Sub cLEARaLLSMS()
        SP1.WriteLine("AT+CMGF=1" & vbCr)
        Thread.Sleep(150)
        txtInfo.Text = "جارى مسح الرسائل" & vbCrLf & txtInfo.Text : Application.DoEvents()
        SP1.WriteLine("AT+CNMI=1,1,0,0,0" & vbCr)
        Thread.Sleep(150)
        Application.DoEvents()
        SP1.WriteLine("AT+CPMS=""SM""" & vbCr)
        Thread.Sleep(200)

        For k As Integer = 0 To 30
            SP1.WriteLine("AT+CMGD=" & k.ToString & vbCr)
            Thread.Sleep(200)
            Application.DoEvents()
        Next

    End Sub

    ''' <summary>
    ''' Walks lstNumbers by index and sends only to entries whose status is NA, so each status item
    ''' must sit at the same index as its number.
    ''' </summary>
    Private Sub TestNumbers()
        On Error Resume Next
        Dim msgi As Integer = 0
        lblTestSpeed.Text = ""
        lblRemTime.Text = ""
        lblFinTime.Text = ""

        Dim SpeedInHours As Long
        Dim SpeedInSecs As Long

        If Not SP1.IsOpen Then SP1.Open()
        SP1.ReadExisting()

        ' PDU mode is needed because cLEARaLLSMS left the modem in text mode, and SendPDU writes
        ' hex PDUs.
        SP1.WriteLine("AT+CMGF=0" & vbCr)
        Thread.Sleep(500)

        begainTime = Now.Ticks
        Do While msgi <= lstNumbers.Items.Count - 1
            lblProgress.Text = "جارى الارسال الى  " & lstNumbers.Items.Item(msgi)
            Application.DoEvents()

            ' The connection label is checked before and after each number, and "ERROR" there ends
            ' the run at once.
            If lblConnect.Text = "ERROR" Then
                txtInfo.Text = "مشكلة فى المودم " & vbCrLf & txtInfo.Text
                CancelFlag = True
                Exit Sub
            End If

            If Not lstStatus.Items.Item(msgi) = "NA" Then GoTo ENDTHIS

            chargeThisNumber(lstNumbers.Items.Item(msgi))
            lstStatus.Items.Item(msgi) = If(SendFailed, "ERROR", "SENT")
            ' Cancel is seen here through DoEvents. The run ends once the current number is marked.
            If EndTheRun = 1 Then Exit Do

ENDTHIS:
            If lblConnect.Text = "ERROR" Then
                txtInfo.Text = "مشكلة فى المودم" & vbCrLf & txtInfo.Text
                CancelFlag = True
                Exit Sub
            End If
            ElapsTimec = Now.Ticks - begainTime
            lblElapsTime.Text = GetTimeElpsFromNum(ElapsTimec)
            ' With nothing sent yet, the division is skipped and the speed labels are left as they
            ' are.
            If Val(lblC01.Text) < 1 Then GoTo NextStep

            ' Whole seconds per sent message, from the elapsed time and the sent count. For
            ' example, 120 s over 10 sent gives 12 s, so 3600/12 = 300 /Hr. With 50 remaining,
            ' that is 600 s, shown as 00:10:00.
            SpeedInSecs = Int(ElapsTimec / TimeSpan.TicksPerSecond / Val(lblC01.Text))
            If SpeedInSecs >= 1 Then SpeedInHours = Int(3600 / SpeedInSecs)

            lblTestSpeed.Text = SpeedInHours & " /Hr"
            Dim RemTimeInSecs As Long = Val(lblC02.Text) * SpeedInSecs
            lblRemTime.Text = GetTimeElpsFromNum(RemTimeInSecs * TimeSpan.TicksPerSecond)

            lblFinTime.Text = DateAdd(DateInterval.Second, RemTimeInSecs, Now).ToString

NextStep:
            Application.DoEvents()
            msgi = msgi + 1
        Loop
    End Sub

    ''' <summary>
    ''' Splits a tick count into whole hours, minutes and seconds. For example, 3725 seconds gives
    ''' 01:02:05. Hours go past 24 without wrapping.
    ''' </summary>
    Private Function GetTimeElpsFromNum(ByVal Ticks As Long) As String
        On Error Resume Next
        Dim TimeText As String
        Dim Seconds, Minutes, Hours As Integer
        Dim Total As Long
        Total = Ticks / TimeSpan.TicksPerSecond
        Hours = Int(Total / 3600)
        Total = Total - (Hours * 3600)
        Minutes = Int(Total / 60)
        Total = Total - (Minutes * 60)
        Seconds = Total
        TimeText = Hours.ToString("00") & ":" & Minutes.ToString("00") & ":" & Seconds.ToString("00")
        Return TimeText
    End Function

    Private Sub chargeThisNumber(ByVal TelNum As String)
        On Error Resume Next
        ' TXTp1 holds a pause in milliseconds before each number.
        Thread.Sleep(Val(TXTp1.Text))

        SendFailed = False
        SendSMS(txtSMS.Text.Trim, TelNum)
        ' A message the modem refused is not counted as sent.
        If Not SendFailed Then lblC01.Text = Val(lblC01.Text) + 1
        ' Remaining equals the list total in lblCount minus the sent count, so failed numbers stay
        ' in the remaining figure.
        lblC02.Text = Val(lblCount.Text) - Val(lblC01.Text)
        Application.DoEvents()
    End Sub

    Private Sub SendSMS(ByVal SMStxt As String, ByVal numb As String)



        ' 8 and 0 are the GSM data coding scheme values for UCS2 and for the default alphabet.
        If chkLang.Checked Then

            DataCodingSchem = 8

        Else

            DataCodingSchem = 0

        End If

        SendSMSPDU(numb)

        Application.DoEvents()
    End Sub
    Private Sub SendSMSPDU(ByVal numb As String)



        ' The text is read from txtSMS directly. The message has no status report request, maximum
        ' validity and message reference 0.
        PDUCodes = GetPDU("+20112008000", numb, DataCodingSchem, SMS.Encoder.SMS.ENUM_TP_VALID_PERIOD.Maximum, 0, False, txtSMS.Text)

        Application.DoEvents()
        Dim i As Integer
        For i = 0 To PDUCodes.Length - 1
            ' AT+CMGS takes the PDU length in octets without the service-centre part, whose octet
            ' count is the first hex byte. For example, a 60-character PDU starting "07" gives (60
            ' - 14 - 2) / 2 = 22.
            SendPDU(PDUCodes(i), (PDUCodes(i).Length - (Val("&H" & Mid(PDUCodes(i), 1, 2))) * 2 - 2) / 2)
            Application.DoEvents()
        Next
    End Sub

    Private Function GetPDU(ByVal ServiceCenterNumber As String, ByVal DestNumber As String, _
     ByVal DataCodingScheme As SMS.Encoder.SMS.ENUM_TP_DCS, _
     ByVal ValidPeriod As SMS.Encoder.SMS.ENUM_TP_VALID_PERIOD, _
     ByVal MsgReference As Integer, ByVal StatusReport As Boolean, ByVal UserData As String) As String()

        ' SMSObject is late-bound, so a concatenated-message object can replace the plain one
        ' while using the same property names.
        SMSObject = New SMS.Encoder.SMS
        ' ======= Check the type of the used data coding scheme (character set)... >>> >>> >>>

        ' ------- Default alphabet (Latin one, character set does not support Arabic characters)...
        Dim Concatenated As Integer
        Select Case DataCodingScheme
            Case SMS.Encoder.SMS.ENUM_TP_DCS.DefaultAlphabet

                ' Above 160 default-alphabet characters, or 70 UCS2 characters, the text goes as a
                ' concatenated message. Otherwise Concatenated stays 0 and one PDU is built.
                If txtSMS.TextLength > 160 Then
                    ' ------- Concatenated SMS...
                    SMSObject = New SMS.Encoder.ConcatenatedShortMessage
                    Concatenated = 1
                End If

                ' ------- UCS2 (character set does support Arabic characters and almost every language character)...
            Case SMS.Encoder.SMS.ENUM_TP_DCS.UCS2

                If txtSMS.TextLength > 70 Then
                    ' ------- Concatenated SMS...
                    SMSObject = New SMS.Encoder.ConcatenatedShortMessage
                    Concatenated = 1
                End If
        End Select

        ' ======= Setup the new SMS object properties... >>> >>> >>>

        With SMSObject

            ' ------- Service Center Number...
            .ServiceCenterNumber = ServiceCenterNumber

            ' ------- Status Report Request Indicator...
            If StatusReport = True Then

                ' -- Request...
                .TP_Status_Report_Request = SMS.Encoder.SMS.ENUM_TP_SRI.Request_SMS_Report
            Else

                ' -- No request...
                .TP_Status_Report_Request = SMS.Encoder.SMS.ENUM_TP_SRI.No_SMS_Report
            End If

            ' ------- Destination Mobile Number...
            .TP_Destination_Address = DestNumber

            ' ------- Data coding scheme...
            .TP_Data_Coding_Scheme = DataCodingScheme

            ' ------- Message Reference number...
            .TP_Message_Reference = 0

            ' ------- Validity Period format and value...
            .TP_Validity_Period = ValidPeriod

            ' ------- User Data (Text to be sent)...
            .TP_User_Data = UserData
        End With

        ' ======= Get the PDU codes of the current SMS...


        Dim PDUCodes As String()

        ' A single message gives one PDU from GetSMSPDUCode, and a concatenated one gives an array
        ' with one PDU per part. This local array hides the field of the same name, and SendSMSPDU
        ' stores the result in that field.
        If Concatenated = 0 Then
            ReDim PDUCodes(0)
            PDUCodes(0) = SMSObject.GetSMSPDUCode()
        Else
            PDUCodes = SMSObject.GetEMSPDUCode()
        End If

        Return PDUCodes
    End Function
    ''' <summary>
    ''' Sends the length command and waits TXTp2 ms for the modem's prompt. It then writes the PDU
    ''' ended by Ctrl-Z (character 26) and waits lblAvgWait ms before reading.
    ''' </summary>
    Private Sub SendPDU(ByVal SMSPDu As String, ByVal ELength As Integer)

        Dim XX As String = "AT+CMGS=" & ELength
        SP1.WriteLine(XX & vbCr)

        Thread.Sleep(Val(TXTp2.Text))

        Application.DoEvents()

        XX = SMSPDu
        SP1.WriteLine(XX & Chr(26))

        Thread.Sleep(Val(lblAvgWait.Text))
        Application.DoEvents()
        ' An error reply (no credit, no network) marks the message as not sent.
        XX = SP1.ReadExisting
        ' Any reply without ERROR counts as success, including an empty one read before the modem
        ' answered.
        If XX.Contains("ERROR") Then SendFailed = True

    End Sub
    ''' <summary>
    ''' Tries each device whose name contains the fixed interface text and stops at the first port
    ''' that passes TryToConnectThisModem.
    ''' </summary>
    Private Sub TryToConnect()
        Dim usedk As String = ""
        Dim myPort As System.Management.ManagementObjectCollection
        Dim PS As String
        Dim monkey As String
        Dim searcher As New System.Management.ManagementObjectSearcher( _
            "root\CIMV2", "SELECT * FROM Win32_PnPEntity")
        myPort = searcher.Get()

        Dim queryObj As ManagementObject
        For Each queryObj In myPort
            ' The port name is taken from the device name by removing the fixed text, the brackets
            ' and the spaces. For example, "... Interface (COM5)" becomes "COM5".
            ' InStr takes a device with no name as "".
            If InStr(CStr(queryObj.Properties("name").Value), "HUAWEI Mobile Connect - 3G PC UI Interface") > 0 Then

                usedk = CStr(queryObj.Properties("name").Value)
                PS = usedk
                PS = PS.Replace("HUAWEI Mobile Connect - 3G PC UI Interface", "")
                PS = PS.Replace("(", "")
                PS = PS.Replace(")", "")
                PS = PS.Replace(" ", "")
                monkey = PS
                If TryToConnectThisModem(monkey) Then Exit Sub

            End If

        Next

        ' If no device passed, End closes the whole application after the message box.
        lblConnect.Text = "Faild"
        MsgBox("قم بتركيب المودم الخاص بكم ورقمة" & vbCrLf & (publicdic.IMStand), MsgBoxStyle.Critical, "نجم المبيعات")
        End
    End Sub

    ''' <summary>
    ''' Returns True only when the AT+CIMI reply contains "60203" and an AT+CGSN reply contains
    ''' publicdic.IMStand. Any error or failed check jumps to L1 and returns the default False.
    ''' </summary>
    Private Function TryToConnectThisModem(ByVal Eport As String) As Boolean
        On Error GoTo L1
        Dim TTY As String = Eport
        ' The port is closed first so that PortName can be changed.
        If SP1.IsOpen Then SP1.Close()

        SP1.PortName = TTY
        lblPort.Text = TTY
        If Not SP1.IsOpen Then SP1.Open()

        SP1.WriteLine("AT+CIMI" & vbCr)
        lblConnect.Text = "Connecting ...."

        Application.DoEvents()
        Thread.Sleep(300)

        Dim mk As String = SP1.ReadExisting
        If mk.Contains("60203") Then
            lblProgress.Text = "Trying To Get IMEI Number >>>>>"

            SP1.WriteLine("AT+CGSN" & vbCr)
            Application.DoEvents()
            Thread.Sleep(150)

            mk = SP1.ReadExisting
            ' One first read is followed by up to eight more AT+CGSN attempts, 150 ms apart,
            ' before giving up.
            Dim countf As Integer = 0
            Do While mk.Contains(publicdic.IMStand) = False
                SP1.WriteLine("AT+CGSN" & vbCr)
                Thread.Sleep(150)
                mk = SP1.ReadExisting
                Application.DoEvents()
                countf = countf + 1
                If countf >= 8 Then GoTo L1
            Loop
            btnReConnect.Text = "متصل"
            lblConnect.Text = "Connected"
            ' Disabling btnReConnect marks the modem as connected, and btnRun_Click reads that
            ' state.
            btnReConnect.Enabled = False
            lblIMEI.Text = publicdic.IMStand
            lblProgress.Text = "OK Listen"

            btnRun.Enabled = True

            Return True

        End If
L1:

    End Function
    ''' <summary>
    ''' Adds one "NA" per number so that every entry is sent again, and resets both counters.
    ''' </summary>
    Private Sub ClearlstStatus()
        On Error Resume Next
        lstStatus.Items.Clear()
        Dim ch As Integer = 0
        If lstNumbers.Items.Count > 0 Then
            Do While ch <= lstNumbers.Items.Count - 1
                lstStatus.Items.Add("NA")
                ch = ch + 1

            Loop
        End If
        lblC01.Text = "0"
        lblC02.Text = "0"

    End Sub
    Private Sub btnRun_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRun.Click
        On Error Resume Next

        ' A run needs a positive count in lblCount.
        If Val(lblCount.Text) <= 0 Then Exit Sub

        ' Connection is tried here only when it isn't marked Connected and no port has been set.
        If Not lblConnect.Text = "Connected" And lblPort.Text.Length = 0 Then TryToConnect()

        If btnReConnect.Enabled = True Then Exit Sub

        btnRun.Enabled = False

        ' The SIM store is cleared before the confirmation prompt, so it is cleared even if the
        ' user then cancels.
        cLEARaLLSMS()
        Application.DoEvents()
        CancelFlag = False
        If lstNumbers.Items.Count > 0 Then ClearlstStatus()
        If CancelFlag Then GoTo EndStep






        Dim Answer As Integer = MsgBox("هل تريد ارسال الرسالة الى الخطوط المحددة", MsgBoxStyle.OkCancel + MsgBoxStyle.Question, "نجم المبيعات")
        If Answer = MsgBoxResult.Cancel Then
            btnRun.Enabled = True
            Exit Sub
        End If


        btnCancel.Enabled = True

        txtInfo.Text = "بدا التنفيذ"

        Application.DoEvents()
        txtInfo.Text = "جارى الارسال" & vbCrLf & txtInfo.Text

        If lblConnect.Text = "ERROR" Then GoTo EndStep
        If CancelFlag Then GoTo EndStep
        EndTheRun = 0
        Application.DoEvents()
        TestNumbers()
        ' The shutdown form opens only when the run was not cancelled.
        If chkShutDown.Checked = True And EndTheRun = 0 Then frmShutdown.Show()

EndStep:
        txtInfo.Text = "تم الانتهاء من التنفيذ" & vbCrLf & txtInfo.Text
        lblProgress.Text = "OK Done"
        Application.DoEvents()
        btnRun.Enabled = True
        btnCancel.Enabled = False
        CancelFlag = False


    End Sub

    Private Sub lstNumbers_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstNumbers.SelectedIndexChanged
        ' lstStatus is empty until the first run, so syncing is skipped until then.
        If lstStatus.Items.Count <= 0 Then Exit Sub
        If lstNumbers.SelectedIndex < 0 Then Exit Sub
        lstStatus.SelectedIndex = lstNumbers.SelectedIndex
    End Sub

    Private Sub lstStatus_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstStatus.SelectedIndexChanged
        If lstStatus.SelectedIndex < 0 Then Exit Sub

        ' Keeps the number selected at the same index as its status.
        lstNumbers.SelectedIndex = lstStatus.SelectedIndex
    End Sub

    Private Sub btnReConnect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReConnect.Click
        On Error Resume Next
        TryToConnect()

    End Sub

    Private Sub frmSendSmsE_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        On Error Resume Next
        TryToConnect()

        ' 70 is the UCS2 part length the counter uses until chkLang changes it.
        SmsMaxLength = 70
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        On Error Resume Next
        CancelFlag = True
        ' Setting EndTheRun makes TestNumbers leave after marking the current number.
        EndTheRun = 1
        btnCancel.Enabled = False
    End Sub

    Private Sub btnEnd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEnd.Click

        End
    End Sub

    Private Sub txtSMS_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSMS.TextChanged
        On Error Resume Next
        Dim Parts As Integer

        ' A text of up to one limit is one part, and each further limit or part of it adds one. For
        ' example, 70 characters with a limit of 70 shows "70/70 ( 1 )" and 71 shows "71/140 ( 2 )".
        Parts = Int(Math.Max(txtSMS.Text.Length - 1, 0) / SmsMaxLength) + 1


        lblSmsLength.Text = txtSMS.Text.Length.ToString & "/" & (Parts * SmsMaxLength).ToString & " ( " & Parts.ToString & " ) "
    End Sub

    Private Sub chkLang_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkLang.CheckedChanged
        On Error Resume Next
        If chkLang.Checked Then

            SmsMaxLength = 70


        Else
            ' For example, 161 characters at 160 per part shows "161/320 ( 2 )".
            SmsMaxLength = 160


        End If
        ' Refreshes the length counter with the new part size.
        txtSMS_TextChanged(sender, e)
    End Sub

    Private Sub btnDelToNum_Click(sender As System.Object, e As System.EventArgs) Handles btnDelToNum.Click
        If Val(txtNumbers.Text) <= 0 Then Exit Sub
        ' Removes numbers from the top until lblCount is no larger than txtNumbers. For example,
        ' 500 numbers with 300 entered removes the first 200.
        Do While Not Val(lblCount.Text) <= Val(txtNumbers.Text)
            lstNumbers.Items.RemoveAt(0)
            lblCount.Text = lstNumbers.Items.Count
        Loop
    End Sub
End Class
