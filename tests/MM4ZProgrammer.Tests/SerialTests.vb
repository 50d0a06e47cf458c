Imports MM4ZProgrammer

''' <summary>
''' The serial parts that run without a port: the CRC, and the checks and error paths before and
''' at the port, through the program's controls. Mono cannot drive a serial line end to end here.
''' </summary>
<Collection("Program")>
Public Class SerialTests
    Implements IDisposable

    Public Sub New()
        Ui(Sub()
               Form.mnuProto_Serial.PerformClick()
               Form.TabControl1.SelectedTab = Form.TabPage7
           End Sub)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Ui(Sub() Form.SerialConfig.Port = "")
    End Sub

    <Fact>
    Public Sub AssembleCRC16GivesTheModbusCRCLowByteFirst()
        Dim crc As Func(Of Byte(), Byte()) = Function(bytes) Ui(Function() Form.SerialConfig.Encoding.GetBytes(Form.assembleCRC16(New String(Form.SerialConfig.Encoding.GetChars(bytes)))))
        Assert.Equal(New Byte() {&HC5, &HCD}, crc({1, 3, 0, 0, 0, &HA}))
        Assert.Equal(New Byte() {&H76, &H87}, crc({&H11, 3, 0, &H6B, 0, 3}))
        Assert.Equal(New Byte() {&HB6, &H95}, crc({1, 3, &HF3, &H7C, 0, 4}))
        ' The frames are built with Chr: the CRC of those characters is the same.
        Assert.Equal(Chr(&HB6) & Chr(&H95), Ui(Function() Form.assembleCRC16(Chr(1) & Chr(3) & Chr(&HF3) & Chr(&H7C) & Chr(0) & Chr(4))))
    End Sub

    <Fact>
    Public Sub NothingIsSentWhileNoCOMPortOrPortTypeIsSet()
        Ui(Sub() Form.SerialConfig.Port = "")
        Assert.Contains("No COM Port selected", Assert.Single(Answering(Sub() Form.tsbReadModule.PerformClick())))
        Assert.Contains("No COM Port selected", Assert.Single(Answering(Sub() Form.tsb_SensorsScanAll.PerformClick())))
        Ui(Sub()
               Form.SerialConfig.Port = "/dev/mm4z-none"
               Form.SerialConfig.LineType = ""
           End Sub)
        Assert.Contains("No Port Type selected", Assert.Single(Answering(Sub() Form.tsb_SensorsScanAll.PerformClick())))
        Assert.Equal("/dev/mm4z-none", Ui(Function() Form.SerialPort1.PortName))
    End Sub

    <Fact>
    Public Sub APortThatDoesNotOpenEndsTheJobWithTheError()
        Ui(Sub()
               Form.SerialConfig.Port = "/dev/mm4z-none"
               Form.mnu4Pin.PerformClick()
           End Sub)
        ' SerialCommunicate on the 4-pin line: the error, and the scan ends at the first ID.
        Dim dialogs As List(Of String) = Answering(Sub() Form.tsb_SensorsScanAll.PerformClick())
        Assert.StartsWith("Error", Assert.Single(dialogs))
        Assert.Equal(0, Ui(Function() Form.dgv_SensorID.RowCount))
        ' RS232Communicate through the module: the error, then the read gives up.
        Ui(Sub() Form.mnuRJ45.PerformClick())
        dialogs = Answering(Sub() Form.tsbReadModule.PerformClick())
        Assert.Equal(2, dialogs.Count)
        Assert.StartsWith("Error", dialogs(0))
        Assert.Contains("Some configurations could not be read", dialogs(1))
        Assert.False(Ui(Function() Form.SerialPort1.IsOpen))
    End Sub

End Class
