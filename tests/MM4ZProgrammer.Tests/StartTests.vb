Imports System.IO
Imports MM4ZProgrammer

''' <summary>
''' The start, and the settings that WriteINI stores: protocol, port type, unit ID and COM port,
''' shown in the status bar and menus, and there again when the program starts next time.
''' </summary>
<Collection("Program")>
Public Class StartTests

    <Fact>
    Public Sub ProgramStartsWithTheStoredSettings()
        App.Start()
        Assert.Matches("- Version \d+\.\d+\.\d+$", App.StartState(0))
        Assert.Equal({"Protocol: Serial", "True", "True", "Unit ID: 7", "127.255.255.255"}, App.StartState.Skip(1))
        Assert.Equal(16, Ui(Function() Form.lstZone4.Items.Count))
    End Sub

    <Fact>
    Public Sub SettingsChosenComeBackAtTheNextStart()
        Ui(Sub() Form.mnuProto_Serial.PerformClick())
        Ui(Sub()
               Form.mnu4Pin.PerformClick()
               Form.cmbUnitID.SelectedItem = "12"
           End Sub)
        Assert.Single(Answering(Sub() Form.mnuCOM.PerformClick(), "/dev/ttyS7|OK"))
        Assert.Equal({"Protocol: Serial", "Unit ID: 12", "COM Port: /dev/ttyS7", "True"}, Ui(Function() {Form.stsProtocol.Text, Form.stsDetails.Text, Form.mnuCOM.Text, Form.mnu4Pin.Checked.ToString}))
        ' A unit ID that is not a number changes nothing.
        Ui(Sub() Form.cmbUnitID.SelectedIndex = -1)
        Assert.Equal("12", Ui(Function() Form.SerialConfig.UnitID))
        Dim nextStart As fclsFormMain = Ui(Function()
                                               Dim f As New fclsFormMain
                                               f.Show()
                                               Return f
                                           End Function)
        Try
            Assert.Equal({"Protocol: Serial", "Unit ID: 12", "COM Port: /dev/ttyS7", "True", "True", "False"}, Ui(Function() {nextStart.stsProtocol.Text, nextStart.stsDetails.Text, nextStart.mnuCOM.Text, nextStart.mnuProto_Serial.Checked.ToString, nextStart.mnu4Pin.Checked.ToString, nextStart.mnuRJ45.Checked.ToString}))
            Ui(Sub() Form.mnuProto_Ethernet.PerformClick())
            Assert.Contains("Protocol=Ethernet", File.ReadAllText(App.IniFile))
        Finally
            Ui(Sub() nextStart.Close())
        End Try
    End Sub

End Class
