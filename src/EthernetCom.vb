Imports System.Net.Sockets


''' <summary>
''' Sends requests to a module over TCP and hands its replies back as hex text.
''' </summary>
Public Class EthernetCom

    ''' <summary>
    ''' How long a connection or a reply may take, in milliseconds.
    ''' </summary>
    Public Const TimeOut As Int32 = 1000

    ''' <summary>
    ''' Sends strTxData to IP:Port and reads one reply of at most readBytes bytes. Returns it as
    ''' two uppercase hex digits a byte: with formatstring, only the data bytes of the Modbus TCP
    ''' reply (those after its byte count, at offset 8). Returns "" when readBytes is 0, and when
    ''' there is no connection or no reply in time.
    ''' </summary>
    Public Function TCPCommunicate(ByVal NetworkConfig As NetworkConfig) As String
        Dim bytTx(NetworkConfig.strTxData.Length - 1) As Byte
        Dim bytRx(Math.Max(NetworkConfig.readBytes, 1) - 1) As Byte
        Dim intRead, intExpected, intCount As Integer
        Dim strReturn As String = ""
        Try
            ' Asc undoes the Chr that built the request, byte for byte.
            For intCount = 0 To bytTx.Length - 1
                bytTx(intCount) = Asc(NetworkConfig.strTxData.Chars(intCount))
            Next
            Using client As New TcpClient
                If Not client.ConnectAsync(NetworkConfig.IP, NetworkConfig.Port).Wait(TimeOut) Then Return ""
                client.ReceiveTimeout = TimeOut
                Dim stream As NetworkStream = client.GetStream()
                stream.Write(bytTx, 0, bytTx.Length)
                If NetworkConfig.readBytes = 0 Then Return ""
                ' A Modbus TCP reply says its own length in byte 5; any other reply is read until
                ' the buffer is full or the module stops sending.
                intExpected = bytRx.Length
                Do While intRead < intExpected
                    intCount = stream.Read(bytRx, intRead, bytRx.Length - intRead)
                    If intCount = 0 Then Exit Do
                    intRead += intCount
                    If NetworkConfig.formatstring And intRead >= 6 Then intExpected = Math.Min(6 + bytRx(5), bytRx.Length)
                Loop
            End Using
        Catch ex As Exception
            ' A read that times out ends with what came before it.
        End Try
        If NetworkConfig.formatstring Then
            If intRead < 9 Then Return ""
            For intCount = 9 To Math.Min(9 + bytRx(8), intRead) - 1
                strReturn &= Hex(bytRx(intCount)).PadLeft(2, "0"c)
            Next
        Else
            For intCount = 0 To intRead - 1
                strReturn &= Hex(bytRx(intCount)).PadLeft(2, "0"c)
            Next
        End If
        Return strReturn
    End Function

    ''' <summary>
    ''' False, with a message, while no module address is selected.
    ''' </summary>
    Public Function CheckNetworkConfig(ByVal NetworkConfig As NetworkConfig) As Boolean
        If NetworkConfig.IP Is Nothing Then
            MessageBox.Show("No module selected" & Environment.NewLine & "Search for the modules, select one and retry", "Ethernet Communication Error", MessageBoxButtons.OK)
            Return False
        End If
        Return True
    End Function

End Class
