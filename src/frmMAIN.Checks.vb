' Input checks and focus feedback for the main form. Shared handlers tint combo boxes and numeric
' spinners pale turquoise while they have focus, and reset them and a group of masked boxes to
' white when focus leaves. Pressing Enter in an amount box reformats it with thousands separators,
' while a checkbox and three radio pairs enable or reset related inputs. Two buttons query the
' database named by CURRENTDB through ZDLL.getDataReaderSQLite. One reports whether a record with
' the same name and date already exists; the other shows a payment grid only while the mouse
' button is held down.
Option Explicit On

Imports System.Data.SQLite
Imports zebra_net.comFnc

Partial Public Class frmMAIN
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Declared WithEvents so the Handles clauses below can attach to them.
    ''' </summary>
    Friend WithEvents RadioButton3 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton4 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton5 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton6 As System.Windows.Forms.RadioButton
    Friend WithEvents TextBox25 As System.Windows.Forms.TextBox
    Friend WithEvents RadioButton15 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton16 As System.Windows.Forms.RadioButton
    Friend WithEvents CheckBox14 As System.Windows.Forms.CheckBox
    Friend WithEvents DataGridView2 As System.Windows.Forms.DataGridView

    Private Sub MaskedTextBox_LostFocus(sender As Object, e As EventArgs) Handles TextBox1.LostFocus, TextBox6.LostFocus, TextBox7.LostFocus, TextBox10.LostFocus, TextBox13.LostFocus, TextBox33.LostFocus
        ' The sender is converted to MaskedTextBox, so each control listed in this Handles clause
        ' must be a MaskedTextBox; any other type fails the conversion at run time.
        Dim CC As MaskedTextBox = sender
        CC.BackColor = Color.White
    End Sub

    ''' <summary>
    ''' This handler pairs with ComboBox_LostFocus below, which turns the focused combo box back to
    ''' white on leaving.
    ''' </summary>
    Private Sub ComboBox_GotFocus(sender As Object, e As EventArgs) Handles ComboBox1.GotFocus, ComboBox2.GotFocus, ComboBox3.GotFocus, ComboBox4.GotFocus, ComboBox5.GotFocus, ComboBox6.GotFocus,
            ComboBox7.GotFocus, ComboBox8.GotFocus, ComboBox9.GotFocus, ComboBox10.GotFocus, ComboBox11.GotFocus, ComboBox12.GotFocus,
            ComboBox13.GotFocus, ComboBox14.GotFocus, ComboBox15.GotFocus, ComboBox16.GotFocus, ComboBox17.GotFocus, ComboBox18.GotFocus,
            ComboBox19.GotFocus, ComboBox20.GotFocus, ComboBox21.GotFocus, ComboBox22.GotFocus, ComboBox23.GotFocus
        Dim CC As ComboBox = sender
        CC.BackColor = Color.PaleTurquoise
    End Sub

    Private Sub ComboBox_LostFocus(sender As Object, e As EventArgs) Handles ComboBox1.LostFocus, ComboBox2.LostFocus, ComboBox3.LostFocus, ComboBox4.LostFocus, ComboBox5.LostFocus, ComboBox6.LostFocus,
            ComboBox7.LostFocus, ComboBox8.LostFocus, ComboBox9.LostFocus, ComboBox10.LostFocus, ComboBox11.LostFocus, ComboBox12.LostFocus,
            ComboBox13.LostFocus, ComboBox14.LostFocus, ComboBox15.LostFocus, ComboBox16.LostFocus, ComboBox17.LostFocus, ComboBox18.LostFocus,
            ComboBox19.LostFocus, ComboBox20.LostFocus, ComboBox21.LostFocus, ComboBox22.LostFocus, ComboBox23.LostFocus
        Dim CC As ComboBox = sender
        CC.BackColor = Color.White
    End Sub

    ''' <summary>
    ''' This works like the combo box pair, but for the ten NumericUpDown controls.
    ''' </summary>
    Private Sub NumericUpDown_GotFocus(sender As Object, e As EventArgs) Handles NumericUpDown1.GotFocus, NumericUpDown2.GotFocus, NumericUpDown3.GotFocus, NumericUpDown4.GotFocus, NumericUpDown5.GotFocus, NumericUpDown6.GotFocus,
            NumericUpDown7.GotFocus, NumericUpDown8.GotFocus, NumericUpDown9.GotFocus, NumericUpDown10.GotFocus
        Dim CC As NumericUpDown = sender
        CC.BackColor = Color.PaleTurquoise
    End Sub

    Private Sub NumericUpDown_LostFocus(sender As Object, e As EventArgs) Handles NumericUpDown1.LostFocus, NumericUpDown2.LostFocus, NumericUpDown3.LostFocus, NumericUpDown4.LostFocus, NumericUpDown5.LostFocus, NumericUpDown6.LostFocus,
            NumericUpDown7.LostFocus, NumericUpDown8.LostFocus, NumericUpDown9.LostFocus, NumericUpDown10.LostFocus
        Dim CC As NumericUpDown = sender
        CC.BackColor = Color.White
    End Sub

    Private Sub CheckBox14_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox14.CheckedChanged
        ' DateTimePicker3 and TextBox13 are always enabled or disabled together, following the
        ' checkbox state.
        If CheckBox14.Checked = True Then
            DateTimePicker3.Enabled = True
            TextBox13.Enabled = True
        Else
            DateTimePicker3.Enabled = False
            TextBox13.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Entering either button of this pair unchecks both, so the pair has no selection until a
    ''' button is checked afterwards. The same rule holds for the 5/6 and 15/16 pairs below.
    ''' </summary>
    Private Sub RadioButton3_Enter(sender As Object, e As EventArgs) Handles RadioButton3.Enter
        RadioButton3.Checked = False
        RadioButton4.Checked = False
    End Sub

    Private Sub RadioButton4_Enter(sender As Object, e As EventArgs) Handles RadioButton4.Enter
        RadioButton3.Checked = False
        RadioButton4.Checked = False
    End Sub

    Private Sub RadioButton5_Enter(sender As Object, e As EventArgs) Handles RadioButton5.Enter
        RadioButton5.Checked = False
        RadioButton6.Checked = False
    End Sub

    Private Sub RadioButton6_Enter(sender As Object, e As EventArgs) Handles RadioButton6.Enter
        RadioButton5.Checked = False
        RadioButton6.Checked = False
    End Sub

    Private Sub RadioButton15_Enter(sender As Object, e As EventArgs) Handles RadioButton15.Enter
        RadioButton15.Checked = False
        RadioButton16.Checked = False
    End Sub

    Private Sub RadioButton16_Enter(sender As Object, e As EventArgs) Handles RadioButton16.Enter
        RadioButton15.Checked = False
        RadioButton16.Checked = False
    End Sub

    Private Sub Button19_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub Button19_Click_1(sender As Object, e As EventArgs) Handles Button19.Click

        ' This handler checks for a duplicate before saving, matching on the name in TextBox4 and
        ' the date in DateTimePicker2.
        Dim RS As SQLiteDataReader
        Dim errMessage As String = ""
        Dim errNumber As Long = 0
        Dim SQL As String = ""

        RS = Nothing

        SQL = " SELECT"
        SQL = SQL & "  tblUKETUKE.遺族名,"
        SQL = SQL & "  tblUKETUKE.命日時"
        SQL = SQL & " FROM"
        SQL = SQL & "  tblUKETUKE"
        SQL = SQL & " WHERE"
        ' Single quotes are doubled so that a name such as a'b becomes a''b and stays inside the
        ' SQL string literal.
        SQL = SQL & "  tblUKETUKE.遺族名='" & Replace(TextBox4.Text, "'", "''") & "'"
        ' Only the date part is used, formatted as yyyy-MM-dd. The comparison is exact text
        ' equality, so the stored value must be in that same form to match.
        SQL = SQL & "  AND tblUKETUKE.命日時='" & Format(DateTimePicker2.Value.Date, "yyyy-MM-dd") & "';"

        ' On a False return, the error number and message are shown, and any reader that was
        ' handed back is closed before leaving.
        If ZDLL.getDataReaderSQLite(CURRENTDB, SQL, RS, errMessage, errNumber) = False Then
            MessageBox.Show(CStr(errNumber) & vbCr & errMessage, Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)
            If RS IsNot Nothing Then RS.Close()
            Exit Sub
        End If

        ' Only whether a matching row exists matters; none of its values are read.
        If RS.HasRows Then
            MessageBox.Show("既に同一遺族名と同一命日で登録があります。", "重複チェック", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Else
            MessageBox.Show("新規登録です。", "重複チェック", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
        RS.Close()


    End Sub

    Private Sub TextBox_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBox14.KeyDown, TextBox15.KeyDown, TextBox17.KeyDown, TextBox16.KeyDown, TextBox19.KeyDown, TextBox18.KeyDown,
            TextBox21.KeyDown, TextBox20.KeyDown, TextBox31.KeyDown, TextBox25.KeyDown
        ' KeyData includes modifier keys, so Shift+Enter or Ctrl+Enter do not trigger the
        ' reformat.
        If e.KeyData = Keys.Enter Then
            Dim CC As TextBox = sender
            ' Commas are stripped, then Val reads the leading number and Format regroups it. For
            ' example, 1,234abc becomes 1234abc, Val gives 1234, and the box shows 1,234. An empty
            ' box becomes 0, and 12.6 is rounded to 13 by the #,##0 pattern.
            CC.Text = Format(Val(Replace(CC.Text, ",", "")), "#,##0")
        End If
    End Sub

    ''' <summary>
    ''' This works with Button20_MouseUp as a press-and-hold view: the grid is filled and shown on
    ''' mouse down and hidden on release.
    ''' </summary>
    Private Sub Button20_MouseDown(sender As Object, e As MouseEventArgs) Handles Button20.MouseDown

        Dim RS As SQLiteDataReader = Nothing
        Dim DT As New DataTable
        Dim errMessage As String = ""
        Dim errNumber As Long = 0
        Dim SQL As String = ""

        ' With no ID in TextBox2 there is nothing to look up, so the grid stays as it was.
        If TextBox2.Text = "" Then Exit Sub

        SQL = " SELECT"
        SQL = SQL & "  入金日時,"
        SQL = SQL & "  入金額,"
        SQL = SQL & "  支払い方法,"
        SQL = SQL & "  入金担当"
        SQL = SQL & " FROM"
        SQL = SQL & "  tblNYUKIN"
        SQL = SQL & " WHERE"
        SQL = SQL & "  受付ID = '" & Replace(TextBox2.Text, "'", "''") & "'"
        ' Newest payments come first, because the rows are sorted by 入金日時 in descending order.
        SQL = SQL & "  ORDER BY 入金日時 DESC;"

        If ZDLL.getDataReaderSQLite(CURRENTDB, SQL, RS, errMessage, errNumber) = False Then
            MessageBox.Show(CStr(errNumber) & vbCr & errMessage, Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)
            If RS IsNot Nothing Then RS.Close()
            Exit Sub
        End If

        ' The reader's rows are copied into a DataTable so the grid binds to data in memory rather
        ' than to the open reader.
        DT.Load(RS, LoadOption.OverwriteChanges)

        DataGridView2.DataSource = DT
        With DataGridView2
            .Visible = True
            .ColumnHeadersVisible = False
            .RowHeadersVisible = False
            .ScrollBars = ScrollBars.Vertical
            .ReadOnly = True

            ' The column indexes follow the order of the SELECT list: 0 is 入金日時, 1 is 入金額
            ' (right-aligned as an amount), 2 is 支払い方法 and 3 is 入金担当.
            .Columns(0).Width = 100
            .Columns(1).Width = 70
            .Columns(2).Width = 70
            .Columns(3).Width = 80

            .Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            .AlternatingRowsDefaultCellStyle.BackColor = System.Drawing.Color.AntiqueWhite

        End With

        ' TextBox25 receives the value returned by getNYUKIN_HISTORY for the same ID. That box
        ' also takes the Enter-key comma formatting above.
        TextBox25.Text = getNYUKIN_HISTORY(TextBox2.Text)

        RS.Close()

    End Sub

    Private Sub Button20_MouseUp(sender As Object, e As MouseEventArgs) Handles Button20.MouseUp
        ' Hiding the grid on release means it is visible only while the button is held down.
        DataGridView2.Visible = False
    End Sub

    Private Sub Panel6_Paint(sender As Object, e As PaintEventArgs) Handles Panel6.Paint

    End Sub
End Class
