Imports System.IO
Imports System.Reflection

''' <summary>リスト画面 frmSERCHE</summary>
Public Class frmSERCHETests

    ''' <summary>受付票を一枚入れる</summary>
    Private Shared Sub Slip(ByVal id As String, ByVal 受付日 As Date, ByVal 命日 As Date, ByVal 遺族名 As String, ByVal 住所 As String,
                            Optional ByVal 種類 As String = "犬", Optional ByVal 法要案内 As String = "",
                            Optional ByVal 開始 As Object = Nothing, Optional ByVal 年数 As Object = Nothing)
        SQL("INSERT INTO tblUKETUKE (受付ID, 受付日時, 命日時, 遺族名, 住所, 種類, 法要案内, 理由, 検索用, 納骨期間開始, 納骨期間年数) " &
            "VALUES (@id, @u, @m, @n, @a, @s, @h, '', @k, @st, @y)",
            P("@id", id), P("@u", 受付日.ToString("yyyy-MM-dd HH:mm")), P("@m", 命日.ToString("yyyy-MM-dd")), P("@n", 遺族名),
            P("@a", 住所), P("@s", 種類), P("@h", 法要案内), P("@k", 遺族名 & " " & 住所),
            P("@st", If(開始 Is Nothing, DBNull.Value, CDate(開始).ToString("yyyy-MM-dd"))), P("@y", If(年数, DBNull.Value)))
    End Sub

    ''' <summary>一覧（dtIO）の受付ID と件数の欄</summary>
    Private Shared Sub Listed(ByVal f As frmSERCHE, ParamArray ids() As String)
        ' Listed reads the 受付ID column of the shared dtIO table and sorts it, so callers must pass
        ' the expected ids in ascending order. It also requires TextBox2 to show the count as
        ' text; with no ids that is "0".
        Assert.Equal(ids, dtIO.Rows.Cast(Of DataRow)().Select(Function(r) CStr(r("受付ID"))).OrderBy(Function(s) s).ToArray())
        Assert.Equal(ids.Length.ToString(), f.TextBox2.Text)
    End Sub

    ''' <summary>メニューのリスト画面ボタン（Button12）で開いた一覧</summary>
    Private Shared Function OpenList() As frmSERCHE
        ' OpenList presses the logged-in menu's Button12 and then takes the frmSERCHE instance
        ' from Forms(), so it expects the click to have shown the list by the time it returns.
        LoggedInMenu().Button12.PerformClick()
        Return Forms().frmSERCHE
    End Function

    ''' <summary>
    ''' CurrentCell is set first so that the grid and the event args point at the same cell. The
    ''' protected On* method is then invoked by reflection, because it is not public, to raise the
    ''' same event that a user click would.
    ''' </summary>
    Private Shared Sub GridEvent(ByVal g As DataGridView, ByVal name As String, ByVal col As Integer, ByVal row As Integer)
        g.CurrentCell = g(col, row)
        GetType(DataGridView).GetMethod(name, BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(g, {New DataGridViewCellEventArgs(col, row)})
    End Sub

    ''' <summary>フリーワード、項目の一致とあいまい、除外、区分、受付日と命日の期間、件数</summary>
    <Fact>
    Public Sub ListFiltersAndCount()
        ' The three slips differ in ID prefix, 種類, city and dates, so each filter below leaves a
        ' different subset. While CheckBox1 is checked, the date pickers do not narrow the list,
        ' and all three slips appear.
        UI(Sub()
               Slip("A000001", #3/10/2024 10:00:00 AM#, #3/8/2024#, "山田太郎", "札幌市中央区")
               Slip("A000002", #4/2/2024 11:00:00 AM#, #3/30/2024#, "佐藤花子", "札幌市北区", "猫")
               Slip("B000003", #4/20/2024 9:00:00 AM#, #4/18/2024#, "鈴木一郎", "旭川市", "猫")
               Dim f As frmSERCHE = OpenList()
               f.CheckBox1.Checked = True
               f.Button2.PerformClick()
               Listed(f, "A000001", "A000002", "B000003")
               ' The free word "山田" is found only in A000001's name.
               f.TextBox1.Text = "山田"
               f.Button2.PerformClick()
               Listed(f, "A000001")
               f.TextBox1.Text = ""
               ' ComboBox2 chooses the field and ComboBox3 the value. 種類 = 猫 keeps A000002 and
               ' B000003.
               f.ComboBox2.Text = "種類"
               f.ComboBox3.Text = "猫"
               f.Button2.PerformClick()
               Listed(f, "A000002", "B000003")
               ' An exact match on 住所 "札幌" finds nothing, because the stored addresses are longer,
               ' such as "札幌市中央区".
               f.ComboBox2.Text = "住所"
               f.ComboBox3.Text = "札幌"
               f.Button2.PerformClick()
               Listed(f)
               ' Ticking CheckBox2 (fuzzy match) re-runs the search without Button2 and finds both
               ' Sapporo slips. CheckBox6 then turns the match into an exclusion, which leaves
               ' only B000003.
               f.CheckBox2.Checked = True
               Listed(f, "A000001", "A000002")
               f.CheckBox6.Checked = True
               Listed(f, "B000003")
               f.CheckBox6.Checked = False
               f.ComboBox2.Text = ""
               ' Choosing 区分 "A" keeps the A-prefixed IDs. The choice is also written to the ini
               ' key DEFAULT/KUBUN, which the test expects to read back as "1".
               f.ComboBox5.SelectedIndex = f.ComboBox5.Items.IndexOf("A")
               Listed(f, "A000001", "A000002")
               Assert.Equal("1", ZDLL.getIniVal("DEFAULT", "KUBUN"))
               f.ComboBox5.SelectedIndex = 0
               f.CheckBox1.Checked = False
               ' After CheckBox1 is cleared, the range 2024-04-01 to 04-30 applies. RadioButton3
               ' filters on 受付日 (04-02 and 04-20 match). RadioButton4 filters on 命日, which drops
               ' A000002 because its 命日 is 03-30.
               f.DateTimePicker1.Value = #4/1/2024#
               f.DateTimePicker2.Value = #4/30/2024#
               f.RadioButton3.Checked = True
               Listed(f, "A000002", "B000003")
               f.RadioButton4.Checked = True
               Listed(f, "B000003")
               ' 空の一覧でのキーは何もしない
               f.TextBox1.Text = "該当なし"
               f.Button2.PerformClick()
               Listed(f)
               ' On an empty grid, Down-arrow key events are sent straight to the grid. The test
               ' only requires that they raise no exception.
               For Each name As String In {"OnKeyDown", "OnKeyUp"}
                   GetType(DataGridView).GetMethod(name, BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(f.DataGridView1, {New KeyEventArgs(Keys.Down)})
               Next
           End Sub)
    End Sub

    ''' <summary>期間ボタン：前月・翌月は月の初めから月末まで、前年・翌年は同じ日、今月は今月</summary>
    <Fact>
    Public Sub PeriodButtons_MonthAndYearArithmetic()
        ' The range starts as 2024-01-15 to 2024-03-10. 前月 (Button8) moves both ends back a month
        ' and snaps them to the month's first and last days, giving 2023-12-01 to 2024-02-29 (a
        ' leap February). 翌月 (Button9) moves them forward again. 前年 and 翌年 (Button10, Button11)
        ' shift the year and keep the days, which are already snapped.
        UI(Sub()
               Dim f As frmSERCHE = OpenList()
               Dim range As Func(Of String) = Function() f.DateTimePicker1.Value.ToString("yyyy-MM-dd") & " " & f.DateTimePicker2.Value.ToString("yyyy-MM-dd")
               f.DateTimePicker1.Value = #1/15/2024#
               f.DateTimePicker2.Value = #3/10/2024#
               f.Button8.PerformClick()
               Assert.Equal("2023-12-01 2024-02-29", range())
               f.Button9.PerformClick()
               Assert.Equal("2024-01-01 2024-03-31", range())
               f.Button10.PerformClick()
               Assert.Equal("2023-01-01 2023-03-31", range())
               f.Button11.PerformClick()
               Assert.Equal("2024-01-01 2024-03-31", range())
               f.Button7.PerformClick()
               Dim first As New Date(Today.Year, Today.Month, 1)
               ' The month's last day is the first of the next month minus one day. For example,
               ' 2024-03-01 minus one is 2024-02-29.
               Assert.Equal(first.ToString("yyyy-MM-dd") & " " & first.AddMonths(1).AddDays(-1).ToString("yyyy-MM-dd"), range())
           End Sub)
    End Sub

    ''' <summary>メニューの四十九日・百箇日・リピータ・今日の受付</summary>
    <Fact>
    Public Sub MenuListsFindTheRightSlips()
        ' A000001 has 命日 48 days ago. A000002 has 命日 99 days ago. A000003 has the same 遺族名 as
        ' A000001 and was received now. A000004 also has 命日 48 days ago but is marked 法要案内 不要, so
        ' it must not appear.
        UI(Sub()
               Slip("A000001", Today.AddDays(-50), Today.AddDays(-48), "山田太郎", "札幌市")
               Slip("A000002", Today.AddDays(-100), Today.AddDays(-99), "佐藤花子", "札幌市")
               Slip("A000003", Now, Today.AddDays(-1), "山田太郎", "札幌市")
               Slip("A000004", Today.AddDays(-49), Today.AddDays(-48), "鈴木一郎", "旭川市", 法要案内:="不要")
               ' 理由の無い（NULL の）受付票も案内の対象
               SQL("UPDATE tblUKETUKE SET 理由 = NULL WHERE 受付ID = 'A000002'")
               Dim m As frmMAINMENU = LoggedInMenu()
               Dim lists As New List(Of String)
               For Each b As Button In {m.Button4, m.Button5, m.Button6, m.Button7}
                   ' For each menu button, the callback snapshots the sorted IDs when frmSERCHE is
                   ' shown and then presses Button1. After that, the menu must be enabled and
                   ' visible again.
                   WhenShown("frmSERCHE", Sub(f)
                                              lists.Add(String.Join(" ", dtIO.Rows.Cast(Of DataRow)().Select(Function(r) CStr(r("受付ID"))).OrderBy(Function(s) s)))
                                              DirectCast(f, frmSERCHE).Button1.PerformClick()
                                          End Sub)
                   b.PerformClick()
                   WaitPending()
                   Assert.True(m.Enabled AndAlso m.Visible)
               Next
               ' The expected order follows Button4 to Button7. Button4 (四十九日) lists only A000001,
               ' without the 不要 slip. Button5 (百箇日) lists A000002 despite its NULL 理由. Button6
               ' (リピータ) lists the two slips sharing a name. Button7 lists today's 受付.
               Assert.Equal({"A000001", "A000002", "A000001 A000003", "A000003"}, lists.ToArray())
           End Sub)
    End Sub

    ''' <summary>先に一覧を開いて閉じていても、メニューの四十九日は その行を 使える一覧に出す</summary>
    <Fact>
    Public Sub MenuListAfterAnEarlierListIsFreshAndUsable()
        ' First, the 納骨 expiry list (Button15) is opened with A000002 and closed. The later 四十九日
        ' list must still be enabled and show only A000001, not rows left from that earlier list.
        UI(Sub()
               Slip("A000001", Today.AddDays(-50), Today.AddDays(-48), "山田太郎", "札幌市")
               Slip("A000002", Today, Today, "佐藤花子", "札幌市", 開始:=Today.AddDays(-340), 年数:=1)
               Dim m As frmMAINMENU = LoggedInMenu()
               m.Button15.PerformClick()
               Forms().frmSERCHE.Button1.PerformClick()
               Dim seen As String = ""
               WhenShown("frmSERCHE", Sub(f)
                                          Assert.True(f.Enabled)
                                          seen = String.Join(" ", dtIO.Rows.Cast(Of DataRow)().Select(Function(r) CStr(r("受付ID"))))
                                          DirectCast(f, frmSERCHE).Button1.PerformClick()
                                      End Sub)
               m.Button4.PerformClick()
               WaitPending()
               Assert.Equal("A000001", seen)
               Assert.True(m.Enabled AndAlso m.Visible)
           End Sub)
    End Sub

    ''' <summary>一年の納骨で残り日数が選んだ日数より少ないものだけ</summary>
    <Fact>
    Public Sub ExpiryListKeepsOneYearNichesBelowTheDays()
        ' Only one-year niches whose remaining days are below the chosen limit appear. A000001,
        ' started 340 days ago, is expected to show 25 days left. A000002, started 300 days ago,
        ' appears only after the limit is raised to 90. A000003 has a two-year term and never
        ' appears.
        UI(Sub()
               Slip("A000001", Today, Today, "山田太郎", "札幌市", 開始:=Today.AddDays(-340), 年数:=1)
               Slip("A000002", Today, Today, "佐藤花子", "札幌市", 開始:=Today.AddDays(-300), 年数:=1)
               Slip("A000003", Today, Today, "鈴木一郎", "旭川市", 開始:=Today.AddDays(-700), 年数:=2)
               LoggedInMenu().Button15.PerformClick()
               Dim f As frmSERCHE = Forms().frmSERCHE
               Assert.True(f.Visible)
               Listed(f, "A000001")
               Assert.Equal(25.0, CDbl(dtIO.Rows(0)("残り日数")))
               f.ComboBox4.Text = "90"
               ' Button5's caption follows the value in ComboBox4. After the search, ComboBox6
               ' shows 納骨棚期限.
               Assert.Equal("納骨期限(90日以下)", f.Button5.Text)
               f.Button5.PerformClick()
               Listed(f, "A000001", "A000002")
               Assert.Equal("納骨棚期限", f.ComboBox6.Text)
           End Sub)
    End Sub

    ''' <summary>一覧の出席の列（25-28）を押すと切り替わって保存される</summary>
    <Fact>
    Public Sub AttendanceFlagToggledInTheGridIsSaved()
        ' Grid columns 25 to 28 correspond, in order, to the four 出席 fields that flags reads from
        ' the database, one digit each.
        UI(Sub()
               Slip("A000001", Today, Today, "山田太郎", "札幌市")
               Dim g As DataGridView = OpenList().DataGridView1
               Dim flags As Func(Of String) = Function() String.Join("", {"四十九日出席", "百箇日出席", "一周忌出席", "三回忌出席"}.Select(
                                                                   Function(c) If(CBool(SQL("SELECT " & c & " FROM tblUKETUKE WHERE 受付ID = 'A000001'")), "1", "0")))
               ' Clicking 25 and 28 gives "1001". Clicking 25 again clears it. A click on column
               ' 2, outside the flag columns, changes nothing, so the result is "0001".
               GridEvent(g, "OnCellClick", 25, 0)
               GridEvent(g, "OnCellClick", 28, 0)
               Assert.Equal("1001", flags())
               Assert.Equal(True, g(25, 0).Value)
               GridEvent(g, "OnCellClick", 25, 0)
               GridEvent(g, "OnCellClick", 2, 0)
               Assert.Equal("0001", flags())
           End Sub)
    End Sub

    ''' <summary>CSV は Shift_JIS で見出しと行、区切りや引用符のある値は囲む</summary>
    <Fact>
    Public Sub CsvHoldsHeaderAndRowsInShiftJis()
        ' The second slip has embedded quotes in its name and a comma in its address, so both
        ' fields need quoting in the CSV.
        UI(Sub()
               Slip("A000001", Today.AddDays(-1), Today, "山田太郎", "札幌市")
               Slip("A000002", Today, Today, "鈴木""一郎""", "旭川市, 5-6")
               Dim f As frmSERCHE = OpenList()
               Dim csv As String = Path.Combine(Folder, "一覧.csv")
               ' The callback answers the save dialog. It writes the path into the dialog's plain
               ' drop-down ComboBox (the file-name box) and presses its AcceptButton.
               WhenShown("", Sub(d)
                                 d.Controls.OfType(Of ComboBox)().First(Function(c) c.GetType() Is GetType(ComboBox) AndAlso c.DropDownStyle = ComboBoxStyle.DropDown).Text = csv
                                 DirectCast(d.AcceptButton, Button).PerformClick()
                             End Sub)
               f.Button6.PerformClick()
               WaitPending()
               Dim sjis As Text.Encoding = Text.Encoding.GetEncoding("shift_jis")
               Dim bytes() As Byte = File.ReadAllBytes(csv)
               ' The file must begin directly with the Shift_JIS header bytes, with nothing
               ' written before them.
               Assert.Equal(sjis.GetBytes("受付ID,命日時,遺族名"), bytes.Take(sjis.GetByteCount("受付ID,命日時,遺族名")).ToArray())
               Dim lines() As String = sjis.GetString(bytes).Split({vbCrLf}, StringSplitOptions.None)
               ' Splitting on CRLF gives the header, two rows and an empty string after the final
               ' line break. The header has 36 columns.
               Assert.Equal(4, lines.Length)
               Assert.Equal(36, lines(0).Split(","c).Length)
               ' A000002, received today, comes before A000001, received yesterday. Inner quotes
               ' are doubled, and both the name and the comma-holding address are wrapped in
               ' quotes.
               Assert.StartsWith("A000002," & Today.ToString("yyyy-MM-dd") & ",""鈴木""""一郎"""""",犬,,,""旭川市, 5-6"",", lines(1))
               Assert.StartsWith("A000001,", lines(2))
               Assert.Equal("", lines(3))
           End Sub)
    End Sub

    ''' <summary>ダブルクリックでその受付票を frmMAIN に開く。frmMAIN が開いていれば番号を渡すだけ</summary>
    <Fact>
    Public Sub DoubleClickOpensThatSlip()
        ' Row 1 is A000002, because the newer 受付 sorts first. Double-clicking it opens frmMAIN on
        ' that slip and hides the list.
        UI(Sub()
               Slip("A000001", Today, Today, "山田太郎", "札幌市")
               Slip("A000002", Today.AddDays(-1), Today, "佐藤花子", "札幌市")
               Dim f As frmSERCHE = OpenList()
               GridEvent(f.DataGridView1, "OnCellDoubleClick", 2, 1)
               Dim main As frmMAIN = Application.OpenForms.OfType(Of frmMAIN)().Single()
               Assert.True(main.Visible)
               Assert.False(f.Visible)
               Assert.Equal("A000002", main.TextBox2.Text)
               f.Show()
               ' With frmMAIN already open, the double-click only sets UNUM to A000001. No second
               ' frmMAIN is created.
               GridEvent(f.DataGridView1, "OnCellDoubleClick", 2, 0)
               Assert.Equal("A000001", UNUM)
               Assert.Equal(1, Application.OpenForms.OfType(Of frmMAIN)().Count())
           End Sub)
    End Sub

    ''' <summary>一覧から開いた受付票の検索（Button11）も使える一覧を出し、選んだ行を読み込む</summary>
    <Fact>
    Public Sub SlipSearchAfterTheListOpenedItIsUsable()
        UI(Sub()
               Slip("A000001", Today, Today, "山田太郎", "札幌市")
               Slip("A000002", Today.AddDays(-1), Today.AddDays(-30), "佐藤花子", "札幌市")
               GridEvent(OpenList().DataGridView1, "OnCellDoubleClick", 2, 0)
               Dim main As frmMAIN = Application.OpenForms.OfType(Of frmMAIN)().Single()
               ' From a frmMAIN that the list opened, Button11 must show an enabled list again.
               ' Double-clicking row 1 there loads A000002 back into frmMAIN.
               WhenShown("frmSERCHE", Sub(l)
                                          Assert.True(l.Enabled)
                                          GridEvent(DirectCast(l, frmSERCHE).DataGridView1, "OnCellDoubleClick", 2, 1)
                                      End Sub)
               main.Button11.PerformClick()
               WaitPending()
               Assert.Equal("A000002", main.TextBox2.Text)
           End Sub)
    End Sub
End Class
