Imports System.Data.OleDb
Imports System.IO
Imports System.Reflection

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Each test starts on a fresh quiz4.mdb beside quiz4.exe, made from the shipped schema, and drives
''' the program's windows as a user does: what the user does next is queued, and a Windows Forms
''' timer does it once its window is the newest one open, recording what each message box said.
''' </summary>
Public MustInherit Class ProgramTest
    Implements IDisposable

    Protected ReadOnly Folder As String = Path.GetDirectoryName(GetType(Main).Assembly.Location)
    Protected ReadOnly Messages As New List(Of String)
    ' Question text, and the picture shown with it, as each question came up in a quiz.
    ''' <summary>Each question asked, in order, and whether a picture was shown with it.</summary>
    Protected ReadOnly Pictures As New Dictionary(Of String, Boolean)
    ''' <summary>Run once each question is recorded, before it is answered.</summary>
    Protected EachQuestion As Action
    Private ReadOnly Steps As New Queue(Of KeyValuePair(Of Func(Of Form, Boolean), Action(Of Form)))
    Private WithEvents Clock As New Timer With {.Interval = 50}
    Private Busy As Boolean
    Private Failure As String
    Private Deadline As DateTime

    Protected Sub New()
        Data_Path = Path.Combine(Folder, "quiz4.mdb")
        File.Delete(Data_Path)
        Execute(File.ReadAllText(Path.Combine(Folder, "quiz4.sql")))
        PC_Mode = 0
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Clock.Stop()
        For Each window In Application.OpenForms.Cast(Of Form).Reverse().ToArray()
            If Not TypeOf window Is Main Then window.Close()
        Next
        ' Forms left undisposed are finalized here, as they would be in the running program.
        GC.Collect()
        GC.WaitForPendingFinalizers()
        Global.quiz4.My.MyProject.Forms.Main = Nothing
    End Sub

    ''' <summary>The main window as the program shows it; registered stands behind the licence check.</summary>
    Protected Function ShowMain(Optional registered As Boolean = False) As Main
        Dim window = Global.quiz4.My.MyProject.Forms.Main
        window.Show()
        If registered Then
            PC_Mode = 1
            window.Button_Add.Enabled = True
            window.Button_Regist.Enabled = False
        End If
        Return window
    End Function

    ''' <summary>The editor over the main window, with the given title chosen (0: none).</summary>
    Protected Function ShowEditor(Optional title As Integer = 0) As edit
        Dim editor As New edit
        editor.Show()
        If title > 0 Then editor.Combo_Question_Title.SelectedIndex = title
        Return editor
    End Function

    ''' <summary>新規追加 in the editor: the title is typed and confirmed.</summary>
    Protected Sub AddTitle(editor As edit, title As String)
        Type(title)
        Reply("Yes")
        Reply("OK")
        Run(Sub() editor.Button_Add_Title.PerformClick())
    End Sub

    ' Plays the quiz of title 1 from the main window; pick "R" answers all right, "W" all wrong.
    Protected Sub Play(registered As Boolean, pick As String, ParamArray afterwards() As Action)
        Dim window = ShowMain(registered)
        window.Combo_Question_Title.SelectedIndex = 1
        Reply("Yes")
        AnswerAll(pick)
        Reply("OK")
        For Each action In afterwards
            action()
        Next
        Run(Sub() window.Button_Start.PerformClick())
    End Sub

    Protected Sub Execute(sql As String, ParamArray values() As Object)
        connect_db()
        Dim command As New OleDbCommand(sql, cn)
        For Each value In values
            command.Parameters.AddWithValue("?", value)
        Next
        command.ExecuteNonQuery()
        disconnect_db()
    End Sub

    ''' <summary>The rows of a query, each as the named columns' values joined with "|".</summary>
    Protected Function Rows(sql As String, ParamArray columns() As String) As List(Of String)
        Dim found As New List(Of String)
        connect_db()
        Dim reader = New OleDbCommand(sql, cn).ExecuteReader()
        While reader.Read()
            found.Add(String.Join("|", columns.Select(Function(c) reader(c).ToString())))
        End While
        disconnect_db()
        Return found
    End Function

    ''' <summary>Questions "Q1"… whose right answer is "R1"…, the wrong ones "W1"…, "X1"…, "Y1"….</summary>
    Protected Sub AddQuiz(title As Integer, count As Integer)
        Execute("insert into Question_List values (?, ?)", title, "Quiz" & title)
        For n = 1 To count
            Execute("insert into Question values (?, ?, ?, ?, ?, ?, ?, NULL)", title, n, "Q" & n, "R" & n, "W" & n, "X" & n, "Y" & n)
        Next
    End Sub

    Protected Sub SeedRanking(title As Integer, ParamArray points() As Integer)
        For id = 1 To 10
            Execute("insert into Ranking values (?, ?, ?, ?, ?)", title, id, "P" & id, 1, points(id - 1))
        Next
    End Sub

    Protected Function Ranking(title As Integer) As List(Of String)
        Return Rows("select * from Ranking where QUESTION_TITLE_NO=" & title & " order by ID", "ID", "PLAYER", "CORRECT_COUNT", "TOTAL_POINT")
    End Function

    Private Sub Expect(matches As Func(Of Form, Boolean), act As Action(Of Form))
        Steps.Enqueue(New KeyValuePair(Of Func(Of Form, Boolean), Action(Of Form))(matches, act))
    End Sub

    ''' <summary>A message box: its text is recorded and the named button clicked.</summary>
    Protected Sub Reply(button As String)
        Expect(Function(f) f.GetType().Name = "MessageBoxForm",
               Sub(f)
                   Messages.Add(CStr(f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f)))
                   f.Controls.OfType(Of Button).First(Function(b) b.Text = button).PerformClick()
               End Sub)
    End Sub

    ''' <summary>An input box: the text is typed and OK clicked; Nothing clicks Cancel.</summary>
    Protected Sub Type(text As String)
        Expect(Function(f) f.GetType() Is GetType(Form) AndAlso f.Controls.OfType(Of TextBox).Any(),
               Sub(f)
                   f.Controls.OfType(Of TextBox).First().Text = text
                   f.Controls.OfType(Of Button).First(Function(b) b.Text = If(text Is Nothing, "Cancel", "OK")).PerformClick()
               End Sub)
    End Sub

    Protected Sub OnWindow(Of T As Form)(act As Action(Of T))
        Expect(Function(f) TypeOf f Is T, Sub(f) act(DirectCast(f, T)))
    End Sub

    ''' <summary>The file dialog: the file's full path is typed as its name and Open clicked.</summary>
    Protected Sub ChooseFile(fileName As String)
        Expect(Function(f) f.GetType().Name = "DialogForm",
               Sub(f)
                   f.Controls.OfType(Of ComboBox).First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown AndAlso Not c.GetType().Name.StartsWith("Dir")).Text = fileName
                   f.Controls.OfType(Of Button).First(Function(b) b.Text = "Open").PerformClick()
               End Sub)
    End Sub

    ''' <summary>Ten questions, each answered once its four answers show: the one starting with pick.</summary>
    Protected Sub AnswerAll(pick As String)
        Dim answered = ""
        For n = 1 To 10
            Expect(Function(f) TypeOf f Is question AndAlso Not {"", answered}.Contains(Shown(DirectCast(f, question))),
                   Sub(f)
                       Dim quiz = DirectCast(f, question)
                       answered = Shown(quiz)
                       Pictures(quiz.Label_Question.Text) = quiz.PictureBox1.Image IsNot Nothing
                       EachQuestion?.Invoke()
                       Click(quiz.Controls.OfType(Of Label).First(Function(l) l.Name.StartsWith("Label_Answer") AndAlso l.Text.StartsWith(pick)))
                   End Sub)
        Next
    End Sub

    ' The question number once all four answers are shown, else "".
    Private Shared Function Shown(quiz As question) As String
        Dim answers = {quiz.Label_Answer1, quiz.Label_Answer2, quiz.Label_Answer3, quiz.Label_Answer4}
        Return If(answers.All(Function(l) l.Text <> ""), quiz.Label_Question_No.Text, "")
    End Function

    Protected Shared Sub Click(control As Control)
        GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(control, {EventArgs.Empty})
    End Sub

    Protected Shared Sub DoubleClick(control As Control)
        GetType(Control).GetMethod("OnDoubleClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(control, {EventArgs.Empty})
    End Sub

    Protected Shared Sub WaitFor(condition As Func(Of Boolean))
        Dim giveUp = DateTime.Now.AddSeconds(10)
        While Not condition() AndAlso DateTime.Now < giveUp
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        End While
        Assert.True(condition())
    End Sub

    ''' <summary>Runs what the user started, then checks that every queued step was taken.</summary>
    Protected Sub Run(start As Action)
        Deadline = DateTime.Now.AddSeconds(30)
        Clock.Start()
        start()
        While (Steps.Count > 0 OrElse Busy) AndAlso Failure Is Nothing
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        End While
        Clock.Stop()
        If Failure IsNot Nothing Then Throw New Xunit.Sdk.XunitException(Failure)
    End Sub

    ' A step is done outside the tick, since Mono fires no tick while a tick runs, nor ever again
    ' after one has thrown. After a failure every window over the main one is closed, newest first.
    Private Sub Clock_Tick(sender As Object, e As EventArgs) Handles Clock.Tick
        If Failure Is Nothing AndAlso DateTime.Now > Deadline Then Failure = Steps.Count & " steps left; messages: " & String.Join(" / ", Messages)
        If Failure IsNot Nothing Then
            Dim window = Application.OpenForms.Cast(Of Form).LastOrDefault(Function(f) f.Visible AndAlso Not TypeOf f Is Main)
            If window Is Nothing Then Return
            Dim buttons = window.Controls.OfType(Of Button)()
            If buttons.Any() Then buttons.Last().PerformClick() Else window.Close()
            Return
        End If
        If Steps.Count = 0 OrElse Busy Then Return
        Dim top = Application.OpenForms.Cast(Of Form).LastOrDefault(Function(f) f.Visible AndAlso f.DialogResult = DialogResult.None)
        If top Is Nothing OrElse Not Steps.Peek().Key(top) Then Return
        Dim act = Steps.Dequeue().Value
        Deadline = DateTime.Now.AddSeconds(30)
        Busy = True
        top.BeginInvoke(Sub()
                            Busy = False
                            Try
                                act(top)
                            Catch ex As Exception
                                Failure = ex.ToString()
                            End Try
                        End Sub)
    End Sub
End Class
