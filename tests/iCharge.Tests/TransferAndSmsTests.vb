Imports iCharge

Public Class TransferTests
    Private Shared Function Transfer(ParamArray Numbers() As String) As frmDialerTra
        Return BehindCheck(iCharge.My.MyProject.Forms.frmDialerTra, Numbers)
    End Function

    <Fact>
    Public Sub T1_ConnectsAndQueriesTheBalance()
        Using Modem As New ModemStandIn(250)
            OnUi(Sub()
                     Dim f = Transfer()
                     Assert.Equal("Connected", f.lblConnect.Text)
                     f.btnCkBalance.PerformClick()
                     Assert.Equal("250", f.lblBalance.Text)
                     Assert.Equal("250", f.lblFirstBalance.Text)
                 End Sub)
        End Using
    End Sub

    <Fact>
    Public Sub T2_T3_RunTransfersToEachNumberAndSkipsThoseChargedBefore()
        Using Modem As New ModemStandIn(250)
            OnUi(Sub()
                     ' This earlier row for the third number, with enum 1 and emony 4, is what
                     ' makes the run skip that number.
                     Db("icharge").DatabaseCommand("insert into shahnT (telnum, enum, emony) values ('01000000003', 1, 4)")
                     Dim f = Transfer("01000000001", "01000000002", "01000000003")
                     f.txtEmony.Text = "3"
                     f.btnRun.PerformClick()
                     ' Trace: three numbers at 3 each. The third is already in shahnT, so it gets
                     ' "Charged B4" and moves to lstNumbers2. Two transfers of 3 give the total of
                     ' 6, and the balance drops from 250 to 244.
                     Assert.Equal({"OK", "OK", "Charged B4"}, Items(f.lstStatus))
                     Assert.Equal({"01000000003"}, Items(f.lstNumbers2))
                     ' Each new row stores emony 3 and enum 2, while the earlier row keeps enum 1,
                     ' so the where clause picks out only this run's two transfers.
                     Assert.Equal({"01000000001|3|2", "01000000002|3|2"}, Db("icharge").QueryDatabase("SELECT telnum, emony, enum FROM shahnT where enum = 2 order by telnum").Rows.Cast(Of DataRow).Select(Function(r) String.Join("|", r.ItemArray)).ToArray)
                     Assert.Equal("2", f.ChargedCountLabel.Text)
                     Assert.Equal("1", f.RemainingCountLabel.Text)
                     Assert.Equal("6", f.TotalTransferredLabel.Text)
                     f.btnCkBalance.PerformClick()
                     Assert.Equal("244", f.lblBalance.Text)

                     ' btnDelOK removes the numbers marked OK and leaves the skipped one.
                     ' btnDelOne then removes the selected number and clears lstStatus along with
                     ' it.
                     f.btnDelOK.PerformClick()
                     Assert.Equal({"01000000003"}, Items(f.lstNumbers))
                     Assert.Equal("1", f.lblCount.Text)
                     f.lstNumbers.SelectedIndex = 0
                     f.btnDelOne.PerformClick()
                     Assert.Empty(f.lstNumbers.Items)
                     Assert.Empty(f.lstStatus.Items)
                 End Sub)
        End Using
    End Sub

    <Fact>
    Public Sub T4_ShutsDownAfterTheRunWhenTicked()
        Using Modem As New ModemStandIn
            OnUi(Sub()
                     ' The log is set up before the form and the run so that the command the run
                     ' issues can be read back from it afterwards.
                     Dim Log = UseShutdownStandIn()
                     Dim f = Transfer("01000000001")
                     f.chkShutDown.Checked = True
                     f.btnRun.PerformClick()
                     Assert.Equal("shutdown -s -t 60", WaitForShutdown(Log))
                 End Sub)
        End Using
    End Sub

    <Fact>
    Public Sub M14_M15_TransferAndSmsScreensOpenWithTheList()
        Using Modem As New ModemStandIn
            OnUi(Sub()
                     publicdic.IMStand = ModemStandIn.Imei
                     publicdic.ChargePass = ModemStandIn.Password
                     Dim Main = Open(iCharge.My.MyProject.Forms.frmMain)
                     Main.lblImEi.Text = ModemStandIn.Imei
                     ' The trailing vbCr submits the typed number, and both screens then open
                     ' holding it. frmMain is hidden while the transfer screen is up, and that
                     ' screen is closed before btnTornetra is tried.
                     Press(Main.txtDail, "01000000001" & vbCr)
                     Main.btnBalanceTra.PerformClick()
                     Dim t = iCharge.My.MyProject.Forms.frmDialerTra
                     Assert.Equal({"01000000001"}, Items(t.lstNumbers))
                     Assert.Equal("Connected", t.lblConnect.Text)
                     Assert.False(Main.Visible)
                     t.Close()
                     Main.btnTornetra.PerformClick()
                     Dim s = iCharge.My.MyProject.Forms.frmSendSmsE
                     Assert.Equal({"01000000001"}, Items(s.lstNumbers))
                     Assert.Equal("1", s.lblCount.Text)
                     Assert.Equal("Connected", s.lblConnect.Text)
                 End Sub)
        End Using
    End Sub
