' Loads a saved task from the iniTask store into the form, deletes saved tasks, runs an upload on
' the bgwUploader worker, and handles menu and header-button clicks. When a task is picked, the
' combo text names the section to read. Its "Akce" value checks an action toggle and runs that
' toggle's Click handler, which sets AktivníÚloha(0). Its "Podmínka" value checks a condition
' radio and fills that condition's fields. The menu items write InternCommand and then open the
' shared ProgramForm dialog.
Imports System.ComponentModel
Imports Gold_TimeOff.workIni
Imports System.Threading
Imports WMPLib
Imports Gold_TimeOff.User32Interop

Partial Public Class Form1
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm


    Enum MonitorState As Integer
        [On] = -1
        [Off] = 2
    End Enum

    ''' <summary>
    ''' Every key is read from the section named by cbUloženéÚlohy.Text, so the combo text must
    ''' match a section name exactly.
    ''' </summary>
    Private Sub cbUloženéÚlohy_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbUloženéÚlohy.SelectedIndexChanged
        ' Clears the time, date and countdown boxes first, so values from the previously selected
        ' task do not remain when the new task uses another condition.
        tbČasČas.Text = ""
        tbDatumDatum.Text = ""
        tbDatumČas.Text = ""
        tbCdHour.Text = ""
        tbCdMin.Text = ""
        tbCdSec.Text = ""
        ' A missing or unknown "Akce" value matches no Case below, so the action toggles keep
        ' their current state.
        Dim CTEXT As String = iniTask.ReadString(cbUloženéÚlohy.Text, "Akce", Nothing)

        Try


            'Zde se načte akce
            Select Case CTEXT


                ' Setting Checked does not raise Click, so each case also calls the Click handler
                ' itself. The handler updates the description labels and AktivníÚloha(0), as the
                ' MonitorV and MonitorZ handlers below show.
                Case "Vypnout"
                    chbtnVypnout.Checked = True
                    chbtnVypnout_Click(Nothing, Nothing)

                Case "Restart"
                    chbtnRestarovat.Checked = True
                    chbtnRestarovat_Click(Nothing, Nothing)

                Case "Spánek"
                    chbtnUspat.Checked = True
                    chbtnUspat_Click(Nothing, Nothing)

                Case "Hibernace"
                    chbtnHibernovat.Checked = True
                    chbtnHibernovat_Click(Nothing, Nothing)

                Case "Odhlásit"
                    chbtnOdhlásit.Checked = True
                    chbtnOdhlásit_Click(Nothing, Nothing)

                Case "Hudba"
                    chbtnHudba.Checked = True
                    chbtnHudba_Click(Nothing, Nothing)

                Case "Program"
                    chbtnSpustit.Checked = True
                    chbtnSpustit_Click(Nothing, Nothing)

                Case "Msgbox"
                    chbtnZpráva.Checked = True
                    chbtnZpráva_Click(Nothing, Nothing)

                Case "Web"
                    chbtnInternet.Checked = True
                    chbtnInternet_Click(Nothing, Nothing)

                Case "Download"
                    chbtnDownload.Checked = True
                    chbtnDownload_Click(Nothing, Nothing)

                Case "Upload"

                    chbtnUpload.Checked = True
                    chbtnUpload_Click(Nothing, Nothing)

                Case "Probudit"

                    chbtnProbudit.Checked = True
                    chbtnProbudit_Click(Nothing, Nothing)


                Case "MonitorV"
                    chbtnMonitorV.Checked = True
                    chbtnMonitorV_Click(Nothing, Nothing)

                Case "MonitorZ"
                    chbtnMonitorZ.Checked = True
                    chbtnMonitorZ_Click(Nothing, Nothing)

            End Select
        Catch ex As Exception

            ' An error from a handler is only reported here, and the condition fields are still
            ' loaded afterwards.
            KryptonMessageBox.Show("Chyba: " & ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        ' CTEXT is reused for the condition key. Unknown values leave the condition radios
        ' unchanged.
        CTEXT = iniTask.ReadString(cbUloženéÚlohy.Text, "Podmínka", Nothing)

        Dim SECCount As Integer
        Select Case CTEXT


            Case "Čas"
                rbTime.Checked = True
                tbČasČas.Text = iniTask.ReadString(cbUloženéÚlohy.Text, "Čas", Nothing)


            Case "Datum a čas"
                rbDateAndTime.Checked = True
                tbDatumDatum.Text = iniTask.ReadString(cbUloženéÚlohy.Text, "Datum", Nothing)
                tbDatumČas.Text = iniTask.ReadString(cbUloženéÚlohy.Text, "Čas", Nothing)

            Case "Odpočet"

                ' A countdown is stored as total seconds, with 0 as the default.
                SECCount = iniTask.ReadInteger(cbUloženéÚlohy.Text, "Sekundy", 0)

                rbCountDown.Checked = True
                ' These lines split the total into hours, minutes and seconds by reading the text
                ' boxes back as numbers. For example, 3725 seconds gives Int(3725/3600)=1 hour,
                ' then Int((3725-3600)/60)=2 minutes, then 3725-3600-120=5 seconds.
                tbCdHour.Text = Int(SECCount / (60 * 60))
                tbCdMin.Text = Int((SECCount - Int(tbCdHour.Text) * (60 * 60)) / 60)
                tbCdSec.Text = SECCount - tbCdHour.Text * (60 * 60) - tbCdMin.Text * 60

            ' CPU values are read as raw strings, with an empty default, before the radio is
            ' checked.
            Case "CPU"
                tbCpuProc.Text = iniTask.ReadString(cbUloženéÚlohy.Text, "CpuP", "")
                tbCpuSec.Text = iniTask.ReadString(cbUloženéÚlohy.Text, "CpuS", "")
                rbCPU.Checked = True
        End Select
        ' The three Upř fields are read for every task, whatever its condition, and this
        ' overwrites any earlier text.
        tbUpř1.Text = iniTask.ReadString(cbUloženéÚlohy.Text, "Upř1", Nothing)
        tbUpř2.Text = iniTask.ReadString(cbUloženéÚlohy.Text, "Upř2", Nothing)
        tbUpř3.Text = iniTask.ReadString(cbUloženéÚlohy.Text, "Upř3", Nothing)

    End Sub
    ''' <summary>
    ''' Removes the whole ini section of the selected task and then calls LoadSavedTask. An empty
    ''' combo text stops the handler before anything is deleted.
    ''' </summary>
    Private Sub KryptonButton3_Click_2(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KryptonButton3.Click
        If cbUloženéÚlohy.Text = "" Then
            KryptonMessageBox.Show("Nejprve vyberte úlohu na smazání", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Information)

            Exit Sub
        End If
        iniTask.DeleteSection(cbUloženéÚlohy.Text)

        KryptonMessageBox.Show("Smazáno", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Information)

        LoadSavedTask()
    End Sub


    ''' <summary>
    ''' This runs on the BackgroundWorker thread. The UploadFile overload takes the source file,
    ''' target address, user name and password, with showUI True and a 10000 ms connection timeout.
    ''' So AktivníÚloha(5) to (7) must already hold the file, address and user name.
    ''' </summary>
    Private Sub bgwUploader_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles bgwUploader.DoWork


        Try
            My.Computer.Network.UploadFile(AktivníÚloha(5), AktivníÚloha(6), AktivníÚloha(7), UploadHeslo, True, 10000)
            KryptonMessageBox.Show("Upload dokončen", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.None)
        Catch ex As Exception
            KryptonMessageBox.Show("Upload selhal: " & ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.None)
        End Try
    End Sub

    Private Sub ButtonSpecAny1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSpecAny1.Click
        ' Opens the help page with the system's default handler for the URL.
        System.Diagnostics.Process.Start("http://help.example/onlinehelp/gto63.html")
    End Sub


    ''' <summary>
    ''' InternCommand is written before ShowDialog. This menu handler and the ones below set a
    ''' different value for the same shared field, then open the same dialog.
    ''' </summary>
    Private Sub KryptonButton4_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KryptonButton4.Click
        InternCommand = "Aktivace"
        ProgramForm.ShowDialog()
    End Sub

    Private Sub cmiAktivace_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmiAktivace.Click
        InternCommand = "Aktivace"
        ProgramForm.ShowDialog()
    End Sub

    Private Sub cmiAktualizace_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmiAktualizace.Click
        InternCommand = "Aktualizace"
        ProgramForm.ShowDialog()
    End Sub

    Private Sub cmiMožnostiOkna_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmiMožnostiOkna.Click
        InternCommand = "Možnosti okna"
        ProgramForm.ShowDialog()
    End Sub

    Private Sub cmiOProgramu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmiOProgramu.Click
        InternCommand = "O programu"
        ProgramForm.ShowDialog()
    End Sub


    ''' <summary>
    ''' Closing the form goes through the normal FormClosing path.
    ''' </summary>
    Private Sub cmiZavřítProgram_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmiZavřítProgram.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Sets the labels and AktivníÚloha(0) and disables the open and save buttons. The
    ''' cbUloženéÚlohy handler calls this directly when loading "MonitorV".
    ''' </summary>
    Private Sub chbtnMonitorV_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chbtnMonitorV.Click
        lblPopisAkce.Text = "Popis akce: Vypne monitor (do pohotovostního režimu)"
        lblUpř1.Text = "Upřesnění"
        lblUpř2.Text = "Upřesnění"
        lblUpř3.Text = "Upřesnění"

        AktivníÚloha(0) = "MonitorV"
        btnOpen1.Enabled = False
        btnOpen2.Enabled = False
        btnSave2.Enabled = False
    End Sub

    ''' <summary>
    ''' This mirrors chbtnMonitorV_Click but stores "MonitorZ" as the action.
    ''' </summary>
    Private Sub chbtnMonitorZ_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chbtnMonitorZ.Click
        lblPopisAkce.Text = "Popis akce: Spustí monitor (z pohotovostního režimu)"
        lblUpř1.Text = "Upřesnění"
        lblUpř2.Text = "Upřesnění"
        lblUpř3.Text = "Upřesnění"

        AktivníÚloha(0) = "MonitorZ"
        btnOpen1.Enabled = False
        btnOpen2.Enabled = False
        btnSave2.Enabled = False
    End Sub

    Private Sub bgSlot1_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles bgSlot1.Paint

    End Sub

    ''' <summary>
    ''' The handler writes only when the radio becomes checked. Unchecking it, which happens when
    ''' another condition radio is chosen, leaves AktivníÚloha(1) to that radio's own handler.
    ''' </summary>
    Private Sub rbCPU_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbCPU.CheckedChanged
        If rbCPU.Checked = True Then AktivníÚloha(1) = "CPU"
    End Sub

    ''' <summary>
    ''' The header button reuses KryptonButton1's click logic, passing no sender or args.
    ''' </summary>
    Private Sub ButtonSpecHeaderGroup5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSpecHeaderGroup5.Click
        KryptonButton1_Click_2(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' Keeps ButtonSpecHeaderGroup5 visible exactly when KryptonButton1 is visible, so both entry
    ''' points to the same action appear together.
    ''' </summary>
    Private Sub KryptonButton1_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles KryptonButton1.VisibleChanged
        If KryptonButton1.Visible = True Then
            ButtonSpecHeaderGroup5.Visible = True
        Else
            ButtonSpecHeaderGroup5.Visible = False
        End If
    End Sub
End Class
