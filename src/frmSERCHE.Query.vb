' Lists records from the SQLite table tblUKETUKE in DataGridView1 and lets the user narrow them
' with combo boxes, check boxes, a free-word box and a date range. Load sets the default period
' and fills the combo boxes, then runs loadDATA and copies ini settings into PET. loadDATA
' assembles one WHERE string clause by clause, and loadTANA runs a fixed query for records whose
' remaining days fall below the threshold in ComboBox4. Both put the result table in dtIO and the
' row count in TextBox2, and iniGRID then sets widths and alignment. Clicking an attendance cell
' toggles it and passes the row to HOYO_Check; double-clicking hands the record's ID to the main
' form.
Imports System.Data.SQLite
Partial Public Class frmSERCHE
    Inherits System.Windows.Forms.Form

    '初期起動フラグ
    Dim FST As Boolean

    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents ComboBox2 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox3 As System.Windows.Forms.ComboBox
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox3 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox4 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox6 As System.Windows.Forms.CheckBox

    Private Sub frmSERCHE_Load(sender As Object, e As EventArgs) Handles Me.Load
        'クエリにより呼ばれた場合は読み込まない
        If CheckBox1.Checked = False And CALL_FRM = "" Then
            ' The period starts on the first day of the same month one year ago. It ends on the
            ' day before the first of next month, which is the last day of the current month.
            DateTimePicker1.Value = Format(DateAdd("yyyy", -1, Now), "yyyy/MM/01")
            DateTimePicker2.Value = DateAdd("d", -1, Format(DateAdd("m", 1, Now), "yyyy/MM/01"))
        End If
        TextBox3.Text = ""
        FST = True
        '台帳データ表示
        Call loadDATA(TextBox1.Text)
        Call cmbSET(ComboBox1, "絞込", "0")
        Call cmbSET(ComboBox2, "フィールド", "0")
        Call cmbSET(ComboBox4, "期限", "0")
        Call cmbSET(ComboBox5, "区分", "0")
        Call cmbSET(ComboBox6, "葉書", "0")
        '区分は初期値を 許可書
        ComboBox5.Text = ComboBox5.GetItemText(ComboBox5.Items(Val(ZDLL.getIniVal("DEFAULT", "KUBUN"))))
        ' This is the day threshold that loadTANA compares 残り日数 against.
        ComboBox4.Text = 45
        KEN = False
        'ここから設定ファイルの読み込み
        PET.葉書 = ZDLL.getIniVal("PRT", "HAGAKI")
        PET.屋号 = ZDLL.getIniVal("COMP", "COMPNAME")
        PET.郵便番号 = ZDLL.getIniVal("COMP", "ZIP")
        PET.住所 = ZDLL.getIniVal("COMP", "ADD")
        PET.電話 = ZDLL.getIniVal("COMP", "TEL")
        PET.ファックス = ZDLL.getIniVal("COMP", "FAX")
        PET.銀行 = ZDLL.getIniVal("COMP", "BANK")
        PET.口座 = ZDLL.getIniVal("COMP", "NUM")
        PET.連番識別 = ZDLL.getIniVal("RENBAN", "NUM")
        PET.消費税 = ZDLL.getIniVal("RENBAN", "TAX")
        PET.日数調整 = ZDLL.getIniVal("RENBAN", "HOYO")
        PET.税計算 = ZDLL.getIniVal("RENBAN", "K")
    End Sub

    ''' <summary>
    ''' Lists only records with a one-year 納骨期間 whose remaining days are below ComboBox4. Records
    ''' already past their end give negative values, so they are listed too.
    ''' </summary>
    Public Sub loadTANA()
        Dim msg As String = ""
        Dim code As Long = 0

        Dim ST As String = ""
        Dim ObjDataReader As SQLiteDataReader = Nothing
        Dim dt As New DataTable
        '表のに合わせてデーターテーブルの設定
        '台帳データ表示
        DataGridView1.DataSource = Nothing
        ST = " SELECT"
        ST += "  tblUKETUKE.受付ID,"
        ST += "  tblUKETUKE.命日時,"
        ST += "  tblUKETUKE.遺族名,"
        ST += "  tblUKETUKE.種類,"
        ST += "  tblUKETUKE.名前,"
        ST += "  tblUKETUKE.郵便番号,"
        ST += "  tblUKETUKE.住所,"
        ST += "  tblUKETUKE.自宅電話,"
        ST += "  tblUKETUKE.携帯,"
        ST += "  tblUKETUKE.来館動機,"
        ST += "  tblUKETUKE.来館備考,"
        ST += "  tblUKETUKE.紹介料,"
        ST += "  tblUKETUKE.理由,"
        ST += "  tblUKETUKE.ご葬儀日時,"
        ST += "  tblUKETUKE.本四十九日,"
        ST += "  tblUKETUKE.享年,"
        ST += "  tblUKETUKE.ご火葬,"
        ST += "  tblUKETUKE.ご返骨,"
        ST += "  tblUKETUKE.位牌,"
        ST += "  tblUKETUKE.写真,"
        ST += "  tblUKETUKE.お骨上,"
        ST += "  tblUKETUKE.納骨棚,"
        ST += "  tblUKETUKE.棚Z,"
        ST += "  tblUKETUKE.棚Y,"
        ST += "  tblUKETUKE.棚X,"
        ST += "  tblUKETUKE.四十九日出席,"
        ST += "  tblUKETUKE.百箇日出席,"
        ST += "  tblUKETUKE.一周忌出席,"
        ST += "  tblUKETUKE.三回忌出席,"
        ST += "  tblUKETUKE.フリガナ,"
        ' 残り日数 = (start date − today) + years × 365. For example, a start 330 days ago with 1 year
        ' gives −330 + 365 = 35, which is under 45 and is listed. A start 30 days ago gives 335,
        ' which is not listed.
        ST += "  ((julianday(date(tblUKETUKE.納骨期間開始))-julianday(date('now')))+(tblUKETUKE.納骨期間年数*365)) AS 残り日数,"
        ST += "  tblUKETUKE.合同法要日時,"
        ST += "  tblUKETUKE.雌雄,"
        ST += "  tblUKETUKE.納骨期間開始 ,"
        ST += "  tblUKETUKE.納骨期間年数 ,"
        ST += "  tblUKETUKE.納骨金額"
        ST += " FROM"
        ST += "  tblUKETUKE"
        ST += " WHERE"
        ' Val gives 0 for an empty or non-numeric ComboBox4, so only records with negative
        ' remaining days are then listed.
        ST += "  ((julianday(tblUKETUKE.納骨期間開始)-julianday(date('now')))+(tblUKETUKE.納骨期間年数*365))<" & Val(ComboBox4.Text) & "  "
        ST += "  AND (tblUKETUKE.納骨期間年数)=1;"

        ' On failure the helper returns False and fills msg and code. The grid stays unbound
        ' because DataSource was cleared above.
        If ZDLL.getDataReaderSQLite(CURRENTDB, ST, ObjDataReader, msg, code) = False Then
            MessageBox.Show(code & vbCr & msg, Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
            If ObjDataReader IsNot Nothing Then ObjDataReader.Close()
            Exit Sub
        Else
            dt.Load(ObjDataReader, LoadOption.OverwriteChanges)
            DataGridView1.DataSource = dt
            dtIO = dt
            TextBox2.Text = 0
            TextBox2.Text = DataGridView1.RowCount
            ObjDataReader.Close()
            '先頭カラムを固定する
            If DataGridView1.ColumnCount > 2 Then DataGridView1.Columns(2).Frozen = True
            ' Here iniGRID runs only on success, whereas loadDATA calls it from Finally.
            Call iniGRID()
        End If
    End Sub


    ''' <summary>
    ''' z is only tested for emptiness; the free-word text put into the query is read from TextBox1.
    ''' Clauses are appended to wST in a fixed order: 区分, field filter, free word, 法要 target,
    ''' period. Each pair of branches differs only in whether " AND " is prepended, which depends on
    ''' whether wST is still empty.
    ''' </summary>
    Public Sub loadDATA(ByRef z As String)
        Dim msg As String = ""
        Dim code As Long = 0
        Dim ST As String = ""
        Dim sSt2 As String = ""
        Dim wST As String = ""
        Dim ObjDataReader As SQLiteDataReader = Nothing
        Dim dt As New DataTable

        Try
            ' The Finally block restores the cursor, even after an early Exit Sub.
            Cursor.Current = Cursors.WaitCursor
            '台帳データ表示
            DataGridView1.DataSource = Nothing
            ST = " SELECT"
            ST += "  tblUKETUKE.受付ID,"
            ST += "  tblUKETUKE.命日時,"
            ST += "  tblUKETUKE.遺族名,"
            ST += "  tblUKETUKE.種類,"
            ST += "  tblUKETUKE.名前,"
            ST += "  tblUKETUKE.郵便番号,"
            ST += "  tblUKETUKE.住所,"
            ST += "  tblUKETUKE.自宅電話,"
            ST += "  tblUKETUKE.携帯,"
            ST += "  tblUKETUKE.来館動機,"
            ST += "  tblUKETUKE.来館備考,"
            ST += "  tblUKETUKE.紹介料,"
            ST += "  tblUKETUKE.理由,"
            ST += "  tblUKETUKE.ご葬儀日時,"
            ST += "  tblUKETUKE.本四十九日,"
            ST += "  tblUKETUKE.享年,"
            ST += "  tblUKETUKE.ご火葬,"
            ST += "  tblUKETUKE.ご返骨,"
            ST += "  tblUKETUKE.位牌,"
            ST += "  tblUKETUKE.写真,"
            ST += "  tblUKETUKE.お骨上,"
            ST += "  tblUKETUKE.納骨棚,"
            ST += "  tblUKETUKE.棚Z,"
            ST += "  tblUKETUKE.棚Y,"
            ST += "  tblUKETUKE.棚X,"
            ST += "  tblUKETUKE.四十九日出席,"
            ST += "  tblUKETUKE.百箇日出席,"
            ST += "  tblUKETUKE.一周忌出席,"
            ST += "  tblUKETUKE.三回忌出席,"
            ST += "  tblUKETUKE.フリガナ,"
            ST += "  ((julianday(date(tblUKETUKE.納骨期間開始))-julianday(date('now')))+(tblUKETUKE.納骨期間年数*365)) AS 残り日数,"
            ST += "  tblUKETUKE.合同法要日時,"
            ST += "  tblUKETUKE.雌雄,"
            ST += "  tblUKETUKE.納骨期間開始,"
            ST += "  tblUKETUKE.納骨期間年数,"
            ST += "  tblUKETUKE.納骨金額"
            ST += " FROM"
            '重複検索ボタンがおされた
            If CheckBox4.Checked Then
                ' D keeps each 遺族名 that occurs more than once. Joining D back to tblUKETUKE
                ' returns every row that shares such a name: names A, A, B give D = {A} and two
                ' rows. COUNT skips nulls, so rows with no name never qualify.
                ST += "  (SELECT"
                ST += "  Max(tblUKETUKE.遺族名) AS A"
                ST += " FROM"
                ST += "  tblUKETUKE"
                ST += " GROUP BY tblUKETUKE.遺族名"
                ST += " HAVING Count(tblUKETUKE.遺族名)>1) AS D"
                ST += "  LEFT JOIN tblUKETUKE"
                ST += "  ON D.A = tblUKETUKE.遺族名"
            Else
                ST += "  tblUKETUKE"
            End If
            '区分
            If ComboBox5.Text <> "" And ComboBox5.Text <> "全て" Then
                ' The selected 区分 is matched as a substring of 受付ID. 全て or an empty selection adds
                ' no condition.
                wST &= " tblUKETUKE.受付ID Like '%" & Replace(ComboBox5.Text, "'", "''") & "%' "
            End If

            '絞込検索
            If ComboBox2.Text <> "" And ComboBox3.Text <> "" And wST <> "" Then
                ' And binds tighter than Or, so this reads (numeric value and a field other than
                ' 郵便番号, 棚Z or 命日月) Or a field ending in 出席. For example, "0123" on 郵便番号 stays
                ' quoted text and keeps its leading zero. On other fields, sqlLiteral turns it
                ' into 123.
                If IsNumeric(ComboBox3.Text) And ComboBox2.Text <> "郵便番号" And ComboBox2.Text <> "棚Z" And ComboBox2.Text <> "命日月" Or clsZEBRA.Right(ComboBox2.Text, 2) = "出席" Then
                    If CheckBox2.Checked Then
                        wST &= " AND tblUKETUKE.[" & Replace(ComboBox2.Text, "]", "]]") & "] LIKE " & sqlLiteral(ComboBox3.Text)
                    Else
                        wST &= " AND tblUKETUKE.[" & Replace(ComboBox2.Text, "]", "]]") & "] = " & sqlLiteral(ComboBox3.Text)
                    End If
                ElseIf IsDate(ComboBox3.Text) Then
                    wST &= " AND tblUKETUKE.[" & Replace(ComboBox2.Text, "]", "]]") & "] = '" & Replace(ComboBox3.Text, "'", "''") & "'"
                Else
                    If CheckBox2.Checked Then
                        ' With CheckBox2 checked, text values match anywhere in the field.
                        wST &= " AND tblUKETUKE.[" & Replace(ComboBox2.Text, "]", "]]") & "] LIKE '%" & Replace(ComboBox3.Text, "'", "''") & "%'"
                    Else
                        wST &= " AND tblUKETUKE.[" & Replace(ComboBox2.Text, "]", "]]") & "] = '" & Replace(ComboBox3.Text, "'", "''") & "'"
                    End If
                End If
            ElseIf ComboBox2.Text <> "" And ComboBox3.Text <> "" And wST = "" Then
                If IsNumeric(ComboBox3.Text) And ComboBox2.Text <> "郵便番号" And ComboBox2.Text <> "棚Z" And ComboBox2.Text <> "命日月" Or clsZEBRA.Right(ComboBox2.Text, 2) = "出席" Then
                    If CheckBox2.Checked Then
                        wST &= "  tblUKETUKE.[" & Replace(ComboBox2.Text, "]", "]]") & "] LIKE " & sqlLiteral(ComboBox3.Text)
                    Else
                        wST &= "  tblUKETUKE.[" & Replace(ComboBox2.Text, "]", "]]") & "] = " & sqlLiteral(ComboBox3.Text)
                    End If
                ElseIf IsDate(ComboBox3.Text) Then
                    wST &= "      tblUKETUKE.[" & Replace(ComboBox2.Text, "]", "]]") & "] = '" & Replace(ComboBox3.Text, "'", "''") & "'"
                Else
                    If CheckBox2.Checked Then
                        wST &= "  tblUKETUKE.[" & Replace(ComboBox2.Text, "]", "]]") & "] LIKE '%" & Replace(ComboBox3.Text, "'", "''") & "%'"
                    Else
                        wST &= "  tblUKETUKE.[" & Replace(ComboBox2.Text, "]", "]]") & "] = '" & Replace(ComboBox3.Text, "'", "''") & "'"
                    End If
                End If
            End If

            'フリーワード
            If z <> "" And wST <> "" Then
                ' The free word is matched against the 検索用 column only.
                wST &= " AND tblUKETUKE.検索用 Like '%" & Replace(TextBox1.Text, "'", "''") & "%'"
            ElseIf z <> "" And wST = "" Then
                wST &= " tblUKETUKE.検索用 Like '%" & Replace(TextBox1.Text, "'", "''") & "%'"
            End If

            '法要案内"対象者のみ検索
            If CheckBox3.Checked = True And wST = "" Then
                ' The Null and empty checks are needed because <> against a null value is never
                ' true. A record is also excluded when 理由 contains 不要; a null 理由 counts as empty.
                wST &= "    (tblUKETUKE.法要案内 <> '不要'"
                wST &= "  or tblUKETUKE.法要案内 = ''"
                wST &= "  or tblUKETUKE.法要案内 Is Null)"
                wST &= "  AND (IFNULL(tblUKETUKE.理由, '') Not LIKE '%不要%') "
            ElseIf CheckBox3.Checked = True And wST <> "" Then
                wST &= " AND (tblUKETUKE.法要案内 <> '不要'"
                wST &= "  or tblUKETUKE.法要案内 = ''"
                wST &= "  or tblUKETUKE.法要案内 Is Null)"
                wST &= "  AND (IFNULL(tblUKETUKE.理由, '') Not LIKE '%不要%') "
            End If

            '期間検索
            If CheckBox1.Checked = False And wST = "" Then
                If RadioButton3.Checked Then
                    '受付日
                    wST &= " date(tblUKETUKE.受付日時) Between '" & Format(DateTimePicker1.Value.Date, "yyyy-MM-dd") & "' And '" & Format(DateTimePicker2.Value.Date, "yyyy-MM-dd") & "'"
                Else
                    '完了日
                    wST &= " date(tblUKETUKE.命日時) Between '" & Format(DateTimePicker1.Value.Date, "yyyy-MM-dd") & "' And '" & Format(DateTimePicker2.Value.Date, "yyyy-MM-dd") & "'"
                End If
            ElseIf CheckBox1.Checked = False And wST <> "" Then
                If RadioButton3.Checked Then
                    '受付日
                    wST &= " AND date(tblUKETUKE.受付日時) Between '" & Format(DateTimePicker1.Value.Date, "yyyy-MM-dd") & "' And '" & Format(DateTimePicker2.Value.Date, "yyyy-MM-dd") & "'"
                Else
                    '完了日
                    wST &= " AND date(tblUKETUKE.命日時) Between '" & Format(DateTimePicker1.Value.Date, "yyyy-MM-dd") & "' And '" & Format(DateTimePicker2.Value.Date, "yyyy-MM-dd") & "'"
                End If
            End If

            ' With no clause at all, no WHERE is added and the whole table is listed.
            If wST <> "" Then wST = " WHERE " & wST

            ST &= wST

            ' CheckBox6 inverts the search. The filtered query becomes subquery S, and the outer
            ' join keeps only rows with no match in S. For example, 10 rows with 3 matching the
            ' filters give 7 rows. This mode adds no ORDER BY.
            If CheckBox6.Checked Then
                sSt2 = " SELECT"
                sSt2 += "  tblUKETUKE.受付ID,"
                sSt2 += "  tblUKETUKE.命日時,"
                sSt2 += "  tblUKETUKE.遺族名,"
                sSt2 += "  tblUKETUKE.種類,"
                sSt2 += "  tblUKETUKE.名前,"
                sSt2 += "  tblUKETUKE.郵便番号,"
                sSt2 += "  tblUKETUKE.住所,"
                sSt2 += "  tblUKETUKE.自宅電話,"
                sSt2 += "  tblUKETUKE.携帯,"
                sSt2 += "  tblUKETUKE.来館動機,"
                sSt2 += "  tblUKETUKE.来館備考,"
                sSt2 += "  tblUKETUKE.紹介料,"
                sSt2 += "  tblUKETUKE.理由,"
                sSt2 += "  tblUKETUKE.ご葬儀日時,"
                sSt2 += "  tblUKETUKE.本四十九日,"
                sSt2 += "  tblUKETUKE.享年,"
                sSt2 += "  tblUKETUKE.ご火葬,"
                sSt2 += "  tblUKETUKE.ご返骨,"
                sSt2 += "  tblUKETUKE.位牌,"
                sSt2 += "  tblUKETUKE.写真,"
                sSt2 += "  tblUKETUKE.お骨上,"
                sSt2 += "  tblUKETUKE.納骨棚,"
                sSt2 += "  tblUKETUKE.棚Z,"
                sSt2 += "  tblUKETUKE.棚Y,"
                sSt2 += "  tblUKETUKE.棚X,"
                sSt2 += "  tblUKETUKE.四十九日出席,"
                sSt2 += "  tblUKETUKE.百箇日出席,"
                sSt2 += "  tblUKETUKE.一周忌出席,"
                sSt2 += "  tblUKETUKE.三回忌出席,"
                sSt2 += "  tblUKETUKE.フリガナ,"
                sSt2 += "  (julianday(tblUKETUKE.納骨期間開始)-julianday(date('now')))+(tblUKETUKE.納骨期間年数*365) AS 残り日数,"
                sSt2 += "  tblUKETUKE.合同法要日時,"
                sSt2 += "  tblUKETUKE.雌雄,"
                sSt2 += "  tblUKETUKE.納骨期間開始,"
                sSt2 += "  tblUKETUKE.納骨期間年数,"
                sSt2 += "  tblUKETUKE.納骨金額 "
                sSt2 += " FROM"
                sSt2 += "  tblUKETUKE LEFT JOIN (" & ST & ") AS S"
                sSt2 += "  ON tblUKETUKE.受付ID = S.受付ID"
                sSt2 += " WHERE"
                sSt2 += "  S.受付ID Is Null;"
                ST = sSt2
            Else
                ' Normal results show the newest reception first.
                ST &= " ORDER BY "
                ST &= "  tblUKETUKE.受付日時 DESC"
            End If

            ' After an error, Exit Sub still passes through Finally, so iniGRID runs on the empty
            ' grid and the cursor is reset.
            If ZDLL.getDataReaderSQLite(CURRENTDB, ST, ObjDataReader, msg, code) = False Then
                MessageBox.Show(code & vbCr & msg, Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                If ObjDataReader IsNot Nothing Then ObjDataReader.Close()
                Exit Sub
            Else
                dt.Load(ObjDataReader, LoadOption.OverwriteChanges)
                DataGridView1.DataSource = dt
                dtIO = dt

                ObjDataReader.Close()
                TextBox2.Text = 0
                TextBox2.Text = DataGridView1.RowCount
                '先頭カラムを固定する
                If DataGridView1.ColumnCount > 2 Then DataGridView1.Columns(2).Frozen = True
            End If

        Finally
            Call iniGRID()
            Cursor.Current = Cursors.Default
        End Try

    End Sub


    ''' <summary>
    ''' Builds the SQL literal for the numeric-field branch. IsNumeric is tested first: "12.50"
    ''' becomes 12.5, written with the invariant culture so the decimal point is always a dot.
    ''' "true" or " False " become 1 or 0. Any other value is quoted with its single quotes doubled.
    ''' </summary>
    Private Function sqlLiteral(ByVal v As String) As String
        Dim b As Boolean
        If IsNumeric(v) Then
            Return CDbl(v).ToString("R", System.Globalization.CultureInfo.InvariantCulture)
        ElseIf Boolean.TryParse(v.Trim(), b) Then
            Return If(b, "1", "0")
        End If
        Return "'" & Replace(v, "'", "''") & "'"
    End Function

    ''' <summary>
    ''' 一覧の列の幅と寄せ（読み込みのたびに）。一覧は読み取り専用で、出席の4列（25～28）は CellClick が切り替える
    ''' </summary>
    Private Sub iniGRID()
        ' Widths are assigned by position. The 36 entries match the 36 columns of both queries,
        ' and any extra column keeps its default width.
        Dim W() As Integer = {80, 90, 100, 60, 80, 70, 200, 100, 100, 100, 100, 60, 100, 110, 90, 40, 70, 70, 50, 50, 60, 60, 50, 40, 40, 50, 50, 50, 50, 100, 60, 110, 40, 90, 50, 70}
        With DataGridView1
            For i As Integer = 0 To .ColumnCount - 1
                If i < W.Length Then .Columns(i).Width = W(i)
                ' Formats are chosen by column name, so they follow a column even if its position
                ' changes.
                Select Case .Columns(i).Name
                    Case "紹介料", "納骨金額"
                        .Columns(i).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                        .Columns(i).DefaultCellStyle.Format = "#,##0"
                    Case "享年", "残り日数", "納骨期間年数"
                        .Columns(i).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                    Case "四十九日出席", "百箇日出席", "一周忌出席", "三回忌出席"
                        .Columns(i).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                End Select
            Next
        End With
    End Sub

    Private Sub DataGridView1_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellClick
        ' The position is read from CurrentCell, not from e.
        Dim selCol As Integer = DataGridView1.CurrentCell.ColumnIndex
        Dim selRow As Integer = DataGridView1.CurrentCell.RowIndex

        With DataGridView1
            ' Indexes 25 to 28 are the four 出席 columns in the query's column order.
            If selCol > 24 And selCol < 29 Then
                If .Item(selCol, selRow).Value = True Then
                    .Item(selCol, selRow).Value = False
                Else
                    .Item(selCol, selRow).Value = True
                End If
                ' After the flip, the record's ID (column 0) and all four current attendance
                ' values are passed to HOYO_Check. The grid is bound to dt, the same table held in
                ' dtIO, so the toggled value is in that table as well.
                Call HOYO_Check(.Item(0, selRow).Value, .Item(25, selRow).Value, .Item(26, selRow).Value, .Item(27, selRow).Value, .Item(28, selRow).Value)
            End If

        End With

    End Sub

    ''' <summary>
    ''' When frmMAIN is already open, only the selected 受付ID is placed in UNUM and this form is
    ''' hidden. Otherwise the new MainFRM is shown and loads that record directly. MainFRM is
    ''' created in both cases but shown only in the second.
    ''' </summary>
    Private Sub DataGridView1_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellDoubleClick
        Dim MainFRM As New frmMAIN
        ST = False
        With MainFRM
            If My.Application.OpenForms.Item("frmMAIN") IsNot Nothing Then
                UNUM = DataGridView1(0, DataGridView1.CurrentCell.RowIndex).Value
                Me.Hide()
            Else
                MainFRM.Show()
                Me.Hide()
                .LoadDATA(DataGridView1(0, DataGridView1.CurrentCell.RowIndex).Value)
            End If
        End With
        ' Shown by ShowDialog, the list must end through DialogResult: Mono enables the forms the
        ' dialog disabled again only then, not when the dialog is only hidden.
        Me.DialogResult = DialogResult.Cancel
        Me.Hide()
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        ' Reruns the search with the current filter settings.
        Call loadDATA(TextBox1.Text)
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' Clearing CALL_FRM makes the next Load reset the date range to its default period.
        If CALL_FRM = "frmMAINMENU" Or CALL_FRM = "frmKENSAKU" Then
            CALL_FRM = ""
            frmMAINMENU.Show()
        End If
        Me.DialogResult = DialogResult.Cancel
        Me.Hide()
    End Sub
End Class
