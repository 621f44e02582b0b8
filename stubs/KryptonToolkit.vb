' Stand-in for ComponentFactory.Krypton.Toolkit, the control suite the forms are built with; no
' package of it is served here. Each control is the nearest Windows Forms control with the members
' that src/ uses. Headings, header buttons (ButtonSpecs), check sets, group borders, palettes,
' message and input boxes work; the State* colour bags and style enums are only kept.
Imports System.Collections.ObjectModel
Imports System.ComponentModel
Imports System.Drawing.Drawing2D

Namespace Global.ComponentFactory.Krypton.Toolkit

    Public Enum ButtonCheckState
        NotCheckButton
        Unchecked
        Checked
    End Enum

    Public Enum ButtonEnabled
        Container
        [True]
        [False]
    End Enum

    Public Enum ButtonStyle
        Standalone
        LowProfile
    End Enum

    Public Enum HeaderStyle
        Primary
        Secondary
    End Enum

    Public Enum LabelStyle
        NormalControl
        NormalPanel
        BoldControl
    End Enum

    Public Enum PaletteBackStyle
        PanelClient
        PanelAlternate
    End Enum

    Public Enum PaletteBorderStyle
        ControlClient
        [None]
    End Enum

    Public Enum PaletteButtonSpecStyle
        Generic
        ArrowUp
        ArrowDown
        FormClose
    End Enum

    Public Enum PaletteButtonStyle
        Standalone
        Custom1
        Custom2
    End Enum

    Public Enum PaletteColorStyle
        Solid
        LinearVertical
    End Enum

    <Flags()>
    Public Enum PaletteDrawBorders
        None = 0
        Top = 1
        Bottom = 2
        Left = 4
        Right = 8
    End Enum

    Public Enum PaletteImageStyle
        Inherit
        CenterPanel
    End Enum

    Public Enum PaletteMode
        [Global]
        ProfessionalSystem
        ProfessionalOffice2003
        Office2007Blue
        Office2007Silver
        Office2007Black
        Office2010Blue
        Office2010Silver
        Office2010Black
        SparkleBlue
    End Enum

    Public Enum PaletteModeManager
        Custom
    End Enum

    Public Enum PaletteRelativeAlign
        Inherit
        Near
        Center
        Far
    End Enum

    Public Enum PaletteRelativeEdgeAlign
        Inherit
        Near
        Far
    End Enum

    Public Enum VisualOrientation
        Top
        Bottom
    End Enum

#Region "Style bags"

    Public Class PaletteBack
        Public Property Color1 As Color
        ''' <summary>
        ''' Color2, ColorStyle, Image and ImageStyle are stored but never painted in this stub; in
        ''' Krypton a LinearVertical ColorStyle blends Color1 into Color2, and Image is drawn on the
        ''' background.
        ''' </summary>
        Public Property Color2 As Color
        Public Property ColorStyle As PaletteColorStyle
        Public Property Image As Image
        Public Property ImageStyle As PaletteImageStyle
    End Class

    Public Class PaletteBorder
        Private ReadOnly owner As Control
        Private m_Color1 As Color

        Friend Sub New(ByVal owner As Control)
            Me.owner = owner
        End Sub

        ''' <summary>
        ''' DrawBorders is never read here, so a KryptonGroup always shows its one-pixel border on
        ''' all four sides; in Krypton these flags pick which sides of the border are drawn.
        ''' </summary>
        Public Property DrawBorders As PaletteDrawBorders

        ''' <summary>The border colour; Color.Empty means the palette's.</summary>
        Public Property Color1 As Color
            Get
                Return m_Color1
            End Get
            Set(ByVal value As Color)
                m_Color1 = value
                If owner IsNot Nothing Then owner.Invalidate()
            End Set
        End Property
    End Class

    Public Class PaletteContentText
        ''' <summary>
        ''' TextV is never read in this stub; in Krypton it sets the vertical alignment of the short
        ''' text.
        ''' </summary>
        Public Property TextV As PaletteRelativeAlign
    End Class

    Public Class PaletteContent
        Public ReadOnly Property ShortText As New PaletteContentText
    End Class

    Public Class PaletteTriple
        Public ReadOnly Property Back As New PaletteBack
        Public ReadOnly Property Border As PaletteBorder
        Public ReadOnly Property Content As New PaletteContent

        Friend Sub New(ByVal owner As Control)
            Border = New PaletteBorder(owner)
        End Sub
    End Class

    Public Class PaletteButton
        Public ReadOnly Property StateCommon As New PaletteTriple(Nothing)
    End Class

    Public Class PaletteButtonStyles
        Public ReadOnly Property ButtonCustom1 As New PaletteButton
        Public ReadOnly Property ButtonCustom2 As New PaletteButton
        Public ReadOnly Property ButtonCustom3 As New PaletteButton
    End Class

    Public Class GlobalStrings
        Public Property Yes As String = "Yes"
        Public Property No As String = "No"
    End Class