End Class

Public Class SmsTests
    ''' <summary>
    ''' Sender sets TXTp1, TXTp2 and lblAvgWait to the same fixed values for every SmsTests test, so
    ''' runs behave alike across tests.
    ''' </summary>
    Private Shared Function Sender(ParamArray Numbers() As String) As frmSendSmsE
        Dim f = BehindCheck(iCharge.My.MyProject.Forms.frmSendSmsE, Numbers)
        f.TXTp1.Text = "10"
        f.TXTp2.Text = "200"
        f.lblAvgWait.Text = "200"
        Return f
    End Function

    <Fact>
    Public Sub S1_ConnectsToTheHuaweiPortPastADeviceWithNoName()
        Using Modem As New ModemStandIn
            Environment.SetEnvironmentVariable("PNP_DEVICES", ";" & Environment.GetEnvironmentVariable("PNP_DEVICES"))
            OnUi(Sub()
                     Dim f = Sender()
                     Assert.Equal("Connected", f.lblConnect.Text)
                     Assert.Equal(Modem.Port, f.lblPort.Text)
                     Assert.True(f.btnRun.Enabled)
                 End Sub)
        End Using
    End Sub

    <Fact>
    Public Sub S2_SendsLatinArabicAndLongMessagesToEachNumber()
        Using Modem As New ModemStandIn
            OnUi(Sub()
                     Dim f = Sender("01000000001", "01000000002", "01000000003")
                     ' With 2 in txtNumbers, btnDelToNum removes the numbers before the second
                     ' one, leaving the second and third.
                     f.txtNumbers.Text = "2"
                     f.btnDelToNum.PerformClick()
                     Assert.Equal({"01000000002", "01000000003"}, Items(f.lstNumbers))
                     f.chkLang.Checked = False
                     f.txtSMS.Text = "Hello @ 5$"
                     ' "Hello @ 5$" is 10 characters, so with chkLang off the label reads 10 of
                     ' 160 in one part.
                     Assert.Equal("10/160 ( 1 ) ", f.lblSmsLength.Text)
                     f.btnRun.PerformClick()
                     Assert.Equal({"SENT", "SENT"}, Items(f.lstStatus))
                     Assert.Equal("2", f.lblC01.Text)
                     Assert.Equal("0", f.lblC02.Text)

                     Dim Arabic = "عرض خاص على الشحن اليوم"
                     ' Longer is 8 copies of a 25-character phrase, 200 characters in all, which
                     ' is past the 160 shown for one Latin part. Modem.Sent still lists it as a
                     ' single entry holding the whole text.
                     Dim Longer = String.Concat(Enumerable.Repeat("Offer 10 EGP today only. ", 8))
                     ' Removing index 1 leaves only 01000000002, and lblCount is set by hand to 1
                     ' to match.
                     f.lstNumbers.Items.RemoveAt(1)
                     f.lblCount.Text = "1"
                     f.chkLang.Checked = True
                     f.txtSMS.Text = Arabic
                     f.btnRun.PerformClick()
                     f.chkLang.Checked = False
                     f.txtSMS.Text = Longer
                     f.btnRun.PerformClick()
                     ' Sent holds one entry per message in send order: the two from the first run,
                     ' then the Arabic text and the long text to the one remaining number.
                     Assert.Equal({"{""to"": ""01000000002"", ""text"": ""Hello @ 5$""}", "{""to"": ""01000000003"", ""text"": ""Hello @ 5$""}",
                                   "{""to"": ""01000000002"", ""text"": """ & Arabic & """}", "{""to"": ""01000000002"", ""text"": """ & Longer & """}"}, Modem.Sent())
                 End Sub)
        End Using
    End Sub

    <Fact>
    Public Sub S2_AMessageTheNetworkRefusesIsNotCountedAsSent()
        Using Modem As New ModemStandIn(0)
            OnUi(Sub()
                     Dim f = Sender("01000000001")
                     f.txtSMS.Text = "Hi"
                     f.btnRun.PerformClick()
                     Assert.Equal({"ERROR"}, Items(f.lstStatus))
                     Assert.Equal("0", f.lblC01.Text)
                     Assert.Equal("1", f.lblC02.Text)
                     Assert.Empty(Modem.Sent())
                 End Sub)
        End Using
    End Sub

    <Fact>
    Public Sub S3_ShutsDownAfterTheRunWhenTicked()
        Using Modem As New ModemStandIn
            OnUi(Sub()
                     Dim Log = UseShutdownStandIn()
                     Dim f = Sender("01000000001")
                     f.txtSMS.Text = "Hi"
                     f.chkShutDown.Checked = True
                     f.btnRun.PerformClick()
                     Assert.Equal("shutdown -s -t 60", WaitForShutdown(Log))
                 End Sub)
        End Using
    End Sub
End Class

Public Class CancelTests
    ''' <summary>
    ''' Clicks Cancel from a timer once the run shows Number under way, as a user watching it would,
    ''' and presses Run again if that is enabled at once.
    ''' </summary>
    Private Shared Sub CancelUnderWay(ByVal Progress As Label, ByVal Number As String, ByVal Cancel As Button, ByVal Run As Button)
        ' A Windows.Forms.Timer ticks on the UI thread, so the click can land only while the run
        ' hands control back to the message loop. At 20 ms it polls lblProgress often enough to
        ' catch the first number.
        Dim Clicker As New Windows.Forms.Timer With {.Interval = 20}
        AddHandler Clicker.Tick, Sub()
                                     If Progress.Text.Contains(Number) Then
                                         ' Stopping the timer before clicking makes the cancel
                                         ' fire once, even if the click pumps messages and another
                                         ' tick comes due.
                                         Clicker.Stop()
                                         Cancel.PerformClick()
                                         If Run.Enabled Then Run.PerformClick()
                                     End If
                                 End Sub
        Clicker.Start()
    End Sub

    ' The number under way keeps its result and the run stops there. Run stays disabled until the
    ' run has ended, so nothing is sent twice.
    <Fact>
    Public Sub CancelStopsTheChargeTransferAndSmsRuns()
        Using Modem As New ModemStandIn
            OnUi(Sub()
                     Dim d = BehindCheck(iCharge.My.MyProject.Forms.frmDialer, "01000000001", "01000000002")
                     d.txtEmony.Text = "5"
                     ' The timer is armed before Run is clicked because PerformClick returns only
                     ' when the run has ended, after which the statuses are asserted.
                     CancelUnderWay(d.lblProgress, "01000000001", d.btnCancel, d.btnRun)
                     d.btnRun.PerformClick()
                     ' Cancel lands while the first number is under way, so that number completes
                     ' with OK and the second is marked NA without being tried.
                     Assert.Equal({"OK", "NA"}, Items(d.lstStatus))
                     d.Close()

                     Dim t = BehindCheck(iCharge.My.MyProject.Forms.frmDialerTra, "01000000003", "01000000004")
                     t.txtEmony.Text = "3"
                     CancelUnderWay(t.lblProgress, "01000000003", t.btnCancel, t.btnRun)
                     t.btnRun.PerformClick()
                     Assert.Equal({"OK", "NA"}, Items(t.lstStatus))
                     t.Close()

                     Dim s = BehindCheck(iCharge.My.MyProject.Forms.frmSendSmsE, "01000000005", "01000000006")
                     s.txtSMS.Text = "Hi"
                     CancelUnderWay(s.lblProgress, "01000000005", s.btnCancel, s.btnRun)
                     s.btnRun.PerformClick()
                     Assert.Equal({"SENT", "NA"}, Items(s.lstStatus))
                     ' shahnT holds only the two numbers that finished before Cancel, since NA
                     ' numbers leave no row. Sent likewise holds only the first SMS.
                     Assert.Equal({"01000000001", "01000000003"}, Db("icharge").QueryDatabase("SELECT telnum FROM shahnT order by telnum").Rows.Cast(Of DataRow).Select(Function(r) r(0).ToString).ToArray)
                     Assert.Equal({"{""to"": ""01000000005"", ""text"": ""Hi""}"}, Modem.Sent())
                 End Sub)
        End Using
    End Sub
End Class
