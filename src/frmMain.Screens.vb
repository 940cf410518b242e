' Fills the main screen's number list from saved-number queries, deletes a USB code record, picks
' the modem code, exports the list to Excel, and passes the list to the SMS and transfer screens.
' The two query handlers run through objData2 into the shared table objDataTabletemp, and each
' telnum found goes through AddBoxToLst. lblImEi holds the modem code chosen in cmbIEMI. Both
' hand-off handlers stop while that code is 5 characters or shorter. Otherwise they show the
' target form, then copy lblCount and lstNumbers into it.
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer

    Friend WithEvents btnOkGo As System.Windows.Forms.Button
    Friend WithEvents lblImEi As System.Windows.Forms.Label

    Private Sub btnEnumsW_Click(sender As Object, e As EventArgs) Handles btnEnumsW.Click
        ' Errors are passed over statement by statement, so the button is re-enabled at the end
        ' even when the query or a row step fails.
        On Error Resume Next
        ' Val reads leading digits and yields 0 for blank or non-numeric text, so "4x" queries 4
        ' while "" exits before any query.
        If Val(cmbEnumsW.Text) <= 0 Then Exit Sub
        lblInfo.Text = ""
        ' The number from Val, not the raw text, is joined into the SQL, so only a numeric value
        ' reaches the query.
        Dim Statment As String = "SELECT DISTINCT telnum FROM numsSaved where enums = " & Val(cmbEnumsW.Text)
        btnEnumsW.Enabled = False
        objDataTabletemp = objData2.QueryDatabase(Statment)
        If objDataTabletemp.Rows.Count > 0 Then
            For i As Integer = 0 To objDataTabletemp.Rows.Count - 1
                AddBoxToLst(objDataTabletemp.Rows(i).Item("telnum"))
            Next
        End If
        btnEnumsW.Enabled = True
    End Sub

    Private Sub btnEbag_Click(sender As Object, e As EventArgs) Handles btnEbag.Click
        On Error Resume Next
        If Val(cmbEbag.Text) <= 0 Then Exit Sub
        lblInfo.Text = ""
        ' Same flow as the enums handler, filtered on the ebag column instead.
        Dim Statment As String = "SELECT DISTINCT telnum FROM numsSaved where ebag = " & Val(cmbEbag.Text)
        btnEbag.Enabled = False
        objDataTabletemp = objData2.QueryDatabase(Statment)
        If objDataTabletemp.Rows.Count > 0 Then
            For i As Integer = 0 To objDataTabletemp.Rows.Count - 1
                AddBoxToLst(objDataTabletemp.Rows(i).Item("telnum"))
            Next
        End If
        btnEbag.Enabled = True
    End Sub

    Private Sub btnDelCode_Click(sender As Object, e As EventArgs) Handles btnDelCode.Click
        On Error Resume Next
        ' Single quotes are doubled so the code stays inside the SQL literal. Err.Number is
        ' checked afterwards because Resume Next keeps running past a failed delete.
        objData3.DatabaseCommand("delete from OptionsUsb where usbcode = '" & txtUsbCode.Text.Trim.Replace("'", "''") & "' ")
        If Err.Number <> 0 Then
            MsgBox("حدث خطء", MsgBoxStyle.Critical, "نجم المبيعات")
            Exit Sub
        End If
        MsgBox("تم الحذف", MsgBoxStyle.Information, "نجم المبيعات")

    End Sub

    Private Sub cmbIEMI_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbIEMI.SelectedIndexChanged
        IMStand = cmbIEMI.Text
        lblImEi.Text = IMStand
        ' The chosen code is kept in IMStand and shown in lblImEi before being handed to
        ' getPassFromCode.
        Call getPassFromCode(lblImEi.Text)
    End Sub

    Private Sub btnTornetra_Click(sender As Object, e As EventArgs) Handles btnTornetra.Click
        ' As for the transfer screen, a modem code of 5 characters or fewer is treated as not set.
        If lblImEi.Text.Length <= 5 Then
            MsgBox("ادخل الكود الخاص بالمودم فى الاعدادات واعد تشغيل البرنامج", MsgBoxStyle.Critical, "نجم المبيعات")
            Exit Sub
        End If
        ' The form is shown before its list is filled, and AddRange appends to any items already
        ' there.
        frmSendSmsE.Show()
        frmSendSmsE.lblCount.Text = lblCount.Text
        frmSendSmsE.lstNumbers.Items.AddRange(lstNumbers.Items)

    End Sub

    Private Sub btnExportNums_Click(sender As Object, e As EventArgs) Handles btnExportNums.Click
        On Error GoTo L0
        Dim filename As String = ""
        Dim xlapp, xlbook, xlsheet As Object
        ' Row starts at 3 so numbers fill column A from A3 down, leaving A1 for the export time.
        ' For example, two numbers land in A3 and A4.
        Dim Row, Index As Double
        Dim DefaultName As String
        Index = 0
        Row = 3

        If lstNumbers.Items.Count > 0 Then
        Else
            MsgBox("حدد ارقام لكى تقوم بتصديرها", MsgBoxStyle.Critical, "نجم المبيعات")
            Exit Sub
        End If


        DefaultName = "Dials_" & DateAndTime.Today.Month.ToString & "_" & DateAndTime.Today.Day.ToString

        If Len(DefaultName) > 2 Then
            filename = OpensaveAs(DefaultName)
        Else
            Exit Sub
        End If

        ' An empty name from OpensaveAs ends the export before Excel is started.
        If filename = "" Then Exit Sub
        Cursor = Cursors.WaitCursor
        '------------------------------
        xlapp = CreateObject("EXCEL.APPLICATION") 'this will open Excel
        ' SaveAs later writes to the chosen file, so the template under the reports folder is left
        ' unchanged.
        xlbook = xlapp.Workbooks.Open(Application.StartupPath & "\reports\xyz10.xls") 'this statement will open the template workbook

        ' With alerts off, SaveAs replaces an existing file without prompting.
        xlapp.DisplayAlerts = False

        xlsheet = xlbook.Worksheets("Sheet1") 'Makes sheet1 active - the sheet you specify
        xlsheet.Range("A1").Value = Now.ToString
        While Index <= lstNumbers.Items.Count - 1
            xlsheet.Range(("A" & Row.ToString)).Value = lstNumbers.Items.Item(Index)
            Row = Row + 1
            Index += 1

        End While


        xlbook.SaveAs(filename)
        xlbook.Close()

        ' Quit ends the Excel process, and releasing the COM references lets it go from memory.
        xlapp.Quit()
        releaseObject(xlapp)
        releaseObject(xlbook)
        releaseObject(xlsheet)
        xlapp = Nothing
        '------------------------------
        Cursor = Cursors.Default
        MsgBox("تم تصدير جميع الارقام بنجاح", MsgBoxStyle.Information, "نجم المبيعات")
        Exit Sub
