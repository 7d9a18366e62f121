' Event handlers for the main entry form. Load locks controls with STOP_CTL, fills the combo
' boxes, copies the picker times into masked boxes and attaches a furigana converter whose
' readings are appended from TextBox4 to TextBox3. Activation runs START_CTL and ends the layout
' suspended in Load. Enter moves focus from control to control. Closing is cancelled and the form
' instead disposes itself and brings back frmMAINMENU. A picture dropped on PictureBox1 is copied
' into the INI's PICT folder under a name built from the receipt number and picture index. The
' shared ST flag stays False through Load until setup finishes, and ComboBox8's handler raises it
' only while TextBox15 is filled.
Imports System.Drawing.Printing

Partial Public Class frmMAIN
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Declared WithEvents so the Handles clauses below can bind to them; the four MaskedTextBox
    ''' fields (TextBox1, 10, 13 and 33) receive the HHmm times copied from the pickers in Load.
    ''' </summary>
    Friend WithEvents DateTimePicker1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox8 As System.Windows.Forms.TextBox
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents DateTimePicker2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents ComboBox2 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox3 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox4 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox5 As System.Windows.Forms.ComboBox
    Friend WithEvents DateTimePicker3 As System.Windows.Forms.DateTimePicker
    Friend WithEvents ComboBox6 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox7 As System.Windows.Forms.ComboBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents ComboBox8 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox9 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox10 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox11 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox12 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox13 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox14 As System.Windows.Forms.ComboBox
    Friend WithEvents TextBox15 As System.Windows.Forms.TextBox
    Friend WithEvents ComboBox15 As System.Windows.Forms.ComboBox
    Friend WithEvents DateTimePicker13 As System.Windows.Forms.DateTimePicker
    Friend WithEvents ComboBox16 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox17 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox18 As System.Windows.Forms.ComboBox
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents NumericUpDown10 As System.Windows.Forms.NumericUpDown
    Friend WithEvents ComboBox19 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox20 As System.Windows.Forms.ComboBox
    Friend WithEvents TextBox1 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents TextBox10 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents TextBox33 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents TextBox13 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents TextBox34 As System.Windows.Forms.TextBox
    Friend WithEvents ComboBox23 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox22 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox21 As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' Set once in Load and kept for the life of the form, so the converter watching TextBox4 stays
    ''' referenced and its Converted handler stays attached.
    ''' </summary>
    Private Property clsTextBox4Furi As IMEComp.Furigana
    '‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾
    '読込み処理
    '‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾
    Private Sub frmMAIN_Activated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Activated, Me.Shown
        ' Activated runs on every activation, so START_CTL and the move to TextBox4 repeat each
        ' time the form comes forward. Shown also runs it once: without a window manager Mono
        ' raises no Activated.
        START_CTL()

        ' 最初にレイアウト処理を終える
        ResumeLayout()
        ' The ResumeLayout above pairs with the SuspendLayout at the top of frmMAIN_Load, so the
        ' form lays out only after START_CTL has run.
        TextBox4.Focus()

    End Sub
    '‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾
    '閉じる処理
    '‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾
    Private Sub frmMAIN_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        CLSFRM()
        ' The close is cancelled every time; if frmMAINMENU is not among the open forms, the form
        ' simply stays on screen after CLSFRM.
        e.Cancel = True
        If My.Application.OpenForms.Item("frmMAINMENU") IsNot Nothing Then
            ' Dispose removes the form in place of the cancelled close, and only then is the menu
            ' shown, the same order Button2_Click uses.
            Dispose()
            frmMAINMENU.Show()
        End If
    End Sub

    ''' <summary>
    ''' KeyPreview, set at the end of Load, lets the form see Enter before the focused control;
    ''' Shift+Enter moves backward, plain Enter forward, visiting tab stops only, entering
    ''' containers and wrapping past the last control.
    ''' </summary>
    Private Sub frmMAIN_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.SelectNextControl(Me.ActiveControl, Not e.Shift, True, True, True)
        End If
    End Sub

    Private Sub frmMAIN_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' Marking the carriage return handled keeps the focused control from also receiving the
        ' Enter that KeyDown already used to move focus.
        If e.KeyChar = ControlChars.Cr Then
            e.Handled = True
        End If
    End Sub
    '‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾
    '初期処理
    '‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾
    Private Sub frmMAIN_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The layout stays suspended until frmMAIN_Activated calls ResumeLayout.
        SuspendLayout()

        '基本コントロールのロック
        STOP_CTL()
        ' ST stays False through setup and becomes True only at the end of the Try body; if any
        ' step throws, the Finally restores the cursor but ST remains False.
        ST = False

        '程度に依存する表示処理はここで行う
        Cursor.Current = Cursors.WaitCursor
        ' Try/Finally only restores the cursor; an exception still leaves Load.
        Try
            'コンボボックスのセット
            setCOMBOBOX()
            hoyocalc()

            ' This runs after setCOMBOBOX, so ComboBox15 already has its 担当 list when the default
            ' staff name is put into it.
            ComboBox15.Text = PET.担当

            ' Without AllowDrop, PictureBox1 raises neither DragEnter nor DragDrop.
            PictureBox1.AllowDrop = True

            '時刻
            TextBox1.Text = Format(DateTimePicker1.Value, "HHmm")
            ' HHmm gives a 24-hour time with no separator, so a picker showing 9:05 pm yields
            ' "2105".
            TextBox10.Text = Format(DateTimePicker2.Value, "HHmm")
            TextBox13.Text = Format(DateTimePicker3.Value, "HHmm")
            TextBox33.Text = Format(DateTimePicker13.Value, "HHmm")

            'ふりがな処理
            clsTextBox4Furi = New IMEComp.Furigana(TextBox4)
            ' Each reading the converter produces for TextBox4 is passed to clsFurigana_Converted,
            ' which appends it to TextBox3.
            AddHandler clsTextBox4Furi.Converted, AddressOf clsFurigana_Converted
            ST = True
        Finally
            Cursor.Current = Cursors.Default
        End Try

        '丸くする
        Button3.SetBounds(0, 0, 80, 80)
        ' SetBounds also moves Button3 to the top-left corner of its container; the ellipse spans
        ' 3 to 77 on both axes, so the clickable region is a circle 74 pixels across, centred in
        ' the 80×80 button.
        Dim myPath As New Drawing2D.GraphicsPath
        myPath.AddEllipse(New Rectangle(3, 3, 74, 74))
        Button3.Region = New Region(myPath)


        ' Needed for frmMAIN_KeyDown and frmMAIN_KeyPress to see keys meant for child controls.
        KeyPreview = True

    End Sub


    ''' <summary>
    ''' Each combo gets a category key with "0" as the third argument; several share a key: 4 and 5
    ''' (パターン), 6 and 7 (選択), 14 and 20 (納骨), 15 and 17 (担当).
    ''' </summary>
    Private Sub setCOMBOBOX()
        cmbSET(ComboBox1, "種類", "0")
        cmbSET(ComboBox2, "死因", "0")
        cmbSET(ComboBox3, "葬儀組合", "0")
        cmbSET(ComboBox4, "パターン", "0")
        cmbSET(ComboBox5, "パターン", "0")
        cmbSET(ComboBox6, "選択", "0")
        cmbSET(ComboBox7, "選択", "0")
        cmbSET(ComboBox8, "ご遺体", "0")
        cmbSET(ComboBox9, "ご葬儀", "0")
        cmbSET(ComboBox10, "ご火葬", "0")
        cmbSET(ComboBox11, "棺", "0")
        cmbSET(ComboBox12, "お骨上", "0")
        cmbSET(ComboBox13, "ご返骨", "0")
        cmbSET(ComboBox14, "納骨", "0")
        cmbSET(ComboBox15, "担当", "0")
        cmbSET(ComboBox16, "支払", "0")
        cmbSET(ComboBox17, "担当", "0")
        cmbSET(ComboBox18, "商品", "0")
        cmbSET(ComboBox19, "来館動機", "0")
        cmbSET(ComboBox20, "納骨", "0")
        cmbSET(ComboBox21, "棚グループ", "0")
        cmbSET(ComboBox22, "棚縦番", "0")
        cmbSET(ComboBox23, "棚横番", "0")
    End Sub

    ''' <summary>
    ''' On Enter, focus advances unless the TextBox is multiline and accepts Return, Ctrl is held in
    ''' a multiline TextBox, or Ctrl is held in a RichTextBox; those cases keep Enter for new lines.
    ''' </summary>
    Private Sub frmMAIN_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Enter Then
            If TypeOf ActiveControl Is TextBox Then
                Dim txt As TextBox = CType(ActiveControl, TextBox)
                If txt.Multiline Then
                    If txt.AcceptsReturn Then
                        Exit Sub
                    ElseIf e.Control Then
                        Exit Sub
                    End If
                End If
            ElseIf TypeOf ActiveControl Is RichTextBox Then
                If e.Control Then
                    Exit Sub
                End If
            End If

            ' ProcessTabKey(True) moves forward, so Shift+Enter moves back.
            ProcessTabKey(Not e.Shift)
            e.Handled = True
        End If
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        If TextBox8.Text = "" Then
            MessageBox.Show("住所を入力して下さい。")
            Exit Sub
        End If
        'frmMAPに渡す
        frmMAP.user_add = Trim(TextBox8.Text)

        ' The map dialog reads the trimmed address set in user_add just above.
        frmMAP.ShowDialog()
        ' frmMAP disposes itself to close; Mono then leaves the forms its dialog disabled (this one, the hidden menu) disabled.
        For Each F As Form In My.Application.OpenForms
            F.Enabled = True
        Next
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        '終了
        CLSFRM()
        ' Unlike FormClosing, when the menu is not open the form stays up after CLSFRM.
        If My.Application.OpenForms.Item("frmMAINMENU") Is Nothing Then
            Exit Sub
        End If
        Dispose()
        frmMAINMENU.Visible = True
    End Sub

    '////////////////////////////////////////////////////////////////////////
    '入力
    'TextBox4.Text
    '出力
    'TextBox3.Text
    '////////////////////////////////////////////////////////////////////////
    Private Sub clsFurigana_Converted(ByVal sender As Object, ByVal e As IMEComp.ConvertedEventArgs)
        ' Only readings where every character passes IsNarrow are kept; each is appended, so
        ' TextBox3 grows with every conversion until TextBox4 is emptied.
        If sender.Equals(TextBox4) AndAlso IsNarrow(e.FuriganaString) Then
            TextBox3.Text &= e.FuriganaString
        End If
    End Sub


    ''' <summary>
    ''' Returns False at the first character whose Asc code falls outside 0–255, meaning it does not
    ''' fit in one byte of the ANSI code page; "A1" gives 65 and 49 and returns True, and an empty
    ''' string skips the loop and returns True.
    ''' </summary>
    Private Function IsNarrow(ByVal s As String) As Boolean
        IsNarrow = True

        Dim SLen As Integer = Len(s)
        For i As Integer = 1 To SLen
            Dim TCode As Integer = Asc(Mid(s, i, 1))
            If TCode < 0 Or TCode > 255 Then
                IsNarrow = False
                Exit For
            End If
        Next
    End Function


    '//////////////////////////////////////////////////////////////////////////////
    '//////////////////////////////////////////////////////////////////////////////
    '//追加
    '//////////////////////////////////////////////////////////////////////////////
    '//////////////////////////////////////////////////////////////////////////////
    Private Sub TextBox_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox2.GotFocus, TextBox3.GotFocus, TextBox4.GotFocus, TextBox5.GotFocus, TextBox8.GotFocus, TextBox9.GotFocus,
            TextBox11.GotFocus, TextBox12.GotFocus, TextBox14.GotFocus, TextBox15.GotFocus, TextBox16.GotFocus, TextBox17.GotFocus,
            TextBox18.GotFocus, TextBox19.GotFocus, TextBox20.GotFocus, TextBox21.GotFocus, TextBox22.GotFocus, TextBox23.GotFocus,
            TextBox24.GotFocus, TextBox25.GotFocus, TextBox26.GotFocus, TextBox27.GotFocus, TextBox28.GotFocus, TextBox29.GotFocus,
            TextBox30.GotFocus, TextBox31.GotFocus, TextBox32.GotFocus, TextBox34.GotFocus, TextBox35.GotFocus, TextBox36.GotFocus,
            TextBox37.GotFocus, TextBox38.GotFocus, TextBox39.GotFocus, TextBox40.GotFocus
        ' Paired with TextBox_LostFocus: a listed box turns PaleTurquoise while focused and White
        ' afterwards, whatever colour it had before; the MaskedTextBox fields are not TextBoxes,
        ' cannot be listed, and never change colour here.
        Dim txt As TextBox = DirectCast(sender, TextBox)
        txt.BackColor = Color.PaleTurquoise
    End Sub

    Private Sub TextBox_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox2.LostFocus, TextBox3.LostFocus, TextBox4.LostFocus, TextBox5.LostFocus, TextBox8.LostFocus, TextBox9.LostFocus,
            TextBox11.LostFocus, TextBox12.LostFocus, TextBox14.LostFocus, TextBox15.LostFocus, TextBox16.LostFocus, TextBox17.LostFocus,
            TextBox18.LostFocus, TextBox19.LostFocus, TextBox20.LostFocus, TextBox21.LostFocus, TextBox22.LostFocus, TextBox23.LostFocus,
            TextBox24.LostFocus, TextBox25.LostFocus, TextBox26.LostFocus, TextBox27.LostFocus, TextBox28.LostFocus, TextBox29.LostFocus,
            TextBox30.LostFocus, TextBox31.LostFocus, TextBox32.LostFocus, TextBox34.LostFocus, TextBox35.LostFocus, TextBox36.LostFocus,
            TextBox37.LostFocus, TextBox38.LostFocus, TextBox39.LostFocus, TextBox40.LostFocus
        Dim txt As TextBox = DirectCast(sender, TextBox)
        txt.BackColor = Color.White
    End Sub

    Private Sub TextBox4_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox4.TextChanged
        If sender.Equals(TextBox4) Then
            ' Emptying TextBox4 also clears the accumulated reading in TextBox3, so a new name
            ' starts a fresh furigana.
            If Len(TextBox4.Text) = 0 Then
                TextBox3.Text = ""
            End If
        End If
    End Sub

    Private Sub PictureBox1_DragDrop(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles PictureBox1.DragDrop
        ' Only the first dropped path is used; DragEnter has already refused drops containing any
        ' path that is not an existing file.
        Dim files As String() = DirectCast(e.Data.GetData(DataFormats.FileDrop), String())

        If TextBox2.Text = "" Then
            MsgBox("登録前なので受付番号を取得します。")
            ' A receipt number is needed before the file can be named, so one is taken from
            ' getRENBAN when TextBox2 is blank.
            TextBox2.Text = getRENBAN()
        End If

        Dim stPath As String = files(0)
        PictureBox1.Image = Image.FromFile(stPath)
        '画像を保存
        Dim stSavePath As String = ZDLL.getIniVal("FOLDER", "PICT") & "\" & TextBox2.Text & Format(NumericUpDown10.Value, "-00") & clsZEBRA.Right(stPath, 4)
        ' With PICT set to C:\pic, TextBox2 "123" and NumericUpDown10 at 2, the saved name begins
        ' C:\pic\123-02, followed by what clsZEBRA.Right returns for the source path; savePIC is
        ' called before the file is copied.
        savePIC(TextBox2.Text, NumericUpDown10.Value, stSavePath)
        ' The count goes up by one only when the index exceeds it: "1" with index 2 becomes "2",
        ' and "1" with index 5 also becomes only "2"; Val of an empty box is 0.
        If NumericUpDown10.Value > Val(TextBox34.Text) Then
            TextBox34.Text = Val(TextBox34.Text) + 1
        End If

        System.IO.File.Copy(stPath, stSavePath, True)        '第2引数：既にファイルが存在する場合に上書きするか

    End Sub

    Private Sub PictureBox1_DragEnter(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles PictureBox1.DragEnter
        ' Effect is left at its default, refusing the drop, if any path fails File.Exists, which
        ' is also the case for folders.
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then
            Dim files As String() = DirectCast(e.Data.GetData(DataFormats.FileDrop), String())
            For Each stPath As String In files
                If System.IO.File.Exists(stPath) = False Then
                    Exit Sub
                End If
            Next
            e.Effect = DragDropEffects.Copy        'ドラッグ アンド ドロップを許可
        End If
    End Sub

    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        ' The PICT setting changes only on OK; cancelling leaves the INI untouched.
        Dim fbd As New FolderBrowserDialog

        '開始フォルダを指定する
        fbd.SelectedPath = ZDLL.getIniVal("FOLDER", "PICT")
        '新しいフォルダーを作成するボタンを表示する
        fbd.ShowNewFolderButton = True
        '上部に表示する説明テキストを指定する
        fbd.Description = "下記から希望の画像保存先フォルダを選択して下さい。"
        'ユーザーが選択したフォルダを取得する
        '「参照」ダイアログを表示する
        If fbd.ShowDialog() = DialogResult.OK Then
            MessageBox.Show(fbd.SelectedPath & " を選択しました")
            ZDLL.setIniVal("FOLDER", "PICT", fbd.SelectedPath)
        End If

    End Sub

    Private Sub Button10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button10.Click

        Dim ofd As OpenFileDialog = New OpenFileDialog
        With ofd                           ' コードの簡易化のため with文 にする
            .InitialDirectory = ZDLL.getIniVal("FOLDER", "DATA")
            .Filter = "mdb files (*.mdb)|*.mdb|All files (*.*)|*.*"
            .FilterIndex = 1
            .RestoreDirectory = True
            If ofd.ShowDialog() = Windows.Forms.DialogResult.OK Then
                MessageBox.Show(ofd.FileName & " を選択しました。")
                ' The full file name, not its folder, is stored under DATA, and Main then reruns
                ' startup with the new setting.
                ZDLL.setIniVal("FOLDER", "DATA", ofd.FileName)

                'スタートアップ処理
                Main()

            End If

        End With
    End Sub

    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
        Try
            ' Starting a folder path opens it in the shell's file browser; any failure is only
            ' reported in a message box.
            Process.Start(ZDLL.getIniVal("FOLDER", "PICT"))
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub

    Private Sub ComboBox8_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox8.SelectedIndexChanged
        ' Code running while TextBox15 is assigned sees ST as True; afterwards ST is False
        ' whatever it was before, including the True left by Load.
        ST = True
        TextBox15.Text = getOPTION("ご遺体", ComboBox8.Text, "金額")
        ST = False
    End Sub

End Class
