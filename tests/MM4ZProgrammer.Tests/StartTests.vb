Imports System.IO
Imports MM4ZProgrammer

Public Class StartTests

    <Fact>
    Public Sub ProgramStartsWithTheStoredSettings()
        App.Start()
        Assert.Matches("- Version \d+\.\d+\.\d+$", App.StartedTitle)
        Assert.True(Ui(Function() Form.mnuProto_Serial.Checked And Not Form.mnuProto_Ethernet.Checked))
        Assert.Equal("Protocol: Serial", Ui(Function() Form.stsProtocol.Text))
        Assert.True(Ui(Function() Form.mnuRJ451.Checked))
        Assert.Equal("7", Ui(Function() Form.SerialConfig.UnitID))
        Assert.Equal("127.255.255.255", Ui(Function() Form.gstrSearchAddress))
        Assert.Equal(16, Ui(Function() Form.lstZone4.Items.Count))
    End Sub

    <Fact>
    Public Sub ProtocolChosenComesBackAtTheNextStart()
        Ui(Sub() Form.mnuProto_Ethernet.PerformClick())
        Dim strStored As String = File.ReadAllText(App.IniFile)
        Dim next1 As fclsFormMain = Ui(Function()
                                            Dim f As New fclsFormMain
                                            f.Show()
                                            Return f
                                        End Function)
        Try
            Assert.Contains("Protocol=Ethernet", strStored)
            Assert.True(Ui(Function() next1.mnuProto_Ethernet.Checked))
            Assert.Equal("Protocol: Ethernet", Ui(Function() next1.stsProtocol.Text))
        Finally
            Ui(Sub() next1.Close())
            App.WriteSettings("Serial")
        End Try
    End Sub

End Class
