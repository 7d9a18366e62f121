Imports System.Drawing.Drawing2D
Imports System.Runtime.InteropServices



''' <summary>
''' Main menu form: it shows the login state, sends the user to the other forms, and turns most of
''' its buttons on or off from a license table that the embedded browser loads.
''' </summary>
Public Class frmMAINMENU


    ''' <summary>
    ''' Opens frmMAIN modeless and hides the menu. Activated then keeps the menu hidden while
    ''' frmMAIN stays open.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        frmMAIN.Show()
        Me.Hide()
    End Sub

    ''' <summary>
    ''' OpenForms is looked up by form name, so this test only works while frmMAIN keeps that name.
    ''' </summary>
    Private Sub frmMAINMENU_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        If My.Application.OpenForms.Item("frmMAIN") IsNot Nothing Then
            Me.Hide()
        End If
    End Sub


    ''' <summary>
    ''' End stops the whole process at once, so closing the menu also closes every other open form
    ''' without their own closing handlers running.
    ''' </summary>
    Private Sub frmMAINMENU_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        End
    End Sub

    ''' <summary>
    ''' Order matters here: Main() runs first, the INI settings are copied into PET, login runs
    ''' modal, and the license page is requested last. Its DocumentCompleted handler runs later,
    ''' after Load has returned.
    ''' </summary>
    Private Sub frmMAINMENU_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.SuspendLayout()

        ' Runs before any getIniVal call below.
        Call Main() '共通モジュールのメインを呼び出す

        PET.葉書 = ZDLL.getIniVal("PRT", "HAGAKI")
        PET.屋号 = ZDLL.getIniVal("COMP", "COMPNAME")
        PET.郵便番号 = ZDLL.getIniVal("COMP", "ZIP")
        PET.住所 = ZDLL.getIniVal("COMP", "ADD")
        PET.電話 = ZDLL.getIniVal("COMP", "TEL")
        PET.ファックス = ZDLL.getIniVal("COMP", "FAX")
        PET.銀行 = ZDLL.getIniVal("COMP", "BANK")
        PET.口座 = ZDLL.getIniVal("COMP", "NUM")
        PET.連番識別 = ZDLL.getIniVal("RENBAN", "NUM")
        PET.消費税 = ZDLL.getIniVal("RENBAN", "TAX")
        PET.税計算 = ZDLL.getIniVal("RENBAN", "K")
        PET.日数調整 = ZDLL.getIniVal("RENBAN", "HOYO")
        ' The button is 100x100, and the ellipse is inset 8 px on each side, giving an 84 px
        ' circle. Clicks and drawing outside the circle are clipped by the Region.
        Button1.SetBounds(0, 0, 100, 100)
        Dim gp As New Drawing2D.GraphicsPath()
        gp.AddEllipse(New Rectangle(8, 8, 84, 84))
        Button1.Region = New Region(gp)

        ' Login is modal, so nothing below runs until frmLogin closes. A user who is not
        ' authenticated ends the process before ResumeLayout is reached.
        frmLogin.ShowDialog()
        If My.User.IsAuthenticated Then
            Label1.Text = "使用者 " & My.User.Name
        Else
            Label1.Text = "User not authenticated"

            End
        End If

        ' Only the Administrator role enables Button8 and Button13. Button10 repeats this same
        ' block after a re-login.
        If My.User.IsInRole(Microsoft.VisualBasic.ApplicationServices.BuiltInRole.Administrator) Then
            Label2.Text = "管理者モードでログイン中"
            Button8.Enabled = True
            Button13.Enabled = True
        Else
            Label2.Text = "ユーザモードでログイン中"
            Button8.Enabled = False
            Button13.Enabled = False
        End If
        ' Navigation is asynchronous. The license check happens in WebBrowser1_DocumentCompleted
        ' once the page arrives, and Button17 can start it again.
        WebBrowser1.Navigate("http://www.license-host.example/license/userdb.cgi?table=user")
        Me.ResumeLayout()
    End Sub


    ''' <summary>
    ''' MouseDown, MouseHover, MouseLeave and MouseUp swap among three images. Leave and Up both
    ''' restore the normal image.
    ''' </summary>
    Private Sub Button1_MouseDown(sender As Object, e As MouseEventArgs) Handles Button1.MouseDown
        Button1.Image = My.Resources.受付ボタン31
    End Sub


    Private Sub Button1_MouseHover(sender As Object, e As EventArgs) Handles Button1.MouseHover
        Button1.Image = My.Resources.受付ボタン2
    End Sub


    Private Sub Button1_MouseLeave(sender As Object, e As EventArgs) Handles Button1.MouseLeave
        Button1.Image = My.Resources.受付ボタン
    End Sub

    Private Sub Button1_MouseUp(sender As Object, e As MouseEventArgs) Handles Button1.MouseUp
        Button1.Image = My.Resources.受付ボタン
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        End
    End Sub

    Private Sub Button8_Click(sender As Object, e As EventArgs) Handles Button8.Click
        frmMASTER.ShowDialog()
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        frmKENSAKU.ShowDialog()
    End Sub

    ''' <summary>
    ''' Sets frmSERCHE's date range to one whole calendar month. DateTimePicker1 gets the 1st of the
    ''' month that holds the offset date, and DateTimePicker2 is one month later minus one day,
    ''' which is the last day of that month. Example for "四十九日": if 48 days ago falls on the 20th of
    ''' a month, the range runs from that month's 1st to its last day. "今日" covers today from
    ''' 0:00:00 to 23:59:59. Any other value leaves both pickers unchanged.
    ''' </summary>
    Private Sub dateSET(z As String)
        With frmSERCHE
            Select Case z
                Case "四十九日"
                    ' Format returns a string, and it is turned back into a Date when assigned to
                    ' Value.
                    .DateTimePicker1.Value = Format(DateAdd("d", -48, Now), "yyyy/MM/01")
                    .DateTimePicker2.Value = DateAdd("d", -1, DateAdd("m", 1, .DateTimePicker1.Value))
                Case "百箇日"
                    .DateTimePicker1.Value = Format(DateAdd("d", -99, Now), "yyyy/MM/01")
                    .DateTimePicker2.Value = DateAdd("d", -1, DateAdd("m", 1, .DateTimePicker1.Value))
                Case "一周忌"
                    ' The "YYYY" interval moves back by whole years, so for this case and the ones
                    ' below only the month of the current date is kept.
                    .DateTimePicker1.Value = Format(DateAdd("YYYY", -1, Now), "yyyy/MM/01")
                    .DateTimePicker2.Value = DateAdd("d", -1, DateAdd("m", 1, .DateTimePicker1.Value))
                Case "三回忌"
                    .DateTimePicker1.Value = Format(DateAdd("YYYY", -2, Now), "yyyy/MM/01")
                    .DateTimePicker2.Value = DateAdd("d", -1, DateAdd("m", 1, .DateTimePicker1.Value))
                Case "七回忌"
                    .DateTimePicker1.Value = Format(DateAdd("YYYY", -6, Now), "yyyy/MM/01")
                    .DateTimePicker2.Value = DateAdd("d", -1, DateAdd("m", 1, .DateTimePicker1.Value))
                Case "十三回忌"
                    .DateTimePicker1.Value = Format(DateAdd("YYYY", -12, Now), "yyyy/MM/01")
                    .DateTimePicker2.Value = DateAdd("d", -1, DateAdd("m", 1, .DateTimePicker1.Value))
                Case "今日"
                    .DateTimePicker1.Value = Format(Now, "yyyy-MM-dd 0:00:00")
                    .DateTimePicker2.Value = Format(Now, "yyyy-MM-dd 23:59:59")
            End Select
        End With
    End Sub


    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        ' 先にモードレスで開いた一覧を ShowDialog し直すと、Mono では使えないままで Load も来ない。毎回新しい一覧で開く
        frmSERCHE.Dispose()
        ' KEN and CALL_FRM are set before the search form is created and shown, so its Load sees
        ' them.
        KEN = True
        CALL_FRM = Me.Name
        Me.Hide()
        With frmSERCHE
            .CheckBox1.Checked = False
            .CheckBox3.Checked = True
            .CheckBox4.Checked = False
            .RadioButton4.Checked = True
            .ComboBox1.Text = "四十九日"
            .ComboBox6.Text = "四十九日"
            Call Me.dateSET("四十九日")
            .TextBox1.Text = ""
            ' The combo boxes must be filled before dateSET runs, because dateSET only sets the
            ' pickers. ShowDialog blocks until the search form closes.
            .ShowDialog()
        End With
    End Sub

    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        ' Disposing the default instance makes the next frmSERCHE reference build a new form, as
        ' Button4 explains.
        frmSERCHE.Dispose()
        KEN = True
        CALL_FRM = Me.Name
        Me.Hide()
        With frmSERCHE
            .CheckBox1.Checked = False
            .CheckBox3.Checked = True
            .CheckBox4.Checked = False
            .RadioButton4.Checked = True
            .ComboBox1.Text = "百箇日"
            .ComboBox6.Text = "百箇日"
            Call Me.dateSET("百箇日")
            .TextBox1.Text = ""
            .ShowDialog()

        End With

    End Sub

    Private Sub Button6_Click(sender As Object, e As EventArgs) Handles Button6.Click
        frmSERCHE.Dispose()
        KEN = True
        CALL_FRM = Me.Name
        Me.Hide()
        With frmSERCHE
            ' Unlike Button4, Button5 and Button7, this case sets no radio button, combo box or
            ' date range, so the fresh instance keeps its designer defaults.
            .CheckBox1.Checked = True
            .CheckBox3.Checked = False
            .CheckBox4.Checked = True
            .TextBox1.Text = ""
            .ShowDialog()

        End With
    End Sub

    Private Sub Button7_Click(sender As Object, e As EventArgs) Handles Button7.Click
        frmSERCHE.Dispose()
        KEN = True
        CALL_FRM = Me.Name
        Me.Hide()
        With frmSERCHE
            .CheckBox1.Checked = False
            .CheckBox3.Checked = True
            .CheckBox4.Checked = False
            ' RadioButton3 is chosen with the "今日" range instead of RadioButton4.
            .RadioButton3.Checked = True
            Call Me.dateSET("今日")
            .TextBox1.Text = ""
            .ShowDialog()
        End With
    End Sub

    Private Sub Button9_Click(sender As Object, e As EventArgs) Handles Button9.Click
        frmTANA.ShowDialog()
    End Sub

    ''' <summary>
    ''' C_USER is set True before the dialog. If it comes back False, the labels and the admin-only
    ''' buttons stay as they were. Otherwise the same checks as in Load run again, and a user who is
    ''' not authenticated ends the process.
    ''' </summary>
    Private Sub Button10_Click(sender As Object, e As EventArgs) Handles Button10.Click
        C_USER = True
        frmLogin.ShowDialog()
        If C_USER = False Then Exit Sub

        If My.User.IsAuthenticated Then
            Label1.Text = "使用者 " & My.User.Name
        Else
            Label1.Text = "User not authenticated"
            End
        End If

        If My.User.IsInRole(Microsoft.VisualBasic.ApplicationServices.BuiltInRole.Administrator) Then
            Label2.Text = "管理者モードでログイン中"
            Button8.Enabled = True
            Button13.Enabled = True
        Else
            Label2.Text = "ユーザモードでログイン中"
            Button8.Enabled = False
            Button13.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' URIAGE_VIEW is called on frmMASTER before it is shown modal, so the form is already set up
    ''' when it appears.
    ''' </summary>
    Private Sub Button13_Click(sender As Object, e As EventArgs) Handles Button13.Click
        frmMASTER.URIAGE_VIEW()
        frmMASTER.ShowDialog()
    End Sub

    Private Sub Button16_Click(sender As Object, e As EventArgs) Handles Button16.Click
        frmHAGAKI.ShowDialog()
    End Sub

    ''' <summary>
    ''' Unlike Button4 through Button7, this does not dispose frmSERCHE and opens it modeless.
    ''' loadDATA runs while KEN is still True. KEN is reset right away, because Show returns at
    ''' once.
    ''' </summary>
    Private Sub Button12_Click(sender As Object, e As EventArgs) Handles Button12.Click
        KEN = True
        CALL_FRM = "frmMAINMENU"
        With frmSERCHE
            .TextBox1.Text = ""
            .TextBox2.Text = 0
            .CheckBox1.Checked = False
            .CheckBox3.Checked = True
            .CheckBox4.Checked = False
            .ComboBox1.Text = ""
            .ComboBox2.Text = ""
            .ComboBox3.Text = ""

            .RadioButton14.Checked = True
            .RadioButton4.Checked = True
            ' The range runs from the 1st of the current month one year back to the last day of
            ' the current month, which is thirteen calendar months.
            .DateTimePicker1.Value = Format(DateAdd("yyyy", -1, Now), "yyyy/MM/01")
            .DateTimePicker2.Value = DateAdd("d", -1, Format(DateAdd("m", 1, Now), "yyyy/MM/01"))
            .loadDATA("")
            .Show()
        End With
        KEN = False
        Me.Hide()
    End Sub

    Private Sub Button11_Click(sender As Object, e As EventArgs) Handles Button11.Click
        frmGETFILE.Show()
    End Sub

    ''' <summary>
    ''' Show comes before loadTANA, and both run while KEN is True.
    ''' </summary>
    Private Sub Button15_Click(sender As Object, e As EventArgs) Handles Button15.Click
        '納骨期限
        CALL_FRM = "frmMAINMENU"
        KEN = True
        frmSERCHE.Show()
        frmSERCHE.loadTANA()
        KEN = False
        Me.Hide()
    End Sub

    Private Sub Button14_Click(sender As Object, e As EventArgs) Handles Button14.Click
        frmHAKA.ShowDialog()
    End Sub


    ''' <summary>
    ''' Win32 call from wininet. It returns True when the system reports an internet connection. The
    ''' flags written to lpdwFlags are not read by callers here.
    ''' </summary>
    <DllImport("wininet.dll")> _
    Public Shared Function InternetGetConnectedState( _
            ByRef lpdwFlags As Integer, _
            ByVal dwReserved As Integer) As Boolean
    End Function


    ''' <summary>
    ''' Walks every TABLE, tbody and row of the loaded page and copies each row's cell texts into t.
    ''' Column 1 is matched against the INI LICENCE/PC value, column 3 is parsed as the expiry date
    ''' and column 4 gives the rank. The first matching row with a known rank jumps to licenceok,
    ''' jumps to licenceera or ends the program.
    ''' </summary>
    Private Sub WebBrowser1_DocumentCompleted(sender As Object, e As WebBrowserDocumentCompletedEventArgs) Handles WebBrowser1.DocumentCompleted
        Dim i As Integer = 0, lk As Object
        Dim j As Integer
        Dim tr
        Dim td
        Dim t() As String
        Dim a
        Dim rc As Integer

        lk = WebBrowser1
        Dim k As Integer
        Dim m As String
        m = ZDLL.getIniVal("LICENCE", "PC")
        ' t is reused for every row. A row with fewer cells leaves the values from earlier rows in
        ' the higher slots.
        ReDim t(20)
        a = lk.Document.DomDocument.GetElementsByTagName("TABLE")

        For Each tbl In a
            tr = tbl.tbodies
            j = 0
            For Each tr1 In tr
                td = tr1.rows
                For Each td1 In td
                    k = 0
                    For Each td2 In td1.cells
                        t(k) = td2.innerText & ""
                        k += 1
                    Next
                    If k > 10 Then k = 10
                    ' LicenceKIGEN and LicenceLANK are global and are overwritten by every row,
                    ' not only by matching ones. A non-date in column 3 keeps the previous expiry.
                    If IsDate(t(3)) Then
                        LicenceKIGEN = CDate(t(3))
                    End If
                    LicenceLANK = t(4) & ""
                    For i = 0 To k

                        If t(1) = m Then
                            Select Case LicenceLANK
                                Case "お試し"
                                    If InternetGetConnectedState(rc, 0) Then
                                        MessageBox.Show("お試し中です。" & vbCrLf & "契約完了後メッセージは表示されなくなります。", "ライセンス認証", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                        GoTo licenceok
                                    Else
                                        MessageBox.Show("インターネットに接続されていないのでご使用になれません。", "インターネット認証失敗", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                                        End
                                    End If
                                Case "期限付"
                                    ' A negative day difference means the expiry is already past.
                                    ' For example, an expiry of three days ago gives -3, so limits
                                    ' apply. An expiry of today gives 0 and counts as valid.
                                    If DateDiff(DateInterval.Day, Now, LicenceKIGEN) < 0 Then
                                        MessageBox.Show("試用期限が過ぎたので制限がかかります。" & vbCrLf & "試用期限は" & Format(LicenceKIGEN, "yyyy年MM月dd日迄でした。"), "ライセンス認証", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                        GoTo licenceera
                                    Else
                                        MessageBox.Show("試用期限は" & Format(LicenceKIGEN, "yyyy年MM月dd日迄です。"), "ライセンス認証", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                        GoTo licenceok
                                    End If
                                Case "契約済" 'OK
                                    GoTo licenceok
                                Case "解約"
                                    MessageBox.Show("解約状態なのでプログラムを停止します。", "ライセンス認証", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                    End
                                Case "機能制限"
                                    MessageBox.Show("試用期限が過ぎたので制限がかかります。", "ライセンス認証", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                    GoTo licenceera
                            End Select



                        End If

                    Next
                    j += 1
                Next
            Next
        Next
        ' Reached only when no row matched with a handled rank. A connected machine gets the trial
        ' message and keeps its buttons as they are, without the enabling in licenceok. An offline
        ' machine exits.
        With Me

            If InternetGetConnectedState(rc, 0) Then
                MessageBox.Show("お試し中です。" & vbCrLf & "契約完了後メッセージは表示されなくなります。", "ライセンス認証", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            Else
                MessageBox.Show("インターネットに接続されていないのでご使用になれません。", "インターネット認証失敗", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                End
            End If
        End With
        Exit Sub
' Enables the feature buttons here and frmMASTER.Button9. Button13 is left as the login role set
' it.
licenceok:
        With Me
            .Button11.Enabled = True : .Button7.Enabled = True : .Button4.Enabled = True : .Button5.Enabled = True : .Button6.Enabled = True : .Button9.Enabled = True : .Button15.Enabled = True : .Button14.Enabled = True : .Button16.Enabled = True

        End With
        With frmMASTER
            .Button9.Enabled = True
        End With
        Exit Sub
' Disables the same buttons plus Button13, so a limited license overrides administrator rights.
licenceera:
        With Me
            .Button13.Enabled = False : .Button11.Enabled = False : .Button7.Enabled = False : .Button4.Enabled = False : .Button5.Enabled = False : .Button6.Enabled = False : .Button9.Enabled = False : .Button15.Enabled = False : .Button14.Enabled = False : .Button16.Enabled = False

        End With
        With frmMASTER
            .Button9.Enabled = False
        End With

    End Sub

    ''' <summary>
    ''' Reloads the license page, which runs DocumentCompleted and the whole check again.
    ''' </summary>
    Private Sub Button17_Click(sender As Object, e As EventArgs) Handles Button17.Click
        WebBrowser1.Navigate("http://www.license-host.example/license/userdb.cgi?table=user")
    End Sub
End Class
