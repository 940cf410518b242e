Imports System.IO
Imports System.Text.RegularExpressions
Imports Mono.Data.Sqlite

''' <summary>
''' One database file of the program. The .ngm files are SQLite databases; a file that does not
''' exist is made from the .sql schema of the same name beside it. The forms' SQL is written for
''' Jet, so each statement has its #date# literals turned into parameters before it runs, and
''' Jet's val() is there as a function. Values given after a query's SQL are bound in order to
''' @p0, @p1 and so on. SQL errors are thrown to the caller.
''' </summary>
Public Class CData
    ' A quoted string is matched first so that a # inside it is left alone.
    Private Shared ReadOnly JetLiteral As New Regex("'(?:[^']|'')*'|#([^#']*)#")
    Private ReadOnly ConnectionString As String

    Shared Sub New()
        SqliteFunction.RegisterFunction(GetType(JetVal))
    End Sub

    Public Sub New(ByVal DbPath As String)
        DbPath = DbPath.Replace("\"c, Path.DirectorySeparatorChar)
        ConnectionString = "Data Source=" & DbPath
        If Not File.Exists(DbPath) Then
            DatabaseCommand(File.ReadAllText(Path.ChangeExtension(DbPath, ".sql")))
        End If
    End Sub

    Public Function QueryDatabase(ByVal Sql As String, ParamArray Values() As Object) As DataTable
        Dim Table As New DataTable
        Using Connection As New SqliteConnection(ConnectionString)
            Connection.Open()
            Using Adapter As New SqliteDataAdapter(MakeCommand(Sql, Connection, Values))
                Adapter.Fill(Table)
            End Using
        End Using
        Return Table
    End Function

    Public Sub DatabaseCommand(ByVal Sql As String)
        Using Connection As New SqliteConnection(ConnectionString)
            Connection.Open()
            MakeCommand(Sql, Connection, {}).ExecuteNonQuery()
        End Using
    End Sub

    Private Function MakeCommand(ByVal Sql As String, ByVal Connection As SqliteConnection, ByVal Values() As Object) As SqliteCommand
        Dim Command As New SqliteCommand(Connection)
        Command.CommandText = JetLiteral.Replace(Sql, Function(m As Match)
                                                           Dim Value As Date
                                                           If Not m.Groups(1).Success OrElse Not Date.TryParse(m.Groups(1).Value, Value) Then Return m.Value
                                                           Dim Name As String = "@d" & Command.Parameters.Count
                                                           Command.Parameters.AddWithValue(Name, Value)
                                                           Return Name
                                                       End Function)
        For i = 0 To Values.Length - 1
            Command.Parameters.AddWithValue("@p" & i, Values(i))
        Next
        Return Command
    End Function

    <SqliteFunction(Name:="val", Arguments:=1, FuncType:=FunctionType.Scalar)>
    Private Class JetVal
        Inherits SqliteFunction
        Public Overrides Function Invoke(ByVal args() As Object) As Object
            Return Val(If(args(0), "").ToString)
        End Function
    End Class
End Class
