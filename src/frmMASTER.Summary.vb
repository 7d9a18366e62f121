' Summarizes sales for the master form. It prints the totals already shown in the form's text
' boxes, toggles the chart, reruns sum_URIAGE when a radio button changes, and shows a list of
' referral fees while a button is held down. For printing, Button21 copies Chart1's screen pixels
' into PictureBox1, sets PrintDocument2 to A4 landscape and shows it in a preview dialog. The
' dialog raises PrintPage, which reads the text boxes, date pickers and combo boxes at that
' moment. The referral list is read from SQLite into DataGridView3 on MouseDown and hidden on
' MouseUp unless CheckBox1 pins it. DateTimePicker1/2 and ComboBox3/4 filter both the printout and
' the query.
Imports System.Drawing.Printing
Imports System.Data.SQLite

Partial Public Class frmMASTER
    Inherits System.Windows.Forms.Form

    Friend WithEvents TextBox18 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox17 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox16 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox15 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox14 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox13 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox19 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox24 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox23 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox22 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox21 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox20 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox26 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox28 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox27 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox36 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox35 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox34 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' PrintPage draws PictureBox1's image at Chart1's current size. So the captured bitmap and the
    ''' live chart must keep the same dimensions.
    ''' </summary>
    Friend WithEvents Chart1 As System.Windows.Forms.DataVisualization.Charting.Chart
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents TextBox43 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox45 As System.Windows.Forms.TextBox
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox

    ''' <summary>
    ''' Declared WithEvents so that the Handles clause below binds PrintPage. Button21 is the only
    ''' code here that configures it and hands it to a preview.
    ''' </summary>
    Private WithEvents PrintDocument2 As PrintDocument

    ''' <summary>
    ''' Gates the radio-button handlers. sum_URIAGE runs only once this is True, so checked-state
    ''' changes made while it is False do not trigger a recompute.
    ''' </summary>
    Dim OpenLoad As Boolean

    ''' <summary>
    ''' Lays out one landscape page in the printer's default units of 1/100 inch. The x positions
    ''' run up to 1115, which fits within A4 landscape width (about 1169). Labels sit at fixed x
    ''' with rows 50 apart. Each value is drawn with RightH, so its text ends at the given x and
    ''' digits line up on the right.
    ''' </summary>
    Private Sub PrintDocument2_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument2.PrintPage
        Dim DakutenFont As System.Drawing.Font = _
                New System.Drawing.Font("ＭＳ ゴシック", 15)
        Dim TitleFont As System.Drawing.Font = _
                New System.Drawing.Font("ＭＳ ゴシック", 6)
        Dim hedFont As System.Drawing.Font = _
                New System.Drawing.Font("ＭＳ ゴシック", 8)
        Dim HoleFont As System.Drawing.Font = _
                New System.Drawing.Font("ＭＳ ゴシック", 10)
        Dim DateFont As System.Drawing.Font = _
                New System.Drawing.Font("ＭＳ ゴシック", 12)

        Dim TateFormat As New System.Drawing.StringFormat
        With TateFormat
            .FormatFlags = System.Drawing.StringFormatFlags.DirectionVertical
            .LineAlignment = System.Drawing.StringAlignment.Center
            .Alignment = System.Drawing.StringAlignment.Center
            .FormatFlags = .FormatFlags Or StringFormatFlags.LineLimit
        End With
        Dim RightH As New System.Drawing.StringFormat
        RightH.Alignment = System.Drawing.StringAlignment.Far

        Dim ThinPen As New System.Drawing.Pen(System.Drawing.Color.Black, 1)
        Dim NormalPen As New System.Drawing.Pen(System.Drawing.Color.Black, 2)
        Dim BoldPen As New System.Drawing.Pen(System.Drawing.Color.Black, 3)
        Dim BoldPen2 As New System.Drawing.Pen(System.Drawing.Color.Black, 5)
        Dim DashPen As New System.Drawing.Pen(System.Drawing.Color.Black, 1)

        Dim dashStyle() As Single = {3.0!, 2.0!} ' 実線部3・スペース部2
        DashPen.DashPattern = dashStyle

        Dim 項目行数 As Integer = 2 'return&data row
        Dim 国行数 As Integer = 2

        Dim RT_X, RT_H As Integer
        RT_H = 60 '等幅(最大一行)
        RT_X = RT_H * 0.5

        Dim CT_X, CT_H As Integer
        CT_H = 30

        Dim YT_X, YT_H As Integer
        YT_H = 60
        YT_X = YT_H * 0.75


        Dim LineH As Integer = RT_H
        Dim LineX As Integer
        Dim LineW As Integer = RT_H + 12

        Dim CL_OUBO() As String

        '見出し行
        e.Graphics.DrawLine(BoldPen, 15, 30, 1115, 30)

        '項目ヘッダー
        e.Graphics.DrawString("ClientManager for ペット霊園", hedFont, Brushes.Black, 5, 5)

        ' The title shows the picker texts as displayed, so the printed range follows the pickers'
        ' own format.
        e.Graphics.DrawString("売上総合計 【" & DateTimePicker1.Text & "～" & DateTimePicker2.Text & "】", DakutenFont, Brushes.Black, 300, 0)

        '項目
        e.Graphics.DrawString("物販売上合計", DakutenFont, Brushes.Black, 20, 50)
        e.Graphics.DrawString(TextBox13.Text, DakutenFont, Brushes.Black, 350, 50, RightH)
        e.Graphics.DrawString("遺体売上合計", DakutenFont, Brushes.Black, 20, 100)
        e.Graphics.DrawString(TextBox14.Text, DakutenFont, Brushes.Black, 350, 100, RightH)
        e.Graphics.DrawString("葬儀売上合計", DakutenFont, Brushes.Black, 20, 150)
        e.Graphics.DrawString(TextBox15.Text, DakutenFont, Brushes.Black, 350, 150, RightH)
        e.Graphics.DrawString("火葬売上合計", DakutenFont, Brushes.Black, 20, 200)
        e.Graphics.DrawString(TextBox16.Text, DakutenFont, Brushes.Black, 350, 200, RightH)
        e.Graphics.DrawString("棺売上合計", DakutenFont, Brushes.Black, 20, 250)
        e.Graphics.DrawString(TextBox17.Text, DakutenFont, Brushes.Black, 350, 250, RightH)
        e.Graphics.DrawString("骨上売上合計", DakutenFont, Brushes.Black, 20, 300)
        e.Graphics.DrawString(TextBox18.Text, DakutenFont, Brushes.Black, 350, 300, RightH)
        e.Graphics.DrawString("返骨売上合計", DakutenFont, Brushes.Black, 20, 350)
        e.Graphics.DrawString(TextBox19.Text, DakutenFont, Brushes.Black, 350, 350, RightH)
        e.Graphics.DrawString("永代供養売上合計", DakutenFont, Brushes.Black, 20, 400)
        e.Graphics.DrawString(TextBox20.Text, DakutenFont, Brushes.Black, 350, 400, RightH)
        e.Graphics.DrawString("納骨売上合計", DakutenFont, Brushes.Black, 20, 450)
        e.Graphics.DrawString(TextBox21.Text, DakutenFont, Brushes.Black, 350, 450, RightH)
        e.Graphics.DrawString("お通夜売上合計", DakutenFont, Brushes.Black, 20, 500)
        e.Graphics.DrawString(TextBox22.Text, DakutenFont, Brushes.Black, 350, 500, RightH)
        ' The rule at y=540 separates the ten category rows from the subtotal, tax and grand total
        ' rows beneath it.
        e.Graphics.DrawLine(BoldPen, 20, 540, 350, 540)
        e.Graphics.DrawString("売上小計", DakutenFont, Brushes.Black, 20, 550)
        e.Graphics.DrawString(TextBox23.Text, DakutenFont, Brushes.Black, 350, 550, RightH)
        e.Graphics.DrawString("消費税", DakutenFont, Brushes.Black, 20, 600)
        e.Graphics.DrawString(TextBox24.Text, DakutenFont, Brushes.Black, 350, 600, RightH)
        e.Graphics.DrawString("売上総合計", DakutenFont, Brushes.Black, 20, 650)
        e.Graphics.DrawString(TextBox25.Text, DakutenFont, Brushes.Black, 350, 650, RightH)
        e.Graphics.DrawString("現金入金合計", DakutenFont, Brushes.Black, 420, 50)
        e.Graphics.DrawString(TextBox34.Text, DakutenFont, Brushes.Black, 750, 50, RightH)
        e.Graphics.DrawString("カード入金合計", DakutenFont, Brushes.Black, 420, 100)
        e.Graphics.DrawString(TextBox35.Text, DakutenFont, Brushes.Black, 750, 100, RightH)
        e.Graphics.DrawString("振込入金合計", DakutenFont, Brushes.Black, 420, 150)
        e.Graphics.DrawString(TextBox36.Text, DakutenFont, Brushes.Black, 750, 150, RightH)
        e.Graphics.DrawLine(BoldPen, 420, 190, 750, 190)
        e.Graphics.DrawString("入金総合計", DakutenFont, Brushes.Black, 420, 200)
        e.Graphics.DrawString(TextBox27.Text, DakutenFont, Brushes.Black, 750, 200, RightH)
        e.Graphics.DrawString("紹介料", DakutenFont, Brushes.Black, 420, 250)
        e.Graphics.DrawString(TextBox43.Text, DakutenFont, Brushes.Black, 750, 250, RightH)
        ' This line is drawn at y=240, between the grand deposit total (y=200) and the referral
        ' fee (y=250).
        e.Graphics.DrawLine(BoldPen, 420, 240, 750, 240)
        e.Graphics.DrawString("差引残高", DakutenFont, Brushes.Black, 420, 280)
        e.Graphics.DrawString(TextBox28.Text, DakutenFont, Brushes.Black, 750, 280, RightH)
        e.Graphics.DrawString("差引残高(紹介引)", DakutenFont, Brushes.Black, 420, 310)
        e.Graphics.DrawString(TextBox45.Text, DakutenFont, Brushes.Black, 750, 310, RightH)

        '検索条件
        e.Graphics.DrawString("※　集計条件　※", DakutenFont, Brushes.Black, 800, 50)
        If CheckBox2.Checked = True Then
            e.Graphics.DrawString("あいまい　ON (部分一致)", DakutenFont, Brushes.Black, 800, 80)
        Else
            e.Graphics.DrawString("あいまい　OFF (完全一致)", DakutenFont, Brushes.Black, 800, 80)
        End If
        ' When no filter is chosen, "指定無し" is printed. Appending the empty combo text adds
        ' nothing.
        If ComboBox4.Text = "" Then
            e.Graphics.DrawString("絞り込み＞　指定無し" & ComboBox4.Text, DakutenFont, Brushes.Black, 800, 110)
        Else
            e.Graphics.DrawString("絞り込み＞　" & ComboBox4.Text, DakutenFont, Brushes.Black, 800, 110)
        End If
        If ComboBox3.Text = "" Then
            e.Graphics.DrawString("検索条件＞　指定無し" & ComboBox3.Text, DakutenFont, Brushes.Black, 800, 140)
        Else
            e.Graphics.DrawString("検索条件＞　" & ComboBox3.Text, DakutenFont, Brushes.Black, 800, 140)
        End If

        e.Graphics.DrawString("集計件数＞　" & TextBox26.Text & " 件", DakutenFont, Brushes.Black, 800, 170)
        ' The count is inclusive of both ends. For example, from the 1st to the 31st, DateDiff
        ' gives 30, plus 1 is 31 days.
        e.Graphics.DrawString("集計日数＞　" & Format(DateDiff(DateInterval.Day, DateTimePicker1.Value, DateTimePicker2.Value) + 1, "#,### 日"), DakutenFont, Brushes.Black, 800, 200)

        ' Commas are stripped before Val, because Val stops at the first comma. "310,000" would
        ' otherwise read as 310.
        Dim 集計売上 As Double = Val(Replace(TextBox25.Text, ",", ""))
        Dim 集計日数 As Integer = DateDiff(DateInterval.Day, DateTimePicker1.Value, DateTimePicker2.Value) + 1
        ' Int truncates toward negative infinity. For example, 100,000 over 31 days gives 3225.8…,
        ' printed as "3,225 円".
        Dim 集計平均 As Double = Int(集計売上 / 集計日数)

        e.Graphics.DrawString("平均売上＞　", DakutenFont, Brushes.Black, 800, 230)
        e.Graphics.DrawString(Format(集計平均, "#,##0 円"), DakutenFont, Brushes.Black, 1115, 230, RightH)

        Dim PCT_W As Integer = Chart1.Width * 1
        Dim PCT_H As Integer = Chart1.Height * 1
        ' Needs PictureBox1.Image to be set already, which Button21 does before previewing.
        ' DrawImage raises an exception when given Nothing.
        e.Graphics.DrawImage(PictureBox1.Image, 420, 350, PCT_W, PCT_H)

        ' Only one page is produced, so anything laid out beyond the page bounds is clipped.
        e.HasMorePages = False

    End Sub


    Private Sub Button21_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button21.Click

        ' CopyFromScreen grabs whatever pixels are on screen at the chart's position. The chart
        ' must be visible and uncovered when this runs, or the capture will show other content.
        Dim bmp As New Bitmap(Chart1.Width, Chart1.Height)
        Dim cg As Graphics = Graphics.FromImage(bmp)
        Dim loc As Point = Chart1.ClientRectangle.Location
        Dim sc As Point = Chart1.PointToScreen(loc)
        cg.CopyFromScreen(sc, New Point(0, 0), bmp.Size)
        cg.Dispose()
        PictureBox1.Image = bmp


        ''A4を選択(印刷用紙)
        Dim loc_ps As PaperSize
        Dim loc_kind As PaperKind = PaperKind.A4
        Dim loc_found As Boolean = False
        ' Scans the paper sizes of PrintDocument1's printer and assigns each A4 entry to
        ' PrintDocument2. If several match, the last one wins.
        For Each loc_ps In PrintDocument1.PrinterSettings.PaperSizes
            If loc_ps.Kind = loc_kind Then
                PrintDocument2.DefaultPageSettings.PaperSize = loc_ps
                loc_found = True
            End If
        Next

        Dim Dialog As New PrintDialog
        ' Landscape is needed because the page layout extends to x=1115.
        PrintDocument2.DefaultPageSettings.Landscape = True

        PrintDocument2.DocumentName = "売上集計リストの印刷"

        Dim dlg As System.Windows.Forms.PrintPreviewDialog = New System.Windows.Forms.PrintPreviewDialog()
        dlg.StartPosition = FormStartPosition.CenterParent
        dlg.SetBounds(0, 0, 800, 600)
        LIST_P = 0

        ' The preview dialog renders PrintDocument2 and raises PrintPage. The text boxes are
        ' therefore read at preview time, not when the button was clicked.
        dlg.Document = PrintDocument2
        Call PreviewPrint(dlg)
        dlg.ShowDialog()
        dlg.Dispose()

    End Sub

    Private Sub Button22_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button22.Click

        ' Toggles visibility only. Button21 copies screen pixels, so a hidden chart is not
        ' captured.
        If Chart1.Visible = True Then
            Chart1.Visible = False
        Else
            Chart1.Visible = True
        End If
    End Sub
    Private Sub RadioButton1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton1.CheckedChanged
        If OpenLoad = True Then
            Call sum_URIAGE()
        End If
    End Sub

    Private Sub RadioButton2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton2.CheckedChanged
        If OpenLoad = True Then
            Call sum_URIAGE()
        End If


    End Sub

    ''' <summary>
    ''' Shows the list only while the button is held, unless CheckBox1 pins it. It selects reception
    ''' rows whose 紹介料 is positive and whose date falls in the picker range.
    ''' </summary>
    Private Sub Button23_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Button23.MouseDown
        Dim ZLCM As String = ""
        Dim ZRCD As Long = Nothing

        Dim LFND As String = ""
        Dim RSD As SQLiteDataReader = Nothing

        Dim DT1 As New DataTable

        LFND = " SELECT 受付ID, 紹介料, 来館動機, 来館備考"
        LFND &= " FROM tblUKETUKE"
        LFND &= " WHERE"
        LFND &= " (紹介料 > 0)"
        LFND &= " AND "
        ' date() drops the time part, and both bounds use yyyy-MM-dd, so the text comparison
        ' orders correctly. BETWEEN includes both end days.
        LFND &= " date(受付日時) Between '" & Format(DateTimePicker1.Value.Date, "yyyy-MM-dd") & "' And '" & Format(DateTimePicker2.Value.Date, "yyyy-MM-dd") & "'"
        If ComboBox4.Text <> "" Then
            ' ComboBox4's text is used as a column name in double quotes, and ComboBox3's as the
            ' value in single quotes, each with its quote character doubled. For example, 来館動機 and
            ' a'b become "来館動機"='a''b'.
            LFND &= " AND """ & Replace(ComboBox4.Text, """", """""") & """='" & Replace(ComboBox3.Text, "'", "''") & "'"
        End If


        ' On a False return, the code shows ZRCD and ZLCM and closes any reader before leaving.
        ' The grid keeps its previous contents.
        If ZDLL.getDataReaderSQLite(CURRENTDB, LFND, RSD, ZLCM, ZRCD) = False Then
            MessageBox.Show(ZRCD & vbCr & ZLCM, Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)
            If Not RSD Is Nothing Then RSD.Close() : RSD = Nothing
            Exit Sub
        End If

        DT1.Load(RSD, LoadOption.OverwriteChanges)

        Me.DataGridView3.DataSource = DT1
        Call gridINI(4)


        ' More than 10 rows gives a fixed 595×235 box. Otherwise the height is 21 per row plus 25,
        ' so 4 rows give 109 and 0 rows give 25.
        If DT1.Rows.Count > 10 Then
            DataGridView3.Size = New System.Drawing.Size(595, 235)
        Else
            DataGridView3.Size = New System.Drawing.Size(570, DT1.Rows.Count * 21 + 25)

        End If

        ' The reader is closed only after DT1.Load has copied every row, since the grid binds to
        ' DT1 rather than to the reader.
        RSD.Close() : RSD = Nothing
        Me.DataGridView3.Visible = True

    End Sub


    Private Sub Button23_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Button23.MouseUp
        ' A checked CheckBox1 pins the list so that releasing the button leaves it visible.
        If CheckBox1.Checked = True Then Exit Sub
        Me.DataGridView3.Visible = False
    End Sub
    ''' <summary>
    ''' Checking the box does nothing here. Unchecking it hides a list that was pinned.
    ''' </summary>
    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        If CheckBox1.Checked = True Then Exit Sub
        Me.DataGridView3.Visible = False
    End Sub
    Private Sub PictureBox2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox2.Click
    End Sub
End Class
