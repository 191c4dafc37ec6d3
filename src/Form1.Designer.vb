Partial Class Form1
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.tmrTempHum = New System.Windows.Forms.Timer(Me.components)
        Me.tmrTimeout = New System.Windows.Forms.Timer(Me.components)
        Me.tmr_min = New System.Windows.Forms.Timer(Me.components)
        Me.tmr_cont = New System.Windows.Forms.Timer(Me.components)
        Me.tmr_ascom_focus = New System.Windows.Forms.Timer(Me.components)
        Me.tmr_ascom_switch = New System.Windows.Forms.Timer(Me.components)
        Me.frmMain = New Mount_Hub_Pro_V4.NSTheme()
        Me.lblTimeoutSrc = New System.Windows.Forms.Label()
        Me.lblNumTimeout = New System.Windows.Forms.Label()
        Me.lblTempRaw = New System.Windows.Forms.Label()
        Me.btnMySet = New Mount_Hub_Pro_V4.NSButton()
        Me.lblTemp2 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.btnConnect = New Mount_Hub_Pro_V4.NSButton()
        Me.btnExit = New Mount_Hub_Pro_V4.NSButton()
        Me.NsTabControl1 = New Mount_Hub_Pro_V4.NSTabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.btnSave = New Mount_Hub_Pro_V4.NSButton()
        Me.lblUSBAmps = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lblVolts = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.grpPwr4 = New Mount_Hub_Pro_V4.NSGroupBox()
        Me.chkLim4 = New Mount_Hub_Pro_V4.NSCheckBox()
        Me.lblAmps4 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.swiP4 = New Mount_Hub_Pro_V4.NSOnOffBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.lblhh4 = New System.Windows.Forms.Label()
        Me.lbllimw4 = New System.Windows.Forms.Label()
        Me.lblmm4 = New System.Windows.Forms.Label()
        Me.btn_timer4 = New Mount_Hub_Pro_V4.NSButton()
        Me.ShapeContainer4 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.ledlim4 = New Microsoft.VisualBasic.PowerPacks.OvalShape()
        Me.ledp4 = New Microsoft.VisualBasic.PowerPacks.OvalShape()
        Me.grpPwr3 = New Mount_Hub_Pro_V4.NSGroupBox()
        Me.chkLim3 = New Mount_Hub_Pro_V4.NSCheckBox()
        Me.lblAmps3 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.swiP3 = New Mount_Hub_Pro_V4.NSOnOffBox()
        Me.lblmm3 = New System.Windows.Forms.Label()
        Me.lblhh3 = New System.Windows.Forms.Label()
        Me.lbllimw3 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.btn_timer3 = New Mount_Hub_Pro_V4.NSButton()
        Me.ShapeContainer3 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.ledlim3 = New Microsoft.VisualBasic.PowerPacks.OvalShape()
        Me.ledp3 = New Microsoft.VisualBasic.PowerPacks.OvalShape()
        Me.grpPwr2 = New Mount_Hub_Pro_V4.NSGroupBox()
        Me.chkLim2 = New Mount_Hub_Pro_V4.NSCheckBox()
        Me.lblAmps2 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.swiP2 = New Mount_Hub_Pro_V4.NSOnOffBox()
        Me.btn_timer2 = New Mount_Hub_Pro_V4.NSButton()
        Me.lblhh2 = New System.Windows.Forms.Label()
        Me.lbllimw2 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.lblmm2 = New System.Windows.Forms.Label()
        Me.ShapeContainer2 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.ledlim2 = New Microsoft.VisualBasic.PowerPacks.OvalShape()
        Me.ledp2 = New Microsoft.VisualBasic.PowerPacks.OvalShape()
        Me.grpPwr1 = New Mount_Hub_Pro_V4.NSGroupBox()
        Me.chkLim1 = New Mount_Hub_Pro_V4.NSCheckBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.lbllimw1 = New System.Windows.Forms.Label()
        Me.btn_Timer1 = New Mount_Hub_Pro_V4.NSButton()
        Me.lblmm1 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.lblhh1 = New System.Windows.Forms.Label()
        Me.lblAmps1 = New System.Windows.Forms.Label()
        Me.swiP1 = New Mount_Hub_Pro_V4.NSOnOffBox()
        Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.ledlim1 = New Microsoft.VisualBasic.PowerPacks.OvalShape()
        Me.ledP1 = New Microsoft.VisualBasic.PowerPacks.OvalShape()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.btn_Dewstartup = New Mount_Hub_Pro_V4.NSButton()
        Me.grpDew3 = New Mount_Hub_Pro_V4.NSGroupBox()
        Me.btn_dew3_100 = New Mount_Hub_Pro_V4.NSButton()
        Me.btn_dew3_75 = New Mount_Hub_Pro_V4.NSButton()
        Me.btn_dew3_50 = New Mount_Hub_Pro_V4.NSButton()
        Me.btn_dew3_25 = New Mount_Hub_Pro_V4.NSButton()
        Me.btn_d3_0 = New Mount_Hub_Pro_V4.NSButton()
        Me.swiD3 = New Mount_Hub_Pro_V4.NSOnOffBox()
        Me.lblDewAmp3 = New System.Windows.Forms.Label()
        Me.lblDew3 = New System.Windows.Forms.Label()
        Me.trkDew3 = New Mount_Hub_Pro_V4.NSTrackBar()
        Me.grpDew2 = New Mount_Hub_Pro_V4.NSGroupBox()
        Me.btn_dew2_100 = New Mount_Hub_Pro_V4.NSButton()
        Me.btn_dew2_75 = New Mount_Hub_Pro_V4.NSButton()
        Me.btn_dew2_50 = New Mount_Hub_Pro_V4.NSButton()
        Me.btn_dew2_25 = New Mount_Hub_Pro_V4.NSButton()
        Me.btn_d2_0 = New Mount_Hub_Pro_V4.NSButton()
        Me.swiD2 = New Mount_Hub_Pro_V4.NSOnOffBox()
        Me.lblDewAmp2 = New System.Windows.Forms.Label()
        Me.lblDew2 = New System.Windows.Forms.Label()
        Me.trkDew2 = New Mount_Hub_Pro_V4.NSTrackBar()
        Me.grpDew1 = New Mount_Hub_Pro_V4.NSGroupBox()
        Me.btnFil7 = New Mount_Hub_Pro_V4.NSButton()
        Me.txtFil7 = New Mount_Hub_Pro_V4.NSTextBox()
        Me.txtDP7 = New Mount_Hub_Pro_V4.NSTextBox()
        Me.btnFil1 = New Mount_Hub_Pro_V4.NSButton()
        Me.btnFil2 = New Mount_Hub_Pro_V4.NSButton()
        Me.btnFil3 = New Mount_Hub_Pro_V4.NSButton()
        Me.btnFil4 = New Mount_Hub_Pro_V4.NSButton()
        Me.btnFil5 = New Mount_Hub_Pro_V4.NSButton()
        Me.btnFil6 = New Mount_Hub_Pro_V4.NSButton()
        Me.txtFil6 = New Mount_Hub_Pro_V4.NSTextBox()
        Me.txtFil5 = New Mount_Hub_Pro_V4.NSTextBox()
        Me.txtFil4 = New Mount_Hub_Pro_V4.NSTextBox()
        Me.txtFil3 = New Mount_Hub_Pro_V4.NSTextBox()
        Me.txtFil2 = New Mount_Hub_Pro_V4.NSTextBox()
        Me.txtFil1 = New Mount_Hub_Pro_V4.NSTextBox()
        Me.txtDP6 = New Mount_Hub_Pro_V4.NSTextBox()
        Me.txtDP5 = New Mount_Hub_Pro_V4.NSTextBox()
        Me.txtDP4 = New Mount_Hub_Pro_V4.NSTextBox()
        Me.txtDP3 = New Mount_Hub_Pro_V4.NSTextBox()
        Me.swiD1 = New Mount_Hub_Pro_V4.NSOnOffBox()
        Me.lblDewAmp1 = New System.Windows.Forms.Label()
        Me.lblDew1 = New System.Windows.Forms.Label()
        Me.txtDP2 = New Mount_Hub_Pro_V4.NSTextBox()
        Me.trkDew1 = New Mount_Hub_Pro_V4.NSTrackBar()
        Me.txtDP1 = New Mount_Hub_Pro_V4.NSTextBox()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.lblMode = New System.Windows.Forms.Label()
        Me.rdoDCMode = New Mount_Hub_Pro_V4.NSRadioButton()
        Me.rdoStepperMode = New Mount_Hub_Pro_V4.NSRadioButton()
        Me.lblFocusMode = New System.Windows.Forms.Label()
        Me.NsGroupBox3 = New Mount_Hub_Pro_V4.NSGroupBox()
        Me.lblCurrPos = New System.Windows.Forms.Label()
        Me.btnGo4 = New Mount_Hub_Pro_V4.NSButton()
        Me.btnGo2 = New Mount_Hub_Pro_V4.NSButton()
        Me.btnGo3 = New Mount_Hub_Pro_V4.NSButton()
        Me.btnGo1 = New Mount_Hub_Pro_V4.NSButton()
        Me.txtPre4 = New Mount_Hub_Pro_V4.NSTextBox()
        Me.txtPre3 = New Mount_Hub_Pro_V4.NSTextBox()
        Me.txtPre2 = New Mount_Hub_Pro_V4.NSTextBox()
        Me.txtPre1 = New Mount_Hub_Pro_V4.NSTextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.btnSlew = New Mount_Hub_Pro_V4.NSButton()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.txtNewPos = New Mount_Hub_Pro_V4.NSTextBox()
        Me.btnPosSet = New Mount_Hub_Pro_V4.NSButton()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.NsGroupBox2 = New Mount_Hub_Pro_V4.NSGroupBox()
        Me.trkDCSpeed = New Mount_Hub_Pro_V4.NSTrackBar()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.txtBack = New Mount_Hub_Pro_V4.NSTextBox()
        Me.lblContStep = New System.Windows.Forms.Label()
        Me.chkRev = New Mount_Hub_Pro_V4.NSCheckBox()
        Me.txtSpeed = New Mount_Hub_Pro_V4.NSTextBox()
        Me.chkTempComp = New Mount_Hub_Pro_V4.NSCheckBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.lblSpeedHead = New System.Windows.Forms.Label()
        Me.trkSpeed = New Mount_Hub_Pro_V4.NSTrackBar()
        Me.txtSteps = New Mount_Hub_Pro_V4.NSTextBox()
        Me.rdoSteps = New Mount_Hub_Pro_V4.NSRadioButton()
        Me.rdoCont = New Mount_Hub_Pro_V4.NSRadioButton()
        Me.btnFocusOut = New Mount_Hub_Pro_V4.NSButton()
        Me.btnFocusIn = New Mount_Hub_Pro_V4.NSButton()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.NsGroupBox7 = New Mount_Hub_Pro_V4.NSGroupBox()
        Me.swi_AOT = New Mount_Hub_Pro_V4.NSOnOffBox()
        Me.NsGroupBox4 = New Mount_Hub_Pro_V4.NSGroupBox()
        Me.btn_ascom_reset = New Mount_Hub_Pro_V4.NSButton()
        Me.NsGroupBox6 = New Mount_Hub_Pro_V4.NSGroupBox()
        Me.txtDewName3 = New Mount_Hub_Pro_V4.NSTextBox()
        Me.txtDewName2 = New Mount_Hub_Pro_V4.NSTextBox()
        Me.txtDewName1 = New Mount_Hub_Pro_V4.NSTextBox()
        Me.NsGroupBox1 = New Mount_Hub_Pro_V4.NSGroupBox()
        Me.lblUnit = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.lblSlope = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.btnTrain = New Mount_Hub_Pro_V4.NSButton()
        Me.rdoDegF = New Mount_Hub_Pro_V4.NSRadioButton()
        Me.rdoDegC = New Mount_Hub_Pro_V4.NSRadioButton()
        Me.NsGroupBox5 = New Mount_Hub_Pro_V4.NSGroupBox()
        Me.txtPort4 = New Mount_Hub_Pro_V4.NSTextBox()
        Me.txtPort3 = New Mount_Hub_Pro_V4.NSTextBox()
        Me.txtPort2 = New Mount_Hub_Pro_V4.NSTextBox()
        Me.txtPort1 = New Mount_Hub_Pro_V4.NSTextBox()
        Me.TabPage6 = New System.Windows.Forms.TabPage()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.lblSoftRev = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.lblFirmRev = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.ShapeContainer5 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.ovl_ascom_switch = New Microsoft.VisualBasic.PowerPacks.OvalShape()
        Me.ovl_asc_stepper = New Microsoft.VisualBasic.PowerPacks.OvalShape()
        Me.NsControlButton3 = New Mount_Hub_Pro_V4.NSControlButton()
        Me.NsControlButton1 = New Mount_Hub_Pro_V4.NSControlButton()
        Me.frmMain.SuspendLayout()
        Me.NsTabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.grpPwr4.SuspendLayout()
        Me.grpPwr3.SuspendLayout()
        Me.grpPwr2.SuspendLayout()
        Me.grpPwr1.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.grpDew3.SuspendLayout()
        Me.grpDew2.SuspendLayout()
        Me.grpDew1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.NsGroupBox3.SuspendLayout()
        Me.NsGroupBox2.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        Me.NsGroupBox7.SuspendLayout()
        Me.NsGroupBox4.SuspendLayout()
        Me.NsGroupBox6.SuspendLayout()
        Me.NsGroupBox1.SuspendLayout()
        Me.NsGroupBox5.SuspendLayout()
        Me.TabPage6.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'tmrTempHum
        '
        Me.tmrTempHum.Interval = 5000
        '
        'tmrTimeout
        '
        Me.tmrTimeout.Interval = 1000
        '
        'tmr_min
        '
        Me.tmr_min.Interval = 60000
        '
        'frmMain
        '
        Me.frmMain.AccentOffset = 42
        Me.frmMain.BackColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.frmMain.BorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.frmMain.Colors = New Mount_Hub_Pro_V4.Bloom(-1) {}
        Me.frmMain.Controls.Add(Me.lblTimeoutSrc)
        Me.frmMain.Controls.Add(Me.lblNumTimeout)
        Me.frmMain.Controls.Add(Me.lblTempRaw)
        Me.frmMain.Controls.Add(Me.btnMySet)
        Me.frmMain.Controls.Add(Me.lblTemp2)
        Me.frmMain.Controls.Add(Me.Label5)
        Me.frmMain.Controls.Add(Me.btnConnect)
        Me.frmMain.Controls.Add(Me.btnExit)
        Me.frmMain.Controls.Add(Me.NsTabControl1)
        Me.frmMain.Controls.Add(Me.NsControlButton3)
        Me.frmMain.Controls.Add(Me.NsControlButton1)
        Me.frmMain.Customization = ""
        Me.frmMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.frmMain.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.frmMain.Image = Nothing
        Me.frmMain.Location = New System.Drawing.Point(0, 0)
        Me.frmMain.Movable = True
        Me.frmMain.Name = "frmMain"
        Me.frmMain.NoRounding = False
        Me.frmMain.Sizable = False
        Me.frmMain.Size = New System.Drawing.Size(753, 466)
        Me.frmMain.SmartBounds = True
        Me.frmMain.StartPosition = System.Windows.Forms.FormStartPosition.WindowsDefaultLocation
        Me.frmMain.TabIndex = 0
        Me.frmMain.Text = "Mount Hub Pro V4"
        Me.frmMain.TransparencyKey = System.Drawing.Color.Empty
        Me.frmMain.Transparent = False
        '
        'lblTimeoutSrc
        '
        Me.lblTimeoutSrc.AutoSize = True
        Me.lblTimeoutSrc.ForeColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.lblTimeoutSrc.Location = New System.Drawing.Point(354, 434)
        Me.lblTimeoutSrc.Name = "lblTimeoutSrc"
        Me.lblTimeoutSrc.Size = New System.Drawing.Size(65, 21)
        Me.lblTimeoutSrc.TabIndex = 11
        Me.lblTimeoutSrc.Text = "Label35"
        '
        'lblNumTimeout
        '
        Me.lblNumTimeout.AutoSize = True
        Me.lblNumTimeout.ForeColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.lblNumTimeout.Location = New System.Drawing.Point(283, 434)
        Me.lblNumTimeout.Name = "lblNumTimeout"
        Me.lblNumTimeout.Size = New System.Drawing.Size(65, 21)
        Me.lblNumTimeout.TabIndex = 10
        Me.lblNumTimeout.Text = "Label35"
        '
        'lblTempRaw
        '
        Me.lblTempRaw.AutoSize = True
        Me.lblTempRaw.ForeColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.lblTempRaw.Location = New System.Drawing.Point(221, 434)
        Me.lblTempRaw.Name = "lblTempRaw"
        Me.lblTempRaw.Size = New System.Drawing.Size(65, 21)
        Me.lblTempRaw.TabIndex = 9
        Me.lblTempRaw.Text = "Label35"
        '
        'btnMySet
        '
        Me.btnMySet.Location = New System.Drawing.Point(509, 434)
        Me.btnMySet.Name = "btnMySet"
        Me.btnMySet.Size = New System.Drawing.Size(75, 23)
        Me.btnMySet.TabIndex = 8
        Me.btnMySet.Text = "Save"
        '
        'lblTemp2
        '
        Me.lblTemp2.AutoSize = True
        Me.lblTemp2.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTemp2.ForeColor = System.Drawing.Color.White
        Me.lblTemp2.Location = New System.Drawing.Point(143, 431)
        Me.lblTemp2.Name = "lblTemp2"
        Me.lblTemp2.Size = New System.Drawing.Size(46, 25)
        Me.lblTemp2.TabIndex = 7
        Me.lblTemp2.Text = "0.00"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.White
        Me.Label5.Location = New System.Drawing.Point(27, 431)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(122, 25)
        Me.Label5.TabIndex = 6
        Me.Label5.Text = "Temperature:"
        '
        'btnConnect
        '
        Me.btnConnect.Location = New System.Drawing.Point(590, 434)
        Me.btnConnect.Name = "btnConnect"
        Me.btnConnect.Size = New System.Drawing.Size(106, 23)
        Me.btnConnect.TabIndex = 5
        Me.btnConnect.Text = "Connect"
        '
        'btnExit
        '
        Me.btnExit.Location = New System.Drawing.Point(702, 434)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(42, 23)
        Me.btnExit.TabIndex = 4
        Me.btnExit.Text = "Exit"
        '
        'NsTabControl1
        '
        Me.NsTabControl1.Alignment = System.Windows.Forms.TabAlignment.Right
        Me.NsTabControl1.Controls.Add(Me.TabPage1)
        Me.NsTabControl1.Controls.Add(Me.TabPage3)
        Me.NsTabControl1.Controls.Add(Me.TabPage2)
        Me.NsTabControl1.Controls.Add(Me.TabPage5)
        Me.NsTabControl1.Controls.Add(Me.TabPage6)
        Me.NsTabControl1.DrawMode = System.Windows.Forms.TabDrawMode.OwnerDrawFixed
        Me.NsTabControl1.ItemSize = New System.Drawing.Size(28, 115)
        Me.NsTabControl1.Location = New System.Drawing.Point(7, 35)
        Me.NsTabControl1.Multiline = True
        Me.NsTabControl1.Name = "NsTabControl1"
        Me.NsTabControl1.SelectedIndex = 0
        Me.NsTabControl1.Size = New System.Drawing.Size(737, 393)
        Me.NsTabControl1.SizeMode = System.Windows.Forms.TabSizeMode.Fixed
        Me.NsTabControl1.TabIndex = 3
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.TabPage1.Controls.Add(Me.btnSave)
        Me.TabPage1.Controls.Add(Me.lblUSBAmps)
        Me.TabPage1.Controls.Add(Me.Label3)
        Me.TabPage1.Controls.Add(Me.lblVolts)
        Me.TabPage1.Controls.Add(Me.Label1)
        Me.TabPage1.Controls.Add(Me.grpPwr4)
        Me.TabPage1.Controls.Add(Me.grpPwr3)
        Me.TabPage1.Controls.Add(Me.grpPwr2)
        Me.TabPage1.Controls.Add(Me.grpPwr1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 4)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(614, 385)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Power"
        '
        'btnSave
        '
        Me.btnSave.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSave.Location = New System.Drawing.Point(509, 318)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(97, 18)
        Me.btnSave.TabIndex = 6
        Me.btnSave.Text = "Save Port States"
        '
        'lblUSBAmps
        '
        Me.lblUSBAmps.AutoSize = True
        Me.lblUSBAmps.Font = New System.Drawing.Font("Segoe UI", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUSBAmps.ForeColor = System.Drawing.Color.White
        Me.lblUSBAmps.Location = New System.Drawing.Point(357, 319)
        Me.lblUSBAmps.Name = "lblUSBAmps"
        Me.lblUSBAmps.Size = New System.Drawing.Size(89, 30)
        Me.lblUSBAmps.TabIndex = 5
        Me.lblUSBAmps.Text = "0000mA"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Location = New System.Drawing.Point(235, 319)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(130, 30)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "USB Current:"
        '
        'lblVolts
        '
        Me.lblVolts.AutoSize = True
        Me.lblVolts.Font = New System.Drawing.Font("Segoe UI", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVolts.ForeColor = System.Drawing.Color.White
        Me.lblVolts.Location = New System.Drawing.Point(173, 319)
        Me.lblVolts.Name = "lblVolts"
        Me.lblVolts.Size = New System.Drawing.Size(64, 30)
        Me.lblVolts.TabIndex = 3
        Me.lblVolts.Text = "0.00V"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(7, 319)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(162, 30)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Loaded Voltage:"
        '
        'grpPwr4
        '
        Me.grpPwr4.Controls.Add(Me.chkLim4)
        Me.grpPwr4.Controls.Add(Me.lblAmps4)
        Me.grpPwr4.Controls.Add(Me.Label25)
        Me.grpPwr4.Controls.Add(Me.swiP4)
        Me.grpPwr4.Controls.Add(Me.Label30)
        Me.grpPwr4.Controls.Add(Me.lblhh4)
        Me.grpPwr4.Controls.Add(Me.lbllimw4)
        Me.grpPwr4.Controls.Add(Me.lblmm4)
        Me.grpPwr4.Controls.Add(Me.btn_timer4)
        Me.grpPwr4.Controls.Add(Me.ShapeContainer4)
        Me.grpPwr4.DrawSeperator = True
        Me.grpPwr4.Location = New System.Drawing.Point(309, 162)
        Me.grpPwr4.Name = "grpPwr4"
        Me.grpPwr4.Size = New System.Drawing.Size(297, 150)
        Me.grpPwr4.SubTitle = ""
        Me.grpPwr4.TabIndex = 1
        Me.grpPwr4.Text = "NsGroupBox4"
        Me.grpPwr4.Title = "Power 4"
        '
        'chkLim4
        '
        Me.chkLim4.Checked = My.MySettings.Default.ENG4
        Me.chkLim4.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "ENG4", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.chkLim4.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkLim4.Location = New System.Drawing.Point(180, 118)
        Me.chkLim4.Name = "chkLim4"
        Me.chkLim4.Size = New System.Drawing.Size(95, 23)
        Me.chkLim4.TabIndex = 38
        Me.chkLim4.Text = "Engage Limit"
        '
        'lblAmps4
        '
        Me.lblAmps4.AutoSize = True
        Me.lblAmps4.Font = New System.Drawing.Font("Segoe UI", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAmps4.ForeColor = System.Drawing.Color.White
        Me.lblAmps4.Location = New System.Drawing.Point(100, 35)
        Me.lblAmps4.Name = "lblAmps4"
        Me.lblAmps4.Size = New System.Drawing.Size(99, 45)
        Me.lblAmps4.TabIndex = 4
        Me.lblAmps4.Text = "0.00A"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label25.Location = New System.Drawing.Point(138, 119)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(20, 21)
        Me.Label25.TabIndex = 37
        Me.Label25.Text = "A"
        '
        'swiP4
        '
        Me.swiP4.Checked = False
        Me.swiP4.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.swiP4.Location = New System.Drawing.Point(13, 40)
        Me.swiP4.MaximumSize = New System.Drawing.Size(56, 24)
        Me.swiP4.MinimumSize = New System.Drawing.Size(56, 24)
        Me.swiP4.Name = "swiP4"
        Me.swiP4.Size = New System.Drawing.Size(56, 24)
        Me.swiP4.TabIndex = 3
        Me.swiP4.Text = "NsOnOffBox4"
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label30.Location = New System.Drawing.Point(130, 89)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(13, 21)
        Me.Label30.TabIndex = 31
        Me.Label30.Text = ":"
        '
        'lblhh4
        '
        Me.lblhh4.AutoSize = True
        Me.lblhh4.ForeColor = System.Drawing.Color.SteelBlue
        Me.lblhh4.Location = New System.Drawing.Point(108, 89)
        Me.lblhh4.Name = "lblhh4"
        Me.lblhh4.Size = New System.Drawing.Size(28, 21)
        Me.lblhh4.TabIndex = 30
        Me.lblhh4.Text = "00"
        '
        'lbllimw4
        '
        Me.lbllimw4.AutoSize = True
        Me.lbllimw4.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "LP4", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.lbllimw4.ForeColor = System.Drawing.Color.SteelBlue
        Me.lbllimw4.Location = New System.Drawing.Point(107, 119)
        Me.lbllimw4.Name = "lbllimw4"
        Me.lbllimw4.Size = New System.Drawing.Size(31, 21)
        Me.lbllimw4.TabIndex = 34
        Me.lbllimw4.Text = My.MySettings.Default.LP4
        '
        'lblmm4
        '
        Me.lblmm4.AutoSize = True
        Me.lblmm4.ForeColor = System.Drawing.Color.SteelBlue
        Me.lblmm4.Location = New System.Drawing.Point(139, 89)
        Me.lblmm4.Name = "lblmm4"
        Me.lblmm4.Size = New System.Drawing.Size(28, 21)
        Me.lblmm4.TabIndex = 32
        Me.lblmm4.Text = "00"
        '
        'btn_timer4
        '
        Me.btn_timer4.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_timer4.Location = New System.Drawing.Point(200, 92)
        Me.btn_timer4.Name = "btn_timer4"
        Me.btn_timer4.Size = New System.Drawing.Size(63, 18)
        Me.btn_timer4.TabIndex = 33
        Me.btn_timer4.Text = "Start Timer"
        '
        'ShapeContainer4
        '
        Me.ShapeContainer4.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer4.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer4.Name = "ShapeContainer4"
        Me.ShapeContainer4.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.ledlim4, Me.ledp4})
        Me.ShapeContainer4.Size = New System.Drawing.Size(297, 150)
        Me.ShapeContainer4.TabIndex = 39
        Me.ShapeContainer4.TabStop = False
        '
        'ledlim4
        '
        Me.ledlim4.BackColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.ledlim4.BorderColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.ledlim4.FillColor = System.Drawing.Color.Green
        Me.ledlim4.FillStyle = Microsoft.VisualBasic.PowerPacks.FillStyle.Solid
        Me.ledlim4.Location = New System.Drawing.Point(94, 124)
        Me.ledlim4.Name = "ledlim4"
        Me.ledlim4.Size = New System.Drawing.Size(12, 12)
        '
        'ledp4
        '
        Me.ledp4.BackColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.ledp4.BorderColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.ledp4.FillColor = System.Drawing.Color.Green
        Me.ledp4.FillStyle = Microsoft.VisualBasic.PowerPacks.FillStyle.Solid
        Me.ledp4.Location = New System.Drawing.Point(93, 94)
        Me.ledp4.Name = "ledp4"
        Me.ledp4.Size = New System.Drawing.Size(12, 12)
        '
        'grpPwr3
        '
        Me.grpPwr3.Controls.Add(Me.chkLim3)
        Me.grpPwr3.Controls.Add(Me.lblAmps3)
        Me.grpPwr3.Controls.Add(Me.Label18)
        Me.grpPwr3.Controls.Add(Me.swiP3)
        Me.grpPwr3.Controls.Add(Me.lblmm3)
        Me.grpPwr3.Controls.Add(Me.lblhh3)
        Me.grpPwr3.Controls.Add(Me.lbllimw3)
        Me.grpPwr3.Controls.Add(Me.Label23)
        Me.grpPwr3.Controls.Add(Me.btn_timer3)
        Me.grpPwr3.Controls.Add(Me.ShapeContainer3)
        Me.grpPwr3.DrawSeperator = True
        Me.grpPwr3.Location = New System.Drawing.Point(6, 162)
        Me.grpPwr3.Name = "grpPwr3"
        Me.grpPwr3.Size = New System.Drawing.Size(297, 150)
        Me.grpPwr3.SubTitle = ""
        Me.grpPwr3.TabIndex = 1
        Me.grpPwr3.Text = "NsGroupBox3"
        Me.grpPwr3.Title = "Power 3"
        '
        'chkLim3
        '
        Me.chkLim3.Checked = My.MySettings.Default.ENG3
        Me.chkLim3.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "ENG3", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.chkLim3.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkLim3.Location = New System.Drawing.Point(175, 118)
        Me.chkLim3.Name = "chkLim3"
        Me.chkLim3.Size = New System.Drawing.Size(95, 23)
        Me.chkLim3.TabIndex = 29
        Me.chkLim3.Text = "Engage Limit"
        '
        'lblAmps3
        '
        Me.lblAmps3.AutoSize = True
        Me.lblAmps3.Font = New System.Drawing.Font("Segoe UI", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAmps3.ForeColor = System.Drawing.Color.White
        Me.lblAmps3.Location = New System.Drawing.Point(97, 35)
        Me.lblAmps3.Name = "lblAmps3"
        Me.lblAmps3.Size = New System.Drawing.Size(99, 45)
        Me.lblAmps3.TabIndex = 3
        Me.lblAmps3.Text = "0.00A"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label18.Location = New System.Drawing.Point(133, 119)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(20, 21)
        Me.Label18.TabIndex = 28
        Me.Label18.Text = "A"
        '
        'swiP3
        '
        Me.swiP3.Checked = False
        Me.swiP3.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.swiP3.Location = New System.Drawing.Point(13, 40)
        Me.swiP3.MaximumSize = New System.Drawing.Size(56, 24)
        Me.swiP3.MinimumSize = New System.Drawing.Size(56, 24)
        Me.swiP3.Name = "swiP3"
        Me.swiP3.Size = New System.Drawing.Size(56, 24)
        Me.swiP3.TabIndex = 2
        Me.swiP3.Text = "NsOnOffBox3"
        '
        'lblmm3
        '
        Me.lblmm3.AutoSize = True
        Me.lblmm3.ForeColor = System.Drawing.Color.SteelBlue
        Me.lblmm3.Location = New System.Drawing.Point(134, 89)
        Me.lblmm3.Name = "lblmm3"
        Me.lblmm3.Size = New System.Drawing.Size(28, 21)
        Me.lblmm3.TabIndex = 23
        Me.lblmm3.Text = "00"
        '
        'lblhh3
        '
        Me.lblhh3.AutoSize = True
        Me.lblhh3.ForeColor = System.Drawing.Color.SteelBlue
        Me.lblhh3.Location = New System.Drawing.Point(103, 89)
        Me.lblhh3.Name = "lblhh3"
        Me.lblhh3.Size = New System.Drawing.Size(28, 21)
        Me.lblhh3.TabIndex = 21
        Me.lblhh3.Text = "00"
        '
        'lbllimw3
        '
        Me.lbllimw3.AutoSize = True
        Me.lbllimw3.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "LP3", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.lbllimw3.ForeColor = System.Drawing.Color.SteelBlue
        Me.lbllimw3.Location = New System.Drawing.Point(102, 119)
        Me.lbllimw3.Name = "lbllimw3"
        Me.lbllimw3.Size = New System.Drawing.Size(31, 21)
        Me.lbllimw3.TabIndex = 25
        Me.lbllimw3.Text = My.MySettings.Default.LP3
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label23.Location = New System.Drawing.Point(127, 89)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(13, 21)
        Me.Label23.TabIndex = 22
        Me.Label23.Text = ":"
        '
        'btn_timer3
        '
        Me.btn_timer3.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_timer3.Location = New System.Drawing.Point(195, 92)
        Me.btn_timer3.Name = "btn_timer3"
        Me.btn_timer3.Size = New System.Drawing.Size(63, 18)
        Me.btn_timer3.TabIndex = 24
        Me.btn_timer3.Text = "Start Timer"
        '
        'ShapeContainer3
        '
        Me.ShapeContainer3.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer3.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer3.Name = "ShapeContainer3"
        Me.ShapeContainer3.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.ledlim3, Me.ledp3})
        Me.ShapeContainer3.Size = New System.Drawing.Size(297, 150)
        Me.ShapeContainer3.TabIndex = 30
        Me.ShapeContainer3.TabStop = False
        '
        'ledlim3
        '
        Me.ledlim3.BackColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.ledlim3.BorderColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.ledlim3.FillColor = System.Drawing.Color.Green
        Me.ledlim3.FillStyle = Microsoft.VisualBasic.PowerPacks.FillStyle.Solid
        Me.ledlim3.Location = New System.Drawing.Point(89, 124)
        Me.ledlim3.Name = "ledlim3"
        Me.ledlim3.Size = New System.Drawing.Size(12, 12)
        '
        'ledp3
        '
        Me.ledp3.BackColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.ledp3.BorderColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.ledp3.FillColor = System.Drawing.Color.Green
        Me.ledp3.FillStyle = Microsoft.VisualBasic.PowerPacks.FillStyle.Solid
        Me.ledp3.Location = New System.Drawing.Point(88, 94)
        Me.ledp3.Name = "ledp3"
        Me.ledp3.Size = New System.Drawing.Size(12, 12)
        '
        'grpPwr2
        '
        Me.grpPwr2.Controls.Add(Me.chkLim2)
        Me.grpPwr2.Controls.Add(Me.lblAmps2)
        Me.grpPwr2.Controls.Add(Me.Label11)
        Me.grpPwr2.Controls.Add(Me.swiP2)
        Me.grpPwr2.Controls.Add(Me.btn_timer2)
        Me.grpPwr2.Controls.Add(Me.lblhh2)
        Me.grpPwr2.Controls.Add(Me.lbllimw2)
        Me.grpPwr2.Controls.Add(Me.Label16)
        Me.grpPwr2.Controls.Add(Me.lblmm2)
        Me.grpPwr2.Controls.Add(Me.ShapeContainer2)
        Me.grpPwr2.DrawSeperator = True
        Me.grpPwr2.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpPwr2.Location = New System.Drawing.Point(309, 6)
        Me.grpPwr2.Name = "grpPwr2"
        Me.grpPwr2.Size = New System.Drawing.Size(297, 150)
        Me.grpPwr2.SubTitle = ""
        Me.grpPwr2.TabIndex = 1
        Me.grpPwr2.Text = "NsGroupBox2"
        Me.grpPwr2.Title = "Power 2"
        '
        'chkLim2
        '
        Me.chkLim2.Checked = My.MySettings.Default.ENG2
        Me.chkLim2.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "ENG2", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.chkLim2.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkLim2.Location = New System.Drawing.Point(176, 110)
        Me.chkLim2.Name = "chkLim2"
        Me.chkLim2.Size = New System.Drawing.Size(95, 23)
        Me.chkLim2.TabIndex = 20
        Me.chkLim2.Text = "Engage Limit"
        '
        'lblAmps2
        '
        Me.lblAmps2.AutoSize = True
        Me.lblAmps2.Font = New System.Drawing.Font("Segoe UI", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAmps2.ForeColor = System.Drawing.Color.White
        Me.lblAmps2.Location = New System.Drawing.Point(100, 36)
        Me.lblAmps2.Name = "lblAmps2"
        Me.lblAmps2.Size = New System.Drawing.Size(99, 45)
        Me.lblAmps2.TabIndex = 2
        Me.lblAmps2.Text = "0.00A"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label11.Location = New System.Drawing.Point(134, 111)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(20, 21)
        Me.Label11.TabIndex = 19
        Me.Label11.Text = "A"
        '
        'swiP2
        '
        Me.swiP2.Checked = False
        Me.swiP2.Location = New System.Drawing.Point(13, 40)
        Me.swiP2.MaximumSize = New System.Drawing.Size(56, 24)
        Me.swiP2.MinimumSize = New System.Drawing.Size(56, 24)
        Me.swiP2.Name = "swiP2"
        Me.swiP2.Size = New System.Drawing.Size(56, 24)
        Me.swiP2.TabIndex = 1
        Me.swiP2.Text = "NsOnOffBox2"
        '
        'btn_timer2
        '
        Me.btn_timer2.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_timer2.Location = New System.Drawing.Point(196, 84)
        Me.btn_timer2.Name = "btn_timer2"
        Me.btn_timer2.Size = New System.Drawing.Size(63, 18)
        Me.btn_timer2.TabIndex = 15
        Me.btn_timer2.Text = "Start Timer"
        '
        'lblhh2
        '
        Me.lblhh2.AutoSize = True
        Me.lblhh2.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "P2H", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.lblhh2.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblhh2.ForeColor = System.Drawing.Color.SteelBlue
        Me.lblhh2.Location = New System.Drawing.Point(104, 81)
        Me.lblhh2.Name = "lblhh2"
        Me.lblhh2.Size = New System.Drawing.Size(28, 21)
        Me.lblhh2.TabIndex = 12
        Me.lblhh2.Text = My.MySettings.Default.P2H
        '
        'lbllimw2
        '
        Me.lbllimw2.AutoSize = True
        Me.lbllimw2.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "LP2", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.lbllimw2.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbllimw2.ForeColor = System.Drawing.Color.SteelBlue
        Me.lbllimw2.Location = New System.Drawing.Point(103, 111)
        Me.lbllimw2.Name = "lbllimw2"
        Me.lbllimw2.Size = New System.Drawing.Size(31, 21)
        Me.lbllimw2.TabIndex = 16
        Me.lbllimw2.Text = My.MySettings.Default.LP2
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label16.Location = New System.Drawing.Point(128, 81)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(13, 21)
        Me.Label16.TabIndex = 13
        Me.Label16.Text = ":"
        '
        'lblmm2
        '
        Me.lblmm2.AutoSize = True
        Me.lblmm2.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "P2M", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.lblmm2.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblmm2.ForeColor = System.Drawing.Color.SteelBlue
        Me.lblmm2.Location = New System.Drawing.Point(137, 81)
        Me.lblmm2.Name = "lblmm2"
        Me.lblmm2.Size = New System.Drawing.Size(28, 21)
        Me.lblmm2.TabIndex = 14
        Me.lblmm2.Text = My.MySettings.Default.P2M
        '
        'ShapeContainer2
        '
        Me.ShapeContainer2.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer2.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer2.Name = "ShapeContainer2"
        Me.ShapeContainer2.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.ledlim2, Me.ledp2})
        Me.ShapeContainer2.Size = New System.Drawing.Size(297, 150)
        Me.ShapeContainer2.TabIndex = 21
        Me.ShapeContainer2.TabStop = False
        '
        'ledlim2
        '
        Me.ledlim2.BackColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.ledlim2.BorderColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.ledlim2.FillColor = System.Drawing.Color.Green
        Me.ledlim2.FillStyle = Microsoft.VisualBasic.PowerPacks.FillStyle.Solid
        Me.ledlim2.Location = New System.Drawing.Point(90, 116)
        Me.ledlim2.Name = "ledlim2"
        Me.ledlim2.Size = New System.Drawing.Size(12, 12)
        '
        'ledp2
        '
        Me.ledp2.BackColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.ledp2.BorderColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.ledp2.FillColor = System.Drawing.Color.Green
        Me.ledp2.FillStyle = Microsoft.VisualBasic.PowerPacks.FillStyle.Solid
        Me.ledp2.Location = New System.Drawing.Point(89, 86)
        Me.ledp2.Name = "ledp2"
        Me.ledp2.Size = New System.Drawing.Size(12, 12)
        '
        'grpPwr1
        '
        Me.grpPwr1.Controls.Add(Me.chkLim1)
        Me.grpPwr1.Controls.Add(Me.Label10)
        Me.grpPwr1.Controls.Add(Me.lbllimw1)
        Me.grpPwr1.Controls.Add(Me.btn_Timer1)
        Me.grpPwr1.Controls.Add(Me.lblmm1)
        Me.grpPwr1.Controls.Add(Me.Label4)
        Me.grpPwr1.Controls.Add(Me.lblhh1)
        Me.grpPwr1.Controls.Add(Me.lblAmps1)
        Me.grpPwr1.Controls.Add(Me.swiP1)
        Me.grpPwr1.Controls.Add(Me.ShapeContainer1)
        Me.grpPwr1.DrawSeperator = True
        Me.grpPwr1.Location = New System.Drawing.Point(6, 6)
        Me.grpPwr1.Name = "grpPwr1"
        Me.grpPwr1.Size = New System.Drawing.Size(297, 150)
        Me.grpPwr1.SubTitle = ""
        Me.grpPwr1.TabIndex = 0
        Me.grpPwr1.Text = "NsGroupBox1"
        Me.grpPwr1.Title = "Power 1"
        '
        'chkLim1
        '
        Me.chkLim1.Checked = My.MySettings.Default.ENG1
        Me.chkLim1.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "ENG1", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.chkLim1.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkLim1.Location = New System.Drawing.Point(174, 110)
        Me.chkLim1.Name = "chkLim1"
        Me.chkLim1.Size = New System.Drawing.Size(95, 23)
        Me.chkLim1.TabIndex = 11
        Me.chkLim1.Text = "Engage Limit"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label10.Location = New System.Drawing.Point(132, 111)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(20, 21)
        Me.Label10.TabIndex = 10
        Me.Label10.Text = "A"
        '
        'lbllimw1
        '
        Me.lbllimw1.AutoSize = True
        Me.lbllimw1.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "LP1", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.lbllimw1.ForeColor = System.Drawing.Color.SteelBlue
        Me.lbllimw1.Location = New System.Drawing.Point(101, 111)
        Me.lbllimw1.Name = "lbllimw1"
        Me.lbllimw1.Size = New System.Drawing.Size(31, 21)
        Me.lbllimw1.TabIndex = 7
        Me.lbllimw1.Text = My.MySettings.Default.LP1
        '
        'btn_Timer1
        '
        Me.btn_Timer1.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Timer1.Location = New System.Drawing.Point(194, 84)
        Me.btn_Timer1.Name = "btn_Timer1"
        Me.btn_Timer1.Size = New System.Drawing.Size(63, 18)
        Me.btn_Timer1.TabIndex = 6
        Me.btn_Timer1.Text = "Start Timer"
        '
        'lblmm1
        '
        Me.lblmm1.AutoSize = True
        Me.lblmm1.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "P1M", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.lblmm1.ForeColor = System.Drawing.Color.SteelBlue
        Me.lblmm1.Location = New System.Drawing.Point(129, 81)
        Me.lblmm1.Name = "lblmm1"
        Me.lblmm1.Size = New System.Drawing.Size(28, 21)
        Me.lblmm1.TabIndex = 5
        Me.lblmm1.Text = My.MySettings.Default.P1M
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label4.Location = New System.Drawing.Point(123, 81)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(13, 21)
        Me.Label4.TabIndex = 4
        Me.Label4.Text = ":"
        '
        'lblhh1
        '
        Me.lblhh1.AutoSize = True
        Me.lblhh1.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "P1H", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.lblhh1.ForeColor = System.Drawing.Color.SteelBlue
        Me.lblhh1.Location = New System.Drawing.Point(102, 81)
        Me.lblhh1.Name = "lblhh1"
        Me.lblhh1.Size = New System.Drawing.Size(28, 21)
        Me.lblhh1.TabIndex = 3
        Me.lblhh1.Text = My.MySettings.Default.P1H
        '
        'lblAmps1
        '
        Me.lblAmps1.AutoSize = True
        Me.lblAmps1.Font = New System.Drawing.Font("Segoe UI", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAmps1.ForeColor = System.Drawing.Color.White
        Me.lblAmps1.Location = New System.Drawing.Point(97, 36)
        Me.lblAmps1.Name = "lblAmps1"
        Me.lblAmps1.Size = New System.Drawing.Size(99, 45)
        Me.lblAmps1.TabIndex = 1
        Me.lblAmps1.Text = "0.00A"
        '
        'swiP1
        '
        Me.swiP1.Checked = False
        Me.swiP1.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.swiP1.Location = New System.Drawing.Point(13, 40)
        Me.swiP1.MaximumSize = New System.Drawing.Size(56, 24)
        Me.swiP1.MinimumSize = New System.Drawing.Size(56, 24)
        Me.swiP1.Name = "swiP1"
        Me.swiP1.Size = New System.Drawing.Size(56, 24)
        Me.swiP1.TabIndex = 0
        Me.swiP1.Text = "NsOnOffBox1"
        '
        'ShapeContainer1
        '
        Me.ShapeContainer1.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer1.Name = "ShapeContainer1"
        Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.ledlim1, Me.ledP1})
        Me.ShapeContainer1.Size = New System.Drawing.Size(297, 150)
        Me.ShapeContainer1.TabIndex = 12
        Me.ShapeContainer1.TabStop = False
        '
        'ledlim1
        '
        Me.ledlim1.BackColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.ledlim1.BorderColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.ledlim1.FillColor = System.Drawing.Color.Green
        Me.ledlim1.FillStyle = Microsoft.VisualBasic.PowerPacks.FillStyle.Solid
        Me.ledlim1.Location = New System.Drawing.Point(88, 116)
        Me.ledlim1.Name = "ledlim1"
        Me.ledlim1.Size = New System.Drawing.Size(12, 12)
        '
        'ledP1
        '
        Me.ledP1.BackColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.ledP1.BorderColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.ledP1.FillColor = System.Drawing.Color.Green
        Me.ledP1.FillStyle = Microsoft.VisualBasic.PowerPacks.FillStyle.Solid
        Me.ledP1.Location = New System.Drawing.Point(87, 86)
        Me.ledP1.Name = "ledP1"
        Me.ledP1.Size = New System.Drawing.Size(12, 12)
        '
        'TabPage3
        '
        Me.TabPage3.BackColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.TabPage3.Controls.Add(Me.btn_Dewstartup)
        Me.TabPage3.Controls.Add(Me.grpDew3)
        Me.TabPage3.Controls.Add(Me.grpDew2)
        Me.TabPage3.Controls.Add(Me.grpDew1)
        Me.TabPage3.Location = New System.Drawing.Point(4, 4)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(614, 385)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Dew Control"
        '
        'btn_Dewstartup
        '
        Me.btn_Dewstartup.Location = New System.Drawing.Point(14, 359)
        Me.btn_Dewstartup.Name = "btn_Dewstartup"
        Me.btn_Dewstartup.Size = New System.Drawing.Size(120, 23)
        Me.btn_Dewstartup.TabIndex = 2
        Me.btn_Dewstartup.Text = "Startup Default"
        '
        'grpDew3
        '
        Me.grpDew3.Controls.Add(Me.btn_dew3_100)
        Me.grpDew3.Controls.Add(Me.btn_dew3_75)
        Me.grpDew3.Controls.Add(Me.btn_dew3_50)
        Me.grpDew3.Controls.Add(Me.btn_dew3_25)
        Me.grpDew3.Controls.Add(Me.btn_d3_0)
        Me.grpDew3.Controls.Add(Me.swiD3)
        Me.grpDew3.Controls.Add(Me.lblDewAmp3)
        Me.grpDew3.Controls.Add(Me.lblDew3)
        Me.grpDew3.Controls.Add(Me.trkDew3)
        Me.grpDew3.DrawSeperator = False
        Me.grpDew3.Location = New System.Drawing.Point(14, 264)
        Me.grpDew3.Name = "grpDew3"
        Me.grpDew3.Size = New System.Drawing.Size(575, 89)
        Me.grpDew3.SubTitle = ""
        Me.grpDew3.TabIndex = 1
        Me.grpDew3.Title = "Dew Port 3"
        '
        'btn_dew3_100
        '
        Me.btn_dew3_100.Location = New System.Drawing.Point(339, 58)
        Me.btn_dew3_100.Name = "btn_dew3_100"
        Me.btn_dew3_100.Size = New System.Drawing.Size(40, 20)
        Me.btn_dew3_100.TabIndex = 20
        Me.btn_dew3_100.Text = "100%"
        '
        'btn_dew3_75
        '
        Me.btn_dew3_75.Location = New System.Drawing.Point(262, 58)
        Me.btn_dew3_75.Name = "btn_dew3_75"
        Me.btn_dew3_75.Size = New System.Drawing.Size(35, 20)
        Me.btn_dew3_75.TabIndex = 19
        Me.btn_dew3_75.Text = "75%"
        '
        'btn_dew3_50
        '
        Me.btn_dew3_50.Location = New System.Drawing.Point(180, 58)
        Me.btn_dew3_50.Name = "btn_dew3_50"
        Me.btn_dew3_50.Size = New System.Drawing.Size(35, 20)
        Me.btn_dew3_50.TabIndex = 18
        Me.btn_dew3_50.Text = "50%"
        '
        'btn_dew3_25
        '
        Me.btn_dew3_25.Location = New System.Drawing.Point(97, 58)
        Me.btn_dew3_25.Name = "btn_dew3_25"
        Me.btn_dew3_25.Size = New System.Drawing.Size(35, 20)
        Me.btn_dew3_25.TabIndex = 17
        Me.btn_dew3_25.Text = "25%"
        '
        'btn_d3_0
        '
        Me.btn_d3_0.Location = New System.Drawing.Point(10, 58)
        Me.btn_d3_0.Name = "btn_d3_0"
        Me.btn_d3_0.Size = New System.Drawing.Size(35, 20)
        Me.btn_d3_0.TabIndex = 16
        Me.btn_d3_0.Text = "0%"
        '
        'swiD3
        '
        Me.swiD3.Checked = False
        Me.swiD3.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.swiD3.Location = New System.Drawing.Point(509, 33)
        Me.swiD3.MaximumSize = New System.Drawing.Size(56, 24)
        Me.swiD3.MinimumSize = New System.Drawing.Size(56, 24)
        Me.swiD3.Name = "swiD3"
        Me.swiD3.Size = New System.Drawing.Size(56, 24)
        Me.swiD3.TabIndex = 10
        Me.swiD3.Text = "NsOnOffBox1"
        '
        'lblDewAmp3
        '
        Me.lblDewAmp3.AutoSize = True
        Me.lblDewAmp3.Font = New System.Drawing.Font("Segoe UI", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDewAmp3.ForeColor = System.Drawing.Color.White
        Me.lblDewAmp3.Location = New System.Drawing.Point(451, 28)
        Me.lblDewAmp3.Name = "lblDewAmp3"
        Me.lblDewAmp3.Size = New System.Drawing.Size(38, 30)
        Me.lblDewAmp3.TabIndex = 9
        Me.lblDewAmp3.Text = "0A"
        '
        'lblDew3
        '
        Me.lblDew3.AutoSize = True
        Me.lblDew3.Font = New System.Drawing.Font("Segoe UI", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDew3.ForeColor = System.Drawing.Color.White
        Me.lblDew3.Location = New System.Drawing.Point(387, 28)
        Me.lblDew3.Name = "lblDew3"
        Me.lblDew3.Size = New System.Drawing.Size(41, 30)
        Me.lblDew3.TabIndex = 8
        Me.lblDew3.Text = "0%"
        '
        'trkDew3
        '
        Me.trkDew3.Location = New System.Drawing.Point(17, 35)
        Me.trkDew3.Maximum = 100
        Me.trkDew3.Minimum = 0
        Me.trkDew3.Name = "trkDew3"
        Me.trkDew3.Size = New System.Drawing.Size(354, 23)
        Me.trkDew3.TabIndex = 2
        Me.trkDew3.Text = "NsTrackBar1"
        Me.trkDew3.Value = 0
        '
        'grpDew2
        '
        Me.grpDew2.Controls.Add(Me.btn_dew2_100)
        Me.grpDew2.Controls.Add(Me.btn_dew2_75)
        Me.grpDew2.Controls.Add(Me.btn_dew2_50)
        Me.grpDew2.Controls.Add(Me.btn_dew2_25)
        Me.grpDew2.Controls.Add(Me.btn_d2_0)
        Me.grpDew2.Controls.Add(Me.swiD2)
        Me.grpDew2.Controls.Add(Me.lblDewAmp2)
        Me.grpDew2.Controls.Add(Me.lblDew2)
        Me.grpDew2.Controls.Add(Me.trkDew2)
        Me.grpDew2.DrawSeperator = False
        Me.grpDew2.Location = New System.Drawing.Point(14, 169)
        Me.grpDew2.Name = "grpDew2"
        Me.grpDew2.Size = New System.Drawing.Size(575, 89)
        Me.grpDew2.SubTitle = ""
        Me.grpDew2.TabIndex = 1
        Me.grpDew2.Text = "NsGroupBox2"
        Me.grpDew2.Title = "Dew Port 2"
        '
        'btn_dew2_100
        '
        Me.btn_dew2_100.Location = New System.Drawing.Point(339, 57)
        Me.btn_dew2_100.Name = "btn_dew2_100"
        Me.btn_dew2_100.Size = New System.Drawing.Size(40, 20)
        Me.btn_dew2_100.TabIndex = 14
        Me.btn_dew2_100.Text = "100%"
        '
        'btn_dew2_75
        '
        Me.btn_dew2_75.Location = New System.Drawing.Point(262, 57)
        Me.btn_dew2_75.Name = "btn_dew2_75"
        Me.btn_dew2_75.Size = New System.Drawing.Size(35, 20)
        Me.btn_dew2_75.TabIndex = 13
        Me.btn_dew2_75.Text = "75%"
        '
        'btn_dew2_50
        '
        Me.btn_dew2_50.Location = New System.Drawing.Point(180, 57)
        Me.btn_dew2_50.Name = "btn_dew2_50"
        Me.btn_dew2_50.Size = New System.Drawing.Size(35, 20)
        Me.btn_dew2_50.TabIndex = 12
        Me.btn_dew2_50.Text = "50%"
        '
        'btn_dew2_25
        '
        Me.btn_dew2_25.Location = New System.Drawing.Point(97, 57)
        Me.btn_dew2_25.Name = "btn_dew2_25"
        Me.btn_dew2_25.Size = New System.Drawing.Size(35, 20)
        Me.btn_dew2_25.TabIndex = 11
        Me.btn_dew2_25.Text = "25%"
        '
        'btn_d2_0
        '
        Me.btn_d2_0.Location = New System.Drawing.Point(10, 57)
        Me.btn_d2_0.Name = "btn_d2_0"
        Me.btn_d2_0.Size = New System.Drawing.Size(35, 20)
        Me.btn_d2_0.TabIndex = 10
        Me.btn_d2_0.Text = "0%"
        '
        'swiD2
        '
        Me.swiD2.Checked = False
        Me.swiD2.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.swiD2.Location = New System.Drawing.Point(509, 35)
        Me.swiD2.MaximumSize = New System.Drawing.Size(56, 24)
        Me.swiD2.MinimumSize = New System.Drawing.Size(56, 24)
        Me.swiD2.Name = "swiD2"
        Me.swiD2.Size = New System.Drawing.Size(56, 24)
        Me.swiD2.TabIndex = 9
        Me.swiD2.Text = "NsOnOffBox1"
        '
        'lblDewAmp2
        '
        Me.lblDewAmp2.AutoSize = True
        Me.lblDewAmp2.Font = New System.Drawing.Font("Segoe UI", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDewAmp2.ForeColor = System.Drawing.Color.White
        Me.lblDewAmp2.Location = New System.Drawing.Point(451, 28)
        Me.lblDewAmp2.Name = "lblDewAmp2"
        Me.lblDewAmp2.Size = New System.Drawing.Size(38, 30)
        Me.lblDewAmp2.TabIndex = 8
        Me.lblDewAmp2.Text = "0A"
        '
        'lblDew2
        '
        Me.lblDew2.AutoSize = True
        Me.lblDew2.Font = New System.Drawing.Font("Segoe UI", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDew2.ForeColor = System.Drawing.Color.White
        Me.lblDew2.Location = New System.Drawing.Point(387, 28)
        Me.lblDew2.Name = "lblDew2"
        Me.lblDew2.Size = New System.Drawing.Size(41, 30)
        Me.lblDew2.TabIndex = 7
        Me.lblDew2.Text = "0%"
        '
        'trkDew2
        '
        Me.trkDew2.Location = New System.Drawing.Point(17, 35)
        Me.trkDew2.Maximum = 100
        Me.trkDew2.Minimum = 0
        Me.trkDew2.Name = "trkDew2"
        Me.trkDew2.Size = New System.Drawing.Size(354, 23)
        Me.trkDew2.TabIndex = 1
        Me.trkDew2.Text = "NsTrackBar1"
        Me.trkDew2.Value = 0
        '
        'grpDew1
        '
        Me.grpDew1.Controls.Add(Me.btnFil7)
        Me.grpDew1.Controls.Add(Me.txtFil7)
        Me.grpDew1.Controls.Add(Me.txtDP7)
        Me.grpDew1.Controls.Add(Me.btnFil1)
        Me.grpDew1.Controls.Add(Me.btnFil2)
        Me.grpDew1.Controls.Add(Me.btnFil3)
        Me.grpDew1.Controls.Add(Me.btnFil4)
        Me.grpDew1.Controls.Add(Me.btnFil5)
        Me.grpDew1.Controls.Add(Me.btnFil6)
        Me.grpDew1.Controls.Add(Me.txtFil6)
        Me.grpDew1.Controls.Add(Me.txtFil5)
        Me.grpDew1.Controls.Add(Me.txtFil4)
        Me.grpDew1.Controls.Add(Me.txtFil3)
        Me.grpDew1.Controls.Add(Me.txtFil2)
        Me.grpDew1.Controls.Add(Me.txtFil1)
        Me.grpDew1.Controls.Add(Me.txtDP6)
        Me.grpDew1.Controls.Add(Me.txtDP5)
        Me.grpDew1.Controls.Add(Me.txtDP4)
        Me.grpDew1.Controls.Add(Me.txtDP3)
        Me.grpDew1.Controls.Add(Me.swiD1)
        Me.grpDew1.Controls.Add(Me.lblDewAmp1)
        Me.grpDew1.Controls.Add(Me.lblDew1)
        Me.grpDew1.Controls.Add(Me.txtDP2)
        Me.grpDew1.Controls.Add(Me.trkDew1)
        Me.grpDew1.Controls.Add(Me.txtDP1)
        Me.grpDew1.DrawSeperator = False
        Me.grpDew1.Location = New System.Drawing.Point(14, 14)
        Me.grpDew1.Name = "grpDew1"
        Me.grpDew1.Size = New System.Drawing.Size(575, 149)
        Me.grpDew1.SubTitle = ""
        Me.grpDew1.TabIndex = 0
        Me.grpDew1.Text = "Dew Port 1"
        Me.grpDew1.Title = "Dew Port 1"
        '
        'btnFil7
        '
        Me.btnFil7.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnFil7.Location = New System.Drawing.Point(397, 121)
        Me.btnFil7.Name = "btnFil7"
        Me.btnFil7.Size = New System.Drawing.Size(35, 20)
        Me.btnFil7.TabIndex = 27
        Me.btnFil7.Text = "Set"
        '
        'txtFil7
        '
        Me.txtFil7.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtFil7.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "textFi7", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.txtFil7.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFil7.Location = New System.Drawing.Point(392, 89)
        Me.txtFil7.MaxLength = 32767
        Me.txtFil7.Multiline = False
        Me.txtFil7.Name = "txtFil7"
        Me.txtFil7.ReadOnly = False
        Me.txtFil7.Size = New System.Drawing.Size(46, 26)
        Me.txtFil7.TabIndex = 26
        Me.txtFil7.Text = My.MySettings.Default.textFi7
        Me.txtFil7.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.txtFil7.UseSystemPasswordChar = False
        '
        'txtDP7
        '
        Me.txtDP7.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtDP7.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "textDP7", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.txtDP7.Location = New System.Drawing.Point(400, 60)
        Me.txtDP7.MaxLength = 32767
        Me.txtDP7.Multiline = False
        Me.txtDP7.Name = "txtDP7"
        Me.txtDP7.ReadOnly = False
        Me.txtDP7.Size = New System.Drawing.Size(28, 23)
        Me.txtDP7.TabIndex = 25
        Me.txtDP7.Text = My.MySettings.Default.textDP7
        Me.txtDP7.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.txtDP7.UseSystemPasswordChar = False
        '
        'btnFil1
        '
        Me.btnFil1.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnFil1.Location = New System.Drawing.Point(37, 120)
        Me.btnFil1.Name = "btnFil1"
        Me.btnFil1.Size = New System.Drawing.Size(35, 20)
        Me.btnFil1.TabIndex = 24
        Me.btnFil1.Text = "Set"
        '
        'btnFil2
        '
        Me.btnFil2.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnFil2.Location = New System.Drawing.Point(96, 120)
        Me.btnFil2.Name = "btnFil2"
        Me.btnFil2.Size = New System.Drawing.Size(35, 20)
        Me.btnFil2.TabIndex = 23
        Me.btnFil2.Text = "Set"
        '
        'btnFil3
        '
        Me.btnFil3.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnFil3.Location = New System.Drawing.Point(157, 120)
        Me.btnFil3.Name = "btnFil3"
        Me.btnFil3.Size = New System.Drawing.Size(35, 20)
        Me.btnFil3.TabIndex = 22
        Me.btnFil3.Text = "Set"
        '
        'btnFil4
        '
        Me.btnFil4.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnFil4.Location = New System.Drawing.Point(215, 120)
        Me.btnFil4.Name = "btnFil4"
        Me.btnFil4.Size = New System.Drawing.Size(35, 20)
        Me.btnFil4.TabIndex = 21
        Me.btnFil4.Text = "Set"
        '
        'btnFil5
        '
        Me.btnFil5.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnFil5.Location = New System.Drawing.Point(276, 120)
        Me.btnFil5.Name = "btnFil5"
        Me.btnFil5.Size = New System.Drawing.Size(35, 20)
        Me.btnFil5.TabIndex = 20
        Me.btnFil5.Text = "Set"
        '
        'btnFil6
        '
        Me.btnFil6.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnFil6.Location = New System.Drawing.Point(337, 120)
        Me.btnFil6.Name = "btnFil6"
        Me.btnFil6.Size = New System.Drawing.Size(35, 20)
        Me.btnFil6.TabIndex = 19
        Me.btnFil6.Text = "Set"
        '
        'txtFil6
        '
        Me.txtFil6.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtFil6.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "textFi6", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.txtFil6.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFil6.Location = New System.Drawing.Point(331, 88)
        Me.txtFil6.MaxLength = 32767
        Me.txtFil6.Multiline = False
        Me.txtFil6.Name = "txtFil6"
        Me.txtFil6.ReadOnly = False
        Me.txtFil6.Size = New System.Drawing.Size(46, 26)
        Me.txtFil6.TabIndex = 18
        Me.txtFil6.Text = My.MySettings.Default.textFi6
        Me.txtFil6.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.txtFil6.UseSystemPasswordChar = False
        '
        'txtFil5
        '
        Me.txtFil5.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtFil5.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "textFi5", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.txtFil5.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFil5.Location = New System.Drawing.Point(271, 88)
        Me.txtFil5.MaxLength = 32767
        Me.txtFil5.Multiline = False
        Me.txtFil5.Name = "txtFil5"
        Me.txtFil5.ReadOnly = False
        Me.txtFil5.Size = New System.Drawing.Size(46, 26)
        Me.txtFil5.TabIndex = 17
        Me.txtFil5.Text = My.MySettings.Default.textFi5
        Me.txtFil5.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.txtFil5.UseSystemPasswordChar = False
        '
        'txtFil4
        '
        Me.txtFil4.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtFil4.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "textFi4", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.txtFil4.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFil4.Location = New System.Drawing.Point(210, 88)
        Me.txtFil4.MaxLength = 32767
        Me.txtFil4.Multiline = False
        Me.txtFil4.Name = "txtFil4"
        Me.txtFil4.ReadOnly = False
        Me.txtFil4.Size = New System.Drawing.Size(46, 26)
        Me.txtFil4.TabIndex = 16
        Me.txtFil4.Text = My.MySettings.Default.textFi4
        Me.txtFil4.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.txtFil4.UseSystemPasswordChar = False
        '
        'txtFil3
        '
        Me.txtFil3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtFil3.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "textFi3", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.txtFil3.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFil3.Location = New System.Drawing.Point(150, 88)
        Me.txtFil3.MaxLength = 32767
        Me.txtFil3.Multiline = False
        Me.txtFil3.Name = "txtFil3"
        Me.txtFil3.ReadOnly = False
        Me.txtFil3.Size = New System.Drawing.Size(46, 26)
        Me.txtFil3.TabIndex = 15
        Me.txtFil3.Text = My.MySettings.Default.textFi3
        Me.txtFil3.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.txtFil3.UseSystemPasswordChar = False
        '
        'txtFil2
        '
        Me.txtFil2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtFil2.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "textFi2", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.txtFil2.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFil2.Location = New System.Drawing.Point(90, 88)
        Me.txtFil2.MaxLength = 32767
        Me.txtFil2.Multiline = False
        Me.txtFil2.Name = "txtFil2"
        Me.txtFil2.ReadOnly = False
        Me.txtFil2.Size = New System.Drawing.Size(46, 26)
        Me.txtFil2.TabIndex = 14
        Me.txtFil2.Text = My.MySettings.Default.textFi2
        Me.txtFil2.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.txtFil2.UseSystemPasswordChar = False
        '
        'txtFil1
        '
        Me.txtFil1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtFil1.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "textFi1", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.txtFil1.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFil1.Location = New System.Drawing.Point(31, 88)
        Me.txtFil1.MaxLength = 32767
        Me.txtFil1.Multiline = False
        Me.txtFil1.Name = "txtFil1"
        Me.txtFil1.ReadOnly = False
        Me.txtFil1.Size = New System.Drawing.Size(46, 26)
        Me.txtFil1.TabIndex = 13
        Me.txtFil1.Text = My.MySettings.Default.textFi1
        Me.txtFil1.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.txtFil1.UseSystemPasswordChar = False
        '
        'txtDP6
        '
        Me.txtDP6.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtDP6.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "textDP6", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.txtDP6.Location = New System.Drawing.Point(340, 60)
        Me.txtDP6.MaxLength = 32767
        Me.txtDP6.Multiline = False
        Me.txtDP6.Name = "txtDP6"
        Me.txtDP6.ReadOnly = False
        Me.txtDP6.Size = New System.Drawing.Size(28, 23)
        Me.txtDP6.TabIndex = 12
        Me.txtDP6.Text = My.MySettings.Default.textDP6
        Me.txtDP6.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.txtDP6.UseSystemPasswordChar = False
        '
        'txtDP5
        '
        Me.txtDP5.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtDP5.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "textDP5", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.txtDP5.Location = New System.Drawing.Point(280, 59)
        Me.txtDP5.MaxLength = 32767
        Me.txtDP5.Multiline = False
        Me.txtDP5.Name = "txtDP5"
        Me.txtDP5.ReadOnly = False
        Me.txtDP5.Size = New System.Drawing.Size(28, 23)
        Me.txtDP5.TabIndex = 11
        Me.txtDP5.Text = My.MySettings.Default.textDP5
        Me.txtDP5.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.txtDP5.UseSystemPasswordChar = False
        '
        'txtDP4
        '
        Me.txtDP4.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtDP4.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "textDP4", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.txtDP4.Location = New System.Drawing.Point(220, 59)
        Me.txtDP4.MaxLength = 32767
        Me.txtDP4.Multiline = False
        Me.txtDP4.Name = "txtDP4"
        Me.txtDP4.ReadOnly = False
        Me.txtDP4.Size = New System.Drawing.Size(28, 23)
        Me.txtDP4.TabIndex = 10
        Me.txtDP4.Text = My.MySettings.Default.textDP4
        Me.txtDP4.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.txtDP4.UseSystemPasswordChar = False
        '
        'txtDP3
        '
        Me.txtDP3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtDP3.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "textDP3", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.txtDP3.Location = New System.Drawing.Point(160, 59)
        Me.txtDP3.MaxLength = 32767
        Me.txtDP3.Multiline = False
        Me.txtDP3.Name = "txtDP3"
        Me.txtDP3.ReadOnly = False
        Me.txtDP3.Size = New System.Drawing.Size(28, 23)
        Me.txtDP3.TabIndex = 9
        Me.txtDP3.Text = My.MySettings.Default.textDP3
        Me.txtDP3.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.txtDP3.UseSystemPasswordChar = False
        '
        'swiD1
        '
        Me.swiD1.Checked = False
        Me.swiD1.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.swiD1.Location = New System.Drawing.Point(509, 32)
        Me.swiD1.MaximumSize = New System.Drawing.Size(56, 24)
        Me.swiD1.MinimumSize = New System.Drawing.Size(56, 24)
        Me.swiD1.Name = "swiD1"
        Me.swiD1.Size = New System.Drawing.Size(56, 24)
        Me.swiD1.TabIndex = 8
        Me.swiD1.Text = "NsOnOffBox1"
        '
        'lblDewAmp1
        '
        Me.lblDewAmp1.AutoSize = True
        Me.lblDewAmp1.Font = New System.Drawing.Font("Segoe UI", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDewAmp1.ForeColor = System.Drawing.Color.White
        Me.lblDewAmp1.Location = New System.Drawing.Point(451, 27)
        Me.lblDewAmp1.Name = "lblDewAmp1"
        Me.lblDewAmp1.Size = New System.Drawing.Size(38, 30)
        Me.lblDewAmp1.TabIndex = 7
        Me.lblDewAmp1.Text = "0A"
        '
        'lblDew1
        '
        Me.lblDew1.AutoSize = True
        Me.lblDew1.Font = New System.Drawing.Font("Segoe UI", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDew1.ForeColor = System.Drawing.Color.White
        Me.lblDew1.Location = New System.Drawing.Point(387, 27)
        Me.lblDew1.Name = "lblDew1"
        Me.lblDew1.Size = New System.Drawing.Size(41, 30)
        Me.lblDew1.TabIndex = 6
        Me.lblDew1.Text = "0%"
        '
        'txtDP2
        '
        Me.txtDP2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtDP2.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "textDP2", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.txtDP2.Location = New System.Drawing.Point(100, 59)
        Me.txtDP2.MaxLength = 32767
        Me.txtDP2.Multiline = False
        Me.txtDP2.Name = "txtDP2"
        Me.txtDP2.ReadOnly = False
        Me.txtDP2.Size = New System.Drawing.Size(28, 23)
        Me.txtDP2.TabIndex = 8
        Me.txtDP2.Text = My.MySettings.Default.textDP2
        Me.txtDP2.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.txtDP2.UseSystemPasswordChar = False
        '
        'trkDew1
        '
        Me.trkDew1.Location = New System.Drawing.Point(17, 34)
        Me.trkDew1.Maximum = 100
        Me.trkDew1.Minimum = 0
        Me.trkDew1.Name = "trkDew1"
        Me.trkDew1.Size = New System.Drawing.Size(354, 23)
        Me.trkDew1.TabIndex = 0
        Me.trkDew1.Text = "NsTrackBar1"
        Me.trkDew1.Value = 0
        '
        'txtDP1
        '
        Me.txtDP1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtDP1.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "textDP1", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.txtDP1.Location = New System.Drawing.Point(40, 59)
        Me.txtDP1.MaxLength = 32767
        Me.txtDP1.Multiline = False
        Me.txtDP1.Name = "txtDP1"
        Me.txtDP1.ReadOnly = False
        Me.txtDP1.Size = New System.Drawing.Size(28, 23)
        Me.txtDP1.TabIndex = 7
        Me.txtDP1.Text = My.MySettings.Default.textDP1
        Me.txtDP1.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.txtDP1.UseSystemPasswordChar = False
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.TabPage2.Controls.Add(Me.lblMode)
        Me.TabPage2.Controls.Add(Me.rdoDCMode)
        Me.TabPage2.Controls.Add(Me.rdoStepperMode)
        Me.TabPage2.Controls.Add(Me.lblFocusMode)
        Me.TabPage2.Controls.Add(Me.NsGroupBox3)
        Me.TabPage2.Controls.Add(Me.NsGroupBox2)
        Me.TabPage2.Controls.Add(Me.Label2)
        Me.TabPage2.Location = New System.Drawing.Point(4, 4)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(614, 385)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Focus"
        '
        'lblMode
        '
        Me.lblMode.AutoSize = True
        Me.lblMode.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "FocusMode", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.lblMode.ForeColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.lblMode.Location = New System.Drawing.Point(429, 18)
        Me.lblMode.Name = "lblMode"
        Me.lblMode.Size = New System.Drawing.Size(19, 21)
        Me.lblMode.TabIndex = 14
        Me.lblMode.Text = My.MySettings.Default.FocusMode
        '
        'rdoDCMode
        '
        Me.rdoDCMode.Checked = False
        Me.rdoDCMode.Location = New System.Drawing.Point(322, 25)
        Me.rdoDCMode.Name = "rdoDCMode"
        Me.rdoDCMode.Size = New System.Drawing.Size(126, 23)
        Me.rdoDCMode.TabIndex = 13
        Me.rdoDCMode.Text = "DC Mode"
        '
        'rdoStepperMode
        '
        Me.rdoStepperMode.Checked = True
        Me.rdoStepperMode.Location = New System.Drawing.Point(469, 25)
        Me.rdoStepperMode.Name = "rdoStepperMode"
        Me.rdoStepperMode.Size = New System.Drawing.Size(139, 23)
        Me.rdoStepperMode.TabIndex = 12
        Me.rdoStepperMode.Text = "Stepper Mode"
        '
        'lblFocusMode
        '
        Me.lblFocusMode.AutoSize = True
        Me.lblFocusMode.Font = New System.Drawing.Font("Segoe UI", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFocusMode.ForeColor = System.Drawing.Color.White
        Me.lblFocusMode.Location = New System.Drawing.Point(153, 18)
        Me.lblFocusMode.Name = "lblFocusMode"
        Me.lblFocusMode.Size = New System.Drawing.Size(51, 30)
        Me.lblFocusMode.TabIndex = 11
        Me.lblFocusMode.Text = "N/A"
        '
        'NsGroupBox3
        '
        Me.NsGroupBox3.Controls.Add(Me.lblCurrPos)
        Me.NsGroupBox3.Controls.Add(Me.btnGo4)
        Me.NsGroupBox3.Controls.Add(Me.btnGo2)
        Me.NsGroupBox3.Controls.Add(Me.btnGo3)
        Me.NsGroupBox3.Controls.Add(Me.btnGo1)
        Me.NsGroupBox3.Controls.Add(Me.txtPre4)
        Me.NsGroupBox3.Controls.Add(Me.txtPre3)
        Me.NsGroupBox3.Controls.Add(Me.txtPre2)
        Me.NsGroupBox3.Controls.Add(Me.txtPre1)
        Me.NsGroupBox3.Controls.Add(Me.Label14)
        Me.NsGroupBox3.Controls.Add(Me.btnSlew)
        Me.NsGroupBox3.Controls.Add(Me.Label12)
        Me.NsGroupBox3.Controls.Add(Me.Label13)
        Me.NsGroupBox3.Controls.Add(Me.txtNewPos)
        Me.NsGroupBox3.Controls.Add(Me.btnPosSet)
        Me.NsGroupBox3.Controls.Add(Me.Label9)
        Me.NsGroupBox3.Controls.Add(Me.Label8)
        Me.NsGroupBox3.Controls.Add(Me.Label7)
        Me.NsGroupBox3.DrawSeperator = True
        Me.NsGroupBox3.Location = New System.Drawing.Point(348, 65)
        Me.NsGroupBox3.Name = "NsGroupBox3"
        Me.NsGroupBox3.Size = New System.Drawing.Size(248, 302)
        Me.NsGroupBox3.SubTitle = ""
        Me.NsGroupBox3.TabIndex = 10
        Me.NsGroupBox3.Text = "NsGroupBox3"
        Me.NsGroupBox3.Title = "Positioning"
        '
        'lblCurrPos
        '
        Me.lblCurrPos.AutoSize = True
        Me.lblCurrPos.Font = New System.Drawing.Font("Segoe UI", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCurrPos.ForeColor = System.Drawing.Color.White
        Me.lblCurrPos.Location = New System.Drawing.Point(98, 62)
        Me.lblCurrPos.Name = "lblCurrPos"
        Me.lblCurrPos.Size = New System.Drawing.Size(61, 30)
        Me.lblCurrPos.TabIndex = 28
        Me.lblCurrPos.Text = "5000"
        '
        'btnGo4
        '
        Me.btnGo4.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnGo4.Location = New System.Drawing.Point(209, 248)
        Me.btnGo4.Name = "btnGo4"
        Me.btnGo4.Size = New System.Drawing.Size(35, 29)
        Me.btnGo4.TabIndex = 27
        Me.btnGo4.Text = "Go"
        '
        'btnGo2
        '
        Me.btnGo2.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnGo2.Location = New System.Drawing.Point(209, 193)
        Me.btnGo2.Name = "btnGo2"
        Me.btnGo2.Size = New System.Drawing.Size(35, 29)
        Me.btnGo2.TabIndex = 26
        Me.btnGo2.Text = "Go"
        '
        'btnGo3
        '
        Me.btnGo3.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnGo3.Location = New System.Drawing.Point(84, 248)
        Me.btnGo3.Name = "btnGo3"
        Me.btnGo3.Size = New System.Drawing.Size(35, 29)
        Me.btnGo3.TabIndex = 25
        Me.btnGo3.Text = "Go"
        '
        'btnGo1
        '
        Me.btnGo1.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnGo1.Location = New System.Drawing.Point(84, 192)
        Me.btnGo1.Name = "btnGo1"
        Me.btnGo1.Size = New System.Drawing.Size(35, 29)
        Me.btnGo1.TabIndex = 24
        Me.btnGo1.Text = "Go"
        '
        'txtPre4
        '
        Me.txtPre4.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtPre4.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "Pre4", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.txtPre4.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPre4.Location = New System.Drawing.Point(134, 245)
        Me.txtPre4.MaxLength = 32767
        Me.txtPre4.Multiline = False
        Me.txtPre4.Name = "txtPre4"
        Me.txtPre4.ReadOnly = False
        Me.txtPre4.Size = New System.Drawing.Size(69, 36)
        Me.txtPre4.TabIndex = 23
        Me.txtPre4.Text = My.MySettings.Default.Pre4
        Me.txtPre4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtPre4.UseSystemPasswordChar = False
        '
        'txtPre3
        '
        Me.txtPre3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtPre3.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "Pre3", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.txtPre3.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPre3.Location = New System.Drawing.Point(16, 245)
        Me.txtPre3.MaxLength = 32767
        Me.txtPre3.Multiline = False
        Me.txtPre3.Name = "txtPre3"
        Me.txtPre3.ReadOnly = False
        Me.txtPre3.Size = New System.Drawing.Size(64, 36)
        Me.txtPre3.TabIndex = 22
        Me.txtPre3.Text = My.MySettings.Default.Pre3
        Me.txtPre3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtPre3.UseSystemPasswordChar = False
        '
        'txtPre2
        '
        Me.txtPre2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtPre2.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "Pre2", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.txtPre2.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPre2.Location = New System.Drawing.Point(134, 189)
        Me.txtPre2.MaxLength = 32767
        Me.txtPre2.Multiline = False
        Me.txtPre2.Name = "txtPre2"
        Me.txtPre2.ReadOnly = False
        Me.txtPre2.Size = New System.Drawing.Size(69, 36)
        Me.txtPre2.TabIndex = 21
        Me.txtPre2.Text = My.MySettings.Default.Pre2
        Me.txtPre2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtPre2.UseSystemPasswordChar = False
        '
        'txtPre1
        '
        Me.txtPre1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtPre1.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "Pre1", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.txtPre1.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPre1.Location = New System.Drawing.Point(16, 189)
        Me.txtPre1.MaxLength = 32767
        Me.txtPre1.Multiline = False
        Me.txtPre1.Name = "txtPre1"
        Me.txtPre1.ReadOnly = False
        Me.txtPre1.Size = New System.Drawing.Size(64, 36)
        Me.txtPre1.TabIndex = 20
        Me.txtPre1.Text = My.MySettings.Default.Pre1
        Me.txtPre1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtPre1.UseSystemPasswordChar = False
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.LightBlue
        Me.Label14.Location = New System.Drawing.Point(13, 166)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(50, 17)
        Me.Label14.TabIndex = 19
        Me.Label14.Text = "Presets"
        '
        'btnSlew
        '
        Me.btnSlew.Location = New System.Drawing.Point(154, 105)
        Me.btnSlew.Name = "btnSlew"
        Me.btnSlew.Size = New System.Drawing.Size(46, 34)
        Me.btnSlew.TabIndex = 18
        Me.btnSlew.Text = "Slew"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.White
        Me.Label12.Location = New System.Drawing.Point(12, 122)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(54, 17)
        Me.Label12.TabIndex = 17
        Me.Label12.Text = "Position"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.White
        Me.Label13.Location = New System.Drawing.Point(12, 105)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(34, 17)
        Me.Label13.TabIndex = 16
        Me.Label13.Text = "New"
        '
        'txtNewPos
        '
        Me.txtNewPos.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtNewPos.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNewPos.Location = New System.Drawing.Point(73, 103)
        Me.txtNewPos.MaxLength = 32767
        Me.txtNewPos.Multiline = False
        Me.txtNewPos.Name = "txtNewPos"
        Me.txtNewPos.ReadOnly = False
        Me.txtNewPos.Size = New System.Drawing.Size(76, 36)
        Me.txtNewPos.TabIndex = 15
        Me.txtNewPos.Text = "5000"
        Me.txtNewPos.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtNewPos.UseSystemPasswordChar = False
        '
        'btnPosSet
        '
        Me.btnPosSet.Location = New System.Drawing.Point(203, 105)
        Me.btnPosSet.Name = "btnPosSet"
        Me.btnPosSet.Size = New System.Drawing.Size(39, 34)
        Me.btnPosSet.TabIndex = 14
        Me.btnPosSet.Text = "Set"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.White
        Me.Label9.Location = New System.Drawing.Point(12, 79)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(54, 17)
        Me.Label9.TabIndex = 13
        Me.Label9.Text = "Position"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.White
        Me.Label8.Location = New System.Drawing.Point(12, 62)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(51, 17)
        Me.Label8.TabIndex = 12
        Me.Label8.Text = "Current"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.LightBlue
        Me.Label7.Location = New System.Drawing.Point(13, 40)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(127, 17)
        Me.Label7.TabIndex = 10
        Me.Label7.Text = "Absolute Positioning"
        '
        'NsGroupBox2
        '
        Me.NsGroupBox2.Controls.Add(Me.trkDCSpeed)
        Me.NsGroupBox2.Controls.Add(Me.Label36)
        Me.NsGroupBox2.Controls.Add(Me.txtBack)
        Me.NsGroupBox2.Controls.Add(Me.lblContStep)
        Me.NsGroupBox2.Controls.Add(Me.chkRev)
        Me.NsGroupBox2.Controls.Add(Me.txtSpeed)
        Me.NsGroupBox2.Controls.Add(Me.chkTempComp)
        Me.NsGroupBox2.Controls.Add(Me.Label29)
        Me.NsGroupBox2.Controls.Add(Me.Label28)
        Me.NsGroupBox2.Controls.Add(Me.Label27)
        Me.NsGroupBox2.Controls.Add(Me.Label26)
        Me.NsGroupBox2.Controls.Add(Me.Label24)
        Me.NsGroupBox2.Controls.Add(Me.Label22)
        Me.NsGroupBox2.Controls.Add(Me.Label21)
        Me.NsGroupBox2.Controls.Add(Me.Label20)
        Me.NsGroupBox2.Controls.Add(Me.Label19)
        Me.NsGroupBox2.Controls.Add(Me.Label17)
        Me.NsGroupBox2.Controls.Add(Me.Label15)
        Me.NsGroupBox2.Controls.Add(Me.lblSpeedHead)
        Me.NsGroupBox2.Controls.Add(Me.trkSpeed)
        Me.NsGroupBox2.Controls.Add(Me.txtSteps)
        Me.NsGroupBox2.Controls.Add(Me.rdoSteps)
        Me.NsGroupBox2.Controls.Add(Me.rdoCont)
        Me.NsGroupBox2.Controls.Add(Me.btnFocusOut)
        Me.NsGroupBox2.Controls.Add(Me.btnFocusIn)
        Me.NsGroupBox2.DrawSeperator = True
        Me.NsGroupBox2.Location = New System.Drawing.Point(6, 64)
        Me.NsGroupBox2.Name = "NsGroupBox2"
        Me.NsGroupBox2.Size = New System.Drawing.Size(336, 303)
        Me.NsGroupBox2.SubTitle = ""
        Me.NsGroupBox2.TabIndex = 9
        Me.NsGroupBox2.Text = "NsGroupBox2"
        Me.NsGroupBox2.Title = "Focus Control"
        '
        'trkDCSpeed
        '
        Me.trkDCSpeed.Location = New System.Drawing.Point(15, 203)
        Me.trkDCSpeed.Maximum = 100
        Me.trkDCSpeed.Minimum = 0
        Me.trkDCSpeed.Name = "trkDCSpeed"
        Me.trkDCSpeed.Size = New System.Drawing.Size(279, 23)
        Me.trkDCSpeed.TabIndex = 35
        Me.trkDCSpeed.Text = "NsTrackBar1"
        Me.trkDCSpeed.Value = 0
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.ForeColor = System.Drawing.Color.White
        Me.Label36.Location = New System.Drawing.Point(189, 142)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(73, 21)
        Me.Label36.TabIndex = 34
        Me.Label36.Text = "Backlash:"
        '
        'txtBack
        '
        Me.txtBack.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtBack.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "backlash", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.txtBack.Location = New System.Drawing.Point(264, 142)
        Me.txtBack.MaxLength = 32767
        Me.txtBack.Multiline = False
        Me.txtBack.Name = "txtBack"
        Me.txtBack.ReadOnly = False
        Me.txtBack.Size = New System.Drawing.Size(26, 23)
        Me.txtBack.TabIndex = 33
        Me.txtBack.Text = My.MySettings.Default.backlash
        Me.txtBack.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.txtBack.UseSystemPasswordChar = False
        '
        'lblContStep
        '
        Me.lblContStep.AutoSize = True
        Me.lblContStep.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "ContStep", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.lblContStep.ForeColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.lblContStep.Location = New System.Drawing.Point(151, 137)
        Me.lblContStep.Name = "lblContStep"
        Me.lblContStep.Size = New System.Drawing.Size(19, 21)
        Me.lblContStep.TabIndex = 32
        Me.lblContStep.Text = My.MySettings.Default.ContStep
        '
        'chkRev
        '
        Me.chkRev.Checked = My.MySettings.Default.Reverse
        Me.chkRev.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "Reverse", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.chkRev.Location = New System.Drawing.Point(170, 113)
        Me.chkRev.Name = "chkRev"
        Me.chkRev.Size = New System.Drawing.Size(89, 23)
        Me.chkRev.TabIndex = 31
        Me.chkRev.Text = "Reverse"
        '
        'txtSpeed
        '
        Me.txtSpeed.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtSpeed.Location = New System.Drawing.Point(233, 172)
        Me.txtSpeed.MaxLength = 32767
        Me.txtSpeed.Multiline = False
        Me.txtSpeed.Name = "txtSpeed"
        Me.txtSpeed.ReadOnly = False
        Me.txtSpeed.Size = New System.Drawing.Size(75, 23)
        Me.txtSpeed.TabIndex = 30
        Me.txtSpeed.Text = "Speed"
        Me.txtSpeed.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.txtSpeed.UseSystemPasswordChar = False
        '
        'chkTempComp
        '
        Me.chkTempComp.Checked = False
        Me.chkTempComp.Location = New System.Drawing.Point(15, 259)
        Me.chkTempComp.Name = "chkTempComp"
        Me.chkTempComp.Size = New System.Drawing.Size(279, 23)
        Me.chkTempComp.TabIndex = 29
        Me.chkTempComp.Text = "Enable Temperature Compensation"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.ForeColor = System.Drawing.Color.White
        Me.Label29.Location = New System.Drawing.Point(284, 230)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(11, 17)
        Me.Label29.TabIndex = 23
        Me.Label29.Text = "'"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.ForeColor = System.Drawing.Color.White
        Me.Label28.Location = New System.Drawing.Point(257, 230)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(11, 17)
        Me.Label28.TabIndex = 22
        Me.Label28.Text = "'"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.ForeColor = System.Drawing.Color.White
        Me.Label27.Location = New System.Drawing.Point(203, 230)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(11, 17)
        Me.Label27.TabIndex = 21
        Me.Label27.Text = "'"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.ForeColor = System.Drawing.Color.White
        Me.Label26.Location = New System.Drawing.Point(176, 230)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(11, 17)
        Me.Label26.TabIndex = 20
        Me.Label26.Text = "'"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.ForeColor = System.Drawing.Color.White
        Me.Label24.Location = New System.Drawing.Point(149, 230)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(11, 17)
        Me.Label24.TabIndex = 19
        Me.Label24.Text = "'"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.ForeColor = System.Drawing.Color.White
        Me.Label22.Location = New System.Drawing.Point(122, 230)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(11, 17)
        Me.Label22.TabIndex = 18
        Me.Label22.Text = "'"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.ForeColor = System.Drawing.Color.White
        Me.Label21.Location = New System.Drawing.Point(95, 230)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(11, 17)
        Me.Label21.TabIndex = 17
        Me.Label21.Text = "'"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.Color.White
        Me.Label20.Location = New System.Drawing.Point(68, 230)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(11, 17)
        Me.Label20.TabIndex = 16
        Me.Label20.Text = "'"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.White
        Me.Label19.Location = New System.Drawing.Point(41, 230)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(11, 17)
        Me.Label19.TabIndex = 15
        Me.Label19.Text = "'"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.White
        Me.Label17.Location = New System.Drawing.Point(230, 230)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(11, 17)
        Me.Label17.TabIndex = 14
        Me.Label17.Text = "'"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.White
        Me.Label15.Location = New System.Drawing.Point(14, 230)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(11, 17)
        Me.Label15.TabIndex = 13
        Me.Label15.Text = "'"
        '
        'lblSpeedHead
        '
        Me.lblSpeedHead.AutoSize = True
        Me.lblSpeedHead.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSpeedHead.ForeColor = System.Drawing.Color.LightBlue
        Me.lblSpeedHead.Location = New System.Drawing.Point(14, 181)
        Me.lblSpeedHead.Name = "lblSpeedHead"
        Me.lblSpeedHead.Size = New System.Drawing.Size(132, 17)
        Me.lblSpeedHead.TabIndex = 9
        Me.lblSpeedHead.Text = "Focus Speed Stepper"
        '
        'trkSpeed
        '
        Me.trkSpeed.Location = New System.Drawing.Point(15, 204)
        Me.trkSpeed.Maximum = 100
        Me.trkSpeed.Minimum = 0
        Me.trkSpeed.Name = "trkSpeed"
        Me.trkSpeed.Size = New System.Drawing.Size(279, 23)
        Me.trkSpeed.TabIndex = 5
        Me.trkSpeed.Text = "NsTrackBar1"
        Me.trkSpeed.Value = 0
        '
        'txtSteps
        '
        Me.txtSteps.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtSteps.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSteps.Location = New System.Drawing.Point(91, 133)
        Me.txtSteps.MaxLength = 32767
        Me.txtSteps.Multiline = False
        Me.txtSteps.Name = "txtSteps"
        Me.txtSteps.ReadOnly = False
        Me.txtSteps.Size = New System.Drawing.Size(35, 37)
        Me.txtSteps.TabIndex = 4
        Me.txtSteps.Text = "50"
        Me.txtSteps.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.txtSteps.UseSystemPasswordChar = False
        '
        'rdoSteps
        '
        Me.rdoSteps.Checked = False
        Me.rdoSteps.Location = New System.Drawing.Point(15, 142)
        Me.rdoSteps.Name = "rdoSteps"
        Me.rdoSteps.Size = New System.Drawing.Size(148, 23)
        Me.rdoSteps.TabIndex = 3
        Me.rdoSteps.Text = "Steps"
        '
        'rdoCont
        '
        Me.rdoCont.Checked = False
        Me.rdoCont.Location = New System.Drawing.Point(15, 113)
        Me.rdoCont.Name = "rdoCont"
        Me.rdoCont.Size = New System.Drawing.Size(148, 23)
        Me.rdoCont.TabIndex = 2
        Me.rdoCont.Text = "Continuous"
        '
        'btnFocusOut
        '
        Me.btnFocusOut.Location = New System.Drawing.Point(169, 41)
        Me.btnFocusOut.Name = "btnFocusOut"
        Me.btnFocusOut.Size = New System.Drawing.Size(148, 62)
        Me.btnFocusOut.TabIndex = 1
        Me.btnFocusOut.Text = "Focus Out"
        '
        'btnFocusIn
        '
        Me.btnFocusIn.Location = New System.Drawing.Point(15, 41)
        Me.btnFocusIn.Name = "btnFocusIn"
        Me.btnFocusIn.Size = New System.Drawing.Size(148, 62)
        Me.btnFocusIn.TabIndex = 0
        Me.btnFocusIn.Text = "Focus In"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(6, 18)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(152, 30)
        Me.Label2.TabIndex = 8
        Me.Label2.Text = "Enabled Mode:"
        '
        'TabPage5
        '
        Me.TabPage5.BackColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.TabPage5.Controls.Add(Me.NsGroupBox7)
        Me.TabPage5.Controls.Add(Me.NsGroupBox4)
        Me.TabPage5.Controls.Add(Me.NsGroupBox6)
        Me.TabPage5.Controls.Add(Me.NsGroupBox1)
        Me.TabPage5.Controls.Add(Me.NsGroupBox5)
        Me.TabPage5.Location = New System.Drawing.Point(4, 4)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Size = New System.Drawing.Size(614, 385)
        Me.TabPage5.TabIndex = 4
        Me.TabPage5.Text = "Settings"
        '
        'NsGroupBox7
        '
        Me.NsGroupBox7.Controls.Add(Me.swi_AOT)
        Me.NsGroupBox7.DrawSeperator = False
        Me.NsGroupBox7.Location = New System.Drawing.Point(165, 260)
        Me.NsGroupBox7.Name = "NsGroupBox7"
        Me.NsGroupBox7.Size = New System.Drawing.Size(153, 61)
        Me.NsGroupBox7.SubTitle = ""
        Me.NsGroupBox7.TabIndex = 6
        Me.NsGroupBox7.TabStop = False
        Me.NsGroupBox7.Text = "NsGroupBox7"
        Me.NsGroupBox7.Title = "Always On Top"
        '
        'swi_AOT
        '
        Me.swi_AOT.Checked = My.MySettings.Default.AlwaysOnTop
        Me.swi_AOT.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "AlwaysOnTop", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.swi_AOT.Location = New System.Drawing.Point(49, 29)
        Me.swi_AOT.MaximumSize = New System.Drawing.Size(56, 24)
        Me.swi_AOT.MinimumSize = New System.Drawing.Size(56, 24)
        Me.swi_AOT.Name = "swi_AOT"
        Me.swi_AOT.Size = New System.Drawing.Size(56, 24)
        Me.swi_AOT.TabIndex = 0
        '
        'NsGroupBox4
        '
        Me.NsGroupBox4.Controls.Add(Me.btn_ascom_reset)
        Me.NsGroupBox4.DrawSeperator = False
        Me.NsGroupBox4.Location = New System.Drawing.Point(3, 260)
        Me.NsGroupBox4.Name = "NsGroupBox4"
        Me.NsGroupBox4.Size = New System.Drawing.Size(153, 61)
        Me.NsGroupBox4.SubTitle = ""
        Me.NsGroupBox4.TabIndex = 5
        Me.NsGroupBox4.TabStop = False
        Me.NsGroupBox4.Text = "NsGroupBox4"
        Me.NsGroupBox4.Title = "ASCOM Reset"
        '
        'btn_ascom_reset
        '
        Me.btn_ascom_reset.Location = New System.Drawing.Point(15, 34)
        Me.btn_ascom_reset.Name = "btn_ascom_reset"
        Me.btn_ascom_reset.Size = New System.Drawing.Size(120, 19)
        Me.btn_ascom_reset.TabIndex = 0
        Me.btn_ascom_reset.Text = "ASCOM Reset"
        '
        'NsGroupBox6
        '
        Me.NsGroupBox6.Controls.Add(Me.txtDewName3)
        Me.NsGroupBox6.Controls.Add(Me.txtDewName2)
        Me.NsGroupBox6.Controls.Add(Me.txtDewName1)
        Me.NsGroupBox6.DrawSeperator = True
        Me.NsGroupBox6.Location = New System.Drawing.Point(184, 3)
        Me.NsGroupBox6.Name = "NsGroupBox6"
        Me.NsGroupBox6.Size = New System.Drawing.Size(175, 143)
        Me.NsGroupBox6.SubTitle = ""
        Me.NsGroupBox6.TabIndex = 4
        Me.NsGroupBox6.Text = "Power Port Naming"
        Me.NsGroupBox6.Title = "Dew Port Naming"
        '
        'txtDewName3
        '
        Me.txtDewName3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtDewName3.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "Dew3Name", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.txtDewName3.Location = New System.Drawing.Point(14, 110)
        Me.txtDewName3.MaxLength = 32767
        Me.txtDewName3.Multiline = False
        Me.txtDewName3.Name = "txtDewName3"
        Me.txtDewName3.ReadOnly = False
        Me.txtDewName3.Size = New System.Drawing.Size(141, 23)
        Me.txtDewName3.TabIndex = 2
        Me.txtDewName3.Text = My.MySettings.Default.Dew3Name
        Me.txtDewName3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtDewName3.UseSystemPasswordChar = False
        '
        'txtDewName2
        '
        Me.txtDewName2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtDewName2.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "Dew2Name", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.txtDewName2.Location = New System.Drawing.Point(14, 72)
        Me.txtDewName2.MaxLength = 32767
        Me.txtDewName2.Multiline = False
        Me.txtDewName2.Name = "txtDewName2"
        Me.txtDewName2.ReadOnly = False
        Me.txtDewName2.Size = New System.Drawing.Size(141, 23)
        Me.txtDewName2.TabIndex = 1
        Me.txtDewName2.Text = My.MySettings.Default.Dew2Name
        Me.txtDewName2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtDewName2.UseSystemPasswordChar = False
        '
        'txtDewName1
        '
        Me.txtDewName1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtDewName1.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "Dew1Name", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.txtDewName1.Location = New System.Drawing.Point(14, 36)
        Me.txtDewName1.MaxLength = 32767
        Me.txtDewName1.Multiline = False
        Me.txtDewName1.Name = "txtDewName1"
        Me.txtDewName1.ReadOnly = False
        Me.txtDewName1.Size = New System.Drawing.Size(141, 23)
        Me.txtDewName1.TabIndex = 0
        Me.txtDewName1.Text = My.MySettings.Default.Dew1Name
        Me.txtDewName1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtDewName1.UseSystemPasswordChar = False
        '
        'NsGroupBox1
        '
        Me.NsGroupBox1.Controls.Add(Me.lblUnit)
        Me.NsGroupBox1.Controls.Add(Me.Label37)
        Me.NsGroupBox1.Controls.Add(Me.lblSlope)
        Me.NsGroupBox1.Controls.Add(Me.Label35)
        Me.NsGroupBox1.Controls.Add(Me.btnTrain)
        Me.NsGroupBox1.Controls.Add(Me.rdoDegF)
        Me.NsGroupBox1.Controls.Add(Me.rdoDegC)
        Me.NsGroupBox1.DrawSeperator = True
        Me.NsGroupBox1.Location = New System.Drawing.Point(3, 152)
        Me.NsGroupBox1.Name = "NsGroupBox1"
        Me.NsGroupBox1.Size = New System.Drawing.Size(532, 102)
        Me.NsGroupBox1.SubTitle = ""
        Me.NsGroupBox1.TabIndex = 1
        Me.NsGroupBox1.Text = "NsGroupBox1"
        Me.NsGroupBox1.Title = "Temperature Units/Training"
        '
        'lblUnit
        '
        Me.lblUnit.AutoSize = True
        Me.lblUnit.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "TempUnit", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.lblUnit.ForeColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.lblUnit.Location = New System.Drawing.Point(82, 55)
        Me.lblUnit.Name = "lblUnit"
        Me.lblUnit.Size = New System.Drawing.Size(20, 21)
        Me.lblUnit.TabIndex = 8
        Me.lblUnit.Text = My.MySettings.Default.TempUnit
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.ForeColor = System.Drawing.Color.White
        Me.Label37.Location = New System.Drawing.Point(452, 60)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(58, 13)
        Me.Label37.TabIndex = 7
        Me.Label37.Text = "steps/deg"
        '
        'lblSlope
        '
        Me.lblSlope.AutoSize = True
        Me.lblSlope.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSlope.ForeColor = System.Drawing.Color.White
        Me.lblSlope.Location = New System.Drawing.Point(422, 55)
        Me.lblSlope.Name = "lblSlope"
        Me.lblSlope.Size = New System.Drawing.Size(28, 21)
        Me.lblSlope.TabIndex = 6
        Me.lblSlope.Text = "00"
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.ForeColor = System.Drawing.Color.White
        Me.Label35.Location = New System.Drawing.Point(364, 55)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(52, 21)
        Me.Label35.TabIndex = 5
        Me.Label35.Text = "Slope:"
        '
        'btnTrain
        '
        Me.btnTrain.Location = New System.Drawing.Point(153, 55)
        Me.btnTrain.Name = "btnTrain"
        Me.btnTrain.Size = New System.Drawing.Size(162, 23)
        Me.btnTrain.TabIndex = 3
        Me.btnTrain.Text = "Temp Comp Training"
        '
        'rdoDegF
        '
        Me.rdoDegF.Checked = False
        Me.rdoDegF.Location = New System.Drawing.Point(15, 69)
        Me.rdoDegF.Name = "rdoDegF"
        Me.rdoDegF.Size = New System.Drawing.Size(75, 23)
        Me.rdoDegF.TabIndex = 1
        Me.rdoDegF.Text = "Deg F"
        '
        'rdoDegC
        '
        Me.rdoDegC.Checked = True
        Me.rdoDegC.Location = New System.Drawing.Point(15, 42)
        Me.rdoDegC.Name = "rdoDegC"
        Me.rdoDegC.Size = New System.Drawing.Size(75, 23)
        Me.rdoDegC.TabIndex = 0
        Me.rdoDegC.Text = "Deg C"
        '
        'NsGroupBox5
        '
        Me.NsGroupBox5.Controls.Add(Me.txtPort4)
        Me.NsGroupBox5.Controls.Add(Me.txtPort3)
        Me.NsGroupBox5.Controls.Add(Me.txtPort2)
        Me.NsGroupBox5.Controls.Add(Me.txtPort1)
        Me.NsGroupBox5.DrawSeperator = True
        Me.NsGroupBox5.Location = New System.Drawing.Point(3, 3)
        Me.NsGroupBox5.Name = "NsGroupBox5"
        Me.NsGroupBox5.Size = New System.Drawing.Size(175, 143)
        Me.NsGroupBox5.SubTitle = ""
        Me.NsGroupBox5.TabIndex = 0
        Me.NsGroupBox5.Text = "Power Port Naming"
        Me.NsGroupBox5.Title = "Power Port Naming"
        '
        'txtPort4
        '
        Me.txtPort4.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtPort4.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "Port4Name", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.txtPort4.Location = New System.Drawing.Point(3, 117)
        Me.txtPort4.MaxLength = 32767
        Me.txtPort4.Multiline = False
        Me.txtPort4.Name = "txtPort4"
        Me.txtPort4.ReadOnly = False
        Me.txtPort4.Size = New System.Drawing.Size(141, 23)
        Me.txtPort4.TabIndex = 3
        Me.txtPort4.Text = My.MySettings.Default.Port4Name
        Me.txtPort4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtPort4.UseSystemPasswordChar = False
        '
        'txtPort3
        '
        Me.txtPort3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtPort3.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "Port3Name", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.txtPort3.Location = New System.Drawing.Point(3, 92)
        Me.txtPort3.MaxLength = 32767
        Me.txtPort3.Multiline = False
        Me.txtPort3.Name = "txtPort3"
        Me.txtPort3.ReadOnly = False
        Me.txtPort3.Size = New System.Drawing.Size(141, 23)
        Me.txtPort3.TabIndex = 2
        Me.txtPort3.Text = My.MySettings.Default.Port3Name
        Me.txtPort3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtPort3.UseSystemPasswordChar = False
        '
        'txtPort2
        '
        Me.txtPort2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtPort2.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "Port2Name", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.txtPort2.Location = New System.Drawing.Point(4, 65)
        Me.txtPort2.MaxLength = 32767
        Me.txtPort2.Multiline = False
        Me.txtPort2.Name = "txtPort2"
        Me.txtPort2.ReadOnly = False
        Me.txtPort2.Size = New System.Drawing.Size(141, 23)
        Me.txtPort2.TabIndex = 1
        Me.txtPort2.Text = My.MySettings.Default.Port2Name
        Me.txtPort2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtPort2.UseSystemPasswordChar = False
        '
        'txtPort1
        '
        Me.txtPort1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtPort1.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "Port1Name", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.txtPort1.Location = New System.Drawing.Point(4, 40)
        Me.txtPort1.MaxLength = 32767
        Me.txtPort1.Multiline = False
        Me.txtPort1.Name = "txtPort1"
        Me.txtPort1.ReadOnly = False
        Me.txtPort1.Size = New System.Drawing.Size(141, 23)
        Me.txtPort1.TabIndex = 0
        Me.txtPort1.Text = My.MySettings.Default.Port1Name
        Me.txtPort1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtPort1.UseSystemPasswordChar = False
        '
        'TabPage6
        '
        Me.TabPage6.BackColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.TabPage6.Controls.Add(Me.Label40)
        Me.TabPage6.Controls.Add(Me.Label38)
        Me.TabPage6.Controls.Add(Me.Label6)
        Me.TabPage6.Controls.Add(Me.Label33)
        Me.TabPage6.Controls.Add(Me.lblSoftRev)
        Me.TabPage6.Controls.Add(Me.Label34)
        Me.TabPage6.Controls.Add(Me.lblFirmRev)
        Me.TabPage6.Controls.Add(Me.Label32)
        Me.TabPage6.Controls.Add(Me.Label31)
        Me.TabPage6.Controls.Add(Me.PictureBox1)
        Me.TabPage6.Controls.Add(Me.ShapeContainer5)
        Me.TabPage6.Location = New System.Drawing.Point(4, 4)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Size = New System.Drawing.Size(614, 385)
        Me.TabPage6.TabIndex = 5
        Me.TabPage6.Text = "About"
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label40.ForeColor = System.Drawing.Color.White
        Me.Label40.Location = New System.Drawing.Point(514, 210)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(59, 21)
        Me.Label40.TabIndex = 21
        Me.Label40.Text = "Switch:"
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.ForeColor = System.Drawing.Color.White
        Me.Label38.Location = New System.Drawing.Point(431, 210)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(67, 21)
        Me.Label38.TabIndex = 19
        Me.Label38.Text = "Focuser:"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.White
        Me.Label6.Location = New System.Drawing.Point(228, 210)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(197, 21)
        Me.Label6.TabIndex = 18
        Me.Label6.Text = "ASCOM Connection Status:"
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Font = New System.Drawing.Font("Segoe UI", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.ForeColor = System.Drawing.Color.White
        Me.Label33.Location = New System.Drawing.Point(174, 156)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(267, 30)
        Me.Label33.TabIndex = 17
        Me.Label33.Text = "http://www.vendor.example"
        '
        'lblSoftRev
        '
        Me.lblSoftRev.AutoSize = True
        Me.lblSoftRev.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSoftRev.ForeColor = System.Drawing.Color.White
        Me.lblSoftRev.Location = New System.Drawing.Point(128, 231)
        Me.lblSoftRev.Name = "lblSoftRev"
        Me.lblSoftRev.Size = New System.Drawing.Size(43, 21)
        Me.lblSoftRev.TabIndex = 16
        Me.lblSoftRev.Text = "4.5.6"
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.ForeColor = System.Drawing.Color.White
        Me.Label34.Location = New System.Drawing.Point(17, 231)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(105, 21)
        Me.Label34.TabIndex = 15
        Me.Label34.Text = "Software Rev:"
        '
        'lblFirmRev
        '
        Me.lblFirmRev.AutoSize = True
        Me.lblFirmRev.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFirmRev.ForeColor = System.Drawing.Color.White
        Me.lblFirmRev.Location = New System.Drawing.Point(128, 210)
        Me.lblFirmRev.Name = "lblFirmRev"
        Me.lblFirmRev.Size = New System.Drawing.Size(43, 21)
        Me.lblFirmRev.TabIndex = 14
        Me.lblFirmRev.Text = "0.0.0"
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.ForeColor = System.Drawing.Color.White
        Me.Label32.Location = New System.Drawing.Point(13, 210)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(109, 21)
        Me.Label32.TabIndex = 13
        Me.Label32.Text = "Firmware Rev:"
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Font = New System.Drawing.Font("Segoe UI", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.ForeColor = System.Drawing.Color.White
        Me.Label31.Location = New System.Drawing.Point(183, 126)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(249, 30)
        Me.Label31.TabIndex = 12
        Me.Label31.Text = "support@vendor.example"
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = My.Resources.Resources.hta_logo11
        Me.PictureBox1.Location = New System.Drawing.Point(7, 9)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(599, 114)
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = False
        '
        'ShapeContainer5
        '
        Me.ShapeContainer5.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer5.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer5.Name = "ShapeContainer5"
        Me.ShapeContainer5.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.ovl_ascom_switch, Me.ovl_asc_stepper})
        Me.ShapeContainer5.Size = New System.Drawing.Size(614, 385)
        Me.ShapeContainer5.TabIndex = 22
        Me.ShapeContainer5.TabStop = False
        '
        'ovl_ascom_switch
        '
        Me.ovl_ascom_switch.BackColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.ovl_ascom_switch.BorderColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.ovl_ascom_switch.FillColor = System.Drawing.Color.Green
        Me.ovl_ascom_switch.FillStyle = Microsoft.VisualBasic.PowerPacks.FillStyle.Solid
        Me.ovl_ascom_switch.Location = New System.Drawing.Point(526, 235)
        Me.ovl_ascom_switch.Name = "ovl_ascom_switch"
        Me.ovl_ascom_switch.Size = New System.Drawing.Size(30, 30)
        '
        'ovl_asc_stepper
        '
        Me.ovl_asc_stepper.BackColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.ovl_asc_stepper.BorderColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.ovl_asc_stepper.FillColor = System.Drawing.Color.Green
        Me.ovl_asc_stepper.FillStyle = Microsoft.VisualBasic.PowerPacks.FillStyle.Solid
        Me.ovl_asc_stepper.Location = New System.Drawing.Point(447, 237)
        Me.ovl_asc_stepper.Name = "ovl_asc_stepper"
        Me.ovl_asc_stepper.Size = New System.Drawing.Size(30, 30)
        '
        'NsControlButton3
        '
        Me.NsControlButton3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.NsControlButton3.ControlButton = Mount_Hub_Pro_V4.NSControlButton.Button.Minimize
        Me.NsControlButton3.Location = New System.Drawing.Point(710, 4)
        Me.NsControlButton3.Margin = New System.Windows.Forms.Padding(0)
        Me.NsControlButton3.MaximumSize = New System.Drawing.Size(18, 20)
        Me.NsControlButton3.MinimumSize = New System.Drawing.Size(18, 20)
        Me.NsControlButton3.Name = "NsControlButton3"
        Me.NsControlButton3.Size = New System.Drawing.Size(18, 20)
        Me.NsControlButton3.TabIndex = 2
        Me.NsControlButton3.Text = "NsControlButton3"
        '
        'NsControlButton1
        '
        Me.NsControlButton1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.NsControlButton1.ControlButton = Mount_Hub_Pro_V4.NSControlButton.Button.Close
        Me.NsControlButton1.Location = New System.Drawing.Point(726, 5)
        Me.NsControlButton1.Margin = New System.Windows.Forms.Padding(0)
        Me.NsControlButton1.MaximumSize = New System.Drawing.Size(18, 20)
        Me.NsControlButton1.MinimumSize = New System.Drawing.Size(18, 20)
        Me.NsControlButton1.Name = "NsControlButton1"
        Me.NsControlButton1.Size = New System.Drawing.Size(18, 20)
        Me.NsControlButton1.TabIndex = 0
        Me.NsControlButton1.Text = "NsControlButton1"
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(753, 466)
        Me.Controls.Add(Me.frmMain)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Form1"
        Me.Text = "Mount Hub Pro V4"
        Me.frmMain.ResumeLayout(False)
        Me.frmMain.PerformLayout()
        Me.NsTabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.grpPwr4.ResumeLayout(False)
        Me.grpPwr4.PerformLayout()
        Me.grpPwr3.ResumeLayout(False)
        Me.grpPwr3.PerformLayout()
        Me.grpPwr2.ResumeLayout(False)
        Me.grpPwr2.PerformLayout()
        Me.grpPwr1.ResumeLayout(False)
        Me.grpPwr1.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.grpDew3.ResumeLayout(False)
        Me.grpDew3.PerformLayout()
        Me.grpDew2.ResumeLayout(False)
        Me.grpDew2.PerformLayout()
        Me.grpDew1.ResumeLayout(False)
        Me.grpDew1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.NsGroupBox3.ResumeLayout(False)
        Me.NsGroupBox3.PerformLayout()
        Me.NsGroupBox2.ResumeLayout(False)
        Me.NsGroupBox2.PerformLayout()
        Me.TabPage5.ResumeLayout(False)
        Me.NsGroupBox7.ResumeLayout(False)
        Me.NsGroupBox4.ResumeLayout(False)
        Me.NsGroupBox6.ResumeLayout(False)
        Me.NsGroupBox1.ResumeLayout(False)
        Me.NsGroupBox1.PerformLayout()
        Me.NsGroupBox5.ResumeLayout(False)
        Me.TabPage6.ResumeLayout(False)
        Me.TabPage6.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
