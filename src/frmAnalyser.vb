' Finds, for a chosen bill number or date, the telephone numbers that have no recorded SMS charge
' message, and shows the SMS records that do exist. AddAllTOlst loads candidate numbers from
' shahnT into lstNumbers, paired row by row with lstStatus. GetAllSmsfromDB then fills the grid
' from shahnSms and removes each number that has a message from that list, so the numbers left are
' the ones still missing one. Those numbers can be exported to Excel, looked up in numsSaved, or
' handed to frmDialer. Every query reuses objDataTabletemp, and Reset must open both CData objects
' on load before any search runs.
Imports System.Data.OleDb
Imports System.Data


Public Class frmAnalyser
    Dim objDataTable As DataTable
    ''' <summary>
    ''' Shared scratch table that every query overwrites; each caller reads it straight after its
    ''' own query.
    ''' </summary>
    Dim objDataTabletemp As DataTable
    Dim objDataTabletemp2 As DataTable
    Dim objData As CData
    Dim objData2 As CData
    Dim objDatatrades As CData
#Region "Export"
    'Save File Dialog
    Private Function OpensaveAs(ByVal tempFilename As String) As String
        ' Returns the chosen path, or "" when the dialog is cancelled or the name has two
        ' characters or fewer; callers treat "" as cancel.
        On Error Resume Next
        SFD.Title = "Save File AS"

        SFD.Filter = "Excel - (*.xls)|*.xls"

        SFD.FilterIndex = 1

        SFD.FileName = tempFilename

        If SFD.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            If Len(SFD.FileName) > 2 Then
                Return SFD.FileName
            End If
        End If
        Return ""
    End Function
    ''' <summary>
    ''' Releases one COM reference from the Excel export, then runs garbage collection so the
    ''' released object can be finalized; any error is shown in a message box instead of being
    ''' raised.
    ''' </summary>
    Private Sub releaseObject(ByVal obj As Object)
        Try
            System.Runtime.InteropServices.Marshal.ReleaseComObject(obj)
            obj = Nothing
        Catch ex As Exception
            obj = Nothing
            MessageBox.Show("Clean Up Memory Error\n" & ex.ToString)
        Finally

            If obj IsNot Nothing Then
                ' Force garbage collection to run
                Dim generation As Integer = GC.GetGeneration(obj)
                GC.Collect(generation)
            Else
                GC.Collect()
                GC.WaitForPendingFinalizers()
            End If

        End Try

    End Sub
#End Region
#Region "payment function&sub"
    Private Sub Reset()

        On Error Resume Next
        ' Both data files are opened from the data folder under the start-up path; every later
        ' query depends on these two objects.
        objData = New CData(Application.StartupPath & "\data\icharge.ngm")
        objData2 = New CData(Application.StartupPath & "\data\svalues.ngm")

        ' Fills the bill combo box with each distinct order number (f1) that appears in shahnSms.
        objDataTabletemp = objData.QueryDatabase("SELECT distinct f1 FROM shahnSms ")
        For I = 0 To objDataTabletemp.Rows.Count - 1
            cmbBills.Items.Add(objDataTabletemp.Rows(I).Item("f1"))
        Next


    End Sub
    'this function to check if a telephone number has been 
    'previously registered
    Private Function chktelNumFound(ByVal eetel As String) As Integer
        On Error Resume Next
        ' Quotes are doubled so a number containing ' stays inside the SQL string literal. Returns
        ' ebag from the first matching row, or 0 when the number is not in numsSaved.
        objDataTabletemp = objData2.QueryDatabase("SELECT ebag FROM numsSaved where  telnum = '" & Replace(eetel, "'", "''") & "'")
        If objDataTabletemp.Rows.Count > 0 Then
            Return objDataTabletemp.Rows(0).Item("ebag")
        Else
            Return 0
        End If
    End Function
    'this sub to add all telephone number of specified bill or date
    Private Sub AddAllTOlst(ByVal SearchValue As String, ByVal SearchBy As Integer)
        On Error Resume Next
        lstNumbers.Items.Clear()
        lstStatus.Items.Clear()
        ' SearchBy 0 matches the bill number against Enum, and 2 matches the date picked in BDate
        ' against ckdate; only these two codes run a query here.
        If SearchBy = 0 Then
            objDataTabletemp = objData.QueryDatabase("SELECT distinct telnum FROM shahnT where  Enum =  " & Val(SearchValue))
        Else
            If SearchBy = 2 Then
                objDataTabletemp = objData.QueryDatabase("SELECT distinct telnum FROM shahnT where  ckdate = #" & BDate.Value.Date & "# ")
            End If
        End If

        'Handles data read from DB Table 
        If (objDataTabletemp.Rows.Count > 0) Then
            Dim x1 As Integer
            For x1 = 0 To objDataTabletemp.Rows.Count - 1
                Me.lstNumbers.Items.Add(objDataTabletemp.Rows(x1).Item("telnum"))
                Me.lstStatus.Items.Add(" ")
            Next
        End If
    End Sub
    'this sub to delete every number has been SMS charged by msg.dailog
    Private Sub DelFromLst(ByVal TelNum As String)
        On Error Resume Next
        Dim Index As Integer = 0
        ' FindString matches the first item that begins with TelNum. The number list holds
        ' distinct values, so one call removes one number and its paired status entry.
        Index = Me.lstNumbers.FindString(TelNum)
        If Index = -1 Then
        Else
            lstNumbers.Items.RemoveAt(Index)
            ' Its status row goes too, so the two lists stay paired by index.
            lstStatus.Items.RemoveAt(Index)

        End If

        Me.lblCount.Text = lstNumbers.Items.Count
    End Sub
    'this sub to Get all SMS charges of specified bill or date
    Private Sub GetAllSmsfromDB(ByVal SearchValue As String, ByVal SearchBy As Integer)
        On Error Resume Next
        Dim GridTable As DataTable = New DataTable("temp")
        GridTable.Columns.Add("الرقم")
        ' The date arrives as a "yyyy/MM/dd" string from Format and is converted when stored in
        ' this Date column.
        GridTable.Columns.Add("التاريخ", GetType(Date))

        GridTable.Columns.Add("المبلغ")
        GridTable.Columns.Add("الرصيد")
        GridTable.Columns.Add("نص الرسالة")
        GridTable.Columns.Add("رقم امر الشحن")
        GridTable.Columns.Add("وقت الرسالة")
        GridTable.Columns.Add("مسلسل")

        Dim Serial As Integer = 0
        ' SearchBy 0 filters shahnSms by bill number in f1, 1 by telephone number, and 2 by the
        ' BDate date; rows come back in id order.
        If SearchBy = 0 Then
            objDataTabletemp = objData.QueryDatabase("SELECT * FROM shahnSms where  f1 =  " & Val(SearchValue) & "   order by id")
        Else
            If SearchBy = 1 Then
                objDataTabletemp = objData.QueryDatabase("SELECT * FROM shahnSms where  telnum =  '" & Replace(SearchValue, "'", "''") & "'   order by id")
            Else
                If SearchBy = 2 Then
                    objDataTabletemp = objData.QueryDatabase("SELECT * FROM shahnSms where  edate = #" & BDate.Value.Date & "#  order by id")

                End If
            End If
        End If


        'Handles data read from DB Table 
        If (objDataTabletemp.Rows.Count > 0) Then
            For x1 = 0 To objDataTabletemp.Rows.Count - 1
                Dim dr As DataRow = GridTable.NewRow
                dr(0) = objDataTabletemp.Rows(x1).Item("telnum")
                dr(1) = Format(objDataTabletemp.Rows(x1).Item("edate"), "yyyy/MM/dd")
                dr(2) = Val(objDataTabletemp.Rows(x1).Item("emony"))
                dr(3) = Val(objDataTabletemp.Rows(x1).Item("balance"))
                dr(4) = objDataTabletemp.Rows(x1).Item("smstxt")
                dr(5) = objDataTabletemp.Rows(x1).Item("f1")
                dr(6) = objDataTabletemp.Rows(x1).Item("etime")

                ' Serial numbers rows 1, 2, 3… in grid order, independent of the database id.
                Serial = Serial + 1
                dr(7) = Serial
                GridTable.Rows.Add(dr)
                dr = Nothing


                ' Strikes this messaged number from lstNumbers. A number with several SMS rows is
                ' removed on its first row; later calls find nothing and leave the list as it is.
                DelFromLst(objDataTabletemp.Rows(x1).Item("telnum"))

            Next
        End If
        ' lblC01 shows the count of SMS rows found, and lblCount shows the numbers still without a
        ' message.
        lblC01.Text = objDataTabletemp.Rows.Count
        lblCount.Text = lstNumbers.Items.Count
        dataViewGrid.DataSource = GridTable
        ' Grid columns follow the eight columns added to GridTable, in the same order; the message
        ' text column gets the widest slot.
        dataViewGrid.Columns(0).Width = 100
        dataViewGrid.Columns(1).Width = 100
        dataViewGrid.Columns(2).Width = 50
        dataViewGrid.Columns(3).Width = 50
        dataViewGrid.Columns(4).Width = 550
        dataViewGrid.Columns(5).Width = 50
        dataViewGrid.Columns(6).Width = 200
        dataViewGrid.Columns(7).Width = 50


    End Sub


#End Region


    Private Sub frmAnalyser_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        On Error Resume Next
        Reset()

    End Sub

    Private Sub btnEdate_Click(sender As Object, e As EventArgs) Handles btnEdate.Click
        On Error Resume Next
        AddAllTOlst("ff", 2)
        GetAllSmsfromDB("ff", 2)

    End Sub

    Private Sub btnTelNum_Click(sender As Object, e As EventArgs) Handles btnTelNum.Click
        On Error Resume Next
        ' Only an 11-character number is searched. The telephone search skips AddAllTOlst, so
        ' lstNumbers keeps whatever the last bill or date search left.
        If txtTelNum.Text.Trim.Length = 11 Then
            GetAllSmsfromDB(txtTelNum.Text.Trim, 1)
        Else
            MsgBox("حدد رقم معين من فضلك", MsgBoxStyle.Critical, "نجم المبيعات")
        End If

    End Sub

    Private Sub btnEnums_Click(sender As Object, e As EventArgs) Handles btnEnums.Click
        On Error Resume Next
        ' Val turns non-numeric or empty text into 0, so "" or "abc" is rejected and "12" searches
        ' bill 12.
        If Val(cmbBills.Text) > 0 Then

            AddAllTOlst(Val(cmbBills.Text), 0)
            GetAllSmsfromDB(Val(cmbBills.Text), 0)
        Else
            MsgBox("حدد رقم امر شحن من فضلك", MsgBoxStyle.Critical, "نجم المبيعات")
        End If
    End Sub

    Private Sub txtTelNum_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtTelNum.KeyPress
        On Error Resume Next

        ' Enter (13) runs the search when the number is complete.
        If Asc(e.KeyChar) = 13 Then
            If txtTelNum.Text.Trim.Length = 11 Then
                btnTelNum_Click(sender, e)
            End If
        End If
        ' Backspace (8) and digits 0–9 (48–57) pass; any other key, such as "a" (97), becomes
        ' ChrW(0) and is discarded.
        If Asc(e.KeyChar) <> 8 Then
            If Asc(e.KeyChar) < 48 Or Asc(e.KeyChar) > 57 Then
                e.KeyChar = ChrW(0)
            End If
        End If
    End Sub

    Private Sub txtTelNum_TextChanged(sender As Object, e As EventArgs) Handles txtTelNum.TextChanged

    End Sub

    Private Sub cmbBills_KeyPress(sender As Object, e As KeyPressEventArgs) Handles cmbBills.KeyPress
        On Error Resume Next
        ' Same Enter and digits-only rules as the telephone box, applied to the bill number.
        If Asc(e.KeyChar) = 13 Then
            If Val(cmbBills.Text) > 0 Then
                btnEnums_Click(sender, e)
            End If
        End If
        If Asc(e.KeyChar) <> 8 Then
            If Asc(e.KeyChar) < 48 Or Asc(e.KeyChar) > 57 Then
                e.KeyChar = ChrW(0)
            End If
        End If
    End Sub



    Private Sub btnExp1_Click(sender As Object, e As EventArgs) Handles btnExp1.Click
        On Error GoTo L0
        Dim savefile_name As String = ""

        Dim xlApp As Object
        Dim xlWorkBook As Object
        Dim WorkSheet1 As Object
        Dim Index As Double = 0
        Dim Row As Double = 1

        If Not lstNumbers.Items.Count > 0 Then
            MsgBox("لا توجد ارقام للتصدير", MsgBoxStyle.Critical, "نجم المبيعات")
            Exit Sub
        End If

        Dim tempFilename As String = "X_Dials_not"

        If Len(tempFilename) > 2 Then
            savefile_name = OpensaveAs(tempFilename)
        Else
            Exit Sub
        End If
        If savefile_name = "" Then Exit Sub

        Me.Cursor = Cursors.WaitCursor
        xlApp = CreateObject("EXCEL.APPLICATION")

        ' Writes into a template workbook from the reports folder, and SaveAs sends the result to
        ' the chosen path without saving the template itself.
        xlWorkBook = xlApp.Workbooks.Open(Application.StartupPath & "\reports\icharge1.xls")

        ' Stops Excel from prompting, for example when SaveAs would overwrite an existing file.
        xlApp.DisplayAlerts = False
        WorkSheet1 = xlWorkBook.Worksheets("Sheet1")

        ' Each remaining number goes into column A, starting at row 1, one row per number.
        For Index = 0 To lstNumbers.Items.Count - 1
            WorkSheet1.Range("A" & Row.ToString).Value = lstNumbers.Items.Item(Index)
            Row += 1
        Next

        xlWorkBook.SaveAs(savefile_name)
        xlWorkBook.Close()
        xlApp.Quit()


        releaseObject(xlApp)
        releaseObject(xlWorkBook)
        releaseObject(WorkSheet1)
        xlApp = Nothing

        Me.Cursor = Cursors.Default

        ' Row starts at 1 and rises once per number written, so the success message needs at least
        ' one written row.
        If Row > 1 Then
            MsgBox("تم تصدير جميع الخطوط بنجاح", MsgBoxStyle.Information, "نجم المبيعات")
        End If
        Exit Sub
L0:
        ' On any failure Excel is quit so no hidden Excel process is left running, and the cursor
        ' is restored.
        If xlApp IsNot Nothing Then xlApp.Quit()
        Me.Cursor = Cursors.Default
        MsgBox("حدث خطء", MsgBoxStyle.Critical, "نجم المبيعات")
    End Sub

    Private Sub btnChargeMissed_Click(sender As Object, e As EventArgs) Handles btnChargeMissed.Click

        On Error Resume Next
        ' lblCount holds the count of numbers still without a message, set by DelFromLst and
        ' GetAllSmsfromDB.
        If Val(lblCount.Text) <= 0 Then
            MsgBox("لا توجد خطوط محددة للشحن", MsgBoxStyle.Critical, "نجم المبيعات")
            Exit Sub
        End If

        ' A charge password longer than two characters must be set in publicdic before dialing.
        If Not publicdic.ChargePass.Length > 2 Then
            MsgBox("ادخل كلمة المرور لشريحة الطاير فى الاعدادات واعد تشغيل البرنامج", MsgBoxStyle.Critical, "نجم المبيعات")
            Exit Sub
        End If

        btnChargeMissed.Enabled = False
        frmDialer.Show()
        frmDialer.lblCount.Text = lblCount.Text
        ' The remaining numbers are copied into the dialer's list, and this form is hidden rather
        ' than closed.
        frmDialer.lstNumbers.Items.AddRange(lstNumbers.Items)
        Me.Hide()

    End Sub

    Private Sub lstNumbers_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lstNumbers.SelectedIndexChanged
        On Error Resume Next
        ' Keeps the two lists in step: selecting a number selects the status at the same index.
        If lstStatus.Items.Count > 0 Then
            If lstNumbers.SelectedIndex >= 0 Then
                lstStatus.SelectedIndex = lstNumbers.SelectedIndex
            End If
        End If
    End Sub

    Private Sub lstStatus_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lstStatus.SelectedIndexChanged
        ' The reverse link: selecting a status selects its number.
        If lstStatus.SelectedIndex >= 0 Then
            lstNumbers.SelectedIndex = lstStatus.SelectedIndex
        End If
    End Sub

    Private Sub btnEqry_Click(sender As Object, e As EventArgs) Handles btnEqry.Click
        On Error Resume Next
        If lstNumbers.Items.Count > 0 Then
            For I = 0 To lstNumbers.Items.Count - 1

                ' Each status entry is replaced by the ebag value saved for that number, or 0 if
                ' the number is not in numsSaved; this relies on both lists having the same
                ' length.
                lstStatus.Items.Item(I) = chktelNumFound(lstNumbers.Items.Item(I))
            Next
        End If

    End Sub
End Class
