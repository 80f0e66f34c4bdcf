' Runs the quiz's start form. On load it fills the title dropdown from the Question_List table and
' compares the PC_Code stored under Quiz4 with the one MakePcCode computes; a match sets PC_Mode
' to 1 and turns on the Add button. Choosing a title sets the shared Question_Title_No and
' Question_Title, which the question dialog then uses. The Add button opens the edit dialog,
' behind a password read from the Passwd table.
Imports System.Data.OleDb

Public Class Main
    Private Sub Main_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

        ' ライセンス判定
        StartUp()

        ' This runs before the PC_Code check, so both shared title values are reset and Start
        ' stays disabled until a title is picked.
        Make_Dropdown()

        Set_RegistKey("Quiz4", "Dummy", Now())

        Reg_PCCode = Get_RegistKey("Quiz4", "PC_Code")
        Get_PCCode = MakePcCode()

        ' If the codes do not match, PC_Mode and both buttons keep the values the designer gave
        ' them.
        If Reg_PCCode = Get_PCCode Then
            PC_Mode = 1
            Button_Add.Enabled = True
            Button_Regist.Enabled = False
        End If

    End Sub
    Private Sub Button_Start_Click(sender As System.Object, e As System.EventArgs) Handles Button_Start.Click

        ' Question_Title is not empty here, because Start is enabled only after the combo handler
        ' has set a real title.
        If MessageBox.Show("｢" & Question_Title & "｣" & vbCrLf & "の問題に挑戦しますか？", "確認", MessageBoxButtons.YesNo) = DialogResult.No Then
            Exit Sub
        End If

        question.ShowDialog()

    End Sub
    Private Sub Button_Add_Click(sender As System.Object, e As System.EventArgs) Handles Button_Add.Click

        Dim strSQL As String
        Dim strPasswd As String
        Dim Dlg As String

        Dim New_Dlg As New edit

        strSQL = "select PASSWD from Passwd where ID=1"

        Try

            If Not connect_db() Then Exit Sub

            com = New OleDbCommand(strSQL, cn)
            DRead = com.ExecuteReader()
            DRead.Read()

            strPasswd = DRead.Item("PASSWD")

            DRead.Close()
            disconnect_db()

            ' The text "Nothing" in the column, compared after trimming, means no password is set,
            ' so the edit dialog opens without a prompt.
            If Trim(strPasswd) <> "Nothing" Then

                Dlg = InputBox("パスワードを入力して下さい。", "パスワード")

                ' Cancel and empty input both return "", so the method ends without showing an
                ' error.
                If Dlg = "" Then Exit Sub

                ' The typed text must match the stored value exactly, with no trimming, even
                ' though the "Nothing" test above trims.
                If Dlg = strPasswd Then
                    New_Dlg.ShowDialog()
                Else
                    MessageBox.Show("パスワードが一致しません。", "エラー", MessageBoxButtons.OK)
                    Exit Sub
                End If
            Else
                ' パスワードが初期設定であればノーパスワードに

                New_Dlg.ShowDialog()
                Exit Sub

            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, "エラー", MessageBoxButtons.OK)
            If Not IsNothing(DRead) Then DRead.Close()
            If Not IsNothing(cn) Then disconnect_db()

        End Try
        New_Dlg.Dispose()

    End Sub
    Sub Make_Dropdown()

        Dim strSQL As String

        Combo_Question_Title.Items.Clear()

        ' The blank item at index 0 stands for "no title"; the selection handler treats index 0 as
        ' clearing the selection.
        Combo_Question_Title.Items.Add("")

        Question_Title_No = 0
        Question_Title = ""

        strSQL = "select * from Question_List order by QUESTION_TITLE_NO"

        If Not connect_db() Then Exit Sub

        com = New OleDbCommand(strSQL, cn)
        DRead = com.ExecuteReader()

        If DRead.HasRows Then
            Do While DRead.Read
                ' Each entry is "number：title" with a full-width colon, which the selection
                ' handler splits again. For example, "3：Animals" gives Question_Title_No 3.
                Combo_Question_Title.Items.Add(DRead.Item("QUESTION_TITLE_NO").ToString + "：" + DRead.Item("QUESTION_TITLE").ToString)
            Loop
        End If

        DRead.Close()
        cn.Close()

    End Sub

    Private Sub Button_Regist_Click(sender As System.Object, e As System.EventArgs) Handles Button_Regist.Click

        Dim Dlg As New licence

        Dlg.ShowDialog()
        ' Disposed at once: under Mono, finalizing an undisposed dialog together with the message
        ' boxes it owned can end the program.
        Dlg.Dispose()

    End Sub
    Private Sub Combo_Question_Title_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles Combo_Question_Title.SelectedIndexChanged

        Dim stc() As String

        If Combo_Question_Title.SelectedIndex > 0 Then
            ' stc(1) keeps only the text before any second full-width colon in the title.
            stc = Split(Combo_Question_Title.SelectedItem, "：")
            Question_Title_No = CInt(stc(0))
            Question_Title = stc(1)
            Button_Start.Enabled = True
            ' Ranking needs both a chosen title and PC_Mode 1. licence.vb applies the same rule
            ' when registration succeeds.
            If PC_Mode = 1 Then
                Button_Ranking.Enabled = True
            End If
        Else
            Question_Title_No = 0
            Question_Title = ""
            Button_Start.Enabled = False
            Button_Ranking.Enabled = False
        End If

    End Sub
    Private Sub Button_Ranking_Click(sender As System.Object, e As System.EventArgs) Handles Button_Ranking.Click

        Dim Dlg As New best10

        Dlg.ShowDialog()
        Dlg.Dispose()

    End Sub

End Class
