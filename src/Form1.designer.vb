Partial Class Form1
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.myGoldMenuButton = New ComponentFactory.Krypton.Toolkit.ButtonSpecAny()
        Me.myGoldKontextMenu = New ComponentFactory.Krypton.Toolkit.KryptonContextMenu()
        Me.KryptonContextMenuHeading2 = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuHeading()
        Me.KryptonContextMenuItems5 = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItems()
        Me.cmiMožnostiOkna = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem()
        Me.cmiAktualizace = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem()
        Me.cmiAktivace = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem()
        Me.cmiOProgramu = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem()
        Me.cmiZavřítProgram = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem()
        Me.HbtnAktualizace = New ComponentFactory.Krypton.Toolkit.ButtonSpecAny()
        Me.HbtnAktivace = New ComponentFactory.Krypton.Toolkit.ButtonSpecAny()
        Me.KryptonPanel1 = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.bgSlot1 = New ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup()
        Me.tempTrans1 = New ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup()
        Me.hbtnSlot1 = New ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup()
        Me.KryptonButton1 = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.lblCpuS = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lblCpuP = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.tbCpuSec = New ComponentFactory.Krypton.Toolkit.KryptonNumericUpDown()
        Me.tbCpuProc = New ComponentFactory.Krypton.Toolkit.KryptonNumericUpDown()
        Me.lblCpuDefault = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lblProcento = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonLabel9 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonLabel8 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonLabel7 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonLabel6 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.rbCPU = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.KryptonBorderEdge10 = New ComponentFactory.Krypton.Toolkit.KryptonBorderEdge()
        Me.chbtnMonitorV = New ComponentFactory.Krypton.Toolkit.KryptonCheckButton()
        Me.chbtnMonitorZ = New ComponentFactory.Krypton.Toolkit.KryptonCheckButton()
        Me.KryptonGroup2 = New ComponentFactory.Krypton.Toolkit.KryptonGroup()
        Me.lblErrorLog = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.chbtnProbudit = New ComponentFactory.Krypton.Toolkit.KryptonCheckButton()
        Me.KryptonBorderEdge9 = New ComponentFactory.Krypton.Toolkit.KryptonBorderEdge()
        Me.KryptonHeader3 = New ComponentFactory.Krypton.Toolkit.KryptonHeader()
        Me.KryptonBorderEdge5 = New ComponentFactory.Krypton.Toolkit.KryptonBorderEdge()
        Me.KryptonBorderEdge8 = New ComponentFactory.Krypton.Toolkit.KryptonBorderEdge()
        Me.KryptonBorderEdge7 = New ComponentFactory.Krypton.Toolkit.KryptonBorderEdge()
        Me.KryptonBorderEdge6 = New ComponentFactory.Krypton.Toolkit.KryptonBorderEdge()
        Me.KryptonBorderEdge4 = New ComponentFactory.Krypton.Toolkit.KryptonBorderEdge()
        Me.KryptonBorderEdge3 = New ComponentFactory.Krypton.Toolkit.KryptonBorderEdge()
        Me.KryptonBorderEdge2 = New ComponentFactory.Krypton.Toolkit.KryptonBorderEdge()
        Me.KryptonBorderEdge1 = New ComponentFactory.Krypton.Toolkit.KryptonBorderEdge()
        Me.btnOpen2 = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.btnSave2 = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.btnOpen1 = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.lblUpř3 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lblUpř2 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lblUpř1 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.tbUpř3 = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.tbUpř2 = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.tbUpř1 = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.KryptonHeader2 = New ComponentFactory.Krypton.Toolkit.KryptonHeader()
        Me.KryptonLabel4 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonLabel3 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonLabel2 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.tbDatumČas = New ComponentFactory.Krypton.Toolkit.KryptonMaskedTextBox()
        Me.tbCdSec = New ComponentFactory.Krypton.Toolkit.KryptonMaskedTextBox()
        Me.tbCdMin = New ComponentFactory.Krypton.Toolkit.KryptonMaskedTextBox()
        Me.tbCdHour = New ComponentFactory.Krypton.Toolkit.KryptonMaskedTextBox()
        Me.tbDatumDatum = New ComponentFactory.Krypton.Toolkit.KryptonMaskedTextBox()
        Me.tbČasČas = New ComponentFactory.Krypton.Toolkit.KryptonMaskedTextBox()
        Me.rbCountDown = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.rbDateAndTime = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.rbTime = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.lblPopisAkce = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonHeader1 = New ComponentFactory.Krypton.Toolkit.KryptonHeader()
        Me.chbtnInternet = New ComponentFactory.Krypton.Toolkit.KryptonCheckButton()
        Me.chbtnUpload = New ComponentFactory.Krypton.Toolkit.KryptonCheckButton()
        Me.chbtnDownload = New ComponentFactory.Krypton.Toolkit.KryptonCheckButton()
        Me.chbtnZpráva = New ComponentFactory.Krypton.Toolkit.KryptonCheckButton()
        Me.chbtnSpustit = New ComponentFactory.Krypton.Toolkit.KryptonCheckButton()
        Me.chbtnHudba = New ComponentFactory.Krypton.Toolkit.KryptonCheckButton()
        Me.chbtnOdhlásit = New ComponentFactory.Krypton.Toolkit.KryptonCheckButton()
        Me.chbtnHibernovat = New ComponentFactory.Krypton.Toolkit.KryptonCheckButton()
        Me.chbtnUspat = New ComponentFactory.Krypton.Toolkit.KryptonCheckButton()
        Me.chbtnRestarovat = New ComponentFactory.Krypton.Toolkit.KryptonCheckButton()
        Me.chbtnVypnout = New ComponentFactory.Krypton.Toolkit.KryptonCheckButton()
        Me.RichTextBox1 = New System.Windows.Forms.RichTextBox()
        Me.panNeaktivováno = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.KryptonGroup1 = New ComponentFactory.Krypton.Toolkit.KryptonGroup()
        Me.KryptonLabel11 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonButton4 = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.KryptonHeaderGroup1 = New ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup()
        Me.ButtonSpecHeaderGroup1 = New ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup()
        Me.ButtonSpecHeaderGroup2 = New ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup()
        Me.ButtonSpecHeaderGroup5 = New ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup()
        Me.AxWindowsMediaPlayer1 = New AxWMPLib.AxWindowsMediaPlayer()
        Me.chbObnovitOkno = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.btnStop = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.btnStart = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.KryptonHeaderGroup2 = New ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup()
        Me.ButtonSpecHeaderGroup3 = New ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup()
        Me.ButtonSpecHeaderGroup4 = New ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup()
        Me.KryptonButton2 = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.KryptonButton3 = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.KryptonTextBox1 = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.KryptonLabel5 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonLabel1 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.cbUloženéÚlohy = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.KryptonManager1 = New ComponentFactory.Krypton.Toolkit.KryptonManager(Me.components)
        Me.KryptonPalette1 = New ComponentFactory.Krypton.Toolkit.KryptonPalette(Me.components)
        Me.KryptonContextMenuItems1 = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItems()
        Me.bgwAktualizaceAktivac = New System.ComponentModel.BackgroundWorker()
        Me.HbtnAktualNelze = New ComponentFactory.Krypton.Toolkit.ButtonSpecAny()
        Me.niNotify = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.HbtnNeaktivováno = New ComponentFactory.Krypton.Toolkit.ButtonSpecAny()
        Me.timNeaktivováno = New System.Windows.Forms.Timer(Me.components)
        Me.KryptonCheckSet1 = New ComponentFactory.Krypton.Toolkit.KryptonCheckSet(Me.components)
        Me.timPlán = New System.Windows.Forms.Timer(Me.components)
        Me.timNow = New System.Windows.Forms.Timer(Me.components)
        Me.timWakeup = New System.Windows.Forms.Timer(Me.components)
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.bgwUploader = New System.ComponentModel.BackgroundWorker()
        Me.ButtonSpecAny1 = New ComponentFactory.Krypton.Toolkit.ButtonSpecAny()
        CType(Me.KryptonPanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPanel1.SuspendLayout()
        CType(Me.bgSlot1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.bgSlot1.Panel.SuspendLayout()
        Me.bgSlot1.SuspendLayout()
        CType(Me.KryptonGroup2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonGroup2.Panel.SuspendLayout()
        Me.KryptonGroup2.SuspendLayout()
        CType(Me.panNeaktivováno, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panNeaktivováno.SuspendLayout()
        CType(Me.KryptonGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonGroup1.Panel.SuspendLayout()
        Me.KryptonGroup1.SuspendLayout()
        CType(Me.KryptonHeaderGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonHeaderGroup1.Panel.SuspendLayout()
        Me.KryptonHeaderGroup1.SuspendLayout()
        CType(Me.AxWindowsMediaPlayer1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KryptonHeaderGroup2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonHeaderGroup2.Panel.SuspendLayout()
        Me.KryptonHeaderGroup2.SuspendLayout()
        CType(Me.cbUloženéÚlohy, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KryptonCheckSet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'myGoldMenuButton
        '
        Me.myGoldMenuButton.AllowInheritExtraText = False
        Me.myGoldMenuButton.Edge = ComponentFactory.Krypton.Toolkit.PaletteRelativeEdgeAlign.Near
        Me.myGoldMenuButton.Image = CType(resources.GetObject("myGoldMenuButton.Image"), System.Drawing.Image)
        Me.myGoldMenuButton.KryptonContextMenu = Me.myGoldKontextMenu
        Me.myGoldMenuButton.UniqueName = "B2F38DC7D0CA48D1C49FBD3417C79BC5"
        '
        'myGoldKontextMenu
        '
        Me.myGoldKontextMenu.Items.AddRange(New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItemBase() {Me.KryptonContextMenuHeading2, Me.KryptonContextMenuItems5})
        '
        'KryptonContextMenuHeading2
        '
        Me.KryptonContextMenuHeading2.ExtraText = ""
        Me.KryptonContextMenuHeading2.Text = "Možnosti programu"
        '
        'KryptonContextMenuItems5
        '
        Me.KryptonContextMenuItems5.Items.AddRange(New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItemBase() {Me.cmiMožnostiOkna, Me.cmiAktualizace, Me.cmiAktivace, Me.cmiOProgramu, Me.cmiZavřítProgram})
        '
        'cmiMožnostiOkna
        '
        Me.cmiMožnostiOkna.Text = "Možnosti okna"
        '
        'cmiAktualizace
        '
        Me.cmiAktualizace.Text = "Aktualizace"
        '
        'cmiAktivace
        '
        Me.cmiAktivace.Text = "Aktivace"
        '
        'cmiOProgramu
        '
        Me.cmiOProgramu.Text = "O programu"
        '
        'cmiZavřítProgram
        '
        Me.cmiZavřítProgram.Text = "Zavřít program"
        '
        'HbtnAktualizace
        '
        Me.HbtnAktualizace.Enabled = ComponentFactory.Krypton.Toolkit.ButtonEnabled.[True]
        Me.HbtnAktualizace.Image = CType(resources.GetObject("HbtnAktualizace.Image"), System.Drawing.Image)
        Me.HbtnAktualizace.Style = ComponentFactory.Krypton.Toolkit.PaletteButtonStyle.Custom1
        Me.HbtnAktualizace.Text = "Aktualizace"
        Me.HbtnAktualizace.UniqueName = "30DE5F4614F446CF7C84C09335C43385"
        Me.HbtnAktualizace.Visible = False
        '
        'HbtnAktivace
        '
        Me.HbtnAktivace.Enabled = ComponentFactory.Krypton.Toolkit.ButtonEnabled.[True]
        Me.HbtnAktivace.Image = CType(resources.GetObject("HbtnAktivace.Image"), System.Drawing.Image)
        Me.HbtnAktivace.Style = ComponentFactory.Krypton.Toolkit.PaletteButtonStyle.Custom1
        Me.HbtnAktivace.Text = "Aktivace"
        Me.HbtnAktivace.UniqueName = "C20B53B22CAA4611159B6E964BCBB173"
        Me.HbtnAktivace.Visible = False
        '
        'KryptonPanel1
        '
        Me.KryptonPanel1.Controls.Add(Me.bgSlot1)
        Me.KryptonPanel1.Controls.Add(Me.panNeaktivováno)
        Me.KryptonPanel1.Controls.Add(Me.KryptonHeaderGroup1)
        Me.KryptonPanel1.Controls.Add(Me.KryptonHeaderGroup2)
        Me.KryptonPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.KryptonPanel1.Location = New System.Drawing.Point(0, 0)
        Me.KryptonPanel1.Name = "KryptonPanel1"
        Me.KryptonPanel1.Size = New System.Drawing.Size(884, 512)
        Me.KryptonPanel1.TabIndex = 1
        '
        'bgSlot1
        '
        Me.bgSlot1.ButtonSpecs.AddRange(New ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup() {Me.tempTrans1, Me.hbtnSlot1})
        Me.bgSlot1.HeaderPositionSecondary = ComponentFactory.Krypton.Toolkit.VisualOrientation.Top
        Me.bgSlot1.Location = New System.Drawing.Point(0, 0)
        Me.bgSlot1.Margin = New System.Windows.Forms.Padding(0, 1, 0, 3)
        Me.bgSlot1.Name = "bgSlot1"
        '
        'bgSlot1.Panel
        '
        Me.bgSlot1.Panel.Controls.Add(Me.KryptonButton1)
        Me.bgSlot1.Panel.Controls.Add(Me.lblCpuS)
        Me.bgSlot1.Panel.Controls.Add(Me.lblCpuP)
        Me.bgSlot1.Panel.Controls.Add(Me.tbCpuSec)
        Me.bgSlot1.Panel.Controls.Add(Me.tbCpuProc)
        Me.bgSlot1.Panel.Controls.Add(Me.lblCpuDefault)
        Me.bgSlot1.Panel.Controls.Add(Me.lblProcento)
        Me.bgSlot1.Panel.Controls.Add(Me.KryptonLabel9)
        Me.bgSlot1.Panel.Controls.Add(Me.KryptonLabel8)
        Me.bgSlot1.Panel.Controls.Add(Me.KryptonLabel7)
        Me.bgSlot1.Panel.Controls.Add(Me.KryptonLabel6)
        Me.bgSlot1.Panel.Controls.Add(Me.rbCPU)
        Me.bgSlot1.Panel.Controls.Add(Me.KryptonBorderEdge10)
        Me.bgSlot1.Panel.Controls.Add(Me.chbtnMonitorV)
        Me.bgSlot1.Panel.Controls.Add(Me.chbtnMonitorZ)
        Me.bgSlot1.Panel.Controls.Add(Me.KryptonGroup2)
        Me.bgSlot1.Panel.Controls.Add(Me.KryptonBorderEdge9)
        Me.bgSlot1.Panel.Controls.Add(Me.KryptonHeader3)
        Me.bgSlot1.Panel.Controls.Add(Me.KryptonBorderEdge5)
        Me.bgSlot1.Panel.Controls.Add(Me.KryptonBorderEdge8)
        Me.bgSlot1.Panel.Controls.Add(Me.KryptonBorderEdge7)
        Me.bgSlot1.Panel.Controls.Add(Me.KryptonBorderEdge6)
        Me.bgSlot1.Panel.Controls.Add(Me.KryptonBorderEdge4)
        Me.bgSlot1.Panel.Controls.Add(Me.KryptonBorderEdge3)
        Me.bgSlot1.Panel.Controls.Add(Me.KryptonBorderEdge2)
        Me.bgSlot1.Panel.Controls.Add(Me.KryptonBorderEdge1)
        Me.bgSlot1.Panel.Controls.Add(Me.btnOpen2)
        Me.bgSlot1.Panel.Controls.Add(Me.btnSave2)
        Me.bgSlot1.Panel.Controls.Add(Me.btnOpen1)
        Me.bgSlot1.Panel.Controls.Add(Me.lblUpř3)
        Me.bgSlot1.Panel.Controls.Add(Me.lblUpř2)
        Me.bgSlot1.Panel.Controls.Add(Me.lblUpř1)
        Me.bgSlot1.Panel.Controls.Add(Me.tbUpř3)
        Me.bgSlot1.Panel.Controls.Add(Me.tbUpř2)
        Me.bgSlot1.Panel.Controls.Add(Me.tbUpř1)
        Me.bgSlot1.Panel.Controls.Add(Me.KryptonHeader2)
        Me.bgSlot1.Panel.Controls.Add(Me.KryptonLabel4)
        Me.bgSlot1.Panel.Controls.Add(Me.KryptonLabel3)
        Me.bgSlot1.Panel.Controls.Add(Me.KryptonLabel2)
        Me.bgSlot1.Panel.Controls.Add(Me.tbDatumČas)
        Me.bgSlot1.Panel.Controls.Add(Me.tbCdSec)
        Me.bgSlot1.Panel.Controls.Add(Me.tbCdMin)
        Me.bgSlot1.Panel.Controls.Add(Me.tbCdHour)
        Me.bgSlot1.Panel.Controls.Add(Me.tbDatumDatum)
        Me.bgSlot1.Panel.Controls.Add(Me.tbČasČas)
        Me.bgSlot1.Panel.Controls.Add(Me.rbCountDown)
        Me.bgSlot1.Panel.Controls.Add(Me.rbDateAndTime)
        Me.bgSlot1.Panel.Controls.Add(Me.rbTime)
        Me.bgSlot1.Panel.Controls.Add(Me.lblPopisAkce)
        Me.bgSlot1.Panel.Controls.Add(Me.KryptonHeader1)
        Me.bgSlot1.Panel.Controls.Add(Me.chbtnInternet)
        Me.bgSlot1.Panel.Controls.Add(Me.chbtnUpload)
        Me.bgSlot1.Panel.Controls.Add(Me.chbtnDownload)
        Me.bgSlot1.Panel.Controls.Add(Me.chbtnZpráva)
        Me.bgSlot1.Panel.Controls.Add(Me.chbtnSpustit)
        Me.bgSlot1.Panel.Controls.Add(Me.chbtnHudba)
        Me.bgSlot1.Panel.Controls.Add(Me.chbtnOdhlásit)
        Me.bgSlot1.Panel.Controls.Add(Me.chbtnHibernovat)
        Me.bgSlot1.Panel.Controls.Add(Me.chbtnUspat)
        Me.bgSlot1.Panel.Controls.Add(Me.chbtnRestarovat)
        Me.bgSlot1.Panel.Controls.Add(Me.chbtnVypnout)
        Me.bgSlot1.Panel.Controls.Add(Me.RichTextBox1)
        Me.bgSlot1.Size = New System.Drawing.Size(884, 384)
        Me.bgSlot1.TabIndex = 0
        Me.bgSlot1.ValuesPrimary.Heading = "Plánování úlohy"
        Me.bgSlot1.ValuesPrimary.Image = CType(resources.GetObject("bgSlot1.ValuesPrimary.Image"), System.Drawing.Image)
        Me.bgSlot1.ValuesSecondary.Heading = "Vyberte akci, kterou chcete provést"
        '
        'tempTrans1
        '
        Me.tempTrans1.Enabled = ComponentFactory.Krypton.Toolkit.ButtonEnabled.[False]
        Me.tempTrans1.Image = CType(resources.GetObject("tempTrans1.Image"), System.Drawing.Image)
        Me.tempTrans1.UniqueName = "8555BCC6878C418B44B33C4AB1AEC896"
        '
        'hbtnSlot1
        '
        Me.hbtnSlot1.Type = ComponentFactory.Krypton.Toolkit.PaletteButtonSpecStyle.FormClose
        Me.hbtnSlot1.UniqueName = "896D7C2671D34ABCAE93091E44AF04D8"
        Me.hbtnSlot1.Visible = False
        '
        'KryptonButton1
        '
        Me.KryptonButton1.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.LowProfile
        Me.KryptonButton1.Location = New System.Drawing.Point(776, 302)
        Me.KryptonButton1.Name = "KryptonButton1"
        Me.KryptonButton1.Size = New System.Drawing.Size(112, 25)
        Me.KryptonButton1.TabIndex = 3
        Me.KryptonButton1.Values.Text = "Zavřít přehrávač"
        Me.KryptonButton1.Visible = False
        '
        'lblCpuS
        '
        Me.lblCpuS.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblCpuS.Location = New System.Drawing.Point(465, 196)
        Me.lblCpuS.Name = "lblCpuS"
        Me.lblCpuS.Size = New System.Drawing.Size(15, 20)
        Me.lblCpuS.TabIndex = 82
        Me.lblCpuS.Values.Text = "-"
        Me.lblCpuS.Visible = False
        '
        'lblCpuP
        '
        Me.lblCpuP.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblCpuP.Location = New System.Drawing.Point(465, 170)
        Me.lblCpuP.Name = "lblCpuP"
        Me.lblCpuP.Size = New System.Drawing.Size(15, 20)
        Me.lblCpuP.TabIndex = 81
        Me.lblCpuP.Values.Text = "-"
        Me.lblCpuP.Visible = False
        '
        'tbCpuSec
        '
        Me.tbCpuSec.Location = New System.Drawing.Point(454, 195)
        Me.tbCpuSec.Maximum = New Decimal(New Integer() {300, 0, 0, 0})
        Me.tbCpuSec.Minimum = New Decimal(New Integer() {5, 0, 0, 0})
        Me.tbCpuSec.Name = "tbCpuSec"
        Me.tbCpuSec.Size = New System.Drawing.Size(42, 22)
        Me.tbCpuSec.TabIndex = 80
        Me.tbCpuSec.Value = New Decimal(New Integer() {5, 0, 0, 0})
        '
        'tbCpuProc
        '
        Me.tbCpuProc.Location = New System.Drawing.Point(454, 169)
        Me.tbCpuProc.Maximum = New Decimal(New Integer() {90, 0, 0, 0})
        Me.tbCpuProc.Minimum = New Decimal(New Integer() {5, 0, 0, 0})
        Me.tbCpuProc.Name = "tbCpuProc"
        Me.tbCpuProc.Size = New System.Drawing.Size(42, 22)
        Me.tbCpuProc.TabIndex = 79
        Me.tbCpuProc.Value = New Decimal(New Integer() {5, 0, 0, 0})
        '
        'lblCpuDefault
        '
        Me.lblCpuDefault.Location = New System.Drawing.Point(530, 197)
        Me.lblCpuDefault.Name = "lblCpuDefault"
        Me.lblCpuDefault.Size = New System.Drawing.Size(17, 20)
        Me.lblCpuDefault.TabIndex = 68
        Me.lblCpuDefault.Values.Text = "0"
        Me.lblCpuDefault.Visible = False
        '
        'lblProcento
        '
        Me.lblProcento.Location = New System.Drawing.Point(532, 145)
        Me.lblProcento.Name = "lblProcento"
        Me.lblProcento.Size = New System.Drawing.Size(27, 20)
        Me.lblProcento.TabIndex = 67
        Me.lblProcento.Values.Text = "0%"
        '
        'KryptonLabel9
        '
        Me.KryptonLabel9.Location = New System.Drawing.Point(408, 197)
        Me.KryptonLabel9.Name = "KryptonLabel9"
        Me.KryptonLabel9.Size = New System.Drawing.Size(44, 20)
        Me.KryptonLabel9.TabIndex = 66
        Me.KryptonLabel9.Values.Text = "shoda"
        '
        'KryptonLabel8
        '
        Me.KryptonLabel8.Location = New System.Drawing.Point(408, 171)
        Me.KryptonLabel8.Name = "KryptonLabel8"
        Me.KryptonLabel8.Size = New System.Drawing.Size(32, 20)
        Me.KryptonLabel8.TabIndex = 65
        Me.KryptonLabel8.Values.Text = "pod"
        '
        'KryptonLabel7
        '
        Me.KryptonLabel7.Location = New System.Drawing.Point(496, 196)
        Me.KryptonLabel7.Name = "KryptonLabel7"
        Me.KryptonLabel7.Size = New System.Drawing.Size(28, 20)
        Me.KryptonLabel7.TabIndex = 64
        Me.KryptonLabel7.Values.Text = "sec"
        '
        'KryptonLabel6
        '
        Me.KryptonLabel6.Location = New System.Drawing.Point(496, 171)
        Me.KryptonLabel6.Name = "KryptonLabel6"
        Me.KryptonLabel6.Size = New System.Drawing.Size(21, 20)
        Me.KryptonLabel6.TabIndex = 63
        Me.KryptonLabel6.Values.Text = "%"
        '
        'rbCPU
        '
        Me.rbCPU.Location = New System.Drawing.Point(390, 145)
        Me.rbCPU.Name = "rbCPU"
        Me.rbCPU.Size = New System.Drawing.Size(148, 20)
        Me.rbCPU.TabIndex = 60
        Me.rbCPU.Values.Text = "Využití procesoru CPU-"
        '
        'KryptonBorderEdge10
        '
        Me.KryptonBorderEdge10.BorderStyle = ComponentFactory.Krypton.Toolkit.PaletteBorderStyle.[None]
        Me.KryptonBorderEdge10.Location = New System.Drawing.Point(806, 11)
        Me.KryptonBorderEdge10.Name = "KryptonBorderEdge10"
        Me.KryptonBorderEdge10.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.KryptonBorderEdge10.Size = New System.Drawing.Size(1, 75)
        Me.KryptonBorderEdge10.Text = "KryptonBorderEdge10"
        '
        'chbtnMonitorV
        '
        Me.chbtnMonitorV.Location = New System.Drawing.Point(742, 11)
        Me.chbtnMonitorV.Name = "chbtnMonitorV"
        Me.chbtnMonitorV.Size = New System.Drawing.Size(64, 75)
        Me.chbtnMonitorV.StateCheckedNormal.Back.Color1 = System.Drawing.Color.White
        Me.chbtnMonitorV.StateCheckedNormal.Back.Color2 = System.Drawing.Color.White
        Me.chbtnMonitorV.StateCheckedPressed.Back.Color1 = System.Drawing.Color.White
        Me.chbtnMonitorV.StateCheckedPressed.Back.Color2 = System.Drawing.Color.White
        Me.chbtnMonitorV.StateCheckedTracking.Back.Color1 = System.Drawing.Color.White
        Me.chbtnMonitorV.StateCheckedTracking.Back.Color2 = System.Drawing.Color.White
        Me.chbtnMonitorV.StateCommon.Back.Color1 = System.Drawing.Color.White
        Me.chbtnMonitorV.StateCommon.Back.Color2 = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(190, Byte), Integer))
        Me.chbtnMonitorV.StateCommon.Back.ColorStyle = ComponentFactory.Krypton.Toolkit.PaletteColorStyle.LinearVertical
        Me.chbtnMonitorV.StateCommon.Border.DrawBorders = CType(((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
            Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.chbtnMonitorV.StateCommon.Content.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.chbtnMonitorV.TabIndex = 50
        Me.chbtnMonitorV.TabStop = False
        Me.chbtnMonitorV.Values.Image = CType(resources.GetObject("chbtnMonitorV.Values.Image"), System.Drawing.Image)
        Me.chbtnMonitorV.Values.Text = "Monitor V"
        '
        'chbtnMonitorZ
        '
        Me.chbtnMonitorZ.Location = New System.Drawing.Point(807, 11)
        Me.chbtnMonitorZ.Name = "chbtnMonitorZ"
        Me.chbtnMonitorZ.Size = New System.Drawing.Size(64, 75)
        Me.chbtnMonitorZ.StateCheckedNormal.Back.Color1 = System.Drawing.Color.White
        Me.chbtnMonitorZ.StateCheckedNormal.Back.Color2 = System.Drawing.Color.White
        Me.chbtnMonitorZ.StateCheckedPressed.Back.Color1 = System.Drawing.Color.White
        Me.chbtnMonitorZ.StateCheckedPressed.Back.Color2 = System.Drawing.Color.White
        Me.chbtnMonitorZ.StateCheckedTracking.Back.Color1 = System.Drawing.Color.White
        Me.chbtnMonitorZ.StateCheckedTracking.Back.Color2 = System.Drawing.Color.White
        Me.chbtnMonitorZ.StateCommon.Back.Color1 = System.Drawing.Color.White
        Me.chbtnMonitorZ.StateCommon.Back.Color2 = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(190, Byte), Integer))
        Me.chbtnMonitorZ.StateCommon.Back.ColorStyle = ComponentFactory.Krypton.Toolkit.PaletteColorStyle.LinearVertical
        Me.chbtnMonitorZ.StateCommon.Border.DrawBorders = CType(((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
            Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.chbtnMonitorZ.StateCommon.Content.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.chbtnMonitorZ.TabIndex = 49
        Me.chbtnMonitorZ.TabStop = False
        Me.chbtnMonitorZ.Values.Image = CType(resources.GetObject("chbtnMonitorZ.Values.Image"), System.Drawing.Image)
        Me.chbtnMonitorZ.Values.Text = "Monitor Z"
        '
        'KryptonGroup2
        '
        Me.KryptonGroup2.Location = New System.Drawing.Point(586, 145)
        Me.KryptonGroup2.Name = "KryptonGroup2"
        '
        'KryptonGroup2.Panel
        '
        Me.KryptonGroup2.Panel.Controls.Add(Me.lblErrorLog)
        Me.KryptonGroup2.Panel.Controls.Add(Me.chbtnProbudit)
        Me.KryptonGroup2.Size = New System.Drawing.Size(290, 72)
        Me.KryptonGroup2.TabIndex = 39
        '
        'lblErrorLog
        '
        Me.lblErrorLog.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblErrorLog.Location = New System.Drawing.Point(10, 9)
        Me.lblErrorLog.Name = "lblErrorLog"
        Me.lblErrorLog.Size = New System.Drawing.Size(6, 2)
        Me.lblErrorLog.TabIndex = 38
        Me.lblErrorLog.Values.Text = ""
        '
        'chbtnProbudit
        '
        Me.chbtnProbudit.Checked = True
        Me.chbtnProbudit.Location = New System.Drawing.Point(288, -4)
        Me.chbtnProbudit.Name = "chbtnProbudit"
        Me.chbtnProbudit.Size = New System.Drawing.Size(70, 75)
        Me.chbtnProbudit.StateCommon.Back.Color2 = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(204, Byte), Integer), CType(CType(190, Byte), Integer))
        Me.chbtnProbudit.StateCommon.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.chbtnProbudit.StateCommon.Content.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.chbtnProbudit.TabIndex = 14
        Me.chbtnProbudit.TabStop = False
        Me.chbtnProbudit.Values.Image = CType(resources.GetObject("chbtnProbudit.Values.Image"), System.Drawing.Image)
        Me.chbtnProbudit.Values.Text = "Probudit"
        Me.chbtnProbudit.Visible = False
        '
        'KryptonBorderEdge9
        '
        Me.KryptonBorderEdge9.BorderStyle = ComponentFactory.Krypton.Toolkit.PaletteBorderStyle.[None]
        Me.KryptonBorderEdge9.Location = New System.Drawing.Point(575, 139)
        Me.KryptonBorderEdge9.Name = "KryptonBorderEdge9"
        Me.KryptonBorderEdge9.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.KryptonBorderEdge9.Size = New System.Drawing.Size(1, 84)
        Me.KryptonBorderEdge9.Text = "KryptonBorderEdge9"
        '
        'KryptonHeader3
        '
        Me.KryptonHeader3.AutoSize = False
        Me.KryptonHeader3.HeaderStyle = ComponentFactory.Krypton.Toolkit.HeaderStyle.Secondary
        Me.KryptonHeader3.Location = New System.Drawing.Point(575, 117)
        Me.KryptonHeader3.Name = "KryptonHeader3"
        Me.KryptonHeader3.Size = New System.Drawing.Size(308, 22)
        Me.KryptonHeader3.TabIndex = 37
        Me.KryptonHeader3.Values.Description = ""
        Me.KryptonHeader3.Values.Heading = "Chyby v zadání"
        Me.KryptonHeader3.Values.Image = Nothing
        '
        'KryptonBorderEdge5
        '
        Me.KryptonBorderEdge5.BorderStyle = ComponentFactory.Krypton.Toolkit.PaletteBorderStyle.[None]
        Me.KryptonBorderEdge5.Location = New System.Drawing.Point(270, 11)
        Me.KryptonBorderEdge5.Name = "KryptonBorderEdge5"
        Me.KryptonBorderEdge5.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.KryptonBorderEdge5.Size = New System.Drawing.Size(1, 75)
        Me.KryptonBorderEdge5.Text = "KryptonBorderEdge5"
        '
        'KryptonBorderEdge8
        '
        Me.KryptonBorderEdge8.BorderStyle = ComponentFactory.Krypton.Toolkit.PaletteBorderStyle.[None]
        Me.KryptonBorderEdge8.Location = New System.Drawing.Point(671, 11)
        Me.KryptonBorderEdge8.Name = "KryptonBorderEdge8"
        Me.KryptonBorderEdge8.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.KryptonBorderEdge8.Size = New System.Drawing.Size(1, 75)
        Me.KryptonBorderEdge8.Text = "KryptonBorderEdge8"
        '
        'KryptonBorderEdge7
        '
        Me.KryptonBorderEdge7.BorderStyle = ComponentFactory.Krypton.Toolkit.PaletteBorderStyle.[None]
        Me.KryptonBorderEdge7.Location = New System.Drawing.Point(536, 11)
        Me.KryptonBorderEdge7.Name = "KryptonBorderEdge7"
        Me.KryptonBorderEdge7.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.KryptonBorderEdge7.Size = New System.Drawing.Size(1, 75)
        Me.KryptonBorderEdge7.Text = "KryptonBorderEdge7"
        '
        'KryptonBorderEdge6
        '
        Me.KryptonBorderEdge6.BorderStyle = ComponentFactory.Krypton.Toolkit.PaletteBorderStyle.[None]
        Me.KryptonBorderEdge6.Location = New System.Drawing.Point(406, 11)
        Me.KryptonBorderEdge6.Name = "KryptonBorderEdge6"
        Me.KryptonBorderEdge6.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.KryptonBorderEdge6.Size = New System.Drawing.Size(1, 75)
        Me.KryptonBorderEdge6.Text = "KryptonBorderEdge6"
        '
        'KryptonBorderEdge4
        '
        Me.KryptonBorderEdge4.BorderStyle = ComponentFactory.Krypton.Toolkit.PaletteBorderStyle.[None]
        Me.KryptonBorderEdge4.Location = New System.Drawing.Point(205, 11)
        Me.KryptonBorderEdge4.Name = "KryptonBorderEdge4"
        Me.KryptonBorderEdge4.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.KryptonBorderEdge4.Size = New System.Drawing.Size(1, 75)
        Me.KryptonBorderEdge4.Text = "KryptonBorderEdge4"
        '
        'KryptonBorderEdge3
        '
        Me.KryptonBorderEdge3.BorderStyle = ComponentFactory.Krypton.Toolkit.PaletteBorderStyle.[None]
        Me.KryptonBorderEdge3.Location = New System.Drawing.Point(140, 11)
        Me.KryptonBorderEdge3.Name = "KryptonBorderEdge3"
        Me.KryptonBorderEdge3.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.KryptonBorderEdge3.Size = New System.Drawing.Size(1, 75)
        Me.KryptonBorderEdge3.Text = "KryptonBorderEdge3"
        '
        'KryptonBorderEdge2
        '
        Me.KryptonBorderEdge2.BorderStyle = ComponentFactory.Krypton.Toolkit.PaletteBorderStyle.[None]
        Me.KryptonBorderEdge2.Location = New System.Drawing.Point(471, 11)
        Me.KryptonBorderEdge2.Name = "KryptonBorderEdge2"
        Me.KryptonBorderEdge2.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.KryptonBorderEdge2.Size = New System.Drawing.Size(1, 75)
        Me.KryptonBorderEdge2.Text = "KryptonBorderEdge2"
        '
        'KryptonBorderEdge1
        '
        Me.KryptonBorderEdge1.BorderStyle = ComponentFactory.Krypton.Toolkit.PaletteBorderStyle.[None]
        Me.KryptonBorderEdge1.Location = New System.Drawing.Point(75, 11)
        Me.KryptonBorderEdge1.Name = "KryptonBorderEdge1"
        Me.KryptonBorderEdge1.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.KryptonBorderEdge1.Size = New System.Drawing.Size(1, 75)
        Me.KryptonBorderEdge1.Text = "KryptonBorderEdge1"
        '
        'btnOpen2
        '
        Me.btnOpen2.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.LowProfile
        Me.btnOpen2.Enabled = False
        Me.btnOpen2.Location = New System.Drawing.Point(776, 275)
        Me.btnOpen2.Name = "btnOpen2"
        Me.btnOpen2.Size = New System.Drawing.Size(50, 25)
        Me.btnOpen2.TabIndex = 18
        Me.btnOpen2.Values.Text = "Otevřít"
        '
        'btnSave2
        '
        Me.btnSave2.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.LowProfile
        Me.btnSave2.Enabled = False
        Me.btnSave2.Location = New System.Drawing.Point(826, 274)
        Me.btnSave2.Name = "btnSave2"
        Me.btnSave2.Size = New System.Drawing.Size(50, 25)
        Me.btnSave2.TabIndex = 19
        Me.btnSave2.Values.Text = "Uložit"
        '
        'btnOpen1
        '
        Me.btnOpen1.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.LowProfile
        Me.btnOpen1.Enabled = False
        Me.btnOpen1.Location = New System.Drawing.Point(776, 249)
        Me.btnOpen1.Name = "btnOpen1"
        Me.btnOpen1.Size = New System.Drawing.Size(50, 25)
        Me.btnOpen1.TabIndex = 16
        Me.btnOpen1.Values.Text = "Otevřít"
        '
        'lblUpř3
        '
        Me.lblUpř3.Location = New System.Drawing.Point(13, 303)
        Me.lblUpř3.Name = "lblUpř3"
        Me.lblUpř3.Size = New System.Drawing.Size(66, 20)
        Me.lblUpř3.TabIndex = 35
        Me.lblUpř3.Values.Text = "Upřesnění"
        '
        'lblUpř2
        '
        Me.lblUpř2.Location = New System.Drawing.Point(13, 277)
        Me.lblUpř2.Name = "lblUpř2"
        Me.lblUpř2.Size = New System.Drawing.Size(66, 20)
        Me.lblUpř2.TabIndex = 34
        Me.lblUpř2.Values.Text = "Upřesnění"
        '
        'lblUpř1
        '
        Me.lblUpř1.Location = New System.Drawing.Point(13, 251)
        Me.lblUpř1.Name = "lblUpř1"
        Me.lblUpř1.Size = New System.Drawing.Size(66, 20)
        Me.lblUpř1.TabIndex = 33
        Me.lblUpř1.Values.Text = "Upřesnění"
        '
        'tbUpř3
        '
        Me.tbUpř3.Enabled = False
        Me.tbUpř3.Location = New System.Drawing.Point(147, 303)
        Me.tbUpř3.Name = "tbUpř3"
        Me.tbUpř3.Size = New System.Drawing.Size(623, 20)
        Me.tbUpř3.TabIndex = 20
        '
        'tbUpř2
        '
        Me.tbUpř2.Enabled = False
        Me.tbUpř2.Location = New System.Drawing.Point(147, 277)
        Me.tbUpř2.Name = "tbUpř2"
        Me.tbUpř2.Size = New System.Drawing.Size(623, 20)
        Me.tbUpř2.TabIndex = 17
        '
        'tbUpř1
        '
        Me.tbUpř1.Enabled = False
        Me.tbUpř1.Location = New System.Drawing.Point(147, 251)
        Me.tbUpř1.Name = "tbUpř1"
        Me.tbUpř1.Size = New System.Drawing.Size(623, 20)
        Me.tbUpř1.TabIndex = 15
        '
        'KryptonHeader2
        '
        Me.KryptonHeader2.AutoSize = False
        Me.KryptonHeader2.HeaderStyle = ComponentFactory.Krypton.Toolkit.HeaderStyle.Secondary
        Me.KryptonHeader2.Location = New System.Drawing.Point(-1, 223)
        Me.KryptonHeader2.Name = "KryptonHeader2"
        Me.KryptonHeader2.Size = New System.Drawing.Size(884, 22)
        Me.KryptonHeader2.TabIndex = 29
        Me.KryptonHeader2.Values.Description = ""
        Me.KryptonHeader2.Values.Heading = "Upřesnění pro některé akce"
        Me.KryptonHeader2.Values.Image = Nothing
        '
        'KryptonLabel4
        '
        Me.KryptonLabel4.Location = New System.Drawing.Point(342, 197)
        Me.KryptonLabel4.Name = "KryptonLabel4"
        Me.KryptonLabel4.Size = New System.Drawing.Size(28, 20)
        Me.KryptonLabel4.TabIndex = 14
        Me.KryptonLabel4.Values.Text = "sec"
        '
        'KryptonLabel3
        '
        Me.KryptonLabel3.Location = New System.Drawing.Point(267, 197)
        Me.KryptonLabel3.Name = "KryptonLabel3"
        Me.KryptonLabel3.Size = New System.Drawing.Size(31, 20)
        Me.KryptonLabel3.TabIndex = 12
        Me.KryptonLabel3.Values.Text = "min"
        '
        'KryptonLabel2
        '
        Me.KryptonLabel2.Location = New System.Drawing.Point(191, 197)
        Me.KryptonLabel2.Name = "KryptonLabel2"
        Me.KryptonLabel2.Size = New System.Drawing.Size(32, 20)
        Me.KryptonLabel2.TabIndex = 10
        Me.KryptonLabel2.Values.Text = "hod"
        '
        'tbDatumČas
        '
        Me.tbDatumČas.Location = New System.Drawing.Point(255, 171)
        Me.tbDatumČas.Mask = "00:00:00"
        Me.tbDatumČas.Name = "tbDatumČas"
        Me.tbDatumČas.Size = New System.Drawing.Size(100, 20)
        Me.tbDatumČas.TabIndex = 4
        Me.tbDatumČas.Text = "  :  :"
        '
        'tbCdSec
        '
        Me.tbCdSec.Location = New System.Drawing.Point(298, 197)
        Me.tbCdSec.Mask = "000"
        Me.tbCdSec.Name = "tbCdSec"
        Me.tbCdSec.Size = New System.Drawing.Size(44, 20)
        Me.tbCdSec.TabIndex = 13
        '
        'tbCdMin
        '
        Me.tbCdMin.Location = New System.Drawing.Point(223, 197)
        Me.tbCdMin.Mask = "000"
        Me.tbCdMin.Name = "tbCdMin"
        Me.tbCdMin.Size = New System.Drawing.Size(44, 20)
        Me.tbCdMin.TabIndex = 11
        '
        'tbCdHour
        '
        Me.tbCdHour.Location = New System.Drawing.Point(147, 197)
        Me.tbCdHour.Mask = "000"
        Me.tbCdHour.Name = "tbCdHour"
        Me.tbCdHour.Size = New System.Drawing.Size(44, 20)
        Me.tbCdHour.TabIndex = 9
        '
        'tbDatumDatum
        '
        Me.tbDatumDatum.Location = New System.Drawing.Point(147, 171)
        Me.tbDatumDatum.Mask = "00.00.0000"
        Me.tbDatumDatum.Name = "tbDatumDatum"
        Me.tbDatumDatum.Size = New System.Drawing.Size(100, 20)
        Me.tbDatumDatum.TabIndex = 3
        Me.tbDatumDatum.Text = "  ,  ,"
        '
        'tbČasČas
        '
        Me.tbČasČas.Location = New System.Drawing.Point(147, 145)
        Me.tbČasČas.Mask = "00:00:00"
        Me.tbČasČas.Name = "tbČasČas"
        Me.tbČasČas.Size = New System.Drawing.Size(100, 20)
        Me.tbČasČas.TabIndex = 1
        Me.tbČasČas.Text = "  :  :"
        '
        'rbCountDown
        '
        Me.rbCountDown.Location = New System.Drawing.Point(13, 197)
        Me.rbCountDown.Name = "rbCountDown"
        Me.rbCountDown.Size = New System.Drawing.Size(70, 20)
        Me.rbCountDown.TabIndex = 5
        Me.rbCountDown.Values.Text = "Odpočet"
        '
        'rbDateAndTime
        '
        Me.rbDateAndTime.Location = New System.Drawing.Point(13, 171)
        Me.rbDateAndTime.Name = "rbDateAndTime"
        Me.rbDateAndTime.Size = New System.Drawing.Size(90, 20)
        Me.rbDateAndTime.TabIndex = 2
        Me.rbDateAndTime.Values.Text = "Datum a čas"
        '
        'rbTime
        '
        Me.rbTime.Location = New System.Drawing.Point(13, 145)
        Me.rbTime.Name = "rbTime"
        Me.rbTime.Size = New System.Drawing.Size(42, 20)
        Me.rbTime.TabIndex = 0
        Me.rbTime.Values.Text = "Čas"
        '
        'lblPopisAkce
        '
        Me.lblPopisAkce.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldControl
        Me.lblPopisAkce.Location = New System.Drawing.Point(13, 92)
        Me.lblPopisAkce.Name = "lblPopisAkce"
        Me.lblPopisAkce.Size = New System.Drawing.Size(69, 20)
        Me.lblPopisAkce.TabIndex = 16
        Me.lblPopisAkce.Values.Text = "Popis akce: "
        '
        'KryptonHeader1
        '
        Me.KryptonHeader1.AutoSize = False
        Me.KryptonHeader1.HeaderStyle = ComponentFactory.Krypton.Toolkit.HeaderStyle.Secondary
        Me.KryptonHeader1.Location = New System.Drawing.Point(-1, 117)
        Me.KryptonHeader1.Name = "KryptonHeader1"
        Me.KryptonHeader1.Size = New System.Drawing.Size(577, 22)
        Me.KryptonHeader1.TabIndex = 4
        Me.KryptonHeader1.Values.Description = ""
        Me.KryptonHeader1.Values.Heading = "Podmínky pro provedení akce"
        Me.KryptonHeader1.Values.Image = Nothing
        '
        'chbtnInternet
        '
        Me.chbtnInternet.Location = New System.Drawing.Point(537, 11)
        Me.chbtnInternet.Name = "chbtnInternet"
        Me.chbtnInternet.Size = New System.Drawing.Size(64, 75)
        Me.chbtnInternet.StateCheckedNormal.Back.Color1 = System.Drawing.Color.White
        Me.chbtnInternet.StateCheckedNormal.Back.Color2 = System.Drawing.Color.White
        Me.chbtnInternet.StateCheckedPressed.Back.Color1 = System.Drawing.Color.White
        Me.chbtnInternet.StateCheckedPressed.Back.Color2 = System.Drawing.Color.White
        Me.chbtnInternet.StateCheckedTracking.Back.Color1 = System.Drawing.Color.White
        Me.chbtnInternet.StateCheckedTracking.Back.Color2 = System.Drawing.Color.White
        Me.chbtnInternet.StateCommon.Back.Color1 = System.Drawing.Color.White
        Me.chbtnInternet.StateCommon.Back.Color2 = System.Drawing.Color.FromArgb(CType(CType(190, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.chbtnInternet.StateCommon.Back.ColorStyle = ComponentFactory.Krypton.Toolkit.PaletteColorStyle.LinearVertical
        Me.chbtnInternet.StateCommon.Border.DrawBorders = CType(((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
            Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.chbtnInternet.StateCommon.Content.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.chbtnInternet.TabIndex = 12
        Me.chbtnInternet.TabStop = False
        Me.chbtnInternet.Values.Image = CType(resources.GetObject("chbtnInternet.Values.Image"), System.Drawing.Image)
        Me.chbtnInternet.Values.Text = "Internet"
        '
        'chbtnUpload
        '
        Me.chbtnUpload.Location = New System.Drawing.Point(672, 11)
        Me.chbtnUpload.Name = "chbtnUpload"
        Me.chbtnUpload.Size = New System.Drawing.Size(64, 75)
        Me.chbtnUpload.StateCheckedNormal.Back.Color1 = System.Drawing.Color.White
        Me.chbtnUpload.StateCheckedNormal.Back.Color2 = System.Drawing.Color.White
        Me.chbtnUpload.StateCheckedPressed.Back.Color1 = System.Drawing.Color.White
        Me.chbtnUpload.StateCheckedPressed.Back.Color2 = System.Drawing.Color.White
        Me.chbtnUpload.StateCheckedTracking.Back.Color1 = System.Drawing.Color.White
        Me.chbtnUpload.StateCheckedTracking.Back.Color2 = System.Drawing.Color.White
        Me.chbtnUpload.StateCommon.Back.Color1 = System.Drawing.Color.White
        Me.chbtnUpload.StateCommon.Back.Color2 = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(190, Byte), Integer))
        Me.chbtnUpload.StateCommon.Back.ColorStyle = ComponentFactory.Krypton.Toolkit.PaletteColorStyle.LinearVertical
        Me.chbtnUpload.StateCommon.Border.DrawBorders = CType(((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
            Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.chbtnUpload.StateCommon.Content.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.chbtnUpload.TabIndex = 11
        Me.chbtnUpload.TabStop = False
        Me.chbtnUpload.Values.Image = CType(resources.GetObject("chbtnUpload.Values.Image"), System.Drawing.Image)
        Me.chbtnUpload.Values.Text = "Upload"
        '
        'chbtnDownload
        '
        Me.chbtnDownload.Location = New System.Drawing.Point(607, 11)
        Me.chbtnDownload.Name = "chbtnDownload"
        Me.chbtnDownload.Size = New System.Drawing.Size(64, 75)
        Me.chbtnDownload.StateCheckedNormal.Back.Color1 = System.Drawing.Color.White
        Me.chbtnDownload.StateCheckedNormal.Back.Color2 = System.Drawing.Color.White
        Me.chbtnDownload.StateCheckedPressed.Back.Color1 = System.Drawing.Color.White
        Me.chbtnDownload.StateCheckedPressed.Back.Color2 = System.Drawing.Color.White
        Me.chbtnDownload.StateCheckedTracking.Back.Color1 = System.Drawing.Color.White
        Me.chbtnDownload.StateCheckedTracking.Back.Color2 = System.Drawing.Color.White
        Me.chbtnDownload.StateCommon.Back.Color1 = System.Drawing.Color.White
        Me.chbtnDownload.StateCommon.Back.Color2 = System.Drawing.Color.FromArgb(CType(CType(197, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(190, Byte), Integer))
        Me.chbtnDownload.StateCommon.Back.ColorStyle = ComponentFactory.Krypton.Toolkit.PaletteColorStyle.LinearVertical
        Me.chbtnDownload.StateCommon.Border.DrawBorders = CType(((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
            Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.chbtnDownload.StateCommon.Content.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.chbtnDownload.TabIndex = 10
        Me.chbtnDownload.TabStop = False
        Me.chbtnDownload.Values.Image = CType(resources.GetObject("chbtnDownload.Values.Image"), System.Drawing.Image)
        Me.chbtnDownload.Values.Text = "Download"
        '
        'chbtnZpráva
        '
        Me.chbtnZpráva.Location = New System.Drawing.Point(472, 11)
        Me.chbtnZpráva.Name = "chbtnZpráva"
        Me.chbtnZpráva.Size = New System.Drawing.Size(64, 75)
        Me.chbtnZpráva.StateCheckedNormal.Back.Color1 = System.Drawing.Color.White
        Me.chbtnZpráva.StateCheckedNormal.Back.Color2 = System.Drawing.Color.White
        Me.chbtnZpráva.StateCheckedPressed.Back.Color1 = System.Drawing.Color.White
        Me.chbtnZpráva.StateCheckedPressed.Back.Color2 = System.Drawing.Color.White
        Me.chbtnZpráva.StateCheckedTracking.Back.Color1 = System.Drawing.Color.White
        Me.chbtnZpráva.StateCheckedTracking.Back.Color2 = System.Drawing.Color.White
        Me.chbtnZpráva.StateCommon.Back.Color1 = System.Drawing.Color.White
        Me.chbtnZpráva.StateCommon.Back.Color2 = System.Drawing.Color.FromArgb(CType(CType(190, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.chbtnZpráva.StateCommon.Back.ColorStyle = ComponentFactory.Krypton.Toolkit.PaletteColorStyle.LinearVertical
        Me.chbtnZpráva.StateCommon.Border.DrawBorders = CType((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.chbtnZpráva.StateCommon.Content.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.chbtnZpráva.TabIndex = 9
        Me.chbtnZpráva.TabStop = False
        Me.chbtnZpráva.Values.Image = CType(resources.GetObject("chbtnZpráva.Values.Image"), System.Drawing.Image)
        Me.chbtnZpráva.Values.Text = "Zpráva"
        '
        'chbtnSpustit
        '
        Me.chbtnSpustit.Location = New System.Drawing.Point(407, 11)
        Me.chbtnSpustit.Name = "chbtnSpustit"
        Me.chbtnSpustit.Size = New System.Drawing.Size(64, 75)
        Me.chbtnSpustit.StateCheckedNormal.Back.Color1 = System.Drawing.Color.White
        Me.chbtnSpustit.StateCheckedNormal.Back.Color2 = System.Drawing.Color.White
        Me.chbtnSpustit.StateCheckedPressed.Back.Color1 = System.Drawing.Color.White
        Me.chbtnSpustit.StateCheckedPressed.Back.Color2 = System.Drawing.Color.White
        Me.chbtnSpustit.StateCheckedTracking.Back.Color1 = System.Drawing.Color.White
        Me.chbtnSpustit.StateCheckedTracking.Back.Color2 = System.Drawing.Color.White
        Me.chbtnSpustit.StateCommon.Back.Color1 = System.Drawing.Color.White
        Me.chbtnSpustit.StateCommon.Back.Color2 = System.Drawing.Color.FromArgb(CType(CType(190, Byte), Integer), CType(CType(223, Byte), Integer), CType(CType(233, Byte), Integer))
        Me.chbtnSpustit.StateCommon.Back.ColorStyle = ComponentFactory.Krypton.Toolkit.PaletteColorStyle.LinearVertical
        Me.chbtnSpustit.StateCommon.Border.DrawBorders = CType((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.chbtnSpustit.StateCommon.Content.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.chbtnSpustit.TabIndex = 8
        Me.chbtnSpustit.TabStop = False
        Me.chbtnSpustit.Values.Image = CType(resources.GetObject("chbtnSpustit.Values.Image"), System.Drawing.Image)
        Me.chbtnSpustit.Values.Text = "Program"
        '
        'chbtnHudba
        '
        Me.chbtnHudba.Location = New System.Drawing.Point(342, 11)
        Me.chbtnHudba.Name = "chbtnHudba"
        Me.chbtnHudba.Size = New System.Drawing.Size(64, 75)
        Me.chbtnHudba.StateCheckedNormal.Back.Color1 = System.Drawing.Color.White
        Me.chbtnHudba.StateCheckedNormal.Back.Color2 = System.Drawing.Color.White
        Me.chbtnHudba.StateCheckedPressed.Back.Color1 = System.Drawing.Color.White
        Me.chbtnHudba.StateCheckedPressed.Back.Color2 = System.Drawing.Color.White
        Me.chbtnHudba.StateCheckedTracking.Back.Color1 = System.Drawing.Color.White
        Me.chbtnHudba.StateCheckedTracking.Back.Color2 = System.Drawing.Color.White
        Me.chbtnHudba.StateCommon.Back.Color1 = System.Drawing.Color.White
        Me.chbtnHudba.StateCommon.Back.Color2 = System.Drawing.Color.FromArgb(CType(CType(190, Byte), Integer), CType(CType(203, Byte), Integer), CType(CType(233, Byte), Integer))
        Me.chbtnHudba.StateCommon.Back.ColorStyle = ComponentFactory.Krypton.Toolkit.PaletteColorStyle.LinearVertical
        Me.chbtnHudba.StateCommon.Border.DrawBorders = CType(((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
            Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.chbtnHudba.StateCommon.Content.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.chbtnHudba.TabIndex = 7
        Me.chbtnHudba.TabStop = False
        Me.chbtnHudba.Values.Image = CType(resources.GetObject("chbtnHudba.Values.Image"), System.Drawing.Image)
        Me.chbtnHudba.Values.Text = "Hudba"
        '
        'chbtnOdhlásit
        '
        Me.chbtnOdhlásit.Location = New System.Drawing.Point(271, 11)
        Me.chbtnOdhlásit.Name = "chbtnOdhlásit"
        Me.chbtnOdhlásit.Size = New System.Drawing.Size(64, 75)
        Me.chbtnOdhlásit.StateCheckedNormal.Back.Color1 = System.Drawing.Color.White
        Me.chbtnOdhlásit.StateCheckedNormal.Back.Color2 = System.Drawing.Color.White
        Me.chbtnOdhlásit.StateCheckedPressed.Back.Color1 = System.Drawing.Color.White
        Me.chbtnOdhlásit.StateCheckedPressed.Back.Color2 = System.Drawing.Color.White
        Me.chbtnOdhlásit.StateCheckedTracking.Back.Color1 = System.Drawing.Color.White
        Me.chbtnOdhlásit.StateCheckedTracking.Back.Color2 = System.Drawing.Color.White
        Me.chbtnOdhlásit.StateCommon.Back.Color1 = System.Drawing.Color.White
        Me.chbtnOdhlásit.StateCommon.Back.Color2 = System.Drawing.Color.FromArgb(CType(CType(197, Byte), Integer), CType(CType(190, Byte), Integer), CType(CType(233, Byte), Integer))
        Me.chbtnOdhlásit.StateCommon.Back.ColorStyle = ComponentFactory.Krypton.Toolkit.PaletteColorStyle.LinearVertical
        Me.chbtnOdhlásit.StateCommon.Border.DrawBorders = CType(((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
            Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.chbtnOdhlásit.StateCommon.Content.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.chbtnOdhlásit.TabIndex = 6
        Me.chbtnOdhlásit.TabStop = False
        Me.chbtnOdhlásit.Values.Image = CType(resources.GetObject("chbtnOdhlásit.Values.Image"), System.Drawing.Image)
        Me.chbtnOdhlásit.Values.Text = "Odhlásit"
        '
        'chbtnHibernovat
        '
        Me.chbtnHibernovat.Location = New System.Drawing.Point(206, 11)
        Me.chbtnHibernovat.Name = "chbtnHibernovat"
        Me.chbtnHibernovat.Size = New System.Drawing.Size(64, 75)
        Me.chbtnHibernovat.StateCheckedNormal.Back.Color1 = System.Drawing.Color.White
        Me.chbtnHibernovat.StateCheckedNormal.Back.Color2 = System.Drawing.Color.White
        Me.chbtnHibernovat.StateCheckedPressed.Back.Color1 = System.Drawing.Color.White
        Me.chbtnHibernovat.StateCheckedPressed.Back.Color2 = System.Drawing.Color.White
        Me.chbtnHibernovat.StateCheckedTracking.Back.Color1 = System.Drawing.Color.White
        Me.chbtnHibernovat.StateCheckedTracking.Back.Color2 = System.Drawing.Color.White
        Me.chbtnHibernovat.StateCommon.Back.Color1 = System.Drawing.Color.White
        Me.chbtnHibernovat.StateCommon.Back.Color2 = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(190, Byte), Integer), CType(CType(233, Byte), Integer))
        Me.chbtnHibernovat.StateCommon.Back.ColorStyle = ComponentFactory.Krypton.Toolkit.PaletteColorStyle.LinearVertical
        Me.chbtnHibernovat.StateCommon.Border.DrawBorders = CType((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.chbtnHibernovat.StateCommon.Content.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.chbtnHibernovat.TabIndex = 5
        Me.chbtnHibernovat.TabStop = False
        Me.chbtnHibernovat.Values.Image = CType(resources.GetObject("chbtnHibernovat.Values.Image"), System.Drawing.Image)
        Me.chbtnHibernovat.Values.Text = "Hibernace"
        '
        'chbtnUspat
        '
        Me.chbtnUspat.Location = New System.Drawing.Point(141, 11)
        Me.chbtnUspat.Name = "chbtnUspat"
        Me.chbtnUspat.Size = New System.Drawing.Size(64, 75)
        Me.chbtnUspat.StateCheckedNormal.Back.Color1 = System.Drawing.Color.White
        Me.chbtnUspat.StateCheckedNormal.Back.Color2 = System.Drawing.Color.White
        Me.chbtnUspat.StateCheckedNormal.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
            Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
            Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.chbtnUspat.StateCheckedPressed.Back.Color1 = System.Drawing.Color.White
        Me.chbtnUspat.StateCheckedPressed.Back.Color2 = System.Drawing.Color.White
        Me.chbtnUspat.StateCheckedTracking.Back.Color1 = System.Drawing.Color.White
        Me.chbtnUspat.StateCheckedTracking.Back.Color2 = System.Drawing.Color.White
        Me.chbtnUspat.StateCommon.Back.Color1 = System.Drawing.Color.White
        Me.chbtnUspat.StateCommon.Back.Color2 = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(190, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.chbtnUspat.StateCommon.Back.ColorStyle = ComponentFactory.Krypton.Toolkit.PaletteColorStyle.LinearVertical
        Me.chbtnUspat.StateCommon.Border.DrawBorders = CType((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.chbtnUspat.StateCommon.Content.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.chbtnUspat.TabIndex = 4
        Me.chbtnUspat.TabStop = False
        Me.chbtnUspat.Values.Image = CType(resources.GetObject("chbtnUspat.Values.Image"), System.Drawing.Image)
        Me.chbtnUspat.Values.Text = "Spánek"
        '
        'chbtnRestarovat
        '
        Me.chbtnRestarovat.Location = New System.Drawing.Point(76, 11)
        Me.chbtnRestarovat.Name = "chbtnRestarovat"
        Me.chbtnRestarovat.Size = New System.Drawing.Size(64, 75)
        Me.chbtnRestarovat.StateCheckedNormal.Back.Color1 = System.Drawing.Color.White
        Me.chbtnRestarovat.StateCheckedNormal.Back.Color2 = System.Drawing.Color.White
        Me.chbtnRestarovat.StateCheckedPressed.Back.Color1 = System.Drawing.Color.White
        Me.chbtnRestarovat.StateCheckedPressed.Back.Color2 = System.Drawing.Color.White
        Me.chbtnRestarovat.StateCheckedTracking.Back.Color1 = System.Drawing.Color.White
        Me.chbtnRestarovat.StateCheckedTracking.Back.Color2 = System.Drawing.Color.White
        Me.chbtnRestarovat.StateCommon.Back.Color1 = System.Drawing.Color.White
        Me.chbtnRestarovat.StateCommon.Back.Color2 = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(190, Byte), Integer), CType(CType(210, Byte), Integer))
        Me.chbtnRestarovat.StateCommon.Back.ColorStyle = ComponentFactory.Krypton.Toolkit.PaletteColorStyle.LinearVertical
        Me.chbtnRestarovat.StateCommon.Border.DrawBorders = CType((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.chbtnRestarovat.StateCommon.Content.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.chbtnRestarovat.TabIndex = 3
        Me.chbtnRestarovat.TabStop = False
        Me.chbtnRestarovat.Values.Image = CType(resources.GetObject("chbtnRestarovat.Values.Image"), System.Drawing.Image)
        Me.chbtnRestarovat.Values.Text = "Restart"
        '
        'chbtnVypnout
        '
        Me.chbtnVypnout.Location = New System.Drawing.Point(11, 11)
        Me.chbtnVypnout.Name = "chbtnVypnout"
        Me.chbtnVypnout.Size = New System.Drawing.Size(64, 75)
        Me.chbtnVypnout.StateCheckedNormal.Back.Color1 = System.Drawing.Color.White
        Me.chbtnVypnout.StateCheckedNormal.Back.Color2 = System.Drawing.Color.White
        Me.chbtnVypnout.StateCheckedPressed.Back.Color1 = System.Drawing.Color.White
        Me.chbtnVypnout.StateCheckedPressed.Back.Color2 = System.Drawing.Color.White
        Me.chbtnVypnout.StateCheckedTracking.Back.Color1 = System.Drawing.Color.White
        Me.chbtnVypnout.StateCheckedTracking.Back.Color2 = System.Drawing.Color.White
        Me.chbtnVypnout.StateCommon.Back.Color1 = System.Drawing.Color.White
        Me.chbtnVypnout.StateCommon.Back.Color2 = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(190, Byte), Integer), CType(CType(190, Byte), Integer))
        Me.chbtnVypnout.StateCommon.Back.ColorStyle = ComponentFactory.Krypton.Toolkit.PaletteColorStyle.LinearVertical
        Me.chbtnVypnout.StateCommon.Border.DrawBorders = CType(((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
            Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.chbtnVypnout.StateCommon.Content.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.chbtnVypnout.TabIndex = 2
        Me.chbtnVypnout.TabStop = False
        Me.chbtnVypnout.Values.Image = CType(resources.GetObject("chbtnVypnout.Values.Image"), System.Drawing.Image)
        Me.chbtnVypnout.Values.Text = "Vypnout"
        '
        'RichTextBox1
        '
        Me.RichTextBox1.Location = New System.Drawing.Point(597, 155)
        Me.RichTextBox1.Name = "RichTextBox1"
        Me.RichTextBox1.Size = New System.Drawing.Size(30, 46)
        Me.RichTextBox1.TabIndex = 0
        Me.RichTextBox1.Text = ""
        '
        'panNeaktivováno
        '
        Me.panNeaktivováno.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.panNeaktivováno.Controls.Add(Me.KryptonGroup1)
        Me.panNeaktivováno.Location = New System.Drawing.Point(0, 388)
        Me.panNeaktivováno.Name = "panNeaktivováno"
        Me.panNeaktivováno.PanelBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.PanelAlternate
        Me.panNeaktivováno.Size = New System.Drawing.Size(888, 124)
        Me.panNeaktivováno.StateCommon.Color1 = System.Drawing.Color.WhiteSmoke
        Me.panNeaktivováno.TabIndex = 41
        Me.panNeaktivováno.Visible = False
        '
        'KryptonGroup1
        '
        Me.KryptonGroup1.Location = New System.Drawing.Point(305, 13)
        Me.KryptonGroup1.Name = "KryptonGroup1"
        '
        'KryptonGroup1.Panel
        '
        Me.KryptonGroup1.Panel.Controls.Add(Me.KryptonLabel11)
        Me.KryptonGroup1.Panel.Controls.Add(Me.KryptonButton4)
        Me.KryptonGroup1.Size = New System.Drawing.Size(279, 99)
        Me.KryptonGroup1.TabIndex = 2
        '
        'KryptonLabel11
        '
        Me.KryptonLabel11.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.KryptonLabel11.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldControl
        Me.KryptonLabel11.Location = New System.Drawing.Point(16, 15)
        Me.KryptonLabel11.Name = "KryptonLabel11"
        Me.KryptonLabel11.Size = New System.Drawing.Size(245, 36)
        Me.KryptonLabel11.TabIndex = 0
        Me.KryptonLabel11.Values.Text = "Program je neaktivován." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Počkejte prosím na odstranění tohoto prvku."
        '
        'KryptonButton4
        '
        Me.KryptonButton4.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.KryptonButton4.Location = New System.Drawing.Point(15, 57)
        Me.KryptonButton4.Name = "KryptonButton4"
        Me.KryptonButton4.Size = New System.Drawing.Size(246, 25)
        Me.KryptonButton4.TabIndex = 8
        Me.KryptonButton4.TabStop = False
        Me.KryptonButton4.Values.Text = "Zdarma aktivovat"
        '
        'KryptonHeaderGroup1
        '
        Me.KryptonHeaderGroup1.ButtonSpecs.AddRange(New ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup() {Me.ButtonSpecHeaderGroup1, Me.ButtonSpecHeaderGroup2, Me.ButtonSpecHeaderGroup5})
        Me.KryptonHeaderGroup1.HeaderPositionSecondary = ComponentFactory.Krypton.Toolkit.VisualOrientation.Top
        Me.KryptonHeaderGroup1.Location = New System.Drawing.Point(432, 388)
        Me.KryptonHeaderGroup1.Margin = New System.Windows.Forms.Padding(0, 1, 0, 3)
        Me.KryptonHeaderGroup1.Name = "KryptonHeaderGroup1"
        '
        'KryptonHeaderGroup1.Panel
        '
        Me.KryptonHeaderGroup1.Panel.Controls.Add(Me.AxWindowsMediaPlayer1)
        Me.KryptonHeaderGroup1.Panel.Controls.Add(Me.chbObnovitOkno)
        Me.KryptonHeaderGroup1.Panel.Controls.Add(Me.ProgressBar1)
        Me.KryptonHeaderGroup1.Panel.Controls.Add(Me.btnStop)
        Me.KryptonHeaderGroup1.Panel.Controls.Add(Me.btnStart)
        Me.KryptonHeaderGroup1.Size = New System.Drawing.Size(451, 124)
        Me.KryptonHeaderGroup1.TabIndex = 2
        Me.KryptonHeaderGroup1.ValuesPrimary.Heading = "Spuštění plánu"
        Me.KryptonHeaderGroup1.ValuesPrimary.Image = CType(resources.GetObject("KryptonHeaderGroup1.ValuesPrimary.Image"), System.Drawing.Image)
        Me.KryptonHeaderGroup1.ValuesSecondary.Heading = "_"
        '
        'ButtonSpecHeaderGroup1
        '
        Me.ButtonSpecHeaderGroup1.Enabled = ComponentFactory.Krypton.Toolkit.ButtonEnabled.[False]
        Me.ButtonSpecHeaderGroup1.Image = CType(resources.GetObject("ButtonSpecHeaderGroup1.Image"), System.Drawing.Image)
        Me.ButtonSpecHeaderGroup1.UniqueName = "8555BCC6878C418B44B33C4AB1AEC896"
        '
        'ButtonSpecHeaderGroup2
        '
        Me.ButtonSpecHeaderGroup2.Type = ComponentFactory.Krypton.Toolkit.PaletteButtonSpecStyle.FormClose
        Me.ButtonSpecHeaderGroup2.UniqueName = "896D7C2671D34ABCAE93091E44AF04D8"
        Me.ButtonSpecHeaderGroup2.Visible = False
        '
        'ButtonSpecHeaderGroup5
        '
        Me.ButtonSpecHeaderGroup5.Text = "Skrýt přehrávač"
        Me.ButtonSpecHeaderGroup5.UniqueName = "7682B788559A4D575E90B54EB87317B4"
        '
        'AxWindowsMediaPlayer1
        '
        Me.AxWindowsMediaPlayer1.Dock = System.Windows.Forms.DockStyle.Top
        Me.AxWindowsMediaPlayer1.Enabled = True
        Me.AxWindowsMediaPlayer1.Location = New System.Drawing.Point(0, 0)
        Me.AxWindowsMediaPlayer1.Name = "AxWindowsMediaPlayer1"
        Me.AxWindowsMediaPlayer1.OcxState = CType(resources.GetObject("AxWindowsMediaPlayer1.OcxState"), System.Windows.Forms.AxHost.State)
        Me.AxWindowsMediaPlayer1.Size = New System.Drawing.Size(449, 71)
        Me.AxWindowsMediaPlayer1.TabIndex = 36
        Me.AxWindowsMediaPlayer1.Visible = False
        '
        'chbObnovitOkno
        '
        Me.chbObnovitOkno.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.chbObnovitOkno.Location = New System.Drawing.Point(12, 11)
        Me.chbObnovitOkno.Name = "chbObnovitOkno"
        Me.chbObnovitOkno.Size = New System.Drawing.Size(420, 20)
        Me.chbObnovitOkno.TabIndex = 0
        Me.chbObnovitOkno.Text = "Minutu před provedením akce obnovit okno"
        Me.chbObnovitOkno.Values.ExtraText = "-neplatí pro CPU podmínku"
        Me.chbObnovitOkno.Values.Text = "Minutu před provedením akce obnovit okno"
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(108, 38)
        Me.ProgressBar1.MarqueeAnimationSpeed = 50
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(213, 25)
        Me.ProgressBar1.TabIndex = 2
        '
        'btnStop
        '
        Me.btnStop.Enabled = False
        Me.btnStop.Location = New System.Drawing.Point(349, 38)
        Me.btnStop.Name = "btnStop"
        Me.btnStop.Size = New System.Drawing.Size(90, 25)
        Me.btnStop.TabIndex = 2
        Me.btnStop.Values.Text = "Zastavit plán"
        '
        'btnStart
        '
        Me.btnStart.Location = New System.Drawing.Point(12, 38)
        Me.btnStart.Name = "btnStart"
        Me.btnStart.Size = New System.Drawing.Size(90, 25)
        Me.btnStart.TabIndex = 1
        Me.btnStart.Values.Text = "Spustit plán"
        '
        'KryptonHeaderGroup2
        '
        Me.KryptonHeaderGroup2.ButtonSpecs.AddRange(New ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup() {Me.ButtonSpecHeaderGroup3, Me.ButtonSpecHeaderGroup4})
        Me.KryptonHeaderGroup2.HeaderPositionSecondary = ComponentFactory.Krypton.Toolkit.VisualOrientation.Top
        Me.KryptonHeaderGroup2.Location = New System.Drawing.Point(0, 388)
        Me.KryptonHeaderGroup2.Margin = New System.Windows.Forms.Padding(0, 1, 0, 3)
        Me.KryptonHeaderGroup2.Name = "KryptonHeaderGroup2"
        '
        'KryptonHeaderGroup2.Panel
        '
        Me.KryptonHeaderGroup2.Panel.Controls.Add(Me.KryptonButton2)
        Me.KryptonHeaderGroup2.Panel.Controls.Add(Me.KryptonButton3)
        Me.KryptonHeaderGroup2.Panel.Controls.Add(Me.KryptonTextBox1)
        Me.KryptonHeaderGroup2.Panel.Controls.Add(Me.KryptonLabel5)
        Me.KryptonHeaderGroup2.Panel.Controls.Add(Me.KryptonLabel1)
        Me.KryptonHeaderGroup2.Panel.Controls.Add(Me.cbUloženéÚlohy)
        Me.KryptonHeaderGroup2.Size = New System.Drawing.Size(428, 124)
        Me.KryptonHeaderGroup2.TabIndex = 1
        Me.KryptonHeaderGroup2.ValuesPrimary.Heading = "Přednastavené úlohy"
        Me.KryptonHeaderGroup2.ValuesPrimary.Image = CType(resources.GetObject("KryptonHeaderGroup2.ValuesPrimary.Image"), System.Drawing.Image)
        Me.KryptonHeaderGroup2.ValuesSecondary.Heading = "Zjednodušte si plánování uložením úloh"
        '
        'ButtonSpecHeaderGroup3
        '
        Me.ButtonSpecHeaderGroup3.Enabled = ComponentFactory.Krypton.Toolkit.ButtonEnabled.[False]
        Me.ButtonSpecHeaderGroup3.Image = CType(resources.GetObject("ButtonSpecHeaderGroup3.Image"), System.Drawing.Image)
        Me.ButtonSpecHeaderGroup3.UniqueName = "8555BCC6878C418B44B33C4AB1AEC896"
        '
        'ButtonSpecHeaderGroup4
        '
        Me.ButtonSpecHeaderGroup4.Type = ComponentFactory.Krypton.Toolkit.PaletteButtonSpecStyle.FormClose
        Me.ButtonSpecHeaderGroup4.UniqueName = "896D7C2671D34ABCAE93091E44AF04D8"
        Me.ButtonSpecHeaderGroup4.Visible = False
        '
        'KryptonButton2
        '
        Me.KryptonButton2.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.LowProfile
        Me.KryptonButton2.Location = New System.Drawing.Point(354, 41)
        Me.KryptonButton2.Name = "KryptonButton2"
        Me.KryptonButton2.Size = New System.Drawing.Size(50, 25)
        Me.KryptonButton2.TabIndex = 3
        Me.KryptonButton2.Values.Text = "Uložit"
        '
        'KryptonButton3
        '
        Me.KryptonButton3.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.LowProfile
        Me.KryptonButton3.Location = New System.Drawing.Point(354, 9)
        Me.KryptonButton3.Name = "KryptonButton3"
        Me.KryptonButton3.Size = New System.Drawing.Size(50, 25)
        Me.KryptonButton3.TabIndex = 1
        Me.KryptonButton3.Values.Text = "Smazat"
        '
        'KryptonTextBox1
        '
        Me.KryptonTextBox1.Location = New System.Drawing.Point(153, 43)
        Me.KryptonTextBox1.Name = "KryptonTextBox1"
        Me.KryptonTextBox1.Size = New System.Drawing.Size(195, 20)
        Me.KryptonTextBox1.TabIndex = 2
        '
        'KryptonLabel5
        '
        Me.KryptonLabel5.Location = New System.Drawing.Point(19, 42)
        Me.KryptonLabel5.Name = "KryptonLabel5"
        Me.KryptonLabel5.Size = New System.Drawing.Size(114, 20)
        Me.KryptonLabel5.TabIndex = 35
        Me.KryptonLabel5.Values.Text = "Uložit novou úlohu"
        '
        'KryptonLabel1
        '
        Me.KryptonLabel1.Location = New System.Drawing.Point(19, 11)
        Me.KryptonLabel1.Name = "KryptonLabel1"
        Me.KryptonLabel1.Size = New System.Drawing.Size(133, 20)
        Me.KryptonLabel1.TabIndex = 34
        Me.KryptonLabel1.Values.Text = "Načíst uloženou úlohu"
        '
        'cbUloženéÚlohy
        '
        Me.cbUloženéÚlohy.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbUloženéÚlohy.DropDownWidth = 195
        Me.cbUloženéÚlohy.Location = New System.Drawing.Point(153, 11)
        Me.cbUloženéÚlohy.Name = "cbUloženéÚlohy"
        Me.cbUloženéÚlohy.Size = New System.Drawing.Size(195, 21)
        Me.cbUloženéÚlohy.Sorted = True
        Me.cbUloženéÚlohy.TabIndex = 0
        '
        'KryptonManager1
        '
        Me.KryptonManager1.GlobalPalette = Me.KryptonPalette1
        Me.KryptonManager1.GlobalPaletteMode = ComponentFactory.Krypton.Toolkit.PaletteModeManager.Custom
        Me.KryptonManager1.GlobalStrings.No = "Ne"
        Me.KryptonManager1.GlobalStrings.Yes = "Ano"
        '
        'KryptonPalette1
        '
        Me.KryptonPalette1.ButtonStyles.ButtonCustom1.StateCommon.Back.Color1 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.KryptonPalette1.ButtonStyles.ButtonCustom2.StateCommon.Back.Color1 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.KryptonPalette1.ButtonStyles.ButtonCustom3.StateCommon.Back.Color1 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        '
        'KryptonContextMenuItems1
        '
        '
        'bgwAktualizaceAktivac
        '
        '
        'HbtnAktualNelze
        '
        Me.HbtnAktualNelze.Enabled = ComponentFactory.Krypton.Toolkit.ButtonEnabled.[True]
        Me.HbtnAktualNelze.Image = CType(resources.GetObject("HbtnAktualNelze.Image"), System.Drawing.Image)
        Me.HbtnAktualNelze.Style = ComponentFactory.Krypton.Toolkit.PaletteButtonStyle.Custom2
        Me.HbtnAktualNelze.Text = "Aktualizace"
        Me.HbtnAktualNelze.UniqueName = "28A6118D53E747157692099DBF170230"
        Me.HbtnAktualNelze.Visible = False
        '
        'niNotify
        '
        Me.niNotify.Icon = CType(resources.GetObject("niNotify.Icon"), System.Drawing.Icon)
        Me.niNotify.Text = "Gold__MideZa_6._2._0_reNew1"
        '
        'HbtnNeaktivováno
        '
        Me.HbtnNeaktivováno.Enabled = ComponentFactory.Krypton.Toolkit.ButtonEnabled.[True]
        Me.HbtnNeaktivováno.Image = CType(resources.GetObject("HbtnNeaktivováno.Image"), System.Drawing.Image)
        Me.HbtnNeaktivováno.Style = ComponentFactory.Krypton.Toolkit.PaletteButtonStyle.Custom2
        Me.HbtnNeaktivováno.Text = "Neaktivováno, počkejte prosím... 20"
        Me.HbtnNeaktivováno.UniqueName = "4892C02E081D4EC508AB9EB7CC079D33"
        Me.HbtnNeaktivováno.Visible = False
        '
        'timNeaktivováno
        '
        Me.timNeaktivováno.Interval = 1000
        '
        'KryptonCheckSet1
        '
        Me.KryptonCheckSet1.CheckButtons.Add(Me.chbtnVypnout)
        Me.KryptonCheckSet1.CheckButtons.Add(Me.chbtnRestarovat)
        Me.KryptonCheckSet1.CheckButtons.Add(Me.chbtnUspat)
        Me.KryptonCheckSet1.CheckButtons.Add(Me.chbtnHibernovat)
        Me.KryptonCheckSet1.CheckButtons.Add(Me.chbtnOdhlásit)
        Me.KryptonCheckSet1.CheckButtons.Add(Me.chbtnHudba)
        Me.KryptonCheckSet1.CheckButtons.Add(Me.chbtnSpustit)
        Me.KryptonCheckSet1.CheckButtons.Add(Me.chbtnZpráva)
        Me.KryptonCheckSet1.CheckButtons.Add(Me.chbtnDownload)
        Me.KryptonCheckSet1.CheckButtons.Add(Me.chbtnUpload)
        Me.KryptonCheckSet1.CheckButtons.Add(Me.chbtnInternet)
        Me.KryptonCheckSet1.CheckButtons.Add(Me.chbtnProbudit)
        Me.KryptonCheckSet1.CheckButtons.Add(Me.chbtnMonitorZ)
        Me.KryptonCheckSet1.CheckButtons.Add(Me.chbtnMonitorV)
        Me.KryptonCheckSet1.CheckedButton = Me.chbtnProbudit
        '
        'timPlán
        '
        Me.timPlán.Interval = 1000
        '
        'timNow
        '
        Me.timNow.Enabled = True
        Me.timNow.Interval = 1000
        '
        'timWakeup
        '
        Me.timWakeup.Interval = 2500
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'bgwUploader
        '
        '
        'ButtonSpecAny1
        '
        Me.ButtonSpecAny1.Image = CType(resources.GetObject("ButtonSpecAny1.Image"), System.Drawing.Image)
        Me.ButtonSpecAny1.UniqueName = "74DEA5234D824440848372C96DCCC096"
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ButtonSpecs.AddRange(New ComponentFactory.Krypton.Toolkit.ButtonSpecAny() {Me.myGoldMenuButton, Me.HbtnNeaktivováno, Me.HbtnAktivace, Me.HbtnAktualizace, Me.HbtnAktualNelze, Me.ButtonSpecAny1})
        Me.ClientSize = New System.Drawing.Size(884, 512)
        Me.Controls.Add(Me.KryptonPanel1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(900, 550)
        Me.MinimumSize = New System.Drawing.Size(900, 550)
        Me.Name = "Form1"
        Me.ShowIcon = False
        Me.Text = "Gold! TimeOff 6"
        CType(Me.KryptonPanel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPanel1.ResumeLayout(False)
        Me.bgSlot1.Panel.ResumeLayout(False)
        Me.bgSlot1.Panel.PerformLayout()
        CType(Me.bgSlot1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.bgSlot1.ResumeLayout(False)
        Me.KryptonGroup2.Panel.ResumeLayout(False)
        Me.KryptonGroup2.Panel.PerformLayout()
        CType(Me.KryptonGroup2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonGroup2.ResumeLayout(False)
        CType(Me.panNeaktivováno, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panNeaktivováno.ResumeLayout(False)
        Me.KryptonGroup1.Panel.ResumeLayout(False)
        Me.KryptonGroup1.Panel.PerformLayout()
        CType(Me.KryptonGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonGroup1.ResumeLayout(False)
        Me.KryptonHeaderGroup1.Panel.ResumeLayout(False)
        Me.KryptonHeaderGroup1.Panel.PerformLayout()
        CType(Me.KryptonHeaderGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonHeaderGroup1.ResumeLayout(False)
        CType(Me.AxWindowsMediaPlayer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonHeaderGroup2.Panel.ResumeLayout(False)
        Me.KryptonHeaderGroup2.Panel.PerformLayout()
        CType(Me.KryptonHeaderGroup2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonHeaderGroup2.ResumeLayout(False)
        CType(Me.cbUloženéÚlohy, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.KryptonCheckSet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
