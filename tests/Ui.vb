Imports System.Collections.Concurrent
Imports System.Threading
Imports PopCluster

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

'Runs every test on one thread with the program's forms, and answers its modal dialogs as a user would
Public Module Ui
    Private ReadOnly Work As New BlockingCollection(Of Action)
    Private UiThread As Thread
    Private WithEvents Ticker As System.Windows.Forms.Timer
    Private ReadOnly Answers As New Queue(Of Action(Of Form))
    Private Answered As Form
    Private Top As Form, Since As Date 'the topmost dialog and since when it is on top
    Private ReadOnly Stray As New List(Of String) 'dialogs closed because they stayed without an answer
    Public ReadOnly Messages As New List(Of String) 'texts of the message boxes shown
    Public Root As String 'a fresh folder for each test's files
    Private Held As ManualResetEventSlim, HeldBy As String 'the last test that the UI thread did not finish, and its name

    'The program's default form instances on the UI thread
    Friend ReadOnly Property Forms As PopCluster.My.MyProject.MyForms
        Get
            Return PopCluster.My.MyProject.Forms
        End Get
    End Property

    'Runs body on the UI thread with Form1 shown and no project open; dialogs are answered in order
    Public Sub Run(ByVal body As Action(Of Form1))
        If UiThread Is Nothing Then
            UiThread = New Thread(Sub()
                                      Ticker = New System.Windows.Forms.Timer With {.Interval = 50, .Enabled = True}
                                      For Each a In Work.GetConsumingEnumerable() : a() : Next
                                  End Sub)
            UiThread.SetApartmentState(ApartmentState.STA)
            UiThread.IsBackground = True
            UiThread.Start()
        End If
        If Held IsNot Nothing AndAlso Not Held.IsSet Then Throw New TimeoutException("The UI thread is still held by the test " & HeldBy)
        Dim Failure As Exception = Nothing, Done As New ManualResetEventSlim()
        Work.Add(Sub()
                     Try
                         Answers.Clear() : Messages.Clear() : Stray.Clear()
                         Root = Path.Combine(Path.GetTempPath(), "popcluster-test-" & Guid.NewGuid.ToString("N"))
                         Directory.CreateDirectory(Root)
                         For Each f In Application.OpenForms.Cast(Of Form).ToList()
                             If f IsNot Forms.Form1 Then f.Close()
                         Next
                         Dim Main = Forms.Form1
                         Main.Show()
                         Main.CloseProject()
                         body(Main)
                         Assert.True(Answers.Count = 0, Answers.Count & " dialog answers were not used")
                     Catch ex As Exception
                         Failure = ex
                     Finally
                         If Stray.Count > 0 Then Failure = New Exception("Dialogs closed without an answer: " & String.Join("; ", Stray), Failure)
                         Done.Set()
                     End Try
                 End Sub)
        If Not Done.Wait(120000) Then
            Held = Done : HeldBy = New StackFrame(1).GetMethod().Name
            Throw New TimeoutException("The UI thread did not finish the test")
        End If
        If Failure IsNot Nothing Then Throw New Exception(Failure.Message, Failure)
    End Sub

    'Queues answers for the next modal dialogs, first in first out
    Public Sub Answer(ByVal ParamArray actions() As Action(Of Form))
        For Each a In actions : Answers.Enqueue(a) : Next
    End Sub

    'Answers the topmost dialog; one left on top for 20 s is closed and named in the test's failure, so that the next tests still run
    Private Sub Ticker_Tick(sender As Object, e As EventArgs) Handles Ticker.Tick
        Dim Dialog = Application.OpenForms.Cast(Of Form).LastOrDefault(Function(f) f.Modal AndAlso f.Visible)
        If Dialog IsNot Top Then Top = Dialog : Since = Now
        If Dialog Is Nothing Then Exit Sub
        If Dialog IsNot Answered AndAlso Answers.Count > 0 Then
            Answered = Dialog
            Answers.Dequeue()(Dialog)
        ElseIf Now > Since.AddSeconds(20) Then
            Dim Text = Dialog.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
            Stray.Add(Dialog.Text & If(Text Is Nothing, "", ": " & CStr(Text.GetValue(Dialog))))
            Top = Nothing
            Dialog.Close()
        End If
    End Sub

    Private Function AllControls(ByVal c As Control) As IEnumerable(Of Control)
        Return c.Controls.Cast(Of Control).SelectMany(Function(x) {x}.Concat(AllControls(x)))
    End Function

    Private Sub Click(ByVal f As Form, ByVal caption As String)
        Dim b = AllControls(f).OfType(Of Button).First(Function(x) x.Text.Replace("&", "") = caption)
        b.PerformClick()
    End Sub

    'A message box: its text is kept in Messages, then the button is pressed
    Public Function Ok(Optional ByVal button As String = "OK") As Action(Of Form)
        Return Sub(f)
                   Messages.Add(CStr(f.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(f)))
                   Click(f, button)
               End Sub
    End Function

    'An input box: types the text and presses OK (Nothing presses Cancel)
    Public Function Type(ByVal text As String) As Action(Of Form)
        Return Sub(f)
                   If text Is Nothing Then Click(f, "Cancel") : Exit Sub
                   AllControls(f).OfType(Of TextBox).First().Text = text
                   Click(f, "OK")
               End Sub
    End Function

    'A file chooser: types the full path and presses Open, or the button given (Nothing presses Cancel)
    Public Function Pick(ByVal fileName As String, Optional ByVal button As String = "Open") As Action(Of Form)
        Return Sub(f)
                   If fileName Is Nothing Then Click(f, "Cancel") : Exit Sub
                   AllControls(f).First(Function(c) c.GetType() Is GetType(ComboBox) AndAlso CType(c, ComboBox).DropDownStyle = ComboBoxStyle.DropDown).Text = fileName
                   Click(f, button)
               End Sub
    End Function

    'Form6: random colours, then OK
    Public Function Colors() As Action(Of Form)
        Return Sub(f)
                   Click(f, "Randomize")
                   Click(f, "OK")
               End Sub
    End Function

    'Writes a test file under Root and returns its full path
    Public Function MakeFile(ByVal name As String, ByVal ParamArray lines() As String) As String
        Dim FileName = Path.Combine(Root, name)
        Directory.CreateDirectory(Path.GetDirectoryName(FileName))
        File.WriteAllLines(FileName, lines)
        Return FileName
    End Function
End Module