#End Region

#Region "Palette and manager"

    Public Class KryptonPalette
        Inherits Component

        Private m_Mode As PaletteMode = PaletteMode.Office2007Blue

        Public Sub New(ByVal container As IContainer)
            container.Add(Me)
        End Sub

        Public ReadOnly Property ButtonStyles As New PaletteButtonStyles

        Public Property BasePaletteMode As PaletteMode
            Get
                Return m_Mode
            End Get
            Set(ByVal value As PaletteMode)
                m_Mode = value
                KryptonManager.Repaint()
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Holds the global palette; every control here paints with the colours of its mode.
    ''' </summary>
    Public Class KryptonManager
        Inherits Component

        Private Shared m_Palette As KryptonPalette
        Friend Shared ReadOnly Strings As New GlobalStrings

        ' Per mode from Office2007Blue on: panel, header light, header dark, header text, border.
        Private Shared ReadOnly Schemes As Integer(,) = {
            {&HFFBFDBFF, &HFFE3EFFF, &HFFAFD2FF, &HFF15428B, &HFF6593CF},
            {&HFFD0D4DD, &HFFF3F4F6, &HFFC9CDD5, &HFF4C535C, &HFF9196A0},
            {&HFF535353, &HFF747474, &HFF3C3C3C, &HFFFFFFFF, &HFF1E1E1E},
            {&HFFCFDDEE, &HFFF0F6FC, &HFFC6D8EE, &HFF1E395B, &HFF849EC0},
            {&HFFE9ECEF, &HFFFAFAFB, &HFFDBDFE4, &HFF3B3B3B, &HFFA4ABB2},
            {&HFF717171, &HFFA0A0A0, &HFF5A5A5A, &HFFFFFFFF, &HFF323232},
            {&HFF2B3E5C, &HFF4F6F9F, &HFF1E2D44, &HFFFFFFFF, &HFF15202F}}

        Public Sub New(ByVal container As IContainer)
            container.Add(Me)
        End Sub

        ''' <summary>
        ''' This mode is never read here: SchemeColor and ButtonColor use GlobalPalette whenever it
        ''' is set, whereas Krypton takes its colours from GlobalPalette only when GlobalPaletteMode
        ''' is Custom.
        ''' </summary>
        Public Property GlobalPaletteMode As PaletteModeManager

        Public ReadOnly Property GlobalStrings As GlobalStrings
            Get
                Return Strings
            End Get
        End Property

        Public Property GlobalPalette As KryptonPalette
            Get
                Return m_Palette
            End Get
            Set(ByVal value As KryptonPalette)
                m_Palette = value
                Repaint()
            End Set
        End Property

        ''' <summary>0 panel, 1 header light, 2 header dark, 3 header text, 4 border.</summary>
        Friend Shared Function SchemeColor(ByVal index As Integer) As Color
            Dim mode As PaletteMode = If(m_Palette Is Nothing, PaletteMode.Office2007Blue, m_Palette.BasePaletteMode)
            ' ProfessionalSystem and ProfessionalOffice2003 both fall back to system colours here,
            ' while Krypton gives ProfessionalOffice2003 a colour set of its own.
            If mode < PaletteMode.Office2007Blue Then
                Return {SystemColors.Control, SystemColors.ControlLightLight, SystemColors.ControlLight, SystemColors.ControlText, SystemColors.ControlDark}(index)
            End If
            Return Color.FromArgb(Schemes(mode - PaletteMode.Office2007Blue, index))
        End Function

        ''' <summary>The back colour the global palette gives Custom1 and Custom2 buttons, else Empty.</summary>
        Friend Shared Function ButtonColor(ByVal style As PaletteButtonStyle) As Color
            If m_Palette Is Nothing OrElse style = PaletteButtonStyle.Standalone Then Return Color.Empty
            Return If(style = PaletteButtonStyle.Custom1, m_Palette.ButtonStyles.ButtonCustom1, m_Palette.ButtonStyles.ButtonCustom2).StateCommon.Back.Color1
        End Function

        Friend Shared Sub Repaint()
            For Each form As Form In Application.OpenForms
                form.Invalidate(True)
            Next
        End Sub
    End Class

