' Handles payment entry and payment totals for a reception record, plus the print preview of the
' sales list. A saved payment is keyed by the reception ID in TextBox30, the minute in
' DateTimePicker3 and the method in ComboBox5. Saving refreshes the history in DataGridView2,
' which CellClick reads back into those same controls for editing. The amount owed comes from the
' DataGridView1 row at Sel_Rows and the tax settings in PET. Every query goes through
' ZDLL.getDataReaderSQLite, and on failure the code shows the returned code and message, closes
' any reader and stops.
Imports System.Drawing.Printing

Partial Public Class frmMASTER
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Button20 recomputes All_PAGE from DataGridView1's row count and resets LIST_P and It_PAGE to
    ''' zero before each print preview.
    ''' </summary>
    Dim LIST_P As Double
    Dim All_PAGE As Integer
    Dim It_PAGE As Integer

    Friend WithEvents DateTimePicker1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents DateTimePicker2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents ComboBox3 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox4 As System.Windows.Forms.ComboBox
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents TextBox25 As System.Windows.Forms.TextBox
    Friend WithEvents ComboBox5 As System.Windows.Forms.ComboBox
    Friend WithEvents TextBox33 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox30 As System.Windows.Forms.TextBox
    Friend WithEvents DateTimePicker3 As System.Windows.Forms.DateTimePicker
    Friend WithEvents ComboBox6 As System.Windows.Forms.ComboBox
    Friend WithEvents TextBox37 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox38 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox39 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox40 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox41 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox42 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox44 As System.Windows.Forms.TextBox

    Private WithEvents PrintDocument1 As PrintDocument


    ''' <summary>
    ''' 入金ボタン
    ''' </summary>
    Private Sub Button19_Click(sender As Object, e As EventArgs) Handles Button19.Click

        ' Saving replaces rather than adds. A row with the same reception ID, minute and payment
        ' method is deleted first, so re-saving a row picked from the history overwrites it. An
        ' amount of zero or less only removes it.
        Dim eMsg As String = ""
        Dim lRes As Long = 0
        Dim strSQL As String = ""
        Dim MyDT As New DataTable
        Dim myDR As SQLite.SQLiteDataReader = Nothing
        Dim NYU As Double = 0
        Dim ZEI As Decimal
        Dim MEI As Double
        Dim SHOKAI As Double
        Dim I As Integer
        Dim UKEID As String

        UKEID = TextBox30.Text

        strSQL = " DELETE  "
        strSQL = strSQL & " FROM"
        strSQL = strSQL & "  tblNYUKIN"
        strSQL = strSQL & " WHERE"
        strSQL = strSQL & "  受付ID='" & Replace(UKEID, "'", "''") & "'"
        ' Seconds are forced to 00 here and in the insert below, so this delete matches rows
        ' written by this method; changing one format without the other would leave duplicates.
        strSQL = strSQL & "  and 入金日時='" & Format(DateTimePicker3.Value, "yyyy-MM-dd HH:mm:00") & "'"
        strSQL = strSQL & "  and 支払い方法='" & Replace(ComboBox5.Text, "'", "''") & "'"
        If Not ZDLL.getDataReaderSQLite(CURRENTDB, strSQL, myDR, eMsg, lRes) Then
            'エラー時の処理
            MessageBox.Show(lRes & vbCr & eMsg, Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)
            If Not myDR Is Nothing Then
                myDR.Close()
            End If
            Exit Sub
        End If

        myDR.Close()
        ' Commas are stripped first, so "12,000" counts as 12000.
        If Val(Replace(TextBox33.Text, ",", "")) > 0 Then
            'データをデータベースへ記録する処理

            strSQL = " INSERT"
            strSQL = strSQL & " INTO tblNYUKIN ("
            strSQL = strSQL & "  受付ID,"
            strSQL = strSQL & "  入金日時,"
            strSQL = strSQL & "  入金額,"
            strSQL = strSQL & "  支払い方法,"
            strSQL = strSQL & "  入金担当"
            strSQL = strSQL & "  )"
            strSQL = strSQL & " SELECT"
            strSQL = strSQL & "'" & Replace(TextBox30.Text, "'", "''") & "' AS 受付ID,"
            strSQL = strSQL & "'" & Format(DateTimePicker3.Value, "yyyy-MM-dd HH:mm:00") & "' AS 入金日時,"
            ' INSERT ... SELECT maps values by position, so the fallback's differing alias still
            ' lands in 入金額, storing 0 when the text is not numeric.
            If IsNumeric(TextBox33.Text) Then
                strSQL = strSQL & Val(Replace(TextBox33.Text, ",", "")) & " AS 入金額,"
            Else
                strSQL = strSQL & "0" & " AS 入金合計,"
            End If
            strSQL = strSQL & "'" & Replace(ComboBox5.Text, "'", "''") & "' AS 支払い方法,"
            strSQL = strSQL & "'" & Replace(ComboBox6.Text, "'", "''") & "' AS 入金担当 "

            If Not ZDLL.getDataReaderSQLite(CURRENTDB, strSQL, myDR, eMsg, lRes) Then
                'エラー時の処理
                MessageBox.Show(lRes & vbCr & eMsg, Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)
                If Not myDR Is Nothing Then
                    myDR.Close()
                End If
                Exit Sub

            End If
            myDR.Close()

        End If

        ' The column order here (date, amount, method, staff) is what DataGridView2_CellClick
        ' relies on when it reads cells 0 to 3. Newest payments come first.
        strSQL = " SELECT"
        strSQL = strSQL & "  入金日時,"
        strSQL = strSQL & "  入金額,"
        strSQL = strSQL & "  支払い方法,"
        strSQL = strSQL & "  入金担当"
        strSQL = strSQL & " FROM"
        strSQL = strSQL & "  tblNYUKIN"
        strSQL = strSQL & " WHERE"
        strSQL = strSQL & "  受付ID = '" & Replace(TextBox30.Text, "'", "''") & "'"
        strSQL = strSQL & "  ORDER BY 入金日時 DESC;"

        If Not ZDLL.getDataReaderSQLite(CURRENTDB, strSQL, myDR, eMsg, lRes) Then
            'エラー時の処理
            MessageBox.Show(lRes & vbCr & eMsg, Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)
            If Not myDR Is Nothing Then
                myDR.Close()
            End If
            Exit Sub
        End If

        MyDT.Load(myDR, LoadOption.OverwriteChanges)
        DataGridView2.DataSource = MyDT

        Call gridINI(2)

        ' Each method's total is shown separately, and TextBox41 receives the overall total.
        TextBox39.Text = getNYUKIN_HISTORY2(UKEID, "現金")
        TextBox38.Text = getNYUKIN_HISTORY2(UKEID, "カード")
        TextBox37.Text = getNYUKIN_HISTORY2(UKEID, "銀行振込")

        TextBox41.Text = getNYUKIN_HISTORY(UKEID)

        ZEI = Val(PET.消費税)
        MEI = 0.0
        SHOKAI = 0.0
        ' Columns 5 to 14 of the selected DataGridView1 row are summed as the pre-tax charge.
        ' Blank or non-numeric cells are skipped instead of raising an error.
        For I = 5 To 14
            If IsNumeric(Me.DataGridView1(I, Sel_Rows).Value) Then
                MEI = MEI + Me.DataGridView1(I, Sel_Rows).Value
            End If
        Next

        ' Column 16 is kept apart from the taxed sum and is only added to the balance below.
        If IsNumeric(Me.DataGridView1(16, Sel_Rows).Value) Then
            SHOKAI = Me.DataGridView1(16, Sel_Rows).Value
        End If

        ' Tax is applied to the sum and added to it. With rate 0.1 and 12,345, truncation gives
        ' 1,234 tax and 13,579 due. Rounding (+0.5) and rounding up (Ceiling) both give 1,235 and
        ' 13,580. Any other setting leaves the amount due at 0.
        Select Case PET.税計算
            Case "切り捨て"
                NYU = Int(CDbl(ZEI) * MEI) + MEI
            Case "切り上げ"
                NYU = Math.Ceiling(ZEI * CDec(MEI)) + MEI
            Case "四捨五入"
                NYU = Int(CDbl(ZEI) * MEI + 0.5) + MEI
            Case Else
        End Select

        TextBox42.Text = Format(NYU, "#,##0")
        TextBox44.Text = Format(SHOKAI, "#,##0")
        ' The balance is the taxed charge minus all recorded payments plus column 16. With 13,579
        ' due, "10,000" paid and 500 in column 16, the result is 4,079. Unlike the two fields
        ' above, it is not comma-formatted.
        TextBox40.Text = NYU - Val(Replace(getNYUKIN_HISTORY(UKEID), ",", "")) + SHOKAI

        myDR.Close()

        Call sum_URIAGE()

        MsgBox("入金登録しました。", MsgBoxStyle.Information, Application.ProductName)


    End Sub

    ''' <summary>
    ''' Returns the payment total for method x across receptions dated between DateTimePicker1 and
    ''' DateTimePicker2, narrowed by the optional ComboBox4/ComboBox3 filter. It returns 0 when
    ''' nothing matches or the query fails.
    ''' </summary>
    Private Function getURIAGE(ByVal x As String) As Double

        Dim eMsg As String = ""
        Dim lRes As Long = 0
        Dim strSQL As String = ""
        Dim NYUSUM As Double
        Dim myDR As SQLite.SQLiteDataReader = Nothing
        Dim Sel As String
        Dim Sel1 As String
        Dim URI(11) As Long
        Dim dt As New DataTable

        Sel = Me.ComboBox4.Text '検索する項目名を選択
        Sel1 = Me.ComboBox3.Text '検索する名前を入力

        ' This also changes DataGridView1.RowCount, which Button20 uses to count pages, because
        ' the blank new-row line is no longer counted.
        DataGridView1.AllowUserToAddRows = False '追加行を表示しない

        NYUSUM = 0.0

        ' The Finally block restores the cursor even when the function leaves early through Exit
        ' Function.
        Try
            'マウスポインタを砂時計にする
            Cursor.Current = Cursors.WaitCursor

            strSQL = " SELECT"

            strSQL = strSQL & "  max(tblUKETUKE.受付ID),"

            strSQL = strSQL & "  max(date(tblUKETUKE.受付日時)) AS 受付日,"
            strSQL = strSQL & "  max(tblUKETUKE.遺族名),"
            strSQL = strSQL & "  max(tblUKETUKE.種類),"

            strSQL = strSQL & "  max(tblUKETUKE.名前),"
            strSQL = strSQL & "  Sum(tblNYUKIN.入金額) AS 入金"

            strSQL = strSQL & " FROM"
            ' The WHERE condition on tblNYUKIN.支払い方法 drops receptions without payments, so only
            ' receptions paid by method x contribute.
            strSQL = strSQL & "  tblUKETUKE LEFT OUTER JOIN"
            strSQL = strSQL & "  tblNYUKIN"
            strSQL = strSQL & "  ON tblUKETUKE.受付ID = tblNYUKIN.受付ID"

            strSQL = strSQL & " WHERE "
            strSQL = strSQL & "  date(tblUKETUKE.受付日時) Between '" & Format(DateTimePicker1.Value.Date, "yyyy-MM-dd") & "' And '" & Format(DateTimePicker2.Value.Date, "yyyy-MM-dd") & "'"
            strSQL = strSQL & "  and tblNYUKIN.支払い方法 = '" & Replace(x, "'", "''") & "' "

            ' The extra condition applies only when both a column name and a value are given. The
            ' column name is double-quoted with embedded quotes doubled.
            If Not Sel = "" And Not Sel1 = "" Then

                ' And binds tighter than Or, so any column ending in 出席 takes this branch whatever
                ' the value. Otherwise the value must be numeric and the column must not be 郵便番号,
                ' 棚Z or 命日月. With CheckBox2 unchecked, a value of 12 becomes an unquoted "= 12".
                If IsNumeric(Sel1) And Not Sel = "郵便番号" And Not Sel = "棚Z" And Not Sel = "命日月" Or clsZEBRA.Right(Sel, 2) = "出席" Then
                    If Me.CheckBox2.Checked Then
                        ' CheckBox2 switches to a substring match, so "12" also matches 112 or
                        ' 120.
                        strSQL = strSQL & " AND tblUKETUKE.""" & Replace(Sel, """", """""") & """ LIKE '%" & Replace(Sel1, "'", "''") & "%'"
                    Else
                        strSQL = strSQL & " AND tblUKETUKE.""" & Replace(Sel, """", """""") & """ = " & If(IsNumeric(Sel1), Sel1, "'" & Replace(Sel1, "'", "''") & "'")
                    End If
                ElseIf IsDate(Sel1) Then
                    ' Date-like text is compared as an exact quoted string, so it must match the
                    ' stored format.
                    strSQL = strSQL & " AND tblUKETUKE.""" & Replace(Sel, """", """""") & """ = '" & Replace(Sel1, "'", "''") & "'"
                Else
                    If Me.CheckBox2.Checked Then
                        strSQL = strSQL & " AND tblUKETUKE.""" & Replace(Sel, """", """""") & """ LIKE '%" & Replace(Sel1, "'", "''") & "%'"
                    Else
                        strSQL = strSQL & " AND tblUKETUKE.""" & Replace(Sel, """", """""") & """ = '" & Replace(Sel1, "'", "''") & "'"
                    End If
                End If
            End If


            ' The WHERE clause already fixes one method, so grouping yields at most one row, and
            ' its 入金 column is the sum.
            strSQL = strSQL & " GROUP BY "
            strSQL = strSQL & "  tblNYUKIN.支払い方法"

            If Not ZDLL.getDataReaderSQLite(CURRENTDB, strSQL, myDR, eMsg, lRes) Then
                'エラー時の処理
                MessageBox.Show(lRes & vbCr & eMsg, Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)
                If Not myDR Is Nothing Then
                    myDR.Close()
                End If
                Exit Function
            End If

            ' Only the first row is read. With no rows, NYUSUM stays 0.
            If myDR.HasRows Then

                myDR.Read()
                If IsDBNull(myDR) Then
                    Exit Function
                Else

                    NYUSUM = CDbl(myDR("入金"))

                End If
            End If

            myDR.Close()

        Finally
            'マウスポインタをもとに戻す
            Cursor.Current = Cursors.Default
        End Try
        Return NYUSUM

    End Function

    Private Sub DataGridView2_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView2.CellClick
        With DataGridView2
            ' Rows whose first cell is not a date are ignored, so clicking them leaves the entry
            ' controls unchanged.
            If IsDate(.Item(0, .CurrentCell.RowIndex).Value) Then
                DateTimePicker3.Value = .Item(0, .CurrentCell.RowIndex).Value
                ComboBox5.Text = .Item(2, .CurrentCell.RowIndex).Value
                ComboBox6.Text = .Item(3, .CurrentCell.RowIndex).Value
                ' Loading a row's date and method lets a later save through Button19 replace
                ' exactly that record.
                TextBox33.Text = .Item(1, .CurrentCell.RowIndex).Value
            End If
        End With
    End Sub


    ''' <summary>
    ''' 印刷1
    ''' </summary>
    Private Sub Button20_Click(sender As Object, e As EventArgs) Handles Button20.Click
        Dim dlg As New PrintDialog
        Dim pri As System.Drawing.Printing.PaperSize
        Dim prsR As System.Drawing.Printing.PaperKind
        Dim prsC As Boolean
        Dim ppd As New PrintPreviewDialog

        ' Each page holds 23 rows, and the page count rounds up: 46 rows give 2 pages, 47 give 3.
        If Me.DataGridView1.RowCount Mod 23 > 0 Then
            All_PAGE = Int(Me.DataGridView1.RowCount / 23) + 1
        Else
            All_PAGE = Int(Me.DataGridView1.RowCount / 23)
        End If
        prsR = PaperKind.A4
        prsC = False
        ' A4 is selected only if the printer lists it. Otherwise the printer's default paper size
        ' stays in place.
        For Each pri In PrintDocument1.PrinterSettings.PaperSizes
            If pri.Kind = prsR Then
                PrintDocument1.DefaultPageSettings.PaperSize = pri
                prsC = True
            End If
        Next

        'Orientationプロパティを設定 横向き：True 縦向き：False
        PrintDocument1.DefaultPageSettings.Landscape = True

        PrintDocument1.DocumentName = "売上集計リストの印刷"
        ppd.StartPosition = FormStartPosition.CenterParent
        ppd.SetBounds(0, 0, 800, 600)
        ' Both counters return to zero so every preview starts from the first row and page.
        LIST_P = 0
        It_PAGE = 0

        ppd.Document = PrintDocument1
        ' PreviewPrint receives the dialog after the document is attached and before it is shown.
        ' The dialog is disposed once the user closes it.
        Call PreviewPrint(ppd)
        ppd.ShowDialog()
        ppd.Dispose()
    End Sub

End Class
