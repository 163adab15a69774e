Partial Class frmMain
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.fraModes = New System.Windows.Forms.GroupBox
        Me.lblDLstatus = New System.Windows.Forms.Label
        Me.ssbProgBar = New System.Windows.Forms.ProgressBar
        Me.tabMain = New System.Windows.Forms.TabControl
        Me.tpgAccuStep = New System.Windows.Forms.TabPage
        Me.TabAccuStep = New System.Windows.Forms.TabControl
        Me.TabAccuSETUP = New System.Windows.Forms.TabPage
        Me.fraConfig1 = New System.Windows.Forms.GroupBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtBV = New System.Windows.Forms.TextBox
        Me.txtFX = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.nupdnFX = New System.Windows.Forms.NumericUpDown
        Me.txtAV = New System.Windows.Forms.TextBox
        Me.Label20 = New System.Windows.Forms.Label
        Me.cmdSC1 = New System.Windows.Forms.Button
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtAS = New System.Windows.Forms.TextBox
        Me.nupdnEL = New System.Windows.Forms.NumericUpDown
        Me.nupdnAS = New System.Windows.Forms.NumericUpDown
        Me.txtEL = New System.Windows.Forms.TextBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.TabAccuOperation = New System.Windows.Forms.TabPage
        Me.nupdnSS = New System.Windows.Forms.NumericUpDown
        Me.txtSS = New System.Windows.Forms.TextBox
        Me.lblSS = New System.Windows.Forms.Label
        Me.fraTorque = New System.Windows.Forms.GroupBox
        Me.nupdnTQ = New System.Windows.Forms.NumericUpDown
        Me.txtTQ = New System.Windows.Forms.TextBox
        Me.Label69 = New System.Windows.Forms.Label
        Me.txtT = New System.Windows.Forms.TextBox
        Me.Label70 = New System.Windows.Forms.Label
        Me.chkMU = New System.Windows.Forms.CheckBox
        Me.cmdCF = New System.Windows.Forms.Button
        Me.nupdnMF = New System.Windows.Forms.NumericUpDown
        Me.txtMF = New System.Windows.Forms.TextBox
        Me.lblMF = New System.Windows.Forms.Label
        Me.nupdnMU = New System.Windows.Forms.NumericUpDown
        Me.txtMU = New System.Windows.Forms.TextBox
        Me.lblMU = New System.Windows.Forms.Label
        Me.nupdnLT = New System.Windows.Forms.NumericUpDown
        Me.txtLT = New System.Windows.Forms.TextBox
        Me.Label31 = New System.Windows.Forms.Label
        Me.lblCF = New System.Windows.Forms.Label
        Me.txtLR = New System.Windows.Forms.TextBox
        Me.Label29 = New System.Windows.Forms.Label
        Me.nupdnLG = New System.Windows.Forms.NumericUpDown
        Me.txtLG = New System.Windows.Forms.TextBox
        Me.Label28 = New System.Windows.Forms.Label
        Me.nupdnLD = New System.Windows.Forms.NumericUpDown
        Me.txtLD = New System.Windows.Forms.TextBox
        Me.Label27 = New System.Windows.Forms.Label
        Me.txtLL = New System.Windows.Forms.TextBox
        Me.Label26 = New System.Windows.Forms.Label
        Me.nupdnCB = New System.Windows.Forms.NumericUpDown
        Me.txtCB = New System.Windows.Forms.TextBox
        Me.Label25 = New System.Windows.Forms.Label
        Me.TabAccuSTATUS = New System.Windows.Forms.TabPage
        Me.Label34 = New System.Windows.Forms.Label
        Me.chkST128 = New System.Windows.Forms.CheckBox
        Me.chkST64 = New System.Windows.Forms.CheckBox
        Me.chkST32 = New System.Windows.Forms.CheckBox
        Me.chkST16 = New System.Windows.Forms.CheckBox
        Me.chkST8 = New System.Windows.Forms.CheckBox
        Me.chkST4 = New System.Windows.Forms.CheckBox
        Me.chkST2 = New System.Windows.Forms.CheckBox
        Me.chkST1 = New System.Windows.Forms.CheckBox
        Me.txtST = New System.Windows.Forms.TextBox
        Me.Label24 = New System.Windows.Forms.Label
        Me.TabAccuCAL = New System.Windows.Forms.TabPage
        Me.Label30 = New System.Windows.Forms.Label
        Me.TabConfigIO = New System.Windows.Forms.TabControl
        Me.tpgInputs = New System.Windows.Forms.TabPage
        Me.txtI6 = New System.Windows.Forms.TextBox
        Me.Label46 = New System.Windows.Forms.Label
        Me.txtI5 = New System.Windows.Forms.TextBox
        Me.Label45 = New System.Windows.Forms.Label
        Me.txtI4 = New System.Windows.Forms.TextBox
        Me.Label44 = New System.Windows.Forms.Label
        Me.txtI3 = New System.Windows.Forms.TextBox
        Me.Label33 = New System.Windows.Forms.Label
        Me.txtI2 = New System.Windows.Forms.TextBox
        Me.Label32 = New System.Windows.Forms.Label
        Me.txtI1 = New System.Windows.Forms.TextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.tpgOutputs = New System.Windows.Forms.TabPage
        Me.txtO2 = New System.Windows.Forms.TextBox
        Me.Label67 = New System.Windows.Forms.Label
        Me.txtO1 = New System.Windows.Forms.TextBox
        Me.Label68 = New System.Windows.Forms.Label
        Me.cmdSC0 = New System.Windows.Forms.Button
        Me.fraCAL = New System.Windows.Forms.GroupBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.txtCA2 = New System.Windows.Forms.TextBox
        Me.nupdnCA2 = New System.Windows.Forms.NumericUpDown
        Me.Label21 = New System.Windows.Forms.Label
        Me.txtCA = New System.Windows.Forms.TextBox
        Me.nupdnCT = New System.Windows.Forms.NumericUpDown
        Me.nupdnCA = New System.Windows.Forms.NumericUpDown
        Me.txtCT = New System.Windows.Forms.TextBox
        Me.Label22 = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.txtCC = New System.Windows.Forms.TextBox
        Me.nupdnCC = New System.Windows.Forms.NumericUpDown
        Me.tpgAnalog = New System.Windows.Forms.TabPage
        Me.fraAI = New System.Windows.Forms.GroupBox
        Me.txtAI = New System.Windows.Forms.TextBox
        Me.fraAnaCts = New System.Windows.Forms.GroupBox
        Me.Label35 = New System.Windows.Forms.Label
        Me.txtAF = New System.Windows.Forms.TextBox
        Me.nupdnAF = New System.Windows.Forms.NumericUpDown
        Me.nupdnAA = New System.Windows.Forms.NumericUpDown
        Me.txtAC = New System.Windows.Forms.TextBox
        Me.Label38 = New System.Windows.Forms.Label
        Me.Label36 = New System.Windows.Forms.Label
        Me.txtAA = New System.Windows.Forms.TextBox
        Me.nupdnAC = New System.Windows.Forms.NumericUpDown
        Me.nupdnAD = New System.Windows.Forms.NumericUpDown
        Me.txtAD = New System.Windows.Forms.TextBox
        Me.Label37 = New System.Windows.Forms.Label
        Me.fraSource = New System.Windows.Forms.GroupBox
        Me.radFUT2 = New System.Windows.Forms.RadioButton
        Me.RadFUT1 = New System.Windows.Forms.RadioButton
        Me.fraAM = New System.Windows.Forms.GroupBox
        Me.radAM3 = New System.Windows.Forms.RadioButton
        Me.radAM2 = New System.Windows.Forms.RadioButton
        Me.radAM1 = New System.Windows.Forms.RadioButton
        Me.radAM0 = New System.Windows.Forms.RadioButton
        Me.tpgComm = New System.Windows.Forms.TabPage
        Me.fraComm = New System.Windows.Forms.GroupBox
        Me.fraES = New System.Windows.Forms.GroupBox
        Me.radES3 = New System.Windows.Forms.RadioButton
        Me.radES2 = New System.Windows.Forms.RadioButton
        Me.radES1 = New System.Windows.Forms.RadioButton
        Me.radES0 = New System.Windows.Forms.RadioButton
        Me.nupdnBD = New System.Windows.Forms.NumericUpDown
        Me.txtBD = New System.Windows.Forms.TextBox
        Me.fraQD = New System.Windows.Forms.GroupBox
        Me.radQDdis = New System.Windows.Forms.RadioButton
        Me.radQDenb = New System.Windows.Forms.RadioButton
        Me.fraPY = New System.Windows.Forms.GroupBox
        Me.radPYdis = New System.Windows.Forms.RadioButton
        Me.radPYenb = New System.Windows.Forms.RadioButton
        Me.fraEM = New System.Windows.Forms.GroupBox
        Me.nupdnEM = New System.Windows.Forms.NumericUpDown
        Me.txtEM = New System.Windows.Forms.TextBox
        Me.fraDG = New System.Windows.Forms.GroupBox
        Me.radDGdis = New System.Windows.Forms.RadioButton
        Me.radDGenb = New System.Windows.Forms.RadioButton
        Me.fraCheckSum = New System.Windows.Forms.GroupBox
        Me.radCK2 = New System.Windows.Forms.RadioButton
        Me.radCK1 = New System.Windows.Forms.RadioButton
        Me.radCKoff = New System.Windows.Forms.RadioButton
        Me.fraContC = New System.Windows.Forms.GroupBox
        Me.radCntCaddy = New System.Windows.Forms.RadioButton
        Me.radCntCdis = New System.Windows.Forms.RadioButton
        Me.radCntCenb = New System.Windows.Forms.RadioButton
        Me.txtSerNo = New System.Windows.Forms.TextBox
        Me.txtPartNo = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.txtDN = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.tpgIO = New System.Windows.Forms.TabPage
        Me.fraCI = New System.Windows.Forms.GroupBox
        Me.chkCI2 = New System.Windows.Forms.CheckBox
        Me.chkCI1 = New System.Windows.Forms.CheckBox
        Me.fraAO = New System.Windows.Forms.GroupBox
        Me.TabAO = New System.Windows.Forms.TabControl
        Me.TabAObyte0 = New System.Windows.Forms.TabPage
        Me.chkAO1 = New System.Windows.Forms.CheckBox
        Me.chkAO2 = New System.Windows.Forms.CheckBox
        Me.chkAO4 = New System.Windows.Forms.CheckBox
        Me.chkAO8 = New System.Windows.Forms.CheckBox
        Me.chkAO128 = New System.Windows.Forms.CheckBox
        Me.chkAO16 = New System.Windows.Forms.CheckBox
        Me.chkAO32 = New System.Windows.Forms.CheckBox
        Me.chkAO64 = New System.Windows.Forms.CheckBox
        Me.TabAObyte1 = New System.Windows.Forms.TabPage
        Me.chkAO1024 = New System.Windows.Forms.CheckBox
        Me.chkAO512 = New System.Windows.Forms.CheckBox
        Me.chkAO256 = New System.Windows.Forms.CheckBox
        Me.fraFM = New System.Windows.Forms.GroupBox
        Me.nupdnFM = New System.Windows.Forms.NumericUpDown
        Me.txtFM = New System.Windows.Forms.TextBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.lblLS = New System.Windows.Forms.Label
        Me.nupdnLS = New System.Windows.Forms.NumericUpDown
        Me.fraFE = New System.Windows.Forms.GroupBox
        Me.nupdnFE = New System.Windows.Forms.NumericUpDown
        Me.txtFE = New System.Windows.Forms.TextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.txtLS = New System.Windows.Forms.TextBox
        Me.fraCM = New System.Windows.Forms.GroupBox
        Me.lblSP = New System.Windows.Forms.Label
        Me.nupdnSP = New System.Windows.Forms.NumericUpDown
        Me.txtSP = New System.Windows.Forms.TextBox
        Me.nupdnID = New System.Windows.Forms.NumericUpDown
        Me.txtID = New System.Windows.Forms.TextBox
        Me.lblID = New System.Windows.Forms.Label
        Me.lblDD = New System.Windows.Forms.Label
        Me.nupdnSD = New System.Windows.Forms.NumericUpDown
        Me.nupdnDD = New System.Windows.Forms.NumericUpDown
        Me.txtSD = New System.Windows.Forms.TextBox
        Me.nupdnCM = New System.Windows.Forms.NumericUpDown
        Me.txtDD = New System.Windows.Forms.TextBox
        Me.lblSD = New System.Windows.Forms.Label
        Me.txtCM = New System.Windows.Forms.TextBox
        Me.nupdnCW = New System.Windows.Forms.NumericUpDown
        Me.txtCW = New System.Windows.Forms.TextBox
        Me.lblCM = New System.Windows.Forms.Label
        Me.lblCW = New System.Windows.Forms.Label
        Me.tpgMotion = New System.Windows.Forms.TabPage
        Me.TabMotion = New System.Windows.Forms.TabControl
        Me.tpgMotion1 = New System.Windows.Forms.TabPage
        Me.fraHCDT = New System.Windows.Forms.GroupBox
        Me.nupdnMT = New System.Windows.Forms.NumericUpDown
        Me.txtMT = New System.Windows.Forms.TextBox
        Me.lblMT = New System.Windows.Forms.Label
        Me.nupdnHT = New System.Windows.Forms.NumericUpDown
        Me.txtHT = New System.Windows.Forms.TextBox
        Me.lblHT = New System.Windows.Forms.Label
        Me.fraDE = New System.Windows.Forms.GroupBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.radDEdis = New System.Windows.Forms.RadioButton
        Me.radDEenb = New System.Windows.Forms.RadioButton
        Me.txtDE = New System.Windows.Forms.TextBox
        Me.fraRCHC = New System.Windows.Forms.GroupBox
        Me.nupdnMSEL = New System.Windows.Forms.NumericUpDown
        Me.nupdnHC = New System.Windows.Forms.NumericUpDown
        Me.nupdnRC = New System.Windows.Forms.NumericUpDown
        Me.txtMSEL = New System.Windows.Forms.TextBox
        Me.txtHC = New System.Windows.Forms.TextBox
        Me.txtRC = New System.Windows.Forms.TextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.lblHC = New System.Windows.Forms.Label
        Me.lblRC = New System.Windows.Forms.Label
        Me.tpgMotion2 = New System.Windows.Forms.TabPage
        Me.fraMotionFlags = New System.Windows.Forms.GroupBox
        Me.txtV = New System.Windows.Forms.TextBox
        Me.Label43 = New System.Windows.Forms.Label
        Me.txtVC = New System.Windows.Forms.TextBox
        Me.Label42 = New System.Windows.Forms.Label
        Me.txtMV = New System.Windows.Forms.TextBox
        Me.Label41 = New System.Windows.Forms.Label
        Me.fraAccDecl = New System.Windows.Forms.GroupBox
        Me.cmdSL = New System.Windows.Forms.Button
        Me.txtSL = New System.Windows.Forms.TextBox
        Me.lblSL = New System.Windows.Forms.Label
        Me.nupdnVM = New System.Windows.Forms.NumericUpDown
        Me.txtVM = New System.Windows.Forms.TextBox
        Me.Label39 = New System.Windows.Forms.Label
        Me.nupdnVI = New System.Windows.Forms.NumericUpDown
        Me.txtVI = New System.Windows.Forms.TextBox
        Me.Label40 = New System.Windows.Forms.Label
        Me.nupdnD = New System.Windows.Forms.NumericUpDown
        Me.txtD = New System.Windows.Forms.TextBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.nupdnA = New System.Windows.Forms.NumericUpDown
        Me.txtA = New System.Windows.Forms.TextBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.tpgMotor = New System.Windows.Forms.TabPage
        Me.fraPW = New System.Windows.Forms.GroupBox
        Me.Label73 = New System.Windows.Forms.Label
        Me.Label72 = New System.Windows.Forms.Label
        Me.Label71 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.txtPWM4 = New System.Windows.Forms.TextBox
        Me.txtPWM3 = New System.Windows.Forms.TextBox
        Me.txtPWM2 = New System.Windows.Forms.TextBox
        Me.txtPWM1 = New System.Windows.Forms.TextBox
        Me.tpgDefaults = New System.Windows.Forms.TabPage
        Me.fraRestore = New System.Windows.Forms.GroupBox
        Me.cmdFindCom = New System.Windows.Forms.Button
        Me.radRestoPrev = New System.Windows.Forms.RadioButton
        Me.radRestoDef = New System.Windows.Forms.RadioButton
        Me.cmdRestore = New System.Windows.Forms.Button
        Me.txtDefaults = New System.Windows.Forms.RichTextBox
        Me.tpgFactory = New System.Windows.Forms.TabPage
        Me.fraPWMft = New System.Windows.Forms.GroupBox
        Me.Label76 = New System.Windows.Forms.Label
        Me.Label77 = New System.Windows.Forms.Label
        Me.Label78 = New System.Windows.Forms.Label
        Me.Label79 = New System.Windows.Forms.Label
        Me.txtCTLft = New System.Windows.Forms.TextBox
        Me.txtFRQft = New System.Windows.Forms.TextBox
        Me.txtPERft = New System.Windows.Forms.TextBox
        Me.txtMSKft = New System.Windows.Forms.TextBox
        Me.fraENCft = New System.Windows.Forms.GroupBox
        Me.txtENClineFT = New System.Windows.Forms.TextBox
        Me.fraSNft = New System.Windows.Forms.GroupBox
        Me.txtSNft = New System.Windows.Forms.TextBox
        Me.fraPNft = New System.Windows.Forms.GroupBox
        Me.txtPNft = New System.Windows.Forms.TextBox
        Me.fraOptionSet = New System.Windows.Forms.GroupBox
        Me.Label75 = New System.Windows.Forms.Label
        Me.txtOpt3 = New System.Windows.Forms.TextBox
        Me.txtOpt2 = New System.Windows.Forms.TextBox
        Me.txtOpt1 = New System.Windows.Forms.TextBox
        Me.cmdUnLock = New System.Windows.Forms.Button
        Me.txtUnlock = New System.Windows.Forms.TextBox
        Me.Label74 = New System.Windows.Forms.Label
        Me.fraError = New System.Windows.Forms.GroupBox
        Me.cmdERreset = New System.Windows.Forms.Button
        Me.txtER = New System.Windows.Forms.TextBox
        Me.txtIT = New System.Windows.Forms.TextBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.fraAppSelect = New System.Windows.Forms.GroupBox
        Me.radASVapp = New System.Windows.Forms.RadioButton
        Me.radCFGapp = New System.Windows.Forms.RadioButton
        Me.radASOapp = New System.Windows.Forms.RadioButton
        Me.radASTapp = New System.Windows.Forms.RadioButton
        Me.radASMapp = New System.Windows.Forms.RadioButton
        Me.cmdSet = New System.Windows.Forms.Button
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.LoadApplicationToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSettingsOpen = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSaveSettings = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.EditToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSVdisable = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuRCLdisable = New System.Windows.Forms.ToolStripMenuItem
        Me.ViewToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuFaultFrame = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuLive = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuApplications = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuASC = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuASM = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuASO = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuAST = New System.Windows.Forms.ToolStripMenuItem
        Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AboutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuErrCodes = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuRefreshControls = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuFactory = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuComTests = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuDLWindow = New System.Windows.Forms.ToolStripMenuItem
        Me.DebugToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuDEBUG = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuReadWriteDG = New System.Windows.Forms.ToolStripMenuItem
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel
        Me.tsslblBaud = New System.Windows.Forms.ToolStripStatusLabel
        Me.ToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel
        Me.tsslblComStat = New System.Windows.Forms.ToolStripStatusLabel
        Me.tsslblPic = New System.Windows.Forms.ToolStripStatusLabel
        Me.cboPort = New System.Windows.Forms.ComboBox
        Me.tDelay = New System.Windows.Forms.Timer(Me.components)
        Me.cmdRecall = New System.Windows.Forms.Button
        Me.zzzDebug = New System.Windows.Forms.Button
        Me.txtI14 = New System.Windows.Forms.TextBox
        Me.Label48 = New System.Windows.Forms.Label
        Me.txtI13 = New System.Windows.Forms.TextBox
        Me.Label49 = New System.Windows.Forms.Label
        Me.txtI12 = New System.Windows.Forms.TextBox
        Me.Label50 = New System.Windows.Forms.Label
        Me.txtI11 = New System.Windows.Forms.TextBox
        Me.Label51 = New System.Windows.Forms.Label
        Me.txtI10 = New System.Windows.Forms.TextBox
        Me.Label52 = New System.Windows.Forms.Label
        Me.txtI9 = New System.Windows.Forms.TextBox
        Me.Label53 = New System.Windows.Forms.Label
        Me.txtI8 = New System.Windows.Forms.TextBox
        Me.Label54 = New System.Windows.Forms.Label
        Me.txtI7 = New System.Windows.Forms.TextBox
        Me.Label47 = New System.Windows.Forms.Label
        Me.txtO14 = New System.Windows.Forms.TextBox
        Me.Label55 = New System.Windows.Forms.Label
        Me.txtO13 = New System.Windows.Forms.TextBox
        Me.Label56 = New System.Windows.Forms.Label
        Me.txtO12 = New System.Windows.Forms.TextBox
        Me.Label57 = New System.Windows.Forms.Label
        Me.txtO11 = New System.Windows.Forms.TextBox
        Me.Label58 = New System.Windows.Forms.Label
        Me.txtO10 = New System.Windows.Forms.TextBox
        Me.Label59 = New System.Windows.Forms.Label
        Me.txtO9 = New System.Windows.Forms.TextBox
        Me.Label60 = New System.Windows.Forms.Label
        Me.txtO8 = New System.Windows.Forms.TextBox
        Me.Label61 = New System.Windows.Forms.Label
        Me.txtO7 = New System.Windows.Forms.TextBox
        Me.Label62 = New System.Windows.Forms.Label
        Me.txtO6 = New System.Windows.Forms.TextBox
        Me.Label63 = New System.Windows.Forms.Label
        Me.txtO5 = New System.Windows.Forms.TextBox
        Me.Label64 = New System.Windows.Forms.Label
        Me.txtO4 = New System.Windows.Forms.TextBox
        Me.Label65 = New System.Windows.Forms.Label
        Me.txtO3 = New System.Windows.Forms.TextBox
        Me.Label66 = New System.Windows.Forms.Label
        Me.tUsageTimer = New System.Windows.Forms.Timer(Me.components)
        Me.ofdOpenApp = New System.Windows.Forms.OpenFileDialog
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.lblMsgs = New System.Windows.Forms.Label
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.lblSVdisabled = New System.Windows.Forms.Label
        Me.sfdSaveFile = New System.Windows.Forms.SaveFileDialog
        Me.fraModes.SuspendLayout()
        Me.tabMain.SuspendLayout()
        Me.tpgAccuStep.SuspendLayout()
        Me.TabAccuStep.SuspendLayout()
        Me.TabAccuSETUP.SuspendLayout()
        Me.fraConfig1.SuspendLayout()
        CType(Me.nupdnFX, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        CType(Me.nupdnEL, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nupdnAS, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabAccuOperation.SuspendLayout()
        CType(Me.nupdnSS, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fraTorque.SuspendLayout()
        CType(Me.nupdnTQ, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nupdnMF, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nupdnMU, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nupdnLT, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nupdnLG, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nupdnLD, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nupdnCB, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabAccuSTATUS.SuspendLayout()
        Me.TabAccuCAL.SuspendLayout()
        Me.TabConfigIO.SuspendLayout()
        Me.tpgInputs.SuspendLayout()
        Me.tpgOutputs.SuspendLayout()
        Me.fraCAL.SuspendLayout()
        CType(Me.nupdnCA2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nupdnCT, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nupdnCA, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nupdnCC, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tpgAnalog.SuspendLayout()
        Me.fraAI.SuspendLayout()
        Me.fraAnaCts.SuspendLayout()
        CType(Me.nupdnAF, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nupdnAA, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nupdnAC, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nupdnAD, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fraSource.SuspendLayout()
        Me.fraAM.SuspendLayout()
        Me.tpgComm.SuspendLayout()
        Me.fraComm.SuspendLayout()
        Me.fraES.SuspendLayout()
        CType(Me.nupdnBD, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fraQD.SuspendLayout()
        Me.fraPY.SuspendLayout()
        Me.fraEM.SuspendLayout()
        CType(Me.nupdnEM, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fraDG.SuspendLayout()
        Me.fraCheckSum.SuspendLayout()
        Me.fraContC.SuspendLayout()
        Me.tpgIO.SuspendLayout()
        Me.fraCI.SuspendLayout()
        Me.fraAO.SuspendLayout()
        Me.TabAO.SuspendLayout()
        Me.TabAObyte0.SuspendLayout()
        Me.TabAObyte1.SuspendLayout()
        Me.fraFM.SuspendLayout()
        CType(Me.nupdnFM, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nupdnLS, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fraFE.SuspendLayout()
        CType(Me.nupdnFE, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fraCM.SuspendLayout()
        CType(Me.nupdnSP, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nupdnID, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nupdnSD, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nupdnDD, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nupdnCM, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nupdnCW, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tpgMotion.SuspendLayout()
        Me.TabMotion.SuspendLayout()
        Me.tpgMotion1.SuspendLayout()
        Me.fraHCDT.SuspendLayout()
        CType(Me.nupdnMT, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nupdnHT, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fraDE.SuspendLayout()
        Me.fraRCHC.SuspendLayout()
        CType(Me.nupdnMSEL, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nupdnHC, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nupdnRC, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tpgMotion2.SuspendLayout()
        Me.fraMotionFlags.SuspendLayout()
        Me.fraAccDecl.SuspendLayout()
        CType(Me.nupdnVM, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nupdnVI, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nupdnD, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nupdnA, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tpgMotor.SuspendLayout()
        Me.fraPW.SuspendLayout()
        Me.tpgDefaults.SuspendLayout()
        Me.fraRestore.SuspendLayout()
        Me.tpgFactory.SuspendLayout()
        Me.fraPWMft.SuspendLayout()
        Me.fraENCft.SuspendLayout()
        Me.fraSNft.SuspendLayout()
        Me.fraPNft.SuspendLayout()
        Me.fraOptionSet.SuspendLayout()
        Me.fraError.SuspendLayout()
        Me.fraAppSelect.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'fraModes
        '
        Me.fraModes.Controls.Add(Me.lblDLstatus)
        Me.fraModes.Controls.Add(Me.ssbProgBar)
        Me.fraModes.Controls.Add(Me.tabMain)
        Me.fraModes.Location = New System.Drawing.Point(25, 91)
        Me.fraModes.Name = "fraModes"
        Me.fraModes.Size = New System.Drawing.Size(649, 315)
        Me.fraModes.TabIndex = 0
        Me.fraModes.TabStop = False
        '
        'lblDLstatus
        '
        Me.lblDLstatus.Location = New System.Drawing.Point(7, 294)
        Me.lblDLstatus.Name = "lblDLstatus"
        Me.lblDLstatus.Size = New System.Drawing.Size(247, 13)
        Me.lblDLstatus.TabIndex = 2
        Me.lblDLstatus.Text = "Status:"
        '
        'ssbProgBar
        '
        Me.ssbProgBar.Location = New System.Drawing.Point(346, 294)
        Me.ssbProgBar.MarqueeAnimationSpeed = 25
        Me.ssbProgBar.Name = "ssbProgBar"
        Me.ssbProgBar.Size = New System.Drawing.Size(272, 15)
        Me.ssbProgBar.Step = 1
        Me.ssbProgBar.TabIndex = 1
        Me.ssbProgBar.Visible = False
        '
        'tabMain
        '
        Me.tabMain.Controls.Add(Me.tpgAccuStep)
        Me.tabMain.Controls.Add(Me.tpgAnalog)
        Me.tabMain.Controls.Add(Me.tpgComm)
        Me.tabMain.Controls.Add(Me.tpgIO)
        Me.tabMain.Controls.Add(Me.tpgMotion)
        Me.tabMain.Controls.Add(Me.tpgMotor)
        Me.tabMain.Controls.Add(Me.tpgDefaults)
        Me.tabMain.Controls.Add(Me.tpgFactory)
        Me.tabMain.Location = New System.Drawing.Point(6, 31)
        Me.tabMain.Name = "tabMain"
        Me.tabMain.SelectedIndex = 0
        Me.tabMain.Size = New System.Drawing.Size(612, 257)
        Me.tabMain.TabIndex = 0
        '
        'tpgAccuStep
        '
        Me.tpgAccuStep.BackColor = System.Drawing.SystemColors.ControlLight
        Me.tpgAccuStep.Controls.Add(Me.TabAccuStep)
        Me.tpgAccuStep.Location = New System.Drawing.Point(4, 22)
        Me.tpgAccuStep.Name = "tpgAccuStep"
        Me.tpgAccuStep.Padding = New System.Windows.Forms.Padding(3)
        Me.tpgAccuStep.Size = New System.Drawing.Size(604, 231)
        Me.tpgAccuStep.TabIndex = 1
        Me.tpgAccuStep.Text = "AccuStep Settings"
        Me.tpgAccuStep.UseVisualStyleBackColor = True
        '
        'TabAccuStep
        '
        Me.TabAccuStep.Controls.Add(Me.TabAccuSETUP)
        Me.TabAccuStep.Controls.Add(Me.TabAccuOperation)
        Me.TabAccuStep.Controls.Add(Me.TabAccuSTATUS)
        Me.TabAccuStep.Controls.Add(Me.TabAccuCAL)
        Me.TabAccuStep.Location = New System.Drawing.Point(38, 6)
        Me.TabAccuStep.Name = "TabAccuStep"
        Me.TabAccuStep.SelectedIndex = 0
        Me.TabAccuStep.Size = New System.Drawing.Size(539, 214)
        Me.TabAccuStep.TabIndex = 1
        '
        'TabAccuSETUP
        '
        Me.TabAccuSETUP.BackColor = System.Drawing.SystemColors.ControlLight
        Me.TabAccuSETUP.Controls.Add(Me.fraConfig1)
        Me.TabAccuSETUP.Controls.Add(Me.cmdSC1)
        Me.TabAccuSETUP.Controls.Add(Me.GroupBox1)
        Me.TabAccuSETUP.Location = New System.Drawing.Point(4, 22)
        Me.TabAccuSETUP.Name = "TabAccuSETUP"
        Me.TabAccuSETUP.Padding = New System.Windows.Forms.Padding(3)
        Me.TabAccuSETUP.Size = New System.Drawing.Size(531, 188)
        Me.TabAccuSETUP.TabIndex = 0
        Me.TabAccuSETUP.Text = "Setup / Configuration"
        Me.TabAccuSETUP.UseVisualStyleBackColor = True
        '
        'fraConfig1
        '
        Me.fraConfig1.Controls.Add(Me.Label4)
        Me.fraConfig1.Controls.Add(Me.txtBV)
        Me.fraConfig1.Controls.Add(Me.txtFX)
        Me.fraConfig1.Controls.Add(Me.Label10)
        Me.fraConfig1.Controls.Add(Me.nupdnFX)
        Me.fraConfig1.Controls.Add(Me.txtAV)
        Me.fraConfig1.Controls.Add(Me.Label20)
        Me.fraConfig1.Enabled = False
        Me.fraConfig1.Location = New System.Drawing.Point(294, 15)
        Me.fraConfig1.Name = "fraConfig1"
        Me.fraConfig1.Size = New System.Drawing.Size(212, 115)
        Me.fraConfig1.TabIndex = 35
        Me.fraConfig1.TabStop = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(16, 32)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(65, 13)
        Me.Label4.TabIndex = 31
        Me.Label4.Text = "Asic Version"
        '
        'txtBV
        '
        Me.txtBV.BackColor = System.Drawing.SystemColors.Window
        Me.txtBV.Location = New System.Drawing.Point(100, 48)
        Me.txtBV.Name = "txtBV"
        Me.txtBV.ReadOnly = True
        Me.txtBV.Size = New System.Drawing.Size(97, 20)
        Me.txtBV.TabIndex = 34
        Me.txtBV.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtBV, "Boot Loader Version")
        '
        'txtFX
        '
        Me.txtFX.BackColor = System.Drawing.SystemColors.Window
        Me.txtFX.Location = New System.Drawing.Point(100, 79)
        Me.txtFX.Name = "txtFX"
        Me.txtFX.ReadOnly = True
        Me.txtFX.Size = New System.Drawing.Size(80, 20)
        Me.txtFX.TabIndex = 29
        Me.txtFX.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtFX, "Fix Encoder and/or Motor direction with FX:" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "     0=None" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "     1=Encoder" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "    " & _
                " 2=Motor" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "     3=Both")
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(16, 55)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(67, 13)
        Me.Label10.TabIndex = 33
        Me.Label10.Text = "Boot Version"
        '
        'nupdnFX
        '
        Me.nupdnFX.Location = New System.Drawing.Point(179, 79)
        Me.nupdnFX.Maximum = New Decimal(New Integer() {3, 0, 0, 0})
        Me.nupdnFX.Name = "nupdnFX"
        Me.nupdnFX.Size = New System.Drawing.Size(18, 20)
        Me.nupdnFX.TabIndex = 30
        Me.nupdnFX.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'txtAV
        '
        Me.txtAV.BackColor = System.Drawing.SystemColors.Window
        Me.txtAV.Location = New System.Drawing.Point(100, 25)
        Me.txtAV.Name = "txtAV"
        Me.txtAV.ReadOnly = True
        Me.txtAV.Size = New System.Drawing.Size(97, 20)
        Me.txtAV.TabIndex = 32
        Me.txtAV.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtAV, "Asic Version")
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(61, 81)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(20, 13)
        Me.Label20.TabIndex = 28
        Me.Label20.Text = "FX"
        '
        'cmdSC1
        '
        Me.cmdSC1.Enabled = False
        Me.cmdSC1.Location = New System.Drawing.Point(60, 128)
        Me.cmdSC1.Name = "cmdSC1"
        Me.cmdSC1.Size = New System.Drawing.Size(112, 27)
        Me.cmdSC1.TabIndex = 27
        Me.cmdSC1.Text = "Configuration Test"
        Me.ToolTip1.SetToolTip(Me.cmdSC1, "Tests Motor and Encoder wiring." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10))
        Me.cmdSC1.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.txtAS)
        Me.GroupBox1.Controls.Add(Me.nupdnEL)
        Me.GroupBox1.Controls.Add(Me.nupdnAS)
        Me.GroupBox1.Controls.Add(Me.txtEL)
        Me.GroupBox1.Controls.Add(Me.Label19)
        Me.GroupBox1.Location = New System.Drawing.Point(37, 15)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(165, 93)
        Me.GroupBox1.TabIndex = 26
        Me.GroupBox1.TabStop = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(17, 28)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(21, 13)
        Me.Label2.TabIndex = 6
        Me.Label2.Text = "AS"
        '
        'txtAS
        '
        Me.txtAS.BackColor = System.Drawing.SystemColors.Window
        Me.txtAS.Location = New System.Drawing.Point(44, 25)
        Me.txtAS.Name = "txtAS"
        Me.txtAS.ReadOnly = True
        Me.txtAS.Size = New System.Drawing.Size(73, 20)
        Me.txtAS.TabIndex = 7
        Me.txtAS.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtAS, "Set AccuStep Mode to:" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "     0=Off" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "     1=Fixed" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "     2=Varia" & _
                "ble")
        '
        'nupdnEL
        '
        Me.nupdnEL.Enabled = False
        Me.nupdnEL.Location = New System.Drawing.Point(114, 52)
        Me.nupdnEL.Maximum = New Decimal(New Integer() {8, 0, 0, 0})
        Me.nupdnEL.Name = "nupdnEL"
        Me.nupdnEL.Size = New System.Drawing.Size(18, 20)
        Me.nupdnEL.TabIndex = 11
        Me.nupdnEL.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'nupdnAS
        '
        Me.nupdnAS.Location = New System.Drawing.Point(114, 25)
        Me.nupdnAS.Maximum = New Decimal(New Integer() {2, 0, 0, 0})
        Me.nupdnAS.Name = "nupdnAS"
        Me.nupdnAS.Size = New System.Drawing.Size(18, 20)
        Me.nupdnAS.TabIndex = 8
        Me.nupdnAS.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'txtEL
        '
        Me.txtEL.BackColor = System.Drawing.SystemColors.Window
        Me.txtEL.Enabled = False
        Me.txtEL.Location = New System.Drawing.Point(44, 52)
        Me.txtEL.Name = "txtEL"
        Me.txtEL.ReadOnly = True
        Me.txtEL.Size = New System.Drawing.Size(73, 20)
        Me.txtEL.TabIndex = 10
        Me.txtEL.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtEL, "Encoder Line Count")
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(17, 55)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(20, 13)
        Me.Label19.TabIndex = 9
        Me.Label19.Text = "EL"
        '
        'TabAccuOperation
        '
        Me.TabAccuOperation.BackColor = System.Drawing.SystemColors.ControlLight
        Me.TabAccuOperation.Controls.Add(Me.nupdnSS)
        Me.TabAccuOperation.Controls.Add(Me.txtSS)
        Me.TabAccuOperation.Controls.Add(Me.lblSS)
        Me.TabAccuOperation.Controls.Add(Me.fraTorque)
        Me.TabAccuOperation.Controls.Add(Me.chkMU)
        Me.TabAccuOperation.Controls.Add(Me.cmdCF)
        Me.TabAccuOperation.Controls.Add(Me.nupdnMF)
        Me.TabAccuOperation.Controls.Add(Me.txtMF)
        Me.TabAccuOperation.Controls.Add(Me.lblMF)
        Me.TabAccuOperation.Controls.Add(Me.nupdnMU)
        Me.TabAccuOperation.Controls.Add(Me.txtMU)
        Me.TabAccuOperation.Controls.Add(Me.lblMU)
        Me.TabAccuOperation.Controls.Add(Me.nupdnLT)
        Me.TabAccuOperation.Controls.Add(Me.txtLT)
        Me.TabAccuOperation.Controls.Add(Me.Label31)
        Me.TabAccuOperation.Controls.Add(Me.lblCF)
        Me.TabAccuOperation.Controls.Add(Me.txtLR)
        Me.TabAccuOperation.Controls.Add(Me.Label29)
        Me.TabAccuOperation.Controls.Add(Me.nupdnLG)
        Me.TabAccuOperation.Controls.Add(Me.txtLG)
        Me.TabAccuOperation.Controls.Add(Me.Label28)
        Me.TabAccuOperation.Controls.Add(Me.nupdnLD)
        Me.TabAccuOperation.Controls.Add(Me.txtLD)
        Me.TabAccuOperation.Controls.Add(Me.Label27)
        Me.TabAccuOperation.Controls.Add(Me.txtLL)
        Me.TabAccuOperation.Controls.Add(Me.Label26)
        Me.TabAccuOperation.Controls.Add(Me.nupdnCB)
        Me.TabAccuOperation.Controls.Add(Me.txtCB)
        Me.TabAccuOperation.Controls.Add(Me.Label25)
        Me.TabAccuOperation.Location = New System.Drawing.Point(4, 22)
        Me.TabAccuOperation.Name = "TabAccuOperation"
        Me.TabAccuOperation.Padding = New System.Windows.Forms.Padding(3)
        Me.TabAccuOperation.Size = New System.Drawing.Size(531, 188)
        Me.TabAccuOperation.TabIndex = 1
        Me.TabAccuOperation.Text = "Operation"
        Me.TabAccuOperation.UseVisualStyleBackColor = True
        '
        'nupdnSS
        '
        Me.nupdnSS.Location = New System.Drawing.Point(471, 85)
        Me.nupdnSS.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.nupdnSS.Name = "nupdnSS"
        Me.nupdnSS.Size = New System.Drawing.Size(18, 20)
        Me.nupdnSS.TabIndex = 41
        Me.nupdnSS.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'txtSS
        '
        Me.txtSS.BackColor = System.Drawing.SystemColors.Window
        Me.txtSS.Location = New System.Drawing.Point(363, 85)
        Me.txtSS.Name = "txtSS"
        Me.txtSS.ReadOnly = True
        Me.txtSS.Size = New System.Drawing.Size(112, 20)
        Me.txtSS.TabIndex = 40
        Me.txtSS.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtSS, "Maximum system reaction time." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "        " & _
                " <Clock step width>")
        '
        'lblSS
        '
        Me.lblSS.AutoSize = True
        Me.lblSS.Location = New System.Drawing.Point(336, 85)
        Me.lblSS.Name = "lblSS"
        Me.lblSS.Size = New System.Drawing.Size(21, 13)
        Me.lblSS.TabIndex = 39
        Me.lblSS.Text = "SS"
        Me.ToolTip1.SetToolTip(Me.lblSS, "System Speed")
        '
        'fraTorque
        '
        Me.fraTorque.Controls.Add(Me.nupdnTQ)
        Me.fraTorque.Controls.Add(Me.txtTQ)
        Me.fraTorque.Controls.Add(Me.Label69)
        Me.fraTorque.Controls.Add(Me.txtT)
        Me.fraTorque.Controls.Add(Me.Label70)
        Me.fraTorque.Enabled = False
        Me.fraTorque.Location = New System.Drawing.Point(367, 114)
        Me.fraTorque.Name = "fraTorque"
        Me.fraTorque.Size = New System.Drawing.Size(120, 63)
        Me.fraTorque.TabIndex = 38
        Me.fraTorque.TabStop = False
        '
        'nupdnTQ
        '
        Me.nupdnTQ.Location = New System.Drawing.Point(72, 13)
        Me.nupdnTQ.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nupdnTQ.Name = "nupdnTQ"
        Me.nupdnTQ.Size = New System.Drawing.Size(18, 20)
        Me.nupdnTQ.TabIndex = 34
        Me.nupdnTQ.Value = New Decimal(New Integer() {25, 0, 0, 0})
        '
        'txtTQ
        '
        Me.txtTQ.BackColor = System.Drawing.SystemColors.Window
        Me.txtTQ.Location = New System.Drawing.Point(33, 13)
        Me.txtTQ.Name = "txtTQ"
        Me.txtTQ.ReadOnly = True
        Me.txtTQ.Size = New System.Drawing.Size(42, 20)
        Me.txtTQ.TabIndex = 33
        Me.txtTQ.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtTQ, "Max. Motor Torque % (Current)")
        '
        'Label69
        '
        Me.Label69.AutoSize = True
        Me.Label69.Location = New System.Drawing.Point(6, 16)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(22, 13)
        Me.Label69.TabIndex = 32
        Me.Label69.Text = "TQ"
        '
        'txtT
        '
        Me.txtT.BackColor = System.Drawing.SystemColors.Window
        Me.txtT.Location = New System.Drawing.Point(33, 39)
        Me.txtT.Name = "txtT"
        Me.txtT.ReadOnly = True
        Me.txtT.Size = New System.Drawing.Size(42, 20)
        Me.txtT.TabIndex = 31
        Me.txtT.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtT, "Current Torque% (in motor current%)")
        '
        'Label70
        '
        Me.Label70.AutoSize = True
        Me.Label70.Location = New System.Drawing.Point(10, 42)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(14, 13)
        Me.Label70.TabIndex = 30
        Me.Label70.Text = "T"
        '
        'chkMU
        '
        Me.chkMU.AutoSize = True
        Me.chkMU.Location = New System.Drawing.Point(378, 59)
        Me.chkMU.Name = "chkMU"
        Me.chkMU.Size = New System.Drawing.Size(109, 17)
        Me.chkMU.TabIndex = 37
        Me.chkMU.Text = "    Clear Error Cnt."
        Me.ToolTip1.SetToolTip(Me.chkMU, "If checked, LL will be cleared on a MU change and Set.")
        Me.chkMU.UseVisualStyleBackColor = True
        '
        'cmdCF
        '
        Me.cmdCF.Location = New System.Drawing.Point(198, 118)
        Me.cmdCF.Name = "cmdCF"
        Me.cmdCF.Size = New System.Drawing.Size(108, 19)
        Me.cmdCF.TabIndex = 36
        Me.cmdCF.Text = "Clear Locked Rotor"
        Me.cmdCF.UseVisualStyleBackColor = True
        '
        'nupdnMF
        '
        Me.nupdnMF.Increment = New Decimal(New Integer() {250, 0, 0, 0})
        Me.nupdnMF.Location = New System.Drawing.Point(268, 36)
        Me.nupdnMF.Maximum = New Decimal(New Integer() {5000000, 0, 0, 0})
        Me.nupdnMF.Name = "nupdnMF"
        Me.nupdnMF.Size = New System.Drawing.Size(18, 20)
        Me.nupdnMF.TabIndex = 35
        Me.nupdnMF.Value = New Decimal(New Integer() {306, 0, 0, 0})
        '
        'txtMF
        '
        Me.txtMF.BackColor = System.Drawing.SystemColors.Window
        Me.txtMF.Location = New System.Drawing.Point(198, 36)
        Me.txtMF.Name = "txtMF"
        Me.txtMF.Size = New System.Drawing.Size(73, 20)
        Me.txtMF.TabIndex = 34
        Me.txtMF.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtMF, "Step Make Up Frequency. (Steps/Sec.)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Note: Limited to max system speed." & _
                " See Clock Width.")
        '
        'lblMF
        '
        Me.lblMF.AutoSize = True
        Me.lblMF.Location = New System.Drawing.Point(171, 39)
        Me.lblMF.Name = "lblMF"
        Me.lblMF.Size = New System.Drawing.Size(22, 13)
        Me.lblMF.TabIndex = 33
        Me.lblMF.Text = "MF"
        '
        'nupdnMU
        '
        Me.nupdnMU.Location = New System.Drawing.Point(469, 35)
        Me.nupdnMU.Maximum = New Decimal(New Integer() {2, 0, 0, 0})
        Me.nupdnMU.Name = "nupdnMU"
        Me.nupdnMU.Size = New System.Drawing.Size(18, 20)
        Me.nupdnMU.TabIndex = 32
        Me.nupdnMU.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'txtMU
        '
        Me.txtMU.BackColor = System.Drawing.SystemColors.Window
        Me.txtMU.Location = New System.Drawing.Point(363, 35)
        Me.txtMU.Name = "txtMU"
        Me.txtMU.ReadOnly = True
        Me.txtMU.Size = New System.Drawing.Size(109, 20)
        Me.txtMU.TabIndex = 31
        Me.txtMU.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtMU, "Step Make Up:" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "     0=Off" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "     1=Use Make Up Frequency (See MF)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "    " & _
                " 2=Use Max. System Speed (See Clock Width)")
        '
        'lblMU
        '
        Me.lblMU.AutoSize = True
        Me.lblMU.Location = New System.Drawing.Point(336, 38)
        Me.lblMU.Name = "lblMU"
        Me.lblMU.Size = New System.Drawing.Size(24, 13)
        Me.lblMU.TabIndex = 30
        Me.lblMU.Text = "MU"
        '
        'nupdnLT
        '
        Me.nupdnLT.Increment = New Decimal(New Integer() {100, 0, 0, 0})
        Me.nupdnLT.Location = New System.Drawing.Point(268, 62)
        Me.nupdnLT.Maximum = New Decimal(New Integer() {65535, 0, 0, 0})
        Me.nupdnLT.Minimum = New Decimal(New Integer() {2, 0, 0, 0})
        Me.nupdnLT.Name = "nupdnLT"
        Me.nupdnLT.Size = New System.Drawing.Size(18, 20)
        Me.nupdnLT.TabIndex = 29
        Me.nupdnLT.Value = New Decimal(New Integer() {2, 0, 0, 0})
        '
        'txtLT
        '
        Me.txtLT.BackColor = System.Drawing.SystemColors.Window
        Me.txtLT.Location = New System.Drawing.Point(198, 62)
        Me.txtLT.Name = "txtLT"
        Me.txtLT.Size = New System.Drawing.Size(73, 20)
        Me.txtLT.TabIndex = 28
        Me.txtLT.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtLT, "Locked Rotor Timeout (mS)." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Note: A Locked Rotor disables the bridge.")
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(171, 65)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(20, 13)
        Me.Label31.TabIndex = 27
        Me.Label31.Text = "LT"
        '
        'lblCF
        '
        Me.lblCF.AutoSize = True
        Me.lblCF.Location = New System.Drawing.Point(171, 118)
        Me.lblCF.Name = "lblCF"
        Me.lblCF.Size = New System.Drawing.Size(20, 13)
        Me.lblCF.TabIndex = 24
        Me.lblCF.Text = "CF"
        '
        'txtLR
        '
        Me.txtLR.BackColor = System.Drawing.SystemColors.Window
        Me.txtLR.Location = New System.Drawing.Point(198, 88)
        Me.txtLR.Name = "txtLR"
        Me.txtLR.ReadOnly = True
        Me.txtLR.Size = New System.Drawing.Size(73, 20)
        Me.txtLR.TabIndex = 22
        Me.txtLR.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtLR, "Locked Rotor Flag")
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(171, 91)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(21, 13)
        Me.Label29.TabIndex = 21
        Me.Label29.Text = "LR"
        '
        'nupdnLG
        '
        Me.nupdnLG.Increment = New Decimal(New Integer() {12800, 0, 0, 0})
        Me.nupdnLG.Location = New System.Drawing.Point(120, 114)
        Me.nupdnLG.Maximum = New Decimal(New Integer() {2147483647, 0, 0, 0})
        Me.nupdnLG.Name = "nupdnLG"
        Me.nupdnLG.Size = New System.Drawing.Size(18, 20)
        Me.nupdnLG.TabIndex = 20
        Me.nupdnLG.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'txtLG
        '
        Me.txtLG.BackColor = System.Drawing.SystemColors.Window
        Me.txtLG.Location = New System.Drawing.Point(50, 114)
        Me.txtLG.Name = "txtLG"
        Me.txtLG.Size = New System.Drawing.Size(73, 20)
        Me.txtLG.TabIndex = 19
        Me.txtLG.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtLG, "Set position Lag Limit step count.")
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(23, 117)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(21, 13)
        Me.Label28.TabIndex = 18
        Me.Label28.Text = "LG"
        '
        'nupdnLD
        '
        Me.nupdnLD.Increment = New Decimal(New Integer() {12800, 0, 0, 0})
        Me.nupdnLD.Location = New System.Drawing.Point(120, 88)
        Me.nupdnLD.Maximum = New Decimal(New Integer() {2147483647, 0, 0, 0})
        Me.nupdnLD.Minimum = New Decimal(New Integer() {-2147483648, 0, 0, -2147483648})
        Me.nupdnLD.Name = "nupdnLD"
        Me.nupdnLD.Size = New System.Drawing.Size(18, 20)
        Me.nupdnLD.TabIndex = 17
        InitializeComponentPart2()
        InitializeComponentPart3()
        InitializeComponentPart4()
        InitializeComponentPart5()

    End Sub
End Class
