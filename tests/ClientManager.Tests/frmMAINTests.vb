Imports System.IO
Imports System.Reflection
Imports System.Drawing.Printing

''' <summary>受付票 frmMAINと その計算の規則</summary>
Public Class frmMAINTests

    ''' <summary>admin でログインし、メニューの Button1 で開いた受付票</summary>
    Private Shared Function OpenSlip() As frmMAIN
        ' Logs in first, so the slip is opened the way a user opens it from the menu.
        LoggedInMenu()
        Forms().frmMAINMENU.Button1.PerformClick()
        ' The click does not wait for the slip's start-up work, so Shown polls for it.
        Return Shown(Forms().frmMAIN)
    End Function

    ''' <summary>Shown（START_CTL）が来るまで待つ</summary>
    Private Shared Function Shown(ByVal f As frmMAIN) As frmMAIN
        ' Gives up after five seconds and returns the form anyway; callers such as the first test
        ' then assert Panel3.Visible themselves.
        Dim limit As Date = Now.AddSeconds(5)
        While Not f.Panel3.Visible AndAlso Now < limit
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        End While
        Return f
    End Function

    ''' <summary>メニューを通さずに開いた受付票（規則のテスト用）</summary>
    Private Shared Function Bare() As frmMAIN
        ' Takes the default instance without logging in or opening the menu; used only by the rule
        ' tests, which need the calculations and not the menu flow.
        Dim f As frmMAIN = Forms().frmMAIN
        f.Show()
        Return Shown(f)
    End Function

    Private Shared Sub Fill(ByVal f As frmMAIN)
        f.TextBox4.Text = "やまだ"
        f.TextBox8.Text = "東京都新宿区西新宿1-2-3"
        f.TextBox5.Text = "03-1234-5678"
        f.TextBox6.Text = "09012345678"
        f.RadioButton18.Checked = True
        f.ComboBox1.Text = "犬"
        f.TextBox9.Text = "ポチ"
        f.RadioButton2.Checked = True
        f.NumericUpDown2.Value = 3.5D
        f.NumericUpDown8.Value = 12
        ' 命日 1 April 2024; the first test reads it back as 命日時 2024-04-01 and 命日月 4.
        f.DateTimePicker2.Value = #4/1/2024#
        f.ComboBox2.Text = "病気"
        f.ComboBox8.Text = "お迎え"
        f.CheckBox5.Checked = True
        ' Typed with a thousands separator; Values strips commas, so "20,000" and a reloaded
        ' "20000" compare equal.
        f.TextBox16.Text = "20,000"
        f.CheckBox8.Checked = True
        f.ComboBox21.Text = "Ａ棚"
        f.DateTimePicker10.Value = #4/10/2024#
        f.RadioButton6.Checked = True
        f.RadioButton8.Checked = True
        f.CheckBox14.Checked = False
        f.TextBox39.Text = "メモ"
        f.CheckBox10.Checked = True
    End Sub

    ''' <summary>画面の値すべて（受付ID と オプション入力の行を除く。金額の桁区切りは見ない）</summary>
    Private Shared Function Values(ByVal c As Control) As List(Of String)
        Dim v As New List(Of String)
        For Each x As Control In c.Controls
            ' The reception ID and the option input row are left out, so a cleared-and-reloaded
            ' slip can be compared with the one captured just after saving.
            If x.Name = "TextBox2" OrElse x.Name = "TextBox29" OrElse x.Name = "ComboBox18" OrElse x.Name = "NumericUpDown9" Then Continue For
            ' TextBoxBase covers every text box kind; combo and date values are compared as their
            ' displayed text.
            If TypeOf x Is TextBoxBase OrElse TypeOf x Is ComboBox OrElse TypeOf x Is DateTimePicker Then v.Add(x.Name & "=" & x.Text.Replace(",", ""))
            ' CheckBox and RadioButton are separate ButtonBase types, so each control matches only
            ' one of these lines.
            If TypeOf x Is CheckBox Then v.Add(x.Name & "=" & DirectCast(x, CheckBox).Checked)
            If TypeOf x Is RadioButton Then v.Add(x.Name & "=" & DirectCast(x, RadioButton).Checked)
            If TypeOf x Is NumericUpDown Then v.Add(x.Name & "=" & DirectCast(x, NumericUpDown).Value)
            ' Recursion goes only into Panel and GroupBox, so controls held in any other kind of
            ' container are not compared.
            If TypeOf x Is Panel OrElse TypeOf x Is GroupBox Then v.AddRange(Values(x))
        Next
        Return v
    End Function

    Private Shared Sub Raise(ByVal c As Control, ByVal name As String, ByVal e As EventArgs)
        ' Calls a protected On... method by name, to raise events that PerformClick cannot, such
        ' as drag, mouse press and cell double-click.
        c.GetType().GetMethod(name, BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(c, {e})
    End Sub

    Private Shared Function Picture(ByVal w As Integer, ByVal h As Integer) As String
        ' The width is part of the file name, so pictures of different sizes never overwrite each
        ' other; the tests tell pictures apart by size alone.
        Dim p As String = Path.Combine(Folder, "p" & w & ".png")
        Using b As New Bitmap(w, h)
            b.Save(p, Imaging.ImageFormat.Png)
        End Using
        Return p
    End Function

    Private Shared Sub Drop(ByVal f As frmMAIN, ByVal file As String)
        ' No key state and no starting effect: OnDragEnter itself must set Copy, which is asserted
        ' before the same args are passed to OnDragDrop.
        Dim e As New DragEventArgs(New DataObject(DataFormats.FileDrop, New String() {file}), 0, 0, 0, DragDropEffects.Copy, DragDropEffects.None)
        Raise(f.PictureBox1, "OnDragEnter", e)
        Assert.Equal(DragDropEffects.Copy, e.Effect)
        Raise(f.PictureBox1, "OnDragDrop", e)
    End Sub

    ''' <summary>新しい受付票を入れて保存すると新しい受付ID の行になり、読み戻すと同じ。もう一度の保存は同じ行</summary>
    <Fact>
    Public Sub NewSlipSavedAndLoadedBackEqual()
        UI(Sub()
               Dim f As frmMAIN = OpenSlip()
               Assert.True(f.Panel3.Visible)
               Fill(f)
               ' Worked totals: the 20,000 typed into TextBox16 plus the 5000 shown in TextBox15
               ' make the 25,000 subtotal; 2,500 is 10% of it; 25,000 + 2,500 = 27,500 appears in
               ' both total boxes.
               Assert.Equal({"5000", "25,000", "2,500", "27,500", "27,500"}, {f.TextBox15.Text, f.TextBox22.Text, f.TextBox23.Text, f.TextBox24.Text, f.TextBox26.Text})
               f.Button3.PerformClick()
               Assert.Contains("保存しました。", Messages)
               ' The first save into the fresh database allots A000001.
               Assert.Equal("A000001", f.TextBox2.Text)
               Dim shown As List(Of String) = Values(f)
               ' Button12 empties the slip; the name, ID and furigana together must be blank.
               f.Button12.PerformClick()
               Assert.Equal("", f.TextBox4.Text & f.TextBox2.Text & f.TextBox3.Text)
               ' LoadDATA is called directly, and every compared value must come back as it was
               ' shown before the clear.
               f.LoadDATA("A000001")
               Assert.Equal(shown, Values(f))
               ' SQLite's || yields NULL if any part is NULL, so the trailing "|" shows 火葬日時 is
               ' stored as an empty string rather than NULL.
               Assert.Equal("2024-04-01|4|1|", SQL("SELECT 命日時 || '|' || 命日月 || '|' || 四十九日出席 || '|' || 火葬日時 FROM tblUKETUKE"))
               ' The reception time is stored to the minute as yyyy-MM-dd HH:mm.
               Assert.Matches("^\d{4}-\d\d-\d\d \d\d:\d\d$", CStr(SQL("SELECT 受付日時 FROM tblUKETUKE")))
               ' The LIKE finds the row by the typed name and pet name, and the same column also
               ' holds the half-width kana reading.
               Assert.Contains("ﾔﾏﾀﾞ", CStr(SQL("SELECT 検索用 FROM tblUKETUKE WHERE 検索用 LIKE '%やまだ%ポチ%'")))
               f.TextBox9.Text = "タロ"
               f.Button3.PerformClick()
               ' Saving a slip that already has an ID updates that row, so the count stays 1 while
               ' the name changes.
               Assert.Equal("1|タロ", SQL("SELECT Count(*) || '|' || 名前 FROM tblUKETUKE"))
           End Sub)
    End Sub

    ''' <summary>検索ボタン（Button11）のリストから選んだ受付票を変えて保存する</summary>
    <Fact>
    Public Sub FoundThroughTheSearchButtonAndChanged()
        UI(Sub()
               Dim f As frmMAIN = OpenSlip()
               Fill(f)
               f.Button3.PerformClick()
               f.Button12.PerformClick()
               ' Queued before the click, because the click may not return until the search form
               ' closes.
               WhenShown("frmSERCHE", Sub(s)
                                          Dim l As frmSERCHE = DirectCast(s, frmSERCHE)
                                          l.CheckBox1.Checked = True
                                          l.TextBox1.Text = "ポチ"
                                          l.Button2.PerformClick()
                                          l.DataGridView1.CurrentCell = l.DataGridView1(0, 0)
                                          ' The current cell is set first, so both the grid and
                                          ' the event args point at the first result row.
                                          Raise(l.DataGridView1, "OnCellDoubleClick", New DataGridViewCellEventArgs(0, 0))
                                      End Sub)
               f.Button11.PerformClick()
               WaitPending()
               Assert.Equal({"A000001", "やまだ", "20,000"}, {f.TextBox2.Text, f.TextBox4.Text, f.TextBox16.Text})
               ' UNUM is empty again once the picked slip has been loaded.
               Assert.Equal("", UNUM)
               f.TextBox16.Text = "30000"
               f.Button3.PerformClick()
               ' 30000 + 5000 = 35000, and with the 10% seen above, 35000 + 3500 = 38500.
               Assert.Equal("30000|35000|38500", SQL("SELECT ご火葬金額 || '|' || 小計 || '|' || 合計 FROM tblUKETUKE WHERE 受付ID = 'A000001'"))
           End Sub)
    End Sub

    ''' <summary>オプションはマスタの単価×数量で一覧と表に入り、合計に加わる</summary>
    <Fact>
    Public Sub OptionItemsPriceTimesQuantity()
        UI(Sub()
               Dim f As frmMAIN = OpenSlip()
               ' Pressing add with no option chosen allots no ID.
               f.Button1.PerformClick()
               Assert.Equal("", f.TextBox2.Text)
               f.ComboBox18.Text = "花束"
               f.NumericUpDown9.Value = 2
               ' 花束 × 2 = 10000, so its master unit price is 5000.
               Assert.Equal("10000", f.TextBox29.Text)
               f.Button1.PerformClick()
               ' Adding an option to an unsaved slip allots the ID first and says so.
               Assert.Contains("登録前なので受付番号を取得します。", Messages)
               f.ComboBox18.Text = "骨壺カバー"
               ' The quantity stays at 2, so 骨壺カバー × 2 = 6000 gives a unit price of 3000.
               f.Button1.PerformClick()
               Dim rows = f.DataGridView1.Rows.Cast(Of DataGridViewRow)().Select(Function(r) r.Cells(1).Value & "×" & r.Cells(2).Value & "=" & r.Cells(3).Value)
               Assert.Equal({"花束×2=10000", "骨壺カバー×2=6000"}, rows.ToArray())
               ' 10000 + 6000 = 16,000.
               Assert.Equal("16,000", f.TextBox22.Text)
               ' Options are numbered per slip from 1, and they were stored under the ID allotted
               ' by the first add.
               Assert.Equal(2L, SQL("SELECT Max(番号) FROM tblOPTION WHERE 受付ID = 'A000001'"))
           End Sub)
    End Sub

    ''' <summary>印刷ボタンはプレビューを開き、その印刷ボタンで U（受付票とオプション）から描いたページをプリンタに出す</summary>
    <Fact>
    Public Sub PreviewThenPrinterDrawAPageFromU()
        UI(Sub()
               Dim f As frmMAIN = OpenSlip()
               Fill(f)
               f.ComboBox18.Text = "花束"
               f.Button1.PerformClick()
               Dim printed As Integer = 0
               Dim pages As PreviewPageInfo() = Nothing
               ' The empty key matches the print preview dialog, whose Name is empty.
               WhenShown("", Sub(d)
                                 Dim doc As PrintDocument = DirectCast(d, PrintPreviewDialog).Document
                                 ' Counts only pages drawn for a real printer; preview passes are
                                 ' ignored.
                                 AddHandler doc.PrintPage, Sub(s, a) If Not doc.PrintController.IsPreview Then printed += 1
                                 ' プレビューの印刷ボタン（Mono では ToolBar の Tag 0）
                                 Dim tb As ToolBar = d.Controls.OfType(Of ToolBar)().First()
                                 Dim btn As ToolBarButton = tb.Buttons.Cast(Of ToolBarButton)().First(Function(b) Equals(b.Tag, 0))
                                 ' The toolbar's protected OnButtonClick is invoked with the print
                                 ' button, so the dialog's own print path sends the page to the
                                 ' printer.
                                 GetType(ToolBar).GetMethod("OnButtonClick", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(tb, {New ToolBarButtonClickEventArgs(btn)})
                                 Dim pc As New PreviewPrintController
                                 ' Printing once more through a preview controller renders the
                                 ' page to an image the test can inspect.
                                 doc.PrintController = pc
                                 doc.Print()
                                 pages = pc.GetPreviewPageInfo()
                                 ' Closing lets the ShowDialog behind Button5 return.
                                 d.Close()
                             End Sub)
               f.Button5.PerformClick()
               WaitPending()
               ' The option was added with quantity 1, so its printed price is the 5000 unit
               ' price.
               Assert.Equal({"やまだ", "花束", "5000"}, {U.遺族名, U.オプション(0), U.オプション価格(0)})
               Assert.Equal(1, printed)
               Assert.Equal(1, pages.Length)
               Dim img As New Bitmap(pages(0).Image)
               ' A blank page is all white, so one dark pixel on the row a quarter of the way down
               ' shows that text was drawn.
               Assert.True(Enumerable.Range(0, img.Width).Any(Function(x) img.GetPixel(x, img.Height \ 4).GetBrightness() < 0.5))
           End Sub)
    End Sub

    ''' <summary>区切りが二つ以上ある住所は、一つ目の後ろがすべて二行目に出る</summary>
    <Fact>
    Public Sub AddressOfThreePartsIsPrintedWhole()
        UI(Sub()
               Dim f As frmMAIN = OpenSlip()
               Fill(f)
               ' Renders one preview for the given address and returns it as base64 PNG, so two
               ' pages can be compared as strings; each call queues its own answer.
               Dim page As Func(Of String, String) = Function(address)
                                                         f.TextBox8.Text = address
                                                         Dim png As String = Nothing
                                                         WhenShown("", Sub(d)
                                                                           Dim doc As PrintDocument = DirectCast(d, PrintPreviewDialog).Document
                                                                           Dim pc As New PreviewPrintController
                                                                           doc.PrintController = pc
                                                                           doc.Print()
                                                                           Using img As New Bitmap(pc.GetPreviewPageInfo()(0).Image), ms As New MemoryStream
                                                                               img.Save(ms, Imaging.ImageFormat.Png)
                                                                               png = Convert.ToBase64String(ms.ToArray())
                                                                           End Using
                                                                           d.Close()
                                                                       End Sub)
                                                         f.Button5.PerformClick()
                                                         WaitPending()
                                                         Return png
                                                     End Function
               ' If only the part between the first and second separators were printed, the two
               ' pages would be the same.
               Assert.NotEqual(page("東京都 新宿区"), page("東京都 新宿区 西新宿"))
           End Sub)
    End Sub

    ''' <summary>確かめてから、その伝票と オプション・写真・入金を消し、空の伝票にする</summary>
    <Fact>
    Public Sub DeleteAfterConfirmation()
        UI(Sub()
               Dim f As frmMAIN = OpenSlip()
               Fill(f)
               f.ComboBox18.Text = "花束"
               f.Button1.PerformClick()
               ' The picture is dropped before saving, so the deletion must remove a picture file
               ' and row as well.
               Drop(f, Picture(40, 30))
               f.Button3.PerformClick()
               ' One payment belongs to another ID; after deleting, that one row must remain.
               SQL("INSERT INTO tblNYUKIN (受付ID, 入金額) VALUES ('A000001', 1000), ('A000002', 500)")
               ' Answering No leaves the slip in place; the next press answers Yes.
               AnswerMessage(DialogResult.No)
               f.Button7.PerformClick()
               Assert.Equal(1L, SQL("SELECT Count(*) FROM tblUKETUKE"))
               AnswerMessage(DialogResult.Yes)
               f.Button7.PerformClick()
               Assert.Contains(Messages, Function(m) m.Contains("削除したら復帰出来ません"))
               Assert.Equal("0|0|0|1", SQL("SELECT (SELECT Count(*) FROM tblUKETUKE) || '|' || (SELECT Count(*) FROM tblOPTION) || '|' || (SELECT Count(*) FROM tblPICT) || '|' || (SELECT Count(*) FROM tblNYUKIN)"))
               ' The picture folder itself remains, with no files left in it.
               Assert.Empty(Directory.GetFiles(ZDLL.getIniVal("FOLDER", "PICT")))
               Assert.Equal("", f.TextBox2.Text & f.TextBox4.Text)
           End Sub)
    End Sub

    ''' <summary>同じ遺族名と命日の登録があれば重複、無ければ新規</summary>
    <Fact>
    Public Sub DuplicateCheckByOwnerAndDateOfDeath()
        UI(Sub()
               Dim f As frmMAIN = OpenSlip()
               Fill(f)
               f.Button3.PerformClick()
               ' Checked against the slip just saved, with the same name and date of death.
               f.Button19.PerformClick()
               Assert.Equal("既に同一遺族名と同一命日で登録があります。", Messages.Last())
               ' One day later no longer matches.
               f.DateTimePicker2.Value = #4/2/2024#
               f.Button19.PerformClick()
               Assert.Equal("新規登録です。", Messages.Last())
           End Sub)
    End Sub

    ''' <summary>入金履歴はボタンを押している間だけ見え、領収金額はその合計</summary>
    <Fact>
    Public Sub PaymentHistoryWhileHeld()
        UI(Sub()
               Dim f As frmMAIN = OpenSlip()
               Fill(f)
               f.Button3.PerformClick()
               SQL("INSERT INTO tblNYUKIN (受付ID, 入金日時, 入金額, 支払い方法) VALUES ('A000001', '2024-04-02 10:00:00', 12000, '現金'), ('A000001', '2024-04-03 10:00:00', 3000, 'カード')")
               f.LoadDATA("A000001")
               ' Receipts 12,000 + 3,000 = 15,000, and 27,500 − 15,000 = 12,500 left to pay.
               Assert.Equal({"15,000", "12,500"}, {f.TextBox25.Text, f.TextBox26.Text})
               Raise(f.Button20, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, 1, 1, 0))
               Assert.True(f.DataGridView2.Visible)
               Assert.Equal(2, f.DataGridView2.RowCount)
               ' The history lists the newest payment first.
               Assert.Equal("2024-04-03 10:00:00", CStr(f.DataGridView2(0, 0).Value))
               Raise(f.Button20, "OnMouseUp", New MouseEventArgs(MouseButtons.Left, 1, 1, 1, 0))
               Assert.False(f.DataGridView2.Visible)
           End Sub)
    End Sub

    ''' <summary>落とした写真は 受付ID-NN で写真フォルダに入り、番号で切り替え、メッセージを保存し、消せる。同じ番号に落とすと置き換える</summary>
    <Fact>
    Public Sub PhotosDropStepMessageDelete()
        UI(Sub()
               Dim f As frmMAIN = OpenSlip()
               ' Dropping onto an unsaved slip allots A000001 and saves the file as picture number
               ' 01.
               Drop(f, Picture(40, 30))
               Assert.Contains("登録前なので受付番号を取得します。", Messages)
               Dim pict As String = ZDLL.getIniVal("FOLDER", "PICT")
               Assert.True(File.Exists(Path.Combine(pict, "A000001-01.png")))
               f.NumericUpDown10.Value = 2
               Drop(f, Picture(50, 20))
               ' TextBox34 counts the stored pictures: 2 after the second drop, 1 after the
               ' delete.
               Assert.Equal("2", f.TextBox34.Text)
               f.TextBox28.Text = "ありがとう"
               f.Button18.PerformClick()
               f.NumericUpDown10.Value = 1
               ' Going back to picture 1 shows the 40×30 image and its empty message.
               Assert.Equal({40, 30, 0}, {f.PictureBox1.Image.Width, f.PictureBox1.Image.Height, f.TextBox28.Text.Length})
               f.NumericUpDown10.Value = 2
               Assert.Equal({"50", "ありがとう"}, {CStr(f.PictureBox1.Image.Width), f.TextBox28.Text})
               ' Button17 deletes the current picture, number 2, both its file and its row.
               f.Button17.PerformClick()
               Assert.False(File.Exists(Path.Combine(pict, "A000001-02.png")))
               Assert.Equal("1|1", SQL("SELECT Count(*) || '|' || Max(番号) FROM tblPICT"))
               Assert.Equal("1", f.TextBox34.Text)
               f.NumericUpDown10.Value = 5
               ' With one picture left the selector's maximum is 2, so 5 is clamped to 2.
               Assert.Equal(2D, f.NumericUpDown10.Value)
               ' 写真のある番号に落とすと、その写真を置き換える
               f.NumericUpDown10.Value = 1
               Drop(f, Picture(60, 10))
               Using b As New Bitmap(Path.Combine(pict, "A000001-01.png"))
                   ' The file is replaced in place, and the count stays 1.
                   Assert.Equal(60, b.Width)
               End Using
               Assert.Equal("1", f.TextBox34.Text)
           End Sub)
    End Sub

    ''' <summary>メモの欄はボタンで出し入れし、受付票と一緒に保存され読み戻すと出る。出欠のボックスは押すとすぐ保存される</summary>
    <Fact>
    Public Sub MemoSavedWithTheSlipAndAttendanceOnClick()
        UI(Sub()
               Dim f As frmMAIN = OpenSlip()
               Fill(f)
               f.Button14.PerformClick()
               Assert.True(f.memo.Visible)
               f.TextBox39.Text = "花を供える"
               f.Button3.PerformClick()
               f.Button12.PerformClick()
               f.LoadDATA("A000001")
               Assert.Equal("花を供える", f.TextBox39.Text)
               ' The value is read straight from the table without pressing Button3, so the click
               ' alone must store it.
               Raise(f.CheckBox12, "OnClick", EventArgs.Empty)
               Assert.Equal("1|0|1|0", SQL("SELECT 四十九日出席 || '|' || 百箇日出席 || '|' || 一周忌出席 || '|' || 三回忌出席 FROM tblUKETUKE"))
               f.Button14.PerformClick()
               Assert.False(f.memo.Visible)
           End Sub)
    End Sub

    ''' <summary>閉じるボタンでも ウィンドウを閉じても メニューに戻る</summary>
    <Fact>
    Public Sub CloseBackToTheMenu()
        UI(Sub()
               Dim f As frmMAIN = OpenSlip()
               ' Button2 disposes the slip and shows the menu again.
               f.Button2.PerformClick()
               Assert.True(f.IsDisposed)
               Assert.True(Forms().frmMAINMENU.Visible)
               Forms().frmMAINMENU.Button1.PerformClick()
               Dim g As frmMAIN = Forms().frmMAIN
               ' After the dispose, the default instance is a new form.
               Assert.NotSame(f, g)
               g.Close()
               Assert.True(g.IsDisposed)
               Assert.True(Forms().frmMAINMENU.Visible)
           End Sub)
    End Sub

    ''' <summary>住所が無ければ断り、あれば地図の画面を その住所で開く</summary>
    <Fact>
    Public Sub MapRefusesAnEmptyAddressAndOpensWithIt()
        UI(Sub()
               Dim f As frmMAIN = OpenSlip()
               f.Button4.PerformClick()
               Assert.Contains("住所を入力して下さい。", Messages)
               ' The spaces must be trimmed before the address reaches the map form.
               f.TextBox8.Text = " 東京都新宿区 "
               Dim seen As String = Nothing
               WhenShown("frmMAP", Sub(m)
                                       seen = DirectCast(m, frmMAP).user_add
                                       ' Button1 closes the map, so the ShowDialog behind Button4
                                       ' can return.
                                       DirectCast(m, frmMAP).Button1.PerformClick()
                                   End Sub)
               f.Button4.PerformClick()
               WaitPending()
               Assert.Equal("東京都新宿区", seen)
               ' Neither form stays disabled after the map closes.
               Assert.True(f.Enabled AndAlso Forms().frmMAINMENU.Enabled)
           End Sub)
    End Sub

    ''' <summary>ALLSUM の消費税：切り捨て・切り上げ・四捨五入（8% で 1,231 円は 98.48 円）</summary>
    <Fact>
    Public Sub ALLSUM_TaxRounding()
        UI(Sub()
               Dim f As frmMAIN = Bare()
               ' PET is set after Bare; Fresh restores it for the next test.
               PET.消費税 = "0.08"
               ' 1231 × 0.08 = 98.48: rounding down and to nearest give 98 and a total of 1,329,
               ' rounding up gives 99 and 1,330.
               For Each r As String() In {New String() {"切り捨て", "98", "1,329"}, New String() {"切り上げ", "99", "1,330"}, New String() {"四捨五入", "98", "1,329"}}
                   PET.税計算 = r(0)
                   ' Cleared first, so the text changes on every pass and the totals are worked
                   ' out again.
                   f.TextBox16.Text = ""
                   f.TextBox16.Text = "1231"
                   Assert.Equal({"1,231", r(1), r(2)}, {f.TextBox22.Text, f.TextBox23.Text, f.TextBox24.Text})
               Next
           End Sub)
    End Sub

    ''' <summary>hoyocalc：命日を 1 日目として 初七日・三十五日・四十九日・百箇日、日数調整でずれる</summary>
    <Fact>
    Public Sub Hoyocalc_MemorialDatesWithTheDayShift()
        UI(Sub()
               Dim f As frmMAIN = Bare()
               f.DateTimePicker2.Value = #4/1/2024#
               ' Counting 1 April as day 1: day 7 is 7 April, day 35 is 5 May, day 49 is 19 May
               ' and day 100 is 9 July.
               Assert.Equal({"2024-04-07(日曜日)", "2024-05-05(日曜日)", "2024-05-19(日曜日)", "2024-07-09(火曜日)"}, {f.TextBox35.Text, f.TextBox36.Text, f.TextBox37.Text, f.TextBox38.Text})
               ' The 四十九日 date also goes into DateTimePicker12.
               Assert.Equal(#5/19/2024#, f.DateTimePicker12.Value.Date)
               PET.日数調整 = "-1"
               ' With a shift of −1, a death on 2 April gives the same dates as 1 April did
               ' without it.
               f.DateTimePicker2.Value = #4/2/2024#
               Assert.Equal({"2024-04-07(日曜日)", "2024-07-09(火曜日)"}, {f.TextBox35.Text, f.TextBox38.Text})
           End Sub)
    End Sub

    ''' <summary>名前のかなの読みは半角カタカナでフリガナに足され、名前を空にすると消える</summary>
    <Fact>
    Public Sub Furigana_ReadingOfTheName()
        UI(Sub()
               Dim f As frmMAIN = Bare()
               f.TextBox4.Text = "やまだ"
               f.TextBox4.Text &= "タロウ"
               ' Hiragana and katakana add their half-width reading; the kanji adds nothing.
               f.TextBox4.Text &= "山"
               Assert.Equal("ﾔﾏﾀﾞﾀﾛｳ", f.TextBox3.Text)
               f.TextBox4.Text = ""
               Assert.Equal("", f.TextBox3.Text)
           End Sub)
    End Sub
End Class
