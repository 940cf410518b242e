Imports iCharge

''' <summary>
''' Drives the main form through its own buttons, text boxes and radio buttons, on top of rows
''' seeded straight into the databases, and checks the numbers list, the counter and the messages.
''' </summary>
Public Class MainTests
    ''' <summary>
    ''' Returns the default frmMain instance after passing it through Open, so each test acts on the
    ''' same form object that the application's own code refers to.
    ''' </summary>
    Private Shared Function Main() As frmMain
        Return Open(iCharge.My.MyProject.Forms.frmMain)
    End Function

    ''' <summary>
    ''' Runs each given SQL statement against the database named by File, in the order given, before
    ''' the form under test reads it.
    ''' </summary>
    Private Shared Sub Seed(ByVal File As String, ParamArray Sql() As String)
        Dim Data = Db(File)
        For Each s In Sql
            Data.DatabaseCommand(s)
        Next
    End Sub

    <Fact>
    Public Sub M2_DialBoxAddsElevenDigitNumbersSortedAndAsksAboutChargedOnes()
        OnUi(Sub()
                 ' The only row seeded here is a charge row for 01009999999 dated today with f1 =
                 ' 3, so that number counts as already charged and the dial box must ask about it.
                 Seed("icharge", "insert into shahnSms (telnum, emony, f1, etime, edate) values ('01009999999', 5, 3, '10:00', #" & Date.Today & "#)")
                 Dim f = Main()
                 ' The stray "x" is dropped rather than refused: "0120x1234567" ends up as
                 ' "01201234567".
                 Press(f.txtDail, "0120x1234567" & vbCr)
                 Press(f.txtDail, "01001234567" & vbCr)
                 ' The same number is entered twice, yet the list holds it once, so repeats are
                 ' ignored.
                 Press(f.txtDail, "01001234567" & vbCr)
                 ' The list comes back in ascending order, not in the order typed: 0100... comes
                 ' before 0120... although it was entered second.
                 Assert.Equal({"01001234567", "01201234567"}, Items(f.lstNumbers))
                 Assert.Equal("2", f.lblCount.Text)

                 ' The queued No is the answer to the question the form asks about the charged
                 ' number, so it is kept out of the list.
                 Answers.Enqueue(DialogResult.No)
                 Press(f.txtDail, "01009999999" & vbCr)
                 Assert.Equal(2, f.lstNumbers.Items.Count)
                 Assert.Equal(Drawing.Color.PaleVioletRed, f.txtDail.BackColor)
                 ' The message holds the seeded f1 value, 3, after the fixed text and a line
                 ' break.
                 Assert.Contains("برقم امر شحن " & vbNewLine & "3", Shown.Single)
                 ' The charged number is still in the box and no No is queued this time, so
                 ' pressing Enter again ends with the number in the list.
                 Press(f.txtDail, vbCr)
                 Assert.Contains("01009999999", Items(f.lstNumbers))
             End Sub)
    End Sub

    <Fact>
    Public Sub M3_SimSerialFindsItsNumber()
        OnUi(Sub()
                 ' The stored serial has 16 digits; the first search below uses only its first 15.
                 Seed("mainvalue", "insert into CARDSIN (telnum, simnum) values ('01001234567', '8920020112345678')")
                 Dim f = Main()
                 ' A serial that is one digit short finds nothing, so the serial must match in
                 ' full.
                 Press(f.txtSIM, "892002011234567" & vbCr)
                 Assert.Empty(f.lstNumbers.Items)
                 ' The box is emptied so that it holds only the full serial before the second
                 ' search.
                 f.txtSIM.Text = ""
                 Press(f.txtSIM, "8920020112345678" & vbCr)
                 Assert.Equal({"01001234567"}, Items(f.lstNumbers))
             End Sub)
    End Sub

    <Fact>
    Public Sub M4_OperationsAddBillSaleReturnsAndCartonNumbersBySimState()
        OnUi(Sub()
                 ' Rows of three tables, each with its own order column (enum) and SIM state
                 ' (simsss). The CARDSIN rows also carry a carton number (Bag).
                 Seed("mainvalue",
                      "insert into CARDSIN (telnum, enum, Bag, simsss) values ('01000000001', 101, 5, 0)",
                      "insert into CARDSIN (telnum, enum, Bag, simsss) values ('01000000002', 101, 6, 1)",
                      "insert into CARDSOUTCLI (telnum, enum, simsss) values ('01000000003', 202, 4)",
                      "insert into CARDSOUTCLI (telnum, enum, simsss) values ('01000000004', 202, 8)",
                      "insert into CARDSOUTCLIRET (telnum, enum, simsss) values ('01000000005', 303, 7)")
                 Dim f = Main()
                 f.TabControl1.SelectedTab = f.TabPage1
                 ' With rdActive0 the filter is "simsss = 1". Of the two purchase rows of bill
                 ' 101, only 01000000002 has state 1.
                 f.rdActive0.Checked = True
                 f.cmbBills.Text = "101"
                 f.btnBuy.PerformClick()
                 Assert.Equal({"01000000002"}, Items(f.lstNumbers))
                 ' rdDormant0 accepts states 3, 4 and 5. Of the two sale rows of 202, only
                 ' 01000000003 (state 4) passes; 01000000004 has state 8.
                 f.rdDormant0.Checked = True
                 f.cmbSale.Text = "202"
                 f.btnSale.PerformClick()
                 Assert.Equal({"01000000002", "01000000003"}, Items(f.lstNumbers))
                 ' RBAll adds no state condition, so the return of 303 brings in 01000000005.
                 f.RBAll.Checked = True
                 f.cmbRets.Text = "303"
                 f.btnRets.PerformClick()
                 ' The carton search reads CARDSIN.Bag. Bag 5 brings in 01000000001 even though
                 ' its state is 0, because RBAll is still checked.
                 f.cmbBag.Text = "5"
                 Press(f.cmbBag, vbCr)
                 ' Each operation adds to the list and keeps what it already holds; the result is
                 ' sorted, with 01000000004 never passing.
                 Assert.Equal({"01000000001", "01000000002", "01000000003", "01000000005"}, Items(f.lstNumbers))
             End Sub)
    End Sub

    <Fact>
    Public Sub StateFiltersOfEverySimStateRadio()
        OnUi(Sub()
                 Dim f = Main()
                 ' The SQL fragment each radio button should make CkOptions return. RBAll gives an
                 ' empty string, so no state condition is added.
                 Dim Filters As New Dictionary(Of RadioButton, String) From {
                     {f.RBAll, ""}, {f.rdNotTested0, " and simsss = 0 "}, {f.rdActive0, " and simsss = 1 "},
                     {f.rdActive01, " and simsss = 2 "}, {f.rdActive02, " and simsss = 7 "},
                     {f.rdNotActive0, " and simsss = 8 "}, {f.rdDormant0, " and ( simsss = 4 or simsss = 3 or simsss = 5 )"}}
                 For Each Radio In Filters.Keys
                     Radio.Checked = True
                     ' CkOptions is private and is read through reflection right after each radio
                     ' button is checked, so it follows the checked button at call time.
                     Assert.Equal(Filters(Radio), CallPrivate(f, "CkOptions"))
                 Next
             End Sub)
    End Sub

    <Fact>
    Public Sub M5_ImporterClientAndSalesmanTabsAddTheNumbersSoldInTheRange()
        OnUi(Sub()
                 Dim Today = Date.Today
                 ' Importer, client and salesman names are keyed by code, and the card rows are
                 ' tied to them through CLIENTCODE or salemenc and dated by retdate.
                 Seed("mainvalue",
                      "insert into IMPORTERS (ecode, ename) values ('12', 'Importer A')",
                      "insert into SELMEN (ecode, ename) values ('7', 'Client B')",
                      "insert into saleMens (ecode, ename) values ('3', 'Salesman C')",
                      "insert into CARDSIN (telnum, retdate, CLIENTCODE) values ('01000000001', #" & Today & "#, '12')",
                      "insert into CARDSIN (telnum, retdate, CLIENTCODE) values ('01000000002', #" & Today & "#, '13')",
                      "insert into CARDSIN (telnum, retdate, CLIENTCODE) values ('01000000003', #" & Today.AddDays(-5) & "#, '12')",
                      "insert into CARDSOUTCLI (telnum, retdate, CLIENTCODE, salemenc) values ('01000000004', #" & Today & "#, '7', '1')",
                      "insert into CARDSOUTCLI (telnum, retdate, CLIENTCODE, salemenc) values ('01000000005', #" & Today & "#, '8', '3')")
                 Dim f = Main()
                 f.TabControl1.SelectedTab = f.TabPage2
                 ' The range runs from yesterday to today, so 01000000003, dated five days ago,
                 ' stays out.
                 f.BDate1.Value = Today.AddDays(-1) : f.EDate1.Value = Today
                 ' Picking a code fills the matching name in the paired combo box.
                 f.cmbCCode1.SelectedItem = "12"
                 Assert.Equal("Importer A", f.cmbCName1.Text)
                 f.btnAdd1.PerformClick()
                 Assert.Equal({"01000000001"}, Items(f.lstNumbers))
                 ' The name that starts with "0" is the entry for all importers, and choosing it
                 ' sets the code to "0000".
                 f.cmbCName1.SelectedIndex = f.cmbCName1.Items.IndexOf("0كل الوكلاء")
                 Assert.Equal("0000", f.cmbCCode1.Text)
                 ' With every importer included, 01000000002 (code 13) now joins. 01000000001 is
                 ' not added a second time.
                 f.btnAdd1.PerformClick()
                 Assert.Equal({"01000000001", "01000000002"}, Items(f.lstNumbers))

                 f.TabControl1.SelectedTab = f.TabPage3
                 f.BDate2.Value = Today : f.EDate2.Value = Today
                 ' The pairing also works from name to code on the clients tab.
                 f.cmbCName2.SelectedItem = "Client B"
                 Assert.Equal("7", f.cmbCCode2.Text)
                 f.btnAdd2.PerformClick()
                 Assert.Contains("01000000004", Items(f.lstNumbers))
                 ' 01000000005 belongs to client 8, so only client 7's sale is added. On the
                 ' salesmen tab, though, it is found through salemenc '3'.
                 Assert.DoesNotContain("01000000005", Items(f.lstNumbers))

                 f.TabControl1.SelectedTab = f.TabPage4
                 f.BDate3.Value = Today : f.EDate3.Value = Today
                 ' On the salesmen tab the code is matched against salemenc, not against
                 ' CLIENTCODE.
                 f.cmbCCode3.SelectedItem = "3"
                 Assert.Equal("Salesman C", f.cmbCName3.Text)
                 f.btnAdd3.PerformClick()
                 Assert.Contains("01000000005", Items(f.lstNumbers))
             End Sub)
    End Sub

    <Fact>
    Public Sub CodeAndNamePairingOfImportersClientsAndSalesmen()
        OnUi(Sub()
                 Seed("mainvalue",
                      "insert into IMPORTERS (ecode, ename) values ('0012', 'Importer A')",
                      "insert into SELMEN (ecode, ename) values ('7', 'Client B')",
                      "insert into saleMens (ecode, ename) values ('3', 'Salesman C')")
                 Dim f = Main()
                 ' "12" finds the importer stored as "0012", so the leading zeros of a code do not
                 ' matter in this lookup.
                 Assert.Equal("Importer A", CallPrivate(f, "GetImp", "12"))
                 Assert.Equal("0012", CallPrivate(f, "GetImp", "Importer A"))
                 ' "0000" and the all-entries name map to each other for each of the three
                 ' lookups, without any row in the tables.
                 Assert.Equal("0كل الوكلاء", CallPrivate(f, "GetImp", "0000"))
                 ' A code that is not found gives an empty string, not an exception.
                 Assert.Equal("", CallPrivate(f, "GetImp", "99"))
                 ' The same function turns a name back into its code. Here the all-clients name
                 ' gives "0000".
                 Assert.Equal("0000", CallPrivate(f, "GetCli", "0كل العملاء"))
                 Assert.Equal("Client B", CallPrivate(f, "GetCli", "7"))
                 Assert.Equal("0كل المندوبين", CallPrivate(f, "GetSel", "0000"))
                 Assert.Equal("3", CallPrivate(f, "GetSel", "Salesman C"))
                 Assert.Equal("", CallPrivate(f, "GetSel", "Nobody"))
             End Sub)
    End Sub

    <Fact>
    Public Sub M6_ChargeMachineTabAddsChargedNumbersAndOrders()
        OnUi(Sub()
                 Dim Today = Date.Today
                 ' Charge attempts sit in shahnT and confirmations in shahnSms. 01000000001 has a
                 ' confirmation for order 5, while 01000000002 has none.
                 Seed("icharge",
                      "insert into shahnT (telnum, ckdate, enum) values ('01000000001', #" & Today & "#, 5)",
                      "insert into shahnT (telnum, ckdate, enum) values ('01000000002', #" & Today & "#, 5)",
                      "insert into shahnT (telnum, ckdate, enum) values ('01000000003', #" & Today.AddDays(-3) & "#, 6)",
                      "insert into shahnSms (telnum, f1) values ('01000000001', 5)")
                 Dim Rows As New List(Of String)
                 ' Ten offline checks (state 2) and no online one mark 01000000002 as switched
                 ' off. This is the case that chkIFfoundOnline returns True for.
                 For i = 1 To 10
                     Rows.Add("insert into ckcallsarch (telnum, state) values ('01000000002', 2)")
                 Next
                 Seed("mainvalue", Rows.ToArray)
                 Dim f = Main()
                 f.TabControl1.SelectedTab = f.TabPage5
                 f.BDate4.Value = Today : f.EDate4.Value = Today
                 ' The date range holds today only, so 01000000003, charged three days ago, is
                 ' left out.
                 f.btnAdd4.PerformClick()
                 Assert.Equal({"01000000001", "01000000002"}, Items(f.lstNumbers))
                 f.btnClear.PerformClick()
                 ' With rdActive02 only the numbers found offline in every check are kept, which
                 ' leaves 01000000002.
                 f.rdActive02.Checked = True
                 f.btnAdd4.PerformClick()
                 Assert.Equal({"01000000002"}, Items(f.lstNumbers))
                 f.btnClear.PerformClick()
                 ' An order number search ignores the date range and finds order 6 charged three
                 ' days ago.
                 f.cmbEnums.Text = "6"
                 f.btnEnums.PerformClick()
                 Assert.Equal({"01000000003"}, Items(f.lstNumbers))
                 f.btnClear.PerformClick()
                 f.cmbEnums.Text = "5"
                 ' btnAllNot adds the numbers of order 5 that have no confirmation. 01000000001
                 ' has one, so only 01000000002 remains.
                 f.btnAllNot.PerformClick()
                 Assert.Equal({"01000000002"}, Items(f.lstNumbers))
                 Assert.Equal("1", f.lblCount.Text)
             End Sub)
    End Sub

    <Fact>
    Public Sub AlwaysOffNeedsTenOfflineChecksAndNoOnlineOne()
        OnUi(Sub()
                 Dim Rows As New List(Of String)
                 ' Each number gets its own count of offline checks: 01 gets 10, 02 gets 10, and
                 ' 03 gets 9 because the tenth is skipped.
                 For i = 1 To 10
                     Rows.Add("insert into ckcallsarch (telnum, state) values ('01000000001', 2)")
                     Rows.Add("insert into ckcallsarch (telnum, state) values ('01000000002', 2)")
                     If i < 10 Then Rows.Add("insert into ckcallsarch (telnum, state) values ('01000000003', 2)")
                 Next
                 ' A single online check (state 1) for 01000000002 is enough to make it False
                 ' despite its ten offline checks.
                 Rows.Add("insert into ckcallsarch (telnum, state) values ('01000000002', 1)")
                 Seed("mainvalue", Rows.ToArray)
                 Dim f = Main()
                 ' True needs at least ten offline checks and no online one. Nine offline checks
                 ' give False, as for 01000000003.
                 Assert.True(CallPrivate(f, "chkIFfoundOnline", "01000000001"))
                 Assert.False(CallPrivate(f, "chkIFfoundOnline", "01000000002"))
                 Assert.False(CallPrivate(f, "chkIFfoundOnline", "01000000003"))
             End Sub)
    End Sub

    <Fact>
    Public Sub M7_InternalTabAddsASavedBatchOrCarton()
        OnUi(Sub()
                 ' Saved numbers carry a batch (enums) and a carton (ebag). Carton 9 spans batches
                 ' 4 and 5.
                 Seed("svalues",
                      "insert into numsSaved (enums, ebag, telnum) values (4, 8, '01000000001')",
                      "insert into numsSaved (enums, ebag, telnum) values (4, 9, '01000000002')",
                      "insert into numsSaved (enums, ebag, telnum) values (5, 9, '01000000003')")
                 Dim f = Main()
                 f.cmbEnumsW.Text = "4"
                 f.btnEnumsW.PerformClick()
                 Assert.Equal({"01000000001", "01000000002"}, Items(f.lstNumbers))
                 f.cmbEbag.Text = "9"
                 ' Carton 9 holds 01000000002 and 01000000003. Only 03 is new, because numbers
                 ' already in the list are not added twice.
                 f.btnEbag.PerformClick()
                 Assert.Equal({"01000000001", "01000000002", "01000000003"}, Items(f.lstNumbers))
             End Sub)
    End Sub

    <Fact>
    Public Sub M9_SettingsRefuseWhatIsNotAModemCodeAndDeleteACode()
        OnUi(Sub()
                 ' The table starts with one code, which must survive every attempt that is
                 ' refused.
                 Seed("icharge", "insert into OptionsUsb (usbcode, upass) values ('old code', '')")
                 Dim f = Main()
                 f.TabControl1.SelectedTab = f.TabPage7
                 ' A 40-character code is refused while the password box is still empty.
                 f.txtUsbCode.Text = New String("1"c, 40)
                 f.btnSaveUsb.PerformClick()
                 f.txtPass.Text = "1234"
                 f.txtUsbCode.Text = "123"
                 f.btnSaveUsb.PerformClick()
                 f.txtUsbCode.Text = New String("x"c, 40)
                 f.btnSaveUsb.PerformClick()
                 ' Three save attempts give only these two messages, and OptionsUsb still holds
                 ' nothing but the seeded code.
                 Assert.Equal({"ادخل كلمة السر", "الرقم خطء"}, Shown.ToArray)
                 Assert.Equal({"old code"}, Db("icharge").QueryDatabase("SELECT usbcode FROM OptionsUsb").Rows.Cast(Of DataRow).Select(Function(r) r(0).ToString).ToArray)

                 f.txtUsbCode.Text = "old code"
                 ' Deleting matches the text in txtUsbCode against usbcode and removes the row
                 ' without asking.
                 f.btnDelCode.PerformClick()
                 Assert.Equal(0, Db("icharge").QueryDatabase("SELECT * FROM OptionsUsb").Rows.Count)
                 Assert.Equal("تم الحذف", Shown.Last)
             End Sub)
    End Sub

    <Fact>
    Public Sub M10_DeleteTabRemovesChargedOrConfirmedNumbers()
        OnUi(Sub()
                 Dim Today = Date.Today
                 ' 01 and 02 are charged today under orders 5 and 6. 03 and 04 are confirmed under
                 ' f1 = 6, today and two days ago.
                 Seed("icharge",
                      "insert into shahnT (telnum, ckdate, enum) values ('01000000001', #" & Today & "#, 5)",
                      "insert into shahnT (telnum, ckdate, enum) values ('01000000002', #" & Today & "#, 6)",
                      "insert into shahnSms (telnum, edate, f1) values ('01000000003', #" & Today & "#, 6)",
                      "insert into shahnSms (telnum, edate, f1) values ('01000000004', #" & Today.AddDays(-2) & "#, 6)")
                 Dim f = Main()
                 ' The list is filled through the dial box first, since the delete tab only
                 ' removes numbers from what the list already holds.
                 For Each n In {"01000000001", "01000000002", "01000000003", "01000000004"}
                     Press(f.txtDail, n & vbCr)
                 Next
                 f.TabControl1.SelectedTab = f.TabPage6
                 f.BDatedel.Value = Today : f.eDatedel.Value = Today
                 f.cmbEnums2.Text = "5"
                 ' With the default choice, the numbers charged in the range under order 5 are
                 ' removed, which is 01000000001.
                 f.btndell.PerformClick()
                 Assert.Equal({"01000000002", "01000000003", "01000000004"}, Items(f.lstNumbers))
                 ' RB2 switches to confirmed numbers, and order "0" removes every number confirmed
                 ' in the range whatever its order. That takes out 01000000003 but not
                 ' 01000000004, dated two days ago.
                 f.RB2.Checked = True
                 f.cmbEnums2.Text = "0"
                 f.btndell.PerformClick()
                 ' 01000000002 stays because its charge was under order 6 and it has no
                 ' confirmation.
                 Assert.Equal({"01000000002", "01000000004"}, Items(f.lstNumbers))
                 Assert.Equal("2", f.lblCount.Text)
             End Sub)
    End Sub

    <Fact>
    Public Sub M11_DeleteTheSelectedNumberAndClearTheList()
        OnUi(Sub()
                 Dim f = Main()
                 ' One typed string with two Enter keys adds two numbers, one per Enter.
                 Press(f.txtDail, "01000000001" & vbCr & "01000000002" & vbCr)
                 f.lstNumbers.SelectedIndex = 0
                 f.btnDelOne.PerformClick()
                 Assert.Equal({"01000000002"}, Items(f.lstNumbers))
                 Assert.Equal("1", f.lblCount.Text)
                 f.btnClear.PerformClick()
                 Assert.Empty(f.lstNumbers.Items)
                 Assert.Equal("0", f.lblCount.Text)
             End Sub)
    End Sub

    <Fact>
    Public Sub AddBoxToLstTakesOnlyNewElevenDigitNumbers()
        OnUi(Sub()
                 Dim f = Main()
                 ' Ten digits is one short: nothing is added and the info label shows the refusal
                 ' text.
                 CallPrivate(f, "AddBoxToLst", "0100000001")
                 Assert.Empty(f.lstNumbers.Items)
                 Assert.Equal("توجد ارقام غير صحيحة ولم تضاف", f.lblInfo.Text)
                 CallPrivate(f, "AddBoxToLst", "01000000001")
                 ' The second call with the same number leaves one entry.
                 CallPrivate(f, "AddBoxToLst", "01000000001")
                 Assert.Equal({"01000000001"}, Items(f.lstNumbers))
             End Sub)
    End Sub

    <Fact>
    Public Sub M13_M14_M15_ChargeTransferAndSmsScreensRefuseWithoutNumbersOrModemCode()
        OnUi(Sub()
                 Dim f = Main()
                 ' With an empty list, the charge and transfer buttons each show a no-lines
                 ' message and go no further.
                 f.btnOkGo.PerformClick()
                 f.btnBalanceTra.PerformClick()
                 ' With a number in the list but no modem code, each of the three buttons stops at
                 ' the modem-code message.
                 Press(f.txtDail, "01000000001" & vbCr)
                 f.btnOkGo.PerformClick()
                 f.btnBalanceTra.PerformClick()
                 f.btnTornetra.PerformClick()
                 ' A code is there, the password is not.
                 f.lblImEi.Text = "modem code"
                 ' The password shared through publicdic is emptied, so a charge with a modem code
                 ' present stops at the password message.
                 publicdic.ChargePass = ""
                 f.btnOkGo.PerformClick()
                 ' The order of the messages follows the order of the clicks above: two for the
                 ' empty list, three for the missing code, then one for the missing password.
                 Assert.Equal({"لا توجد خطوط محددة للشحن", "لا توجد خطوط محددة للتحويل",
                               "ادخل الكود الخاص بالمودم فى الاعدادات واعد تشغيل البرنامج", "ادخل الكود الخاص بالمودم فى الاعدادات واعد تشغيل البرنامج",
                               "ادخل الكود الخاص بالمودم فى الاعدادات واعد تشغيل البرنامج",
                               "ادخل كلمة المرور لشريحة الطاير فى الاعدادات واعد تشغيل البرنامج"}, Shown.ToArray)
                 ' The main form stays open and the SMS screen is never opened, so every refusal
                 ' happens before any screen switch.
                 Assert.True(f.Visible)
                 Assert.DoesNotContain("frmSendSmsE", Application.OpenForms.Cast(Of Form).Select(Function(x) x.Name))
             End Sub)
    End Sub

    <Fact>
    Public Sub M15_AnalysisRegisterLinesAndSecondAnalysisScreensOpen()
        OnUi(Sub()
                 Dim f = Main()
                 ' Each button opens its own screen, found afterwards by form name among the open
                 ' forms.
                 f.btnAnalyser.PerformClick()
                 f.btnAddTelNums.PerformClick()
                 f.btnAnalyser2.PerformClick()
                 Dim Names = Application.OpenForms.Cast(Of Form).Select(Function(x) x.Name).ToList
                 Assert.Contains("frmAnalyser", Names)
                 Assert.Contains("frmAddTelNums", Names)
                 Assert.Contains("frmAnalyser2", Names)
             End Sub)
    End Sub

    <Fact>
    Public Sub NewNumbersForOldPrefixesAndTheLostLeadingZero()
        OnUi(Sub()
                 Dim f = Main()
                 ' Each old prefix maps to its new one, and a missing leading zero is restored.
                 ' For example, "0171234567" becomes "01271234567", "1001234567" gets its zero
                 ' back to become "01001234567", and a number too short to repair such as "12345"
                 ' gives "".
                 Dim Cases As New Dictionary(Of String, String) From {
                     {"121234567", "01221234567"}, {"0171234567", "01271234567"}, {"0181234567", "01281234567"},
                     {"1501234567", "01201234567"}, {"101234567", "01001234567"}, {"0161234567", "01061234567"},
                     {"0191234567", "01091234567"}, {"01511234567", "01011234567"}, {"111234567", "01111234567"},
                     {"0141234567", "01141234567"}, {"01521234567", "01121234567"}, {"1001234567", "01001234567"},
                     {"12345", ""}}
                 ' FixTelNum is private and is called through reflection, one case at a time on
                 ' the same form.
                 For Each c In Cases
                     Assert.Equal(c.Value, CallPrivate(f, "FixTelNum", c.Key))
                 Next
             End Sub)
    End Sub
End Class
