' Backs a search screen that shows results in a grid, filtered by a text box, a date range, radio
' buttons, check boxes and combo boxes, where each filter change calls loadDATA with the text box
' contents. While KEN is True, the filter handlers other than CheckBox6's return at once, so
' several controls can be set without a reload for each one. Date buttons move the two pickers by
' a month or a year and then reload. The CSV region writes whatever DataTable the grid is bound
' to. Helper functions format a date in the Japanese era calendar and turn digits into kanji
' numerals.
Option Explicit On
Imports System.Text
Partial Public Class frmSERCHE
    Inherits System.Windows.Forms.Form

    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents DateTimePicker1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents DateTimePicker2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents RadioButton3 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton4 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton7 As System.Windows.Forms.RadioButton
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents ComboBox4 As System.Windows.Forms.ComboBox
    Friend WithEvents RadioButton14 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton13 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton12 As System.Windows.Forms.RadioButton
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents ComboBox5 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox6 As System.Windows.Forms.ComboBox
    Friend WithEvents CheckBox5 As System.Windows.Forms.CheckBox

    ''' <summary>
    ''' The ja-JP culture gets a JapaneseCalendar, so "gg" prints the era name and "yy" prints the
    ''' year counted within that era rather than the Gregorian year. "ddd" adds the short Japanese
    ''' weekday in brackets.
    ''' </summary>
    Function JpnFormat(ByVal tday As Date) As String
        ' 日本の暦（和暦）の書式設定のオブジェクト
        Dim jpnCulture As New System.Globalization.CultureInfo("ja-JP")
        ' カレンダーの設定
        jpnCulture.DateTimeFormat.Calendar = New System.Globalization.JapaneseCalendar()
        ' 和暦で表示
        Return tday.ToString("ggyy年M月d日(ddd)", jpnCulture)

    End Function
    ''' <summary>
    ''' Each digit is swapped one by one, so no place values are added: "10" becomes "一０", not a
    ''' single kanji for ten. Zero becomes a full-width zero rather than a kanji. StrConv Wide then
    ''' widens the other narrow characters, so "12-3" comes out as "一二－三".
    ''' </summary>
    Public Function KANSUJI(ByVal ADD As String) As String
        ADD = Replace(ADD, "0", "０")
        ADD = Replace(ADD, "1", "一")
        ADD = Replace(ADD, "2", "二")
        ADD = Replace(ADD, "3", "三")
        ADD = Replace(ADD, "4", "四")
        ADD = Replace(ADD, "5", "五")
        ADD = Replace(ADD, "6", "六")
        ADD = Replace(ADD, "7", "七")
        ADD = Replace(ADD, "8", "八")
        ADD = Replace(ADD, "9", "九")
        ADD = StrConv(ADD, VbStrConv.Wide)
        Return ADD
    End Function
    ''' <summary>
    ''' ComboBox6's text is set after loadTANA returns.
    ''' </summary>
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        Call loadTANA()
        ComboBox6.Text = "納骨棚期限"
    End Sub
    ''' <summary>
    ''' This handler, the SelectedIndexChanged handler and the TextChanged handler all rebuild the
    ''' same caption, so Button5 shows the day limit whether it was picked from the list or typed.
    ''' </summary>
    Private Sub ComboBox4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox4.Click
        Button5.Text = "納骨期限(" & ComboBox4.Text & "日以下)"
    End Sub
    Private Sub ComboBox4_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox4.SelectedIndexChanged
        Button5.Text = "納骨期限(" & ComboBox4.Text & "日以下)"
    End Sub
#Region "CSV操作"
    ''' <summary>
    ''' Exports the grid's bound table as CSV, with the header row taken from column captions and
    ''' one line per DataRow. Every line ends in CRLF.
    ''' </summary>
    Private Sub Button6_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button6.Click

        '保存先のファイルを選択するダイアログを表示する
        Dim sfd As New System.Windows.Forms.SaveFileDialog()

        sfd.FileName = "集計データ.csv"

        '表示される最初のフォルダを指定する
        '指定しない（空の文字列）の時は、現在のディレクトリが表示される
        sfd.InitialDirectory = ZDLL.getIniVal("FOLDER", "DATA")
        '[ファイルの種類]に表示される選択肢を指定する
        sfd.Filter = "CSVファイル(*.csv)|*.csv;*.txt|すべてのファイル(*.*)|*.*"
        '[ファイルの種類]ではじめに選択されるものを指定する
        '2番目の「すべてのファイル」が選択されているようにする
        sfd.FilterIndex = 2
        'タイトルを設定する
        sfd.Title = "保存先のファイルを選択してください"
        '前回指定されたフォルダを記憶する
        sfd.RestoreDirectory = True
        '既に存在するファイル名を指定したとき警告する
        'デフォルトでTrueなので指定する必要はない
        sfd.OverwritePrompt = True
        '存在しないパスが指定されたとき警告を表示する
        'デフォルトでTrueなので指定する必要はない
        sfd.CheckPathExists = True

        'ダイアログを表示する
        If sfd.ShowDialog() = DialogResult.OK Then

            ' CType needs the grid's DataSource to be a DataTable. Another kind of source throws
            ' here, before the file is created.
            Dim dt As DataTable = CType(DataGridView1.DataSource, DataTable)
            Dim FileName As String = sfd.FileName
            Dim Encode As Encoding = Encoding.GetEncoding("Shift_JIS")
            ' Passing False to the writer truncates an existing file. The dialog has already asked
            ' before overwriting. The text is written in Shift_JIS.
            Dim sw As IO.StreamWriter = New IO.StreamWriter(FileName, False, Encode)
            Dim columnCount As Integer = dt.Columns.Count

            ' A comma is written only after columns whose index is below iLast, so the last field
            ' on each line has no trailing comma.
            Dim iLast As Integer = columnCount - 1

            Dim iColumn As Integer
            For iColumn = 0 To columnCount - 1

                Dim strColumn As String = dt.Columns(iColumn).Caption

                ' A field is quoted when it holds a quote, comma, CR or LF, or starts or ends with
                ' a space or tab. Any other field is written as is.
                If strColumn.IndexOf(ControlChars.Quote) > -1 OrElse _
                   strColumn.IndexOf(",") > -1 OrElse _
                   strColumn.IndexOf(ControlChars.Cr) > -1 OrElse _
                   strColumn.IndexOf(ControlChars.Lf) > -1 OrElse _
                   strColumn.StartsWith(" ") OrElse _
                   strColumn.StartsWith(ControlChars.Tab) OrElse _
                   strColumn.EndsWith(" ") OrElse _
                   strColumn.EndsWith(ControlChars.Tab) Then

                    If strColumn.IndexOf(ControlChars.Quote) > -1 Then

                        ' Inner quotes are doubled before the field is wrapped, so a"b is written
                        ' as "a""b".
                        strColumn = strColumn.Replace(ControlChars.Quote, ControlChars.Quote & ControlChars.Quote)

                    End If

                    strColumn = ControlChars.Quote & strColumn & ControlChars.Quote

                End If

                sw.Write(strColumn)

                If iLast > iColumn Then

                    sw.Write(","c)

                End If

            Next

            sw.Write(ControlChars.CrLf)

            For Each dr As DataRow In dt.Rows

                '出力する
                For iColumn = 0 To columnCount - 1


                    ' ToString turns a DBNull cell into an empty string, so a null value becomes
                    ' an empty field between commas.
                    Dim strRecord As String = dr.Item(iColumn).ToString()

                    If strRecord.IndexOf(ControlChars.Quote) > -1 OrElse _
                       strRecord.IndexOf(",") > -1 OrElse _
                       strRecord.IndexOf(ControlChars.Cr) > -1 OrElse _
                       strRecord.IndexOf(ControlChars.Lf) > -1 OrElse _
                       strRecord.StartsWith(" ") OrElse _
                       strRecord.StartsWith(ControlChars.Tab) OrElse _
                       strRecord.EndsWith(" ") OrElse _
                       strRecord.EndsWith(ControlChars.Tab) Then

                        If strRecord.IndexOf(ControlChars.Quote) > -1 Then

                            strRecord = strRecord.Replace(ControlChars.Quote, ControlChars.Quote & ControlChars.Quote)

                        End If

                        strRecord = ControlChars.Quote & strRecord & ControlChars.Quote

                    End If

                    sw.Write(strRecord)

                    If iLast > iColumn Then

                        sw.Write(","c)

                    End If

                Next

                sw.Write(ControlChars.CrLf)

            Next

            ' The file is only flushed and released here. Any rows still buffered are written at
            ' this point.
            sw.Close()

        End If

    End Sub
#End Region
    ''' <summary>
    ''' Selecting all the text on focus means typing replaces the previous search term instead of
    ''' adding to it.
    ''' </summary>
    Private Sub TextBox1_GotFocus(sender As Object, e As System.EventArgs) Handles TextBox1.GotFocus
        TextBox1.SelectAll()
        TextBox1.SelectionStart = 0
    End Sub
    Private Sub TextBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1.KeyPress
        If KEN = True Then Exit Sub
        ' Only the Enter key runs the search. Other keys just edit the text.
        If e.KeyChar = ControlChars.Cr Then loadDATA(TextBox1.Text)
    End Sub
    Private Sub CheckBox4_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles CheckBox4.CheckedChanged
        If KEN = True Then Exit Sub
        loadDATA(TextBox1.Text)
    End Sub
    Private Sub CheckBox3_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles CheckBox3.CheckedChanged
        If KEN = True Then Exit Sub
        loadDATA(TextBox1.Text)
    End Sub
    Private Sub RadioButton4_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles RadioButton4.CheckedChanged
        If KEN = True Then Exit Sub
        ' CheckedChanged fires on the button that goes off as well as the one that comes on. This
        ' guard keeps a switch between radio buttons to one reload. The check box handlers reload
        ' on both states.
        If RadioButton4.Checked = False Then Exit Sub
        loadDATA(TextBox1.Text)
    End Sub
    Private Sub RadioButton3_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles RadioButton3.CheckedChanged
        If KEN = True Then Exit Sub
        If RadioButton3.Checked = False Then Exit Sub
        loadDATA(TextBox1.Text)
    End Sub

    Private Sub RadioButton12_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton12.CheckedChanged
        If KEN = True Then Exit Sub
        If RadioButton12.Checked = False Then Exit Sub
        loadDATA(TextBox1.Text)
    End Sub
    Private Sub RadioButton13_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton13.CheckedChanged
        If KEN = True Then Exit Sub
        If RadioButton13.Checked = False Then Exit Sub
        loadDATA(TextBox1.Text)
    End Sub
    Private Sub RadioButton14_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton14.CheckedChanged
        If KEN = True Then Exit Sub
        If RadioButton14.Checked = False Then Exit Sub
        loadDATA(TextBox1.Text)
    End Sub
    Private Sub CheckBox2_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles CheckBox2.CheckedChanged
        If KEN = True Then Exit Sub
        loadDATA(TextBox1.Text)
    End Sub
    Private Sub DataGridView1_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView1.KeyDown
        ' KeyDown reads the row before the move and KeyUp reads it after, so TextBox3 ends on the
        ' new row. The number shown is 1-based. An empty list has no current cell.
        If DataGridView1.CurrentCell Is Nothing Then Exit Sub
        Dim Rec As Integer = DataGridView1.CurrentCell.RowIndex + 1
        Select Case e.KeyCode
            Case Keys.Up, Keys.Down
                TextBox3.Text = Rec
        End Select
    End Sub
    Private Sub DataGridView1_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView1.KeyUp
        If DataGridView1.CurrentCell Is Nothing Then Exit Sub
        Dim Rec As Integer = DataGridView1.CurrentCell.RowIndex + 1
        Select Case e.KeyCode
            Case Keys.Up, Keys.Down
                TextBox3.Text = Rec
        End Select
    End Sub

    Private Sub ComboBox5_Click(sender As Object, e As EventArgs) Handles ComboBox5.Click
    End Sub


    Private Sub ComboBox5_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox5.SelectedIndexChanged

        ' While KEN is True, the choice is neither saved nor used for a reload.
        If KEN = True Then Exit Sub
        ' The selected index is written to the settings before the reload, so the same category
        ' can be read back later as a default.
        ZDLL.setIniVal("DEFAULT", "KUBUN", ComboBox5.SelectedIndex)
        loadDATA(TextBox1.Text)
    End Sub
    Private Sub ComboBox4_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox4.TextChanged
        Button5.Text = "納骨期限(" & ComboBox4.Text & "日以下)"
    End Sub

    Private Sub Button7_Click(sender As Object, e As EventArgs) Handles Button7.Click
        ' The string "yyyy/MM/01" is converted back to a Date, giving the first day of the current
        ' month. D2 steps one month ahead and one day back to reach the last day of the same
        ' month, so in a 30-day month D2 falls on day 30.
        Dim D1 As Date = Format(Now(), "yyyy/MM/01")
        Dim D2 As Date = Format(Now(), "yyyy/MM/01")
        D2 = DateAdd(DateInterval.Month, 1, D2)
        D2 = DateAdd(DateInterval.Day, -1, D2)

        DateTimePicker1.Value = D1
        DateTimePicker2.Value = D2
        loadDATA(TextBox1.Text)
    End Sub

    Private Sub Button8_Click(sender As Object, e As EventArgs) Handles Button8.Click
        ' Both pickers are first cut to day 1 of their month. D1 goes back one month, and D2 goes
        ' back one day to the last day of the month before its own. A range covering a whole month
        ' therefore becomes the whole previous month.
        Dim D1 As Date = Format(DateTimePicker1.Value, "yyyy/MM/01")
        Dim D2 As Date = Format(DateTimePicker2.Value, "yyyy/MM/01")
        D1 = DateAdd(DateInterval.Month, -1, D1)
        D2 = DateAdd(DateInterval.Day, -1, D2)

        DateTimePicker1.Value = D1
        DateTimePicker2.Value = D2
        loadDATA(TextBox1.Text)
    End Sub

    Private Sub Button9_Click(sender As Object, e As EventArgs) Handles Button9.Click
        ' D1 becomes day 1 of the next month. D2 goes from day 1 of its month, two months ahead
        ' and one day back, to reach the last day of the next month.
        Dim D1 As Date = Format(DateTimePicker1.Value, "yyyy/MM/01")
        Dim D2 As Date = Format(DateTimePicker2.Value, "yyyy/MM/01")
        D1 = DateAdd(DateInterval.Month, 1, D1)
        D2 = DateAdd(DateInterval.Month, 2, D2)
        D2 = DateAdd(DateInterval.Day, -1, D2)

        DateTimePicker1.Value = D1
        DateTimePicker2.Value = D2
        loadDATA(TextBox1.Text)
    End Sub

    Private Sub Button10_Click(sender As Object, e As EventArgs) Handles Button10.Click
        ' The whole dates move by a year with their day kept. DateAdd turns the 29th of February
        ' into the 28th in a year that has no leap day.
        Dim D1 As Date = DateTimePicker1.Value
        Dim D2 As Date = DateTimePicker2.Value
        D1 = DateAdd(DateInterval.Year, -1, D1)
        D2 = DateAdd(DateInterval.Year, -1, D2)
        DateTimePicker1.Value = D1
        DateTimePicker2.Value = D2
        loadDATA(TextBox1.Text)
    End Sub

    Private Sub Button11_Click(sender As Object, e As EventArgs) Handles Button11.Click
        Dim D1 As Date = DateTimePicker1.Value
        Dim D2 As Date = DateTimePicker2.Value
        D1 = DateAdd(DateInterval.Year, 1, D1)
        D2 = DateAdd(DateInterval.Year, 1, D2)

        DateTimePicker1.Value = D1
        DateTimePicker2.Value = D2
        loadDATA(TextBox1.Text)
    End Sub

    Private Sub Button12_Click(sender As Object, e As EventArgs) Handles Button12.Click
        ' ShowDialog blocks this form until the postcard form is closed.
        My.Forms.frmHAGAKI.ShowDialog()
    End Sub

    Private Sub RadioButton7_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton7.CheckedChanged
        ' ComboBox6 can only be used while RadioButton7 is selected.
        If RadioButton7.Checked = True Then
            ComboBox6.Enabled = True
        Else
            ComboBox6.Enabled = False
        End If
    End Sub

    Private Sub ComboBox6_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox6.SelectedIndexChanged
        ' CheckBox5 follows the combo text, so it is ticked exactly when "百箇日" is chosen and
        ' cleared for any other choice.
        If ComboBox6.Text = "百箇日" Then CheckBox5.Checked = True Else CheckBox5.Checked = False
    End Sub

    Private Sub DataGridView1_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellContentClick

    End Sub

    Private Sub CheckBox6_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox6.CheckedChanged
        ' Unlike the other filter handlers, this one has no KEN check, so it reloads whenever the
        ' box changes, even while KEN is True.
        loadDATA(TextBox1.Text)
    End Sub
End Class
