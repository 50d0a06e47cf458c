' Reads a module's configuration into two views, the lstEthernetDetails list and the editable
' dgv_EthernetConfig grid, either over a serial line with Modbus RTU or, for a module picked from
' a UDP search, over TCP. UDPSearch fills lstUDPSearch, and a double-click or the edit menu then
' runs EditIP, while EditIP_Serial works from SerialConfig. Both readers first rebuild the rows
' through FillDetails, because every value is written to a fixed row index. They read the firmware
' version first, since g_intCurrentFirmVersion decides which further registers are read and which
' choices the combos offer. RS232Communicate and SerialCommunicate send on SerialPort1, then pump
' messages until SerialPort1_DataReceived has gathered enough characters in gstrRxd and set
' blnReceived, or until a 1.25 s deadline passes.
Imports System.IO.Ports
Imports System.Net
Imports System.Net.Sockets

Partial Public Class fclsFormMain

#Region "Modules Configuration"
    ''' <summary>
    ''' Reads a module's settings over Modbus RTU on SerialPort1 and loads them into both views in
    ''' the serial row layout. It makes up to four register reads, and each read after the first is
    ''' chosen by the version that the first read returns. Any failed or short reply leaves through
    ''' Exit Sub. The outer Finally then shows the message unless blnDone was set, selects the first
    ''' tab and closes the port.
    ''' </summary>
    Public Sub EditIP_Serial()
        'Retrieve all available module information from Serial Adapter Modbus RTU

        Dim objSerialCom As SerialCom
        Dim blnException As Boolean
        Dim Slave_Buffer As Byte()
        Dim intWheelCompTime As Integer


        Dim strTemp As String = ""
        Dim strFirmware As String = ""
        Dim items As ListViewItem
        Dim blnDone As Boolean = False
        Dim strData As String = ""
        Dim bytSetBits As Byte
        Dim c As Integer

        ' Six-byte read request: unit, function 3, start register high and low, register count
        ' high and low. RS232Communicate adds the CRC.
        Slave_Buffer = New Byte(5) {}
        objSerialCom = New SerialCom
        blnException = False
        Try
            Try
                tsbReadModule.Enabled = False


                ' Clears both views and rebuilds the serial rows before anything is read. This
                ' makes sure every index used below (list items 1 to 5, grid rows 1 to 8) exists,
                ' and the previous module's values are gone even if a read fails.
                FillEthernetDetailsSerial()


                If objSerialCom.CheckSerialParameters(SerialConfig) = False Then
                    ' Setting blnDone here keeps the Finally block from adding the generic
                    ' communication message when the parameters are rejected.
                    blnDone = True
                    Exit Sub
                End If

                Slave_Buffer(0) = SerialConfig.UnitID
                Slave_Buffer(1) = &H3
                Slave_Buffer(2) = &HF3
                Slave_Buffer(3) = &H7C
                Slave_Buffer(4) = &H0
                Slave_Buffer(5) = &H4
                ' Txbytes now refers to the Slave_Buffer array itself. The hardware-version read
                ' below rewrites these bytes in place without assigning Txbytes again, and that
                ' still changes what is sent.
                SerialConfig.Txbytes = Slave_Buffer

                ' This is the full reply length, CRC included. RS232Communicate drops the first 4
                ' and last 2 bytes, so 10 bytes leave 4 data bytes, which is 8 hex characters.
                SerialConfig.BytesToRead = 10

                ' Set before RS232Communicate, which opens the port if it is closed.
                SerialPort1.BaudRate = 19200


                ' RS232Communicate returns the data bytes as hex text, two characters per byte. An
                ' empty or wrong-length answer ends the method here, and the Finally then shows
                ' the communication message.
                strData = RS232Communicate(SerialConfig, blnException)
                If blnException = True Then Exit Sub
                If strData.Length <> 8 Then Exit Sub
                items = lstEthernetDetails.Items.Item(2)
                ' Data byte 1 is the major version and byte 2 the minor, and the minor is padded
                ' to two digits. For example, the reply "C1011214" gives "1.18".
                strFirmware = CInt(Val("&h" & strData.Substring(2, 2))).ToString & "." & CInt(Val("&h" & strData.Substring(4, 2))).ToString("00")
                items.SubItems.Item(1).Text = strFirmware
                dgv_EthernetConfig.Item(1, 2).Value = strFirmware
                dgv_EthernetConfig.Item(1, 2).ReadOnly = True

                Dim bytMajor, bytMinor As Byte
                bytMajor = Val("&h" & strData.Substring(2, 2))
                bytMinor = Val("&h" & strData.Substring(4, 2))
                ' The same two bytes as one number, major times 256 plus minor: 01 and 12 hex give
                ' 256 + 18 = 274. Every version test below compares against this value.
                g_intCurrentFirmVersion = (bytMajor * 256) + bytMinor

                Dim combo As DataGridViewComboBoxCell
                combo = New DataGridViewComboBoxCell()


                ' The item list must be in place before the value is set below, and that value
                ' must be one of these strings. The third option is offered only from version 274
                ' ("1.18") up.
                If (g_intCurrentFirmVersion >= 274) Then
                    combo.Items.AddRange(New Object() {"Enabled", "Disabled", "Enabled only for -1 count"})
                Else
                    combo.Items.AddRange(New Object() {"Enabled", "Disabled"})
                End If
                dgv_EthernetConfig.Item(1, 3) = combo

                '****************************************
                '**********Wheel Compensation ***********
                '****************************************
                bytSetBits = Val("&h" & strData.Substring(0, 2))
                ' In the example reply, byte 0 is C1 hex, binary 1100 0001. Bit 7 set and bit 5
                ' clear give "Enabled" here, and bit 6 set gives "Enabled" for reset after fault
                ' below.
                strTemp = "Disabled"
                ' Data byte 0: bit 7 (128) enables wheel compensation. Bit 5 (32) narrows it to -1
                ' counts, and is read only from version 274 up.
                If (bytSetBits And 128) = 128 Then
                    strTemp = "Enabled"
                    If (g_intCurrentFirmVersion >= 274) Then
                        If (bytSetBits And 32) = 32 Then
                            strTemp = "Enabled only for -1 count"
                        End If
                    End If
                End If
                ' List item 3 and grid row 3 are Wheel Compensation in the serial layout.
                items = lstEthernetDetails.Items.Item(3)
                items.SubItems.Item(1).Text = strTemp
                dgv_EthernetConfig.Item(1, 3).Value = strTemp


                '****************************************
                '**********Allow Reset After Fault ***********
                '****************************************
                strTemp = "Disabled"
                ' Bit 6 (64) of the same flag byte allows reset after fault.
                If (bytSetBits And 64) = 64 Then
                    strTemp = "Enabled"
                End If
                ' The list shows this setting at item 5. In the grid it sits at row 8, after Set
                ' Date/Time at row 5 and the two blank rows.
                items = lstEthernetDetails.Items.Item(5)
                items.SubItems.Item(1).Text = strTemp


                combo = New DataGridViewComboBoxCell()


                combo.Items.AddRange(New Object() {"Enabled", "Disabled"})
                ' Replacing the cell first gives row 8 a two-item combo, so the value set next is
                ' one of its items.
                dgv_EthernetConfig.Item(1, 8) = combo
                dgv_EthernetConfig.Item(1, 8).Value = strTemp

                combo = New DataGridViewComboBoxCell()
                ' The items are formatted "00" like the value read below, so unit 5 is stored and
                ' matched as "05". The cell goes into row 1 only after its value is set.
                For bytI As Integer = 0 To 255
                    combo.Items.Add(bytI.ToString("00"))
                Next
                '****************************************
                '**********Unit ID ***********
                '****************************************
                items = lstEthernetDetails.Items.Item(1)
                ' Data byte 3 is the unit ID: 14 hex in the example reply gives "20".
                strTemp = CInt(Val("&h" & strData.Substring(6, 2))).ToString("00")
                combo.Value = strTemp
                items.SubItems.Item(1).Text = strTemp
                dgv_EthernetConfig.Item(1, 1) = combo

                ' From version 275 ("1.19") up, the hardware version is read from register F37A,
                ' two registers. A reply of 8 bytes leaves 2 data bytes, which is 4 hex
                ' characters.
                If g_intCurrentFirmVersion >= 275 Then
                    Slave_Buffer(0) = SerialConfig.UnitID
                    Slave_Buffer(1) = &H3
                    Slave_Buffer(2) = &HF3
                    Slave_Buffer(3) = &H7A
                    Slave_Buffer(4) = &H0
                    Slave_Buffer(5) = &H2
                    SerialConfig.BytesToRead = 8

                    SerialPort1.BaudRate = 19200


                    strData = RS232Communicate(SerialConfig, blnException)

                    If blnException = True Then Exit Sub
                    If strData.Length <> 4 Then Exit Sub

                    ' Neither part is padded, so bytes 02 05 give "2.5". The text is appended to
                    ' the firmware text in grid row 2 and list item 2, and both captions change to
                    ' match.
                    strTemp = CInt(Val("&h" & strData.Substring(0, 2))).ToString() & "." & CInt(Val("&h" & strData.Substring(2, 2))).ToString()
                    items = lstEthernetDetails.Items.Item(2)
                    dgv_EthernetConfig.Item(0, 2).Value = "Firmware / Hardware Version"
                    dgv_EthernetConfig.Item(1, 2).Value = dgv_EthernetConfig.Item(1, 2).Value & " / " & strTemp
                    items.SubItems.Item(0).Text = "Firmware / Hardware Version"
                    items.SubItems.Item(1).Text = items.SubItems.Item(1).Text + " / " + strTemp


                End If


                ' From version 273 up, the compensation time comes from register F44C. Older
                ' firmware gets a fixed 30 seconds.
                If g_intCurrentFirmVersion > 272 Then

                    Slave_Buffer(0) = SerialConfig.UnitID
                    Slave_Buffer(1) = &H3
                    Slave_Buffer(2) = &HF4
                    Slave_Buffer(3) = &H4C
                    Slave_Buffer(4) = &H0
                    Slave_Buffer(5) = &H2
                    SerialConfig.Txbytes = Slave_Buffer

                    SerialConfig.BytesToRead = 8


                    strData = RS232Communicate(SerialConfig, blnException)
                    If blnException = True Then Exit Sub
                    If strData.Length <> 4 Then Exit Sub

                    bytMajor = Val("&h" & strData.Substring(0, 2))
                    bytMinor = Val("&h" & strData.Substring(2, 2))
                    intWheelCompTime = bytMajor * 256 + bytMinor
                    ' The register counts 5 ms steps: 17 70 hex is 6000, and 6000 times 0.005 is
                    ' 30 seconds. The Double result is rounded back into the Integer.
                    intWheelCompTime = intWheelCompTime * 0.005
                Else
                    intWheelCompTime = 30
                End If


                combo = New DataGridViewComboBoxCell()
                ' The choices run from 30 to 300 seconds, which is raw register values 6000 to
                ' 60000.
                For bytI As Integer = 30 To 300
                    combo.Items.Add(bytI.ToString("00"))
                Next
                dgv_EthernetConfig.Item(1, 4) = combo
                dgv_EthernetConfig.Item(2, 4).Value = "Seconds"
                ' A time outside this range is not one of the combo's items, so the combo is left
                ' empty. The list item still shows the number that was read.
                If intWheelCompTime >= 30 And intWheelCompTime <= 300 Then
                    combo.Value = intWheelCompTime.ToString
                End If
                items = lstEthernetDetails.Items.Item(4)
                items.SubItems.Item(1).Text = intWheelCompTime.ToString & " Sec."
                Dim [boolean] As DataGridViewCheckBoxCell
                [boolean] = New DataGridViewCheckBoxCell()
                ' Row 5, Set Date/Time, becomes an unticked check box, and nothing is read for it.
                dgv_EthernetConfig.Item(1, 5) = [boolean]
                dgv_EthernetConfig.Item(1, 5).Value = False
                ' This is reached only after every read has succeeded, so enabling the tab and
                ' setting blnDone always happen together.
                EnableModulesTab()
                blnDone = True
                For c = 0 To dgv_EthernetConfig.RowCount - 1
                    dgv_EthernetConfig.Item(0, c).Style.BackColor = Color.LightYellow
                    dgv_EthernetConfig.Item(1, c).Style.BackColor = Color.White
                    dgv_EthernetConfig.Item(2, c).Style.BackColor = Color.LightYellow
                Next

                ' Sets bit 0 of bytTimerFunction and leaves its other bits as they were.
                bytTimerFunction = bytTimerFunction Or (&H1)
                Exit Sub
            Catch ex As Exception
                ' Any exception, such as a Substring past the end of a short reply, disables the
                ' tab. blnDone stays False, so the outer Finally still shows the message.
                DisableModulesTab()
            End Try


        Finally
            ' The Finally runs on every exit, including each Exit Sub above.
            If blnDone = False Then
                MessageBox.Show("Some configurations could not be read" + Environment.NewLine + "Verify Module is powered up and in RUN Mode", "Communication error", MessageBoxButtons.OK)
            End If
            TabControl2.SelectedIndex = 0
            ' Closes the port that RS232Communicate opened, on success as well as on failure.
            If SerialPort1.IsOpen Then SerialPort1.Close()

            tsbReadModule.Enabled = True
            NetworkConfig.Port = 502
        End Try
    End Sub


    ''' <summary>
    ''' Reads the settings of the module selected in lstUDPSearch over Ethernet. It first reads the
    ''' network settings from port 30718, then reads the same registers as the serial path through
    ''' Modbus TCP on port 502, and fills the Ethernet row layout. Version-dependent reads follow
    ''' the same rules as in EditIP_Serial. The Finally shows the same message whenever blnDone was
    ''' not set.
    ''' </summary>
    Public Sub EditIP()
        ' The views are cleared before the selection is checked, so with nothing selected they are
        ' left empty and only a system sound plays.
        FillEthernetDetails()

        If lstUDPSearch.SelectedItems.Count = 0 Then
            My.Computer.Audio.PlaySystemSound(System.Media.SystemSounds.Asterisk)
            Exit Sub
        End If
        Dim objCom As EthernetCom
        Dim strTemp As String = ""
        Dim strIPAddress As String = ""
        Dim items As ListViewItem
        Dim blnDone As Boolean = False
        Dim strData As String = ""
        Dim bytSetBits As Byte
        Dim c As Integer

        objCom = New EthernetCom

        Try
            Dim strHardware As String


            If lstUDPSearch.SelectedItems.Count = 0 Then Exit Sub
            Dim intSelected, x As Integer
            intSelected = lstUDPSearch.SelectedIndices(0)
            ' gblIPSelect holds the search result's address until it is replaced by the address
            ' the module reports.
            gblIPSelect = lstUDPSearch.Items(intSelected).SubItems.Item(1).Text
            NetworkConfig.IP = IPAddress.Parse(lstUDPSearch.Items(intSelected).SubItems.Item(1).Text)
            NetworkConfig.Port = 30718


            ' Sends the four-byte request 00 00 00 F8. The length check below expects 248
            ' characters, which is two hex characters for each of the 124 bytes asked for.
            NetworkConfig.strTxData = vbNullChar & vbNullChar & vbNullChar & Chr(248)
            NetworkConfig.readBytes = 124
            NetworkConfig.formatstring = False
            strData = objCom.TCPCommunicate(NetworkConfig)
            If strData = "" Then Exit Sub
            If strData.Length <> 248 Then Exit Sub
            ' Drops the first four bytes, so the offsets below count from the byte after them.
            strData = strData.Substring(8, strData.Length - 8)
            '*************Get IP Address***********
            For x = 0 To 3
                ' Bytes 0 to 3 are the IP address, highest octet first. Each hex pair becomes a
                ' decimal octet followed by a dot, and the Substring below cuts off the last dot.
                intSelected = Val("&H" & strData.Substring(x * 2, 2))
                strIPAddress = strIPAddress & intSelected.ToString("0") & "."
            Next
            items = lstEthernetDetails.Items.Item(1)
            gblIPSelect = strIPAddress.Substring(0, strIPAddress.Length - 1)
            items.SubItems.Item(1).Text = gblIPSelect
            Dim txtCell As DataGridViewTextBoxCell
            txtCell = New DataGridViewTextBoxCell()
            ' A text cell replaces whatever was in row 1 so that the address can be typed, and
            ' dgv_EthernetConfig_KeyPress limits which keys are accepted.
            dgv_EthernetConfig.Item(1, 1) = txtCell

            dgv_EthernetConfig.Item(1, 1).Value = gblIPSelect


            '*************Get Default Gateway***********
            strIPAddress = ""
            For x = 0 To 3
                ' The gateway octets are bytes 12 to 15, which are hex characters 24 to 31.
                intSelected = Val("&H" & strData.Substring((x * 2) + 24, 2))
                strIPAddress = strIPAddress & intSelected.ToString("0") & "."
            Next
            items = lstEthernetDetails.Items.Item(3)
            items.SubItems.Item(1).Text = strIPAddress.Substring(0, strIPAddress.Length - 1)
            dgv_EthernetConfig.Item(1, 3).Value = strIPAddress.Substring(0, strIPAddress.Length - 1)

            '*************Get Subnet Mask***********
            strIPAddress = ""
            ' Byte 6 counts the zero bits of the mask, and all-ones is shifted left by that count.
            ' For example, 8 gives FFFFFF00, which the loop prints from the highest byte down as
            ' 255.255.255.0. For an Integer, Visual Basic uses only the low five bits of the shift
            ' count.
            intSelected = Val("&H" & strData.Substring((3 * 2) + 6, 2))
            intSelected = -1 << intSelected
            Dim bytMaskByte As Byte
            Dim intWheelCompTime As Integer
            For x = 3 To 0 Step -1
                ' The right shift is arithmetic, and And 255 keeps a single byte, so the sign bits
                ' shifted in from the left do not matter.
                bytMaskByte = 255 And (intSelected >> (x * 8))
                strIPAddress = strIPAddress & bytMaskByte.ToString() & "."
            Next
            items = lstEthernetDetails.Items.Item(2)
            items.SubItems.Item(1).Text = strIPAddress.Substring(0, strIPAddress.Length - 1)
            dgv_EthernetConfig.Item(1, 2).Value = strIPAddress.Substring(0, strIPAddress.Length - 1)

            NetworkConfig.Port = 502
            ' A Modbus TCP request: transaction 0001, protocol 0, length 6, unit FF, function 3,
            ' start register F37C ("|" is 7C), four registers. This is the same read as the first
            ' serial one.
            NetworkConfig.strTxData = vbNullChar & Chr(1) & vbNullChar & vbNullChar & _
                                            vbNullChar & Chr(6) & Chr(255) & Chr(3) & _
                                            Chr(243) & "|" & vbNullChar & Chr(4)
            NetworkConfig.readBytes = 14
            NetworkConfig.formatstring = True
            strData = objCom.TCPCommunicate(NetworkConfig)
            If strData = "" Then Exit Sub
            ' Eight characters are the four data bytes as hex, in the same layout as the serial
            ' reply: flag byte, major, minor, unit ID.
            If strData.Length <> 8 Then Exit Sub
            items = lstEthernetDetails.Items.Item(5)
            strTemp = CInt(Val("&h" & strData.Substring(2, 2))).ToString & "." & CInt(Val("&h" & strData.Substring(4, 2))).ToString("00")
            items.SubItems.Item(1).Text = strTemp
            dgv_EthernetConfig.Item(1, 5).Value = strTemp
            dgv_EthernetConfig.Item(1, 5).ReadOnly = True


            Dim bytMajor, bytMinor As Byte
            bytMajor = Val("&h" & strData.Substring(2, 2))
            bytMinor = Val("&h" & strData.Substring(4, 2))
            g_intCurrentFirmVersion = (bytMajor * 256) + bytMinor

            ' The same F37A read as in the serial path ("z" is 7A). A hardware reply of the wrong
            ' length is skipped without ending the method.
            If g_intCurrentFirmVersion >= 275 Then
                NetworkConfig.strTxData = vbNullChar & Chr(1) & vbNullChar & vbNullChar & _
                                            vbNullChar & Chr(6) & Chr(255) & Chr(3) & _
                                            Chr(243) & "z" & vbNullChar & Chr(2)
                NetworkConfig.readBytes = 12
                NetworkConfig.formatstring = True
                strHardware = objCom.TCPCommunicate(NetworkConfig)
                If strHardware = "" Then Exit Sub
                If strHardware.Length = 4 Then
                    strTemp = CInt(Val("&h" & strHardware.Substring(0, 2))).ToString() & "." & CInt(Val("&h" & strHardware.Substring(2, 2))).ToString()
                    dgv_EthernetConfig.Item(0, 5).Value = "Firmware / Hardware Version"
                    dgv_EthernetConfig.Item(1, 5).Value = dgv_EthernetConfig.Item(1, 5).Value & " / " & strTemp
                    ' items still refers to list item 5, Firmware Version, which was set above.
                    items.SubItems.Item(0).Text = "Firmware / Hardware Version"
                    items.SubItems.Item(1).Text = items.SubItems.Item(1).Text + " / " + strTemp
                End If
            End If

            '*************Get Combo:Wheel Compensation***********

            Dim combo As DataGridViewComboBoxCell
            combo = New DataGridViewComboBoxCell()


            If (g_intCurrentFirmVersion >= 274) Then
                combo.Items.AddRange(New Object() {"Enabled", "Disabled", "Enabled only for -1 count"})
            Else
                combo.Items.AddRange(New Object() {"Enabled", "Disabled"})
            End If
            ' In the Ethernet layout, wheel compensation is row 6, its time row 7, Set Date/Time
            ' row 8 and reset after fault row 11.
            dgv_EthernetConfig.Item(1, 6) = combo


            ' strData still holds the first Modbus reply here, because the hardware read used
            ' strHardware and did not overwrite it.
            bytSetBits = Val("&h" & strData.Substring(0, 2))
            strTemp = "Disabled"
            If (bytSetBits And 128) = 128 Then
                strTemp = "Enabled"
                If (g_intCurrentFirmVersion >= 274) Then
                    If (bytSetBits And 32) = 32 Then
                        strTemp = "Enabled only for -1 count"
                    End If
                End If
            End If
            items = lstEthernetDetails.Items.Item(6)
            items.SubItems.Item(1).Text = strTemp
            dgv_EthernetConfig.Item(1, 6).Value = strTemp
            '*************Get Combo:Allow Reset After Fault***********
            strTemp = "Disabled"
            If (bytSetBits And 64) = 64 Then
                strTemp = "Enabled"
            End If
            items = lstEthernetDetails.Items.Item(8)
            items.SubItems.Item(1).Text = strTemp

            combo = New DataGridViewComboBoxCell()


            combo.Items.AddRange(New Object() {"Enabled", "Disabled"})
            ' Row 11 is Allow Reset After Fault, which the list shows at item 8.
            dgv_EthernetConfig.Item(1, 11) = combo

            dgv_EthernetConfig.Item(1, 11).Value = strTemp

            combo = New DataGridViewComboBoxCell()
            For x = 0 To 255
                combo.Items.Add(x.ToString("00"))
            Next
            '****************************************
            '**********Unit ID ***********
            '****************************************
            items = lstEthernetDetails.Items.Item(4)
            strTemp = CInt(Val("&h" & strData.Substring(6, 2))).ToString("00")
            combo.Value = strTemp
            items.SubItems.Item(1).Text = strTemp
            ' The unit ID goes to row 4 as a 0 to 255 combo, formatted "00" to match its items.
            dgv_EthernetConfig.Item(1, 4) = combo
            '*************Get Wheel Compensation Time***********
            If g_intCurrentFirmVersion > 272 Then

                NetworkConfig.Port = 502
                ' Register F44C ("L" is 4C), two registers, as in the serial path. The length
                ' check below also catches an empty reply.
                NetworkConfig.strTxData = vbNullChar & Chr(1) & vbNullChar & vbNullChar & _
                                                vbNullChar & Chr(6) & Chr(255) & Chr(3) & _
                                                Chr(244) & "L" & vbNullChar & Chr(2)
                NetworkConfig.readBytes = 12
                NetworkConfig.formatstring = True
                strData = objCom.TCPCommunicate(NetworkConfig)
                If strData.Length <> 4 Then Exit Sub
                bytMajor = Val("&h" & strData.Substring(0, 2))
                bytMinor = Val("&h" & strData.Substring(2, 2))
                intWheelCompTime = bytMajor * 256 + bytMinor
                ' The same 5 ms scaling as in the serial path: 6000 gives 30 seconds.
                intWheelCompTime = intWheelCompTime * 0.005
            Else
                intWheelCompTime = 30
            End If


            combo = New DataGridViewComboBoxCell()
            For x = 30 To 300
                combo.Items.Add(x.ToString("00"))
            Next
            dgv_EthernetConfig.Item(1, 7) = combo
            dgv_EthernetConfig.Item(2, 7).Value = "Seconds"
            ' As in the serial path, the time becomes the combo's value only when it is in range.
            If intWheelCompTime >= 30 And intWheelCompTime <= 300 Then
                combo.Value = intWheelCompTime.ToString
            End If
            items = lstEthernetDetails.Items(7)
            items.SubItems.Item(1).Text = intWheelCompTime.ToString & " Sec."


            Dim [boolean] As DataGridViewCheckBoxCell
            [boolean] = New DataGridViewCheckBoxCell()
            ' Row 8, Set Date/Time, gets an unticked check box.
            dgv_EthernetConfig.Item(1, 8) = [boolean]
            dgv_EthernetConfig.Item(1, 8).Value = False
            EnableModulesTab()
            blnDone = True
            For c = 0 To dgv_EthernetConfig.RowCount - 1
                dgv_EthernetConfig.Item(0, c).Style.BackColor = Color.LightYellow
                dgv_EthernetConfig.Item(1, c).Style.BackColor = Color.White
                dgv_EthernetConfig.Item(2, c).Style.BackColor = Color.LightYellow
            Next
            bytTimerFunction = bytTimerFunction Or (&H1)
            Exit Sub
        Catch ex As Exception
            ' This also catches IPAddress.Parse failing on the selected item's text.
            DisableModulesTab()
        Finally
            If blnDone = False Then
                MessageBox.Show("Some configurations could not be read" + Environment.NewLine + "Verify Module is powered up and in RUN Mode", "Communication error", MessageBoxButtons.OK)
            End If
            TabControl2.SelectedIndex = 0


            ' NetworkConfig.Port is set back to 502 however the method ends, because the
            ' configuration read switched it to 30718.
            NetworkConfig.Port = 502
        End Try
    End Sub

    Private Sub lstUDPSearch_MouseDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lstUDPSearch.MouseDoubleClick
        ' A double-click with nothing selected does nothing.
        If lstUDPSearch.SelectedItems.Count > 0 Then EditIP()
    End Sub

    Private Sub mnuEdit1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuEdit1.Click
        EditIP()

    End Sub

    ''' <summary>
    ''' Lets through only the digits 0 to 9, backspace (8) and the period (46). Setting e.Handled
    ''' drops any other key before it reaches the editing control, and errors are swallowed.
    ''' </summary>
    Public Sub dgv_EthernetConfig_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        Try
            Dim intKey As Integer
            Dim blnDone As Boolean
            blnDone = False
            intKey = Asc(e.KeyChar)
            If intKey >= 48 And intKey <= 57 Then     '0-9
                blnDone = True
            ElseIf intKey = 8 Then
                blnDone = True
            ElseIf intKey = 46 Then
                blnDone = True
            End If

            If blnDone = False Then e.Handled = True
        Catch ex As Exception

        End Try
    End Sub

    Private Sub dgv_EthernetConfig_EditingControlShowing(ByVal sender As Object, ByVal e As DataGridViewEditingControlShowingEventArgs) Handles dgv_EthernetConfig.EditingControlShowing
        Try
            ' The grid shows the same editing control again, so the handler is attached once.
            RemoveHandler e.Control.KeyPress, AddressOf dgv_EthernetConfig_KeyPress
            AddHandler e.Control.KeyPress, AddressOf dgv_EthernetConfig_KeyPress
        Catch ex As Exception

        End Try
    End Sub

