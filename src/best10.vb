' Shows and resets a ten-place ranking for the current question title, kept in the Ranking table
' of an OLE DB database. On load, the title's rows are read in ID order, and each ID from 1 to 10
' fills its own name, score and correct-count labels. Clicking the clear label reads the password
' from row ID 1 of Passwd and, if one is set, asks for it. After a Yes/No confirmation it deletes
' the title's rows, inserts ten placeholder rows and closes the form. Both handlers use the shared
' connection cn, opened by connect_db, and the shared com and DRead objects.
Imports System.Data.OleDb

Public Class best10

    '========================
    'ﾗﾍﾞﾙクリック時の処理
    '========================
    Private Sub Label_RankingClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label_RankingClear.Click

        Dim Kekka As DialogResult

        Dim strsql As String

        Dim passwd As String

        'パスワード用変数
        Dim passwd_db As String


        Dim ID As Integer
        ' Both arrays have indices 0 to 10; only 1 to 10 are filled and read, matching the ID loop
        ' below.
        Dim seikaikazu(10) As Integer
        Dim point(10) As Integer

        'パスワードテーブル読み込み
        strsql = "select PASSWD from Passwd where ID=1"

        Try

            'DB接続
            If connect_db() = False Then
                Exit Sub
            End If


            com = New OleDbCommand(strsql, cn)
            DRead = com.ExecuteReader()

            ' The result of Read is not checked, so the next line depends on row ID 1 existing.
            DRead.Read()

            passwd_db = DRead("PASSWD")

            DRead.Close()

            'DB切断
            disconnect_db()

            'パスワードがセットされていた場合
            If Trim(passwd_db) <> "Nothing" Then

                ' The prompt appears only when the trimmed stored value is not the literal text
                ' "Nothing". InputBox returns an empty string on Cancel, so an empty entry is
                ' treated the same as cancelling.
                passwd = InputBox("パスワードを入力して下さい。", "パスワード")

                'キャンセルが選択され時は何もしない
                If passwd = "" Then
                    Exit Sub
                End If

                'パスワードがDBと異なる場合
                If passwd <> passwd_db Then
                    ' The typed text is compared exactly, without the Trim used in the check
                    ' above.
                    MessageBox.Show("パスワードが一致しません。", "エラー", MessageBoxButtons.OK)
                    Exit Sub
                End If

            End If


        Catch ex As Exception

            ' Any failure while reading the password ends the handler here, before the
            ' confirmation, so nothing is deleted.
            MessageBox.Show(ex.Message, "エラー", MessageBoxButtons.OK)

            'DB内が切断されていない場合切断
            If Not IsNothing(DRead) Then DRead.Close()
            If Not IsNothing(cn) Then disconnect_db()

            Exit Sub

        End Try

        '正解数をセット
        seikaikazu(1) = 5
        ' These are the seed values for the reset. Correct counts fall by one every two ranks,
        ' from 5 down to 1, and points drop by 10 per rank, from 150 to 60. For example, rank 3
        ' gets 4 correct answers and 130 points.
        seikaikazu(2) = 5
        seikaikazu(3) = 4
        seikaikazu(4) = 4
        seikaikazu(5) = 3
        seikaikazu(6) = 3
        seikaikazu(7) = 2
        seikaikazu(8) = 2
        seikaikazu(9) = 1
        seikaikazu(10) = 1

        '得点をセット
        point(1) = 150
        point(2) = 140
        point(3) = 130
        point(4) = 120
        point(5) = 110
        point(6) = 100
        point(7) = 90
        point(8) = 80
        point(9) = 70
        point(10) = 60

        'メッセージボックスを表示
        Kekka = MessageBox.Show("ランキングを初期化しますか？", "確認", MessageBoxButtons.YesNo)

        'いいえが選択されている場合
        If Kekka = DialogResult.No Then

            ' No leaves the ranking untouched. The confirmation comes only after the password has
            ' passed, so a wrong password never reaches it.
            Exit Sub

        End If

        Try

            'DB接続
            If connect_db() = False Then
                Exit Sub
            End If


            'データの削除（該当問題タイトルＮＯ）
            strsql = "delete from Ranking "

            ' Only rows for the current question title are removed, so rankings for other titles
            ' stay.
            strsql = strsql & "where QUESTION_TITLE_NO=" & Question_Title_No


            com = New OleDbCommand(strsql, cn)
            com.ExecuteNonQuery()

            ' Each pass inserts one row. For example, ID 4 gives (title, 4, 'Player_4', 4, 120).
            ' Str(4) returns " 4" with a leading sign space, which Trim removes before it goes
            ' into the name.
            For ID = 1 To 10

                'Insert文
                strsql = "insert into Ranking (" & vbCrLf

                'QUESTION_TITLE_NO
                strsql = strsql & "QUESTION_TITLE_NO," & vbCrLf
                strsql = strsql & "ID," & vbCrLf
                strsql = strsql & "PLAYER," & vbCrLf
                strsql = strsql & "CORRECT_COUNT," & vbCrLf
                strsql = strsql & "TOTAL_POINT) values (" & vbCrLf


                strsql = strsql & Question_Title_No & "," & vbCrLf
                strsql = strsql & ID & "," & vbCrLf
                strsql = strsql & "'Player_" & Trim(Str(ID)) & "'," & vbCrLf
                strsql = strsql & seikaikazu(ID) & "," & vbCrLf
                strsql = strsql & point(ID) & ")"

                'コマンド
                com = New OleDbCommand(strsql, cn)
                com.ExecuteNonQuery()

            Next

            'データベース切断
            cn.Close()


            MessageBox.Show("初期化しました。", "完了", MessageBoxButtons.OK)

            'フォーム閉じる
            Me.Close()

        Catch ex As Exception

            'データベース切断
            cn.Close()

            ' The statements run one at a time without a transaction, so any rows already deleted
            ' or inserted before a failure stay as they are.
            MessageBox.Show(ex.Message, "エラー", MessageBoxButtons.OK)

        End Try


    End Sub

    '==================
    'フォームロード時の処理
    '==================
    Private Sub best10_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        Dim ID As Integer
        Dim SeikaiKazu As Integer
        Dim strsql As String
        Dim name As String
        Dim point As Integer

        Try

            ' Ordering by ID fills the labels from first place down, though each row is placed by
            ' its ID and not by its position.
            strsql = "select ID,PLAYER,CORRECT_COUNT,TOTAL_POINT from Ranking " & vbCrLf
            strsql = strsql & "where QUESTION_TITLE_NO=" & Question_Title_No & vbCrLf

            strsql = strsql & " order by ID"


            'DB接続
            If connect_db() = False Then
                Exit Sub
            End If

            com = New OleDbCommand(strsql, cn)
            DRead = com.ExecuteReader()

            ' When the title has no rows, every label keeps its designer text.
            If DRead.HasRows = True Then

                While DRead.Read() = True

                    ' The typed getters expect integer and text columns. A null or differently
                    ' typed value throws and is reported by the Catch below.
                    ID = DRead.GetInt32(0)
                    name = DRead.GetString(1)
                    SeikaiKazu = DRead.GetInt32(2)
                    point = DRead.GetInt32(3)

                    ' IDs outside 1 to 10 match no case and are skipped.
                    Select Case ID
                        Case 1
                            Label_Name1.Text = name
                            Label_point1.Text = "得点：" & Trim(Str(point))
                            Label_Seikai1.Text = "正解数：" & Trim(Str(SeikaiKazu))

                        Case 2
                            Label_Name2.Text = name
                            Label_point2.Text = "得点：" & Trim(Str(point))
                            Label_Seikai2.Text = "正解数：" & Trim(Str(SeikaiKazu))

                        Case 3
                            Label_Name3.Text = name
                            Label_point3.Text = "得点：" & Trim(Str(point))
                            Label_Seikai3.Text = "正解数：" & Trim(Str(SeikaiKazu))

                        Case 4
                            Label_Name4.Text = name
                            Label_point4.Text = "得点：" & Trim(Str(point))
                            Label_Seikai4.Text = "正解数：" & Trim(Str(SeikaiKazu))

                        Case 5
                            Label_Name5.Text = name
                            Label_point5.Text = "得点：" & Trim(Str(point))
                            Label_Seikai5.Text = "正解数：" & Trim(Str(SeikaiKazu))

                        Case 6
                            Label_Name6.Text = name
                            Label_point6.Text = "得点：" & Trim(Str(point))
                            Label_Seikai6.Text = "正解数：" & Trim(Str(SeikaiKazu))

                        Case 7
                            Label_Name7.Text = name
                            Label_point7.Text = "得点：" & Trim(Str(point))
                            Label_Seikai7.Text = "正解数：" & Trim(Str(SeikaiKazu))

                        Case 8
                            Label_Name8.Text = name
                            Label_point8.Text = "得点：" & Trim(Str(point))
                            Label_Seikai8.Text = "正解数：" & Trim(Str(SeikaiKazu))

                        Case 9
                            Label_Name9.Text = name
                            Label_point9.Text = "得点：" & Trim(Str(point))
                            Label_Seikai9.Text = "正解数：" & Trim(Str(SeikaiKazu))

                        Case 10
                            Label_Name10.Text = name
                            Label_point10.Text = "得点：" & Trim(Str(point))
                            Label_Seikai10.Text = "正解数：" & Trim(Str(SeikaiKazu))

                    End Select

                End While

            End If

            DRead.Close()

            'DB切断
            cn.Close()

        Catch ex As Exception

            MessageBox.Show(ex.Message, "エラー", MessageBoxButtons.OK)

            'DB内が切断されていない場合切断
            If Not IsNothing(DRead) Then
                ' The connection is closed here only when DRead exists.
                DRead.Close()
                cn.Close()

            End If

        End Try


    End Sub

End Class
