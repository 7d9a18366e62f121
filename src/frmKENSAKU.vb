''' <summary>
''' Hands the typed name to frmSERCHE as a free-word search. It fills that form's text box, resets
''' its check boxes and combo boxes, loads and shows it, then hides the main menu and closes. KEN is
''' True only during that hand-off, and CALL_FRM names this form.
''' </summary>
Public Class frmKENSAKU

    ''' <summary>
    ''' 入力した施主をリスト画面（frmSERCHE）のフリーワードで探す。
    ''' リスト画面を閉じるとメニューに戻る（frmSERCHE.Button1）。
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        KEN = True
        CALL_FRM = Me.Name
        With frmSERCHE
            .TextBox1.Text = TextBox1.Text
            .CheckBox1.Checked = True
            .CheckBox3.Checked = False
            .CheckBox4.Checked = False
            .ComboBox2.Text = ""
            .ComboBox3.Text = ""
            .loadDATA(TextBox1.Text)
            .Show()
        End With
        KEN = False
        frmMAINMENU.Hide()
        Me.Close()
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Me.Close()
    End Sub
End Class
