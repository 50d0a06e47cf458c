Imports System.IO
Imports MM4ZProgrammer

''' <summary>
''' The Ethernet jobs, each run from the program's own controls against the module stand-in,
''' which plays the modules of modules.txt afresh for each test.
''' </summary>
<Collection("Program")>
Public Class ModuleTests
    Implements IDisposable

    Private ReadOnly StandIn As ModuleStandIn.StandIn

    Public Sub New()
        ' modules.txt is read from beside the test assembly.
        StandIn = ModuleStandIn.StandIn.Start(Path.Combine(Path.GetDirectoryName(GetType(ModuleTests).Assembly.Location), "modules.txt"))
        ' Every test here works over Ethernet. FileTests switches the shared program back to
        ' Serial.
        Ui(Sub() Form.mnuProto_Ethernet.PerformClick())
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Ui(Sub() Form.btnStopAll.PerformClick())
        StandIn.Stop()
    End Sub

    ''' <summary>The values of Device Details, from the IP address to Allow Reset After Fault.</summary>
    Private Function Details() As String()
        ' Skips the first row of Device Details and takes the second column of each remaining row.
        ' For a read module that gives eight values, from the IP address to Allow Reset After
        ' Fault.
        Return Ui(Function() Form.lstEthernetDetails.Items.Cast(Of ListViewItem)().Skip(1).Select(Function(i) i.SubItems(1).Text).ToArray())
    End Function

    ''' <summary>Searches, then selects the module at strAddress and reads it with Edit.</summary>
    Private Function ReadModule(ByVal strAddress As String) As List(Of String)
        ' All four steps run in one Answering call, so any dialog that one of them opens is seen
        ' and answered. With no answers given, each dialog is answered OK.
        Return Answering(Sub()
                             Form.TabControl1.SelectedTab = Form.TabPage4
                             Form.mnuSearch1.PerformClick()
                             ' First throws when the search did not list strAddress, which fails
                             ' the test at once.
                             Form.lstUDPSearch.Items.Cast(Of ListViewItem)().First(Function(i) i.SubItems(1).Text = strAddress).Selected = True
                             Form.mnuEdit1.PerformClick()
                         End Sub)
    End Function

    ''' <summary>The tab of the program's window that the user goes to.</summary>
    Private Sub Go(ByVal page As Func(Of TabPage))
        Ui(Sub() Form.TabControl1.SelectedTab = page())
    End Sub

    Private Function SensorIDs() As String()
        ' Gives the first cell of each sensor row, the ID as two decimal digits.
        Return Ui(Function() Form.dgv_SensorID.Rows.Cast(Of DataGridViewRow)().Select(Function(r) CStr(r.Cells(0).Value)).ToArray())
    End Function

    <Fact>
    Public Sub SearchListsEveryModule()
        Answering(Sub() Form.mnuSearch1.PerformClick())
        ' Sorted, so the order in which the modules answer the search does not matter.
        Assert.Equal({"127.0.0.1", "127.0.0.2", "127.0.0.3"}, Ui(Function() Form.lstUDPSearch.Items.Cast(Of ListViewItem)().Select(Function(i) i.SubItems(1).Text).OrderBy(Function(s) s).ToArray()))
    End Sub

    <Fact>
    Public Sub EditReadsTheSelectedModule()
        ' Reading the module opens no dialog at all.
        Assert.Empty(ReadModule("127.0.0.1"))
        Assert.Equal({"127.0.0.1", "255.255.255.0", "127.0.0.254", "01", "1.19 / 2.0", "Enabled", "30 Sec.", "Enabled"}, Details())
        ' Write becomes available only once a module has been read.
        Assert.True(Ui(Function() Form.mnuWrite.Enabled))
    End Sub

    <Fact>
    Public Sub EditWithNoModuleSelectedReadsNothing()
        ' The search lists the modules, but no row is selected.
        Answering(Sub() Form.mnuSearch1.PerformClick())
        ' With nothing selected, EditIP opens no dialog and leaves the IP address empty.
        Assert.Empty(Answering(Sub() Form.EditIP()))
        Assert.Equal("", Details()(0))
    End Sub

    <Fact>
    Public Sub WriteReachesTheModuleAndReadsBack()
        ReadModule("127.0.0.1")
        Dim dialogs As List(Of String) = Answering(Sub()
                                                       Form.dgv_EthernetConfig.Item(1, 1).Value = "127.0.0.9"
                                                       Form.dgv_EthernetConfig.Item(1, 2).Value = "255.255.0.0"
                                                       Form.dgv_EthernetConfig.Item(1, 3).Value = "127.0.0.10"
                                                       Form.dgv_EthernetConfig.Item(1, 4).Value = "09"
                                                       Form.dgv_EthernetConfig.Item(1, 6).Value = "Enabled only for -1 count"
                                                       Form.dgv_EthernetConfig.Item(1, 7).Value = "45"
                                                       Form.dgv_EthernetConfig.Item(1, 8).Value = True
                                                       Form.dgv_EthernetConfig.Item(1, 11).Value = "Disabled"
                                                       Form.mnuWrite.PerformClick()
                                                   End Sub)
        ' The write succeeds without any dialog.
        Assert.Empty(dialogs)
        Assert.Equal("Module Configuration change successful", Ui(Function() Form.txtProgress.Text))
        Assert.Equal(Now.ToString("yy"), StandIn.Modules(0).DateTime(6).ToString("X2"))
        Answering(Sub() Form.mnuRefresh.PerformClick())
        Assert.Equal({"127.0.0.9", "255.255.0.0", "127.0.0.10", "09", "1.19 / 2.0", "Enabled only for -1 count", "45 Sec.", "Disabled"}, Details())
    End Sub

    <Fact>
    Public Sub WriteIsRefusedInRunModeAndForABadAddress()
        ReadModule("127.0.0.2")
        ' Module 2 is in Run Mode, so Write shows one message, answered OK, and writes nothing.
        Dim dialogs As List(Of String) = Answering(Sub() Form.mnuWrite.PerformClick(), "OK")
        Assert.Contains("Run Mode", Assert.Single(dialogs))
        ' The unit ID is still 2, which proves nothing reached the module.
        Assert.Equal(2, StandIn.Modules(1).UnitID)
        dialogs = Answering(Sub()
                                ' The last part, 300, is over 255, so the address is refused
                                ' before any write.
                                Form.dgv_EthernetConfig.Item(1, 1).Value = "127.0.0.300"
                                Form.mnuWrite.PerformClick()
                            End Sub, "OK")
        Assert.Contains("IP Address Not in proper format", Assert.Single(dialogs))
        ' A short address that the network settings cannot take ends the write unsuccessful.
        ReadModule("127.0.0.1")
        dialogs = Answering(Sub()
                                ' An address of only three parts gets past the first check but
                                ' fails when the network settings are made.
                                Form.dgv_EthernetConfig.Item(1, 1).Value = "127.0.1"
                                Form.mnuWrite.PerformClick()
                            End Sub, "OK")
        Assert.Contains("not in proper IP format", Assert.Single(dialogs))
        Assert.Equal("Module Configuration change unsuccessful", Ui(Function() Form.txtProgress.Text))
    End Sub

    <Fact>
    Public Sub AutoDetectListsTheSensors()
        ReadModule("127.0.0.1")
        Go(Function() Form.TabPage7)
        ' ID 4 gives no reply: the scan goes on past it, as Scan/Diagnose does.
        Assert.Empty(Answering(Sub() Form.tsb_SensorsScanAll.PerformClick()))
        ' Sensors 05, 06 and 12 are listed. ID 4, which does not reply, leaves no row.
        Assert.Equal({"05", "06", "12"}, SensorIDs())
    End Sub

    <Fact>
    Public Sub ScanDiagnosePassesAndFailsEachSensor()
        ReadModule("127.0.0.1")
        Go(Function() Form.TabPage7)
        ' The scan of module 1 opens no dialog.
        Assert.Empty(Answering(Sub() Form.tsb_ScanDiagnose.PerformClick()))
        Dim rows As String()() = Ui(Function() Form.dgv_SensorScan.Rows.Cast(Of DataGridViewRow)().Select(Function(r) r.Cells.Cast(Of DataGridViewCell)().Select(Function(c) CStr(c.Value)).ToArray()).ToArray())
        Assert.Equal(3, rows.Length)
        ' Sensor 05 passes because its analog values B5 and B7 are each 1 above baselines B4 and
        ' B6. The judging rule is tested in the last test.
        Assert.Equal({"05", "05/08", "B5", "05/08", "B7", "2B/2A", "B6/B4", "Passed"}, rows(0))
        ' The middle sensor, 06, fails.
        Assert.Equal("Failed", rows(1)(7))
        Assert.Equal("Passed", rows(2)(7))
        ' With the zone occupied, a sensor given up (7) leaves the next one (8) its row.
        ReadModule("127.0.0.2")
        Go(Function() Form.TabPage7)
        ' With the zone of module 2 occupied, one message warns that thresholds will not be
        ' updated. It is answered OK, and the scan goes on.
        Assert.Contains("Threshold Values will not be updated", Assert.Single(Answering(Sub() Form.tsb_ScanDiagnose.PerformClick(), "OK")))
        ' Only one row is left: sensor 08, failed, in the row that the sensor given up on would
        ' have had.
        Assert.Equal({"08", "00/00", "C8", "00/00", "B4", "31/30", "B5/B5", "Failed"}, Ui(Function() Form.dgv_SensorScan.Rows.Cast(Of DataGridViewRow)().Single().Cells.Cast(Of DataGridViewCell)().Select(Function(c) CStr(c.Value)).ToArray()))
    End Sub

    <Fact>
    Public Sub StopEndsAScanBeforeItIsThrough()
        ReadModule("127.0.0.1")
        Go(Function() Form.TabPage7)
        Ui(Sub()
               ' Both handlers press Stop All as soon as a row is added, so each scan is ended
               ' after its first row.
               AddHandler Form.dgv_SensorID.RowsAdded, AddressOf StopNow
               AddHandler Form.dgv_SensorScan.RowsAdded, AddressOf StopNow
           End Sub)
        Answering(Sub() Form.tsb_SensorsScanAll.PerformClick())
        ' Only the first sensor was found before Stop.
        Assert.Equal({"05"}, SensorIDs())
        Answering(Sub() Form.tsb_ScanDiagnose.PerformClick())
        ' Scan/Diagnose likewise ends with one row.
        Assert.Equal(1, Ui(Function() Form.dgv_SensorScan.RowCount))
        Ui(Sub()
               ' The handlers are removed, since the form lives on for the tests that follow.
               RemoveHandler Form.dgv_SensorID.RowsAdded, AddressOf StopNow
               RemoveHandler Form.dgv_SensorScan.RowsAdded, AddressOf StopNow
           End Sub)
    End Sub

    Private Sub StopNow(ByVal sender As Object, ByVal e As DataGridViewRowsAddedEventArgs)
        ' Runs on the program's thread, where the grid raises RowsAdded.
        Form.btnStopAll.PerformClick()
    End Sub

    <Fact>
    Public Sub ReadCoilShowsTheSensorAndMonitorsUntilStop()
        ReadModule("127.0.0.1")
        Go(Function() Form.TabPage7)
        Assert.Contains("Sensor ID Number Required", Assert.Single(Answering(Sub()
                                                                                   ' An empty ID brings the one message and no read.
                                                                                   Form.txtIdNum.Text = ""
                                                                                   Form.btnReadCoilData.PerformClick()
                                                                               End Sub, "OK")))
        Assert.Empty(Answering(Sub()
                                   Form.txtIdNum.Text = "5"
                                   Form.chkSensorMonitor.Checked = False
                                   Form.btnReadCoilData.PerformClick()
                               End Sub))
        ' Each difference is the analog value less its baseline: B5 − B4 = 1 and B7 − B6 = 1,
        ' shown as "01".
        Assert.Equal({"05", "08", "05", "08", "2A/2B", "B4/B6", "B5", "B7", "01", "01", "0010"}, Ui(Function() {Form.txtThreshold1P.Text, Form.txtThreshold1N.Text, Form.txtThreshold2P.Text, Form.txtThreshold2N.Text, Form.lblSensitivity.Text, Form.lblBaseline.Text, Form.lblAnalog1.Text, Form.lblAnalog2.Text, Form.lblDiff1.Text, Form.lblDiff2.Text, Form.lblCount.Text}))
        ' With Monitor the reads go on: a changed analog value shows, then Stop ends them.
        Dim reading As IAsyncResult = Nothing
        Ui(Sub()
               Form.chkSensorMonitor.Checked = True
               ' BeginInvoke inside Ui queues the monitored read as a message of its own. This Ui
               ' step then returns at once, instead of waiting for a read that runs until Stop.
               reading = Form.BeginInvoke(New Action(Sub() Form.btnReadCoilData.PerformClick()))
           End Sub)
        SyncLock StandIn.Modules(0)
            StandIn.Modules(0).Sensors(5)(&HAA) = {0, &HB0}
        End SyncLock
        Dim deadline As Date = Now.AddSeconds(20)
        ' Polls every 50 ms, for up to 20 s, until the new analog value B0 shows.
        Do Until Ui(Function() Form.lblAnalog1.Text) = "B0" Or Now > deadline
            Threading.Thread.Sleep(50)
        Loop
        ' B0 less the baseline B4 is −4, shown as "-04".
        Assert.Equal("-04", Ui(Function() Form.lblDiff1.Text))
        Ui(Sub() Form.btnStopAll.PerformClick())
        ' EndInvoke waits here until the read that Stop ended has returned.
        Form.EndInvoke(reading)
        Assert.True(Ui(Function() Form.btnReadCoilData.Enabled))
    End Sub

    <Fact>
    Public Sub ReadCoilWhileTheZoneIsOccupiedReadsOnlyAnalogAndCount()
        ReadModule("127.0.0.2")
        Go(Function() Form.TabPage7)
        Dim dialogs As List(Of String) = Answering(Sub()
                                                       ' A threshold is typed before the read, to see
                                                       ' whether the read overwrites it.
                                                       Form.txtThreshold1P.Text = "77"
                                                       Form.txtIdNum.Text = "8"
                                                       Form.chkSensorMonitor.Checked = False
                                                       Form.btnReadCoilData.PerformClick()
                                                   End Sub, "OK")
        Assert.Contains("Threshold Values will not be updated", Assert.Single(dialogs))
        ' The zone is occupied, so the typed threshold stays and only the analog value and count
        ' are read.
        Assert.Equal("77", Ui(Function() Form.txtThreshold1P.Text))
        Assert.Equal("C8", Ui(Function() Form.lblAnalog1.Text))
    End Sub

    <Fact>
    Public Sub SendCoilWritesTheSensor()
        ReadModule("127.0.0.1")
        Go(Function() Form.TabPage7)
        Answering(Sub()
                      Form.txtIdNum.Text = "12"
                      ' New thresholds 0A to 0D and sensitivity 31/32 are sent to sensor 12.
                      Form.txtThreshold1P.Text = "0A"
                      Form.txtThreshold1N.Text = "0B"
                      Form.txtThreshold2P.Text = "0C"
                      Form.txtThreshold2N.Text = "0D"
                      Form.lblSensitivity.Text = "31/32"
                      Form.btnSendCoilData.PerformClick()
                  End Sub)
        Assert.Equal("Write Coil Data successful", Ui(Function() Form.txtProgress.Text))
        Answering(Sub()
                      ' The fields are cleared before reading back, so the values compared can
                      ' only come from the module.
                      Form.txtThreshold1P.Text = ""
                      Form.lblSensitivity.Text = ""
                      Form.chkSensorMonitor.Checked = False
                      Form.btnReadCoilData.PerformClick()
                  End Sub)
        Assert.Equal({"0A", "0B", "0C", "0D", "31/32"}, Ui(Function() {Form.txtThreshold1P.Text, Form.txtThreshold1N.Text, Form.txtThreshold2P.Text, Form.txtThreshold2N.Text, Form.lblSensitivity.Text}))
    End Sub

    <Fact>
    Public Sub ReadIDReadsTheSingleSensorAndSendIDChangesIt()
        ReadModule("127.0.0.3")
        Go(Function() Form.TabPage7)
        Ui(Sub()
               ' With g_DontShow False, Read ID shows frmReadSingle.
               Form.g_DontShow = False
               Form.txtIdNum.Text = ""
               Form.btnReadID.PerformClick()
           End Sub)
        Ui(Sub()
               ' Checking Don't Show and pressing OK leaves ID 20, the one sensor of module 3, in
               ' the ID box.
               Global.MM4ZProgrammer.My.MyProject.Forms.frmReadSingle.chkDontShow.Checked = True
               Global.MM4ZProgrammer.My.MyProject.Forms.frmReadSingle.btnOk.PerformClick()
           End Sub)
        Assert.Equal("20", Ui(Function() Form.txtIdNum.Text))
        Ui(Sub()
               Form.txtIdNum.Text = ""
               ' A second read, which leaves frmReadSingle alone, still brings back ID 20.
               Form.btnReadID.PerformClick()
           End Sub)
        Assert.Equal("20", Ui(Function() Form.txtIdNum.Text))
        Assert.Contains("Both Sensor ID and New Sensor ID Required", Assert.Single(Answering(Sub()
                                                                                                  ' An empty new ID brings one message and no change.
                                                                                                  Form.txtNewIDNum.Text = ""
                                                                                                  Form.btnSendID.PerformClick()
                                                                                              End Sub, "OK")))
        Answering(Sub()
                      Form.txtNewIDNum.Text = "33"
                      ' Changes sensor 20 to 33.
                      Form.btnSendID.PerformClick()
                  End Sub)
        Assert.Equal("Sensor ID 20 Changed To 33", Ui(Function() Form.txtProgress.Text))
        ' A fresh scan finds only the changed ID.
        Answering(Sub() Form.tsb_SensorsScanAll.PerformClick())
        Assert.Equal({"33"}, SensorIDs())
    End Sub

    <Fact>
    Public Sub MonitorShowsEachWheelAndItsCountsUntilStop()
        ReadModule("127.0.0.1")
        Go(Function() Form.TabPage1)
        Dim monitoring As IAsyncResult = Nothing
        Ui(Sub()
               Form.chkMonitorTracking.Checked = True
               ' The same pattern as the coil monitor: the monitor is queued, so this Ui step
               ' returns while monitoring runs.
               monitoring = Form.BeginInvoke(New Action(Sub() Form.btnMonitor.PerformClick()))
           End Sub)
        Dim deadline As Date = Now.AddSeconds(20)
        ' Cell (1, 1) is only read once a second row exists, and the loop waits up to 20 s for it
        ' to reach 102.
        Do Until Ui(Function() If(Form.dgv_MonitorTracking.RowCount > 1, CStr(Form.dgv_MonitorTracking.Item(1, 1).Value), "")) = "102" Or Now > deadline
            Threading.Thread.Sleep(50)
        Loop
        ' The cells are read before Stop, while monitoring still fills the grid.
        Dim cells As String() = Ui(Function() {Form.dgv_MonitorTracking.Item(0, 0).Value, Form.dgv_MonitorTracking.Item(1, 1).Value, Form.dgv_MonitorTracking.Item(1, 2).Value, Form.dgv_MonitorTracking.Item(0, 3).Value, Form.dgv_MonitorTracking.Item(4, 0).Value, Form.dgv_MonitorTracking.Item(5, 2).Value}.Select(Function(v) CStr(v)).ToArray())
        Ui(Sub() Form.btnStopAll.PerformClick())
        Form.EndInvoke(monitoring)
        ' Tracking is unchecked so that later tests do not start with it on.
        Ui(Sub() Form.chkMonitorTracking.Checked = False)
        Assert.Equal({"ID# 11", "102", "95", "ID# 12", "ID# 21", "15"}, cells)
        Assert.Equal("Monitor stopped", Ui(Function() Form.txtProgress.Text))
    End Sub

    <Fact>
    Public Sub TCPCommunicateHandsBackTheReplyAsHex()
        Dim com As New EthernetCom
        Dim config As New NetworkConfig With {.IP = Net.IPAddress.Parse("127.0.0.1"), .Port = 502, .readBytes = 14, .formatstring = True,
                                              .strTxData = Chr(0) & Chr(1) & Chr(0) & Chr(0) & Chr(0) & Chr(6) & Chr(255) & Chr(5) & Chr(2) & Chr(5) & Chr(&HAA) & Chr(3)}
        ' Modbus TCP: the data bytes alone; a sensor that is not there answers FF.
        Assert.Equal("AA00B503", com.TCPCommunicate(config))
        ' Replaces the byte at index 9, the 5 that follows Chr(2), with 99, which asks for a
        ' sensor that does not exist.
        config.strTxData = config.strTxData.Substring(0, 9) & Chr(99) & config.strTxData.Substring(10)
        Assert.Equal("FF", com.TCPCommunicate(config))
        ' Settings: every byte read.
        config.Port = 30718
        config.formatstring = False
        config.readBytes = 124
        config.strTxData = Chr(0) & Chr(0) & Chr(0) & Chr(&HF8)
        ' Port 30718 with formatstring False hands back every byte read.
        Assert.StartsWith("000000F97F000001", com.TCPCommunicate(config))
        ' 124 bytes read give 124 × 2 = 248 hex digits.
        Assert.Equal(248, com.TCPCommunicate(config).Length)
        ' No reply read, no answer in time, no connection: "".
        config.readBytes = 0
        ' Reading 0 bytes gives "".
        Assert.Equal("", com.TCPCommunicate(config))
        config.readBytes = 124
        config.strTxData = Chr(0) & Chr(0) & Chr(0) & Chr(&HFD)
        ' Command &HFD gets no answer in time, so the result is "".
        Assert.Equal("", com.TCPCommunicate(config))
        config.IP = Net.IPAddress.Parse("127.0.0.9")
        Assert.Equal("", com.TCPCommunicate(config))
    End Sub

    <Fact>
    Public Sub ScanDiagnosePassesAnalogValuesWithinFourOfTheBaselineAndA8ToC0()
        ' Slot 6 and 7: analog value of coil 1 and 2 (B2); slot 8: baselines, coil 1 in B1.
        Dim judge As Func(Of Integer, Integer, Integer, Integer, String) =
            Function(analog1, analog2, baseline1, baseline2) Ui(Function()
                                                                    ' The grid is cleared so that the only row, row 0,
                                                                    ' is the one judged.
                                                                    Form.dgv_SensorScan.Rows.Clear()
                                                                    ' Slot 0 puts sensor ID 5 in the row.
                                                                    Form.FillScanDiagnose(0, Chr(0) & Chr(5))
                                                                    Form.FillScanDiagnose(6, Chr(0) & Chr(analog1))
                                                                    Form.FillScanDiagnose(7, Chr(0) & Chr(analog2))
                                                                    Form.FillScanDiagnose(8, Chr(baseline1) & Chr(baseline2))
                                                                    Return CStr(Form.dgv_SensorScan.Item(7, 0).Value)
                                                                End Function)
        ' Analogs B5 and B7 are each 1 above baselines B4 and B6: passed.
        Assert.Equal("Passed", judge(&HB5, &HB7, &HB4, &HB6))
        ' A8 and C0 lie at the ends of the range, and are 4 below AC and 4 above BC: passed.
        Assert.Equal("Passed", judge(&HA8, &HC0, &HAC, &HBC))
        ' B9 is 5 above baseline B4: failed.
        Assert.Equal("Failed", judge(&HB9, &HB7, &HB4, &HB6))
        ' B1 is 5 below baseline B6: failed.
        Assert.Equal("Failed", judge(&HB5, &HB1, &HB4, &HB6))
        ' A7 is within 1 of A8 but below the range A8 to C0: failed.
        Assert.Equal("Failed", judge(&HA7, &HB7, &HA8, &HB6))
        ' C1 is within 1 of C0 but above the range: failed.
        Assert.Equal("Failed", judge(&HB5, &HC1, &HB4, &HC0))
    End Sub

End Class
