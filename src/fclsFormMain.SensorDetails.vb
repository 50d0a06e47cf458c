' Reads a wheel sensor's settings and live values and writes them to the form, and changes a
' sensor's ID, over 4Pin serial, RJ45 serial or Ethernet. Every request is a four-byte command of
' &H2, sensor ID, a value code and &H3. 4Pin sends that command bare, RJ45 puts the unit ID and a
' function byte in front of it, and Ethernet puts a Modbus TCP header to port 502 in front of it.
' The RJ45 and Ethernet paths of SensorReadAll first check a zone status, then read thresholds 0–3
' once unless the zone blocks it, then poll codes 4–8; the 4Pin path polls all nine codes on each
' pass. Every validated reply goes to FillSensorDetails with its index. SerialConfig and
' NetworkConfig are rewritten before each exchange, and strRxdata holds the latest reply.
Partial Public Class fclsFormMain

    ''' <summary>
    ''' bytIDnum becomes byte 1 of every command. Results reach the form only through
    ''' FillSensorDetails. Every exit, including the early Exit Sub lines, passes through Finally,
    ''' so g_blnLoopControl ends False.
    ''' </summary>
    Public Sub SensorReadAll(ByVal bytIDnum As Byte)

        Dim blnReadOK, blnDataValidated As Boolean
        Dim bytTxData(3) As Byte
        Dim bytLoopCounter As Byte
        Dim strModbusString As String
        Dim g As Integer
        Dim i As Integer
        Dim blnReadNow As Boolean
        Try
            ' bytLoopCounter counts requests in a row without a validated reply. It is reset on
            ' each success, and on RJ45 and Ethernet also at the start of each poll pass; a count
            ' of two ends the read with a message.
            bytLoopCounter = 0
            Dim objEthernetCom As New EthernetCom
            Dim blnFlg As Boolean = False
            Dim bytRJ45Frame(5) As Byte
            ' When WheelSensorSerialConfig returns False nothing is sent, and Finally still
            ' re-enables the buttons.
            If Me.SerialConfig.Protocol = "Serial" Then
                If WheelSensorSerialConfig() = False Then
                    Exit Sub
                End If
            End If


            ' Byte 2 is left for the value code, which is set before each request. Byte 3 is &H3,
            ' and every reply must also end with that byte to be accepted.
            bytTxData(0) = &H2
            bytTxData(1) = bytIDnum
            bytTxData(3) = &H3
            btnStopAll.Enabled = True
            If Me.SerialConfig.Protocol = "Serial" Then

                If Me.SerialConfig.LineType = "4Pin" Then
                    ' On 4Pin the reply is compared raw, as four characters: the echoed code, two
                    ' value bytes, then &H3.
                    Me.SerialConfig.BytesToRead = 4
                    ' blnReadOK starts False, so at least one full pass runs. After that the loop
                    ' goes on only while g_blnLoopControl is True, and the DoEvents calls let
                    ' other UI events run between requests.
                    Do While g_blnLoopControl = True Or blnReadOK = False
                        ' Index g runs 0 to 8. Codes 0–5 equal g, and 6–8 send &HAA, &HA5 and
                        ' &HAD; FillSensorDetails uses the same g to pick the control it writes.
                        For g = 0 To 8
                            Application.DoEvents()
                            Select Case g
                                Case 0 To 5
                                    bytTxData(2) = g
                                Case Is = 6
                                    bytTxData(2) = &HAA
                                Case Is = 7
                                    bytTxData(2) = &HA5
                                Case Is = 8
                                    bytTxData(2) = &HAD
                            End Select
                            Me.SerialConfig.Txbytes = bytTxData
                            blnDataValidated = False
                            strRxdata = SerialCommunicate(Me.SerialConfig, blnFlg)
                            ' When SerialCommunicate sets blnFlg, the read stops with no message.
                            If blnFlg Then
                                Exit Sub
                            End If

                            bytLoopCounter += 1
                            If strRxdata.Length = 4 Then
                                ' Example: for code 4, the reply Chr(4) & Chr(&H12) & Chr(&H34) &
                                ' Chr(3) passes, and the two middle characters go to
                                ' FillSensorDetails.
                                If (strRxdata.Substring(0, 1) = Chr(bytTxData(2))) And (strRxdata.Substring(3, 1) = Chr(&H3)) Then
                                    blnDataValidated = True
                                    bytLoopCounter = 0
                                    FillSensorDetails(g, strRxdata.Substring(1, 2))
                                End If
                            Else
                                ' A reply that is not four characters long ends the read at once.
                                ' The message differs when it was the first request of the pass (g
                                ' = 0).
                                blnDataValidated = False
                                If g = 0 Then
                                    MessageBox.Show("No Response From Sensor", "Communication Error", MessageBoxButtons.OK)
                                    g_blnLoopControl = False
                                    Exit Sub
                                Else
                                    MessageBox.Show("Sensor has stopped responding", "Communication Error", MessageBoxButtons.OK)
                                    g_blnLoopControl = False
                                    Exit Sub
                                End If
                            End If

                            ' A four-character reply that fails the check only adds to the count,
                            ' so a second such reply in a row ends the read.
                            If blnDataValidated = False And bytLoopCounter >= 2 Then
                                MessageBox.Show("Sensor has stopped responding", "Communication Error", MessageBoxButtons.OK)
                                g_blnLoopControl = False
                                Exit Sub
                            End If
                        Next g
                        blnReadOK = True
                    Loop

                    Exit Sub
                ElseIf Me.SerialConfig.LineType = "RJ45" Then

                    ' blnReadNow decides whether the thresholds (codes 0–3) are read; the zone
                    ' status below can clear it.
                    blnReadNow = True

                    'Threshold Values cannot be overwritten while Zone is enabled
                    'Get Analog Status

                    bytRJ45Frame(0) = SerialConfig.UnitID
                    ' The RJ45 frame is the unit ID, &H5, then the four command bytes, with &HBB
                    ' in place of the value code to ask for zone status. This request reads 7
                    ' bytes, while value reads use 10.
                    bytRJ45Frame(1) = &H5
                    bytRJ45Frame(2) = bytTxData(0)
                    bytRJ45Frame(3) = bytTxData(1)
                    bytRJ45Frame(4) = &HBB
                    bytRJ45Frame(5) = bytTxData(3)
                    Me.SerialConfig.Txbytes = bytRJ45Frame
                    Me.SerialConfig.BytesToRead = 7
                    strRxdata = RS232Communicate(Me.SerialConfig, blnFlg)
                    If blnFlg Then
                        Exit Sub
                    End If

                    ' Only a two-character reply counts as a status. "00" lets the threshold reads
                    ' go ahead, any other value skips them with a notice, and any other length
                    ' ends the method.
                    If strRxdata.Length = 2 Then
                        'Zone Status
                        If strRxdata <> "00" Then
                            MessageBox.Show("Threshold Values will not be updated while Zone is enabled and occupied" & _
                            Environment.NewLine & "Only Analog Values and Count Contents will be updated.", _
                            "Threshold Notice", MessageBoxButtons.OK, MessageBoxIcon.Information)
                            blnReadNow = False
                        End If
                    Else
                        Exit Sub
                    End If

                    If blnReadNow = True Then
                        'Get Analog Value
                        For g = 0 To 3
                            ' This check runs before sending, so the second failure in a row on
                            ' the previous index stops the read before the next request.
                            If bytLoopCounter >= 2 Then
                                MessageBox.Show("Sensor is not responding", "Communication Error", MessageBoxButtons.OK)
                                g_blnLoopControl = False
                                Exit Sub
                            End If
                            bytTxData(2) = g
                            bytRJ45Frame(0) = SerialConfig.UnitID
                            bytRJ45Frame(1) = &H5
                            bytRJ45Frame(2) = bytTxData(0)
                            bytRJ45Frame(3) = bytTxData(1)
                            bytRJ45Frame(4) = bytTxData(2)
                            bytRJ45Frame(5) = bytTxData(3)
                            Me.SerialConfig.Txbytes = bytRJ45Frame
                            Me.SerialConfig.BytesToRead = 10
                            strRxdata = RS232Communicate(Me.SerialConfig, blnFlg)
                            If blnFlg Then
                                Exit Sub
                            End If
                            ' A reply that is not 8 characters counts as a failure, and lowering g
                            ' makes Next repeat the same index. An odd length makes the Substring
                            ' below throw into Catch; other lengths decode to something other than
                            ' four characters and fill nothing.
                            If strRxdata.Length() <> 8 Then
                                bytLoopCounter += 1
                                g -= 1
                            End If
                            strModbusString = strRxdata
                            strRxdata = ""
                            ' The reply is hex text with two digits per byte. "04123403" decodes
                            ' to Chr(4), Chr(&H12), Chr(&H34), Chr(3).
                            For i = 0 To strModbusString.Length - 1 Step 2
                                strRxdata &= Chr(CByte(Val("&h" & strModbusString.Substring(i, 2))))
                            Next
                            If strRxdata.Length = 4 Then
                                If (strRxdata.Substring(0, 1) = Chr(bytTxData(2))) And (strRxdata.Substring(3, 1) = Chr(&H3)) Then
                                    bytLoopCounter = 0
                                    FillSensorDetails(g, strRxdata.Substring(1, 2))
                                Else
                                    ' A decoded reply with the wrong code or end byte counts as a
                                    ' failure, but g is not lowered, so that index is not repeated
                                    ' and its value stays unshown.
                                    bytLoopCounter += 1
                                End If
                            End If
                        Next g

                        blnReadNow = False
                    End If

                    ' This loop has the same condition as the 4Pin loop, but only codes 4–8 are
                    ' polled; the thresholds are not read again.
                    Do While g_blnLoopControl = True Or blnReadOK = False
                        bytLoopCounter = 0
                        blnReadNow = True

                        For g = 4 To 8
                            Application.DoEvents()
                            Select Case g
                                Case Is = 4
                                    bytTxData(2) = 4
                                Case Is = 5
                                    bytTxData(2) = 5
                                Case Is = 6
                                    bytTxData(2) = &HAA
                                Case Is = 7
                                    bytTxData(2) = &HA5
                                Case Is = 8
                                    bytTxData(2) = &HAD
                            End Select
                            'Check Comms
                            If bytLoopCounter >= 2 Then
                                MessageBox.Show("Sensor has stopped responding", "Communication Error", MessageBoxButtons.OK)
                                g_blnLoopControl = False
                                Exit Sub
                            End If

                            ' g = 4 comes first and blnReadNow is set True just before it, so this
                            ' test holds for every index. After a success clears blnReadNow, g >=
                            ' 5 keeps the later requests going.
                            If blnReadNow = True Or g >= 5 Then
                                bytRJ45Frame(0) = SerialConfig.UnitID
                                bytRJ45Frame(1) = &H5
                                bytRJ45Frame(2) = bytTxData(0)
                                bytRJ45Frame(3) = bytTxData(1)
                                bytRJ45Frame(4) = bytTxData(2)
                                bytRJ45Frame(5) = bytTxData(3)
                                Me.SerialConfig.Txbytes = bytRJ45Frame
                                Me.SerialConfig.BytesToRead = 10
                                strRxdata = RS232Communicate(Me.SerialConfig, blnFlg)

                                If blnFlg Then
                                    Exit Sub
                                End If

                                If strRxdata.Length() <> 8 Then
                                    bytLoopCounter += 1
                                    ' As in the threshold loop, a wrong length repeats this index
                                    ' and adds to the failure count.
                                    g -= 1
                                End If

                                strModbusString = strRxdata
                                strRxdata = ""
                                For i = 0 To strModbusString.Length - 1 Step 2
                                    strRxdata &= Chr(CByte(Val("&h" & strModbusString.Substring(i, 2))))
                                Next
                                If strRxdata.Length = 4 Then
                                    If (strRxdata.Substring(0, 1) = Chr(bytTxData(2))) And (strRxdata.Substring(3, 1) = Chr(&H3)) Then
                                        bytLoopCounter = 0
                                        blnReadNow = False
                                        FillSensorDetails(g, strRxdata.Substring(1, 2))
                                    End If
                                End If
                            End If
                        Next g
                        blnReadOK = True
                        Application.DoEvents()
                    Loop

                    Exit Sub
                End If

            ElseIf Me.SerialConfig.Protocol = "Ethernet" Then

                'Get Analog Status
                blnReadNow = True
                ' 502 is the Modbus TCP port. The status reply reads 11 bytes and the value
                ' replies read 14.
                Me.NetworkConfig.Port = 502
                Me.NetworkConfig.formatstring = True
                Me.NetworkConfig.readBytes = 11
                ' The header is transaction 1, protocol 0 and length 6; the length counts unit
                ' 255, function &H5 and the four command bytes. As on RJ45, &HBB asks for zone
                ' status.
                Me.NetworkConfig.strTxData = Chr(&H0) & Chr(&H1) & Chr(&H0) & Chr(&H0) & Chr(&H0) & Chr(&H6) & Chr(255) & Chr(&H5) & Chr(bytTxData(0)) & Chr(bytTxData(1)) & Chr(&HBB) & Chr(bytTxData(3))
                strRxdata = objEthernetCom.TCPCommunicate(Me.NetworkConfig)
                ' Same status rule as on RJ45: "00" goes on, another value skips the thresholds,
                ' and any other length ends the method.
                If strRxdata.Length = 2 Then
                    'Zone Status
                    If strRxdata <> "00" Then
                        MessageBox.Show("Threshold Values will not be updated while Zone is enabled and occupied" & _
                        Environment.NewLine & "Only Analog Values and Count Contents will be updated.", _
                        "Threshold Notice", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        blnReadNow = False
                    End If
                Else
                    Exit Sub
                End If

                Me.NetworkConfig.readBytes = 14
                If blnReadNow = True Then
                    'Get Analog Value
                    For g = 0 To 3
                        If bytLoopCounter >= 2 Then
                            MessageBox.Show("Sensor is not responding", "Communication Error", MessageBoxButtons.OK)
                            g_blnLoopControl = False
                            Exit Sub
                        End If
                        bytTxData(2) = g
                        Me.NetworkConfig.strTxData = Chr(&H0) & Chr(&H1) & Chr(&H0) & Chr(&H0) & Chr(&H0) & Chr(&H6) & Chr(255) & Chr(&H5) & Chr(bytTxData(0)) & Chr(bytTxData(1)) & Chr(bytTxData(2)) & Chr(bytTxData(3))

                        strRxdata = objEthernetCom.TCPCommunicate(Me.NetworkConfig)
                        ' An empty reply ends the read with no message. A non-empty reply of the
                        ' wrong length is retried, as on RJ45.
                        If strRxdata = "" Then Exit Sub

                        If strRxdata.Length <> 8 Then
                            bytLoopCounter += 1
                            g -= 1
                        End If
                        strModbusString = strRxdata
                        strRxdata = ""
                        For i = 0 To strModbusString.Length - 1 Step 2
                            strRxdata &= Chr(CByte(Val("&h" & strModbusString.Substring(i, 2))))
                        Next
                        If strRxdata.Length = 4 Then
                            If (strRxdata.Substring(0, 1) = Chr(bytTxData(2))) And (strRxdata.Substring(3, 1) = Chr(&H3)) Then
                                bytLoopCounter = 0
                                FillSensorDetails(g, strRxdata.Substring(1, 2))
                            Else
                                bytLoopCounter += 1
                            End If
                        End If
                    Next g
                    blnReadNow = False
                End If

                ' This loop polls codes 4–8 in the same way as the RJ45 loop, with a failure limit
                ' of two in a row and a retry on wrong length.
                Do While g_blnLoopControl = True Or blnReadOK = False
                    bytLoopCounter = 0
                    blnReadNow = True

                    For g = 4 To 8
                        Application.DoEvents()
                        Select Case g
                            Case Is = 4
                                bytTxData(2) = 4
                            Case Is = 5
                                bytTxData(2) = 5
                            Case Is = 6
                                bytTxData(2) = &HAA
                            Case Is = 7
                                bytTxData(2) = &HA5
                            Case Is = 8
                                bytTxData(2) = &HAD
                        End Select

                        'Check Comms
                        If bytLoopCounter >= 2 Then
                            MessageBox.Show("Sensor has stopped responding", "Communication Error", MessageBoxButtons.OK)
                            g_blnLoopControl = False
                            Exit Sub
                        End If

                        If blnReadNow = True Or g >= 5 Then
                            Me.NetworkConfig.strTxData = Chr(&H0) & Chr(&H1) & Chr(&H0) & Chr(&H0) & Chr(&H0) & Chr(&H6) & Chr(255) & Chr(&H5) & Chr(bytTxData(0)) & Chr(bytTxData(1)) & Chr(bytTxData(2)) & Chr(bytTxData(3))

                            strRxdata = objEthernetCom.TCPCommunicate(Me.NetworkConfig)
                            If strRxdata = "" Then Exit Sub
                            If strRxdata.Length <> 8 Then
                                bytLoopCounter += 1
                                g -= 1
                            End If
                            strModbusString = strRxdata
                            strRxdata = ""
                            For i = 0 To strModbusString.Length - 1 Step 2
                                strRxdata &= Chr(CByte(Val("&h" & strModbusString.Substring(i, 2))))
                            Next
                            If strRxdata.Length = 4 Then
                                If (strRxdata.Substring(0, 1) = Chr(bytTxData(2))) And (strRxdata.Substring(3, 1) = Chr(&H3)) Then
                                    bytLoopCounter = 0
                                    blnReadNow = False
                                    FillSensorDetails(g, strRxdata.Substring(1, 2))
                                End If
                            End If
                        End If
                    Next g
                    blnReadOK = True
                    Application.DoEvents()
                Loop

            End If

        Catch ex As Exception
            ' Any exception, including a Substring call that runs past a short reply, is passed to
            ' MainError before Finally runs.
            MainError()
        Finally
            ' Runs on every exit, including exceptions, which Catch shows. It stops polling,
            ' disables Stop, closes the port and gives the buttons back.
            g_blnLoopControl = False
            btnStopAll.Enabled = False
            If Me.SerialPort1.IsOpen = True Then Me.SerialPort1.Close()

            EnableWheelSensorButtons()

            System.Windows.Forms.Application.DoEvents()
        End Try
    End Sub

    ''' <summary>
    ''' Sends a change-ID command built from txtIdNum and txtNewIDNum, then checks the reply for the
    ''' new ID. txtProgress shows either the change or a failure message.
    ''' </summary>
    Private Sub btnSendID_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSendID.Click
        Dim blnFlg As Boolean
        Dim bytIDFrame(6) As Byte
        Dim strResponse As String = ""
        Dim blnIDChanged As Boolean = False
        Dim strModbusString As String
        strModbusString = ""
        Try
            If Me.SerialConfig.Protocol = "Serial" Then
                If WheelSensorSerialConfig() = False Then
                    Exit Sub
                End If
            End If
            ' Leaving here still runs Finally, which sets the failure text because blnIDChanged is
            ' still False.
            If txtIdNum.Text = "" Or txtNewIDNum.Text = "" Then
                MessageBox.Show("Both Sensor ID and New Sensor ID Required" & Environment.NewLine & _
                "Input Sensor ID  and New Sensor ID and retry", "Missing ID Number", MessageBoxButtons.OK)
                Exit Sub
            End If
            'Change the ID Number
            DisableWheelSensorButtons()

            Me.grpIDNumbers.Enabled = False
            Me.grpCoilData.Enabled = False


            Dim i As Integer
            ' The command is &H2, the old ID, &HD5, &H2E, 0, the new ID and &H3. 4Pin sends all
            ' seven bytes.
            bytIDFrame(0) = &H2
            ' The text is converted implicitly to Byte. Non-numeric text or a value above 255
            ' throws; the empty Catch takes it, and Finally then reports failure.
            bytIDFrame(1) = txtIdNum.Text
            bytIDFrame(2) = &HD5
            bytIDFrame(3) = &H2E
            bytIDFrame(4) = 0
            bytIDFrame(5) = txtNewIDNum.Text
            bytIDFrame(6) = &H3
            txtProgress.Text = "Writing new ID Number"

            If Me.SerialConfig.Protocol = "Serial" Then
                If Me.SerialConfig.LineType = "4Pin" Then
                    Me.SerialConfig.Txbytes = bytIDFrame
                    Me.SerialConfig.BytesToRead = 4
                    strResponse = SerialCommunicate(Me.SerialConfig, blnFlg)
                ElseIf Me.SerialConfig.LineType = "RJ45" Then
                    ' The RJ45 frame is the unit ID, &H6, the old ID, &HD5, 0 and the new ID. It
                    ' leaves out &H2, &H2E and &H3.
                    Dim bytes(5) As Byte
                    bytes(0) = SerialConfig.UnitID
                    bytes(1) = &H6
                    bytes(2) = bytIDFrame(1)
                    bytes(3) = bytIDFrame(2)
                    bytes(4) = bytIDFrame(4)
                    bytes(5) = bytIDFrame(5)
                    Me.SerialConfig.Txbytes = bytes
                    Me.SerialConfig.BytesToRead = 10
                    strResponse = RS232Communicate(Me.SerialConfig, blnFlg)
                    ' An empty reply leaves before the hex decode, and Finally reports failure.
                    If strResponse = "" Then Exit Sub
                    strModbusString = strResponse
                    strResponse = ""

                    For i = 0 To strModbusString.Length - 1 Step 2
                        strResponse &= Chr(CByte(Val("&h" & strModbusString.Substring(i, 2))))
                    Next
                End If

                ' blnFlg is checked only on the serial paths, and only after the reply has been
                ' taken.
                If blnFlg = True Then Exit Sub
            ElseIf Me.SerialConfig.Protocol = "Ethernet" Then
                Dim objEthernetCom = New EthernetCom

                Me.NetworkConfig.readBytes = 14
                Me.NetworkConfig.Port = 502
                Me.NetworkConfig.formatstring = True
                ' This uses the same Modbus TCP header as SensorReadAll, but with function &H6 and
                ' the four bytes the RJ45 frame carries.
                Me.NetworkConfig.strTxData = Chr(&H0) & Chr(&H1) & Chr(&H0) & Chr(&H0) & Chr(&H0) & Chr(&H6) & Chr(255) & Chr(&H6) & Chr(bytIDFrame(1)) & Chr(bytIDFrame(2)) & Chr(bytIDFrame(4)) & Chr(bytIDFrame(5))

                strResponse = objEthernetCom.TCPCommunicate(Me.NetworkConfig)

                If strResponse = "" Then Exit Sub
                strModbusString = strResponse
                strResponse = ""

                For i = 0 To strModbusString.Length - 1 Step 2
                    strResponse &= Chr(CByte(Val("&h" & strModbusString.Substring(i, 2))))
                Next

            End If

            ' The reply is confirmed by four characters: &HD5 first, the new ID third and &H3
            ' last; the second is not checked. Example: old 3, new 7, reply Chr(&HD5), any,
            ' Chr(7), Chr(3) shows "Sensor ID 03 Changed To 07".
            If strResponse.Length = 4 Then
                If strResponse.Substring(0, 1) = Chr(&HD5) And (strResponse.Substring(2, 1) = Chr(bytIDFrame(5))) And strResponse.Substring(3, 1) = Chr(&H3) Then
                    txtProgress.Text = "Sensor ID " & bytIDFrame(1).ToString("00") & " Changed To " & bytIDFrame(5).ToString("00")
                    blnIDChanged = True
                End If
            End If

        Catch ex As Exception
        Finally
            ' Catch is empty, so a failed conversion or exchange shows up only as the failure text
            ' set here.
            If Me.SerialPort1.IsOpen = True Then Me.SerialPort1.Close()
            If blnIDChanged = False Then
                txtProgress.Text = "Error: ID Number change unsuccessful"
            End If
            EnableWheelSensorButtons()
            Me.grpIDNumbers.Enabled = True
            Me.grpCoilData.Enabled = True

            System.Windows.Forms.Application.DoEvents()
        End Try
    End Sub

    ''' <summary>
    ''' Shows one value that SensorReadAll read: g is its index for the codes 0 to 5, AA, A5 and
    ''' AD, and strData the two value bytes B1 B2. Values show in hex, as btnSendCoilData reads
    ''' them back.
    ''' </summary>
    Public Sub FillSensorDetails(ByVal g As Integer, ByVal strData As String)
        ' Each character becomes two hex digits. Example: Chr(1) & Chr(&HF) gives strB1 "01" and
        ' strB2 "0F".
        Dim strB1 As String = Hex(Asc(strData.Substring(0, 1))).PadLeft(2, "0"c)
        Dim strB2 As String = Hex(Asc(strData.Substring(1, 1))).PadLeft(2, "0"c)
        Select Case g
            Case 0 To 3
                ' Coil 1 +/-, coil 2 +/- threshold
                Dim txtThresholds() As TextBox = {txtThreshold1P, txtThreshold1N, txtThreshold2P, txtThreshold2N}
                ' Thresholds use only the second value byte, and g 0–3 picks the box in this
                ' array's order.
                txtThresholds(g).Text = strB2
            Case 4
                ' Sensitivity shows both bytes as "B1/B2", for example "01/0F".
                lblSensitivity.Text = strB1 & "/" & strB2
            Case 5
                ' Baseline of coil 1 / coil 2
                lblBaseline.Text = strB1 & "/" & strB2
            Case 6
                lblAnalog1.Text = strB2
                ' The difference is the analog value minus the coil 1 baseline, both read as hex.
                ' Analog "28" (40) with baseline "20/30" (32) gives "08"; a negative result shows
                ' as, for example, "-03".
                lblDiff1.Text = (Val("&h" & strB2) - Val("&h" & lblBaseline.Text.Substring(0, 2))).ToString("00")
            Case 7
                lblAnalog2.Text = strB2
                ' This uses the coil 2 baseline: with baseline "20/30", analog "2E" (46) minus
                ' "30" (48) gives "-02".
                lblDiff2.Text = (Val("&h" & strB2) - Val("&h" & lblBaseline.Text.Substring(3, 2))).ToString("00")
            Case 8
                ' The count joins both bytes as four hex digits with B1 high: 01 and 2C give
                ' "012C".
                lblCount.Text = strB1 & strB2
        End Select
    End Sub

End Class
