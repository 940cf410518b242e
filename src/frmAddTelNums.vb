' Records 11-digit phone numbers in the numsSaved table, grouping each under a batch number
' (enums) and a carton number (ebag), and moves numbers between that table and frmMain.lstNumbers.
' Reset opens CData, which carries every query and command. Addtelnumber is the one save path for
' both manual Enter-key entry and the bulk loop over frmMain's list; btnAddTolst goes the other
' way and copies grid rows into that list. objDataTabletemp is shared scratch that each query
' overwrites. Every handler uses On Error Resume Next, so a failing statement is skipped and the
' next one runs.
Imports System.Data.OleDb
Public Class frmAddTelNums
    ''' <summary>
    ''' Created by Reset and needed by every other method, so Reset must run before any query.
    ''' </summary>
    Dim objData As CData
    ''' <summary>
    ''' Each query replaces this table, and each method reads it straight after its own query.
    ''' </summary>
    Dim objDataTabletemp As DataTable
    ''' <summary>
    ''' True only during the bulk loops; chktelNumFound reads it to stay silent on duplicates.
    ''' </summary>
    Dim AutoFlag As Boolean

    Private Sub Reset()
        On Error Resume Next
        ' If opening fails, the error is skipped and objData stays as it was, which is Nothing on
        ' first load.
        objData = New CData(Application.StartupPath & "\data\svalues.ngm")
    End Sub

    ''' <summary>
    ''' Ignores anything not exactly 11 characters after trimming. FindString matches list items
    ''' that start with the number, ignoring case, so any such item counts as already present.
    ''' </summary>
    Private Sub AddBoxToLst(ByVal TelNum As String)
        On Error Resume Next
        Dim Index As Integer = 0
        If TelNum.Trim.Length <> 11 Then
            Exit Sub
        End If
        Index = frmMain.lstNumbers.FindString(TelNum)
        If Index >= 0 Then

        Else
            frmMain.lstNumbers.Items.Add(TelNum)


        End If
        frmMain.lblCount.Text = frmMain.lstNumbers.Items.Count
        ' Lets the form repaint while the long copy loop in btnAddTolst_Click runs.
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Highest stored batch plus one, read from the last row of the ascending distinct list. For
    ''' example, stored batches 1, 2 and 7 give 8, and an empty table gives 1.
    ''' </summary>
    Private Function GetNextenums() As Integer
        On Error Resume Next
        objDataTabletemp = objData.QueryDatabase("SELECT distinct enums FROM numsSaved order by enums")
        Dim LastRow = objDataTabletemp.Rows.Count - 1
        If LastRow >= 0 Then
            Return Val(objDataTabletemp.Rows(LastRow)("enums")) + 1

        Else
            Return 1
        End If
    End Function

    ''' <summary>
    ''' Same as GetNextenums, but for cartons across the whole table, not just the current batch.
    ''' </summary>
    Private Function GetNexteBag() As Integer
        On Error Resume Next
        objDataTabletemp = objData.QueryDatabase("SELECT distinct ebag FROM numsSaved order by ebag")
        Dim LastRow = objDataTabletemp.Rows.Count - 1
        If LastRow >= 0 Then
            Return Val(objDataTabletemp.Rows(LastRow)("ebag")) + 1

        Else
            Return 1
        End If
    End Function


    ''' <summary>
    ''' Batch and carton come from the text boxes through Val, so non-numeric text becomes 0. The
    ''' date is written in # delimiters, and single quotes in the number are doubled so it stays
    ''' inside its string literal.
    ''' </summary>
    Private Sub AddTelNum(ByVal eeTel As String)
        On Error Resume Next
        Dim tmpCommand As String = ""
        tmpCommand = "Insert Into numsSaved "
        tmpCommand = tmpCommand & "(enums,edate,ebag,telnum)"
        tmpCommand = tmpCommand & "Values ("
        tmpCommand = tmpCommand & " " & Val(txtEnumSH.Text) & " , "
        tmpCommand = tmpCommand & "#" & Date.Today & "#, "
        tmpCommand = tmpCommand & " " & Val(txtEbag.Text) & " , "
        tmpCommand = tmpCommand & "'" & Replace(eeTel, "'", "''") & "') "
        objData.DatabaseCommand(tmpCommand)
    End Sub

    ''' <summary>
    ''' Colours txtDail to report the outcome: PaleVioletRed when rejected, PaleGreen when saved.
    ''' txtDail_KeyPress reads that colour to decide whether to clear the box. The order is
    ''' validate, check for duplicates, insert, update the count, then roll over the carton.
    ''' </summary>
    Private Sub Addtelnumber()
        On Error Resume Next
        txtDail.BackColor = Color.White
        ' Val of a blank box is 0, so an empty batch or carton is rejected here.
        If Val(txtEbag.Text) <= 0 Or Val(txtEnumSH.Text) <= 0 Then
            MsgBox("اكمل الخانات اللازمة من فضلك", vbCritical, "نجم المبيعات")
            txtDail.BackColor = Color.PaleVioletRed
            Exit Sub
        End If
        ' btnADDAuto.Enabled doubles as the mode flag. It is False only while btnADDAuto_Click
        ' runs its loop, so during that loop the 11-character check and the grid reload below are
        ' skipped, and the duplicate lookup gives no message (AutoFlag).
        If txtDail.Text.Trim.Length <> 11 And btnADDAuto.Enabled Then
            MsgBox("الرقم غير سليم", vbCritical, "نجم المبيعات")
            txtDail.BackColor = Color.PaleVioletRed
            Exit Sub
        End If
        ' Looks for the number across the whole table, not only the current batch.
        If chktelNumFound(txtDail.Text.Trim) Then
            txtDail.BackColor = Color.PaleVioletRed
            Exit Sub
        End If
        AddTelNum(txtDail.Text.Trim)
        If btnADDAuto.Enabled Then
            ' Manual mode reloads the batch so the grid and lblCount show the new row.
            GetAllNumsfromDB(Val(txtEnumSH.Text))
        Else
            ' Auto mode only adds one here; the reload in btnADDAuto_Click sets the true count
            ' after the loop.
            lblCount.Text = Val(lblCount.Text) + 1
        End If
        txtDail.BackColor = Color.PaleGreen
        ' Carton rollover uses lblCount, which holds the batch count. In manual mode it was just
        ' refreshed by GetAllNumsfromDB; in auto mode it was just raised by one. With 100 per
        ' carton, the save that brings the count to 100 moves txtEbag to the next carton. A blank
        ' or zero capacity turns rollover off.
        If Val(txtEbagC.Text) > 0 Then
            If Val(lblCount.Text) Mod Val(txtEbagC.Text) = 0 And Val(lblCount.Text) > 0 Then
                ' Jumps past the highest carton in the table. For example, if the current carton
                ' is 3 and carton 5 exists in another batch, txtEbag becomes 6.
                txtEbag.Text = GetNexteBag()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Exact match on telnum. The message shows the batch and carton of the first matching row, and
    ''' any match returns True.
    ''' </summary>
    Private Function chktelNumFound(ByVal eetel As String) As Boolean
        On Error Resume Next
        objDataTabletemp = objData.QueryDatabase("SELECT * FROM numsSaved where  telnum = '" & Replace(eetel, "'", "''") & "'")
        If objDataTabletemp.Rows.Count > 0 Then
            If Not AutoFlag Then
                MsgBox("الرقم موجود من قبل بالحركة رقم " & vbCrLf & objDataTabletemp.Rows(0).Item("enums") & vbCrLf & "وفاصل رقم " & vbCrLf & objDataTabletemp.Rows(0).Item("ebag"), vbCritical, "نجم المبيعات")
            End If
            Return True
        End If
        Return False
    End Function

    ''' <summary>
    ''' Loads the batch's rows in id order into a two-column table (number, carton) bound to the
    ''' grid. It also sets lblCount, which the carton rollover and the delete prompts read. Val
    ''' turns a blank batch into 0.
    ''' </summary>
    Private Sub GetAllNumsfromDB(ByVal Batch As String)
        On Error Resume Next
        Dim i As Integer

        Dim objtmpDataTable As New DataTable("temp")
        objtmpDataTable.Columns.Add("الرقم")
        objtmpDataTable.Columns.Add("الكرتونة")


        objDataTabletemp = objData.QueryDatabase("SELECT * FROM numsSaved where  enums =  " & Val(Batch) & " order by id")

        If objDataTabletemp.Rows.Count > 0 Then
            For i = 0 To objDataTabletemp.Rows.Count - 1
                Dim objtmpRow As System.Data.DataRow
                objtmpRow = objtmpDataTable.NewRow()
                objtmpRow(0) = objDataTabletemp.Rows(i)("telnum")
                objtmpRow(1) = objDataTabletemp.Rows(i)("ebag")
                objtmpDataTable.Rows.Add(objtmpRow)
                objtmpRow = Nothing
            Next i
        End If
        ' Set even when no rows match, in which case the grid shows an empty table.
        lblCount.Text = objDataTabletemp.Rows.Count
        dataViewGrid.DataSource = objtmpDataTable
        ' Widths are set after binding, because binding creates the grid's columns.
        dataViewGrid.Columns(0).Width = 160
        dataViewGrid.Columns(1).Width = 80
    End Sub

    ''' <summary>
    ''' Same as GetAllNumsfromDB but filters by carton across all batches. lblCount then holds the
    ''' carton's count until the next batch reload.
    ''' </summary>
    Private Sub GetAllNumsfromDBEbag(ByVal Carton As String)
        On Error Resume Next
        Dim i As Integer

        Dim objtmpDataTable As New DataTable("temp")
        objtmpDataTable.Columns.Add("الرقم")
        objtmpDataTable.Columns.Add("الكرتونة")


        objDataTabletemp = objData.QueryDatabase("SELECT * FROM numsSaved where  ebag =  " & Val(Carton) & " order by id")

        If objDataTabletemp.Rows.Count > 0 Then
            For i = 0 To objDataTabletemp.Rows.Count - 1
                Dim objtmpRow As System.Data.DataRow
                objtmpRow = objtmpDataTable.NewRow()
                objtmpRow(0) = objDataTabletemp.Rows(i)("telnum")
                objtmpRow(1) = objDataTabletemp.Rows(i)("ebag")
                objtmpDataTable.Rows.Add(objtmpRow)
                objtmpRow = Nothing
            Next i
        End If
        lblCount.Text = objDataTabletemp.Rows.Count
        dataViewGrid.DataSource = objtmpDataTable
        dataViewGrid.Columns(0).Width = 160
        dataViewGrid.Columns(1).Width = 80
    End Sub

    Private Sub txtDail_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles txtDail.KeyPress
        On Error Resume Next
        If Asc(e.KeyChar) = 13 Then
            ' Enter saves only a full 11-character number, and the box is cleared only when the
            ' save turned it green.
            If txtDail.Text.Trim.Length = 11 Then
                Call Addtelnumber()
                If txtDail.BackColor = Color.PaleGreen Then txtDail.Text = ""
            End If
        End If
        ' Swallows every key except backspace and the digits 0 to 9 by replacing it with ChrW(0).
        ' Enter reaches this check too and is swallowed.
        If Asc(e.KeyChar) <> 8 Then
            If Asc(e.KeyChar) < Asc("0") Or Asc(e.KeyChar) > Asc("9") Then
                e.KeyChar = ChrW(0)
            End If
        End If
    End Sub

    Private Sub frmAddTelNums_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        On Error Resume Next
        ' Reset must come first, because the next two calls query through objData.
        Call Reset()
        btnNewnums_Click(sender, e)
        Button1_Click(sender, e)
        AutoFlag = False
    End Sub

    Private Sub btnNewnums_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNewnums.Click
        On Error Resume Next
        ' A new batch number has no rows yet, so the grid shows empty and lblCount reads 0.
        txtEnumSH.Text = GetNextenums()
        GetAllNumsfromDB(txtEnumSH.Text)
      
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        txtEbag.Text = GetNexteBag()
    End Sub

    Private Sub btnDelNums_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelNums.Click
        On Error Resume Next
        Dim resp As Integer
        ' The count shown is whatever lblCount holds from the last grid load.
        resp = MsgBox("هل  تريد حذف رقم حركة ادخال الخطوط رقم" & txtEnumSH.Text & vbCrLf & " وعددهم " & lblCount.Text, MsgBoxStyle.YesNo + MsgBoxStyle.Question, "نجم المبيعات")
        If resp = MsgBoxResult.No Then Exit Sub
        objData.DatabaseCommand("Delete From numsSaved WHERE enums = " & Val(txtEnumSH.Text))
        MsgBox("تم حذف رقم حركة ادخال الخطوط رقم" & txtEnumSH.Text & vbCrLf & " وعددهم " & lblCount.Text, MsgBoxStyle.Information)

        Call GetAllNumsfromDB(txtEnumSH.Text)
    End Sub

    Private Sub btndelEbag_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btndelEbag.Click
        On Error Resume Next
        Dim resp As Integer
        resp = MsgBox("هل  تريد حذف الكرتونة رقم" & txtEbag.Text, MsgBoxStyle.YesNo + MsgBoxStyle.Question, "نجم المبيعات")
        If resp = MsgBoxResult.No Then Exit Sub
        ' Removes the carton's rows from every batch, then shows the current batch again.
        objData.DatabaseCommand("Delete From numsSaved WHERE ebag = " & Val(txtEbag.Text))
        MsgBox("تم حذف الفاصل رقم" & txtEbag.Text, MsgBoxStyle.Information)
        Call GetAllNumsfromDB(txtEnumSH.Text)
    End Sub

    Private Sub txtEnumSH_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles txtEnumSH.KeyPress
        On Error Resume Next
        If Asc(e.KeyChar) = 13 Then
            ' Enter loads the typed batch only when it is positive.
            If Val(txtEnumSH.Text) > 0 Then
                Call GetAllNumsfromDB(txtEnumSH.Text)

            End If
        End If
        If Asc(e.KeyChar) <> 8 Then
            If Asc(e.KeyChar) < Asc("0") Or Asc(e.KeyChar) > Asc("9") Then
                e.KeyChar = ChrW(0)
            End If
        End If
    End Sub

    Private Sub txtEbag_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles txtEbag.KeyPress
        On Error Resume Next
        If Asc(e.KeyChar) = 13 Then
            If Val(txtEbag.Text) > 0 Then
                Call GetAllNumsfromDBEbag(txtEbag.Text)

            End If
        End If
        If Asc(e.KeyChar) <> 8 Then
            If Asc(e.KeyChar) < Asc("0") Or Asc(e.KeyChar) > Asc("9") Then
                e.KeyChar = ChrW(0)
            End If
        End If

    End Sub

    Private Sub dataViewGrid_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dataViewGrid.CellContentClick
        On Error Resume Next
        ' Keeps the clicked row's number for btnDelOne. A header click gives row -1, and that
        ' error is skipped.
        lblTelNum.Text = dataViewGrid.Item(0, e.RowIndex).Value
    End Sub

    Private Sub btnDelOne_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelOne.Click
        On Error Resume Next

        Dim resp As Integer
        resp = MsgBox("هل  تريد حذف الرقم" & lblTelNum.Text, MsgBoxStyle.YesNo + MsgBoxStyle.Question, "نجم المبيعات")
        If resp = MsgBoxResult.No Then Exit Sub
        ' Deletes every row with this number in any batch.
        objData.DatabaseCommand("Delete From numsSaved WHERE telnum = '" & Replace(lblTelNum.Text, "'", "''") & "'")
        MsgBox("تم حذف الرقم" & lblTelNum.Text, MsgBoxStyle.Information)
        GetAllNumsfromDB(txtEnumSH.Text)
        lblTelNum.Text = ""
    End Sub

    ''' <summary>
    ''' Feeds each item of frmMain's list through Addtelnumber. In this mode the length check is
    ''' skipped, and duplicates are skipped without a message.
    ''' </summary>
    Private Sub btnADDAuto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnADDAuto.Click
        On Error Resume Next
        Dim i As Integer = 0
        Dim resp As Integer
        resp = MsgBox("هل تريد اضافة الخطوط المحددة بالشاشة الرئيسية الى النظام", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "نجم المبيعات")
        If resp = MsgBoxResult.No Then Exit Sub
        AutoFlag = True
        ' Addtelnumber reads this disabled state as the auto-mode switch, so it must be set before
        ' the loop and restored after it.
        btnADDAuto.Enabled = False
        ' Reads Count on every pass. DoEvents lets other events run during the loop, while the
        ' disabled button blocks a second start.
        Do While i < frmMain.lstNumbers.Items.Count
            txtDail.Text = frmMain.lstNumbers.Items(i)
            Call Addtelnumber()
            i = i + 1
            Application.DoEvents()
        Loop
        ' Gives the grid and lblCount their real values after the loop, which only raised the
        ' count by one per save.
        Call GetAllNumsfromDB(Val(txtEnumSH.Text))
        MsgBox("تم اضافة الارقام بنجاح", MsgBoxStyle.Information, "نجم المبيعات")
        AutoFlag = False
        btnADDAuto.Enabled = True
    End Sub

    Private Sub btnAddTolst_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddTolst.Click
        On Error Resume Next
        Dim i As Integer = 0
        Dim resp As Integer
        If dataViewGrid.SelectedRows.Count = 0 Then

            resp = MsgBox("هل تريد اضافة كل الخطوط إلى الشاشة الرئيسية", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "نجم المبيعات")
            If resp = MsgBoxResult.No Then Exit Sub
            ' With nothing selected, selects every row so the loop below copies them all.
            dataViewGrid.SelectAll()
        Else
            resp = MsgBox("هل تريد اضافة الخطوط المحددة إلى الشاشة الرئيسية", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "نجم المبيعات")
            If resp = MsgBoxResult.No Then Exit Sub
        End If
        AutoFlag = True
        btnAddTolst.Enabled = False
        ' Walks the selected rows from the highest index down to zero. AddBoxToLst drops
        ' wrong-length numbers and numbers already in the list.
        i = dataViewGrid.SelectedRows.Count - 1
        While i >= 0
            AddBoxToLst(dataViewGrid.SelectedRows(i).Cells(0).Value)
            i = i - 1
            Application.DoEvents()
        End While
        frmMain.lblCount.Text = frmMain.lstNumbers.Items.Count
        MsgBox("تم اضافة الارقام بنجاح", MsgBoxStyle.Information, "نجم المبيعات")
        AutoFlag = False
        btnAddTolst.Enabled = True
    End Sub
End Class