#End Region

#Region "Values"

    ''' <summary>
    ''' Text and Heading are the owner's Text, so setting either raises TextChanged.
    ''' </summary>
    Public Class ContentValues
        Private ReadOnly owner As Control
        Private m_Image As Image
        Private m_Description As String = ""
        Private m_ExtraText As String = ""

        Friend Sub New(ByVal owner As Control)
            Me.owner = owner
        End Sub

        Public Property Text As String
            Get
                Return owner.Text
            End Get
            Set(ByVal value As String)
                owner.Text = value
            End Set
        End Property

        Public Property Heading As String
            Get
                Return owner.Text
            End Get
            Set(ByVal value As String)
                owner.Text = value
            End Set
        End Property

        Public Property Description As String
            Get
                Return m_Description
            End Get
            Set(ByVal value As String)
                m_Description = value
                owner.Invalidate()
            End Set
        End Property

        Public Property ExtraText As String
            Get
                Return m_ExtraText
            End Get
            Set(ByVal value As String)
                m_ExtraText = value
                owner.Invalidate()
            End Set
        End Property

        Public Property Image As Image
            Get
                Return m_Image
            End Get
            Set(ByVal value As Image)
                m_Image = value
                If TypeOf owner Is ButtonBase Then DirectCast(owner, ButtonBase).Image = value
                If TypeOf owner Is Label Then DirectCast(owner, Label).Image = value
                owner.Invalidate()
            End Set
        End Property
    End Class

#End Region

#Region "Simple controls"

    Public Class KryptonLabel
        Inherits Label

        Private m_LabelStyle As LabelStyle

        Public Sub New()
            Values = New ContentValues(Me)
            AutoSize = True
            ImageAlign = ContentAlignment.MiddleLeft
            TextAlign = ContentAlignment.MiddleRight
        End Sub

        ''' <summary>
        ''' Only Values.Text and Values.Image reach the screen in this label. Krypton's label also
        ''' draws Values.ExtraText beside the text.
        ''' </summary>
        Public ReadOnly Property Values As ContentValues

        Public Property LabelStyle As LabelStyle
            Get
                Return m_LabelStyle
            End Get
            Set(ByVal value As LabelStyle)
                m_LabelStyle = value
                Font = New Font(Font, If(value = LabelStyle.BoldControl, FontStyle.Bold, FontStyle.Regular))
            End Set
        End Property
    End Class

    Public Class KryptonButton
        Inherits Button

        Public Sub New()
            Values = New ContentValues(Me)
        End Sub

        Public ReadOnly Property Values As ContentValues
        Public Property ButtonStyle As ButtonStyle
    End Class

    Public Class KryptonCheckBox
        Inherits CheckBox

        Public Sub New()
            Values = New ContentValues(Me)
        End Sub

        Public ReadOnly Property Values As ContentValues
        Public Property LabelStyle As LabelStyle

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dim x As Integer = TextRenderer.MeasureText(Text, Font).Width + 20
            TextRenderer.DrawText(e.Graphics, Values.ExtraText, Font, New Point(x, (Height - Font.Height) \ 2), SystemColors.GrayText)
        End Sub
    End Class

    Public Class KryptonRadioButton
        Inherits RadioButton

        Public Sub New()
            Values = New ContentValues(Me)
        End Sub

        Public ReadOnly Property Values As ContentValues
    End Class

    ''' <summary>
    ''' A check box drawn as a button, image above text. In a KryptonCheckSet a click checks it and
    ''' never unchecks it, and the set unchecks the others.
    ''' </summary>
    Public Class KryptonCheckButton
        Inherits CheckBox

        Friend CheckSet As KryptonCheckSet

        Public Sub New()
            Values = New ContentValues(Me)
            StateCommon = New PaletteTriple(Me)
            StateCheckedNormal = New PaletteTriple(Me)
            StateCheckedPressed = New PaletteTriple(Me)
            StateCheckedTracking = New PaletteTriple(Me)
            Appearance = Appearance.Button
            AutoCheck = False
            TextImageRelation = TextImageRelation.ImageAboveText
            ImageAlign = ContentAlignment.TopCenter
            TextAlign = ContentAlignment.BottomCenter
        End Sub

        Public ReadOnly Property Values As ContentValues
        Public ReadOnly Property StateCommon As PaletteTriple
        Public ReadOnly Property StateCheckedNormal As PaletteTriple
        Public ReadOnly Property StateCheckedPressed As PaletteTriple
        Public ReadOnly Property StateCheckedTracking As PaletteTriple

        Protected Overrides Sub OnClick(ByVal e As EventArgs)
            If CheckSet Is Nothing OrElse Not Checked Then Checked = Not Checked
            MyBase.OnClick(e)
        End Sub
    End Class

    Public Class KryptonTextBox
        Inherits TextBox
    End Class

    Public Class KryptonMaskedTextBox
        Inherits MaskedTextBox
    End Class

    Public Class KryptonRichTextBox
        Inherits RichTextBox
    End Class

    Public Class KryptonNumericUpDown
        Inherits NumericUpDown
    End Class

    Public Class KryptonComboBox
        Inherits ComboBox
        Implements ISupportInitialize

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    ''' <summary>A separator line in the palette's border colour.</summary>
    Public Class KryptonBorderEdge
        Inherits Control

        Public Property BorderStyle As PaletteBorderStyle
        ''' <summary>
        ''' Orientation is never read: OnPaint fills the whole control with the border colour,
        ''' whereas Krypton's border edge draws a line along the given orientation.
        ''' </summary>
        Public Property Orientation As Orientation

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            e.Graphics.Clear(KryptonManager.SchemeColor(4))
        End Sub
    End Class

