' Stand-in for WMI's System.Management, whose searcher Mono leaves unimplemented. It holds only
' what the screens' TryToConnect call: a "SELECT * FROM Win32_PnPEntity" query answers one
' device for each name in the environment variable PNP_DEVICES (names separated by ";"), each
' with its "name" property; an empty name stands for a device that has none. Any other query
' answers no device.
Imports System.Collections
Imports System.Collections.Generic

Public Class ManagementObjectSearcher
    Private ReadOnly Query As String

    Public Sub New(ByVal Scope As String, ByVal Query As String)
        Me.Query = Query
    End Sub

    Public Function [Get]() As ManagementObjectCollection
        Dim Found As New List(Of ManagementObject)
        If Query.Trim.Equals("SELECT * FROM Win32_PnPEntity", StringComparison.OrdinalIgnoreCase) Then
            For Each Name In If(Environment.GetEnvironmentVariable("PNP_DEVICES"), "").Split(";"c)
                Found.Add(New ManagementObject(If(Name = "", Nothing, Name)))
            Next
        End If
        Return New ManagementObjectCollection(Found)
    End Function
End Class

Public Class ManagementObjectCollection
    Implements IEnumerable

    Private ReadOnly Items As List(Of ManagementObject)

    Friend Sub New(ByVal Items As List(Of ManagementObject))
        Me.Items = Items
    End Sub

    Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
        Return Items.GetEnumerator()
    End Function
End Class

Public Class ManagementBaseObject
    Public ReadOnly Property Properties As PropertyDataCollection

    Friend Sub New(ByVal Name As String)
        Properties = New PropertyDataCollection(Name)
    End Sub
End Class

Public Class ManagementObject
    Inherits ManagementBaseObject

    Friend Sub New(ByVal Name As String)
        MyBase.New(Name)
    End Sub
End Class

Public Class PropertyDataCollection
    Private ReadOnly Name As String

    Friend Sub New(ByVal Name As String)
        Me.Name = Name
    End Sub

    Default Public ReadOnly Property Item(ByVal PropertyName As String) As PropertyData
        Get
            Return New PropertyData(If(PropertyName.Equals("name", StringComparison.OrdinalIgnoreCase), Name, Nothing))
        End Get
    End Property
End Class

Public Class PropertyData
    Public ReadOnly Property Value As Object

    Friend Sub New(ByVal Value As Object)
        Me.Value = Value
    End Sub
End Class
