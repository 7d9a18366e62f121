''' <summary>
''' Prints the address side of one postcard per row of the shared dtIO table through a print
''' preview. Showing the form copies the memorial kind from frmSERCHE.ComboBox6 into KIND. The print
''' button sets a postcard paper size, hooks PreviewPrint and opens the preview. BeginPrint resets
''' PG, and PrintPage draws row PG, advances it and asks for another page while rows remain. TATE
''' lays each string out vertically in millimetres.
''' </summary>
Public Class frmHAGAKI

    '印刷中の行
    Private PG As Integer
    Private KIND As String = ""
    '1mm（印刷の単位は 1/100 インチ）
    Private Const MM As Single = 100 / 25.4

    Private Sub frmHAGAKI_VisibleChanged(sender As Object, e As EventArgs) Handles Me.VisibleChanged
        If Me.Visible = False Then Exit Sub
        KIND = frmSERCHE.ComboBox6.Text
        Label1.Text = "種類：" & KIND
        Label2.Text = "対象：" & If(dtIO Is Nothing, 0, dtIO.Rows.Count) & " 件"
    End Sub

    ''' <summary>リスト画面に出ている人ごとに一枚の葉書を印刷プレビューに出す</summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        If dtIO Is Nothing OrElse dtIO.Rows.Count = 0 Then
            MessageBox.Show("葉書の対象がありません。リスト画面で対象を表示してください。", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        'はがき 100×148mm（1/100インチ）
        PrintDocument1.DefaultPageSettings.PaperSize = New Printing.PaperSize("はがき", 394, 583)
        PreviewPrint(PrintPreviewDialog1)
        PrintPreviewDialog1.ShowDialog()
    End Sub

    Private Sub PrintDocument1_BeginPrint(sender As Object, e As Printing.PrintEventArgs) Handles PrintDocument1.BeginPrint
        ' The preview and the later print each run the pages from the start, so the row counter is
        ' reset for each run.
        PG = 0
    End Sub

    ''' <summary>
    ''' 宛名面：郵便番号、住所（漢数字）、施主名、法要の案内と命日（和暦）、差出人（PET）を縦書きで
    ''' </summary>
    Private Sub PrintDocument1_PrintPage(sender As Object, e As Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        Dim r As DataRow = dtIO.Rows(PG)
        Dim g As Graphics = e.Graphics
        Using f8 As New Font(PET.葉書, 8), f12 As New Font(PET.葉書, 12), f14 As New Font(PET.葉書, 14), f20 As New Font(PET.葉書, 20)
            '郵便番号（枠の位置）
            Dim zip As String = Replace(r("郵便番号") & "", "-", "")
            ' Horizontal centres in mm of the seven postcode boxes; digits past the seventh are
            ' not printed.
            Dim zx() As Single = {46.8, 53.8, 60.8, 68.6, 75.4, 82.2, 89.0}
            For i As Integer = 0 To Math.Min(zip.Length, 7) - 1
                TATE(g, zip.Substring(i, 1), f14, zx(i), 13, 148)
            Next
            TATE(g, frmSERCHE.KANSUJI(r("住所") & ""), f14, 85, 26, 110)
            TATE(g, r("遺族名") & "　様", f20, 52, 30, 140)
            TATE(g, r("種類") & "　" & r("名前") & "　" & KIND & "のご案内", f12, 32, 40, 140)
            If IsDate(r("命日時")) Then TATE(g, "ご命日　" & frmSERCHE.KANSUJI(frmSERCHE.JpnFormat(CDate(r("命日時")))), f12, 26, 40, 140)
            '差出人
            TATE(g, frmSERCHE.KANSUJI(PET.住所), f8, 18, 70, 120)
            TATE(g, PET.屋号, f12, 12, 76, 140)
            TATE(g, "電話　" & frmSERCHE.KANSUJI(PET.電話), f8, 6, 76, 140)
            g.DrawString(PET.郵便番号, f8, Brushes.Black, 6 * MM, 130 * MM)
        End Using
        PG += 1
        ' Another page is requested while rows remain; with 3 rows, printing stops once PG reaches
        ' 3.
        e.HasMorePages = PG < dtIO.Rows.Count
    End Sub

    ''' <summary>縦書き：一字ずつ x を中心に下へ（mm）。yMax を越えたら左の行へ続ける</summary>
    Private Sub TATE(ByVal g As Graphics, ByVal s As String, ByVal f As Font, ByVal x As Single, ByVal y As Single, ByVal yMax As Single)
        ' Line height in mm from the point size, e.g. 14 pt gives about 4.94 mm.
        Dim h As Single = f.SizeInPoints * 25.4 / 72
        Dim y0 As Single = y
        Using sf As New StringFormat With {.Alignment = StringAlignment.Center}
            For Each c As Char In s
                ' When the next character would pass yMax, the column moves left by 1.2 line
                ' heights and restarts one line below y0.
                If y + h > yMax Then x -= h * 1.2 : y = y0 + h
                Select Case c
                    ' Horizontal dashes and round brackets are swapped for their vertical forms.
                    Case "－"c, "-"c, "ー"c : c = "｜"c
                    Case "（"c, "("c : c = "︵"c
                    Case "）"c, ")"c : c = "︶"c
                End Select
                g.DrawString(c, f, Brushes.Black, x * MM, y * MM, sf)
                y += h
            Next
        End Using
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Me.Close()
    End Sub
End Class
