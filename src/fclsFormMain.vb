<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class fclsFormMain
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Friend and WithEvents together let any method of this partial class bind to the control's
    ''' events through a Handles clause, and let other code in the same assembly reach it directly.
    ''' Every field declared this way is Nothing until a control is assigned to it, and handlers
    ''' bound by Handles only start firing once the field holds an instance.
    ''' </summary>
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents mnuFile As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuEthernet As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuComSetup As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' ShowDialog returns DialogResult.OK only when the user confirms a choice. FileName should be
    ''' read only after that check, because a cancelled dialog leaves the previous value in place.
    ''' </summary>
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    ''' <summary>
    ''' SerialPort raises DataReceived on a thread-pool thread rather than the UI thread. A handler
    ''' bound through this field must therefore marshal to the form (Invoke or BeginInvoke) before
    ''' touching any control. Opening the port while it is already open throws
    ''' InvalidOperationException.
    ''' </summary>
    Friend WithEvents SerialPort1 As System.IO.Ports.SerialPort
    ''' <summary>
    ''' As with the open dialog, FileName is meaningful only after ShowDialog returns
    ''' DialogResult.OK. Cancelling leaves any earlier path unchanged.
    ''' </summary>
    Friend WithEvents dlgSaveFile As System.Windows.Forms.SaveFileDialog
    ''' <summary>
    ''' A Windows Forms Timer raises Tick on the UI thread, and only while Enabled is True. Interval
    ''' is in milliseconds, so a Tick handler that runs longer than the interval delays both the
    ''' following ticks and all other UI work.
    ''' </summary>
    Friend WithEvents tmrTimer As System.Windows.Forms.Timer
    Friend WithEvents mnuSerial As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuUpgrade As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSave As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuOpen As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuExit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuPrint As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' PrintDocument raises PrintPage once per page after Print is called. The handler sets
    ''' HasMorePages to True to request another page, and printing stops once a handler returns with
    ''' it left False.
    ''' </summary>
    Friend WithEvents docPrinter As System.Drawing.Printing.PrintDocument
    ''' <summary>
    ''' The field has the same name as the ProgressBar type. Inside this class the bare name
    ''' resolves to the field, which is why the declaration writes the type out in full. Value must
    ''' stay between Minimum and Maximum, otherwise assigning it throws ArgumentOutOfRangeException.
    ''' </summary>
    Friend WithEvents ProgressBar As System.Windows.Forms.ProgressBar
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    ''' <summary>
    ''' ListView rows are ListViewItem objects whose SubItems line up with the columns by position.
    ''' SubItems(0) is the item text shown in the first column, so adding, removing or reordering
    ''' ColumnHeaders shifts which sub-item appears under which heading.
    ''' </summary>
    Friend WithEvents lstUDPSearch As System.Windows.Forms.ListView
    ''' <summary>
    ''' A ColumnHeader belongs to at most one ListView. Its Index is its position in that list's
    ''' Columns collection, and that position decides which SubItems entry it displays.
    ''' </summary>
    Friend WithEvents ColumnHeader29 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader22 As System.Windows.Forms.ColumnHeader
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents pnlZoneCounts As System.Windows.Forms.Panel
    ''' <summary>
    ''' TextBox.Text is always a String. Code that reads a count from it has to convert it, and a
    ''' conversion such as CInt on empty or non-numeric text throws InvalidCastException.
    ''' </summary>
    Friend WithEvents txtZone1Count1 As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents txtZone2Count1 As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents txtZone1Count As System.Windows.Forms.TextBox
    Friend WithEvents txtZone3Count1 As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txtZone2Count As System.Windows.Forms.TextBox
    Friend WithEvents txtZone4Count1 As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtZone3Count As System.Windows.Forms.TextBox
    Friend WithEvents txtZone4Count As System.Windows.Forms.TextBox
    Friend WithEvents lstEventMonitor As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader23 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader24 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader25 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader26 As System.Windows.Forms.ColumnHeader
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    ''' <summary>
    ''' A PictureBox only displays whatever Image or BackColor is assigned to it. Setting either
    ''' from a non-UI thread needs the same marshalling as any other control.
    ''' </summary>
    Friend WithEvents picOutput0 As System.Windows.Forms.PictureBox
    Friend WithEvents picOutput1 As System.Windows.Forms.PictureBox
    Friend WithEvents picOutput2 As System.Windows.Forms.PictureBox
    Friend WithEvents picOutput3 As System.Windows.Forms.PictureBox
    Friend WithEvents picOutput4 As System.Windows.Forms.PictureBox
    Friend WithEvents picOutput5 As System.Windows.Forms.PictureBox
    Friend WithEvents picOutput6 As System.Windows.Forms.PictureBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents picOutput7 As System.Windows.Forms.PictureBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents picInput0 As System.Windows.Forms.PictureBox
    Friend WithEvents picInput7 As System.Windows.Forms.PictureBox
    Friend WithEvents picInput1 As System.Windows.Forms.PictureBox
    Friend WithEvents picInput6 As System.Windows.Forms.PictureBox
    Friend WithEvents picInput2 As System.Windows.Forms.PictureBox
    Friend WithEvents picInput5 As System.Windows.Forms.PictureBox
    Friend WithEvents picInput3 As System.Windows.Forms.PictureBox
    Friend WithEvents picInput4 As System.Windows.Forms.PictureBox
    Friend WithEvents btnMonitor As System.Windows.Forms.Button
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents lstEventLog As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents chkAutoLineReverse As System.Windows.Forms.CheckBox
    Friend WithEvents Label74 As System.Windows.Forms.Label
    Friend WithEvents txtSensorID As System.Windows.Forms.TextBox
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents txtModuleID As System.Windows.Forms.TextBox
    Friend WithEvents btnAdd As System.Windows.Forms.Button
    Friend WithEvents chkAutoLine As System.Windows.Forms.CheckBox
    Friend WithEvents Label75 As System.Windows.Forms.Label
    Friend WithEvents btnWriteZone4 As System.Windows.Forms.Button
    Friend WithEvents btnWriteZone3 As System.Windows.Forms.Button
    Friend WithEvents btnWriteZone2 As System.Windows.Forms.Button
    Friend WithEvents Label70 As System.Windows.Forms.Label
    Friend WithEvents lstZone1 As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader5 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader6 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader7 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader8 As System.Windows.Forms.ColumnHeader
    Friend WithEvents Label71 As System.Windows.Forms.Label
    Friend WithEvents lstZone2 As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader9 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader10 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader11 As System.Windows.Forms.ColumnHeader
    Friend WithEvents btnReadZone1 As System.Windows.Forms.Button
    Friend WithEvents Label72 As System.Windows.Forms.Label
    Friend WithEvents lstZone3 As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader13 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader14 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader15 As System.Windows.Forms.ColumnHeader
    Friend WithEvents btnWriteZone1 As System.Windows.Forms.Button
    Friend WithEvents btnReadZone2 As System.Windows.Forms.Button
    Friend WithEvents Label73 As System.Windows.Forms.Label
    Friend WithEvents lstZone4 As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader17 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader18 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader19 As System.Windows.Forms.ColumnHeader
    Friend WithEvents btnReadZone3 As System.Windows.Forms.Button
    Friend WithEvents btnReadZone4 As System.Windows.Forms.Button
    ''' <summary>
    ''' TabControl.SelectedIndex follows the order of its TabPages collection. Reordering pages
    ''' therefore changes which index any code that switches tabs by number will land on.
    ''' </summary>
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents txtProgress As System.Windows.Forms.TextBox
    Friend WithEvents StatusStrip2 As System.Windows.Forms.StatusStrip
    Friend WithEvents stsProtocol As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents mnuHelp As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents stsLocalIP As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents mnuQuickStart As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuCOM As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' A single ToolTip component serves many controls. Each control's text is set with SetToolTip
    ''' on this one instance rather than through a property on the control.
    ''' </summary>
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents pnlButtons As System.Windows.Forms.Panel
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents grpButtons As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' DataGridView cell values are typed Object and may be Nothing. While AllowUserToAddRows is
    ''' True, Rows.Count includes the blank new-row placeholder: a grid showing three data rows
    ''' reports a count of 4, so loops over Rows should skip the row whose IsNewRow is True.
    ''' </summary>
    Friend WithEvents dgv_Addresses As System.Windows.Forms.DataGridView
    ''' <summary>
    ''' A DataGridViewTextBoxColumn stores whatever object is put in the cell and shows its string
    ''' form. Edited values come back as String unless ValueType is set.
    ''' </summary>
    Friend WithEvents clm_IPAddress As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clm_Name As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents chkHideList As System.Windows.Forms.CheckBox
    Friend WithEvents ColumnHeader12 As System.Windows.Forms.ColumnHeader
    Friend WithEvents txtReadConfig As System.Windows.Forms.TextBox
    ''' <summary>
    ''' SplitContainer keeps two panels, Panel1 and Panel2. SplitterDistance must stay within the
    ''' container's size and both panel minimums, otherwise setting it throws an exception.
    ''' </summary>
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents TabControl2 As System.Windows.Forms.TabControl
    Friend WithEvents tabDeviceDetails As System.Windows.Forms.TabPage
    Friend WithEvents TabPage5 As System.Windows.Forms.TabPage
    Friend WithEvents lstEthernetDetails As System.Windows.Forms.ListView
    Friend WithEvents clmProperty As System.Windows.Forms.ColumnHeader
    Friend WithEvents clmValue As System.Windows.Forms.ColumnHeader
    Friend WithEvents pnlIPSearch As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TabPage6 As System.Windows.Forms.TabPage
    Friend WithEvents dgv_EthernetConfig As System.Windows.Forms.DataGridView
    Friend WithEvents ts_EthernetConfig As System.Windows.Forms.ToolStrip
    Friend WithEvents mnuRefresh As System.Windows.Forms.ToolStripButton
    Friend WithEvents mnuWrite As System.Windows.Forms.ToolStripButton
    Friend WithEvents ts_SerialConfig As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ts_EventLog As System.Windows.Forms.ToolStrip
    Friend WithEvents mnuReadLog As System.Windows.Forms.ToolStripButton
    Friend WithEvents ts_IPSearch As System.Windows.Forms.ToolStrip
    Friend WithEvents mnuSearch1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents mnuEdit1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents TabPage7 As System.Windows.Forms.TabPage
    Friend WithEvents dgv_SensorID As System.Windows.Forms.DataGridView
    Friend WithEvents dgv_SensorScan As System.Windows.Forms.DataGridView
    Friend WithEvents ts_DeviceDetails As System.Windows.Forms.ToolStrip
    Friend WithEvents mnuRefresh1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents lblDiff1 As System.Windows.Forms.Label
    Friend WithEvents lblDiff2 As System.Windows.Forms.Label
    Friend WithEvents txtThreshold1P As System.Windows.Forms.TextBox
    Friend WithEvents txtThreshold1N As System.Windows.Forms.TextBox
    Friend WithEvents lblBaseline As System.Windows.Forms.Label
    Friend WithEvents txtThreshold2P As System.Windows.Forms.TextBox
    Friend WithEvents lblSensitivity As System.Windows.Forms.Label
    Friend WithEvents txtThreshold2N As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents lblAnalog2 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents lblAnalog1 As System.Windows.Forms.Label
    Friend WithEvents txtNewIDNum As System.Windows.Forms.TextBox
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents txtIdNum As System.Windows.Forms.TextBox
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents ts_WheelSensors As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsb_SensorsScanAll As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnStopAll As System.Windows.Forms.Button
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents ToolStripDropDownButton1 As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents tsdd_toExcel As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsdd_toText As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsdd_toCSVFile As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents lblClear As System.Windows.Forms.Label
    Friend WithEvents tsb_Stop As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnReadID As System.Windows.Forms.Button
    Friend WithEvents btnSendID As System.Windows.Forms.Button
    ''' <summary>
    ''' CheckBox raises CheckedChanged both when the user clicks it and when code assigns Checked. A
    ''' handler bound here also runs for programmatic changes unless it guards against them.
    ''' </summary>
    Friend WithEvents chkSensorMonitor As System.Windows.Forms.CheckBox
    Friend WithEvents btnReadCoilData As System.Windows.Forms.Button
    Friend WithEvents btnSendCoilData As System.Windows.Forms.Button
    Friend WithEvents tsb_ScanDiagnose As System.Windows.Forms.ToolStripButton
    Friend WithEvents grpIDNumbers As System.Windows.Forms.GroupBox
    Friend WithEvents grpCoilData As System.Windows.Forms.GroupBox
    Friend WithEvents ColumnHeader16 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader20 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader21 As System.Windows.Forms.ColumnHeader
    Friend WithEvents lblCount As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmUnits As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents pnlMonitorEvents As System.Windows.Forms.Panel
    Friend WithEvents pnlMonitorTracking As System.Windows.Forms.Panel
    Friend WithEvents chkMonitorTracking As System.Windows.Forms.CheckBox
    Friend WithEvents dgv_MonitorTracking As System.Windows.Forms.DataGridView
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents mnuProtocol As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuProto_Ethernet As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuProto_Serial As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents pnlSerialConfig As System.Windows.Forms.Panel
    Friend WithEvents Label28 As System.Windows.Forms.Label
    ''' <summary>
    ''' ComboBox.SelectedIndex is -1 while nothing is selected. Unless DropDownStyle is
    ''' DropDownList, Text can hold typed text that matches no item.
    ''' </summary>
    Friend WithEvents cmbUnitID As System.Windows.Forms.ComboBox
    Friend WithEvents stsDetails As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents tsbReadModule As System.Windows.Forms.ToolStripButton
    Friend WithEvents clmID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmThreshold_1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clm_Ana1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmThreshold_2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clm_Ana2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmSensitivity As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmBaseline As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmTestStatus As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents mnuUserGuide As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnubtnPortType As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents mnu4Pin As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuRJ45 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents clm_EventIPAddress As System.Windows.Forms.ColumnHeader
    Friend WithEvents clmSensorID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents mnuSupportSite As System.Windows.Forms.ToolStripMenuItem

    ''' <summary>
    ''' This is public mutable state on the form. Any code holding a reference to it can read or
    ''' change the value, and every Boolean field here starts as False. Visual Basic's default form
    ''' instance, reached through the class name, is a separate object from any instance created
    ''' with New, so values set on one are not seen through the other.
    ''' </summary>
    Public blnReceived As Boolean
    Public blnfirstmonitor As Boolean
    ''' <summary>
    ''' String fields start as Nothing, not as an empty string. Calling a member such as Length or
    ''' Substring on one that was never assigned throws NullReferenceException.
    ''' </summary>
    Public strRxdata As String
    Public gblIPSelect As String 'Connected IP Address
    ''' <summary>
    ''' Because it is declared without bounds, the array is Nothing until it is created with New or
    ''' ReDim, and indexing it before then throws. A plain ReDim discards the existing contents;
    ''' ReDim Preserve keeps them but can only resize the last dimension.
    ''' </summary>
    Public gblIPPort() As Integer
    ''' <summary>
    ''' Integer fields start at 0, which is indistinguishable from an explicit selection of 0 unless
    ''' other state records that a choice was made.
    ''' </summary>
    Public intSelectedZone As Integer
    Public gblSerialRxD As Boolean
    Public gstrRxd As String
    Public gblMonitor As Boolean

    Public blnAutoDetect As Boolean

    Public gblPrintSelect As Integer
    Public strLastSerial As String
    Public blnReadLog As Boolean
    Public blnSingleEvent As Boolean
    Public blnEthernetEnabled As Boolean

    ' Network Address
    Public LocalIP As System.Net.IPAddress
    ''' <summary>
    ''' Byte holds 0 to 255. Under Visual Basic's default overflow checking, storing a result
    ''' outside that range, for example 255 + 1, throws OverflowException instead of wrapping to 0.
    ''' </summary>
    Public g_bytSetup As Byte
    ''' <summary>
    ''' The same 0 to 255 range applies here, and the field starts at 0 until code assigns it.
    ''' </summary>
    Public bytTimerFunction As Byte

    ''' <summary>
    ''' It starts as Nothing like the other public strings, so a caller cannot tell "never set"
    ''' apart from "set to Nothing" without further state.
    ''' </summary>
    Public gstrEncoding As String
    Public g_blnIPSelected As Boolean 'True if any unit is selected
    Public gblSrlSelected As Boolean
    Public g_DontShow As Boolean
    Public g_blnSensorMonitor As Boolean
    Public g_blnLoopControl As Boolean
    ''' <summary>
    ''' Integer spans about plus or minus 2.1 billion and starts at 0. A comparison against this
    ''' field behaves as if the stored number were 0 until something assigns it.
    ''' </summary>
    Public g_intCurrentFirmVersion As Integer
    Public g_blnOpening As Boolean
    ''' <summary>
    ''' Double starts at 0.0. Values built by arithmetic can carry rounding error, so an exact
    ''' equality test against a computed Double may fail even when the numbers look equal when
    ''' printed.
    ''' </summary>
    Public g_dblDelay As Double

    Public g_osName As String
    ''' <summary>
    ''' It is Nothing until assigned. Path.Combine with a Nothing first argument throws
    ''' ArgumentNullException, so any path built from this field depends on it being set first.
    ''' </summary>
    Public g_AppFolder As String

    Public g_blnAutoDetect As Boolean

    ''' <summary>
    ''' The field shares its name with its type. It is Nothing until an instance is assigned, and
    ''' any member access before then throws NullReferenceException.
    ''' </summary>
    Public NetworkConfig As NetworkConfig
    ''' <summary>
    ''' Like NetworkConfig, this holds Nothing until an instance is assigned, so code reading it
    ''' must run after that assignment.
    ''' </summary>
    Public SerialConfig As SerialConfig

    ''' <summary>
    ''' Private WithEvents means only this class can bind Handles clauses to the instance's events.
    ''' Assigning a new object moves those handlers to it and detaches them from the old one.
    ''' Assigning Nothing detaches them entirely, so events from a previous instance stop arriving
    ''' once it is replaced.
    ''' </summary>
    Private WithEvents _EthernetCom As EthernetCom

End Class
