Imports System.Security.Cryptography
Imports System.Security.Principal
Imports System.Text
Imports System.Data.SQLite

''' <summary>
''' The form signs users in through SampleIPrincipal and, while USER_ADD is set, shows Button1 and
''' Button2 for registering, re-registering or deleting tblUSER rows. Registration never updates a
''' row in place: it deletes the login ID and then inserts a fresh row.
''' </summary>
Public Class frmLogin
    ''' <summary>
    ''' The principal is built from the typed name and password. On success it becomes the
    ''' application's current principal, the user is recorded in PET.担当, the main menu opens, and
    ''' the 23 combo boxes on frmMAIN are filled by category through cmbSET.
    ''' </summary>
    Private Sub OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK.Click
        Dim id As SampleIPrincipal = New SampleIPrincipal(UsernameTextBox.Text, PasswordTextBox.Text)
        ' The password box is cleared before the result is checked, so every attempt, failed or
        ' not, needs the password typed again.
        PasswordTextBox.Text = ""
        ' Any login attempt switches add mode off, though Button1 and Button2 keep their current
        ' visibility here.
        USER_ADD = False
        If id.Identity.IsAuthenticated = False Then
            MsgBox("ユーザ名とパスワードのペアが間違っています")

            Exit Sub
        Else
            ' From here on GetUserName sees this principal instead of the Windows user set in
            ' frmLogin_Load.
            My.User.CurrentPrincipal = id
            Me.Close()
            PET.担当 = UsernameTextBox.Text
            frmMAINMENU.Show()
            ' Some categories fill more than one box: パターン goes to 4 and 5, 選択 to 6 and 7, 納骨 to
            ' 14 and 20, and 担当 to 15 and 17.
            cmbSET(frmMAIN.ComboBox1, "種類", "0")
            cmbSET(frmMAIN.ComboBox2, "死因", "0")
            cmbSET(frmMAIN.ComboBox3, "葬儀組合", "0")
            cmbSET(frmMAIN.ComboBox4, "パターン", "0")
            cmbSET(frmMAIN.ComboBox5, "パターン", "0")
            cmbSET(frmMAIN.ComboBox6, "選択", "0")
            cmbSET(frmMAIN.ComboBox7, "選択", "0")
            cmbSET(frmMAIN.ComboBox8, "ご遺体", "0")
            cmbSET(frmMAIN.ComboBox9, "ご葬儀", "0")
            cmbSET(frmMAIN.ComboBox10, "ご火葬", "0")
            cmbSET(frmMAIN.ComboBox11, "棺", "0")
            cmbSET(frmMAIN.ComboBox12, "お骨上", "0")
            cmbSET(frmMAIN.ComboBox13, "ご返骨", "0")
            cmbSET(frmMAIN.ComboBox14, "納骨", "0")
            cmbSET(frmMAIN.ComboBox15, "担当", "0")
            cmbSET(frmMAIN.ComboBox16, "支払", "0")
            cmbSET(frmMAIN.ComboBox17, "担当", "0")
            cmbSET(frmMAIN.ComboBox18, "商品", "0")
            cmbSET(frmMAIN.ComboBox19, "来館動機", "0")
            cmbSET(frmMAIN.ComboBox20, "納骨", "0")
            cmbSET(frmMAIN.ComboBox21, "棚グループ", "0")
            cmbSET(frmMAIN.ComboBox22, "棚縦番", "0")
            cmbSET(frmMAIN.ComboBox23, "棚横番", "0")
        End If
    End Sub

    ''' <summary>
    ''' End stops the whole application at once, not only this form.
    ''' </summary>
    Private Sub Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel.Click
        End
    End Sub

    Public Function GetUserName() As String
        If TypeOf My.User.CurrentPrincipal Is WindowsPrincipal Then
            Dim parts() As String = Split(My.User.Name, "\")
            Return parts(1)
        Else
            Return My.User.Name
        End If
    End Function

    ''' <summary>
    ''' Registers the typed user. An existing login ID needs a Yes confirmation and its old password
    ''' first. Then the row is deleted, the new password is salted and hashed, and a new row is
    ''' inserted.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Dim rd As SQLiteDataReader = Nothing
        Dim msg As String = ""
        Dim RetSts As Long = 0
        Dim R_PW_HASH, sql, R_SLT As String
        sql = ""
        rd = Nothing
        ' R_PW_HASH holds the trimmed plain password until get_hash overwrites it with the hash.
        R_PW_HASH = Trim(PasswordTextBox.Text)
        Dim name As String = Trim(UsernameTextBox.Text)
        ' Doubling single quotes keeps a name such as O'Neil inside the quoted SQL literals below,
        ' where it becomes O''Neil.
        Dim sqlName As String = name.Replace("'", "''")
        ' A new salt is made for every registration, so storing the same password twice gives
        ' different hashes.
        R_SLT = CreateSalt()
        sql = " SELECT * "
        sql = sql + " FROM"
        sql = sql + "  tblUSER"
        sql = sql + " WHERE"
        sql = sql + "  tblUSER.ログインID='" & sqlName & "';"

        ' On failure the status and message come back in RetSts and msg. rd may or may not have
        ' been set, so it is closed only when present.
        If ZDLL.getDataReaderSQLite(CURRENTDB, sql, rd, msg, RetSts) = False Then
            MessageBox.Show(RetSts & vbCr & msg, Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)
            If Not rd Is Nothing Then
                rd.Close()
            End If
            Exit Sub
        End If
        ' Read moves to the first matching row, and HasRows then tells whether the login ID is
        ' already registered.
        rd.Read()
        '*******************************
        If rd.HasRows Then
            If MessageBox.Show("既に登録があります。" & vbCrLf & "更新しますか？", "ユーザ更新確認", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.No Then
                rd.Close()
                Exit Sub
            End If
            ' The form is made always-on-top in frmLogin_Load, so this is turned off to let the
            ' InputBox show above it.
            TopMost = False
            ' The old password is checked against what is typed into the InputBox, not against
            ' PasswordTextBox, which holds the new password. Cancel returns "", which is checked
            ' like any other input.
            Dim id As SampleIPrincipal = New SampleIPrincipal(UsernameTextBox.Text, InputBox("パスワードの確認", "登録していたパスワードを入力してください。", "", -1, -1))
            If id.Identity.IsAuthenticated = False Then
                MsgBox("パスワードが間違っていいるので操作をキャンセルします。")
                rd.Close()
                Exit Sub
            End If

        End If
        rd.Close()
        '***********************************
        sql = " DELETE  "
        sql = sql + " FROM"
        sql = sql + "  tblUSER"
        sql = sql + " WHERE"
        sql = sql + "  tblUSER.ログインID='" & sqlName & "';"
        If ZDLL.getDataReaderSQLite(CURRENTDB, sql, rd, msg, RetSts) = False Then
            MessageBox.Show(RetSts & vbCr & msg, Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)
            If Not rd Is Nothing Then
                rd.Close()
            End If
            Exit Sub
        End If
        '***********************************
        get_hash(name, R_PW_HASH, R_SLT)
        rd.Close()
        sql = " INSERT INTO"
        sql = sql + "  tblUSER ("
        sql = sql + "  ユーザID,"
        sql = sql + "  ログインID,"
        sql = sql + "  PWハッシュ,"
        sql = sql + "  ソルト"
        sql = sql + "  )"
        sql = sql + " SELECT"
        ' ユーザID is the insert time as a 14-digit yyyyMMddHHmmss string.
        sql = sql + "'" & Format(Now, "yyyyMMddHHmmss") & "' AS ユーザID,"
        sql = sql + "'" & sqlName & "' AS ログインID,"
        sql = sql + "'" & R_PW_HASH & "' AS PWハッシュ,"
        sql = sql + "'" & R_SLT & "' AS ソルト;"
        If ZDLL.getDataReaderSQLite(CURRENTDB, sql, rd, msg, RetSts) = False Then
            MessageBox.Show(RetSts & vbCr & msg, Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)
            If Not rd Is Nothing Then
                rd.Close()
            End If
            Exit Sub
        Else
            rd.Close()
            MessageBox.Show("ユーザ登録が完了しました。" & vbCrLf & "追加モードを解除します。")
            USER_ADD = False
            Button1.Visible = USER_ADD
            Button2.Visible = USER_ADD
        End If
    End Sub

    ''' <summary>
    ''' The salt is put in front of the trimmed password and the result is encoded as UTF-16LE.
    ''' SHA-1 turns it into 20 bytes, which Base64 turns into a 28-character string written back
    ''' into pw.
    ''' </summary>
    Sub get_hash(ByVal name As String, ByRef pw As String, ByVal slt As String)
        Dim Hash() As Byte
        Dim pass As String
        Dim UnicodeBytes() As Byte
        Dim Sha1 As SHA1CryptoServiceProvider

        pass = slt & Trim(pw)
        UnicodeBytes = Encoding.Unicode.GetBytes(pass)
        Sha1 = New SHA1CryptoServiceProvider
        Hash = Sha1.ComputeHash(UnicodeBytes)
        pw = Convert.ToBase64String(Hash)
    End Sub

    Private Function CreateSalt() As String
        ' The upper bound 15 gives 16 bytes, which Base64 turns into 24 characters ending in "==".
        Dim bytes(15) As Byte
        Using rng As New RNGCryptoServiceProvider()
            rng.GetBytes(bytes)
        End Using
        Return Convert.ToBase64String(bytes)
    End Function

    ''' <summary>
    ''' The form stays on top until a confirmation InputBox needs it lowered.
    ''' InitializeWithWindowsUser makes the Windows account the current principal until OK_Click
    ''' replaces it.
    ''' </summary>
    Private Sub frmLogin_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.TopMost = True
        My.User.InitializeWithWindowsUser()
        ' The add and delete buttons appear only when USER_ADD was set before this form loaded.
        Button1.Visible = USER_ADD
        Button2.Visible = USER_ADD
        cmbSET(UsernameTextBox, "担当", "0")
    End Sub

    ''' <summary>
    ''' Pressing "a" while Button1 has focus registers the typed user with 権限 = 1. Any other key
    ''' only ends add mode and hides both buttons.
    ''' </summary>
    Private Sub Button1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Button1.KeyPress
        Select Case e.KeyChar
            Case "a"c
                Dim rd As SQLiteDataReader = Nothing
                Dim msg As String = ""
                Dim RetSts As Long = 0
                Dim R_PW_HASH, sql, R_SLT As String
                sql = ""
                rd = Nothing
                R_PW_HASH = Trim(PasswordTextBox.Text)
                Dim name As String = Trim(UsernameTextBox.Text)
                Dim sqlName As String = name.Replace("'", "''")
                R_SLT = CreateSalt()
                '登録済みのユーザは、クリックの時と同じく登録していたパスワードを確かめてから置き換える
                If ZDLL.getDataReaderSQLite(CURRENTDB, "SELECT ログインID FROM tblUSER WHERE ログインID = @name;", rd, msg, RetSts, New SQLiteParameter("@name", name)) AndAlso rd.Read() Then
                    rd.Close()
                    TopMost = False
                    ' A wrong confirmation exits before the lines at the end, so add mode and the
                    ' buttons stay on.
                    If New SampleIPrincipal(name, InputBox("パスワードの確認", "登録していたパスワードを入力してください。", "", -1, -1)).Identity.IsAuthenticated = False Then
                        MsgBox("パスワードが間違っていいるので操作をキャンセルします。")
                        Exit Sub
                    End If
                End If
                If rd IsNot Nothing Then rd.Close()
                '***********************************
                sql = " DELETE  "
                sql = sql + " FROM"
                sql = sql + "  tblUSER"
                sql = sql + " WHERE"
                sql = sql + "  tblUSER.ログインID='" & sqlName & "';"
                If ZDLL.getDataReaderSQLite(CURRENTDB, sql, rd, msg, RetSts) = False Then
                    MessageBox.Show(RetSts & vbCr & msg, Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)
                    If Not rd Is Nothing Then
                        rd.Close()
                    End If
                    Exit Sub
                End If
                '***********************************
                get_hash(name, R_PW_HASH, R_SLT)
                rd.Close()
                sql = " INSERT INTO"
                sql = sql + "  tblUSER ("
                sql = sql + "  ユーザID,"
                sql = sql + "  ログインID,"
                sql = sql + "  PWハッシュ,"
                sql = sql + "  ソルト,"
                sql = sql + "  権限"
                sql = sql + "  )"
                sql = sql + " SELECT"
                sql = sql + "'" & Format(Now, "yyyyMMddHHmmss") & "' AS ユーザID,"
                sql = sql + "'" & sqlName & "' AS ログインID,"
                sql = sql + "'" & R_PW_HASH & "' AS PWハッシュ,"
                sql = sql + "'" & R_SLT & "' AS ソルト,"
                ' Only this insert sets 権限. Button1_Click leaves the column to whatever the table
                ' supplies.
                sql = sql + "1 AS 権限;"
                If ZDLL.getDataReaderSQLite(CURRENTDB, sql, rd, msg, RetSts) = False Then
                    MessageBox.Show(RetSts & vbCr & msg, Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)
                    If Not rd Is Nothing Then
                        rd.Close()
                    End If
                    Exit Sub
                Else
                    rd.Close()
                    MessageBox.Show("管理者の登録が完了しました。")
                End If
        End Select
        USER_ADD = False
        Button1.Visible = USER_ADD
        Button2.Visible = USER_ADD
    End Sub

    ''' <summary>
    ''' Pressing "d" while Button2 has focus deletes the typed login ID. Any other key only ends add
    ''' mode.
    ''' </summary>
    Private Sub Button2_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Button2.KeyPress
        Select Case e.KeyChar
            Case "d"c
                Dim rd As SQLiteDataReader = Nothing
                Dim msg As String = ""
                Dim RetSts As Long = 0
                Dim R_PW_HASH, sql, R_SLT As String
                sql = ""
                rd = Nothing
                R_PW_HASH = Trim(PasswordTextBox.Text)
                Dim name As String = Trim(UsernameTextBox.Text)
                R_SLT = Format(Now, "HHmmss")
                ' The name has already been trimmed, so " admin " is refused too.
                If name = "admin" Then
                    MessageBox.Show("adminユーザは削除できません。")
                    Exit Sub
                End If
                Dim sqlName As String = name.Replace("'", "''")
                '***********************************
                sql = " DELETE  "
                sql = sql + " FROM"
                sql = sql + "  tblUSER"
                sql = sql + " WHERE"
                sql = sql + "  tblUSER.ログインID='" & sqlName & "';"
                ' The number of deleted rows is not checked, so a name that does not exist still
                ' reports success.
                If ZDLL.getDataReaderSQLite(CURRENTDB, sql, rd, msg, RetSts) = False Then
                    MessageBox.Show(RetSts & vbCr & msg, Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)
                    If Not rd Is Nothing Then
                        rd.Close()
                    End If
                    Exit Sub
                End If
                '***********************************

                rd.Close()
                MessageBox.Show("ユーザ削除が完了しました。")
                ' The username list is reloaded without the deleted user, and the box falls back
                ' to admin.
                cmbSET(UsernameTextBox, "担当", "0")
                UsernameTextBox.Text = "admin"

        End Select
        USER_ADD = False
        Button1.Visible = USER_ADD
        Button2.Visible = USER_ADD
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        ' While SplashScreen1 is open, this button ends the application. Otherwise it clears
        ' C_USER and closes only this form.
        If My.Application.OpenForms("SplashScreen1") IsNot Nothing Then
            End
        Else
            C_USER = False
            Me.Close()
        End If
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click

    End Sub
End Class
