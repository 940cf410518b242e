' Stand-in for Microsoft Excel, reached by the forms through CreateObject("EXCEL.APPLICATION").
' It holds only the members that the import and the exports call, and hands the reading and
' writing of .xls and .xlsx files on to NPOI.
Imports System.IO
Imports System.Runtime.InteropServices
Imports NPOI.HSSF.UserModel
Imports NPOI.SS.UserModel
Imports NPOI.SS.Util
Imports NPOI.XSSF.UserModel

<ProgId("EXCEL.APPLICATION")>
Public Class Application
    Public Property DisplayAlerts As Boolean = True
    Public ReadOnly Property Workbooks As New Workbooks

    ''' <summary>Ends this Excel: the workbooks still open are closed without saving.</summary>
    Public Sub Quit()
        For Each Book In Workbooks.Opened.ToArray
            Book.Close()
        Next
    End Sub
End Class

Public Class Workbooks
    Friend ReadOnly Opened As New List(Of Workbook)

    Public Function Open(ByVal Filename As String) As Workbook
        Dim Book As New Workbook(WorkbookFactory.Create(New MemoryStream(File.ReadAllBytes(Workbook.LocalPath(Filename)))), Me)
        Opened.Add(Book)
        Return Book
    End Function
End Class

Public Class Workbook
    Private Book As IWorkbook
    Private ReadOnly Owner As Workbooks

    Friend Sub New(ByVal Book As IWorkbook, ByVal Owner As Workbooks)
        Me.Book = Book
        Me.Owner = Owner
    End Sub

    Friend Shared Function LocalPath(ByVal Filename As String) As String
        Return Filename.Replace("\"c, Path.DirectorySeparatorChar)
    End Function

    ''' <summary>All sheets, or one by its name or its 1-based number.</summary>
    Public ReadOnly Property Worksheets(Optional ByVal Index As Object = Nothing) As Object
        Get
            If Index Is Nothing Then Return New Worksheets(Book)
            ' A name not in the book gives a worksheet holding Nothing here, which fails only when
            ' a cell is read; Excel fails at once.
            If TypeOf Index Is String Then Return New Worksheet(Book.GetSheet(Index))
            Return New Worksheet(Book.GetSheetAt(CInt(Index) - 1))
        End Get
    End Property

    ''' <summary>Writes .xlsx for that extension and .xls for any other, as Excel names the format.</summary>
    Public Sub SaveAs(ByVal Filename As String)
        Filename = LocalPath(Filename)
        Dim Xlsx As Boolean = Path.GetExtension(Filename).ToLower = ".xlsx"
        Dim Target As IWorkbook = Book
        If Xlsx <> TypeOf Book Is XSSFWorkbook Then
            Target = If(Xlsx, New XSSFWorkbook(), New HSSFWorkbook())
            ' The conversion copies only cell values, so styles and formulas are lost and a
            ' Boolean becomes text; Excel keeps them.
            For s = 0 To Book.NumberOfSheets - 1
                Dim Sheet = Target.CreateSheet(Book.GetSheetName(s))
                For Each Row As IRow In Book.GetSheetAt(s)
                    For Each Cell As ICell In Row
                        Dim Copy = New Worksheet(Sheet).Range(New CellReference(Cell).FormatAsString)
                        Copy.Value = New Worksheet(Book.GetSheetAt(s)).Range(New CellReference(Cell).FormatAsString).Value
                    Next
                Next
            Next
        End If
        Using Stream As New FileStream(Filename, FileMode.Create)
            Target.Write(Stream)
        End Using
    End Sub

    Public Sub Close()
        Book.Close()
        Owner.Opened.Remove(Me)
    End Sub
End Class

Public Class Worksheets
    Private ReadOnly Book As IWorkbook

    Friend Sub New(ByVal Book As IWorkbook)
        Me.Book = Book
    End Sub

    Public ReadOnly Property Count As Integer
        Get
            Return Book.NumberOfSheets
        End Get
    End Property
End Class

Public Class Worksheet
    Private ReadOnly Sheet As ISheet

    Friend Sub New(ByVal Sheet As ISheet)
        Me.Sheet = Sheet
    End Sub

    Public ReadOnly Property Name As String
        Get
            Return Sheet.SheetName
        End Get
    End Property

    Public Function Range(ByVal Address As String) As Range
        Return New Range(Sheet, New CellReference(Address))
    End Function
End Class

Public Class Range
    Private ReadOnly Sheet As ISheet
    Private ReadOnly Address As CellReference

    Friend Sub New(ByVal Sheet As ISheet, ByVal Address As CellReference)
        Me.Sheet = Sheet
        Me.Address = Address
    End Sub

    ''' <summary>A number cell gives a Double, text a String, an empty cell Nothing.</summary>
    Public Property Value As Object
        Get
            Dim Cell = Sheet.GetRow(Address.Row)?.GetCell(Address.Col)
            If Cell Is Nothing Then Return Nothing
            Select Case If(Cell.CellType = CellType.Formula, Cell.CachedFormulaResultType, Cell.CellType)
                ' A date-formatted cell gives a Double here, where Excel gives a Date.
                Case CellType.Numeric
                    Return Cell.NumericCellValue
                Case CellType.String
                    Return Cell.StringCellValue
                Case CellType.Boolean
                    Return Cell.BooleanCellValue
            End Select
            Return Nothing
        End Get
        Set(ByVal NewValue As Object)
            Dim Row = If(Sheet.GetRow(Address.Row), Sheet.CreateRow(Address.Row))
            Dim Cell = If(Row.GetCell(Address.Col), Row.CreateCell(Address.Col))
            If TypeOf NewValue Is Double OrElse TypeOf NewValue Is Integer Then
                Cell.SetCellValue(CDbl(NewValue))
            Else
                ' Number-like text stays text here, while Excel makes it a number, so 01221234567
                ' would lose its leading zero.
                Cell.SetCellValue(CStr(NewValue))
            End If
        End Set
    End Property
End Class
