Imports System.Collections.Concurrent
Imports System.Threading

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Starts the program as a user does, through its My application, with set.ini and Task.ini beside
''' it as given; lets a test act on the running window and answer the boxes it shows, as a user
''' would.
''' </summary>
Public Class App
    Implements IDisposable

    Public Shared ReadOnly Folder As String = Path.GetDirectoryName(GetType(Form1).Assembly.Location)
    Public Const ProxyPort As Integer = 18081
    Public ReadOnly Form As Form1
    Private ReadOnly ended As New ManualResetEventSlim

    ''' <summary>
    ''' The program's thread. Every start runs on this one STA thread, one after another, since
    ''' Mono hands each background worker's completion to the first thread that ran windows.
    ''' </summary>
    Private Shared ReadOnly Starts As New BlockingCollection(Of Action)

    Shared Sub New()
        ' The update check goes out through this proxy, as http_proxy makes it do in the start
        ' command; nothing answers there unless a test starts the stand-in server on it.
        Net.WebRequest.DefaultWebProxy = New Net.WebProxy("http://127.0.0.1:" & ProxyPort, True)
        Dim thread As New Thread(Sub()
                                     For Each start As Action In Starts.GetConsumingEnumerable()
                                         start()
                                     Next
                                 End Sub)
        thread.SetApartmentState(ApartmentState.STA)
        thread.IsBackground = True
        thread.Start()
    End Sub

    Public Sub New(Optional ByVal settings As String = "", Optional ByVal tasks As String = "")
        File.WriteAllText(Path.Combine(Folder, "set.ini"), settings)
        File.WriteAllText(Path.Combine(Folder, "Task.ini"), tasks)
        Starts.Add(Sub()
                       Try
                           Gold_TimeOff.My.MyApplication.Main(New String() {})
                       Finally
                           ended.Set()
                       End Try
                   End Sub)
        Dim watch As Stopwatch = Stopwatch.StartNew()
        Do While Form Is Nothing
            If watch.Elapsed.TotalSeconds > 30 Then Throw New TimeoutException("the main window did not open")
            Thread.Sleep(100)
            Form = Application.OpenForms.OfType(Of Form1)().FirstOrDefault(Function(f) f.Visible)
        Loop
        ' The start-up check of updates and activation has ended once the activation countdown runs.
        Until(Function() Form.timNeaktivováno.Enabled)
    End Sub

    Public Sub [Do](ByVal action As Action)
        Form.Invoke(action)
    End Sub

    Public Function [Get](Of T)(ByVal read As Func(Of T)) As T
        Return CType(Form.Invoke(read), T)
    End Function

    ''' <summary>
    ''' Clicks a control as the mouse does (its OnClick), without waiting, for a click may open a
    ''' modal box.
    ''' </summary>
    Public Sub Click(ByVal control As Control)
        Dim onClick As Reflection.MethodInfo = GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        Form.BeginInvoke(New MethodInvoker(Sub() onClick.Invoke(control, {EventArgs.Empty})))
    End Sub

    Public Sub Until(ByVal condition As Func(Of Boolean), Optional ByVal seconds As Integer = 15)
        Dim watch As Stopwatch = Stopwatch.StartNew()
        Do Until [Get](condition)
            If watch.Elapsed.TotalSeconds > seconds Then Throw New TimeoutException("waited " & seconds & " s in vain")
            Thread.Sleep(100)
        Loop
    End Sub

    ''' <summary>The open box other than the program's own windows, or Nothing.</summary>
    Public Function Box() As Form
        Return [Get](Function() Application.OpenForms.Cast(Of Form)().LastOrDefault(Function(f) f.Visible AndAlso Not TypeOf f Is Form1 AndAlso Not TypeOf f Is ProgramForm))
    End Function

    ''' <summary>
    ''' Waits for a box, types the text given into its text field if any, presses the button with
    ''' the caption given, waits until the box is gone and returns its message.
    ''' </summary>
    Public Function Answer(ByVal button As String, Optional ByVal typed As String = Nothing) As String
        Dim found As Form = Nothing
        Until(Function()
                  found = Box()
                  Return found IsNot Nothing
              End Function)
        Dim message As String = [Get](Function()
                                          If typed IsNot Nothing Then found.Controls.OfType(Of TextBox)().Single().Text = typed
                                          found.BeginInvoke(New MethodInvoker(AddressOf found.Controls.OfType(Of Button)().Single(Function(b) b.Text = button).PerformClick))
                                          Return String.Join(" ", found.Controls.OfType(Of Label)().Select(Function(l) l.Text))
                                      End Function)
        Until(Function() found.IsDisposed)
        Return message
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        Form.BeginInvoke(New MethodInvoker(AddressOf Form.Dispose))
        If Not ended.Wait(10000) Then Throw New TimeoutException("the program did not end")
    End Sub

End Class
