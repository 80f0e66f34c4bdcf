''' <summary>
''' Runs a ten-question timed quiz for the title in Question_Title_No. On load, it reads every
''' question number for that title into Answer_No and shuffles them. Display_Question then shows the
''' question at each position in turn, shuffles its four answers, opens answering and starts Timer1.
''' A label click, or the timer running out, calls Check_Answer. Check_Answer scores the answer and
''' either shows the next question or, after the tenth, reports the result and on PC_Mode 1 may
''' rewrite the ten-row Ranking for the title. Answer_Start gates clicks, and TimeLimit serves as
''' both the countdown and the points for a correct answer.
''' </summary>
Public Class question
    'True = 回答受付中
    '  False = 回答不可
    Dim Answer_Start As Boolean
    '回答ボタン位置
    '問題№から回答ボタン位置を逆引き
    'ボタン位置から問題№を正引き
    Dim Answer_No() As Integer
    ''' <summary>
    ''' Indexed 1 to 4 by answer label. Each slot holds the number of the ANSWERn column shown on
    ''' that label, so the label holding the value 1 shows ANSWER1, which Check_Answer treats as
    ''' correct.
    ''' </summary>
    Dim Answer_Set(4) As Integer
    Dim Question_Total As Integer
    ''' <summary>
    ''' The 1-based position of the question on screen. Display_Question increments it first, and
    ''' Check_Answer ends the round when it equals 10.
    ''' </summary>
    Dim Now_QuestionNo As Integer
    Dim OK_Counter As Integer
    ''' <summary>
    ''' Reset to 100 for each question and lowered by 1 per Timer1 tick. It is mirrored into
    ''' ProgressBar1 and added to Total_Point on a correct answer, so answering after 30 ticks earns
    ''' 70.
    ''' </summary>
    Dim TimeLimit As Integer
    Dim Total_Point As Integer


    ''' <summary>
    ''' Closing Answer_Start and stopping Timer1 keeps any later click or tick from reaching
    ''' Check_Answer on a closing form.
    ''' </summary>
    Private Sub question_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Answer_Start = False
        Timer1.Enabled = False
        Me.Dispose()
    End Sub

    '画面表示時処理
    Private Sub question_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        '問題タイトルを引き継ぐ
        Me.Show()
        Label_Question_Title.Text = Question_Title
        Answer_Start = False
        Now_QuestionNo = 0
        Question_Total = 0
        OK_Counter = 0
        Total_Point = 0
        Dim a As Integer = 0
        Dim b As Integer = 0
        Dim c As Integer = 0
        Dim strSQL As String
        Dim swap As Integer

        ' If connect_db reports failure, loading stops with blank labels and no timer running, so
        ' nothing can be answered.
        If connect_db() = False Then
            Exit Sub
        End If

        Try
            '問題数取得
            strSQL = "select count(QUESTION_NO) as RecCount from Question where QUESTION_TITLE_NO=" & Question_Title_No
            com = New OleDb.OleDbCommand(strSQL, cn)
            DRead = com.ExecuteReader
            DRead.Read()
            ' COUNT returns one row whose first column is the number of questions registered under
            ' this title.
            Question_Total = DRead.GetInt32(0)
            ' A round asks ten questions by position, so fewer than ten would leave positions with
            ' no question number.
            If Question_Total < 10 Then
                MessageBox.Show("問題数が足りません。" & vbCrLf & "１０問以上登録して下さい。", "エラー", MessageBoxButtons.OK)
                DRead.Close()
                cn.Close()
                ' Closed once ShowDialog's loop runs: a Close within Load would dispose the form
                ' (question_FormClosed) before that loop starts.
                Me.BeginInvoke(New MethodInvoker(AddressOf Me.Close))
                Exit Sub
            End If
            ' Upper bound Question_Total means 12 questions give indexes 0 to 12.
            ReDim Answer_No(Question_Total)
            DRead.Close()

            '問題数に応じた配列を作成
            strSQL = "select QUESTION_NO from Question where QUESTION_TITLE_NO=" & Question_Title_No & " order by QUESTION_NO"
            com = New OleDb.OleDbCommand(strSQL, cn)
            DRead = com.ExecuteReader
            If DRead.HasRows = True Then
                While DRead.Read()
                    '配列0はDummy扱い、配列1から記録
                    a = a + 1
                    '回答ボタン№に対する問題№をセット
                    Answer_No(a) = DRead.GetInt32(0)
                End While
            End If

            DRead.Close()
            cn.Close()

            '問題№に対する回答ボタン位置をシャッフル、繰り返して位置を入れ替える（問題№＝回答ボタン位置が意図的にならないように）
            Randomize()
            ' Swaps two distinct random positions Question_Total*500 times, so 12 questions give
            ' 6000 swaps. The Do loop rerolls b until it differs from a, which always succeeds
            ' because at least ten questions exist here.
            For c = 1 To (Question_Total * 500)
                ' Rnd returns a value in [0,1), so Int(Rnd()*N)+1 is an integer from 1 to N.
                a = Int(Rnd() * Question_Total) + 1
                Do
                    b = Int(Rnd() * Question_Total) + 1
                Loop Until a <> b
                swap = Answer_No(a)
                Answer_No(a) = Answer_No(b)
                Answer_No(b) = swap

            Next
            '次の問題の準備をする
            Clear_Fields()
            ' Show and DoEvents paint the cleared form before the one-second pause and the start
            ' sound, so question 1 appears on a visible window.
            Me.Show()
            Application.DoEvents()
            System.Threading.Thread.Sleep(1000)
            PlaySound_question_start()

            Display_Question()

        Catch ex As Exception
            If IsNothing(DRead) = False Then
                DRead.Close()
            End If
            If IsNothing(cn) = False Then
                cn.Close()
            End If
            MessageBox.Show(ex.Message, "エラー", MessageBoxButtons.OK)
            Me.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Advances to the next position, loads that question's text, four answers and optional image,
    ''' and ends with the form accepting an answer and Timer1 running. It is called from
    ''' question_Load for question 1 and from Check_Answer for each later one.
    ''' </summary>
    Private Sub Display_Question()
        Dim strSQL As String
        Dim Answer_Array(4) As String
        Dim swap As String
        Dim Answer_Set_swap As Integer
        Dim a As Integer
        Dim b As Integer
        Dim c As Integer
        Dim Question As String
        Dim Image_Path_Name As String

        '次の問題№に進む
        Now_QuestionNo = Now_QuestionNo + 1
        ' The countdown and progress bar are refilled before the database work. The timer stays
        ' off until the answers are shown, so typing out the question costs no points.
        TimeLimit = 100
        ProgressBar1.Value = TimeLimit
        Application.DoEvents()

        If connect_db() = False Then
            Exit Sub
        End If

        Try
            '問題を取得する
            strSQL = "select QUESTION,ANSWER1,ANSWER2,ANSWER3,ANSWER4,IMAGE_PATH from Question where " & vbCrLf
            strSQL = strSQL & "QUESTION_TITLE_NO=" & Question_Title_No & " and " & vbCrLf
            ' Answer_No converts the screen position into the stored QUESTION_NO, which is how the
            ' shuffled order picks the question.
            strSQL = strSQL & "QUESTION_NO=" & Answer_No(Now_QuestionNo)
            com = New OleDb.OleDbCommand(strSQL, cn)
            DRead = com.ExecuteReader
            DRead.Read()

            Question = DRead.Item("QUESTION").ToString
            Answer_Array(1) = DRead.Item("ANSWER1").ToString
            Answer_Array(2) = DRead.Item("ANSWER2").ToString
            Answer_Array(3) = DRead.Item("ANSWER3").ToString
            Answer_Array(4) = DRead.Item("ANSWER4").ToString

            ' Column 5 is IMAGE_PATH. A null value and a file not found under Image_Path both end
            ' as an empty name, which clears the picture below.
            If DRead.IsDBNull(5) = True Then
                Image_Path_Name = ""
            Else
                Image_Path_Name = System.IO.Path.Combine(Image_Path, DRead.Item("IMAGE_PATH").ToString)
                If System.IO.File.Exists(Image_Path_Name) = False Then
                    Image_Path_Name = ""
                End If
            End If
            DRead.Close()
            cn.Close()

            '第○問を表示
            Label_Question_No.Text = "【第" & StrConv(Now_QuestionNo, VbStrConv.Wide) & "問】"

            '画像処理
            If Image_Path_Name <> "" Then
                PictureBox1.ImageLocation = Image_Path_Name
            Else
                PictureBox1.Image = Nothing
            End If

            ' Reveals one more character every 80 ms, with DoEvents repainting each step. A
            ' 25-character question takes about two seconds, and clicks during this are ignored
            ' because Answer_Start is still False.
            For a = 1 To Question.Length
                Label_Question.Text = Strings.Left(Question, a)
                System.Threading.Thread.Sleep(80)
                Application.DoEvents()
            Next

            Randomize()
            ' Answer_Set starts as 1,2,3,4, and each swap below moves Answer_Array and Answer_Set
            ' entries together so they stay paired. If only positions 1 and 3 were swapped, label
            ' 3 would show ANSWER1 text with Answer_Set(3)=1, making label 3 the correct click.
            For a = 1 To 4
                Answer_Set(a) = a
            Next
            For a = 1 To 300
                b = Int(Rnd() * 4) + 1
                Do
                    c = Int(Rnd() * 4) + 1
                Loop Until b <> c
                swap = Answer_Array(b)
                Answer_Set_swap = Answer_Set(b)
                Answer_Array(b) = Answer_Array(c)
                Answer_Set(b) = Answer_Set(c)
                Answer_Array(c) = swap
                Answer_Set(c) = Answer_Set_swap
            Next
            Label_Answer1.Text = Answer_Array(1)
            Label_Answer2.Text = Answer_Array(2)
            Label_Answer3.Text = Answer_Array(3)
            Label_Answer4.Text = Answer_Array(4)
            ' A half-second pause after the answers appear, before clicks are accepted and the
            ' countdown starts.
            System.Threading.Thread.Sleep(500)
            Answer_Start = True
            Timer1.Enabled = True
        Catch ex As Exception
            If IsNothing(DRead) = False Then
                DRead.Close()
            End If
            If IsNothing(cn) = False Then
                cn.Close()
            End If
            MessageBox.Show(ex.Message, "エラー", MessageBoxButtons.OK)
            Me.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Blanks the question, the answer labels and the picture, then repaints, so the previous
    ''' question is gone while the next one is fetched.
    ''' </summary>
    Private Sub Clear_Fields()
        Label_Question_No.Text = ""
        Label_Question.Text = ""
        Label_Answer1.Text = ""
        Label_Answer2.Text = ""
        Label_Answer3.Text = ""
        Label_Answer4.Text = ""
        PictureBox1.Image = Nothing
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Judges one answer. Button_No 1 to 4 is the clicked label, and 5 means time ran out, which
    ''' counts as wrong whatever the answers are. It then scores and either continues to the next
    ''' question or finishes the round.
    ''' </summary>
    Private Sub Check_Answer(ByVal Button_No As Integer)
        Dim a As Integer
        Dim RankIN_No As Integer
        Dim Ranking_ID(10) As Integer
        Dim Ranking_PLAYER(10) As String
        Dim Ranking_CORRECT_COUNT(10) As Integer
        Dim Ranking_TOTAL_POINT(10) As Integer
        Dim strSQL As String = Nothing
        Dim Player_Name As String = Nothing
        Dim Message_Text As String
        Dim Ranking_ID_Sort(10) As Integer
        Dim Ranking_PLAYER_Sort(10) As String
        Dim Ranking_CORRECT_COUNT_Sort(10) As Integer
        Dim Ranking_TOTAL_POINT_Sort(10) As Integer

        ' Closing answering and stopping the timer first stops further clicks or ticks from
        ' judging this question again while the mark and sound are shown.
        Answer_Start = False
        Timer1.Enabled = False
        If Button_No = 5 Then
            ' The cross mark is painted by DoEvents before the sound call and hidden after it
            ' returns.
            Picture_MaruBatu.Image = Global.quiz4.My.Resources.Resources.batu
            Picture_MaruBatu.Visible = True
            Application.DoEvents()
            PlaySound_NG()
            Picture_MaruBatu.Visible = False
        ElseIf Answer_Set(Button_No) = 1 Then
            Picture_MaruBatu.Image = Global.quiz4.My.Resources.Resources.maru
            Picture_MaruBatu.Visible = True
            Application.DoEvents()
            PlaySound_OK()
            Picture_MaruBatu.Visible = False
            OK_Counter = OK_Counter + 1
            ' Points equal the remaining TimeLimit, so a correct answer with 64 ticks left adds 64
            ' and the highest possible round score is 1000.
            Total_Point = Total_Point + TimeLimit
        Else
            Picture_MaruBatu.Image = Global.quiz4.My.Resources.Resources.batu
            Picture_MaruBatu.Visible = True
            Application.DoEvents()
            PlaySound_NG()
            Picture_MaruBatu.Visible = False
        End If

        ' The round length is fixed at ten, whatever Question_Total is.
        If Now_QuestionNo = 10 Then
            PlaySound_question_finish()
            Message_Text = "全問終了しました。" & vbCrLf
            Message_Text = Message_Text & "正解数は、" & StrConv(OK_Counter, VbStrConv.Wide) & "問です。" & vbCrLf
            Message_Text = Message_Text & "得点は、" & StrConv(Total_Point, VbStrConv.Wide) & "点です。"
            MessageBox.Show(Message_Text, "全問終了", MessageBoxButtons.OK)

            If PC_Mode <> 1 Then
                '親子用（子PC）は終了
                Me.Close()
                Me.Dispose()
                Exit Sub
            End If

            strSQL = "select ID,PLAYER,CORRECT_COUNT,TOTAL_POINT from Ranking " & vbCrLf
            strSQL = strSQL & "where QUESTION_TITLE_NO=" & Question_Title_No & vbCrLf
            strSQL = strSQL & "order by ID"
            If connect_db() = False Then
                Exit Sub
            End If
            com = New OleDb.OleDbCommand(strSQL, cn)
            DRead = com.ExecuteReader
            ' Rows are stored from index 1 in ID order. Slots with no row keep 0 for both counts
            ' and Nothing for the player.
            a = 0
            If DRead.HasRows = True Then
                While DRead.Read()
                    a = a + 1
                    Ranking_ID(a) = DRead.GetInt32(0)
                    Ranking_PLAYER(a) = DRead.GetString(1)
                    Ranking_CORRECT_COUNT(a) = DRead.GetInt32(2)
                    Ranking_TOTAL_POINT(a) = DRead.GetInt32(3)
                End While

            End If

            DRead.Close()
            cn.Close()

            ' 99 means not ranked. The loop picks the first slot with strictly fewer points, so
            ' ties stay ahead of the new score: with 500, 420, 300 stored, a score of 420 ranks
            ' 3rd. Empty slots hold 0, so any positive score ranks when fewer than ten rows exist.
            RankIN_No = 99
            For a = 1 To 10
                If Total_Point > Ranking_TOTAL_POINT(a) Then
                    RankIN_No = a
                    Exit For
                End If
            Next

            If RankIN_No <= 10 Then
                If MessageBox.Show(Trim(Str(RankIN_No)) & " 位にランクインしました。" & vbCrLf & "名前を登録しますか？", "ランクイン", MessageBoxButtons.YesNo) = DialogResult.Yes Then
                    Message_Text = "あなたの名前を入力して下さい。(全角10文字まで)" & vbCrLf
                    Message_Text = Message_Text & "得点：" & StrConv(Total_Point, VbStrConv.Wide) & "点" & vbCrLf
                    Message_Text = Message_Text & "正解数：" & StrConv(OK_Counter, VbStrConv.Wide) & "問"
                    ' Repeats until a non-empty name within the byte limit is entered. An empty
                    ' entry, which includes cancelling the InputBox, ends without saving anything.
                    Do
                        Player_Name = InputBox(Message_Text, "名前の登録")
                        '名前入力無し
                        If Player_Name <> "" Then
                            ' Shift-JIS stores full-width characters as 2 bytes and ASCII as 1, so
                            ' 10 full-width or 20 half-width characters pass.
                            If System.Text.Encoding.GetEncoding("shift-jis").GetByteCount(Player_Name) > 20 Then
                                MessageBox.Show("20バイト以下(全角10文字)で入力して下さい。", "エラー", MessageBoxButtons.OK)
                            Else
                                Exit Do
                            End If
                        Else
                            MessageBox.Show("登録はしませんでした。", "完了", MessageBoxButtons.OK)
                            Me.Close()
                            Me.Dispose()
                            Exit Sub
                        End If
                    Loop

                    ' Builds the new ten-row table: entries above RankIN_No are copied unchanged,
                    ' the new player goes at RankIN_No, and the rest shift down one so the old
                    ' tenth entry drops off. For rank 4, rows 1 to 3 are the old 1 to 3, row 4 is
                    ' new, and rows 5 to 10 are the old 4 to 9. Cases 1 and 10 apply the same rule
                    ' with an empty copy range.
                    Select Case RankIN_No
                        Case 1
                            Ranking_ID_Sort(1) = 1
                            Ranking_PLAYER_Sort(1) = Player_Name
                            Ranking_CORRECT_COUNT_Sort(1) = OK_Counter
                            Ranking_TOTAL_POINT_Sort(1) = Total_Point
                            For a = 2 To 10
                                Ranking_ID_Sort(a) = a
                                Ranking_PLAYER_Sort(a) = Ranking_PLAYER(a - 1)
                                Ranking_CORRECT_COUNT_Sort(a) = Ranking_CORRECT_COUNT(a - 1)
                                Ranking_TOTAL_POINT_Sort(a) = Ranking_TOTAL_POINT(a - 1)
                            Next
                        Case 10
                            For a = 1 To 9
                                Ranking_ID_Sort(a) = a
                                Ranking_PLAYER_Sort(a) = Ranking_PLAYER(a)
                                Ranking_CORRECT_COUNT_Sort(a) = Ranking_CORRECT_COUNT(a)
                                Ranking_TOTAL_POINT_Sort(a) = Ranking_TOTAL_POINT(a)
                            Next
                            Ranking_ID_Sort(10) = 10
                            Ranking_PLAYER_Sort(10) = Player_Name
                            Ranking_CORRECT_COUNT_Sort(10) = OK_Counter
                            Ranking_TOTAL_POINT_Sort(10) = Total_Point
                        Case Else
                            For a = 1 To RankIN_No - 1
                                Ranking_ID_Sort(a) = a
                                Ranking_PLAYER_Sort(a) = Ranking_PLAYER(a)
                                Ranking_CORRECT_COUNT_Sort(a) = Ranking_CORRECT_COUNT(a)
                                Ranking_TOTAL_POINT_Sort(a) = Ranking_TOTAL_POINT(a)
                            Next
                            Ranking_ID_Sort(RankIN_No) = RankIN_No
                            Ranking_PLAYER_Sort(RankIN_No) = Player_Name
                            Ranking_CORRECT_COUNT_Sort(RankIN_No) = OK_Counter
                            Ranking_TOTAL_POINT_Sort(RankIN_No) = Total_Point
                            For a = RankIN_No + 1 To 10
                                Ranking_ID_Sort(a) = a
                                Ranking_PLAYER_Sort(a) = Ranking_PLAYER(a - 1)
                                Ranking_CORRECT_COUNT_Sort(a) = Ranking_CORRECT_COUNT(a - 1)
                                Ranking_TOTAL_POINT_Sort(a) = Ranking_TOTAL_POINT(a - 1)
                            Next
                    End Select

                    ' Replaces the title's whole ranking by deleting its rows and then inserting
                    ' all ten slots with IDs 1 to 10. Unfilled slots are saved with an empty name
                    ' and zero counts.
                    Try
                        If connect_db() = False Then
                            Exit Sub
                        End If
                        strSQL = "delete from Ranking " & vbCrLf
                        strSQL = strSQL & "where QUESTION_TITLE_NO=" & Question_Title_No
                        com = New OleDb.OleDbCommand(strSQL, cn)
                        com.ExecuteNonQuery()
                        For a = 1 To 10
                            strSQL = "insert into Ranking (" & vbCrLf
                            strSQL = strSQL & "QUESTION_TITLE_NO," & vbCrLf
                            strSQL = strSQL & "ID," & vbCrLf
                            strSQL = strSQL & "PLAYER," & vbCrLf
                            strSQL = strSQL & "CORRECT_COUNT," & vbCrLf
                            strSQL = strSQL & "TOTAL_POINT) values (" & vbCrLf
                            strSQL = strSQL & Question_Title_No & "," & vbCrLf
                            strSQL = strSQL & a & "," & vbCrLf
                            strSQL = strSQL & "?," & vbCrLf
                            strSQL = strSQL & Ranking_CORRECT_COUNT_Sort(a) & "," & vbCrLf
                            strSQL = strSQL & Ranking_TOTAL_POINT_Sort(a) & ")"
                            com = New OleDb.OleDbCommand(strSQL, cn)
                            ' OLE DB binds ? placeholders by position, so this single parameter
                            ' fills PLAYER. If() turns the Nothing of unfilled slots into an empty
                            ' string.
                            com.Parameters.AddWithValue("@PLAYER", If(Ranking_PLAYER_Sort(a), ""))
                            com.ExecuteNonQuery()
                        Next
                        cn.Close()
                        MessageBox.Show("登録しました。", "完了", MessageBoxButtons.OK)
                    Catch ex As Exception
                        cn.Close()
                        MessageBox.Show(ex.Message, "エラー", MessageBoxButtons.OK)
                    End Try
                End If

            End If

            ' Reached after saving, after a failed save, when the player declines to register, or
            ' when the score did not rank.
            Me.Close()
            Me.Dispose()
        Else
            ' Not yet the tenth question, so the next one is shown, which refills TimeLimit and
            ' restarts the timer.
            Clear_Fields()
            Display_Question()
        End If

    End Sub

    ' 回答（１～４）がクリックされた場合の判定と次の問題の表示
    Private Sub Label_Answer1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label_Answer1.Click
        ' Ignored while a question is being typed out, after it has been judged, or before the
        ' first one is ready.
        If Answer_Start = False Then
            Exit Sub
        End If

        Check_Answer(1)

    End Sub
    Private Sub Label_Answer2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label_Answer2.Click
        If Answer_Start = False Then
            Exit Sub
        End If

        Check_Answer(2)

    End Sub
    Private Sub Label_Answer3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label_Answer3.Click
        If Answer_Start = False Then
            Exit Sub
        End If

        Check_Answer(3)

    End Sub
    Private Sub Label_Answer4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label_Answer4.Click
        If Answer_Start = False Then
            Exit Sub
        End If

        Check_Answer(4)

    End Sub

    ''' <summary>
    ''' Each tick removes one from TimeLimit. Reaching 0 judges the question as unanswered through
    ''' Check_Answer(5), which also stops the timer, so each question allows 100 tick intervals.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        TimeLimit = TimeLimit - 1
        ProgressBar1.Value = TimeLimit
        Application.DoEvents()

        If TimeLimit = 0 Then
            Check_Answer(5)
        End If

    End Sub
End Class
