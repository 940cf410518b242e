Imports iCharge
Imports NPOI.SS.UserModel
Imports NPOI.XSSF.UserModel

Public Class ExcelTests
    ''' <summary>
    ''' WorkbookFactory reads both .xls and .xlsx; the workbook is fully loaded before Using closes
    ''' the stream.
    ''' </summary>
    Private Shared Function Workbook(ByVal File As String) As IWorkbook
        Using Stream = IO.File.OpenRead(File)
            Return WorkbookFactory.Create(Stream)
        End Using
    End Function

    ''' <summary>
    ''' Reads column 0 of Sheet1 as text from row First to LastRowNum, so First = 2 skips the two
    ''' rows above the list.
    ''' </summary>
    Private Shared Function Column(ByVal File As String, ByVal First As Integer) As String()
        Dim Sheet = Workbook(File).GetSheet("Sheet1")
        Return Enumerable.Range(First, Sheet.LastRowNum - First + 1).Select(Function(r) Sheet.GetRow(r).GetCell(0).StringCellValue).ToArray
    End Function

    <Fact>
    Public Sub M8_ImportCountsEachSheetDropsOneAndImportsTheNumbers()
        OnUi(Sub()
                 Dim Book As New XSSFWorkbook()
                 ' Sheet S1's column ends at an empty cell; the number after it is not counted.
                 Dim Values = {New Object() {1001234567.0, 121234567.0, "01501234567", Nothing, 1209999999.0}, New Object() {1111111111.0, 1009999999.0}}
                 For s = 0 To 1
                     Dim Sheet = Book.CreateSheet("S" & (s + 1))
                     For r = 0 To Values(s).Length - 1
                         ' A skipped value creates no row at all, leaving a gap in the sheet
                         ' instead of an empty cell.
                         If Values(s)(r) Is Nothing Then Continue For
                         Dim Cell = Sheet.CreateRow(r).CreateCell(0)
                         ' Numbers are written as numeric cells and the third value as text, so
                         ' the import has to handle both cell types.
                         If TypeOf Values(s)(r) Is Double Then Cell.SetCellValue(CDbl(Values(s)(r))) Else Cell.SetCellValue(CStr(Values(s)(r)))
                     Next
                 Next
                 Dim Path = IO.Path.Combine(IO.Path.GetTempPath(), "icharge-import.xlsx")
                 Using Stream = IO.File.Create(Path)
                     Book.Write(Stream)
                 End Using

                 Dim f = Open(iCharge.My.MyProject.Forms.frmMain)
                 f.TabControl1.SelectedTab = f.tab8
                 Files.Enqueue(Path)
                 f.btnOpen.PerformClick()
                 Assert.Equal({"S1", "S2"}, Items(f.lstB1))
                 ' S1 counts 3 because reading stops at its missing fourth row, and S2 counts 2: 3
                 ' + 2 = 5 in lblC.
                 Assert.Equal({"3", "2"}, Items(f.lstB2))
                 Assert.Equal("5", f.lblC.Text)
                 ' Selecting S2's count and deleting it drops its 2 numbers: 5 - 2 = 3.
                 f.lstB2.SelectedIndex = 1
                 f.btnDel.PerformClick()
                 Assert.Equal("3", f.lblC.Text)
                 f.btnExport.PerformClick()
                 ' Only S1's three cells reach lstNumbers, as the eleven-digit numbers asserted.
                 Assert.Equal({"01001234567", "01201234567", "01221234567"}, Items(f.lstNumbers))
                 Assert.Equal("تم استيراد جميع الخطوط بنجاح", Shown.Last)
             End Sub)
    End Sub

    <Fact>
    Public Sub M12_ExportWritesTheListFromRowThreeOfTheTemplate()
        OnUi(Sub()
                 Dim Path = IO.Path.Combine(IO.Path.GetTempPath(), "icharge-export.xls")
                 IO.File.Delete(Path)
                 Dim f = Open(iCharge.My.MyProject.Forms.frmMain)
                 Press(f.txtDail, "01000000002" & vbCr & "01000000001" & vbCr)
                 Files.Enqueue(Path)
                 f.btnExportNums.PerformClick()
                 Assert.Equal("تم تصدير جميع الارقام بنجاح", Shown.Last)
                 ' The numbers were typed in reverse but are read back in ascending order,
                 ' starting at row 2.
                 Assert.Equal({"01000000001", "01000000002"}, Column(Path, 2))
                 ' Row 0 of the export holds a date written as text.
                 Assert.True(Date.TryParse(Workbook(Path).GetSheet("Sheet1").GetRow(0).GetCell(0).StringCellValue, Nothing))
             End Sub)
    End Sub

    <Fact>
    Public Sub N4_AnalyserExportsTheNumbersWithNoConfirmation()
        OnUi(Sub()
                 Dim Data = Db("icharge")
                 Data.DatabaseCommand("insert into shahnT (telnum, enum) values ('01000000001', 5)")
                 Data.DatabaseCommand("insert into shahnT (telnum, enum) values ('01000000002', 5)")
                 ' Both numbers are in bill 5, but only 01000000001 has a confirmation with f1 5,
                 ' so 01000000002 alone counts as missed.
                 Data.DatabaseCommand("insert into shahnSms (telnum, f1) values ('01000000001', 5)")
                 Open(iCharge.My.MyProject.Forms.frmMain).btnAnalyser.PerformClick()
                 Dim f = iCharge.My.MyProject.Forms.frmAnalyser
                 f.cmbBills.Text = "5"
                 f.btnEnums.PerformClick()
                 Dim Path = IO.Path.Combine(IO.Path.GetTempPath(), "icharge-missed.xls")
                 IO.File.Delete(Path)
                 Files.Enqueue(Path)
                 f.btnExp1.PerformClick()
                 Assert.Equal("تم تصدير جميع الخطوط بنجاح", Shown.Last)
                 ' This export has no rows above the list, so reading starts at row 0.
                 Assert.Equal({"01000000002"}, Column(Path, 0))
             End Sub)
    End Sub
End Class
