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
    Public ReadOnly Form As Form1
    Private ReadOnly finished As New ManualResetEventSlim

    ''' <summary>
    ''' The program's thread. Every start runs on this one STA thread, one after another, since
    ''' Mono hands each background worker's completion to the first thread that ran windows.
    ''' </summary>
    Private Shared ReadOnly Starts As New BlockingCollection(Of Action)

    Shared Sub New()
        Dim thread As New Thread(Sub()
                                     For Each start As Action In Starts.GetConsumingEnumerable()
                                         start()
                                     Next
                                 End Sub)
        thread.SetApartmentState(ApartmentState.STA)
        thread.IsBackground = True
        thread.Start()
    End Sub

    ''' <param name="webPort">
    ''' The update check goes out through a proxy on this port, as http_proxy makes it do in the start
    ''' command; nothing answers on the default one.
    ''' </param>
    Public Sub New(Optional ByVal settings As String = "", Optional ByVal tasks As String = "", Optional ByVal webPort As Integer = 18081)
        Net.WebRequest.DefaultWebProxy = New Net.WebProxy("http://127.0.0.1:" & webPort, True)
        File.WriteAllText(Path.Combine(Folder, "set.ini"), settings)
        File.WriteAllText(Path.Combine(Folder, "Task.ini"), tasks)
        Starts.Add(Sub()
                       Try
                           Gold_TimeOff.My.MyApplication.Main(New String() {})
                       Finally
                           ' As when the process ends: the next start gets a new options dialog.
                           Gold_TimeOff.My.MyProject.Forms.ProgramForm = Nothing
                           finished.Set()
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
        Poll(Function() [Get](condition), seconds)
    End Sub

    Private Shared Sub Poll(ByVal condition As Func(Of Boolean), ByVal seconds As Integer)
        Dim watch As Stopwatch = Stopwatch.StartNew()
        Do Until condition()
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
        Poll(Function() found.IsDisposed, 15)
        Return message
    End Function

    ''' <summary>The visible button of a window's caption with the text given.</summary>
    Public Function CaptionButton(ByVal window As Form, ByVal text As String) As Button
        Return [Get](Function() window.Controls.OfType(Of KryptonHeader)().First().Controls.OfType(Of Button)().First(Function(b) b.Visible AndAlso b.Text = text))
    End Function

    ''' <summary>Opens the menu of the caption's menu button and clicks its item, without waiting.</summary>
    Public Sub Menu(ByVal item As String)
        Dim button As Button = [Get](Function() Form.Controls.OfType(Of KryptonHeader)().First().Controls.OfType(Of Button)().First(Function(b) b.Dock = DockStyle.Left))
        [Do](AddressOf button.PerformClick)
        Until(Function() button.ContextMenuStrip IsNot Nothing AndAlso button.ContextMenuStrip.Visible)
        Dim entry As ToolStripItem = [Get](Function() button.ContextMenuStrip.Items.Cast(Of ToolStripItem)().First(Function(i) i.Text = item))
        Dim onClick As Reflection.MethodInfo = GetType(ToolStripItem).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        Form.BeginInvoke(New MethodInvoker(Sub() onClick.Invoke(entry, {EventArgs.Empty})))
    End Sub

    ''' <summary>Waits for the options dialog to show.</summary>
    Public Function Dialog() As ProgramForm
        Dim found As ProgramForm = Nothing
        Until(Function()
                  found = Application.OpenForms.OfType(Of ProgramForm)().FirstOrDefault(Function(f) f.Visible)
                  Return found IsNot Nothing
              End Function)
        Return found
    End Function

    ''' <summary>
    ''' Closes the options dialog and waits until its ShowDialog has returned: the dialog hides
    ''' before that, and under Mono a ShowDialog of it while the last one still returns fails.
    ''' </summary>
    Public Sub CloseDialog(ByVal dialog As ProgramForm)
        [Do](AddressOf CaptionButton(dialog, "✕").PerformClick)
        Until(Function() Not dialog.Visible AndAlso Not dialog.Modal)
    End Sub

    ''' <summary>Waits until the program has ended.</summary>
    Public Sub Ended()
        If Not finished.Wait(10000) Then Throw New TimeoutException("the program did not end")
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        If finished.IsSet Then Exit Sub
        ' A test that failed may have left a box or the dialog open: it is closed first.
        For Each open As Form In [Get](Function() Application.OpenForms.Cast(Of Form)().Where(Function(f) f IsNot Form AndAlso f.Visible).ToArray())
            Form.BeginInvoke(New MethodInvoker(AddressOf open.Close))
            Until(Function() Not open.Visible)
        Next
        ' Ending the message loop as well: after a context menu Mono's loop may outlive the window.
        Form.BeginInvoke(New MethodInvoker(Sub()
                                               Form.Dispose()
                                               Application.ExitThread()
                                           End Sub))
        If Not finished.Wait(10000) Then Throw New TimeoutException("the program did not end")
    End Sub

End Class