#End Region

#Region "Panels, headers and groups"

    ''' <summary>Its back colour is StateCommon.Color1 when set, else the palette's.</summary>
    Public Class KryptonPanel
        Inherits Panel
        Implements ISupportInitialize

        Public ReadOnly Property StateCommon As New PaletteBack
        Public Property PanelBackStyle As PaletteBackStyle

        Public Overrides Property BackColor As Color
            Get
                Return If(StateCommon.Color1.IsEmpty, KryptonManager.SchemeColor(0), StateCommon.Color1)
            End Get
            Set(ByVal value As Color)
                StateCommon.Color1 = value
            End Set
        End Property

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    ''' <summary>
    ''' A header bar: image, heading and description over the palette's header colours, with the
    ''' buttons of any ButtonSpecs docked at its edges.
    ''' </summary>
    Public Class KryptonHeader
        Inherits Panel

        Public Sub New()
            Values = New ContentValues(Me)
            DoubleBuffered = True
            Height = 30
        End Sub

        Public ReadOnly Property Values As ContentValues
        Public Property HeaderStyle As HeaderStyle

        Protected Overrides Sub OnTextChanged(ByVal e As EventArgs)
            MyBase.OnTextChanged(e)
            Invalidate()
        End Sub

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dim secondary As Boolean = HeaderStyle = HeaderStyle.Secondary
            Using brush As New LinearGradientBrush(ClientRectangle, KryptonManager.SchemeColor(1), KryptonManager.SchemeColor(If(secondary, 0, 2)), LinearGradientMode.Vertical)
                e.Graphics.FillRectangle(brush, ClientRectangle)
            End Using
            Dim x As Integer = 4
            For Each child As Control In Controls
                If child.Visible AndAlso child.Dock = DockStyle.Left Then x += child.Width
            Next
            If Values.Image IsNot Nothing Then
                e.Graphics.DrawImage(Values.Image, x, (Height - 16) \ 2, 16, 16)
                x += 20
            End If
            Using headingFont As New Font(Font, If(secondary, FontStyle.Regular, FontStyle.Bold))
                Dim size As Size = TextRenderer.MeasureText(Text, headingFont)
                TextRenderer.DrawText(e.Graphics, Text, headingFont, New Point(x, (Height - size.Height) \ 2), KryptonManager.SchemeColor(3))
                TextRenderer.DrawText(e.Graphics, Values.Description, Font, New Point(x + size.Width, (Height - size.Height) \ 2), KryptonManager.SchemeColor(3))
            End Using
        End Sub
    End Class

    ''' <summary>
    ''' A border around an inner Panel for the child controls; the border colour is
    ''' StateCommon.Border.Color1 when set, else the palette's.
    ''' </summary>
    Public Class KryptonGroup
        Inherits Panel
        Implements ISupportInitialize

        Public Sub New()
            StateCommon = New PaletteTriple(Me)
            Padding = New Padding(1)
            Controls.Add(Panel)
        End Sub

        Public ReadOnly Property Panel As New KryptonPanel With {.Dock = DockStyle.Fill}
        Public ReadOnly Property StateCommon As PaletteTriple

        Protected Overrides Sub OnPaintBackground(ByVal e As PaintEventArgs)
            e.Graphics.Clear(If(StateCommon.Border.Color1.IsEmpty, KryptonManager.SchemeColor(4), StateCommon.Border.Color1))
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    ''' <summary>
    ''' A group with a primary header (image, heading, ButtonSpecs), a secondary header below it and
    ''' an inner Panel for the child controls.
    ''' </summary>
    Public Class KryptonHeaderGroup
        Inherits KryptonGroup

        Private ReadOnly primary As New KryptonHeader With {.Dock = DockStyle.Top}
        Private ReadOnly secondary As New KryptonHeader With {.Dock = DockStyle.Top, .Height = 21, .HeaderStyle = HeaderStyle.Secondary}

        Public Sub New()
            Controls.Add(secondary)
            Controls.Add(primary)
            ButtonSpecs = New ButtonSpecCollection(Of ButtonSpecHeaderGroup)(primary)
        End Sub

        Public ReadOnly Property ButtonSpecs As ButtonSpecCollection(Of ButtonSpecHeaderGroup)
        ''' <summary>
        ''' Never read in this stub: the secondary header is always docked under the primary one,
        ''' whereas in Krypton a Bottom value places it below the content panel.
        ''' </summary>
        Public Property HeaderPositionSecondary As VisualOrientation

        Public ReadOnly Property ValuesPrimary As ContentValues
            Get
                Return primary.Values
            End Get
        End Property

        Public ReadOnly Property ValuesSecondary As ContentValues
            Get
                Return secondary.Values
            End Get
        End Property
    End Class

#End Region

#Region "Button specs"

    ''' <summary>
    ''' A button shown in a header (a form's caption or a header group's primary header). Its
    ''' properties may be set from any thread; the button is updated on the thread that owns it.
    ''' </summary>
    Public Class ButtonSpec
        Inherits Component

        Friend ReadOnly Button As New Button With {.FlatStyle = FlatStyle.Flat, .AutoSize = True, .AutoSizeMode = AutoSizeMode.GrowAndShrink, .Dock = DockStyle.Right, .TextImageRelation = TextImageRelation.ImageBeforeText}
        Private m_Text As String = ""
        Private m_Image As Image
        Private m_Type As PaletteButtonSpecStyle
        Private m_Visible As Boolean = True
        Private m_Enabled As ButtonEnabled
        Private m_Style As PaletteButtonStyle
        Private m_Edge As PaletteRelativeEdgeAlign

        Public Event Click As EventHandler

        Public Sub New()
            AddHandler Button.Click, AddressOf Button_Click
        End Sub

        Public Property UniqueName As String
        Public Property AllowInheritExtraText As Boolean
        ''' <summary>
        ''' Checked is stored but never shown on the button; in Krypton a value of
        ''' ButtonCheckState.Checked draws the button as pressed.
        ''' </summary>
        Public Property Checked As ButtonCheckState
        Public Property KryptonContextMenu As KryptonContextMenu

        Public Property Text As String
            Get
                Return m_Text
            End Get
            Set(ByVal value As String)
                m_Text = value
                Sync()
            End Set
        End Property

        Public Property Image As Image
            Get
                Return m_Image
            End Get
            Set(ByVal value As Image)
                m_Image = value
                Sync()
            End Set
        End Property

        Public Property Type As PaletteButtonSpecStyle
            Get
                Return m_Type
            End Get
            Set(ByVal value As PaletteButtonSpecStyle)
                m_Type = value
                Sync()
            End Set
        End Property

        Public Property Visible As Boolean
            Get
                Return m_Visible
            End Get
            Set(ByVal value As Boolean)
                m_Visible = value
                Sync()
            End Set
        End Property

        Public Property Enabled As ButtonEnabled
            Get
                Return m_Enabled
            End Get
            Set(ByVal value As ButtonEnabled)
                m_Enabled = value
                Sync()
            End Set
        End Property

        Public Property Style As PaletteButtonStyle
            Get
                Return m_Style
            End Get
            Set(ByVal value As PaletteButtonStyle)
                m_Style = value
                Sync()
            End Set
        End Property

        Public Property Edge As PaletteRelativeEdgeAlign
            Get
                Return m_Edge
            End Get
            Set(ByVal value As PaletteRelativeEdgeAlign)
                m_Edge = value
                Sync()
            End Set
        End Property

        Friend Sub Sync()
            If Button.IsHandleCreated AndAlso Button.InvokeRequired Then
                Button.BeginInvoke(New MethodInvoker(AddressOf Sync))
                Exit Sub
            End If
            Select Case m_Type
                Case PaletteButtonSpecStyle.ArrowUp
                    Button.Text = "▲"
                Case PaletteButtonSpecStyle.ArrowDown
                    Button.Text = "▼"
                Case PaletteButtonSpecStyle.FormClose
                    Button.Text = "✕"
                Case Else
                    Button.Text = m_Text
            End Select
            Button.Image = m_Image
            Button.Visible = m_Visible
            ' ButtonEnabled.Container counts as enabled here; in Krypton it makes the button
            ' follow the enabled state of the control that holds it.
            Button.Enabled = m_Enabled <> ButtonEnabled.False
            Button.Dock = If(m_Edge = PaletteRelativeEdgeAlign.Near, DockStyle.Left, DockStyle.Right)
            Dim back As Color = KryptonManager.ButtonColor(m_Style)
            Button.BackColor = If(back.IsEmpty, Color.Transparent, back)
        End Sub

        Private Sub Button_Click(ByVal sender As Object, ByVal e As EventArgs)
            RaiseEvent Click(Me, e)
            If KryptonContextMenu IsNot Nothing Then
                If Button.ContextMenuStrip IsNot Nothing Then Button.ContextMenuStrip.Dispose()
                Button.ContextMenuStrip = KryptonContextMenu.Build()
                Button.ContextMenuStrip.Show(Button, New Point(0, Button.Height))
            End If
        End Sub
    End Class

    Public Class ButtonSpecAny
        Inherits ButtonSpec
    End Class

    Public Class ButtonSpecHeaderGroup
        Inherits ButtonSpec
    End Class

    ''' <summary>Each spec added shows its button in the header it belongs to.</summary>
    Public Class ButtonSpecCollection(Of T As ButtonSpec)
        Inherits Collection(Of T)

        Private ReadOnly header As Control

        Friend Sub New(ByVal header As Control)
            Me.header = header
        End Sub

        Public Sub AddRange(ByVal specs As T())
            For Each spec As T In specs
                Add(spec)
            Next
        End Sub

        Protected Overrides Sub InsertItem(ByVal index As Integer, ByVal item As T)
            MyBase.InsertItem(index, item)
            header.Controls.Add(item.Button)
            header.Controls.SetChildIndex(item.Button, 0)
            item.Sync()
        End Sub
    End Class

