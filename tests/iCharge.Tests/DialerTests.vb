Imports iCharge

Public Class DialerTests
    ''' <summary>
    ''' Goes through BehindCheck, which sets publicdic's IMEI and password to ModemStandIn's values
    ''' and fills lstNumbers and lblCount, so each test starts past the licence check with the
    ''' numbers given.
    ''' </summary>
    Private Shared Function Dialer(ParamArray Numbers() As String) As frmDialer
        Return BehindCheck(iCharge.My.MyProject.Forms.frmDialer, Numbers)
    End Function

    ''' <summary>
    ''' Joins each row's column values with "|", so a telnum, emony, enum row reads
    ''' "01000000001|5|1" and a whole query result compares as one string array.
    ''' </summary>
    Private Shared Function Rows(ByVal Sql As String) As String()
        Return Db("icharge").QueryDatabase(Sql).Rows.Cast(Of DataRow).Select(Function(r) String.Join("|", r.ItemArray)).ToArray
    End Function

    <Fact>
    Public Sub D1_ConnectsToTheModemWithTheCodesImeiAndShowsTheSignal()
        ' The modem is created before OnUi and disposed by Using only after OnUi has returned, so
        ' the form can talk to it for the whole test body.
        Using Modem As New ModemStandIn
            OnUi(Sub()
                     Dim f = Dialer()
                     Assert.Equal("Connected", f.lblConnect.Text)
                     Assert.Equal(Modem.Port, f.lblPort.Text)
                     Assert.Equal(ModemStandIn.Imei, f.lblIMEI.Text)
                     Assert.True(f.btnRun.Enabled)
                     ' The signal label can be filled after Dialer returns, so the test pumps
                     ' messages for up to 5 seconds before asserting it.
                     Dim Deadline = Now.AddSeconds(5)
                     Do Until f.lblSignal.Text = "60 %" OrElse Now > Deadline
                         Application.DoEvents()
                     Loop
                     Assert.Equal("60 %", f.lblSignal.Text)
                 End Sub)
        End Using
    End Sub

    <Fact>
    Public Sub D2_BalanceQueryShowsBalanceAndFirstBalance()
        Using Modem As New ModemStandIn(123.5)
            OnUi(Sub()
                     Dim f = Dialer()
                     ' ModemStandIn(123.5) sets the balance the modem reports; the first check
                     ' fills both the current and the first-balance labels with it.
                     f.btnCkBalance.PerformClick()
                     Assert.Equal("123.5", f.lblBalance.Text)
                     Assert.Equal("123.5", f.lblFirstBalance.Text)
                 End Sub)
        End Using
    End Sub

    <Fact>
    Public Sub D3_RunChargesEachNumberAndRecordsTheConfirmations()
        Using Modem As New ModemStandIn(12)
            OnUi(Sub()
                     ' With a balance of 12 and 5 per charge, the run goes 12 → 7 → 2, and the
                     ' third number fails because 2 is less than 5.
                     Dim f = Dialer("01000000001", "01000000002", "01000000003")
                     f.txtEmony.Text = "5"
                     ' As an earlier run with confirmations missing leaves it: the run turns it off.
                     f.Timer2.Enabled = True
                     f.btnRun.PerformClick()
                     Assert.False(f.Timer2.Enabled)
                     ' The statuses line up with lstNumbers by index, one per number.
                     Assert.Equal({"OK", "OK", "ERROR"}, Items(f.lstStatus))
                     ' shahnT gets a row only for each number that was actually charged.
                     Assert.Equal({"01000000001|5|1", "01000000002|5|1"}, Rows("SELECT telnum, emony, enum FROM shahnT order by telnum"))
                     ' The balance column holds what remained after each charge: 12 - 5 = 7, then
                     ' 7 - 5 = 2.
                     Assert.Equal({"01000000001|5|7|1", "01000000002|5|2|1"}, Rows("SELECT telnum, emony, balance, f1 FROM shahnSms order by telnum"))
                     Assert.Equal("تم شحن 5 جنيه للرقم 01000000001 رصيدك 7 جنيه شكرا لاستخدامك خدمة الشحن", Rows("SELECT smstxt FROM shahnSms order by telnum")(0))
                     Assert.Equal("2", f.lblC01.Text)
                     Assert.Equal("1", f.lblC02.Text)
                     ' lblC03 is the total amount charged: 2 successes × 5 = 10, while lblC01 and
                     ' lblC02 count successes and failures.
                     Assert.Equal("10", f.lblC03.Text)
                     Assert.Equal("2", f.lblSmsC.Text)
                     Assert.Equal("12", f.lblFirstBalance.Text)
                     Assert.Contains("لا يوجد رصيد كافى لتنفيذ العملية", f.txtInfo.Text)
                     ' The only message box is the question asked before the run, which Harness
                     ' answers Yes.
                     Assert.Equal("هل تريد شحن الخطوط المحددة", Shown.Single)
                 End Sub)
        End Using
    End Sub

    <Fact>
    Public Sub D1_AnotherImeiIsRefusedAndTheProgramEnds()
        Using Modem As New ModemStandIn
            ' Refusing the modem ends the program, so this starts the test executable as a
            ' separate process, whose Child.Main opens frmDialer with the IMEI given as argument
            ' and echoes every message box to standard output.
            Dim Child = Process.Start(New ProcessStartInfo("mono", Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "iCharge.Tests.exe") & " 353000000000002") With {
                .UseShellExecute = False, .RedirectStandardOutput = True, .StandardOutputEncoding = Text.Encoding.UTF8})
            Dim Output = Child.StandardOutput.ReadToEnd()
            Child.WaitForExit()
            Assert.Contains("قم بتركيب المودم الخاص بكم ورقمة", Output)
            ' "still running" is printed only if opening the screen returns, so its absence shows
            ' the refused IMEI ended the process.
            Assert.DoesNotContain("still running", Output)
        End Using
    End Sub

    <Fact>
    Public Sub D3_NumbersChargedBeforeAreSkippedAndAWrongPasswordStopsTheRun()
        Using Modem As New ModemStandIn
            OnUi(Sub()
                     ' This earlier shahnT row makes the run skip 01000000002, mark it "Charged
                     ' B4" and move it to lstNumbers2, showing its earlier amount 7 in lstStatus2.
                     Db("icharge").DatabaseCommand("insert into shahnT (telnum, enum, emony) values ('01000000002', 1, 7)")
                     Dim f = Dialer("01000000001", "01000000002")
                     f.txtEmony.Text = "3"
                     f.btnRun.PerformClick()
                     Assert.Equal({"OK", "Charged B4"}, Items(f.lstStatus))
                     Assert.Equal({"01000000002"}, Items(f.lstNumbers2))
                     Assert.Equal({"7"}, Items(f.lstStatus2))
                     ' f1 here is 2, whereas it was 1 in D3 when shahnT was empty; this row
                     ' already holds enum 1.
                     Assert.Contains("01000000001|3|2", Rows("SELECT telnum, emony, f1 FROM shahnSms"))

                     f.Close()
                     publicdic.ChargePass = "9999"
                     ' Open is used instead of Dialer because BehindCheck would reset ChargePass
                     ' to the modem's password; so the list and count are filled by hand below.
                     Dim g = Open(iCharge.My.MyProject.Forms.frmDialer)
                     g.lstNumbers.Items.Add("01000000003")
                     g.lblCount.Text = "1"
                     g.txtEmony.Text = "5"
                     g.btnRun.PerformClick()
                     Assert.Contains("خطء فى نظام الشحن", g.txtInfo.Text)
                     ' A wrong password stops the run before the balance is known, so the first
                     ' balance stays "ND" and no number is recorded.
                     Assert.Equal("ND", g.lblFirstBalance.Text)
                     Assert.Empty(Rows("SELECT * FROM shahnT where telnum = '01000000003'"))
                 End Sub)
        End Using
    End Sub

    <Fact>
    Public Sub D4_ReadSmsReconcileAndTheClosingQuestion()
        Using Modem As New ModemStandIn
            OnUi(Sub()
                     Dim f = Dialer("01000000001", "01000000002")
                     f.txtEmony.Text = "5"
                     ' Its estimate after 10 charged (weighted by 1.428333) is the 490 the modem keeps.
                     f.lblFirstBalance.Text = "504.28"
                     ' ClearlstStatus gives each number an "NA" status, so statuses can then be
                     ' set by index.
                     CallPrivate(f, "ClearlstStatus")
                     ' chargeThisNumber returns the status text; it is stored at the number's
                     ' index, as a run would store it.
                     f.lstStatus.Items(0) = CallPrivate(f, "chargeThisNumber", "01000000001")
                     Assert.Equal("OK", f.lstStatus.Items(0))
                     CallPrivate(f, "AdjTelNum", "01000000001")
                     ' A No answer to the closing question cancels the close, which is why the
                     ' form must not be disposed.
                     Answers.Enqueue(DialogResult.No)
                     f.Close()
                     Assert.False(f.IsDisposed)
                     Assert.Equal("الرسائل المستلمة اقل من الخطوط التى تم شحنها هل تريد الخروج بالفعل", Shown.Single)
                     Assert.Equal("1", f.lblSmsC.Text)
                     ' 495 after a charge of 5 matches the 490 after a charge of 10 in
                     ' ReadsChargeAndTransferConfirmations.
                     Assert.Equal({"01000000001|5|495"}, Rows("SELECT telnum, emony, balance FROM shahnSms"))
                     f.btnDoAll.PerformClick()
                     Assert.StartsWith("كل رسائل التاكيد وصلت كاملة", f.txtInfo.Text)
                     ' The second number's confirmation is lost: Do All records one in its place.
                     f.lstStatus.Items(1) = CallPrivate(f, "chargeThisNumber", "01000000002")
                     CallPrivate(f, "AdjTelNum", "01000000002")
                     ' Deleting all SMS removes the second confirmation from the modem before Do
                     ' All looks for it.
                     f.btnDelAll.PerformClick()
                     f.btnDoAll.PerformClick()
                     ' The row Do All adds carries the charged amount, f1 1 and a fixed smstxt in
                     ' place of a modem message.
                     Assert.Equal({"01000000002|5|1|تم اضافتها بمعرفة المستخدم"}, Rows("SELECT telnum, emony, f1, smstxt FROM shahnSms where telnum = '01000000002'"))
                     f.btnSmsAnalyser.PerformClick()
                     Assert.Contains(Application.OpenForms.Cast(Of Form), Function(x) x.Name = "frmAnalyser")
                     ' No No answer is queued this time, so the close goes through and the form is
                     ' disposed.
                     f.Close()
                     Assert.True(f.IsDisposed)
                 End Sub)
        End Using
    End Sub

    <Fact>
    Public Sub D4_DeleteOneTheOkOnesAndAllSms()
        Using Modem As New ModemStandIn
            OnUi(Sub()
                     Dim f = Dialer("01000000001", "01000000002", "01000000003")
                     f.txtEmony.Text = "5"
                     ' The charge leaves one confirmation on the modem; after btnDelAll, reading
                     ' SMS must count none.
                     CallPrivate(f, "chargeThisNumber", "01000000002")
                     f.btnDelAll.PerformClick()
                     f.btnReadSMs.PerformClick()
                     Assert.Equal("0", f.lblSmsC.Text)

                     CallPrivate(f, "ClearlstStatus")
                     f.lstStatus.Items(0) = "OK"
                     f.lstStatus.Items(2) = "OK"
                     f.lblC01.Text = "2"
                     Answers.Enqueue(DialogResult.No)
                     ' The first press is answered No and must remove nothing; the second uses
                     ' Harness's default Yes.
                     f.btnDelOK.PerformClick()
                     Assert.Equal(3, f.lstNumbers.Items.Count)
                     f.btnDelOK.PerformClick()
                     ' Only the number whose status was not "OK" stays, and the count labels
                     ' follow: lblCount drops to 1 and lblC01 to 0.
                     Assert.Equal({"01000000002"}, Items(f.lstNumbers))
                     Assert.Equal({"NA"}, Items(f.lstStatus))
                     Assert.Equal("1", f.lblCount.Text)
                     Assert.Equal("0", f.lblC01.Text)
                     f.lstNumbers.SelectedIndex = 0
                     ' Removing the selected number also removes its status, keeping both lists
                     ' the same length.
                     f.btnDelOne.PerformClick()
                     Assert.Empty(f.lstNumbers.Items)
                     Assert.Empty(f.lstStatus.Items)
                 End Sub)
        End Using
    End Sub

    <Fact>
    Public Sub ReadsChargeAndTransferConfirmations()
        Using Modem As New ModemStandIn
            OnUi(Sub()
                     Dim f = Dialer("01000000001", "01000000002")
                     f.txtEmony.Text = "10"
                     ' txtEnumSH sets the f1 value that both confirmation rows below carry.
                     f.txtEnumSH.Text = "4"
                     CallPrivate(f, "chargeThisNumber", "01000000001")
                     ' A transfer made elsewhere (the balance-transfer screen) confirms in the other form.
                     f.ModemPort.WriteLine("AT+CUSD=1,""*557*01000000002*3#"",15" & vbCr)
                     Threading.Thread.Sleep(300)
                     f.ModemPort.WriteLine("AT+CUSD=1,""1"",15" & vbCr)
                     Threading.Thread.Sleep(300)
                     f.btnReadSMs.PerformClick()
                     ' Balances follow the modem: 500 - 10 = 490 after the charge, then 490 - 3 =
                     ' 487 after the transfer of 3 to the second number.
                     Assert.Equal({"01000000001|10|490|4", "01000000002|3|487|4"}, Rows("SELECT telnum, emony, balance, f1 FROM shahnSms order by telnum"))
                     Assert.Equal("2", f.lblSmsC.Text)
                 End Sub)
        End Using
    End Sub

    <Fact>
    Public Sub D5_ExportWritesNumbersAndStatuses()
        Using Modem As New ModemStandIn
            OnUi(Sub()
                     Dim f = Dialer("01000000001", "01000000002")
                     CallPrivate(f, "ClearlstStatus")
                     ' The statuses become NA and OK, and the export writes each number beside its
                     ' status.
                     f.lstStatus.Items(1) = "OK"
                     Dim Path = IO.Path.Combine(IO.Path.GetTempPath(), "icharge-dialer.xls")
                     ' Deleting the file first means the sheet read back can only come from this
                     ' export.
                     IO.File.Delete(Path)
                     ' Harness's timer types this path into the save dialog that the export opens.
                     Files.Enqueue(Path)
                     f.btnExportNums.PerformClick()
                     Assert.Equal("تم تصدير جميع الارقام بنجاح", Shown.Last)
                     Using Stream = IO.File.OpenRead(Path)
                         Dim Sheet = NPOI.SS.UserModel.WorkbookFactory.Create(Stream).GetSheet("Sheet1")
                         Assert.Equal({"01000000001 NA", "01000000002 OK"}, Enumerable.Range(0, 2).Select(Function(r) Sheet.GetRow(r).GetCell(0).StringCellValue & " " & Sheet.GetRow(r).GetCell(1).StringCellValue).ToArray)
                     End Using
                 End Sub)
        End Using
    End Sub

    <Fact>
    Public Sub D6_ShutsDownAfterTheRunWhenTicked()
        Using Modem As New ModemStandIn
            OnUi(Sub()
                     ' Puts stubs/bin first on PATH, so the shutdown command the program runs is
                     ' the one there, and returns the path of the log it writes.
                     Dim Log = UseShutdownStandIn()
                     Dim f = Dialer("01000000001")
                     f.txtEmony.Text = "5"
                     f.chkShutDown.Checked = True
                     f.btnRun.PerformClick()
                     ' The ticked box makes the program issue a shutdown with a 60-second delay
                     ' after the run.
                     Assert.Equal("shutdown -s -t 60", WaitForShutdown(Log))
                 End Sub)
        End Using
    End Sub

    <Fact>
    Public Sub M13_N3_ChargeScreensOpenTheDialerWithTheirNumbers()
        Using Modem As New ModemStandIn
            OnUi(Sub()
                     ' frmMain is opened directly rather than through BehindCheck, so the licence
                     ' values are set here by hand.
                     publicdic.IMStand = ModemStandIn.Imei
                     publicdic.ChargePass = ModemStandIn.Password
                     Dim Main = Open(iCharge.My.MyProject.Forms.frmMain)
                     Main.lblImEi.Text = ModemStandIn.Imei
                     ' Press does not add the Enter keys to the text itself, so splitting the
                     ' typed numbers is left to txtDail's own KeyPress handling.
                     Press(Main.txtDail, "01000000001" & vbCr & "01000000002" & vbCr)
                     Main.btnOkGo.PerformClick()
                     Dim f = iCharge.My.MyProject.Forms.frmDialer
                     Assert.Equal({"01000000001", "01000000002"}, Items(f.lstNumbers))
                     Assert.Equal("2", f.lblCount.Text)
                     Assert.Equal("Connected", f.lblConnect.Text)
                     ' Handing the numbers to frmDialer hides the main window, and closing the
                     ' dialer shows it again.
                     Assert.False(Main.Visible)
                     f.Close()
                     Assert.True(Main.Visible)

                     ' Bill 2 holds this number but it has no shahnSms confirmation, so the
                     ' analyser treats it as missed and sends only it to the dialer.
                     Db("icharge").DatabaseCommand("insert into shahnT (telnum, enum) values ('01000000003', 2)")
                     Main.btnAnalyser.PerformClick()
                     Dim a = iCharge.My.MyProject.Forms.frmAnalyser
                     a.cmbBills.Text = "2"
                     a.btnEnums.PerformClick()
                     a.btnChargeMissed.PerformClick()
                     Assert.Equal({"01000000003"}, Items(iCharge.My.MyProject.Forms.frmDialer.lstNumbers))
                     Assert.False(a.Visible)
                 End Sub)
        End Using
    End Sub
End Class
