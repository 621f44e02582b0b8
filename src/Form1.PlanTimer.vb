' Runs a planned task when its trigger is met, checked on each tick of timPlán. AktivníÚloha holds
' the plan: index 0 names the action, 1 the trigger kind, 2 the target time, and 5 and 6 the
' action's arguments. Each tick tests the trigger and may update countdown or CPU counters on the
' form. It may also bring the window forward one minute before the target. When the trigger fires,
' the timer stops, the action runs, and the input controls are unlocked again.
Imports System.ComponentModel
Imports Microsoft.WindowsAPICodePack.Taskbar
Imports ComponentFactory.Krypton.Toolkit

Partial Public Class Form1
    Inherits KryptonForm

#Region "Event handlers"

    ''' <summary>
    ''' Keeps the second detail field usable only while its label shows real text. The placeholder
    ''' "Upřesnění" disables both the label and tbUpř2, and any other text enables them.
    ''' </summary>
    Private Sub lblUpř2_TextChanged(sender As Object, e As EventArgs) Handles lblUpř2.TextChanged
        If lblUpř2.Text = "Upřesnění" Then
            lblUpř2.Enabled = False
            tbUpř2.Enabled = False
        Else
            lblUpř2.Enabled = True
            tbUpř2.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Same rule as lblUpř2, applied to the third label and tbUpř3.
    ''' </summary>
    Private Sub lblUpř3_TextChanged(sender As Object, e As EventArgs) Handles lblUpř3.TextChanged
        If lblUpř3.Text = "Upřesnění" Then
            lblUpř3.Enabled = False
            tbUpř3.Enabled = False
        Else
            lblUpř3.Enabled = True
            tbUpř3.Enabled = True
        End If
    End Sub
#End Region

    ''' <summary>
    ''' Do1 marks that the trigger fired this tick. The action block at the end runs only when it is
    ''' set.
    ''' </summary>
    Private Sub timPlán_Tick(sender As Object, e As EventArgs) Handles timPlán.Tick
        Dim Do1 As Boolean = False
        ' TimeString gives the current time as hours, minutes and seconds, so the stored time has
        ' to match to the second.
        If AktivníÚloha(1) = "Čas" Then
            If AktivníÚloha(2) = TimeString Then
                Do1 = True
            End If
        ElseIf AktivníÚloha(1) = "Datum a čas" Then
            ' Day and month are padded to two digits so they match the date box, e.g. 5 March
            ' becomes "05,03," followed by the year.
            Dim Den As String = Now.Day
            Dim Mesic As String = Now.Month

            If Den.Length = 1 Then
                Den = "0" & Den
            End If
            If Mesic.Length = 1 Then
                Mesic = "0" & Mesic
            End If

            ' Both sides join date and time with one space, and the date parts are separated by
            ' commas.
            If tbDatumDatum.Text & " " & tbDatumČas.Text = Den & "," & Mesic & "," & Now.Year & " " & TimeString Then
                Do1 = True
            End If
        ElseIf AktivníÚloha(1) = "Odpočet" Then
            ' Zero is checked before any decrement, so the trigger fires on the tick after the
            ' fields reach 0:00:00.
            If Int(tbCdHour.Text) + Int(tbCdMin.Text) + Int(tbCdSec.Text) = 0 Then
                Do1 = True
            Else
                ' Seconds borrow from minutes and minutes from hours, e.g. 1:00:00 becomes 0:59:59
                ' and 0:05:00 becomes 0:04:59.
                If Int(tbCdSec.Text) = 0 Then
                    If Int(tbCdMin.Text) = 0 Then
                        If Int(tbCdHour.Text) = 0 Then
                            'Nedělat nic....
                        Else
                            tbCdHour.Text -= 1
                            tbCdMin.Text = 59
                            tbCdSec.Text = 59
                        End If
                    Else
                        tbCdMin.Text -= 1
                        tbCdSec.Text = 59
                    End If
                Else
                    tbCdSec.Text -= 1
                End If
            End If
        ElseIf AktivníÚloha(1) = "CPU" Then
            ' The last character of lblProcento is dropped before parsing, and the rest is
            ' compared with the threshold. Each tick below the threshold counts tbCpuSec down by
            ' one, and the action fires when it would pass 1.
            If Int(lblProcento.Text.Substring(0, lblProcento.Text.Length - 1)) < tbCpuProc.Value Then
                If tbCpuSec.Value = 1 Then
                    tbCpuSec.Value = 0
                    Do1 = True
                Else
                    tbCpuSec.Value -= 1
                    lblCpuS.Text = tbCpuSec.Value
                End If
            Else
                ' Any tick at or above the threshold resets the counter from lblCpuDefault, so the
                ' load has to stay low for consecutive ticks.
                tbCpuSec.Text = lblCpuDefault.Text
                lblCpuS.Text = tbCpuSec.Value
            End If
        End If

        ' When enabled, the window is shown exactly one minute before the trigger.
        If chbObnovitOkno.Checked = True Then
            Dim Matice(0 To 0, 0 To 1) As Integer
            Dim Datum As Date
            If rbTime.Checked = True Then
                Datum = tbČasČas.Text
                ' Both times are turned into seconds since midnight, e.g. a target of 14:30:00
                ' gives 52200, and at 14:29:00 the current time gives 52140, a difference of
                ' exactly 60.
                Matice(0, 0) = (Datum.Hour * 3600) + (Datum.Minute * 60) + Datum.Second
                Matice(0, 1) = (Now.Hour * 3600) + (Now.Minute * 60) + Now.Second
                If Matice(0, 0) - Matice(0, 1) = 60 Then
                    Me.Show()
                    Me.WindowState = FormWindowState.Minimized
                    Me.WindowState = FormWindowState.Normal
                End If
            End If
            If rbDateAndTime.Checked = True Then
                ' Only the time part of tbDatumČas is used here, so the date is ignored for this
                ' check.
                Datum = tbDatumČas.Text
                Matice(0, 0) = (Datum.Hour * 3600) + (Datum.Minute * 60) + Datum.Second
                Matice(0, 1) = (Now.Hour * 3600) + (Now.Minute * 60) + Now.Second
                If Matice(0, 0) - Matice(0, 1) = 60 Then
                    Me.Show()
                    Me.WindowState = FormWindowState.Minimized
                    Me.WindowState = FormWindowState.Normal
                End If
            End If
            If rbCountDown.Checked = True Then
                ' In countdown mode the window appears when exactly 0:01:00 remains.
                If tbCdHour.Text = 0 And tbCdMin.Text = 1 And tbCdSec.Text = 0 Then
                    Me.Show()
                    Me.WindowState = FormWindowState.Minimized
                    Me.WindowState = FormWindowState.Normal
                End If
            End If
        End If

        ' timPlán is stopped before the action runs, so the action runs once per start.
        If Do1 = True Then
            timPlán.Enabled = False
            ProgressBar1.Style = ProgressBarStyle.Blocks
            ' Errors from clearing the taskbar progress are swallowed, so they cannot stop the
            ' action.
            Try
                TaskbarManager.Instance.SetProgressState(TaskbarProgressBarState.NoProgress)
            Catch ex As Exception

            End Try
            timPlán.Enabled = False
            btnStop.Enabled = False
            btnStart.Enabled = True

            Try
                ' Shutdown, restart and log off call the shutdown command with no delay, while the
                ' suspend and hibernate calls pass False for both force and disableWakeEvent.
                Select Case AktivníÚloha(0)
                    Case "Vypnout"
                        Process.Start("shutdown", "-s -t 00")
                    Case "Restart"
                        Process.Start("shutdown", "-r -t 00")
                    Case "Spánek"
                        Application.SetSuspendState(PowerState.Suspend, False, False)
                    Case "Hibernace"
                        Application.SetSuspendState(PowerState.Hibernate, False, False)
                    Case "Odhlásit"
                        Process.Start("shutdown.exe", "-l")
                    Case "Hudba"
                        AxWindowsMediaPlayer1.Visible = True
                        AxWindowsMediaPlayer1.URL = AktivníÚloha(5)
                        AxWindowsMediaPlayer1.settings.volume = 100
                        KryptonButton1.Visible = True
                    Case "Program"
                        Process.Start(AktivníÚloha(5), AktivníÚloha(6))
                    Case "Msgbox"
                        KryptonMessageBox.Show(AktivníÚloha(5), Me.Text, MessageBoxButtons.OK, MessageBoxIcon.None)
                    Case "Web"
                        Process.Start(AktivníÚloha(5))
                    Case "Download"
                        ' Downloads from the address in index 5 to the path in index 6 with no
                        ' credentials, a progress UI, a 1000 ms connection timeout, and
                        ' overwriting allowed.
                        My.Computer.Network.DownloadFile(AktivníÚloha(5), AktivníÚloha(6), Nothing, Nothing, True, 1000, True)
                    Case "Upload"
                        ' The upload runs on bgwUploader, so this tick returns without waiting for
                        ' it.
                        bgwUploader.RunWorkerAsync()
                    Case "MonitorV"
                        SetMonitorState(MonitorState.Off)
                    Case "MonitorZ"
                        SetMonitorState(MonitorState.On)
                End Select
            Catch ex As Exception
                ' Any exception thrown by an action is shown to the user instead of ending the
                ' tick.
                KryptonMessageBox.Show("Chyba: " & ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)

            End Try
            ' Unlocks the action buttons, trigger selectors and input fields so a new plan can be
            ' set.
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
            tbUpř1.ReadOnly = False
            tbUpř2.ReadOnly = False
            tbUpř3.ReadOnly = False
            btnOpen1.Visible = True
            btnOpen2.Visible = True
            btnSave2.Visible = True
            cbUloženéÚlohy.Enabled = True
            KryptonButton3.Enabled = True
            KryptonTextBox1.Enabled = True
            KryptonButton2.Enabled = True

            ' Hides the live CPU labels and shows the editable threshold and seconds controls
            ' again, with tbCpuSec kept read-only.
            lblCpuP.Visible = False
            lblCpuS.Visible = False
            tbCpuProc.Visible = True
            tbCpuSec.Visible = True
            rbCPU.Enabled = True
            tbCpuProc.Enabled = True
            tbCpuProc.ReadOnly = False
            tbCpuSec.Enabled = True
            tbCpuSec.ReadOnly = True
        End If
    End Sub

End Class
