' Prints a sales summary of the rows in DataGridView1, one page per PrintPage event. Each call
' draws the page header and column labels, then up to 23 grid rows starting at LIST_P. For each
' row it reads ten category amounts and a received amount from the cells, works out the total, tax
' and balance, and fetches cash, card and bank-transfer figures through
' basZEBRA.getNYUKIN_HISTORY2. Amounts add up at three levels: per row, per page in locals, and
' across the whole run in the class fields. LIST_P and It_PAGE also carry over between calls, and
' the last page prints the grand totals, sets HasMorePages to False and zeroes all of that shared
' state.
Partial Public Class frmMASTER
    Inherits Form

    ' 帳票の総合計：PrintPage の呼び出しをまたいで足していく
    Dim kingaku001 As Double = 0
    Dim kingaku002 As Double = 0
    Dim kingaku003 As Double = 0
    Dim kingaku004 As Double = 0
    Dim kingaku005 As Double = 0
    Dim kingaku006 As Double = 0
    Dim kingaku007 As Double = 0
    Dim kingaku008 As Double = 0
    Dim kingaku009 As Double = 0
    ''' <summary>
    ''' kingaku001 through kingaku0010 follow the ten category columns in header order, 物販 to 通夜.
    ''' kingaku0011 is not an eleventh category: it is the running sum of the received amount read
    ''' from grid column 15.
    ''' </summary>
    Dim kingaku0010 As Double = 0
    Dim kingaku0011 As Double = 0
    ''' <summary>
    ''' The grand total, tax and balance are sums of per-row results and are never recomputed from
    ''' each other. Because each row's balance is its total plus its tax minus its received amount,
    ''' kingaku_calc00 matches kingaku_kei00 + kingaku_tax00 - kingaku0011, apart from
    ''' floating-point rounding.
    ''' </summary>
    Dim kingaku_kei00 As Double = 0
    Dim kingaku_tax00 As Double = 0
    Dim kingaku_calc00 As Double = 0
    ''' <summary>
    ''' These sum the per-row cash, card and bank-transfer figures from basZEBRA.getNYUKIN_HISTORY2.
    ''' They are fed separately from the received column, so no step here makes their sum equal
    ''' kingaku0011.
    ''' </summary>
    Dim genkin00 As Double = 0
    Dim card00 As Double = 0
    Dim bank00 As Double = 0

    '****************************************************
    ' 印刷文書作成ルーチン（印刷設定はPagesetupDialogから取得）
    '****************************************************
    Private Sub PrintDocument1_PrintPage(ByVal sender As _
                System.Object, ByVal e As _
                System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage

        '文字の大きさ
        Dim fnt01 As New Font("ＭＳ ゴシック", 15)
        Dim fnt02 As New Font("ＭＳ ゴシック", 6)
        Dim fnt03 As New Font("ＭＳ ゴシック", 8)
        Dim fnt04 As New Font("ＭＳ ゴシック", 10)
        Dim fnt05 As New Font("ＭＳ ゴシック", 12)

        '印刷時に用いる設定
        '縦書き
        Dim sf01 As New StringFormat
        sf01.FormatFlags = StringFormatFlags.DirectionVertical
        sf01.LineAlignment = StringAlignment.Center
        sf01.Alignment = StringAlignment.Center
        sf01.FormatFlags = sf01.FormatFlags Or StringFormatFlags.LineLimit
        '右寄せ
        Dim sf02 As New StringFormat
        ' Far alignment with a point origin makes that point the right edge of the text. Every
        ' amount column therefore lines up on its last digit whatever the width: 1,234,567 and 0
        ' both end at the same x.
        sf02.Alignment = StringAlignment.Far
        'ペン設定
        Dim pen01 As New Pen(Color.Black, 1)
        ' pen03 (3 units) draws the rule under the page title. pen02 (2 units) marks the bottom of
        ' the column header and frames the subtotal and grand-total lines. pen01 (1 unit) closes
        ' each record slot.
        Dim pen02 As New Pen(Color.Black, 2)
        Dim pen03 As New Pen(Color.Black, 3)
        Dim pen04 As New Pen(Color.Black, 5)
        Dim pen05 As New Pen(Color.Black, 1)
        ' Dash pattern values are multiples of the pen width, so on this 1-unit pen each dash is 3
        ' units drawn and 2 blank. pen05 draws the thin dashed rule near the top of each amount
        ' line.
        Dim dashValues As Single() = {3, 2}
        pen05.DashPattern = dashValues
        '印刷位置
        Const ORG_x As Integer = 15
        Const ORG_y As Integer = 30
        ' y_offset is added in every body y formula below, so changing it moves all body text and
        ' rules down together.
        Dim y_offset As Integer = 2
        Dim x_offset As Integer = 2
        ' x_range is the horizontal column pitch. Column n is right-aligned at x_start_body +
        ' n * 60, so column 1 ends at x 120 and column 14 ends at x 900.
        Dim x_range As Integer = 60 'ブロックは60ピッチ
        Dim y_range2 As Integer = 30 '内容は30ピッチ
        ' x_start_head is the x of the header labels. A label starts at 30 + 60n, which is
        ' 30 to the left of where its column's amounts end. For n = 1 the label starts at 90 and
        ' the amounts end at 120.
        Dim x_start_head As Integer = 30
        ' x_start_body is the origin of the right-aligned amount columns. Columns 15 to 17 get an
        ' extra 5, both in their figures and in their labels. The bank-transfer column therefore
        ' ends at 60 + 17 × 60 + 5 = 1085, 30 short of the rules' right end.
        Dim x_start_body As Integer = 60
        ' These three y bases put the header labels at 47 (45 + 2), the first description at 62
        ' and the first amount line at 74. The 2-unit rule at 60 separates the header from the
        ' body.
        Dim y_start_std As Integer = 45 '見出し部をここからスタート
        Dim y_start_comm As Integer = 60 '明細
        Dim y_start_tei As Integer = 72
        '1ページ目に必要な部分
        Dim i As Integer = 0
        '合計算出用
        Dim kin_dai_tmp As Double = 0
        Dim kin_tai_tmp As Double = 0
        Dim kin_dou_tmp As Double = 0
        Dim kin_gen_tmp As Double = 0
        Dim kin_hi_tmp As Double = 0
        Dim kin_kot_tmp As Double = 0
        Dim kin_hen_tmp As Double = 0
        Dim kin_eit_tmp As Double = 0
        Dim kin_nou_tmp As Double = 0
        Dim kin_tsu_tmp As Double = 0
        Dim kin_kei_tmp As Double = 0
        Dim kin_uke_tmp As Double = 0
        Dim kin_zei_tmp As Double = 0
        Dim kin_tot_tmp As Double = 0

        ' These are page subtotals for the three payment methods. Like the other *_tmp values they
        ' are locals, so each PrintPage call starts them at zero and they cover only the rows
        ' drawn on this page.
        Dim kin_genkin_tmp As Double = 0
        Dim kin_card_tmp As Double = 0
        Dim kin_bank_tmp As Double = 0

        Dim MEISAI_STR As String = ""
        ' y_counter is the slot index on this page, 0 for the first record, and every y position
        ' in the loop depends on it. After the loop it equals the number of records drawn, which
        ' is the slot where the last-page totals are placed.
        Dim y_counter As Integer = 0

        '文字列
        Dim NO As Double = 0
        '金額算出用
        Dim kin_dai As Double = 0
        Dim kin_tai As Double = 0
        Dim kin_dou As Double = 0
        Dim kin_gen As Double = 0
        Dim kin_hi As Double = 0
        Dim kin_kot As Double = 0
        Dim kin_hen As Double = 0
        Dim kin_eit As Double = 0
        Dim kin_nou As Double = 0
        Dim kin_tsu As Double = 0
        Dim kin_kei As Double = 0
        Dim kin_uke As Double = 0
        Dim kin_zei As Double = 0
        Dim kin_tot As Double = 0

        ' These per-row payment figures are not gated by IsNumeric. They come from the string
        ' returned by basZEBRA.getNYUKIN_HISTORY2, with commas removed, and are converted to
        ' Double on assignment.
        Dim kin_genkin As Double = 0
        Dim kin_card As Double = 0
        Dim kin_bank As Double = 0

        '//////////////////////////////////////////////////////////////////////////////
        'ページヘッダー部（通常１行目）
        '//////////////////////////////////////////////////////////////////////////////
        'ページ数   
        It_PAGE = It_PAGE + 1
        'ヘッダー
        e.Graphics.DrawLine(pen03,
                            ORG_x, ORG_y,
                            1115, ORG_y)
        ' The app name sits at the top left, 10 units left of the rule start and 25 above it, in
        ' the 8-point font.
        e.Graphics.DrawString("ClientManager for ペット霊園",
                              fnt03,
                              Brushes.Black,
                              ORG_x - 10, ORG_y - 25)

        ' It_PAGE has just been incremented, so the first call prints page 1. All_PAGE is only
        ' read here; its value comes from outside this method.
        e.Graphics.DrawString("ページ " & It_PAGE & " / " & All_PAGE,
                              fnt03,
                              Brushes.Black,
                              1115, ORG_y - 25, sf02)

        ' The title uses the 15-point font at (300, 0). It shows the two DateTimePicker texts,
        ' exactly as the controls display them, as the report period.
        e.Graphics.DrawString("売上集計票 【" & DateTimePicker1.Text & "～" & DateTimePicker2.Text & "】",
                              fnt01,
                              Brushes.Black,
                              300, ORG_y - 30)

        '//////////////////////////////////////////////////////////////////////////////
        'ページヘッダー部（通常２行目）
        '//////////////////////////////////////////////////////////////////////////////
        '１レコード目
        e.Graphics.DrawString("受付ID　:[ 受付日時 ] :　遺族名　/  ( 種類 ) 　名前",
                              fnt03,
                              Brushes.Black,
                              ORG_x,
                              ORG_y + y_offset)

        ' Label n here and amount column n in the row, page-subtotal and grand-total blocks share
        ' the same multiplier. Inserting or removing a column therefore means renumbering every
        ' following n in all four places together.
        e.Graphics.DrawString("物販",
                      fnt03,
                      Brushes.Black,
                      x_start_head + 1 * x_range,
                      y_start_std + y_offset)

        e.Graphics.DrawString("遺体",
                      fnt03,
                      Brushes.Black,
                      x_start_head + 2 * x_range,
                      y_start_std + y_offset)

        e.Graphics.DrawString("葬儀",
                              fnt03,
                              Brushes.Black,
                              x_start_head + 3 * x_range,
                              y_start_std + y_offset)

        e.Graphics.DrawString("火葬",
                              fnt03,
                              Brushes.Black,
                              x_start_head + 4 * x_range,
                              y_start_std + y_offset)

        e.Graphics.DrawString("棺",
                              fnt03,
                              Brushes.Black,
                              x_start_head + 5 * x_range,
                              y_start_std + y_offset)

        e.Graphics.DrawString("骨上",
                              fnt03,
                              Brushes.Black,
                              x_start_head + 6 * x_range,
                              y_start_std + y_offset)

        e.Graphics.DrawString("返骨",
                              fnt03,
                              Brushes.Black,
                              x_start_head + 7 * x_range,
                              y_start_std + y_offset)

        e.Graphics.DrawString("永代",
                              fnt03,
                              Brushes.Black,
                              x_start_head + 8 * x_range,
                              y_start_std + y_offset)

        e.Graphics.DrawString("納骨",
                              fnt03,
                              Brushes.Black,
                              x_start_head + 9 * x_range,
                              y_start_std + y_offset)

        e.Graphics.DrawString("通夜",
                              fnt03,
                              Brushes.Black,
                              x_start_head + 10 * x_range,
                              y_start_std + y_offset)
        ' Columns 11 to 14 hold the total, tax, received amount and balance. Only the received
        ' amount comes straight from the grid; the other three are derived in the loop.
        e.Graphics.DrawString("合計",
                              fnt03,
                              Brushes.Black,
                              x_start_head + 11 * x_range,
                              y_start_std + y_offset)
        e.Graphics.DrawString("消費税",
                              fnt03,
                              Brushes.Black,
                              x_start_head + 12 * x_range,
                              y_start_std + y_offset)
        e.Graphics.DrawString("入金額",
                              fnt03,
                              Brushes.Black,
                              x_start_head + 13 * x_range,
                              y_start_std + y_offset)
        e.Graphics.DrawString("過不足",
                              fnt03,
                              Brushes.Black,
                              x_start_head + 14 * x_range,
                              y_start_std + y_offset)
        ' The three payment-method labels get the same +5 as their amount columns, which keeps the
        ' 30-unit lead of each label's start over its figures' right edge.
        e.Graphics.DrawString("現金",
                              fnt03,
                              Brushes.Black,
                              x_start_head + 15 * x_range + 5,
                              y_start_std + y_offset)
        e.Graphics.DrawString("カード",
                              fnt03,
                              Brushes.Black,
                              x_start_head + 16 * x_range + 5,
                              y_start_std + y_offset)
        e.Graphics.DrawString("振込",
                              fnt03,
                              Brushes.Black,
                              x_start_head + 17 * x_range + 5,
                              y_start_std + y_offset)

        ' The dashed rule runs along the top of the labels at y 47.
        e.Graphics.DrawLine(pen05,
                            ORG_x, y_start_std + y_offset,
                            1115, y_start_std + y_offset)
        ' The 2-unit rule at 60 runs along the bottom of the labels, just above the first
        ' description line at 62.
        e.Graphics.DrawLine(pen02,
                            ORG_x, y_start_std + y_offset + 13,
                            1115, y_start_std + y_offset + 13)


        '   情報計算処理
        MEISAI_STR = ""
        ' From here each page works only on its own rows. The row values and page subtotals start
        ' at zero, while the class-level grand totals keep what earlier pages added.
        NO = 0

        kin_dai = 0
        kin_tai = 0
        kin_dou = 0
        kin_gen = 0
        kin_hi = 0
        kin_kot = 0
        kin_hen = 0
        kin_eit = 0
        kin_nou = 0
        kin_tsu = 0

        kin_uke = 0
        kin_kei = 0
        kin_zei = 0
        kin_tot = 0

        kin_genkin = 0
        kin_card = 0
        kin_bank = 0

        kin_dai_tmp = 0
        kin_tai_tmp = 0
        kin_dou_tmp = 0
        kin_gen_tmp = 0
        kin_hi_tmp = 0
        kin_kot_tmp = 0
        kin_hen_tmp = 0
        kin_eit_tmp = 0
        kin_nou_tmp = 0
        kin_tsu_tmp = 0

        kin_uke_tmp = 0
        kin_kei_tmp = 0
        kin_zei_tmp = 0
        kin_tot_tmp = 0

        kin_genkin_tmp = 0
        kin_card_tmp = 0
        kin_bank_tmp = 0

        ' ENDP is the last grid index this page will draw. LIST_P + 22 allows at most 23 records,
        ' which matches slots 0 to 22 and the subtotal check on y_counter = 22.
        Dim ENDP As Double = LIST_P + 22
        ' All .Item and .RowCount references below read the grid at print time, by row index, so
        ' rows print in the order of the Rows collection.
        With DataGridView1
        ' Example: with 50 rows, page 3 starts at 46, ENDP 68 is cut to 49, and rows 46 to 49 fill
        ' slots 0 to 3. With an empty grid ENDP becomes -1 and the loop body never runs.
        If ENDP > .RowCount - 1 Then ENDP = .RowCount - 1 ' 行数を超えない様に

        ' When the loop ends normally, i holds ENDP + 1, which becomes the next page's first row.
        ' If the body never runs, i keeps its start value, LIST_P.
        For i = LIST_P To ENDP

            ' The description joins grid columns 0 to 4 with fixed separators, in the order shown
            ' by the second header line. The column 0 value is also the key passed to
            ' getNYUKIN_HISTORY2 below.
            MEISAI_STR = .Item(0, i).Value + ":[" + .Item(1, i).Value + "] " + .Item(2, i).Value + " /(" + .Item(3, i).Value + "): " + .Item(4, i).Value
            ' The description line carries no figures, so a long text only runs rightward into the
            ' empty space above this slot's amounts.
            e.Graphics.DrawString(MEISAI_STR,
                            fnt03,
                            Brushes.Black,
                            ORG_x,
                            y_start_comm + y_offset + y_counter * y_range2)

            '物販
            If IsNumeric(.Item(5, i).Value) = True Then
                ' Commas are stripped before Val because Val stops at the first character it
                ' cannot read as part of a number: "12,345" would give 12, while "12345" gives
                ' 12345. A cell that fails IsNumeric leaves kin_dai at 0, which depends on the
                ' reset at the end of each pass.
                kin_dai = Val(Replace(.Item(5, i).Value, ",", ""))
            End If
            '遺体
            If IsNumeric(.Item(6, i).Value) = True Then
                kin_tai = Val(Replace(.Item(6, i).Value, ",", ""))
            End If
            '葬儀
            If IsNumeric(.Item(7, i).Value) = True Then
                kin_dou = Val(Replace(.Item(7, i).Value, ",", ""))
            End If
            '火葬
            If IsNumeric(.Item(8, i).Value) = True Then
                kin_gen = Val(Replace(.Item(8, i).Value, ",", ""))
            End If
            '棺
            If IsNumeric(.Item(9, i).Value) = True Then
                kin_hi = Val(Replace(.Item(9, i).Value, ",", ""))
            End If
            '骨上
            If IsNumeric(.Item(10, i).Value) = True Then
                kin_kot = Val(Replace(.Item(10, i).Value, ",", ""))
            End If
            '返骨
            If IsNumeric(.Item(11, i).Value) = True Then
                kin_hen = Val(Replace(.Item(11, i).Value, ",", ""))
            End If
            '永代
            If IsNumeric(.Item(12, i).Value) = True Then
                kin_eit = Val(Replace(.Item(12, i).Value, ",", ""))
            End If
            '納骨
            If IsNumeric(.Item(13, i).Value) = True Then
                kin_nou = Val(Replace(.Item(13, i).Value, ",", ""))
            End If
            '通夜
            If IsNumeric(.Item(14, i).Value) = True Then
                kin_tsu = Val(Replace(.Item(14, i).Value, ",", ""))
            End If
            '入金額
            If IsNumeric(.Item(15, i).Value) = True Then
                ' Column 15 is read the same way but stays out of kin_kei. It is only subtracted
                ' when the balance is formed, so the row total covers the ten category columns 5
                ' to 14.
                kin_uke = Val(Replace(.Item(15, i).Value, ",", ""))
            End If


            '合計
            kin_kei = kin_dai + kin_tai + kin_dou + kin_gen + kin_hi + kin_kot + kin_hen + kin_eit + kin_nou + kin_tsu
            '消費税
            kin_zei = Int(kin_kei * Val(PET.消費税))
            '過不足
            kin_tot = kin_kei + kin_zei - kin_uke

            ' The tax above is the set rate (PET.消費税) of the row total rounded down by Int, and
            ' the balance is total plus tax minus received. At 0.05, 12,345 gives tax 617 (617.25 floored). With
            ' 10,000 received, the balance is 2,962: positive means still owed, negative means
            ' overpaid. NO is the row's 1-based position in the whole grid, not within the page,
            ' so row index 41 prints as No:0042.
            NO = i + 1
            ' The record number goes at the left of the amount line, below the description. Each
            ' slot reads as the description on top, with the number and figures beneath.
            e.Graphics.DrawString(Format(NO, "No:0000"),
                              fnt03,
                              Brushes.Black,
                              ORG_x,
                              y_start_tei + y_offset + y_counter * y_range2)
            '物販
            e.Graphics.DrawString(Format(kin_dai, "#,##0"),
                                  fnt03,
                                  Brushes.Black,
                                  x_start_body + 1 * x_range,
                                  y_start_tei + y_counter * y_range2 + y_offset,
                                  sf02)
            '遺体
            e.Graphics.DrawString(Format(kin_tai, "#,##0"),
                                  fnt03,
                                  Brushes.Black,
                                  x_start_body + 2 * x_range,
                                  y_start_tei + y_counter * y_range2 + y_offset,
                                  sf02)
            '葬儀
            e.Graphics.DrawString(Format(kin_dou, "#,##0"),
                                 fnt03,
                                 Brushes.Black,
                                 x_start_body + 3 * x_range,
                                 y_start_tei + y_counter * y_range2 + y_offset,
                                 sf02)
            '火葬
            e.Graphics.DrawString(Format(kin_gen, "#,##0"),
                                 fnt03,
                                 Brushes.Black,
                                 x_start_body + 4 * x_range,
                                 y_start_tei + y_counter * y_range2 + y_offset,
                                 sf02)
            '棺
            e.Graphics.DrawString(Format(kin_hi, "#,##0"),
                                 fnt03,
                                 Brushes.Black,
                                 x_start_body + 5 * x_range,
                                 y_start_tei + y_counter * y_range2 + y_offset,
                                 sf02)
            '骨上
            e.Graphics.DrawString(Format(kin_kot, "#,##0"),
                                 fnt03,
                                 Brushes.Black,
                                 x_start_body + 6 * x_range,
                                 y_start_tei + y_counter * y_range2 + y_offset,
                                 sf02)
            '返骨
            e.Graphics.DrawString(Format(kin_hen, "#,##0"),
                                 fnt03,
                                 Brushes.Black,
                                 x_start_body + 7 * x_range,
                                 y_start_tei + y_counter * y_range2 + y_offset,
                                 sf02)
            '永代
            e.Graphics.DrawString(Format(kin_eit, "#,##0"),
                                 fnt03,
                                 Brushes.Black,
                                 x_start_body + 8 * x_range,
                                 y_start_tei + y_counter * y_range2 + y_offset,
                                 sf02)
            '納骨
            e.Graphics.DrawString(Format(kin_nou, "#,##0"),
                                 fnt03,
                                 Brushes.Black,
                                 x_start_body + 9 * x_range,
                                 y_start_tei + y_counter * y_range2 + y_offset,
                                 sf02)
            '通夜
            e.Graphics.DrawString(Format(kin_tsu, "#,##0"),
                                 fnt03,
                                 Brushes.Black,
                                 x_start_body + 10 * x_range,
                                 y_start_tei + y_counter * y_range2 + y_offset,
                                 sf02)
            '合計
            e.Graphics.DrawString(Format(kin_kei, "#,##0"),
                                 fnt03,
                                 Brushes.Black,
                                 x_start_body + 11 * x_range,
                                 y_start_tei + y_counter * y_range2 + y_offset,
                                 sf02)
            '消費税
            e.Graphics.DrawString(Format(kin_zei, "#,##0"),
                                 fnt03,
                                 Brushes.Black,
                                 x_start_body + 12 * x_range,
                                 y_start_tei + y_counter * y_range2 + y_offset,
                                 sf02)
            '入金額
            e.Graphics.DrawString(Format(kin_uke, "#,##0"),
                                 fnt03,
                                 Brushes.Black,
                                 x_start_body + 13 * x_range,
                                 y_start_tei + y_counter * y_range2 + y_offset,
                                 sf02)
            '過不足
            e.Graphics.DrawString(Format(kin_tot, "#,##0"),
                                 fnt03,
                                 Brushes.Black,
                                 x_start_body + 14 * x_range,
                                 y_start_tei + y_counter * y_range2 + y_offset,
                                 sf02)
            ' The payment amounts are not taken from the grid. Each row makes three calls with its
            ' column 0 value and a payment label, strips commas from each returned string and
            ' stores the result as a Double. A full page of 23 rows therefore makes 69 calls.
            kin_genkin = Replace(
                basZEBRA.getNYUKIN_HISTORY2(.Item(0, i).Value,
                                            "現金"),
                                            ",", "")
            ' This is the same lookup with the card label.
            kin_card = Replace(
                basZEBRA.getNYUKIN_HISTORY2(.Item(0, i).Value,
                                            "カード"),
                                            ",", "")
            ' The lookup label here is 銀行振込, while the column header above reads 振込.
            kin_bank = Replace(
                basZEBRA.getNYUKIN_HISTORY2(.Item(0, i).Value,
                                            "銀行振込"),
                                            ",", "")

            '現金
            e.Graphics.DrawString(Format(kin_genkin, "#,##0"),
                                 fnt03,
                                 Brushes.Black,
                                 x_start_body + 15 * x_range + 5,
                                 y_start_tei + y_counter * y_range2 + y_offset,
                                 sf02)
            'カード
            e.Graphics.DrawString(Format(kin_card, "#,##0"),
                                 fnt03,
                                 Brushes.Black,
                                 x_start_body + 16 * x_range + 5,
                                 y_start_tei + y_counter * y_range2 + y_offset,
                                 sf02)
            '銀行振込
            e.Graphics.DrawString(Format(kin_bank, "#,##0"),
                                 fnt03,
                                 Brushes.Black,
                                 x_start_body + 17 * x_range + 5,
                                 y_start_tei + y_counter * y_range2 + y_offset,
                                 sf02)

            ' The dashed rule at 75 + 30k lies one unit below the top of the amount line. The
            ' solid rule at 89 + 30k closes the slot, just above the next description at 92 + 30k.
            e.Graphics.DrawLine(pen05, ORG_x, y_start_tei + y_offset + y_counter * y_range2 + 1, 1115, y_start_tei + y_offset + y_counter * y_range2 + 1)
            e.Graphics.DrawLine(pen01, ORG_x, y_start_tei + y_offset + y_counter * y_range2 + 15, 1115, y_start_tei + y_offset + y_counter * y_range2 + 15)

            ' Each row adds the values it just printed, so every page-subtotal figure equals the
            ' sum of the figures shown above it on that page.
            kin_dai_tmp = kin_dai_tmp + kin_dai
            kin_tai_tmp = kin_tai_tmp + kin_tai
            kin_dou_tmp = kin_dou_tmp + kin_dou
            kin_gen_tmp = kin_gen_tmp + kin_gen
            kin_hi_tmp = kin_hi_tmp + kin_hi
            kin_kot_tmp = kin_kot_tmp + kin_kot
            kin_hen_tmp = kin_hen_tmp + kin_hen
            kin_eit_tmp = kin_eit_tmp + kin_eit
            kin_nou_tmp = kin_nou_tmp + kin_nou
            kin_tsu_tmp = kin_tsu_tmp + kin_tsu

            kin_uke_tmp = kin_uke_tmp + kin_uke
            kin_kei_tmp = kin_kei_tmp + kin_kei
            ' The tax subtotal is the sum of each row's floored tax, not the rate of the summed total.
            ' Two rows of 10 at 0.05 give tax 0 each and a subtotal of 0, while 5% of 20 would be 1.
            kin_zei_tmp = kin_zei_tmp + kin_zei
            ' Because every row's balance is formed the same way, kin_tot_tmp equals the page
            ' total plus the page tax minus the page received amount.
            kin_tot_tmp = kin_tot_tmp + kin_tot

            ' The payment-method subtotals add the looked-up values, which are not tied to the
            ' received column, so they can differ from kin_uke_tmp on the same page.
            kin_genkin_tmp = kin_genkin_tmp + kin_genkin
            kin_card_tmp = kin_card_tmp + kin_card
            kin_bank_tmp = kin_bank_tmp + kin_bank

            ' The same row values also go into the class fields, which outlive this call. This is
            ' the only place those fields grow, so each printed row adds to the grand totals once.
            kingaku001 = kingaku001 + kin_dai
            kingaku002 = kingaku002 + kin_tai
            kingaku003 = kingaku003 + kin_dou
            kingaku004 = kingaku004 + kin_gen
            kingaku005 = kingaku005 + kin_hi
            kingaku006 = kingaku006 + kin_kot
            kingaku007 = kingaku007 + kin_hen
            kingaku008 = kingaku008 + kin_eit
            kingaku009 = kingaku009 + kin_nou
            kingaku0010 = kingaku0010 + kin_tsu

            kingaku0011 = kingaku0011 + kin_uke
            kingaku_kei00 = kingaku_kei00 + kin_kei
            kingaku_tax00 = kingaku_tax00 + kin_zei
            kingaku_calc00 = kingaku_calc00 + kin_tot

            '現金
            genkin00 = genkin00 + kin_genkin
            'カード
            card00 = card00 + kin_card
            '銀行振込
            bank00 = bank00 + kin_bank

            ' y_counter = 22 is the 23rd and last slot a page can hold, so this branch runs only
            ' on a full page. The subtotal goes on the description line of slot 23, at y 752,
            ' below the last record's amounts at 734. The branch runs before y_counter advances,
            ' so y_counter + 1 here names that next slot.
            If y_counter = 22 Then

                '小計部分

                e.Graphics.DrawString("頁小計",
                                      fnt03,
                                      Brushes.Black,
                                      ORG_x,
                                      y_start_comm + (y_counter + 1) * y_range2 + y_offset)
                '物販
                e.Graphics.DrawString(Format(kin_dai_tmp, "#,##0"),
                              fnt03,
                              Brushes.Black,
                              x_start_body + 1 * x_range,
                              y_start_comm + (y_counter + 1) * y_range2 + y_offset,
                              sf02)
                '遺体
                e.Graphics.DrawString(Format(kin_tai_tmp, "#,##0"),
                                      fnt03,
                                      Brushes.Black,
                                      x_start_body + 2 * x_range,
                                      y_start_comm + (y_counter + 1) * y_range2 + y_offset,
                                      sf02)
                '葬儀
                e.Graphics.DrawString(Format(kin_dou_tmp, "#,##0"),
                                      fnt03,
                                      Brushes.Black,
                                      x_start_body + 3 * x_range,
                                      y_start_comm + (y_counter + 1) * y_range2 + y_offset,
                                      sf02)
                '火葬
                e.Graphics.DrawString(Format(kin_gen_tmp, "#,##0"),
                                      fnt03,
                                      Brushes.Black,
                                      x_start_body + 4 * x_range,
                                      y_start_comm + (y_counter + 1) * y_range2 + y_offset,
                                      sf02)
                '棺
                e.Graphics.DrawString(Format(kin_hi_tmp, "#,##0"),
                                      fnt03,
                                      Brushes.Black,
                                      x_start_body + 5 * x_range,
                                      y_start_comm + (y_counter + 1) * y_range2 + y_offset,
                                      sf02)
                '骨上
                e.Graphics.DrawString(Format(kin_kot_tmp, "#,##0"),
                                      fnt03,
                                      Brushes.Black,
                                      x_start_body + 6 * x_range,
                                      y_start_comm + (y_counter + 1) * y_range2 + y_offset,
                                      sf02)
                '返骨
                e.Graphics.DrawString(Format(kin_hen_tmp, "#,##0"),
                                      fnt03,
                                      Brushes.Black,
                                      x_start_body + 7 * x_range,
                                      y_start_comm + (y_counter + 1) * y_range2 + y_offset,
                                      sf02)
                '永代
                e.Graphics.DrawString(Format(kin_eit_tmp, "#,##0"),
                                      fnt03,
                                      Brushes.Black,
                                      x_start_body + 8 * x_range,
                                      y_start_comm + (y_counter + 1) * y_range2 + y_offset,
                                      sf02)
                '納骨
                e.Graphics.DrawString(Format(kin_nou_tmp, "#,##0"),
                                      fnt03,
                                      Brushes.Black,
                                      x_start_body + 9 * x_range,
                                      y_start_comm + (y_counter + 1) * y_range2 + y_offset,
                                      sf02)
                '通夜
                e.Graphics.DrawString(Format(kin_tsu_tmp, "#,##0"),
                                      fnt03,
                                      Brushes.Black,
                                      x_start_body + 10 * x_range,
                                      y_start_comm + (y_counter + 1) * y_range2 + y_offset,
                                      sf02)
                '合計
                e.Graphics.DrawString(Format(kin_kei_tmp, "#,##0"),
                                      fnt03,
                                      Brushes.Black,
                                      x_start_body + 11 * x_range,
                                      y_start_comm + (y_counter + 1) * y_range2 + y_offset,
                                      sf02)
                '消費税
                e.Graphics.DrawString(Format(kin_zei_tmp, "#,##0"),
                                      fnt03,
                                      Brushes.Black,
                                      x_start_body + 12 * x_range,
                                      y_start_comm + (y_counter + 1) * y_range2 + y_offset,
                                      sf02)
                '入金額
                e.Graphics.DrawString(Format(kin_uke_tmp, "#,##0"),
                                      fnt03,
                                      Brushes.Black,
                                      x_start_body + 13 * x_range,
                                      y_start_comm + (y_counter + 1) * y_range2 + y_offset,
                                      sf02)
                '過不足
                e.Graphics.DrawString(Format(kin_tot_tmp, "#,##0"),
                                      fnt03,
                                      Brushes.Black,
                                      x_start_body + 14 * x_range,
                                      y_start_comm + (y_counter + 1) * y_range2 + y_offset,
                                      sf02)
                '現金
                e.Graphics.DrawString(Format(kin_genkin_tmp, "#,##0"),
                                      fnt03,
                                      Brushes.Black,
                                      x_start_body + 15 * x_range + 5,
                                      y_start_comm + (y_counter + 1) * y_range2 + y_offset,
                                      sf02)
                'カード
                e.Graphics.DrawString(Format(kin_card_tmp, "#,##0"),
                                      fnt03,
                                      Brushes.Black,
                                      x_start_body + 16 * x_range + 5,
                                      y_start_comm + (y_counter + 1) * y_range2 + y_offset,
                                      sf02)
                '銀行振込
                e.Graphics.DrawString(Format(kin_bank_tmp, "#,##0"),
                                      fnt03,
                                      Brushes.Black,
                                      x_start_body + 17 * x_range + 5,
                                      y_start_comm + (y_counter + 1) * y_range2 + y_offset,
                                      sf02)

                ' On a full page the subtotal is framed by a dashed rule at 765 and a 2-unit rule
                ' at 779, around slot 23's amount line. The third rule redraws slot 22's closing
                ' line at 749 in 2 units, just above the subtotal text at 752.
                e.Graphics.DrawLine(pen05, ORG_x, y_start_tei + (y_counter + 1) * y_range2 + y_offset + 1, 1115, y_start_tei + (y_counter + 1) * y_range2 + y_offset + 1)
                e.Graphics.DrawLine(pen02, ORG_x, y_start_tei + (y_counter + 1) * y_range2 + y_offset + 15, 1115, y_start_tei + (y_counter + 1) * y_range2 + y_offset + 15)
                e.Graphics.DrawLine(pen02, ORG_x, y_start_tei + (y_counter + 0) * y_range2 + y_offset + 15, 1115, y_start_tei + (y_counter + 0) * y_range2 + y_offset + 15)


            End If


            ' After the last pass, y_counter is the count of rows drawn, which is 23 on a full
            ' page.
            y_counter = y_counter + 1

            MEISAI_STR = ""

            ' The reset matters because the IsNumeric checks only assign on success. Without it, a
            ' blank or text cell would show, and add, the previous row's amount.
            kin_dai = 0
            kin_tai = 0
            kin_dou = 0
            kin_gen = 0
            kin_hi = 0
            kin_kot = 0
            kin_hen = 0
            kin_eit = 0
            kin_nou = 0
            kin_tsu = 0

            ' The received amount and the derived values are cleared together with the categories,
            ' so each row's figures stand alone.
            kin_uke = 0
            kin_kei = 0
            kin_zei = 0
            kin_tot = 0

            kin_genkin = 0
            kin_card = 0
            kin_bank = 0
        Next
        ' LIST_P now points to the first row of the next page. With 50 rows, pages start at 0, 23
        ' and 46; the third page sets LIST_P to 50, which takes the branch below.
        LIST_P = i
        ' Reaching the row count means this is the last page. It gets its subtotal on the
        ' description line right after the last record and the grand total on the amount line of
        ' the same slot.
        If LIST_P >= .RowCount Then
            '小計

            e.Graphics.DrawString("頁小計",
                                  fnt03,
                                  Brushes.Black,
                                  ORG_x,
                                  y_start_comm + (y_counter + 0) * y_range2 + y_offset)
            '物販
            e.Graphics.DrawString(Format(kin_dai_tmp, "#,##0"),
                              fnt03,
                              Brushes.Black,
                              x_start_body + 1 * x_range,
                              y_start_comm + (y_counter + 0) * y_range2 + y_offset,
                              sf02)
            '遺体
            e.Graphics.DrawString(Format(kin_tai_tmp, "#,##0"),
                                  fnt03,
                                  Brushes.Black,
                                  x_start_body + 2 * x_range,
                                  y_start_comm + (y_counter + 0) * y_range2 + y_offset,
                                  sf02)
            '葬儀
            e.Graphics.DrawString(Format(kin_dou_tmp, "#,##0"),
                                  fnt03,
                                  Brushes.Black,
                                  x_start_body + 3 * x_range,
                                  y_start_comm + (y_counter + 0) * y_range2 + y_offset,
                                  sf02)
            '火葬
            e.Graphics.DrawString(Format(kin_gen_tmp, "#,##0"),
                                  fnt03,
                                  Brushes.Black,
                                  x_start_body + 4 * x_range,
                                  y_start_comm + (y_counter + 0) * y_range2 + y_offset,
                                  sf02)
            '棺
            e.Graphics.DrawString(Format(kin_hi_tmp, "#,##0"),
                                  fnt03,
                                  Brushes.Black,
                                  x_start_body + 5 * x_range,
                                  y_start_comm + (y_counter + 0) * y_range2 + y_offset,
                                  sf02)
            '骨上
            e.Graphics.DrawString(Format(kin_kot_tmp, "#,##0"),
                                  fnt03,
                                  Brushes.Black,
                                  x_start_body + 6 * x_range,
                                  y_start_comm + (y_counter + 0) * y_range2 + y_offset,
                                  sf02)
            '返骨
            e.Graphics.DrawString(Format(kin_hen_tmp, "#,##0"),
                                  fnt03,
                                  Brushes.Black,
                                  x_start_body + 7 * x_range,
                                  y_start_comm + (y_counter + 0) * y_range2 + y_offset,
                                  sf02)
            '永代
            e.Graphics.DrawString(Format(kin_eit_tmp, "#,##0"),
                                  fnt03,
                                  Brushes.Black,
                                  x_start_body + 8 * x_range,
                                  y_start_comm + (y_counter + 0) * y_range2 + y_offset,
                                  sf02)
            '納骨
            e.Graphics.DrawString(Format(kin_nou_tmp, "#,##0"),
                                  fnt03,
                                  Brushes.Black,
                                  x_start_body + 9 * x_range,
                                  y_start_comm + (y_counter + 0) * y_range2 + y_offset,
                                  sf02)
            '通夜
            e.Graphics.DrawString(Format(kin_tsu_tmp, "#,##0"),
                                  fnt03,
                                  Brushes.Black,
                                  x_start_body + 10 * x_range,
                                  y_start_comm + (y_counter + 0) * y_range2 + y_offset,
                                  sf02)
            '合計
            e.Graphics.DrawString(Format(kin_kei_tmp, "#,##0"),
                                  fnt03,
                                  Brushes.Black,
                                  x_start_body + 11 * x_range,
                                  y_start_comm + (y_counter + 0) * y_range2 + y_offset,
                                  sf02)
            '消費税
            e.Graphics.DrawString(Format(kin_zei_tmp, "#,##0"),
                                  fnt03,
                                  Brushes.Black,
                                  x_start_body + 12 * x_range,
                                  y_start_comm + (y_counter + 0) * y_range2 + y_offset,
                                  sf02)
            '入金額
            e.Graphics.DrawString(Format(kin_uke_tmp, "#,##0"),
                                  fnt03,
                                  Brushes.Black,
                                  x_start_body + 13 * x_range,
                                  y_start_comm + (y_counter + 0) * y_range2 + y_offset,
                                  sf02)
            '過不足
            e.Graphics.DrawString(Format(kin_tot_tmp, "#,##0"),
                                  fnt03,
                                  Brushes.Black,
                                  x_start_body + 14 * x_range,
                                  y_start_comm + (y_counter + 0) * y_range2 + y_offset,
                                  sf02)
            '現金
            e.Graphics.DrawString(Format(kin_genkin_tmp, "#,##0"),
                                  fnt03,
                                  Brushes.Black,
                                  x_start_body + 15 * x_range + 5,
                                  y_start_comm + (y_counter + 0) * y_range2 + y_offset,
                                  sf02)
            'カード
            e.Graphics.DrawString(Format(kin_card_tmp, "#,##0"),
                                  fnt03,
                                  Brushes.Black,
                                  x_start_body + 16 * x_range + 5,
                                  y_start_comm + (y_counter + 0) * y_range2 + y_offset,
                                  sf02)
            '銀行振込
            e.Graphics.DrawString(Format(kin_bank_tmp, "#,##0"),
                                  fnt03,
                                  Brushes.Black,
                                  x_start_body + 17 * x_range + 5,
                                  y_start_comm + (y_counter + 0) * y_range2 + y_offset,
                                  sf02)

            '総合計部分
            e.Graphics.DrawString("総合計",
                                  fnt03,
                                  Brushes.Black,
                                  ORG_x,
                                  y_start_tei + (y_counter + 0) * y_range2 + y_offset)
            '物販
            e.Graphics.DrawString(Format(kingaku001, "#,##0"),
                              fnt03,
                              Brushes.Black,
                              x_start_body + 1 * x_range,
                              y_start_tei + (y_counter + 0) * y_range2 + y_offset,
                              sf02)
            '遺体
            e.Graphics.DrawString(Format(kingaku002, "#,##0"),
                                  fnt03,
                                  Brushes.Black,
                                  x_start_body + 2 * x_range,
                                  y_start_tei + (y_counter + 0) * y_range2 + y_offset,
                                  sf02)
            '葬儀
            e.Graphics.DrawString(Format(kingaku003, "#,##0"),
                                  fnt03,
                                  Brushes.Black,
                                  x_start_body + 3 * x_range,
                                  y_start_tei + (y_counter + 0) * y_range2 + y_offset,
                                  sf02)
            '火葬
            e.Graphics.DrawString(Format(kingaku004, "#,##0"),
                                  fnt03,
                                  Brushes.Black,
                                  x_start_body + 4 * x_range,
                                  y_start_tei + (y_counter + 0) * y_range2 + y_offset,
                                  sf02)
            '棺
            e.Graphics.DrawString(Format(kingaku005, "#,##0"),
                                  fnt03,
                                  Brushes.Black,
                                  x_start_body + 5 * x_range,
                                  y_start_tei + (y_counter + 0) * y_range2 + y_offset,
                                  sf02)
            '骨上
            e.Graphics.DrawString(Format(kingaku006, "#,##0"),
                                  fnt03,
                                  Brushes.Black,
                                  x_start_body + 6 * x_range,
                                  y_start_tei + (y_counter + 0) * y_range2 + y_offset,
                                  sf02)
            '返骨
            e.Graphics.DrawString(Format(kingaku007, "#,##0"),
                                  fnt03,
                                  Brushes.Black,
                                  x_start_body + 7 * x_range,
                                  y_start_tei + (y_counter + 0) * y_range2 + y_offset,
                                  sf02)
            '永代
            e.Graphics.DrawString(Format(kingaku008, "#,##0"),
                                  fnt03,
                                  Brushes.Black,
                                  x_start_body + 8 * x_range,
                                  y_start_tei + (y_counter + 0) * y_range2 + y_offset,
                                  sf02)
            '納骨
            e.Graphics.DrawString(Format(kingaku009, "#,##0"),
                                  fnt03,
                                  Brushes.Black,
                                  x_start_body + 9 * x_range,
                                  y_start_tei + (y_counter + 0) * y_range2 + y_offset,
                                  sf02)
            '通夜
            e.Graphics.DrawString(Format(kingaku0010, "#,##0"),
                                  fnt03,
                                  Brushes.Black,
                                  x_start_body + 10 * x_range,
                                  y_start_tei + (y_counter + 0) * y_range2 + y_offset,
                                  sf02)
            '合計
            e.Graphics.DrawString(Format(kingaku_kei00, "#,##0"),
                                  fnt03,
                                  Brushes.Black,
                                  x_start_body + 11 * x_range,
                                  y_start_tei + (y_counter + 0) * y_range2 + y_offset,
                                  sf02)
            '消費税
            e.Graphics.DrawString(Format(kingaku_tax00, "#,##0"),
                                  fnt03,
                                  Brushes.Black,
                                  x_start_body + 12 * x_range,
                                  y_start_tei + (y_counter + 0) * y_range2 + y_offset,
                                  sf02)
            '入金額 
            e.Graphics.DrawString(Format(kingaku0011, "#,##0"),
                                  fnt03,
                                  Brushes.Black,
                                  x_start_body + 13 * x_range,
                                  y_start_tei + (y_counter + 0) * y_range2 + y_offset,
                                  sf02)
            '不足      
            e.Graphics.DrawString(Format(kingaku_calc00, "#,##0"),
                                  fnt03,
                                  Brushes.Black,
                                  x_start_body + 14 * x_range,
                                  y_start_tei + (y_counter + 0) * y_range2 + y_offset,
                                  sf02)
            '現金
            e.Graphics.DrawString(Format(genkin00, "#,##0"),
                                  fnt03,
                                  Brushes.Black,
                                  x_start_body + 15 * x_range + 5,
                                  y_start_tei + (y_counter + 0) * y_range2 + y_offset,
                                  sf02)
            'カード
            e.Graphics.DrawString(Format(card00, "#,##0"),
                                  fnt03,
                                  Brushes.Black,
                                  x_start_body + 16 * x_range + 5,
                                  y_start_tei + (y_counter + 0) * y_range2 + y_offset,
                                  sf02)
            '銀行振込
            e.Graphics.DrawString(Format(bank00, "#,##0"),
                                  fnt03,
                                  Brushes.Black,
                                  x_start_body + 17 * x_range + 5,
                                  y_start_tei + (y_counter + 0) * y_range2 + y_offset,
                                  sf02)



            ' With n = y_counter rows on the last page, the subtotal text is at 62 + 30n and the
            ' grand total at 74 + 30n. The rules go at 75 + 30n (dashed) and 89 + 30n (2 units),
            ' and the third rule thickens the last record's closing line at 59 + 30n. With 4 rows
            ' these are 182, 194, 195, 209 and 179.
            e.Graphics.DrawLine(pen05, ORG_x, y_start_tei + (y_counter + 0) * y_range2 + y_offset + 1, 1115, y_start_tei + (y_counter + 0) * y_range2 + y_offset + 1)
            ' When the last page is full, y_counter is 23. The subtotal then lands at 752, where
            ' the full-page branch already drew it, and the grand total goes at 764.
            e.Graphics.DrawLine(pen02, ORG_x, y_start_tei + (y_counter + 0) * y_range2 + y_offset + 15, 1115, y_start_tei + (y_counter + 0) * y_range2 + y_offset + 15)
            e.Graphics.DrawLine(pen02, ORG_x, y_start_tei + (y_counter - 1) * y_range2 + y_offset + 15, 1115, y_start_tei + (y_counter - 1) * y_range2 + y_offset + 15)
            ' False ends the print job after this page. The Else branch sets True, so the
            ' PrintDocument raises PrintPage again, starting from the new LIST_P.
            e.HasMorePages = False
            '変数初期化
            LIST_P = 0
            It_PAGE = 0
            ' Every class-level total field is zeroed in this list. A new total field must be
            ' added both to the accumulation in the loop and here.
            kingaku001 = 0
            kingaku002 = 0
            kingaku003 = 0
            kingaku004 = 0
            kingaku005 = 0
            kingaku006 = 0
            kingaku007 = 0
            kingaku008 = 0
            kingaku009 = 0
            kingaku0010 = 0
            kingaku0011 = 0
            kingaku_kei00 = 0
            kingaku_tax00 = 0
            kingaku_calc00 = 0
            genkin00 = 0
            card00 = 0
            bank00 = 0
        Else
            ' More rows remain, so another page is requested. LIST_P, It_PAGE and the grand totals
            ' carry over unchanged into that call.
            e.HasMorePages = True
        End If

        '小計用変数初期化
        NO = 0
        End With

    End Sub
End Class
