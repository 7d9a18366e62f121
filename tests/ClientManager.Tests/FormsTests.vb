Imports System.IO
Imports System.Reflection
Imports System.Drawing.Printing

''' <summary>メニューから開く 施主検索・棚管理・画像検索・葉書編集・墓管理</summary>
Public Class FormsTests

    ''' <summary>
    ''' Returns the first cell of every grid row as a string, so a test can compare the listed
    ''' reception IDs as one array in display order.
    ''' </summary>
    Private Shared Function Col0(ByVal g As DataGridView) As String()
        Return g.Rows.Cast(Of DataGridViewRow)().Select(Function(r) CStr(r.Cells(0).Value)).ToArray()
    End Function

    ''' <summary>
    ''' Encodes an image as PNG bytes so two rendered preview pages can be compared byte for byte,
    ''' since Assert.Equal compares arrays element by element.
    ''' </summary>
    Private Shared Function Png(ByVal img As Image) As Byte()
        Using ms As New MemoryStream
            img.Save(ms, Imaging.ImageFormat.Png)
            Return ms.ToArray()
        End Using
    End Function

    ''' <summary>施主名でリスト画面を開き（期間を問わず）、閉じるとメニューに戻る</summary>
    <Fact>
    Public Sub OwnerSearchOpensTheListAndComesBack()
        UI(Sub()
               ' Both rows share the same dates, so only the search text 山田 separates them; the
               ' expected list is A000001 alone.
               SQL("INSERT INTO tblUKETUKE (受付ID, 遺族名, 命日時, 受付日時, 検索用) VALUES ('A000001', '山田太郎', '2019-05-01', '2019-05-02 10:00', '山田太郎 ポチ'), ('A000002', '佐藤花子', '2019-05-01', '2019-05-02 11:00', '佐藤花子 タマ')")
               Dim menu As frmMAINMENU = LoggedInMenu()
               ' The handler types the name and presses search on the search form; it is
               ' registered before the menu button that opens that form is clicked.
               WhenShown("frmKENSAKU", Sub(f)
                                           DirectCast(f, frmKENSAKU).TextBox1.Text = "山田"
                                           DirectCast(f, frmKENSAKU).Button1.PerformClick()
                                       End Sub)
               menu.Button3.PerformClick()
               WaitPending()
               Dim list As frmSERCHE = Forms().frmSERCHE
               Assert.True(list.Visible)
               Assert.False(menu.Visible)
               Assert.Equal({"A000001"}, Col0(list.DataGridView1))
               list.Button1.PerformClick()
               Assert.True(menu.Visible)
               Assert.Equal("", CALL_FRM)
           End Sub)
    End Sub

    ''' <summary>棚グループごとに 縦番×横番 の升に入っている施主とペット</summary>
    <Fact>
    Public Sub ShelfShowsWhoIsInEachNiche()
        UI(Sub()
               ' A000001 is on shelf group Ａ棚 at 縦 3, 横 5. The grid is expected to have 3 rows by
               ' 5 columns, and zero-based cell (column 4, row 2) holds 山田太郎 様（ポチ）.
               SQL("INSERT INTO tblUKETUKE (受付ID, 遺族名, 名前, 棚Z, 棚Y, 棚X) VALUES ('A000001', '山田太郎', 'ポチ', 'Ａ棚', '3', '5'), ('A000002', '佐藤花子', 'タマ', 'Ｂ棚', '1', '2')")
               Dim menu As frmMAINMENU = LoggedInMenu()
               WhenShown("frmTANA", Sub(f)
                                        Dim t As frmTANA = DirectCast(f, frmTANA)
                                        Assert.Equal("Ａ棚", t.ComboBox1.Text)
                                        Assert.Equal(3, t.DataGridView1.RowCount)
                                        Assert.Equal(5, t.DataGridView1.ColumnCount)
                                        Assert.Equal("山田太郎 様（ポチ）", t.DataGridView1(4, 2).Value)
                                        ' Choosing the second group shows Ｂ棚, where A000002 at 縦
                                        ' 1, 横 2 lands in cell (1, 0). Cell (4, 2) must now be
                                        ' empty, which checks that Ａ棚's entry does not carry over.
                                        t.ComboBox1.SelectedIndex = 1
                                        Assert.Equal("佐藤花子 様（タマ）", t.DataGridView1(1, 0).Value)
                                        Assert.Null(t.DataGridView1(4, 2).Value)
                                        t.Close()
                                    End Sub)
               menu.Button9.PerformClick()
               WaitPending()
           End Sub)
    End Sub

    ''' <summary>写真フォルダの画像を施主名か受付IDで探す（画像でないファイルは出さない）</summary>
    <Fact>
    Public Sub ImageSearchByOwnerOrId()
        UI(Sub()
               SQL("INSERT INTO tblUKETUKE (受付ID, 遺族名, 検索用) VALUES ('A000001', '山田太郎', '山田太郎'), ('A000002', '佐藤花子', '佐藤花子')")
               ' Images are written into the folder named by the PICT key of the FOLDER ini
               ' section. The .txt file shares A000001's prefix to check that non-image files are
               ' left out of the results.
               Dim pict As String = ZDLL.getIniVal("FOLDER", "PICT")
               For Each n As String In {"A000001-01.png", "A000001-02.jpg", "A000002-01.png"}
                   Using b As New Bitmap(40, 30)
                       b.Save(Path.Combine(pict, n), If(n.EndsWith("jpg"), Imaging.ImageFormat.Jpeg, Imaging.ImageFormat.Png))
                   End Using
               Next
               File.WriteAllText(Path.Combine(pict, "A000001-03.txt"), "memo")
               Dim menu As frmMAINMENU = LoggedInMenu()
               menu.Button11.PerformClick()
               Dim g As frmGETFILE = Forms().frmGETFILE
               Assert.True(g.Visible)
               g.TextBox1.Text = "山田"
               g.Button1.PerformClick()
               ' Searching 山田 must list both of A000001's files, PNG and JPEG alike, in this
               ' order, and load exactly two thumbnails; the txt file is not counted.
               Assert.Equal({"A000001-01.png", "A000001-02.jpg"}, g.ListView1.Items.Cast(Of ListViewItem)().Select(Function(i) i.Text).ToArray())
               Assert.Equal(2, g.ImageList1.Images.Count)
               ' A search by reception ID through the same button must replace the earlier list
               ' rather than add to it.
               g.TextBox1.Text = "A000002"
               g.Button1.PerformClick()
               Assert.Equal({"A000002-01.png"}, g.ListView1.Items.Cast(Of ListViewItem)().Select(Function(i) i.Text).ToArray())
           End Sub)
    End Sub

    ''' <summary>リスト画面の一人に一枚。住所の数字は漢数字で書く（数字と漢数字の住所は同じ葉書になる）</summary>
    <Fact>
    Public Sub APostcardForEachListedRowWithKanjiNumerals()
        UI(Sub()
               ' Today's date is used for both the reception and the death date. Of the three
               ' addresses, the first two are the same address in Arabic and kanji numerals, and
               ' the third differs.
               Dim d As String = Format(Now, "yyyy-MM-dd")
               For Each a As String() In {({"A000001", "札幌市中央区1-2-3"}), ({"A000002", "札幌市中央区一－二－三"}), ({"A000003", "札幌市中央区7-8-9"})}
                   SQL("INSERT INTO tblUKETUKE (受付ID, 受付日時, 遺族名, 種類, 名前, 郵便番号, 住所, 命日時, 理由) VALUES (@id, @d, '山田太郎', '犬', 'ポチ', '060-0001', @a, @d, '')",
                       P("@id", a(0)), P("@a", a(1)), P("@d", d))
               Next
               Dim menu As frmMAINMENU = LoggedInMenu()
               menu.Button12.PerformClick()
               Dim list As frmSERCHE = Forms().frmSERCHE
               ' dtIO is expected to hold the three listed rows before any postcard is made.
               Assert.Equal(3, dtIO.Rows.Count)
               list.ComboBox6.Text = "一周忌"
               Dim pages() As PreviewPageInfo = Nothing
               ' Inside the postcard form, the preview dialog opened by Button1 is closed as soon
               ' as it appears. The document is then printed again through a
               ' PreviewPrintController so the test can hold every page as an image.
               WhenShown("frmHAGAKI", Sub(f)
                                          Dim h As frmHAGAKI = DirectCast(f, frmHAGAKI)
                                          Assert.Equal("種類：一周忌", h.Label1.Text)
                                          WhenShown("PrintPreviewDialog1", Sub(p) p.Close())
                                          h.Button1.PerformClick()
                                          Dim pc As New PreviewPrintController
                                          h.PrintDocument1.PrintController = pc
                                          h.PrintDocument1.Print()
                                          pages = pc.GetPreviewPageInfo()
                                          h.Close()
                                      End Sub)
               list.Button12.PerformClick()
               WaitPending()
               ' One page per listed row gives 3 pages. Pages 0 and 1 (1-2-3 and 一－二－三) must
               ' render identically, while page 2 (7-8-9) must differ.
               Assert.Equal(3, pages.Length)
               Assert.Equal(Png(pages(0).Image), Png(pages(1).Image))
               Assert.NotEqual(Png(pages(0).Image), Png(pages(2).Image))
           End Sub)
    End Sub

    ''' <summary>墓管理から施主検索を開き、一覧のダブルクリックで施主が入る。選んだ後に開き直した墓管理でも検索できる</summary>
    <Fact>
    Public Sub MiniSearchFillsTheGraveRegister()
        UI(Sub()
               SQL("INSERT INTO tblUKETUKE (受付ID, 受付日時, フリガナ, 遺族名, 性別, 郵便番号, 住所, 自宅電話, 携帯, 検索用) VALUES ('A000001', '2024-01-01 10:00', 'ｻﾄｳﾊﾅｺ', '佐藤花子', '女', '064-0805', '札幌市中央区南5条', '011-333-4444', '080-3333-4444', '佐藤花子'), ('A000002', '2024-01-02 10:00', 'ﾔﾏﾀﾞﾀﾛｳ', '山田太郎', '男', '', '', '', '', '山田太郎')")
               Dim menu As frmMAINMENU = LoggedInMenu()
               ' pick opens the mini search from the grave form, searches by name and selects
               ' column 2 of the first result row. It then calls the grid's protected
               ' OnCellDoubleClick by reflection to act as the double click, and returns the
               ' search form so its visibility can be checked.
               Dim pick As Func(Of frmHAKA, String, frmSERCmini) = Function(h, name)
                                                                       h.Button1.PerformClick()
                                                                       Dim m As frmSERCmini = Forms().frmSERCmini
                                                                       m.TextBox1.Text = name
                                                                       m.Button1.PerformClick()
                                                                       m.DataGridView1.CurrentCell = m.DataGridView1(2, 0)
                                                                       GetType(DataGridView).GetMethod("OnCellDoubleClick", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(m.DataGridView1, {New DataGridViewCellEventArgs(2, 0)})
                                                                       Return m
                                                                   End Function
               WhenShown("frmHAKA", Sub(f)
                                        Dim h As frmHAKA = DirectCast(f, frmHAKA)
                                        ' After picking 佐藤, the mini search must be hidden. The
                                        ' six boxes must hold kana, name, address, mobile, postal
                                        ' code and home phone in that order, and RadioButton17
                                        ' must be checked for this 女 record.
                                        Assert.False(pick(h, "佐藤").Visible)
                                        Assert.Equal({"ｻﾄｳﾊﾅｺ", "佐藤花子", "札幌市中央区南5条", "080-3333-4444", "064-0805", "011-333-4444"},
                                                     {h.TextBox3.Text, h.TextBox4.Text, h.TextBox5.Text, h.TextBox6.Text, h.TextBox7.Text, h.TextBox8.Text})
                                        Assert.True(h.RadioButton17.Checked)
                                        h.Close()
                                    End Sub)
               menu.Button14.PerformClick()
               WaitPending()
               ' The grave form is opened a second time to check that the mini search still works
               ' after a pick; 山田 is the 男 record, so RadioButton18 must be checked.
               WhenShown("frmHAKA", Sub(f)
                                        Dim h As frmHAKA = DirectCast(f, frmHAKA)
                                        pick(h, "山田")
                                        Assert.Equal("山田太郎", h.TextBox4.Text)
                                        Assert.True(h.RadioButton18.Checked)
                                        h.Close()
                                    End Sub)
               menu.Button14.PerformClick()
               WaitPending()
           End Sub)
    End Sub
End Class
