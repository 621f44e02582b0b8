' Stand-in for the Windows Media Player ActiveX control (WMPLib, AxWMPLib); there is no COM here.
' It plays no sound: while it "plays" it shows the file and the volume, and stop clears them.
Imports System.ComponentModel

Namespace Global.WMPLib

    Public Class WMPSettings

        Private ReadOnly player As Control
        Private m_Volume As Integer

        Friend Sub New(ByVal player As Control)
            Me.player = player
        End Sub

        Public Property volume As Integer
            Get
                Return m_Volume
            End Get
            Set(ByVal value As Integer)
                m_Volume = value
                player.Invalidate()
            End Set
        End Property
    End Class

    Public Class WMPControls

        Private ReadOnly player As AxWMPLib.AxWindowsMediaPlayer

        Friend Sub New(ByVal player As AxWMPLib.AxWindowsMediaPlayer)
            Me.player = player
        End Sub

        Public Sub [stop]()
            ' Stopping here only empties URL, which blanks the shown text. In the real control,
            ' stop halts playback and leaves URL set to the media.
            player.URL = ""
        End Sub
    End Class

End Namespace

Namespace Global.AxWMPLib

    Public Class AxWindowsMediaPlayer
        Inherits Control
        Implements ISupportInitialize

        Private m_URL As String = ""

        Public Sub New()
            settings = New WMPLib.WMPSettings(Me)
            Ctlcontrols = New WMPLib.WMPControls(Me)
            BackColor = Color.Black
            ForeColor = Color.White
        End Sub

        Public ReadOnly Property settings As WMPLib.WMPSettings
        Public ReadOnly Property Ctlcontrols As WMPLib.WMPControls
        Public Property OcxState As AxHost.State

        Public Property URL As String
            Get
                Return m_URL
            End Get
            Set(ByVal value As String)
                m_URL = value
                Invalidate()
            End Set
        End Property

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            If m_URL <> "" Then
                TextRenderer.DrawText(e.Graphics, "▶ " & m_URL & vbNewLine & "Hlasitost: " & settings.volume, Font, ClientRectangle, ForeColor, TextFormatFlags.VerticalCenter)
            End If
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

End Namespace
