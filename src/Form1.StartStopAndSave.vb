' Validates the task settings on the form, starts and stops the schedule, and saves a task
' definition. btnStart_Click copies the inputs into AktivníÚloha and appends one line per problem
' to lblErrorLog. If problems remain, it marks the group border red and returns. Otherwise it
' locks the inputs, shows indeterminate progress and enables timPlán. btnStop_Click undoes all of
' that, and KryptonButton2_Click_4 runs the start path as a validator, treating an enabled timPlán
' as success before writing the values to iniTask. For the Probudit action, the file daexch.txt in
' the application directory is the exchange channel with an external program, and timWakeup polls
' that file.
Imports ComponentFactory.Krypton.Toolkit
Imports Microsoft.WindowsAPICodePack.Taskbar

Partial Public Class Form1
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    ''' <summary>
    ''' Each check appends its own line under the "Error:" header, so one click reports every
    ''' problem at once. Step 2 runs only when the final check at the end finds the log acceptable.
    ''' </summary>
    Private Sub btnStart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStart.Click
        '// Krok 1 - načtení a uložení hodnot + kontrola
        lblErrorLog.Text = "Error:"
        ' The seconds text is kept in lblCpuDefault so btnStop_Click can put it back after
        ' tbCpuSec.Minimum has been lowered to 0 for the run.
        lblCpuDefault.Text = tbCpuSec.Text
        ' Index 2 takes the time from whichever box belongs to the chosen condition, while index 3
        ' always takes the date box, whatever the condition.
        If rbTime.Checked = True Then
            AktivníÚloha(2) = tbČasČas.Text
        Else
            AktivníÚloha(2) = tbDatumČas.Text
        End If
        AktivníÚloha(3) = tbDatumDatum.Text
        AktivníÚloha(5) = tbUpř1.Text
        AktivníÚloha(6) = tbUpř2.Text
        AktivníÚloha(7) = tbUpř3.Text

        ' The label reads exactly "Popis akce: " with nothing after it when no action has been
        ' chosen.
        If lblPopisAkce.Text = "Popis akce: " Then
            lblErrorLog.Text = lblErrorLog.Text & vbNewLine & "Není vybrána akce"
        End If

        '// Kontrola hodnot podmínky... 
        If rbTime.Checked = True Then '// Pokud je zaškrtneno nastavení Čas
            Try
                ' The implicit conversion to Date is the whole test: unparseable text throws, and
                ' the Catch turns that into an error line. The variable z is never read
                ' afterwards.
                Dim z As Date = tbČasČas.Text
            Catch ex As Exception
                lblErrorLog.Text = lblErrorLog.Text & vbNewLine & "Čas je chybně zadán"
            End Try

        ElseIf rbDateAndTime.Checked = True Then '// Pokud je zaškrtneno nastavení datum & čas
            Try
                ' Both parts are converted separately first, so a bad value in either box lands in
                ' the Catch before the combined comparison runs.
                Dim z As Date = tbDatumČas.Text
                z = tbDatumDatum.Text
                '// Kontrola, zda není v minulosti
                If CDate(tbDatumDatum.Text + " " + tbDatumČas.Text) < Now Then
                    ' The date and time are joined with a space and parsed together, and any
                    ' moment earlier than Now is rejected.
                    lblErrorLog.Text = lblErrorLog.Text & vbNewLine & "Zadaný datum a čas již byl"
                End If
            Catch ex As Exception
                lblErrorLog.Text = lblErrorLog.Text & vbNewLine & "Datum a čas jsou chybně zadány"
            End Try

        ElseIf rbCountDown.Checked = True Then '// Pokud je zaškrtneno nastavení Odpočet

            '// Opravení vynechaných hodnot
            If tbCdHour.Text = "" Then tbCdHour.Text = 0
            If tbCdMin.Text = "" Then tbCdMin.Text = 0
            If tbCdSec.Text = "" Then tbCdSec.Text = 0

            Try
                ' Empty boxes were set to 0 above, so only non-numeric text throws here. Example:
                ' 0 h, 90 min, 75 s gives 75 + 5400 + 0 = 5475 seconds.
                Dim Sekundy As Integer = Int(tbCdSec.Text) + (Int(tbCdMin.Text) * 60) + (Int(tbCdHour.Text) * 3600) '// Celkově uložené sekundy
                '// Rozdělení dle postupu výše
                tbCdHour.Text = 0
                tbCdMin.Text = 0
                tbCdSec.Text = 0
                ' Int truncates, so 5475 splits into Int(5475/3600) = 1 hour, then Int((5475 -
                ' 3600)/60) = 31 minutes, then 5475 - 3600 - 1860 = 15 seconds. The boxes
                ' therefore end up normalized as 1:31:15.
                tbCdHour.Text = Int(Sekundy / 3600)
                tbCdMin.Text = Int((Sekundy - (Int(tbCdHour.Text) * 3600)) / 60)
                tbCdSec.Text = Sekundy - (tbCdHour.Text * 3600) - (tbCdMin.Text * 60)
                ' The total is stored even when it is under 5 seconds, in which case the error
                ' line below blocks the start.
                AktivníÚloha(4) = Sekundy
                If Sekundy < 5 Then
                    lblErrorLog.Text = lblErrorLog.Text & vbNewLine & "Plán musí mít alespoň 5 sekund"
                End If
            Catch ex As Exception
                lblErrorLog.Text = lblErrorLog.Text & vbNewLine & "Odpočet je chybně zadán"
            End Try

        ElseIf rbCPU.Checked = True Then '// Pokud je zaškrtneno nastavení Zatížení CPU
            ' The CPU values are copied into labels that step 2 shows in place of the editable
            ' boxes while the task runs.
            lblCpuP.Text = tbCpuProc.Text
            lblCpuS.Text = tbCpuSec.Text

        Else '// Předcházející neúspěšné, takže možnost podmínka není zvolena
            lblErrorLog.Text = lblErrorLog.Text & vbNewLine & "Vyberte podmínku pro provedení akce"
        End If

        '// Kontrola upřesnění, pokud existují...
        If lblUpř1.Text = "Cesta k souboru" Or lblUpř1.Text = "Cesta k programu" Or lblUpř1.Text = "Soubor pro odeslání" Then
            ' For these three refinement labels the text must name an existing file. Any other
            ' enabled refinement only has to be non-empty.
            If My.Computer.FileSystem.FileExists(tbUpř1.Text) = False Then
                lblErrorLog.Text = lblErrorLog.Text & vbNewLine & "Soubor z upřesnění neexistuje"
            End If
        ElseIf tbUpř1.Enabled And tbUpř1.Text = "" Then
            lblErrorLog.Text = lblErrorLog.Text & vbNewLine & "Potřebné upřesnění je prázdné"
        End If
        '// Speciální akce
        If AktivníÚloha(0) = "Probudit" Then
            ' For Probudit the errors are checked and acted on here, before the confirmation box,
            ' and not only at the common check at the end.
            lblErrorLog.Text = lblErrorLog.Text.Replace("Odpočet, čas, ...", "Datum a čas")
            ' On errors the header is removed, the border turns red, and the method returns
            ' without asking for confirmation.
            If Not (lblErrorLog.Text.Length < 8 & vbNewLine) Then
                lblErrorLog.Text = lblErrorLog.Text.Replace("Error:" + vbNewLine, "")
                KryptonGroup2.StateCommon.Border.Color1 = Color.Red
                Exit Sub
            Else
                ' The log is hidden while the confirmation box is open and made visible again on
                ' both answers.
                lblErrorLog.Visible = False
                If KryptonMessageBox.Show("Opravdu chcete nastavit akci ""Probudit""?", Me.Text, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                    ' The date and time are written as one line, with commas replaced by dots, to
                    ' daexch.txt as plain text. The external program reads that file.
                    RichTextBox1.Text = tbDatumDatum.Text + " " + tbDatumČas.Text
                    '// Zápis data v datovém formátu
                    Me.Refresh()
                    RichTextBox1.Text = RichTextBox1.Text.Replace(",", ".")
                    Me.Refresh()
                    RichTextBox1.SaveFile(My.Application.Info.DirectoryPath + "\daexch.txt", RichTextBoxStreamType.PlainText)

                    ' Polling starts before the program is launched. timWakeup_Tick then reads the
                    ' same file back for the program's answer.
                    timWakeup.Enabled = True

                    Process.Start(My.Application.Info.DirectoryPath + "\GTO WU.exe")
                    lblErrorLog.Visible = True 'Zapnutí dříve vypnutého logu
                Else
                    ' A declined confirmation is reported as an error, so the start stops here and
                    ' timPlán stays off.
                    lblErrorLog.Text = lblErrorLog.Text & vbNewLine & "Probuzení nepotvrzeno"
                    lblErrorLog.Text = lblErrorLog.Text.Replace("Error:" + vbNewLine, "")
                    KryptonGroup2.StateCommon.Border.Color1 = Color.Red
                    lblErrorLog.Visible = True 'Zapnutí dříve vypnutého logu
                    Exit Sub
                End If
            End If
        ElseIf AktivníÚloha(0) = "Upload" Then
            If Not (lblErrorLog.Text.Length < 8 & vbNewLine) Then
                lblErrorLog.Text = lblErrorLog.Text.Replace("Error:" + vbNewLine, "")
                KryptonGroup2.StateCommon.Border.Color1 = Color.Red
                Exit Sub
            Else
                ' The password is asked for only when no errors have been logged so far, and it is
                ' kept in UploadHeslo.
                UploadHeslo = KryptonInputBox.Show("Zadejte heslo pro upload")
            End If
        ElseIf AktivníÚloha(0) = "Download" Then
            ' An empty file is saved to the target path and deleted at once. This probes whether
            ' the path can be written, and any exception becomes the error line.
            Dim DlRichText As New KryptonRichTextBox
            Try
                DlRichText.SaveFile(tbUpř2.Text, RichTextBoxStreamType.PlainText)
                My.Computer.FileSystem.DeleteFile(tbUpř2.Text, FileIO.UIOption.OnlyErrorDialogs, FileIO.RecycleOption.DeletePermanently)
            Catch ex As Exception
                lblErrorLog.Text = lblErrorLog.Text & vbNewLine & "Cesta pro uložení souboru je neplatná"
            End Try
            DlRichText.Dispose()
        ElseIf AktivníÚloha(0) = "Web" Then
            Dim WebVal As Boolean
            Try
                ' Only the first three characters are compared, and only these four spellings
                ' pass, so "Www" is rejected. Text shorter than three characters makes Substring
                ' throw, and the Catch also counts that as invalid.
                If tbUpř1.Text.Substring(0, 3) = "www" Then
                    WebVal = True
                    Exit Try
                End If
                If tbUpř1.Text.Substring(0, 3) = "WWW" Then
                    WebVal = True
                    Exit Try
                End If
                If tbUpř1.Text.Substring(0, 3) = "HTT" Then
                    WebVal = True
                    Exit Try
                End If
                If tbUpř1.Text.Substring(0, 3) = "htt" Then
                    WebVal = True
                    Exit Try
                End If
                WebVal = False
            Catch ex As Exception
                WebVal = False
            End Try
            If WebVal = False Then
                lblErrorLog.Text = lblErrorLog.Text & vbNewLine & "Neplatná webová stránka"
            End If
        End If

        ' The same test as in the Probudit and Upload branches: the error outcome strips the
        ' header, marks the border red and leaves everything unlocked.
        If Not (lblErrorLog.Text.Length < 8 & vbNewLine) Then
            '// Pokud byly nalezeny chyby
            lblErrorLog.Text = lblErrorLog.Text.Replace("Error:" + vbNewLine, "")
            KryptonGroup2.StateCommon.Border.Color1 = Color.Red
            Exit Sub
        Else
            '// Krok 2 - nastavení stavu
            lblErrorLog.Text = ""
            ' Color.Empty clears the red error border left from a failed attempt.
            KryptonGroup2.StateCommon.Border.Color1 = Color.Empty
            ' The marquee bar and the indeterminate taskbar state signal a running schedule. The
            ' empty Catch lets the rest of step 2 run even when the taskbar call fails.
            ProgressBar1.Style = ProgressBarStyle.Marquee
            Try
                TaskbarManager.Instance.SetProgressState(TaskbarProgressBarState.Indeterminate)
            Catch ex As Exception
            End Try
            ' KryptonButton2_Click_4 reads timPlán.Enabled right after calling this method, so
            ' enabling it is what marks a successful validation.
            timPlán.Enabled = True
            btnStop.Enabled = True
            btnStart.Enabled = False
            ' Only the action buttons that are checked stay enabled, which keeps the selected
            ' action visible while the others are frozen.
            If chbtnVypnout.Checked = False Then chbtnVypnout.Enabled = False
            If chbtnRestarovat.Checked = False Then chbtnRestarovat.Enabled = False
            If chbtnUspat.Checked = False Then chbtnUspat.Enabled = False
            If chbtnHibernovat.Checked = False Then chbtnHibernovat.Enabled = False
            If chbtnOdhlásit.Checked = False Then chbtnOdhlásit.Enabled = False
            If chbtnHudba.Checked = False Then chbtnHudba.Enabled = False
            If chbtnSpustit.Checked = False Then chbtnSpustit.Enabled = False
            If chbtnZpráva.Checked = False Then chbtnZpráva.Enabled = False
            If chbtnInternet.Checked = False Then chbtnInternet.Enabled = False
            If chbtnDownload.Checked = False Then chbtnDownload.Enabled = False
            If chbtnUpload.Checked = False Then chbtnUpload.Enabled = False
            If chbtnProbudit.Checked = False Then chbtnProbudit.Enabled = False
            If chbtnMonitorV.Checked = False Then chbtnMonitorV.Enabled = False
            If chbtnMonitorZ.Checked = False Then chbtnMonitorZ.Enabled = False

            ' For the chosen condition, its own inputs become read-only and the inputs of every
            ' other condition are disabled. btnStop_Click restores both properties.
            If rbTime.Checked = True Then '// Pokud je zaškrtneno nastavení Čas
                tbČasČas.ReadOnly = True
                rbDateAndTime.Enabled = False
                rbCountDown.Enabled = False
                tbDatumDatum.Enabled = False
                tbDatumČas.Enabled = False
                tbCdMin.Enabled = False
                tbCdSec.Enabled = False
                tbCdHour.Enabled = False
                tbCpuProc.Enabled = False
                tbCpuSec.Enabled = False
                rbCPU.Enabled = False
            ElseIf rbDateAndTime.Checked = True Then '// Pokud je zaškrtneno nastavení datum & čas
                tbČasČas.Enabled = False
                rbCountDown.Enabled = False
                tbDatumDatum.ReadOnly = True
                tbDatumČas.ReadOnly = True
                tbCdMin.Enabled = False
                tbCdSec.Enabled = False
                tbCdHour.Enabled = False
                rbTime.Enabled = False
                tbCpuProc.Enabled = False
                tbCpuSec.Enabled = False
                rbCPU.Enabled = False
            ElseIf rbCountDown.Checked = True Then '// Pokud je zaškrtneno nastavení Odpočet
                tbČasČas.Enabled = False
                rbDateAndTime.Enabled = False
                tbDatumDatum.Enabled = False
                tbDatumČas.Enabled = False
                tbCdMin.ReadOnly = True
                tbCdSec.ReadOnly = True
                tbCdHour.ReadOnly = True
                rbTime.Enabled = False
                tbCpuProc.Enabled = False
                tbCpuSec.Enabled = False
                rbCPU.Enabled = False
            ElseIf rbCPU.Checked = True Then '// Pokud je zaškrtneno nastavení Zatížení CPU
                tbČasČas.Enabled = False
                rbCountDown.Enabled = False
                rbDateAndTime.Enabled = False
                tbDatumDatum.Enabled = False
                tbDatumČas.Enabled = False
                tbCdMin.Enabled = False
                tbCdSec.Enabled = False
                tbCdHour.Enabled = False
                rbTime.Enabled = False
                lblCpuP.Visible = True
                lblCpuS.Visible = True
                tbCpuProc.Visible = False
                tbCpuSec.Visible = False
                ' Minimum drops to 0 while the box is hidden. btnStop_Click sets it back to 5 and
                ' restores the text saved in lblCpuDefault.
                tbCpuSec.Minimum = 0
            End If

            tbUpř1.ReadOnly = True
            tbUpř2.ReadOnly = True
            tbUpř3.ReadOnly = True
            btnOpen1.Visible = False
            btnOpen2.Visible = False
            btnSave2.Visible = False

            ' The saved-task list and the two buttons stay disabled so that no task can be loaded
            ' or saved while a run is active.
            cbUloženéÚlohy.Enabled = False
            KryptonButton3.Enabled = False
            KryptonButton2.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Also called with Nothing arguments by timWakeup_Tick and KryptonButton2_Click_4 to restore
    ''' the idle state. It does not read sender or e.
    ''' </summary>
    Private Sub btnStop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStop.Click
        ProgressBar1.Style = ProgressBarStyle.Blocks
        Try
            TaskbarManager.Instance.SetProgressState(TaskbarProgressBarState.NoProgress)
        Catch ex As Exception

        End Try
        ' Disabling timPlán ends the schedule, and every control that btnStart_Click locked is
        ' re-enabled or made editable below.
        timPlán.Enabled = False
        btnStop.Enabled = False
        btnStart.Enabled = True
        chbtnVypnout.Enabled = True
        chbtnRestarovat.Enabled = True
        chbtnUspat.Enabled = True
        chbtnHibernovat.Enabled = True
        chbtnOdhlásit.Enabled = True
        chbtnHudba.Enabled = True
        chbtnSpustit.Enabled = True
        chbtnZpráva.Enabled = True
        chbtnInternet.Enabled = True
        chbtnDownload.Enabled = True
        chbtnUpload.Enabled = True
        chbtnProbudit.Enabled = True
        chbtnMonitorV.Enabled = True
        chbtnMonitorZ.Enabled = True
        rbCPU.Enabled = True
        tbCpuProc.ReadOnly = False
        tbCpuProc.Enabled = True
        tbCpuSec.ReadOnly = False
        tbCpuSec.Enabled = True
        tbČasČas.ReadOnly = False
        rbDateAndTime.Enabled = True
        rbCountDown.Enabled = True
        tbDatumDatum.Enabled = True
        tbDatumČas.Enabled = True
        tbCdMin.Enabled = True
        tbCdSec.Enabled = True
        tbCdHour.Enabled = True
        tbČasČas.Enabled = True
        rbCountDown.Enabled = True
        tbDatumDatum.ReadOnly = False
        tbDatumČas.ReadOnly = False
        tbCdMin.Enabled = True
        tbCdSec.Enabled = True
        tbCdHour.Enabled = True
        rbTime.Enabled = True
        tbČasČas.Enabled = True
        rbDateAndTime.Enabled = True
        tbDatumDatum.Enabled = True
        tbDatumČas.Enabled = True
        tbCdMin.ReadOnly = False
        tbCdSec.ReadOnly = False
        tbCdHour.ReadOnly = False
        rbTime.Enabled = True
        lblCpuP.Visible = False
        lblCpuS.Visible = False
        tbCpuProc.Visible = True
        tbCpuSec.Visible = True
        tbUpř1.ReadOnly = False
        tbUpř2.ReadOnly = False
        tbUpř3.ReadOnly = False
        btnOpen1.Visible = True
        btnOpen2.Visible = True
        btnSave2.Visible = True

        cbUloženéÚlohy.Enabled = True
        KryptonButton3.Enabled = True
        KryptonButton2.Enabled = True
        ' Minimum is set back to 5 before the text saved at start is written back into the box.
        tbCpuSec.Minimum = 5
        tbCpuSec.Text = lblCpuDefault.Text
    End Sub
    Private Sub rbTime_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbTime.CheckedChanged
        ' Each radio handler writes the condition name to index 1 only when it becomes checked, so
        ' the name of the last checked condition is what gets saved.
        If rbTime.Checked = True Then AktivníÚloha(1) = "Čas"
    End Sub
    Private Sub rbDateAndTime_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbDateAndTime.CheckedChanged
        If rbDateAndTime.Checked = True Then AktivníÚloha(1) = "Datum a čas"
    End Sub
    Private Sub rbCountDown_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbCountDown.CheckedChanged
        If rbCountDown.Checked = True Then AktivníÚloha(1) = "Odpočet"
    End Sub
    Private Sub KryptonHeaderGroup1_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles KryptonHeaderGroup1.Paint

    End Sub

    Private Sub timNow_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timNow.Tick
        KryptonHeaderGroup1.ValuesSecondary.Heading = Now
        ' CInt rounds the counter's float value to an integer percentage; for example, 42.5
        ' becomes 42 under banker's rounding.
        lblProcento.Text = CInt(m_PerformanceCounter.NextValue) & "%"
    End Sub
    Private Sub KryptonButton1_Click_2(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KryptonButton1.Click
        ' Stops playback and hides both the player and this button.
        KryptonButton1.Visible = False
        AxWindowsMediaPlayer1.Ctlcontrols.stop()
        AxWindowsMediaPlayer1.Visible = False
    End Sub

    Private Sub chbtnProbudit_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chbtnProbudit.CheckedChanged

    End Sub

    ''' <summary>
    ''' Start and Stop stay disabled while the external program's reply is awaited. The file holding
    ''' "imported" means success, and more than 19 characters is shown as an error message.
    ''' </summary>
    Private Sub timWakeup_Tick(sender As System.Object, e As System.EventArgs) Handles timWakeup.Tick
        btnStart.Enabled = False
        btnStop.Enabled = False
        RichTextBox1.LoadFile(My.Application.Info.DirectoryPath + "\daexch.txt", RichTextBoxStreamType.PlainText) 'Načtení souboru modulu
        If RichTextBox1.Text = "imported" Then 'Pokud je spuštěno a správ konfigurováno správně
            timWakeup.Interval = 2500 'Nastavení intervalu na poslední
            timWakeup.Enabled = False 'Vypnutí itvervalu
            KryptonMessageBox.Show("Probouzení nastaveno") 'Zapnutí zprávy.
            ' Setting 2500 here is followed in the same tick by the cycle below, which advances it
            ' to 2000 on the now-disabled timer.
            btnStop_Click(Nothing, Nothing) 'Simulace vypnutí, nahoře
        ElseIf RichTextBox1.Text.Length > 19 Then
            timWakeup.Interval = 2500 'Nastavení intervalu na poslední
            timWakeup.Enabled = False 'Vypnutí itvervalu
            KryptonMessageBox.Show(RichTextBox1.Text, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
            btnStop_Click(Nothing, Nothing) 'Simulace vypnutí, nahoře
        End If

        ' Each tick sets the wait before the next tick. Starting from 2500 the waits are 2500,
        ' 2000, 1500, 1000 and 3500 ms, and the fifth tick gives up and stops. The whole attempt
        ' takes 10.5 s in that case.
        If timWakeup.Interval = 2500 Then
            timWakeup.Interval = 2000
        ElseIf timWakeup.Interval = 2000 Then
            timWakeup.Interval = 1500
        ElseIf timWakeup.Interval = 1500 Then
            timWakeup.Interval = 1000
        ElseIf timWakeup.Interval = 1000 Then
            timWakeup.Interval = 3500
        ElseIf timWakeup.Interval = 3500 Then
            timWakeup.Interval = 2500
            timWakeup.Enabled = False
            btnStop_Click(Nothing, Nothing) 'Simulace vypnutí, nahoře
        End If
    End Sub

    Private Sub btnSave2_Click(sender As System.Object, e As System.EventArgs) Handles btnSave2.Click
        ' Only OK copies the path, so cancelling leaves the refinement text unchanged.
        If SaveFileDialog1.ShowDialog() = DialogResult.OK Then
            tbUpř2.Text = SaveFileDialog1.FileName
        End If
    End Sub

    Private Sub btnOpen1_Click(sender As System.Object, e As System.EventArgs) Handles btnOpen1.Click
        If OpenFileDialog1.ShowDialog() = DialogResult.OK Then
            tbUpř1.Text = OpenFileDialog1.FileName
        End If
    End Sub

    Private Sub btnOpen2_Click(sender As System.Object, e As System.EventArgs) Handles btnOpen2.Click
        If OpenFileDialog1.ShowDialog() = DialogResult.OK Then
            tbUpř2.Text = OpenFileDialog1.FileName
        End If
    End Sub
    Private Sub KryptonButton2_Click_4(sender As System.Object, e As System.EventArgs) Handles KryptonButton2.Click
        ' "KO" is the default returned when the section has no Akce key, so any other value means
        ' a task with this name already exists.
        If iniTask.ReadString(KryptonTextBox1.Text, "Akce", "KO") <> "KO" Then
            KryptonMessageBox.Show("Úloha s tímto názvem již existuje. Zadejte jiný název nebo původní smažte", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Return
        End If

        If KryptonTextBox1.Text = "" Then
            KryptonMessageBox.Show("Nejprve zadejte název", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Information)
            Return
        End If

        ' Validation reuses the full start path, including its side effects. For Probudit that
        ' means the confirmation box, the file write and the program launch; for Upload it means
        ' the password prompt.
        btnStart_Click(Nothing, Nothing)

        ' timPlán being enabled means validation passed. It is switched off at once so that the
        ' task is only stored and not run.
        If timPlán.Enabled = True Then
            timPlán.Enabled = False
            iniTask.Write(KryptonTextBox1.Text, "Akce", AktivníÚloha(0))
            iniTask.Write(KryptonTextBox1.Text, "Podmínka", AktivníÚloha(1))
            iniTask.Write(KryptonTextBox1.Text, "Čas", AktivníÚloha(2))
            iniTask.Write(KryptonTextBox1.Text, "Datum", AktivníÚloha(3))
            iniTask.Write(KryptonTextBox1.Text, "Sekundy", AktivníÚloha(4))
            iniTask.Write(KryptonTextBox1.Text, "Upř1", AktivníÚloha(5))
            iniTask.Write(KryptonTextBox1.Text, "Upř2", AktivníÚloha(6))
            iniTask.Write(KryptonTextBox1.Text, "Upř3", AktivníÚloha(7))
            ' The CPU values are read from the boxes directly, because AktivníÚloha holds no slot
            ' for them.
            iniTask.Write(KryptonTextBox1.Text, "CpuP", tbCpuProc.Text)
            iniTask.Write(KryptonTextBox1.Text, "CpuS", tbCpuSec.Text)
            ' btnStop_Click restores the editable form in both outcomes before the message is
            ' shown.
            btnStop_Click(Nothing, Nothing)
            KryptonTextBox1.Text = ""
            KryptonMessageBox.Show("Úloha uložena", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
            btnStop_Click(Nothing, Nothing)
            KryptonMessageBox.Show("Úloha nebyla uložena", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If

        ' LoadSavedTask is called whether or not the save succeeded.
        LoadSavedTask()
    End Sub
End Class
