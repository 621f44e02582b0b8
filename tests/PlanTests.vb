Imports System.Net
Imports System.Threading

''' <summary>
''' Plans as a user makes them: an action button, its details, a condition, "Spustit plán".
''' </summary>
Public Class PlanTests

    ''' <summary>The log of the host-command stand-ins, which must come first on PATH.</summary>
    Private Shared ReadOnly HostLog As String = HostCommandLog()

    Private Shared Function HostCommandLog() As String
        ' Takes the first PATH folder that holds a file named shutdown, splitting on ":" as on
        ' Unix. If no folder holds one, First throws and the class cannot start.
        Dim folder As String = Environment.GetEnvironmentVariable("PATH").Split(":"c).First(Function(d) File.Exists(Path.Combine(d, "shutdown")))
        Assert.Contains("host-commands.log", File.ReadAllText(Path.Combine(folder, "shutdown")))
        Return Path.Combine(folder, "host-commands.log")
    End Function

    Private Shared Function Temp(ByVal name As String) As String
        ' The folder is shared by all tests and created if needed; the returned file itself is
        ' never created here.
        Dim folder As String = Path.Combine(Path.GetTempPath(), "gto-tests")
        Directory.CreateDirectory(folder)
        Return Path.Combine(folder, name)
    End Function

    ''' <summary>Chooses the action and the countdown of the seconds given and starts the plan.</summary>
    Private Shared Sub StartCountdown(ByVal app As App, ByVal action As KryptonCheckButton, ByVal seconds As Integer, ParamArray details As String())
        ' Click only posts OnClick. The Do below is marshalled to the same window thread after it,
        ' so the action and condition are chosen before the fields are filled.
        app.Click(action)
        app.Click(app.Form.rbCountDown)
        app.Do(Sub()
                   ' Hours and minutes are zeroed so the plan lasts exactly the seconds given.
                   app.Form.tbCdHour.Text = "0"
                   app.Form.tbCdMin.Text = "0"
                   app.Form.tbCdSec.Text = CStr(seconds)
                   Dim boxes As KryptonTextBox() = {app.Form.tbUpř1, app.Form.tbUpř2, app.Form.tbUpř3}
                   ' Details go to tbUpř1, tbUpř2 and tbUpř3 in order; fields beyond the details
                   ' given keep their text.
                   For i As Integer = 0 To details.Length - 1
                       boxes(i).Text = details(i)
                   Next
               End Sub)
        app.Click(app.Form.btnStart)
    End Sub

    Private Shared Sub AssertHostCommand(ByVal app As App, ByVal expected As String)
        ' The log is deleted before each test that calls this, so its appearance means this run
        ' sent a command.
        app.Until(Function() File.Exists(HostLog))
        ' Trim drops the script's line end. The whole log must equal one command, so a second
        ' command would fail here.
        Assert.Equal(expected, File.ReadAllText(HostLog).Trim())
        ' After the action the form must be unlocked again: Start enabled, the plan timer stopped
        ' and the detail field editable.
        Assert.True(app.Get(Function() app.Form.btnStart.Enabled AndAlso Not app.Form.timPlán.Enabled AndAlso Not app.Form.tbUpř1.ReadOnly))
    End Sub

    <Fact>
    Public Sub TimePlanShutsDownInThatSecond()
        File.Delete(HostLog)
        Using app As New App()
            ' Three seconds ahead leaves time for the clicks, yet the command is due within the
            ' Until of 10 s below.
            Dim target As Date = Now.AddSeconds(3)
            app.Click(app.Form.chbtnVypnout)
            app.Click(app.Form.rbTime)
            app.Do(Sub() app.Form.tbČasČas.Text = target.ToString("HH:mm:ss"))
            app.Click(app.Form.btnStart)
            ' The plan timer running is the sign that the plan was accepted.
            app.Until(Function() app.Form.timPlán.Enabled)
            ' While a plan runs, its inputs, the other conditions and the other actions are
            ' locked.
            Assert.True(app.Get(Function() app.Form.tbČasČas.ReadOnly AndAlso Not app.Form.rbCountDown.Enabled AndAlso Not app.Form.chbtnHudba.Enabled))
            Assert.Equal(ProgressBarStyle.Marquee, app.Get(Function() app.Form.ProgressBar1.Style))
            ' Just after the start no command may be written yet, since the target is still about
            ' three seconds away.
            Assert.False(File.Exists(HostLog))
            app.Until(Function() File.Exists(HostLog), 10)
            ' Rebuilding the time from its parts drops the milliseconds the field cannot hold. For
            ' a target of 10:00:03.700 the bound is 10:00:03.000, the second typed in the field.
            Assert.True(Now >= target.Date.Add(New TimeSpan(target.Hour, target.Minute, target.Second)))
            AssertHostCommand(app, "shutdown -s -t 00")
            Assert.Equal(ProgressBarStyle.Blocks, app.Get(Function() app.Form.ProgressBar1.Style))
        End Using
    End Sub

    <Fact>
    Public Sub DateAndTimePlanRestarts()
        File.Delete(HostLog)
        Using app As New App()
            Dim target As Date = Now.AddSeconds(3)
            app.Click(app.Form.chbtnRestarovat)
            app.Click(app.Form.rbDateAndTime)
            app.Do(Sub()
                       ' The date field takes day, month and year separated by commas.
                       app.Form.tbDatumDatum.Text = target.ToString("dd,MM,yyyy")
                       app.Form.tbDatumČas.Text = target.ToString("HH:mm:ss")
                   End Sub)
            app.Click(app.Form.btnStart)
            app.Until(Function() app.Form.timPlán.Enabled)
            app.Until(Function() File.Exists(HostLog), 10)
            AssertHostCommand(app, "shutdown -r -t 00")
        End Using
    End Sub

    <Fact>
    Public Sub CountdownLogsOffAfterItsSeconds()
        File.Delete(HostLog)
        Using app As New App()
            ' The watch starts before the choice is made, so the elapsed time covers the whole
            ' countdown.
            Dim watch As Stopwatch = Stopwatch.StartNew()
            StartCountdown(app, app.Form.chbtnOdhlásit, 5)
            app.Until(Function() app.Form.timPlán.Enabled)
            app.Until(Function() File.Exists(HostLog), 12)
            ' A lower bound of 5 shows the action did not come early; 12 matches the wait above.
            Assert.InRange(watch.Elapsed.TotalSeconds, 5, 12)
            ' Logging off is sent in another form than shutdown and restart.
            AssertHostCommand(app, "shutdown.exe -l")
        End Using
    End Sub

    <Fact>
    Public Sub CountdownIsNormalisedAndStopUnlocks()
        Using app As New App()
            app.Click(app.Form.chbtnZpráva)
            app.Click(app.Form.rbCountDown)
            app.Do(Sub()
                       app.Form.tbUpř1.Text = "Ahoj"
                       app.Form.tbCdHour.Text = "0"
                       ' 90 minutes and 75 seconds must be carried over: 75 s is 1 min 15 s, and
                       ' 91 min is 1 h 31 min. Hence the "1" and "31" checked below.
                       app.Form.tbCdMin.Text = "90"
                       app.Form.tbCdSec.Text = "75"
                   End Sub)
            app.Click(app.Form.btnStart)
            app.Until(Function() app.Form.timPlán.Enabled)
            ' Trim, because the fields may hold padding around the figure.
            Assert.Equal({"1", "31"}, app.Get(Function() {app.Form.tbCdHour.Text.Trim(), app.Form.tbCdMin.Text.Trim()}))
            Assert.True(app.Get(Function() app.Form.tbCdSec.ReadOnly AndAlso app.Form.btnStop.Enabled AndAlso Not app.Form.cbUloženéÚlohy.Enabled))
            app.Click(app.Form.btnStop)
            app.Until(Function() Not app.Form.timPlán.Enabled)
            Assert.True(app.Get(Function() Not app.Form.tbCdSec.ReadOnly AndAlso app.Form.btnStart.Enabled AndAlso app.Form.rbTime.Enabled AndAlso app.Form.cbUloženéÚlohy.Enabled))
            ' Stopping early shows no box: the message action did not run.
            Assert.Null(app.Box())
        End Using
    End Sub

    <Fact>
    Public Sub CpuPlanWaitsForLowLoadInARowThenShowsTheMessage()
        Using app As New App()
            ' The test sets the load figure itself in place of the clock timer.
            app.Do(Sub()
                       app.Form.timNow.Enabled = False
                       ' The load starts at 100%, above the threshold of 50 set below, so the run
                       ' of low seconds cannot begin.
                       app.Form.lblProcento.Text = "100%"
                   End Sub)
            app.Click(app.Form.chbtnZpráva)
            app.Click(app.Form.rbCPU)
            app.Do(Sub()
                       app.Form.tbUpř1.Text = "Zátěž klesla"
                       app.Form.tbCpuProc.Value = 50
                       app.Form.tbCpuSec.Value = 5
                   End Sub)
            app.Click(app.Form.btnStart)
            app.Until(Function() app.Form.timPlán.Enabled)
            ' After 2.5 s at full load the counter must still show all 5 seconds.
            Thread.Sleep(2500)
            Assert.Equal("5", app.Get(Function() app.Form.lblCpuS.Text))
            app.Do(Sub() app.Form.lblProcento.Text = "10%")
            ' At 10% the counter runs down once per second; reaching 2 shows it counts.
            app.Until(Function() app.Form.lblCpuS.Text = "2")
            app.Do(Sub() app.Form.lblProcento.Text = "50%")
            ' A load of 50%, equal to the threshold, resets the counter to 5. Only loads under the
            ' threshold count, and they must come in a row.
            app.Until(Function() app.Form.lblCpuS.Text = "5")
            app.Do(Sub() app.Form.lblProcento.Text = "10%")
            ' The low load now lasts the full 5 seconds, so the message box shows the text from
            ' tbUpř1.
            Assert.Equal("Zátěž klesla", app.Answer("OK"))
            ' Once the box is answered, the plan ends and the CPU fields show again.
            app.Until(Function() Not app.Form.timPlán.Enabled AndAlso app.Form.tbCpuSec.Visible)
        End Using
    End Sub

    <Fact>
    Public Sub WindowComesBackAMinuteBeforeATimePlan()
        Using app As New App()
            app.Click(app.Form.chbtnZpráva)
            app.Click(app.Form.rbTime)
            app.Click(app.Form.chbObnovitOkno)
            app.Do(Sub()
                       app.Form.tbUpř1.Text = "Ahoj"
                       ' 63 s ahead: the window must return a minute before, about 3 s after the
                       ' start, within the wait of 8 s.
                       app.Form.tbČasČas.Text = Now.AddSeconds(63).ToString("HH:mm:ss")
                   End Sub)
            app.Click(app.Form.btnStart)
            app.Until(Function() app.Form.timPlán.Enabled)
            app.Do(Sub() app.Form.Hide())
            app.Until(Function() app.Form.Visible, 8)
            ' Stopped before the message is due, 60 s later.
            app.Click(app.Form.btnStop)
        End Using
    End Sub

    <Fact>
    Public Sub MusicPlaysOnThePlayerUntilHidden()
        Dim song As String = Temp("píseň.mp3")
        File.WriteAllText(song, "")
        Using app As New App()
            StartCountdown(app, app.Form.chbtnHudba, 5, song)
            ' The URL is set once the 5 s countdown ends; the wait of 12 s covers it.
            app.Until(Function() app.Form.AxWindowsMediaPlayer1.URL <> "", 12)
            Assert.Equal(song, app.Get(Function() app.Form.AxWindowsMediaPlayer1.URL))
            ' The music is set to full volume.
            Assert.Equal(100, app.Get(Function() app.Form.AxWindowsMediaPlayer1.settings.volume))
            Assert.True(app.Get(Function() app.Form.AxWindowsMediaPlayer1.Visible AndAlso app.Form.ButtonSpecHeaderGroup5.Visible))
            app.Click(app.Form.ButtonSpecHeaderGroup5.Button)
            app.Until(Function() Not app.Form.AxWindowsMediaPlayer1.Visible)
            Assert.Equal("", app.Get(Function() app.Form.AxWindowsMediaPlayer1.URL))
            Assert.False(app.Get(Function() app.Form.KryptonButton1.Visible OrElse app.Form.ButtonSpecHeaderGroup5.Visible))
        End Using
    End Sub

    <Fact>
    Public Sub ProgramRunsWithItsArgument()
        Dim made As String = Temp("spuštěno.txt")
        File.Delete(made)
        Using app As New App()
            ' touch makes the file named by the second detail, so its appearance proves the
            ' program ran with its argument.
            StartCountdown(app, app.Form.chbtnSpustit, 5, "/usr/bin/touch", made)
            app.Until(Function() File.Exists(made), 12)
        End Using
    End Sub

    ''' <summary>
    ''' A server on 127.0.0.1 that asks for Basic credentials, answers GET with the text given and
    ''' keeps what a POST sends, with the user name and password.
    ''' </summary>
    Private Class FileServer
        Implements IDisposable

        Public Const Address As String = "http://127.0.0.1:18082/"
        Private ReadOnly listener As New HttpListener
        ''' <summary>
        ''' Written by the serving thread on each authorised POST as name:password:body.
        ''' </summary>
        Public Received As String

        Public Sub New(ByVal served As String)
            listener.Prefixes.Add(Address)
            ' With Anonymous allowed, GET needs no credentials. A POST without them has no User
            ' and gets the 401 challenge, so the client sends Basic credentials on its retry.
            listener.AuthenticationSchemes = AuthenticationSchemes.Basic Or AuthenticationSchemes.Anonymous
            listener.Start()
            Dim serve As New Thread(
                Sub()
                    Try
                        Do
                            Dim context As HttpListenerContext = listener.GetContext()
                            Dim body As Byte() = Text.Encoding.UTF8.GetBytes(served)
                            If context.Request.HttpMethod = "GET" Then
                                context.Response.OutputStream.Write(body, 0, body.Length)
                            ElseIf context.User Is Nothing Then
                                ' The challenge makes the client send the request again with its
                                ' user name and password.
                                context.Response.StatusCode = 401
                                context.Response.AddHeader("WWW-Authenticate", "Basic realm=""upload""")
                            Else
                                Dim identity As HttpListenerBasicIdentity = CType(context.User.Identity, HttpListenerBasicIdentity)
                                Received = identity.Name & ":" & identity.Password & ":" & New StreamReader(context.Request.InputStream).ReadToEnd()
                            End If
                            ' Close sends the response. The loop ends only when Dispose closes the
                            ' listener, which makes GetContext throw the caught
                            ' HttpListenerException.
                            context.Response.Close()
                        Loop
                    Catch ex As HttpListenerException
                    End Try
                End Sub)
            ' A background thread cannot keep the test process alive while blocked in GetContext.
            serve.IsBackground = True
            serve.Start()
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            listener.Close()
        End Sub
    End Class

    <Fact>
    Public Sub DownloadSavesTheFile()
        Dim saved As String = Temp("stažený.txt")
        File.Delete(saved)
        ' VB disposes the resources in reverse order, so the app ends before the server stops.
        Using server As New FileServer("obsah souboru"), app As New App()
            StartCountdown(app, app.Form.chbtnDownload, 5, FileServer.Address & "soubor.txt", saved)
            ' Both existence and content are checked, since the file may exist before it is fully
            ' written.
            app.Until(Function() File.Exists(saved) AndAlso File.ReadAllText(saved) = "obsah souboru", 15)
        End Using
    End Sub

    <Fact>
    Public Sub UploadAsksThePasswordAndSendsTheFile()
        Dim sent As String = Temp("odeslat.txt")
        File.WriteAllText(sent, "data k odeslání")
        Using server As New FileServer(""), app As New App()
            ' The details are the source file, the target address and the user name. The password
            ' is not a detail and is asked for in a box.
            StartCountdown(app, app.Form.chbtnUpload, 5, sent, FileServer.Address & "upload/odeslat.txt", "jan")
            ' Answer types the password into the box's text field, presses OK and returns the
            ' box's text.
            Assert.Equal("Zadejte heslo pro upload", app.Answer("OK", "heslo"))
            ' The plan timer runs only once the password has been given.
            app.Until(Function() app.Form.timPlán.Enabled)
            Assert.Equal("Upload dokončen", app.Answer("OK"))
            ' Both the user name from the details and the typed password must reach the server.
            Assert.StartsWith("jan:heslo:", server.Received)
            Assert.Contains("data k odeslání", server.Received)
        End Using
    End Sub

    <Fact>
    Public Sub WakeUpIsSetThroughTheHelper()
        Dim wake As Date = Now.AddHours(1)
        ' The section name is the task's name. Its keys give the action, the condition, and a time
        ' and date one hour ahead, in the formats of the form's fields.
        Dim task As String = "[Budík]" & vbLf & "Akce=Probudit" & vbLf & "Podmínka=Datum a čas" & vbLf & "Čas=" & wake.ToString("HH:mm:ss") & vbLf & "Datum=" & wake.ToString("dd,MM,yyyy")
        Using app As New App(tasks:=task)
            ' Choosing the saved task fills the form from Task.ini, as the check below shows.
            app.Do(Sub() app.Form.cbUloženéÚlohy.SelectedItem = "Budík")
            Assert.True(app.Get(Function() app.Form.chbtnProbudit.Checked AndAlso app.Form.rbDateAndTime.Checked))
            app.Click(app.Form.btnStart)
            ' The wake-up action asks for confirmation before anything is set.
            Assert.Equal("Opravdu chcete nastavit akci ""Probudit""?", app.Answer("Ano"))
            Assert.Equal("Probouzení nastaveno", app.Answer("OK"))
            ' Setting a wake-up runs no countdown: Start becomes enabled again at once.
            app.Until(Function() app.Form.btnStart.Enabled)
        End Using
    End Sub

    ''' <summary>
    ''' The setup runs before the click, so each refusal is tested on the fields as they are left.
    ''' Contains is used because the log can hold several errors.
    ''' </summary>
    Private Shared Sub AssertRefused(ByVal app As App, ByVal expected As String, ByVal setUp As Action)
        app.Do(setUp)
        app.Click(app.Form.btnStart)
        app.Until(Function() app.Form.lblErrorLog.Text.Contains(expected))
        ' A refusal also turns the border of the input group red.
        Assert.Equal(Color.Red, app.Get(Function() app.Form.KryptonGroup2.StateCommon.Border.Color1))
        Assert.False(app.Get(Function() app.Form.timPlán.Enabled))
    End Sub

    <Fact>
    Public Sub WrongInputIsLoggedAndNothingStarts()
        Dim missing As String = Temp("chybí.txt")
        File.Delete(missing)
        Dim yesterday As Date = Now.AddDays(-1)
        Using app As New App()
            ' With no action chosen, the missing condition is logged in the same pass, as the next
            ' line checks.
            AssertRefused(app, "Není vybrána akce", Sub() app.Form.tbUpř1.Text = "")
            Assert.Contains("Vyberte podmínku pro provedení akce", app.Get(Function() app.Form.lblErrorLog.Text))
            app.Click(app.Form.chbtnZpráva)
            app.Click(app.Form.rbTime)
            AssertRefused(app, "Čas je chybně zadán", Sub()
                                                          app.Form.tbUpř1.Text = "Ahoj"
                                                          ' Hour 25 and minute 61 are out of range.
                                                          app.Form.tbČasČas.Text = "25:61:00"
                                                      End Sub)
            ' A valid time now passes, and the message action's empty detail is the next refusal.
            AssertRefused(app, "Potřebné upřesnění je prázdné", Sub() app.Form.tbUpř1.Text = "")
            app.Click(app.Form.rbDateAndTime)
            ' The date and time fields have not been filled by the test.
            AssertRefused(app, "Datum a čas jsou chybně zadány", Sub() app.Form.tbUpř1.Text = "Ahoj")
            AssertRefused(app, "Zadaný datum a čas již byl", Sub()
                                                                 app.Form.tbDatumDatum.Text = yesterday.ToString("dd,MM,yyyy")
                                                                 app.Form.tbDatumČas.Text = yesterday.ToString("HH:mm:ss")
                                                             End Sub)
            app.Click(app.Form.rbCountDown)
            ' 4 s is under the 5 s minimum.
            AssertRefused(app, "Plán musí mít alespoň 5 sekund", Sub() app.Form.tbCdSec.Text = "4")
            app.Click(app.Form.chbtnUpload)
            AssertRefused(app, "Soubor z upřesnění neexistuje", Sub()
                                                                    ' 30 s passes the length check, so the existence of
                                                                    ' the source file is checked next.
                                                                    app.Form.tbCdSec.Text = "30"
                                                                    app.Form.tbUpř1.Text = missing
                                                                End Sub)
            app.Click(app.Form.chbtnInternet)
            ' An address without a scheme is refused.
            AssertRefused(app, "Neplatná webová stránka", Sub() app.Form.tbUpř1.Text = "example.org")
            app.Click(app.Form.chbtnDownload)
            AssertRefused(app, "Cesta pro uložení souboru je neplatná", Sub()
                                                                           app.Form.tbUpř1.Text = FileServer.Address
                                                                           ' Temp creates only gto-tests, not the chybí folder,
                                                                           ' so the save path has no folder to hold it.
                                                                           app.Form.tbUpř2.Text = Temp("chybí/soubor.txt")
                                                                       End Sub)
        End Using
    End Sub

End Class
