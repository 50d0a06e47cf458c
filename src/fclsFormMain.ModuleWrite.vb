Imports System.Net

Partial Public Class fclsFormMain

#Region "Write Ethernet Config"
	''' <summary>
	''' Parses the three address cells with IPAddress.Parse, in this order: row 1 for the IP
	''' address, row 3 for the gateway and row 2 for the subnet mask. It returns True only when all
	''' three parse. The first cell that throws decides the message.
	''' </summary>
	Public Function CheckIPFormats() As Boolean
		Dim tryIP As IPAddress
		Dim intCount As Integer
		Dim strError As String = ""
		Try
			' Out put the IP Address, gateway, and subnet
			For intCount = 0 To 2

				' Check the format of the IP Address
				Select Case intCount
					Case 0
						tryIP = IPAddress.Parse(dgv_EthernetConfig(1, 1).Value)
					Case 1
						tryIP = IPAddress.Parse(dgv_EthernetConfig(1, 3).Value)
					Case 2
						tryIP = IPAddress.Parse(dgv_EthernetConfig(1, 2).Value)
				End Select
			Next

			Return True

		Catch excError As Exception
			' intCount still holds the index of the cell whose parse threw, so it picks the field
			' name. For example, a bad gateway leaves intCount at 1.
			Select Case intCount
				Case 0
					strError = "IP Address "
				Case 1
					strError = "Gateway "
				Case 2
					strError = "Subnet Mask "
			End Select
			MessageBox.Show((strError & "Not in proper format"), "Invalad Format", MessageBoxButtons.OK)
			Return False
		End Try
	End Function

	''' <summary>
	''' Writes the edited settings to the module in a fixed order: unit ID, flags byte, wheel
	''' compensation time, the clock if ticked, then the network settings. Any failed step exits at
	''' once, and Finally reports the outcome.
	''' </summary>
	Public Sub WriteEthernet()
		Dim cmd As New EthernetCom
		Dim strExtra As String, bytModuleDataConfig As Byte, bytWcTime As Byte
		Dim bytCount As Integer
		Dim intWcTime As Integer
		strExtra = ""
		Dim ModulesGood As Boolean = False

		Try
			' Write the Ethernet Config to the module

			dgv_EthernetConfig.CommitEdit(DataGridViewDataErrorContexts.Commit)
			' Commits the edit first, so the value still being typed in the grid is the one that
			' gets checked and sent.
			If CheckIPFormats() = False Then Exit Sub

			' Row 6 picks the base flags byte: &H80, &H0 or &HA0. Row 11 "Enabled" then adds &H40,
			' so "Enabled only for -1 count" with row 11 Enabled gives &HE0. Text that matches
			' none of the three leaves the Byte at its default of 0.
			strExtra = dgv_EthernetConfig.Item(1, 6).Value
			If strExtra = "Enabled" Then
				bytModuleDataConfig = &H80
			ElseIf strExtra = "Disabled" Then
				bytModuleDataConfig = &H0
			ElseIf strExtra = "Enabled only for -1 count" Then
				bytModuleDataConfig = &HA0
			End If

			strExtra = dgv_EthernetConfig.Item(1, 11).Value
			If strExtra = "Enabled" Then
				bytModuleDataConfig = bytModuleDataConfig Or &H40
			End If

			' bytWcTime holds the unit ID here and is reused later for the wheel time high byte.
			' CByte throws for values above 255, and that exception lands in Catch.
			bytWcTime = CByte(CInt(dgv_EthernetConfig.Item(1, 4).Value))  'Unit ID

			For bytCount = 0 To 1
				'If the unit ID or flags write fails, stop
				Select Case bytCount
					Case 0
						' Modbus TCP style header: transaction 1, protocol 0, then length 7 for
						' the seven bytes after it (unit 255, function 16, register bytes 1 and 0,
						' then 0, 1 and the value). Case 1 differs only in the second register
						' byte, which is 1 instead of 0.
						NetworkConfig.strTxData = vbNullChar & Chr(1) & vbNullChar & vbNullChar & vbNullChar & Chr(7) & Chr(255) & Chr(16) & Chr(1) & vbNullChar & vbNullChar & Chr(1) & Chr(bytWcTime)
					Case 1
						NetworkConfig.strTxData = vbNullChar & Chr(1) & vbNullChar & vbNullChar & vbNullChar & Chr(7) & Chr(255) & Chr(16) & Chr(1) & Chr(1) & vbNullChar & Chr(1) & Chr(bytModuleDataConfig)
				End Select
				NetworkConfig.readBytes = 11
				NetworkConfig.Port = 502
				strRxdata = cmd.TCPCommunicate(NetworkConfig)

				' The reply is compared as a two-character string. "01" moves on, "FE" shows the
				' run-mode message, and anything else exits without a message, after which Finally
				' reports failure.
				If strRxdata.Length <> 2 Then
					Exit Sub
				Else
					Select Case strRxdata
						Case "FE"
							MessageBox.Show("Operation Prohibited durring Run Mode Poll Sequence", "Write error", MessageBoxButtons.OK)
							Exit Sub
						Case "01"
							'Desired result go on to next write
						Case Else
							Exit Sub
					End Select
				End If
			Next

			'**************************************************************
			'Only supported in firmware 1.17 or later
			'************************************************************

			If (g_intCurrentFirmVersion > 272) Then

				intWcTime = dgv_EthernetConfig.Item(1, 7).Value
				' Assigning the Double quotient to an Integer rounds it. For example, 30 seconds
				' gives 6000 = &H1770, sent as high byte &H17 and low byte &H70.
				intWcTime = intWcTime / 0.005
				bytWcTime = (intWcTime And &HFF00) >> 8  'Use Wc time high byte
				bytModuleDataConfig = intWcTime And &HFF 'Use Wc time low byte

				' Length 8 counts unit 255, function 16, register bytes 1 and 2, then 0, 2 and the
				' two time bytes.
				NetworkConfig.strTxData = vbNullChar & Chr(1) & vbNullChar & vbNullChar & vbNullChar & Chr(8) & Chr(255) & Chr(16) & Chr(1) & Chr(2) & vbNullChar & Chr(2) & Chr(bytWcTime) & Chr(bytModuleDataConfig)
				NetworkConfig.readBytes = 11
				NetworkConfig.Port = 502
				strRxdata = cmd.TCPCommunicate(NetworkConfig)

				If strRxdata.Length <> 2 Then
					Exit Sub
				Else
					Select Case strRxdata
						Case "FE"
							MessageBox.Show("Operation Prohibited durring Run Mode Poll Sequence", "Write error", MessageBoxButtons.OK)
							Exit Sub
						Case "01"
							'Desired result go on to next write
						Case Else
							Exit Sub
					End Select
				End If
			Else
				MessageBox.Show("Programable Wheel Compensation Time is only" & Environment.NewLine & "supported in firmware version 1.17" & _
					" and later" & Environment.NewLine & "Wheel Compensation Time will remain at 30 seconds", "Wheel Comp. Error", MessageBoxButtons.OK)
				'If firmware is an earlier version, old wheel comp time is used and module is not programmed to a new wheel comp time
			End If

			' Row 8 is a check box cell. When it is ticked, the module clock is set before the
			' network settings are sent.
			If dgv_EthernetConfig.Item(1, 8).Value = True Then
				'Set current time/date on module
				If WriteDateTime() = False Then
					Exit Sub 'If write date/time fails, stop write process
				End If
			End If

			' Sent after all Modbus writes. WriteNetworkConfig points NetworkConfig.IP at the
			' lstUDPSearch selection, and Finally sets it back.
			If WriteNetworkConfig() = False Then
				Exit Sub 'If the network config write fails, stop write process
			End If

			DisableModulesTab()

			ModulesGood = True
		Catch excError As Exception
			MainError()
		Finally
			' Restores NetworkConfig.IP from the first cell of the selected address row, whichever
			' path ended the write. A value that does not parse is ignored, and the IP stays as it
			' was.
			If dgv_Addresses.SelectedRows.Count > 0 Then
				With dgv_Addresses.SelectedCells
					Try
						NetworkConfig.IP = IPAddress.Parse(.Item(0).Value)
					Catch excError As Exception

					End Try
				End With
			Else
				NetworkConfig.IP = Nothing
				stsProtocol.Text = "Ethernet: Not Selected"
			End If
			' On success the grid and the Write menu stay disabled, so another full read is needed
			' before the next write.
			If ModulesGood = True Then
				txtProgress.Text = "Module Configuration change successful"
				DisableModulesTab()
			Else
				txtProgress.Text = "Module Configuration change unsuccessful"
			End If
		End Try

	End Sub
	''' <summary>
	''' Serial counterpart of WriteEthernet, reading different grid rows: row 1 for the address,
	''' rows 3 and 8 for the flags, row 4 for the wheel compensation time and row 5 for date/time.
	''' </summary>
	Public Sub WriteSerial()
		Dim bytModuleDataConfig As Byte, bytModuleAddress As Byte
		Dim bytTxData() As Byte = New Byte(6) {}, cmdCOM As New SerialCom
		Dim blnCommError As Boolean
		Dim strExtra As String = ""
		Dim ModulesGood As Boolean = False, intWcTime As Integer
		Dim bytCount1 As Integer

		Try
			' If CheckSerialParameters rejects SerialConfig, nothing is sent and Finally reports
			' failure.
			If cmdCOM.CheckSerialParameters(SerialConfig) = False Then
				Exit Sub
			End If
			'Write data to MM4Z
			'Write ethernet config
			dgv_EthernetConfig.CommitEdit(DataGridViewDataErrorContexts.Commit)
			strExtra = dgv_EthernetConfig.Item(1, 3).Value
			If strExtra = "Enabled" Then
				bytModuleDataConfig = &H80
			ElseIf strExtra = "Disabled" Then
				bytModuleDataConfig = &H0
			ElseIf strExtra = "Enabled only for -1 count" Then
				bytModuleDataConfig = &HA0
			End If
			strExtra = dgv_EthernetConfig.Item(1, 8).Value
			If strExtra = "Enabled" Then
				bytModuleDataConfig = bytModuleDataConfig Or &H40
			End If
			bytModuleAddress = CByte(CInt(dgv_EthernetConfig.Item(1, 1).Value))
			' The two register writes and the wheel time write all expect a 7-byte reply.
			SerialPort1.BaudRate = 19200 'Set baud to 19200 to write module address
			SerialConfig.BytesToRead = 7
			For bytCount1 = 0 To 1
				' Frame: unit ID, function 16, register 1 with low byte bytTxData(3), count bytes
				' 0 and 1, then one value byte. Byte 0 is reloaded on each pass from
				' SerialConfig.UnitID.
				bytTxData(0) = SerialConfig.UnitID
				bytTxData(1) = 16
				bytTxData(2) = 1
				bytTxData(4) = 0
				bytTxData(5) = 1
				Select Case bytCount1
					Case 0
						bytTxData(3) = 0
						bytTxData(6) = bytModuleAddress
						' The address write goes to the old unit ID. SerialConfig.UnitID then
						' switches to the new one, so the flags write and every later write go to
						' the new address. For example, writing address 5 to unit 3 sends pass 0
						' to 3 and pass 1 to 5.
						SerialConfig.UnitID = bytModuleAddress.ToString
						cmbUnitID.Text = bytModuleAddress.ToString
					Case 1
						bytTxData(3) = 1
						bytTxData(6) = bytModuleDataConfig
				End Select
				SerialConfig.Txbytes = bytTxData
				strRxdata = RS232Communicate(SerialConfig, blnCommError)
				' Or evaluates both parts. A communication error, or any reply other than "01",
				' stops the sequence.
				If strRxdata.Length <> 2 Or blnCommError = True Then
					Exit Sub
				Else
					Select Case strRxdata
						Case "FE"
							MessageBox.Show("Operation Prohibited durring Run Mode Poll Sequence", "Write error", MessageBoxButtons.OK)
							Exit Sub
						Case "01"
							'Desired result go on to next write
						Case Else
							Exit Sub
					End Select
				End If
			Next
			'********************************************
			'Only supported in firmware 1.17 or later
			'*******************************************

			If (g_intCurrentFirmVersion > 272) Then

				intWcTime = dgv_EthernetConfig.Item(1, 4).Value
				intWcTime = intWcTime / 0.005
				bytModuleAddress = (intWcTime And &HFF00) >> 8  'Use Wc time high byte
				bytModuleDataConfig = intWcTime And &HFF 'Use Wc time low byte

				' Grows the frame to eight bytes for the two-register write. Every byte is then
				' set again below.
				ReDim Preserve bytTxData(7)

				bytTxData(0) = SerialConfig.UnitID
				bytTxData(1) = 16
				bytTxData(2) = 1
				bytTxData(3) = 2 'Address byte for wheel comp
				bytTxData(4) = 0
				bytTxData(5) = 2
				bytTxData(6) = bytModuleAddress 'High byte
				bytTxData(7) = bytModuleDataConfig 'Low byte

				SerialConfig.Txbytes = bytTxData
				strRxdata = RS232Communicate(SerialConfig, blnCommError)
				If strRxdata.Length <> 2 Or blnCommError = True Then
					Exit Sub
				Else
					Select Case strRxdata
						Case "FE"
							MessageBox.Show("Operation Prohibited durring Run Mode Poll Sequence", "Write error", MessageBoxButtons.OK)
							Exit Sub
						Case "01"
							'Desired result go on to next write
						Case Else
							Exit Sub
					End Select
				End If

			Else
				MessageBox.Show("Programable Wheel Compensation Time is only" & Environment.NewLine & "supported in firmware version 1.17" & _
					" and later" & Environment.NewLine & "Wheel Compensation Time will remain at 30 seconds", "Wheel Comp. Error", MessageBoxButtons.OK)
				'If firmware is an older version, old wheel comp time is used and module is not programmed to a new wheel comp time
			End If

			' Row 5 here plays the part that row 8 plays in WriteEthernet. WriteDateTime chooses
			' the serial path from SerialConfig.Protocol.
			If dgv_EthernetConfig.Item(1, 5).Value = True Then
				'Set current time/date on module
				If WriteDateTime() = False Then
					Exit Sub 'If write date/time fails, stop write process
				End If
			End If

			DisableModulesTab()
			ModulesGood = True
		Catch excError As Exception
			MainError()
		Finally

			If ModulesGood = True Then
				txtProgress.Text = "Module Configuration change successful"
				DisableModulesTab()
			Else
				txtProgress.Text = "Module Configuration change unsuccessful"
			End If
		End Try
	End Sub
	''' <summary>
	''' A Protocol value other than "Ethernet" or "Serial" does nothing.
	''' </summary>
	Private Sub mnuWrite_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuWrite.Click
		If SerialConfig.Protocol = "Ethernet" Then

			WriteEthernet()

		ElseIf SerialConfig.Protocol = "Serial" Then

			WriteSerial()

		End If
	End Sub
	''' <summary>
	''' Builds the network settings into abytIP: IP in bytes 0 to 3, gateway in 4 to 7, subnet mask
	''' in 8 to 11 and a zero-bit count in 12. It sends them as one fixed-layout packet on port
	''' 30718. If any address fails to parse, it shows a message and returns False.
	''' </summary>
	Public Function WriteNetworkConfig() As Boolean

		'WriteNetworkConfig
		Dim abytIP(12) As Byte
		Dim intCount As Integer, intStart As Integer, intOctet As Integer
		Dim bytByteCount As Integer, strDigit As String, intBit As Integer, intBitTotal As Integer
		Dim blnMore As Boolean
		Dim strCurrentIP As String = ""
		Dim strIP As String = ""
		Dim strReturnData As String
		Dim cmd As New EthernetCom, strNetwork As String
		txtProgress.Text = "Assigning Network Config..."
		Application.DoEvents()
		Try
			' The target is column 1 of the selected lstUDPSearch row. With nothing selected,
			' SelectedIndices(0) throws and the Catch below shows its message.
			NetworkConfig.IP = IPAddress.Parse(lstUDPSearch.Items.Item(lstUDPSearch.SelectedIndices(0)).SubItems(1).Text)

			For intCount = 0 To 2
				intStart = 0
				Select Case intCount
					Case 0
						bytByteCount = 0
						strCurrentIP = dgv_EthernetConfig.Item(1, 1).Value
					Case 1
						bytByteCount = 4
						strCurrentIP = dgv_EthernetConfig.Item(1, 3).Value
					Case 2
						bytByteCount = 8
						strCurrentIP = dgv_EthernetConfig.Item(1, 2).Value
				End Select

				blnMore = True
				intOctet = 0
				While blnMore

					strDigit = strCurrentIP.Substring(intOctet, 1)
					If strDigit = "." Or bytByteCount = 3 Or bytByteCount = 7 Or bytByteCount = 11 Then
						If bytByteCount = 3 Or bytByteCount = 7 Or bytByteCount = 11 Then
							blnMore = False
							strDigit = strCurrentIP.Substring(intOctet, strCurrentIP.Length - intOctet)
						Else
							strDigit = strCurrentIP.Substring(intStart, intBitTotal)
						End If
						If strDigit = "" Then
							MessageBox.Show("Error", "IP Address", MessageBoxButtons.OK)
							Return False
						End If
						' CInt throws on non-numeric text, and Substring throws when the text runs
						' out early, as in "1.2.3.". Both reach Catch, where intCount names the
						' field.
						intBit = CInt(strDigit)
						If intBit > 255 Then
							MessageBox.Show("Error", "IP Address", MessageBoxButtons.OK)
							Return False
						End If
						intOctet += 1
						intStart = intOctet
						abytIP(bytByteCount) = intBit
						bytByteCount += 1
						intBitTotal = 0
					Else
						intBitTotal += 1
						intOctet += 1
					End If
				End While
			Next
		Catch excError As Exception

			Select Case intCount

				Case 0
					strIP = "IPAddress"

				Case 1
					strIP = "Default Gateway"
				Case 2
					strIP = "NetMask"
				Case Else
					strIP = ""
			End Select

			MessageBox.Show(strIP & " not in proper IP format" & Environment.NewLine & "please reformat and retry", "Inproper Format", MessageBoxButtons.OK)
			Return False
		End Try


		' Write Network Configuration
		Try
			intBitTotal = 0
			' Calculate the netmask bytes
			For intCount = 8 To 11
				bytByteCount = abytIP(intCount)
				For intOctet = 0 To 7
					If ((bytByteCount >> intOctet) And &H1) = &H0 Then
						intBitTotal += 1
					End If
				Next
			Next
			abytIP(12) = intBitTotal
			' Ensure unique configuration string

			' Send the IP Address configuration
			strNetwork = Chr(0) & Chr(0) & Chr(0) & Chr(253)
			' Packet layout: four header bytes, the IP address, two zero bytes, the zero-bit
			' count, the request string, the gateway, fixed bytes, 73 zero bytes, more fixed
			' bytes, then 23 zero bytes.
			For intCount = 0 To 3
				strNetwork = strNetwork & Chr(abytIP(intCount))
			Next

			strNetwork = strNetwork & Chr(0) & Chr(0)
			strNetwork = strNetwork & Chr(abytIP(12)) & "-1234"  ' Unique request string

			For intCount = 4 To 7
				strNetwork = strNetwork & Chr(abytIP(intCount))
			Next

			strNetwork = strNetwork & "L" & Chr(1) & "@" & vbNullChar & Chr(28) & Chr(128) & vbNullChar & Chr(8)

			For intCount = 0 To 72
				strNetwork = strNetwork & Chr(0)
			Next
			strNetwork = strNetwork & Chr(10) & vbNullChar & vbNullChar & vbNullChar & vbNullChar & Chr(51) & Chr(68) & Chr(52) & Chr(67)
			For intCount = 0 To 22
				strNetwork = strNetwork & Chr(0)
			Next

			NetworkConfig.strTxData = strNetwork
			' With readBytes 0 and formatstring False, the reply is not examined. True is returned
			' once TCPCommunicate returns without throwing. formatstring stays False on the shared
			' NetworkConfig until another routine sets it.
			NetworkConfig.readBytes = 0
			NetworkConfig.Port = 30718
			NetworkConfig.formatstring = False
			strReturnData = cmd.TCPCommunicate(NetworkConfig)
			lstUDPSearch.Enabled = True 'Restore the list and UDP scanning
			txtProgress.Text = "Network Config. changed"
			Return True
		Catch excError As Exception
			Return False
		End Try

	End Function
