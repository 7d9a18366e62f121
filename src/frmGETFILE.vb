Imports System.Data.SQLite
Imports System.IO

Public Class frmGETFILE

    ''' <summary>
    ''' 写真フォルダの「受付ID-番号」のファイルを、受付ID か施主名で探して縮小画像で並べる
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Dim ids As New List(Of String)
        Dim rd As SQLiteDataReader = Nothing
        Dim msg As String = ""
        Dim code As Long = 0

        ListView1.Items.Clear()
        ImageList1.Images.Clear()
        ' The typed text is itself a candidate ID, so an exact 受付ID matches even when no name
        ' does.
        ids.Add(TextBox1.Text)
        Dim sql As String = "SELECT 受付ID FROM tblUKETUKE WHERE 遺族名 LIKE @w OR 検索用 LIKE @w;"
        ' The text is wrapped in % on both sides; an empty box gives '%%', which matches every row
        ' whose 遺族名 or 検索用 is not NULL.
        If ZDLL.getDataReaderSQLite(CURRENTDB, sql, rd, msg, code, New SQLiteParameter("@w", "%" & TextBox1.Text & "%")) Then
            While rd.Read()
                ids.Add(rd(0) & "")
            End While
            rd.Close()
        End If

        Dim folder As String = ZDLL.getIniVal("FOLDER", "PICT").Replace("\", Path.DirectorySeparatorChar)
        If Directory.Exists(folder) = False Then Exit Sub
        Dim sz As Size = ImageList1.ImageSize
        For Each f As String In Directory.GetFiles(folder).OrderBy(Function(s) s)
            Dim n As String = Path.GetFileNameWithoutExtension(f)
            ' The part before the last hyphen must be one of the IDs, e.g. A000012-3.jpg gives
            ' A000012; names with no hyphen, or starting with one, are skipped.
            If n.LastIndexOf("-") < 1 OrElse ids.Contains(n.Substring(0, n.LastIndexOf("-"))) = False Then Continue For
            Try
                Using img As Image = Image.FromFile(f)
                    '縦横比を保って縮小する
                    Dim r As Double = Math.Min(sz.Width / img.Width, sz.Height / img.Height)
                    Dim bmp As New Bitmap(sz.Width, sz.Height)
                    Using g As Graphics = Graphics.FromImage(bmp)
                        g.Clear(Color.White)
                        g.DrawImage(img, CInt((sz.Width - img.Width * r) / 2), CInt((sz.Height - img.Height * r) / 2), CInt(img.Width * r), CInt(img.Height * r))
                    End Using
                    ImageList1.Images.Add(bmp)
                End Using
            Catch ex As OutOfMemoryException
                Continue For '画像でないファイル
            End Try
            ' Count - 1 is the thumbnail just added, and this line is reached only after a
            ' successful add.
            ListView1.Items.Add(Path.GetFileName(f), ImageList1.Images.Count - 1)
        Next
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Me.Close()
    End Sub
End Class