#End Region


    Private Sub mnuSearch1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSearch1.Click
        UDPSearch()

    End Sub

    ''' <summary>
    ''' Any change of selection clears both detail views and disables the modules tab, so EditIP has
    ''' to run again. Losing the selection also stops tmrTimer and disables the edit menu.
    ''' </summary>
    Private Sub lstUDPSearch_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstUDPSearch.SelectedIndexChanged
        Try
            If lstUDPSearch.SelectedItems.Count > 0 Then
                mnuEdit1.Enabled = True
                DisableModulesTab()
            Else
                tmrTimer.Enabled = False
                mnuEdit1.Enabled = False
                DisableModulesTab()
            End If
            FillEthernetDetails()
        Catch ex As Exception

        End Try
    End Sub



    ''' <summary>
    ''' Appends the Modbus CRC to SerialConfig.Txbytes and sends the frame up to Retrys + 1 times.
    ''' It returns the first reply that has exactly BytesToRead characters and a matching CRC, as
    ''' uppercase hex without its first four and last two bytes. When the port throws, blnException
    ''' is set and "" is returned.
    ''' </summary>
    Public Function RS232Communicate(ByVal SerialConfig As SerialConfig, ByRef blnException As Boolean) As String
        Dim strReturn As String = ""
        Dim strData2 As String = ""
        Dim strData As String = ""
        Dim bytCounter As Byte = 0
        Dim c As Integer
        blnException = False

        Dim bytes As Byte()
        Dim dblTimeLimit As Double = 0.0
        Try

            ' The frame is turned into characters through SerialConfig.Encoding, and the CRC is
            ' computed over those characters, the same way the reply is checked below.
            strData = New String(SerialConfig.Encoding.GetChars(SerialConfig.Txbytes))
            strData2 = assembleCRC16(strData)

            bytes = SerialConfig.Txbytes


            ' Grows the local array by two bytes for the CRC, low byte first. ReDim Preserve
            ' builds a new array, so SerialConfig.Txbytes keeps its six bytes for the next call.
            ReDim Preserve bytes(bytes.Length + 1)
            bytes(bytes.Length - 2) = Asc(strData2.Substring(0, 1))
            bytes(bytes.Length - 1) = Asc(strData2.Substring(1, 1))


            If SerialPort1.IsOpen = False Then SerialPort1.Open()

            ' DataReceived is raised for every byte, so the handler can set blnReceived as soon as
            ' the count is reached.
            SerialPort1.ReceivedBytesThreshold = 1

            'Loop to retry the specific amount of times 
            'If unit doesn't respond
            For bytCounter = 0 To SerialConfig.Retrys     ' Retry specific number of times
                With SerialPort1
                    ' Both buffers are emptied before each attempt, so a late answer to an earlier
                    ' attempt is not taken as this one's.
                    .DiscardInBuffer()
                    .DiscardOutBuffer()
                End With
                strData = New String(SerialConfig.Encoding.GetChars(bytes))

                ' These are reset before writing, so the handler starts counting from zero.
                blnReceived = False
                gstrRxd = ""
                strReturn = ""

                SerialPort1.Write(strData)

                ' Busy-waits until the whole frame has left the output buffer, so the 1.25 s reply
                ' window starts after sending.
                Do Until SerialPort1.BytesToWrite = 0

                Loop

                ' The Stopwatch's seconds, unlike Timer's, do not start again at midnight.
                g_dblDelay = Stopwatch.GetTimestamp() / Stopwatch.Frequency + 1.25

                Do
                    ' DoEvents keeps the form responsive while waiting. The loop ends at the
                    ' deadline or as soon as the handler has seen enough characters.
                    Application.DoEvents()
                Loop Until g_dblDelay < Stopwatch.GetTimestamp() / Stopwatch.Frequency Or blnReceived

                ' A reply longer than BytesToRead fails this exact-length test and counts as a
                ' failed attempt.
                If blnReceived = True And gstrRxd.Length = SerialConfig.BytesToRead Then

                    strReturn = gstrRxd
                    ' The CRC over everything except the last two characters must equal those two
                    ' characters.
                    strData = assembleCRC16(strReturn.Substring(0, strReturn.Length - 2))
                    'Verify data Integrity
                    'Comparing CRC received in Message to CRC calculated over received Message
                    If strData <> strReturn.Substring(strReturn.Length - 2, 2) Then

                        'Add a delay before sending again
                        dblTimeLimit = Stopwatch.GetTimestamp() / Stopwatch.Frequency + 0.1
                        Do Until dblTimeLimit < Stopwatch.GetTimestamp() / Stopwatch.Frequency

                        Loop
                        Continue For
                    Else

                        strData = ""
                        For c = 0 To strReturn.Length - 1
                            ' Each character becomes two hex digits, so character 1 becomes "01".
                            ' Hex gives uppercase letters.
                            strData = strData & Hex(CByte(Asc(strReturn.Substring(c, 1)))).PadLeft(2, "0")
                        Next

                        ' For a 10-byte reply, the 20 hex characters lose the first 8 and the last
                        ' 4, which leaves 8.
                        strReturn = strData.Substring(8, strData.Length - 12)

                        Exit For
                    End If

                Else


                    'Add a delay before sending again
                    dblTimeLimit = Stopwatch.GetTimestamp() / Stopwatch.Frequency + 0.1
                    Do Until dblTimeLimit < Stopwatch.GetTimestamp() / Stopwatch.Frequency

                    Loop

                End If

            Next

            If g_blnAutoDetect = False Then
                ' When no attempt succeeds, the For loop leaves bytCounter at Retrys + 1, while an
                ' Exit For leaves it at Retrys or less. The message is skipped while
                ' g_blnAutoDetect is set.
                If bytCounter > SerialConfig.Retrys Then
                    If strReturn = "" Then
                        strData = "No data receive from Unit ID " & SerialConfig.UnitID & Environment.NewLine
                        strData = strData & "Verify COM Port and Unit ID then retry"
                        MessageBox.Show(strData, "Serial Communication Error", MessageBoxButtons.OK)
                    End If

                End If
            End If

            RS232Communicate = strReturn

        Catch e As Exception
            If SerialPort1.IsOpen Then SerialPort1.Close()
            blnException = True
            MainError()
            RS232Communicate = ""
        End Try
    End Function

    ''' <summary>
    ''' Device Details and the edit grid with the rows that EditIP and WriteEthernet index, each
    ''' named after the setting it holds, values empty.
    ''' </summary>
    Public Sub FillEthernetDetails()
        FillDetails(New String() {"", "IP Address", "Subnet Mask", "Default Gateway", "Unit ID", "Firmware Version", "Wheel Compensation", "Wheel Compensation Time", "Allow Reset After Fault"}, _
                    New String() {"", "IP Address", "Subnet Mask", "Default Gateway", "Unit ID", "Firmware Version", "Wheel Compensation", "Wheel Compensation Time", "Set Date/Time", "", "", "Allow Reset After Fault"}, 7)
    End Sub

    ''' <summary>
    ''' The same for the serial layout, which EditIP_Serial and WriteSerial index.
    ''' </summary>
    Public Sub FillEthernetDetailsSerial()
        FillDetails(New String() {"", "Unit ID", "Firmware Version", "Wheel Compensation", "Wheel Compensation Time", "Allow Reset After Fault"}, _
                    New String() {"", "Unit ID", "Firmware Version", "Wheel Compensation", "Wheel Compensation Time", "Set Date/Time", "", "", "Allow Reset After Fault"}, 4)
    End Sub

    ''' <summary>
    ''' Index 0 of both lists is blank, so setting rows start at 1. Each grid row gets three cells
    ''' (name, value and unit), and the unit column of intTimeRow reads "Seconds".
    ''' </summary>
    Private Sub FillDetails(ByVal strItems() As String, ByVal strRows() As String, ByVal intTimeRow As Integer)
        lstEthernetDetails.Items.Clear()
        For Each strName As String In strItems
            lstEthernetDetails.Items.Add(strName).SubItems.Add("")
        Next
        dgv_EthernetConfig.Rows.Clear()
        For Each strName As String In strRows
            dgv_EthernetConfig.Rows.Add(strName, "", "")
        Next
        dgv_EthernetConfig.Item(2, intTimeRow).Value = "Seconds"
    End Sub

    ''' <summary>
    ''' Sends the search datagram to gstrSearchAddress on UDP port 30718 and lists each module
    ''' that answers within a second, numbered, with the address its answer came from.
    ''' </summary>
    Public Sub UDPSearch()
        ' Port 0 binds to a free local port, which is where the replies arrive.
        Dim udp As New UdpClient(0)
        Dim remote As IPEndPoint = Nothing
        Dim bytReply() As Byte
        Dim dblTimeLimit As Double
        Try
            txtProgress.Text = "Searching for modules..."
            lstUDPSearch.Items.Clear()
            ' Allows Send when gstrSearchAddress is a broadcast address.
            udp.EnableBroadcast = True
            udp.Send(New Byte() {0, 0, 0, &HF6}, 4, gstrSearchAddress, 30718)
            dblTimeLimit = Stopwatch.GetTimestamp() / Stopwatch.Frequency + 1
            ' The loop always waits the full second, so every module that answers in time is
            ' listed. DoEvents keeps the form responsive meanwhile.
            Do While Stopwatch.GetTimestamp() / Stopwatch.Frequency < dblTimeLimit
                Application.DoEvents()
                If udp.Available > 0 Then
                    ' Receive fills remote with the sender, and that sender's address is what gets
                    ' listed.
                    bytReply = udp.Receive(remote)
                    ' A module's answer starts 00 00 00 F7.
                    If bytReply.Length >= 4 AndAlso bytReply(0) = 0 AndAlso bytReply(1) = 0 AndAlso bytReply(2) = 0 AndAlso bytReply(3) = &HF7 Then
                        ' Entries are numbered from 1 in the order the answers arrive.
                        lstUDPSearch.Items.Add((lstUDPSearch.Items.Count + 1).ToString).SubItems.Add(remote.Address.ToString)
                    End If
                End If
            Loop
            txtProgress.Text = lstUDPSearch.Items.Count.ToString & " module(s) found"
        Catch ex As Exception
            MainError()
        Finally
            ' Runs on every path, so the socket is always released.
            udp.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Adds what the port received to gstrRxd, and sets blnReceived once the
    ''' SerialConfig.BytesToRead characters that RS232Communicate waits for are in. Runs on the
    ''' port's own thread, so it touches no control.
    ''' </summary>
    Private Sub SerialPort1_DataReceived(ByVal sender As Object, ByVal e As SerialDataReceivedEventArgs) Handles SerialPort1.DataReceived
        gstrRxd &= SerialPort1.ReadExisting()
        If gstrRxd.Length >= SerialConfig.BytesToRead Then blnReceived = True
    End Sub

    ''' <summary>
    ''' The Modbus CRC-16 (polynomial A001, start FFFF) of strData's bytes, as two characters, low
    ''' byte first.
    ''' </summary>
    Public Function assembleCRC16(ByVal strData As String) As String
        ' For the input "123456789" the register ends at 4B37, which is returned as character 37
        ' hex followed by 4B hex.
        Dim intCRC As Integer = &HFFFF
        For Each chrByte As Char In strData
            intCRC = intCRC Xor Asc(chrByte)
            For intBit As Integer = 1 To 8
                If (intCRC And 1) = 1 Then
                    intCRC = (intCRC >> 1) Xor &HA001
                Else
                    intCRC = intCRC >> 1
                End If
            Next
        Next
        ' Low byte first, in the order Modbus RTU sends the CRC.
        Return Chr(intCRC And &HFF) & Chr(intCRC >> 8)
    End Function

    ''' <summary>
    ''' Sends SerialConfig.Txbytes as they are on the 4-pin line to one sensor, with no header and
    ''' no CRC, and waits up to 1.25 s for SerialConfig.BytesToRead characters. Returns what came,
    ''' as it came: "" when the sensor does not answer. blnException is set when the port fails.
    ''' </summary>
    Public Function SerialCommunicate(ByVal SerialConfig As SerialConfig, ByRef blnException As Boolean) As String
        Dim bytes() As Byte = SerialConfig.Txbytes
        blnException = False
        Try
            If SerialPort1.IsOpen = False Then SerialPort1.Open()
            ' Only the input buffer is emptied. Whatever has arrived by the deadline is returned,
            ' even if it is shorter than BytesToRead.
            SerialPort1.DiscardInBuffer()
            blnReceived = False
            gstrRxd = ""
            SerialPort1.Write(bytes, 0, bytes.Length)
            g_dblDelay = Stopwatch.GetTimestamp() / Stopwatch.Frequency + 1.25
            Do
                Application.DoEvents()
            Loop Until g_dblDelay < Stopwatch.GetTimestamp() / Stopwatch.Frequency Or blnReceived
            Return gstrRxd
        Catch e As Exception
            If SerialPort1.IsOpen Then SerialPort1.Close()
            blnException = True
            MainError()
            Return ""
        End Try
    End Function

End Class
