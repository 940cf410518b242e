' Builds the main form's helper layer over three local databases and Excel workbooks. Phone
' numbers are read from one column of every sheet in a chosen workbook, normalized to 11 digits
' and collected in lstNumbers. Other helpers fill combo boxes, update a line's state across the
' card tables, warn when a number was topped up before, and load USB codes and charge passwords
' into publicdic. OpenFileLoc runs OpenExcelFileToprocess, which fills lstB1, lstB2 and lblC;
' DoExcelImport depends on those three and on cmbColom naming the column. The shared
' objDataTabletemp and objDataTabletemp2 fields are overwritten by each query.
Imports System.Management
Imports System.IO
Imports iCharge.CData


Partial Public Class frmMain
    Inherits Form

    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Opens the three local databases under the data folder next to the executable. objData holds
    ''' cards, people and ckcallsarch, objData2 holds numsSaved, and objData3 holds OptionsUsb and
    ''' the charge records (shahnT, shahnSms) that the dialers write.
    ''' </summary>
    Private Sub Reset()
        ' If a database fails to open, the assignment is skipped and that field keeps whatever it
        ' held before.
        On Error Resume Next
        objData = New CData(Application.StartupPath & "\data\mainvalue.ngm")
        objData2 = New CData(Application.StartupPath & "\data\svalues.ngm")
        objData3 = New CData(Application.StartupPath & "\data\icharge.ngm")

    End Sub


    ''' <summary>
    ''' Returns the chosen path, or "" when the dialog is cancelled or the name has two characters
    ''' or fewer, so callers test for "" before writing.
    ''' </summary>
    Private Function OpensaveAs(ByVal tempFilename As String) As String
        On Error Resume Next

        SFD.Title = "Save File AS"
        SFD.Filter = "Excel - (*.xls)|*.xls"
        SFD.FilterIndex = 1
        SFD.FileName = tempFilename


        If (SFD.ShowDialog() = DialogResult.OK) Then
            If Len(SFD.FileName) > 2 Then
                Return SFD.FileName

            End If
        End If

        Return ""
    End Function

    ''' <summary>
    ''' Returns True only when shahnSms already has a row for the number and the user answers No.
    ''' Returns False when there is no record or the user confirms, so True means "skip this
    ''' number". The prompt uses the first matching row's amount, date, order number and time.
    ''' </summary>
    Private Function chktelNumFoundsms(ByVal eetel As String) As Boolean
        On Error Resume Next

        objDataTabletemp = objData3.QueryDatabase("SELECT * FROM shahnSms where  telnum = '" & Replace(eetel, "'", "''") & "'")

        If objDataTabletemp.Rows.Count > 0 Then

            Dim Prompt As String = ""

            Prompt = Prompt & "الرقم تم شحنة من قبل بمبلغ " & vbNewLine & objDataTabletemp.Rows(0).Item("emony") & " جنية " & vbNewLine
            Prompt = Prompt & "بتاريخ " & vbNewLine & objDataTabletemp.Rows(0).Item("edate") & vbNewLine
            Prompt = Prompt & "برقم امر شحن " & vbNewLine & objDataTabletemp.Rows(0).Item("f1") & vbNewLine
            Prompt = Prompt & "فى وقت " & vbNewLine & objDataTabletemp.Rows(0).Item("etime") & vbNewLine

            Prompt = Prompt & "هل تريدادخال الرقم بالفعل"

            Dim Answer As Integer = MsgBox(Prompt, vbYesNo + vbCritical, "نجم المبيعات")

            ' Yes confirms that the number is added despite the earlier top-up.
            If Answer = vbYes Then
                Return False
            Else
                Return True
            End If


        Else

            Return False

        End If


    End Function

    ''' <summary>
    ''' Numbers shorter than 10 characters are ignored. Otherwise the same simsss value is written
    ''' to every card table in objData, so a line shows one state whichever table lists it.
    ''' </summary>
    Private Sub SetSimState(ByVal Estate As Integer, ByVal SimNum As String)
        On Error Resume Next
        If SimNum.Length < 10 Then
            Exit Sub
        End If

        ' Doubling single quotes keeps the number a single SQL string literal in each of the
        ' updates below.
        Dim safeNum As String = Replace(SimNum, "'", "''")

        objData.DatabaseCommand("update CARDSIN set simsss = " & Estate & " where telnum = '" & safeNum & "'")
        objData.DatabaseCommand("update CARDSOUTCLI set simsss = " & Estate & " where telnum = '" & safeNum & "'")
        objData.DatabaseCommand("update CardsArch set simsss = " & Estate & " where telnum = '" & safeNum & "'")
        objData.DatabaseCommand("update CARDSBACK set simsss = " & Estate & " where telnum = '" & safeNum & "'")
        objData.DatabaseCommand("update CARDSOUTCLIRET set simsss = " & Estate & " where telnum = '" & safeNum & "'")
        objData.DatabaseCommand("update CARDSOUTIN set simsss = " & Estate & " where telnum = '" & safeNum & "'")
        objData.DatabaseCommand("update CARDSOUTSEL set simsss = " & Estate & " where telnum = '" & safeNum & "'")
    End Sub


    ''' <summary>
    ''' FindString matches the first item that starts with TelNum, so only one item is removed.
    ''' </summary>
    Private Sub DelFromLst(ByVal TelNum As String)
        On Error Resume Next

        Dim Index As Integer = 0

        Index = lstNumbers.FindString(TelNum)

        If Index >= 0 Then
            lstNumbers.Items.RemoveAt(Index)
        End If

        ' The count label is refreshed even when nothing matched.
        lblCount.Text = lstNumbers.Items.Count
    End Sub

    ''' <summary>
    ''' The Open button stays disabled while the workbook is scanned, and the scan runs on the UI
    ''' thread.
    ''' </summary>
    Private Sub OpenFileLoc()
        On Error Resume Next
        ODfile.Title = "Open File"
        ODfile.Filter = "Excel - (*.xls;*.xlsx)|*.xls;*.xlsx"
        ODfile.FilterIndex = 1
        ODfile.Multiselect = False

        If (ODfile.ShowDialog() = DialogResult.OK) Then
            If Len(ODfile.FileName) > 2 Then
                FileNamePath = ODfile.FileName
                btnOpen.Enabled = False
                OpenExcelFileToprocess()
                btnOpen.Enabled = True
            End If
        End If

    End Sub

    ''' <summary>
    ''' Must run after OpenExcelFileToprocess. lstB1 gives sheet names and lstB2 gives row counts,
    ''' in matching order. Reads rows 1 to the count in column cmbColom of each sheet, normalizes
    ''' each non-empty cell and adds it to lstNumbers.
    ''' </summary>
    Private Sub DoExcelImport()
        On Error GoTo hh
        Dim xlApp As Object
        Dim xlbk As Object
        Dim xlws As Object


        Dim Row As Long = 1

        Dim SheetIndex As Integer = 0

        Cursor = Cursors.WaitCursor

        PB1.Minimum = 0
        PB1.Value = 0
        ' lblC holds the total row count over all listed sheets, so the bar advances once per row
        ' read, empty rows included.
        PB1.Maximum = Val(lblC.Text)

        xlApp = CreateObject("EXCEL.APPLICATION")
        xlbk = xlApp.Workbooks.Open(FileNamePath)
        xlApp.DisplayAlerts = False

        Do

            ' Sheets are opened by name from lstB1 and not by position, so only sheets recorded by
            ' the scan are read.
            xlws = xlbk.Worksheets(lstB1.Items(SheetIndex))

            Row = 1
            Do While Row <= lstB2.Items(SheetIndex)
                Dim TelNum As String = ""

                If Not IsNothing(xlws.Range(cmbColom.Text & Row.ToString).value) Then

                    TelNum = FixTelNum(xlws.Range(cmbColom.Text & Row.ToString).value.ToString.Trim)

                    ' AddBoxToLst drops values that are not 11 characters long and any value
                    ' already listed.
                    AddBoxToLst(TelNum)

                End If

                PB1.Value += 1
                ' DoEvents keeps the form and progress bar painting during a long import.
                Application.DoEvents()
                Row += 1
            Loop

            SheetIndex += 1

        Loop While SheetIndex < lstB2.Items.Count And Err.Number = 0


        xlbk.Close()
        xlApp.Quit()
        releaseObject(xlApp)
        releaseObject(xlbk)
        releaseObject(xlws)
        xlApp = Nothing
        Cursor = Cursors.Default

        ' Row ends one past the last sheet's count, so the message appears only when that sheet
        ' had at least 3 rows.
        If Row > 3 Then
            MsgBox("تم استيراد جميع الخطوط بنجاح", vbInformation, "نجم المبيعات")

        End If
        Exit Sub

