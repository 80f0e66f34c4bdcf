''' <summary>The rules, branches and refusals that the jobs rest on.</summary>
Public Class RuleTests
    Inherits ProgramTest

    <Theory>
    <InlineData(1, 500)>
    <InlineData(10, 5000)>
    Public Sub RankingTakesANewFirstOrTenthPlace(place As Integer, seedAbove As Integer)
        AddQuiz(1, 10)
        ' Nine rows descend from seedAbove, and the tenth is 5. With 500, a score of 900 to 1000
        ' beats all of them and takes place 1; with 5000 it beats only the 5 and takes place 10.
        SeedRanking(1, Enumerable.Range(0, 10).Select(Function(i) If(i < 9, seedAbove - i, 5)).ToArray())
        Dim before = Ranking(1)

        Play(True, "R", Sub() Reply("Yes"), Sub() Type("Taro"), Sub() Reply("OK"))

        Dim rows = Ranking(1)
        Assert.StartsWith(place & "|Taro|10|", rows(place - 1))
        ' Rows above the new place are unchanged. Each row below carries the previous ID's player,
        ' count and points under its own ID; with place 1, ID 2 holds old row 1.
        For id = 1 To 10
            If id < place Then Assert.Equal(before(id - 1), rows(id - 1))
            If id > place Then Assert.Equal(id & before(id - 2).Substring(before(id - 2).IndexOf("|"c)), rows(id - 1))
        Next
    End Sub

    <Fact>
    Public Sub ATieWithTheTenthPlaceDoesNotRank()
        AddQuiz(1, 10)
        ' All wrong scores 0, equal to the tenth score. A tie does not rank, so only the start and
        ' result boxes appear.
        SeedRanking(1, 90, 80, 70, 60, 50, 40, 30, 20, 10, 0)
        Dim before = Ranking(1)

        Play(True, "W")

        Assert.Contains("正解数は、０問です。", Messages(1))
        Assert.Equal(2, Messages.Count)
        Assert.Equal(before, Ranking(1))
    End Sub

    <Fact>
    Public Sub AnEmptyNameRegistersNothing()
        AddQuiz(1, 10)
        SeedRanking(1, 90, 80, 70, 60, 50, 40, 30, 20, 10, 0)
        Dim before = Ranking(1)

        ' An empty name registers nothing. Messages(3) follows the start, result and ranking
        ' prompt boxes.
        Play(True, "R", Sub() Reply("Yes"), Sub() Type(""), Sub() Reply("OK"))

        Assert.Equal("登録はしませんでした。", Messages(3))
        Assert.Equal(before, Ranking(1))
    End Sub

    <Fact>
    Public Sub FewerThanTenQuestionsAreRefused()
        ' Nine questions is one short of the ten a quiz needs.
        AddQuiz(1, 9)
        Dim window = ShowMain()
        window.Combo_Question_Title.SelectedIndex = 1

        Reply("Yes")
        Reply("OK")
        Run(Sub() window.Button_Start.PerformClick())

        Assert.Equal("問題数が足りません。" & vbCrLf & "１０問以上登録して下さい。", Messages(1))
    End Sub

    <Theory>
    <InlineData("Text_Question", 0, 0, "問題文が未入力です。")>
    <InlineData("Text_Question", 8, 1, "問題文は７行以下、３９２バイト以下にして下さい。")>
    <InlineData("Text_Question", 1, 393, "問題文は７行以下、３９２バイト以下にして下さい。")>
    <InlineData("Text_Answer1", 0, 0, "正解が未入力です。")>
    <InlineData("Text_Answer1", 3, 1, "正解は２行以下、１５２バイト以下にして下さい。")>
    <InlineData("Text_Answer4", 1, 153, "不正解３は２行以下、１５２バイト文字以下にして下さい。")>
    Public Sub EditorRefusesEmptyOrTooLongFields(field As String, lines As Integer, width As Integer, message As String)
        AddQuiz(1, 0)
        ShowMain(registered:=True)
        Dim editor = ShowEditor(title:=1)
        ' Every field first gets one full-width character, so only the named field can fail.
        For Each box In {editor.Text_Question, editor.Text_Answer1, editor.Text_Answer2, editor.Text_Answer3, editor.Text_Answer4}
            box.Text = "あ"
        Next
        ' The lines × width 'a' characters joined by CRLF set the line count and bytes. For
        ' example, 8 lines of 1 breaks the 7-line rule, and 1 line of 393 breaks the 392-byte
        ' rule.
        editor.Controls.Find(field, True)(0).Text = String.Join(vbCrLf, Enumerable.Repeat(New String("a"c, width), lines))

        Reply("OK")
        Run(Sub() editor.Button_Save.PerformClick())

        Assert.Equal({message}, Messages)
        Assert.Empty(Rows("select * from Question", "QUESTION"))
    End Sub

    <Fact>
    Public Sub TheFirstTitleIsNumberOne()
        ShowMain(registered:=True)
        Dim editor = ShowEditor()

        ' With no titles stored, the first one added gets number 1.
        AddTitle(editor, "Geography")

        Assert.Equal({"1|Geography"}, Rows("select * from Question_List", "QUESTION_TITLE_NO", "QUESTION_TITLE"))
    End Sub

    <Fact>
    Public Sub EditorAsksForTheStoredPassword()
        Execute("update Passwd set PASSWD='pw' where ID=1")
        Dim window = ShowMain(registered:=True)
        Dim opened = 0

        ' A wrong password warns, and an empty entry confirmed with OK closes silently without
        ' opening the editor. Only the matching password opens it, once.
        Type("bad")
        Reply("OK")
        Run(Sub() window.Button_Add.PerformClick())
        Type("")
        Run(Sub() window.Button_Add.PerformClick())
        Type("pw")
        OnWindow(Of edit)(Sub(f)
                              opened += 1
                              f.Close()
                          End Sub)
        Run(Sub() window.Button_Add.PerformClick())

        Assert.Equal({"パスワードが一致しません。"}, Messages)
        Assert.Equal(1, opened)
    End Sub

    <Fact>
    Public Sub RankingResetRefusesAWrongPassword()
        Execute("update Passwd set PASSWD='pw' where ID=1")
        AddQuiz(1, 0)
        SeedRanking(1, 100, 90, 80, 70, 60, 50, 40, 30, 20, 10)
        Dim before = Ranking(1)
        Dim window = ShowMain(registered:=True)
        window.Combo_Question_Title.SelectedIndex = 1

        ' Clearing the ranking asks for the stored password. A wrong one warns and leaves the rows
        ' as they were, and then the ranking window is closed.
        OnWindow(Of best10)(Sub(f) Click(f.Label_RankingClear))
        Type("bad")
        Reply("OK")
        OnWindow(Of best10)(Sub(f) f.Close())
        Run(Sub() window.Button_Ranking.PerformClick())

        Assert.Equal({"パスワードが一致しません。"}, Messages)
        Assert.Equal(before, Ranking(1))
    End Sub
End Class
