Public Class frmMAP
    Private Const MSIZE As String = "600x600"
    Private Const MZOOM As String = "18"
    Public ZZOOM As String
    Public AA As String
    Public BB As String
    Public XX As String
    Public YY As String
    Public user_add As String
    Public StartingAddress As String
    Public mbDontNavigateNew As Boolean = False
    Private Sub frmMAP_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.Show()
        ZZOOM = MZOOM
        brwWebBrowser.Navigate("about:blank")
        TextBox8.Text = user_add
        '住所を調べるURL
        StartingAddress = "http://www.geocoding.jp/api/?v=1.1&q=" & Uri.EscapeDataString(user_add)
        '住所を調べるwebブラウザー
        WebBrowser1.Navigate(StartingAddress)
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Dispose()
    End Sub
    Private Sub WebBrowser1_DocumentCompleted1(ByVal sender As System.Object, ByVal e As System.Windows.Forms.WebBrowserDocumentCompletedEventArgs) Handles WebBrowser1.DocumentCompleted
        Label1.Text = ""
        Dim lat, lng As String
        ' Each completed lookup in WebBrowser1 lands here, including re-lookups from Button4. The
        ' reply text is split on CRLF, and the code expects the latitude on the sixth line and the
        ' longitude on the seventh. A shorter reply (an address not found, an error) is left.
        Dim lines As Object = Split(WebBrowser1.Document.Body.InnerText, vbCrLf)
        If UBound(lines) < 6 Then Exit Sub

        lat = Trim(Replace(Replace(lines(5), "<lat>", ""), "</lat>", ""))
        lng = Trim(Replace(Replace(lines(6), "<lng>", ""), "</lng>", ""))
        ' The first lookup, and the first after Button4, sets the pan centre (AA, BB) and the
        ' marker (XX, YY). The arrow and zoom buttons use the stored values while the flag
        ' stays True.
        If mbDontNavigateNew = False Then
            AA = lat
            BB = lng
            XX = AA
            YY = BB
            mbDontNavigateNew = True
        End If

        'latは緯度　lngは経度
        Label1.Text = lat & ":" & lng
        map_open(ZZOOM, lat, lng, lat, lng)
    End Sub


    Private Sub map_open(ByVal z As String, ByVal z1 As String, ByVal z2 As String, ByVal m1 As String, ByVal m2 As String)

        StartingAddress = "http://maps.google.com/maps/api/staticmap?center=" & z1 & "," & z2 & "&zoom=" & z & "&size=" & MSIZE & "&maptype=roadmap&markers=color:red|color:red|label:A|" & m1 & "," & m2 & "&sensor=false"
        brwWebBrowser.Navigate(StartingAddress)
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' Zoom is kept between 5 and 22. Val parses the string and the result is stored back as
        ' text, so "18" becomes "17".
        ZZOOM = Val(ZZOOM) - 1
        If Val(ZZOOM) < 5 Then
            ZZOOM = "5"
        End If
        map_open(ZZOOM, AA, BB, XX, YY)

    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        ZZOOM = Val(ZZOOM) + 1
        If Val(ZZOOM) > 22 Then
            ZZOOM = "22"
        End If
        map_open(ZZOOM, AA, BB, XX, YY)

    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        ZZOOM = MZOOM
        StartingAddress = "http://www.geocoding.jp/api/?v=1.1&q=" & Uri.EscapeDataString(TextBox8.Text)
        ' 新しい住所の結果を地図の中心と目印にする
        mbDontNavigateNew = False
        WebBrowser1.Navigate(StartingAddress)
    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        ' Each arrow press moves the centre by 0.0005 degrees, for example 139.7 to 139.6995. The
        ' marker stays put.
        BB = Val(BB) - 0.0005
        map_open(ZZOOM, AA, BB, XX, YY)
    End Sub

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        BB = Val(BB) + 0.0005
        map_open(ZZOOM, AA, BB, XX, YY)
    End Sub

    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        AA = Val(AA) + 0.0005
        map_open(ZZOOM, AA, BB, XX, YY)
    End Sub

    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        AA = Val(AA) - 0.0005
        map_open(ZZOOM, AA, BB, XX, YY)
    End Sub

    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
        Me.brwWebBrowser.ShowPrintPreviewDialog()
    End Sub
End Class
