' Part of the main reception form that copies its controls into the record U, keeps the money
' boxes current and drives the helper controls. SetTYPE reads the subtotal, tax, total and balance
' boxes as they stand, so the values it stores are whatever ALLSUM last wrote there. ALLSUM reruns
' from each amount box, the payment box, each service checkbox and the add-item button. Combo
' handlers enable or prefill companion boxes, the death date sets the memorial dates, and the
' search button reloads a record through LoadDATA.
Partial Public Class frmMAIN
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Amounts are stored as text with thousands separators removed, dates as formatted Japanese
    ''' text, and checkboxes as Booleans.
    ''' </summary>
    Private Sub SetTYPE()
        U.受付ID = TextBox2.Text
        ' The date part ends in a space so that the free-text time from TextBox1 follows it, e.g.
        ' a date then "10:30".
        U.受付日時 = Format(DateTimePicker1.Value, "yyyy年MM月dd日(ddd) ") & TextBox1.Text
        U.受付人数 = NumericUpDown1.Value
        U.担当 = ComboBox15.Text


        U.フリガナ = TextBox3.Text
        U.遺族名 = TextBox4.Text
        U.郵便番号 = TextBox7.Text
        U.住所 = TextBox8.Text
        U.自宅電話 = TextBox5.Text
        U.携帯 = TextBox6.Text
        U.種類 = ComboBox1.Text
        U.名前 = TextBox9.Text
        U.体重 = NumericUpDown2.Value

        U.命日 = Format(DateTimePicker2.Value, "yyyy年MM月dd日(ddd)")
        ' 時頃 is appended even when TextBox10 is blank, so an empty hour still yields the suffix
        ' alone.
        U.命日時 = TextBox10.Text & "時頃"
        U.享年 = NumericUpDown8.Value
        U.死因 = ComboBox2.Text
        U.死因コメント = TextBox12.Text
        U.備考 = TextBox11.Text

        U.来館動機 = ComboBox19.Text
        U.来館備考 = TextBox30.Text
        U.紹介料 = TextBox40.Text

        U.葬儀組合 = ComboBox3.Text
        U.葬儀組合２ = ComboBox4.Text
        U.葬儀組合３ = ComboBox5.Text
        U.葬儀組合４ = TextBox32.Text

        U.火葬日時 = Format(DateTimePicker3.Value, "yyyy年MM月dd日(ddd) ") & TextBox13.Text
        U.火葬報告 = CheckBox1.Checked

        U.位牌 = ComboBox6.Text
        U.写真 = ComboBox7.Text
        U.利用日数 = NumericUpDown3.Value

        U.ご遺体 = ComboBox8.Text
        U.ご葬儀 = ComboBox9.Text
        U.ご火葬 = ComboBox10.Text
        U.お棺 = ComboBox11.Text
        U.お骨上 = ComboBox12.Text
        U.お骨上２ = NumericUpDown4.Value
        U.お骨上３ = NumericUpDown5.Value
        U.ご返骨 = ComboBox13.Text
        U.納骨棚 = ComboBox14.Text
        U.納骨期間開始 = Format(DateTimePicker10.Value, "yyyy年MM月dd日")
        U.納骨期間年数 = NumericUpDown6.Value
        U.永代供養 = ComboBox20.Text

        ' Unlike the Format calls above, this field and the service dates below take the picker's
        ' display Text, so their shape follows each picker's own format setting.
        U.納骨日 = DateTimePicker14.Text

        U.写真枚数 = NumericUpDown10.Value
        U.メッセージ = TextBox28.Text

        U.本四十九日 = Format(DateTimePicker12.Value, "yyyy年MM月dd日(dddd) ")
        U.合同法要日時 = Format(DateTimePicker13.Value, "yyyy年MM月dd日(dddd) ") & TextBox33.Text & "  より"

        ' Line breaks are removed, so a multi-line reason is stored as one run of text.
        U.理由 = Replace(TextBox27.Text, vbNewLine, "")

        U.お通夜日時 = DateTimePicker4.Text
        ' For example, "12,000" becomes "12000"; a blank box stays blank, since no numeric check
        ' is made here.
        U.お通夜金額 = Replace(TextBox14.Text, ",", "")
        U.お通夜確認 = CheckBox2.Checked

        U.ご遺体日時 = DateTimePicker5.Text
        U.ご遺体金額 = Replace(TextBox15.Text, ",", "")
        U.ご遺体確認 = CheckBox3.Checked

        U.ご葬儀日時 = DateTimePicker6.Text
        U.ご葬儀金額 = Replace(TextBox17.Text, ",", "")
        U.ご葬儀確認 = CheckBox4.Checked

        U.ご火葬日時 = DateTimePicker7.Text
        U.ご火葬金額 = Replace(TextBox16.Text, ",", "")
        U.ご火葬確認 = CheckBox5.Checked

        U.お棺金額 = Replace(TextBox19.Text, ",", "")
        ' The coffin line is always marked confirmed, whatever the other checkboxes show.
        U.お棺確認 = True

        U.お骨上日時 = DateTimePicker8.Text
        U.お骨上金額 = Replace(TextBox18.Text, ",", "")
        U.お骨上確認 = CheckBox6.Checked

        U.ご返骨日時 = DateTimePicker9.Text
        U.ご返骨金額 = Replace(TextBox21.Text, ",", "")
        U.ご返骨確認 = CheckBox7.Checked

        U.永代供養金額 = Replace(TextBox31.Text, ",", "")
        U.永代供養確認 = CheckBox9.Checked
        U.納骨金額 = Replace(TextBox20.Text, ",", "")
        U.納骨確認 = CheckBox8.Checked

        U.支払い方法 = ComboBox16.Text
        U.入金担当 = ComboBox17.Text
        U.入金日時 = Format(DateTimePicker11.Value, "MM月dd日")
        U.入金合計 = Replace(TextBox25.Text, ",", "")

        U.小計 = Replace(TextBox22.Text, ",", "")
        U.消費税 = Replace(TextBox23.Text, ",", "")

        U.合計 = Replace(TextBox24.Text, ",", "")
        U.残額 = Replace(TextBox26.Text, ",", "")

        U.棚Z = ComboBox21.Text
        U.棚Y = ComboBox22.Text
        U.棚X = ComboBox23.Text

        U.メモ = TextBox39.Text


        ' Each radio pair writes only when one of its buttons is checked; if neither is, the U
        ' field keeps the value it already held.
        If RadioButton17.Checked = True Then
            U.性別 = "女"
        ElseIf RadioButton18.Checked = True Then
            U.性別 = "男"
        End If

        If RadioButton1.Checked = True Then
            U.雌雄 = "男の子"
        ElseIf RadioButton2.Checked = True Then
            U.雌雄 = "女の子"
        End If

        If RadioButton4.Checked = True Then
            U.お通夜 = "無"
        ElseIf RadioButton3.Checked = True Then
            U.お通夜 = "有"
        End If

        If RadioButton10.Checked = True Then
            U.写真返却 = "未"
        ElseIf RadioButton9.Checked = True Then
            U.写真返却 = "済"
        End If

        If RadioButton12.Checked = True Then
            U.アレンジ写真 = "有"
        ElseIf RadioButton11.Checked = True Then
            U.アレンジ写真 = "無"
        End If

        U.セレモニー写真数 = NumericUpDown7.Value

        If RadioButton14.Checked = True Then
            U.セレモニー郵送 = "有"
        ElseIf RadioButton13.Checked = True Then
            U.セレモニー郵送 = "無"
        End If

        If RadioButton8.Checked = True Then
            U.法要案内 = "要"
        ElseIf RadioButton7.Checked = True Then
            U.法要案内 = "不要"
        End If

        If RadioButton6.Checked = True Then
            U.納骨OP = "半枠"
        ElseIf RadioButton5.Checked = True Then
            U.納骨OP = "全枠"
        End If

        If RadioButton16.Checked = True Then
            U.永代供養OP = "即日"
        ElseIf RadioButton15.Checked = True Then
            U.永代供養OP = "法要後"
        End If

        ' The arrays get RowCount + 1 slots and every grid row is copied (the grid has no new-row
        ' line). With RowCount = 4 that gives 5 slots and rows 0–3 filled; the trailing slot
        ' stays Nothing.
        ReDim U.オプション(DataGridView1.RowCount)
        ReDim U.オプション価格(DataGridView1.RowCount)
        For I As Integer = 1 To DataGridView1.RowCount
            U.オプション(I - 1) = DataGridView1.Item(1, I - 1).Value
            ' Appending "" makes the stored price a String even when the cell value is Nothing.
            U.オプション価格(I - 1) = Replace(DataGridView1.Item(3, I - 1).Value, ",", "") & ""
        Next
    End Sub


    ''' <summary>
    ''' Recomputes subtotal, tax, total and balance from the amount boxes and column 3 of the option
    ''' grid, then writes them back as formatted text.
    ''' </summary>
    Private Sub ALLSUM()
        Dim I As Integer
        Dim Sum As Integer = 0

        ' The IsNumeric check skips blank or non-numeric boxes, so a half-typed entry adds nothing
        ' instead of failing.
        If IsNumeric(Replace(TextBox14.Text, ",", "")) Then
            Sum += Val(Replace(TextBox14.Text, ",", ""))
        End If

        If IsNumeric(Replace(TextBox15.Text, ",", "")) Then
            Sum += Val(Replace(TextBox15.Text, ",", ""))
        End If

        If IsNumeric(Replace(TextBox17.Text, ",", "")) Then
            Sum += Val(Replace(TextBox17.Text, ",", ""))
        End If

        If IsNumeric(Replace(TextBox16.Text, ",", "")) Then
            Sum += Val(Replace(TextBox16.Text, ",", ""))
        End If

        If IsNumeric(Replace(TextBox19.Text, ",", "")) Then
            Sum += Val(Replace(TextBox19.Text, ",", ""))
        End If

        If IsNumeric(Replace(TextBox18.Text, ",", "")) Then
            Sum += Val(Replace(TextBox18.Text, ",", ""))
        End If

        If IsNumeric(Replace(TextBox21.Text, ",", "")) Then
            Sum += Val(Replace(TextBox21.Text, ",", ""))
        End If

        If IsNumeric(Replace(TextBox20.Text, ",", "")) Then
            Sum += Val(Replace(TextBox20.Text, ",", ""))
        End If
        If IsNumeric(Replace(TextBox31.Text, ",", "")) Then
            Sum += Val(Replace(TextBox31.Text, ",", ""))
        End If
        ' All amount fields and grid prices are summed whether or not their checkboxes are ticked.
        ' DBNull prices are skipped, commas are stripped as above, and Val gives 0 for text it cannot read.
        With DataGridView1
            For I = 0 To .RowCount - 1
                If Not IsDBNull(.Item(3, I).Value) Then
                    Sum += Val(Replace(.Item(3, I).Value, ",", ""))
                End If
            Next
        End With

        Dim Z As Decimal

        ' The tax rate and rounding rule come from the shared PET settings.
        Z = basZEBRA.PET.消費税
        ' With the "#,###" format a zero subtotal shows as an empty box; the later Val calls read
        ' that back as 0.
        TextBox22.Text = Format(Sum, "#,###")
        ' Example with Sum 12345 and rate 0.1: 切り捨て gives 1234, 切り上げ gives 1235, and 四捨五入 gives
        ' Int(1235.0) = 1235. If 税計算 matches none of the three, TextBox23 keeps its previous text,
        ' and that text is used in the total.
        Select Case basZEBRA.PET.税計算
            Case "切り捨て"
                TextBox23.Text = Format(Int(Z * Sum), "#,###")
            Case "切り上げ"
                TextBox23.Text = Format(Math.Ceiling(Z * Sum), "#,###")
            Case "四捨五入"
                TextBox23.Text = Format(Int((Z * Sum) + 0.5), "#,###")
        End Select

        ' The total is rebuilt from the displayed subtotal and tax text, e.g. 12,345 + 1,235 gives
        ' 13,580.
        TextBox24.Text = Format(Val(Replace(TextBox22.Text, ",", "")) + Val(Replace(TextBox23.Text, ",", "")), "#,##0")

        ' The balance is the total minus the amount received in TextBox25, and it can go negative
        ' when more has been paid.
        TextBox26.Text = Format(Val(Replace(TextBox24.Text, ",", "")) - Val(Replace(TextBox25.Text, ",", "")), "#,##0")


    End Sub
    ''' <summary>
    ''' Clicking the spinner shows the photo at the chosen index through getPICNAME. The index is
    ''' capped at one more than the count in TextBox34, which leaves room for one new photo slot.
    ''' </summary>
    Private Sub NumericUpDown10_Click(sender As Object, e As EventArgs) Handles NumericUpDown10.Click

        If NumericUpDown10.Value > Val(TextBox34.Text) + 1 Then
            ' Setting Value here raises ValueChanged, which does the loading for the capped value,
            ' so this handler stops.
            NumericUpDown10.Value = Val(TextBox34.Text) + 1
            Exit Sub
        End If

        Dim filename As String = getPICNAME(TextBox2.Text, NumericUpDown10.Value, TextBox28)

        PictureBox1.Image = Image.FromFile(filename)
    End Sub

    ''' <summary>
    ''' Clamps the photo index to the range 1 to count + 1. It loads the picture only once a receipt
    ''' ID exists.
    ''' </summary>
    Private Sub NumericUpDown10_ValueChanged(sender As Object, e As EventArgs) Handles NumericUpDown10.ValueChanged
        If NumericUpDown10.Value > Val(TextBox34.Text) + 1 Then
            NumericUpDown10.Value = Val(TextBox34.Text) + 1
            Exit Sub
        End If

        If NumericUpDown10.Value < 1 Then NumericUpDown10.Value = 1
        If TextBox2.Text <> "" Then
            getPICT(TextBox2.Text, NumericUpDown10.Value)
        End If
    End Sub


    Private Sub ComboBox18_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox18.SelectedIndexChanged
        ' ST is held True only while TextBox29 is written, and is cleared straight after.
        ST = True
        ' Line price is unit price times quantity, e.g. 3000 × 2 = 6000. A product with no numeric
        ' price reads as 0 through Val.
        TextBox29.Text = Val(getOPTION("商品", ComboBox18.Text, "金額")) * NumericUpDown9.Value
        ST = False
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' Nothing is added until a product is chosen. A record without a receipt number gets one
        ' from getRENBAN first, so the saved item has an ID to belong to.
        If ComboBox18.Text = "" Then Exit Sub
        If TextBox2.Text = "" Then
            MsgBox("登録前なので受付番号を取得します。")
            TextBox2.Text = getRENBAN()
        End If

        saveITEM()
        ' Totals are recomputed after saveITEM, so they reflect the grid as it stands then.
        ALLSUM()
    End Sub

    Private Sub NumericUpDown9_ValueChanged(sender As Object, e As EventArgs) Handles NumericUpDown9.ValueChanged
        ST = True
        TextBox29.Text = Val(getOPTION("商品", ComboBox18.Text, "金額")) * NumericUpDown9.Value
        ST = False
    End Sub

    Private Sub Button11_Click(sender As Object, e As EventArgs) Handles Button11.Click
        ' KEN is set before the search form opens, and the selection comes back through UNUM.
        KEN = True
        ' 一覧画面から開いた受付票では、その一覧がモードレスのまま開いている。Mono ではそれを ShowDialog すると使えないので、新しい一覧を既定の期間で開く
        If My.Application.OpenForms.Item("frmSERCHE") IsNot Nothing Then
            frmSERCHE.Dispose()
            CALL_FRM = ""
        End If
        frmSERCHE.ShowDialog()
        ST = False
        ' An empty UNUM means no record was picked, and the form is left as it was. Otherwise the
        ' record is loaded and UNUM is cleared, so the next search starts empty.
        If UNUM = "" Then Exit Sub
        LoadDATA(UNUM)
        UNUM = ""
    End Sub


    Private Sub DateTimePicker2_ValueChanged(sender As Object, e As EventArgs) Handles DateTimePicker2.ValueChanged
        Call hoyocalc()
    End Sub

    ''' <summary>
    ''' Derives memorial dates from the death date, shifted by PET.日数調整. Counting the death date as
    ''' day 1, the offsets 6, 34, 48 and 99 give days 7, 35, 49 and 100. With an adjustment of 0 and
    ''' a death on the 1st, +6 lands on the 7th.
    ''' </summary>
    Private Sub hoyocalc()
        Dim DCN As Long = PET.日数調整
        ' The editable 本四十九日 picker gets the same day-49 date shown in TextBox37.
        DateTimePicker12.Value = DateAdd("d", 48 + DCN, DateTimePicker2.Value)
        TextBox35.Text = Format(DateAdd("d", 6 + DCN, DateTimePicker2.Value), "yyyy-MM-dd(dddd)")
        TextBox36.Text = Format(DateAdd("d", 34 + DCN, DateTimePicker2.Value), "yyyy-MM-dd(dddd)")
        TextBox37.Text = Format(DateAdd("d", 48 + DCN, DateTimePicker2.Value), "yyyy-MM-dd(dddd)")
        TextBox38.Text = Format(DateAdd("d", 99 + DCN, DateTimePicker2.Value), "yyyy-MM-dd(dddd)")
    End Sub

    Private Sub Panel1_MouseHover(sender As Object, e As EventArgs) Handles Panel1.MouseHover
        ' Panel8 is moved to a fixed spot and shown only while the pointer stays over Panel1.
        Panel8.Location = New System.Drawing.Point(422, 147)
        Panel8.Visible = True
    End Sub
    Private Sub Panel1_MouseLeave(sender As Object, e As EventArgs) Handles Panel1.MouseLeave
        Panel8.Visible = False
    End Sub

    Private Sub CheckBox2_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox2.CheckedChanged

        ' Each service checkbox enables its date picker, then totals are rerun; ALLSUM itself does
        ' not read the tick.
        DateTimePicker4.Enabled = CheckBox2.Checked
        ALLSUM()
    End Sub

    Private Sub CheckBox3_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox3.CheckedChanged

        DateTimePicker5.Enabled = CheckBox3.Checked
        ALLSUM()
    End Sub

    Private Sub CheckBox4_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox4.CheckedChanged

        DateTimePicker6.Enabled = CheckBox4.Checked
        ALLSUM()
    End Sub

    Private Sub CheckBox5_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox5.CheckedChanged

        DateTimePicker7.Enabled = CheckBox5.Checked
        ALLSUM()
    End Sub

    Private Sub CheckBox6_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox6.CheckedChanged

        DateTimePicker8.Enabled = CheckBox6.Checked
        ALLSUM()
    End Sub

    Private Sub CheckBox7_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox7.CheckedChanged

        DateTimePicker9.Enabled = CheckBox7.Checked
        ALLSUM()
    End Sub

    Private Sub CheckBox8_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox8.CheckedChanged

        ' The interment checkbox switches the start date, the years count and the three shelf
        ' combos (Z, Y, X) together.
        If CheckBox8.Checked = True Then
            DateTimePicker10.Enabled = True
            NumericUpDown6.Enabled = True
            ComboBox21.Enabled = True
            ComboBox22.Enabled = True
            ComboBox23.Enabled = True
        Else
            DateTimePicker10.Enabled = False
            NumericUpDown6.Enabled = False
            ComboBox21.Enabled = False
            ComboBox22.Enabled = False
            ComboBox23.Enabled = False

        End If
        ALLSUM()
    End Sub

    Private Sub CheckBox9_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox9.CheckedChanged

        DateTimePicker14.Enabled = CheckBox9.Checked
        ALLSUM()
    End Sub

    ''' <summary>
    ''' Only the input amount boxes and the received-amount box are listed. The boxes ALLSUM writes
    ''' are not, so the recalculation does not trigger itself.
    ''' </summary>
    Private Sub TextBox_TextChanged(sender As Object, e As EventArgs) Handles TextBox14.TextChanged, TextBox15.TextChanged, TextBox17.TextChanged, TextBox16.TextChanged, TextBox19.TextChanged, TextBox18.TextChanged,
            TextBox21.TextChanged, TextBox20.TextChanged, TextBox31.TextChanged, TextBox25.TextChanged

        ALLSUM()
    End Sub

    Private Sub ComboBox19_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox19.SelectedIndexChanged

        ' Picking a referral reason overwrites TextBox30 with a prompt prefix, so code that sets
        ' ComboBox19 after filling TextBox30 loses that text. 各種情報誌 enables the note but not the
        ' fee box.
        Select Case ComboBox19.Text
            Case "動物病院紹介"
                TextBox40.Enabled = True
                TextBox30.Enabled = True
                TextBox30.Text = "病院名>>"

            Case "知人紹介"
                TextBox40.Enabled = True
                TextBox30.Enabled = True
                TextBox30.Text = "知人お名>>"

            Case "各種情報誌"
                TextBox40.Enabled = False
                TextBox30.Enabled = True
                TextBox30.Text = "雑誌名>>"

            Case "その他"
                TextBox40.Enabled = True
                TextBox30.Enabled = True
                TextBox30.Text = ">>"

            Case Else
                TextBox40.Enabled = False
                TextBox30.Enabled = False
                TextBox30.Text = ""
        End Select
    End Sub

    Private Sub ComboBox2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox2.SelectedIndexChanged

        ' Only 病気 and その他 enable the comment box, and each selection replaces any text already in
        ' it.
        Select Case ComboBox2.Text
            Case "病気"
                TextBox12.Enabled = True
                TextBox12.Text = "病名>>"

            Case "その他"
                TextBox12.Enabled = True
                TextBox12.Text = ">>"

            Case Else
                TextBox12.Enabled = False
                TextBox12.Text = ""
        End Select
    End Sub

    Private Sub ComboBox5_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox5.SelectedIndexChanged
        ' その他 opens TextBox32 for a free-text entry; any other choice empties and locks it.
        Select Case ComboBox5.Text
            Case "その他"
                TextBox32.Enabled = True
                TextBox32.Text = ">>"

            Case Else
                TextBox32.Enabled = False
                TextBox32.Text = ""

        End Select
    End Sub

    Private Sub ComboBox3_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox3.SelectedIndexChanged
        ' ComboBox4 is enabled only for 極小 and 小型. Disabling it does not clear its text, and
        ' SetTYPE still stores that text.
        Select Case ComboBox3.Text
            Case "極小", "小型"
                ComboBox4.Enabled = True

            Case Else
                ComboBox4.Enabled = False

        End Select
    End Sub

    Private Sub Button12_Click(sender As Object, e As EventArgs) Handles Button12.Click
        ' The form is cleared and focus moves to the family-name box, ready for a new entry.
        Call CLSFRM()
        TextBox4.Focus()
    End Sub
End Class
