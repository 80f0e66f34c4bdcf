' Shared routines and program-wide state: startup path setup, a single shared Jet database
' connection, INI and registry access, sound playback, combo-box preselection, a machine code
' built from a network MAC address, and a reversible character-shift encoding. StartUp must run
' before connect_db because it fills Data_Path, and disconnect_db assumes connect_db has already
' set cn. The database password is stored encoded and passed through Decryption when the
' connection string is built. The sound routines share one SoundPlayer field, so StopSound can
' halt whichever asynchronous sound was started last.
Imports System.Runtime.InteropServices
Imports System.Text

Module Module1
    ''' <summary>
    ''' cn is set by connect_db and cleared by disconnect_db.
    ''' </summary>
    Public DRead As OleDb.OleDbDataReader
    Public com As OleDb.OleDbCommand
    Public cn As OleDb.OleDbConnection
    ''' <summary>
    ''' These paths are filled by StartUp and are empty until it runs.
    ''' </summary>
    Public Exe_Path As String
    Public Data_Path As String
    Public Image_Path As String
    Public Question_Title_No As Integer
    Public Question_No As Integer
    Public Question_Title As String
    Public Reg_PCCode As String
    Public Get_PCCode As String
    Public PC_Mode As Integer

    '=========================================================
    ' INIファイル用API
    '=========================================================
    Declare Function GetPrivateProfileString Lib "kernel32" Alias "GetPrivateProfileStringA" _
                   (ByVal lpApplicationName As String, _
                    ByVal lpKeyName As String, _
                    ByVal lpDefault As String, _
                    ByVal lpReturnedString As StringBuilder, _
                    ByVal nSize As UInt32, _
                    ByVal lpFileName As String) As UInt32
    Declare Function WritePrivateProfileString Lib "kernel32" Alias "WritePrivateProfileStringA" _
                   (ByVal lpApplicationName As String, _
                    ByVal lpKeyName As String, _
                    ByVal lpString As String, _
                    ByVal lpFileName As String) As Integer

    ''' <summary>
    ''' Holds the most recently created player so StopSound can stop it; each PlaySound call
    ''' replaces it.
    ''' </summary>
    Private player As System.Media.SoundPlayer = Nothing

    '=========================================================
    ' スタートアップ
    '=========================================================
    Sub StartUp()
        ' Paths are resolved from the executable's folder, not the working directory, so they do
        ' not depend on how the program was launched.
        Exe_Path = System.IO.Path.GetDirectoryName(Reflection.Assembly.GetExecutingAssembly.Location)
        Image_Path = System.IO.Path.Combine(Exe_Path, "image")
        Data_Path = System.IO.Path.Combine(Exe_Path, "quiz4.mdb")
        ' A missing database file ends the whole process with End after the warning, so no caller
        ' ever sees a missing Data_Path.
        If Not (System.IO.File.Exists(Data_Path)) Then
            MessageBox.Show("データベースファイルが見つかりません", "ファイルエラー", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End
        End If
        ' The image folder, unlike the database, is created on demand rather than treated as an
        ' error.
        If Not (System.IO.Directory.Exists(Image_Path)) Then
            System.IO.Directory.CreateDirectory(Image_Path)
        End If
        PC_Mode = 0
    End Sub

    '=========================================================
    ' DB接続
    '=========================================================
    Public Function connect_db() As Boolean
        Dim ret As Boolean
        Dim Encrypted_Passwd As String = "<ENCODED_DB_PASSWORD>"

        Try
            ' The password is stored encoded and decoded here through Decryption, so it only has
            ' to be kept in the encoded form that Encryption produces.
            cn = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;" & _
                                           "Data Source=" & Data_Path & _
                                           "; Jet OLEDB:Database Password=" & Decryption(Encrypted_Passwd) & ";")
            cn.Open()
            ret = True
        Catch ex As Exception
            ' On any failure the error text is shown and False is returned; cn may then hold an
            ' unopened connection.
            MsgBox(ex.Message, , "エラー") 'エラーメッセージの表示
            ret = False
        End Try
        Return ret
    End Function

    '===================================================================
    ' DB切断
    '===================================================================
    Public Sub disconnect_db()
        ' Throws if cn is Nothing, so call this only after connect_db has created the connection.
        cn.Close()
        cn = Nothing
    End Sub

    '===================================================================
    ' INI読込
    '===================================================================
    Public Function ReadIni(ByVal FName As String, _
                             ByVal SName As String, _
                             ByVal KName As String, _
                             ByVal Def As String) As String

        ' The buffer holds 256 characters, so the API returns at most 255 characters of a value;
        ' Def is returned when the section or key is missing.
        Dim sb As StringBuilder
        Dim n As UInt32

        ' 取得文字列のインスタンス生成
        sb = New StringBuilder(256)

        ' API関数の呼び出し
        n = GetPrivateProfileString(SName, _
                                    KName, _
                                    Def, _
                                    sb, _
                                    Convert.ToUInt32(sb.Capacity), _
                                    FName)

        ' 取得した文字列を返す
        ReadIni = sb.ToString()

    End Function

    '===================================================================
    ' INI書込
    '===================================================================
    Public Function WriteIni(ByVal FName As String, _
                             ByVal SName As String, _
                             ByVal KName As String, _
                             ByVal ParaStr As String) As Boolean

        ' API関数の呼び出し
        If WritePrivateProfileString(SName, _
                                     KName, _
                                     ParaStr, _
                                     FName) <> 0 Then
            ' WritePrivateProfileString returns nonzero on success, which is mapped to True.
            WriteIni = True     ' OK
        Else
            WriteIni = False    ' NG
        End If

    End Function

    ' レジストリの「HKEY_CURRENT_USER」に「software」という名前のサブキーを作成し、
    ' 文字列を書き込む関数
    '---------------------------------------------------------------------
    ' 第１！引数：i_SubKey (書き込み場所のディレクトリ名)
    ' 第２～第３引数：レジストリの値ペア("キー","文字列")
    Public Sub Set_RegistKey(ByVal i_SubKey As String, ByVal i_Key As String, ByVal i_string As String)
        ' CreateSubKey opens the key if it exists and creates it otherwise, so repeated calls
        ' overwrite the value in place.
        Dim rk As Microsoft.Win32.RegistryKey

        'HKEY_CURRENTH_USERにあるサブキーを開く
        rk = Microsoft.Win32.Registry.CurrentUser

        '存在しない場合は作成する
        rk = rk.CreateSubKey("software\" + i_SubKey)

        '値を書き込む
        rk.SetValue(i_Key, i_string)

        '閉じる
        rk.Close()
    End Sub

    ' レジストリの「HKEY_CURRENT_USER」にある「software」内の文字列を返す
    '---------------------------------------------------------------------
    ' 第１引数：i_SubKey    (書き込み場所のディレクトリ名)
    ' 第２引数：i_Key       (キー)
    ' 戻り値：取得した文字列
    Public Function Get_RegistKey(ByVal i_SubKey As String, ByVal i_Key As String) As String
        Dim rk As Microsoft.Win32.RegistryKey

        'HKEY_CURRENTH_USERにあるサブキーを開く
        rk = Microsoft.Win32.Registry.CurrentUser
        Try
            ' OpenSubKey returns Nothing for a missing subkey, and the next line then raises the
            ' NullReferenceException handled below.
            rk = rk.OpenSubKey("software\" + i_SubKey)
            ' A missing value inside an existing subkey yields the String.Empty default instead of
            ' an exception.
            Get_RegistKey = rk.GetValue(i_Key, String.Empty)
            rk.Close()
        Catch ex As NullReferenceException
            ' Both a missing subkey and a missing value therefore come back as an empty string.
            Get_RegistKey = ""
            If rk IsNot Nothing Then rk.Close()
        End Try

    End Function

    ' レジストリの「HKEY_CURRENT_USER」に指定されたサブキー以下を削除する
    '---------------------------------------------------------------------
    ' 第一引数：i_SubKey    (書き込み場所のディレクトリ名)
    '---------------------------------------------------------------------
    Public Sub Del_RegistKey(ByVal i_SubKey As String)
        ' DeleteSubKey raises an exception when the subkey does not exist or still has child keys.
        Dim rk As Microsoft.Win32.RegistryKey

        'HKEY_CURRENTH_USERにあるサブキーを開く
        rk = Microsoft.Win32.Registry.CurrentUser

        'サブキーを削除する
        rk.DeleteSubKey("software\" + i_SubKey)

        '閉じる
        rk.Close()
    End Sub

    '===================================================================
    ' サウンド
    '===================================================================
    Public Sub PlaySound_OK()
        ' PlaySync blocks the caller until the OK sound finishes.
        Dim st As System.IO.Stream = My.Resources.se_OK
        player = New System.Media.SoundPlayer(st)
        player.PlaySync()
    End Sub

    Public Sub PlaySound_NG()
        Dim st As System.IO.Stream = My.Resources.se_NG
        player = New System.Media.SoundPlayer(st)
        player.PlaySync()
    End Sub

    ''' <summary>
    ''' Play returns at once, so this sound keeps running until it ends or StopSound is called.
    ''' </summary>
    Public Sub PlaySound_question_start()
        Dim st As System.IO.Stream = My.Resources.se_question_start
        player = New System.Media.SoundPlayer(st)
        player.Play()
    End Sub

    Public Sub PlaySound_question()
        Dim st As System.IO.Stream = My.Resources.se_question
        player = New System.Media.SoundPlayer(st)
        player.Play()
    End Sub

    ''' <summary>
    ''' Blocks until the finish sound ends, like the OK and NG sounds.
    ''' </summary>
    Public Sub PlaySound_question_finish()
        Dim st As System.IO.Stream = My.Resources.se_question_finish
        player = New System.Media.SoundPlayer(st)
        player.PlaySync()
    End Sub

    ''' <summary>
    ''' Only the last player is tracked, so this stops at most one sound.
    ''' </summary>
    Public Sub StopSound()
        If player IsNot Nothing Then
            player.Stop()
            player.Dispose()
            player = Nothing
        End If
    End Sub

    '===================================================================
    ' コンボボックスの起動時表示処理
    '===================================================================
    Public Sub Search_DropDown(ByVal i_ComboName As Object, _
                               ByVal Search_Key As Long)
        ' Items are expected in "key:label" form; the scan starts at index 1, so item 0 serves as
        ' the fallback selection.
        Dim lp_start As Long = 1
        Dim lp_end As Long = i_ComboName.Items.Count - 1
        Dim lp As Long
        Dim Split_String As String()
        ' Each candidate is actually selected during the scan, so selection-change handlers fire
        ' for every item visited.
        For lp = lp_start To lp_end
            i_ComboName.SelectedIndex = lp
            Split_String = Split(i_ComboName.SelectedItem, ":")
            If i_ComboName.SelectedItem <> "" Then
                ' Late binding compares the text before the colon with the numeric key, so
                ' "12:Math" matches Search_Key 12.
                If Split_String(0) = Search_Key Then
                    Exit Sub
                End If
            End If
        Next
        ' Reached only when no item matched; with one item or fewer the loop does not run and item
        ' 0 is selected directly.
        i_ComboName.SelectedIndex = 0
    End Sub

    '===================================================================
    ' PCコード生成
    '===================================================================
    Public Function MakePcCode() As String
        ' Only the first adapter that WMI reports with a MAC address is used, so the result
        ' depends on adapter enumeration order.
        Dim Data_Array(8) As Integer
        Dim Conv_String As String = ""
        Dim PCcode As String = ""
        Dim wkarray As Object
        Dim i As Integer
        Dim MAC As String = ""

        '管理情報をクエリ言語形式で指定する
        Dim mgmt As String = "SELECT * FROM Win32_NetworkAdapter WHERE MACAddress IS NOT NULL"
        '管理オブジェクトの取得
        For Each objItem In GetObject("winmgmts:").ExecQuery(mgmt)

            MAC = objItem.MACAddress
            Exit For
        Next

        wkarray = Split(MAC, ":")
        For i = 0 To 5

            ' Each of the six hex bytes becomes a three-digit decimal, e.g. "0A" gives "010",
            ' building an 18-digit string.
            Conv_String = Conv_String & Right("000" & Trim(Str(Val("&h" & wkarray(i)))), 3)

        Next

        ' The 18 digits are read as nine two-digit numbers, giving a nine-character code.
        For i = 0 To 8

            Data_Array(i) = Val(Mid(Conv_String, i * 2 + 1, 2))
            Select Case Data_Array(i)

                ' 0–25 map to "A"–"Z", 26–47 to "A"–"V", 48–57 to "0"–"9", 58–64 to "T"–"Z", 65–90
                ' to themselves, and 91–99 to "0"–"8"; e.g. a pair "12" gives "M" and "50" gives
                ' "2".
                Case 0 To 25
                    PCcode = PCcode & Chr(Data_Array(i) + 65)
                Case 26 To 47
                    PCcode = PCcode & Chr(Data_Array(i) + 39)
                Case 48 To 57
                    PCcode = PCcode & Chr(Data_Array(i))
                Case 58 To 64
                    PCcode = PCcode & Chr(Data_Array(i) + 26)
                Case 65 To 90
                    PCcode = PCcode & Chr(Data_Array(i))
                Case 91 To 99
                    PCcode = PCcode & Chr(Data_Array(i) - 43)
            End Select

        Next

        Return (PCcode)
    End Function

    '===================================================================
    ' 暗号化ファンクション
    '===================================================================
    Public Function Encryption(ByVal i_txt As String) As String
        ' Shifts characters down: digits 48–57 become 43–52 and lowercase letters 97–122 become
        ' 53–78, so "a1" encodes to "5,".
        Dim Conv_String As String = ""

        Dim Caren As String
        Dim Romaji As Integer

        Dim Conv_Num As Integer = 0

        For Conv_Num = 1 To Len(i_txt)


            Caren = Mid(i_txt, Conv_Num, 1)
            Romaji = Asc(Caren)

            ' Any character that is not a digit or a lowercase letter is dropped, so the output
            ' can be shorter than the input.
            Select Case Romaji
                Case 48 To 57
                    Conv_String = Conv_String & Chr(Romaji - 5)
                Case 97 To 122
                    Conv_String = Conv_String & Chr(Romaji - 44)

            End Select

        Next

        Return (Conv_String)

    End Function

    '===================================================================
    ' 復号化ファンクション
    '===================================================================
    Public Function Decryption(ByVal i_txt As String) As String

        ' Reverses Encryption: codes 43–52 move up by 5 and 53–78 move up by 44, so "5," decodes
        ' back to "a1".
        Dim Conv_String As String = ""
        Dim Caren As String
        Dim Romaji As Integer

        Dim Conv_Num As Integer = 0

        For Conv_Num = 1 To Len(i_txt)


            Caren = Mid(i_txt, Conv_Num, 1)
            Romaji = Asc(Caren)

            ' The two ranges do not overlap, so each encoded character maps back to exactly one
            ' original digit or lowercase letter.
            Select Case Romaji
                Case 43 To 52
                    Conv_String = Conv_String & Chr(Romaji + 5)
                Case 53 To 78
                    Conv_String = Conv_String & Chr(Romaji + 44)

            End Select

        Next

        Return (Conv_String)

    End Function


End Module
