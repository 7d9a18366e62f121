Imports System.Data.SQLite

''' <summary>
''' Shows where remains are placed in one shelf group, with one grid column per 棚横番 entry and one
''' row per 棚縦番 entry. Each cell lists everyone stored at that position.
''' </summary>
Public Class frmTANA

    ''' <summary>
    ''' The group list is rebuilt each time the form becomes visible. Selecting the first group is
    ''' meant to fill the grid through SelectedIndexChanged.
    ''' </summary>
    Private Sub frmTANA_VisibleChanged(sender As Object, e As EventArgs) Handles Me.VisibleChanged
        If Me.Visible = False Then Exit Sub
        Call cmbSET(ComboBox1, "棚グループ", "0")
        If ComboBox1.Items.Count > 0 Then ComboBox1.SelectedIndex = 0
    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox1.SelectedIndexChanged
        Call loadTANA(ComboBox1.Text)
    End Sub

    ''' <summary>
    ''' 棚グループ Z の納骨棚を縦番（行）と横番（列）で並べ、入っている施主とペットを表示する
    ''' </summary>
    Private Sub loadTANA(ByVal Z As String)
        ' These combo boxes are never shown. cmbSET fills them, and their item lists supply the
        ' row and column labels and the order for matching positions.
        Dim tY As New ComboBox, tX As New ComboBox
        Dim rd As SQLiteDataReader = Nothing
        Dim msg As String = ""
        Dim code As Long = 0

        Call cmbSET(tY, "棚縦番", "0")
        Call cmbSET(tX, "棚横番", "0")
        DataGridView1.Rows.Clear()
        DataGridView1.Columns.Clear()
        For Each x As String In tX.Items
            DataGridView1.Columns.Add("X" & x, x)
        Next
        For Each y As String In tY.Items
            DataGridView1.Rows(DataGridView1.Rows.Add()).HeaderCell.Value = y
        Next

        Dim sql As String = "SELECT 棚Y, 棚X, 遺族名, 名前 FROM tblUKETUKE WHERE 棚Z = @棚Z ORDER BY 受付日時;"
        If ZDLL.getDataReaderSQLite(CURRENTDB, sql, rd, msg, code, New SQLiteParameter("@棚Z", Z)) = False Then
            MessageBox.Show(code & vbCr & msg, Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        While rd.Read()
            ' Appending "" turns a null 棚Y or 棚X into text before IndexOf. A record whose position
            ' matches no label gets -1 and is skipped.
            Dim r As Integer = tY.Items.IndexOf(rd("棚Y") & "")
            Dim c As Integer = tX.Items.IndexOf(rd("棚X") & "")
            If r >= 0 And c >= 0 Then
                With DataGridView1(c, r)
                    ' Records that share a cell are joined on separate lines, oldest 受付日時 first.
                    If .Value & "" <> "" Then .Value &= vbCrLf
                    .Value &= rd("遺族名") & " 様（" & rd("名前") & "）"
                End With
            End If
        End While
        rd.Close()
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Me.Close()
    End Sub
End Class
