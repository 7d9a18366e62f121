Imports System.Reflection

Public Class LoginTests

    ''' <summary>
    ''' Fills in the login form's user name and password and clicks OK; the handlers below call it
    ''' each time a login form appears.
    ''' </summary>
    Private Shared Sub Login(ByVal f As Form, ByVal name As String, ByVal pw As String)
        Dim l As frmLogin = DirectCast(f, frmLogin)
        l.UsernameTextBox.Text = name
        l.PasswordTextBox.Text = pw
        l.OK.PerformClick()
    End Sub

    ''' <summary>
    ''' Delivers one key character to a control by invoking the protected Control.OnKeyPress through
    ''' reflection, which raises the control's KeyPress handlers as a real key press would.
    ''' </summary>
    Private Shared Sub KeyPress(ByVal c As Control, ByVal key As Char)
        GetType(Control).GetMethod("OnKeyPress", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(c, {New KeyPressEventArgs(key)})
    End Sub

    ''' <summary>admin は管理者モード、違うパスワードは断られる</summary>
    <Fact>
    Public Sub AdminLoginAndWrongPassword()
        UI(Sub()
               ' The handlers are registered in the order the forms should appear. The first login
               ' gets a wrong password, the resulting message box is closed with OK, and the
               ' second login gets the right pair. All of them must be in place before menu.Show
               ' opens the login.
               WhenShown("frmLogin", Sub(f) Login(f, "admin", "wrong"))
               WhenShown("MessageBox", Sub(f) f.DialogResult = DialogResult.OK)
               WhenShown("frmLogin", Sub(f) Login(f, "admin", "admin"))
               Dim menu As frmMAINMENU = Forms().frmMAINMENU
               menu.Show()
               WaitPending()
               Assert.Contains("ユーザ名とパスワードのペアが間違っています", Messages)
               Assert.Equal("管理者モードでログイン中", menu.Label2.Text)
               Assert.True(menu.Button8.Enabled AndAlso menu.Button13.Enabled)
               Assert.Equal("admin", PET.担当)
           End Sub)
    End Sub

    ''' <summary>追加モードで登録したユーザに切り替えるとユーザモード。更新は古いパスワードを聞く。</summary>
    <Fact>
    Public Sub AddedUserSwitchesToUserMode()
        UI(Sub()
               WhenShown("frmLogin", Sub(f) Login(f, "admin", "admin"))
               Dim menu As frmMAINMENU = Forms().frmMAINMENU
               menu.Show()
               WaitPending()
               ' 新規ユーザ追加モード（マスタ画面 Button8）
               WhenShown("frmMASTER", Sub(f)
                                          DirectCast(f, frmMASTER).Button8.PerformClick()
                                          f.Close()
                                      End Sub)
               menu.Button8.PerformClick()
               WaitPending()
               Assert.True(USER_ADD)
               ' ユーザ切替の画面でユーザを追加し、そのユーザでログインする
               WhenShown("frmLogin", Sub(f)
                                         Dim l As frmLogin = DirectCast(f, frmLogin)
                                         Assert.True(l.Button1.Visible)
                                         l.UsernameTextBox.Text = "山田"
                                         l.PasswordTextBox.Text = "pw1"
                                         ' Button1, visible in add mode, registers the typed pair
                                         ' first; the login with the same pair must then succeed.
                                         l.Button1.PerformClick()
                                         Login(f, "山田", "pw1")
                                     End Sub)
               menu.Button10.PerformClick()
               WaitPending()
               ' Registering a user ends add mode. A user stored with 権限 0 gets user mode, with
               ' menu buttons 8 and 13 disabled.
               Assert.Contains("ユーザ登録が完了しました。" & vbCrLf & "追加モードを解除します。", Messages)
               Assert.False(USER_ADD)
               Assert.Equal("ユーザモードでログイン中", menu.Label2.Text)
               Assert.False(menu.Button8.Enabled OrElse menu.Button13.Enabled)
               Assert.Equal(0L, SQL("SELECT 権限 FROM tblUSER WHERE ログインID = @n", P("@n", "山田")))
           End Sub)
    End Sub

    ''' <summary>キー a で管理者を登録、キー d でユーザを削除（admin は消せない）</summary>
    <Fact>
    Public Sub KeyAAddsAdministratorKeyDDeletesButNeverAdmin()
        UI(Sub()
               Dim l As frmLogin = Forms().frmLogin
               ' USER_ADD is set directly instead of through the master form, so the login form
               ' shown below by ShowDialog opens in add mode.
               USER_ADD = True
               WhenShown("frmLogin", Sub(f)
                                         l.UsernameTextBox.Text = "佐藤"
                                         l.PasswordTextBox.Text = "pw2"
                                         ' Key a on Button1 stores the user with 権限 1, and the
                                         ' stored pair then authenticates through
                                         ' SampleIPrincipal.
                                         KeyPress(l.Button1, "a"c)
                                         Assert.Equal(1L, SQL("SELECT 権限 FROM tblUSER WHERE ログインID = @n", P("@n", "佐藤")))
                                         Assert.True(New SampleIPrincipal("佐藤", "pw2").Identity.IsAuthenticated)
                                         l.UsernameTextBox.Text = "admin"
                                         ' Key d on Button2 deletes the user named in the box, but
                                         ' for admin it only shows a message. The queries after
                                         ' the dialog closes check that 佐藤 is gone and admin
                                         ' remains.
                                         KeyPress(l.Button2, "d"c)
                                         Assert.Contains("adminユーザは削除できません。", Messages)
                                         l.UsernameTextBox.Text = "佐藤"
                                         KeyPress(l.Button2, "d"c)
                                         f.Close()
                                     End Sub)
               l.ShowDialog()
               WaitPending()
               Assert.Null(SQL("SELECT 権限 FROM tblUSER WHERE ログインID = @n", P("@n", "佐藤")))
               Assert.NotNull(SQL("SELECT 権限 FROM tblUSER WHERE ログインID = 'admin'"))
           End Sub)
    End Sub

    ''' <summary>登録済みのユーザの更新は（キー a でも）、登録していたパスワードを聞き、違えば取りやめる</summary>
    <Fact>
    Public Sub UpdatingAUserAsksForTheOldPassword()
        UI(Sub()
               Dim l As frmLogin = Forms().frmLogin
               USER_ADD = True
               WhenShown("frmLogin", Sub(f)
                                         l.UsernameTextBox.Text = "山田"
                                         l.PasswordTextBox.Text = "pw1"
                                         l.Button1.PerformClick()
                                         ' The same update is tried twice: with a wrong old
                                         ' password it is cancelled and pw2 must not authenticate,
                                         ' and with pw1 it goes through. typed is a copy of old
                                         ' for use inside the lambda.
                                         For Each old As String In {"wrong", "pw1"}
                                             Dim typed As String = old
                                             ' The confirmation message is answered Yes, and the
                                             ' next handler fills the first text box of the
                                             ' password prompt and presses its OK button.
                                             AnswerMessage(DialogResult.Yes)
                                             WhenShown("", Sub(box)
                                                               box.Controls.OfType(Of TextBox)().First().Text = typed
                                                               box.Controls.OfType(Of Button)().First(Function(b) b.Text = "OK").PerformClick()
                                                           End Sub)
                                             l.PasswordTextBox.Text = "pw2"
                                             ' Button1's click is raised through the protected
                                             ' OnClick by reflection. pw2 must authenticate only
                                             ' when the old password typed was pw1.
                                             GetType(Control).GetMethod("OnClick", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(l.Button1, {EventArgs.Empty})
                                             Assert.Equal(old = "pw1", New SampleIPrincipal("山田", "pw2").Identity.IsAuthenticated)
                                         Next
                                         ' キー a（管理者として登録）も、登録済みのユーザは古いパスワードを聞く
                                         WhenShown("", Sub(box)
                                                           box.Controls.OfType(Of TextBox)().First().Text = "wrong"
                                                           box.Controls.OfType(Of Button)().First(Function(b) b.Text = "OK").PerformClick()
                                                       End Sub)
                                         ' Key a with a wrong old password must leave the user
                                         ' unchanged: pw2 still authenticates, pw9 is not stored,
                                         ' and 権限 stays 0 instead of becoming administrator.
                                         l.PasswordTextBox.Text = "pw9"
                                         KeyPress(l.Button1, "a"c)
                                         WaitPending()
                                         Assert.True(New SampleIPrincipal("山田", "pw2").Identity.IsAuthenticated)
                                         Assert.Equal(0L, SQL("SELECT 権限 FROM tblUSER WHERE ログインID = @n", P("@n", "山田")))
                                         f.Close()
                                     End Sub)
               l.ShowDialog()
               WaitPending()
               Assert.Contains("パスワードが間違っていいるので操作をキャンセルします。", Messages)
               ' pw1 no longer authenticates, because the second loop pass replaced it with pw2.
               Assert.False(New SampleIPrincipal("山田", "pw1").Identity.IsAuthenticated)
           End Sub)
    End Sub
End Class
