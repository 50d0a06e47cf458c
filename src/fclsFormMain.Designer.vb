Partial Class fclsFormMain
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(fclsFormMain))
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle21 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip
        Me.mnuFile = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuOpen = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSave = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuExit = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuPrint = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuEthernet = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuComSetup = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSerial = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuCOM = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuUpgrade = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuProtocol = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuProto_Ethernet = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuProto_Serial = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuHelp = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuQuickStart = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuUserGuide = New System.Windows.Forms.ToolStripMenuItem
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.SerialPort1 = New System.IO.Ports.SerialPort(Me.components)
        Me.dlgSaveFile = New System.Windows.Forms.SaveFileDialog
        Me.tmrTimer = New System.Windows.Forms.Timer(Me.components)
        Me.docPrinter = New System.Drawing.Printing.PrintDocument
        Me.txtProgress = New System.Windows.Forms.TextBox
        Me.ProgressBar = New System.Windows.Forms.ProgressBar
        Me.TabPage4 = New System.Windows.Forms.TabPage
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer
        Me.pnlIPSearch = New System.Windows.Forms.Panel
        Me.ts_IPSearch = New System.Windows.Forms.ToolStrip
        Me.mnuSearch1 = New System.Windows.Forms.ToolStripButton
        Me.mnuEdit1 = New System.Windows.Forms.ToolStripButton
        Me.tsbReadModule = New System.Windows.Forms.ToolStripButton
        Me.lstUDPSearch = New System.Windows.Forms.ListView
        Me.ColumnHeader29 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader22 = New System.Windows.Forms.ColumnHeader
        Me.TabControl2 = New System.Windows.Forms.TabControl
        Me.tabDeviceDetails = New System.Windows.Forms.TabPage
        Me.ts_DeviceDetails = New System.Windows.Forms.ToolStrip
        Me.mnuRefresh1 = New System.Windows.Forms.ToolStripButton
        Me.lstEthernetDetails = New System.Windows.Forms.ListView
        Me.clmProperty = New System.Windows.Forms.ColumnHeader
        Me.clmValue = New System.Windows.Forms.ColumnHeader
        Me.TabPage6 = New System.Windows.Forms.TabPage
        Me.ts_EthernetConfig = New System.Windows.Forms.ToolStrip
        Me.mnuRefresh = New System.Windows.Forms.ToolStripButton
        Me.mnuWrite = New System.Windows.Forms.ToolStripButton
        Me.dgv_EthernetConfig = New System.Windows.Forms.DataGridView
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.clmUnits = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TabPage5 = New System.Windows.Forms.TabPage
        Me.lblClear = New System.Windows.Forms.Label
        Me.Label27 = New System.Windows.Forms.Label
        Me.ts_SerialConfig = New System.Windows.Forms.ToolStrip
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtReadConfig = New System.Windows.Forms.TextBox
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.chkMonitorTracking = New System.Windows.Forms.CheckBox
        Me.Panel6 = New System.Windows.Forms.Panel
        Me.pnlZoneCounts = New System.Windows.Forms.Panel
        Me.txtZone1Count1 = New System.Windows.Forms.TextBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.txtZone2Count1 = New System.Windows.Forms.TextBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.txtZone1Count = New System.Windows.Forms.TextBox
        Me.txtZone3Count1 = New System.Windows.Forms.TextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.txtZone2Count = New System.Windows.Forms.TextBox
        Me.txtZone4Count1 = New System.Windows.Forms.TextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.txtZone3Count = New System.Windows.Forms.TextBox
        Me.txtZone4Count = New System.Windows.Forms.TextBox
        Me.btnMonitor = New System.Windows.Forms.Button
        Me.pnlMonitorEvents = New System.Windows.Forms.Panel
        Me.lstEventMonitor = New System.Windows.Forms.ListView
        Me.ColumnHeader23 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader24 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader25 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader26 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader20 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader21 = New System.Windows.Forms.ColumnHeader
        Me.Panel7 = New System.Windows.Forms.Panel
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label43 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.picOutput6 = New System.Windows.Forms.PictureBox
        Me.Label42 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.picInput0 = New System.Windows.Forms.PictureBox
        Me.Label41 = New System.Windows.Forms.Label
        Me.picInput7 = New System.Windows.Forms.PictureBox
        Me.Label21 = New System.Windows.Forms.Label
        Me.Label40 = New System.Windows.Forms.Label
        Me.picOutput5 = New System.Windows.Forms.PictureBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label39 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.picOutput7 = New System.Windows.Forms.PictureBox
        Me.Label38 = New System.Windows.Forms.Label
        Me.picInput1 = New System.Windows.Forms.PictureBox
        Me.Label22 = New System.Windows.Forms.Label
        Me.Label34 = New System.Windows.Forms.Label
        Me.picInput4 = New System.Windows.Forms.PictureBox
        Me.picOutput2 = New System.Windows.Forms.PictureBox
        Me.picOutput4 = New System.Windows.Forms.PictureBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.picOutput0 = New System.Windows.Forms.PictureBox
        Me.picInput5 = New System.Windows.Forms.PictureBox
        Me.Label23 = New System.Windows.Forms.Label
        Me.picInput2 = New System.Windows.Forms.PictureBox
        Me.picInput6 = New System.Windows.Forms.PictureBox
        Me.picOutput1 = New System.Windows.Forms.PictureBox
        Me.picInput3 = New System.Windows.Forms.PictureBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.picOutput3 = New System.Windows.Forms.PictureBox
        Me.pnlMonitorTracking = New System.Windows.Forms.Panel
        Me.dgv_MonitorTracking = New System.Windows.Forms.DataGridView
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn6 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn7 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn8 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.ts_EventLog = New System.Windows.Forms.ToolStrip
        Me.mnuReadLog = New System.Windows.Forms.ToolStripButton
        Me.ToolStripDropDownButton1 = New System.Windows.Forms.ToolStripDropDownButton
        Me.tsdd_toExcel = New System.Windows.Forms.ToolStripMenuItem
        Me.tsdd_toText = New System.Windows.Forms.ToolStripMenuItem
        Me.tsdd_toCSVFile = New System.Windows.Forms.ToolStripMenuItem
        Me.lstEventLog = New System.Windows.Forms.ListView
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader2 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader3 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader4 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader12 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader16 = New System.Windows.Forms.ColumnHeader
        Me.clm_EventIPAddress = New System.Windows.Forms.ColumnHeader
        Me.TabPage3 = New System.Windows.Forms.TabPage
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.btnWriteZone4 = New System.Windows.Forms.Button
        Me.btnReadZone4 = New System.Windows.Forms.Button
        Me.btnReadZone3 = New System.Windows.Forms.Button
        Me.btnWriteZone3 = New System.Windows.Forms.Button
        Me.btnReadZone2 = New System.Windows.Forms.Button
        Me.btnWriteZone2 = New System.Windows.Forms.Button
        Me.btnWriteZone1 = New System.Windows.Forms.Button
        Me.btnReadZone1 = New System.Windows.Forms.Button
        Me.pnlButtons = New System.Windows.Forms.Panel
        Me.grpButtons = New System.Windows.Forms.GroupBox
        Me.Label74 = New System.Windows.Forms.Label
        Me.txtSensorID = New System.Windows.Forms.TextBox
        Me.chkAutoLineReverse = New System.Windows.Forms.CheckBox
        Me.btnAdd = New System.Windows.Forms.Button
        Me.txtModuleID = New System.Windows.Forms.TextBox
        Me.chkAutoLine = New System.Windows.Forms.CheckBox
        Me.btnDelete = New System.Windows.Forms.Button
        Me.Label75 = New System.Windows.Forms.Label
        Me.GroupBox7 = New System.Windows.Forms.GroupBox
        Me.Label70 = New System.Windows.Forms.Label
        Me.lstZone1 = New System.Windows.Forms.ListView
        Me.ColumnHeader5 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader6 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader7 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader8 = New System.Windows.Forms.ColumnHeader
        Me.Label71 = New System.Windows.Forms.Label
        Me.lstZone2 = New System.Windows.Forms.ListView
        Me.ColumnHeader9 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader10 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader11 = New System.Windows.Forms.ColumnHeader
        Me.Label72 = New System.Windows.Forms.Label
        Me.lstZone3 = New System.Windows.Forms.ListView
        Me.ColumnHeader13 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader14 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader15 = New System.Windows.Forms.ColumnHeader
        Me.Label73 = New System.Windows.Forms.Label
        Me.lstZone4 = New System.Windows.Forms.ListView
        Me.ColumnHeader17 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader18 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader19 = New System.Windows.Forms.ColumnHeader
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage7 = New System.Windows.Forms.TabPage
        Me.Panel5 = New System.Windows.Forms.Panel
        Me.ts_WheelSensors = New System.Windows.Forms.ToolStrip
        Me.mnubtnPortType = New System.Windows.Forms.ToolStripDropDownButton
        Me.mnu4Pin = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuRJ45 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.tsb_SensorsScanAll = New System.Windows.Forms.ToolStripButton
        Me.tsb_ScanDiagnose = New System.Windows.Forms.ToolStripButton
        Me.tsb_Stop = New System.Windows.Forms.ToolStripButton
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.grpCoilData = New System.Windows.Forms.GroupBox
        Me.lblCount = New System.Windows.Forms.Label
        Me.Label32 = New System.Windows.Forms.Label
        Me.chkSensorMonitor = New System.Windows.Forms.CheckBox
        Me.Label30 = New System.Windows.Forms.Label
        Me.btnReadCoilData = New System.Windows.Forms.Button
        Me.txtThreshold1P = New System.Windows.Forms.TextBox
        Me.btnSendCoilData = New System.Windows.Forms.Button
        Me.txtThreshold1N = New System.Windows.Forms.TextBox
        Me.lblDiff2 = New System.Windows.Forms.Label
        Me.Label26 = New System.Windows.Forms.Label
        Me.lblBaseline = New System.Windows.Forms.Label
        Me.lblAnalog1 = New System.Windows.Forms.Label
        Me.txtThreshold2P = New System.Windows.Forms.TextBox
        Me.Label25 = New System.Windows.Forms.Label
        Me.lblDiff1 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.lblSensitivity = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.txtThreshold2N = New System.Windows.Forms.TextBox
        Me.lblAnalog2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label29 = New System.Windows.Forms.Label
        Me.Label24 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.grpIDNumbers = New System.Windows.Forms.GroupBox
        Me.Label33 = New System.Windows.Forms.Label
        Me.btnReadID = New System.Windows.Forms.Button
        Me.txtIdNum = New System.Windows.Forms.TextBox
        Me.btnSendID = New System.Windows.Forms.Button
        Me.Label37 = New System.Windows.Forms.Label
        Me.txtNewIDNum = New System.Windows.Forms.TextBox
        Me.dgv_SensorID = New System.Windows.Forms.DataGridView
        Me.clmSensorID = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.dgv_SensorScan = New System.Windows.Forms.DataGridView
        Me.clmID = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.clmThreshold_1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.clm_Ana1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.clmThreshold_2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.clm_Ana2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.clmSensitivity = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.clmBaseline = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.clmTestStatus = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.StatusStrip2 = New System.Windows.Forms.StatusStrip
        Me.stsProtocol = New System.Windows.Forms.ToolStripStatusLabel
        Me.stsDetails = New System.Windows.Forms.ToolStripStatusLabel
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel
        Me.stsLocalIP = New System.Windows.Forms.ToolStripStatusLabel
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.btnStopAll = New System.Windows.Forms.Button
        Me.dgv_Addresses = New System.Windows.Forms.DataGridView
        Me.clm_IPAddress = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.clm_Name = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.chkHideList = New System.Windows.Forms.CheckBox
        Me.pnlSerialConfig = New System.Windows.Forms.Panel
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.cmbUnitID = New System.Windows.Forms.ComboBox
        Me.Label28 = New System.Windows.Forms.Label
        Me.mnuSupportSite = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuStrip1.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.pnlIPSearch.SuspendLayout()
        Me.ts_IPSearch.SuspendLayout()
        Me.TabControl2.SuspendLayout()
        Me.tabDeviceDetails.SuspendLayout()
        Me.ts_DeviceDetails.SuspendLayout()
        Me.TabPage6.SuspendLayout()
        Me.ts_EthernetConfig.SuspendLayout()
        CType(Me.dgv_EthernetConfig, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage5.SuspendLayout()
        Me.ts_SerialConfig.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.pnlZoneCounts.SuspendLayout()
        Me.pnlMonitorEvents.SuspendLayout()
        Me.Panel7.SuspendLayout()
        CType(Me.picOutput6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picInput0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picInput7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picOutput5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picOutput7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picInput1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picInput4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picOutput2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picOutput4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picOutput0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picInput5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picInput2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picInput6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picOutput1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picInput3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picOutput3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlMonitorTracking.SuspendLayout()
        CType(Me.dgv_MonitorTracking, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage2.SuspendLayout()
        Me.ts_EventLog.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.pnlButtons.SuspendLayout()
        Me.grpButtons.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage7.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.ts_WheelSensors.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.grpCoilData.SuspendLayout()
        Me.grpIDNumbers.SuspendLayout()
        CType(Me.dgv_SensorID, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        CType(Me.dgv_SensorScan, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StatusStrip2.SuspendLayout()
        CType(Me.dgv_Addresses, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlSerialConfig.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.BackColor = System.Drawing.Color.LightSteelBlue
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFile, Me.mnuEthernet, Me.mnuSerial, Me.mnuProtocol, Me.mnuHelp})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(1058, 24)
        Me.MenuStrip1.TabIndex = 33
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'mnuFile
        '
        Me.mnuFile.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuOpen, Me.mnuSave, Me.mnuPrint, Me.mnuExit})
        Me.mnuFile.Name = "mnuFile"
        Me.mnuFile.Size = New System.Drawing.Size(37, 20)
        Me.mnuFile.Text = "File"
        '
        'mnuOpen
        '
        Me.mnuOpen.Name = "mnuOpen"
        Me.mnuOpen.Size = New System.Drawing.Size(109, 22)
        Me.mnuOpen.Text = "Open.."
        '
        'mnuSave
        '
        Me.mnuSave.Name = "mnuSave"
        Me.mnuSave.Size = New System.Drawing.Size(109, 22)
        Me.mnuSave.Text = "Save.."
        '
        'mnuPrint
        '
        Me.mnuPrint.Name = "mnuPrint"
        Me.mnuPrint.Size = New System.Drawing.Size(109, 22)
        Me.mnuPrint.Text = "Print.."
        '
        'mnuExit
        '
        Me.mnuExit.Name = "mnuExit"
        Me.mnuExit.Size = New System.Drawing.Size(109, 22)
        Me.mnuExit.Text = "Exit"
        '
        'mnuEthernet
        '
        Me.mnuEthernet.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuComSetup})
        Me.mnuEthernet.Name = "mnuEthernet"
        Me.mnuEthernet.Size = New System.Drawing.Size(63, 20)
        Me.mnuEthernet.Text = "Ethernet"
        '
        'mnuComSetup
        '
        Me.mnuComSetup.Name = "mnuComSetup"
        Me.mnuComSetup.Size = New System.Drawing.Size(212, 22)
        Me.mnuComSetup.Text = "Communication Setup . . ."
        '
        'mnuSerial
        '
        Me.mnuSerial.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuCOM, Me.mnuUpgrade})
        Me.mnuSerial.Enabled = False
        Me.mnuSerial.Name = "mnuSerial"
        Me.mnuSerial.Size = New System.Drawing.Size(47, 20)
        Me.mnuSerial.Text = "Serial"
        '
        'mnuCOM
        '
        Me.mnuCOM.Name = "mnuCOM"
        Me.mnuCOM.Size = New System.Drawing.Size(180, 22)
        Me.mnuCOM.Text = "COM Port"
        '
        'mnuUpgrade
        '
        Me.mnuUpgrade.Name = "mnuUpgrade"
        Me.mnuUpgrade.Size = New System.Drawing.Size(180, 22)
        Me.mnuUpgrade.Text = "Firmware Upgrade..."
        '
        'mnuProtocol
        '
        Me.mnuProtocol.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuProto_Ethernet, Me.mnuProto_Serial})
        Me.mnuProtocol.Name = "mnuProtocol"
        Me.mnuProtocol.Size = New System.Drawing.Size(64, 20)
        Me.mnuProtocol.Text = "Protocol"
        '
        'mnuProto_Ethernet
        '
        Me.mnuProto_Ethernet.CheckOnClick = True
        Me.mnuProto_Ethernet.Name = "mnuProto_Ethernet"
        Me.mnuProto_Ethernet.Size = New System.Drawing.Size(152, 22)
        Me.mnuProto_Ethernet.Text = "Ethernet"
        '
        'mnuProto_Serial
        '
        Me.mnuProto_Serial.CheckOnClick = True
        Me.mnuProto_Serial.Name = "mnuProto_Serial"
        Me.mnuProto_Serial.Size = New System.Drawing.Size(152, 22)
        Me.mnuProto_Serial.Text = "Serial"
        '
        'mnuHelp
        '
        Me.mnuHelp.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuQuickStart, Me.mnuUserGuide, Me.mnuSupportSite})
        Me.mnuHelp.Name = "mnuHelp"
        Me.mnuHelp.Size = New System.Drawing.Size(44, 20)
        Me.mnuHelp.Text = "Help"
        '
        'mnuQuickStart
        '
        Me.mnuQuickStart.Name = "mnuQuickStart"
        Me.mnuQuickStart.Size = New System.Drawing.Size(166, 22)
        Me.mnuQuickStart.Text = "Quick Start Guide"
        '
        'mnuUserGuide
        '
        Me.mnuUserGuide.Name = "mnuUserGuide"
        Me.mnuUserGuide.Size = New System.Drawing.Size(166, 22)
        Me.mnuUserGuide.Text = "User Guide"
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.DefaultExt = "Iprg"
        Me.OpenFileDialog1.FileName = ".Iprg"
        Me.OpenFileDialog1.Filter = "(*.Iprg)|*.Iprg"
        '
        'SerialPort1
        '
        Me.SerialPort1.DtrEnable = True
        Me.SerialPort1.PortName = "COM3"
        Me.SerialPort1.ReadBufferSize = 256
        Me.SerialPort1.RtsEnable = True
        Me.SerialPort1.WriteBufferSize = 256
        '
        'dlgSaveFile
        '
        Me.dlgSaveFile.DefaultExt = "Iprg"
        Me.dlgSaveFile.FileName = ".Iprg"
        Me.dlgSaveFile.Filter = "(*.Iprg)|*.Iprg"
        Me.dlgSaveFile.InitialDirectory = "c:\indexdata"
        '
        'tmrTimer
        '
        Me.tmrTimer.Interval = 1000
        '
        'txtProgress
        '
        Me.txtProgress.AcceptsTab = True
        Me.txtProgress.BackColor = System.Drawing.Color.Gainsboro
        Me.txtProgress.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtProgress.Cursor = System.Windows.Forms.Cursors.Default
        Me.txtProgress.Location = New System.Drawing.Point(334, 32)
        Me.txtProgress.Name = "txtProgress"
        Me.txtProgress.ReadOnly = True
        Me.txtProgress.Size = New System.Drawing.Size(604, 13)
        Me.txtProgress.TabIndex = 30
        Me.txtProgress.TabStop = False
        Me.txtProgress.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'ProgressBar
        '
        Me.ProgressBar.Location = New System.Drawing.Point(411, 61)
        Me.ProgressBar.Name = "ProgressBar"
        Me.ProgressBar.Size = New System.Drawing.Size(461, 10)
        Me.ProgressBar.Step = 1
        Me.ProgressBar.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        Me.ProgressBar.TabIndex = 0
        '
        'TabPage4
        '
        Me.TabPage4.BackColor = System.Drawing.Color.DimGray
        Me.TabPage4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TabPage4.Controls.Add(Me.SplitContainer1)
        Me.TabPage4.Location = New System.Drawing.Point(4, 25)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(825, 412)
        Me.TabPage4.TabIndex = 4
        Me.TabPage4.Text = "            Module              "
        '
        'SplitContainer1
        '
        Me.SplitContainer1.BackColor = System.Drawing.Color.White
        Me.SplitContainer1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.SplitContainer1.IsSplitterFixed = True
        Me.SplitContainer1.Location = New System.Drawing.Point(-1, 14)
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.SplitContainer1.Panel1.Controls.Add(Me.pnlIPSearch)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.TabControl2)
        Me.SplitContainer1.Size = New System.Drawing.Size(825, 382)
        Me.SplitContainer1.SplitterDistance = 235
        Me.SplitContainer1.TabIndex = 1
        '
        'pnlIPSearch
        '
        Me.pnlIPSearch.Controls.Add(Me.ts_IPSearch)
        Me.pnlIPSearch.Controls.Add(Me.lstUDPSearch)
        Me.pnlIPSearch.Location = New System.Drawing.Point(3, 26)
        Me.pnlIPSearch.Name = "pnlIPSearch"
        Me.pnlIPSearch.Size = New System.Drawing.Size(229, 355)
        Me.pnlIPSearch.TabIndex = 65
        '
        'ts_IPSearch
        '
        Me.ts_IPSearch.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ts_IPSearch.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuSearch1, Me.mnuEdit1, Me.tsbReadModule})
        Me.ts_IPSearch.Location = New System.Drawing.Point(0, 0)
        Me.ts_IPSearch.Name = "ts_IPSearch"
        Me.ts_IPSearch.Size = New System.Drawing.Size(229, 25)
        Me.ts_IPSearch.TabIndex = 66
        Me.ts_IPSearch.Text = "ToolStrip5"
        '
        'mnuSearch1
        '
        Me.mnuSearch1.Font = New System.Drawing.Font("Arial", 10.0!)
        Me.mnuSearch1.Image = CType(resources.GetObject("mnuSearch1.Image"), System.Drawing.Image)
        Me.mnuSearch1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.mnuSearch1.Name = "mnuSearch1"
        Me.mnuSearch1.Size = New System.Drawing.Size(73, 22)
        Me.mnuSearch1.Text = "Search"
        '
        'mnuEdit1
        '
        Me.mnuEdit1.Enabled = False
        Me.mnuEdit1.Font = New System.Drawing.Font("Arial", 10.0!)
        Me.mnuEdit1.Image = CType(resources.GetObject("mnuEdit1.Image"), System.Drawing.Image)
        Me.mnuEdit1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.mnuEdit1.Name = "mnuEdit1"
        Me.mnuEdit1.Size = New System.Drawing.Size(52, 22)
        Me.mnuEdit1.Text = "Edit"
        '
        'tsbReadModule
        '
        Me.tsbReadModule.Font = New System.Drawing.Font("Arial", 10.0!)
        Me.tsbReadModule.Image = CType(resources.GetObject("tsbReadModule.Image"), System.Drawing.Image)
        Me.tsbReadModule.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbReadModule.Name = "tsbReadModule"
        Me.tsbReadModule.Size = New System.Drawing.Size(62, 22)
        Me.tsbReadModule.Text = "Read"
        '
        'lstUDPSearch
        '
        Me.lstUDPSearch.BackColor = System.Drawing.Color.White
        Me.lstUDPSearch.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader29, Me.ColumnHeader22})
        Me.lstUDPSearch.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstUDPSearch.FullRowSelect = True
        Me.lstUDPSearch.HideSelection = False
        Me.lstUDPSearch.Location = New System.Drawing.Point(2, 27)
        Me.lstUDPSearch.MultiSelect = False
        Me.lstUDPSearch.Name = "lstUDPSearch"
        Me.lstUDPSearch.Size = New System.Drawing.Size(226, 325)
        Me.lstUDPSearch.TabIndex = 60
        Me.lstUDPSearch.UseCompatibleStateImageBehavior = False
        Me.lstUDPSearch.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader29
        '
        Me.ColumnHeader29.Text = "#"
        Me.ColumnHeader29.Width = 28
        '
        'ColumnHeader22
        '
        Me.ColumnHeader22.Text = "IP Address"
        Me.ColumnHeader22.Width = 141
        '
        'TabControl2
        '
        Me.TabControl2.Controls.Add(Me.tabDeviceDetails)
        Me.TabControl2.Controls.Add(Me.TabPage6)
        Me.TabControl2.Controls.Add(Me.TabPage5)
        Me.TabControl2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabControl2.Location = New System.Drawing.Point(0, 0)
        Me.TabControl2.Name = "TabControl2"
        Me.TabControl2.SelectedIndex = 0
        Me.TabControl2.Size = New System.Drawing.Size(584, 380)
        Me.TabControl2.TabIndex = 1
        '
        'tabDeviceDetails
        '
        Me.tabDeviceDetails.Controls.Add(Me.ts_DeviceDetails)
        Me.tabDeviceDetails.Controls.Add(Me.lstEthernetDetails)
        Me.tabDeviceDetails.Location = New System.Drawing.Point(4, 23)
        Me.tabDeviceDetails.Name = "tabDeviceDetails"
        Me.tabDeviceDetails.Padding = New System.Windows.Forms.Padding(3)
        Me.tabDeviceDetails.Size = New System.Drawing.Size(576, 353)
        Me.tabDeviceDetails.TabIndex = 0
        Me.tabDeviceDetails.Text = "Device Details"
        Me.tabDeviceDetails.UseVisualStyleBackColor = True
        '
        'ts_DeviceDetails
        '
        Me.ts_DeviceDetails.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ts_DeviceDetails.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuRefresh1})
        Me.ts_DeviceDetails.Location = New System.Drawing.Point(3, 3)
        Me.ts_DeviceDetails.Name = "ts_DeviceDetails"
        Me.ts_DeviceDetails.Size = New System.Drawing.Size(570, 25)
        Me.ts_DeviceDetails.TabIndex = 1
        Me.ts_DeviceDetails.Text = "ToolStrip1"
        '
        'mnuRefresh1
        '
        Me.mnuRefresh1.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mnuRefresh1.Image = CType(resources.GetObject("mnuRefresh1.Image"), System.Drawing.Image)
        Me.mnuRefresh1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.mnuRefresh1.Name = "mnuRefresh1"
        Me.mnuRefresh1.Size = New System.Drawing.Size(78, 22)
        Me.mnuRefresh1.Text = "Refresh"
        '
        'lstEthernetDetails
        '
        Me.lstEthernetDetails.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.clmProperty, Me.clmValue})
        Me.lstEthernetDetails.GridLines = True
        Me.lstEthernetDetails.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lstEthernetDetails.Location = New System.Drawing.Point(3, 30)
        Me.lstEthernetDetails.MultiSelect = False
        Me.lstEthernetDetails.Name = "lstEthernetDetails"
        Me.lstEthernetDetails.Size = New System.Drawing.Size(570, 328)
        Me.lstEthernetDetails.TabIndex = 0
        Me.lstEthernetDetails.UseCompatibleStateImageBehavior = False
        Me.lstEthernetDetails.View = System.Windows.Forms.View.Details
        '
        'clmProperty
        '
        Me.clmProperty.Text = "Property"
        Me.clmProperty.Width = 160
        '
        'clmValue
        '
        Me.clmValue.Text = "Value"
        Me.clmValue.Width = 206
        '
        'TabPage6
        '
        Me.TabPage6.Controls.Add(Me.ts_EthernetConfig)
        Me.TabPage6.Controls.Add(Me.dgv_EthernetConfig)
        Me.TabPage6.Location = New System.Drawing.Point(4, 23)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage6.Size = New System.Drawing.Size(576, 353)
        Me.TabPage6.TabIndex = 1
        Me.TabPage6.Text = "Edit Device Details"
        Me.TabPage6.UseVisualStyleBackColor = True
        '
        'ts_EthernetConfig
        '
        Me.ts_EthernetConfig.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ts_EthernetConfig.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuRefresh, Me.mnuWrite})
        Me.ts_EthernetConfig.Location = New System.Drawing.Point(3, 3)
        Me.ts_EthernetConfig.Name = "ts_EthernetConfig"
        Me.ts_EthernetConfig.Size = New System.Drawing.Size(570, 25)
        Me.ts_EthernetConfig.TabIndex = 1
        Me.ts_EthernetConfig.Text = "ToolStrip2"
        '
        'mnuRefresh
        '
        Me.mnuRefresh.Font = New System.Drawing.Font("Arial", 10.0!)
        Me.mnuRefresh.Image = CType(resources.GetObject("mnuRefresh.Image"), System.Drawing.Image)
        Me.mnuRefresh.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.mnuRefresh.Name = "mnuRefresh"
        Me.mnuRefresh.Size = New System.Drawing.Size(78, 22)
        Me.mnuRefresh.Text = "Refresh"
        '
        'mnuWrite
        '
        Me.mnuWrite.Font = New System.Drawing.Font("Arial", 10.0!)
        Me.mnuWrite.Image = CType(resources.GetObject("mnuWrite.Image"), System.Drawing.Image)
        Me.mnuWrite.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.mnuWrite.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.mnuWrite.Name = "mnuWrite"
        Me.mnuWrite.Size = New System.Drawing.Size(61, 22)
        Me.mnuWrite.Text = "Write"
        '
        'dgv_EthernetConfig
        '
        Me.dgv_EthernetConfig.AllowUserToAddRows = False
        Me.dgv_EthernetConfig.AllowUserToDeleteRows = False
        Me.dgv_EthernetConfig.AllowUserToResizeColumns = False
        Me.dgv_EthernetConfig.AllowUserToResizeRows = False
        Me.dgv_EthernetConfig.BackgroundColor = System.Drawing.Color.White
        Me.dgv_EthernetConfig.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgv_EthernetConfig.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column1, Me.Column2, Me.clmUnits})
        Me.dgv_EthernetConfig.Location = New System.Drawing.Point(0, 30)
        Me.dgv_EthernetConfig.Name = "dgv_EthernetConfig"
        Me.dgv_EthernetConfig.RowHeadersVisible = False
        Me.dgv_EthernetConfig.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.dgv_EthernetConfig.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.dgv_EthernetConfig.Size = New System.Drawing.Size(573, 313)
        Me.dgv_EthernetConfig.TabIndex = 0
        '
        'Column1
        '
        Me.Column1.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.DisplayedCells
        Me.Column1.HeaderText = "Property"
        Me.Column1.Name = "Column1"
        Me.Column1.ReadOnly = True
        Me.Column1.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Column1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column1.Width = 54
        '
        'Column2
        '
        Me.Column2.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.Column2.HeaderText = "Value"
        Me.Column2.Name = "Column2"
        Me.Column2.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Column2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'clmUnits
        '
        Me.clmUnits.HeaderText = "Units"
        Me.clmUnits.Name = "clmUnits"
        Me.clmUnits.ReadOnly = True
        Me.clmUnits.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.clmUnits.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.lblClear)
        Me.TabPage5.Controls.Add(Me.Label27)
        Me.TabPage5.Controls.Add(Me.ts_SerialConfig)
        Me.TabPage5.Controls.Add(Me.Label1)
        Me.TabPage5.Controls.Add(Me.txtReadConfig)
        Me.TabPage5.Location = New System.Drawing.Point(4, 23)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage5.Size = New System.Drawing.Size(576, 353)
        Me.TabPage5.TabIndex = 2
        Me.TabPage5.Text = "Read Network Configuration"
        Me.TabPage5.UseVisualStyleBackColor = True
        '
        'lblClear
        '
        Me.lblClear.AutoSize = True
        Me.lblClear.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblClear.ForeColor = System.Drawing.Color.Blue
        Me.lblClear.Location = New System.Drawing.Point(6, 206)
        Me.lblClear.Name = "lblClear"
        Me.lblClear.Size = New System.Drawing.Size(39, 16)
        Me.lblClear.TabIndex = 13
        Me.lblClear.Text = "clear"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(6, 55)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(382, 14)
        Me.Label27.TabIndex = 12
        Me.Label27.Text = "Warning! This function should only be used before Module enters Polling Mode"
        '
        'ts_SerialConfig
        '
        Me.ts_SerialConfig.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ts_SerialConfig.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton1})
        Me.ts_SerialConfig.Location = New System.Drawing.Point(3, 3)
        Me.ts_SerialConfig.Name = "ts_SerialConfig"
        Me.ts_SerialConfig.Size = New System.Drawing.Size(570, 25)
        Me.ts_SerialConfig.TabIndex = 11
        Me.ts_SerialConfig.Text = "ToolStrip3"
        '
        'ToolStripButton1
        '
        Me.ToolStripButton1.Font = New System.Drawing.Font("Arial", 10.0!)
        Me.ToolStripButton1.Image = CType(resources.GetObject("ToolStripButton1.Image"), System.Drawing.Image)
        Me.ToolStripButton1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Size = New System.Drawing.Size(78, 22)
        Me.ToolStripButton1.Text = "  Read  "
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(6, 41)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(324, 14)
        Me.Label1.TabIndex = 10
        Me.Label1.Text = "Module Network Configuration can be read via. RS485 connection"
        '
        'txtReadConfig
        '
        Me.txtReadConfig.BackColor = System.Drawing.Color.White
        Me.txtReadConfig.Font = New System.Drawing.Font("Courier New", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtReadConfig.Location = New System.Drawing.Point(6, 73)
        Me.txtReadConfig.Multiline = True
        Me.txtReadConfig.Name = "txtReadConfig"
        Me.txtReadConfig.ReadOnly = True
        Me.txtReadConfig.Size = New System.Drawing.Size(560, 130)
        Me.txtReadConfig.TabIndex = 2
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.Color.Gainsboro
        Me.TabPage1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TabPage1.Controls.Add(Me.chkMonitorTracking)
        Me.TabPage1.Controls.Add(Me.Panel6)
        Me.TabPage1.Controls.Add(Me.pnlZoneCounts)
        Me.TabPage1.Controls.Add(Me.btnMonitor)
        Me.TabPage1.Controls.Add(Me.pnlMonitorEvents)
        Me.TabPage1.Controls.Add(Me.pnlMonitorTracking)
        Me.TabPage1.Location = New System.Drawing.Point(4, 25)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Size = New System.Drawing.Size(825, 412)
        Me.TabPage1.TabIndex = 3
        Me.TabPage1.Text = "             Monitor             "
        '
        'chkMonitorTracking
        '
        Me.chkMonitorTracking.AutoSize = True
        Me.chkMonitorTracking.Location = New System.Drawing.Point(33, 78)
        Me.chkMonitorTracking.Name = "chkMonitorTracking"
        Me.chkMonitorTracking.Size = New System.Drawing.Size(125, 20)
        Me.chkMonitorTracking.TabIndex = 83
        Me.chkMonitorTracking.Text = "Wheel Tracking"
        Me.chkMonitorTracking.UseVisualStyleBackColor = True
        '
        'Panel6
        '
        Me.Panel6.BackColor = System.Drawing.Color.Black
        Me.Panel6.Location = New System.Drawing.Point(-4, 104)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(832, 2)
        Me.Panel6.TabIndex = 78
        '
        'pnlZoneCounts
        '
        Me.pnlZoneCounts.BackColor = System.Drawing.Color.Gainsboro
        Me.pnlZoneCounts.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlZoneCounts.Controls.Add(Me.txtZone1Count1)
        Me.pnlZoneCounts.Controls.Add(Me.Label15)
        Me.pnlZoneCounts.Controls.Add(Me.txtZone2Count1)
        Me.pnlZoneCounts.Controls.Add(Me.Label14)
        Me.pnlZoneCounts.Controls.Add(Me.txtZone1Count)
        Me.pnlZoneCounts.Controls.Add(Me.txtZone3Count1)
        Me.pnlZoneCounts.Controls.Add(Me.Label13)
        Me.pnlZoneCounts.Controls.Add(Me.txtZone2Count)
        Me.pnlZoneCounts.Controls.Add(Me.txtZone4Count1)
        Me.pnlZoneCounts.Controls.Add(Me.Label12)
        Me.pnlZoneCounts.Controls.Add(Me.txtZone3Count)
        Me.pnlZoneCounts.Controls.Add(Me.txtZone4Count)
        Me.pnlZoneCounts.Location = New System.Drawing.Point(181, 1)
        Me.pnlZoneCounts.Name = "pnlZoneCounts"
        Me.pnlZoneCounts.Size = New System.Drawing.Size(460, 104)
        Me.pnlZoneCounts.TabIndex = 75
        '
        'txtZone1Count1
        '
        Me.txtZone1Count1.BackColor = System.Drawing.Color.White
        Me.txtZone1Count1.CausesValidation = False
        Me.txtZone1Count1.Cursor = System.Windows.Forms.Cursors.Default
        Me.txtZone1Count1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtZone1Count1.Location = New System.Drawing.Point(27, 67)
        Me.txtZone1Count1.Name = "txtZone1Count1"
        Me.txtZone1Count1.ReadOnly = True
        Me.txtZone1Count1.Size = New System.Drawing.Size(97, 20)
        Me.txtZone1Count1.TabIndex = 65
        Me.txtZone1Count1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(352, 6)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(65, 20)
        Me.Label15.TabIndex = 28
        Me.Label15.Text = "Zone 4"
        '
        'txtZone2Count1
        '
        Me.txtZone2Count1.BackColor = System.Drawing.Color.White
        Me.txtZone2Count1.CausesValidation = False
        Me.txtZone2Count1.Cursor = System.Windows.Forms.Cursors.Default
        Me.txtZone2Count1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtZone2Count1.Location = New System.Drawing.Point(130, 67)
        Me.txtZone2Count1.Name = "txtZone2Count1"
        Me.txtZone2Count1.ReadOnly = True
        Me.txtZone2Count1.Size = New System.Drawing.Size(97, 20)
        Me.txtZone2Count1.TabIndex = 66
        Me.txtZone2Count1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(249, 6)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(65, 20)
        Me.Label14.TabIndex = 27
        Me.Label14.Text = "Zone 3"
        '
        'txtZone1Count
        '
        Me.txtZone1Count.BackColor = System.Drawing.Color.White
        Me.txtZone1Count.CausesValidation = False
        Me.txtZone1Count.Cursor = System.Windows.Forms.Cursors.Default
        Me.txtZone1Count.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtZone1Count.Location = New System.Drawing.Point(27, 31)
        Me.txtZone1Count.Name = "txtZone1Count"
        Me.txtZone1Count.ReadOnly = True
        Me.txtZone1Count.Size = New System.Drawing.Size(97, 35)
        Me.txtZone1Count.TabIndex = 21
        Me.txtZone1Count.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtZone3Count1
        '
        Me.txtZone3Count1.BackColor = System.Drawing.Color.White
        Me.txtZone3Count1.CausesValidation = False
        Me.txtZone3Count1.Cursor = System.Windows.Forms.Cursors.Default
        Me.txtZone3Count1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtZone3Count1.Location = New System.Drawing.Point(233, 67)
        Me.txtZone3Count1.Name = "txtZone3Count1"
        Me.txtZone3Count1.ReadOnly = True
        Me.txtZone3Count1.Size = New System.Drawing.Size(97, 20)
        Me.txtZone3Count1.TabIndex = 67
        Me.txtZone3Count1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(146, 6)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(65, 20)
        Me.Label13.TabIndex = 26
        Me.Label13.Text = "Zone 2"
        '
        'txtZone2Count
        '
        Me.txtZone2Count.BackColor = System.Drawing.Color.White
        Me.txtZone2Count.CausesValidation = False
        Me.txtZone2Count.Cursor = System.Windows.Forms.Cursors.Default
        Me.txtZone2Count.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtZone2Count.Location = New System.Drawing.Point(130, 31)
        Me.txtZone2Count.Name = "txtZone2Count"
        Me.txtZone2Count.ReadOnly = True
        Me.txtZone2Count.Size = New System.Drawing.Size(97, 35)
        Me.txtZone2Count.TabIndex = 22
        Me.txtZone2Count.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtZone4Count1
        '
        Me.txtZone4Count1.BackColor = System.Drawing.Color.White
        Me.txtZone4Count1.CausesValidation = False
        Me.txtZone4Count1.Cursor = System.Windows.Forms.Cursors.Default
        Me.txtZone4Count1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtZone4Count1.Location = New System.Drawing.Point(336, 67)
        Me.txtZone4Count1.Name = "txtZone4Count1"
        Me.txtZone4Count1.ReadOnly = True
        Me.txtZone4Count1.Size = New System.Drawing.Size(97, 20)
        Me.txtZone4Count1.TabIndex = 68
        Me.txtZone4Count1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(43, 6)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(65, 20)
        Me.Label12.TabIndex = 25
        Me.Label12.Text = "Zone 1"
        '
        'txtZone3Count
        '
        Me.txtZone3Count.BackColor = System.Drawing.Color.White
        Me.txtZone3Count.CausesValidation = False
        Me.txtZone3Count.Cursor = System.Windows.Forms.Cursors.Default
        Me.txtZone3Count.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtZone3Count.Location = New System.Drawing.Point(233, 31)
        Me.txtZone3Count.Name = "txtZone3Count"
        Me.txtZone3Count.ReadOnly = True
        Me.txtZone3Count.Size = New System.Drawing.Size(97, 35)
        Me.txtZone3Count.TabIndex = 23
        Me.txtZone3Count.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtZone4Count
        '
        Me.txtZone4Count.BackColor = System.Drawing.Color.White
        Me.txtZone4Count.CausesValidation = False
        Me.txtZone4Count.Cursor = System.Windows.Forms.Cursors.Default
        Me.txtZone4Count.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtZone4Count.Location = New System.Drawing.Point(336, 31)
        Me.txtZone4Count.Name = "txtZone4Count"
        Me.txtZone4Count.ReadOnly = True
        Me.txtZone4Count.Size = New System.Drawing.Size(97, 35)
        Me.txtZone4Count.TabIndex = 24
        Me.txtZone4Count.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'btnMonitor
        '
        Me.btnMonitor.BackColor = System.Drawing.Color.WhiteSmoke
        Me.btnMonitor.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnMonitor.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnMonitor.Location = New System.Drawing.Point(46, 31)
        Me.btnMonitor.Name = "btnMonitor"
        Me.btnMonitor.Size = New System.Drawing.Size(97, 26)
        Me.btnMonitor.TabIndex = 64
        Me.btnMonitor.Text = "Start"
        Me.btnMonitor.UseVisualStyleBackColor = False
        '
        'pnlMonitorEvents
        '
        Me.pnlMonitorEvents.Controls.Add(Me.lstEventMonitor)
        Me.pnlMonitorEvents.Controls.Add(Me.Panel7)
        Me.pnlMonitorEvents.Location = New System.Drawing.Point(0, 104)
        Me.pnlMonitorEvents.Name = "pnlMonitorEvents"
        Me.pnlMonitorEvents.Size = New System.Drawing.Size(824, 307)
        Me.pnlMonitorEvents.TabIndex = 81
        '
        'lstEventMonitor
        '
        Me.lstEventMonitor.BackColor = System.Drawing.Color.White
        Me.lstEventMonitor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lstEventMonitor.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader23, Me.ColumnHeader24, Me.ColumnHeader25, Me.ColumnHeader26, Me.ColumnHeader20, Me.ColumnHeader21})
        Me.lstEventMonitor.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstEventMonitor.GridLines = True
        Me.lstEventMonitor.Location = New System.Drawing.Point(0, 0)
        Me.lstEventMonitor.Name = "lstEventMonitor"
        Me.lstEventMonitor.Size = New System.Drawing.Size(603, 302)
        Me.lstEventMonitor.TabIndex = 74
        Me.lstEventMonitor.UseCompatibleStateImageBehavior = False
        Me.lstEventMonitor.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader23
        '
        Me.ColumnHeader23.Text = "Event ID"
        Me.ColumnHeader23.Width = 55
        '
        'ColumnHeader24
        '
        Me.ColumnHeader24.Text = "Event Description"
        Me.ColumnHeader24.Width = 132
        '
        'ColumnHeader25
        '
        Me.ColumnHeader25.Text = "Date/Time"
        Me.ColumnHeader25.Width = 127
        '
        'ColumnHeader26
        '
        Me.ColumnHeader26.Text = "Additional Information"
        Me.ColumnHeader26.Width = 565
        '
        'ColumnHeader20
        '
        Me.ColumnHeader20.Text = "Inputs/Outputs"
        '
        'ColumnHeader21
        '
        Me.ColumnHeader21.Text = "Event String"
        '
        'Panel7
        '
        Me.Panel7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel7.Controls.Add(Me.Label6)
        Me.Panel7.Controls.Add(Me.Label5)
        Me.Panel7.Controls.Add(Me.Label43)
        Me.Panel7.Controls.Add(Me.Label18)
        Me.Panel7.Controls.Add(Me.picOutput6)
        Me.Panel7.Controls.Add(Me.Label42)
        Me.Panel7.Controls.Add(Me.Label20)
        Me.Panel7.Controls.Add(Me.picInput0)
        Me.Panel7.Controls.Add(Me.Label41)
        Me.Panel7.Controls.Add(Me.picInput7)
        Me.Panel7.Controls.Add(Me.Label21)
        Me.Panel7.Controls.Add(Me.Label40)
        Me.Panel7.Controls.Add(Me.picOutput5)
        Me.Panel7.Controls.Add(Me.Label17)
        Me.Panel7.Controls.Add(Me.Label39)
        Me.Panel7.Controls.Add(Me.Label19)
        Me.Panel7.Controls.Add(Me.picOutput7)
        Me.Panel7.Controls.Add(Me.Label38)
        Me.Panel7.Controls.Add(Me.picInput1)
        Me.Panel7.Controls.Add(Me.Label22)
        Me.Panel7.Controls.Add(Me.Label34)
        Me.Panel7.Controls.Add(Me.picInput4)
        Me.Panel7.Controls.Add(Me.picOutput2)
        Me.Panel7.Controls.Add(Me.picOutput4)
        Me.Panel7.Controls.Add(Me.Label16)
        Me.Panel7.Controls.Add(Me.picOutput0)
        Me.Panel7.Controls.Add(Me.picInput5)
        Me.Panel7.Controls.Add(Me.Label23)
        Me.Panel7.Controls.Add(Me.picInput2)
        Me.Panel7.Controls.Add(Me.picInput6)
        Me.Panel7.Controls.Add(Me.picOutput1)
        Me.Panel7.Controls.Add(Me.picInput3)
        Me.Panel7.Controls.Add(Me.Label4)
        Me.Panel7.Controls.Add(Me.picOutput3)
        Me.Panel7.Location = New System.Drawing.Point(603, 0)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(221, 301)
        Me.Panel7.TabIndex = 79
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(15, 97)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(55, 16)
        Me.Label6.TabIndex = 88
        Me.Label6.Text = "A L Rev."
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(5, 65)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(66, 16)
        Me.Label5.TabIndex = 87
        Me.Label5.Text = "A L Norm."
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.BackColor = System.Drawing.Color.Transparent
        Me.Label43.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label43.Location = New System.Drawing.Point(165, 33)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(42, 16)
        Me.Label43.TabIndex = 86
        Me.Label43.Text = "TB1-1"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.BackColor = System.Drawing.Color.Transparent
        Me.Label18.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(62, 8)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(52, 16)
        Me.Label18.TabIndex = 31
        Me.Label18.Text = "LEDS2"
        '
        'picOutput6
        '
        Me.picOutput6.BackColor = System.Drawing.Color.White
        Me.picOutput6.BackgroundImage = CType(resources.GetObject("picOutput6.BackgroundImage"), System.Drawing.Image)
        Me.picOutput6.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.picOutput6.InitialImage = Nothing
        Me.picOutput6.Location = New System.Drawing.Point(77, 61)
        Me.picOutput6.Name = "picOutput6"
        Me.picOutput6.Size = New System.Drawing.Size(25, 25)
        Me.picOutput6.TabIndex = 57
        Me.picOutput6.TabStop = False
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.BackColor = System.Drawing.Color.Transparent
        Me.Label42.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label42.Location = New System.Drawing.Point(165, 65)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(42, 16)
        Me.Label42.TabIndex = 85
        Me.Label42.Text = "TB1-2"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.BackColor = System.Drawing.Color.Transparent
        Me.Label20.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(25, 225)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(47, 16)
        Me.Label20.TabIndex = 70
        Me.Label20.Text = "Zone 2"
        '
        'picInput0
        '
        Me.picInput0.BackColor = System.Drawing.Color.White
        Me.picInput0.BackgroundImage = CType(resources.GetObject("picInput0.BackgroundImage"), System.Drawing.Image)
        Me.picInput0.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.picInput0.InitialImage = Nothing
        Me.picInput0.Location = New System.Drawing.Point(135, 253)
        Me.picInput0.Name = "picInput0"
        Me.picInput0.Size = New System.Drawing.Size(25, 25)
        Me.picInput0.TabIndex = 55
        Me.picInput0.TabStop = False
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.BackColor = System.Drawing.Color.Transparent
        Me.Label41.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label41.Location = New System.Drawing.Point(165, 97)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(42, 16)
        Me.Label41.TabIndex = 84
        Me.Label41.Text = "TB1-3"
        '
        'picInput7
        '
        Me.picInput7.BackColor = System.Drawing.Color.White
        Me.picInput7.BackgroundImage = CType(resources.GetObject("picInput7.BackgroundImage"), System.Drawing.Image)
        Me.picInput7.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.picInput7.InitialImage = Nothing
        Me.picInput7.Location = New System.Drawing.Point(135, 29)
        Me.picInput7.Name = "picInput7"
        Me.picInput7.Size = New System.Drawing.Size(25, 25)
        Me.picInput7.TabIndex = 48
        Me.picInput7.TabStop = False
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.BackColor = System.Drawing.Color.Transparent
        Me.Label21.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(25, 193)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(47, 16)
        Me.Label21.TabIndex = 71
        Me.Label21.Text = "Zone 3"
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.BackColor = System.Drawing.Color.Transparent
        Me.Label40.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label40.Location = New System.Drawing.Point(165, 129)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(42, 16)
        Me.Label40.TabIndex = 83
        Me.Label40.Text = "TB1-4"
        '
        'picOutput5
        '
        Me.picOutput5.BackColor = System.Drawing.Color.White
        Me.picOutput5.BackgroundImage = CType(resources.GetObject("picOutput5.BackgroundImage"), System.Drawing.Image)
        Me.picOutput5.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.picOutput5.InitialImage = Nothing
        Me.picOutput5.Location = New System.Drawing.Point(77, 93)
        Me.picOutput5.Name = "picOutput5"
        Me.picOutput5.Size = New System.Drawing.Size(25, 25)
        Me.picOutput5.TabIndex = 58
        Me.picOutput5.TabStop = False
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(120, 8)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(52, 16)
        Me.Label17.TabIndex = 30
        Me.Label17.Text = "LEDS1"
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.BackColor = System.Drawing.Color.Transparent
        Me.Label39.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label39.Location = New System.Drawing.Point(165, 161)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(42, 16)
        Me.Label39.TabIndex = 82
        Me.Label39.Text = "TB1-5"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.BackColor = System.Drawing.Color.Transparent
        Me.Label19.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(25, 257)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(47, 16)
        Me.Label19.TabIndex = 69
        Me.Label19.Text = "Zone 1"
        '
        'picOutput7
        '
        Me.picOutput7.BackColor = System.Drawing.Color.White
        Me.picOutput7.BackgroundImage = CType(resources.GetObject("picOutput7.BackgroundImage"), System.Drawing.Image)
        Me.picOutput7.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.picOutput7.InitialImage = Nothing
        Me.picOutput7.Location = New System.Drawing.Point(77, 29)
        Me.picOutput7.Name = "picOutput7"
        Me.picOutput7.Size = New System.Drawing.Size(25, 25)
        Me.picOutput7.TabIndex = 56
        Me.picOutput7.TabStop = False
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.BackColor = System.Drawing.Color.Transparent
        Me.Label38.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.Location = New System.Drawing.Point(165, 193)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(42, 16)
        Me.Label38.TabIndex = 81
        Me.Label38.Text = "TB1-6"
        '
        'picInput1
        '
        Me.picInput1.BackColor = System.Drawing.Color.White
        Me.picInput1.BackgroundImage = CType(resources.GetObject("picInput1.BackgroundImage"), System.Drawing.Image)
        Me.picInput1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.picInput1.InitialImage = Nothing
        Me.picInput1.Location = New System.Drawing.Point(135, 221)
        Me.picInput1.Name = "picInput1"
        Me.picInput1.Size = New System.Drawing.Size(25, 25)
        Me.picInput1.TabIndex = 54
        Me.picInput1.TabStop = False
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.BackColor = System.Drawing.Color.Transparent
        Me.Label22.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(25, 161)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(47, 16)
        Me.Label22.TabIndex = 72
        Me.Label22.Text = "Zone 4"
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.BackColor = System.Drawing.Color.Transparent
        Me.Label34.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.Location = New System.Drawing.Point(165, 225)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(42, 16)
        Me.Label34.TabIndex = 80
        Me.Label34.Text = "TB1-7"
        '
        'picInput4
        '
        Me.picInput4.BackColor = System.Drawing.Color.White
        Me.picInput4.BackgroundImage = CType(resources.GetObject("picInput4.BackgroundImage"), System.Drawing.Image)
        Me.picInput4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.picInput4.InitialImage = Nothing
        Me.picInput4.Location = New System.Drawing.Point(135, 125)
        Me.picInput4.Name = "picInput4"
        Me.picInput4.Size = New System.Drawing.Size(25, 25)
        Me.picInput4.TabIndex = 51
        Me.picInput4.TabStop = False
        '
        'picOutput2
        '
        Me.picOutput2.BackColor = System.Drawing.Color.White
        Me.picOutput2.BackgroundImage = CType(resources.GetObject("picOutput2.BackgroundImage"), System.Drawing.Image)
        Me.picOutput2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.picOutput2.InitialImage = Nothing
        Me.picOutput2.Location = New System.Drawing.Point(77, 189)
        Me.picOutput2.Name = "picOutput2"
        Me.picOutput2.Size = New System.Drawing.Size(25, 25)
        Me.picOutput2.TabIndex = 61
        Me.picOutput2.TabStop = False
        '
        'picOutput4
        '
        Me.picOutput4.BackColor = System.Drawing.Color.White
        Me.picOutput4.BackgroundImage = CType(resources.GetObject("picOutput4.BackgroundImage"), System.Drawing.Image)
        Me.picOutput4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.picOutput4.InitialImage = Nothing
        Me.picOutput4.Location = New System.Drawing.Point(77, 125)
        Me.picOutput4.Name = "picOutput4"
        Me.picOutput4.Size = New System.Drawing.Size(25, 25)
        Me.picOutput4.TabIndex = 59
        Me.picOutput4.TabStop = False
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(165, 257)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(42, 16)
        Me.Label16.TabIndex = 79
        Me.Label16.Text = "TB1-8"
        '
        'picOutput0
        '
        Me.picOutput0.BackColor = System.Drawing.Color.White
        Me.picOutput0.BackgroundImage = CType(resources.GetObject("picOutput0.BackgroundImage"), System.Drawing.Image)
        Me.picOutput0.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.picOutput0.InitialImage = Nothing
        Me.picOutput0.Location = New System.Drawing.Point(77, 253)
        Me.picOutput0.Name = "picOutput0"
        Me.picOutput0.Size = New System.Drawing.Size(25, 25)
        Me.picOutput0.TabIndex = 63
        Me.picOutput0.TabStop = False
        '
        'picInput5
        '
        Me.picInput5.BackColor = System.Drawing.Color.White
        Me.picInput5.BackgroundImage = CType(resources.GetObject("picInput5.BackgroundImage"), System.Drawing.Image)
        Me.picInput5.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.picInput5.InitialImage = Nothing
        Me.picInput5.Location = New System.Drawing.Point(135, 93)
        Me.picInput5.Name = "picInput5"
        Me.picInput5.Size = New System.Drawing.Size(25, 25)
        Me.picInput5.TabIndex = 50
        Me.picInput5.TabStop = False
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.BackColor = System.Drawing.Color.Transparent
        Me.Label23.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(4, 129)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(69, 16)
        Me.Label23.TabIndex = 73
        Me.Label23.Text = "Zone Fault"
        '
        'picInput2
        '
        Me.picInput2.BackColor = System.Drawing.Color.White
        Me.picInput2.BackgroundImage = CType(resources.GetObject("picInput2.BackgroundImage"), System.Drawing.Image)
        Me.picInput2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.picInput2.InitialImage = Nothing
        Me.picInput2.Location = New System.Drawing.Point(135, 189)
        Me.picInput2.Name = "picInput2"
        Me.picInput2.Size = New System.Drawing.Size(25, 25)
        Me.picInput2.TabIndex = 53
        Me.picInput2.TabStop = False
        '
        'picInput6
        '
        Me.picInput6.BackColor = System.Drawing.Color.White
        Me.picInput6.BackgroundImage = CType(resources.GetObject("picInput6.BackgroundImage"), System.Drawing.Image)
        Me.picInput6.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.picInput6.InitialImage = Nothing
        Me.picInput6.Location = New System.Drawing.Point(135, 61)
        Me.picInput6.Name = "picInput6"
        Me.picInput6.Size = New System.Drawing.Size(25, 25)
        Me.picInput6.TabIndex = 49
        Me.picInput6.TabStop = False
        '
        'picOutput1
        '
        Me.picOutput1.BackColor = System.Drawing.Color.White
        Me.picOutput1.BackgroundImage = CType(resources.GetObject("picOutput1.BackgroundImage"), System.Drawing.Image)
        Me.picOutput1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.picOutput1.InitialImage = Nothing
        Me.picOutput1.Location = New System.Drawing.Point(77, 221)
        Me.picOutput1.Name = "picOutput1"
        Me.picOutput1.Size = New System.Drawing.Size(25, 25)
        Me.picOutput1.TabIndex = 62
        Me.picOutput1.TabStop = False
        '
        'picInput3
        '
        Me.picInput3.BackColor = System.Drawing.Color.White
        Me.picInput3.BackgroundImage = CType(resources.GetObject("picInput3.BackgroundImage"), System.Drawing.Image)
        Me.picInput3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.picInput3.InitialImage = Nothing
        Me.picInput3.Location = New System.Drawing.Point(135, 157)
        Me.picInput3.Name = "picInput3"
        Me.picInput3.Size = New System.Drawing.Size(25, 25)
        Me.picInput3.TabIndex = 52
        Me.picInput3.TabStop = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(5, 33)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(67, 16)
        Me.Label4.TabIndex = 76
        Me.Label4.Text = "Run Mode"
        '
        'picOutput3
        '
        Me.picOutput3.BackColor = System.Drawing.Color.White
        Me.picOutput3.BackgroundImage = CType(resources.GetObject("picOutput3.BackgroundImage"), System.Drawing.Image)
        Me.picOutput3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.picOutput3.InitialImage = Nothing
        Me.picOutput3.Location = New System.Drawing.Point(77, 157)
        Me.picOutput3.Name = "picOutput3"
        Me.picOutput3.Size = New System.Drawing.Size(25, 25)
        Me.picOutput3.TabIndex = 60
        Me.picOutput3.TabStop = False
        '
        'pnlMonitorTracking
        '
        Me.pnlMonitorTracking.BackColor = System.Drawing.Color.Gainsboro
        Me.pnlMonitorTracking.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlMonitorTracking.Controls.Add(Me.dgv_MonitorTracking)
        Me.pnlMonitorTracking.Location = New System.Drawing.Point(0, 104)
        Me.pnlMonitorTracking.Name = "pnlMonitorTracking"
        Me.pnlMonitorTracking.Size = New System.Drawing.Size(824, 307)
        Me.pnlMonitorTracking.TabIndex = 82
        '
        'dgv_MonitorTracking
        '
        Me.dgv_MonitorTracking.AllowUserToAddRows = False
        Me.dgv_MonitorTracking.AllowUserToDeleteRows = False
        Me.dgv_MonitorTracking.AllowUserToResizeColumns = False
        Me.dgv_MonitorTracking.AllowUserToResizeRows = False
        Me.dgv_MonitorTracking.BackgroundColor = System.Drawing.Color.White
        Me.dgv_MonitorTracking.CausesValidation = False
        Me.dgv_MonitorTracking.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgv_MonitorTracking.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn1, Me.DataGridViewTextBoxColumn2, Me.DataGridViewTextBoxColumn3, Me.DataGridViewTextBoxColumn4, Me.DataGridViewTextBoxColumn5, Me.DataGridViewTextBoxColumn6, Me.DataGridViewTextBoxColumn7, Me.DataGridViewTextBoxColumn8})
        Me.dgv_MonitorTracking.Location = New System.Drawing.Point(-1, 8)
        Me.dgv_MonitorTracking.MultiSelect = False
        Me.dgv_MonitorTracking.Name = "dgv_MonitorTracking"
        Me.dgv_MonitorTracking.ReadOnly = True
        Me.dgv_MonitorTracking.RowHeadersVisible = False
        Me.dgv_MonitorTracking.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.dgv_MonitorTracking.RowsDefaultCellStyle = DataGridViewCellStyle11
        Me.dgv_MonitorTracking.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.dgv_MonitorTracking.ShowCellErrors = False
        Me.dgv_MonitorTracking.ShowEditingIcon = False
        Me.dgv_MonitorTracking.ShowRowErrors = False
        Me.dgv_MonitorTracking.Size = New System.Drawing.Size(824, 291)
        Me.dgv_MonitorTracking.TabIndex = 3
        Me.dgv_MonitorTracking.TabStop = False
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.HeaderText = "Zone 1"
        Me.DataGridViewTextBoxColumn1.MinimumWidth = 103
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        Me.DataGridViewTextBoxColumn1.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn1.Width = 103
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.HeaderText = ""
        Me.DataGridViewTextBoxColumn2.MinimumWidth = 103
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.ReadOnly = True
        Me.DataGridViewTextBoxColumn2.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn2.Width = 103
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.HeaderText = "Zone 2"
        Me.DataGridViewTextBoxColumn3.MinimumWidth = 103
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.ReadOnly = True
        Me.DataGridViewTextBoxColumn3.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn3.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn3.Width = 103
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.HeaderText = ""
        Me.DataGridViewTextBoxColumn4.MinimumWidth = 103
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.ReadOnly = True
        Me.DataGridViewTextBoxColumn4.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn4.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn4.Width = 103
        '
        'DataGridViewTextBoxColumn5
        '
        Me.DataGridViewTextBoxColumn5.HeaderText = "Zone 3"
        Me.DataGridViewTextBoxColumn5.MinimumWidth = 103
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.ReadOnly = True
        Me.DataGridViewTextBoxColumn5.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn5.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn5.Width = 103
        '
        'DataGridViewTextBoxColumn6
        '
        Me.DataGridViewTextBoxColumn6.HeaderText = ""
        Me.DataGridViewTextBoxColumn6.MinimumWidth = 103
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        Me.DataGridViewTextBoxColumn6.ReadOnly = True
        Me.DataGridViewTextBoxColumn6.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn6.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn6.Width = 103
        '
        'DataGridViewTextBoxColumn7
        '
        Me.DataGridViewTextBoxColumn7.HeaderText = "Zone 4"
        Me.DataGridViewTextBoxColumn7.MinimumWidth = 103
        Me.DataGridViewTextBoxColumn7.Name = "DataGridViewTextBoxColumn7"
        Me.DataGridViewTextBoxColumn7.ReadOnly = True
        Me.DataGridViewTextBoxColumn7.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn7.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn7.Width = 103
        '
        'DataGridViewTextBoxColumn8
        '
        Me.DataGridViewTextBoxColumn8.HeaderText = ""
        Me.DataGridViewTextBoxColumn8.MinimumWidth = 103
        Me.DataGridViewTextBoxColumn8.Name = "DataGridViewTextBoxColumn8"
        Me.DataGridViewTextBoxColumn8.ReadOnly = True
        Me.DataGridViewTextBoxColumn8.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn8.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn8.Width = 103
        Me.dgv_MonitorTracking.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.ColumnHeaderSelect
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.Color.Gainsboro
        Me.TabPage2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TabPage2.Controls.Add(Me.ts_EventLog)
        Me.TabPage2.Controls.Add(Me.lstEventLog)
        Me.TabPage2.Location = New System.Drawing.Point(4, 25)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(825, 412)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "              Event Log              "
        '
        'ts_EventLog
        '
        Me.ts_EventLog.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ts_EventLog.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuReadLog, Me.ToolStripDropDownButton1})
        Me.ts_EventLog.Location = New System.Drawing.Point(3, 3)
        Me.ts_EventLog.Name = "ts_EventLog"
        Me.ts_EventLog.Size = New System.Drawing.Size(817, 25)
        Me.ts_EventLog.TabIndex = 49
        Me.ts_EventLog.Text = "ToolStrip4"
        '
        'mnuReadLog
        '
        Me.mnuReadLog.Font = New System.Drawing.Font("Arial", 10.0!)
        Me.mnuReadLog.Image = CType(resources.GetObject("mnuReadLog.Image"), System.Drawing.Image)
        Me.mnuReadLog.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.mnuReadLog.Name = "mnuReadLog"
        Me.mnuReadLog.Size = New System.Drawing.Size(90, 22)
        Me.mnuReadLog.Text = "Read Log"
        '
        'ToolStripDropDownButton1
        '
        Me.ToolStripDropDownButton1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsdd_toExcel, Me.tsdd_toCSVFile, Me.tsdd_toText})
        Me.ToolStripDropDownButton1.Font = New System.Drawing.Font("Arial", 10.0!)
        Me.ToolStripDropDownButton1.Image = CType(resources.GetObject("ToolStripDropDownButton1.Image"), System.Drawing.Image)
        Me.ToolStripDropDownButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripDropDownButton1.Name = "ToolStripDropDownButton1"
        Me.ToolStripDropDownButton1.Size = New System.Drawing.Size(105, 22)
        Me.ToolStripDropDownButton1.Text = "Export Log"
        '
        'tsdd_toExcel
        '
        Me.tsdd_toExcel.Name = "tsdd_toExcel"
        Me.tsdd_toExcel.Size = New System.Drawing.Size(136, 22)
        Me.tsdd_toExcel.Text = "To Excel.."
        '
        'tsdd_toCSVFile
        '
        Me.tsdd_toCSVFile.Name = "tsdd_toCSVFile"
        Me.tsdd_toCSVFile.Size = New System.Drawing.Size(136, 22)
        Me.tsdd_toCSVFile.Text = "To CSV.."
        '
        'tsdd_toText
        '
        Me.tsdd_toText.Name = "tsdd_toText"
        Me.tsdd_toText.Size = New System.Drawing.Size(136, 22)
        Me.tsdd_toText.Text = "To text..."
        '
        'lstEventLog
        '
        Me.lstEventLog.BackColor = System.Drawing.Color.White
        Me.lstEventLog.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lstEventLog.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3, Me.ColumnHeader4, Me.ColumnHeader12, Me.ColumnHeader16, Me.clm_EventIPAddress})
        Me.lstEventLog.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstEventLog.FullRowSelect = True
        Me.lstEventLog.GridLines = True
        Me.lstEventLog.Location = New System.Drawing.Point(-1, 31)
        Me.lstEventLog.Name = "lstEventLog"
        Me.lstEventLog.ShowItemToolTips = True
        Me.lstEventLog.Size = New System.Drawing.Size(825, 377)
        Me.lstEventLog.TabIndex = 45
        Me.lstEventLog.UseCompatibleStateImageBehavior = False
        Me.lstEventLog.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Event ID"
        Me.ColumnHeader1.Width = 86
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Event Description"
        Me.ColumnHeader2.Width = 146
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "Date/Time"
        Me.ColumnHeader3.Width = 128
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = "Additional Information"
        Me.ColumnHeader4.Width = 303
        '
        'ColumnHeader12
        '
        Me.ColumnHeader12.Text = "Inputs/Outputs"
        Me.ColumnHeader12.Width = 156
        '
        'ColumnHeader16
        '
        Me.ColumnHeader16.Text = "Event String"
        Me.ColumnHeader16.Width = 67
        '
        'clm_EventIPAddress
        '
        Me.clm_EventIPAddress.Text = "IP Address"
        '
        'TabPage3
        '
        Me.TabPage3.BackColor = System.Drawing.Color.Gainsboro
        Me.TabPage3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TabPage3.Controls.Add(Me.Panel4)
        Me.TabPage3.Controls.Add(Me.pnlButtons)
        Me.TabPage3.Controls.Add(Me.Label70)
        Me.TabPage3.Controls.Add(Me.lstZone1)
        Me.TabPage3.Controls.Add(Me.Label71)
        Me.TabPage3.Controls.Add(Me.lstZone2)
        Me.TabPage3.Controls.Add(Me.Label72)
        Me.TabPage3.Controls.Add(Me.lstZone3)
        Me.TabPage3.Controls.Add(Me.Label73)
        Me.TabPage3.Controls.Add(Me.lstZone4)
        Me.TabPage3.Location = New System.Drawing.Point(4, 25)
        Me.TabPage3.Margin = New System.Windows.Forms.Padding(0)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(825, 412)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "              Zones              "
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.Gainsboro
        Me.Panel4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel4.Controls.Add(Me.btnWriteZone4)
        Me.Panel4.Controls.Add(Me.btnReadZone4)
        Me.Panel4.Controls.Add(Me.btnReadZone3)
        Me.Panel4.Controls.Add(Me.btnWriteZone3)
        Me.Panel4.Controls.Add(Me.btnReadZone2)
        Me.Panel4.Controls.Add(Me.btnWriteZone2)
        Me.Panel4.Controls.Add(Me.btnWriteZone1)
        Me.Panel4.Controls.Add(Me.btnReadZone1)
        Me.Panel4.Location = New System.Drawing.Point(-2, 273)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(825, 34)
        Me.Panel4.TabIndex = 29
        '
        'btnWriteZone4
        '
        Me.btnWriteZone4.BackColor = System.Drawing.Color.WhiteSmoke
        Me.btnWriteZone4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnWriteZone4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnWriteZone4.Location = New System.Drawing.Point(741, 3)
        Me.btnWriteZone4.Name = "btnWriteZone4"
        Me.btnWriteZone4.Size = New System.Drawing.Size(80, 25)
        Me.btnWriteZone4.TabIndex = 25
        Me.btnWriteZone4.Text = "Write"
        Me.btnWriteZone4.UseVisualStyleBackColor = False
        '
        'btnReadZone4
        '
        Me.btnReadZone4.BackColor = System.Drawing.Color.WhiteSmoke
        Me.btnReadZone4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnReadZone4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnReadZone4.Location = New System.Drawing.Point(639, 3)
        Me.btnReadZone4.Name = "btnReadZone4"
        Me.btnReadZone4.Size = New System.Drawing.Size(80, 25)
        Me.btnReadZone4.TabIndex = 21
        Me.btnReadZone4.Text = "Read"
        Me.btnReadZone4.UseVisualStyleBackColor = False
        '
        'btnReadZone3
        '
        Me.btnReadZone3.BackColor = System.Drawing.Color.WhiteSmoke
        Me.btnReadZone3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnReadZone3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnReadZone3.Location = New System.Drawing.Point(451, 3)
        Me.btnReadZone3.Name = "btnReadZone3"
        Me.btnReadZone3.Size = New System.Drawing.Size(80, 25)
        Me.btnReadZone3.TabIndex = 20
        Me.btnReadZone3.Text = "Read"
        Me.btnReadZone3.UseVisualStyleBackColor = False
        '
        'btnWriteZone3
        '
        Me.btnWriteZone3.BackColor = System.Drawing.Color.WhiteSmoke
        Me.btnWriteZone3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnWriteZone3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnWriteZone3.Location = New System.Drawing.Point(556, 3)
        Me.btnWriteZone3.Name = "btnWriteZone3"
        Me.btnWriteZone3.Size = New System.Drawing.Size(80, 25)
        Me.btnWriteZone3.TabIndex = 24
        Me.btnWriteZone3.Text = "Write"
        Me.btnWriteZone3.UseVisualStyleBackColor = False
        '
        'btnReadZone2
        '
        Me.btnReadZone2.BackColor = System.Drawing.Color.WhiteSmoke
        Me.btnReadZone2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnReadZone2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnReadZone2.Location = New System.Drawing.Point(259, 3)
        Me.btnReadZone2.Name = "btnReadZone2"
        Me.btnReadZone2.Size = New System.Drawing.Size(80, 25)
        Me.btnReadZone2.TabIndex = 19
        Me.btnReadZone2.Text = "Read"
        Me.btnReadZone2.UseVisualStyleBackColor = False
        '
        'btnWriteZone2
        '
        Me.btnWriteZone2.BackColor = System.Drawing.Color.WhiteSmoke
        Me.btnWriteZone2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnWriteZone2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnWriteZone2.Location = New System.Drawing.Point(364, 3)
        Me.btnWriteZone2.Name = "btnWriteZone2"
        Me.btnWriteZone2.Size = New System.Drawing.Size(80, 24)
        Me.btnWriteZone2.TabIndex = 23
        Me.btnWriteZone2.Text = "Write"
        Me.btnWriteZone2.UseVisualStyleBackColor = False
        '
        'btnWriteZone1
        '
        Me.btnWriteZone1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.btnWriteZone1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnWriteZone1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnWriteZone1.Location = New System.Drawing.Point(167, 3)
        Me.btnWriteZone1.Name = "btnWriteZone1"
        Me.btnWriteZone1.Size = New System.Drawing.Size(85, 25)
        Me.btnWriteZone1.TabIndex = 22
        Me.btnWriteZone1.Text = "Write"
        Me.btnWriteZone1.UseVisualStyleBackColor = False
        '
        'btnReadZone1
        '
        Me.btnReadZone1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.btnReadZone1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnReadZone1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnReadZone1.Location = New System.Drawing.Point(3, 3)
        Me.btnReadZone1.Name = "btnReadZone1"
        Me.btnReadZone1.Size = New System.Drawing.Size(78, 25)
        Me.btnReadZone1.TabIndex = 18
        Me.btnReadZone1.Text = "Read"
        Me.btnReadZone1.UseVisualStyleBackColor = False
        '
        'pnlButtons
        '
        Me.pnlButtons.BackColor = System.Drawing.Color.Gainsboro
        Me.pnlButtons.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlButtons.Controls.Add(Me.grpButtons)
        Me.pnlButtons.Controls.Add(Me.GroupBox7)
        Me.pnlButtons.Location = New System.Drawing.Point(-1, 306)
        Me.pnlButtons.Name = "pnlButtons"
        Me.pnlButtons.Size = New System.Drawing.Size(824, 102)
        Me.pnlButtons.TabIndex = 28
        '
        'grpButtons
        '
        Me.grpButtons.Controls.Add(Me.Label74)
        Me.grpButtons.Controls.Add(Me.txtSensorID)
        Me.grpButtons.Controls.Add(Me.chkAutoLineReverse)
        Me.grpButtons.Controls.Add(Me.btnAdd)
        Me.grpButtons.Controls.Add(Me.txtModuleID)
        Me.grpButtons.Controls.Add(Me.chkAutoLine)
        Me.grpButtons.Controls.Add(Me.btnDelete)
        Me.grpButtons.Controls.Add(Me.Label75)
        Me.grpButtons.Enabled = False
        Me.grpButtons.Location = New System.Drawing.Point(-1, 3)
        Me.grpButtons.Name = "grpButtons"
        Me.grpButtons.Size = New System.Drawing.Size(444, 98)
        Me.grpButtons.TabIndex = 20
        Me.grpButtons.TabStop = False
        '
        'Label74
        '
        Me.Label74.AutoSize = True
        Me.Label74.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label74.Location = New System.Drawing.Point(6, 9)
        Me.Label74.Name = "Label74"
        Me.Label74.Size = New System.Drawing.Size(84, 19)
        Me.Label74.TabIndex = 12
        Me.Label74.Text = "Sensor ID"
        '
        'txtSensorID
        '
        Me.txtSensorID.BackColor = System.Drawing.Color.White
        Me.txtSensorID.Font = New System.Drawing.Font("Arial", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSensorID.Location = New System.Drawing.Point(10, 31)
        Me.txtSensorID.MaxLength = 4
        Me.txtSensorID.Multiline = True
        Me.txtSensorID.Name = "txtSensorID"
        Me.txtSensorID.Size = New System.Drawing.Size(80, 30)
        Me.txtSensorID.TabIndex = 9
        Me.txtSensorID.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'chkAutoLineReverse
        '
        Me.chkAutoLineReverse.AutoSize = True
        Me.chkAutoLineReverse.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkAutoLineReverse.Location = New System.Drawing.Point(214, 54)
        Me.chkAutoLineReverse.Name = "chkAutoLineReverse"
        Me.chkAutoLineReverse.Size = New System.Drawing.Size(113, 20)
        Me.chkAutoLineReverse.TabIndex = 18
        Me.chkAutoLineReverse.Text = "A. L. Reverse"
        Me.chkAutoLineReverse.UseVisualStyleBackColor = True
        '
        'btnAdd
        '
        Me.btnAdd.BackColor = System.Drawing.Color.WhiteSmoke
        Me.btnAdd.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnAdd.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAdd.Location = New System.Drawing.Point(341, 23)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(90, 26)
        Me.btnAdd.TabIndex = 14
        Me.btnAdd.Text = "Add"
        Me.btnAdd.UseVisualStyleBackColor = False
        '
        'txtModuleID
        '
        Me.txtModuleID.BackColor = System.Drawing.Color.White
        Me.txtModuleID.Font = New System.Drawing.Font("Arial", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtModuleID.Location = New System.Drawing.Point(119, 32)
        Me.txtModuleID.MaxLength = 3
        Me.txtModuleID.Multiline = True
        Me.txtModuleID.Name = "txtModuleID"
        Me.txtModuleID.Size = New System.Drawing.Size(81, 29)
        Me.txtModuleID.TabIndex = 10
        Me.txtModuleID.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'chkAutoLine
        '
        Me.chkAutoLine.AutoSize = True
        Me.chkAutoLine.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkAutoLine.Location = New System.Drawing.Point(214, 31)
        Me.chkAutoLine.Name = "chkAutoLine"
        Me.chkAutoLine.Size = New System.Drawing.Size(104, 20)
        Me.chkAutoLine.TabIndex = 11
        Me.chkAutoLine.Text = "A. L. Normal"
        Me.chkAutoLine.UseVisualStyleBackColor = True
        '
        'btnDelete
        '
        Me.btnDelete.BackColor = System.Drawing.Color.WhiteSmoke
        Me.btnDelete.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnDelete.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDelete.Location = New System.Drawing.Point(341, 57)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(90, 26)
        Me.btnDelete.TabIndex = 17
        Me.btnDelete.Text = "Remove"
        Me.btnDelete.UseVisualStyleBackColor = False
        '
        'Label75
        '
        Me.Label75.AutoSize = True
        Me.Label75.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label75.Location = New System.Drawing.Point(115, 10)
        Me.Label75.Name = "Label75"
        Me.Label75.Size = New System.Drawing.Size(85, 19)
        Me.Label75.TabIndex = 13
        Me.Label75.Text = "Module ID"
        '
        'GroupBox7
        '
        Me.GroupBox7.Location = New System.Drawing.Point(449, 3)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(375, 98)
        Me.GroupBox7.TabIndex = 19
        Me.GroupBox7.TabStop = False
        '
        'Label70
        '
        Me.Label70.AutoSize = True
        Me.Label70.BackColor = System.Drawing.Color.Transparent
        Me.Label70.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label70.Location = New System.Drawing.Point(1, 4)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(55, 16)
        Me.Label70.TabIndex = 5
        Me.Label70.Text = "Zone 1"
        '
        'lstZone1
        '
        Me.lstZone1.AllowColumnReorder = True
        Me.lstZone1.AutoArrange = False
        Me.lstZone1.BackColor = System.Drawing.Color.Beige
        Me.lstZone1.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader5, Me.ColumnHeader6, Me.ColumnHeader7, Me.ColumnHeader8})
        Me.lstZone1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstZone1.FullRowSelect = True
        Me.lstZone1.GridLines = True
        Me.lstZone1.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lstZone1.HideSelection = False
        Me.lstZone1.Location = New System.Drawing.Point(1, 24)
        Me.lstZone1.Name = "lstZone1"
        Me.lstZone1.Size = New System.Drawing.Size(250, 250)
        Me.lstZone1.TabIndex = 0
        Me.lstZone1.UseCompatibleStateImageBehavior = False
        Me.lstZone1.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.Text = "#"
        Me.ColumnHeader5.Width = 23
        '
        'ColumnHeader6
        '
        Me.ColumnHeader6.Text = "Sensor ID"
        Me.ColumnHeader6.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ColumnHeader6.Width = 70
        '
        'ColumnHeader7
        '
        Me.ColumnHeader7.Text = "Module ID"
        Me.ColumnHeader7.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ColumnHeader7.Width = 70
        '
        'ColumnHeader8
        '
        Me.ColumnHeader8.Text = "Auto Line"
        Me.ColumnHeader8.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ColumnHeader8.Width = 70
        '
        'Label71
        '
        Me.Label71.AutoSize = True
        Me.Label71.BackColor = System.Drawing.Color.Transparent
        Me.Label71.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label71.Location = New System.Drawing.Point(255, 4)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(55, 16)
        Me.Label71.TabIndex = 6
        Me.Label71.Text = "Zone 2"
        '
        'lstZone2
        '
        Me.lstZone2.BackColor = System.Drawing.Color.Beige
        Me.lstZone2.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader9, Me.ColumnHeader10, Me.ColumnHeader11})
        Me.lstZone2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstZone2.FullRowSelect = True
        Me.lstZone2.GridLines = True
        Me.lstZone2.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lstZone2.HideSelection = False
        Me.lstZone2.Location = New System.Drawing.Point(258, 24)
        Me.lstZone2.Name = "lstZone2"
        Me.lstZone2.Size = New System.Drawing.Size(185, 250)
        Me.lstZone2.TabIndex = 2
        Me.lstZone2.UseCompatibleStateImageBehavior = False
        Me.lstZone2.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader9
        '
        Me.ColumnHeader9.Text = "#"
        Me.ColumnHeader9.Width = 23
        '
        'ColumnHeader10
        '
        Me.ColumnHeader10.Text = "Sensor ID "
        Me.ColumnHeader10.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ColumnHeader10.Width = 70
        '
        'ColumnHeader11
        '
        Me.ColumnHeader11.Text = "Module ID"
        Me.ColumnHeader11.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ColumnHeader11.Width = 70
        '
        'Label72
        '
        Me.Label72.AutoSize = True
        Me.Label72.BackColor = System.Drawing.Color.Transparent
        Me.Label72.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label72.Location = New System.Drawing.Point(447, 4)
        Me.Label72.Name = "Label72"
        Me.Label72.Size = New System.Drawing.Size(55, 16)
        Me.Label72.TabIndex = 7
        Me.Label72.Text = "Zone 3"
        '
        'lstZone3
        '
        Me.lstZone3.BackColor = System.Drawing.Color.Beige
        Me.lstZone3.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader13, Me.ColumnHeader14, Me.ColumnHeader15})
        Me.lstZone3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstZone3.FullRowSelect = True
        Me.lstZone3.GridLines = True
        Me.lstZone3.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lstZone3.HideSelection = False
        Me.lstZone3.Location = New System.Drawing.Point(450, 24)
        Me.lstZone3.Name = "lstZone3"
        Me.lstZone3.Size = New System.Drawing.Size(185, 250)
        Me.lstZone3.TabIndex = 3
        Me.lstZone3.UseCompatibleStateImageBehavior = False
        Me.lstZone3.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader13
        '
        Me.ColumnHeader13.Text = "#"
        Me.ColumnHeader13.Width = 23
        '
        'ColumnHeader14
        '
        Me.ColumnHeader14.Text = "Sensor ID "
        Me.ColumnHeader14.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ColumnHeader14.Width = 70
        '
        'ColumnHeader15
        '
        Me.ColumnHeader15.Text = "Module ID"
        Me.ColumnHeader15.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ColumnHeader15.Width = 70
        '
        'Label73
        '
        Me.Label73.AutoSize = True
        Me.Label73.BackColor = System.Drawing.Color.Transparent
        Me.Label73.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label73.Location = New System.Drawing.Point(635, 4)
        Me.Label73.Name = "Label73"
        Me.Label73.Size = New System.Drawing.Size(55, 16)
        Me.Label73.TabIndex = 8
        Me.Label73.Text = "Zone 4"
        '
        'lstZone4
        '
        Me.lstZone4.BackColor = System.Drawing.Color.Beige
        Me.lstZone4.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader17, Me.ColumnHeader18, Me.ColumnHeader19})
        Me.lstZone4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstZone4.FullRowSelect = True
        Me.lstZone4.GridLines = True
        Me.lstZone4.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lstZone4.HideSelection = False
        Me.lstZone4.Location = New System.Drawing.Point(638, 24)
        Me.lstZone4.Name = "lstZone4"
        Me.lstZone4.Size = New System.Drawing.Size(185, 250)
        Me.lstZone4.TabIndex = 4
        Me.lstZone4.UseCompatibleStateImageBehavior = False
        Me.lstZone4.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader17
        '
        Me.ColumnHeader17.Text = "#"
        Me.ColumnHeader17.Width = 23
        '
        'ColumnHeader18
        '
        Me.ColumnHeader18.Text = "Sensor ID "
        Me.ColumnHeader18.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ColumnHeader18.Width = 70
        '
        'ColumnHeader19
        '
        Me.ColumnHeader19.Text = "Module ID"
        Me.ColumnHeader19.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ColumnHeader19.Width = 70
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Controls.Add(Me.TabPage7)
        Me.TabControl1.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabControl1.Location = New System.Drawing.Point(225, 85)
        Me.TabControl1.Margin = New System.Windows.Forms.Padding(0)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.Padding = New System.Drawing.Point(0, 0)
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(833, 441)
        Me.TabControl1.SizeMode = System.Windows.Forms.TabSizeMode.FillToRight
        Me.TabControl1.TabIndex = 48
        '
        'TabPage7
        '
        Me.TabPage7.BackColor = System.Drawing.Color.DimGray
        Me.TabPage7.Controls.Add(Me.Panel5)
        Me.TabPage7.Location = New System.Drawing.Point(4, 25)
        Me.TabPage7.Name = "TabPage7"
        Me.TabPage7.Size = New System.Drawing.Size(825, 412)
        Me.TabPage7.TabIndex = 5
        Me.TabPage7.Text = "         Wheel Sensor         "
        '
        'Panel5
        '
        Me.Panel5.BackColor = System.Drawing.Color.Black
        Me.Panel5.Controls.Add(Me.ts_WheelSensors)
        Me.Panel5.Controls.Add(Me.Panel3)
        Me.Panel5.Controls.Add(Me.dgv_SensorID)
        Me.Panel5.Controls.Add(Me.Panel2)
        Me.Panel5.Location = New System.Drawing.Point(0, 11)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(825, 406)
        Me.Panel5.TabIndex = 62
        '
        'ts_WheelSensors
        '
        Me.ts_WheelSensors.BackColor = System.Drawing.Color.LightSteelBlue
        Me.ts_WheelSensors.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Bold)
        Me.ts_WheelSensors.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ts_WheelSensors.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnubtnPortType, Me.ToolStripSeparator1, Me.tsb_SensorsScanAll, Me.tsb_ScanDiagnose, Me.tsb_Stop})
        Me.ts_WheelSensors.Location = New System.Drawing.Point(0, 0)
        Me.ts_WheelSensors.Name = "ts_WheelSensors"
        Me.ts_WheelSensors.Size = New System.Drawing.Size(825, 25)
        Me.ts_WheelSensors.TabIndex = 61
        Me.ts_WheelSensors.Text = "ToolStrip6"
        '
        'mnubtnPortType
        '
        Me.mnubtnPortType.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.mnubtnPortType.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnu4Pin, Me.mnuRJ45})
        Me.mnubtnPortType.Image = CType(resources.GetObject("mnubtnPortType.Image"), System.Drawing.Image)
        Me.mnubtnPortType.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.mnubtnPortType.Name = "mnubtnPortType"
        Me.mnubtnPortType.Size = New System.Drawing.Size(126, 22)
        Me.mnubtnPortType.Text = "      Port Type    "
        '
        'mnu4Pin
        '
        Me.mnu4Pin.Name = "mnu4Pin"
        Me.mnu4Pin.Size = New System.Drawing.Size(110, 22)
        Me.mnu4Pin.Text = "4 Pin"
        '
        'mnuRJ45
        '
        Me.mnuRJ45.Name = "mnuRJ45"
        Me.mnuRJ45.Size = New System.Drawing.Size(110, 22)
        Me.mnuRJ45.Text = "RJ45"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.AutoSize = False
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(25, 25)
        '
        'tsb_SensorsScanAll
        '
        Me.tsb_SensorsScanAll.BackColor = System.Drawing.Color.LightSteelBlue
        Me.tsb_SensorsScanAll.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsb_SensorsScanAll.Image = CType(resources.GetObject("tsb_SensorsScanAll.Image"), System.Drawing.Image)
        Me.tsb_SensorsScanAll.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsb_SensorsScanAll.Name = "tsb_SensorsScanAll"
        Me.tsb_SensorsScanAll.Padding = New System.Windows.Forms.Padding(10, 0, 10, 0)
        Me.tsb_SensorsScanAll.Size = New System.Drawing.Size(115, 22)
        Me.tsb_SensorsScanAll.Text = "Auto-Detect"
        '
        'tsb_ScanDiagnose
        '
        Me.tsb_ScanDiagnose.AccessibleRole = System.Windows.Forms.AccessibleRole.None
        Me.tsb_ScanDiagnose.BackColor = System.Drawing.Color.LightSteelBlue
        Me.tsb_ScanDiagnose.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsb_ScanDiagnose.Image = CType(resources.GetObject("tsb_ScanDiagnose.Image"), System.Drawing.Image)
        Me.tsb_ScanDiagnose.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsb_ScanDiagnose.Name = "tsb_ScanDiagnose"
        Me.tsb_ScanDiagnose.Size = New System.Drawing.Size(116, 22)
        Me.tsb_ScanDiagnose.Text = "Scan/Diagnose"
        '
        'tsb_Stop
        '
        Me.tsb_Stop.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsb_Stop.Enabled = False
        Me.tsb_Stop.Image = CType(resources.GetObject("tsb_Stop.Image"), System.Drawing.Image)
        Me.tsb_Stop.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsb_Stop.Name = "tsb_Stop"
        Me.tsb_Stop.Size = New System.Drawing.Size(68, 22)
        Me.tsb_Stop.Text = "   Stop   "
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.Gainsboro
        Me.Panel3.Controls.Add(Me.grpCoilData)
        Me.Panel3.Controls.Add(Me.grpIDNumbers)
        Me.Panel3.Location = New System.Drawing.Point(124, 26)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(701, 179)
        Me.Panel3.TabIndex = 60
        '
        'grpCoilData
        '
        Me.grpCoilData.Controls.Add(Me.lblCount)
        Me.grpCoilData.Controls.Add(Me.Label32)
        Me.grpCoilData.Controls.Add(Me.chkSensorMonitor)
        Me.grpCoilData.Controls.Add(Me.Label30)
        Me.grpCoilData.Controls.Add(Me.btnReadCoilData)
        Me.grpCoilData.Controls.Add(Me.txtThreshold1P)
        Me.grpCoilData.Controls.Add(Me.btnSendCoilData)
        Me.grpCoilData.Controls.Add(Me.txtThreshold1N)
        Me.grpCoilData.Controls.Add(Me.lblDiff2)
        Me.grpCoilData.Controls.Add(Me.Label26)
        Me.grpCoilData.Controls.Add(Me.lblBaseline)
        Me.grpCoilData.Controls.Add(Me.lblAnalog1)
        Me.grpCoilData.Controls.Add(Me.txtThreshold2P)
        Me.grpCoilData.Controls.Add(Me.Label25)
        Me.grpCoilData.Controls.Add(Me.lblDiff1)
        Me.grpCoilData.Controls.Add(Me.Label7)
        Me.grpCoilData.Controls.Add(Me.lblSensitivity)
        Me.grpCoilData.Controls.Add(Me.Label11)
        Me.grpCoilData.Controls.Add(Me.txtThreshold2N)
        Me.grpCoilData.Controls.Add(Me.lblAnalog2)
        Me.grpCoilData.Controls.Add(Me.Label3)
        Me.grpCoilData.Controls.Add(Me.Label10)
        Me.grpCoilData.Controls.Add(Me.Label29)
        Me.grpCoilData.Controls.Add(Me.Label24)
        Me.grpCoilData.Controls.Add(Me.Label8)
        Me.grpCoilData.Controls.Add(Me.Label9)
        Me.grpCoilData.Controls.Add(Me.Label2)
        Me.grpCoilData.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpCoilData.ForeColor = System.Drawing.Color.Navy
        Me.grpCoilData.Location = New System.Drawing.Point(227, 6)
        Me.grpCoilData.Name = "grpCoilData"
        Me.grpCoilData.Size = New System.Drawing.Size(463, 170)
        Me.grpCoilData.TabIndex = 58
        Me.grpCoilData.TabStop = False
        Me.grpCoilData.Text = "Coil Data"
        '
        'lblCount
        '
        Me.lblCount.BackColor = System.Drawing.Color.White
        Me.lblCount.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCount.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCount.ForeColor = System.Drawing.Color.Black
        Me.lblCount.Location = New System.Drawing.Point(376, 119)
        Me.lblCount.Name = "lblCount"
        Me.lblCount.Size = New System.Drawing.Size(63, 24)
        Me.lblCount.TabIndex = 58
        Me.lblCount.Text = "0000"
        Me.lblCount.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label32
        '
        Me.Label32.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.ForeColor = System.Drawing.Color.Black
        Me.Label32.Location = New System.Drawing.Point(374, 102)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(67, 17)
        Me.Label32.TabIndex = 57
        Me.Label32.Text = "Count :"
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chkSensorMonitor
        '
        Me.chkSensorMonitor.AutoSize = True
        Me.chkSensorMonitor.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkSensorMonitor.Location = New System.Drawing.Point(158, 138)
        Me.chkSensorMonitor.Name = "chkSensorMonitor"
        Me.chkSensorMonitor.Size = New System.Drawing.Size(82, 20)
        Me.chkSensorMonitor.TabIndex = 56
        Me.chkSensorMonitor.Text = "Monitor"
        Me.chkSensorMonitor.UseVisualStyleBackColor = True
        '
        'Label30
        '
        Me.Label30.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.ForeColor = System.Drawing.Color.Black
        Me.Label30.Location = New System.Drawing.Point(56, 11)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(100, 21)
        Me.Label30.TabIndex = 0
        Me.Label30.Text = "Threshold"
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'btnReadCoilData
        '
        Me.btnReadCoilData.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnReadCoilData.ForeColor = System.Drawing.Color.Black
        Me.btnReadCoilData.Location = New System.Drawing.Point(245, 131)
        Me.btnReadCoilData.Name = "btnReadCoilData"
        Me.btnReadCoilData.Size = New System.Drawing.Size(100, 30)
        Me.btnReadCoilData.TabIndex = 55
        Me.btnReadCoilData.Text = "Read Coil"
        Me.btnReadCoilData.UseVisualStyleBackColor = True
        '
        'txtThreshold1P
        '
        Me.txtThreshold1P.BackColor = System.Drawing.Color.White
        Me.txtThreshold1P.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtThreshold1P.Location = New System.Drawing.Point(131, 54)
        Me.txtThreshold1P.MaxLength = 2
        Me.txtThreshold1P.Name = "txtThreshold1P"
        Me.txtThreshold1P.Size = New System.Drawing.Size(44, 26)
        Me.txtThreshold1P.TabIndex = 10
        Me.txtThreshold1P.Text = "05"
        Me.txtThreshold1P.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'btnSendCoilData
        '
        Me.btnSendCoilData.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSendCoilData.ForeColor = System.Drawing.Color.Black
        Me.btnSendCoilData.Location = New System.Drawing.Point(50, 132)
        Me.btnSendCoilData.Name = "btnSendCoilData"
        Me.btnSendCoilData.Size = New System.Drawing.Size(100, 30)
        Me.btnSendCoilData.TabIndex = 54
        Me.btnSendCoilData.Text = "Send Coil"
        Me.btnSendCoilData.UseVisualStyleBackColor = True
        '
        'txtThreshold1N
        '
        Me.txtThreshold1N.BackColor = System.Drawing.Color.White
        Me.txtThreshold1N.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtThreshold1N.Location = New System.Drawing.Point(131, 85)
        Me.txtThreshold1N.MaxLength = 2
        Me.txtThreshold1N.Name = "txtThreshold1N"
        Me.txtThreshold1N.Size = New System.Drawing.Size(44, 26)
        Me.txtThreshold1N.TabIndex = 11
        Me.txtThreshold1N.Text = "08"
        Me.txtThreshold1N.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblDiff2
        '
        Me.lblDiff2.BackColor = System.Drawing.Color.Red
        Me.lblDiff2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDiff2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDiff2.ForeColor = System.Drawing.Color.Black
        Me.lblDiff2.Location = New System.Drawing.Point(214, 75)
        Me.lblDiff2.Name = "lblDiff2"
        Me.lblDiff2.Size = New System.Drawing.Size(44, 23)
        Me.lblDiff2.TabIndex = 21
        Me.lblDiff2.Text = "00"
        Me.lblDiff2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label26
        '
        Me.Label26.ForeColor = System.Drawing.Color.Black
        Me.Label26.Location = New System.Drawing.Point(52, 36)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(52, 15)
        Me.Label26.TabIndex = 53
        Me.Label26.Text = "Coil #2 "
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.BottomRight
        '
        'lblBaseline
        '
        Me.lblBaseline.BackColor = System.Drawing.Color.White
        Me.lblBaseline.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblBaseline.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBaseline.ForeColor = System.Drawing.Color.Black
        Me.lblBaseline.Location = New System.Drawing.Point(377, 78)
        Me.lblBaseline.Name = "lblBaseline"
        Me.lblBaseline.Size = New System.Drawing.Size(63, 24)
        Me.lblBaseline.TabIndex = 17
        Me.lblBaseline.Text = "00/00"
        Me.lblBaseline.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblAnalog1
        '
        Me.lblAnalog1.BackColor = System.Drawing.Color.White
        Me.lblAnalog1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblAnalog1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAnalog1.ForeColor = System.Drawing.Color.Black
        Me.lblAnalog1.Location = New System.Drawing.Point(297, 54)
        Me.lblAnalog1.Name = "lblAnalog1"
        Me.lblAnalog1.Size = New System.Drawing.Size(44, 23)
        Me.lblAnalog1.TabIndex = 8
        Me.lblAnalog1.Text = "00"
        Me.lblAnalog1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtThreshold2P
        '
        Me.txtThreshold2P.BackColor = System.Drawing.Color.White
        Me.txtThreshold2P.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtThreshold2P.Location = New System.Drawing.Point(55, 53)
        Me.txtThreshold2P.MaxLength = 2
        Me.txtThreshold2P.Name = "txtThreshold2P"
        Me.txtThreshold2P.Size = New System.Drawing.Size(44, 26)
        Me.txtThreshold2P.TabIndex = 12
        Me.txtThreshold2P.Text = "05"
        Me.txtThreshold2P.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label25
        '
        Me.Label25.ForeColor = System.Drawing.Color.Black
        Me.Label25.Location = New System.Drawing.Point(114, 36)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(61, 15)
        Me.Label25.TabIndex = 52
        Me.Label25.Text = "Coil #1"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.BottomRight
        '
        'lblDiff1
        '
        Me.lblDiff1.BackColor = System.Drawing.Color.Red
        Me.lblDiff1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDiff1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDiff1.ForeColor = System.Drawing.Color.Black
        Me.lblDiff1.Location = New System.Drawing.Point(297, 75)
        Me.lblDiff1.Name = "lblDiff1"
        Me.lblDiff1.Size = New System.Drawing.Size(44, 23)
        Me.lblDiff1.TabIndex = 22
        Me.lblDiff1.Text = "00"
        Me.lblDiff1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label7
        '
        Me.Label7.ForeColor = System.Drawing.Color.Black
        Me.Label7.Location = New System.Drawing.Point(211, 36)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(52, 15)
        Me.Label7.TabIndex = 7
        Me.Label7.Text = "Coil #2 "
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.BottomRight
        '
        'lblSensitivity
        '
        Me.lblSensitivity.BackColor = System.Drawing.Color.White
        Me.lblSensitivity.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblSensitivity.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSensitivity.ForeColor = System.Drawing.Color.Black
        Me.lblSensitivity.Location = New System.Drawing.Point(377, 34)
        Me.lblSensitivity.Name = "lblSensitivity"
        Me.lblSensitivity.Size = New System.Drawing.Size(64, 24)
        Me.lblSensitivity.TabIndex = 16
        Me.lblSensitivity.Text = "00/00"
        Me.lblSensitivity.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(102, 58)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(22, 13)
        Me.Label11.TabIndex = 50
        Me.Label11.Text = "(+)"
        '
        'txtThreshold2N
        '
        Me.txtThreshold2N.BackColor = System.Drawing.Color.White
        Me.txtThreshold2N.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtThreshold2N.Location = New System.Drawing.Point(55, 84)
        Me.txtThreshold2N.MaxLength = 2
        Me.txtThreshold2N.Name = "txtThreshold2N"
        Me.txtThreshold2N.Size = New System.Drawing.Size(44, 26)
        Me.txtThreshold2N.TabIndex = 13
        Me.txtThreshold2N.Text = "08"
        Me.txtThreshold2N.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblAnalog2
        '
        Me.lblAnalog2.BackColor = System.Drawing.Color.White
        Me.lblAnalog2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblAnalog2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAnalog2.ForeColor = System.Drawing.Color.Black
        Me.lblAnalog2.Location = New System.Drawing.Point(214, 54)
        Me.lblAnalog2.Name = "lblAnalog2"
        Me.lblAnalog2.Size = New System.Drawing.Size(44, 23)
        Me.lblAnalog2.TabIndex = 9
        Me.lblAnalog2.Text = "00"
        Me.lblAnalog2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(373, 60)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(67, 17)
        Me.Label3.TabIndex = 15
        Me.Label3.Text = "Baseline :"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(102, 90)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(19, 13)
        Me.Label10.TabIndex = 49
        Me.Label10.Text = "(-)"
        '
        'Label29
        '
        Me.Label29.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.ForeColor = System.Drawing.Color.Black
        Me.Label29.Location = New System.Drawing.Point(232, 16)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(100, 16)
        Me.Label29.TabIndex = 1
        Me.Label29.Text = "Analog value"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'Label24
        '
        Me.Label24.ForeColor = System.Drawing.Color.Black
        Me.Label24.Location = New System.Drawing.Point(280, 36)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(61, 15)
        Me.Label24.TabIndex = 6
        Me.Label24.Text = "Coil #1"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.BottomRight
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(20, 58)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(22, 13)
        Me.Label8.TabIndex = 47
        Me.Label8.Text = "(+)"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(20, 90)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(19, 13)
        Me.Label9.TabIndex = 48
        Me.Label9.Text = "(-)"
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(371, 16)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(77, 17)
        Me.Label2.TabIndex = 14
        Me.Label2.Text = "Sensitivity :"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'grpIDNumbers
        '
        Me.grpIDNumbers.Controls.Add(Me.Label33)
        Me.grpIDNumbers.Controls.Add(Me.btnReadID)
        Me.grpIDNumbers.Controls.Add(Me.txtIdNum)
        Me.grpIDNumbers.Controls.Add(Me.btnSendID)
        Me.grpIDNumbers.Controls.Add(Me.Label37)
        Me.grpIDNumbers.Controls.Add(Me.txtNewIDNum)
        Me.grpIDNumbers.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpIDNumbers.ForeColor = System.Drawing.Color.Navy
        Me.grpIDNumbers.Location = New System.Drawing.Point(9, 6)
        Me.grpIDNumbers.Name = "grpIDNumbers"
        Me.grpIDNumbers.Size = New System.Drawing.Size(215, 170)
        Me.grpIDNumbers.TabIndex = 57
        Me.grpIDNumbers.TabStop = False
        Me.grpIDNumbers.Text = "ID Numbers"
        '
        'Label33
        '
        Me.Label33.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.ForeColor = System.Drawing.Color.Black
        Me.Label33.Location = New System.Drawing.Point(47, 53)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(93, 18)
        Me.Label33.TabIndex = 43
        Me.Label33.Text = "Sensor ID:"
        '
        'btnReadID
        '
        Me.btnReadID.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnReadID.ForeColor = System.Drawing.Color.Black
        Me.btnReadID.Location = New System.Drawing.Point(115, 134)
        Me.btnReadID.Name = "btnReadID"
        Me.btnReadID.Size = New System.Drawing.Size(75, 30)
        Me.btnReadID.TabIndex = 56
        Me.btnReadID.Text = "Read ID"
        Me.btnReadID.UseVisualStyleBackColor = True
        '
        'txtIdNum
        '
        Me.txtIdNum.BackColor = System.Drawing.Color.White
        Me.txtIdNum.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtIdNum.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIdNum.Location = New System.Drawing.Point(146, 44)
        Me.txtIdNum.MaxLength = 3
        Me.txtIdNum.Name = "txtIdNum"
        Me.txtIdNum.Size = New System.Drawing.Size(44, 29)
        Me.txtIdNum.TabIndex = 44
        Me.txtIdNum.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'btnSendID
        '
        Me.btnSendID.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSendID.ForeColor = System.Drawing.Color.Black
        Me.btnSendID.Location = New System.Drawing.Point(25, 134)
        Me.btnSendID.Name = "btnSendID"
        Me.btnSendID.Size = New System.Drawing.Size(75, 30)
        Me.btnSendID.TabIndex = 55
        Me.btnSendID.Text = "Send ID"
        Me.btnSendID.UseVisualStyleBackColor = True
        '
        'Label37
        '
        Me.Label37.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.ForeColor = System.Drawing.Color.Black
        Me.Label37.Location = New System.Drawing.Point(8, 79)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(132, 20)
        Me.Label37.TabIndex = 45
        Me.Label37.Text = "New Sensor ID:"
        '
        'txtNewIDNum
        '
        Me.txtNewIDNum.BackColor = System.Drawing.Color.White
        Me.txtNewIDNum.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtNewIDNum.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNewIDNum.Location = New System.Drawing.Point(146, 76)
        Me.txtNewIDNum.MaxLength = 3
        Me.txtNewIDNum.Name = "txtNewIDNum"
        Me.txtNewIDNum.Size = New System.Drawing.Size(44, 29)
        Me.txtNewIDNum.TabIndex = 46
        Me.txtNewIDNum.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'dgv_SensorID
        '
        Me.dgv_SensorID.AllowUserToAddRows = False
        Me.dgv_SensorID.AllowUserToDeleteRows = False
        Me.dgv_SensorID.AllowUserToResizeColumns = False
        Me.dgv_SensorID.AllowUserToResizeRows = False
        Me.dgv_SensorID.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.dgv_SensorID.BackgroundColor = System.Drawing.Color.Silver
        Me.dgv_SensorID.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgv_SensorID.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dgv_SensorID.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.clmSensorID})
        Me.dgv_SensorID.GridColor = System.Drawing.Color.Gainsboro
        Me.dgv_SensorID.Location = New System.Drawing.Point(1, 26)
        Me.dgv_SensorID.MultiSelect = False
        Me.dgv_SensorID.Name = "dgv_SensorID"
        Me.dgv_SensorID.ReadOnly = True
        Me.dgv_SensorID.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        Me.dgv_SensorID.RowHeadersVisible = False
        Me.dgv_SensorID.RowHeadersWidth = 4
        Me.dgv_SensorID.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.dgv_SensorID.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.dgv_SensorID.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgv_SensorID.ShowCellErrors = False
        Me.dgv_SensorID.ShowEditingIcon = False
        Me.dgv_SensorID.ShowRowErrors = False
        Me.dgv_SensorID.Size = New System.Drawing.Size(123, 179)
        Me.dgv_SensorID.TabIndex = 54
        '
        'clmSensorID
        '
        Me.clmSensorID.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.clmSensorID.HeaderText = "Auto-Detected List"
        Me.clmSensorID.MaxInputLength = 3
        Me.clmSensorID.Name = "clmSensorID"
        Me.clmSensorID.ReadOnly = True
        Me.clmSensorID.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.clmSensorID.Width = 124
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.White
        Me.Panel2.Controls.Add(Me.dgv_SensorScan)
        Me.Panel2.Location = New System.Drawing.Point(0, 205)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(827, 197)
        Me.Panel2.TabIndex = 59
        '
        'dgv_SensorScan
        '
        Me.dgv_SensorScan.AllowUserToAddRows = False
        Me.dgv_SensorScan.AllowUserToDeleteRows = False
        Me.dgv_SensorScan.AllowUserToResizeColumns = False
        Me.dgv_SensorScan.AllowUserToResizeRows = False
        Me.dgv_SensorScan.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.dgv_SensorScan.BackgroundColor = System.Drawing.Color.White
        Me.dgv_SensorScan.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle21.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle21.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle21.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle21.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle21.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle21.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle21.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgv_SensorScan.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle21
        Me.dgv_SensorScan.ColumnHeadersHeight = 40
        Me.dgv_SensorScan.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dgv_SensorScan.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.clmID, Me.clmThreshold_1, Me.clm_Ana1, Me.clmThreshold_2, Me.clm_Ana2, Me.clmSensitivity, Me.clmBaseline, Me.clmTestStatus})
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle12.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle12.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle12.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle12.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle12.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle12.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgv_SensorScan.DefaultCellStyle = DataGridViewCellStyle12
        Me.dgv_SensorScan.Location = New System.Drawing.Point(0, 0)
        Me.dgv_SensorScan.MultiSelect = False
        Me.dgv_SensorScan.Name = "dgv_SensorScan"
        Me.dgv_SensorScan.ReadOnly = True
        Me.dgv_SensorScan.RowHeadersVisible = False
        Me.dgv_SensorScan.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.dgv_SensorScan.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.dgv_SensorScan.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgv_SensorScan.Size = New System.Drawing.Size(824, 197)
        Me.dgv_SensorScan.TabIndex = 56
        '
        'clmID
        '
        Me.clmID.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.ColumnHeader
        Me.clmID.HeaderText = "ID #"
        Me.clmID.Name = "clmID"
        Me.clmID.ReadOnly = True
        Me.clmID.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.clmID.ToolTipText = "Sensore ID Number"
        Me.clmID.Width = 47
        '
        'clmThreshold_1
        '
        Me.clmThreshold_1.HeaderText = "#1Threshold (+/-)"
        Me.clmThreshold_1.Name = "clmThreshold_1"
        Me.clmThreshold_1.ReadOnly = True
        Me.clmThreshold_1.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        '
        'clm_Ana1
        '
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.clm_Ana1.DefaultCellStyle = DataGridViewCellStyle13
        Me.clm_Ana1.HeaderText = "#1 Analog"
        Me.clm_Ana1.Name = "clm_Ana1"
        Me.clm_Ana1.ReadOnly = True
        '
        'clmThreshold_2
        '
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.clmThreshold_2.DefaultCellStyle = DataGridViewCellStyle14
        Me.clmThreshold_2.HeaderText = "#2 Threshold (+/-)"
        Me.clmThreshold_2.Name = "clmThreshold_2"
        Me.clmThreshold_2.ReadOnly = True
        Me.clmThreshold_2.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        '
        'clm_Ana2
        '
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.clm_Ana2.DefaultCellStyle = DataGridViewCellStyle15
        Me.clm_Ana2.HeaderText = "#2 Analog"
        Me.clm_Ana2.Name = "clm_Ana2"
        Me.clm_Ana2.ReadOnly = True
        '
        'clmSensitivity
        '
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.clmSensitivity.DefaultCellStyle = DataGridViewCellStyle16
        Me.clmSensitivity.HeaderText = "Sensitiyity"
        Me.clmSensitivity.Name = "clmSensitivity"
        Me.clmSensitivity.ReadOnly = True
        Me.clmSensitivity.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        '
        'clmBaseline
        '
        Me.clmBaseline.HeaderText = "Baseline"
        Me.clmBaseline.Name = "clmBaseline"
        Me.clmBaseline.ReadOnly = True
        Me.clmBaseline.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        '
        'clmTestStatus
        '
        Me.clmTestStatus.HeaderText = "Test Status"
        Me.clmTestStatus.Name = "clmTestStatus"
        Me.clmTestStatus.ReadOnly = True
        Me.clmTestStatus.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        '
        'StatusStrip2
        '
        Me.StatusStrip2.BackColor = System.Drawing.Color.SeaShell
        Me.StatusStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.stsProtocol, Me.stsDetails, Me.ToolStripStatusLabel1, Me.stsLocalIP})
        Me.StatusStrip2.Location = New System.Drawing.Point(0, 524)
        Me.StatusStrip2.Name = "StatusStrip2"
        Me.StatusStrip2.Size = New System.Drawing.Size(1058, 24)
        Me.StatusStrip2.TabIndex = 49
        Me.StatusStrip2.Text = "StatusStrip2"
        '
        'stsProtocol
        '
        Me.stsProtocol.BorderSides = CType((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.stsProtocol.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.stsProtocol.Name = "stsProtocol"
        Me.stsProtocol.Overflow = System.Windows.Forms.ToolStripItemOverflow.Never
        Me.stsProtocol.Size = New System.Drawing.Size(135, 19)
        Me.stsProtocol.Text = "Protocol:  Not Selected "
        '
        'stsDetails
        '
        Me.stsDetails.Name = "stsDetails"
        Me.stsDetails.Size = New System.Drawing.Size(45, 19)
        Me.stsDetails.Text = "Details:"
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.BorderSides = CType((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.ToolStripStatusLabel1.BorderStyle = System.Windows.Forms.Border3DStyle.Bump
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(808, 19)
        Me.ToolStripStatusLabel1.Spring = True
        Me.ToolStripStatusLabel1.Text = "                                                 "
        '
        'stsLocalIP
        '
        Me.stsLocalIP.BorderSides = CType((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.stsLocalIP.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.stsLocalIP.MergeIndex = 0
        Me.stsLocalIP.Name = "stsLocalIP"
        Me.stsLocalIP.Overflow = System.Windows.Forms.ToolStripItemOverflow.Never
        Me.stsLocalIP.Size = New System.Drawing.Size(55, 19)
        Me.stsLocalIP.Text = "Local IP:"
        '
        'btnStopAll
        '
        Me.btnStopAll.BackColor = System.Drawing.Color.Gainsboro
        Me.btnStopAll.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.btnStopAll.Enabled = False
        Me.btnStopAll.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnStopAll.ForeColor = System.Drawing.Color.Black
        Me.btnStopAll.Location = New System.Drawing.Point(878, 46)
        Me.btnStopAll.Name = "btnStopAll"
        Me.btnStopAll.Size = New System.Drawing.Size(65, 25)
        Me.btnStopAll.TabIndex = 57
        Me.btnStopAll.Text = "  Stop  "
        Me.ToolTip1.SetToolTip(Me.btnStopAll, "Stop current operation")
        Me.btnStopAll.UseVisualStyleBackColor = False
        '
        'dgv_Addresses
        '
        Me.dgv_Addresses.AllowUserToAddRows = False
        Me.dgv_Addresses.AllowUserToDeleteRows = False
        Me.dgv_Addresses.AllowUserToResizeColumns = False
        Me.dgv_Addresses.AllowUserToResizeRows = False
        Me.dgv_Addresses.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.dgv_Addresses.BackgroundColor = System.Drawing.Color.DarkGray
        Me.dgv_Addresses.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dgv_Addresses.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.clm_IPAddress, Me.clm_Name})
        Me.dgv_Addresses.GridColor = System.Drawing.Color.Gainsboro
        Me.dgv_Addresses.Location = New System.Drawing.Point(0, 86)
        Me.dgv_Addresses.MultiSelect = False
        Me.dgv_Addresses.Name = "dgv_Addresses"
        Me.dgv_Addresses.ReadOnly = True
        Me.dgv_Addresses.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        Me.dgv_Addresses.RowHeadersVisible = False
        Me.dgv_Addresses.RowHeadersWidth = 4
        Me.dgv_Addresses.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.dgv_Addresses.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.dgv_Addresses.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgv_Addresses.ShowCellErrors = False
        Me.dgv_Addresses.ShowEditingIcon = False
        Me.dgv_Addresses.ShowRowErrors = False
        Me.dgv_Addresses.Size = New System.Drawing.Size(224, 438)
        Me.dgv_Addresses.TabIndex = 53
        '
        'clm_IPAddress
        '
        Me.clm_IPAddress.HeaderText = "Address"
        Me.clm_IPAddress.Name = "clm_IPAddress"
        Me.clm_IPAddress.ReadOnly = True
        '
        'clm_Name
        '
        Me.clm_Name.HeaderText = "Name"
        Me.clm_Name.Name = "clm_Name"
        Me.clm_Name.ReadOnly = True
        '
        'chkHideList
        '
        Me.chkHideList.AccessibleRole = System.Windows.Forms.AccessibleRole.None
        Me.chkHideList.AutoSize = True
        Me.chkHideList.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkHideList.Location = New System.Drawing.Point(4, 63)
        Me.chkHideList.Name = "chkHideList"
        Me.chkHideList.Size = New System.Drawing.Size(82, 21)
        Me.chkHideList.TabIndex = 54
        Me.chkHideList.Text = "Hide List"
        Me.chkHideList.UseVisualStyleBackColor = True
        '
        'pnlSerialConfig
        '
        Me.pnlSerialConfig.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlSerialConfig.Controls.Add(Me.Panel1)
        Me.pnlSerialConfig.Location = New System.Drawing.Point(0, 86)
        Me.pnlSerialConfig.Name = "pnlSerialConfig"
        Me.pnlSerialConfig.Size = New System.Drawing.Size(224, 438)
        Me.pnlSerialConfig.TabIndex = 58
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.cmbUnitID)
        Me.Panel1.Controls.Add(Me.Label28)
        Me.Panel1.Location = New System.Drawing.Point(-1, 51)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(225, 62)
        Me.Panel1.TabIndex = 2
        '
        'cmbUnitID
        '
        Me.cmbUnitID.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbUnitID.FormattingEnabled = True
        Me.cmbUnitID.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127", "128", "129", "130", "131", "132", "133", "134", "135", "136", "137", "138", "139", "140", "141", "142", "143", "144", "145", "146", "147", "148", "149", "150", "151", "152", "153", "154", "155", "156", "157", "158", "159", "160", "161", "162", "163", "164", "165", "166", "167", "168", "169", "170", "171", "172", "173", "174", "175", "176", "177", "178", "179", "180", "181", "182", "183", "184", "185", "186", "187", "188", "189", "190", "191", "192", "193", "194", "195", "196", "197", "198", "199", "200", "201", "202", "203", "204", "205", "206", "207", "208", "209", "210", "211", "212", "213", "214", "215", "216", "217", "218", "219", "220", "221", "222", "223", "224", "225", "226", "227", "228", "229", "230", "231", "232", "233", "234", "235", "236", "237", "238", "239", "240", "241", "242", "243", "244", "245", "246", "247", "248", "249", "250", "251", "252", "253", "254", "255"})
        Me.cmbUnitID.Location = New System.Drawing.Point(114, 16)
        Me.cmbUnitID.MaxDropDownItems = 15
        Me.cmbUnitID.Name = "cmbUnitID"
        Me.cmbUnitID.Size = New System.Drawing.Size(67, 28)
        Me.cmbUnitID.TabIndex = 0
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.Location = New System.Drawing.Point(42, 19)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(66, 20)
        Me.Label28.TabIndex = 1
        Me.Label28.Text = "Unit ID"
        '
        'mnuSupportSite
        '
        Me.mnuSupportSite.Name = "mnuSupportSite"
        Me.mnuSupportSite.Size = New System.Drawing.Size(166, 22)
        Me.mnuSupportSite.Text = "Support Site.."
        '
        'fclsFormMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BackColor = System.Drawing.Color.Gainsboro
        Me.ClientSize = New System.Drawing.Size(1058, 548)
        Me.Controls.Add(Me.btnStopAll)
        Me.Controls.Add(Me.StatusStrip2)
        Me.Controls.Add(Me.chkHideList)
        Me.Controls.Add(Me.txtProgress)
        Me.Controls.Add(Me.ProgressBar)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.dgv_Addresses)
        Me.Controls.Add(Me.pnlSerialConfig)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.MaximizeBox = False
        Me.Name = "fclsFormMain"
        Me.Text = "MM4Z Module Programmer   - Version "
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.TabPage4.ResumeLayout(False)
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.ResumeLayout(False)
        Me.pnlIPSearch.ResumeLayout(False)
        Me.pnlIPSearch.PerformLayout()
        Me.ts_IPSearch.ResumeLayout(False)
        Me.ts_IPSearch.PerformLayout()
        Me.TabControl2.ResumeLayout(False)
        Me.tabDeviceDetails.ResumeLayout(False)
        Me.tabDeviceDetails.PerformLayout()
        Me.ts_DeviceDetails.ResumeLayout(False)
        Me.ts_DeviceDetails.PerformLayout()
        Me.TabPage6.ResumeLayout(False)
        Me.TabPage6.PerformLayout()
        Me.ts_EthernetConfig.ResumeLayout(False)
        Me.ts_EthernetConfig.PerformLayout()
        CType(Me.dgv_EthernetConfig, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage5.ResumeLayout(False)
        Me.TabPage5.PerformLayout()
        Me.ts_SerialConfig.ResumeLayout(False)
        Me.ts_SerialConfig.PerformLayout()
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.pnlZoneCounts.ResumeLayout(False)
        Me.pnlZoneCounts.PerformLayout()
        Me.pnlMonitorEvents.ResumeLayout(False)
        Me.Panel7.ResumeLayout(False)
        Me.Panel7.PerformLayout()
        CType(Me.picOutput6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picInput0, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picInput7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picOutput5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picOutput7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picInput1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picInput4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picOutput2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picOutput4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picOutput0, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picInput5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picInput2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picInput6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picOutput1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picInput3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picOutput3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlMonitorTracking.ResumeLayout(False)
        CType(Me.dgv_MonitorTracking, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.ts_EventLog.ResumeLayout(False)
        Me.ts_EventLog.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.pnlButtons.ResumeLayout(False)
        Me.grpButtons.ResumeLayout(False)
        Me.grpButtons.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage7.ResumeLayout(False)
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.ts_WheelSensors.ResumeLayout(False)
        Me.ts_WheelSensors.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.grpCoilData.ResumeLayout(False)
        Me.grpCoilData.PerformLayout()
        Me.grpIDNumbers.ResumeLayout(False)
        Me.grpIDNumbers.PerformLayout()
        CType(Me.dgv_SensorID, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        CType(Me.dgv_SensorScan, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StatusStrip2.ResumeLayout(False)
        Me.StatusStrip2.PerformLayout()
        CType(Me.dgv_Addresses, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlSerialConfig.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
