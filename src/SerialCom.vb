''' <summary>
''' Checks the serial settings before a request goes out on the COM port.
''' </summary>
Public Class SerialCom

    ''' <summary>
    ''' False, with a message, while no COM port is set. Otherwise SerialConfig.SerialPort is
    ''' given that port, unless it is open already.
    ''' </summary>
    Public Function CheckSerialParameters(ByVal SerialConfig As SerialConfig) As Boolean
        If SerialConfig.Port = "" Then
            MessageBox.Show("No COM Port selected" & Environment.NewLine & "Select a COM Port from the Serial menu and retry", "Serial Communication Error", MessageBoxButtons.OK)
            Return False
        End If
        If Not SerialConfig.SerialPort.IsOpen Then SerialConfig.SerialPort.PortName = SerialConfig.Port
        Return True
    End Function

End Class
