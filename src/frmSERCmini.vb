' Searches tblUKETUKE in the SQLite database for rows whose 検索用 column contains the text in
' TextBox1 and shows them in DataGridView1, sorted by 受付日時 descending. A search runs on Button1,
' on entering TextBox1, and on pressing Enter in it. Double-clicking a row copies that row's name,
' address, phone numbers and gender into frmHAKA's controls and hides this form. The copy step
' reads grid columns by index, so it depends on the column order of the SELECT list.
Option Explicit On

Imports System.Data.SQLite
Imports zebra_net
Public Class frmSERCmini
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Me.Dispose()
    End Sub


    ''' <summary>
    ''' z is only read here, never assigned.
    ''' </summary>
    Private Sub loadDATAmini(ByRef z As String)

        Dim sErrMsg As String = ""
        Dim lErrCode As Long = 0

        Dim strSELECT As String = ""
        Dim mdrA As SQLiteDataReader = Nothing
        Dim dtbA As DataTable = New DataTable()

        Try
            Cursor.Current = Cursors.WaitCursor

            '** dgv
            DataGridView1.DataSource = Nothing

            '** データ読込み
            'データベース
            strSELECT = " SELECT"
            strSELECT = strSELECT & "  tblUKETUKE.受付ID,"
            strSELECT = strSELECT & "  tblUKETUKE.フリガナ,"
            strSELECT = strSELECT & "  tblUKETUKE.遺族名,"

            strSELECT = strSELECT & "  tblUKETUKE.性別,"
            strSELECT = strSELECT & "  tblUKETUKE.命日時,"
            strSELECT = strSELECT & "  tblUKETUKE.種類,"
            strSELECT = strSELECT & "  tblUKETUKE.名前,"

            strSELECT = strSELECT & "  tblUKETUKE.郵便番号,"
            strSELECT = strSELECT & "  tblUKETUKE.住所,"
            strSELECT = strSELECT & "  tblUKETUKE.自宅電話,"
            strSELECT = strSELECT & "  tblUKETUKE.携帯"
            strSELECT = strSELECT & " FROM"
            strSELECT = strSELECT & "  tblUKETUKE"
            ' Single quotes are doubled so the text stays inside the LIKE literal, and the % on
            ' each side makes it a substring match; for example O'Neil becomes '%O''Neil%', and an
            ' empty box gives '%%', which matches any non-null 検索用.
            strSELECT = strSELECT & " WHERE tblUKETUKE.検索用 Like '%" & Replace(z, "'", "''") & "%'"
            strSELECT = strSELECT & " ORDER BY "
            strSELECT = strSELECT & "  tblUKETUKE.受付日時 DESC"

            ' On failure the error code and message are shown and any returned reader is closed;
            ' the grid stays empty because its DataSource was cleared above.
            If ZDLL.getDataReaderSQLite(CURRENTDB, strSELECT, mdrA, sErrMsg, lErrCode) = False Then
                MessageBox.Show(lErrCode & vbCr & sErrMsg, Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)
                If mdrA IsNot Nothing Then
                    mdrA.Close()
                End If
                Exit Sub
            End If

            ' Load copies every row into the DataTable, so the grid binds to the table rather than
            ' to the reader.
            dtbA.Load(mdrA, LoadOption.OverwriteChanges)
            DataGridView1.DataSource = dtbA

            iniGRD()

            mdrA.Close()

        Finally
            ' Runs even after the early Exit Sub, so the wait cursor is always reset.
            Cursor.Current = Cursors.Default

        End Try

    End Sub


    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Call loadDATAmini(TextBox1.Text)
    End Sub

    Private Sub iniGRD()
        DataGridView1.AlternatingRowsDefaultCellStyle.BackColor = Color.AliceBlue
    End Sub


    Private Sub DataGridView1_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellDoubleClick

        With DataGridView1
            If .CurrentCell Is Nothing Then
                Exit Sub
            End If
            ' The indexes follow the SELECT order: 1 フリガナ, 2 遺族名, 3 性別, 7 郵便番号, 8 住所, 9 自宅電話, 10
            ' 携帯. Appending "" turns a DBNull into an empty string.
            frmHAKA.TextBox3.Text = .Item(1, .CurrentCell.RowIndex).Value & "" '* 遺族名カナ
            frmHAKA.TextBox4.Text = .Item(2, .CurrentCell.RowIndex).Value & "" '* 遺族名
            frmHAKA.TextBox5.Text = .Item(8, .CurrentCell.RowIndex).Value & "" '* 住所
            frmHAKA.TextBox6.Text = .Item(10, .CurrentCell.RowIndex).Value & "" '* 携帯
            frmHAKA.TextBox7.Text = .Item(7, .CurrentCell.RowIndex).Value & "" '* 郵便番号
            frmHAKA.TextBox8.Text = .Item(9, .CurrentCell.RowIndex).Value & "" '* 自宅
            ' A null 性別 leaves both radio buttons unchanged, and any value other than 男 or 女
            ' clears both.
            If Not IsDBNull(.Item(3, .CurrentCell.RowIndex).Value) Then
                If .Item(3, .CurrentCell.RowIndex).Value = "男" Then
                    frmHAKA.RadioButton18.Checked = True
                ElseIf .Item(3, .CurrentCell.RowIndex).Value = "女" Then
                    frmHAKA.RadioButton17.Checked = True
                Else
                    frmHAKA.RadioButton17.Checked = False
                    frmHAKA.RadioButton18.Checked = False
                End If
            End If

        End With

        ' Hide keeps this instance, unlike Button2, which disposes it.
        Me.Hide()

    End Sub

    Private Sub TextBox1_Enter(sender As Object, e As EventArgs) Handles TextBox1.Enter
        Call loadDATAmini(TextBox1.Text)
    End Sub

    Private Sub TextBox1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox1.KeyPress
        ' Only the Enter key triggers a search; other keys just edit the text.
        If e.KeyChar = vbCr Then
            Call loadDATAmini(TextBox1.Text)

        End If
    End Sub
End Class
