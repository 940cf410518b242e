' These handlers collect phone numbers into lstNumbers, check them and pass them to the dialer
' form. Numbers come from typed or scanned input and from database queries on purchase bills,
' sales, returns, bags, date ranges and shahnT or shahnSms records. Each query result is fed row
' by row to AddBoxToLst, and some flows remove rows again with DelFromLst. Most CARDSIN and
' CARDSOUT* queries add the simsss filter built from the radio buttons. Queries share the
' form-level objDataTabletemp, so a helper called inside a loop over that table uses
' objDataTabletemp2 to avoid replacing the rows being read. btnOkGo then copies the list and count
' into frmDialer and hides this form.
Imports iCharge.publicdic
Imports System.Management

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Looks up the telnum stored for a SIM number in CARDSIN and puts it into txtDail. When no row
    ''' matches, txtDail keeps its current text. Only the first matching row is used.
    ''' </summary>
    Private Sub GetDialFromSim(ByVal SimNum As String)
        On Error Resume Next
        ' Single quotes are doubled so that a value such as O'Neil becomes O''Neil inside the
        ' quoted literal.
        objDataTabletemp = objData.QueryDatabase("SELECT telnum FROM CARDSIN where simnum = '" & Replace(SimNum, "'", "''") & "'")
        If objDataTabletemp.Rows.Count > 0 Then
            txtDail.Text = objDataTabletemp.Rows(0)("telnum")
        End If

    End Sub
    ''' <summary>
    ''' Returns True only when the number has at least 10 ckcallsarch rows with state 2 and no row
    ''' with state 1. For example, 12 state-2 rows and 0 state-1 rows give True, 12 and 1 give
    ''' False, and 9 state-2 rows give False without the second query running. It uses
    ''' objDataTabletemp2 because btnAdd4_Click calls it while looping over objDataTabletemp.
    ''' </summary>
    Private Function chkIFfoundOnline(ByVal TelNum As String) As Boolean
        On Error Resume Next
        objDataTabletemp2 = objData.QueryDatabase("SELECT telnum FROM ckcallsarch where telnum = '" & Replace(TelNum, "'", "''") & "' and state = 2 ")

        If objDataTabletemp2.Rows.Count >= 10 Then
            objDataTabletemp2 = objData.QueryDatabase("SELECT telnum FROM ckcallsarch where telnum = '" & Replace(TelNum, "'", "''") & "' and state = 1 ")
            If objDataTabletemp2.Rows.Count > 0 Then
                Return False
            Else
                Return True
            End If
        Else
            Return False
        End If

    End Function
    ''' <summary>
    ''' Converts in both directions between a saleMens code and its name for the paired code and
    ''' name combo boxes. "0000" and the all-entries text map to each other before any lookup. Input
    ''' whose Val is above zero is treated as a code and returns ename. Anything else is treated as
    ''' a name and returns ecode. An empty string comes back when nothing matches.
    ''' </summary>
    Private Function GetSel(ByVal CodeOrName As String) As String

        On Error Resume Next
        If CodeOrName = "0000" Then
            Return "0كل المندوبين"

        End If
        If CodeOrName = "0كل المندوبين" Then
            Return "0000"

        End If
        ' The sentinel text starts with "0", so Val gives 0 and it would fall into the name
        ' branch; the two checks above catch it first. A name that begins with digits, such as
        ' "5abc", has Val 5 and is looked up as code 5.
        If Val(CodeOrName) > 0 Then
            objDataTabletemp = objData.QueryDatabase("SELECT * FROM saleMens where val(ecode) = " & Val(CodeOrName))
            If objDataTabletemp.Rows.Count > 0 Then
                Return objDataTabletemp.Rows(0)("ename")
            End If

        Else
            objDataTabletemp = objData.QueryDatabase("SELECT * FROM saleMens where ename = '" & Replace(CodeOrName, "'", "''") & "'")
            If objDataTabletemp.Rows.Count > 0 Then
                Return objDataTabletemp.Rows(0)("ecode")
            End If

        End If
        Return ""

    End Function
    ''' <summary>
    ''' Same code and name conversion as GetSel, but against the SELMEN table and its own
    ''' all-entries text. For example, "42" returns the ename of the row whose Val(ecode) is 42.
    ''' </summary>
    Private Function GetCli(ByVal CodeOrName As String) As String
        On Error Resume Next
        If CodeOrName = "0000" Then
            Return "0كل العملاء"

        End If
        If CodeOrName = "0كل العملاء" Then
            Return "0000"

        End If
        If Val(CodeOrName) > 0 Then
            objDataTabletemp = objData.QueryDatabase("SELECT * FROM SELMEN where val(ecode) = " & Val(CodeOrName))
            If objDataTabletemp.Rows.Count > 0 Then
                Return objDataTabletemp.Rows(0)("ename")
            End If

        Else
            objDataTabletemp = objData.QueryDatabase("SELECT * FROM SELMEN where ename = '" & Replace(CodeOrName, "'", "''") & "'")
            If objDataTabletemp.Rows.Count > 0 Then
                Return objDataTabletemp.Rows(0)("ecode")
            End If

        End If
        Return ""
    End Function
    ''' <summary>
    ''' Builds the simsss condition appended to the bill, sale, return and bag queries. It returns
    ''' an empty string when RBAll is checked or when no listed option is checked. The radio buttons
    ''' are tested in a fixed order and the first checked one wins. For example, with rdActive01
    ''' checked it returns " and simsss = 2 ".
    ''' </summary>
    Private Function CkOptions() As String
        On Error Resume Next
        Dim Ck As String = ""
        If RBAll.Checked = False Then
            If rdNotTested0.Checked = True Then

                Ck = " and simsss = " & 0 & " "
            Else
                If rdActive0.Checked = True Then
                    Ck = " and simsss = " & 1 & " "
                Else
                    If rdActive01.Checked = True Then
                        Ck = " and simsss = " & 2 & " "
                    Else
                        If rdActive02.Checked = True Then
                            Ck = " and simsss = " & 7 & " "
                        Else
                            If rdNotActive0.Checked = True Then
                                Ck = " and simsss = " & 8 & " "
                            Else
                                If rdDormant0.Checked = True Then
                                    ' This option is the only one that matches several values, so
                                    ' the alternatives are grouped in parentheses to keep the OR
                                    ' inside the surrounding AND.
                                    Ck = " and ( simsss = 4 or simsss = 3 or simsss = 5 )"
                                End If

                            End If

                        End If

                    End If
                End If
            End If
        End If
        Return Ck
    End Function
    ''' <summary>
    ''' Startup order: set the title, call Reset, load the code lists, show IMStand in lblImEi and
    ''' default cmbColom to "A". btnOkGo later requires lblImEi to hold more than 5 characters.
    ''' </summary>
    Private Sub frmMain_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        On Error Resume Next
        Me.Text = Maintitletxt
        Reset()

        getPEPCodes()
        getCompCodes()
        getUsbCodes()
        lblImEi.Text = IMStand

        cmbColom.Text = "A"
    End Sub
    ''' <summary>
    ''' Each of these six handlers fills the partner combo box from the changed one, using GetImp
    ''' for pair 1, GetSel for pair 3 and GetCli for pair 2.
    ''' </summary>
    Private Sub cmbCCode1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbCCode1.SelectedIndexChanged
        cmbCName1.Text = GetImp(cmbCCode1.Text)
    End Sub

    Private Sub cmbCName1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbCName1.SelectedIndexChanged
        cmbCCode1.Text = GetImp(cmbCName1.Text)
    End Sub

    Private Sub cmbCCode3_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbCCode3.SelectedIndexChanged
        cmbCName3.Text = GetSel(cmbCCode3.Text)
    End Sub

    Private Sub cmbCName3_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbCName3.SelectedIndexChanged
        cmbCCode3.Text = GetSel(cmbCName3.Text)
    End Sub

    Private Sub cmbCName2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbCName2.SelectedIndexChanged
        cmbCCode2.Text = GetCli(cmbCName2.Text)
    End Sub

    Private Sub cmbCCode2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbCCode2.SelectedIndexChanged
        cmbCName2.Text = GetCli(cmbCCode2.Text)
    End Sub

    ''' <summary>
    ''' On Enter, a trimmed 11-character number is checked with chktelNumFoundsms. If that check
    ''' returns True, the box turns PaleVioletRed and nothing is added. Otherwise the number is
    ''' added and the box is cleared.
    ''' </summary>
    Private Sub txtDail_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtDail.KeyPress
        On Error Resume Next
        If Asc(e.KeyChar) = 13 Then
            If txtDail.Text.Trim.Length = 11 Then
                txtDail.BackColor = Color.White
                If chktelNumFoundsms(txtDail.Text.Trim) Then

                    txtDail.BackColor = Color.PaleVioletRed
                    Exit Sub
                End If

                AddBoxToLst(txtDail.Text.Trim)
                txtDail.Text = ""
            End If
        End If

        ' Only digits and Backspace (8) reach the text box. Enter (13) is below 48, so it is
        ' suppressed here after it has already been handled above.
        If Asc(e.KeyChar) <> 8 Then
            If Asc(e.KeyChar) < 48 Or Asc(e.KeyChar) > 57 Then
                e.KeyChar = ChrW(0)
            End If
        End If
    End Sub

    ''' <summary>
    ''' On Enter, a SIM number longer than 15 characters is resolved to its telnum through
    ''' GetDialFromSim. The result is added only if txtDail then holds exactly 11 characters.
    ''' </summary>
    Private Sub txtSIM_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtSIM.KeyPress
        On Error Resume Next

        If Asc(e.KeyChar) = 13 Then
            If txtSIM.Text.Trim.Length > 15 Then
                GetDialFromSim(txtSIM.Text.Trim)
                txtSIM.Text = ""
                If txtDail.Text.Trim.Length = 11 Then
                    AddBoxToLst(txtDail.Text.Trim)
                    txtDail.Text = ""
                End If

            End If
        End If
        If Asc(e.KeyChar) <> 8 Then
            If Asc(e.KeyChar) < 48 Or Asc(e.KeyChar) > 57 Then
                e.KeyChar = ChrW(0)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Adds every CARDSIN number on the typed bill. For bill 123 with rdActive01 checked, the query
    ''' ends with "enum = '123'  and simsss = 2 ". Because of On Error Resume Next, btnBuy is
    ''' re-enabled even if the query raises an error.
    ''' </summary>
    Private Sub btnBuy_Click(sender As Object, e As EventArgs) Handles btnBuy.Click
        On Error Resume Next
        lblInfo.Text = ""
        If cmbBills.Text.Trim.Length > 0 Then


            Dim sq As String = "SELECT telnum FROM CARDSIN where enum = '" & Replace(cmbBills.Text.Trim, "'", "''") & "' "

            sq = sq & CkOptions()
            btnBuy.Enabled = False


            objDataTabletemp = objData.QueryDatabase(sq)
            If objDataTabletemp.Rows.Count > 0 Then

                For I = 0 To objDataTabletemp.Rows.Count - 1
                    AddBoxToLst(objDataTabletemp.Rows(I)("telnum"))
                Next
            End If
            btnBuy.Enabled = True

        End If
    End Sub
    ''' <summary>
    ''' Same flow as btnBuy_Click, reading CARDSOUTCLI by the sale number in cmbSale.
    ''' </summary>
    Private Sub btnSale_Click(sender As Object, e As EventArgs) Handles btnSale.Click
        On Error Resume Next
        lblInfo.Text = ""
        If cmbSale.Text.Trim.Length > 0 Then

            Dim sq As String = "SELECT telnum FROM CARDSOUTCLI where enum = '" & Replace(cmbSale.Text.Trim, "'", "''") & "' "

            sq = sq & CkOptions()
            btnSale.Enabled = False


            objDataTabletemp = objData.QueryDatabase(sq)
            If objDataTabletemp.Rows.Count > 0 Then

                For I = 0 To objDataTabletemp.Rows.Count - 1
                    AddBoxToLst(objDataTabletemp.Rows(I)("telnum"))
                Next
            End If
            btnSale.Enabled = True


        End If
    End Sub
    ''' <summary>
    ''' Same flow as btnBuy_Click, reading CARDSOUTCLIRET by the return number in cmbRets.
    ''' </summary>
    Private Sub btnRets_Click(sender As Object, e As EventArgs) Handles btnRets.Click
        On Error Resume Next
        lblInfo.Text = ""
        If cmbRets.Text.Trim.Length > 0 Then

            Dim sq As String = "SELECT telnum FROM CARDSOUTCLIRET where enum = '" & Replace(cmbRets.Text.Trim, "'", "''") & "' "

            sq = sq & CkOptions()
            btnRets.Enabled = False


            objDataTabletemp = objData.QueryDatabase(sq)
            If objDataTabletemp.Rows.Count > 0 Then

                For I = 0 To objDataTabletemp.Rows.Count - 1
                    AddBoxToLst(objDataTabletemp.Rows(I)("telnum"))
                Next
            End If
            btnRets.Enabled = True


        End If
    End Sub
    ''' <summary>
    ''' Here the bag number is inserted unquoted through Val, so "12a" becomes 12 and text with no
    ''' leading digits becomes 0.
    ''' </summary>
    Private Sub btnBag_Click(sender As Object, e As EventArgs) Handles btnBag.Click
        On Error Resume Next
        lblInfo.Text = ""
        If cmbBag.Text.Trim.Length > 0 Then

            Dim sq As String = "SELECT telnum FROM CARDSIN where bag = " & Val(cmbBag.Text.Trim) & " "

            sq = sq & CkOptions()
            btnBag.Enabled = False


            objDataTabletemp = objData.QueryDatabase(sq)
            If objDataTabletemp.Rows.Count > 0 Then

                For I = 0 To objDataTabletemp.Rows.Count - 1
                    AddBoxToLst(objDataTabletemp.Rows(I)("telnum"))
                Next
            End If
            btnBag.Enabled = True


        End If
    End Sub

    ''' <summary>
    ''' Removes the selected number and refreshes lblCount from the list's real item count.
    ''' </summary>
    Private Sub btnDelOne_Click(sender As Object, e As EventArgs) Handles btnDelOne.Click
        On Error Resume Next
        If lstNumbers.SelectedItems.Count > 0 Then
            lstNumbers.Items.RemoveAt(lstNumbers.SelectedIndex)
            lblCount.Text = lstNumbers.Items.Count
        End If

    End Sub

    Private Sub btnClear_Click(sender As Object, e As EventArgs) Handles btnClear.Click
        On Error Resume Next
        lstNumbers.Items.Clear()
        lblCount.Text = "0"
    End Sub

    ''' <summary>
    ''' Adds CARDSIN numbers whose retdate falls within the two picked dates, inclusive, using
    ''' Access-style #date# literals. A CLIENTCODE filter is added only when cmbCCode1 has a Val
    ''' above zero. The simsss chain below gives the same results as CkOptions.
    ''' </summary>
    Private Sub btnAdd1_Click(sender As Object, e As EventArgs) Handles btnAdd1.Click
        On Error Resume Next

        lblInfo.Text = ""
        Dim sq As String = "SELECT telnum FROM CARDSIN where retdate >= #" & BDate1.Value.Date & "# and retdate <= #" & EDate1.Value.Date & "# "
        If Val(cmbCCode1.Text) > 0 Then
            sq = sq & " and val(CLIENTCODE) = " & Val(cmbCCode1.Text) & " "
        End If


        If RBAll.Checked = False Then
            If rdNotTested0.Checked = True Then

                sq = sq & " and simsss = " & 0 & " "
            Else
                If rdActive0.Checked = True Then
                    sq = sq & " and simsss = " & 1 & " "
                Else
                    If rdActive01.Checked = True Then
                        sq = sq & " and simsss = " & 2 & " "
                    Else
                        If rdActive02.Checked = True Then
                            sq = sq & " and simsss = " & 7 & " "
                        Else
                            If rdNotActive0.Checked = True Then
                                sq = sq & " and simsss = " & 8 & " "
                            Else
                                If rdDormant0.Checked = True Then
                                    sq = sq & " and ( simsss = 4 or simsss = 3 or simsss = 5 )"
                                End If

                            End If

                        End If

                    End If
                End If
            End If
        End If

        btnAdd1.Enabled = False

        objDataTabletemp = objData.QueryDatabase(sq)
        If objDataTabletemp.Rows.Count > 0 Then

            For I = 0 To objDataTabletemp.Rows.Count - 1
                AddBoxToLst(objDataTabletemp.Rows(I)("telnum"))
            Next
        End If
        btnAdd1.Enabled = True

    End Sub

    Private Sub btnAdd2_Click(sender As Object, e As EventArgs) Handles btnAdd2.Click
        On Error Resume Next
        lblInfo.Text = ""
        ' Same as btnAdd1_Click but on CARDSOUTCLI, with BDate2/EDate2 and cmbCCode2 as the client
        ' filter.
        Dim sq As String = "SELECT telnum FROM CARDSOUTCLI where retdate >= #" & BDate2.Value.Date & "# and retdate <= #" & EDate2.Value.Date & "# "
        If Val(cmbCCode2.Text) > 0 Then
            sq = sq & " and val(CLIENTCODE) = " & Val(cmbCCode2.Text) & " "
        End If


        If RBAll.Checked = False Then
            If rdNotTested0.Checked = True Then

                sq = sq & " and simsss = " & 0 & " "
            Else
                If rdActive0.Checked = True Then
                    sq = sq & " and simsss = " & 1 & " "
                Else
                    If rdActive01.Checked = True Then
                        sq = sq & " and simsss = " & 2 & " "
                    Else
                        If rdActive02.Checked = True Then
                            sq = sq & " and simsss = " & 7 & " "
                        Else
                            If rdNotActive0.Checked = True Then
                                sq = sq & " and simsss = " & 8 & " "
                            Else
                                If rdDormant0.Checked = True Then
                                    sq = sq & " and ( simsss = 4 or simsss = 3 or simsss = 5 )"
                                End If

                            End If

                        End If

                    End If
                End If
            End If
        End If

        btnAdd2.Enabled = False

        objDataTabletemp = objData.QueryDatabase(sq)
        If objDataTabletemp.Rows.Count > 0 Then

            For I = 0 To objDataTabletemp.Rows.Count - 1
                AddBoxToLst(objDataTabletemp.Rows(I)("telnum"))
            Next
        End If
        btnAdd2.Enabled = True
    End Sub

    Private Sub btnAdd3_Click(sender As Object, e As EventArgs) Handles btnAdd3.Click
        On Error Resume Next
        lblInfo.Text = ""
        ' Same table and date range as btnAdd2_Click, but the code from cmbCCode3 filters salemenc
        ' instead of CLIENTCODE.
        Dim sq As String = "SELECT telnum FROM CARDSOUTCLI where retdate >= #" & BDate3.Value.Date & "# and retdate <= #" & EDate3.Value.Date & "# "
        If Val(cmbCCode3.Text) > 0 Then
            sq = sq & " and val(salemenc) = " & Val(cmbCCode3.Text) & " "
        End If


        If RBAll.Checked = False Then
            If rdNotTested0.Checked = True Then

                sq = sq & " and simsss = " & 0 & " "
            Else
                If rdActive0.Checked = True Then
                    sq = sq & " and simsss = " & 1 & " "
                Else
                    If rdActive01.Checked = True Then
                        sq = sq & " and simsss = " & 2 & " "
                    Else
                        If rdActive02.Checked = True Then
                            sq = sq & " and simsss = " & 7 & " "
                        Else
                            If rdNotActive0.Checked = True Then
                                sq = sq & " and simsss = " & 8 & " "
                            Else
                                If rdDormant0.Checked = True Then
                                    sq = sq & " and ( simsss = 4 or simsss = 3 or simsss = 5 )"
                                End If

                            End If

                        End If

                    End If
                End If
            End If
        End If

        btnAdd3.Enabled = False

        objDataTabletemp = objData.QueryDatabase(sq)
        If objDataTabletemp.Rows.Count > 0 Then

            For I = 0 To objDataTabletemp.Rows.Count - 1
                AddBoxToLst(objDataTabletemp.Rows(I)("telnum"))
            Next
        End If
        btnAdd3.Enabled = True
    End Sub

    ''' <summary>
    ''' Adds distinct shahnT numbers checked between the two dates, read through objData3. No
    ''' CkOptions filter is applied here. When rdActive02 is checked, each number must also pass
    ''' chkIFfoundOnline, whatever RBAll's state.
    ''' </summary>
    Private Sub btnAdd4_Click(sender As Object, e As EventArgs) Handles btnAdd4.Click
        On Error Resume Next
        lblInfo.Text = ""
        Dim sq As String = "SELECT DISTINCT telnum FROM shahnT where ckdate >= #" & BDate4.Value.Date & "# and ckdate <= #" & EDate4.Value.Date & "# "


        btnAdd4.Enabled = False

        objDataTabletemp = objData3.QueryDatabase(sq)
        If objDataTabletemp.Rows.Count > 0 Then

            For I = 0 To objDataTabletemp.Rows.Count - 1
                If rdActive02.Checked = True Then
                    If chkIFfoundOnline(objDataTabletemp.Rows(I)("telnum")) Then
                        AddBoxToLst(objDataTabletemp.Rows(I)("telnum"))
                    End If

                Else
                    AddBoxToLst(objDataTabletemp.Rows(I)("telnum"))
                End If
            Next
        End If
        btnAdd4.Enabled = True

    End Sub

    ''' <summary>
    ''' Three checks run in order before dialing: the list count must be above zero, lblImEi must
    ''' hold more than 5 characters and ChargePass must hold more than 2. The first check that fails
    ''' shows its own message.
    ''' </summary>
    Private Sub btnOkGo_Click(sender As Object, e As EventArgs) Handles btnOkGo.Click
        On Error Resume Next
        If Val(lblCount.Text) > 0 Then
            If lblImEi.Text.Length > 5 Then
                If ChargePass.Length > 2 Then
                    btnOkGo.Enabled = False
                    btnAnalyser.Enabled = False
                    btnAddTelNums.Enabled = False
                    btnBalanceTra.Enabled = False
                    ' frmDialer is shown before its count label and list are filled. The buttons
                    ' disabled above are re-enabled right away, and then this form hides itself.
                    frmDialer.Show()
                    frmDialer.lblCount.Text = lblCount.Text
                    frmDialer.lstNumbers.Items.AddRange(lstNumbers.Items)
                    btnOkGo.Enabled = True
                    btnAnalyser.Enabled = True
                    btnBalanceTra.Enabled = True
                    btnAddTelNums.Enabled = True
                    Me.Hide()

                Else
                    MsgBox("ادخل كلمة المرور لشريحة الطاير فى الاعدادات واعد تشغيل البرنامج", MsgBoxStyle.Critical, "نجم المبيعات")
                End If
            Else
                MsgBox("ادخل الكود الخاص بالمودم فى الاعدادات واعد تشغيل البرنامج", MsgBoxStyle.Critical, "نجم المبيعات")
            End If

        Else
            MsgBox("لا توجد خطوط محددة للشحن", MsgBoxStyle.Critical, "نجم المبيعات")
        End If
    End Sub

    ''' <summary>
    ''' Enter runs the bag search directly, and only digits and Backspace are let through. The bill,
    ''' sale and return combo boxes below follow the same pattern with their own buttons.
    ''' </summary>
    Private Sub cmbBag_KeyPress(sender As Object, e As KeyPressEventArgs) Handles cmbBag.KeyPress
        On Error Resume Next
        If Asc(e.KeyChar) = 13 Then
            btnBag_Click(sender, e)
        End If
        If Asc(e.KeyChar) <> 8 Then
            If Asc(e.KeyChar) < 48 Or Asc(e.KeyChar) > 57 Then
                e.KeyChar = ChrW(0)
            End If
        End If

    End Sub

    Private Sub cmbBag_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbBag.SelectedIndexChanged

    End Sub

    Private Sub cmbBills_KeyPress(sender As Object, e As KeyPressEventArgs) Handles cmbBills.KeyPress
        If Asc(e.KeyChar) = 13 Then
            btnBuy_Click(sender, e)
        End If
        If Asc(e.KeyChar) <> 8 Then
            If Asc(e.KeyChar) < 48 Or Asc(e.KeyChar) > 57 Then
                e.KeyChar = ChrW(0)
            End If
        End If

    End Sub

    Private Sub cmbBills_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbBills.SelectedIndexChanged

    End Sub

    Private Sub cmbSale_KeyPress(sender As Object, e As KeyPressEventArgs) Handles cmbSale.KeyPress
        If Asc(e.KeyChar) = 13 Then
            btnSale_Click(sender, e)
        End If
        If Asc(e.KeyChar) <> 8 Then
            If Asc(e.KeyChar) < 48 Or Asc(e.KeyChar) > 57 Then
                e.KeyChar = ChrW(0)
            End If
        End If

    End Sub

    Private Sub cmbSale_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbSale.SelectedIndexChanged

    End Sub

    Private Sub cmbRets_KeyPress(sender As Object, e As KeyPressEventArgs) Handles cmbRets.KeyPress
        If Asc(e.KeyChar) = 13 Then
            btnRets_Click(sender, e)
        End If
        If Asc(e.KeyChar) <> 8 Then
            If Asc(e.KeyChar) < 48 Or Asc(e.KeyChar) > 57 Then
                e.KeyChar = ChrW(0)
            End If
        End If

    End Sub


    ''' <summary>
    ''' Saves a USB code only when a password is entered, the code is longer than 30 characters, and
    ''' ChkEncoded accepts decodeUsb's result. The password is stored after Encode7Bit, with quotes
    ''' doubled. When ChkEncoded rejects the code, no message is shown.
    ''' </summary>
    Private Sub btnSaveUsb_Click(sender As Object, e As EventArgs) Handles btnSaveUsb.Click
        On Error Resume Next
        If txtPass.Text.Trim.Length > 0 Then
            If txtUsbCode.Text.Trim.Length > 30 Then
                If ChkEncoded(decodeUsb(txtUsbCode.Text.Trim)) Then
                    objData3.DatabaseCommand("Insert Into OptionsUsb (usbcode,upass) Values ('" & Replace(txtUsbCode.Text.Trim, "'", "''") & "','" & Replace(Encode7Bit(txtPass.Text.Trim), "'", "''") & "')")

                    MsgBox("OK", MsgBoxStyle.Information, "نجم المبيعات")

                End If

            Else
                MsgBox("الرقم خطء", MsgBoxStyle.Critical, "نجم المبيعات")

            End If

        Else
            MsgBox("ادخل كلمة السر", MsgBoxStyle.Critical, "نجم المبيعات")

        End If
    End Sub
    Private Sub btnOpen_Click(sender As Object, e As EventArgs) Handles btnOpen.Click
        OpenFileLoc()
    End Sub

    ''' <summary>
    ''' Runs DoExcelImport only when lblC holds a total above zero, and disables the button while it
    ''' runs.
    ''' </summary>
    Private Sub btnExport_Click(sender As Object, e As EventArgs) Handles btnExport.Click
        On Error Resume Next
        If Val(lblC.Text) > 0 Then
            btnExport.Enabled = False
            DoExcelImport()
            btnExport.Enabled = True
        Else
            MsgBox("لا يوجد خطوط للتنفيذ", MsgBoxStyle.Critical, "نجم المبيعات")

        End If
    End Sub
    ''' <summary>
    ''' lstB1 and lstB2 are parallel lists kept at the same index. lblC is reduced by the selected
    ''' lstB2 value before either item is removed, while that value can still be read.
    ''' </summary>
    Private Sub btnDel_Click(sender As Object, e As EventArgs) Handles btnDel.Click
        On Error Resume Next
        If lstB1.SelectedIndex >= 0 Then
            lblC.Text = Val(lblC.Text) - Val(lstB2.Items(lstB2.SelectedIndex))
            lstB1.Items.RemoveAt(lstB1.SelectedIndex)
            lstB2.Items.RemoveAt(lstB2.SelectedIndex)
        End If
    End Sub

    ''' <summary>
    ''' These two handlers mirror the selection between the paired lists so that index-based removal
    ''' in btnDel_Click takes matching rows.
    ''' </summary>
    Private Sub lstB2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lstB2.SelectedIndexChanged
        If lstB2.SelectedIndex >= 0 Then
            lstB1.SelectedIndex = lstB2.SelectedIndex
        End If
    End Sub

    Private Sub lstB1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lstB1.SelectedIndexChanged
        If lstB1.SelectedIndex >= 0 Then
            lstB2.SelectedIndex = lstB1.SelectedIndex
        End If
    End Sub

    ''' <summary>
    ''' Removes numbers from the list for the picked date range. With RB1 checked it reads shahnT by
    ''' ckdate and optionally enum. Otherwise it reads shahnSms by edate and optionally f1. Each
    ''' telnum is passed to DelFromLst.
    ''' </summary>
    Private Sub btndell_Click(sender As Object, e As EventArgs) Handles btndell.Click
        On Error Resume Next
        lblInfo.Text = ""
        Dim sq As String
        If RB1.Checked = True Then
            If Val(cmbEnums2.Text) > 0 Then

                sq = "SELECT telnum FROM shahnT where ckdate >= #" & BDatedel.Value.Date & "# and ckdate <= #" & eDatedel.Value.Date & "# and enum = " & Val(cmbEnums2.Text)
            Else
                sq = "SELECT telnum FROM shahnT where ckdate >= #" & BDatedel.Value.Date & "# and ckdate <= #" & eDatedel.Value.Date & "# "
            End If
        Else
            If Val(cmbEnums2.Text) > 0 Then
                sq = "SELECT telnum FROM shahnSms where edate >= #" & BDatedel.Value.Date & "# and edate <= #" & eDatedel.Value.Date & "# and f1 = " & Val(cmbEnums2.Text)
            Else
                sq = "SELECT telnum FROM shahnSms where edate >= #" & BDatedel.Value.Date & "# and edate <= #" & eDatedel.Value.Date & "# "
            End If

        End If


        btnDel.Enabled = False

        objDataTabletemp = objData3.QueryDatabase(sq)
        If objDataTabletemp.Rows.Count > 0 Then

            For I = 0 To objDataTabletemp.Rows.Count - 1
                DelFromLst(objDataTabletemp.Rows(I)("telnum"))
            Next
        End If
        btnDel.Enabled = True
    End Sub

    Private Sub btnAnalyser_Click(sender As Object, e As EventArgs) Handles btnAnalyser.Click
        frmAnalyser.Show()
    End Sub

    ''' <summary>
    ''' Adds every distinct shahnT number for the enum in cmbEnums. It does nothing when that enum's
    ''' Val is not above zero.
    ''' </summary>
    Private Sub btnEnums_Click(sender As Object, e As EventArgs) Handles btnEnums.Click
        On Error Resume Next
        If Val(cmbEnums.Text) > 0 Then
            lblInfo.Text = ""

            Dim sq As String = "SELECT DISTINCT telnum FROM shahnT where enum = " & Val(cmbEnums.Text)

            btnEnums.Enabled = False


            objDataTabletemp = objData3.QueryDatabase(sq)
            If objDataTabletemp.Rows.Count > 0 Then

                For I = 0 To objDataTabletemp.Rows.Count - 1
                    AddBoxToLst(objDataTabletemp.Rows(I)("telnum"))
                Next
            End If
            btnEnums.Enabled = True

        End If
    End Sub
    ''' <summary>
    ''' Leaves the shahnT numbers for the enum that have no shahnSms row with the same f1. For
    ''' example, shahnT holding A, B and C and shahnSms holding B gives a list gaining A and C.
    ''' btnEnums_Click must run before the query, because it adds the numbers that the loop then
    ''' removes.
    ''' </summary>
    Private Sub btnAllNot_Click(sender As Object, e As EventArgs) Handles btnAllNot.Click
        On Error Resume Next
        If Val(cmbEnums.Text) > 0 Then
            btnEnums_Click(sender, e)
            Dim sq As String = "SELECT distinct telnum FROM shahnSms where  f1 = " & Val(cmbEnums.Text)
            objDataTabletemp = objData3.QueryDatabase(sq)
            If objDataTabletemp.Rows.Count > 0 Then

                For I = 0 To objDataTabletemp.Rows.Count - 1
                    DelFromLst(objDataTabletemp.Rows(I)("telnum"))
                Next
            End If
        End If
    End Sub

    Private Sub btnAddTelNums_Click(sender As Object, e As EventArgs) Handles btnAddTelNums.Click
        frmAddTelNums.Show()


    End Sub

    Private Sub btnAnalyser2_Click(sender As Object, e As EventArgs) Handles btnAnalyser2.Click
        frmAnalyser2.Show()
    End Sub

End Class
