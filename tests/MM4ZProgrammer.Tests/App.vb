Imports System.IO
Imports System.Threading
Imports MM4ZProgrammer

''' <summary>
''' Starts the program once for all tests, as My.MyApplication starts it, on a thread of its own,
''' and runs the tests' steps on that thread. Dialogs that a step opens are answered from here.
''' </summary>
Public Module App
    Public ReadOnly IniFile As String = Path.Combine(Path.GetDirectoryName(GetType(fclsFormMain).Assembly.Location), "MM4ZProgrammer.ini")
    Public Form As fclsFormMain
    ''' <summary>What the window showed once it had started: title, protocol, port type, unit ID.</summary>
    Public StartState As String()

    ''' <summary>
    ''' The settings the program starts with: those that WriteINI stores, the search pointed at
    ''' loopback.
    ''' </summary>
    Public Sub WriteSettings(ByVal strProtocol As String)
        File.WriteAllLines(IniFile, {"Protocol=" & strProtocol, "LineType=RJ45", "UnitID=7", "Port=", "SearchAddress=127.255.255.255"})
    End Sub

    Private UiThread As Thread

    Public Sub Start()
        If Form IsNot Nothing Then Return
        Dim started As New ManualResetEvent(False)
        WriteSettings("Serial")
        UiThread = New Thread(Sub()
                                 Dim onIdle As EventHandler = Nothing
                                 onIdle = Sub()
                                              RemoveHandler Application.Idle, onIdle
                                              Form = Application.OpenForms.OfType(Of fclsFormMain)().First()
                                              StartState = {Form.Text, Form.stsProtocol.Text, Form.mnuProto_Serial.Checked.ToString, Form.mnuRJ45.Checked.ToString, Form.stsDetails.Text, Form.gstrSearchAddress}
                                              started.Set()
                                          End Sub
                                 AddHandler Application.Idle, onIdle
                                 Dim app As New MM4ZProgrammer.My.MyApplication()
                                 app.Run(New String() {})
                             End Sub)
        UiThread.SetApartmentState(ApartmentState.STA)
        UiThread.IsBackground = True
        UiThread.Start()
        If Not started.WaitOne(60000) Then Throw New TimeoutException("the program did not start")
    End Sub

    ''' <summary>Runs a step on the program's thread, and fails when it does not end in time.</summary>
    Public Sub Ui(ByVal action As Action)
        Ui(Function()
               action()
               Return True
           End Function)
    End Sub

    Public Function Ui(Of T)(ByVal action As Func(Of T)) As T
        Start()
        Dim result As IAsyncResult = Form.BeginInvoke(action)
        If Not result.AsyncWaitHandle.WaitOne(60000) Then Throw New TimeoutException("the step did not end")
        Return CType(Form.EndInvoke(result), T)
    End Function

    ''' <summary>
    ''' Runs a step on the program's thread and answers the dialogs it opens, one answer each in
    ''' turn: a button's text, after a text to type and "|". Returns the dialogs' titles and messages.
    ''' </summary>
    Public Function Answering(ByVal action As Action, ByVal ParamArray answers() As String) As List(Of String)
        Start()
        Dim seen As New List(Of String)
        Dim result As IAsyncResult = Form.BeginInvoke(action)
        Dim deadline As Date = Now.AddSeconds(60)
        Do Until result.IsCompleted
            Thread.Sleep(50)
            Ui(Sub()
                            Dim dialog As Form = Application.OpenForms.Cast(Of Form)().LastOrDefault(Function(f) f IsNot Form AndAlso f.Visible AndAlso f.Modal)
                            If dialog Is Nothing Then Return
                            ' A message box draws its text itself: Mono keeps it in msgbox_text.
                            Dim message As Reflection.FieldInfo = dialog.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                            seen.Add(dialog.Text & ": " & If(message Is Nothing, "", CStr(message.GetValue(dialog))))
                            Answer(dialog, If(seen.Count <= answers.Length, answers(seen.Count - 1), "OK"))
                        End Sub)
            If Now > deadline Then Throw New TimeoutException("the step did not end")
        Loop
        Form.EndInvoke(result)
        Return seen
    End Function

    Private Sub Answer(ByVal dialog As Form, ByVal answer As String)
        Dim controls As List(Of Control) = AllControls(dialog)
        If answer.Contains("|") Then
            ' "TEXT|BUTTON": the text goes where the dialog takes it, the file name box of a file
            ' dialog (its second combo box) or an input box's text box.
            Dim input As Control = If(controls.OfType(Of ComboBox)().Count() >= 2, controls.OfType(Of ComboBox)().ElementAt(1), controls.OfType(Of TextBox)().First())
            input.Text = answer.Substring(0, answer.IndexOf("|"))
            answer = answer.Substring(answer.IndexOf("|") + 1)
        End If
        Dim button As Button = controls.OfType(Of Button)().FirstOrDefault(Function(b) b.Text = answer)
        If button Is Nothing Then Throw New InvalidOperationException("no " & answer & " on " & dialog.Text & ": " & String.Join(" ", controls.Select(Function(c) c.Text)))
        button.PerformClick()
    End Sub

    Public Function AllControls(ByVal parent As Control) As List(Of Control)
        Dim result As New List(Of Control)
        For Each child As Control In parent.Controls
            result.Add(child)
            result.AddRange(AllControls(child))
        Next
        Return result
    End Function
End Module

''' <summary>
''' All tests share the one program, which ends with the last of them: the dialogs that it left
''' behind are finalized while it still runs, then its window closes as a user closes it.
''' </summary>
<CollectionDefinition("Program")>
Public Class ProgramCollection
    Implements ICollectionFixture(Of ProgramEnd)
End Class

Public Class ProgramEnd
    Implements IDisposable

    Public Sub Dispose() Implements IDisposable.Dispose
        If App.Form Is Nothing Then Return
        GC.Collect()
        GC.WaitForPendingFinalizers()
        App.Ui(Sub() App.Form.Close())
    End Sub
End Class
