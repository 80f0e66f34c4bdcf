Imports System.IO

''' <summary>One test for each job of the program, numbered as in the jobs' list.</summary>
Public Class JobTests
    Inherits ProgramTest

    <Fact>
    Public Sub Job01_StartListsTheTitlesUnregistered()
        ' Title 2 is inserted before title 1, so the combo's expected order below cannot simply be
        ' the order of insertion.
        Execute("insert into Question_List values (2, 'Science')")
        Execute("insert into Question_List values (1, 'History')")
        ' The image folder is deleted first, so the final assertion shows that the folder is
        ' created again by the time the main window is shown and a title chosen.
        If Directory.Exists(Path.Combine(Folder, "image")) Then Directory.Delete(Path.Combine(Folder, "image"), True)

        Dim window = ShowMain()
        ' Index 0 of the combo is a blank entry, so index 1 selects the first title.
        window.Combo_Question_Title.SelectedIndex = 1

        Assert.Equal("QUIZ4 (Ver.1.01)", window.Text)
        ' Each entry is the title number, a full-width colon, then the title, after one empty
        ' entry.
        Assert.Equal({"", "1：History", "2：Science"}, window.Combo_Question_Title.Items.Cast(Of String)())
        ' ShowMain without registered leaves PC_Mode at 0, as the constructor set it. So Add and
        ' Ranking stay disabled even with a title chosen, while Start is enabled.
        Assert.False(window.Button_Add.Enabled)
        Assert.False(window.Button_Ranking.Enabled)
        Assert.True(window.Button_Start.Enabled)
        Assert.True(Directory.Exists(Path.Combine(Folder, "image")))
    End Sub

    <Fact>
    Public Sub Job02_PlayAsksTenOfTheQuestions()
        ' Twelve questions are stored, so the quiz must pick ten of them. Pictures is keyed by
        ' question text, so a count of ten means ten distinct questions were asked.
        AddQuiz(1, 12)

        ' Play first replies to the start confirmation, so Messages(0) is that box and Messages(1)
        ' is the result box.
        Play(False, "R")

        Assert.Equal(10, Pictures.Count)
        Assert.Contains("正解数は、１０問です。", Messages(1))
        ' The score is the text after the score label, with the trailing unit removed and
        ' full-width digits narrowed before CInt; for example, full-width 950 followed by the unit
        ' becomes 950.
        Dim points = CInt(StrConv(Messages(1).Split({"得点は、"}, StringSplitOptions.None)(1).Replace("点です。", ""), VbStrConv.Narrow))
        ' Only a range is asserted for ten right answers, not an exact score.
        Assert.InRange(points, 900, 1000)
    End Sub

    <Fact>
    Public Sub Job03_RankingEntryTakesTheNameInPlace()
        AddQuiz(1, 10)
        ' Ten right answers score between 900 and 1000, as Job02 checks, so the player falls
        ' between 2000 and 90 and takes third place.
        SeedRanking(1, 3000, 2000, 90, 80, 70, 60, 50, 40, 30, 20)

        ' After the result, the queued steps accept the ranking prompt and enter an 11-character
        ' full-width name. At 2 bytes a character that is 22 bytes, over the 20-byte limit, so a
        ' warning appears and the name is asked again. That puts the prompt, warning and
        ' confirmation at Messages(2) to (4).
        Play(True, "R", Sub() Reply("Yes"), Sub() Type("ＡＢＣＤＥＦＧＨＩＪＫ"), Sub() Reply("OK"), Sub() Type("Taro"), Sub() Reply("OK"))

        Assert.Equal("3 位にランクインしました。" & vbCrLf & "名前を登録しますか？", Messages(2))
        Assert.Equal("20バイト以下(全角10文字)で入力して下さい。", Messages(3))
        Assert.Equal("登録しました。", Messages(4))
        Dim rows = Ranking(1)
        ' IDs 1 and 2 are untouched, and the new row takes ID 3. Old P3 moves to ID 4, and so on
        ' down, so P9 ends at ID 10 and old P10 drops out.
        Assert.Equal({"1|P1|1|3000", "2|P2|1|2000"}, rows.Take(2))
        Assert.StartsWith("3|Taro|10|", rows(2))
        Assert.Equal({"4|P3|1|90", "10|P9|1|30"}, {rows(3), rows(9)})
    End Sub

    <Fact>
    Public Sub Job04_LicenceCodeRefusesEmptyAndWrongCodes()
        Dim window = ShowMain()

        ' An empty code and a wrong code each bring a warning and leave the same licence window
        ' open, so it is acted on again. Closing it ends the run.
        OnWindow(Of licence)(Sub(f) f.Button_OK.PerformClick())
        Reply("OK")
        OnWindow(Of licence)(Sub(f)
                                 f.TextBox_Licence.Text = "wrongcode"
                                 f.Button_OK.PerformClick()
                             End Sub)
        Reply("OK")
        OnWindow(Of licence)(Sub(f) f.Close())
        Run(Sub() window.Button_Regist.PerformClick())

        Assert.Equal({"ライセンスコードを入力して下さい。", "ライセンスコードが違います。"}, Messages)
        ' Closing without a valid code leaves PC_Mode at 0 and both buttons in their unregistered
        ' state.
        Assert.Equal(0, PC_Mode)
        Assert.False(window.Button_Add.Enabled)
        Assert.True(window.Button_Regist.Enabled)
    End Sub

    <Fact>
    Public Sub Job05_EditorOpensWithoutAPassword()
        Dim window = ShowMain(registered:=True)
        Dim opened = False

        ' No input box is queued, so with the Passwd row as the schema leaves it the run passes
        ' only if the editor is the next window shown.
        OnWindow(Of edit)(Sub(f)
                              opened = True
                              f.Close()
                          End Sub)
        Run(Sub() window.Button_Add.PerformClick())

        Assert.True(opened)
    End Sub

    <Fact>
    Public Sub Job06_EditorAddsAndDeletesTitles()
        ' AddQuiz creates title 1, so the title added here is expected to get number 2.
        AddQuiz(1, 2)
        Dim window = ShowMain(registered:=True)
        Dim editor = ShowEditor()

        AddTitle(editor, "Geography")

        Assert.Equal({"1|Quiz1", "2|Geography"}, Rows("select * from Question_List order by 1", "QUESTION_TITLE_NO", "QUESTION_TITLE"))
        ' A new title is given ten ranking rows at once, from Player_1 with 5 right and 150 points
        ' down to Player_10 with 1 and 60.
        Assert.Equal({"1|Player_1|5|150", "10|Player_10|1|60"}, {Ranking(2)(0), Ranking(2)(9)})
        ' The main window's combo is refreshed as well: blank entry, title 1, then the new title
        ' at index 2.
        Assert.Equal("2：Geography", window.Combo_Question_Title.Items(2))

        editor.Combo_Question_Title.SelectedIndex = 1
        ' Deleting a title is confirmed with Yes, then acknowledged with OK.
        Reply("Yes")
        Reply("OK")
        Run(Sub() editor.Button_Del_Title.PerformClick())

        Assert.Equal({"2|Geography"}, Rows("select * from Question_List", "QUESTION_TITLE_NO", "QUESTION_TITLE"))
        ' Deleting a title also removes its questions and its ranking rows, and drops it from the
        ' main combo.
        Assert.Empty(Rows("select * from Question", "QUESTION"))
        Assert.Empty(Ranking(1))
        Assert.Equal({"", "2：Geography"}, window.Combo_Question_Title.Items.Cast(Of String)())
    End Sub

    <Fact>
    Public Sub Job07_EditorSavesUpdatesAndDeletesQuestions()
        AddQuiz(1, 2)
        ShowMain(registered:=True)
        Dim editor = ShowEditor(title:=1)
        ' With two questions stored, the list shows two rows and the next number offered is 3.
        Assert.Equal(2, editor.Lst_Question_List.Items.Count)
        Assert.Equal("3", editor.Text_Question_No.Text)

        editor.Text_Question.Text = "あいう"
        ' Three full-width kana count as 6 bytes, 2 each.
        Assert.Equal("6", editor.Text_Question_Byte.Text)
        editor.Text_Answer1.Text = "a"
        editor.Text_Answer2.Text = "b"
        editor.Text_Answer3.Text = "c"
        editor.Text_Answer4.Text = "d"
        Reply("OK")
        Run(Sub() editor.Button_Save.PerformClick())
        Assert.Equal({"3|あいう|a|b|c|d"}, Rows("select * from Question where QUESTION_NO=3", "QUESTION_NO", "QUESTION", "ANSWER1", "ANSWER2", "ANSWER3", "ANSWER4"))
        ' After a save the offered number moves on to 4.
        Assert.Equal("4", editor.Text_Question_No.Text)

        ' Items(2) is the question just saved. Double-clicking loads it and switches the mode
        ' label to update, so the next save overwrites question 3 instead of adding a row.
        editor.Lst_Question_List.Items(2).Selected = True
        DoubleClick(editor.Lst_Question_List)
        Assert.Equal("[更新]", editor.Text_Mode.Text)
        editor.Text_Answer1.Text = "right"
        Reply("OK")
        Run(Sub() editor.Button_Save.PerformClick())
        Assert.Equal({"3|right"}, Rows("select * from Question where QUESTION_NO=3", "QUESTION_NO", "ANSWER1"))

        editor.Lst_Question_List.Items(0).Selected = True
        DoubleClick(editor.Lst_Question_List)
        Reply("Yes")
        Reply("OK")
        Run(Sub() editor.Button_Delete.PerformClick())
        ' Deleting question 1 leaves 2 and 3 with their numbers; nothing is renumbered.
        Assert.Equal({"2", "3"}, Rows("select * from Question order by QUESTION_NO", "QUESTION_NO"))

        editor.Text_Question.Text = "x"
        editor.Button_Clear.PerformClick()
        ' Clear empties the text, resets the byte count to 0 and returns the mode label to new.
        Assert.Equal({"", "0", "[新規]"}, {editor.Text_Question.Text, editor.Text_Question_Byte.Text, editor.Text_Mode.Text})
    End Sub

    <Fact>
    Public Sub Job08_PictureIsCopiedShownAndCleared()
        ' Nine questions, so the one saved below is the tenth and the quiz can be played.
        AddQuiz(1, 9)
        Dim picture = Path.Combine(Path.GetTempPath(), "quiz4 test.png")
        Using image As New Bitmap(4, 4)
            image.Save(picture, Imaging.ImageFormat.Png)
        End Using
        ShowMain()
        Dim editor = ShowEditor(title:=1)

        ChooseFile(picture)
        Run(Sub() editor.Button_LoadImage.PerformClick())
        ' Loading copies the file into the program's image folder. The editor stores only the file
        ' name and shows the copy by its full path.
        Dim copy = Path.Combine(Folder, "image", "quiz4 test.png")
        Assert.True(File.Exists(copy))
        Assert.Equal("quiz4 test.png", editor.Txt_Image_Path.Text)
        Assert.Equal(copy, editor.Picture_Image.ImageLocation)
        ' WaitFor pumps events for up to ten seconds until the image is present.
        WaitFor(Function() editor.Picture_Image.Image IsNot Nothing)
        ' Choosing the copy in the image folder keeps it (in a new editor, as the driver cannot
        ' answer a second showing of one editor's file dialog).
        editor.Close()
        editor = ShowEditor(title:=1)
        ChooseFile(copy)
        Run(Sub() editor.Button_LoadImage.PerformClick())
        Assert.True(File.Exists(copy))

        editor.Text_Question.Text = "Q10"
        editor.Text_Answer1.Text = "R10"
        editor.Text_Answer2.Text = "W10"
        editor.Text_Answer3.Text = "X10"
        editor.Text_Answer4.Text = "Y10"
        Reply("OK")
        Run(Sub() editor.Button_Save.PerformClick())
        ' Items(9) is the tenth question. Reopening it rebuilds the full path in the image folder
        ' from the stored name.
        editor.Lst_Question_List.Items(9).Selected = True
        DoubleClick(editor.Lst_Question_List)
        Assert.Equal(copy, editor.Picture_Image.ImageLocation)
        WaitFor(Function() editor.Picture_Image.Image IsNot Nothing)

        ' Deleting the image clears both the stored name and the displayed picture.
        editor.Button_DeleteImage.PerformClick()
        Assert.Equal("", editor.Txt_Image_Path.Text)
        Assert.Null(editor.Picture_Image.Image)
        editor.Close()
        ' Every question has the picture until two have shown it; then its file is gone.
        Execute("update Question set IMAGE_PATH=?", "quiz4 test.png")
        ' EachQuestion runs after the current question's picture is recorded. So the file goes
        ' when the second entry exists, and every question asked after that finds it missing.
        EachQuestion = Sub() If Pictures.Count = 2 Then File.Delete(copy)

        Play(False, "R")

        Assert.Equal({True, True, False, False, False, False, False, False, False, False}, Pictures.Values)
    End Sub

    <Fact>
    Public Sub Job09_EditorStoresThePassword()
        ShowMain(registered:=True)
        Dim editor = ShowEditor()

        editor.Txt_Passwd.Text = "secret"
        Reply("OK")
        Run(Sub() editor.Btn_PassSave.PerformClick())
        ' The password is saved in row 1 of Passwd.
        Assert.Equal({"secret"}, Rows("select * from Passwd where ID=1", "PASSWD"))

        editor.Txt_Passwd.Text = ""
        Reply("OK")
        Run(Sub() editor.Btn_PassSave.PerformClick())
        ' An empty password is stored as the text "Nothing", which Rows reads back through
        ' ToString.
        Assert.Equal({"Nothing"}, Rows("select * from Passwd where ID=1", "PASSWD"))
    End Sub

    <Fact>
    Public Sub Job10_RankingWindowShowsTheTitlesRows()
        ' No questions are needed, since only the ranking rows are read.
        AddQuiz(1, 0)
        SeedRanking(1, 100, 90, 80, 70, 60, 50, 40, 30, 20, 10)
        Dim window = ShowMain(registered:=True)
        window.Combo_Question_Title.SelectedIndex = 1
        Dim shown As String() = Nothing

        OnWindow(Of best10)(Sub(f)
                                shown = {f.Label_Name1.Text, f.Label_point1.Text, f.Label_Seikai1.Text, f.Label_Name10.Text, f.Label_point10.Text}
                                f.Close()
                            End Sub)
        Run(Sub() window.Button_Ranking.PerformClick())

        ' The labels add prefixes to points and right answers. Row 1 shows the highest seeded
        ' score and row 10 the lowest.
        Assert.Equal({"P1", "得点：100", "正解数：1", "P10", "得点：10"}, shown)
    End Sub

    <Fact>
    Public Sub Job11_RankingResetReseedsTenRows()
        AddQuiz(1, 0)
        SeedRanking(1, 100, 90, 80, 70, 60, 50, 40, 30, 20, 10)
        Dim window = ShowMain(registered:=True)
        window.Combo_Question_Title.SelectedIndex = 1

        ' No input box is queued, so the reset must ask only for a Yes confirmation and then an
        ' OK.
        OnWindow(Of best10)(Sub(f) Click(f.Label_RankingClear))
        Reply("Yes")
        Reply("OK")
        Run(Sub() window.Button_Ranking.PerformClick())

        Dim rows = Ranking(1)
        Assert.Equal(10, rows.Count)
        ' After the reset the title holds the same ten default rows that Job06 shows for a new
        ' title.
        Assert.Equal({"1|Player_1|5|150", "10|Player_10|1|60"}, {rows(0), rows(9)})
    End Sub
End Class
