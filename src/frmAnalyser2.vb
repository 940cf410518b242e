''' <summary>
''' Shows charge records or SMS records from the icharge.ngm data file, either for one 11-digit
''' number or for the day picked in BDate. Reset opens objData when the form loads, and every query
''' uses it afterwards. A date search first fills lstNumbers with the distinct numbers charged that
''' day. The chosen loader (SMS when RB2 is checked, charges otherwise) then builds a fresh grid
''' table, adds each amount to lblTotalMony and strikes each row's number from lstNumbers. Callers
''' zero the total first, since the loaders only add to it.
''' </summary>
Public Class frmAnalyser2
    Private objDataTable As DataTable
    ''' <summary>
    ''' Holds only the latest query result; AddAllTOlst and both loaders overwrite it in turn.
    ''' </summary>
    Private objDataTabletemp As DataTable
    Private objDataTabletemp2 As DataTable
    Private objData As CData
    Private objData2 As CData
    Private objDatatrades As CData
    Private Sub Reset()
        On Error Resume Next
        objData = New CData(Application.StartupPath & "\data\icharge.ngm")
    End Sub
    Private Sub AddAllTOlst(ByVal SearchValue As String, ByVal SearchBy As Integer)
        On Error Resume Next
        lstNumbers.Items.Clear()
        ' Only the picked day filters this query; DISTINCT gives one list entry per number even
        ' when it was charged several times.
        objDataTabletemp = objData.QueryDatabase("SELECT distinct telnum FROM shahnums where  edate = #" & BDate.Value.Date & "# ")
        If objDataTabletemp.Rows.Count > 0 Then
            For I = 0 To objDataTabletemp.Rows().Count - 1

                lstNumbers.Items.Add(objDataTabletemp.Rows(I)("telnum"))
            Next
        End If
    End Sub

    Private Sub DelFromLst(ByVal TelNum As String)
        On Error Resume Next
        Dim Index As Integer = 0
        ' FindString matches by prefix and ignores case, so this removes the first sorted entry
        ' that starts with TelNum. A number with no entry leaves the list unchanged.
        Index = lstNumbers.FindString(TelNum)

        If Index < 0 Then

        Else

            lstNumbers.Items.RemoveAt(Index)
        End If
        lblCount.Text = lstNumbers.Items.Count

    End Sub



    ''' <summary>
    ''' As in GetAllChargesfromDB, an error in one row does not stop the grid, the total and the list
    ''' from being brought up to date.
    ''' </summary>
    Private Sub GetAllSmsfromDB(ByVal SearchValue As String, ByVal SearchBy As Integer)
        On Error Resume Next
        Dim GridTable As New DataTable("temp")
        GridTable.Columns.Add("الرقم")
        GridTable.Columns.Add("التاريخ", GetType(DateTime))
        GridTable.Columns.Add("المبلغ")
        GridTable.Columns.Add("الرصيد")
        GridTable.Columns.Add("نص الرسالة")
        GridTable.Columns.Add("وقت الرسالة")
        GridTable.Columns.Add("مسلسل")
        Dim Serial As Integer = 0
        If SearchBy = 1 Then
            ' Doubling each apostrophe keeps the value inside the SQL string literal.
            objDataTabletemp = objData.QueryDatabase("SELECT * FROM shahnumsms where  telnum =  '" & SearchValue.Replace("'", "''") & "'   order by id")

        ElseIf SearchBy = 2 Then
            ' Rows arrive in id order, so the serial numbers 1, 2, 3 follow that order.
            objDataTabletemp = objData.QueryDatabase("SELECT * FROM shahnumsms where  edate = #" & BDate.Value.Date & "#  order by id")
        End If
        If objDataTabletemp.Rows.Count > 0 Then
            For I = 0 To objDataTabletemp.Rows().Count - 1
                Dim dr As DataRow = GridTable.NewRow
                dr.Item(0) = objDataTabletemp.Rows(I).Item("telnum")
                dr.Item(1) = Format(objDataTabletemp.Rows(I).Item("edate"), "yyyy/MM/dd")
                dr.Item(2) = Val(objDataTabletemp.Rows(I).Item("emony"))
                dr.Item(3) = Val(objDataTabletemp.Rows(I).Item("balance"))
                dr.Item(4) = objDataTabletemp.Rows(I).Item("smstxt")
                dr.Item(5) = objDataTabletemp.Rows(I).Item("etime")
                Serial = Serial + 1
                dr.Item(6) = Serial
                ' The label is both display and accumulator, read back with Val: after a reset to
                ' 0, rows of 10 and 5.5 leave it showing 15.5. A blank amount counts as 0.
                lblTotalMony.Text = Val(lblTotalMony.Text) + Val(objDataTabletemp.Rows(I).Item("emony"))
                GridTable.Rows.Add(dr)
                dr = Nothing
                ' In a date search this leaves in the list the numbers charged that day that have
                ' no SMS row. A single-number search does not refill the list, so it only removes
                ' from whatever the last date search left.
                DelFromLst(objDataTabletemp.Rows(I).Item("telnum"))

            Next
        End If
        lblC01.Text = objDataTabletemp.Rows().Count

        lblCount.Text = lstNumbers.Items.Count
        ' Widths are set after binding because the grid builds its columns from GridTable when
        ' DataSource is assigned.
        dataViewGrid.DataSource = GridTable
        dataViewGrid.Columns(0).Width = 100
        dataViewGrid.Columns(1).Width = 100
        dataViewGrid.Columns(2).Width = 50
        dataViewGrid.Columns(3).Width = 50
        dataViewGrid.Columns(4).Width = 500
        dataViewGrid.Columns(5).Width = 200
        dataViewGrid.Columns(6).Width = 50

    End Sub

    Private Sub GetAllChargesfromDB(ByVal SearchValue As String, ByVal SearchBy As Integer)
        On Error Resume Next


        Dim GridTable As New DataTable("temp")
        GridTable.Columns.Add("الرقم")
        GridTable.Columns.Add("التاريخ", GetType(DateTime))
        GridTable.Columns.Add("الوقت")
        GridTable.Columns.Add("المبلغ")
        GridTable.Columns.Add("مسلسل")
        Dim Serial As Integer = 0
        If SearchBy = 1 Then
            objDataTabletemp = objData.QueryDatabase("SELECT * FROM shahnums where  telnum =  '" & SearchValue.Replace("'", "''") & "'   order by id")

        ElseIf SearchBy = 2 Then
            objDataTabletemp = objData.QueryDatabase("SELECT * FROM shahnums where  edate = #" & BDate.Value.Date & "#  order by id")
        End If
        If objDataTabletemp.Rows.Count > 0 Then
            For I = 0 To objDataTabletemp.Rows().Count - 1
                Dim dr As DataRow = GridTable.NewRow
                dr.Item(0) = objDataTabletemp.Rows(I).Item("telnum")
                ' Formatting drops the time of day before the text goes into the DateTime column.
                dr.Item(1) = Format(objDataTabletemp.Rows(I).Item("edate"), "yyyy/MM/dd")
                dr.Item(2) = objDataTabletemp.Rows(I).Item("etime")
                dr.Item(3) = Val(objDataTabletemp.Rows(I).Item("emony"))
                Serial = Serial + 1
                dr.Item(4) = Serial
                lblTotalMony.Text = Val(lblTotalMony.Text) + Val(objDataTabletemp.Rows(I).Item("emony"))
                GridTable.Rows.Add(dr)
                dr = Nothing
                ' In a date search every number returned here was also added by AddAllTOlst, so
                ' the list normally ends empty.
                DelFromLst(objDataTabletemp.Rows(I).Item("telnum"))

            Next
        End If
        lblC01.Text = objDataTabletemp.Rows().Count

        lblCount.Text = lstNumbers.Items.Count
        dataViewGrid.DataSource = GridTable
        dataViewGrid.Columns(0).Width = 100
        dataViewGrid.Columns(1).Width = 100
        dataViewGrid.Columns(2).Width = 100
        dataViewGrid.Columns(3).Width = 200
        dataViewGrid.Columns(4).Width = 50

    End Sub

    Private Sub frmAnalyser2_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        On Error Resume Next
        Reset()
    End Sub

    Private Sub btnEdate_Click(sender As System.Object, e As System.EventArgs) Handles btnEdate.Click
        On Error Resume Next

        ' The list must be filled before the loader runs, because the loader removes numbers from
        ' it.
        AddAllTOlst("ff", 2)
        ' Zeroed here because both loaders add to the label's current value.
        lblTotalMony.Text = "0"
        If RB2.Checked = True Then
            GetAllSmsfromDB("ff", 2)

        Else
            GetAllChargesfromDB("ff", 2)
        End If

    End Sub

    Private Sub btnTelNum_Click(sender As System.Object, e As System.EventArgs) Handles btnTelNum.Click
        On Error Resume Next
        ' Exactly 11 characters after trimming are required; anything else stops with a message.
        If txtTelNum.Text.Trim.Length <> 11 Then
            MsgBox("حدد رقم معين من فضلك", MsgBoxStyle.Critical, "نجم المبيعات")
            Exit Sub
        End If
        lblTotalMony.Text = "0"
        If RB2.Checked = True Then
            GetAllSmsfromDB(txtTelNum.Text.Trim, 1)
        Else
            GetAllChargesfromDB(txtTelNum.Text.Trim, 1)
        End If

    End Sub

    Private Sub txtTelNum_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtTelNum.KeyPress
        On Error Resume Next

        ' Enter with a complete number runs the same search as the button.
        If Asc(e.KeyChar) = 13 Then
            If txtTelNum.Text.Trim.Length = 11 Then
                btnTelNum_Click(sender, e)
            End If
        End If

        ' Backspace (8) passes through; any other non-digit key becomes Chr(0) and is dropped,
        ' including the Enter key after it has started the search.
        If Asc(e.KeyChar) <> 8 Then
            If Asc(e.KeyChar) < 48 Or Asc(e.KeyChar) > 57 Then
                e.KeyChar = Chr(0)
            End If
        End If
    End Sub
 
End Class
