Imports iCharge

''' <summary>
''' Opens the screen for registering numbers from the main form and checks how it stores numbers in
''' numsSaved by batch (enums) and carton (ebag).
''' </summary>
Public Class AddTelNumsTests
    ''' <summary>
    ''' Opens the screen through the main form's button. DoEvents lets the screen finish opening
    ''' before its default instance is returned.
    ''' </summary>
    Private Shared Function Screen() As frmAddTelNums
        Dim Main = Open(iCharge.My.MyProject.Forms.frmMain)
        Main.btnAddTelNums.PerformClick()
        Application.DoEvents()
        Return iCharge.My.MyProject.Forms.frmAddTelNums
    End Function

    ''' <summary>
    ''' Returns the telnum column for the given where clause in id order, that is in the order the
    ''' rows were saved.
    ''' </summary>
    Private Shared Function Saved(ByVal Where As String) As String()
        Return Db("svalues").QueryDatabase("SELECT telnum FROM numsSaved where " & Where & " order by id").Rows.Cast(Of DataRow).Select(Function(r) r(0).ToString).ToArray
    End Function

    ''' <summary>
    ''' Reads the first column of the table bound to the grid, which holds the phone numbers.
    ''' </summary>
    Private Shared Function Grid(ByVal f As frmAddTelNums) As String()
        Return CType(f.dataViewGrid.DataSource, DataTable).Rows.Cast(Of DataRow).Select(Function(r) r(0).ToString).ToArray
    End Function

    <Fact>
    Public Sub R1_OpensOnANewBatchAndCarton()
        OnUi(Sub()
                 Dim f = Screen()
                 ' An empty numsSaved gives batch 1 and carton 1.
                 Assert.Equal("1", f.txtEnumSH.Text)
                 Assert.Equal("1", f.txtEbag.Text)
                 ' The two rows give a largest batch of 11 and a largest carton of 12, in
                 ' different rows.
                 Db("svalues").DatabaseCommand("insert into numsSaved (enums, ebag, telnum) values (4, 12, '01000000001')")
                 Db("svalues").DatabaseCommand("insert into numsSaved (enums, ebag, telnum) values (11, 8, '01000000002')")
                 ' Each button takes the largest stored value plus one: batch 11 + 1 = 12 and
                 ' carton 12 + 1 = 13.
                 f.btnNewnums.PerformClick()
                 f.Button1.PerformClick()
                 Assert.Equal("12", f.txtEnumSH.Text)
                 Assert.Equal("13", f.txtEbag.Text)
             End Sub)
    End Sub

    <Fact>
    Public Sub R2_DialBoxSavesIntoBatchAndCartonAndRollsTheCartonOver()
        OnUi(Sub()
                 Dim f = Screen()
                 ' txtEbagC is the carton size. With 2, the third number goes into the next
                 ' carton.
                 f.txtEbagC.Text = "2"
                 Press(f.txtDail, "01000000001" & vbCr & "01000000002" & vbCr & "01000000003" & vbCr)
                 ' Two numbers fill carton 1, and 01000000003 rolls over into carton 2 of the same
                 ' batch.
                 Assert.Equal({"01000000001", "01000000002"}, Saved("enums = 1 and ebag = 1"))
                 Assert.Equal({"01000000003"}, Saved("enums = 1 and ebag = 2"))
                 Assert.Equal({"01000000001", "01000000002", "01000000003"}, Grid(f))
                 Assert.Equal("3", f.lblCount.Text)
                 Assert.Empty(Shown)
             End Sub)
    End Sub

    <Fact>
    Public Sub R2_RefusesAnEmptyBatchOrCartonAndANumberSavedBefore()
        OnUi(Sub()
                 Dim f = Screen()
                 ' Entering the same number again is refused with a red box and a message naming
                 ' its batch and carton.
                 Press(f.txtDail, "01000000001" & vbCr)
                 Press(f.txtDail, "01000000001" & vbCr)
                 ' Only the first entry is saved, as the check on Saved shows further on.
                 Assert.Equal(Drawing.Color.PaleVioletRed, f.txtDail.BackColor)
                 f.txtDail.Text = ""
                 ' With the carton box empty, the next number is refused and nothing is saved.
                 f.txtEbag.Text = ""
                 Press(f.txtDail, "01000000002" & vbCr)
                 Assert.Equal({"01000000001"}, Saved("1 = 1"))
                 ' The first message names batch 1 and carton 1 of the stored copy, and the second
                 ' asks for the missing fields.
                 Assert.Equal({"الرقم موجود من قبل بالحركة رقم " & vbCrLf & "1" & vbCrLf & "وفاصل رقم " & vbCrLf & "1", "اكمل الخانات اللازمة من فضلك"}, Shown.ToArray)
             End Sub)
    End Sub

    <Fact>
    Public Sub R3_ShowsAndDeletesBatchesCartonsAndNumbersAfterAsking()
        OnUi(Sub()
                 Dim Data = Db("svalues")
                 Data.DatabaseCommand("insert into numsSaved (enums, ebag, telnum) values (1, 1, '01000000001')")
                 Data.DatabaseCommand("insert into numsSaved (enums, ebag, telnum) values (1, 2, '01000000002')")
                 Data.DatabaseCommand("insert into numsSaved (enums, ebag, telnum) values (2, 2, '01000000003')")
                 Data.DatabaseCommand("insert into numsSaved (enums, ebag, telnum) values (3, 4, '01000000004')")
                 Dim f = Screen()
                 f.txtEnumSH.Text = ""
                 ' Enter in the batch box shows the numbers of batch 1, whatever their carton.
                 Press(f.txtEnumSH, "1" & vbCr)
                 Assert.Equal({"01000000001", "01000000002"}, Grid(f))
                 f.txtEbag.Text = ""
                 ' Enter in the carton box shows carton 2 across batches, here from batches 1 and
                 ' 2.
                 Press(f.txtEbag, "2" & vbCr)
                 Assert.Equal({"01000000002", "01000000003"}, Grid(f))

                 ' The queued No makes the first delete leave all four rows in place.
                 Answers.Enqueue(DialogResult.No)
                 f.btndelEbag.PerformClick()
                 Assert.Equal(4, Saved("1 = 1").Length)
                 ' With no answer queued, the second click deletes both carton 2 rows, across both
                 ' batches.
                 f.btndelEbag.PerformClick()
                 Assert.Equal({"01000000001", "01000000004"}, Saved("1 = 1"))
                 ' The batch box still reads 1, so its remaining row, 01000000001, is the one
                 ' removed.
                 f.btnDelNums.PerformClick()
                 Assert.Equal({"01000000004"}, Saved("1 = 1"))

                 f.txtEnumSH.Text = "3"
                 Press(f.txtEnumSH, vbCr)
                 ' The grid cell is made current and its content-click handler is raised directly,
                 ' so the form sees a chosen row before the single delete.
                 f.dataViewGrid.CurrentCell = f.dataViewGrid(0, 0)
                 CallPrivate(f.dataViewGrid, "OnCellContentClick", New DataGridViewCellEventArgs(0, 0))
                 ' The single delete removes the chosen number from numsSaved and from the grid.
                 f.btnDelOne.PerformClick()
                 Assert.Empty(Saved("1 = 1"))
                 Assert.Empty(Grid(f))
             End Sub)
    End Sub

    <Fact>
    Public Sub R4_SavesTheMainListIntoTheBatchAndSendsGridNumbersBack()
        OnUi(Sub()
                 Db("svalues").DatabaseCommand("insert into numsSaved (enums, ebag, telnum) values (1, 1, '01000000002')")
                 Dim f = Screen()
                 Dim Main = iCharge.My.MyProject.Forms.frmMain
                 ' The main form's list is filled, including 01000000002, which is already saved
                 ' in batch 1.
                 Press(Main.txtDail, "01000000001" & vbCr & "01000000002" & vbCr & "01000000003" & vbCr & "01000000004" & vbCr)
                 f.txtEbagC.Text = "2"
                 ' On open, the screen picked batch 2 and carton 2 (largest stored plus one). With
                 ' a carton size of 2, 01 and 03 fill carton 2 and 04 goes into carton 3.
                 f.btnADDAuto.PerformClick()
                 ' 01000000002 is stored already: it is not saved again, nor counted in the carton.
                 Assert.Equal({"01000000001", "01000000003"}, Saved("enums = 2 and ebag = 2"))
                 Assert.Equal({"01000000004"}, Saved("enums = 2 and ebag = 3"))
                 ' The number saved before still has a single row.
                 Assert.Single(Saved("telnum = '01000000002'"))

                 Main.btnClear.PerformClick()
                 f.dataViewGrid.ClearSelection()
                 ' Row 1 of the grid after the save is 01000000003, the only selected row sent
                 ' back to the main list.
                 f.dataViewGrid.Rows(1).Selected = True
                 f.btnAddTolst.PerformClick()
                 Assert.Equal({"01000000003"}, Items(Main.lstNumbers))
                 f.dataViewGrid.ClearSelection()
                 ' With no row selected, every grid number is sent back. 03 is not doubled, so the
                 ' list holds 3.
                 f.btnAddTolst.PerformClick()
                 Assert.Equal(3, Main.lstNumbers.Items.Count)
                 Assert.Equal("3", Main.lblCount.Text)
             End Sub)
    End Sub
End Class

''' <summary>
''' Opens the analysis screen over charge attempts and confirmations and checks its lists, grid and
''' counters.
''' </summary>
Public Class AnalyserTests
    ''' <summary>
    ''' Seeds three numbers charged today under order 5 and one charged yesterday under order 4. 01
    ''' gets one confirmation and 02 two, while 03 and 04 get none.
    ''' </summary>
    Private Shared Function Screen() As frmAnalyser
        Dim Data = Db("icharge")
        For Each n In {"01000000001", "01000000002", "01000000003"}
            Data.DatabaseCommand("insert into shahnT (telnum, ckdate, enum, emony) values ('" & n & "', #" & Date.Today & "#, 5, 10)")
        Next
        Data.DatabaseCommand("insert into shahnT (telnum, ckdate, enum, emony) values ('01000000004', #" & Date.Today.AddDays(-1) & "#, 4, 10)")
        Data.DatabaseCommand("insert into shahnSms (telnum, edate, f1, emony, balance, smstxt, etime) values ('01000000001', #" & Date.Today & "#, 5, 10, 90, 'sms one', 't')")
        Data.DatabaseCommand("insert into shahnSms (telnum, edate, f1, emony, balance, smstxt, etime) values ('01000000002', #" & Date.Today & "#, 5, 10, 80, 'sms two', 't')")
        Data.DatabaseCommand("insert into shahnSms (telnum, edate, f1, emony, balance, smstxt, etime) values ('01000000002', #" & Date.Today & "#, 5, 10, 70, 'sms three', 't')")
        Dim Main = Open(iCharge.My.MyProject.Forms.frmMain)
        Main.btnAnalyser.PerformClick()
        Application.DoEvents()
        Return iCharge.My.MyProject.Forms.frmAnalyser
    End Function

    <Fact>
    Public Sub N1_ByOrderDateAndNumberShowsConfirmationsAndTheNumbersWithNone()
        OnUi(Sub()
                 Dim f = Screen()
                 ' Order 5 shows its three confirmation rows in the grid and lists the one number
                 ' with none, 01000000003.
                 f.cmbBills.Text = "5"
                 f.btnEnums.PerformClick()
                 Dim Grid = CType(f.dataViewGrid.DataSource, DataTable)
                 ' Column 4 of the grid holds the message text, in the order the rows were
                 ' inserted.
                 Assert.Equal({"sms one", "sms two", "sms three"}, Grid.Rows.Cast(Of DataRow).Select(Function(r) r(4).ToString).ToArray)
                 Assert.Equal({"01000000003"}, Items(f.lstNumbers))
                 ' lblC01 counts confirmation rows (3, since 02 has two) and lblCount counts the
                 ' listed numbers.
                 Assert.Equal("3", f.lblC01.Text)
                 Assert.Equal("1", f.lblCount.Text)

                 ' From yesterday, only 01000000004 is unconfirmed and no confirmation falls in
                 ' that day.
                 f.BDate.Value = Date.Today.AddDays(-1)
                 f.btnEdate.PerformClick()
                 Assert.Equal({"01000000004"}, Items(f.lstNumbers))
                 Assert.Equal("0", f.lblC01.Text)

                 f.txtTelNum.Text = "01000000004"
                 f.btnTelNum.PerformClick()
                 Assert.Equal("0", f.lblC01.Text)
                 ' A ten-digit number is refused with a message and is not looked up.
                 f.txtTelNum.Text = "0100000000"
                 f.btnTelNum.PerformClick()
                 Assert.Equal("حدد رقم معين من فضلك", Shown.Single)
             End Sub)
    End Sub

    <Fact>
    Public Sub N2_CartonQueryShowsEachNumbersCarton()
        OnUi(Sub()
                 ' Numbers 03 and 01 get cartons 9 and 7. Only the carton of a number still in the
                 ' list is shown.
                 Db("svalues").DatabaseCommand("insert into numsSaved (enums, ebag, telnum) values (1, 9, '01000000003')")
                 Db("svalues").DatabaseCommand("insert into numsSaved (enums, ebag, telnum) values (1, 7, '01000000001')")
                 Dim f = Screen()
                 f.BDate.Value = Date.Today
                 f.btnEdate.PerformClick()
                 f.txtTelNum.Text = "01000000001"
                 f.btnTelNum.PerformClick()
                 ' Only the date's unconfirmed numbers stay: 01000000003. Its carton is 9.
                 f.btnEqry.PerformClick()
                 Assert.Equal({"01000000003"}, Items(f.lstNumbers))
                 Assert.Equal({"9"}, Items(f.lstStatus))
                 ' Selecting a carton entry selects the number at the same position in the other
                 ' list.
                 f.lstStatus.SelectedIndex = f.lstStatus.Items.Count - 1
                 Assert.Equal(0, f.lstNumbers.SelectedIndex)
             End Sub)
    End Sub

    <Fact>
    Public Sub N3_ChargingTheUnconfirmedNeedsNumbersAndThePassword()
        OnUi(Sub()
                 Dim f = Screen()
                 ' With no numbers, charging the unconfirmed numbers stops at the no-lines
                 ' message.
                 f.btnChargeMissed.PerformClick()
                 f.cmbBills.Text = "5"
                 f.btnEnums.PerformClick()
                 ' With numbers loaded but no password, charging stops at the password message and
                 ' leaves the button enabled.
                 publicdic.ChargePass = ""
                 f.btnChargeMissed.PerformClick()
                 Assert.Equal({"لا توجد خطوط محددة للشحن", "ادخل كلمة المرور لشريحة الطاير فى الاعدادات واعد تشغيل البرنامج"}, Shown.ToArray)
                 Assert.True(f.btnChargeMissed.Enabled)
             End Sub)
    End Sub

    <Fact>
    Public Sub N5_SecondAnalysisTotalsAttemptsOrReceivedMessages()
        OnUi(Sub()
                 Dim Data = Db("icharge")
                 ' shahnums holds attempts (5 and 10) and shahnumsms holds received messages, here
                 ' only for 01000000001.
                 Data.DatabaseCommand("insert into shahnums (telnum, edate, etime, emony) values ('01000000001', #" & Date.Today & "#, 't', 5)")
                 Data.DatabaseCommand("insert into shahnums (telnum, edate, etime, emony) values ('01000000002', #" & Date.Today & "#, 't', 10)")
                 Data.DatabaseCommand("insert into shahnumsms (telnum, edate, etime, emony, balance, smstxt) values ('01000000001', #" & Date.Today & "#, 't', 5, 95, 'ok')")
                 Dim Main = Open(iCharge.My.MyProject.Forms.frmMain)
                 Main.btnAnalyser2.PerformClick()
                 Application.DoEvents()
                 Dim f = iCharge.My.MyProject.Forms.frmAnalyser2
                 f.BDate.Value = Date.Today
                 f.btnEdate.PerformClick()
                 ' The default mode lists the numbers with no received message and totals the
                 ' money of the received messages only: 5 over 1 message.
                 Assert.Equal({"01000000002"}, Items(f.lstNumbers))
                 Assert.Equal("5", f.lblTotalMony.Text)
                 Assert.Equal("1", f.lblC01.Text)
                 ' RB1 totals attempts instead: 5 + 10 = 15 over 2, with no numbers listed.
                 f.RB1.Checked = True
                 f.btnEdate.PerformClick()
                 Assert.Empty(f.lstNumbers.Items)
                 Assert.Equal("15", f.lblTotalMony.Text)
                 Assert.Equal("2", f.lblC01.Text)
                 ' A number search narrows the attempt totals to that number: 10 over 1.
                 f.txtTelNum.Text = "01000000002"
                 f.btnTelNum.PerformClick()
                 Assert.Equal("10", f.lblTotalMony.Text)
                 Assert.Equal("1", f.lblC01.Text)
             End Sub)
    End Sub
End Class
