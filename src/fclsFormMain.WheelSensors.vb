' Wheel sensor tab jobs: writing four coil thresholds and a sensitivity pair to one sensor,
' scanning sensor IDs 4 to &HFE into a diagnosis grid with a pass/fail verdict, reading a single
' sensor's ID, and switching the tab's controls on and off. Each job picks its transport from
' SerialConfig.Protocol and, for serial, SerialConfig.LineType: a 4-pin frame through
' SerialCommunicate, an RJ45 frame through RS232Communicate, or a TCP frame to port 502 through
' EthernetCom. RJ45 and Ethernet replies arrive as hex text and are turned back into one character
' per byte before being checked. A reply is accepted as four bytes: the requested register echoed
' first, two data bytes, and &H3 last. g_blnLoopControl is shared with the Stop button and ends a
' running scan; serial jobs call WheelSensorSerialConfig first and close SerialPort1 in their
' Finally block.
Partial Public Class fclsFormMain

#Region "Wheel Sensor Control Panel events"

    ''' <summary>
    ''' Writes registers 0 to 4 in turn to the sensor in txtIdNum and checks each reply. The first
    ''' reply that fails its check jumps to exitcoil with blnPassFail still False. Finally then
    ''' reports the result, re-enables the controls and closes the port.
    ''' </summary>
    Private Sub btnSendCoilData_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSendCoilData.Click

        Dim blnSerialError As Boolean
        ' Txbytes has seven elements (0 to 6) for the 4-pin frame; bytRJ45Frame has six.
        Dim Txbytes(6), bytRJ45Frame(5) As Byte
        Dim idx As Integer
        Dim strRxData As String = ""
        Dim blnPassFail As Boolean = False, indx2 As Integer, indx As Integer
        Dim ethernet As EthernetCom, strByte As String = ""

        Try
            ' The Exit Sub below sits inside Try, so Finally still runs: it reports the write as
            ' unsuccessful and re-enables the controls.
            If txtIdNum.Text = "" Then
                MessageBox.Show("Sensor ID Number Required" + Environment.NewLine + "Input Sensor ID Number and retry", "Missing Sensor ID", MessageBoxButtons.OK)
                exit sub
            End If
            If SerialConfig.Protocol = "Serial" Then
                If WheelSensorSerialConfig() = False Then Exit Sub
            End If
            DisableWheelSensorButtons()
            grpIDNumbers.Enabled = False
            grpCoilData.Enabled = False
            Txbytes(0) = &H2
            ' The text is converted implicitly to Byte, so a non-numeric ID or one above 255
            ' throws. The Catch block then marks the write as failed.
            Txbytes(1) = txtIdNum.Text
            Txbytes(3) = &H2E
            Txbytes(6) = &H3
            blnPassFail = False

            txtProgress.Text = "Writing Sensor Coil Data"

            ' Txbytes(2) carries the register number, and Txbytes(4) and Txbytes(5) carry the two
            ' data bytes. For the four thresholds the first data byte is 0.
            For idx = 0 To 4
                Application.DoEvents()
                ' Registers 0 to 4 are the same numbers ScanDiagnose reads back in its slots 1 to
                ' 5.
                Txbytes(2) = idx
                Txbytes(4) = 0
                Select Case idx
                    Case 0
                        'Retrieve Coil 1 +Threshold value
                        Txbytes(5) = Val("&h" & Me.txtThreshold1P.Text)
                    Case 1
                        'Retrieve Coil 1 -Threshold value
                        Txbytes(5) = Val("&h" & Me.txtThreshold1N.Text)
                    Case 2
                        'Retrieve Coil 2 +Threshold value
                        Txbytes(5) = Val("&h" & Me.txtThreshold2P.Text)
                    Case 3
                        'Retrieve Coil 2 -Threshold value
                        Txbytes(5) = Val("&h" & Me.txtThreshold2N.Text)
                    Case 4
                        'Sensitivity Calibration
                        strByte = Me.lblSensitivity.Text
                        ' lblSensitivity is read as "hh/hh": characters 0-1 and 3-4 give the two
                        ' bytes, so "12/34" yields &H12 and &H34. A label shorter than five
                        ' characters makes Substring throw.
                        Txbytes(4) = Val("&h" & strByte.Substring(0, 2))
                        Txbytes(5) = Val("&h" & strByte.Substring(3, 2))
                End Select
                If SerialConfig.Protocol = "Serial" Then
                    If SerialConfig.LineType = "4Pin" Then
                        SerialConfig.Txbytes = Txbytes
                        SerialConfig.BytesToRead = 4
                        strRxData = SerialCommunicate(SerialConfig, blnSerialError)
                    ElseIf SerialConfig.LineType = "RJ45" Then
                        ' The RJ45 frame is the unit ID and &H6, followed by the sensor ID,
                        ' register and both data bytes. The &H2 and &H3 that wrap the 4-pin frame
                        ' are left out.
                        bytRJ45Frame(0) = SerialConfig.UnitID
                        bytRJ45Frame(1) = &H6
                        bytRJ45Frame(2) = Txbytes(1)
                        bytRJ45Frame(3) = Txbytes(2)
                        bytRJ45Frame(4) = Txbytes(4)
                        bytRJ45Frame(5) = Txbytes(5)
                        SerialConfig.Txbytes = bytRJ45Frame
                        ' Ten characters are read because this line answers in hex text, two
                        ' characters per byte.
                        SerialConfig.BytesToRead = 10
                        strRxData = RS232Communicate(SerialConfig, blnSerialError)
                        strByte = strRxData
                        strRxData = ""
                        ' Each hex pair becomes one character, so "01002A03" turns into the four
                        ' characters 1, 0, &H2A and 3, ready for the length-4 check below.
                        For indx2 = 0 To strByte.Length - 1 Step 2
                            strRxData += Chr(CByte(Val("&h" & strByte.Substring(indx2, 2))))
                        Next
                    End If

                    ' Exit Sub here still passes through Finally, which shows the error text and
                    ' closes the port.
                    If blnSerialError = True Then Exit Sub
                ElseIf SerialConfig.Protocol = "Ethernet" Then
                    ethernet = New EthernetCom
                    NetworkConfig.readBytes = 14
                    NetworkConfig.Port = 502
                    NetworkConfig.formatstring = True
                    ' Six header bytes come first; their last, 6, equals the number of bytes after
                    ' it. Then come 255, &H6 and the same four bytes as the RJ45 frame body.
                    NetworkConfig.strTxData = Chr(0) + Chr(1) + Chr(0) + Chr(0) + Chr(0) + Chr(6) + Chr(255) + Chr(6) + Chr(Txbytes(1)) + Chr(Txbytes(2)) + Chr(Txbytes(4)) + Chr(Txbytes(5))
                    strRxData = ethernet.TCPCommunicate(NetworkConfig)
                    ' An empty reply leaves blnPassFail False, so the write is reported as
                    ' unsuccessful.
                    If strRxData = "" Then GoTo exitcoil
                    strByte = strRxData
                    strRxData = ""
                    For indx = 0 To strByte.Length - 1 Step 2
                        strRxData += Chr(CByte(Val("&h" & strByte.Substring(indx, 2))))
                    Next
                End If

                ' The check compares byte 0 with the register idx, byte 2 with the second data
                ' byte Txbytes(5), and byte 3 with &H3. Byte 1 is not checked, so the first data
                ' byte is never confirmed.
                If strRxData.Length = 4 Then
                    If (strRxData.Substring(0, 1) = Chr(idx)) And (strRxData.Substring(2, 1) = Chr(Txbytes(5))) And (strRxData.Substring(3, 1) = Chr(&H3)) Then
                    Else
                        GoTo exitcoil
                    End If
                Else
                    GoTo exitcoil
                End If
            Next
            ' Reached only after all five registers passed, because each failed check jumps over
            ' this line.
            blnPassFail = True
exitcoil:
        Catch ex As Exception
            blnPassFail = False
        Finally
            If blnPassFail Then
                txtProgress.Text = "Write Coil Data successful"
            Else
                txtProgress.Text = "Error: Write Coil Data unsuccessful"
            End If
            EnableWheelSensorButtons()
            grpIDNumbers.Enabled = True
            grpCoilData.Enabled = True
            ' The port is closed whichever path ran; on Ethernet it is simply found closed.
            If SerialPort1.IsOpen Then
                SerialPort1.Close()
            End If

        End Try

    End Sub

    ''' <summary>
    ''' Builds one row of dgv_SensorScan from nine calls made in slot order 0 to 8, each given the
    ''' reply's two data characters. Slot 0 adds the row, slots 1 to 7 fill its columns, and slot 8
    ''' sets the verdict. Because of the static fields below, each sensor's calls must arrive in
    ''' order, starting with slot 0.
    ''' </summary>
    Public Sub FillScanDiagnose(ByVal intindex As Integer, ByVal strRxData As String)
        Dim intAnalog1 As Integer
        Dim intAnalog2 As Integer
        Dim blnPassFail As Boolean = False

        ' These Static values persist between calls, so slot 8 can compare against the analog
        ' values stored by slots 6 and 7 of the same sensor.
        Static bytAnalog(1) As Byte
        Static bytBaseline(1) As Byte
        Static bytRow As Byte

        ' Errors are swallowed: a data string shorter than two characters makes Substring throw,
        ' and the row stays as filled so far.
        Try
            Select Case intindex
                Case 0
                    dgv_SensorScan.Rows.Add()
                    bytRow = dgv_SensorScan.RowCount - 1
                    ' Column 0 shows the ID answered in the second data byte as decimal, so
                    ' Chr(12) shows "12".
                    dgv_SensorScan.Item(0, bytRow).Value = Asc(strRxData.Substring(1, 1)).ToString("00")
                Case 1
                    ' Slots 1 and 2 build column 1 as "hh/hh" from registers 0 and 1, for example
                    ' "A0/60". Slots 3 and 4 do the same for column 3.
                    dgv_SensorScan.Item(1, bytRow).Value = Hex(Asc(strRxData.Substring(1, 1))).PadLeft(2, "0"c) + "/"
                Case 2
                    dgv_SensorScan.Item(1, bytRow).Value = dgv_SensorScan.Item(1, bytRow).Value & Hex(Asc(strRxData.Substring(1, 1))).PadLeft(2, "0"c)
                Case 3
                    dgv_SensorScan.Item(3, bytRow).Value = Hex(Asc(strRxData.Substring(1, 1))).PadLeft(2, "0"c) + "/"
                Case 4
                    dgv_SensorScan.Item(3, bytRow).Value = dgv_SensorScan.Item(3, bytRow).Value & Hex(Asc(strRxData.Substring(1, 1))).PadLeft(2, "0"c)
                    'Sensitivity
                Case 5
                    ' Column 5 shows the second data byte before the first, so data bytes &H12,
                    ' &H34 appear as "34/12".
                    dgv_SensorScan.Item(5, bytRow).Value = Hex(Asc(strRxData.Substring(1, 1))).PadLeft(2, "0"c) + "/" + Hex(Asc(strRxData.Substring(0, 1))).PadLeft(2, "0"c)


                    'Analog values
                Case 6
                    ' The coil analog values go to columns 2 and 4 and are also kept for the slot
                    ' 8 check.
                    dgv_SensorScan.Item(2, bytRow).Value = Hex(Asc(strRxData.Substring(1, 1))).PadLeft(2, "0"c)
                    bytAnalog(0) = Asc(strRxData.Substring(1, 1))

                Case 7
                    dgv_SensorScan.Item(4, bytRow).Value = Hex(Asc(strRxData.Substring(1, 1))).PadLeft(2, "0"c)
                    bytAnalog(1) = Asc(strRxData.Substring(1, 1))

                Case 8
                    bytBaseline(0) = Asc(strRxData.Substring(1, 1))
                    bytBaseline(1) = Asc(strRxData.Substring(0, 1))
                    dgv_SensorScan.Item(6, bytRow).Value = Hex(bytBaseline(0)).PadLeft(2, "0"c) + "/" + Hex(bytBaseline(1)).PadLeft(2, "0"c)
                    intAnalog1 = bytAnalog(0)
                    intAnalog2 = bytAnalog(1)
                    blnPassFail = True
                    'Pass fail determination for wheel sensors
                    If (Math.Abs(intAnalog1 - bytBaseline(1)) >= 5) Or (Math.Abs(intAnalog2 - bytBaseline(0)) >= 5) Then
                        blnPassFail = False
                    End If
                    If (intAnalog1 < &HA8) Or (intAnalog2 < &HA8) Then
                        blnPassFail = False
                    ElseIf (intAnalog1 > &HC0) Or (intAnalog2 > &HC0) Then
                        blnPassFail = False
                    End If
                    If blnPassFail = True Then
                        strRxData = "Passed"
                        dgv_SensorScan.Item(7, bytRow).Style.BackColor = Color.Green
                    Else
                        strRxData = "Failed"
                        dgv_SensorScan.Item(7, bytRow).Style.BackColor = Color.Red
                    End If
                    dgv_SensorScan.Item(7, bytRow).Value = strRxData
                    dgv_SensorScan.Rows(0).Selected = False
            End Select
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Clears the grid, then asks every ID from 4 to &amp;HFE except &amp;H99 for its nine values.
    ''' Serial and Ethernet use different retry rules. Finally always clears g_blnLoopControl,
    ''' closes the port and resets the progress display, including after an early Exit Sub.
    ''' </summary>
    Public Sub ScanDiagnose()
        Dim blnSerialError As Boolean
        ' Txbytes holds the four-byte read frame: &H2, sensor ID, register and &H3.
        Dim indexID As Byte, Txbytes(3) As Byte, bytRetries As Byte = 0
        Dim strRxData As String = "", strByte As String = ""
        Dim indx2 As Integer, indx As Integer
        Dim ethernet As EthernetCom
        ' strData holds one entry per FillScanDiagnose slot and is used only on the Ethernet path.
        Dim strData(8) As String
        ' Set to False when the zone status read is nonzero; the threshold registers are then not
        ' read and show zeros.
        Dim blnCoilEnable As Boolean = True
        Dim bytRJ45Frame(5) As Byte

        Try
            ethernet = New EthernetCom

            If SerialConfig.Protocol = "Serial" Then
                If WheelSensorSerialConfig() = False Then Exit Sub
            ElseIf SerialConfig.Protocol = "Ethernet" Then
                'Check Ethernat status register for coil enable
                NetworkConfig.readBytes = 11
                ' Txbytes has not been filled yet, so every byte but &HBB is zero. Port and
                ' formatstring are not set on this path, so they keep the values NetworkConfig
                ' already holds.
                NetworkConfig.strTxData = Chr(0) + Chr(1) + Chr(0) + Chr(0) + Chr(0) + Chr(6) + Chr(255) + Chr(5) + Chr(Txbytes(0)) + Chr(Txbytes(1)) + Chr(&HBB) + Chr(Txbytes(3))
                ' A two-character reply of "00" lets the thresholds be read. Any other reply
                ' length ends the scan before any ID is tried.
                strRxData = ethernet.TCPCommunicate(NetworkConfig)
                If strRxData.Length = 2 Then
                    If strRxData <> "00" Then
                        MessageBox.Show("Threshold Values will not be updated while Zone is enabled and occupied" + Environment.NewLine, "Threshold Notice", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        blnCoilEnable = False
                    End If
                Else
                    Exit Sub
                End If

            End If
            ProgressBar.Minimum = 4
            ProgressBar.Maximum = &HFE
            ' Rows are removed from the last one backwards so that each removal leaves the earlier
            ' indices unchanged.
            For indx = dgv_SensorScan.Rows.Count - 1 To 0 Step -1
                dgv_SensorScan.Rows.Remove(dgv_SensorScan.Rows(indx))
            Next

            ' indexID is a Byte. With &HFE as the bound, the final increment reaches 255 and ends
            ' the loop without overflowing.
            For indexID = 4 To &HFE

                ' Stop is checked once per ID, so the current ID's requests finish first.
                If g_blnLoopControl = False Then Exit Sub
                txtProgress.Text = "Scanning Sensor ID " + indexID.ToString("00")
                ProgressBar.Value = indexID
                ProgressBar.Refresh()
                Application.DoEvents()
                ' ID &H99 (153) is skipped; it is the ID btnReadID_Click reads through.
                If indexID <> &H99 Then

                    Txbytes(0) = &H2
                    Txbytes(1) = indexID
                    Txbytes(3) = &H3

                    If SerialConfig.Protocol = "Serial" Then
                        bytRetries = 0
                        ' Slots 0 to 8 ask for registers &HD5, 0 to 4, &HAA, &HA5 and &H5,
                        ' matching FillScanDiagnose's slot numbers.
                        For indx = 0 To 8
                            Select Case indx
                                Case 0
                                    'sensor ID
                                    Txbytes(2) = &HD5
                                Case 1, 2, 3, 4, 5
                                    ' Slots 1 to 5 ask for registers 0 to 4, so indx 3 asks for
                                    ' register 2.
                                    Txbytes(2) = indx - 1
                                Case 6
                                    'coil 1 analog value
                                    Txbytes(2) = &HAA
                                Case 7
                                    'coil 2 analog value
                                    Txbytes(2) = &HA5
                                Case 8
                                    'baseline
                                    Txbytes(2) = &H5

                            End Select

                            If SerialConfig.LineType = "4Pin" Then
                                SerialConfig.Txbytes = Txbytes
                                SerialConfig.BytesToRead = 4
                                strRxData = SerialCommunicate(SerialConfig, blnSerialError)
                                If blnSerialError = True Then Exit Sub
                            ElseIf SerialConfig.LineType = "RJ45" Then
                                ' Unlike the write frame, this read frame keeps all four 4-pin
                                ' bytes after the unit ID and &H5.
                                bytRJ45Frame(0) = SerialConfig.UnitID
                                bytRJ45Frame(1) = &H5
                                bytRJ45Frame(2) = &H2
                                bytRJ45Frame(3) = indexID
                                bytRJ45Frame(4) = Txbytes(2)
                                bytRJ45Frame(5) = &H3
                                SerialConfig.Txbytes = bytRJ45Frame
                                SerialConfig.BytesToRead = 10
                                strRxData = RS232Communicate(SerialConfig, blnSerialError)
                                If blnSerialError = True Then Exit Sub
                                strByte = strRxData
                                strRxData = ""
                                For indx2 = 0 To strByte.Length - 1 Step 2
                                    strRxData += Chr(CByte(Val("&h" & strByte.Substring(indx2, 2))))
                                Next
                            End If


                            ' A four-byte reply counts only when it echoes the requested register
                            ' first and ends with &H3; its middle two bytes are the data passed
                            ' on. A wrong four-byte reply is not retried: at slot 0 the ID is
                            ' skipped, as it has no row, and a later slot is left empty.
                            If strRxData.Length = 4 Then
                                If (strRxData.Substring(0, 1) = Chr(Txbytes(2))) And (strRxData.Substring(3, 1) = Chr(&H3)) Then
                                    bytRetries = 0
                                    FillScanDiagnose(indx, strRxData.Substring(1, 2))
                                ElseIf indx = 0 Then
                                    Exit For
                                End If
                            Else
                                ' No reply to slot 0 means no sensor at this ID, so the ID is
                                ' skipped at once. For later slots, bytRetries counts retries: the
                                ' same slot is asked once more (indx is stepped back) before the
                                ' ID is given up, which leaves its row partly filled.
                                If indx = 0 Or bytRetries >= 1 Then Exit For
                                bytRetries += 1
                                ' Stepping indx back makes Next repeat the same slot.
                                indx = indx - 1
                            End If
                            Application.DoEvents()
                        Next

                    ElseIf SerialConfig.Protocol = "Ethernet" Then
                        ' The Ethernet path works in three stages: ID detection, then registers 0
                        ' to 3, then slots 5 to 8. A row is added only after all nine values
                        ' arrive.
                        NetworkConfig.readBytes = 14
                        NetworkConfig.formatstring = True
                        ' This is the detection read of register &HD5. A sensor counts as present
                        ' only when the reply's third byte echoes indexID. A reply that is not 8
                        ' hex characters, or none, skips the ID without a retry.
                        NetworkConfig.strTxData = Chr(0) + Chr(1) + Chr(0) + Chr(0) + Chr(0) + Chr(6) + Chr(255) + Chr(5) + Chr(2) + Chr(indexID) + Chr(&HD5) + Chr(&H3)
                        strRxData = ethernet.TCPCommunicate(NetworkConfig)
                        ' Continue For moves to the next ID and skips the DoEvents at the end of
                        ' the loop.
                        If strRxData = "" Then Continue For
                        If strRxData.Length = 8 Then
                            strByte = strRxData
                            strRxData = ""
                            For indx2 = 0 To strByte.Length - 1 Step 2
                                strRxData += Chr(CByte(Val("&h" & strByte.Substring(indx2, 2))))
                            Next

                            If (strRxData.Substring(0, 1) = Chr(&HD5)) And (strRxData.Substring(2, 1) = Chr(indexID)) Then
                                ' This entry becomes slot 0, whose second character is the sensor
                                ' ID shown in column 0.
                                strData(0) = strRxData.Substring(1, 2)
                                bytRetries = 0
                                If blnCoilEnable = False Then
                                    ' Two zero characters make the threshold columns show "00/00".
                                    strData(1) = Chr(0) + Chr(0)
                                    strData(2) = Chr(0) + Chr(0)
                                    strData(3) = Chr(0) + Chr(0)
                                    strData(4) = Chr(0) + Chr(0)
                                Else
                                    For indx2 = 0 To 3
                                        ' Txbytes(1) was set to indexID above, so these requests
                                        ' go to the sensor just detected.
                                        NetworkConfig.strTxData = Chr(0) + Chr(1) + Chr(0) + Chr(0) + Chr(0) + Chr(6) + Chr(255) + Chr(5) + Chr(2) + Chr(Txbytes(1)) + Chr(indx2) + Chr(&H3)
                                        strRxData = ethernet.TCPCommunicate(NetworkConfig)
                                        If strRxData = "" Then
                                            ' An empty reply ends the whole scan, not only this
                                            ' ID.
                                            Exit Sub
                                        End If
                                        If strRxData.Length = 8 Then
                                            'Put string into array
                                            strByte = strRxData
                                            strRxData = ""
                                            For indx = 0 To strByte.Length - 1 Step 2
                                                strRxData += Chr(CByte(Val("&h" & strByte.Substring(indx, 2))))
                                            Next

                                            If (strRxData.Substring(0, 1) = Chr(indx2)) And (strRxData.Substring(3, 1) = Chr(&H3)) Then
                                                strData(indx2 + 1) = strRxData.Substring(1, 2)
                                                bytRetries = 0
                                            Else
                                                ' bytRetries resets on every good reply, so two
                                                ' failed replies in a row give up this ID.
                                                bytRetries = bytRetries + 1
                                                indx2 = indx2 - 1
                                            End If
                                        Else
                                            bytRetries = bytRetries + 1
                                            indx2 = indx2 - 1
                                        End If
                                        If bytRetries >= 2 Then
                                            Exit For
                                        End If
                                    Next
                                End If

                                'retrieve sensitivity, analog values and baseline
                                If bytRetries < 2 Then
                                    For indx2 = 5 To 8
                                        Select Case indx2
                                            Case 5
                                                'sensitivity
                                                Txbytes(2) = 4
                                            Case 6
                                                'coil 1 analog value
                                                Txbytes(2) = &HAA
                                            Case 7
                                                'coil 2 analog value
                                                Txbytes(2) = &HA5
                                            Case 8
                                                'baseline
                                                Txbytes(2) = &H5
                                        End Select

                                        NetworkConfig.strTxData = Chr(0) + Chr(1) + Chr(0) + Chr(0) + Chr(0) + Chr(6) + Chr(255) + Chr(5) + Chr(Txbytes(0)) + Chr(Txbytes(1)) + Chr(Txbytes(2)) + Chr(Txbytes(3))
                                        strRxData = ethernet.TCPCommunicate(NetworkConfig)
                                        If strRxData = "" Then
                                            Exit Sub
                                        End If
                                        If strRxData.Length = 8 Then
                                            'Put string into array
                                            strByte = strRxData
                                            strRxData = ""
                                            For indx = 0 To strByte.Length - 1 Step 2
                                                strRxData += Chr(CByte(Val("&h" & strByte.Substring(indx, 2))))
                                            Next

                                            If (strRxData.Substring(0, 1) = Chr(Txbytes(2))) And (strRxData.Substring(3, 1) = Chr(&H3)) Then
                                                ' indx2 runs 5 to 8 here, so each value lands in the
                                                ' FillScanDiagnose slot of the same number.
                                                strData(indx2) = strRxData.Substring(1, 2)
                                                bytRetries = 0
                                            Else
                                                bytRetries = bytRetries + 1
                                                indx2 = indx2 - 1
                                            End If
                                        Else
                                            bytRetries = bytRetries + 1
                                            indx2 = indx2 - 1
                                        End If
                                        If bytRetries >= 2 Then
                                            Exit For
                                        End If
                                    Next
                                    ' All nine slots are filled at this point, so an Ethernet row
                                    ' is never partial, unlike a serial row after a failed retry.
                                    If bytRetries < 2 Then
                                        For indx2 = 0 To 8
                                            FillScanDiagnose(indx2, strData(indx2))
                                            Application.DoEvents()
                                        Next
                                    End If
                                End If

                            End If
                        End If

                    End If


                End If
                Application.DoEvents()
            Next

        Catch ex As Exception
        Finally
            ' Clearing the flag here ends the loop state even when the scan stopped on an error.
            g_blnLoopControl = False
            If SerialPort1.IsOpen = True Then
                SerialPort1.Close()
            End If
            ProgressBar.Value = ProgressBar.Minimum
            ProgressBar.Refresh()
            txtProgress.Text = "Scanning Complete"
        End Try
    End Sub

    ''' <summary>
    ''' Handles both toolbar buttons and branches on the sender's Name. The chosen job runs on the
    ''' UI thread, and its DoEvents calls let Stop be clicked. Finally restores the flags, progress
    ''' bar and controls however the job ends.
    ''' </summary>
    Private Sub tsb_ScanDiagnose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsb_ScanDiagnose.Click, tsb_SensorsScanAll.Click
        Dim obj As ToolStripItem
        Try
            ' The sender is converted implicitly to ToolStripItem to reach its Name.
            obj = sender
            g_blnLoopControl = True
            Me.btnStopAll.Enabled = True
            DisableWheelSensorButtons()
            grpIDNumbers.Enabled = False
            grpCoilData.Enabled = False
            ProgressBar.Style = ProgressBarStyle.Marquee
            ' g_blnAutoDetect stays True only while the chosen job runs; Finally clears it.
            g_blnAutoDetect = True

            Select Case obj.Name
                Case "tsb_ScanDiagnose"
                    ScanDiagnose()
                Case "tsb_SensorsScanAll"
                    SensorAutoDetect()
            End Select
        Catch ex As Exception
        Finally
            g_blnAutoDetect = False
            Me.btnStopAll.Enabled = False
            g_blnLoopControl = False
            ProgressBar.Style = ProgressBarStyle.Blocks
            ProgressBar.Value = ProgressBar.Minimum
            EnableWheelSensorButtons()
            grpIDNumbers.Enabled = True
            grpCoilData.Enabled = True
            Application.DoEvents()
        End Try
    End Sub

#End Region

    ''' <summary>
    ''' Reads all values of the sensor in txtIdNum through SensorReadAll.
    ''' </summary>
    Private Sub btnReadCoilData_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReadCoilData.Click
        If txtIdNum.Text = "" Then
            MessageBox.Show("Sensor ID Number Required" + Environment.NewLine + "Input Sensor ID Number and retry", "Missing Sensor ID", MessageBoxButtons.OK)
            Exit Sub
        End If
        Try
            ' With Monitor checked the read goes on until Stop; SensorReadAll gives the buttons back.
            g_blnLoopControl = chkSensorMonitor.Checked
            DisableWheelSensorButtons()
            SensorReadAll(txtIdNum.Text)
        Catch ex As Exception
            ' The controls are re-enabled here only when SensorReadAll throws.
            EnableWheelSensorButtons()
            MainError()
        End Try
    End Sub

    Private Sub btnReadID_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReadID.Click
        ' frmReadSingle asks that only one sensor be connected, then reads through ID 153 (&H99).
        If g_DontShow = False Then
            frmReadSingle.Show()
        Else
            ReadSingle(153)
        End If
    End Sub

    ''' <summary>
    ''' Asks the sensor at bytIDnum for its ID, as SensorAutoDetect asks, and shows the ID it
    ''' answers in txtIdNum.
    ''' </summary>
    Public Sub ReadSingle(ByVal bytIDnum As Byte)
        ' blnFlg receives the transport error flag but is not checked; a failed read shows up as a
        ' reply that fails the check.
        Dim blnFlg As Boolean
        Dim strResp As String = ""
        Dim strRx As String = ""
        Dim i As Integer
        Try
            txtProgress.Text = "Reading Sensor ID"
            If SerialConfig.Protocol = "Serial" Then
                If WheelSensorSerialConfig() = False Then Exit Sub
                If SerialConfig.LineType = "4Pin" Then
                    SerialConfig.Txbytes = New Byte() {&H2, bytIDnum, &HD5, &H3}
                    SerialConfig.BytesToRead = 4
                    ' The 4-pin reply goes straight into strRx, so strResp stays empty and the hex
                    ' loop below adds nothing.
                    strRx = SerialCommunicate(SerialConfig, blnFlg)
                Else
                    SerialConfig.Txbytes = New Byte() {SerialConfig.UnitID, 5, &H2, bytIDnum, &HD5, &H3}
                    SerialConfig.BytesToRead = 10
                    strResp = RS232Communicate(SerialConfig, blnFlg)
                End If
            ElseIf SerialConfig.Protocol = "Ethernet" Then
                NetworkConfig.readBytes = 14
                NetworkConfig.Port = 502
                NetworkConfig.formatstring = True
                NetworkConfig.strTxData = vbNullChar & Chr(1) & vbNullChar & vbNullChar & vbNullChar & Chr(6) & Chr(255) & Chr(5) & Chr(2) & Chr(bytIDnum) & Chr(&HD5) & Chr(3)
                strResp = New EthernetCom().TCPCommunicate(NetworkConfig)
            End If
            ' The RJ45 line and Ethernet answer in hex, two characters a byte.
            For i = 0 To strResp.Length - 2 Step 2
                ' The bound Length - 2 means a trailing odd character is ignored.
                strRx &= Chr(CByte(Val("&h" & strResp.Substring(i, 2))))
            Next
            ' Accepts only an echo of &HD5 that ends with 3. For example, the characters &HD5, x,
            ' 12, 3 set txtIdNum to "12".
            If strRx.Length = 4 AndAlso strRx.Substring(0, 1) = Chr(&HD5) AndAlso strRx.Substring(3, 1) = Chr(3) Then
                txtIdNum.Text = Asc(strRx.Substring(2, 1)).ToString("00")
                txtProgress.Text = "Sensor ID " & txtIdNum.Text & " read"
            Else
                txtProgress.Text = "Error: Sensor ID not read"
            End If
        Catch ex As Exception
            txtProgress.Text = "Error: Sensor ID not read"
        Finally
            If SerialPort1.IsOpen Then SerialPort1.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Takes effect only at the next g_blnLoopControl check in the running job.
    ''' </summary>
    Private Sub btnStopAll_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnStopAll.Click
        ' The running loop sees this at its next check and ends.
        g_blnLoopControl = False
    End Sub

    ''' <summary>
    ''' The serial parameter check for the wheel sensor jobs, then SerialPort1 made ready for the
    ''' chosen line: the sensor's own rate on the 4-pin line, 19200 baud through the module on
    ''' RJ45. False, with a message, while no port type is chosen.
    ''' </summary>
    Public Function WheelSensorSerialConfig() As Boolean
        ' SerialCom.CheckSerialParameters decides first; a False from it returns at once with no
        ' message from this function.
        Dim objSerialCom As New SerialCom
        If objSerialCom.CheckSerialParameters(SerialConfig) = False Then Return False
        If SerialConfig.LineType = "4Pin" Then
            SerialPort1.BaudRate = SerialConfig.Baud
        ElseIf SerialConfig.LineType = "RJ45" Then
            SerialPort1.BaudRate = 19200
        Else
            MessageBox.Show("No Port Type selected" & Environment.NewLine & "Select 4 Pin or RJ45 under Port Type and retry", "Serial Communication Error", MessageBoxButtons.OK)
            Return False
        End If
        Return True
    End Function

    ''' <summary>
    ''' The Wheel Sensor tab's buttons, off while one of its jobs runs.
    ''' </summary>
    Public Sub EnableWheelSensorButtons()
        SetWheelSensorButtons(True)
    End Sub
    Public Sub DisableWheelSensorButtons()
        SetWheelSensorButtons(False)
    End Sub
    ''' <summary>
    ''' Enable and Disable both come through here, so they always switch the same seven controls.
    ''' </summary>
    Private Sub SetWheelSensorButtons(ByVal blnEnabled As Boolean)
        tsb_SensorsScanAll.Enabled = blnEnabled
        tsb_ScanDiagnose.Enabled = blnEnabled
        mnubtnPortType.Enabled = blnEnabled
        btnReadCoilData.Enabled = blnEnabled
        btnSendCoilData.Enabled = blnEnabled
        btnReadID.Enabled = blnEnabled
        btnSendID.Enabled = blnEnabled
    End Sub

End Class
