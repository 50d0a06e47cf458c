Imports System.IO
Imports MM4ZProgrammer

''' <summary>
''' The jobs that need no module: File > Open, Save and Print, and Export Log, on files made here,
''' each through the program's menus and dialogs.
''' </summary>
<Collection("Program")>
Public Class FileTests
    Implements IDisposable

    ''' <summary>
    ''' Every test in this class shares this fixed subfolder of the system temp folder. Dispose
    ''' empties it after each test but leaves the folder in place.
    ''' </summary>
    Private Shared ReadOnly Folder As String = Path.Combine(Path.GetTempPath(), "mm4z-tests")

    ''' <summary>
    ''' Each test starts on TabPage2 with the Serial protocol chosen. The one program is shared with
    ''' ModuleTests, whose constructor switches it to Ethernet, so each class sets its own protocol
    ''' rather than relying on what the last test left.
    ''' </summary>
    Public Sub New()
        ' CreateDirectory does nothing when the folder already exists, so this can run before
        ' every test.
        Directory.CreateDirectory(Folder)
        Ui(Sub()
               Form.TabControl1.SelectedTab = Form.TabPage2
               Form.mnuProto_Serial.PerformClick()
           End Sub)
    End Sub

    ''' <summary>
    ''' Runs after each test, so a file made by one test is never found by the next, for example a
    ''' log.txt that ExportLog and OpenRefuses both write.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        ' The folder stays: the file dialogs start in it next time.
        For Each strFile As String In Directory.GetFiles(Folder)
            File.Delete(strFile)
        Next
    End Sub

    ''' <summary>
    ''' One 16-byte event record as 32 hex digits: event code, time (s m h d M y), change count,
    ''' inputs/outputs, then four data bytes.
    ''' </summary>
    Public Shared Function Record(ByVal intCode As Integer, ByVal strData As String, Optional ByVal strTime As String = "302010150624") As String
        ' Record(4, "020C0000") gives "0004" & "302010150624" & "0C40" & "1234" & "020C0000",
        ' which is 4 + 12 + 4 + 4 + 8 = 32 hex digits. The default time reads back as 06/15/2024
        ' 10:20:30, and "1234" reads back as "12 / 34".
        Return intCode.ToString("X4") & strTime & "0C40" & "1234" & strData
    End Function

    ''' <summary>An .Iprg file as SaveAll writes it, with the zone line and event records given.</summary>
    Private Function IprgFile(ByVal strName As String, ByVal strZones As String, ByVal strEvents As String) As String
        Dim strFile As String = Path.Combine(Folder, strName)
        ' Every line is written inside double quotes: the title, the version, the zone line, then
        ' the event line.
        File.WriteAllLines(strFile, {"""MM4Z Module Programmer""", """Version Number: 1.0.0""", """" & strZones & """", """" & strEvents & """"})
        Return strFile
    End Function

    ''' <summary>
    ''' Zone 1: bin 1 index -5, bin value 12, active and reversed; bin 2 index 7, bin value 3,
    ''' active, normal. Zone 2: bin 1 index 9, bin value 2. Then a block of eight records (the
    ''' log's last record is read last), and a last block that is not read.
    ''' </summary>
    Private Function SampleFile() As String
        ' Each zone is 128 hex digits, which is 16 bins of 8 digits, padded with zeros. Zones 3
        ' and 4 are all zeros, so the line is 512 digits. Because there are 16 rows per zone list,
        ' zone 2 starts at index 16 of Zones().
        Dim strZones As String = ("E0000C05" & "40000307").PadRight(128, "0"c) & "00000209".PadRight(128, "0"c) & New String("0"c, 256)
        ' Three Record calls and two 8012 records make 5 × 32 = 160 digits. The 96 F digits, three
        ' records' worth, fill the block to 256 digits, or eight records. The 256 F digits after
        ' that form the block that is not read.
        Dim strEvents As String = Record(4, "020C0000") & Record(1, "0112C000") & Record(7, "01050000") &
            "8012" & "0106" & "2C2DB0B2A0B10021" & "00000000" & "8012" & "0105" & "2A2BB4B6B5B70010" & "00000000" &
            New String("F"c, 96) & New String("F"c, 256)
        Return IprgFile("sample.Iprg", strZones, strEvents)
    End Function

    Private Function Zones() As String()
        ' Reads the four zone lists in order on the program's thread, and turns each row into its
        ' subitems joined with commas.
        Return Ui(Function() {Form.lstZone1, Form.lstZone2, Form.lstZone3, Form.lstZone4}.SelectMany(Function(l) l.Items.Cast(Of ListViewItem)()).Select(Function(i) String.Join(",", i.SubItems.Cast(Of ListViewItem.ListViewSubItem)().Select(Function(s) s.Text))).ToArray())
    End Function

    Private Function EventRows() As String()
        ' Turns each event row into its subitems joined with "|". The list shows the file's last
        ' record first.
        Return Ui(Function() Form.lstEventLog.Items.Cast(Of ListViewItem)().Select(Function(i) String.Join("|", i.SubItems.Cast(Of ListViewItem.ListViewSubItem)().Select(Function(s) s.Text))).ToArray())
    End Function

    Private Sub Open(ByVal strFile As String, ByVal ParamArray messages() As String)
        ' The first dialog is the file dialog, given the path and Open. Every expected message box
        ' after it is answered OK.
        Dim dialogs As List(Of String) = Answering(Sub() Form.mnuOpen.PerformClick(), {strFile & "|Open"}.Concat(messages.Select(Function(m) "OK")).ToArray())
        ' Only the file dialog and the named messages may appear. Dialog 0 is the file dialog, so
        ' message i is looked for in dialog i + 1.
        Assert.Equal(1 + messages.Length, dialogs.Count)
        For intMessage As Integer = 0 To messages.Length - 1
            Assert.Contains(messages(intMessage), dialogs(intMessage + 1))
        Next
    End Sub

    <Fact>
    Public Sub OpenBringsBackTheZonesAndTheEventLog()
        Open(SampleFile())
        Dim strZones() As String = Zones()
        ' The bin index -5 shows as "-05", and an unused third bin shows as empty columns.
        Assert.Equal({"1,-05,12,Reverse", "2,07,03,Normal", "3,,,"}, strZones.Take(3))
        Assert.Equal({"1,09,02", "2,,"}, strZones.Skip(16).Take(2))
        Dim rows() As String = EventRows()
        ' Eight records are read but only five rows appear, because the three all-F records give
        ' no row.
        Assert.Equal(5, rows.Length)
        ' Row 0 is the file's last record, the second 8012. It shows the time of Record(7, ...),
        ' 10:20:30 on 06/15/2024, since 8012 records take their time from the record before them.
        Assert.Equal("8012|Collect Data|06/15/2024 10:20:30|Zone 01 Sensor ID 05 Sensitivity 2A/2B Baseline B4/B6 Analog B5/B7 Count 0010||801201052A2BB4B6B5B7001000000000|", rows(0))
        ' Row 4 is the file's first record, Record(4, "020C0000"). Data byte 02 is the zone and 0C
        ' is sensor ID 12.
        Assert.StartsWith("0004|Count Up From Zero|06/15/2024 10:20:30|Zone 02   Sensor ID 12|12 / 34|", rows(4))
    End Sub

    <Fact>
    Public Sub OpenRefusesOtherFilesAndDamagedOnes()
        Dim strText As String = Path.Combine(Folder, "log.txt")
        File.WriteAllText(strText, "")
        ' An empty .txt file brings two messages: first the unsupported type, then the failed
        ' open.
        Open(strText, "File type not supported", "File could not be opened")
        ' A zone line of only 8 digits, with an empty event line, cannot be read.
        Open(IprgFile("short.Iprg", "E0000C05", ""), "File could not be opened")
        Dim strFile As String = Path.Combine(Folder, "header.Iprg")
        ' A file with only the title line cannot be opened either.
        File.WriteAllLines(strFile, {"""MM4Z Module Programmer"""})
        Open(strFile, "File could not be opened")
    End Sub

    <Fact>
    Public Sub SaveWritesAFileThatOpensToTheSameZonesAndEvents()
        Open(SampleFile())
        Dim strZones() As String = Zones()
        Dim rows() As String = EventRows()
        Dim strSaved As String = Path.Combine(Folder, "saved.Iprg")
        ' Saving shows only the save dialog, given the path and Save.
        Assert.Single(Answering(Sub() Form.mnuSave.PerformClick(), strSaved & "|Save"))
        Ui(Sub()
               ' Clears the zones and events, so that the reopen alone must bring them back.
               ' Without this step the comparison could pass on what the first Open left behind.
               Form.FillZones()
               Form.lstEventLog.Items.Clear()
           End Sub)
        Open(strSaved)
        Assert.Equal(strZones, Zones())
        Assert.Equal(rows, EventRows())
    End Sub

    <Fact>
    Public Sub ExportLogWritesEveryEventRow()
        Open(SampleFile())
        Dim rows() As String = EventRows()
        Dim strText As String = Path.Combine(Folder, "log.txt")
        Dim strCsv As String = Path.Combine(Folder, "log.csv")
        Dim strExcel As String = Path.Combine(Folder, "log.xls")
        ' Each of the three exports asks for a file name in a save dialog.
        Answering(Sub() Form.tsdd_toText.PerformClick(), strText & "|Save")
        Answering(Sub() Form.tsdd_toCSVFile.PerformClick(), strCsv & "|Save")
        Answering(Sub() Form.tsdd_toExcel.PerformClick(), strExcel & "|Save")
        ' The CSV and Excel headers share this spelling. The text header spells "Description" and
        ' names its last two columns differently.
        Dim strHeader As String = "Event ID|Event Discription|Date/Time|Additional Information|Inputs/Outputs"
        ' Once tabs are read as "|", the text file's rows equal the list's rows exactly.
        Assert.Equal({"Event ID|Event Description|Date/Time|Additional Information|Inputs/Outputs|EventString|IP Address"}.Concat(rows), File.ReadAllLines(strText).Select(Function(l) l.Replace(vbTab, "|")))
        ' Each CSV row carries one more empty field at its end.
        Assert.Equal({strHeader}.Concat(rows.Select(Function(r) r & "|")), File.ReadAllLines(strCsv).Select(Function(l) l.Replace(",", "|")))
        Assert.Equal({strHeader & "|Event String|IP Address"}.Concat(rows), File.ReadAllLines(strExcel).Select(Function(l) l.Replace(vbTab, "|")))
        ' A field with a comma in it is quoted.
        Ui(Sub() Form.FillEventLog(Record(15, "04050000"), 1, True, False))
        ' A new file name, so the last line read is the row just added by FillEventLog.
        strCsv = Path.Combine(Folder, "input.csv")
        Answering(Sub() Form.tsdd_toCSVFile.PerformClick(), strCsv & "|Save")
        ' Record(15, "04050000") comes back whole as the event string, beginning "000F". Its
        ' information field contains a comma, so it is enclosed in double quotes.
        Assert.Equal("000F,Input Change State,06/15/2024 10:20:30,""Input  TB1-3, Current State High"",12 / 34,000F3020101506240C40123404050000,,", File.ReadAllLines(strCsv).Last())
    End Sub

    <Fact>
    Public Sub PrintPrintsTheEventLogOnThePrinter()
        Open(SampleFile())
        ' 100 more events, 0163 down to 0100, take the log onto a second page.
        Ui(Sub() Form.FillEventLog(String.Concat(Enumerable.Range(&H100, 100).Select(Function(i) Record(i, "00000000"))), 100, True, False))
        ' The printout is looked for in a PDF folder under the user's personal folder. Files
        ' already there are noted, so that only a new one counts.
        Dim strPDF As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.Personal), "PDF")
        Dim before() As String = If(Directory.Exists(strPDF), Directory.GetFiles(strPDF), {})
        ' Print opens frmPrint, and the main window stays disabled until printing is done.
        Ui(Sub() Form.mnuPrint.PerformClick())
        Assert.False(Ui(Function() Form.Enabled))
        Assert.Single(Answering(Sub()
                                    ' With the event-log box checked, Print brings one dialog,
                                    ' answered OK, and then the main window is enabled again.
                                    Global.MM4ZProgrammer.My.MyProject.Forms.frmPrint.chkErrorLog.Checked = True
                                    Global.MM4ZProgrammer.My.MyProject.Forms.frmPrint.btnPrint.PerformClick()
                                End Sub, "OK"))
        Assert.True(Ui(Function() Form.Enabled))
        ' After the event log has been printed, gblPrintSelect holds 8192.
        Assert.Equal(8192, Ui(Function() Form.gblPrintSelect))
        Dim strPrinted As String = Nothing
        Dim deadline As Date = Now.AddSeconds(60)
        ' Polls every 250 ms, for up to 60 s, for a file that was not in the folder before.
        Do While strPrinted Is Nothing And Now < deadline
            Threading.Thread.Sleep(250)
            If Directory.Exists(strPDF) Then strPrinted = Directory.GetFiles(strPDF).Except(before).FirstOrDefault()
        Loop
        Assert.NotNull(strPrinted)
        ' Waits one second more before reading, so that the file is not read while it is still
        ' being written.
        Threading.Thread.Sleep(1000)
        ' Given "-", pdftotext writes the text to standard output, which is read here.
        Dim text As Process = Process.Start(New ProcessStartInfo("pdftotext", """" & strPrinted & """ -") With {.UseShellExecute = False, .RedirectStandardOutput = True})
        Dim strText As String = text.StandardOutput.ReadToEnd()
        Assert.Contains("MM4Z ProgrammerVersion", strText)
        ' The sample's five rows come first, newest first, and are followed by the added records
        ' from 0163 down. The first 8012 here is the file's last record.
        Assert.Contains("8012" & vbLf & "8012" & vbLf & "0007" & vbLf & "0001" & vbLf & "0004" & vbLf & "0163", strText)
        Assert.Contains("0101" & vbLf & "0100", strText)
        ' pdftotext ends each page with a form feed, so two form feeds mean 5 + 100 rows filled
        ' two pages.
        Assert.Equal(2, strText.Count(Function(c) c = ChrW(12)))
    End Sub

    <Fact>
    Public Sub FillEventLogDecodesEachKindOfRecord()
        ' Records are decoded from the last one to the first: the zone fault (first) comes after
        ' the two sample rows before it, and gives them its time.
        Dim strRecords() As String = {
            Record(7, "01050000", "000010160624"),
            "8012" & "0105" & "2A2BB4B6B5B70010" & "00000000",
            "8012" & "0106" & "2C2DB0B2A0B10021" & "00000000",
            Record(21, "02060000"),
            Record(1, "0112A000"),
            Record(1, "FF000000"),
            Record(8, "01050190"),
            Record(9, "00000000", "000000000000").Substring(0, 20) & "453012251224",
            Record(15, "04050000"),
            Record(16, "01058100"),
            Record(16, "0105C000"),
            Record(&H77, "00000000"),
            "0000" & "102030150624" & "112233160624" & "0000"}
        Dim rows() As String = Ui(Function()
                                      Form.lstEventLog.Items.Clear()
                                      Form.FillEventLog(String.Join("", strRecords), strRecords.Length, True, False)
                                      ' Reverse puts the rows back in record order, so that row i
                                      ' lines up with strRecords(i).
                                      Return Form.lstEventLog.Items.Cast(Of ListViewItem)().Select(Function(i) i.SubItems(1).Text & "|" & i.SubItems(2).Text & "|" & i.SubItems(3).Text).Reverse().ToArray()
                                  End Function)
        ' Take Record(9, ...): it keeps "0009" and a zero time, and is then followed by
        ' "453012251224". That reads as 45 s, 30 m, 12 h, 25 d, 12 M, 24 y and shows as 12/25/2024
        ' 12:30:45, while the record's own time shows as 00/00/2000 00:00:00.
        Assert.Equal({
            "Zone Fault (unresponsive sensor)|06/16/2024 10:00:00|Zone 01   Sensor ID 05",
            "Collect Data|06/16/2024 10:00:00|Zone 01 Sensor ID 05 Sensitivity 2A/2B Baseline B4/B6 Analog B5/B7 Count 0010",
            "Collect Data|06/16/2024 10:00:00|Zone 01 Sensor ID 06 Sensitivity 2C/2D Baseline B0/B2 Analog A0/B1 Count 0021",
            "Count Up To Zero|06/15/2024 10:20:30|Zone 02   Sensor ID 06",
            "Power Up|06/15/2024 10:20:30|Firmware Version: 1.18   Wheel Compensation = Enabled (only -1 count compensation)   Allow Reset After Fault = Disabled",
            "Power Up|06/15/2024 10:20:30|",
            "Wheel Compensation|06/15/2024 10:20:30|Zone 01   Sensor ID 05 Programmed Time: 2 sec.",
            "Date/Time Change|00/00/2000 00:00:00|Date/Time Changed To 12/25/2024 12:30:45",
            "Input Change State|06/15/2024 10:20:30|Input  TB1-3, Current State High",
            "Baseline Error|06/15/2024 10:20:30|Zone 01   Sensor ID 05 Sensor Not Responding",
            "Baseline Error|06/15/2024 10:20:30|Zone 01   Sensor ID 05   Coil #1 Sensitivity  Coil #2 Sensitivity",
            "Undefined Event|06/15/2024 10:20:30|Event String: " & strRecords(11),
            "PC/Module Date/Time||PC Date/Time: 10:20:30 15/06/24 Module Date/Time: 11:22:33 16/06/24"}, rows)
    End Sub

End Class
