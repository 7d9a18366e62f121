Imports System.Reflection
Imports System.Drawing.Printing

''' <summary>frmMASTER：マスタ、設定、売上集計、入金、印刷、紹介料、認証キー</summary>
Public Class frmMASTERTests

    Private Shared Sub Raise(ByVal c As Control, ByVal method As String, ByVal e As EventArgs)
        ' The overload is chosen by the exact runtime type of e, so the args object must match the
        ' handler's parameter type.
        c.GetType().GetMethod(method, BindingFlags.Instance Or BindingFlags.NonPublic, Nothing, {e.GetType()}, Nothing).Invoke(c, {e})
    End Sub

    Private Shared Sub ClickCell(ByVal g As DataGridView, ByVal col As Integer, ByVal row As Integer)
        ' The current cell is set before raising CellClick, so a handler that reads either one
        ' sees the same cell.
        g.CurrentCell = g(col, row)
        Raise(g, "OnCellClick", New DataGridViewCellEventArgs(col, row))
    End Sub

    ''' <summary>受付票一件（受付日時は今月の一日から months か月ずらした日）</summary>
    Private Shared Sub Slip(ByVal id As String, ByVal months As Integer, ByVal 種類 As String, ByVal 火葬 As Long, Optional ByVal 紹介料 As Long = 0)
        ' All amounts are zero except 火葬 and 紹介料, so totals in the sales tests come from those two
        ' values and any options.
        SQL("INSERT INTO tblUKETUKE (受付ID, 受付日時, 遺族名, 種類, 名前, ご遺体金額, ご葬儀金額, ご火葬金額, お棺金額, お骨上金額, ご返骨金額, 永代供養金額, 納骨金額, お通夜金額, 紹介料, 来館動機) " &
            "VALUES (@id, @d, '山田', @k, 'ポチ', 0, 0, @f, 0, 0, 0, 0, 0, 0, @s, '看板')",
            P("@id", id), P("@d", Format(DateAdd(DateInterval.Month, months, CDate(Format(Now, "yyyy/MM/01"))), "yyyy-MM-dd 10:00")),
            P("@k", 種類), P("@f", 火葬), P("@s", 紹介料))
    End Sub

    Private Shared Function Sales() As frmMASTER
        Dim m As frmMASTER = Forms().frmMASTER
        ' The sales view is loaded before the form is shown.
        m.URIAGE_VIEW()
        ' グラフの写し（CopyFromScreen）は画面の内側だけ読めるので、左上に出す
        m.StartPosition = FormStartPosition.Manual
        m.Location = Point.Empty
        m.Show()
        Application.DoEvents()
        Return m
    End Function

    ''' <summary>一覧を直して保存（桁区切りの金額も）、行を消す。直した一覧が受付票のコンボに入る</summary>
    <Fact>
    Public Sub MasterListSavedWithRowRemovedAndFillsTheSlipCombo()
        UI(Sub()
               Dim m As frmMASTER = Forms().frmMASTER
               m.Show()
               Assert.Contains("01 種類", m.ComboBox1.Items.Cast(Of String)())
               m.ComboBox1.SelectedItem = "01 種類"
               ' Choosing a list sets master_G and enables saving.
               Assert.True(master_G AndAlso m.Button3.Enabled)
               Assert.Equal("犬", m.DataGridView1(2, 0).Value)
               ' The amount is typed with a separator, and it must be stored as 1500.
               m.DataGridView1.Rows.Add(Nothing, Nothing, "フェレット", "1,500", "小動物")
               m.DataGridView1.CurrentCell = m.DataGridView1(2, 3)
               m.Button7.PerformClick()
               ' 入力の行や、今のセルが無い時の削除は何もしない
               Dim count As Integer = m.DataGridView1.RowCount
               m.DataGridView1.CurrentCell = m.DataGridView1(2, count - 1)
               m.Button7.PerformClick()
               m.DataGridView1.CurrentCell = Nothing
               m.Button7.PerformClick()
               Assert.Equal(count, m.DataGridView1.RowCount)
               m.Button3.PerformClick()
               Assert.Contains("更新しました。", Messages)
               ' group_concat over rows ordered by 順番, so the stored order must match the grid,
               ' with the new item last.
               Assert.Equal("犬,猫,うさぎ,ハムスター,その他,フェレット", SQL("SELECT group_concat(内容) FROM (SELECT 内容 FROM tblINF WHERE No = 1 AND 項目 = '種類' ORDER BY 順番)"))
               Assert.Equal(1500L, CLng(SQL("SELECT 金額 FROM tblINF WHERE 内容 = 'フェレット'")))
               Dim cb As New ComboBox
               ' cmbSET fills the combo from the stored list, so the new item must reach the
               ' slip's choices.
               cmbSET(cb, "種類", "0")
               Assert.Contains("フェレット", cb.Items.Cast(Of String)())
           End Sub)
    End Sub

    ''' <summary>一覧を選び直し、入力の行に打ち込んで続けて二度保存しても、行はすべて表とグリッドに残り、その後に入力の行が一つ</summary>
    <Fact>
    Public Sub MasterListKeepsEveryRowOverReloadsAndSaves()
        UI(Sub()
               Dim m As frmMASTER = Forms().frmMASTER
               m.Show()
               Dim stored As Func(Of Object) = Function() SQL("SELECT group_concat(内容) FROM (SELECT 内容 FROM tblINF WHERE No = 1 ORDER BY 順番)")
               Dim before As Object = stored()
               m.ComboBox1.SelectedItem = "01 種類"
               ' Switching to another list and back reloads the grid, which must neither drop nor
               ' repeat rows.
               m.ComboBox1.SelectedIndex = 1
               m.ComboBox1.SelectedItem = "01 種類"
               Dim g As DataGridView = m.DataGridView1
               g.CurrentCell = g(2, g.RowCount - 1)
               g.BeginEdit(True)
               g.EditingControl.Text = "カメ"
               ' EndEdit commits the typed value, turning the new-entry row into a real row.
               g.EndEdit()
               m.Button3.PerformClick()
               ' A second save in a row must not store the rows twice.
               m.Button3.PerformClick()
               Assert.Equal(before & ",カメ", stored())
               ' Every grid row except the trailing new-entry row, compared with the stored list.
               Assert.Equal(before & ",カメ", String.Join(",", g.Rows.Cast(Of DataGridViewRow)().Take(g.RowCount - 1).Select(Function(r) r.Cells(2).Value)))
               Assert.True(g.Rows(g.RowCount - 1).IsNewRow)
           End Sub)
    End Sub

    ''' <summary>会社の設定が ini と PET に入り、次に開くと箱に戻る</summary>
    <Fact>
    Public Sub SettingsReachIniAndPET()
        UI(Sub()
               Dim m As frmMASTER = Forms().frmMASTER
               m.Show()
               Assert.Equal(ZDLL.getIniVal("COMP", "COMPNAME"), m.TextBox4.Text)
               ' Label31 shows the database path in use.
               Assert.Equal(CURRENTDB, m.Label31.Text)
               m.TextBox4.Text = "ゼブラ霊園"
               m.TextBox1.Text = "03-1234-5678"
               m.TextBox3.Text = "IPAGothic"
               m.TextBox9.Text = "B"
               m.TextBox11.Text = "0.08"
               m.ComboBox2.Text = "四捨五入"
               m.Button1.PerformClick()
               Assert.Contains("保存しました。", Messages)
               Assert.Equal("ゼブラ霊園", ZDLL.getIniVal("COMP", "COMPNAME"))
               Assert.Equal("四捨五入", ZDLL.getIniVal("RENBAN", "K"))
               Assert.Equal("IPAGothic", PET.葉書)
               Assert.Equal("03-1234-5678", PET.電話)
               Assert.Equal("B", PET.連番識別)
               Assert.Equal("0.08", PET.消費税)
           End Sub)
    End Sub

    ''' <summary>期間ボタン、丸め方ごとの税、支払い方法ごとの入金、残高、絞り込み、グラフ</summary>
    <Fact>
    Public Sub TotalsTaxPaymentsBalanceFiltersAndPeriods()
        UI(Sub()
               ' The sales view takes tax rate and rounding from the ini, so these tests set the
               ' ini rather than PET.
               ZDLL.setIniVal("RENBAN", "TAX", "0.08")
               ' This month: A000001 10,000 plus a 5 option is 10,005, with referral 100; A000002
               ' is 0. Last month: A000003 is 10,010.
               Slip("A000001", 0, "犬", 10000, 100)
               SQL("INSERT INTO tblOPTION (受付ID, 番号, 商品, 数量, 金額) VALUES ('A000001', 1, '花束', 1, 5)")
               Slip("A000002", 0, "猫", 0)
               Slip("A000003", -1, "犬", 10010)
               SQL("INSERT INTO tblNYUKIN (受付ID, 入金額, 支払い方法) VALUES ('A000001', 3000, '現金'), ('A000001', 2000, 'カード')")
               Dim m As frmMASTER = Sales()
               Assert.Equal("2", m.TextBox26.Text)
               Assert.Equal("10,005", m.TextBox23.Text)
               ' 10,005 × 0.08 = 800.4、前月の 10,010 × 0.08 = 800.8
               For Each r In {New With {.K = "切り捨て", .Now = "800", .Prev = "800"},
                              New With {.K = "切り上げ", .Now = "801", .Prev = "801"},
                              New With {.K = "四捨五入", .Now = "800", .Prev = "801"}}
                   ZDLL.setIniVal("RENBAN", "K", r.K)
                   ' Button14 shows this month and Button15 last month, as the expected taxes
                   ' show.
                   m.Button14.PerformClick()
                   Assert.Equal(r.Now, m.TextBox24.Text)
                   m.Button15.PerformClick()
                   Assert.Equal(r.Prev, m.TextBox24.Text)
                   Assert.Equal("1", m.TextBox26.Text)
               Next
               ' Button16 goes back to this month, starting on the first.
               m.Button16.PerformClick()
               Assert.Equal(Format(Now, "yyyy/MM/01"), Format(m.DateTimePicker1.Value, "yyyy/MM/dd"))
               ' Payments by method: cash 3,000, card 2,000, none for the third, 5,000 in all.
               Assert.Equal({"3,000", "2,000", "0", "5,000"}, {m.TextBox34.Text, m.TextBox35.Text, m.TextBox36.Text, m.TextBox27.Text})
               ' The last rounding set was to nearest, so 10,005 + 800 = 10,805.
               Assert.Equal("10,805", m.TextBox25.Text)
               ' 10,805 − 5,000 = 5,805, shown with a △ prefix.
               Assert.Equal("△5,805", m.TextBox28.Text)
               ' 5,805 plus the 100 referral fee gives 5,905.
               Assert.Equal("5,905", m.TextBox45.Text)
               Assert.Equal(10, m.Chart1.Series.Count)
               m.ComboBox4.Text = "種類"
               m.ComboBox3.Text = "猫"
               ' Filtering on 種類 = 猫 leaves one slip, which has no payments.
               m.Button12.PerformClick()
               Assert.Equal("1", m.TextBox26.Text)
               Assert.Equal("0", m.TextBox27.Text)
               m.Button13.PerformClick()
               m.RadioButton2.Checked = True
               Assert.Equal("2", m.TextBox26.Text)
               Assert.Equal(1, m.Chart1.Series.Count)
           End Sub)
    End Sub

    ''' <summary>切り上げは端数が 0.1 未満でも上げる（10,001 × 0.08 = 800.08 は 801）</summary>
    <Fact>
    Public Sub RoundUpTaxRaisesAnyFraction()
        UI(Sub()
               ZDLL.setIniVal("RENBAN", "TAX", "0.08")
               ZDLL.setIniVal("RENBAN", "K", "切り上げ")
               Slip("A000001", 0, "犬", 10001)
               Dim m As frmMASTER = Sales()
               ' 10,001 + 801 = 10,802.
               Assert.Equal({"801", "10,802"}, {m.TextBox24.Text, m.TextBox25.Text})
               ClickCell(m.DataGridView1, 0, 0)
               ' Selecting the row shows the same billed amount as the total.
               Assert.Equal("10,802", m.TextBox42.Text)
           End Sub)
    End Sub

    ''' <summary>一覧の行から入金を登録し、履歴の行から選んで置き換える（午後の時刻でも一件のまま）</summary>
    <Fact>
    Public Sub PaymentRegisteredThenReplacedThroughHistory()
        UI(Sub()
               Slip("A000001", 0, "犬", 10000, 1000)
               Dim m As frmMASTER = Sales()
               ClickCell(m.DataGridView1, 0, 0)
               Assert.Equal("A000001", m.TextBox30.Text)
               ' 紹介料は請求額（税込）に入らず、残高に足される
               Assert.Equal({"11,000", "1,000", "12,000"}, {m.TextBox42.Text, m.TextBox44.Text, m.TextBox40.Text})
               ' An afternoon time must be stored as 15:30:00, which the later replace must keep
               ' as one row.
               m.DateTimePicker3.Value = CDate(Format(Now, "yyyy/MM/dd") & " 15:30")
               m.ComboBox5.Text = "現金"
               m.ComboBox6.Text = "admin"
               m.TextBox33.Text = "3,000"
               m.Button19.PerformClick()
               Assert.Contains("入金登録しました。", Messages)
               Assert.Equal(Format(Now, "yyyy-MM-dd") & " 15:30:00", SQL("SELECT 入金日時 FROM tblNYUKIN"))
               ' 12,000 − 3,000 = 9000, shown without a separator here.
               Assert.Equal({"3,000", "9000"}, {m.TextBox41.Text, m.TextBox40.Text})
               ' Clicking the history row loads that payment for editing, so the next save
               ' replaces it instead of adding one.
               ClickCell(m.DataGridView2, 0, 0)
               Assert.Equal("3000", m.TextBox33.Text)
               m.TextBox33.Text = "5000"
               m.Button19.PerformClick()
               Assert.Equal(1L, SQL("SELECT Count(*) FROM tblNYUKIN"))
               Assert.Equal(5000L, SQL("SELECT 入金額 FROM tblNYUKIN"))
               Assert.Equal("5,000", m.TextBox27.Text)
           End Sub)
    End Sub

    ''' <summary>売上リスト（23 行で改ページ）と集計表がページを作る</summary>
    <Fact>
    Public Sub ListAndSummaryPrintsProducePages()
        UI(Sub()
               For i As Integer = 1 To 25
                   ' 25 slips this month: the list needs 2 pages at 23 rows per page, the summary
                   ' 1.
                   Slip("A" & Format(i, "000000"), 0, "犬", 1000)
               Next
               Dim m As frmMASTER = Sales()
               Dim docs As New List(Of PrintDocument)
               For Each b As Button In {m.Button20, m.Button21}
                   ' One answer is queued per button and waited for before the next press, so the
                   ' two documents are kept in button order.
                   WhenShown("", Sub(f)
                                     docs.Add(DirectCast(f, PrintPreviewDialog).Document)
                                     f.Close()
                                 End Sub)
                   b.PerformClick()
                   WaitPending()
               Next
               Dim pages As New List(Of Integer)
               For Each d As PrintDocument In docs
                   Dim ctl As New PreviewPrintController
                   d.PrintController = ctl
                   ' The documents are printed again after their dialogs closed, only to count
                   ' pages.
                   d.Print()
                   pages.Add(ctl.GetPreviewPageInfo().Length)
               Next
               Assert.Equal({2, 1}, pages.ToArray())
               ' The chart copy ends up in PictureBox1.
               Assert.NotNull(m.PictureBox1.Image)
           End Sub)
    End Sub

    ''' <summary>紹介料の一覧は押している間だけ。CheckBox1 で残し、外すと消える</summary>
    <Fact>
    Public Sub ReferralListWhileHeldOrKeptByCheckBox()
        UI(Sub()
               Slip("A000001", 0, "犬", 1000, 500)
               Slip("A000002", 0, "猫", 1000)
               Slip("A000003", -1, "犬", 1000, 700)
               Dim m As frmMASTER = Sales()
               Dim down As New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0)
               Raise(m.Button23, "OnMouseDown", down)
               Assert.True(m.DataGridView3.Visible)
               ' Only A000001 is this month with a fee, so one row; the new-entry row is
               ' discounted when the grid allows one.
               Assert.Equal(1, m.DataGridView3.RowCount - If(m.DataGridView3.AllowUserToAddRows, 1, 0))
               Assert.Equal("A000001", m.DataGridView3(0, 0).Value)
               Raise(m.Button23, "OnMouseUp", down)
               Assert.False(m.DataGridView3.Visible)
               ' With CheckBox1 set, the list stays visible after the button is released; clearing
               ' it hides the list.
               m.CheckBox1.Checked = True
               Raise(m.Button23, "OnMouseDown", down)
               Raise(m.Button23, "OnMouseUp", down)
               Assert.True(m.DataGridView3.Visible)
               m.CheckBox1.Checked = False
               Assert.False(m.DataGridView3.Visible)
           End Sub)
    End Sub

    ''' <summary>認証キーはどの入力も断り、LICENCE の PW を変えない</summary>
    <Fact>
    Public Sub UnlockKeyRefusesAnyInput()
        UI(Sub()
               Dim m As frmMASTER = Forms().frmMASTER
               m.Show()
               Assert.True(m.TextBox12.Visible AndAlso m.Button10.Visible)
               ' Four keys, among them the empty string and the ini's own PC value; each must be
               ' refused with the same message.
               For Each key As String In {"", "0000-0000-0000", "admin", ZDLL.getIniVal("LICENCE", "PC")}
                   m.TextBox12.Text = key
                   m.Button10.PerformClick()
               Next
               Assert.Equal(4, Messages.Where(Function(s) s = "正しい認証キーを入力して下さい。").Count())
               Assert.Equal("", ZDLL.getIniVal("LICENCE", "PW"))
               Assert.True(m.TextBox12.Visible)
           End Sub)
    End Sub

End Class
