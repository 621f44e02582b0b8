<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ProgramForm
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ProgramForm))
        Me.myGoldHeadico = New ComponentFactory.Krypton.Toolkit.ButtonSpecAny()
        Me.KryptonPanel1 = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.FlowLayoutPanel1 = New System.Windows.Forms.FlowLayoutPanel()
        Me.bgSlot1 = New ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup()
        Me.tempTrans1 = New ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup()
        Me.hbtnSlot1 = New ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup()
        Me.bgSlot2 = New ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup()
        Me.HbtnAktualizovat = New ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup()
        Me.ButtonSpecHeaderGroup1 = New ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup()
        Me.hbtnSlot2 = New ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup()
        Me.bgSlot3 = New ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup()
        Me.HbtnAktivaceOnline = New ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup()
        Me.ButtonSpecHeaderGroup2 = New ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup()
        Me.hbtnSlot3 = New ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup()
        Me.bgSlot4 = New ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup()
        Me.HbtnUložit = New ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup()
        Me.ButtonSpecHeaderGroup3 = New ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup()
        Me.hbtnSlot4 = New ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup()
        Me.bgSlot5 = New ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup()
        Me.ButtonSpecHeaderGroup4 = New ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup()
        Me.hbtnSlot5 = New ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup()
        Me.lblNejnovějšíVerze = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.gbOnlineAktivace = New System.Windows.Forms.GroupBox()
        Me.gbOfflineAktivace = New System.Windows.Forms.GroupBox()
        Me.lblAktivováno = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        CType(Me.KryptonPanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPanel1.SuspendLayout()
        Me.FlowLayoutPanel1.SuspendLayout()
        CType(Me.bgSlot1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.bgSlot1.SuspendLayout()
        CType(Me.bgSlot2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.bgSlot2.SuspendLayout()
        CType(Me.bgSlot3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.bgSlot3.SuspendLayout()
        CType(Me.bgSlot4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.bgSlot4.SuspendLayout()
        CType(Me.bgSlot5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.bgSlot5.SuspendLayout()
        Me.SuspendLayout()
        '
        'myGoldHeadico
        '
        Me.myGoldHeadico.Edge = ComponentFactory.Krypton.Toolkit.PaletteRelativeEdgeAlign.Near
        Me.myGoldHeadico.Image = CType(resources.GetObject("myGoldHeadico.Image"), System.Drawing.Image)
        Me.myGoldHeadico.UniqueName = "C7DEF0ABD7BC400794AD84381453E9D4"
        '
        'KryptonPanel1
        '
        Me.KryptonPanel1.Controls.Add(Me.FlowLayoutPanel1)
        Me.KryptonPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.KryptonPanel1.Location = New System.Drawing.Point(0, 0)
        Me.KryptonPanel1.Name = "KryptonPanel1"
        Me.KryptonPanel1.Size = New System.Drawing.Size(865, 562)
        Me.KryptonPanel1.StateCommon.Image = CType(resources.GetObject("KryptonPanel1.StateCommon.Image"), System.Drawing.Image)
        Me.KryptonPanel1.StateCommon.ImageStyle = ComponentFactory.Krypton.Toolkit.PaletteImageStyle.CenterPanel
        Me.KryptonPanel1.TabIndex = 2
        '
        'FlowLayoutPanel1
        '
        Me.FlowLayoutPanel1.BackColor = System.Drawing.Color.Transparent
        Me.FlowLayoutPanel1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.FlowLayoutPanel1.Controls.Add(Me.bgSlot1)
        Me.FlowLayoutPanel1.Controls.Add(Me.bgSlot2)
        Me.FlowLayoutPanel1.Controls.Add(Me.bgSlot3)
        Me.FlowLayoutPanel1.Controls.Add(Me.bgSlot4)
        Me.FlowLayoutPanel1.Controls.Add(Me.bgSlot5)
        Me.FlowLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FlowLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.FlowLayoutPanel1.Name = "FlowLayoutPanel1"
        Me.FlowLayoutPanel1.Size = New System.Drawing.Size(865, 562)
        Me.FlowLayoutPanel1.TabIndex = 0
        '
        'bgSlot1
        '
        Me.bgSlot1.ButtonSpecs.AddRange(New ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup() {Me.tempTrans1, Me.hbtnSlot1})
        Me.bgSlot1.HeaderPositionSecondary = ComponentFactory.Krypton.Toolkit.VisualOrientation.Top
        Me.bgSlot1.Location = New System.Drawing.Point(0, 1)
        Me.bgSlot1.Margin = New System.Windows.Forms.Padding(0, 1, 0, 3)
        Me.bgSlot1.MaximumSize = New System.Drawing.Size(864, 179)
        Me.bgSlot1.MinimumSize = New System.Drawing.Size(864, 32)
        Me.bgSlot1.Name = "bgSlot1"
        Me.bgSlot1.Size = New System.Drawing.Size(864, 32)
        Me.bgSlot1.TabIndex = 0
        Me.bgSlot1.ValuesPrimary.Heading = "FreeSlot"
        Me.bgSlot1.ValuesPrimary.Image = CType(resources.GetObject("bgSlot1.ValuesPrimary.Image"), System.Drawing.Image)
        Me.bgSlot1.ValuesSecondary.Description = "FreeSlot"
        Me.bgSlot1.ValuesSecondary.Heading = "FreeSlot"
        '
        'tempTrans1
        '
        Me.tempTrans1.Enabled = ComponentFactory.Krypton.Toolkit.ButtonEnabled.[False]
        Me.tempTrans1.Image = CType(resources.GetObject("tempTrans1.Image"), System.Drawing.Image)
        Me.tempTrans1.UniqueName = "8555BCC6878C418B44B33C4AB1AEC896"
        '
        'hbtnSlot1
        '
        Me.hbtnSlot1.Type = ComponentFactory.Krypton.Toolkit.PaletteButtonSpecStyle.ArrowDown
        Me.hbtnSlot1.UniqueName = "896D7C2671D34ABCAE93091E44AF04D8"
        '
        'bgSlot2
        '
        Me.bgSlot2.ButtonSpecs.AddRange(New ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup() {Me.HbtnAktualizovat, Me.ButtonSpecHeaderGroup1, Me.hbtnSlot2})
        Me.bgSlot2.HeaderPositionSecondary = ComponentFactory.Krypton.Toolkit.VisualOrientation.Top
        Me.bgSlot2.Panel.Controls.Add(Me.lblNejnovějšíVerze)
        Me.bgSlot2.Location = New System.Drawing.Point(0, 36)
        Me.bgSlot2.Margin = New System.Windows.Forms.Padding(0, 0, 0, 3)
        Me.bgSlot2.MaximumSize = New System.Drawing.Size(864, 146)
        Me.bgSlot2.MinimumSize = New System.Drawing.Size(864, 32)
        Me.bgSlot2.Name = "bgSlot2"
        Me.bgSlot2.Size = New System.Drawing.Size(864, 32)
        Me.bgSlot2.TabIndex = 1
        Me.bgSlot2.ValuesPrimary.Heading = "FreeSlot"
        Me.bgSlot2.ValuesPrimary.Image = CType(resources.GetObject("bgSlot2.ValuesPrimary.Image"), System.Drawing.Image)
        Me.bgSlot2.ValuesSecondary.Description = "FreeSlot"
        Me.bgSlot2.ValuesSecondary.Heading = "FreeSlot"
        '
        'HbtnAktualizovat
        '
        Me.HbtnAktualizovat.Style = ComponentFactory.Krypton.Toolkit.PaletteButtonStyle.Standalone
        Me.HbtnAktualizovat.Text = "Aktualizovat"
        Me.HbtnAktualizovat.UniqueName = "78AFBFDC5148427FC78EB5F79966D4D9"
        Me.HbtnAktualizovat.Visible = False
        '
        'ButtonSpecHeaderGroup1
        '
        Me.ButtonSpecHeaderGroup1.Enabled = ComponentFactory.Krypton.Toolkit.ButtonEnabled.[False]
        Me.ButtonSpecHeaderGroup1.Image = CType(resources.GetObject("ButtonSpecHeaderGroup1.Image"), System.Drawing.Image)
        Me.ButtonSpecHeaderGroup1.UniqueName = "2DF07041B560409720BF4C649EA786FA"
        '
        'hbtnSlot2
        '
        Me.hbtnSlot2.Type = ComponentFactory.Krypton.Toolkit.PaletteButtonSpecStyle.ArrowDown
        Me.hbtnSlot2.UniqueName = "896D7C2671D34ABCAE93091E44AF04D8"
        '
        'lblNejnovějšíVerze
        '
        Me.lblNejnovějšíVerze.Location = New System.Drawing.Point(12, 12)
        Me.lblNejnovějšíVerze.Name = "lblNejnovějšíVerze"
        Me.lblNejnovějšíVerze.TabIndex = 0
        Me.lblNejnovějšíVerze.Values.Text = "Nejnovější verze:"
        '
        'bgSlot3
        '
        Me.bgSlot3.ButtonSpecs.AddRange(New ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup() {Me.HbtnAktivaceOnline, Me.ButtonSpecHeaderGroup2, Me.hbtnSlot3})
        Me.bgSlot3.HeaderPositionSecondary = ComponentFactory.Krypton.Toolkit.VisualOrientation.Top
        Me.bgSlot3.Panel.Controls.Add(Me.gbOnlineAktivace)
        Me.bgSlot3.Panel.Controls.Add(Me.gbOfflineAktivace)
        Me.bgSlot3.Panel.Controls.Add(Me.lblAktivováno)
        Me.bgSlot3.Location = New System.Drawing.Point(0, 71)
        Me.bgSlot3.Margin = New System.Windows.Forms.Padding(0, 0, 0, 3)
        Me.bgSlot3.MaximumSize = New System.Drawing.Size(864, 192)
        Me.bgSlot3.MinimumSize = New System.Drawing.Size(864, 32)
        Me.bgSlot3.Name = "bgSlot3"
        Me.bgSlot3.Size = New System.Drawing.Size(864, 32)
        Me.bgSlot3.TabIndex = 2
        Me.bgSlot3.ValuesPrimary.Heading = "FreeSlot"
        Me.bgSlot3.ValuesPrimary.Image = CType(resources.GetObject("bgSlot3.ValuesPrimary.Image"), System.Drawing.Image)
        Me.bgSlot3.ValuesSecondary.Description = "FreeSlot"
        Me.bgSlot3.ValuesSecondary.Heading = "FreeSlot"
        '
        'HbtnAktivaceOnline
        '
        Me.HbtnAktivaceOnline.Style = ComponentFactory.Krypton.Toolkit.PaletteButtonStyle.Standalone
        Me.HbtnAktivaceOnline.Text = "Aktivovat program online"
        Me.HbtnAktivaceOnline.UniqueName = "41A181305DD94898A8AB2B56E9B1F57B"
        Me.HbtnAktivaceOnline.Visible = False
        '
        'ButtonSpecHeaderGroup2
        '
        Me.ButtonSpecHeaderGroup2.Enabled = ComponentFactory.Krypton.Toolkit.ButtonEnabled.[False]
        Me.ButtonSpecHeaderGroup2.Image = CType(resources.GetObject("ButtonSpecHeaderGroup2.Image"), System.Drawing.Image)
        Me.ButtonSpecHeaderGroup2.UniqueName = "F85C9798A2D742773381D7E5C9A11B05"
        '
        'hbtnSlot3
        '
        Me.hbtnSlot3.Enabled = ComponentFactory.Krypton.Toolkit.ButtonEnabled.[True]
        Me.hbtnSlot3.Type = ComponentFactory.Krypton.Toolkit.PaletteButtonSpecStyle.ArrowDown
        Me.hbtnSlot3.UniqueName = "896D7C2671D34ABCAE93091E44AF04D8"
        '
        'gbOnlineAktivace
        '
        Me.gbOnlineAktivace.Location = New System.Drawing.Point(12, 6)
        Me.gbOnlineAktivace.Name = "gbOnlineAktivace"
        Me.gbOnlineAktivace.Size = New System.Drawing.Size(410, 96)
        Me.gbOnlineAktivace.TabIndex = 0
        Me.gbOnlineAktivace.Text = "Online aktivace"
        '
        'gbOfflineAktivace
        '
        Me.gbOfflineAktivace.Location = New System.Drawing.Point(436, 6)
        Me.gbOfflineAktivace.Name = "gbOfflineAktivace"
        Me.gbOfflineAktivace.Size = New System.Drawing.Size(410, 96)
        Me.gbOfflineAktivace.TabIndex = 1
        Me.gbOfflineAktivace.Text = "Offline aktivace"
        '
        'lblAktivováno
        '
        Me.lblAktivováno.Location = New System.Drawing.Point(12, 110)
        Me.lblAktivováno.Name = "lblAktivováno"
        Me.lblAktivováno.TabIndex = 2
        Me.lblAktivováno.Values.Text = "Program je aktivován"
        Me.lblAktivováno.Visible = False
        '
        'bgSlot4
        '
        Me.bgSlot4.ButtonSpecs.AddRange(New ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup() {Me.HbtnUložit, Me.ButtonSpecHeaderGroup3, Me.hbtnSlot4})
        Me.bgSlot4.HeaderPositionSecondary = ComponentFactory.Krypton.Toolkit.VisualOrientation.Top
        Me.bgSlot4.Location = New System.Drawing.Point(0, 106)
        Me.bgSlot4.Margin = New System.Windows.Forms.Padding(0, 0, 0, 3)
        Me.bgSlot4.MaximumSize = New System.Drawing.Size(864, 225)
        Me.bgSlot4.MinimumSize = New System.Drawing.Size(864, 32)
        Me.bgSlot4.Name = "bgSlot4"
        Me.bgSlot4.Size = New System.Drawing.Size(864, 32)
        Me.bgSlot4.TabIndex = 3
        Me.bgSlot4.ValuesPrimary.Heading = "FreeSlot"
        Me.bgSlot4.ValuesPrimary.Image = CType(resources.GetObject("bgSlot4.ValuesPrimary.Image"), System.Drawing.Image)
        Me.bgSlot4.ValuesSecondary.Description = "FreeSlot"
        Me.bgSlot4.ValuesSecondary.Heading = "FreeSlot"
        '
        'HbtnUložit
        '
        Me.HbtnUložit.Style = ComponentFactory.Krypton.Toolkit.PaletteButtonStyle.Standalone
        Me.HbtnUložit.Text = "Uložit změny"
        Me.HbtnUložit.UniqueName = "E376096D0A3543229E943D645B4B0B90"
        Me.HbtnUložit.Visible = False
        '
        'ButtonSpecHeaderGroup3
        '
        Me.ButtonSpecHeaderGroup3.Enabled = ComponentFactory.Krypton.Toolkit.ButtonEnabled.[False]
        Me.ButtonSpecHeaderGroup3.Image = CType(resources.GetObject("ButtonSpecHeaderGroup3.Image"), System.Drawing.Image)
        Me.ButtonSpecHeaderGroup3.UniqueName = "9CDDFB889A9B404AC68D807F7382F970"
        '
        'hbtnSlot4
        '
        Me.hbtnSlot4.Type = ComponentFactory.Krypton.Toolkit.PaletteButtonSpecStyle.ArrowDown
        Me.hbtnSlot4.UniqueName = "896D7C2671D34ABCAE93091E44AF04D8"
        '
        'bgSlot5
        '
        Me.bgSlot5.ButtonSpecs.AddRange(New ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup() {Me.ButtonSpecHeaderGroup4, Me.hbtnSlot5})
        Me.bgSlot5.HeaderPositionSecondary = ComponentFactory.Krypton.Toolkit.VisualOrientation.Top
        Me.bgSlot5.Location = New System.Drawing.Point(0, 141)
        Me.bgSlot5.Margin = New System.Windows.Forms.Padding(0, 0, 0, 3)
        Me.bgSlot5.MaximumSize = New System.Drawing.Size(864, 225)
        Me.bgSlot5.MinimumSize = New System.Drawing.Size(864, 32)
        Me.bgSlot5.Name = "bgSlot5"
        Me.bgSlot5.Size = New System.Drawing.Size(864, 32)
        Me.bgSlot5.TabIndex = 4
        Me.bgSlot5.ValuesPrimary.Heading = "FreeSlot"
        Me.bgSlot5.ValuesPrimary.Image = CType(resources.GetObject("bgSlot5.ValuesPrimary.Image"), System.Drawing.Image)
        Me.bgSlot5.ValuesSecondary.Description = "FreeSlot"
        Me.bgSlot5.ValuesSecondary.Heading = "FreeSlot"
        '
        'ButtonSpecHeaderGroup4
        '
        Me.ButtonSpecHeaderGroup4.Enabled = ComponentFactory.Krypton.Toolkit.ButtonEnabled.[False]
        Me.ButtonSpecHeaderGroup4.Image = CType(resources.GetObject("ButtonSpecHeaderGroup4.Image"), System.Drawing.Image)
        Me.ButtonSpecHeaderGroup4.UniqueName = "804125304DEB4171678D0269417FEF1E"
        '
        'hbtnSlot5
        '
        Me.hbtnSlot5.Type = ComponentFactory.Krypton.Toolkit.PaletteButtonSpecStyle.ArrowDown
        Me.hbtnSlot5.UniqueName = "896D7C2671D34ABCAE93091E44AF04D8"
        '
        'form2
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ButtonSpecs.AddRange(New ComponentFactory.Krypton.Toolkit.ButtonSpecAny() {Me.myGoldHeadico})
        Me.ClientSize = New System.Drawing.Size(865, 562)
        Me.Controls.Add(Me.KryptonPanel1)
        Me.MaximumSize = New System.Drawing.Size(900, 600)
        Me.MinimumSize = New System.Drawing.Size(881, 600)
        Me.Name = "form2"
        Me.ShowIcon = False
        Me.Text = "Custom Form"
        CType(Me.KryptonPanel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPanel1.ResumeLayout(False)
        Me.FlowLayoutPanel1.ResumeLayout(False)
        CType(Me.bgSlot1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.bgSlot1.ResumeLayout(False)
        CType(Me.bgSlot2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.bgSlot2.ResumeLayout(False)
        CType(Me.bgSlot3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.bgSlot3.ResumeLayout(False)
        CType(Me.bgSlot4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.bgSlot4.ResumeLayout(False)
        CType(Me.bgSlot5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.bgSlot5.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents myGoldHeadico As ComponentFactory.Krypton.Toolkit.ButtonSpecAny
    Friend WithEvents KryptonPanel1 As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents FlowLayoutPanel1 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents bgSlot1 As ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup
    Friend WithEvents tempTrans1 As ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup
    Friend WithEvents hbtnSlot1 As ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup
    Friend WithEvents bgSlot2 As ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup
    Friend WithEvents HbtnAktualizovat As ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup
    Friend WithEvents ButtonSpecHeaderGroup1 As ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup
    Friend WithEvents hbtnSlot2 As ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup
    Friend WithEvents bgSlot3 As ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup
    Friend WithEvents HbtnAktivaceOnline As ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup
    Friend WithEvents ButtonSpecHeaderGroup2 As ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup
    Friend WithEvents hbtnSlot3 As ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup
    Private WithEvents bgSlot4 As ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup
    Friend WithEvents HbtnUložit As ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup
    Friend WithEvents ButtonSpecHeaderGroup3 As ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup
    Friend WithEvents hbtnSlot4 As ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup
    Private WithEvents bgSlot5 As ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup
    Friend WithEvents ButtonSpecHeaderGroup4 As ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup
    Friend WithEvents hbtnSlot5 As ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup
    Friend WithEvents lblNejnovějšíVerze As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents gbOnlineAktivace As System.Windows.Forms.GroupBox
    Friend WithEvents gbOfflineAktivace As System.Windows.Forms.GroupBox
    Friend WithEvents lblAktivováno As ComponentFactory.Krypton.Toolkit.KryptonLabel
End Class
