''' <summary>
''' Maintains a quiz database through OleDb: it manages quiz titles, the questions under each title
''' with one correct and three wrong answers plus an optional picture, each title's default ranking
''' rows, and a password. Picking a title in the combo stores its number in the shared
''' Question_Title_No, which fills the question list. Field_Clear then sets the editor to
''' new-question mode with the next free question number. Double-clicking a list row loads that
''' question in update mode, and Save validates every box and then inserts or updates according to
''' Text_Mode. Each database step opens the shared connection cn with connect_db and closes it
''' before returning, using the shared command com and reader DRead.
''' </summary>
Public Class edit

    ''' <summary>
    ''' Index 0 of the main form's combo is the blank entry, so this leaves no quiz selected there,
    ''' and the shared title number and title go back to their "none" values.
    ''' </summary>
    Private Sub edit_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' フォームが閉じられたら･･･
        ' メニュー表示に戻す
        '
        ' 選択中のタイトルをクリア
        Main.Combo_Question_Title.SelectedIndex = 0
        '
        Question_Title_No = 0
        Question_Title = ""
    End Sub

    ''' <summary>
    ''' Make_Dropdown resets Question_Title_No to 0 before Field_Clear runs, so on load Field_Clear
    ''' skips its queries and the question number box shows "0" until a title is chosen.
    ''' </summary>
    Private Sub edit_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' リストの１行目にタイトルをセット
        With Lst_Question_List
            .Columns.Add("問題番号", 70)
            .Columns.Add("問題文", 520)
        End With
        '
        Make_Dropdown()
        Field_Clear()
        Get_TxtLength()
        ' パスワード取得
        Dim Passwd As String
        Dim i_query As String
        '
        i_query = "select PASSWD from Passwd where ID=1"
        '
        Try
            If Not connect_db() Then Exit Sub
            '
            com = New System.Data.OleDb.OleDbCommand(i_query, cn)
            DRead = com.ExecuteReader()
            ' The result of Read is not checked, so if the Passwd table has no row with ID=1, the
            ' Item access throws and the Catch below shows the message.
            DRead.Read()
            '
            Passwd = DRead.Item("PASSWD")
            '
            DRead.Close()
            disconnect_db()
            '
            If Trim(Passwd) <> "Nothing" Then
                Txt_Passwd.Text = Passwd
            End If
            '
        Catch ex As Exception
            MessageBox.Show(ex.Message, "エラー", MessageBoxButtons.OK)
            ' Cleanup closes only what exists, because the exception may come before the reader or
            ' connection was created.
            If Not IsNothing(DRead) Then DRead.Close()
            If Not IsNothing(cn) Then disconnect_db()
            Exit Sub
        End Try
    End Sub
    ''' <summary>
    ''' The five boxes are checked in order: question, correct answer, then the three wrong answers.
    ''' The first failure shows a message, puts focus on that box and stops, so nothing is written
    ''' unless all five pass.
    ''' </summary>
    Private Sub Button_Save_Click(ByVal sender As System.Object,
            ByVal e As System.EventArgs) Handles Button_Save.Click
        Dim lCnt As String
        Dim bCnt As Integer
        '
        ' 問題文input check
        lCnt = Text_Question.Lines.Length
        ' Sizes are measured in Shift-JIS bytes, so an ASCII character counts 1 and a full-width
        ' Japanese character counts 2; for example 196 full-width characters exactly reach the
        ' 392-byte question limit.
        bCnt = System.Text.Encoding.GetEncoding("shift-jis").GetByteCount(Text_Question.Text)
        ' The empty check comes first, so an empty box reports "not entered" rather than a size
        ' error.
        If bCnt = 0 Then
            MessageBox.Show("問題文が未入力です。", "エラー", MessageBoxButtons.OK)
            Text_Question.Focus()
            Exit Sub
        End If
        '
        If lCnt > 7 Or bCnt > 392 Then
            MessageBox.Show("問題文は７行以下、３９２バイト以下にして下さい。", "エラー", MessageBoxButtons.OK)
            Text_Question.Focus()
            Exit Sub
        End If
        '
        '
        ' 正解input check
        lCnt = Text_Answer1.Lines.Length
        bCnt = System.Text.Encoding.GetEncoding("shift-jis").GetByteCount(Text_Answer1.Text)
        If bCnt = 0 Then
            MessageBox.Show("正解が未入力です。", "エラー", MessageBoxButtons.OK)
            Text_Answer1.Focus()
            Exit Sub
        End If
        '
        If lCnt > 2 Or bCnt > 152 Then
            MessageBox.Show("正解は２行以下、１５２バイト以下にして下さい。", "エラー", MessageBoxButtons.OK)
            Text_Answer1.Focus()
            Exit Sub
        End If
        '
        ' 不正解１input check
        lCnt = Text_Answer2.Lines.Length
        bCnt = System.Text.Encoding.GetEncoding("shift-jis").GetByteCount(Text_Answer2.Text)
        '
        If bCnt = 0 Then
            MessageBox.Show("不正解１が未入力です。", "エラー", MessageBoxButtons.OK)
            Text_Answer2.Focus()
            Exit Sub
        End If
        '
        If lCnt > 2 Or bCnt > 152 Then
            MessageBox.Show("不正解１は２行以下、１５２バイト文字以下にして下さい。", "エラー", MessageBoxButtons.OK)
            Text_Answer2.Focus()
            Exit Sub
        End If
        '
        ' 不正解２input check
        lCnt = Text_Answer3.Lines.Length
        bCnt = System.Text.Encoding.GetEncoding("shift-jis").GetByteCount(Text_Answer3.Text)
        '
        If bCnt = 0 Then
            MessageBox.Show("不正解２が未入力です。", "エラー", MessageBoxButtons.OK)
            Text_Answer3.Focus()
            Exit Sub
        End If
        '
        If lCnt > 2 Or bCnt > 152 Then
            MessageBox.Show("不正解２は２行以下、１５２バイト文字以下にして下さい。", "エラー", MessageBoxButtons.OK)
            Text_Answer3.Focus()
            Exit Sub
        End If
        '
        ' 不正解３input check
        lCnt = Text_Answer4.Lines.Length
        bCnt = System.Text.Encoding.GetEncoding("shift-jis").GetByteCount(Text_Answer4.Text)
        If bCnt = 0 Then
            MessageBox.Show("不正解３が未入力です。", "エラー", MessageBoxButtons.OK)
            Text_Answer4.Focus()
            Exit Sub
        End If
        '
        If lCnt > 2 Or bCnt > 152 Then
            MessageBox.Show("不正解３は２行以下、１５２バイト文字以下にして下さい。", "エラー", MessageBoxButtons.OK)
            Text_Answer4.Focus()
            Exit Sub
        End If
        '
        ' ##########################################
        ' Input check completed
        ' データーを保存
        Dim i_query As String
        Dim i_mode As String
        '
        i_query = ""
        ' Text_Mode is the only switch between insert and update: Field_Clear sets "[新規]" (new)
        ' and a list double-click sets "[更新]" (update); any other text leaves i_query empty.
        i_mode = Text_Mode.Text
        If i_mode = "[新規]" Then
            '
            i_query = "insert into Question ("
            i_query = i_query & vbCrLf
            i_query = i_query & "QUESTION_TITLE_NO,"
            i_query = i_query & vbCrLf
            i_query = i_query & "QUESTION_NO,"
            i_query = i_query & vbCrLf
            i_query = i_query & "QUESTION,"
            i_query = i_query & vbCrLf
            i_query = i_query & "ANSWER1,"
            i_query = i_query & vbCrLf
            i_query = i_query & "ANSWER2,"
            i_query = i_query & vbCrLf
            i_query = i_query & "ANSWER3,"
            i_query = i_query & vbCrLf
            i_query = i_query & "ANSWER4,"
            i_query = i_query & vbCrLf
            i_query = i_query & "IMAGE_PATH) values ("
            i_query = i_query & vbCrLf
            '
            i_query = i_query & Question_Title_No & ","
            i_query = i_query & vbCrLf
            i_query = i_query & Question_No & ","
            i_query = i_query & vbCrLf
            '
            i_query = i_query & "?,"
            i_query = i_query & vbCrLf
            i_query = i_query & "?,"
            i_query = i_query & vbCrLf
            i_query = i_query & "?,"
            i_query = i_query & vbCrLf
            i_query = i_query & "?,"
            i_query = i_query & vbCrLf
            i_query = i_query & "?,"
            i_query = i_query & vbCrLf
            i_query = i_query & "?)"
            '
        ElseIf i_mode = "[更新]" Then
            '
            i_query = "update Question set "
            i_query = i_query & vbCrLf
            i_query = i_query & "QUESTION=?,"
            i_query = i_query & vbCrLf
            i_query = i_query & "ANSWER1=?,"
            i_query = i_query & vbCrLf
            i_query = i_query & "ANSWER2=?,"
            i_query = i_query & vbCrLf
            i_query = i_query & "ANSWER3=?,"
            i_query = i_query & vbCrLf
            i_query = i_query & "ANSWER4=?,"
            i_query = i_query & vbCrLf
            i_query = i_query & "IMAGE_PATH=? "
            i_query = i_query & vbCrLf
            i_query = i_query & "where QUESTION_TITLE_NO=" & Question_Title_No & vbCrLf
            i_query = i_query & " and QUESTION_NO=" & Question_No
        End If
        '
        If Not connect_db() Then Exit Sub
        '
        com = New System.Data.OleDb.OleDbCommand(i_query, cn)
        ' This parameter order serves both the insert and the update text, which list their
        ' placeholders in the same sequence.
        com.Parameters.AddWithValue("@QUESTION", Text_Question.Text)
        com.Parameters.AddWithValue("@ANSWER1", Text_Answer1.Text)
        com.Parameters.AddWithValue("@ANSWER2", Text_Answer2.Text)
        com.Parameters.AddWithValue("@ANSWER3", Text_Answer3.Text)
        com.Parameters.AddWithValue("@ANSWER4", Text_Answer4.Text)
        com.Parameters.AddWithValue("@IMAGE_PATH", Txt_Image_Path.Text)
        com.ExecuteNonQuery()
        DRead.Close()
        '
        cn.Close()
        '
        Get_Question_List(Question_Title_No)
        '
        Field_Clear()
        Get_TxtLength()
        '
        MessageBox.Show("登録しました。", "登録", MessageBoxButtons.OK)
        Text_Question.Focus()
        '
    End Sub
    ''' <summary>
    ''' Uses the same Shift-JIS byte measure as Save, so the counters beside each box show exactly
    ''' the figure Save compares with its limits.
    ''' </summary>
    Private Function Get_Byte(ByVal i_text As String) As Integer
        Return System.Text.Encoding.GetEncoding("shift-jis").GetByteCount(i_text)
    End Function
    Private Sub Text_Question_TextChanged(ByVal sender As System.Object,
            ByVal e As System.EventArgs) Handles Text_Question.TextChanged
        ' Str puts a leading space before a non-negative number, which Trim removes, so e.g. 12
        ' bytes shows as "12".
        Text_Question_Byte.Text = Trim(Str(Get_Byte(Text_Question.Text)))
    End Sub
    Private Sub Text_Answer1_TextChanged(ByVal sender As System.Object,
            ByVal e As System.EventArgs) Handles Text_Answer1.TextChanged
        Text_Answer1_Byte.Text = Trim(Str(Get_Byte(Text_Answer1.Text)))
    End Sub
    Private Sub Text_Answer2_TextChanged(ByVal sender As System.Object,
            ByVal e As System.EventArgs) Handles Text_Answer2.TextChanged
        Text_Answer2_Byte.Text = Trim(Str(Get_Byte(Text_Answer2.Text)))
    End Sub
    Private Sub Text_Answer3_TextChanged(ByVal sender As System.Object,
            ByVal e As System.EventArgs) Handles Text_Answer3.TextChanged
        Text_Answer3_Byte.Text = Trim(Str(Get_Byte(Text_Answer3.Text)))
    End Sub
    Private Sub Text_Answer4_TextChanged(ByVal sender As System.Object,
            ByVal e As System.EventArgs) Handles Text_Answer4.TextChanged
        Text_Answer4_Byte.Text = Trim(Str(Get_Byte(Text_Answer4.Text)))
    End Sub
    ''' <summary>
    ''' Copies the chosen picture into the Image_Path folder under its bare file name and keeps only
    ''' that name in Txt_Image_Path; loading a question later rebuilds the full path from Image_Path
    ''' and that name.
    ''' </summary>
    Private Sub Button_LoadImage_Click(ByVal sender As System.Object,
                    ByVal e As System.EventArgs) Handles Button_LoadImage.Click
        Dim i_FileName As String
        '
        With OpenFileDialog1
            .Title = "問題イメージ画像の選択"
            .CheckFileExists = True 'ファイルが存在しない場合に警告
            .CheckPathExists = True 'パスが存在しない場合に警告
            .Filter = "イメージファイル|*.bmp;*.gif;*.jpg;*.jpeg;*.png"
            .FileName = ""
        End With
        '
        If OpenFileDialog1.ShowDialog() = DialogResult.OK Then
            '
            i_FileName = System.IO.Path.GetFileName(OpenFileDialog1.FileName)
            ' 実行パスにimageディレクトリーがなければ作成
            If Not System.IO.Directory.Exists(Image_Path) Then
                System.IO.Directory.CreateDirectory(Image_Path)
            End If
            '
            ' A picture chosen in the image folder itself is already there: it is neither deleted
            ' nor copied onto itself.
            If StrComp(OpenFileDialog1.FileName, System.IO.Path.Combine(Image_Path, i_FileName), CompareMethod.Text) <> 0 Then
                ' 同じ名前のイメージファイルがあればデーターを消去
                If System.IO.File.Exists(System.IO.Path.Combine(Image_Path, i_FileName)) Then
                    ' A file of the same name already in the folder is replaced, so every question
                    ' storing that file name will show the newly copied picture.
                    System.IO.File.Delete(System.IO.Path.Combine(Image_Path, i_FileName))
                End If
                '
                ' 指定されたイメージファイルをimageディレクトリーにコピー
                System.IO.File.Copy(OpenFileDialog1.FileName, System.IO.Path.Combine(Image_Path, i_FileName))
            End If
            '
            ' イメージを表示
            Picture_Image.ImageLocation = System.IO.Path.Combine(Image_Path, i_FileName)
            ' Only the file name, not the folder, is what Save writes to IMAGE_PATH.
            Txt_Image_Path.Text = i_FileName
            '
        End If
        '
    End Sub
    ''' <summary>
    ''' Only the form is cleared here; the copied file stays in the image folder, and the question's
    ''' IMAGE_PATH becomes empty only once Save is pressed.
    ''' </summary>
    Private Sub Button_DeleteImage_Click(ByVal sender As System.Object,
                    ByVal e As System.EventArgs) Handles Button_DeleteImage.Click
        Picture_Image.Image = Nothing
        Txt_Image_Path.Text = ""
    End Sub
    ''' <summary>
    ''' Refreshes all five byte counters at once, used after the boxes are reset or reloaded.
    ''' </summary>
    Private Sub Get_TxtLength()
        Text_Question_Byte.Text = Trim(Str(Get_Byte(Text_Question.Text)))
        Text_Answer1_Byte.Text = Trim(Str(Get_Byte(Text_Answer1.Text)))
        Text_Answer2_Byte.Text = Trim(Str(Get_Byte(Text_Answer2.Text)))
        Text_Answer3_Byte.Text = Trim(Str(Get_Byte(Text_Answer3.Text)))
        Text_Answer4_Byte.Text = Trim(Str(Get_Byte(Text_Answer4.Text)))
    End Sub
    ''' <summary>
    ''' Resets the editor to new-question mode and sets the next question number for the selected
    ''' title: the highest QUESTION_NO plus 1, or 1 when the title has no questions. With no title
    ''' selected (0), the number stays 0. Txt_Image_Path is not reset here, so the last image name
    ''' stays in that box.
    ''' </summary>
    Private Sub Field_Clear()
        Picture_Image.Image = Nothing
        Text_Question.Text = ""
        Text_Answer1.Text = ""
        Text_Answer2.Text = ""
        Text_Answer3.Text = ""
        Text_Answer4.Text = ""
        Text_Question_No.Text = "0"
        Text_Mode.Text = "[新規]"
        Button_Delete.Enabled = False
        Question_No = 0
        '
        Dim i_query As String
        Dim qno As Integer
        '
        Try
            ' A title number of 0 means no title is selected, so both queries are skipped.
            If Question_Title_No <> 0 Then
                i_query = "select * from Question " & vbCrLf
                i_query = i_query & "where QUESTION_TITLE_NO=" & Question_Title_No
                If Not connect_db() Then Exit Sub
                '
                com = New System.Data.OleDb.OleDbCommand(i_query, cn)
                DRead = com.ExecuteReader()
                ' The first query only tests whether the title has any rows; the maximum is read
                ' in a second query because MAX over no rows yields null, which would not convert
                ' to the Integer qno.
                If DRead.HasRows = True Then
                    DRead.Close()
                    '
                    i_query = "select max(QUESTION_NO) as QNO from Question " & vbCrLf
                    i_query = i_query & "where QUESTION_TITLE_NO=" & Question_Title_No
                    '
                    com = New System.Data.OleDb.OleDbCommand(i_query, cn)
                    DRead = com.ExecuteReader()
                    DRead.Read()
                    qno = DRead.Item("QNO")
                    ' Gaps are not reused: with questions 1, 2 and 5 the next number is 6.
                    Question_No = qno + 1
                    Text_Question_No.Text = Trim(Str(Question_No))
                Else
                    Question_No = 1
                    Text_Question_No.Text = Trim(Str(Question_No))
                End If
                DRead.Close()
                disconnect_db()
                '
            End If
            '
        Catch ex As Exception
            disconnect_db()
            MessageBox.Show(ex.Message, "エラー", MessageBoxButtons.OK)
            Exit Sub
        End Try
        '
    End Sub
    ''' <summary>
    ''' Rebuilds the title combo with a blank item at index 0, then one "number：title" item per
    ''' Question_List row in number order. It resets the shared title and question numbers and
    ''' disables the editing buttons until a title is chosen again.
    ''' </summary>
    Private Sub Make_Dropdown()
        '
        Dim i_query As String
        '
        ' ドロップダウンの初期化
        Combo_Question_Title.Items.Clear()
        '
        Combo_Question_Title.Items.Add("")
        '
        Question_Title_No = 0
        Question_No = 0
        Question_Title = ""
        i_query = "select * from Question_List order by QUESTION_TITLE_NO"
        If Not connect_db() Then Exit Sub
        com = New System.Data.OleDb.OleDbCommand(i_query, cn)
        DRead = com.ExecuteReader()
        '
        If DRead.HasRows = True Then
            While DRead.Read()
                ' The full-width "：" joining number and title is the separator the selection
                ' handler splits on to recover the title number.
                Combo_Question_Title.Items.Add(
                    DRead.Item("QUESTION_TITLE_NO").ToString() & "：" & DRead.Item("QUESTION_TITLE").ToString())
            End While
        End If
        DRead.Close()
        cn.Close()
        Button_Del_Title.Enabled = False
        Button_LoadImage.Enabled = False
        Button_DeleteImage.Enabled = False
        Button_Clear.Enabled = False
        Button_Delete.Enabled = False
        Button_Save.Enabled = False
    End Sub
    ''' <summary>
    ''' The parameter has the same name as the shared Question_Title_No and shadows it inside this
    ''' method. Each row shows the question number and the question text, with line breaks removed
    ''' and cut to 50 characters.
    ''' </summary>
    Private Sub Get_Question_List(ByVal Question_Title_No As Integer)
        Dim i_query As String
        Dim i_list As System.Windows.Forms.ListViewItem
        Dim Question As String
        '
        Lst_Question_List.Items.Clear()
        i_query = "select * from Question " & vbCrLf
        i_query = i_query & "where QUESTION_TITLE_NO=" & Question_Title_No & vbCrLf
        i_query = i_query & " order by QUESTION_NO"
        If Not connect_db() Then Exit Sub
        com = New System.Data.OleDb.OleDbCommand(i_query, cn)
        DRead = com.ExecuteReader()
        If DRead.HasRows = True Then
            While DRead.Read()
                Question = DRead.Item("QUESTION").ToString
                ' Removing CR and LF keeps a multi-line question on one list row.
                Question = Question.Replace(vbCr, "").Replace(vbLf, "")
                ' Longer text is cut with a marker: 60 characters show as the first 50 followed by
                ' " ･･･", while 50 or fewer are shown unchanged.
                If Question.Length > 50 Then
                    Question = Mid(Question, 1, 50) & " ･･･"
                Else
                    Question = Mid(Question, 1, 50)
                End If
                i_list = Lst_Question_List.Items.Add(DRead.Item("QUESTION_NO").ToString())
                i_list.SubItems.Add(Question)
            End While
        End If
        DRead.Close()
        cn.Close()
    End Sub
    ''' <summary>
    ''' A real title (index above 0) is split into number and title, its questions are listed and
    ''' editing is enabled; the blank entry clears everything. In both cases Field_Clear runs after
    ''' Question_Title_No is set, so the next question number belongs to the newly chosen title.
    ''' </summary>
    Private Sub Combo_Question_Title_SelectedIndexChanged(ByVal sender As System.Object,
                    ByVal e As System.EventArgs) Handles Combo_Question_Title.SelectedIndexChanged
        '
        Dim Title_List(1) As String
        '
        If Combo_Question_Title.SelectedIndex > 0 Then
            Title_List = Split(Combo_Question_Title.SelectedItem, "：")
            ' Title_List(0) is the number text before "：", converted to Integer on assignment,
            ' e.g. "12：History" gives 12.
            Question_Title_No = Title_List(0)
            Question_Title = Title_List(1)
            Get_Question_List(Question_Title_No)
            '
            Button_Del_Title.Enabled = True
            Button_LoadImage.Enabled = True
            Button_DeleteImage.Enabled = True
            Button_Clear.Enabled = True
            ' Delete stays off until a question is loaded by double-clicking the list.
            Button_Delete.Enabled = False
            Button_Save.Enabled = True
        Else
            Lst_Question_List.Items.Clear()
            Question_Title_No = 0
            Question_Title = ""
            '
            Button_Del_Title.Enabled = False
            Button_LoadImage.Enabled = False
            Button_DeleteImage.Enabled = False
            Button_Clear.Enabled = False
            Button_Delete.Enabled = False
            Button_Save.Enabled = False
        End If
        Field_Clear()
        Get_TxtLength()
        Text_Question.Focus()
    End Sub
    Private Sub Button_Clear_Click(ByVal sender As System.Object,
                    ByVal e As System.EventArgs) Handles Button_Clear.Click
        Field_Clear()
        Get_TxtLength()
        Text_Question.Focus()
    End Sub
    ''' <summary>
    ''' Loads the clicked question into the boxes, switches to update mode and enables Delete; the
    ''' question number taken from the row becomes the key that Save and Delete use.
    ''' </summary>
    Private Sub Lst_Question_List_DoubleClick(ByVal sender As Object,
                    ByVal e As EventArgs) Handles Lst_Question_List.DoubleClick
        '
        Dim i_query As String
        Dim Image_File As String
        i_query = ""
        If Lst_Question_List.SelectedItems(0).Text <> "" Then
            Question_No = Lst_Question_List.SelectedItems(0).Text
            '
            i_query = "select * from Question " & vbCrLf
            i_query = i_query & "where QUESTION_TITLE_NO=" & Question_Title_No & vbCrLf
            i_query = i_query & " and QUESTION_NO=" & Question_No & vbCrLf
            i_query = i_query & " order by QUESTION_NO"
            If Not connect_db() Then Exit Sub
            com = New System.Data.OleDb.OleDbCommand(i_query, cn)
            DRead = com.ExecuteReader()
            If DRead.HasRows = True Then
                DRead.Read()
                Text_Question_No.Text = DRead.Item("QUESTION_NO").ToString()
                Text_Question.Text = DRead.Item("QUESTION").ToString()
                Text_Answer1.Text = DRead.Item("ANSWER1").ToString()
                Text_Answer2.Text = DRead.Item("ANSWER2").ToString()
                Text_Answer3.Text = DRead.Item("ANSWER3").ToString()
                Text_Answer4.Text = DRead.Item("ANSWER4").ToString()
                '
                Image_File = DRead.Item("IMAGE_PATH").ToString()
                ' A question with no stored image name clears the picture and the name box, so no
                ' picture from the previous question stays on screen.
                If Image_File <> "" Then
                    Picture_Image.ImageLocation = System.IO.Path.Combine(Image_Path, Image_File)
                    Txt_Image_Path.Text = DRead.Item("IMAGE_PATH").ToString()
                Else
                    Picture_Image.Image = Nothing
                    Txt_Image_Path.Text = ""
                End If
                Text_Mode.Text = "[更新]"
                Button_Delete.Enabled = True
                Text_Question.Focus()
            End If
            DRead.Close()
            cn.Close()
        End If
    End Sub
    ''' <summary>
    ''' Deletes the question keyed by the shared title and question numbers, which the double-click
    ''' set. Remaining questions are not renumbered, so a later new question still gets the highest
    ''' number plus 1.
    ''' </summary>
    Private Sub Button_Delete_Click(ByVal sender As System.Object,
                    ByVal e As System.EventArgs) Handles Button_Delete.Click
        '
        Dim i_query As String
        '
        If MessageBox.Show("この問題を削除しますか？", "確認", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.No Then
            ' "いいえ"なら何もしない
            Text_Question.Focus()
            Exit Sub
        End If
        '
        i_query = "delete from question " & vbCrLf
        i_query = i_query & "where QUESTION_TITLE_NO=" & Question_Title_No & vbCrLf
        i_query = i_query & " and QUESTION_NO=" & Question_No
        If Not connect_db() Then Exit Sub
        '
        com = New System.Data.OleDb.OleDbCommand(i_query, cn)
        com.ExecuteNonQuery()
        cn.Close()
        Get_Question_List(Question_Title_No)
        '
        Field_Clear()
        Get_TxtLength()
        '
        MessageBox.Show("削除しました。", "削除", MessageBoxButtons.OK)
        Text_Question.Focus()
    End Sub
    ''' <summary>
    ''' Removes every question of the selected title, its Question_List row and its ranking rows,
    ''' then rebuilds both this form's combo and the main form's. Delete_Ranking must run before
    ''' Make_Dropdown, because Make_Dropdown resets Question_Title_No to 0 and Delete_Ranking
    ''' deletes by that number.
    ''' </summary>
    Private Sub Button_Del_Title_Click(ByVal sender As System.Object,
                    ByVal e As System.EventArgs) Handles Button_Del_Title.Click
        Dim i_query As String
        '
        If MessageBox.Show(Question_Title & vbCrLf & "全問題を削除しますか？",
                               "確認", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.No Then
            '
            ' "いいえ"なら何もしない
            Text_Question.Focus()
            Exit Sub
        End If
        '
        If Not connect_db() Then Exit Sub
        i_query = "delete from Question " & vbCrLf
        i_query = i_query & "where QUESTION_TITLE_NO=" & Question_Title_No
        com = New System.Data.OleDb.OleDbCommand(i_query, cn)
        com.ExecuteNonQuery()
        '
        i_query = "delete from Question_list " & vbCrLf
        i_query = i_query & "where QUESTION_TITLE_NO=" & Question_Title_No
        com = New System.Data.OleDb.OleDbCommand(i_query, cn)
        com.ExecuteNonQuery()
        '
        cn.Close()
        '
        Delete_Ranking()
        '
        Make_Dropdown()
        Lst_Question_List.Items.Clear()
        Field_Clear()
        Get_TxtLength()
        '
        Main.Make_Dropdown()
        '
        MessageBox.Show("削除しました。", "削除", MessageBoxButtons.OK)
        Text_Question.Focus()
        '
    End Sub
    ''' <summary>
    ''' Adds a title numbered one above the highest existing number, or 1 when Question_List is
    ''' empty, stores its name through a placeholder, and seeds its ranking rows.
    ''' </summary>
    Private Sub Button_Add_Title_Click(ByVal sender As System.Object,
                    ByVal e As System.EventArgs) Handles Button_Add_Title.Click
        Dim NewTitle As String
        Dim NewTitle_No As Integer
        Dim i_query As String
        '
        NewTitle = InputBox("新しいクイズのタイトルを入力して下さい。", "クイズのタイトル")
        ' InputBox returns an empty string on Cancel, so Cancel and an all-blank name both end
        ' here.
        If Trim(NewTitle) = "" Then
            Exit Sub
        End If
        '
        If MessageBox.Show("｢" & NewTitle & "｣" & vbCrLf &
                   "このタイトルを登録しますか？",
                     "確認", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.No Then
            ' "いいえ"なら何もしない
            Exit Sub
        End If
        '
        If Not connect_db() Then Exit Sub
        '
        i_query = "select * from Question_List "
        com = New System.Data.OleDb.OleDbCommand(i_query, cn)
        DRead = com.ExecuteReader()
        '
        If DRead.HasRows = True Then
            DRead.Close()
            i_query = "select max(QUESTION_TITLE_NO) as QNO from Question_List "
            com = New System.Data.OleDb.OleDbCommand(i_query, cn)
            DRead = com.ExecuteReader()
            DRead.Read()
            NewTitle_No = DRead.Item("QNO")
            ' For example, titles 1, 2 and 4 give the new title number 5.
            NewTitle_No = NewTitle_No + 1
        Else
            NewTitle_No = 1
        End If
        DRead.Close()
        '
        i_query = "insert into Question_List ("
        i_query = i_query & vbCrLf
        i_query = i_query & "QUESTION_TITLE_NO,"
        i_query = i_query & vbCrLf
        i_query = i_query & "QUESTION_TITLE) values ("
        i_query = i_query & vbCrLf
        '
        i_query = i_query & NewTitle_No & ","
        i_query = i_query & vbCrLf
        '
        i_query = i_query & "?)"
        com = New System.Data.OleDb.OleDbCommand(i_query, cn)
        com.Parameters.AddWithValue("@QUESTION_TITLE", NewTitle)
        com.ExecuteNonQuery()
        cn.Close()
        '
        ' ランキングデーターを初期化
        Init_Ranking(NewTitle_No)
        '
        Make_Dropdown()
        ' Make_Dropdown has just set Question_Title_No to 0, so the list is loaded for title
        ' number 0 and Field_Clear leaves the question number at 0 until the user picks a title.
        Get_Question_List(Question_Title_No)
        Field_Clear()
        Get_TxtLength()
        '
        Main.Make_Dropdown()
        '
        MessageBox.Show("追加しました。" & vbCrLf &
                "タイトルを選択して下さい。", "削除", MessageBoxButtons.OK)
        '
    End Sub
    ''' <summary>
    ''' Replaces any ranking rows for Rec_No with ten default entries: IDs 1 to 10 named "Player_1"
    ''' to "Player_10", correct counts 5,5,4,4,3,3,2,2,1,1 and totals from 150 down to 60 in steps
    ''' of 10, e.g. ID 3 gets 4 and 130. Index 0 of both arrays is not used.
    ''' </summary>
    Private Sub Init_Ranking(ByVal Rec_No As Integer)
        Dim i_query As String
        Dim ID As Integer
        Dim ARR_CORRECT_COUNT(10) As Integer
        Dim ARR_TOTAL_POINT(10) As Integer
        '
        ARR_CORRECT_COUNT(1) = 5 : ARR_CORRECT_COUNT(2) = 5 : ARR_CORRECT_COUNT(3) = 4
        ARR_CORRECT_COUNT(4) = 4 : ARR_CORRECT_COUNT(5) = 3 : ARR_CORRECT_COUNT(6) = 3
        ARR_CORRECT_COUNT(7) = 2 : ARR_CORRECT_COUNT(8) = 2 : ARR_CORRECT_COUNT(9) = 1
        ARR_CORRECT_COUNT(10) = 1
        '
        ARR_TOTAL_POINT(1) = 150 : ARR_TOTAL_POINT(2) = 140 : ARR_TOTAL_POINT(3) = 130
        ARR_TOTAL_POINT(4) = 120 : ARR_TOTAL_POINT(5) = 110 : ARR_TOTAL_POINT(6) = 100
        ARR_TOTAL_POINT(7) = 90 : ARR_TOTAL_POINT(8) = 80 : ARR_TOTAL_POINT(9) = 70
        ARR_TOTAL_POINT(10) = 60
        '
        Try
            If Not connect_db() Then Exit Sub
            ' Deleting first means seeding the same title number again does not leave duplicate
            ' IDs.
            i_query = "delete from Ranking "
            i_query = i_query & "where QUESTION_TITLE_NO=" & Rec_No
            com = New System.Data.OleDb.OleDbCommand(i_query, cn)
            com.ExecuteNonQuery()
            '
            For ID = 1 To 10
                i_query = "insert into Ranking ("
                i_query = i_query & vbCrLf
                i_query = i_query & "QUESTION_TITLE_NO,"
                i_query = i_query & vbCrLf
                i_query = i_query & "ID,"
                i_query = i_query & vbCrLf
                i_query = i_query & "PLAYER,"
                i_query = i_query & vbCrLf
                i_query = i_query & "CORRECT_COUNT,"
                i_query = i_query & vbCrLf
                i_query = i_query & "TOTAL_POINT) values ("
                i_query = i_query & vbCrLf
                i_query = i_query & Rec_No & ","
                i_query = i_query & vbCrLf
                i_query = i_query & ID & ","
                i_query = i_query & vbCrLf
                ' Str gives the ID with a leading space, which Trim removes, so ID 7 becomes the
                ' name Player_7.
                i_query = i_query & "'Player_" & Trim(Str(ID)) & "',"
                i_query = i_query & vbCrLf
                i_query = i_query & ARR_CORRECT_COUNT(ID) & ","
                i_query = i_query & vbCrLf
                i_query = i_query & ARR_TOTAL_POINT(ID) & ")"
                com = New System.Data.OleDb.OleDbCommand(i_query, cn)
                com.ExecuteNonQuery()
            Next
            cn.Close()
            '
        Catch ex As Exception
            cn.Close()
            MessageBox.Show(ex.Message, "エラー", MessageBoxButtons.OK)
            Exit Sub
        End Try
    End Sub
    ''' <summary>
    ''' Deletes by the shared Question_Title_No, so callers must run it while that still holds the
    ''' number of the title being removed.
    ''' </summary>
    Private Sub Delete_Ranking()
        Dim i_query As String
        '
        Try
            If Not connect_db() Then Exit Sub
            i_query = "delete from Ranking "
            i_query = i_query & "where QUESTION_TITLE_NO=" & Question_Title_No
            com = New System.Data.OleDb.OleDbCommand(i_query, cn)
            com.ExecuteNonQuery()
            cn.Close()
            '
        Catch ex As Exception
            cn.Close()
            MessageBox.Show(ex.Message, "エラー", MessageBoxButtons.OK)
            Exit Sub
        End Try
    End Sub
    ''' <summary>
    ''' Writes the password to Passwd row ID=1; a blank or whitespace-only box is stored as the
    ''' literal text "Nothing", which the load step turns back into an empty box, while other text
    ''' is stored as typed, surrounding spaces included.
    ''' </summary>
    Private Sub Btn_PassSave_Click(ByVal sender As System.Object,
                                   ByVal e As System.EventArgs) Handles Btn_PassSave.Click
        '
        Dim Passwd As String
        Dim i_query As String
        '
        If Trim(Txt_Passwd.Text) = "" Then
            Passwd = "Nothing"
        Else
            Passwd = Txt_Passwd.Text
        End If
        '
        Try
            If Not connect_db() Then Exit Sub
            '
            i_query = "update Passwd set PASSWD=? " & vbCrLf
            i_query = i_query & "where ID=1"
            com = New System.Data.OleDb.OleDbCommand(i_query, cn)
            com.Parameters.AddWithValue("@PASSWD", Passwd)
            com.ExecuteNonQuery()
            disconnect_db()
            MessageBox.Show("登録しました。", "完了", MessageBoxButtons.OK)
        Catch ex As Exception
            disconnect_db()
            MessageBox.Show(ex.Message, "エラー", MessageBoxButtons.OK)
            Exit Sub
        End Try
        '
    End Sub
End Class