#End Region

#Region "Context menu"

    Public MustInherit Class KryptonContextMenuItemBase
        Inherits Component

        Friend MustOverride Sub AddTo(ByVal items As ToolStripItemCollection)
    End Class

    Public Class KryptonContextMenuCollection
        Inherits Collection(Of KryptonContextMenuItemBase)

        Public Sub AddRange(ByVal items As KryptonContextMenuItemBase())
            For Each item As KryptonContextMenuItemBase In items
                Add(item)
            Next
        End Sub
    End Class

    Public Class KryptonContextMenu
        Inherits Component

        Public ReadOnly Property Items As New KryptonContextMenuCollection

        Friend Function Build() As ContextMenuStrip
            Dim strip As New ContextMenuStrip
            For Each item As KryptonContextMenuItemBase In Items
                item.AddTo(strip.Items)
            Next
            Return strip
        End Function
    End Class

    Public Class KryptonContextMenuHeading
        Inherits KryptonContextMenuItemBase

        Public Property Text As String
        ''' <summary>
        ''' ExtraText is kept but never added to the menu strip; Krypton draws it in the heading
        ''' after Text.
        ''' </summary>
        Public Property ExtraText As String

        Friend Overrides Sub AddTo(ByVal items As ToolStripItemCollection)
            Dim heading As New ToolStripLabel(Text)
            heading.Font = New Font(heading.Font, FontStyle.Bold)
            items.Add(heading)
        End Sub
    End Class

    Public Class KryptonContextMenuItems
        Inherits KryptonContextMenuItemBase

        Public ReadOnly Property Items As New KryptonContextMenuCollection

        Friend Overrides Sub AddTo(ByVal items As ToolStripItemCollection)
            For Each item As KryptonContextMenuItemBase In Me.Items
                item.AddTo(items)
            Next
        End Sub
    End Class

    Public Class KryptonContextMenuItem
        Inherits KryptonContextMenuItemBase

        Public Property Text As String

        Public Event Click As EventHandler

        Friend Overrides Sub AddTo(ByVal items As ToolStripItemCollection)
            items.Add(Text, Nothing, Sub(sender, e)
                                         ' The menu closes before the item's work, which may open a modal window.
                                         DirectCast(DirectCast(sender, ToolStripItem).Owner, ToolStripDropDown).Close()
                                         RaiseEvent Click(Me, e)
                                     End Sub)
        End Sub
    End Class

