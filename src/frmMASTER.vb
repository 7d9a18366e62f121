' A settings and master-list screen that keeps company, printing and numbering settings in an ini
' file and edits tblINF lists in a SQLite database. On load, the text boxes are filled from the
' ini and ComboBox1 is filled with every distinct No and 項目 pair, written as "NN name". Choosing
' an entry runs loadDATA, which fills DataGridView1 with that item's rows and enables Button3.
' Button3 then replaces the stored rows with the grid's rows, and Button7 removes grid rows only
' while Button3 is enabled. Button1 writes the settings to the ini, then reads them back into the
' PET fields and the boxes.
Partial Public Class frmMASTER
    Inherits System.Windows.Forms.Form

    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox8 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' A masked box that holds the postal code saved under COMP/ZIP.
    ''' </summary>
    Friend WithEvents TextBox7 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox6 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox9 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox10 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox11 As System.Windows.Forms.TextBox
    Friend WithEvents ComboBox2 As System.Windows.Forms.ComboBox
    Friend WithEvents Label31 As System.Windows.Forms.Label
    ''' <summary>
    ''' Laid out by gridINI cases 2 and 3, which differ only in whether column headers show.
    ''' </summary>
    Friend WithEvents DataGridView2 As System.Windows.Forms.DataGridView
    Friend WithEvents DataGridView3 As System.Windows.Forms.DataGridView

    ''' <summary>
    ''' Applies one fixed layout, chosen by x, to a grid whose columns must already exist, or the
    ''' column indexing throws. Case 0 suits the five master columns built by loadDATA, and case 1
    ''' needs at least 17 columns. Cases 2 and 3 style DataGridView2 and case 4 styles
    ''' DataGridView3, while any other value changes nothing.
    ''' </summary>
    Private Sub gridINI(ByVal x As Integer)

        Select Case x
            Case 0
                With DataGridView1
                    ' The widths follow the SELECT order in loadDATA: No 40, 項目 150, 内容 300, 金額 80
                    ' and 備考 400.
                    .Columns(0).Width = 40
                    .Columns(1).Width = 150
                    .Columns(2).Width = 300
                    .Columns(3).Width = 80
                    .Columns(4).Width = 400
                    .Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                    .Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                    .Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                    ' The amount is right-aligned like the No column, and the text columns stay
                    ' left-aligned.
                    .Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                    .Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                    .AlternatingRowsDefaultCellStyle.BackColor = Color.AntiqueWhite
                End With
            Case 1
                With DataGridView1
                    .ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing

                    ' Five left-aligned leading columns are followed by twelve numeric columns (5
                    ' to 16), each 48 pixels wide and right-aligned.
                    .Columns(0).Width = 100
                    .Columns(1).Width = 97
                    .Columns(2).Width = 80
                    .Columns(3).Width = 80
                    .Columns(4).Width = 80
                    .Columns(5).Width = 48
                    .Columns(6).Width = 48
                    .Columns(7).Width = 48
                    .Columns(8).Width = 48
                    .Columns(9).Width = 48
                    .Columns(10).Width = 48
                    .Columns(11).Width = 48
                    .Columns(12).Width = 48
                    .Columns(13).Width = 48
                    .Columns(14).Width = 48
                    .Columns(15).Width = 48
                    .Columns(16).Width = 48

                    .Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                    .Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                    .Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                    .Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                    .Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                    .Columns(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                    .Columns(6).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                    .Columns(7).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                    .Columns(8).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                    .Columns(9).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                    .Columns(10).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                    .Columns(11).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                    .Columns(12).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                    .Columns(13).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                    .Columns(14).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                    .Columns(15).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                    .Columns(16).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                    .AlternatingRowsDefaultCellStyle.BackColor = Color.AntiqueWhite

                End With
            Case 2, 3
                With DataGridView2
                    If x = 2 Then
                        .ColumnHeadersVisible = False
                    Else
                        .ColumnHeadersVisible = True
                    End If
                    .RowHeadersVisible = False
                    .ScrollBars = ScrollBars.Vertical
                    ' Making the grid read-only in both modes leaves it for display only.
                    .ReadOnly = True

                    .Columns(0).Width = 100
                    .Columns(1).Width = 70
                    .Columns(2).Width = 70
                    .Columns(3).Width = 80

                    .Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                    .Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                    .Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                    .Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                    .AlternatingRowsDefaultCellStyle.BackColor = Color.AntiqueWhite

                End With


            Case 4
                With DataGridView3
                    ' Only a vertical scroll bar is set, so the four fixed widths (548 pixels in
                    ' all) must fit the control's width.
                    .ScrollBars = ScrollBars.Vertical
                    .ReadOnly = True
                    .ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing

                    .Columns(0).Width = 100
                    .Columns(1).Width = 48
                    .Columns(2).Width = 150
                    .Columns(3).Width = 250

                    .Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                    .Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                    .Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                    .Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                    .AlternatingRowsDefaultCellStyle.BackColor = Color.AntiqueWhite

                End With
        End Select

    End Sub


    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' The form is disposed once its dialog has ended, after the close (Mono never ends the dialog
        ' of a form disposed while shown).
        Me.BeginInvoke(New MethodInvoker(AddressOf Me.Dispose))
        Me.Close()
    End Sub

    ''' <summary>
    ''' Saves the list for the item chosen in ComboBox1. It deletes every tblINF row with that item
    ''' name, then inserts the grid rows in order. For "03 交通費", the first two characters give 項目No
    ''' 3, and Right of length 6 − 3 gives 項目名 "交通費". The delete matches by name only, and the
    ''' inserts use the number taken from the same text.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Dim SScmd As String = ""
        Dim EMSG As String = ""
        Dim Ecode As Long = 0
        Dim REC As SQLite.SQLiteDataReader = Nothing
        Dim i As Integer

        ' The Finally block restores the cursor on every path, including the early Exit Sub and a
        ' thrown exception.
        Cursor.Current = Cursors.WaitCursor
        Try

            Dim 項目No As Integer
            Dim 項目名 As String

            If ComboBox1.Text = "" Then
                Exit Sub
            Else
                ' 項目No is an Integer, so the leading part of the combo text must convert to a
                ' number. If it does not, the conversion throws and the Catch below shows the
                ' message.
                項目No = clsZEBRA.Left(ComboBox1.Text, 2)
                項目名 = clsZEBRA.Right(ComboBox1.Text, Len(ComboBox1.Text) - 3)
            End If

            ' Single quotes inside the name are doubled, so O'Neil becomes 'O''Neil' inside the
            ' SQL literal.
            SScmd = " DELETE  "
            SScmd = SScmd & " FROM"
            SScmd = SScmd & "  tblINF"
            SScmd = SScmd & " WHERE"
            SScmd = SScmd & "  tblINF.項目='" & Replace(項目名, "'", "''") & "'"

            If Not ZDLL.getDataReaderSQLite(basZEBRA.CURRENTDB, SScmd, REC, EMSG, Ecode) Then
                MessageBox.Show(Ecode & vbCr & EMSG, Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
            REC.Close()
            ' Stopping at RowCount − 2 leaves out the blank entry row at the end. For example, 3
            ' filled rows plus the entry row give RowCount 4, so i runs from 0 to 2.
            For i = 0 To DataGridView1.RowCount - 2
                ' An empty or Nothing 内容 cell ends the loop, so rows below the first blank one are
                ' not saved. The delete above has already removed them from the table.
                If DataGridView1.Item(2, i).Value = "" Then
                    Exit For
                End If
                SScmd = " INSERT INTO tblINF ("
                SScmd = SScmd & "  No,"
                SScmd = SScmd & "  項目,"
                SScmd = SScmd & "  順番,"
                SScmd = SScmd & "  内容,"
                SScmd = SScmd & "  金額,"
                SScmd = SScmd & "  備考 )"
                SScmd = SScmd & " SELECT "
                SScmd = SScmd & 項目No & ",'"
                SScmd = SScmd & Replace(項目名, "'", "''") & "',"
                ' 順番 is renumbered from 1 in grid order, and loadDATA reads it back with ORDER BY
                ' 順番, so rows removed with Button7 leave no gaps.
                SScmd = SScmd & (i + 1) & ",'"
                SScmd = SScmd & Replace(Convert.ToString(DataGridView1.Item(2, i).Value), "'", "''") & "',"
                ' A blank or non-numeric amount is stored as 0. For example, "abc" gives 0,
                ' "12.5" gives 12.5 and "1,500" gives 1500.
                If IsNumeric(DataGridView1.Item(3, i).Value) Then
                    SScmd = SScmd & Val(Replace(DataGridView1.Item(3, i).Value, ",", "")) & ",'"
                Else
                    SScmd = SScmd & "0,'"
                End If
                SScmd = SScmd & Replace(Convert.ToString(DataGridView1.Item(4, i).Value), "'", "''") & "'"

                ' Each insert runs on its own and its reader is closed. A failing row shows its code
                ' and message, and the loop goes on with the next row.
                If Not ZDLL.getDataReaderSQLite(basZEBRA.CURRENTDB, SScmd, REC, EMSG, Ecode) Then
                    MessageBox.Show(Ecode & vbCr & EMSG, Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)
                Else
                    REC.Close()
                End If
            Next
            REC.Close()
            ' Reloading shows exactly what was stored, including the renumbered order and the
            ' amounts converted to numbers.
            Me.loadDATA(clsZEBRA.Left(ComboBox1.Text, 2))

            MsgBox("更新しました。")

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        Finally
            Cursor.Current = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' Lets a data fill go on past a row that fails: e.Continue is always set, and only a
    ''' FormatException is logged to the console, with the first value of the row.
    ''' </summary>
    Private Sub FillErrorHandler(ByVal sender As Object, ByVal e As FillErrorEventArgs)

        If e.Errors.GetType() Is GetType(FormatException) Then
            System.Console.WriteLine("Error when attempting to update the value: {0}", e.Values(0))
        End If
        e.Continue = True
    End Sub


    ''' <summary>
    ''' Writes the twelve setting values to the ini, then reads each one back into the PET fields
    ''' and the boxes. That way both hold what the ini returned, not simply the typed text.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        ZDLL.setIniVal("PRT", "HAGAKI", TextBox3.Text)
        ZDLL.setIniVal("COMP", "COMPNAME", TextBox4.Text)
        ZDLL.setIniVal("COMP", "ZIP", TextBox7.Text)
        ZDLL.setIniVal("COMP", "ADD", TextBox8.Text)
        ZDLL.setIniVal("COMP", "TEL", TextBox1.Text)
        ZDLL.setIniVal("COMP", "FAX", TextBox2.Text)
        ZDLL.setIniVal("COMP", "BANK", TextBox5.Text)
        ZDLL.setIniVal("COMP", "NUM", TextBox6.Text)
        ' TextBox9, TextBox10, TextBox11 and ComboBox2 map to RENBAN keys NUM, HOYO, TAX and K.
        ' These in turn fill PET.連番識別, 日数調整, 消費税 and 税計算.
        ZDLL.setIniVal("RENBAN", "NUM", TextBox9.Text)
        ZDLL.setIniVal("RENBAN", "HOYO", TextBox10.Text)
        ZDLL.setIniVal("RENBAN", "TAX", TextBox11.Text)
        ZDLL.setIniVal("RENBAN", "K", ComboBox2.Text)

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

        TextBox4.Text = ZDLL.getIniVal("COMP", "COMPNAME")
        TextBox7.Text = ZDLL.getIniVal("COMP", "ZIP")
        TextBox8.Text = ZDLL.getIniVal("COMP", "ADD")
        TextBox1.Text = ZDLL.getIniVal("COMP", "TEL")
        TextBox2.Text = ZDLL.getIniVal("COMP", "FAX")
        TextBox3.Text = ZDLL.getIniVal("PRT", "HAGAKI")
        TextBox5.Text = ZDLL.getIniVal("COMP", "BANK")
        TextBox6.Text = ZDLL.getIniVal("COMP", "NUM")
        TextBox9.Text = ZDLL.getIniVal("RENBAN", "NUM")
        TextBox10.Text = ZDLL.getIniVal("RENBAN", "HOYO")
        TextBox11.Text = ZDLL.getIniVal("RENBAN", "TAX")
        ComboBox2.Text = ZDLL.getIniVal("RENBAN", "K")

        MessageBox.Show("保存しました。")

    End Sub

    ''' <summary>
    ''' Lets the user pick a font for TextBox3. Its name becomes the PRT/HAGAKI value that Button1
    ''' saves.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Dim fDialog As New FontDialog()

        fDialog.Font = Me.TextBox3.Font

        ' Setting the same minimum and maximum allows only size 21 in the dialog.
        fDialog.MaxSize = 21
        fDialog.MinSize = 21

        fDialog.FontMustExist = True
        fDialog.ScriptsOnly = True

        '選択したフォント名をテキストボックスに表示する
        If fDialog.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            TextBox3.Text = fDialog.Font.Name
            ' The box shows the chosen font, and its Text holds only the font name, which is what
            ' gets stored.
            TextBox3.Font = fDialog.Font
        End If

        '破棄する
        fDialog.Dispose()

    End Sub

    ''' <summary>
    ''' Picks the database file and stores its full path under FOLDER/DATA, the same key that Load
    ''' shows in Label31.
    ''' </summary>
    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click

        '[OpenFileDialog]オブジェクトの作成
        Dim openFileDialog As New OpenFileDialog()

        With openFileDialog
            ' 初期表示するフォルダを指定（オプション）．
            .InitialDirectory = ZDLL.getIniVal("FOLDER", "DATA")

            ' フィルタを指定（オプション）．
            .Filter = "mdb files (*.db,*.mdb,*.accdb)|*.db;*.mdb;*.accdb|All files (*.*)|*.*"
            ' フィルタのインデックスを設定（オプション）．
            .FilterIndex = 1
            'ファイル名の出しはじめをカレント・ディレクトリに設定（オプション）．
            .RestoreDirectory = True
            ' The label shows the value stored before the dialog opens, and this handler does not
            ' change it after a new choice.
            Label31.Text = ZDLL.getIniVal("FOLDER", "DATA")
            If openFileDialog.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                MessageBox.Show(openFileDialog.FileName & " を選択しました。")
                ZDLL.setIniVal("FOLDER", "DATA", openFileDialog.FileName)
                ' Main is called only after the new path has been written to the ini.
                Main()
            End If
        End With

    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        Dim fsd As New FolderBrowserDialog

        ' The dialog opens at the picture folder saved earlier under FOLDER/PICT.
        fsd.SelectedPath = ZDLL.getIniVal("FOLDER", "PICT")
        '「新規フォルダ」ボタンを表示する
        fsd.ShowNewFolderButton = True

        '説明ラベルの文字列を指定する
        fsd.Description = "下記から希望の画像保存先フォルダを選択して下さい。"

        'ダイアログを表示する
        If fsd.ShowDialog() = vbOK Then
            ' vbOK and DialogResult.OK share the value 1, so the comparison above holds when the
            ' user confirms.
            MessageBox.Show(fsd.SelectedPath & " を選択しました")
            ZDLL.setIniVal("FOLDER", "PICT", fsd.SelectedPath)
        End If
    End Sub

    ''' <summary>
    ''' Removes the current grid row, but only while Button3 is enabled, which loadDATA turns on
    ''' once a master list is shown.
    ''' </summary>
    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click

        If Button3.Enabled = False Then
            Exit Sub
        End If

        ' With no current cell, or on the blank entry row, there is no row to remove.
        If Me.DataGridView1.CurrentCell Is Nothing OrElse Me.DataGridView1.CurrentRow.IsNewRow Then
            Exit Sub
        End If
        ' The row is removed from the grid only, and it disappears from tblINF when Button3 next
        ' deletes and re-inserts the whole item.
        DataGridView1.Rows.RemoveAt(Me.DataGridView1.CurrentCell.RowIndex)
    End Sub

    ''' <summary>
    ''' Switches the shared USER_ADD flag on or off, and each press tells the user the new state.
    ''' </summary>
    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click

        If USER_ADD = False Then
            USER_ADD = True
            MessageBox.Show("新規ユーザ追加モードにしました。")
        Else
            USER_ADD = False
            MessageBox.Show("新規ユーザ追加モードを解除しました。")
        End If

    End Sub

    ''' <summary>
    ''' Fills the settings boxes from the ini, lists the master items and sets the other combos. It
    ''' also sets the date range to the current month, shows or hides the key field, and refreshes
    ''' the sales totals if that panel is showing.
    ''' </summary>
    Private Sub frmMASTER_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim REC As SQLite.SQLiteDataReader = Nothing
        Dim EMSG As String = ""
        Dim Ecode As Long = 0

        ' 設定は Button1 が書き戻すのと同じ ini の値を入れる
        TextBox4.Text = ZDLL.getIniVal("COMP", "COMPNAME")
        TextBox7.Text = ZDLL.getIniVal("COMP", "ZIP")
        TextBox8.Text = ZDLL.getIniVal("COMP", "ADD")
        TextBox1.Text = ZDLL.getIniVal("COMP", "TEL")
        TextBox2.Text = ZDLL.getIniVal("COMP", "FAX")
        TextBox3.Text = ZDLL.getIniVal("PRT", "HAGAKI")
        TextBox5.Text = ZDLL.getIniVal("COMP", "BANK")
        TextBox6.Text = ZDLL.getIniVal("COMP", "NUM")
        TextBox9.Text = ZDLL.getIniVal("RENBAN", "NUM")
        TextBox10.Text = ZDLL.getIniVal("RENBAN", "HOYO")
        TextBox11.Text = ZDLL.getIniVal("RENBAN", "TAX")
        ComboBox2.Text = ZDLL.getIniVal("RENBAN", "K")
        Label31.Text = ZDLL.getIniVal("FOLDER", "DATA")

        ' マスタの項目を "NN 項目" で並べる（Button3 が番号と名前に分ける）
        ComboBox1.Items.Clear()
        ' GROUP BY gives one entry per No and name pair. Format "00" pads 3 to "03", so the name
        ' always starts at the fourth character, which Button3 and the selection handler read.
        If ZDLL.getDataReaderSQLite(CURRENTDB, "SELECT No, 項目 FROM tblINF GROUP BY No, 項目 ORDER BY No;", REC, EMSG, Ecode) Then
            While REC.Read()
                ComboBox1.Items.Add(Format(REC(0), "00") & " " & REC(1))
            End While
            REC.Close()
        End If

        Call cmbSET(ComboBox4, "フィールド", "0")
        Call cmbSET(ComboBox5, "支払", "0")
        Call cmbSET(ComboBox6, "担当", "0")

        ' 今月の一日から月末まで
        DateTimePicker1.Value = Format(Now, "yyyy/MM/01")
        ' Adding one month to the first of the month, then taking away one day, gives the last day
        ' of the month: the 31st in a 31-day month and the 29th in a leap February.
        DateTimePicker2.Value = DateAdd(DateInterval.Day, -1, DateAdd(DateInterval.Month, 1, DateTimePicker1.Value))
        DateTimePicker3.Value = Now

        ' 認証キー欄は、保存された PW が認証キーと一致する時だけ隠す
        TextBox12.Visible = (ZDLL.getIniVal("LICENCE", "PW") <> lKey)
        ' The button follows the key field, so both appear or hide together.
        Button10.Visible = TextBox12.Visible

        ' 売上画面で開いた時は、今月で集計し直す
        If Panel4.Visible Then Call sum_URIAGE()
        ' It is set last, so it only becomes True after every control above has been filled.
        OpenLoad = True
    End Sub

    ''' <summary>
    ''' マスタの一項目（No）を順番どおりに DataGridView1 に出して編集できるようにする。
    ''' </summary>
    Public Sub loadDATA(ByVal No As Integer)
        ' Rebuilds DataGridView1 from the rows of item No and makes it editable. The layout it
        ' gives (five columns, with 内容, 金額 and 備考 at indexes 2 to 4) is what Button3 reads when
        ' saving.
        Dim REC As SQLite.SQLiteDataReader = Nothing
        Dim EMSG As String = ""
        Dim Ecode As Long = 0
        Dim i As Integer

        ' The number is passed as a parameter, so no quoting is needed here, unlike the name-based
        ' SQL in Button3.
        If Not ZDLL.getDataReaderSQLite(CURRENTDB, "SELECT No, 項目, 内容, 金額, 備考 FROM tblINF WHERE No = @No ORDER BY 順番;", REC, EMSG, Ecode, New SQLite.SQLiteParameter("@No", No)) Then
            MessageBox.Show(Ecode & vbCr & EMSG, Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        ' 行はグリッドに直接入れる（Mono のグリッドは表に結び付けると、新しい行を打ち込めない）。
        ' 入力の行にいるままだと Mono は入力の行を作り直さず、最後の行を入力の行にするので、先に離れる
        DataGridView1.CurrentCell = Nothing
        DataGridView1.DataSource = Nothing
        ' The columns are recreated from the reader's field names, so the grid always has the five
        ' SELECT columns in order before gridINI(0) indexes them.
        DataGridView1.Columns.Clear()
        For i = 0 To REC.FieldCount - 1
            DataGridView1.Columns.Add(REC.GetName(i), REC.GetName(i))
        Next
        While REC.Read()
            ' An upper bound of FieldCount − 1 gives one slot per field. GetValues fills them in
            ' order, and a NULL column arrives as DBNull.
            Dim v(REC.FieldCount - 1) As Object
            REC.GetValues(v)
            DataGridView1.Rows.Add(v)
        End While
        REC.Close()

        ' マスタを出している間は、グリッドのクリックで入金を引かない
        master_G = True
        ' The entry row lets the user type new lines, and Button3 leaves it out when saving.
        DataGridView1.AllowUserToAddRows = True
        Call gridINI(0)
        ' Enabling this button also allows Button7 to remove rows.
        Button3.Enabled = True
    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        ' SelectedIndex is −1 when the list is cleared or nothing is chosen, and without this
        ' check SelectedItem would be Nothing.
        If ComboBox1.SelectedIndex < 0 Then Exit Sub
        ' The first two characters, such as "03", are converted to the Integer No that loadDATA
        ' filters on.
        Call loadDATA(clsZEBRA.Left(ComboBox1.SelectedItem.ToString, 2))
    End Sub

End Class
