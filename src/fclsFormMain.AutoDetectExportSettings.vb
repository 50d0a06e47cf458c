Imports System.IO
Imports Microsoft.Office.Interop

Partial Public Class fclsFormMain

    'Extended functions that require access to main form


    ''' <summary>
    ''' Polls every sensor ID from 4 to 254 and lists each one that answers in dgv_SensorID. Every
    ''' Exit Sub and every exception leaves through Finally, which clears the progress text, closes
    ''' SerialPort1 and re-enables the wheel sensor buttons.
    ''' </summary>
    Public Sub SensorAutoDetect()
        Dim blnExit As Boolean = False
        Dim objEthernetCom As EthernetCom
        Dim bytscan(3) As Byte 'byte array Just to scan for the sensors
        Dim intID As Byte 'id to be checked
        Dim strResp As String
        Dim i As Integer
        Dim strOutput As String
        Dim bytRS485SensorScanCMD(5) As Byte ' Serial sensor scan command
        Dim ints As Integer
        Try
            objEthernetCom = New EthernetCom
            'Create the unit id
            If Me.SerialConfig.Protocol = "Serial" Then
                ' This Exit Sub is inside the Try, so Finally still closes the port and re-enables
                ' the buttons.
                If WheelSensorSerialConfig() = False Then
                    Exit Sub
                End If
            End If
            ProgressBar.Minimum = 4
            ProgressBar.Maximum = 254
            bytscan(0) = &H2
            bytscan(2) = &HD5
            bytscan(3) = &H3
            ' This changes the shared SerialConfig and is not restored after the scan.
            Me.SerialConfig.Retrys = 1
            'erase existing ID list
            For ints = dgv_SensorID.Rows.Count - 1 To 0 Step -1
                dgv_SensorID.Rows.Remove(dgv_SensorID.Rows(ints))
            Next
            g_blnLoopControl = True
            ' intID is a Byte, so the end bound has to stay below 255, or the counter would need
            ' to step to 256.
            For intID = 4 To 254
                ' Lets the form handle clicks during the scan, which is the only way
                ' g_blnLoopControl can be cleared while the loop runs.
                Application.DoEvents()
                If g_blnLoopControl = False Then
                    Exit Sub
                End If
                Me.txtProgress.Text = "Scaning Sensor ID " & intID.ToString("00")
                'reset computer bytes to be sent (change to loop variable)
                bytscan(1) = intID
                If intID <> &H99 Then
                    If Me.SerialConfig.Protocol = "Serial" Then
                        ' For serial, transmitt via COM port and receive back loaded into strRxData
                        If Me.SerialConfig.LineType = "4Pin" Then
                            Me.SerialConfig.Txbytes = bytscan
                            Me.SerialConfig.BytesToRead = 4
                            strRxdata = SerialCommunicate(Me.SerialConfig, blnExit)
                        ElseIf Me.SerialConfig.LineType = "RJ45" Then
                            ' Wraps the same four-byte poll behind the unit ID and the value 5,
                            ' and this path expects 10 characters of hex text back.
                            bytRS485SensorScanCMD(0) = Me.SerialConfig.UnitID
                            bytRS485SensorScanCMD(1) = 5
                            bytRS485SensorScanCMD(2) = bytscan(0)
                            bytRS485SensorScanCMD(3) = intID
                            bytRS485SensorScanCMD(4) = bytscan(2)  'd5 poll
                            bytRS485SensorScanCMD(5) = bytscan(3)  'etx
                            SerialConfig.Txbytes = bytRS485SensorScanCMD
                            Me.SerialConfig.BytesToRead = 10
                            strRxdata = RS232Communicate(Me.SerialConfig, blnExit)
                            'convert from ascii
                            strResp = strRxdata
                            strRxdata = ""
                            ' The reply arrives as hex text with two characters per byte, for
                            ' example "D5000703" becomes the four characters D5, 00, 07 and 03. An
                            ' odd-length reply makes Substring throw, which ends the whole scan
                            ' through the Catch.
                            For i = 0 To strResp.Length - 1 Step 2
                                strOutput = strResp.Substring(i, 2)
                                strRxdata = strRxdata & Chr(CByte(Val("&h" & strOutput)))

                            Next
                        End If
                        'scan for error since error always returns 4 bytes
                        If blnExit = True Then
                            Exit Sub
                        End If
                    ElseIf Me.SerialConfig.Protocol = "Ethernet" Then
                        'Check network config and ensure that IP isnt null before attempting connection
                        If objEthernetCom.CheckNetworkConfig(Me.NetworkConfig) = False Then
                            Exit Sub
                        End If
                        Me.NetworkConfig.readBytes = 14
                        Me.NetworkConfig.Port = 502
                        Me.NetworkConfig.formatstring = True
                        ' The first six bytes follow the Modbus TCP header layout on port 502. The
                        ' length field 6 counts the bytes after it: 255, 5 and the four poll
                        ' bytes.
                        Me.NetworkConfig.strTxData = vbNullChar & Chr(1) & vbNullChar & vbNullChar & vbNullChar & Chr(6) & Chr(255) & Chr(5) & Chr(bytscan(0)) & Chr(intID) & Chr(bytscan(2)) & Chr(bytscan(3))
                        ' so can decode HEX string:
                        strRxdata = objEthernetCom.TCPCommunicate(Me.NetworkConfig)
                        ' no reply if invalid ID: go on to the next
                        If strRxdata = "" Then Continue For
                        strResp = strRxdata
                        strRxdata = ""
                        For i = 0 To strResp.Length - 1 Step 2
                            strOutput = strResp.Substring(i, 2)
                            strRxdata = strRxdata & Chr(CByte(Val("&h" & strOutput)))
                        Next
                    End If
                    ' A valid answer is exactly four bytes: D5, any byte, the polled ID, then 03.
                    ' The second byte is not checked.
                    If strRxdata.Length = 4 Then
                        If strRxdata.Substring(0, 1) = Chr(&HD5) And strRxdata.Substring(2, 1) = Chr(intID) And strRxdata.Substring(3, 1) = Chr(3) Then
                            dgv_SensorID.Rows.Add()
                            ' The ID is shown with at least two digits, for example 7 becomes "07"
                            ' and 120 stays "120".
                            dgv_SensorID.Item(0, dgv_SensorID.RowCount - 1).Value = Asc(strRxdata.Substring(2, 1)).ToString("00")
                            'reset selection to first object (prevents selection of last after write)
                            dgv_SensorID.Item(0, 0).Selected = False
                        End If
                    End If
                End If
            Next
            Exit Sub
        Catch ex As Exception
            MainError()
        Finally
            Me.txtProgress.Text = ""
            If SerialPort1.IsOpen Then
                SerialPort1.Close()
            End If
            EnableWheelSensorButtons()
        End Try
    End Sub
    ''' <summary>
    ''' Writes a header and one line per event, with seven tab-joined columns. An item with fewer
    ''' than seven subitems throws in the inner Try, which shows the error, and the file keeps the
    ''' lines already written.
    ''' </summary>
    Public Sub WriteToTabFile()
        Dim strFile As String
        Dim fs As FileStream
        Dim s As StreamWriter
        Dim i As Integer
        Dim staArgs(6) As String
        Try
            strFile = ""
            dlgSaveFile.Filter = "(*.txt)|*.txt"
            dlgSaveFile.DefaultExt = ""
            dlgSaveFile.FileName = ""
            If dlgSaveFile.ShowDialog = Windows.Forms.DialogResult.OK Then
                strFile = dlgSaveFile.FileName
                ' FileMode.Create overwrites an existing file of the same name.
                fs = New FileStream(strFile, FileMode.Create)
                s = New StreamWriter(fs)
                Try
                    'populate first row will column headings
                    staArgs(0) = "Event ID"
                    staArgs(1) = "Event Description"
                    staArgs(2) = "Date/Time"
                    staArgs(3) = "Additional Information"
                    staArgs(4) = "Inputs/Outputs"
                    staArgs(5) = "EventString"
                    staArgs(6) = "IP Address"
                    s.WriteLine(String.Join(vbTab, staArgs))
                    For i = 0 To lstEventLog.Items.Count - 1
                        staArgs(0) = lstEventLog.Items(i).SubItems(0).Text
                        staArgs(1) = lstEventLog.Items(i).SubItems(1).Text
                        staArgs(2) = lstEventLog.Items(i).SubItems(2).Text
                        staArgs(3) = lstEventLog.Items(i).SubItems(3).Text
                        staArgs(4) = lstEventLog.Items(i).SubItems(4).Text
                        staArgs(5) = lstEventLog.Items(i).SubItems(5).Text
                        staArgs(6) = lstEventLog.Items(i).SubItems(6).Text
                        s.WriteLine(String.Join(vbTab, staArgs))
                    Next
                Catch
                    MainError()
                Finally
                    ' The writer is flushed and closed on both the success and the error path, so
                    ' the rows written so far reach the disk.
                    s.Flush()
                    s.Close()
                    fs.Close()
                End Try
            End If
        Catch ex As Exception
            MainError()
        Finally
            ' Reset restores the dialog defaults, so a filter or file name set here does not carry
            ' over to the next export.
            dlgSaveFile.Reset()
        End Try
    End Sub
    ''' <summary>
    ''' Writes event log out to a comma delimited file.
    ''' </summary>
    Public Sub WriteToCSVFile()
        Dim intCounter As Integer
        Dim lviItem As ListViewItem
        Dim strOutput As String = ""
        Dim strField As String
        dlgSaveFile.Filter = "(*.csv)|*.csv"
        If dlgSaveFile.ShowDialog = Windows.Forms.DialogResult.OK Then
            Try
                Dim strFile As String = dlgSaveFile.FileName
                'populate first row will column headings
                strOutput = "Event ID,Event Discription,Date/Time,Additional Information,Inputs/Outputs" & Environment.NewLine
                For Each lviItem In Me.lstEventLog.Items
                    For intCounter = 0 To lviItem.SubItems.Count - 1
                        ' Every field, including the last, is followed by a comma. A row writes
                        ' all of its subitems, even when there are more subitems than header
                        ' names. A field with a comma, quote or line break is quoted, its quotes
                        ' doubled.
                        strField = lviItem.SubItems(intCounter).Text
                        If strField.IndexOfAny(New Char() {","c, """"c, ControlChars.Cr, ControlChars.Lf}) >= 0 Then strField = """" & strField.Replace("""", """""") & """"
                        strOutput = strOutput & strField & ","
                    Next
                    strOutput = strOutput & Environment.NewLine
                Next
                If File.Exists(strFile) Then
                    File.Delete(strFile)
                End If
                File.WriteAllText(strFile, strOutput)
            Catch ex As Exception
                MainError()
            Finally
                dlgSaveFile.FileName = ""
            End Try
        End If

    End Sub
    ''' <summary>
    ''' Exports the event log to an .xls workbook through Excel COM. Errors inside the inner Try
    ''' close the workbook without saving, and are shown. Errors outside it, such as Excel not being
    ''' creatable, lead to the offer of a tab-delimited export instead.
    ''' </summary>
    Private Sub tsdd_toExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsdd_toExcel.Click
        Dim intCounter As Integer
        Dim lviItem As ListViewItem
        Dim strOutput As String = ""
        Try
            dlgSaveFile.Filter = "(*.xls)|*.xls"
            dlgSaveFile.DefaultExt = ""
            dlgSaveFile.FileName = ""
            If dlgSaveFile.ShowDialog = Windows.Forms.DialogResult.OK Then
                Dim strFile As String = dlgSaveFile.FileName
                ' The tabs are disabled for the length of the export and re-enabled in Finally.
                ' DoEvents lets the disabled state paint before the COM work begins.
                TabControl1.Enabled = False
                Application.DoEvents()
                Dim xlApp As Object = New Excel.ApplicationClass()
                Dim xlBook As Excel.Workbook = xlApp.Workbooks.Add
                Dim xlSheet As Excel.Worksheet = CType(xlBook.Worksheets(1), Excel.Worksheet)
                Try
                    'populate first row will column headings
                    xlSheet.Cells(1, 1) = "Event ID"
                    xlSheet.Cells(1, 2) = "Event Discription"
                    xlSheet.Cells(1, 3) = "Date/Time"
                    xlSheet.Cells(1, 4) = "Additional Information"
                    xlSheet.Cells(1, 5) = "Inputs/Outputs"
                    xlSheet.Cells(1, 6) = "Event String"
                    xlSheet.Cells(1, 7) = "IP Address"
                    'reset column widths to fit data
                    xlSheet.Range("A1", "A1").ColumnWidth = 9
                    xlSheet.Range("B1", "B1").ColumnWidth = 20
                    xlSheet.Range("C1", "C1").ColumnWidth = 20
                    xlSheet.Range("D1", "D1").ColumnWidth = 70
                    xlSheet.Range("E1", "E1").ColumnWidth = 13
                    xlSheet.Range("F1", "F1").ColumnWidth = 25
                    ProgressBar.Minimum = 2
                    ' Row 1 holds the headings and data starts at y = 2, so the last item uses y =
                    ' count + 1, which stays inside this range.
                    ProgressBar.Maximum = lstEventLog.Items.Count + 2
                    txtProgress.Text = "exporting event log"
                    Dim intRowCount As Integer
                    ' One heading row plus one row per item, for example 10 events fill rows 1 to
                    ' 11.
                    intRowCount = lstEventLog.Items.Count + 1
                    'initial all rows as text
                    xlSheet.Range("A1", "A" & intRowCount.ToString).NumberFormat = "@"
                    xlSheet.Range("B1", "B" & intRowCount.ToString).NumberFormat = "@"
                    xlSheet.Range("C1", "C" & intRowCount.ToString).NumberFormat = "mm/dd/yyyy hh:mm:ss"
                    xlSheet.Range("D1", "D" & intRowCount.ToString).NumberFormat = "@"
                    xlSheet.Range("E1", "E" & intRowCount.ToString).NumberFormat = "00/00"
                    xlSheet.Range("F1", "F" & intRowCount.ToString).NumberFormat = "@"
                    Dim y As Integer = 2
                    For Each lviItem In Me.lstEventLog.Items
                        Dim x As Integer = 1
                        ProgressBar.Value = y
                        ProgressBar.Update()
                        For intCounter = 0 To lviItem.SubItems.Count - 1
                            xlSheet.Cells(y, x) = lviItem.SubItems(intCounter).Text
                            x = x + 1
                        Next
                        y = y + 1
                    Next
                    ' Saves to the chosen path while closing. The Quit call in Finally runs on
                    ' both the save path and the error path.
                    xlBook.Close(True, strFile)
                Catch ex As Exception
                    xlBook.Close(False, strFile)
                    MainError()
                Finally
                    txtProgress.Text = ""
                    ProgressBar.Value = ProgressBar.Minimum
                    xlApp.Quit()
                End Try
            End If
        Catch ex As Exception
            Dim strvar As String
            strvar = "The proper COM componets could not be loaded." & Environment.NewLine & "Most likely cause: Microsoft Excel not installed on PC" & Environment.NewLine & _
                    "Alternativly, you can export log to Tab Delimited Text File for dispay in Excel" & Environment.NewLine & "Would you like to export log to tab delimited text file instead?"

            Dim diaResponce As DialogResult
            diaResponce = MessageBox.Show(strvar, "Excel Error", MessageBoxButtons.YesNoCancel)
            If diaResponce = Windows.Forms.DialogResult.Yes Then
                WriteToTabFile()
            End If
        Finally
            TabControl1.Enabled = True
            dlgSaveFile.FileName = ""
        End Try
    End Sub
    Private Sub tsdd_toText_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsdd_toText.Click
        WriteToTabFile()
    End Sub
    Private Sub btnStopAll_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnStopAll.MouseEnter
        btnStopAll.Focus()
    End Sub
    Private Sub lblClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblClear.Click
        txtReadConfig.Text = ""
    End Sub
    'This will update the gui to show that the protocol has been changed to ethernet
    Public Sub EthernetSelected()
        Try
            mnuProto_Ethernet.Checked = True
            mnuProto_Serial.Checked = False
            mnuEthernet.Enabled = True
            mnuSerial.Enabled = False
            ' The protocol is kept on SerialConfig even in Ethernet mode, because SensorAutoDetect
            ' reads SerialConfig.Protocol to choose the transport.
            Me.SerialConfig.Protocol = "Ethernet"
            stsProtocol.Text = "Protocol: Ethernet"
            If Not Me.NetworkConfig.IP Is Nothing Then
                stsDetails.Text = "IP: " & Me.NetworkConfig.IP.ToString
            End If
            dgv_Addresses.BringToFront()
            pnlSerialConfig.Enabled = False
            lstUDPSearch.Enabled = True
            tsbReadModule.Enabled = False
            mnuSearch1.Enabled = True
            WriteINI()
        Catch ex As Exception
        Finally
            tmrTimer.Stop()
            FillEthernetDetails()
        End Try

    End Sub
    Private Sub mnuProto_Ethernet_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuProto_Ethernet.Click
        EthernetSelected()
    End Sub
    'This will update the gui to show that the protorocl has been changed to serial
    Public Sub SerialSelected()
        Try
            mnuProto_Serial.Checked = True
            mnuProto_Ethernet.Checked = False
            mnuSerial.Enabled = True
            mnuEthernet.Enabled = False
            Me.SerialConfig.Protocol = "Serial"
            stsProtocol.Text = "Protocol: Serial"
            If Not Me.SerialConfig.UnitID Is Nothing Then
                stsDetails.Text = "Unit ID: " & Me.SerialConfig.UnitID
            End If
            pnlSerialConfig.BringToFront()
            pnlSerialConfig.Enabled = True
            lstUDPSearch.Enabled = False
            mnuEdit1.Enabled = False
            mnuSearch1.Enabled = False
            tsbReadModule.Enabled = True
            WriteINI()
        Catch ex As Exception
        Finally
            tmrTimer.Stop()
            FillEthernetDetailsSerial()
        End Try
    End Sub
    Private Sub mnuProto_Serial_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuProto_Serial.Click
        SerialSelected()
    End Sub
    Private Sub mnu4Pin_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnu4Pin.Click
        'change line type to 4 Pin
        mnu4Pin.Checked = True
        mnuRJ45.Checked = False
        ' The value must match the "4Pin" or "RJ45" strings compared in SensorAutoDetect. Any
        ' other line type sends nothing during a serial scan.
        Me.SerialConfig.LineType = "4Pin"
        WriteINI()
    End Sub
    Private Sub mnuRJ45_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuRJ45.Click
        'change line type to RJ45
        mnuRJ45.Checked = True
        mnu4Pin.Checked = False
        Me.SerialConfig.LineType = "RJ45"
        WriteINI()
    End Sub
    Private Sub cmbUnitID_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbUnitID.SelectedIndexChanged
        'change unit ID to selected
        Try
            ' CByte throws on text that is not numeric or is above 255. The exception is
            ' swallowed, so the previous UnitID, status text and saved settings stay as they were.
            Me.SerialConfig.UnitID = CByte(cmbUnitID.Text)
            stsDetails.Text = "Unit ID: " & cmbUnitID.Text
            WriteINI()
        Catch ex As Exception
        End Try
    End Sub
    Private Sub tsbReadModule_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbReadModule.Click
        EditIP_Serial()
    End Sub
    Private Sub mnuSupportSite_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSupportSite.Click
        Try
            System.Diagnostics.Process.Start("http://www.support.example/MM4Z Module Programmer")
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Where the module search is sent, as WriteINI stores it. 255.255.255.255 reaches every module
    ''' of the local network.
    ''' </summary>
    Public gstrSearchAddress As String

    Private Sub fclsFormMain_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim strSettings As New Dictionary(Of String, String) From {{"Protocol", "Ethernet"}, {"LineType", ""}, {"UnitID", "1"}, {"Port", ""}, {"SearchAddress", "255.255.255.255"}}
        ' Chr and Asc go by the ANSI code page, so with its encoding the frames that
        ' RS232Communicate builds as strings go out byte for byte.
        SerialConfig = New SerialConfig
        SerialConfig.Encoding = System.Text.Encoding.GetEncoding(Globalization.CultureInfo.CurrentCulture.TextInfo.ANSICodePage)
        SerialPort1.Encoding = SerialConfig.Encoding
        SerialConfig.SerialPort = SerialPort1
        SerialConfig.Baud = SerialPort1.BaudRate
        SerialConfig.Retrys = 1
        NetworkConfig = New NetworkConfig
        FillZones()
        Me.Text &= My.Application.Info.Version.Major & "." & My.Application.Info.Version.Minor & "." & My.Application.Info.Version.Build

        ' What WriteINI stored, a "name=value" line each, in the folder of this program's file
        g_AppFolder = Path.GetDirectoryName(GetType(fclsFormMain).Assembly.Location)
        Dim strIniFile As String = Path.Combine(g_AppFolder, "MM4ZProgrammer.ini")
        If File.Exists(strIniFile) Then
            For Each strLine As String In File.ReadAllLines(strIniFile)
                If strLine.Contains("=") Then strSettings(strLine.Substring(0, strLine.IndexOf("="))) = strLine.Substring(strLine.IndexOf("=") + 1)
            Next
        End If
        gstrSearchAddress = strSettings("SearchAddress")
        SerialConfig.Port = strSettings("Port")
        mnuCOM.Text = "COM Port: " & SerialConfig.Port
        SerialConfig.UnitID = strSettings("UnitID")
        cmbUnitID.Text = SerialConfig.UnitID
        If strSettings("LineType") = "4Pin" Then mnu4Pin_Click(Me, e)
        If strSettings("LineType") = "RJ45" Then mnuRJ45_Click(Me, e)
        If strSettings("Protocol") = "Serial" Then
            SerialSelected()
        Else
            EthernetSelected()
        End If
    End Sub

    ''' <summary>
    ''' Stores the protocol, port type, unit ID, COM port and search address in
    ''' MM4ZProgrammer.ini in the program's folder, where Load reads them back.
    ''' </summary>
    Public Sub WriteINI()
        Try
            File.WriteAllLines(Path.Combine(g_AppFolder, "MM4ZProgrammer.ini"), New String() {"[MM4Z Module Programmer]", _
                "Protocol=" & SerialConfig.Protocol, "LineType=" & SerialConfig.LineType, "UnitID=" & SerialConfig.UnitID, _
                "Port=" & SerialConfig.Port, "SearchAddress=" & gstrSearchAddress})
        Catch ex As Exception
            MainError()
        End Try
    End Sub

    ''' <summary>
    ''' Shows the error that the calling Catch caught, which Visual Basic keeps in Err.
    ''' </summary>
    Public Sub MainError()
        MessageBox.Show(Err.Description, "Error " & Err.Number, MessageBoxButtons.OK, MessageBoxIcon.Error)
    End Sub

    Private Sub mnuCOM_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuCOM.Click
        Dim strPort As String
        strPort = InputBox("COM Port" & Environment.NewLine & "Found: " & String.Join(", ", System.IO.Ports.SerialPort.GetPortNames()), "COM Port", SerialConfig.Port)
        If strPort <> "" Then
            SerialConfig.Port = strPort
            mnuCOM.Text = "COM Port: " & strPort
            WriteINI()
        End If
    End Sub

    Private Sub tsdd_toCSVFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsdd_toCSVFile.Click
        WriteToCSVFile()
    End Sub

End Class
