' Shows a form of collapsible sections, each a panel that its header button toggles between the
' panel's minimum and maximum size. The button's arrow records the state: down means collapsed and
' up means expanded. On load, slots 1 to 4 are collapsed, then one of slots 1, 3 or 4 may be
' expanded according to Form1.InternCommand. Opacity and topmost are then read from set.ini. After
' each toggle, AutoScrollBar resizes the form and switches scrolling from the summed section
' heights.
Imports Gold_TimeOff.workIni
Public Class ProgramForm

    Dim apppath As String = My.Application.Info.DirectoryPath & "\"
    ''' <summary>
    ''' The settings file sits beside the executable and is read only during Load.
    ''' </summary>
    Dim ini As New IniReader(My.Application.Info.DirectoryPath & "\" & "set.ini")
    Private loadFinish As Boolean = False

    Private Sub ProgramForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Collapse first so that at most one section starts expanded; a command matching none of
        ' the three strings leaves them all collapsed.
        PozavíráníHeaderů()

        If Form1.InternCommand = "Aktivace" Then
            bgSlot3.Size = bgSlot3.MaximumSize
            Me.hbtnSlot3.Type = Global.ComponentFactory.Krypton.Toolkit.PaletteButtonSpecStyle.ArrowUp
        ElseIf Form1.InternCommand = "Možnosti okna" Then
            bgSlot4.Size = bgSlot4.MaximumSize
            Me.hbtnSlot4.Type = Global.ComponentFactory.Krypton.Toolkit.PaletteButtonSpecStyle.ArrowUp
        ElseIf Form1.InternCommand = "O programu" Then
            Me.bgSlot1.Size = bgSlot1.MaximumSize
            Me.hbtnSlot1.Type = Global.ComponentFactory.Krypton.Toolkit.PaletteButtonSpecStyle.ArrowUp
        End If
        ' Opacity is stored as a whole percent and "/" gives a Double, so 80 becomes 0.8 and a
        ' missing key falls back to 100, fully opaque.
        Me.Opacity = ini.ReadInteger("General", "Opac", 100) / 100
        Me.TopMost = ini.ReadBoolean("General", "OnTop", False)
    End Sub

    ''' <summary>
    ''' Resets slots 1 to 4 to their minimum size with down arrows; slot 5's size and arrow are left
    ''' as they are.
    ''' </summary>
    Public Sub PozavíráníHeaderů()

        Me.bgSlot1.Size = bgSlot1.MinimumSize
        Me.bgSlot2.Size = bgSlot2.MinimumSize
        Me.bgSlot3.Size = bgSlot3.MinimumSize
        Me.bgSlot4.Size = bgSlot4.MinimumSize
        Me.hbtnSlot1.Type = Global.ComponentFactory.Krypton.Toolkit.PaletteButtonSpecStyle.ArrowDown
        Me.hbtnSlot2.Type = Global.ComponentFactory.Krypton.Toolkit.PaletteButtonSpecStyle.ArrowDown
        Me.hbtnSlot3.Type = Global.ComponentFactory.Krypton.Toolkit.PaletteButtonSpecStyle.ArrowDown
        Me.hbtnSlot4.Type = Global.ComponentFactory.Krypton.Toolkit.PaletteButtonSpecStyle.ArrowDown

    End Sub

    ''' <summary>
    ''' Decides the form's size and scrolling from the total height of all five section panels,
    ''' whatever state each is in.
    ''' </summary>
    Public Sub AutoScrollBar()
        Dim a As Integer

        a = Me.bgSlot1.Height _
            + Me.bgSlot2.Height _
            + Me.bgSlot3.Height _
            + Me.bgSlot4.Height _
            + Me.bgSlot5.Height

        ' The 50-pixel margin is taken from the current form height, which this method itself
        ' changes, so the result depends on the size left by the previous call. For example,
        ' sections totalling 600 against a 500-high form give 600 > 450, so the form grows to
        ' MaximumSize and the panel scrolls.
        If (a > Me.Size.Height - 50) Then
            Me.Size = Me.MaximumSize
            Me.FlowLayoutPanel1.AutoScroll = True
        Else
            Me.Size = Me.MinimumSize
            Me.FlowLayoutPanel1.AutoScroll = False
        End If

    End Sub

    Private Sub hbtnSlot1_Click(sender As System.Object, e As System.EventArgs) Handles hbtnSlot1.Click

        ' The arrow type is the only record of whether this section is expanded; the other slot
        ' handlers follow the same pattern.
        If Me.hbtnSlot1.Type = Global.ComponentFactory.Krypton.Toolkit.PaletteButtonSpecStyle.ArrowDown Then
            Me.bgSlot1.Size = bgSlot1.MaximumSize
            Me.hbtnSlot1.Type = Global.ComponentFactory.Krypton.Toolkit.PaletteButtonSpecStyle.ArrowUp
        Else
            Me.bgSlot1.Size = bgSlot1.MinimumSize
            Me.hbtnSlot1.Type = Global.ComponentFactory.Krypton.Toolkit.PaletteButtonSpecStyle.ArrowDown
        End If
        ' Section height just changed, so the form size and scrolling are recomputed.
        AutoScrollBar()
    End Sub

    Private Sub hbtnSlot2_Click(sender As System.Object, e As System.EventArgs) Handles hbtnSlot2.Click
        If Me.hbtnSlot2.Type = Global.ComponentFactory.Krypton.Toolkit.PaletteButtonSpecStyle.ArrowDown Then
            Me.bgSlot2.Size = bgSlot2.MaximumSize
            Me.hbtnSlot2.Type = Global.ComponentFactory.Krypton.Toolkit.PaletteButtonSpecStyle.ArrowUp
        Else
            Me.bgSlot2.Size = bgSlot2.MinimumSize
            Me.hbtnSlot2.Type = Global.ComponentFactory.Krypton.Toolkit.PaletteButtonSpecStyle.ArrowDown
        End If
        AutoScrollBar()
    End Sub
    Private Sub hbtnSlot3_Click(sender As System.Object, e As System.EventArgs) Handles hbtnSlot3.Click
        If Me.hbtnSlot3.Type = Global.ComponentFactory.Krypton.Toolkit.PaletteButtonSpecStyle.ArrowDown Then
            Me.bgSlot3.Size = bgSlot3.MaximumSize
            Me.hbtnSlot3.Type = Global.ComponentFactory.Krypton.Toolkit.PaletteButtonSpecStyle.ArrowUp
        Else
            Me.bgSlot3.Size = bgSlot3.MinimumSize
            Me.hbtnSlot3.Type = Global.ComponentFactory.Krypton.Toolkit.PaletteButtonSpecStyle.ArrowDown
        End If
        AutoScrollBar()
    End Sub
    Private Sub hbtnSlot5_Click(sender As System.Object, e As System.EventArgs) Handles hbtnSlot5.Click
        If Me.hbtnSlot5.Type = Global.ComponentFactory.Krypton.Toolkit.PaletteButtonSpecStyle.ArrowDown Then
            Me.bgSlot5.Size = bgSlot4.MaximumSize
            Me.hbtnSlot5.Type = Global.ComponentFactory.Krypton.Toolkit.PaletteButtonSpecStyle.ArrowUp
        Else
            Me.bgSlot5.Size = bgSlot4.MinimumSize
            Me.hbtnSlot5.Type = Global.ComponentFactory.Krypton.Toolkit.PaletteButtonSpecStyle.ArrowDown
        End If
        AutoScrollBar()
    End Sub
    Private Sub hbtnSlot4_Click(sender As System.Object, e As System.EventArgs) Handles hbtnSlot4.Click
        If Me.hbtnSlot4.Type = Global.ComponentFactory.Krypton.Toolkit.PaletteButtonSpecStyle.ArrowDown Then
            Me.bgSlot4.Size = bgSlot4.MaximumSize
            Me.hbtnSlot4.Type = Global.ComponentFactory.Krypton.Toolkit.PaletteButtonSpecStyle.ArrowUp
        Else
            Me.bgSlot4.Size = bgSlot4.MinimumSize
            Me.hbtnSlot4.Type = Global.ComponentFactory.Krypton.Toolkit.PaletteButtonSpecStyle.ArrowDown
        End If
        AutoScrollBar()
    End Sub

End Class
