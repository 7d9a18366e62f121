Public Class frmHAKA

    ''' <summary>施主を検索画面（frmSERCmini）で選ぶ。一覧のダブルクリックでこの画面に入る</summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        frmSERCmini.Show(Me)
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Me.Close()
    End Sub
End Class
