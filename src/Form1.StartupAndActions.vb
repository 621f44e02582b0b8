Imports Microsoft.WindowsAPICodePack.Taskbar

Partial Public Class Form1
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    ''' <summary>
    ''' Restores the saved window position, defaulting to 150,150 when the "General" section has no
    ''' LocX or LocY keys.
    ''' </summary>
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Location = New System.Drawing.Point(ini.ReadInteger("General", "LocX", 150), ini.ReadInteger("General", "LocY", 150))
        ' Or evaluates every part, so any one coordinate outside the working area resets the
        ' window. For example, a saved X of -1200 from a removed second monitor fails the first
        ' test and moves the window to 0,0.
        If Me.Location.X < 0 Or Me.Location.X > My.Computer.Screen.WorkingArea.Width Or Me.Location.Y < 0 Or Me.Location.Y > My.Computer.Screen.WorkingArea.Height Then
            ComponentFactory.Krypton.Toolkit.KryptonMessageBox.Show("Pravděpodobně došlo k chybnému umístění okna. Jeho pozice byla resetována", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Me.Location = New System.Drawing.Point(0, 0)
        End If
        ' The current designer size is the fallback, so a missing key keeps that dimension
        ' unchanged.
        Me.Size = New System.Drawing.Size(ini.ReadInteger("General", "SizX", Me.Size.Width), ini.ReadInteger("General", "SizY", Me.Size.Height))
        ' Opacity is stored as a whole percent and scaled to the 0 to 1 range, so 85 becomes 0.85.
        Me.Opacity = ini.ReadInteger("General", "Opac", 100) / 100
        Me.TopMost = ini.ReadBoolean("General", "OnTop", False)
        Me.ShowInTaskbar = ini.ReadBoolean("General", "OnTask", True)
        setGraphicsEffects = ini.ReadBoolean("General", "GrEff", False)
        Dim GrStyle As String
        ' Style names that match none of the branches below leave the palette's existing base mode
        ' in place.
        GrStyle = ini.ReadString("General", "GrStyle", "2010 Blue")
        If GrStyle = "2007 Blue" Then
            KryptonPalette1.BasePaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Office2007Blue
        ElseIf GrStyle = "2007 Silver" Then
            KryptonPalette1.BasePaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Office2007Silver
        ElseIf GrStyle = "2007 Black" Then
            KryptonPalette1.BasePaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Office2007Black
        ElseIf GrStyle = "2010 Blue" Then
            KryptonPalette1.BasePaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Office2010Blue
        ElseIf GrStyle = "2010 Silver" Then
            KryptonPalette1.BasePaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Office2010Silver
        ElseIf GrStyle = "2010 Black" Then
            KryptonPalette1.BasePaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Office2010Black
        ElseIf GrStyle = "2003 Office" Then
            KryptonPalette1.BasePaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.ProfessionalOffice2003
        ElseIf GrStyle = "SparkleBlue" Then
            KryptonPalette1.BasePaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.SparkleBlue
        ElseIf GrStyle = "System" Then
            KryptonPalette1.BasePaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        End If

        '-----------Command line arg---------------

        Dim commandPrefix As String = ""
        ' With an empty prefix, every argument passes StartsWith and Remove(0, 0) changes nothing.
        ' The loop therefore keeps the last argument, so "a b" yields "b", and no arguments yield
        ' an empty string.
        Dim commandArgString As String = ""

        For Each CmdLineString As String In My.Application.CommandLineArgs
            If CmdLineString.ToLower.StartsWith(commandPrefix) Then
                commandArgString = CmdLineString.Remove(0, commandPrefix.Length)
            End If
        Next
        CommandInputArg = commandArgString

        ' The saved task list is filled once the settings have been applied.
        LoadSavedTask()

    End Sub

    ''' <summary>
    ''' Fills the saved-task combo box with one entry per INI section of the task file. It is called
    ''' at load and again after a task is saved.
    ''' </summary>
    Sub LoadSavedTask()
        ' Clearing first keeps a reload from adding the same sections twice.
        cbUloženéÚlohy.Items.Clear()
        For i As Integer = 0 To iniTask.GetSectionNames.Count - 1

            cbUloženéÚlohy.Items.Add(iniTask.GetSectionNames.Item(i))

        Next
    End Sub

    Private Sub Form1_Shown(sender As Object, e As System.EventArgs) Handles Me.Shown
        Try
            ' A randomly named folder is created and deleted in the program folder to test write
            ' access. Any failure means the program cannot store its files there.
            Dim Zkouška As String = My.Application.Info.DirectoryPath + "\" + IO.Path.GetRandomFileName()
            My.Computer.FileSystem.CreateDirectory(Zkouška)
            My.Computer.FileSystem.DeleteDirectory(Zkouška, FileIO.DeleteDirectoryOption.DeleteAllContents)
        Catch ex As Exception
            ComponentFactory.Krypton.Toolkit.KryptonMessageBox.Show("Program bude restartován s příslušným oprávněním", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Try
                ' The helper is started, then this instance exits. A failed launch is reported,
                ' and the program still exits.
                Process.Start(My.Application.Info.DirectoryPath + "\Gold! XXX_UAC.exe")
            Catch ex2 As Exception
                ComponentFactory.Krypton.Toolkit.KryptonMessageBox.Show("Chyba: " + ex2.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
            InternCommand = "Application.Exit"
            Application.Exit()
            ' Leaving here keeps the background update and activation check from starting when the
            ' program is shutting down.
            Exit Sub
        End Try


        ' Update and activation checks run off the UI thread. Their results are applied in
        ' RunWorkerCompleted.
        bgwAktualizaceAktivac.RunWorkerAsync()

    End Sub


    ''' <summary>
    ''' Downloads a version file and stores its first line in netverze. Any failure sets netverze to
    ''' "0.01", which the completion handler treats as an update check that could not be done.
    ''' </summary>
    Sub KontrolaAktualizace()

        Try
            ' A leftover dwn.txt from an earlier run is removed, so a failed download cannot be
            ' mistaken for a fresh one.
            If My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath + "\dwn.txt") Then
                My.Computer.FileSystem.DeleteFile(My.Application.Info.DirectoryPath + "\dwn.txt")
            End If
            ' The file is saved without an extension, with a 99999 ms timeout and overwrite
            ' allowed. It is renamed below so the read always uses the same name.
            My.Computer.Network.DownloadFile("http://program-web.example/aktual/vergto.txt", My.Application.Info.DirectoryPath + "\dwn", Nothing, Nothing, False, 99999, True)
            If My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath + "\dwn") Then
                My.Computer.FileSystem.RenameFile((My.Application.Info.DirectoryPath + "\dwn"), ("dwn.txt"))
            End If
            Try
                ' Only the first line is read. File number 1 is closed in both paths so the handle
                ' is not left open.
                FileOpen(1, (My.Application.Info.DirectoryPath + "\dwn.txt"), OpenMode.Input)
                netverze = LineInput(1)
                FileClose(1)
            Catch ex As Exception
                FileClose(1)
                netverze = "0.01"
                ' This method runs on the worker thread, so the button is changed through Invoke
                ' on the form's thread.
                Invoke(Sub() HbtnAktualNelze.Visible = True)
            End Try

        Catch ex As Exception
            netverze = "0.01"
            Try
                My.Computer.FileSystem.DeleteFile(My.Application.Info.DirectoryPath + "\dwn.txt")
            Catch
            End Try
        End Try
    End Sub

    ''' <summary>
    ''' Sets aktivováno from the key in the "Activate" section of the settings. Any step that throws
    ''' counts as not activated.
    ''' </summary>
    Sub KontrolaAktivace()


        Dim KodAktiv As String = ini.ReadString("Activate", "Key", "0100-1000-0000-1111")
        Try
            ' The dashes are removed. The first two digits then divide the number formed by the
            ' remaining digits, and the quotient is converted back to text.
            KodAktiv = KodAktiv.Replace("-", "")
            KodAktiv = Int(KodAktiv.Remove(0, 2)) / Int(KodAktiv.Substring(0, 2))
            ' The quotient is left-padded with zeros to 12 characters, so a 10-character result
            ' gets "00" in front. Shorter results stay short and make the Substring below throw.
            If KodAktiv.Length = 11 Then
                KodAktiv = "0" & KodAktiv
            ElseIf KodAktiv.Length = 10 Then
                KodAktiv = "00" & KodAktiv
            ElseIf KodAktiv.Length = 9 Then
                KodAktiv = "000" & KodAktiv
            End If
            ' Characters 8 to 11 of the padded text are compared against oznaceniprogramu and
            ' against "9999".
            KodAktiv = KodAktiv.Substring(8, 4)
            If KodAktiv = oznaceniprogramu Or KodAktiv = "9999" Then
                aktivováno = True
            Else
                aktivováno = False
            End If
        Catch ex As Exception
            aktivováno = False
        End Try

    End Sub

    Private Sub KryptonButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        HbtnAktivace.Style = CType(15, ComponentFactory.Krypton.Toolkit.PaletteButtonStyle)
    End Sub

    Private Sub KryptonButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ProgramForm.ShowDialog()
    End Sub

    Private Sub HbtnAktualizace_Click(sender As System.Object, e As System.EventArgs) Handles HbtnAktualizace.Click
        If ComponentFactory.Krypton.Toolkit.KryptonMessageBox.Show("Novější verze je k dispozici. Chcete ji stáhnout?", Me.Text, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
            Dim explore As WebBrowser = New WebBrowser
            explore.Url = New System.Uri("http://program-web.example/download/gto.exe")

        End If
    End Sub

    ''' <summary>
    ''' Update check first, then activation. Both set fields that the completion handler reads.
    ''' </summary>
    Private Sub bgwAktualizaceAktivac_DoWork(sender As System.Object, e As System.ComponentModel.DoWorkEventArgs) Handles bgwAktualizaceAktivac.DoWork
        KontrolaAktualizace()
        KontrolaAktivace()
    End Sub

    ''' <summary>
    ''' This runs back on the UI thread after DoWork, so controls are updated directly.
    ''' </summary>
    Private Sub bgwAktualizaceAktivac_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles bgwAktualizaceAktivac.RunWorkerCompleted
        ' Anything longer than 10 characters is taken as not being a version number. It is
        ' replaced by the "0.01" marker before any comparison is made.
        If netverze.Length > 10 Then
            netverze = "0.01"
            HbtnAktualNelze.Visible = True
        ElseIf netverze > pcverze Then
            HbtnAktualizace.Visible = True
        ElseIf netverze = "0.01" Then
            HbtnAktualNelze.Visible = True
        End If
        ProgramForm.lblNejnovějšíVerze.Text = "Nejnovější verze: " + netverze

        ' When activation fails, the countdown timer starts and the activation controls on
        ' ProgramForm are enabled. When it succeeds, they are locked and the activated label is
        ' shown.
        If aktivováno = False Then
            timNeaktivováno.Enabled = True
            ProgramForm.HbtnAktivaceOnline.Visible = True
            ProgramForm.gbOnlineAktivace.Enabled = True
            ProgramForm.gbOfflineAktivace.Enabled = True
            ProgramForm.lblAktivováno.Visible = False
        Else
            HbtnAktivace.Visible = False
            ProgramForm.gbOnlineAktivace.Enabled = False
            ProgramForm.gbOfflineAktivace.Enabled = False
            ProgramForm.lblAktivováno.Visible = True

        End If
    End Sub

    Private Sub HbtnAktivace_Click(sender As System.Object, e As System.EventArgs) Handles HbtnAktivace.Click
        ' InternCommand is set before the modal dialog opens, so ProgramForm can see which request
        ' opened it.
        InternCommand = "Aktivace"
        ProgramForm.ShowDialog()

    End Sub

    Private Sub HbtnAktualNelze_Click(sender As System.Object, e As System.EventArgs) Handles HbtnAktualNelze.Click
        ' Offers the program's website when the version could not be fetched. A failure to open it
        ' is shown as an error.
        If ComponentFactory.Krypton.Toolkit.KryptonMessageBox.Show("Nepodařilo se zkontrolovat aktualizaci." + vbNewLine + "Chcete přejít na web a ověřit aktuálnost tohoto programu?", Me.Text, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
            Try
                Process.Start("http:\\program-web.example")
            Catch Ex As Exception
                ComponentFactory.Krypton.Toolkit.KryptonMessageBox.Show("Chyba: " + Ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)

            End Try

        End If
    End Sub

    Private Sub KryptonButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Each menu handler sets InternCommand and checks the menu button before opening
        ' ProgramForm modally.
        InternCommand = "Možnosti okna"
        myGoldMenuButton.Checked = ComponentFactory.Krypton.Toolkit.ButtonCheckState.Checked
        ProgramForm.ShowDialog()
    End Sub

    ''' <summary>
    ''' Double-click and single-click on the tray icon both restore the window in the same way.
    ''' </summary>
    Private Sub niNotify_MouseDoubleClick(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles niNotify.MouseDoubleClick
        niNotify.Visible = False
        Me.Show()
        ' The stored "True" or "False" text is converted to Boolean by the If. The taskbar button
        ' comes back only if the setting allows it.
        If ini.ReadString("General", "OnTask", "True") Then
            Me.ShowInTaskbar = True
        End If
        Me.WindowState = FormWindowState.Normal
    End Sub

    Private Sub niNotify_Click(sender As System.Object, e As System.EventArgs) Handles niNotify.Click
        niNotify.Visible = False
        Me.Show()
        If ini.ReadString("General", "OnTask", "True") Then
            Me.ShowInTaskbar = True
        End If
        Me.WindowState = FormWindowState.Normal
    End Sub

    ''' <summary>
    ''' Rebuilds the taskbar jump list from scratch. Every link starts this program with an
    ''' argument, and any failure is silently ignored.
    ''' </summary>
    Sub zápisJumplistu()

        Try
            MYjumplist = JumpList.CreateJumpList()
            MYjumplist.ClearAllUserTasks()
            Dim CatUkolu As New JumpListCustomCategory("Úkoly")
            Dim catOnline As New JumpListCustomCategory("Online")
            Dim CatPoznák As New JumpListCustomCategory("Nejoblíbenější poznámka")
            ' The favourite-note link is added only when it has a name and its file still exists.
            If ini.ReadString("JumpList", "Item1Name", "") <> "" And My.Computer.FileSystem.FileExists(ini.ReadString("JumpList", "Item1Path", "")) = True Then
                Dim j1 = New JumpListLink(System.Reflection.Assembly.GetExecutingAssembly().Location, Me.Text)
                j1.Title = ini.ReadString("JumpList", "Item1Name", "")

                ' The path is wrapped in quotes so that a path with spaces reaches the program as
                ' one argument.
                j1.Arguments = """" + ini.ReadString("JumpList", "Item1Path", "") + """"
                CatPoznák.AddJumpListItems(j1)
                MYjumplist.AddCustomCategories(CatPoznák)
            End If
            Dim Item1 = New JumpListLink(System.Reflection.Assembly.GetExecutingAssembly().Location, Me.Text)
            Item1.Title = "Aktivovat program"
            Item1.Arguments = "actme"
            CatUkolu.AddJumpListItems(Item1)

            Dim Item2 = New JumpListLink(System.Reflection.Assembly.GetExecutingAssembly().Location, Me.Text)
            Item2.Title = "Zálohování poznámek"
            Item2.Arguments = "backup"
            CatUkolu.AddJumpListItems(Item2)

            Dim Item3 = New JumpListLink(System.Reflection.Assembly.GetExecutingAssembly().Location, Me.Text)
            Item3.Title = "Manažer poznámek"
            Item3.Arguments = "manager"
            CatUkolu.AddJumpListItems(Item3)
            MYjumplist.AddCustomCategories(CatUkolu)

            catOnline.AddJumpListItems(New JumpListLink("http:\\program-web.example", "Navštívit web programu"))


            MYjumplist.AddCustomCategories(catOnline)
            ' Refresh applies all the categories added above. Nothing shows until it runs.
            MYjumplist.Refresh()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Counts down the waiting period for an unactivated copy. The text shows the value before it
    ''' is decremented, so starting at 3 displays 3, 2 and 1, then hides the panel on the fourth
    ''' tick.
    ''' </summary>
    Private Sub timNeaktivováno_Tick(sender As System.Object, e As System.EventArgs) Handles timNeaktivováno.Tick
        HbtnNeaktivováno.Text = "Neaktivováno, počkejte prosím..." & neaktivovanéZdržení
        neaktivovanéZdržení = neaktivovanéZdržení - 1
        ' Below zero the wait is over: the timer stops, and the waiting controls are replaced by
        ' the activation button.
        If neaktivovanéZdržení < 0 Then
            timNeaktivováno.Enabled = False
            HbtnNeaktivováno.Visible = False
            HbtnAktivace.Visible = True
            panNeaktivováno.Visible = False
        Else
            HbtnNeaktivováno.Visible = True
            panNeaktivováno.Visible = True
        End If
    End Sub

    Private Sub KryptonButton2_Click_2(sender As System.Object, e As System.EventArgs)
        InternCommand = "O programu"
        myGoldMenuButton.Checked = ComponentFactory.Krypton.Toolkit.ButtonCheckState.Checked
        ProgramForm.ShowDialog()
    End Sub

    Private Sub KryptonButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        myGoldMenuButton.Checked = ComponentFactory.Krypton.Toolkit.ButtonCheckState.Checked
        ProgramForm.ShowDialog()
    End Sub


    ''' <summary>
    ''' Each action button sets the description, the three hint labels, the action key in
    ''' AktivníÚloha(0) and the enabled state of the browse buttons. The start handler reads these
    ''' labels and the key during validation.
    ''' </summary>
    Private Sub chbtnVypnout_Click(sender As System.Object, e As System.EventArgs) Handles chbtnVypnout.Click
        lblPopisAkce.Text = "Popis akce: vypne počítač"
        ' "Upřesnění" on the first label disables the first input through lblUpř1_TextChanged, so
        ' actions without extra input skip the empty-field check.
        lblUpř1.Text = "Upřesnění"
        lblUpř2.Text = "Upřesnění"
        lblUpř3.Text = "Upřesnění"
        AktivníÚloha(0) = "Vypnout"
        btnOpen1.Enabled = False
        btnOpen2.Enabled = False
        btnSave2.Enabled = False

    End Sub

    Private Sub chbtnRestarovat_Click(sender As System.Object, e As System.EventArgs) Handles chbtnRestarovat.Click
        lblPopisAkce.Text = "Popis akce: restartuje počítač"
        lblUpř1.Text = "Upřesnění"
        lblUpř2.Text = "Upřesnění"
        lblUpř3.Text = "Upřesnění"
        AktivníÚloha(0) = "Restart"
        btnOpen1.Enabled = False
        btnOpen2.Enabled = False
        btnSave2.Enabled = False
    End Sub

    Private Sub chbtnUspat_Click(sender As System.Object, e As System.EventArgs) Handles chbtnUspat.Click
        lblPopisAkce.Text = "Popis akce: převede počítač do režimu spánku"
        lblUpř1.Text = "Upřesnění"
        lblUpř2.Text = "Upřesnění"
        lblUpř3.Text = "Upřesnění"
        AktivníÚloha(0) = "Spánek"
        btnOpen1.Enabled = False
        btnOpen2.Enabled = False
        btnSave2.Enabled = False
    End Sub

    Private Sub chbtnHibernovat_Click(sender As System.Object, e As System.EventArgs) Handles chbtnHibernovat.Click
        lblPopisAkce.Text = "Popis akce: převede počítač do režimu hlubokého spánku- hibernace"
        lblUpř1.Text = "Upřesnění"
        lblUpř2.Text = "Upřesnění"
        lblUpř3.Text = "Upřesnění"
        AktivníÚloha(0) = "Hibernace"
        btnOpen1.Enabled = False
        btnOpen2.Enabled = False
        btnSave2.Enabled = False
    End Sub

    Private Sub chbtnOdhlásit_Click(sender As System.Object, e As System.EventArgs) Handles chbtnOdhlásit.Click
        lblPopisAkce.Text = "Popis akce: odhlásí přihlášeného uživatele"
        lblUpř1.Text = "Upřesnění"
        lblUpř2.Text = "Upřesnění"
        lblUpř3.Text = "Upřesnění"
        AktivníÚloha(0) = "Odhlásit"
        btnOpen1.Enabled = False
        btnOpen2.Enabled = False
        btnSave2.Enabled = False
    End Sub

    Private Sub chbtnHudba_Click(sender As System.Object, e As System.EventArgs) Handles chbtnHudba.Click
        lblPopisAkce.Text = "Popis akce: přehraje hudební soubor mp3 nebo wma"
        ' This label text makes the start handler check that the file exists.
        lblUpř1.Text = "Cesta k souboru"
        lblUpř2.Text = "Upřesnění"
        lblUpř3.Text = "Upřesnění"
        AktivníÚloha(0) = "Hudba"
        btnOpen1.Enabled = True
        btnOpen2.Enabled = False
        btnSave2.Enabled = False
        ' The filter applies to OpenFileDialog1, which both open buttons share.
        OpenFileDialog1.Filter = "Hudební soubor (*.mp3)|*.mp3|Hudební soubor (*.wma)|*.wma"
    End Sub

    Private Sub chbtnSpustit_Click(sender As System.Object, e As System.EventArgs) Handles chbtnSpustit.Click
        lblPopisAkce.Text = "Popis akce: spustí zvolený program"
        ' The path must exist, while the argument in the second box is not checked.
        lblUpř1.Text = "Cesta k programu"
        lblUpř2.Text = "Argument"
        lblUpř3.Text = "Upřesnění"
        AktivníÚloha(0) = "Program"
        btnOpen1.Enabled = True
        btnOpen2.Enabled = False
        btnSave2.Enabled = False
        OpenFileDialog1.Filter = "Všechny soubory (*.*)|*.*"
    End Sub

    Private Sub chbtnZpráva_Click(sender As System.Object, e As System.EventArgs) Handles chbtnZpráva.Click
        lblPopisAkce.Text = "Popis akce: zobrazí zprávu"
        ' Any text other than "Upřesnění" enables the first box, so an empty message is rejected
        ' at start.
        lblUpř1.Text = "Text zprávy"
        lblUpř2.Text = "Upřesnění"
        lblUpř3.Text = "Upřesnění"
        AktivníÚloha(0) = "Msgbox"
        btnOpen1.Enabled = False
        btnOpen2.Enabled = False
        btnSave2.Enabled = False
    End Sub

    Private Sub chbtnInternet_Click(sender As System.Object, e As System.EventArgs) Handles chbtnInternet.Click
        lblPopisAkce.Text = "Popis akce: otevře zvolenou webovou stránku"
        ' The start handler accepts this address only if it begins with www, WWW, htt or HTT.
        lblUpř1.Text = "Adresa stránky"
        lblUpř2.Text = "Upřesnění"
        lblUpř3.Text = "Upřesnění"
        AktivníÚloha(0) = "Web"
        btnOpen1.Enabled = False
        btnOpen2.Enabled = False
        btnSave2.Enabled = False
    End Sub

    Private Sub chbtnDownload_Click(sender As System.Object, e As System.EventArgs) Handles chbtnDownload.Click
        lblPopisAkce.Text = "Popis akce: stáhne soubor z internetu"
        lblUpř1.Text = "Adresa souboru"
        ' btnSave2 fills the second box. At start, an empty file is written to that path and then
        ' deleted to test it.
        lblUpř2.Text = "Cesta pro uložení"
        lblUpř3.Text = "Upřesnění"
        AktivníÚloha(0) = "Download"
        btnOpen1.Enabled = True
        btnOpen2.Enabled = False
        btnSave2.Enabled = True
        SaveFileDialog1.Filter = "Všechny soubory (*.*)|*.*"
    End Sub

    Private Sub chbtnUpload_Click(sender As System.Object, e As System.EventArgs) Handles chbtnUpload.Click
        lblPopisAkce.Text = "Popis akce: odešle soubor do zadané FTP složky (potřeba se přihlásit)"
        ' The file is checked for existence at start, and the password is asked for there only if
        ' every check has passed.
        lblUpř1.Text = "Soubor pro odeslání"
        lblUpř2.Text = "Adresa pro uložení"
        lblUpř3.Text = "Přihlašovací jméno"
        AktivníÚloha(0) = "Upload"
        btnOpen1.Enabled = True
        btnOpen2.Enabled = False
        btnSave2.Enabled = False
        OpenFileDialog1.Filter = "Všechny soubory (*.*)|*.*"
    End Sub

    Private Sub chbtnProbudit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chbtnProbudit.Click
        lblPopisAkce.Text = "Popis akce: vzbudí počítač z režimu spánku nebo hibernace. Tuto úlohu nelze uložit."
        lblUpř1.Text = "Upřesnění"
        lblUpř2.Text = "Upřesnění"
        lblUpř3.Text = "Upřesnění"
        ' This key makes the start handler validate a date and time, then hand them to the wake-up
        ' helper through daexch.txt.
        AktivníÚloha(0) = "Probudit"
        btnOpen1.Enabled = False
        btnOpen2.Enabled = False
        btnSave2.Enabled = False
    End Sub


    ''' <summary>
    ''' Only the first input is tied to its label. The label text "Upřesnění" disables both the
    ''' label and the box, and any other text enables them.
    ''' </summary>
    Private Sub lblUpř1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblUpř1.TextChanged
        If lblUpř1.Text = "Upřesnění" Then
            lblUpř1.Enabled = False
            tbUpř1.Enabled = False
        Else
            lblUpř1.Enabled = True
            tbUpř1.Enabled = True
        End If
    End Sub
End Class
