' Draws a reception and detail sheet, one record per page, when PrintDocument1 raises PrintPage.
' The record's values come from U, the shop name and bank details come from basZEBRA.PET, and two
' pictures come from PictureBox1 and PictureBox2. Every position is a grid index times iCel plus a
' base offset, and iBer is used as a half step. Values are drawn first, then the fixed labels,
' then the frame lines. A choice field is shown by ringing the matching word of a label row; a
' value that matches no case is written out as text instead, and a flag stops that label row from
' printing over it. While RENZOKU_U is set, each page ends by passing the next ListBox1 item to
' LoadDATA and asking for another page, until the last item has printed.
Imports System.Drawing.Printing

Partial Public Class frmMAIN
    Inherits System.Windows.Forms.Form


#Region "プリント"

    ''' <summary>
    ''' Fonts, pens and formats are built anew on every call, and each page shows whatever U holds
    ''' when the event fires. Only the continuous-mode block at the end changes renp or calls other
    ''' form methods.
    ''' </summary>
    Private Sub PrintDocument1_PrintPage(sender As System.Object, e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        ' Msg holds the address text first and is later reused for the consent text.
        Dim Msg As String
        Dim A() As String
        ' LP is the loop index for the two runs of evenly spaced rules near the end.
        Dim LP As Integer = 0
        Dim パターン(1) As Single
        Dim L As Integer
        Dim Xx As Integer
        ' 外枠W, zure, zure2 and L are frame coordinates assigned just before the ruling starts;
        ' before that, zure serves as the character count of the consent text.
        Dim 外枠W As Integer

        Dim イメージW As Integer
        Dim イメージH As Integer
        ' The five sizes share one face: 15 for the titles, the shop name and the money amounts,
        ' 10 and 8 for most values and labels, and 6 for small captions.
        Dim iMSgFontOje As New Font("ＭＳ ゴシック", 15)
        Dim iMSgFont6Oje As New Font("ＭＳ ゴシック", 6)
        Dim iMSgFont8Oje As New Font("ＭＳ ゴシック", 8)
        Dim iMSgFont10Oje As New Font("ＭＳ ゴシック", 10)
        Dim iMSgFont12Oje As New Font("ＭＳ ゴシック", 12)
        Dim STR As New System.Drawing.StringFormat()
        ' STR writes text vertically and centres it on the given point, so each of the three side
        ' captions stands as a column whose middle sits at that point. The later assignment uses
        ' Or to add LineLimit, so DirectionVertical is kept.
        STR.FormatFlags = System.Drawing.StringFormatFlags.DirectionVertical
        STR.LineAlignment = System.Drawing.StringAlignment.Center
        STR.Alignment = System.Drawing.StringAlignment.Center
        STR.FormatFlags = STR.FormatFlags Or System.Drawing.StringFormatFlags.LineLimit

        Dim STR_R As New System.Drawing.StringFormat()
        ' With a point origin, Far alignment makes the text end at the given x. Every amount drawn
        ' at 95 * iCel + iOffsx = 965 therefore lines up its last digit on that column, whatever
        ' its length.
        STR_R.Alignment = System.Drawing.StringAlignment.Far

        'オブジェクトの位置のズレをセット　角丸の場合左上は 2　　通常の〇
        Dim Pen_Ellipse As New System.Drawing.Pen(Color.Black, 1)

        ' Widths 2, 3 and 5 serve the main frames, the No and consent boxes, and the picture
        ' frame. Pen_Ellipse, width 1, draws the rings and also every thin rule.
        Dim Pen_Rectangle1 As New System.Drawing.Pen(Color.Black, 2)
        Dim Pen_Rectangle2 As New System.Drawing.Pen(Color.Black, 3)
        Dim Pen_Rectangle3 As New System.Drawing.Pen(Color.Black, 5)

        '添え文字用ペン
        Dim Line As New System.Drawing.Pen(Color.Black, 1)
        パターン(0) = 3
        パターン(1) = 2
        ' Dash lengths are multiples of the pen width, so this width-1 pen draws strokes 3 units
        ' long with gaps of 2; it is used only for the dashed rule under the address.
        Line.DashPattern = パターン
        Dim zure As Integer
        Dim zure2 As Integer
        '印刷の基準点
        Dim iOffsx As Integer = 15
        ' Every coordinate adds iOffsx or iOffsy as a margin, with iCel = 10 as the grid step; row
        ' 7, for example, is y = 7 * 10 + 15 = 85. Many widths and heights near the end also add
        ' these offsets, so changing them alters frame sizes as well as position.
        Dim iOffsy As Integer = 15

        'セルの幅（ミリ・縦）
        Dim iCel As Integer = 10
        'セルの幅（ミリ・横）
        Dim iBer As Integer = 5

        'データチェック用
        Dim bDatFLGT As Boolean = False
        ' Each flag starts False. Most are set True in a Case Else when their field matches none
        ' of the ringed choices, and the label section then prints that field's option row only
        ' while its flag is still False.
        Dim bDatFLGT1 As Boolean = False
        Dim bDatFLGN As Boolean = False
        Dim bDatFLGS As Boolean = False
        Dim bDatFLGS1 As Boolean = False
        Dim bDatFLGS2 As Boolean = False
        Dim bDatFLGS3 As Boolean = False
        Dim bDatFLGS4 As Boolean = False
        Dim bDatFLGS5 As Boolean = False
        Dim bDatFLGS6 As Boolean = False
        Dim bDatFLGE As Boolean = False

        '-------------第１ページ印刷開始-------------------------------------------------------------------

        '会社名
        e.Graphics.DrawString("ClientManager for ペット霊園", iMSgFont8Oje, Brushes.Black, 0 * iCel + iOffsx, 0 * iCel + iOffsy)


        '予めイメージサイズを画面の40%に設定
        イメージW = PictureBox1.Width * 0.4
        イメージH = PictureBox1.Height * 0.4
        ' The size follows PictureBox1's on-screen size, not the image's own size, and 0.4 times
        ' the width is rounded into the Integer イメージW. For example, a 250 × 180 box prints 100 × 72 at
        ' x = 95 * 10 + 15 + 5 + 2 = 972, y = 625.
        e.Graphics.DrawImage(PictureBox1.Image, 95 * iCel + iOffsx + iBer + 2, 61 * iCel + iOffsy, イメージW, イメージH)
        'イメージの枠を描く
        Pen_Rectangle3.LineJoin = System.Drawing.Drawing2D.LineJoin.Round
        ' The frame is drawn after the picture, so the 5-unit stroke, which straddles the
        ' rectangle's edge, covers the picture's outer rim; the Round join set just above gives it
        ' rounded corners.
        e.Graphics.DrawRectangle(Pen_Rectangle3, New Rectangle(95 * iCel + iOffsx + iBer + 2, 61 * iCel + iOffsy, イメージW, イメージH))


        ' The shelf code prints only when 棚Z is non-empty, as Z-Y-X in brackets ending at x =
        ' 1125. 棚Y and 棚X are not tested, so an empty one leaves a blank between the hyphens.
        If U.棚Z <> "" Then
            e.Graphics.DrawString("納骨棚：【" & U.棚Z & "-" & U.棚Y & "-" & U.棚X & "】", iMSgFont12Oje, Brushes.Black, 111 * iCel + iOffsx, 4 * iCel + iOffsy, STR_R)
        End If

        '---------ヘッダー---------------------------------------------------------------------

        e.Graphics.DrawString(U.受付日時, iMSgFont8Oje, Brushes.Black, 6 * iCel + iOffsx - iBer, 7 * iCel + iOffsy)
        ' 受付人数 is drawn at x = 270, just left of the "名" label drawn later at x = 285, so the two
        ' read together. The ID at x = 325 falls inside the No box, which starts at x = 305.
        e.Graphics.DrawString(U.受付人数, iMSgFont8Oje, Brushes.Black, 26 * iCel + iOffsx - iBer, 7 * iCel + iOffsy)
        e.Graphics.DrawString(U.受付ID, iMSgFont8Oje, Brushes.Black, 31 * iCel + iOffsx, 7 * iCel + iOffsy)

        '---------印刷しない部分２---------------------------------------------------------------------
        e.Graphics.DrawString(U.フリガナ, iMSgFont8Oje, Brushes.Black, 6 * iCel + iOffsx, 9 * iCel + iOffsy + 2)
        ' 遺族名 is in size 10, set 4 units left of the other values and half a row lower, beside the
        ' two-line ご遺族様 / お名前 label.
        e.Graphics.DrawString(U.遺族名, iMSgFont10Oje, Brushes.Black, 6 * iCel + iOffsx - 4, 11 * iCel + iOffsy + iBer)

        e.Graphics.DrawString(U.自宅電話, iMSgFont8Oje, Brushes.Black, 30 * iCel + iOffsx, 10 * iCel + iOffsy)
        ' Both phone numbers start at x = 315, right of the 自宅 and 携帯 captions at 275. The
        ' verticals at 245 and 275 close off the vertical お電話 caption between them.
        e.Graphics.DrawString(U.携帯, iMSgFont8Oje, Brushes.Black, 30 * iCel + iOffsx, 12 * iCel + iOffsy + iBer)

        Msg = U.住所
        Msg = Replace(Msg, " ", ",")
        Msg = Replace(Msg, "　", ",")
        A = Split(Msg, ",")
        e.Graphics.DrawString(U.郵便番号, iMSgFont8Oje, Brushes.Black, 6 * iCel + iOffsx + iBer, 14 * iCel + iOffsy + 2)

        ' Half-width and full-width spaces both become commas before the split, as do any commas
        ' already in the address. With two or more pieces, A(0) is drawn and the rest of the
        ' address after it, indented and lower. For example, "A県 B市 C町" prints "A県" and
        ' "B市 C町". With no separator, or an empty address, the whole value prints on one line.
        If UBound(A) > 0 Then
            e.Graphics.DrawString(A(0), iMSgFont8Oje, Brushes.Black, 6 * iCel + iOffsx, 16 * iCel + iOffsy)
            ' The start position passed to clsZEBRA.Mid is the first piece's length plus two, one
            ' past the separator that followed it. With "A県 B市 C町" that is 2 + 2 = 4, where "B市"
            ' begins.
            e.Graphics.DrawString(clsZEBRA.Mid(U.住所, Len(A(0)) + 2), iMSgFont8Oje, Brushes.Black, 10 * iCel + iOffsx, 17 * iCel + iOffsy + iBer)
        Else
            e.Graphics.DrawString(U.住所, iMSgFont8Oje, Brushes.Black, 6 * iCel + iOffsx, 16 * iCel + iOffsy)
        End If


        e.Graphics.DrawString("", iMSgFont8Oje, Brushes.Black, 10 * iCel + iOffsx, 17 * iCel + iOffsy + iBer)


        e.Graphics.DrawString(U.種類, iMSgFont8Oje, Brushes.Black, 2 * iCel + iOffsx, 22 * iCel + iOffsy)
        e.Graphics.DrawString(U.名前, iMSgFont8Oje, Brushes.Black, 16 * iCel + iOffsx, 22 * iCel + iOffsy)

        e.Graphics.DrawString(U.命日, iMSgFont8Oje, Brushes.Black, 31 * iCel + iOffsx + iBer, 20 * iCel + iOffsy)
        ' The death date and time sit at x = 330 and 335, right of the small 命日 and 時間 captions at
        ' 305, in the narrow column ruled at grid 29 and 31.
        e.Graphics.DrawString(U.命日時, iMSgFont8Oje, Brushes.Black, 32 * iCel + iOffsx, 22 * iCel + iOffsy + 3)

        e.Graphics.DrawString(U.体重, iMSgFont10Oje, Brushes.Black, 6 * iCel + iOffsx, 27 * iCel + iOffsy)
        e.Graphics.DrawString(U.享年, iMSgFont10Oje, Brushes.Black, 37 * iCel + iOffsx, 26 * iCel + iOffsy)

        e.Graphics.DrawString(U.本四十九日, iMSgFont10Oje, Brushes.Black, 51 * iCel + iOffsx, 67 * iCel + iOffsy + iBer)
        e.Graphics.DrawString(U.合同法要日時, iMSgFont10Oje, Brushes.Black, 45 * iCel + iOffsx, 72 * iCel + iOffsy + 3)
        ' 理由 lands inside the parentheses of the "※法要案内 不要（理由：" row drawn later at the same y.
        e.Graphics.DrawString(U.理由, iMSgFont8Oje, Brushes.Black, 58 * iCel + iOffsx, 75 * iCel + iOffsy)

        ' From here to the end of the handler, a run-time error in a statement skips that
        ' statement and execution continues with the next one, including in the continuous-mode
        ' block. Statements above this point are not covered.
        On Error Resume Next

        ' "#,###" has no fixed digit, so 0, an empty string or any text that Val reads as 0 prints
        ' nothing, while 12000 prints "12,000". Val stops at the first character it cannot read,
        ' so "1,200" gives 1.
        e.Graphics.DrawString(Format(Val(U.オプション価格(0)), "#,###"), iMSgFontOje, Brushes.Black, 95 * iCel + iOffsx, 42 * iCel + iOffsy - iBer, STR_R)
        e.Graphics.DrawString(Format(Val(U.オプション価格(1)), "#,###"), iMSgFontOje, Brushes.Black, 95 * iCel + iOffsx, 45 * iCel + iOffsy - iBer, STR_R)
        e.Graphics.DrawString(Format(Val(U.オプション価格(2)), "#,###"), iMSgFontOje, Brushes.Black, 95 * iCel + iOffsx, 48 * iCel + iOffsy - iBer, STR_R)
        e.Graphics.DrawString(Format(Val(U.オプション価格(3)), "#,###"), iMSgFontOje, Brushes.Black, 95 * iCel + iOffsx, 51 * iCel + iOffsy - iBer, STR_R)
        e.Graphics.DrawString(Format(Val(U.オプション価格(4)), "#,###"), iMSgFontOje, Brushes.Black, 95 * iCel + iOffsx, 54 * iCel + iOffsy - iBer, STR_R)
        e.Graphics.DrawString(Format(Val(U.オプション価格(5)), "#,###"), iMSgFontOje, Brushes.Black, 95 * iCel + iOffsx, 57 * iCel + iOffsy - iBer, STR_R)

        ' Option names start at x = 525, just right of the column rule at 515, on the same rows 42
        ' to 57 (three grid steps apart) as the prices.
        e.Graphics.DrawString(U.オプション(0), iMSgFont8Oje, Brushes.Black, 51 * iCel + iOffsx, 42 * iCel + iOffsy)
        e.Graphics.DrawString(U.オプション(1), iMSgFont8Oje, Brushes.Black, 51 * iCel + iOffsx, 45 * iCel + iOffsy)
        e.Graphics.DrawString(U.オプション(2), iMSgFont8Oje, Brushes.Black, 51 * iCel + iOffsx, 48 * iCel + iOffsy)
        e.Graphics.DrawString(U.オプション(3), iMSgFont8Oje, Brushes.Black, 51 * iCel + iOffsx, 51 * iCel + iOffsy)
        e.Graphics.DrawString(U.オプション(4), iMSgFont8Oje, Brushes.Black, 51 * iCel + iOffsx, 54 * iCel + iOffsy)
        e.Graphics.DrawString(U.オプション(5), iMSgFont8Oje, Brushes.Black, 51 * iCel + iOffsx, 57 * iCel + iOffsy)

        ' Totals use "#,##0", so unlike the option prices a zero prints as "0". Each amount's top
        ' is 5 units below the top of its box: 610 against 605 here, and 705 against 700 for 入金合計.
        e.Graphics.DrawString(Format(Val(U.小計), "#,##0"), iMSgFontOje, Brushes.Black, 95 * iCel + iOffsx, 60 * iCel + iOffsy - iBer, STR_R)
        e.Graphics.DrawString(Format(Val(U.消費税), "#,##0"), iMSgFontOje, Brushes.Black, 95 * iCel + iOffsx, 63 * iCel + iOffsy - iBer, STR_R)
        e.Graphics.DrawString(Format(Val(U.合計), "#,##0"), iMSgFontOje, Brushes.Black, 95 * iCel + iOffsx, 66 * iCel + iOffsy - iBer, STR_R)
        e.Graphics.DrawString(Format(Val(U.入金合計), "#,##0"), iMSgFontOje, Brushes.Black, 95 * iCel + iOffsx, 69 * iCel + iOffsy, STR_R)
        e.Graphics.DrawString(Format(Val(U.残額), "#,##0"), iMSgFontOje, Brushes.Black, 95 * iCel + iOffsx, 72 * iCel + iOffsy, STR_R)

        'ペンステクチャーセット
        '種類、死因の大きさ
        Dim iMESSAGEM As Integer = 50
        Dim iMIYESSAGEM As Integer = 30
        Dim iMESSAGENO As Integer = 15

        '棺の大きさ
        Dim iHITSUGI As Integer = 15

        '写真のサイズ
        Dim 写真W As Integer
        ' The photo size scales PictureBox2's on-screen size, not its image's, to 70% and 60%; a
        ' 40 × 25 box, for example, gives 28 × 15.
        Dim 写真H As Integer

        写真W = PictureBox2.Width * 0.7
        写真H = PictureBox2.Height * 0.6

        Dim X As Integer = 0 * iCel + iOffsx
        ' The marker's y is (n + 写基準) * (iCel - 写ずれ) + iOffsy. The first answer gives (54 + 37) *
        ' 6 + 15 = 561, and each later answer is 12 lower, with 1 to 5 extra units added from 知人紹介
        ' onward.
        Dim 写ずれ As Integer = 4
        Dim 写基準 As Integer = 37
        Dim 写差X As Integer = 10

        '----------------
        '性別の描写
        Select Case U.雌雄
            ' The rings sit at x = 175 and 245 over the two words of "男の子  ・  女の子". Any other
            ' value rings neither and, unlike most choice fields, prints nothing in their place.
            Case "男の子"
                e.Graphics.DrawEllipse(Pen_Ellipse, 16 * iCel + iOffsx, 27 * iCel + iOffsy - 2, iMESSAGEM, iHITSUGI)
            Case "女の子"
                e.Graphics.DrawEllipse(Pen_Ellipse, 23 * iCel + iOffsx, 27 * iCel + iOffsy - 2, iMESSAGEM, iHITSUGI)
        End Select

        '---------------------------------------------
        '死因の描写
        Select Case U.死因
            ' Each cause rings its word in the row at y = 300. Only 病気 and その他 print 死因コメント: the
            ' first inside 病気's parentheses at x = 205, the second on the その他 line below.
            Case "老衰"
                e.Graphics.DrawEllipse(Pen_Ellipse, 5 * iCel + iOffsx, 30 * iCel + iOffsy + iBer - 1, iMIYESSAGEM, iHITSUGI)
            Case "事故"
                e.Graphics.DrawEllipse(Pen_Ellipse, 9 * iCel + iOffsx, 30 * iCel + iOffsy + iBer - 1, iMIYESSAGEM, iHITSUGI)
            Case "病気"
                e.Graphics.DrawEllipse(Pen_Ellipse, 13 * iCel + iOffsx, 30 * iCel + iOffsy + iBer - 1, iMIYESSAGEM, iHITSUGI)
                e.Graphics.DrawString(U.死因コメント, iMSgFont8Oje, Brushes.Black, 19 * iCel + iOffsx, 30 * iCel + iOffsy + iBer)
            Case "その他"
                e.Graphics.DrawString(U.死因コメント, iMSgFont8Oje, Brushes.Black, 3 * iCel + iOffsx, 33 * iCel + iOffsy + iBer)
        End Select
        ' 備考 prints just under the "生前の好物 性格など" label, at row 37.
        e.Graphics.DrawString(U.備考, iMSgFont8Oje, Brushes.Black, 3 * iCel + iOffsx, 37 * iCel + iOffsy)

        '----------------
        Select Case U.来館動機
            ' Each answer places the PictureBox2 image beside its line of the questionnaire drawn
            ' later from y = 545. The four answers whose line has a bracket also write 来館備考 into
            ' that bracket.
            Case "以前に利用した"
                e.Graphics.DrawImage(PictureBox2.Image, X, (54 + 写基準) * (iCel - 写ずれ) + iOffsy, 写真W, 写真H)
            Case "タウンページ"
                e.Graphics.DrawImage(PictureBox2.Image, X, (56 + 写基準) * (iCel - 写ずれ) + iOffsy, 写真W, 写真H)
            Case "タウン－ページ見てHP"
                e.Graphics.DrawImage(PictureBox2.Image, X, (58 + 写基準) * (iCel - 写ずれ) + iOffsy, 写真W, 写真H)
            Case "インターネット"
                e.Graphics.DrawImage(PictureBox2.Image, X, (60 + 写基準) * (iCel - 写ずれ) + iOffsy, 写真W, 写真H)
            Case "動物病院紹介"
                e.Graphics.DrawImage(PictureBox2.Image, X, (62 + 写基準) * (iCel - 写ずれ) + iOffsy, 写真W, 写真H)
                e.Graphics.DrawString(U.来館備考, iMSgFont8Oje, Brushes.Black, 18 * iCel + iOffsx, 59 * iCel + iOffsy + 3)
            Case "知人紹介"
                e.Graphics.DrawImage(PictureBox2.Image, X, (64 + 写基準) * (iCel - 写ずれ) + iOffsy + 1, 写真W, 写真H)
                e.Graphics.DrawString(U.来館備考, iMSgFont8Oje, Brushes.Black, 20 * iCel + iOffsx + 2, 60 * iCel + iOffsy + 5)
            Case "看板"
                e.Graphics.DrawImage(PictureBox2.Image, X, (66 + 写基準) * (iCel - 写ずれ) + iOffsy + 2, 写真W, 写真H)
            Case "各種情報誌"
                e.Graphics.DrawImage(PictureBox2.Image, X, (68 + 写基準) * (iCel - 写ずれ) + iOffsy + 3, 写真W, 写真H)
                e.Graphics.DrawString(U.来館備考, iMSgFont8Oje, Brushes.Black, 19 * iCel + iOffsx, 63 * iCel + iOffsy)
            Case "アニコム動物健保パンフレット"
                e.Graphics.DrawImage(PictureBox2.Image, X, (70 + 写基準) * (iCel - 写ずれ) + iOffsy + 4, 写真W, 写真H)
            Case "その他"
                e.Graphics.DrawImage(PictureBox2.Image, X, (72 + 写基準) * (iCel - 写ずれ) + iOffsy + 5, 写真W, 写真H)
                e.Graphics.DrawString(U.来館備考, iMSgFont8Oje, Brushes.Black, 7 * iCel + iOffsx + 5, 65 * iCel + iOffsy + 6)
            ' An answer outside the list marks the その他 line and writes the 来館動機 text itself where
            ' その他's remark would go.
            Case Else
                e.Graphics.DrawImage(PictureBox2.Image, X, (72 + 写基準) * (iCel - 写ずれ) + iOffsy + 5, 写真W, 写真H)
                e.Graphics.DrawString(U.来館動機, iMSgFont8Oje, Brushes.Black, 7 * iCel + iOffsx + 5, 65 * iCel + iOffsy + 6)
                bDatFLGT = True
        End Select


        '----------------
        Select Case U.写真返却
            ' These three pairs of rings target 未/済, 有/無 and 有/無 in the four-line block drawn
            ' later at (17, 720). The first three lines are spaced about one 8-point line apart.
            Case "未"
                e.Graphics.DrawEllipse(Pen_Ellipse, 11 * iCel + iOffsx + 2, 70 * iCel + iOffsy + 3, iMESSAGENO, iHITSUGI)
            Case "済"
                e.Graphics.DrawEllipse(Pen_Ellipse, 15 * iCel + iOffsx, 70 * iCel + iOffsy + 3, iMESSAGENO, iHITSUGI)
        End Select

        '----------------
        Select Case U.アレンジ写真
            Case "有"
                e.Graphics.DrawEllipse(Pen_Ellipse, 12 * iCel + iOffsx + 5, 71 * iCel + iOffsy + iBer + 2, iMESSAGENO, iHITSUGI)
            Case "無"
                e.Graphics.DrawEllipse(Pen_Ellipse, 16 * iCel + iOffsx + 2, 71 * iCel + iOffsy + iBer + 2, iMESSAGENO, iHITSUGI)
        End Select

        '----------------
        Select Case U.セレモニー郵送
            Case "有"
                e.Graphics.DrawEllipse(Pen_Ellipse, 20 * iCel + iOffsx + 2, 72 * iCel + iOffsy + iBer + 4, iMESSAGENO, iHITSUGI)
            Case "無"
                e.Graphics.DrawEllipse(Pen_Ellipse, 24 * iCel + iOffsx, 72 * iCel + iOffsy + iBer + 4, iMESSAGENO, iHITSUGI)
        End Select

        ' The photo count falls in the "（ 枚）" gap of the third line, and メッセージ goes after "メッセージ
        ' ：" on the fourth.
        e.Graphics.DrawString(U.セレモニー写真数, iMSgFont8Oje, Brushes.Black, 10 * iCel + iOffsx + 2, 73 * iCel + iOffsy)
        e.Graphics.DrawString(U.メッセージ, iMSgFont8Oje, Brushes.Black, 7 * iCel + iOffsx + 2, 74 * iCel + iOffsy + iBer)
        '----------------
        Select Case U.葬儀組合
            ' 極小 and 小型 also write 葬儀組合２ into their parentheses. Any other value prints as text at
            ' x = 510 and sets bDatFLGS1, which drops the row-7 label row so the text is not
            ' printed over.
            Case "極小"
                e.Graphics.DrawEllipse(Pen_Ellipse, 51 * iCel + iOffsx, 7 * iCel + iOffsy, iMIYESSAGEM, iHITSUGI)
                e.Graphics.DrawString(U.葬儀組合２, iMSgFont8Oje, Brushes.Black, 55 * iCel + iOffsx - iBer, 7 * iCel + iOffsy)
            Case "小型"
                e.Graphics.DrawEllipse(Pen_Ellipse, 58 * iCel + iOffsx, 7 * iCel + iOffsy, iMIYESSAGEM, iHITSUGI)
                e.Graphics.DrawString(U.葬儀組合２, iMSgFont8Oje, Brushes.Black, 62 * iCel + iOffsx - iBer, 7 * iCel + iOffsy)
            Case "中型"
                e.Graphics.DrawEllipse(Pen_Ellipse, 66 * iCel + iOffsx, 7 * iCel + iOffsy, iMIYESSAGEM, iHITSUGI)
            Case "大型"
                e.Graphics.DrawEllipse(Pen_Ellipse, 71 * iCel + iOffsx, 7 * iCel + iOffsy, iMIYESSAGEM, iHITSUGI)
            Case "特大"
                e.Graphics.DrawEllipse(Pen_Ellipse, 76 * iCel + iOffsx, 7 * iCel + iOffsy, iMIYESSAGEM, iHITSUGI)
            Case Else
                e.Graphics.DrawString(U.葬儀組合, iMSgFont8Oje, Brushes.Black, 51 * iCel + iOffsx - iBer, 7 * iCel + iOffsy)
                bDatFLGS1 = True
        End Select
        '----------------
        Select Case U.葬儀組合３
            ' The letters are full-width and their rings run from x = 523 to 690, with a wider
            ' ring for その他. Other values print as text and suppress the row-10 label through
            ' bDatFLGS2.
            Case "Ａ"
                e.Graphics.DrawEllipse(Pen_Ellipse, 51 * iCel + iOffsx - 2, 10 * iCel + iOffsy, iMESSAGENO, iHITSUGI)
            Case "Ｂ"
                e.Graphics.DrawEllipse(Pen_Ellipse, 54 * iCel + iOffsx + 1, 10 * iCel + iOffsy, iMESSAGENO, iHITSUGI)
            Case "Ｃ"
                e.Graphics.DrawEllipse(Pen_Ellipse, 57 * iCel + iOffsx + iBer, 10 * iCel + iOffsy, iMESSAGENO, iHITSUGI)
            Case "Ｄ"
                e.Graphics.DrawEllipse(Pen_Ellipse, 61 * iCel + iOffsx, 10 * iCel + iOffsy, iMESSAGENO, iHITSUGI)
            Case "Ｅ"
                e.Graphics.DrawEllipse(Pen_Ellipse, 64 * iCel + iOffsx + 2, 10 * iCel + iOffsy, iMESSAGENO, iHITSUGI)
            Case "Ｆ"
                e.Graphics.DrawEllipse(Pen_Ellipse, 67 * iCel + iOffsx + iBer, 10 * iCel + iOffsy, iMESSAGENO, iHITSUGI)
            Case "その他"
                e.Graphics.DrawEllipse(Pen_Ellipse, 71 * iCel + iOffsx, 10 * iCel + iOffsy, iMIYESSAGEM, iHITSUGI)
            Case Else
                e.Graphics.DrawString(U.葬儀組合３, iMSgFont8Oje, Brushes.Black, 51 * iCel + iOffsx, 10 * iCel + iOffsy)
                bDatFLGS2 = True
        End Select

        '**************** 火葬報告追加******H25060
        If CheckBox14.Checked = True Then
            e.Graphics.DrawString(U.火葬日時, iMSgFont8Oje, Brushes.Black, 91 * iCel + iOffsx + iBer, 7 * iCel + iOffsy)
        End If
        If U.火葬報告 = True Then
            e.Graphics.DrawString("済", iMSgFont8Oje, Brushes.Black, 106 * iCel + iOffsx + iBer, 7 * iCel + iOffsy)
            e.Graphics.DrawEllipse(Pen_Ellipse, 106 * iCel + iOffsx + iBer, 7 * iCel + iOffsy, iMESSAGENO, iHITSUGI)
        End If

        '**************** 位牌と写真
        Select Case U.位牌
            ' "有り" and "無し" ring 有 or 無 in the row-10 label. Other values print nothing and leave
            ' the label unchanged.
            Case "有り"
                e.Graphics.DrawEllipse(Pen_Ellipse, 90 * iCel + iOffsx, 10 * iCel + iOffsy, iMESSAGENO, iHITSUGI)
            Case "無し"
                e.Graphics.DrawEllipse(Pen_Ellipse, 94 * iCel + iOffsx - 1, 10 * iCel + iOffsy, iMESSAGENO, iHITSUGI)
        End Select
        Select Case U.写真
            Case "有り"
                e.Graphics.DrawEllipse(Pen_Ellipse, 103 * iCel + iOffsx, 10 * iCel + iOffsy, iMESSAGENO, iHITSUGI)
            Case "無し"
                e.Graphics.DrawEllipse(Pen_Ellipse, 107 * iCel + iOffsx, 10 * iCel + iOffsy, iMESSAGENO, iHITSUGI)
        End Select

        ' The お通夜 date depends only on お通夜確認. The amount, the ring and 利用日数 depend only on
        ' RadioButton3 or RadioButton4. The label row is printed in every case.
        If U.お通夜確認 = True Then e.Graphics.DrawString(U.お通夜日時, iMSgFont8Oje, Brushes.Black, 99 * iCel + iOffsx, 14 * iCel + iOffsy)
        If RadioButton3.Checked = True Or RadioButton4.Checked = True Then
            e.Graphics.DrawString(Format(Val(U.お通夜金額), "#,##0"), iMSgFontOje, Brushes.Black, 95 * iCel + iOffsx, 14 * iCel + iOffsy - iBer, STR_R)

            Select Case U.お通夜
                Case "無"
                    e.Graphics.DrawEllipse(Pen_Ellipse, 51 * iCel + iOffsx, 14 * iCel + iOffsy, iMESSAGENO, iHITSUGI)
                Case "有"
                    e.Graphics.DrawEllipse(Pen_Ellipse, 56 * iCel + iOffsx, 14 * iCel + iOffsy, iMESSAGENO, iHITSUGI)
            End Select
            e.Graphics.DrawString(U.利用日数, iMSgFont8Oje, Brushes.Black, 64 * iCel + iOffsx, 14 * iCel + iOffsy)
        End If

        ''------------------------------------------------------------------------------------------個体
        If U.ご遺体確認 = True Then e.Graphics.DrawString(U.ご遺体日時, iMSgFont8Oje, Brushes.Black, 99 * iCel + iOffsx, 17 * iCel + iOffsy)
        ' This amount prints on every page, so an empty or zero value shows "0"; the date needs
        ' ご遺体確認.
        e.Graphics.DrawString(Format(Val(U.ご遺体金額), "#,##0"), iMSgFontOje, Brushes.Black, 95 * iCel + iOffsx, 17 * iCel + iOffsy - iBer, STR_R)

        ' Any other value prints as text at x = 510 and sets bDatFLGS3, which keeps the label row
        ' from printing over it.
        Select Case U.ご遺体
            Case "持ち込み"
                e.Graphics.DrawEllipse(Pen_Ellipse, 51 * iCel + iOffsx + 2, 17 * iCel + iOffsy, iMESSAGEM, iHITSUGI)

            Case "お迎え"
                e.Graphics.DrawEllipse(Pen_Ellipse, 59 * iCel + iOffsx - iBer, 17 * iCel + iOffsy, iMIYESSAGEM, iHITSUGI)

            Case "移動火葬車"
                e.Graphics.DrawEllipse(Pen_Ellipse, 65 * iCel + iOffsx - iBer, 17 * iCel + iOffsy, iMESSAGEM, iHITSUGI)
            Case Else
                e.Graphics.DrawString(U.ご遺体, iMSgFont8Oje, Brushes.Black, 51 * iCel + iOffsx - iBer, 17 * iCel + iOffsy)
                bDatFLGS3 = True
        End Select
        ''------------------------------------------------------------------------------------------葬儀
        If U.ご葬儀確認 = True Then e.Graphics.DrawString(U.ご葬儀日時, iMSgFont8Oje, Brushes.Black, 99 * iCel + iOffsx, 20 * iCel + iOffsy)
        e.Graphics.DrawString(Format(Val(U.ご葬儀金額), "#,##0"), iMSgFontOje, Brushes.Black, 95 * iCel + iOffsx, 20 * iCel + iOffsy - iBer, STR_R)

        ' The label row offers three words, but only 自宅 and 移動火葬車 have cases. 会館, or any other
        ' value, prints as text and bDatFLGS4 drops the label row.
        Select Case U.ご葬儀
            Case "自宅"
                e.Graphics.DrawEllipse(Pen_Ellipse, 56 * iCel + iOffsx + 2, 20 * iCel + iOffsy, iMIYESSAGEM, iHITSUGI)
            Case "移動火葬車"
                e.Graphics.DrawEllipse(Pen_Ellipse, 63 * iCel + iOffsx - iBer, 20 * iCel + iOffsy, iMESSAGEM, iHITSUGI)
            Case Else
                e.Graphics.DrawString(U.ご葬儀, iMSgFont8Oje, Brushes.Black, 51 * iCel + iOffsx - iBer, 20 * iCel + iOffsy)
                bDatFLGS4 = True
        End Select
        ''------------------------------------------------------------------------------------------火葬
        If U.ご火葬確認 = True Then e.Graphics.DrawString(U.ご火葬日時, iMSgFont8Oje, Brushes.Black, 99 * iCel + iOffsx, 23 * iCel + iOffsy)
        e.Graphics.DrawString(Format(Val(U.ご火葬金額), "#,##0"), iMSgFontOje, Brushes.Black, 95 * iCel + iOffsx, 23 * iCel + iOffsy - iBer, STR_R)

        ' The three rings sit over the three words of the row-23 label. Other values print as text
        ' and set bDatFLGS5.
        Select Case U.ご火葬
            Case "合同火葬"
                e.Graphics.DrawEllipse(Pen_Ellipse, 51 * iCel + iOffsx, 23 * iCel + iOffsy, iMESSAGEM, iHITSUGI)

            Case "一任個別"
                e.Graphics.DrawEllipse(Pen_Ellipse, 59 * iCel + iOffsx, 23 * iCel + iOffsy, iMESSAGEM, iHITSUGI)
            Case "立会個別"
                e.Graphics.DrawEllipse(Pen_Ellipse, 67 * iCel + iOffsx - iBer, 23 * iCel + iOffsy, iMESSAGEM, iHITSUGI)
            Case Else
                e.Graphics.DrawString(U.ご火葬, iMSgFont8Oje, Brushes.Black, 51 * iCel + iOffsx - iBer, 23 * iCel + iOffsy)
                bDatFLGS5 = True
        End Select

        ''------------------------------------------------------------------------------------------ひつぎ
        Select Case U.お棺
            Case "２０"
                e.Graphics.DrawEllipse(Pen_Ellipse, 51 * iCel + iOffsx, 26 * iCel + iOffsy, iMESSAGENO, iHITSUGI)
            Case "３０"
                e.Graphics.DrawEllipse(Pen_Ellipse, 54 * iCel + iOffsx, 26 * iCel + iOffsy, iMESSAGENO, iHITSUGI)
            Case "４０"
                e.Graphics.DrawEllipse(Pen_Ellipse, 57 * iCel + iOffsx, 26 * iCel + iOffsy, iMESSAGENO, iHITSUGI)
            Case "５０"
                e.Graphics.DrawEllipse(Pen_Ellipse, 60 * iCel + iOffsx, 26 * iCel + iOffsy, iMESSAGENO, iHITSUGI)
            Case "６０"
                e.Graphics.DrawEllipse(Pen_Ellipse, 63 * iCel + iOffsx, 26 * iCel + iOffsy, iMESSAGENO, iHITSUGI)
            Case "７０"
                e.Graphics.DrawEllipse(Pen_Ellipse, 66 * iCel + iOffsx, 26 * iCel + iOffsy, iMESSAGENO, iHITSUGI)
            Case "９０"
                e.Graphics.DrawEllipse(Pen_Ellipse, 69 * iCel + iOffsx, 26 * iCel + iOffsy, iMESSAGENO, iHITSUGI)
            Case "１２０"
                e.Graphics.DrawEllipse(Pen_Ellipse, 72 * iCel + iOffsx + iBer, 26 * iCel + iOffsy, iMESSAGENO, iHITSUGI)
            Case Else
                e.Graphics.DrawString(U.お棺, iMSgFont8Oje, Brushes.Black, 51 * iCel + iOffsx - iBer, 26 * iCel + iOffsy)
                bDatFLGT1 = True
        End Select
        e.Graphics.DrawString(Format(Val(U.お棺金額), "#,##0"), iMSgFontOje, Brushes.Black, 95 * iCel + iOffsx, 26 * iCel + iOffsy - iBer, STR_R)

        ''------------------------------------------------------------------------------------------骨上
        If U.お骨上確認 = True Then e.Graphics.DrawString(U.お骨上日時, iMSgFont8Oje, Brushes.Black, 99 * iCel + iOffsx, 29 * iCel + iOffsy)
        e.Graphics.DrawString(Format(Val(U.お骨上金額), "#,##0"), iMSgFontOje, Brushes.Black, 95 * iCel + iOffsx, 29 * iCel + iOffsy - iBer, STR_R)

        ' 全骨 writes お骨上２ into its parentheses; 分骨 writes お骨上２ and お骨上３ into its two.
        Select Case U.お骨上
            Case "全骨"
                e.Graphics.DrawEllipse(Pen_Ellipse, 51 * iCel + iOffsx, 29 * iCel + iOffsy, iMIYESSAGEM, iHITSUGI)
                e.Graphics.DrawString(U.お骨上２, iMSgFont8Oje, Brushes.Black, 56 * iCel + iOffsx, 29 * iCel + iOffsy)
            Case "分骨"
                e.Graphics.DrawEllipse(Pen_Ellipse, 63 * iCel + iOffsx - iBer, 29 * iCel + iOffsy, iMIYESSAGEM, iHITSUGI)
                e.Graphics.DrawString(U.お骨上２, iMSgFont8Oje, Brushes.Black, 67 * iCel + iOffsx, 29 * iCel + iOffsy)
                e.Graphics.DrawString(U.お骨上３, iMSgFont8Oje, Brushes.Black, 72 * iCel + iOffsx, 29 * iCel + iOffsy)
            Case Else
                e.Graphics.DrawString(U.お骨上, iMSgFont8Oje, Brushes.Black, 51 * iCel + iOffsx - iBer, 29 * iCel + iOffsy)
                bDatFLGS6 = True
        End Select

        '---------ご返骨-------------------------------------------------------------------
        If U.ご返骨確認 = True Then e.Graphics.DrawString(U.ご返骨日時, iMSgFont8Oje, Brushes.Black, 99 * iCel + iOffsx, 32 * iCel + iOffsy)
        e.Graphics.DrawString(Format(Val(U.ご返骨金額), "#,##0"), iMSgFontOje, Brushes.Black, 95 * iCel + iOffsx, 32 * iCel + iOffsy - iBer, STR_R)


        ' The four rings sit over the four words of the row-32 label. Other values print as text
        ' and bDatFLGE drops the label row.
        Select Case U.ご返骨
            Case "持ち帰り"
                e.Graphics.DrawEllipse(Pen_Ellipse, 51 * iCel + iOffsx, 32 * iCel + iOffsy, iMIYESSAGEM, iHITSUGI)
            Case "お届け"
                e.Graphics.DrawEllipse(Pen_Ellipse, 58 * iCel + iOffsx, 32 * iCel + iOffsy, iMIYESSAGEM, iHITSUGI)
            Case "お預かり"
                e.Graphics.DrawEllipse(Pen_Ellipse, 65 * iCel + iOffsx, 32 * iCel + iOffsy, iMIYESSAGEM, iHITSUGI)
            Case "納骨"
                e.Graphics.DrawEllipse(Pen_Ellipse, 72 * iCel + iOffsx - iBer, 32 * iCel + iOffsy, iMIYESSAGEM, iHITSUGI)
            Case Else
                e.Graphics.DrawString(U.ご返骨, iMSgFont8Oje, Brushes.Black, 51 * iCel + iOffsx - iBer, 32 * iCel + iOffsy)
                bDatFLGE = True
        End Select

        ' 納骨棚 rings row 35 and 永代供養 rings row 38. Any other value prints at row 38 and sets
        ' bDatFLGS, which both drops the 永代供養 label row and blocks the 永代供養 details below. The
        ' row-35 label prints in every case.
        Select Case U.納骨棚
            Case "納骨棚"
                e.Graphics.DrawEllipse(Pen_Ellipse, 51 * iCel + iOffsx, 35 * iCel + iOffsy, iMESSAGEM, iHITSUGI)
            Case "永代供養"
                e.Graphics.DrawEllipse(Pen_Ellipse, 51 * iCel + iOffsx, 38 * iCel + iOffsy, iMESSAGEM, iHITSUGI)
            Case Else
                e.Graphics.DrawString(U.納骨棚, iMSgFont8Oje, Brushes.Black, 51 * iCel + iOffsx, 38 * iCel + iOffsy)
                bDatFLGS = True
        End Select

        ' The start date begins at the rule at x = 965, and the year count goes into the "～ (
        ' )ヶ年" gap. The amount is right-aligned on the same x and sits 5 units higher.
        If U.納骨確認 = True Then

            e.Graphics.DrawString(U.納骨期間開始, iMSgFont8Oje, Brushes.Black, 95 * iCel + iOffsx, 35 * iCel + iOffsy)
            e.Graphics.DrawString(U.納骨期間年数, iMSgFont8Oje, Brushes.Black, 106 * iCel + iOffsx, 35 * iCel + iOffsy)
            e.Graphics.DrawString(Format(Val(U.納骨金額), "#,##0"), iMSgFontOje, Brushes.Black, 95 * iCel + iOffsx, 35 * iCel + iOffsy - iBer, STR_R)
            Select Case U.納骨OP
                Case "半枠"
                    e.Graphics.DrawEllipse(Pen_Ellipse, 61 * iCel + iOffsx, 35 * iCel + iOffsy, iMIYESSAGEM, iHITSUGI)
                Case "全枠"
                    e.Graphics.DrawEllipse(Pen_Ellipse, 68 * iCel + iOffsx, 35 * iCel + iOffsy, iMIYESSAGEM, iHITSUGI)
            End Select
        End If
        ' All three conditions must hold. The date prints at x = 1005, left of the "納骨" caption at
        ' 1090.
        If U.永代供養確認 = True And bDatFLGS = False And U.納骨棚 = "永代供養" Then
            e.Graphics.DrawString(U.納骨日, iMSgFont8Oje, Brushes.Black, 99 * iCel + iOffsx, 38 * iCel + iOffsy)
            e.Graphics.DrawString(Format(Val(U.永代供養金額), "#,##0"), iMSgFontOje, Brushes.Black, 95 * iCel + iOffsx, 38 * iCel + iOffsy - iBer, STR_R)
            Select Case U.永代供養OP
                Case "即日"
                    e.Graphics.DrawEllipse(Pen_Ellipse, 61 * iCel + iOffsx, 38 * iCel + iOffsy, iMIYESSAGEM, iHITSUGI)
                Case "法要後"
                    e.Graphics.DrawEllipse(Pen_Ellipse, 68 * iCel + iOffsx, 38 * iCel + iOffsy, iMIYESSAGEM, iHITSUGI)
            End Select
        End If

        ' Rings go over the three words of the payment row. Any other value prints there as text
        ' and sets bDatFLGN.
        Select Case U.支払い方法
            Case "現金"
                e.Graphics.DrawEllipse(Pen_Ellipse, 46 * iCel + iOffsx, 60 * iCel + iOffsy + iBer, iMIYESSAGEM, iHITSUGI)
            Case "カード"
                e.Graphics.DrawEllipse(Pen_Ellipse, 51 * iCel + iOffsx, 60 * iCel + iOffsy + iBer, iMIYESSAGEM, iHITSUGI)
            Case "銀行振込"
                e.Graphics.DrawEllipse(Pen_Ellipse, 56 * iCel + iOffsx, 60 * iCel + iOffsy + iBer, iMESSAGEM, iHITSUGI)
            Case Else
                e.Graphics.DrawString(U.支払い方法, iMSgFont8Oje, Brushes.Black, 46 * iCel + iOffsx, 60 * iCel + iOffsy + iBer)
                bDatFLGN = True
        End Select

        ' The payment date is shown only when 入金担当 is non-empty, and it is drawn right of the
        ' "入金日" caption at x = 995.
        If U.入金担当 <> "" Then e.Graphics.DrawString(U.入金日時, iMSgFont8Oje, Brushes.Black, 102 * iCel + iOffsx, 72 * iCel + iOffsy + iBer)
        ' The value is clsZEBRA.Left(U.担当, 2). It is drawn at x = 358, the same x as the 担当 label
        ' above it, inside the box ruled later from 345 to 450.
        e.Graphics.DrawString(clsZEBRA.Left(U.担当, 2), iMSgFont8Oje, Brushes.Black, 34 * iCel + iOffsx + 3, 73 * iCel + iOffsy)


        ' From here on, the form's fixed text is drawn. Because it comes after the values, it
        ' paints on top wherever the two overlap.
        e.Graphics.DrawString("ご葬儀受付", iMSgFontOje, Brushes.Black, 15 * iCel + iOffsx, 3 * iCel + iOffsy)
        e.Graphics.DrawString("ご葬儀明細", iMSgFontOje, Brushes.Black, 46 * iCel + iOffsx, 3 * iCel + iOffsy)

        ' The shop name is right-aligned to end at x = 1125, the same right edge as the shelf code
        ' three rows lower.
        e.Graphics.DrawString(basZEBRA.PET.屋号, iMSgFontOje, Brushes.Black, 111 * iCel + iOffsx, 1 * iCel + iOffsy, STR_R)
        e.Graphics.DrawString("受付日", iMSgFont8Oje, Brushes.Black, 1 * iCel + iOffsx - iBer, 7 * iCel + iOffsy)
        e.Graphics.DrawString("No", iMSgFont8Oje, Brushes.Black, 29 * iCel + iOffsx, 6 * iCel + iOffsy)
        e.Graphics.DrawString("名", iMSgFont8Oje, Brushes.Black, 27 * iCel + iOffsx, 7 * iCel + iOffsy)

        e.Graphics.DrawString("フリガナ", iMSgFont8Oje, Brushes.Black, 1 * iCel + iOffsx - iBer, 9 * iCel + iOffsy + 2)
        e.Graphics.DrawString("ご遺族様", iMSgFont8Oje, Brushes.Black, 1 * iCel + iOffsx - iBer - 4, 11 * iCel + iOffsy)
        e.Graphics.DrawString("お名前", iMSgFont8Oje, Brushes.Black, 1 * iCel + iOffsx - iBer, 12 * iCel + iOffsy + 2)


        e.Graphics.DrawString("自宅", iMSgFont6Oje, Brushes.Black, 26 * iCel + iOffsx, 9 * iCel + iOffsy)
        e.Graphics.DrawString("携帯", iMSgFont6Oje, Brushes.Black, 26 * iCel + iOffsx, 11 * iCel + iOffsy + iBer)

        e.Graphics.DrawString("〒", iMSgFont8Oje, Brushes.Black, 5 * iCel + iOffsx, 14 * iCel + iOffsy + 2)
        e.Graphics.DrawString("ご住所", iMSgFont8Oje, Brushes.Black, 1 * iCel + iOffsx - iBer, 16 * iCel + iOffsy)

        e.Graphics.DrawString("種類", iMSgFont8Oje, Brushes.Black, 7 * iCel + iOffsx, 19 * iCel + iOffsy + 2)
        e.Graphics.DrawString("お名前", iMSgFont8Oje, Brushes.Black, 20 * iCel + iOffsx, 19 * iCel + iOffsy + 2)

        e.Graphics.DrawString("命日", iMSgFont6Oje, Brushes.Black, 29 * iCel + iOffsx, 20 * iCel + iOffsy)
        e.Graphics.DrawString("時間", iMSgFont6Oje, Brushes.Black, 29 * iCel + iOffsx, 22 * iCel + iOffsy + 3)

        e.Graphics.DrawString("体重", iMSgFont8Oje, Brushes.Black, 7 * iCel + iOffsx, 24 * iCel + iOffsy + 2)
        e.Graphics.DrawString("性  別", iMSgFont8Oje, Brushes.Black, 20 * iCel + iOffsx + 3, 24 * iCel + iOffsy + 2)
        e.Graphics.DrawString("享年", iMSgFont6Oje, Brushes.Black, 29 * iCel + iOffsx, 26 * iCel + iOffsy)
        e.Graphics.DrawString("歳", iMSgFont10Oje, Brushes.Black, 40 * iCel + iOffsx, 26 * iCel + iOffsy)
        e.Graphics.DrawString("Kg", iMSgFont10Oje, Brushes.Black, 13 * iCel + iOffsx, 27 * iCel + iOffsy)
        e.Graphics.DrawString("男の子  ・  女の子", iMSgFont10Oje, Brushes.Black, 16 * iCel + iOffsx, 27 * iCel + iOffsy - 2)

        e.Graphics.DrawString("死因", iMSgFont8Oje, Brushes.Black, 2 * iCel + iOffsx, 29 * iCel + iOffsy + 2)
        e.Graphics.DrawString("老衰     事故     病気（病名                                                                         ）", iMSgFont8Oje, Brushes.Black, 5 * iCel + iOffsx, 30 * iCel + iOffsy + iBer)

        e.Graphics.DrawString("その他", iMSgFont8Oje, Brushes.Black, 2 * iCel + iOffsx, 32 * iCel + iOffsy + 2)

        e.Graphics.DrawString("生前の好物 性格など", iMSgFont8Oje, Brushes.Black, 2 * iCel + iOffsx, 36 * iCel + iOffsy - 4)
        e.Graphics.DrawString("ご火葬の同意", iMSgFont8Oje, Brushes.Black, 1 * iCel + iOffsx, 41 * iCel + iOffsy + iBer)

        Msg = "  貴" & basZEBRA.PET.屋号 & "の火葬の方法に従いお任せすることに同意致します。尚、この度の火葬の依頼について、以後家族などから意義申し立てがあった場合は、すべて私が対処致します。"

        ' The text is cut into three lines that start at positions 1, 32 and 63. The third line's
        ' length is zure − 62, and zure is capped at 93. A 100-character message therefore gives a
        ' third length of 31, and its last 7 characters are not printed.
        zure = Len(Msg)
        If zure > 93 Then zure = 93


        e.Graphics.DrawString(clsZEBRA.Left(Msg, 31) & vbCrLf & clsZEBRA.Mid(Msg, 32, 31) & vbCrLf & clsZEBRA.Mid(Msg, 63, zure - 62), iMSgFont10Oje, Brushes.Black, 1 * iCel + iOffsx - iBer, 43 * iCel + iOffsy)
        e.Graphics.DrawString("ご署名", iMSgFont8Oje, Brushes.Black, 21 * iCel + iOffsx, 50 * iCel + iOffsy - iBer)
        ' The list starts at y = 545. The PictureBox2 marker positions above step 12 units per
        ' answer, which assumes the spacing of these 8-point lines.
        e.Graphics.DrawString("当館は何でお知りになりましたか？" & vbCrLf & _
        "    ①以前に利用した。" & vbCrLf & _
        "    ②タウンページで探して" & vbCrLf & _
        "    ③タウンページで探し、ホームページを見て" & vbCrLf & _
        "    ④インターネットで探して" & vbCrLf & _
        "    ⑤動物病院の紹介     病院名【                                                                              】" & vbCrLf & _
        "    ⑥知人の紹介     ご紹介者 お名前【                                                                      】" & vbCrLf & _
        "    ⑦看板を見て" & vbCrLf & _
        "    ⑧各種情報誌・雑誌     雑誌名【                                                                           】" & vbCrLf & _
        "    ⑨アニコム動物保険パンフレットを見て" & vbCrLf & _
        "    ⑩その他【                                                                                                       】" & vbCrLf, iMSgFont8Oje, Brushes.Black, 1 * iCel + iOffsx, 53 * iCel + iOffsy)


        e.Graphics.DrawString("※お預かりのお骨について連絡なき場合は四十九日後自動的に永代供養させて頂きます。", iMSgFont6Oje, Brushes.Black, 1 * iCel + iOffsx, 68 * iCel + iOffsy)
        e.Graphics.DrawString("写真原本の返却   ：   未        済" & vbCrLf & "アレンジ写真の郵送   ：   有        無" & vbCrLf & "セレモニー写真   （           枚）の郵送   ：   有        無" & vbCrLf & "メッセージ   ：", iMSgFont8Oje, Brushes.Black, 0 * iCel + iOffsx + 2, 70 * iCel + iOffsy + iBer)
        e.Graphics.DrawString("担当", iMSgFont8Oje, Brushes.Black, 34 * iCel + iOffsx + 3, 70 * iCel + iOffsy + 2)
        e.Graphics.DrawString("検印", iMSgFont8Oje, Brushes.Black, 40 * iCel + iOffsx, 70 * iCel + iOffsy + 2)

        e.Graphics.DrawString("ご葬儀" & vbCrLf & "組合せ", iMSgFont8Oje, Brushes.Black, 45 * iCel + iOffsx, 8 * iCel + iOffsy)
        ' This label row prints only when 葬儀組合 matched a case. Otherwise the text printed earlier
        ' stands alone at the same y.
        If bDatFLGS1 = False Then e.Graphics.DrawString("極小（      ）     小型（      ）        中型        大型        特大", iMSgFont8Oje, Brushes.Black, 51 * iCel + iOffsx, 7 * iCel + iOffsy)
        If bDatFLGS2 = False Then e.Graphics.DrawString("Ａ        Ｂ        Ｃ        Ｄ        Ｅ        Ｆ        その他", iMSgFont8Oje, Brushes.Black, 51 * iCel + iOffsx, 10 * iCel + iOffsy)
        e.Graphics.DrawString("火葬報告", iMSgFont8Oje, Brushes.Black, 86 * iCel + iOffsx, 7 * iCel + iOffsy)
        e.Graphics.DrawString("留", iMSgFont8Oje, Brushes.Black, 108 * iCel + iOffsx, 7 * iCel + iOffsy)
        e.Graphics.DrawString("位牌     有   ・   無     ／     写真    有   ・   無", iMSgFont8Oje, Brushes.Black, 86 * iCel + iOffsx, 10 * iCel + iOffsy)

        e.Graphics.DrawString("お通夜", iMSgFont8Oje, Brushes.Black, 45 * iCel + iOffsx, 14 * iCel + iOffsy)
        e.Graphics.DrawString("お届", iMSgFont8Oje, Brushes.Black, 95 * iCel + iOffsx, 14 * iCel + iOffsy)
        e.Graphics.DrawString("ご遺体", iMSgFont8Oje, Brushes.Black, 45 * iCel + iOffsx, 17 * iCel + iOffsy)
        e.Graphics.DrawString("ご葬儀", iMSgFont8Oje, Brushes.Black, 45 * iCel + iOffsx, 20 * iCel + iOffsy)
        e.Graphics.DrawString("ご火葬", iMSgFont8Oje, Brushes.Black, 45 * iCel + iOffsx, 23 * iCel + iOffsy)
        e.Graphics.DrawString("お棺", iMSgFont8Oje, Brushes.Black, 45 * iCel + iOffsx, 26 * iCel + iOffsy)
        e.Graphics.DrawString("お骨上", iMSgFont8Oje, Brushes.Black, 45 * iCel + iOffsx, 29 * iCel + iOffsy)
        e.Graphics.DrawString("ご返骨", iMSgFont8Oje, Brushes.Black, 45 * iCel + iOffsx, 32 * iCel + iOffsy)
        e.Graphics.DrawString(" 納 骨" & vbCrLf & "ご供養", iMSgFont8Oje, Brushes.Black, 45 * iCel + iOffsx, 36 * iCel + iOffsy - 3)
        ' This row prints on every page, even when RadioButton3 and RadioButton4 are both clear
        ' and no ring or day count is drawn into it.
        e.Graphics.DrawString("無     ・     有   ：   利用（             ）日", iMSgFont8Oje, Brushes.Black, 51 * iCel + iOffsx, 14 * iCel + iOffsy)

        If bDatFLGS3 = False Then e.Graphics.DrawString("お持込み          お迎え         移動火葬車", iMSgFont8Oje, Brushes.Black, 51 * iCel + iOffsx, 17 * iCel + iOffsy)
        If bDatFLGS4 = False Then e.Graphics.DrawString("会館         自宅          移動火葬車", iMSgFont8Oje, Brushes.Black, 51 * iCel + iOffsx, 20 * iCel + iOffsy)
        If bDatFLGS5 = False Then e.Graphics.DrawString("合同火葬         一任個別         立会個別", iMSgFont8Oje, Brushes.Black, 51 * iCel + iOffsx, 23 * iCel + iOffsy)
        If bDatFLGT1 = False Then e.Graphics.DrawString("20      30      40      50      60      70      90      120", iMSgFont8Oje, Brushes.Black, 51 * iCel + iOffsx, 26 * iCel + iOffsy)
        If bDatFLGS6 = False Then e.Graphics.DrawString("全骨（           ）寸           分骨（           ）（           ）寸", iMSgFont8Oje, Brushes.Black, 51 * iCel + iOffsx, 29 * iCel + iOffsy)
        If bDatFLGE = False Then e.Graphics.DrawString("持帰り（    ）   お届け（    ）   お預かり（    ）   納骨（    ）", iMSgFont8Oje, Brushes.Black, 51 * iCel + iOffsx, 32 * iCel + iOffsy)
        e.Graphics.DrawString("納骨棚     ：             半枠               全枠", iMSgFont8Oje, Brushes.Black, 51 * iCel + iOffsx, 35 * iCel + iOffsy)
        ' The row-35 納骨棚 label above has no flag, but this row drops out whenever 納骨棚 was printed
        ' as text.
        If bDatFLGS = False Then e.Graphics.DrawString("永代供養 ：             即日               法要後", iMSgFont8Oje, Brushes.Black, 51 * iCel + iOffsx, 38 * iCel + iOffsy)

        e.Graphics.DrawString("～ (      )ヶ年", iMSgFont8Oje, Brushes.Black, 104 * iCel + iOffsx - iBer, 35 * iCel + iOffsy)
        e.Graphics.DrawString("納骨", iMSgFont8Oje, Brushes.Black, 108 * iCel + iOffsx - iBer, 38 * iCel + iOffsy)

        e.Graphics.DrawString("【お支払い方法】", iMSgFont8Oje, Brushes.Black, 45 * iCel + iOffsx, 59 * iCel + iOffsy + 2)
        If bDatFLGN = False Then e.Graphics.DrawString("現金        カード        銀行振込", iMSgFont8Oje, Brushes.Black, 46 * iCel + iOffsx, 60 * iCel + iOffsy + iBer)
        ' The bank name is on the first line; the account follows on the second, with a blank date
        ' range after it.
        e.Graphics.DrawString(basZEBRA.PET.銀行 & vbCrLf & basZEBRA.PET.口座 & "（        ／        ）迄", iMSgFont10Oje, Brushes.Black, 46 * iCel + iOffsx, 61 * iCel + iOffsy + iBer + iBer)

        e.Graphics.DrawString("小計", iMSgFont10Oje, Brushes.Black, 79 * iCel + iOffsx, 60 * iCel + iOffsy)
        e.Graphics.DrawString("消費税", iMSgFont10Oje, Brushes.Black, 77 * iCel + iOffsx + 3, 63 * iCel + iOffsy)

        e.Graphics.DrawString("合計", iMSgFont10Oje, Brushes.Black, 79 * iCel + iOffsx, 66 * iCel + iOffsy)
        e.Graphics.DrawString("領収金額", iMSgFont10Oje, Brushes.Black, 76 * iCel + iOffsx, 69 * iCel + iOffsy + iBer)
        e.Graphics.DrawString("残金額", iMSgFont10Oje, Brushes.Black, 77 * iCel + iOffsx + 3, 72 * iCel + iOffsy + iBer)
        e.Graphics.DrawString("入金日                     印", iMSgFont8Oje, Brushes.Black, 98 * iCel + iOffsx, 72 * iCel + iOffsy + iBer)

        e.Graphics.DrawString("本四十九日", iMSgFont10Oje, Brushes.Black, 44 * iCel + iOffsx, 66 * iCel + iOffsy)
        e.Graphics.DrawString("※法要案内   不要（理由：                                                                                                                                                                          ）", iMSgFont8Oje, Brushes.Black, 44 * iCel + iOffsx, 75 * iCel + iOffsy)
        e.Graphics.DrawString("四十九日合同法要", iMSgFont10Oje, Brushes.Black, 44 * iCel + iOffsx, 70 * iCel + iOffsy - 2)

        ' These three use STR, so each is written downward as a column centred on its point.
        e.Graphics.DrawString("お電話", iMSgFont8Oje, Brushes.Black, 24 * iCel + iOffsx + 3, 11 * iCel + iOffsy + iBer, STR)
        e.Graphics.DrawString("お 子 様", iMSgFont8Oje, Brushes.Black, 1 * iCel + iOffsx, 29 * iCel + iOffsy + iBer, STR)
        e.Graphics.DrawString("オプション", iMSgFont8Oje, Brushes.Black, 47 * iCel + iOffsx, 49 * iCel + iOffsy + iBer, STR)

        ' zure is reused here as a frame coordinate, after the consent text is done with it.
        ' DrawRectangle takes a width and height, and each one adds an offset so the far edge
        ' lands on a cell line. 外枠W = 435 from x = 15 ends at 450 = L, and a height of 335 from y =
        ' 75 ends at 410, where the column-2 line stops. 外枠W, zure, zure2 and L use iOffsx, so
        ' changing only iOffsy would break that match.
        Xx = 0 * iCel + iOffsx
        外枠W = 42 * iCel + iOffsx
        zure = 29 * iCel + iOffsx
        zure2 = 2 * iCel + iOffsx
        L = 43 * iCel + iOffsx + iBer

        '外枠
        Pen_Ellipse.LineJoin = System.Drawing.Drawing2D.LineJoin.Miter
        e.Graphics.DrawRectangle(Pen_Rectangle1, Xx, 6 * iCel + iOffsy, 外枠W, 32 * iCel + iOffsy)
        ' The No box runs from x = 305 with a width of 145 to end at 450 = L. Its height of 30
        ' ends at y = 105, row 9, where the thick rule below stops at the same x = 305.
        e.Graphics.DrawRectangle(Pen_Rectangle2, zure, 6 * iCel + iOffsy, 13 * iCel + iOffsx, 2 * iCel + iOffsy - iBer)

        ' This vertical at x = 65 separates the left-hand captions from the values, from row 6
        ' down to the pet section at row 19.
        e.Graphics.DrawLine(Pen_Ellipse, 5 * iCel + iOffsx, 6 * iCel + iOffsy, 5 * iCel + iOffsx, 19 * iCel + iOffsy)

        e.Graphics.DrawLine(Pen_Ellipse, 23 * iCel + iOffsx, 9 * iCel + iOffsy, 23 * iCel + iOffsx, 14 * iCel + iOffsy)
        e.Graphics.DrawLine(Pen_Ellipse, 26 * iCel + iOffsx, 9 * iCel + iOffsy, 26 * iCel + iOffsx, 14 * iCel + iOffsy)

        e.Graphics.DrawLine(Pen_Ellipse, 2 * iCel + iOffsx, 19 * iCel + iOffsy, 2 * iCel + iOffsx, 39 * iCel + iOffsy + iBer)
        e.Graphics.DrawLine(Pen_Ellipse, 15 * iCel + iOffsx, 19 * iCel + iOffsy, 15 * iCel + iOffsx, 29 * iCel + iOffsy)
        e.Graphics.DrawLine(Pen_Ellipse, 29 * iCel + iOffsx, 19 * iCel + iOffsy, 29 * iCel + iOffsx, 29 * iCel + iOffsy)
        e.Graphics.DrawLine(Pen_Ellipse, 31 * iCel + iOffsx, 19 * iCel + iOffsy, 31 * iCel + iOffsx, 29 * iCel + iOffsy)
        e.Graphics.DrawLine(Pen_Ellipse, 38 * iCel + iOffsx + iBer, 70 * iCel + iOffsy, 38 * iCel + iOffsx + iBer, 76 * iCel + iOffsy)
        '一段目の線を作成
        e.Graphics.DrawLine(Pen_Rectangle1, Xx, 9 * iCel + iOffsy, zure, 9 * iCel + iOffsy)
        e.Graphics.DrawLine(Pen_Ellipse, Xx, 10 * iCel + iOffsy + iBer, 23 * iCel + iOffsx, 10 * iCel + iOffsy + iBer)
        e.Graphics.DrawLine(Pen_Ellipse, 26 * iCel + iOffsx, 11 * iCel + iOffsy + iBer, L, 11 * iCel + iOffsy + iBer)

        e.Graphics.DrawLine(Pen_Ellipse, Xx, 14 * iCel + iOffsy, L, 14 * iCel + iOffsy)
        ' The dashed rule at y = 170 runs from x = 165 to L, between the two address lines.
        e.Graphics.DrawLine(Line, 15 * iCel + iOffsx, 15 * iCel + iOffsy + iBer, L, 15 * iCel + iOffsy + iBer)
        e.Graphics.DrawLine(Pen_Rectangle1, Xx, 19 * iCel + iOffsy, L, 19 * iCel + iOffsy)

        e.Graphics.DrawLine(Pen_Ellipse, zure2, 20 * iCel + iOffsy + iBer, zure, 20 * iCel + iOffsy + iBer)
        e.Graphics.DrawLine(Pen_Ellipse, zure, 21 * iCel + iOffsy + iBer, L, 21 * iCel + iOffsy + iBer)


        e.Graphics.DrawLine(Pen_Ellipse, zure2, 24 * iCel + iOffsy, L, 24 * iCel + iOffsy)

        e.Graphics.DrawLine(Pen_Ellipse, zure2, 25 * iCel + iOffsy + iBer, zure, 25 * iCel + iOffsy + iBer)

        e.Graphics.DrawLine(Pen_Ellipse, zure2, 29 * iCel + iOffsy, L, 29 * iCel + iOffsy)
        e.Graphics.DrawLine(Pen_Ellipse, zure2, 32 * iCel + iOffsy, L, 32 * iCel + iOffsy)
        e.Graphics.DrawLine(Pen_Ellipse, zure2, 35 * iCel + iOffsy + iBer, L, 35 * iCel + iOffsy + iBer)

        ' The Round join is set only after the No box was drawn, so of the two rectangles this pen
        ' draws, only the consent box gets rounded corners.
        Pen_Rectangle2.LineJoin = System.Drawing.Drawing2D.LineJoin.Round
        ' The consent box spans y = 425 to 535, the top of the questionnaire box, and x = 15 to
        ' 450. The signature rule below sits 5 units above its bottom.
        e.Graphics.DrawRectangle(Pen_Rectangle2, Xx, 41 * iCel + iOffsy, 42 * iCel + iOffsx, 10 * iCel + iOffsy - iBer)
        e.Graphics.DrawLine(Pen_Ellipse, 1 * iCel + iOffsx, 43 * iCel + iOffsy - 2, 8 * iCel + iOffsx, 43 * iCel + iOffsy - 2)

        e.Graphics.DrawLine(Pen_Rectangle1, 21 * iCel + iOffsx, 52 * iCel + iOffsy - iBer, 43 * iCel + iOffsx, 52 * iCel + iOffsy - iBer)

        Pen_Ellipse.LineJoin = System.Drawing.Drawing2D.LineJoin.Miter
        ' The questionnaire box runs from y = 535 with a height of 175, ending at 710.
        e.Graphics.DrawRectangle(Pen_Ellipse, Xx, 52 * iCel + iOffsy, 42 * iCel + iOffsx, 16 * iCel + iOffsy)

        ' The photo and mailing block spans x = 15 to 310 and y = 715 to 775. The staff box beside
        ' it spans 345 to 450, with a header rule at 735, and the vertical at 400 splits 担当 from
        ' 検印.
        e.Graphics.DrawRectangle(Pen_Ellipse, Xx, 70 * iCel + iOffsy, 28 * iCel + iOffsx, 5 * iCel + iOffsy - iBer)

        e.Graphics.DrawRectangle(Pen_Ellipse, 33 * iCel + iOffsx, 70 * iCel + iOffsy, 9 * iCel + iOffsx, 5 * iCel + iOffsy - iBer)
        e.Graphics.DrawLine(Pen_Ellipse, 33 * iCel + iOffsx, 71 * iCel + iOffsy + iBer, 43 * iCel + iOffsx + iBer, 71 * iCel + iOffsy + iBer)

        Dim X2 As Integer = 44 * iCel + iOffsx
        Dim 右枠W As Integer = 65 * iCel + iOffsx
        Dim X4 As Integer = 72 * iCel + iOffsx
        Dim 組XX As Integer = 22 * iCel + iOffsx - iBer
        Dim 組YY As Integer = 2 * iCel + iOffsy - iBer

        Dim 組XXX As Integer = 50 * iCel + iOffsx
        Dim 右端X As Integer = 110 * iCel + iOffsx + iBer

        ' Columns 50 (x = 515) and 85 (x = 865) divide the two header rows; a gap is left between
        ' grid 12 and 13, where the header and body boxes meet.
        e.Graphics.DrawLine(Pen_Ellipse, 50 * iCel + iOffsx, 6 * iCel + iOffsy, 50 * iCel + iOffsx, 12 * iCel + iOffsy)
        e.Graphics.DrawLine(Pen_Ellipse, 85 * iCel + iOffsx, 6 * iCel + iOffsy, 85 * iCel + iOffsx, 12 * iCel + iOffsy)
        e.Graphics.DrawLine(Pen_Ellipse, 50 * iCel + iOffsx, 13 * iCel + iOffsy, 50 * iCel + iOffsx, 40 * iCel + iOffsy)
        e.Graphics.DrawLine(Pen_Ellipse, 50 * iCel + iOffsx, 41 * iCel + iOffsy, 50 * iCel + iOffsx, 59 * iCel + iOffsy)

        e.Graphics.DrawLine(Pen_Ellipse, 83 * iCel + iOffsx, 13 * iCel + iOffsy, 83 * iCel + iOffsx, 40 * iCel + iOffsy)
        e.Graphics.DrawLine(Pen_Ellipse, 83 * iCel + iOffsx, 41 * iCel + iOffsy, 83 * iCel + iOffsx, 59 * iCel + iOffsy)

        e.Graphics.DrawLine(Pen_Ellipse, 85 * iCel + iOffsx, 13 * iCel + iOffsy, 85 * iCel + iOffsx, 40 * iCel + iOffsy)
        ' Column 85 continues down to y = 760, so it also divides the total labels from their
        ' amounts in the boxes at x = 735 to 965.
        e.Graphics.DrawLine(Pen_Ellipse, 85 * iCel + iOffsx, 41 * iCel + iOffsy, 85 * iCel + iOffsx, 74 * iCel + iOffsy + iBer)

        e.Graphics.DrawLine(Pen_Ellipse, 95 * iCel + iOffsx, 13 * iCel + iOffsy, 95 * iCel + iOffsx, 40 * iCel + iOffsy)
        ' This short vertical at x = 990 separates the お届 caption from the お通夜 date.
        e.Graphics.DrawLine(Pen_Ellipse, 97 * iCel + iOffsx + iBer, 13 * iCel + iOffsy, 97 * iCel + iOffsx + iBer, 16 * iCel + iOffsy)

        e.Graphics.DrawLine(Pen_Ellipse, 95 * iCel + iOffsx, 41 * iCel + iOffsy, 95 * iCel + iOffsx, 59 * iCel + iOffsy)

        ' 右枠W is a width: from X2 = 455 it reaches 1120 = 右端X, the right end of the row lines.
        ' The height of 60 ends at row 12 (135), where the vertical dividers above stop.
        e.Graphics.DrawRectangle(Pen_Rectangle1, X2, 6 * iCel + iOffsy, 右枠W, 4 * iCel + iOffsy + iBer)

        e.Graphics.DrawLine(Pen_Ellipse, 組XXX, 9 * iCel + iOffsy, 右端X, 9 * iCel + iOffsy)

        ' The body box spans y = 145 to 415. Its height of 270 brings it to the row-40 end of the
        ' verticals above.
        e.Graphics.DrawRectangle(Pen_Rectangle1, X2, 13 * iCel + iOffsy, 右枠W, 25 * iCel + iOffsy + iBer)

        ' Seven rules at rows 16 to 34, three apart, separate item rows that start at 14, 17 and
        ' so on. Rows 35 and 38 share one block, split only from x = 515 by the row-37 rule.
        For LP = 16 To 34 Step 3
            e.Graphics.DrawLine(Pen_Ellipse, X2, LP * iCel + iOffsy, 右端X, LP * iCel + iOffsy)
        Next
        e.Graphics.DrawLine(Pen_Ellipse, 組XXX, 37 * iCel + iOffsy, 右端X, 37 * iCel + iOffsy)

        'オプション
        e.Graphics.DrawRectangle(Pen_Rectangle1, X2, 41 * iCel + iOffsy, 右枠W, 17 * iCel + iOffsy - iBer)
        For LP = 44 To 56 Step 3
            e.Graphics.DrawLine(Pen_Ellipse, 組XXX, LP * iCel + iOffsy, 右端X, LP * iCel + iOffsy)
        Next
        ' Each total box is 230 wide from x = 735, so its right edge meets the amount column at
        ' 965. The boxes alternate between the thick and thin pens.
        e.Graphics.DrawRectangle(Pen_Rectangle1, X4, 59 * iCel + iOffsy, 組XX, 組YY)
        e.Graphics.DrawRectangle(Pen_Ellipse, X4, 62 * iCel + iOffsy, 組XX, 組YY)
        e.Graphics.DrawRectangle(Pen_Rectangle1, X4, 65 * iCel + iOffsy, 組XX, 組YY)
        ' This inner rectangle is inset by 2 on every side, giving the 合計 box a double border.
        e.Graphics.DrawRectangle(Pen_Ellipse, X4 + 2, 65 * iCel + iOffsy + 2, 組XX - 4, 組YY - 4)

        e.Graphics.DrawRectangle(Pen_Rectangle1, X4, 68 * iCel + iOffsy + iBer, 組XX, 組YY)
        ' At 230 + 155 = 385 wide, this box reaches 1120 = 右端X and also covers the 入金日 area.
        e.Graphics.DrawRectangle(Pen_Ellipse, X4, 71 * iCel + iOffsy + iBer, 組XX + 155, 組YY)
        ' The 本四十九日 box spans x = 455 to 580 and y = 710 to 730.
        e.Graphics.DrawRectangle(Pen_Ellipse, X2, 69 * iCel + iOffsy + iBer, 11 * iCel + iOffsx, 1 * iCel + iOffsy - iBer)
        ' The width X4 − X2 − iBer = 275 ends this box at x = 730, 5 units short of the totals
        ' column. It spans y = 730 to 760.
        e.Graphics.DrawRectangle(Pen_Rectangle1, X2, 71 * iCel + iOffsy + iBer, X4 - X2 - iBer, 2 * iCel + iOffsy - iBer)


        ' When RENZOKU_U is False, HasMorePages keeps its default of False, so only one page
        ' prints.
        If RENZOKU_U = True Then
            ' On the last index, the job ends: HasMorePages is cleared, renp goes back to 0,
            ' CLSFRM is called and nothing further is loaded.
            If renp = (ListBox1.Items.Count - 1) Then
                e.HasMorePages = False
                renp = 0
                CLSFRM()
                Exit Sub
            End If

            ' renp moves to the next item, which is passed to LoadDATA, followed by SetTYPE; the
            ' next PrintPage call draws whatever those calls leave in U. With three items and renp
            ' at 0, pages print with renp at 0, 1 and 2, and the third call ends the job.
            renp = renp + 1

            LoadDATA(ListBox1.Items(renp))
            SetTYPE()
            '次ページがあるか？
            e.HasMorePages = True

        End If

    End Sub

#End Region

End Class
