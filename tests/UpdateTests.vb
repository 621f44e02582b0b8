Imports System.Threading

''' <summary>The update check at start, and the options dialog of the caption's menu.</summary>
Public Class UpdateTests

    ''' <summary>
    ''' Fixed local port, passed to App as webPort in the test that expects a newer version.
    ''' </summary>
    Private Const ServerPort As Integer = 18083
    ''' <summary>
    ''' Folder in the temp directory that the server serves; aktual/vergto.txt in it holds the
    ''' version it reports.
    ''' </summary>
    Private Shared ReadOnly Served As String = Path.Combine(Path.GetTempPath(), "gto-web")

    ''' <summary>The stand-in web server, serving a newer version, started once.</summary>
    Private Shared ReadOnly Server As New Lazy(Of Thread)(
        Function()
            ' Lazy runs this only on the first read of Value, so the files are written and the
            ' server thread started once for the whole class.
            Directory.CreateDirectory(Path.Combine(Served, "aktual"))
            ' The version the test below expects to see as the latest.
            File.WriteAllText(Path.Combine(Served, "aktual", "vergto.txt"), "9.9" & vbCrLf)
            Dim thread As New Thread(Sub() WebServer.Main({CStr(ServerPort), Served}))
            ' A background thread does not keep the test process alive once the tests finish.
            thread.IsBackground = True
            thread.Start()
            ' A fixed one-second pause gives the server time to start before the first app checks
            ' for updates.
            Thread.Sleep(1000)
            Return thread
        End Function)

    Private Shared Function LatestVersion(ByVal app As App) As String
        Return app.Get(Function() Gold_TimeOff.My.MyProject.Forms.ProgramForm.lblNejnovějšíVerze.Text)
    End Function

    <Fact>
    Public Sub ANewerVersionShowsTheUpdateButton()
        ' Reading Value forces the Lazy to start the server before the app starts; the ToString
        ' result is discarded.
        Server.Value.IsAlive.ToString()
        Using app As New App(webPort:=ServerPort)
            Assert.True(app.Get(Function() app.Form.HbtnAktualizace.Visible AndAlso Not app.Form.HbtnAktualNelze.Visible))
            Assert.Equal("Nejnovější verze: 9.9", LatestVersion(app))
            ' BeginInvoke queues the click on the form's thread and returns at once, so the test
            ' goes on to answer the message box the click opens instead of blocking on it.
            app.Form.BeginInvoke(New MethodInvoker(AddressOf app.CaptionButton(app.Form, "Aktualizace").PerformClick))
            Assert.Equal("Novější verze je k dispozici. Chcete ji stáhnout?", app.Answer("Ne"))
        End Using
    End Sub

    <Fact>
    Public Sub NoServerShowsTheCannotCheckButton()
        Using app As New App()
            Assert.True(app.Get(Function() app.Form.HbtnAktualNelze.Visible AndAlso Not app.Form.HbtnAktualizace.Visible))
            ' With no server answering, the label shows 0.01.
            Assert.Equal("Nejnovější verze: 0.01", LatestVersion(app))
            app.Form.BeginInvoke(New MethodInvoker(AddressOf app.CaptionButton(app.Form, "Aktualizace").PerformClick))
            ' Answering Ano leads to a second message that reports the failure.
            Assert.StartsWith("Nepodařilo se zkontrolovat aktualizaci.", app.Answer("Ano"))
            ' Mono cannot open an address; the failure is shown.
            Assert.StartsWith("Chyba: ", app.Answer("OK"))
        End Using
    End Sub

    <Fact>
    Public Sub TheMenuOpensTheOptionsDialogAtTheSlotOfItsCommand()
        Using app As New App()
            ' Each menu command paired with the slot whose arrow must point up; slot 0 means none,
            ' and Aktualizace comes last because its dialog stays open for the steps below.
            For Each command As KeyValuePair(Of String, Integer) In {New KeyValuePair(Of String, Integer)("Možnosti okna", 4), New KeyValuePair(Of String, Integer)("O programu", 1), New KeyValuePair(Of String, Integer)("Aktivace", 3), New KeyValuePair(Of String, Integer)("Aktualizace", 0)}
                app.Menu(command.Key)
                Dim dialog As ProgramForm = app.Dialog()
                Dim arrows As PaletteButtonSpecStyle() = app.Get(Function() {dialog.hbtnSlot1.Type, dialog.hbtnSlot2.Type, dialog.hbtnSlot3.Type, dialog.hbtnSlot4.Type})
                For slot As Integer = 1 To 4
                    ' Only the command's own slot is open with ArrowUp; the other three must be
                    ' ArrowDown.
                    Assert.Equal(If(slot = command.Value, PaletteButtonSpecStyle.ArrowUp, PaletteButtonSpecStyle.ArrowDown), arrows(slot - 1))
                Next
                If command.Key <> "Aktualizace" Then app.CloseDialog(dialog)
            Next

            ' Each arrow opens and closes its slot; the dialog widens for the scroll bar once the
            ' open slots are taller than it.
            Dim options As ProgramForm = app.Dialog()
            ' The open dialog came from Aktualizace, slot 0, so all four slots start closed and
            ' these clicks open slots 1 and 2.
            For Each arrow As ButtonSpecHeaderGroup In {options.hbtnSlot1, options.hbtnSlot2}
                app.Do(AddressOf arrow.Button.PerformClick)
            Next
            ' Two open slots still fit: bgSlot2 reaches its full height while the dialog keeps its
            ' minimum width.
            Assert.True(app.Get(Function() options.bgSlot2.Height = options.bgSlot2.MaximumSize.Height AndAlso options.Width = options.MinimumSize.Width))
            app.Do(AddressOf options.hbtnSlot4.Button.PerformClick)
            ' Opening slot 4 as well makes the slots taller than the dialog, so it takes its
            ' maximum width and the panel scrolls.
            Assert.True(app.Get(Function() options.Width = options.MaximumSize.Width AndAlso options.FlowLayoutPanel1.AutoScroll))
            app.Do(AddressOf options.hbtnSlot2.Button.PerformClick)
            ' Closing slot 2 shrinks its box back to minimum height and turns its arrow down
            ' again.
            Assert.True(app.Get(Function() options.bgSlot2.Height = options.bgSlot2.MinimumSize.Height AndAlso options.hbtnSlot2.Type = PaletteButtonSpecStyle.ArrowDown))
            app.CloseDialog(options)
        End Using
    End Sub

End Class