' Reached on any runtime error. Excel is told to quit so no hidden instance keeps the workbook
' open.
hh:
        If xlApp IsNot Nothing Then xlApp.Quit()
        Cursor = Cursors.Default
        MsgBox("حدث خطء", vbCritical, "نجم المبيعات")
    End Sub

    ''' <summary>
    ''' Adds a leading zero when it is missing and then remaps the prefix. Example: "1221234567"
    ''' becomes "01221234567".
    ''' </summary>
    Private Function FixTelNum(ByVal TelNum As String) As String
        On Error Resume Next

        If TelNum.Substring(0, 1) <> "0" Then
            TelNum = "0" & TelNum
        End If

        Return NewNum(TelNum)
    End Function

    ''' <summary>
    ''' A 10-character number splits into a 3-character prefix and 7 digits. An 11-character number
    ''' splits into 4 and 7. Example: "0121234567" gives "012" and "1234567", which becomes
    ''' "01221234567". Prefixes not in the table are kept, so "01001234567" comes back unchanged.
    ''' Any other length leaves both parts empty and returns "".
    ''' </summary>
    Private Function NewNum(ByVal OldNum As String) As String

        On Error Resume Next

        Dim OldPrefix As String = ""
        Dim NewPrefix As String
        Dim Rest As String = ""


        If Len(OldNum) = 10 Then
            OldPrefix = OldNum.Substring(0, 3)
            Rest = OldNum.Substring(3, 7)
        ElseIf Len(OldNum) = 11 Then
            OldPrefix = OldNum.Substring(0, 4)
            Rest = OldNum.Substring(4, 7)
        End If

        Select Case OldPrefix
            Case "012"
                NewPrefix = "0122"
            Case "017"
                NewPrefix = "0127"
            Case "018"
                NewPrefix = "0128"
            Case "0150"
                NewPrefix = "0120"
            Case "010"
                NewPrefix = "0100"
            Case "016"
                NewPrefix = "0106"
            Case "019"
                NewPrefix = "0109"
            Case "0151"
                NewPrefix = "0101"
            Case "011"
                NewPrefix = "0111"
            Case "014"
                NewPrefix = "0114"
            Case "0152"
                NewPrefix = "0112"
            Case Else
                NewPrefix = OldPrefix
        End Select

        Return NewPrefix & Rest
    End Function


    ''' <summary>
    ''' Counts usable rows per sheet for DoExcelImport. Column cmbColom is read from row 1 down
    ''' until a cell's trimmed text is shorter than 9 characters. Sheets with more than one usable
    ''' row go into lstB1 (name) and lstB2 (count), and every counted row is added to lblC.
    ''' </summary>
    Private Sub OpenExcelFileToprocess()
        On Error GoTo HH2
        Dim xlApp As Object
        Dim xlbk As Object
        Dim xlws As Object


        Dim Row As Long = 1
        ' Sheet is a 1-based worksheet index, matching the COM Worksheets collection.
        Dim Sheet As Double = 1
        Dim SheetCount As Double = 0

        If FileNamePath.Trim = "" Then
            Exit Sub
        End If


        Cursor = Cursors.WaitCursor


        xlApp = CreateObject("EXCEL.APPLICATION")
        xlbk = xlApp.Workbooks.Open(FileNamePath)
        xlApp.DisplayAlerts = False
        Row = 1

        lblC.Text = "0"

        lstB1.Items.Clear()
        lstB2.Items.Clear()

        SheetCount = xlbk.Worksheets.count

Check1:
        ' The label is jumped back to once per sheet, with Row reset to 1 first.
        xlws = xlbk.Worksheets(Sheet)


        ' An empty cell has a value of Nothing, which & "" turns into "". That ends this sheet's
        ' scan the same way a short value does, with no error left pending for the next sheet.
        Do Until (xlws.Range(cmbColom.Text & Row.ToString).value & "").Trim.Length < 9
            Row += 1
        Loop

' Reached both by normal fall-through and by the error handler.
HH2:
        ' Row is the first row that failed. Example: rows 1 to 50 hold numbers and row 51 is blank,
        ' so Row becomes 51 and 50 rows are recorded.
        Row -= 1
        ' A sheet with only one usable row is counted in lblC but left out of lstB1 and lstB2, so
        ' DoExcelImport never reads it.
        If Row > 1 Then
            lstB1.Items.Add(xlws.name)
            lstB2.Items.Add(Row)
        End If



        Sheet += 1
        lblC.Text = Val(lblC.Text) + Row

        If Val(lblC.Text) < 0 Then
            lblC.Text = "0"
        End If


        ' After the error handler has run, Err.Number is non-zero, so scanning stops at the sheet
        ' that raised it.
        If Sheet <= SheetCount And Err.Number = 0 Then
            Row = 1
            GoTo Check1
        End If

        xlbk.Close()
        xlApp.Quit()
        releaseObject(xlApp)
        releaseObject(xlbk)
        releaseObject(xlws)
        xlApp = Nothing
        Cursor = Cursors.Default

    End Sub


    ''' <summary>
    ''' Releases the COM reference and forces a full collection with finalizers, so Excel can exit
    ''' once all references are gone.
    ''' </summary>
    Private Sub releaseObject(ByVal obj As Object)
        Try
            System.Runtime.InteropServices.Marshal.ReleaseComObject(obj)
            obj = Nothing
        Catch ex As Exception
            obj = Nothing
        Finally
            If Not obj Is Nothing Then
                Dim gen = GC.GetGeneration(obj)
                GC.Collect(gen)
            Else
                GC.Collect()
                GC.WaitForPendingFinalizers()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Each code combo and its name combo get the same "0000" or placeholder entry first, then rows
    ''' in query order. Equal indexes in the pair therefore refer to the same person: 1 is
    ''' importers, 2 is sellers, 3 is sales staff.
    ''' </summary>
    Private Sub getPEPCodes()

        On Error Resume Next

        cmbCCode1.Items.Add("0000")
        cmbCName1.Items.Add("0كل الوكلاء")

        cmbCCode2.Items.Add("0000")
        cmbCName2.Items.Add("0كل العملاء")

        cmbCCode3.Items.Add("0000")
        cmbCName3.Items.Add("0كل المندوبين")
        Dim i As Integer

        objDataTabletemp = objData.QueryDatabase("SELECT ecode , ename  FROM saleMens ")

        For i = 0 To objDataTabletemp.Rows.Count - 1
            cmbCCode3.Items.Add(objDataTabletemp.Rows(i).Item("ecode"))
            cmbCName3.Items.Add(objDataTabletemp.Rows(i).Item("ename"))
        Next

        objDataTabletemp = objData.QueryDatabase("SELECT ecode , ename  FROM SELMEN ")

        For i = 0 To objDataTabletemp.Rows.Count - 1
            cmbCCode2.Items.Add(objDataTabletemp.Rows(i).Item("ecode"))
            cmbCName2.Items.Add(objDataTabletemp.Rows(i).Item("ename"))
        Next

        objDataTabletemp = objData.QueryDatabase("SELECT ecode , ename  FROM IMPORTERS ")

        For i = 0 To objDataTabletemp.Rows.Count - 1
            cmbCCode1.Items.Add(objDataTabletemp.Rows(i).Item("ecode"))
            cmbCName1.Items.Add(objDataTabletemp.Rows(i).Item("ename"))
        Next


    End Sub

    ''' <summary>
    ''' cmbIEMI gets the decoded code and txtUsbCode the stored one, in the same order, so an index
    ''' selects the same row in both. The first row also sets the default IMStand and ChargePass.
    ''' With no rows, IMStand stays "" and ChargePass is left unchanged.
    ''' </summary>
    Private Sub getUsbCodes()
        On Error Resume Next
        publicdic.IMStand = ""
        objDataTabletemp2 = objData3.QueryDatabase("SELECT * FROM  OptionsUsb ")

        If objDataTabletemp2.Rows.Count > 0 Then
            Dim ii As Integer
            For ii = 0 To objDataTabletemp2.Rows.Count - 1

                cmbIEMI.Items.Add(decodeUsb(objDataTabletemp2.Rows(ii).Item("usbcode")))
                txtUsbCode.Items.Add(objDataTabletemp2.Rows(ii).Item("usbcode"))
            Next

            publicdic.IMStand = decodeUsb(objDataTabletemp2.Rows(0).Item("usbcode"))
            publicdic.ChargePass = publicdic.Decode7Bit(objDataTabletemp2.Rows(0).Item("upass"))
        End If


    End Sub

    ''' <summary>
    ''' EE is a decoded code. It is encoded again to match the stored usbcode column, and that row's
    ''' upass is decoded into publicdic.ChargePass.
    ''' </summary>
    Private Sub getPassFromCode(ByVal EE As String)
        On Error Resume Next
        Dim eff As String

        eff = encodeUsb(EE)
        objDataTabletemp2 = objData3.QueryDatabase("SELECT upass FROM  OptionsUsb where usbcode = '" & Replace(eff, "'", "''") & "'")

        If objDataTabletemp2.Rows.Count > 0 Then
            publicdic.ChargePass = publicdic.Decode7Bit(objDataTabletemp2.Rows(0).Item("upass"))
        Else
            MsgBox("خطء فى تحميل كلمة السر للشريحة", vbCritical, "نجم المبيعات")
        End If

    End Sub

    ''' <summary>
    ''' Applies decodeUsb's steps in reverse order: invert first, then encode twice.
    ''' </summary>
    Private Function encodeUsb(ByVal ee As String) As String
        On Error Resume Next

        Dim ee1 As String = publicdic.InvertHexString3(ee)
        Dim ee2 As String = publicdic.Encode7Bit(ee1)
        Dim ee3 As String = publicdic.Encode7Bit(ee2)

        Return ee3
    End Function

    Private Function decodeUsb(ByVal ee As String) As String
        On Error Resume Next

        Dim ee1 As String = publicdic.Decode7Bit(ee)
        Dim ee2 As String = publicdic.Decode7Bit(ee1)
        Dim ee3 As String = publicdic.InvertHexString3(ee2)

        Return ee3
    End Function


    ''' <summary>
    ''' Checks the characters from last to first and fails on the first one that is not a single
    ''' digit. An empty string passes.
    ''' </summary>
    Private Function ChkEncoded(ByVal HexString As String) As String
        On Error Resume Next
        Dim I As Integer
        Dim TempNum As String

        For I = HexString.Length - 1 To 0 Step -1
            TempNum = HexString.Substring(I, 1)
            If TempNum Like "#" Then
            Else
                Return False
            End If
        Next I
        Return True
    End Function


    ''' <summary>
    ''' Every combo is cleared before refilling, so repeated calls do not duplicate entries.
    ''' cmbEnums and cmbEnums2 receive the same distinct values from shahnT.
    ''' </summary>
    Private Sub getCompCodes()

        On Error Resume Next

        cmbBills.Items.Clear()
        cmbSale.Items.Clear()
        cmbRets.Items.Clear()
        cmbBag.Items.Clear()
        cmbEnumsW.Items.Clear()
        cmbEbag.Items.Clear()
        cmbEnums.Items.Clear()
        cmbEnums2.Items.Clear()

        Dim i As Integer

        objDataTabletemp = objData.QueryDatabase("SELECT distinct enum FROM CARDSIN ")

        For i = 0 To objDataTabletemp.Rows.Count - 1
            cmbBills.Items.Add(objDataTabletemp.Rows(i).Item("enum"))
        Next

        objDataTabletemp = objData.QueryDatabase("SELECT distinct enum FROM CARDSOUTCLI ")

        For i = 0 To objDataTabletemp.Rows.Count - 1
            cmbSale.Items.Add(objDataTabletemp.Rows(i).Item("enum"))
        Next

        objDataTabletemp = objData.QueryDatabase("SELECT distinct enum FROM CARDSOUTCLIRET ")

        For i = 0 To objDataTabletemp.Rows.Count - 1
            cmbRets.Items.Add(objDataTabletemp.Rows(i).Item("enum"))
        Next

        objDataTabletemp = objData.QueryDatabase("SELECT distinct Bag FROM CARDSIN ")

        For i = 0 To objDataTabletemp.Rows.Count - 1
            cmbBag.Items.Add(objDataTabletemp.Rows(i).Item("Bag"))
        Next

        objDataTabletemp = objData3.QueryDatabase("SELECT distinct Enum FROM shahnT ")

        For i = 0 To objDataTabletemp.Rows.Count - 1
            cmbEnums.Items.Add(objDataTabletemp.Rows(i).Item("Enum"))
            cmbEnums2.Items.Add(objDataTabletemp.Rows(i).Item("Enum"))
        Next

        objDataTabletemp = objData2.QueryDatabase("SELECT distinct enums FROM numsSaved ")

        For i = 0 To objDataTabletemp.Rows.Count - 1
            cmbEnumsW.Items.Add(objDataTabletemp.Rows(i).Item("enums"))
        Next

        objDataTabletemp = objData2.QueryDatabase("SELECT distinct ebag FROM numsSaved ")

        For i = 0 To objDataTabletemp.Rows.Count - 1
            cmbEbag.Items.Add(objDataTabletemp.Rows(i).Item("ebag"))
        Next

    End Sub

    ''' <summary>
    ''' Only 11-character numbers are accepted. Since every listed entry has that length,
    ''' FindString's prefix match amounts to an exact match, which keeps lstNumbers free of
    ''' duplicates.
    ''' </summary>
    Private Sub AddBoxToLst(ByVal TelNum As String)

        On Error Resume Next

        Dim Index As Integer = 0

        If TelNum.Trim.Length <> 11 Then
            ' The warning stays on the label after later valid additions, because nothing here
            ' clears it.
            lblInfo.Text = "توجد ارقام غير صحيحة ولم تضاف"
            Exit Sub
        End If

        Index = lstNumbers.FindString(TelNum)

        If Index < 0 Then
            lstNumbers.Items.Add(TelNum)
        End If

        lblCount.Text = lstNumbers.Items.Count

        Application.DoEvents()

    End Sub

    ''' <summary>
    ''' Works in both directions. A positive numeric input is treated as a code and returns the
    ''' importer's name. Anything else is treated as a name and returns its code. "0000" and the
    ''' all-importers placeholder map to each other without a query, and an unmatched value returns
    ''' "".
    ''' </summary>
    Private Function GetImp(ByVal CodeOrName As String) As String

        On Error Resume Next


        If CodeOrName = "0000" Then
            Return "0كل الوكلاء"
        End If

        If CodeOrName = "0كل الوكلاء" Then
            Return "0000"
        End If

        If Val(CodeOrName) > 0 Then
            ' Matching on val(ecode) makes "12" and "0012" find the same importer.
            objDataTabletemp = objData.QueryDatabase("SELECT * FROM IMPORTERS where val(ecode) = " & Str(Val(CodeOrName)))
            If objDataTabletemp.Rows.Count > 0 Then
                Return objDataTabletemp.Rows(0).Item("ename")
            End If
        Else
            objDataTabletemp = objData.QueryDatabase("SELECT * FROM IMPORTERS where ename = '" & Replace(CodeOrName, "'", "''") & "'")
            If objDataTabletemp.Rows.Count > 0 Then
                Return objDataTabletemp.Rows(0).Item("ecode")
            End If
        End If

        Return ""
    End Function
End Class