L0:
        ' Excel is quit only if it was created before the failure, and the wait cursor is reset.
        If xlapp IsNot Nothing Then xlapp.Quit()
        Cursor = Cursors.Default
        MsgBox("حدث خطء", MsgBoxStyle.Critical, "نجم المبيعات")


    End Sub

    Private Sub btnBalanceTra_Click(sender As Object, e As EventArgs) Handles btnBalanceTra.Click
        ' Val of the count label must be positive, so a blank or zero count blocks the transfer.
        If Val(lblCount.Text) <= 0 Then
            MsgBox("لا توجد خطوط محددة للتحويل", MsgBoxStyle.Critical, "نجم المبيعات")
            Exit Sub
        End If

        If lblImEi.Text.Length <= 5 Then
            MsgBox("ادخل الكود الخاص بالمودم فى الاعدادات واعد تشغيل البرنامج", MsgBoxStyle.Critical, "نجم المبيعات")
            Exit Sub
        End If
        ' The buttons are disabled while the transfer form is shown and filled, then re-enabled
        ' before the main form hides.
        btnOkGo.Enabled = False
        btnAnalyser.Enabled = False
        btnAddTelNums.Enabled = False
        btnBalanceTra.Enabled = False
        frmDialerTra.Show()
        frmDialerTra.lblCount.Text = lblCount.Text
        frmDialerTra.lstNumbers.Items.AddRange(lstNumbers.Items)
        btnOkGo.Enabled = True
        btnAnalyser.Enabled = True
        btnBalanceTra.Enabled = True
        btnAddTelNums.Enabled = True
        Me.Hide()

    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Components are disposed only on an explicit dispose, not from finalization. The base
            ' dispose runs in Finally even if that throws.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
