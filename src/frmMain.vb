' Holds the main form's working state, namely three CData objects, three DataTables, a current
' index and two strings, together with the WithEvents control fields its handlers can bind to.
' Fields declared with Dim at class level are Private to frmMain and last as long as the form
' instance.
Imports System
Imports System.Data
Imports System.Data.OleDb
Imports System.Management

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Because these are instance fields and not locals, a CData set up in one event handler is
    ''' still reachable from later handlers on the same form.
    ''' </summary>
    Dim objData As CData
    Dim objData2 As CData
    Dim objData3 As CData
    ''' <summary>
    ''' These DataTables start as Nothing, so any code that reads them must assign them first.
    ''' </summary>
    Dim objDataTabletemp As System.Data.DataTable
    Dim objDataTabletemp2 As System.Data.DataTable
    Dim objDataBook As System.Data.DataTable
    ''' <summary>
    ''' Like any Integer field, this starts at 0 when the form is created.
    ''' </summary>
    Dim CurrIndex As Integer


    Dim CLICODE As String
    ''' <summary>
    ''' This stays Nothing until some code assigns a path.
    ''' </summary>
    Dim FileNamePath As String

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Friend WithEvents lets methods with Handles clauses attach to these controls' events, and
    ''' assigning a new control to one of these fields moves those handlers onto the new instance.
    ''' </summary>
    Friend WithEvents btnSaveUsb As System.Windows.Forms.Button
    Friend WithEvents tab8 As System.Windows.Forms.TabPage
    Friend WithEvents lblC As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents btnExport As System.Windows.Forms.Button
    Friend WithEvents btnOpen As System.Windows.Forms.Button
    Friend WithEvents ODfile As System.Windows.Forms.OpenFileDialog
    Friend WithEvents btnDel As System.Windows.Forms.Button
    Friend WithEvents lstB1 As System.Windows.Forms.ListBox
    Friend WithEvents lstB2 As System.Windows.Forms.ListBox
    Friend WithEvents cmbColom As System.Windows.Forms.ComboBox
    Friend WithEvents PB1 As System.Windows.Forms.ProgressBar
    Friend WithEvents RBAll As System.Windows.Forms.RadioButton
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents txtPass As System.Windows.Forms.TextBox
    Friend WithEvents TabPage6 As System.Windows.Forms.TabPage
    Friend WithEvents btndell As System.Windows.Forms.Button
    Friend WithEvents eDatedel As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents BDatedel As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents RB2 As System.Windows.Forms.RadioButton
    Friend WithEvents RB1 As System.Windows.Forms.RadioButton
    Friend WithEvents btnAnalyser As System.Windows.Forms.Button
    Friend WithEvents btnEnums As System.Windows.Forms.Button
    Friend WithEvents cmbEnums As System.Windows.Forms.ComboBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents cmbEnums2 As System.Windows.Forms.ComboBox
    Friend WithEvents btnAllNot As System.Windows.Forms.Button
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents btnAddTelNums As System.Windows.Forms.Button
    Friend WithEvents btnAnalyser2 As System.Windows.Forms.Button
    Friend WithEvents TabPage8 As System.Windows.Forms.TabPage
    Friend WithEvents cmbEbag As System.Windows.Forms.ComboBox
    Friend WithEvents btnEbag As System.Windows.Forms.Button
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents cmbEnumsW As System.Windows.Forms.ComboBox
    Friend WithEvents btnEnumsW As System.Windows.Forms.Button
    ''' <summary>
    ''' Despite its txt prefix, this field is a ComboBox, so it offers Items and SelectedIndex as
    ''' well as Text.
    ''' </summary>
    Friend WithEvents txtUsbCode As System.Windows.Forms.ComboBox
    Friend WithEvents btnDelCode As System.Windows.Forms.Button
    Friend WithEvents cmbIEMI As System.Windows.Forms.ComboBox
    Friend WithEvents btnTornetra As System.Windows.Forms.Button
    Friend WithEvents btnExportNums As System.Windows.Forms.Button
    ''' <summary>
    ''' SFD holds a SaveFileDialog, paired with the OpenFileDialog in ODfile.
    ''' </summary>
    Friend WithEvents SFD As System.Windows.Forms.SaveFileDialog
    Friend WithEvents btnBalanceTra As System.Windows.Forms.Button

End Class
