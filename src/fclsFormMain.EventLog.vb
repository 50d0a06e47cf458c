' Decodes a hex-text dump of fixed 16-byte module event records into rows of either the event
' monitor list or the full event log list. FillEventLog walks the records from the end of the
' buffer toward its start. For each record it reads a two-byte event code and a common time stamp,
' then picks a per-code layout for the event name, the details text and the row color. A static
' time stamp is carried between records and between calls, so Collect Data records, which hold no
' stamp of their own, borrow the one from the dated record decoded before them. When a fault
' record is appended to the full log, the Collect Data rows directly above it are re-stamped with
' the fault's time.
Partial Public Class fclsFormMain

    ''' <summary>
    ''' strRxdata must hold intnumbytes records of 32 hex characters each. With blnFromMonitor the
    ''' rows go to lstEventMonitor; otherwise, with blnFullLog, they go to lstEventLog; with both
    ''' False the records are decoded and the static stamp is updated, but nothing is shown. Every
    ''' field is read by Substring at a fixed offset, so a string shorter than intnumbytes * 32
    ''' throws inside the Try, and the Catch drops the remaining records with no message.
    ''' </summary>
    Public Sub FillEventLog(ByVal strRxdata As String, ByVal intnumbytes As Integer, ByVal blnFullLog As Boolean, ByVal blnFromMonitor As Boolean)
        Dim blnFault As Boolean
        Dim blnnewevent As Boolean
        ' Static, so it keeps its value between calls: a Collect Data record (code 32786) decoded
        ' first in a later batch still gets the stamp of the last dated record from an earlier
        ' batch.
        Static strLastDateTime As String = ""
        Dim bytei As Integer
        Dim byteNextCount As Byte
        Dim byteprevCnt As Byte
        Dim byteXORCnt As Byte
        Dim clrbackcolor As Color
        Dim boolsame As Boolean
        Dim intFWVersion As Integer
        Dim intByteIndex As Integer
        Dim ListViewItemEvent As ListViewItem
        ' Used only by the fault back-fill. Slot 0 holds the zone of the first Collect Data row
        ' walked, and slots 1 to 16 hold sensor IDs. It is declared once per call, so it is not
        ' cleared between records of the same batch.
        Dim strlast(17) As String
        Try
            ' Row columns: 0 is the event code as four hex digits, 1 the event name, 2 the
            ' date/time, 3 the details, 4 the checksum pair, 5 the raw 32-character record and 6
            ' the change count. Only columns 0 to 5 are put into the list views.
            Dim strEvent(6) As String
            Dim strAlpha As String
            Dim strState As String
            ' Set False only here, before the loop, so once a code 7 or 10 record is decoded, the
            ' back-fill step also runs for the records decoded after it in the same call.
            blnFault = False
            ' Steps from the last record to the first, 32 hex characters (16 bytes) at a time. For
            ' intnumbytes = 3 the offsets are 64, 32 and 0. For intnumbytes = 0 the start is -32,
            ' so the body never runs.
            For intByteIndex = (intnumbytes * 16 * 2) - 32 To 0 Step -32   'for each event
                strEvent(0) = ""
                strEvent(1) = ""
                strEvent(2) = ""
                strEvent(3) = ""
                strEvent(4) = ""
                ' Column 5 keeps the whole record, so the fault back-fill can later reread the
                ' zone and sensor ID from the list row itself.
                strEvent(5) = strRxdata.Substring(intByteIndex, 32)
                strEvent(6) = ""
                'Event header
                byteprevCnt = Val("&H" & strRxdata.Substring(intByteIndex, 2))
                byteNextCount = Val("&H" & strRxdata.Substring(intByteIndex + 2, 2))
                intFWVersion = (byteprevCnt * 256) + byteNextCount
                ' An all-FF code (65535) marks an unused slot: it yields no row and leaves the
                ' carried stamp untouched.
                If intFWVersion = 65535 Then   'empty event
                    Continue For
                End If
                'date/time
                strAlpha = strRxdata.Substring(intByteIndex + 12, 2)       'month
                strAlpha += "/" & strRxdata.Substring(intByteIndex + 10, 2) 'day
                strAlpha += "/20" & strRxdata.Substring(intByteIndex + 14, 2) & " "
                strAlpha += strRxdata.Substring(intByteIndex + 8, 2) & ":"  'hour
                strAlpha += strRxdata.Substring(intByteIndex + 6, 2) & ":"  'min
                strAlpha += strRxdata.Substring(intByteIndex + 4, 2)        'seconds

                ' Hex drops leading zeros, so padding keeps four digits: code 1 becomes 0001 and
                ' 32786 becomes 8012, which is the text the back-fill compares against.
                strEvent(0) = Hex(intFWVersion).PadLeft(4, "0"c)
                strEvent(4) = strRxdata.Substring(intByteIndex + 20, 2) & " / " & strRxdata.Substring(intByteIndex + 22, 2) 'checksum
                ' In the change count, offset 16 is the whole part and the top two bits at offset
                ' 18 select a quarter. For example, 0C and 80 give 12 and (0x80 >> 6) * 25 = 50,
                ' shown as 12.50.
                byteprevCnt = Val("&h" & strRxdata.Substring(intByteIndex + 18, 2))
                byteprevCnt = (byteprevCnt >> 6) * 25
                byteNextCount = Val("&h" & strRxdata.Substring(intByteIndex + 16, 2))
                strEvent(6) = byteNextCount.ToString("00") & "." & byteprevCnt.ToString("00") 'change count
                strEvent(2) = strAlpha
                'process event
                blnnewevent = True
                boolsame = True
                strAlpha = ""
                clrbackcolor = Color.White
                ' Codes 32786 and 48 store other data where the header stamp would be, so they
                ' must not replace the carried stamp. Every other code replaces it before the
                ' Select Case picks a layout.
                If (intFWVersion <> 32786) And (intFWVersion <> 48) Then
                    strLastDateTime = strEvent(2)
                End If
                ' Several cases reuse intFWVersion as a scratch number. The Select Case has
                ' already evaluated it, so reassigning it inside a case does not change which case
                ' runs.
                Select Case intFWVersion
                    Case 0      'PC date/Module date
                        strEvent(1) = "PC/Module Date/Time"
                        ' This record holds two stamps, the PC one at offsets 4-14 and the module
                        ' one at offsets 16-26. Each is read as hour, minute, second, day, month,
                        ' year, which is not the header order. The header date and checksum are
                        ' blanked because those offsets belong to the stamps.
                        strAlpha = "PC Date/Time: "
                        strAlpha = strAlpha & strRxdata.Substring(intByteIndex + 4, 2) & ":"  'hour
                        strAlpha = strAlpha & strRxdata.Substring(intByteIndex + 6, 2) & ":"  'min
                        strAlpha = strAlpha & strRxdata.Substring(intByteIndex + 8, 2)     'seconds
                        strAlpha = strAlpha & " " & strRxdata.Substring(intByteIndex + 10, 2) 'day
                        strAlpha = strAlpha & "/" & strRxdata.Substring(intByteIndex + 12, 2) 'month
                        strAlpha = strAlpha & "/" & strRxdata.Substring(intByteIndex + 14, 2) 'year
                        strAlpha = strAlpha & " Module Date/Time: "
                        strAlpha = strAlpha & strRxdata.Substring(intByteIndex + 16, 2) & ":"  'hour
                        strAlpha = strAlpha & strRxdata.Substring(intByteIndex + 18, 2) & ":"  'min
                        strAlpha = strAlpha & strRxdata.Substring(intByteIndex + 20, 2)     'seconds
                        strAlpha = strAlpha & " " & strRxdata.Substring(intByteIndex + 22, 2) 'day
                        strAlpha = strAlpha & "/" & strRxdata.Substring(intByteIndex + 24, 2) 'month
                        strAlpha = strAlpha & "/" & strRxdata.Substring(intByteIndex + 26, 2) 'year
                        strEvent(2) = ""
                        strEvent(4) = ""
                        strEvent(3) = strAlpha
                    Case 1       'Powerup
                        strEvent(1) = "Power Up"
                        'get firmware version
                        byteprevCnt = Val("&h" & strRxdata.Substring(intByteIndex + 24, 2))
                        If byteprevCnt <> &HFF Then
                            strEvent(3) = "Firmware Version: " & byteprevCnt.ToString & "." & CInt(Val("&h" & strRxdata.Substring(intByteIndex + 26, 2))).ToString("00") & "   "

                            ' The feature flags at offset 28 are decoded only from version 274 up:
                            ' major 1 and minor 0x12 give 1 * 256 + 18 = 274, which is shown as
                            ' 1.18.
                            intFWVersion = (byteprevCnt * 256) + CInt(Val("&h" & strRxdata.Substring(intByteIndex + 26, 2)))
                            If intFWVersion >= 274 Then
                                byteprevCnt = Val("&h" & strRxdata.Substring(intByteIndex + 28, 2))
                                ' Flag bits: 80 enables wheel compensation, 20 (reported only
                                ' together with 80) limits it to -1 counts, and 40 allows reset
                                ' after a fault.
                                If (byteprevCnt And &H80) = &H80 Then
                                    strAlpha = "Wheel Compensation = Enabled"
                                    If (byteprevCnt And &H20) = &H20 Then
                                        strAlpha = strAlpha & " (only -1 count compensation)"
                                    Else
                                        strAlpha = strAlpha & " (both +1/-1 count compensation)"
                                    End If
                                Else
                                    strAlpha = "Wheel Compensation = Disabled"
                                End If
                                If (byteprevCnt And &H40) = &H40 Then
                                    strAlpha = strAlpha & "   Allow Reset After Fault = Enabled"
                                Else
                                    strAlpha = strAlpha & "   Allow Reset After Fault = Disabled"
                                End If
                                strEvent(3) = strEvent(3) & strAlpha
                            End If
                        End If
                    Case 2      ' external reset
                        strEvent(1) = "External Reset"
                        clrbackcolor = Color.Lavender
                    ' These six count codes share one layout: the zone at offset 24 as raw hex
                    ' text and the sensor ID at offset 26 in decimal. The code then picks the name
                    ' and color, yellow for 4 and 5 and pink for the rest.
                    Case 4, 5, 20, 21, 22, 23    'count up from zero, count down to zero, count down from zero, count up to zero, count down through zero, count up through zero
                        strAlpha = "Zone " & strRxdata.Substring(intByteIndex + 24, 2) 'Zone
                        byteprevCnt = Val("&h" & strRxdata.Substring(intByteIndex + 26, 2))     'Sensor ID
                        strAlpha = strAlpha & Space(3) & "Sensor ID " & byteprevCnt.ToString("00")
                        strEvent(3) = strAlpha

                        If intFWVersion = 4 Then
                            strEvent(1) = "Count Up From Zero"
                            clrbackcolor = Color.LightYellow
                        ElseIf intFWVersion = 5 Then
                            strEvent(1) = "Count Down To Zero"
                            clrbackcolor = Color.LightYellow
                        ElseIf intFWVersion = 20 Then
                            strEvent(1) = "Count Down From Zero"
                            clrbackcolor = Color.LightPink
                        ElseIf intFWVersion = 21 Then
                            strEvent(1) = "Count Up To Zero"
                            clrbackcolor = Color.LightPink
                        ElseIf intFWVersion = 22 Then
                            strEvent(1) = "Count Down through Zero"
                            clrbackcolor = Color.LightPink
                        ElseIf intFWVersion = 23 Then
                            strEvent(1) = "Count Up through Zero"
                            clrbackcolor = Color.LightPink
                        End If
                    ' Codes 7 and 8 share the zone and sensor text. Code 8 adds a programmed time;
                    ' code 7 is a fault and sets blnFault for the back-fill below.
                    Case 8, 7    'Wheel Compensation(8);Zone Fault(7)
                        strAlpha = "Zone " & strRxdata.Substring(intByteIndex + 24, 2) 'Zone
                        byteprevCnt = Val("&h" & strRxdata.Substring(intByteIndex + 26, 2))     'Sensor ID
                        strAlpha = strAlpha & Space(3) & "Sensor ID " & byteprevCnt.ToString("00")
                        If intFWVersion = 8 Then    'wheel compensation
                            strEvent(1) = "Wheel Compensation"
                            byteprevCnt = Val("&h" & strRxdata.Substring(intByteIndex + 28, 2)) 'compensation time high byte
                            byteNextCount = Val("&h" & strRxdata.Substring(intByteIndex + 30, 2))   'compensation time low byte
                            ' The compensation time is a 16-bit count of 0.005-second steps.
                            ' Assigning the product to an Integer rounds it, so 00FA = 250 gives
                            ' 1.25 and shows as 1 sec. FFFF leaves the time out.
                            intFWVersion = (byteprevCnt * 256) + byteNextCount
                            If intFWVersion <> 65535 Then
                                intFWVersion = intFWVersion * 0.005
                                strAlpha = strAlpha & " Programmed Time: " & intFWVersion.ToString & " sec."
                            End If
                            clrbackcolor = Color.LightSlateGray
                            strEvent(3) = strAlpha
                        ElseIf intFWVersion = 7 Then
                            strEvent(1) = "Zone Fault (unresponsive sensor)"
                            clrbackcolor = Color.Red
                            blnFault = True
                            strEvent(3) = strAlpha
                        End If

                    Case 6  'zone reset
                        strEvent(1) = "Zone Reset"
                        strAlpha = "Zone " & strRxdata.Substring(intByteIndex + 24, 2) 'Zone
                        strEvent(3) = strAlpha
                        strLastDateTime = strEvent(2)
                        clrbackcolor = Color.LightGreen
                    Case 9  'Date/Time change
                        strEvent(1) = "Date/Time Change"
                        strAlpha = "Date/Time Changed To "
                        ' The new date/time sits at offsets 20-30 as seconds, minutes, hour, day,
                        ' month and year. The checksum normally read from offsets 20 and 22
                        ' overlaps it, so that column and the change count are blanked.
                        strAlpha = strAlpha & strRxdata.Substring(intByteIndex + 28, 2)  'month
                        strAlpha = strAlpha & "/" & strRxdata.Substring(intByteIndex + 26, 2) 'day
                        strAlpha = strAlpha & "/20" & strRxdata.Substring(intByteIndex + 30, 2) & " " 'year
                        strAlpha = strAlpha & strRxdata.Substring(intByteIndex + 24, 2) & ":"  'hour
                        strAlpha = strAlpha & strRxdata.Substring(intByteIndex + 22, 2) & ":"  'min
                        strAlpha = strAlpha & strRxdata.Substring(intByteIndex + 20, 2)     'seconds

                        strEvent(3) = strAlpha
                        strEvent(4) = ""
                        strEvent(6) = ""
                        clrbackcolor = Color.LightBlue
                    Case 10    'zone disabled
                        strEvent(1) = "Zone Disabled"
                        ' Zone disabled is shown red like code 7 and also arms the back-fill.
                        strAlpha = "Count limit exceeded" & Space(2) & "Zone " & strRxdata.Substring(intByteIndex + 24, 2) 'Zone
                        byteprevCnt = Val("&h" & strRxdata.Substring(intByteIndex + 26, 2))     'Sensor ID
                        strAlpha = strAlpha & " Sensor ID " & byteprevCnt.ToString("00")
                        strEvent(3) = strAlpha
                        clrbackcolor = Color.Red
                        blnFault = True

                    Case 11    'Auto Line complete
                        strEvent(1) = "Auto-Line Complete"
                        ' Offset 26 holds flags, where bit 20 selects reverse. Offset 24 holds the
                        ' sensor ID, which is placed before the direction text.
                        byteprevCnt = Val("&h" & strRxdata.Substring(intByteIndex + 26, 2))
                        If (byteprevCnt And &H20) = &H20 Then
                            strAlpha = "Auto-Line Reverse"
                        Else
                            strAlpha = "Auto-Line Normal"
                        End If
                        byteprevCnt = Val("&h" & strRxdata.Substring(intByteIndex + 24, 2))     'Sensor ID
                        strAlpha = "Sensor ID " & byteprevCnt.ToString("00") & "  " & strAlpha
                        strEvent(3) = strAlpha
                        clrbackcolor = Color.White

                    Case 13    'Wheel Compensation Time change
                        strEvent(1) = "Function Change"
                        byteprevCnt = Val("&h" & strRxdata.Substring(intByteIndex + 24, 2))     'Prev. Time High byte
                        byteNextCount = Val("&h" & strRxdata.Substring(intByteIndex + 26, 2))   'Prev. Time Low byte
                        intFWVersion = (byteprevCnt * 256) + byteNextCount
                        ' Both the old time (offsets 24/26) and the new time (28/30) are
                        ' 0.005-second counts rounded to whole seconds by the Integer assignment.
                        ' Unlike code 8, FFFF is not left out here: 65535 * 0.005 shows as 328.
                        intFWVersion = intFWVersion * 0.005
                        strAlpha = "Wheel Compensation Time Change   Prev. Time: " & intFWVersion.ToString & " sec. "
                        byteprevCnt = Val("&h" & strRxdata.Substring(intByteIndex + 28, 2)) 'New Time High byte
                        byteNextCount = Val("&h" & strRxdata.Substring(intByteIndex + 30, 2))   'New Time Low byte
                        intFWVersion = (byteprevCnt * 256) + byteNextCount
                        intFWVersion = intFWVersion * 0.005
                        strAlpha = strAlpha & "New Time " & intFWVersion.ToString & " sec."
                        strEvent(3) = strAlpha
                        clrbackcolor = Color.LightBlue
                    Case 14    ' Function Control change (Wheel Compensation Enable/Disable)
                        strEvent(1) = "Function Change"
                        byteprevCnt = Val("&h" & strRxdata.Substring(intByteIndex + 24, 2)) 'Prev. Function
                        byteNextCount = Val("&h" & strRxdata.Substring(intByteIndex + 26, 2)) 'New Function
                        ' XOR keeps only the bits that differ between the old flags (offset 24)
                        ' and the new flags (offset 26), so only changed settings are reported. If
                        ' none of bits 80, 20 or 40 changed, the details column stays empty.
                        byteXORCnt = byteprevCnt Xor byteNextCount                      'changed bits
                        strAlpha = ""
                        If (byteXORCnt And &H80) = &H80 Then
                            If (byteNextCount And &H80) = &H80 Then
                                If (byteNextCount And &H20) = &H20 Then
                                    strAlpha = "Wheel Compensation = Enabled (only -1 count compensation)"
                                Else
                                    strAlpha = "Wheel Compensation = Enabled (both +1/-1 count compensation)"
                                End If
                            Else
                                strAlpha = "Wheel Compensation = Disabled"
                            End If
                        End If
                        ' The -1-only setting is reported when its bit changed while compensation
                        ' is on in the new flags. For example, old 00 and new A0 give XOR A0, so
                        ' the enable text appears and then, after a comma, the -1-only text.
                        If ((byteNextCount And &H80) = &H80) AndAlso ((byteXORCnt And &H20) = &H20) Then
                            If strAlpha.Length > 0 Then
                                strAlpha = strAlpha & ", "
                            End If
                            If (byteNextCount And &H20) = &H20 Then
                                strAlpha = strAlpha & "Wheel Compensation = allow only -1 count compensation"
                            Else
                                strAlpha = strAlpha & "Wheel Compensation = allow both +1/-1 count compensation"
                            End If
                        End If
                        ' A change to the reset-after-fault bit is appended after two spaces when
                        ' other text is already present.
                        If (byteXORCnt And &H40) = &H40 Then
                            If strAlpha.Length > 0 Then
                                strAlpha = strAlpha & "  "
                            End If
                            If (byteNextCount And &H40) = &H40 Then
                                strAlpha = strAlpha & "Allow Reset After Fault = Enabled"
                            Else
                                strAlpha = strAlpha & "Allow Reset After Fault = Disabled"
                            End If
                        End If

                        strEvent(3) = strAlpha
                        clrbackcolor = Color.LightBlue
                    Case 15 'Input state change
                        strEvent(1) = "Input Change State"
                        ' Offset 24 is a one-bit mask naming the input and offset 26 holds the
                        ' input levels; masking the levels gives High or Low. For example, mask 04
                        ' with levels 05 gives 04, so TB1-3 is High.
                        byteprevCnt = Val("&h" & strRxdata.Substring(intByteIndex + 24, 2))
                        byteNextCount = Val("&h" & strRxdata.Substring(intByteIndex + 26, 2))
                        byteNextCount = byteNextCount And byteprevCnt
                        If byteNextCount > 0 Then
                            strState = "High"
                        Else
                            strState = "Low"
                        End If
                        strAlpha = "Input  "
                        ' Only the single-bit masks 01 to 20 name a terminal. Any other mask
                        ' leaves just the "Input" prefix with no state.
                        Select Case byteprevCnt
                            Case 1
                                strAlpha += "TB1-1, "
                                strAlpha = strAlpha & "Current State " & strState
                            Case 2
                                strAlpha += "TB1-2, "
                                strAlpha = strAlpha & "Current State " & strState
                            Case 4
                                strAlpha += "TB1-3, "
                                strAlpha = strAlpha & "Current State " & strState
                            Case 8
                                strAlpha += "TB1-4, "
                                strAlpha = strAlpha & "Current State " & strState
                            Case 16
                                strAlpha += "TB1-5, "
                                strAlpha = strAlpha & "Current State " & strState
                            Case 32
                                strAlpha += "TB1-6, "
                                strAlpha = strAlpha & "Current State " & strState
                        End Select
                        strEvent(3) = strAlpha
                    Case 16 'Baseline Error
                        strEvent(1) = "Baseline Error"
                        ' The error flags at offset 28 are tested from bit 80 down to bit 01, and
                        ' each set bit appends its label in that order.
                        byteprevCnt = Val("&h" & strRxdata.Substring(intByteIndex + 28, 2))
                        strAlpha = ""
                        strLastDateTime = strEvent(2)
                        For bytei = 0 To 7
                            If (byteprevCnt And (&H80 >> bytei)) = (&H80 >> bytei) Then
                                Select Case bytei
                                    Case 0  'Coil Sensitivity #1
                                        strAlpha = strAlpha & "  Coil #1 Sensitivity"
                                    Case 1  'Coil Sensitivity #2
                                        strAlpha = strAlpha & "  Coil #2 Sensitivity"
                                    Case 2  'Analog Value #1
                                        strAlpha = strAlpha & "  Coil #1 Analog Value"
                                    Case 3  'Analog Value #2
                                        strAlpha = strAlpha & "  Coil #2 Analog Value"
                                    Case 4  'Analog Value - Baseline #1
                                        strAlpha = strAlpha & "  (Analog Value - Baseline) Coil #1"
                                    Case 5  'Analog Value - Baseline #2
                                        strAlpha = strAlpha & "  (Analog Value - Baseline) Coil #2"
                                    Case 6  'Threshold Com. Error
                                        strAlpha = strAlpha & "  Threshold Value Error"
                                    ' Bit 01 is tested last and assigns rather than appends, so
                                    ' when it is set the text is only "Sensor Not Responding". For
                                    ' example, flags 81 give just that text.
                                    Case 7  'Sensor not responding
                                        strAlpha = "Sensor Not Responding"
                                End Select
                            End If
                        Next
                        byteprevCnt = Val("&h" & strRxdata.Substring(intByteIndex + 26, 2))
                        strEvent(3) = "Zone " & strRxdata.Substring(intByteIndex + 24, 2) & "   Sensor ID " & byteprevCnt.ToString("00") & " " & strAlpha
                        strEvent(4) = ""
                        clrbackcolor = Color.MistyRose
                    Case 18    'no sensors configured
                        strEvent(1) = "No Sensors Configured"
                        strEvent(3) = "Zone " & strRxdata.Substring(intByteIndex + 24, 2) 'Zone
                        clrbackcolor = Color.White
                    Case 48 'Animal Tracking
                        strEvent(1) = "Wheel Tracking"
                        strEvent(2) = ""
                        ' Wheel tracking has its own layout: the zone at offset 4, the sensor ID
                        ' at 12, and two 8-digit (32-bit) counts at 14 and 22, each divided by 4,
                        ' so 00000010 shows as 4. These fields cover the header stamp bytes, which
                        ' is why the date column is blanked and the carried stamp is left alone.
                        strAlpha = "Zone " & strRxdata.Substring(intByteIndex + 4, 2) 'Zone
                        strAlpha = strAlpha & " Sensor ID " & CInt(Val("&h" & strRxdata.Substring(intByteIndex + 12, 2))).ToString("00") 'Sensor ID
                        strAlpha = strAlpha & " Wheels In: " & (Val("&h" & strRxdata.Substring(intByteIndex + 14, 8)) / 4).ToString 'wheels in
                        strAlpha = strAlpha & " Wheels Out: " & (Val("&h" & strRxdata.Substring(intByteIndex + 22, 8)) / 4).ToString 'wheels out
                        strEvent(4) = ""
                        strEvent(6) = ""
                        strEvent(3) = strAlpha
                    Case 32786 'zone sample data
                        strEvent(1) = "Collect Data"
                        ' The carried stamp comes from the dated record decoded just before this
                        ' one, in this call or in an earlier one.
                        strEvent(2) = strLastDateTime
                        byteprevCnt = Val("&h" & strRxdata.Substring(intByteIndex + 6, 2))      'Sensor ID
                        strAlpha = "Zone " & strRxdata.Substring(intByteIndex + 4, 2) & " Sensor ID " & byteprevCnt.ToString("00") & " "
                        strAlpha = strAlpha & "Sensitivity " & strRxdata.Substring(intByteIndex + 8, 2) & "/" & strRxdata.Substring(intByteIndex + 10, 2) & " "
                        strAlpha = strAlpha & "Baseline " & strRxdata.Substring(intByteIndex + 12, 2) & "/" & strRxdata.Substring(intByteIndex + 14, 2) & " "
                        strAlpha = strAlpha & "Analog " & strRxdata.Substring(intByteIndex + 16, 2) & "/" & strRxdata.Substring(intByteIndex + 18, 2) & " "
                        ' The count is two bytes joined as hex text, so 01 and 2C show as 012C.
                        ' The other pairs are raw hex as well; only the sensor ID is converted to
                        ' decimal.
                        strAlpha = strAlpha & "Count " & strRxdata.Substring(intByteIndex + 20, 2) & strRxdata.Substring(intByteIndex + 22, 2)

                        strEvent(4) = ""
                        strEvent(6) = ""
                        strEvent(3) = strAlpha
                    Case 32787 'threshold error
                        strEvent(1) = "Threshold Value Error"
                        strAlpha = "Coil #1 +/- " & strRxdata.Substring(intByteIndex + 24, 2) & "/" & strRxdata.Substring(intByteIndex + 26, 2) & "  " 'coil 1
                        strAlpha = strAlpha & "Coil #2 +/- " & strRxdata.Substring(intByteIndex + 28, 2) & "/" & strRxdata.Substring(intByteIndex + 30, 2) & "  " 'coil 2
                        strEvent(3) = strAlpha
                        clrbackcolor = Color.MistyRose
                    ' Both codes share one layout: the zone, sensor ID and received byte count at
                    ' offsets 16, 18 and 20, then four received bytes at 24-30, all as raw hex
                    ' text.
                    Case 32773 To 32774 'framing data/no response data
                        If intFWVersion = 32773 Then
                            strEvent(1) = "Collect Framing Data"
                        ElseIf intFWVersion = 32774 Then
                            strEvent(1) = "Collect No Response Data"
                        End If
                        strAlpha = " Zone: " & strRxdata.Substring(intByteIndex + 16, 2)
                        strAlpha = strAlpha & " Sensor ID " & strRxdata.Substring(intByteIndex + 18, 2)
                        strAlpha = strAlpha & " Number Bytes Received: " & strRxdata.Substring(intByteIndex + 20, 2)
                        strAlpha = strAlpha & "  Bytes: " & strRxdata.Substring(intByteIndex + 24, 2)
                        strAlpha = strAlpha & " " & strRxdata.Substring(intByteIndex + 26, 2)
                        strAlpha = strAlpha & " " & strRxdata.Substring(intByteIndex + 28, 2)
                        strAlpha = strAlpha & " " & strRxdata.Substring(intByteIndex + 30, 2)
                        strEvent(4) = ""
                        strEvent(3) = strAlpha
                        clrbackcolor = Color.LightYellow
                    Case 32775 'Sensor Modules Communication Info data
                        strEvent(1) = "Sensor Communication Data"
                        strAlpha = "Zone " & strRxdata.Substring(intByteIndex + 24, 2) 'Zone
                        byteprevCnt = Val("&h" & strRxdata.Substring(intByteIndex + 26, 2))     'Sensor ID
                        strAlpha = strAlpha & Space(3) & "Sensor ID " & byteprevCnt.ToString("00")
                        ' The frame-error and retry counts are shown in decimal with at least two
                        ' digits.
                        strAlpha = strAlpha & " Frame errors: " & CInt(Val("&h" & strRxdata.Substring(intByteIndex + 28, 2))).ToString("00") & " Unresponsive retries :" & CInt(Val("&h" & strRxdata.Substring(intByteIndex + 30, 2))).ToString("00")
                        strEvent(3) = strAlpha
                        clrbackcolor = Color.Yellow

                    Case 32768  'Output Mismatch
                        strEvent(1) = "*Critical Fault* - Output mismatch"
                        ' Offset 24 packs the driven outputs in the high nibble and the loopback
                        ' readings in the low nibble.
                        byteprevCnt = Val("&h" & strRxdata.Substring(intByteIndex + 24, 2))
                        byteNextCount = byteprevCnt And &HF0
                        byteNextCount = byteNextCount >> 4
                        strAlpha = "Output: 0x" & Hex(byteNextCount)
                        byteXORCnt = byteprevCnt And &HF
                        strAlpha = strAlpha & " Loop Back: 0x" & Hex(byteXORCnt) & "  "
                        ' Compares the two nibbles bit by bit from the low bit, mapping bit 0 to
                        ' TB2-8 up to bit 3 to TB2-5. For 53, output 5 (0101) against loopback 3
                        ' (0011) differs in bits 1 and 2, giving "TB2-7 TB2-6".
                        For bytei = 0 To 3
                            If (byteNextCount And (&H1)) <> (byteXORCnt And (&H1)) Then
                                strAlpha = strAlpha & "TB2-" & (8 - bytei).ToString & " "
                            End If
                            byteNextCount = byteNextCount >> 1
                            byteXORCnt = byteXORCnt >> 1
                        Next
                        strEvent(3) = strAlpha
                        clrbackcolor = Color.LightPink
                    Case Else
                        strEvent(1) = "Undefined Event"
                        ' An unknown code still gets a row showing the raw record, so the record
                        ' stays visible in the list.
                        strEvent(3) = "Event String: " & strRxdata.Substring(intByteIndex, 32)
                        clrbackcolor = Color.White
                End Select

                If blnnewevent Then
                    ' boolsame ends True, which means insert, unless the top row's code, name,
                    ' date and details match this record exactly. An identical record is therefore
                    ' not added again on top of itself.
                    If blnFromMonitor Then
                        If lstEventMonitor.Items.Count > 0 Then
                            boolsame = False
                            strState = lstEventMonitor.Items(0).SubItems(0).Text + lstEventMonitor.Items(0).SubItems(1).Text + lstEventMonitor.Items(0).SubItems(2).Text + lstEventMonitor.Items(0).SubItems(3).Text
                            strAlpha = ""
                            For bytei = 0 To 3
                                strAlpha += strEvent(bytei)
                            Next
                            If strAlpha <> strState Then
                                boolsame = True
                            End If
                        End If
                        If boolsame Then
                            ' Inserting at index 0 puts each row above the previous one. Since
                            ' records are walked last to first, the record at offset 0 of the
                            ' buffer ends up topmost. Monitor rows get only six columns and no IP
                            ' column.
                            ListViewItemEvent = lstEventMonitor.Items.Insert(0, strEvent(0))
                            ListViewItemEvent.SubItems.Add(strEvent(1))
                            ListViewItemEvent.SubItems.Add(strEvent(2))
                            ListViewItemEvent.SubItems.Add(strEvent(3))
                            ListViewItemEvent.SubItems.Add(strEvent(4))
                            ListViewItemEvent.SubItems.Add(strEvent(5))
                            ListViewItemEvent.BackColor = clrbackcolor
                        End If
                    ElseIf blnFullLog Then
                        ' Full-log rows are appended, so the record at the end of the buffer comes
                        ' first in the list.
                        ListViewItemEvent = lstEventLog.Items.Add(strEvent(0))
                        ListViewItemEvent.SubItems.Add(strEvent(1))
                        ListViewItemEvent.SubItems.Add(strEvent(2))
                        ListViewItemEvent.SubItems.Add(strEvent(3))
                        ListViewItemEvent.SubItems.Add(strEvent(4))
                        ListViewItemEvent.SubItems.Add(strEvent(5))
                        ' The IP column is filled only for the "Ethernet" protocol with a module
                        ' selected. Otherwise it is blank, so every log row has seven columns.
                        If SerialConfig.Protocol = "Ethernet" AndAlso NetworkConfig.IP IsNot Nothing Then
                            ListViewItemEvent.SubItems.Add(NetworkConfig.IP.ToString())
                        Else
                            ListViewItemEvent.SubItems.Add("")
                        End If
                        ListViewItemEvent.BackColor = clrbackcolor
                        ' After a row is appended with blnFault set, this walks upward over
                        ' consecutive Collect Data rows (code text 8012) and overwrites their date
                        ' column with the fault record's time. The walk stops at the first row
                        ' with another code.
                        If blnFault Then   'zone fault indicator bit found in control area
                            boolsame = True
                            ' Starts at Count - 2 because the row just added is the last item.
                            For bytei = lstEventLog.Items.Count - 2 To 0 Step -1    'from the present event up
                                If lstEventLog.Items(bytei).SubItems(0).Text <> "8012" Then _
                                    Exit For   'next event not a wheel count
                                strAlpha = lstEventLog.Items(bytei).SubItems(5).Text
                                ' strlast(0) holds no zone until the first row walked stores its
                                ' zone from offset 4 of the raw record. After that, a row with a
                                ' different zone ends the walk. Offset 6 is the sensor ID, checked
                                ' against or stored in slots 1 to 16. Every row that passes the
                                ' zone check is re-stamped.
                                If strlast(0) <> 0 Then   'if not a count up event, this string is not populated and if zone wheel count find matching zone/sensor id
                                    If CByte(Val("&h" & strAlpha.Substring(4, 2))) <> strlast(0) Then Exit For
                                    For byteXORCnt = 1 To &H10
                                        If strlast(byteXORCnt) <> 0 Then
                                            If CByte(Val("&h" & strAlpha.Substring(6, 2))) <> strlast(byteXORCnt) Then
                                                Continue For
                                            Else
                                                Exit For
                                            End If
                                        Else
                                            strlast(byteXORCnt) = CByte(Val("&h" & strAlpha.Substring(6, 2)))
                                        End If
                                    Next
                                Else    'stop after top count up condition
                                    strlast(0) = CByte(Val("&h" & strAlpha.Substring(4, 2)))
                                End If
                                ' The row's date/time column takes the fault record's date/time.
                                lstEventLog.Items(bytei).SubItems(2).Text = strEvent(2)
                                boolsame = False
                            Next
                        End If
                    End If
                End If
            Next
        Catch ex As Exception
        Finally
            ' Runs even after an exception and lets the form process pending messages, so the
            ' updated lists can repaint before control returns.
            Application.DoEvents()
        End Try
    End Sub

End Class
