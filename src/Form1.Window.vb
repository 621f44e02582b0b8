Imports System.ComponentModel
Imports System.Threading
Imports ComponentFactory.Krypton.Toolkit
Imports WMPLib
Imports System.Security.Principal

Partial Public Class Form1
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    Friend WithEvents AxWindowsMediaPlayer1 As AxWMPLib.AxWindowsMediaPlayer

    'Deaktivace monitoru

    Sub SetMonitorState(ByVal state As MonitorState)

        ' The requested state is passed as the message's last argument. SendMessage waits until
        ' the message is handled, so this call can block.
        SendMessage(HWND_TOPMOST, WM_SYSCOMMAND, SC_MONITORPOWER, state)

    End Sub

    Private Sub Form1_Deactivate(sender As Object, e As EventArgs) Handles Me.Deactivate
        ' Comparing the setting with True converts the stored text to Boolean, so it must read
        ' True or False. And evaluates both sides, so the file is read on every deactivation, not
        ' only when minimised.
        If Me.WindowState = FormWindowState.Minimized And ini.ReadString("General", "HideToSysTray", "False") = True Then
            ' The tray icon is shown before the window hides and leaves the taskbar, so the
            ' program always stays reachable.
            niNotify.Visible = True
            Me.Hide()
            Me.ShowInTaskbar = False
        End If
    End Sub

    Private Sub Form1_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' While the not-activated panel is visible, closing is always refused and nothing is
        ' saved.
        If HbtnNeaktivováno.Visible = True Then
            KryptonMessageBox.Show("Program je neaktivován, počkejte prosím", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            e.Cancel = True
            Exit Sub
        End If

        ' Answering No only cancels the close. Execution carries on, so the window position is
        ' still saved below.
        If timPlán.Enabled = True Then
            Dim dr As DialogResult = KryptonMessageBox.Show("Ukončení programu zrušíte aktivní plán. Zrušit?", Me.Text, MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If dr = DialogResult.No Then
                e.Cancel = True
            End If
        End If

        ' A window that fills the whole working area is treated as maximised even when WindowState
        ' is Normal, so its size is not stored.
        If Me.Size.Width = My.Computer.Screen.WorkingArea.Width And Me.Size.Height = My.Computer.Screen.WorkingArea.Height Then Exit Sub 'Pokud je okno maxilamizované neukládat
        If Me.WindowState = FormWindowState.Maximized Or Me.WindowState = FormWindowState.Minimized Then Exit Sub 'Pokud je okno maximalizované nebo minimalizované neukládat
        ' A width within a pixel of half the working area counts as snapped to half the screen and
        ' is not saved, e.g. 960 of 1920, or 683 and 684 of an odd working width such as 1367.
        If Math.Abs(Me.Size.Width - My.Computer.Screen.WorkingArea.Width / 2) < 1 Then Exit Sub

        ' The position and size are stored as LocX, LocY, SizX and SizY under General. They are
        ' written only after every skip check above has passed.
        ini.Write("General", "LocX", Me.Location.X)
        ini.Write("General", "LocY", Me.Location.Y)
        ini.Write("General", "SizX", Me.Size.Width)
        ini.Write("General", "SizY", Me.Size.Height)
    End Sub

End Class