#End Region

#Region "Check set"

    Public Class KryptonCheckButtonCollection
        Inherits Collection(Of KryptonCheckButton)

        Private ReadOnly owner As KryptonCheckSet

        Friend Sub New(ByVal owner As KryptonCheckSet)
            Me.owner = owner
        End Sub

        Protected Overrides Sub InsertItem(ByVal index As Integer, ByVal item As KryptonCheckButton)
            MyBase.InsertItem(index, item)
            item.CheckSet = owner
            AddHandler item.CheckedChanged, AddressOf owner.Button_CheckedChanged
        End Sub
    End Class

    ''' <summary>Keeps exactly one of its CheckButtons checked.</summary>
    Public Class KryptonCheckSet
        Inherits Component
        Implements ISupportInitialize

        Public Sub New(ByVal container As IContainer)
            container.Add(Me)
            CheckButtons = New KryptonCheckButtonCollection(Me)
        End Sub

        Public ReadOnly Property CheckButtons As KryptonCheckButtonCollection

        Public Property CheckedButton As KryptonCheckButton
            Get
                Return CheckButtons.FirstOrDefault(Function(b) b.Checked)
            End Get
            Set(ByVal value As KryptonCheckButton)
                value.Checked = True
            End Set
        End Property

        Friend Sub Button_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs)
            If Not DirectCast(sender, KryptonCheckButton).Checked Then Exit Sub
            For Each button As KryptonCheckButton In CheckButtons
                If button IsNot sender Then button.Checked = False
            Next
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

#End Region

#Region "Form and boxes"

    ''' <summary>
    ''' A window that draws its own caption, as the toolkit does: the title, the ButtonSpecs and a
    ''' minimise and a close button, in a header docked at the top; dragging the caption moves it.
    ''' </summary>
    Public Class KryptonForm
        Inherits Form

        Private ReadOnly caption As New KryptonHeader With {.Dock = DockStyle.Top}
        Private dragStart As Point

        Public Sub New()
            FormBorderStyle = FormBorderStyle.None
            Controls.Add(caption)
            ButtonSpecs = New ButtonSpecCollection(Of ButtonSpecAny)(caption)
            Dim close As New ButtonSpecAny With {.Type = PaletteButtonSpecStyle.FormClose}
            Dim minimise As New ButtonSpecAny With {.Text = "–"}
            AddHandler close.Click, Sub() Me.Close()
            AddHandler minimise.Click, Sub() WindowState = FormWindowState.Minimized
            caption.Controls.Add(close.Button)
            caption.Controls.Add(minimise.Button)
            AddHandler caption.MouseDown, Sub(sender, e) dragStart = e.Location
            AddHandler caption.MouseMove, Sub(sender, e) If e.Button = MouseButtons.Left Then Location += New Size(e.X - dragStart.X, e.Y - dragStart.Y)
        End Sub

        Public ReadOnly Property ButtonSpecs As ButtonSpecCollection(Of ButtonSpecAny)

        Public Overrides Property BackColor As Color
            Get
                Return KryptonManager.SchemeColor(0)
            End Get
            Set(ByVal value As Color)
            End Set
        End Property

        ''' <summary>Scales the size limits with the form, as Windows Forms does and Mono does not.</summary>
        Protected Overrides Sub ScaleControl(ByVal factor As SizeF, ByVal specified As BoundsSpecified)
            Dim minimum As Size = MinimumSize
            Dim maximum As Size = MaximumSize
            MinimumSize = New Size()
            MaximumSize = New Size()
            MyBase.ScaleControl(factor, specified)
            MinimumSize = New Size(CInt(minimum.Width * factor.Width), CInt(minimum.Height * factor.Height))
            MaximumSize = New Size(CInt(maximum.Width * factor.Width), CInt(maximum.Height * factor.Height))
        End Sub

        Protected Overrides Sub OnLoad(ByVal e As EventArgs)
            caption.SendToBack()
            MyBase.OnLoad(e)
        End Sub

        Protected Overrides Sub OnTextChanged(ByVal e As EventArgs)
            MyBase.OnTextChanged(e)
            caption.Text = Text
        End Sub
    End Class

    ''' <summary>
    ''' The modal box behind KryptonMessageBox and KryptonInputBox. Called from a worker thread it
    ''' is shown on the thread of the first open form.
    ''' </summary>
    Friend NotInheritable Class ModalBox

        Friend Shared Function Show(ByVal text As String, ByVal caption As String, ByVal buttons As MessageBoxButtons, ByVal icon As MessageBoxIcon, ByVal input As TextBox) As DialogResult
            Dim owner As Form = If(Application.OpenForms.Count > 0, Application.OpenForms(0), Nothing)
            If owner IsNot Nothing AndAlso owner.InvokeRequired Then
                Return CType(owner.Invoke(New Func(Of DialogResult)(Function() Show(text, caption, buttons, icon, input))), DialogResult)
            End If
            Using box As New KryptonForm
                box.Text = caption
                box.StartPosition = FormStartPosition.CenterScreen
                box.ShowInTaskbar = False
                Dim picture As Icon = Nothing
                Select Case icon
                    Case MessageBoxIcon.Error
                        picture = SystemIcons.Error
                    Case MessageBoxIcon.Warning
                        picture = SystemIcons.Warning
                    Case MessageBoxIcon.Question
                        picture = SystemIcons.Question
                    Case MessageBoxIcon.Information
                        picture = SystemIcons.Information
                End Select
                Dim left As Integer = If(picture Is Nothing, 12, 56)
                If picture IsNot Nothing Then box.Controls.Add(New PictureBox With {.Image = picture.ToBitmap(), .Bounds = New Rectangle(12, 42, 32, 32)})
                Dim message As New Label With {.Text = text, .Location = New Point(left, 44), .BackColor = Color.Transparent}
                message.Size = TextRenderer.MeasureText(text, message.Font, New Size(420, 0), TextFormatFlags.WordBreak)
                box.Controls.Add(message)
                Dim y As Integer = 44 + Math.Max(message.Height, 32) + 12
                If input IsNot Nothing Then
                    input.Bounds = New Rectangle(left, y, 300, 22)
                    box.Controls.Add(input)
                    y += 34
                End If
                Dim results As DialogResult() = {DialogResult.OK}
                If buttons = MessageBoxButtons.YesNo Then results = {DialogResult.Yes, DialogResult.No}
                If buttons = MessageBoxButtons.OKCancel Then results = {DialogResult.OK, DialogResult.Cancel}
                Dim width As Integer = Math.Max(left + Math.Max(message.Width, If(input Is Nothing, 0, 300)) + 12, 96 * results.Length + 24)
                For i As Integer = 0 To results.Length - 1
                    Dim label As String = results(i).ToString()
                    If results(i) = DialogResult.Yes Then label = KryptonManager.Strings.Yes
                    If results(i) = DialogResult.No Then label = KryptonManager.Strings.No
                    Dim button As New Button With {.Text = label, .DialogResult = results(i), .Bounds = New Rectangle(width - 96 * (results.Length - i) - 6, y, 90, 25)}
                    box.Controls.Add(button)
                    If i = 0 Then box.AcceptButton = button
                Next
                box.ClientSize = New Size(width, y + 37)
                Return box.ShowDialog()
            End Using
        End Function
    End Class

    Public NotInheritable Class KryptonMessageBox

        Public Shared Function Show(ByVal text As String) As DialogResult
            Return ModalBox.Show(text, "", MessageBoxButtons.OK, MessageBoxIcon.None, Nothing)
        End Function

        Public Shared Function Show(ByVal text As String, ByVal caption As String, ByVal buttons As MessageBoxButtons, ByVal icon As MessageBoxIcon) As DialogResult
            Return ModalBox.Show(text, caption, buttons, icon, Nothing)
        End Function
    End Class

    Public NotInheritable Class KryptonInputBox

        ''' <summary>The text typed, or an empty string when the box is cancelled.</summary>
        Public Shared Function Show(ByVal prompt As String) As String
            Dim input As New TextBox
            If ModalBox.Show(prompt, "", MessageBoxButtons.OKCancel, MessageBoxIcon.None, input) = DialogResult.OK Then Return input.Text
            Return ""
        End Function
    End Class

#End Region

End Namespace