#End Region

#Region "Write Date / Time"
	''' <summary>
	''' Sends the PC's current local time to the module as seven bytes over the active protocol.
	''' Returns True only when the reply is "01". A communication error or an exception returns
	''' False.
	''' </summary>
	Public Function WriteDateTime() As Boolean

		Dim cmd As New EthernetCom
		Dim bytTxData(12) As Byte, bytTemp As Integer
		Dim strTemp As String = "", strAM_PM As String = ""
		Dim datMyDate As Date, intCounter As Integer = 0
		Dim strWriteString As String = "", strReturnData As String = ""
		Dim blnCommError As Boolean = False

		datMyDate = Now

		Try

			txtProgress.Text = "Writing Date/Time... "
			' Send the RTC Data
			strTemp = datMyDate.ToString("ss:mm:HH dd-MM-yyyy")

			' The format puts seconds at index 0, minutes at 3, hours at 6, day at 9 and month at
			' 12. Each pair of decimal digits is read as hex, so 13:07:45 becomes the bytes &H13,
			' &H07 and &H45, one digit per nibble.
			For intCounter = 0 To 2
				bytTemp = CByte(Val("&h" & strTemp.Substring(intCounter * 3, 2)))

				' Implement the 12h offset
				If intCounter = 2 Then
					strAM_PM = strTemp.Substring(9, 2)
					If strAM_PM = "PM" Then
						bytTemp += 12
					End If
				End If
				strWriteString &= Chr(bytTemp)
				bytTxData(6 + intCounter) = bytTemp
			Next

			' Byte order sent: seconds, minutes, hours, a zero byte, day, month, then the last two
			' year digits taken from index 17. bytTxData holds the same values at indexes 6 to 12.
			strWriteString &= vbNullChar

			bytTxData(9) = 0 ' Year Little Endien - High Byte
			For intCounter = 3 To 4
				bytTemp = CByte(Val("&h" & strTemp.Substring(intCounter * 3, 2)))
				strWriteString &= Chr(bytTemp) ' Send 
				bytTxData(7 + intCounter) = bytTemp
			Next

			' Year
			bytTemp = CByte(Val("&h" & strTemp.Substring(17, 2)))
			strWriteString &= Chr(bytTemp) ' Send
			bytTxData(12) = bytTemp

			' Check the protocol and send data accordingly
			If SerialConfig.Protocol = "Ethernet" Then
				' Send the date and time

				' Transmit string
				NetworkConfig.strTxData = vbNullChar & Chr(1) & vbNullChar & vbNullChar & vbNullChar & Chr(13) & Chr(255) & Chr(16) & Chr(2) & vbNullChar & vbNullChar & Chr(7) & _
										  strWriteString

				' Length 13 covers unit 255, function 16, two register bytes, 0, 7 and the seven
				' data bytes. Port and IP stay as the caller set them.
				NetworkConfig.readBytes = 11

				' Get the return string
				strReturnData = cmd.TCPCommunicate(NetworkConfig)

			ElseIf SerialConfig.Protocol = "Serial" Then

				' Serial frame: unit ID, function 16, register bytes 2 and 0, count bytes 0 and 7,
				' then the seven data bytes from index 6.
				bytTxData(0) = SerialConfig.UnitID
				bytTxData(1) = 16
				bytTxData(2) = 2
				bytTxData(3) = 0
				bytTxData(4) = 0
				bytTxData(5) = 7

				SerialConfig.Txbytes = bytTxData
				SerialConfig.BytesToRead = 7
				SerialPort1.BaudRate = 19200 'Set baud to 19200 to write date and time
				strReturnData = RS232Communicate(SerialConfig, blnCommError)

				' Exiting here leaves the Boolean result at its default, False.
				If blnCommError Then Exit Function

			End If

			' check the return event
			If strReturnData = "01" Then
				WriteDateTime = True
			Else
				WriteDateTime = False
			End If

		Catch excError As Exception

			WriteDateTime = False

		End Try

		Exit Function

	End Function
#End Region

	''' <summary>
	''' Re-reads the module over the active protocol. The handler serves both refresh menu items.
	''' </summary>
	Private Sub mnuRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuRefresh.Click, mnuRefresh1.Click
		If SerialConfig.Protocol = "Ethernet" Then
			EditIP()
		ElseIf SerialConfig.Protocol = "Serial" Then
			EditIP_Serial()
		End If
	End Sub

	''' <summary>
	''' The edit grid and its Write button take input only after a complete read of a module.
	''' </summary>
	Public Sub EnableModulesTab()
		dgv_EthernetConfig.Enabled = True
		mnuWrite.Enabled = True
	End Sub
	''' <summary>
	''' Called after a successful write, so a new read is needed before the settings can be edited
	''' again.
	''' </summary>
	Public Sub DisableModulesTab()
		dgv_EthernetConfig.Enabled = False
		mnuWrite.Enabled = False
	End Sub

End Class
