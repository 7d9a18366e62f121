''' <summary>
''' Opens frmSERCmini, owned by this form, to choose a client; an already open default instance is
''' disposed first, so a fresh one is shown.
''' </summary>
Public Class frmHAKA

    ''' <summary>施主を検索画面（frmSERCmini）で選ぶ。一覧のダブルクリックでこの画面に入る</summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' 選んだ後の検索画面は隠れたまま開いている。Mono ではこの画面を開いたときにそれも使えなくなるので、新しい検索画面を開く
        If My.Application.OpenForms.Item("frmSERCmini") IsNot Nothing Then frmSERCmini.Dispose()
        frmSERCmini.Show(Me)
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Me.Close()
    End Sub
End Class
