' Builds a sales summary of reception records whose date falls in the picked range, optionally
' narrowed by one field/value pair, and shows it as a grid, a set of total boxes and a column or
' pie chart. sum_URIAGE assembles one SQLite query that left-joins per-受付ID sums of tblOPTION and
' tblNYUKIN onto tblUKETUKE, then totals the grid's amount columns into a 1-based array and
' applies tax with the rounding mode read from the ini file. The range buttons move
' DateTimePicker1/2 and rerun sum_URIAGE. Clicking a grid row shows that record's payment history
' and balance, using the tax settings sum_URIAGE last stored in PET. sum_URIAGE clears master_G,
' and while master_G is set, row clicks do nothing.
Option Strict Off
Option Explicit On

Imports zebra_net
Imports System.Data.SQLite
Imports System.Math
Imports System.Windows.Forms.DataVisualization.Charting

Partial Public Class frmMASTER
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs the summary query for the current date range and filter, binds it to DataGridView1,
    ''' fills the total boxes from the bound rows, and rebuilds Chart1 from those totals.
    ''' </summary>
    Private Sub sum_URIAGE()
        Dim L_STR As String = ""
        Dim L_CODE As Long = 0

        Dim RS As SQLiteDataReader = Nothing
        Dim DS As DataTable = New DataTable
        Dim jj As Integer
        Dim LK As Integer
        Dim sql1 As String = ""
        Dim sql2 As String = ""
        Dim sql3 As String = ""
        ' Slot n holds the total of grid column n+4: slots 1–10 are 物販 through 通夜, 11 is 入金, 12 is
        ' 紹介料, and slot 0 stays unused here.
        Dim sum_URIAGE(12) As Long
        ' ss1 is the field name to filter on and ss2 is the value to match; the filter applies
        ' only when both are non-blank.
        Dim ss1 As String = ComboBox4.Text
        Dim ss2 As String = ComboBox3.Text
        ' Without the new-row placeholder, RowCount equals the number of query rows, which the
        ' summing loop and TextBox26 rely on.
        DataGridView1.AllowUserToAddRows = False
        ' Clearing master_G lets DataGridView1_CellClick respond again after the grid is rebound.
        master_G = False

        Try
            Cursor.Current = Cursors.WaitCursor
            '受付IDでグルーピング項目をまとめます。
            sql2 = "  (SELECT "
            sql2 = sql2 & "   受付ID,"
            sql2 = sql2 & "   Sum(tblOPTION.金額) AS 物販"
            sql2 = sql2 & "  FROM"
            sql2 = sql2 & "   tblOPTION"
            sql2 = sql2 & "  GROUP BY"
            ' Each derived table has one row per 受付ID, so joining it cannot multiply the
            ' tblUKETUKE rows.
            sql2 = sql2 & "   受付ID) B"

            '受付IDでグルーピング入金をまとめます。
            sql3 = "  (SELECT "
            sql3 = sql3 & "   受付ID,"
            sql3 = sql3 & "   Sum(tblNYUKIN.入金額) AS 入金"
            sql3 = sql3 & "  FROM"
            sql3 = sql3 & "   tblNYUKIN"
            sql3 = sql3 & "  GROUP BY"
            sql3 = sql3 & "   受付ID) N"
            sql1 = " SELECT"
            sql1 = sql1 & "  tblUKETUKE.受付ID,"
            sql1 = sql1 & "  date(tblUKETUKE.受付日時) AS 受付日,"
            sql1 = sql1 & "  tblUKETUKE.遺族名,"
            sql1 = sql1 & "  tblUKETUKE.種類,"
            sql1 = sql1 & "  tblUKETUKE.名前,"
            ' With one tblUKETUKE row per group and one B/N row per ID, MAX just picks the single
            ' value; a record with no options or payments gets NULL, which the summing loop skips.
            sql1 = sql1 & "  MAx(B.物販) AS 物販,"
            sql1 = sql1 & "  MAx(tblUKETUKE.ご遺体金額)AS 遺体,"
            sql1 = sql1 & "  MAx(tblUKETUKE.ご葬儀金額) AS 葬儀,"
            sql1 = sql1 & "  MAx(tblUKETUKE.ご火葬金額) AS 火葬,"
            sql1 = sql1 & "  MAx(tblUKETUKE.お棺金額) AS 棺,"
            sql1 = sql1 & "  MAx(tblUKETUKE.お骨上金額) AS 骨上,"
            sql1 = sql1 & "  MAx(tblUKETUKE.ご返骨金額) AS 返骨,"
            sql1 = sql1 & "  MAx(tblUKETUKE.永代供養金額) AS 永代,"
            sql1 = sql1 & "  MAx(tblUKETUKE.納骨金額) AS 納骨,"
            sql1 = sql1 & "  MAx(tblUKETUKE.お通夜金額) AS 通夜,"
            sql1 = sql1 & "  MAx(N.入金) AS 入金 ,"
            sql1 = sql1 & "  MAx(tblUKETUKE.紹介料) AS 紹介料"
            sql1 = sql1 & " FROM"
            sql1 = sql1 & "  tblUKETUKE LEFT OUTER JOIN"
            sql1 = sql1 & sql3
            sql1 = sql1 & "  ON tblUKETUKE.受付ID = N.受付ID"
            sql1 = sql1 & "  LEFT OUTER JOIN "
            sql1 = sql1 & sql2
            sql1 = sql1 & "  ON tblUKETUKE.受付ID = B.受付ID"
            sql1 = sql1 & " WHERE "

            ' date() drops the time part and both ends are compared as yyyy-MM-dd text, so BETWEEN
            ' includes whole days at both ends, including a record received late on the end day.
            sql1 = sql1 & "  date(tblUKETUKE.受付日時) Between '" & Format(DateTimePicker1.Value.Date, "yyyy-MM-dd") & "' And '" & Format(DateTimePicker2.Value.Date, "yyyy-MM-dd") & "'"

            If ss1 <> "" And ss2 <> "" Then
                ' And binds tighter than Or, so any field ending in 出席 takes this branch even when
                ' ss2 is not numeric; sqlNumLiteral then quotes the value. A partial match (CheckBox2)
                ' matches the typed text anywhere in the field.
                If IsNumeric(ss2) And ss1 <> "郵便番号" And ss1 <> "棚Z" And ss1 <> "命日月" Or clsZEBRA.Right(ss1, 2) = "出席" Then
                    If CheckBox2.Checked Then
                        sql1 = sql1 & " AND tblUKETUKE." & sqlIdent(ss1) & " LIKE '%" & Replace(ss2, "'", "''") & "%'"
                    Else
                        ' sqlNumLiteral writes a plain invariant-culture number, or a quoted
                        ' string when a 出席 field receives non-numeric text.
                        sql1 = sql1 & " AND tblUKETUKE." & sqlIdent(ss1) & " = " & sqlNumLiteral(ss2)
                    End If
                Else
                    ' A value that parses as a date is compared as an exact quoted string, so
                    ' CheckBox2's partial match does not apply to it.
                    If IsDate(ss2) Then
                        sql1 = sql1 & " AND tblUKETUKE." & sqlIdent(ss1) & " = '" & Replace(ss2, "'", "''") & "'"
                    Else
                        If CheckBox2.Checked Then
                            sql1 = sql1 & " AND tblUKETUKE." & sqlIdent(ss1) & " LIKE '%" & Replace(ss2, "'", "''") & "%'"
                        Else
                            sql1 = sql1 & " AND tblUKETUKE." & sqlIdent(ss1) & " = '" & Replace(ss2, "'", "''") & "'"
                        End If
                    End If
                End If
            End If

            ' Every non-aggregated column in the SELECT list is grouped, giving one result row per
            ' reception.
            sql1 = sql1 & " GROUP BY "
            sql1 = sql1 & "  tblUKETUKE.受付ID, "
            sql1 = sql1 & "  date(tblUKETUKE.受付日時),"
            sql1 = sql1 & "  tblUKETUKE.遺族名,"
            sql1 = sql1 & "  tblUKETUKE.種類,"
            sql1 = sql1 & "  tblUKETUKE.名前"

            sql1 = sql1 & " ORDER BY"
            ' Newest reception first, with ties ordered by 遺族名.
            sql1 = sql1 & "  tblUKETUKE.受付日時 DESC ,"
            sql1 = sql1 & "  tblUKETUKE.遺族名;"

            ' On failure the code and message are shown and the grid and totals keep their
            ' previous contents; Finally still restores the cursor.
            If ZDLL.getDataReaderSQLite(CURRENTDB, sql1, RS, L_STR, L_CODE) = False Then
                MessageBox.Show(L_CODE & vbCr & L_STR, Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)
                If Not RS Is Nothing Then
                    RS.Close()
                End If
                Exit Sub
            End If
            ' The reader is fully consumed into DS here, so closing it after binding does not
            ' empty the grid.
            DS.Load(RS, LoadOption.OverwriteChanges)
            ' loadDATA がじかに入れたマスタの列を外してから結び付ける
            DataGridView1.Columns.Clear()
            DataGridView1.DataSource = DS
            Call gridINI(1)
            RS.Close()

            ' Columns are used by position, matching the SELECT order: 5 物販 … 14 通夜, 15 入金, 16
            ' 紹介料. For example, 物販 cells "1,200" and 800 give slot 1 = 2000 once commas are
            ' stripped; NULL cells fail IsNumeric and add nothing.
            For LK = 0 To DataGridView1.RowCount - 1
                For jj = 5 To 16
                    If IsNumeric(DataGridView1.Item(jj, LK).Value) Then
                        sum_URIAGE(jj - 4) = sum_URIAGE(jj - 4) + Val(Replace(DataGridView1.Item(jj, LK).Value, ",", ""))
                    End If
                Next
            Next LK

            TextBox26.Text = Format(DataGridView1.RowCount, "#,##0")
            TextBox13.Text = Format(sum_URIAGE(1), "#,##0")
            TextBox14.Text = Format(sum_URIAGE(2), "#,##0")
            TextBox15.Text = Format(sum_URIAGE(3), "#,##0")
            TextBox16.Text = Format(sum_URIAGE(4), "#,##0")
            TextBox17.Text = Format(sum_URIAGE(5), "#,##0")
            TextBox18.Text = Format(sum_URIAGE(6), "#,##0")
            TextBox19.Text = Format(sum_URIAGE(7), "#,##0")
            TextBox20.Text = Format(sum_URIAGE(8), "#,##0")
            TextBox21.Text = Format(sum_URIAGE(9), "#,##0")
            TextBox22.Text = Format(sum_URIAGE(10), "#,##0")
            TextBox27.Text = Format(sum_URIAGE(11), "#,##0")
            TextBox43.Text = Format(sum_URIAGE(12), "#,##0")
            TextBox34.Text = Format(getURIAGE("現金"), "#,##0")
            TextBox35.Text = Format(getURIAGE("カード"), "#,##0")
            TextBox36.Text = Format(getURIAGE("銀行振込"), "#,##0")

            ' The rate and rounding mode are reread on every run and kept in PET so
            ' DataGridView1_CellClick uses the same settings.
            PET.消費税 = ZDLL.getIniVal("RENBAN", "TAX")
            PET.税計算 = ZDLL.getIniVal("RENBAN", "K")

            ' The rate is multiplied directly with the subtotal, so it is expected as a fraction,
            ' such as 0.08.
            Dim kk1 As Decimal = Val(PET.消費税)
            Dim uu1 As Long = 0
            Dim uu2 As Long = 0
            ' Only slots 1–10 are taxable; 入金 and 紹介料 are left out of the subtotal.
            For jj = 1 To 10
                uu1 = uu1 + sum_URIAGE(jj)
            Next
            TextBox23.Text = Format(uu1, "#,##0")
            ' If 税計算 matches none of the three cases, uu2 stays 0, so tax is treated as zero and
            ' TextBox24 keeps its old text.
            Select Case PET.税計算
                Case "切り捨て"
                    ' Int floors: a subtotal of 10005 at 0.08 is 800.4, which becomes 800.
                    TextBox24.Text = Format(Int(kk1 * uu1), "#,##0")
                    uu2 = Int(kk1 * uu1)
                Case "切り上げ"
                    ' Ceiling rounds any fraction up: 10005 at 0.08 is 800.4, and 10001 is 800.08;
                    ' both give 801.
                    TextBox24.Text = Format(Math.Ceiling(kk1 * uu1), "#,##0")
                    uu2 = Math.Ceiling(kk1 * uu1)
                Case "四捨五入"
                    ' Adding 0.5 and then flooring rounds half up: 800.4 gives 800 and 800.5 gives
                    ' 801.
                    TextBox24.Text = Format(Int((kk1 * uu1) + 0.5), "#,##0")
                    uu2 = Int((kk1 * uu1) + 0.5)
            End Select

            TextBox25.Text = Format(uu2 + uu1, "#,##0")
            ' The balance is the taxed total minus payments. The three format sections put △
            ' before a positive amount, ▲ with the minus sign dropped before a negative one, and
            ' plain 0 when nothing is left.
            TextBox28.Text = Format(uu2 + uu1 - sum_URIAGE(11), "△#,##0;▲#,##0;0")
            ' 紹介料 is added back onto the remaining balance; DataGridView1_CellClick does the same
            ' for a single record in TextBox40.
            TextBox45.Text = Format(uu2 + uu1 - sum_URIAGE(11) + sum_URIAGE(12), "#,##0")
            DataGridView1.AlternatingRowsDefaultCellStyle.BackColor = Color.Aqua

            Dim table2 As DataTable = New DataTable()
            ' For the column chart, the table has one row and one column per category, so each
            ' category becomes its own series. Otherwise it has ten rows under a single 金額 column,
            ' which gives one pie series.
            If RadioButton1.Checked Then
                'グラフテーブルを作成します
                table2.Columns.Add("区分", GetType(System.String))
                table2.Columns.Add("物販", GetType(System.String))
                table2.Columns.Add("遺体", GetType(System.String))
                table2.Columns.Add("葬儀", GetType(System.String))
                table2.Columns.Add("火葬", GetType(System.String))
                table2.Columns.Add("棺", GetType(System.String))
                table2.Columns.Add("骨上", GetType(System.String))
                table2.Columns.Add("返骨", GetType(System.String))
                table2.Columns.Add("永代", GetType(System.String))
                table2.Columns.Add("納骨", GetType(System.String))
                table2.Columns.Add("通夜", GetType(System.String))
                table2.AcceptChanges()
                ' The Long totals are stored as text in the String columns, and the chart reads
                ' them back as Y values.
                table2.Rows.Add({"売上", sum_URIAGE(1), sum_URIAGE(2), sum_URIAGE(3), sum_URIAGE(4), sum_URIAGE(5), sum_URIAGE(6), sum_URIAGE(7), sum_URIAGE(8), sum_URIAGE(9), sum_URIAGE(10)})
                table2.AcceptChanges()
            Else
                'グラフテーブルを作成します
                table2.Columns.Add("区分", GetType(System.String))
                table2.Columns.Add("金額", GetType(System.String))
                table2.AcceptChanges()
                table2.Rows.Add({"物販", sum_URIAGE(1)})
                table2.Rows.Add({"遺体", sum_URIAGE(2)})
                table2.Rows.Add({"葬儀", sum_URIAGE(3)})
                table2.Rows.Add({"火葬", sum_URIAGE(4)})
                table2.Rows.Add({"棺", sum_URIAGE(5)})
                table2.Rows.Add({"骨上", sum_URIAGE(6)})
                table2.Rows.Add({"返骨", sum_URIAGE(7)})
                table2.Rows.Add({"永代", sum_URIAGE(8)})
                table2.Rows.Add({"納骨", sum_URIAGE(9)})
                table2.Rows.Add({"通夜", sum_URIAGE(10)})
                table2.AcceptChanges()
            End If

            'グラフを初期化します
            With Chart1
                .Series.Clear()
                .DataSource = table2
                Dim jjj As Integer
                ' Column 0 (区分) is the shared X value, so series start at column 1.
                For jjj = 1 To table2.Columns.Count - 1
                    'グラフの系列を設定します
                    Dim SeriesName As String =
                        table2.Columns(jjj).ColumnName
                    .Series.Add(SeriesName)
                    If RadioButton1.Checked Then
                        .Series(SeriesName).ChartType = SeriesChartType.Column
                    Else
                        .Series(SeriesName).ChartType = SeriesChartType.Pie
                    End If
                    .Series(SeriesName).XValueMember = table2.Columns(0).ColumnName
                    .Series(SeriesName).YValueMembers = SeriesName
                    If RadioButton1.Checked Then
                        ' ラベル表示を設定します
                        .Series(jjj - 1).Label = "#VALY"
                        ' 棒の描画方法を設定します
                        .Series(SeriesName)("DrawingStyle") = "Cylinder"
                        ' 棒グラフの幅を設定します
                        .Series(SeriesName)("PointWidth") = "2.0"
                    Else
                        ' A threshold of 0 keeps every small slice separate instead of collecting
                        ' it into a combined slice.
                        .Series(SeriesName)("CollectedThreshold") = "0"
                        ' 円グラフの描画方法を設定します
                        .Series(SeriesName)("PieDrawingStyle") = "Concave"
                    End If

                Next
            End With

        Finally
            ' This runs on the early Exit Sub as well, so the wait cursor never stays.
            Cursor.Current = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' Wraps the name in double quotes and doubles any embedded double quote (a"b becomes "a""b"),
    ''' so a field name with spaces or symbols stays one identifier.
    ''' </summary>
    Private Function sqlIdent(ByVal s As String) As String
        Return """" & Replace(s, """", """""") & """"
    End Function

    ''' <summary>
    ''' Numeric text is rewritten in invariant round-trip form, so "007" becomes 7 and no
    ''' culture-specific separator reaches the SQL. Other text becomes a single-quoted literal with
    ''' its quotes doubled.
    ''' </summary>
    Private Function sqlNumLiteral(ByVal s As String) As String
        If IsNumeric(s) Then
            Return CDbl(s).ToString("R", System.Globalization.CultureInfo.InvariantCulture)
        End If
        Return "'" & Replace(s, "'", "''") & "'"
    End Function

    Private Sub Button9_Click(sender As Object, e As EventArgs) Handles Button9.Click
        ' Layout is suspended while the panel is toggled and the summary is rebuilt, then resumed
        ' once.
        Me.SuspendLayout()
        Call URIAGE_VIEW()
        Me.ResumeLayout()
    End Sub
    ''' <summary>
    ''' Toggles the summary panel: if it is shown, it hides it and the chart; otherwise it shows it
    ''' and recomputes. DataGridView3 is hidden in both cases.
    ''' </summary>
    Public Sub URIAGE_VIEW()
        DataGridView3.Visible = False
        If Panel4.Visible Then
            Panel4.Visible = False
            Chart1.Visible = False
        Else
            Panel4.Visible = True
            Button3.Enabled = False
            DataGridView1.AllowUserToAddRows = False
            Call sum_URIAGE()
        End If
    End Sub


    Private Sub Button10_Click(sender As Object, e As EventArgs) Handles Button10.Click
        ' On a match, the key is saved under LICENCE/PW in the ini file and the entry box and
        ' button are hidden; on a mismatch, nothing is stored.
        If lKey = TextBox12.Text Then
            MessageBox.Show("お買い上げありがとう御座います。" & vbNewLine & "どうぞご利用下さいませ。m(_ _)m", "認証完了", MessageBoxButtons.OK, MessageBoxIcon.Information)
            ZDLL.setIniVal("LICENCE", "PW", TextBox12.Text)
            TextBox12.Visible = False
            Button10.Visible = False
        Else
            MessageBox.Show("正しい認証キーを入力して下さい。", "認証失敗", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If
    End Sub

    Private Sub TextBox12_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TextBox12.MouseDoubleClick
        Process.Start("http://www.vendor-downloads.example/modules/wfdownloads/viewcat.php?cid=1")
    End Sub
    Private Sub Button11_Click(sender As Object, e As EventArgs) Handles Button11.Click
        ' The formatted string converts back to a Date at midnight, so both ends are today and the
        ' summary covers the current day.
        DateTimePicker1.Value = Format(Now, "yyyy-MM-dd")
        DateTimePicker2.Value = Format(Now, "yyyy-MM-dd")
        Call sum_URIAGE()
        Button3.Enabled = False
    End Sub

    Private Sub Button12_Click(sender As Object, e As EventArgs) Handles Button12.Click
        Call sum_URIAGE()
        Button3.Enabled = False
    End Sub

    Private Sub ComboBox4_SelectedValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox4.SelectedValueChanged
        Call cmbSET(ComboBox3, "フィールド内容", ComboBox4.Text)
    End Sub

    Private Sub ComboBox4_SelectionChangeCommitted(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox4.SelectionChangeCommitted
    End Sub


    ''' <summary>
    ''' Clears only the filter controls; the summary is not rerun until a range button is pressed.
    ''' </summary>
    Private Sub Button13_Click(sender As Object, e As EventArgs) Handles Button13.Click
        ComboBox3.Text = ""
        ComboBox4.Text = ""
        CheckBox2.Checked = False

    End Sub

    Private Sub Button14_Click(sender As Object, e As EventArgs) Handles Button14.Click
        ' Starts from the first of the current month; adding one month and subtracting one day
        ' gives its last day, for example the 30th in a 30-day month.
        Dim d1 As Date = Format(Now, "yyyy/MM/01")
        Dim d2 As Date = Format(Now, "yyyy/MM/01")
        d2 = DateAdd(DateInterval.Month, 1, d2)
        d2 = DateAdd(DateInterval.Day, -1, d2)
        DateTimePicker1.Value = d1
        DateTimePicker2.Value = d2
        Call sum_URIAGE()
        Button3.Enabled = False
    End Sub

    Private Sub Button15_Click(sender As Object, e As EventArgs) Handles Button15.Click
        ' Both dates snap to month starts first, so d1 becomes the first of the previous month and
        ' d2 the day before its own month starts, which is the last day of the previous month.
        Dim d1 As Date = Format(DateTimePicker1.Value, "yyyy/MM/01")
        Dim d2 As Date = Format(DateTimePicker2.Value, "yyyy/MM/01")
        d1 = DateAdd(DateInterval.Month, -1, d1)
        d2 = DateAdd(DateInterval.Day, -1, d2)
        DateTimePicker1.Value = d1
        DateTimePicker2.Value = d2
        Call sum_URIAGE()
        Button3.Enabled = False
    End Sub

    Private Sub Button16_Click(sender As Object, e As EventArgs) Handles Button16.Click
        ' d1 moves to the first of the next month; d2 goes two months past its own month start and
        ' back one day, which lands on the last day of the following month.
        Dim d1 As Date = Format(DateTimePicker1.Value, "yyyy/MM/01")
        Dim d2 As Date = Format(DateTimePicker2.Value, "yyyy/MM/01")
        d1 = DateAdd(DateInterval.Month, 1, d1)
        d2 = DateAdd(DateInterval.Month, 2, d2)
        d2 = DateAdd(DateInterval.Day, -1, d2)
        DateTimePicker1.Value = d1
        DateTimePicker2.Value = d2
        Call sum_URIAGE()
        Button3.Enabled = False
    End Sub

    Private Sub Button17_Click(sender As Object, e As EventArgs) Handles Button17.Click
        Dim d1 As Date = DateTimePicker1.Value
        Dim d2 As Date = DateTimePicker2.Value
        ' Whole-year shifts keep the day of month; DateAdd clamps a day that does not exist in the
        ' target month to that month's last day.
        d1 = DateAdd(DateInterval.Year, -1, d1)
        d2 = DateAdd(DateInterval.Year, -1, d2)
        DateTimePicker1.Value = d1
        DateTimePicker2.Value = d2
        Call sum_URIAGE()
        Button3.Enabled = False
    End Sub

    Private Sub Button18_Click(sender As Object, e As EventArgs) Handles Button18.Click
        Dim d1 As Date = DateTimePicker1.Value
        Dim d2 As Date = DateTimePicker2.Value
        d1 = DateAdd(DateInterval.Year, 1, d1)
        d2 = DateAdd(DateInterval.Year, 1, d2)
        DateTimePicker1.Value = d1
        DateTimePicker2.Value = d2
        Call sum_URIAGE()
        Button3.Enabled = False
    End Sub


    ''' <summary>
    ''' Shows the clicked reception's amounts, its payment history from tblNYUKIN, and its taxed
    ''' total and outstanding balance.
    ''' </summary>
    Private Sub DataGridView1_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellClick
        Dim L_STR As String = ""
        Dim L_CODE As Long = 0
        Dim RS As SQLiteDataReader = Nothing
        Dim DS As DataTable = New DataTable

        Dim jj As Integer
        Dim UKEID As String = ""
        Dim sql1 As String = ""
        Dim sum_URIAGE(12) As Long

        ' Row clicks are ignored while master_G is set; sum_URIAGE clears it.
        If master_G Then Exit Sub

        With DataGridView1
            ' The current cell's row is used rather than e.RowIndex, and its index is kept in
            ' Sel_Rows.
            Sel_Rows = .CurrentCell.RowIndex
            TextBox30.Text = .Item(0, .CurrentCell.RowIndex).Value
            UKEID = .Item(0, .CurrentCell.RowIndex).Value
            TextBox31.Text = .Item(1, .CurrentCell.RowIndex).Value
            TextBox32.Text = .Item(2, .CurrentCell.RowIndex).Value

            For jj = 5 To 16
                If IsNumeric(.Item(jj, .CurrentCell.RowIndex).Value) Then
                    ' From column 15 (入金) on, jj is moved to 16 so slot 12 takes 紹介料 and the loop
                    ' then ends; neither 入金 nor 紹介料 is added to slot 0.
                    If jj >= 15 Then
                        jj = 16
                        sum_URIAGE(12) = .Item(jj, .CurrentCell.RowIndex).Value
                    Else
                        ' Slots 1–10 take this row's category amounts, and slot 0 accumulates
                        ' their sum as the row's taxable subtotal.
                        sum_URIAGE(jj - 4) += .Item(jj, .CurrentCell.RowIndex).Value
                        sum_URIAGE(0) += .Item(jj, .CurrentCell.RowIndex).Value
                    End If

                End If
            Next
        End With

        sql1 = " SELECT"
        sql1 = sql1 & "  入金日時,"
        sql1 = sql1 & "  入金額,"
        sql1 = sql1 & "  支払い方法,"
        sql1 = sql1 & "  入金担当"
        sql1 = sql1 & " FROM"
        sql1 = sql1 & "  tblNYUKIN"
        sql1 = sql1 & " WHERE"
        ' Lists every payment for this 受付ID, newest first.
        sql1 = sql1 & "  受付ID = '" & Replace(UKEID, "'", "''") & "'"
        sql1 = sql1 & "  ORDER BY 入金日時 DESC;"

        If ZDLL.getDataReaderSQLite(CURRENTDB, sql1, RS, L_STR, L_CODE) = False Then
            MessageBox.Show(L_CODE & vbCr & L_STR, Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)
            If Not RS Is Nothing Then
                RS.Close()
            End If
            Exit Sub
        End If
        DS.Load(RS, LoadOption.OverwriteChanges)
        DataGridView2.DataSource = DS
        Call gridINI(2)
        TextBox39.Text = getNYUKIN_HISTORY2(UKEID, "現金")
        TextBox38.Text = getNYUKIN_HISTORY2(UKEID, "カード")
        TextBox37.Text = getNYUKIN_HISTORY2(UKEID, "銀行振込")
        TextBox41.Text = getNYUKIN_HISTORY(UKEID)

        ' Uses the rate and rounding mode that sum_URIAGE last loaded. For example, at 0.1 a
        ' subtotal of 15005 gives tax 1500.5, so the total is 16505 when truncating and 16506 when
        ' rounding up or half up.
        Dim 税率 As Decimal = Val(PET.消費税)
        Dim sum2 As Long = 0
        Select Case PET.税計算
            Case "切り捨て"
                sum2 = Int(税率 * sum_URIAGE(0)) + sum_URIAGE(0)
            Case "切り上げ"
                sum2 = Math.Ceiling(税率 * sum_URIAGE(0)) + sum_URIAGE(0)
            Case "四捨五入"
                sum2 = Int((税率 * sum_URIAGE(0)) + 0.5) + sum_URIAGE(0)
        End Select

        TextBox42.Text = Format(sum2, "#,##0")
        TextBox44.Text = Format(sum_URIAGE(12), "#,##0")

        ' The outstanding amount is the taxed total minus the payment total (commas stripped),
        ' plus 紹介料.
        TextBox40.Text = Format(sum2 - Val(Replace(getNYUKIN_HISTORY(UKEID), ",", "")) + sum_URIAGE(12), "#,##0")
        RS.Close()
        ' Resets the payment entry controls so a new payment for the selected record starts empty.
        DateTimePicker3.Value = Now
        ComboBox5.Text = ""
        ComboBox6.Text = ""
        TextBox33.Text = ""
    End Sub
End Class
