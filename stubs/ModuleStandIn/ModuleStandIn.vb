' A stand-in for the zone modules (devices on the network), for runs and tests on this machine.
Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Threading

''' <summary>
''' A stand-in for the zone modules, which are devices on the network and are not to be had here.
''' It plays each module of the file named on its command line at that module's own loopback
''' address: the search on UDP 30718, the network settings on TCP 30718 and Modbus TCP on TCP 502,
''' in the wire format of shared/PROTOCOL.md. Its answers are computed from each module's state,
''' which writes change; it prints every request and its answer.
''' </summary>
Public Module Program
    Public Sub Main(ByVal args() As String)
        If args.Length <> 1 Then
            Console.WriteLine("usage: mono ModuleStandIn.exe MODULES-FILE")
            Environment.Exit(2)
        End If
        StandIn.Start(args(0))
        Console.WriteLine("Module stand-in ready")
        Thread.Sleep(Timeout.Infinite)
    End Sub
End Module

''' <summary>One module's state, as the file sets it.</summary>
Public Class StandInModule
    Public Address As IPAddress
    Public IP() As Byte = {0, 0, 0, 0}
    Public HostBits As Byte
    Public Gateway() As Byte = {0, 0, 0, 0}
    Public UnitID As Byte
    Public Flags As Byte
    Public Firmware() As Byte = {0, 0}
    Public Hardware() As Byte = {0, 0}
    Public CompensationTime As Integer
    Public ZoneStatus As Byte
    Public RunMode As Boolean
    Public DateTime() As Byte
    ''' <summary>Sensor ID to its registers, each two bytes B1 B2.</summary>
    Public Sensors As New SortedDictionary(Of Byte, Dictionary(Of Byte, Byte()))
    ''' <summary>Sensor IDs that give no reply: the module answers with no data.</summary>
    Public Silent As New List(Of Byte)
    ''' <summary>Each wheel: column, row, ID, In count, Out count.</summary>
    Public Wheels As New List(Of Integer())
End Class

Public Class StandIn
    Public ReadOnly Modules As New List(Of StandInModule)
    Private ReadOnly _Listeners As New List(Of TcpListener)
    Private _Udp As UdpClient

    ''' <summary>Reads the modules' file and starts answering for them.</summary>
    Public Shared Function Start(ByVal strFile As String) As StandIn
        Dim standIn As New StandIn
        Dim m As StandInModule = Nothing
        For Each strLine As String In File.ReadAllLines(strFile)
            Dim w() As String = strLine.Split(New Char() {" "c}, StringSplitOptions.RemoveEmptyEntries)
            If w.Length < 2 OrElse w(0).StartsWith("#") Then Continue For
            Select Case w(0)
                Case "module"
                    m = New StandInModule With {.Address = IPAddress.Parse(w(1))}
                    standIn.Modules.Add(m)
                Case "ip" : m.IP = IPAddress.Parse(w(1)).GetAddressBytes()
                Case "hostbits" : m.HostBits = CByte(w(1))
                Case "gateway" : m.Gateway = IPAddress.Parse(w(1)).GetAddressBytes()
                Case "unitid" : m.UnitID = CByte(w(1))
                Case "flags" : m.Flags = HexByte(w(1))
                Case "firmware" : m.Firmware = {HexByte(w(1)), HexByte(w(2))}
                Case "hardware" : m.Hardware = {HexByte(w(1)), HexByte(w(2))}
                Case "compensation" : m.CompensationTime = CInt(w(1))
                Case "zone" : m.ZoneStatus = HexByte(w(1))
                Case "runmode" : m.RunMode = w(1) = "1"
                Case "sensor"
                    Dim registers As New Dictionary(Of Byte, Byte())
                    For Each strRegister As String In w.Skip(2)
                        registers(HexByte(strRegister.Substring(0, 2))) = {HexByte(strRegister.Substring(3, 2)), HexByte(strRegister.Substring(5, 2))}
                    Next
                    m.Sensors(CByte(w(1))) = registers
                Case "wheel" : m.Wheels.Add(w.Skip(1).Select(Function(s) CInt(s)).ToArray())
                Case "silent" : m.Silent.AddRange(w.Skip(1).Select(Function(s) CByte(s)))
            End Select
        Next
        For Each m In standIn.Modules
            standIn.Listen(m, 30718)
            standIn.Listen(m, 502)
        Next
        standIn._Udp = New UdpClient()
        standIn._Udp.Client.SetSocketOption(SocketOptionLevel.Socket, SocketOptionName.ReuseAddress, True)
        standIn._Udp.Client.Bind(New IPEndPoint(IPAddress.Any, 30718))
        standIn.Run(AddressOf standIn.AnswerSearch)
        Return standIn
    End Function

    Public Sub [Stop]()
        For Each listener As TcpListener In _Listeners
            listener.Stop()
        Next
        _Udp.Close()
    End Sub

    Private Sub Run(ByVal work As ThreadStart)
        Dim t As New Thread(work)
        t.IsBackground = True
        t.Start()
    End Sub

    Private Shared Function HexByte(ByVal strHex As String) As Byte
        Return Convert.ToByte(strHex, 16)
    End Function

    Private Shared Function ToHex(ByVal bytes As IEnumerable(Of Byte)) As String
        Return String.Join(" ", bytes.Select(Function(b) b.ToString("X2")))
    End Function

    ''' <summary>Every module answers a search datagram from its own address.</summary>
    Private Sub AnswerSearch()
        Try
            Do
                Dim remote As IPEndPoint = Nothing
                Dim request() As Byte = _Udp.Receive(remote)
                Console.WriteLine("UDP 30718 from {0} <- {1}", remote, ToHex(request))
                If request.Length <> 4 OrElse request(3) <> &HF6 Then Continue Do
                For Each m As StandInModule In Modules
                    Using reply As New UdpClient(New IPEndPoint(m.Address, 0))
                        reply.Send(New Byte() {0, 0, 0, &HF7}, 4, remote)
                    End Using
                    Console.WriteLine("UDP 30718 {0} -> 00 00 00 F7", m.Address)
                Next
            Loop
        Catch ex As Exception
            ' Stop closes the socket.
        End Try
    End Sub

    Private Sub Listen(ByVal m As StandInModule, ByVal intPort As Integer)
        Dim listener As New TcpListener(m.Address, intPort)
        listener.Server.SetSocketOption(SocketOptionLevel.Socket, SocketOptionName.ReuseAddress, True)
        listener.Start()
        _Listeners.Add(listener)
        Run(Sub()
                Try
                    Do
                        Dim client As TcpClient = listener.AcceptTcpClient()
                        Run(Sub() Serve(m, intPort, client))
                    Loop
                Catch ex As Exception
                    ' Stop ends the listener.
                End Try
            End Sub)
    End Sub

    ''' <summary>Answers each request of one connection until the program closes it.</summary>
    Private Sub Serve(ByVal m As StandInModule, ByVal intPort As Integer, ByVal client As TcpClient)
        Try
            Using client
                Dim stream As NetworkStream = client.GetStream()
                Do
                    ' A Modbus TCP request says its length in byte 5; a settings request is 4 bytes,
                    ' or 133 when it writes the settings.
                    Dim request As List(Of Byte) = ReadBytes(stream, 4)
                    If request Is Nothing Then Exit Do
                    If intPort = 502 Then
                        request.AddRange(ReadBytes(stream, 2))
                        request.AddRange(ReadBytes(stream, request(5)))
                    ElseIf request(3) = &HFD Then
                        request.AddRange(ReadBytes(stream, 129))
                    End If
                    Dim reply() As Byte
                    SyncLock m
                        reply = If(intPort = 502, Modbus(m, request.ToArray()), Settings(m, request.ToArray()))
                    End SyncLock
                    Console.WriteLine("TCP {0}:{1} <- {2}", m.Address, intPort, ToHex(request))
                    Console.WriteLine("TCP {0}:{1} -> {2}", m.Address, intPort, ToHex(reply))
                    stream.Write(reply, 0, reply.Length)
                Loop
            End Using
        Catch ex As Exception
            ' The program closed the connection.
        End Try
    End Sub

    Private Shared Function ReadBytes(ByVal stream As NetworkStream, ByVal intCount As Integer) As List(Of Byte)
        Dim buffer(intCount - 1) As Byte
        Dim intRead As Integer = 0
        Do While intRead < intCount
            Dim n As Integer = stream.Read(buffer, intRead, intCount - intRead)
            If n = 0 Then Return Nothing
            intRead += n
        Loop
        Return buffer.ToList()
    End Function

    ''' <summary>TCP 30718: F8 reads the network settings, FD writes them and gets no answer.</summary>
    Private Shared Function Settings(ByVal m As StandInModule, ByVal request() As Byte) As Byte()
        Dim reply(123) As Byte
        If request(3) = &HFD Then
            Array.Copy(request, 4, m.IP, 0, 4)
            m.HostBits = request(10)
            Array.Copy(request, 16, m.Gateway, 0, 4)
            Return New Byte() {}
        End If
        reply(3) = &HF9
        Array.Copy(m.IP, 0, reply, 4, 4)
        reply(10) = m.HostBits
        Array.Copy(m.Gateway, 0, reply, 16, 4)
        Return reply
    End Function

    ''' <summary>TCP 502: a Modbus TCP request, answered with the data of shared/PROTOCOL.md.</summary>
    Private Shared Function Modbus(ByVal m As StandInModule, ByVal request() As Byte) As Byte()
        Dim pdu() As Byte = request.Skip(7).ToArray()
        Dim data() As Byte = {}
        Select Case pdu(0)
            Case 3
                Select Case pdu(1) * 256 + pdu(2)
                    Case &HF37C : data = {m.Flags, m.Firmware(0), m.Firmware(1), m.UnitID}
                    Case &HF37A : data = m.Hardware
                    Case &HF44C : data = {CByte(m.CompensationTime >> 8), CByte(m.CompensationTime And &HFF)}
                    Case &HF000 : data = WheelSetup(m).Take(128).ToArray()
                    Case &HF080 : data = WheelSetup(m).Skip(128).ToArray()
                    Case &HF50F : data = WheelCounts(m)
                End Select
            Case 5
                If pdu(3) = &HBB Then
                    data = {m.ZoneStatus}
                Else
                    data = Sensor(m, pdu(2), pdu(3), Nothing)
                End If
            Case 6
                data = Sensor(m, pdu(1), pdu(2), {pdu(3), pdu(4)})
            Case 16
                If m.RunMode Then
                    data = {&HFE}
                Else
                    Select Case pdu(1) * 256 + pdu(2)
                        Case &H100 : m.UnitID = pdu(5)
                        Case &H101 : m.Flags = pdu(5)
                        Case &H102 : m.CompensationTime = pdu(5) * 256 + pdu(6)
                        Case &H200 : m.DateTime = pdu.Skip(5).ToArray()
                    End Select
                    data = {1}
                End If
        End Select
        Return New Byte() {request(0), request(1), 0, 0, 0, CByte(3 + data.Length), &HFF, pdu(0), CByte(data.Length)}.Concat(data).ToArray()
    End Function

    ''' <summary>
    ''' Reads (value Nothing) or writes a sensor's register. A sensor that is not there answers FF,
    ''' a silent ID nothing; ID 153 reaches the sensor when it is the only one.
    ''' </summary>
    Private Shared Function Sensor(ByVal m As StandInModule, ByVal bytID As Byte, ByVal bytRegister As Byte, ByVal value() As Byte) As Byte()
        If m.Silent.Contains(bytID) Then Return {}
        If bytID = 153 AndAlso m.Sensors.Count = 1 Then bytID = m.Sensors.Keys.First()
        If Not m.Sensors.ContainsKey(bytID) Then Return {&HFF}
        If bytRegister = &HD5 Then
            If value IsNot Nothing Then
                Dim registers As Dictionary(Of Byte, Byte()) = m.Sensors(bytID)
                m.Sensors.Remove(bytID)
                bytID = value(1)
                m.Sensors(bytID) = registers
            End If
            Return {&HD5, 0, bytID, 3}
        End If
        If value IsNot Nothing Then m.Sensors(bytID)(bytRegister) = value
        If Not m.Sensors(bytID).ContainsKey(bytRegister) Then Return {&HFF}
        Return {bytRegister, m.Sensors(bytID)(bytRegister)(0), m.Sensors(bytID)(bytRegister)(1), 3}
    End Function

    ''' <summary>256 bytes: the ID of the wheel in column c, row r at byte 64c + 4r + 3.</summary>
    Private Shared Function WheelSetup(ByVal m As StandInModule) As Byte()
        Dim setup(255) As Byte
        For Each wheel As Integer() In m.Wheels
            setup(64 * wheel(0) + 4 * wheel(1) + 3) = CByte(wheel(2))
        Next
        Return setup
    End Function

    ''' <summary>
    ''' 128 bytes: each wheel's In count at 16c + 4r and Out count 64 bytes further, 4 bytes big-endian.
    ''' Each poll finds one more wheel gone in past each wheel.
    ''' </summary>
    Private Shared Function WheelCounts(ByVal m As StandInModule) As Byte()
        Dim counts(127) As Byte
        For Each wheel As Integer() In m.Wheels
            wheel(3) += 4
            For intByte As Integer = 0 To 3
                counts(16 * wheel(0) + 4 * wheel(1) + intByte) = CByte((wheel(3) >> (24 - 8 * intByte)) And &HFF)
                counts(64 + 16 * wheel(0) + 4 * wheel(1) + intByte) = CByte((wheel(4) >> (24 - 8 * intByte)) And &HFF)
            Next
        Next
        Return counts
    End Function
End Class
