''' <summary>
''' Checks a typed licence code against the value decrypted from a fixed string. On a match it
''' stores this machine's PC code and unlocks the Main form's features without a restart.
''' </summary>
Public Class licence
    Private Sub Button_OK_Click(sender As System.Object, e As System.EventArgs) Handles Button_OK.Click

        Dim LicenceCode As String

        If Trim(TextBox_Licence.Text) = "" Then
            MessageBox.Show("ライセンスコードを入力して下さい。", "エラー", MessageBoxButtons.OK)
            TextBox_Licence.Focus()
        Else
            ' The input must equal the decrypted value exactly. Only the emptiness check above
            ' trims spaces.
            LicenceCode = Decryption("<03HM.-?")
            If TextBox_Licence.Text = LicenceCode Then
                ' On the next start, Main_Load compares this stored value with a fresh MakePcCode
                ' to set PC_Mode 1 again.
                Set_RegistKey("Quiz4", "PC_Code", MakePcCode)
                PC_Mode = 1
                Main.Button_Regist.Enabled = False
                Main.Button_Add.Enabled = True
                ' Ranking is enabled only if a title is already selected, matching the Main combo
                ' handler.
                If Main.Combo_Question_Title.SelectedIndex > 0 Then
                    Main.Button_Ranking.Enabled = True
                End If
                MessageBox.Show("ご登録ありがとうございます。", "登録完了", MessageBoxButtons.OK)
                Me.Close()
            Else
                MessageBox.Show("ライセンスコードが違います。", "エラー", MessageBoxButtons.OK)
                TextBox_Licence.Focus()
                Exit Sub
            End If
        End If
    End Sub

End Class
