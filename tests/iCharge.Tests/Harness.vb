Imports System.Collections.Concurrent
Imports System.Reflection
Imports System.Threading
Imports iCharge

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Runs each test on one window thread, as the program would: fresh database files, no form
''' left open from the test before, and every message box answered from a timer (Yes unless the
''' test queued another answer) with its text kept in Shown, and every file dialog given the
''' next path in Files as a user would type it.
''' </summary>
Public Module Harness
    Public ReadOnly Shown As New List(Of String)
    Public ReadOnly Answers As New Queue(Of DialogResult)
    Public ReadOnly Files As New Queue(Of String)
    Public EchoShown As Boolean
    Public ReadOnly DataDir As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "data")
    Public ReadOnly RepoDir As String = Path.GetFullPath(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "../../../../.."))
    Private ReadOnly Work As New BlockingCollection(Of Action)
    Private Worker As Thread
    Private WithEvents Closer As Windows.Forms.Timer

    Public Sub OnUi(ByVal Body As Action)
        If Worker Is Nothing Then
            Worker = New Thread(Sub()
                                    For Each Item In Work.GetConsumingEnumerable()
                                        Item()
                                    Next
                                End Sub)
            Worker.IsBackground = True
            Worker.SetApartmentState(ApartmentState.STA)
            Worker.Start()
        End If
        Dim Failure As Runtime.ExceptionServices.ExceptionDispatchInfo = Nothing
        Dim Done As New ManualResetEventSlim
        Work.Add(Sub()
                     Try
                         Fresh()
                         Body()
                     Catch ex As Exception
                         Failure = Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(ex)
                     Finally
                         CloseAll()
                         Done.Set()
                     End Try
                 End Sub)
        Done.Wait()
        If Failure IsNot Nothing Then Failure.Throw()
    End Sub

    Private Sub Fresh()
        For Each f In Directory.GetFiles(DataDir, "*.ngm")
            File.Delete(f)
        Next
        Shown.Clear()
        Answers.Clear()
        Files.Clear()
        publicdic.IMStand = Nothing
        publicdic.ChargePass = Nothing
        If Closer Is Nothing Then Closer = New Windows.Forms.Timer With {.Interval = 50}
        Closer.Start()
    End Sub

    Private Sub CloseAll()
        Closer.Stop()
        For Each p In GetType(iCharge.My.MyProject.MyForms).GetProperties()
            If GetType(Form).IsAssignableFrom(p.PropertyType) Then p.SetValue(iCharge.My.MyProject.Forms, Nothing)
        Next
        For Each f In Application.OpenForms.Cast(Of Form).ToList()
            f.Dispose()
        Next
    End Sub

    Private Sub Closer_Tick(sender As Object, e As EventArgs) Handles Closer.Tick
        For Each f In Application.OpenForms.Cast(Of Form).ToList()
            If f.GetType().Name = "MessageBoxForm" AndAlso f.Visible Then
                Shown.Add(CStr(f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f)))
                If EchoShown Then Console.WriteLine(Shown.Last)
                f.DialogResult = If(Answers.Count > 0, Answers.Dequeue(), DialogResult.Yes)
            ElseIf f.GetType().Name = "DialogForm" AndAlso f.Visible AndAlso Files.Count > 0 Then
                Dim Dialog = f.GetType().GetField("owner", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f)
                Dim Field = Function(Name As String) GetType(FileDialog).GetField(Name, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(Dialog)
                CType(Field("fileNameComboBox"), ComboBox).Text = Files.Dequeue()
                CType(Field("openSaveButton"), Button).PerformClick()
            End If
        Next
    End Sub

    ''' <summary>Shows a form as the program does and lets it load.</summary>
    Public Function Open(Of T As Form)(ByVal f As T) As T
        f.Show()
        Application.DoEvents()
        Return f
    End Function

    Public Sub Press(ByVal Box As Control, ByVal Keys As String)
        For Each c As Char In Keys
            Dim Args As New KeyPressEventArgs(c)
            GetType(Control).GetMethod("OnKeyPress", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Box, {Args})
            If Not Args.Handled AndAlso c <> ChrW(0) AndAlso Args.KeyChar <> ChrW(0) AndAlso Args.KeyChar <> vbCr Then Box.Text &= Args.KeyChar
        Next
    End Sub

    ''' <summary>A list's items as text.</summary>
    Public Function Items(ByVal List As ListBox) As String()
        Return List.Items.Cast(Of Object).Select(Function(x) x.ToString).ToArray
    End Function

    ''' <summary>
    ''' Opens a modem screen behind the licence check, as getUsbCodes would leave it for a saved
    ''' code (the stand-in modem's IMEI and SIM password), with the numbers the main window hands on.
    ''' </summary>
    Public Function BehindCheck(Of T As Form)(ByVal Screen As T, ParamArray Numbers() As String) As T
        publicdic.IMStand = ModemStandIn.Imei
        publicdic.ChargePass = ModemStandIn.Password
        Open(Screen)
        Dim Control = Function(Name As String) Screen.GetType().GetProperty(Name, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(Screen)
        CType(Control("lstNumbers"), ListBox).Items.AddRange(Numbers)
        CType(Control("lblCount"), Label).Text = Numbers.Length.ToString
        Return Screen
    End Function

    ''' <summary>Puts stubs/bin first on PATH and returns the shutdown stand-in's log, emptied.</summary>
    Public Function UseShutdownStandIn() As String
        Dim Bin = Path.Combine(RepoDir, "stubs", "bin")
        File.Delete(Path.Combine(Bin, "shutdown.log"))
        Environment.SetEnvironmentVariable("PATH", Bin & Path.PathSeparator & Environment.GetEnvironmentVariable("PATH"))
        Return Path.Combine(Bin, "shutdown.log")
    End Function

    Public Function WaitForShutdown(ByVal Log As String) As String
        Dim Deadline = Now.AddSeconds(10)
        Do Until File.Exists(Log) OrElse Now > Deadline
            Application.DoEvents()
        Loop
        Return If(File.Exists(Log), File.ReadAllText(Log).Trim, "")
    End Function

    Public Function Db(ByVal Name As String) As CData
        Return New CData(Path.Combine(DataDir, Name & ".ngm"))
    End Function

    ''' <summary>Calls a private member of a form.</summary>
    Public Function CallPrivate(ByVal Target As Object, ByVal Name As String, ParamArray Args() As Object) As Object
        Return Target.GetType().GetMethod(Name, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Target, Args)
    End Function
End Module

''' <summary>
''' Opens the bulk-charge screen with the IMEI given, for a test that watches from outside
''' this process, since the program ends when the modem is refused.
''' </summary>
Public Module Child
    Public Sub Main(ByVal Args() As String)
        EchoShown = True
        OnUi(Sub()
                 publicdic.IMStand = Args(0)
                 publicdic.ChargePass = ModemStandIn.Password
                 Open(iCharge.My.MyProject.Forms.frmDialer)
                 Console.WriteLine("still running")
             End Sub)
    End Sub
End Module
