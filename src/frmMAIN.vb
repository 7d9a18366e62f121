Imports System.Data.SQLite
Imports System.ComponentModel
Imports System.Drawing.Printing


Partial Public Class frmMAIN
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Only an explicit Dispose releases components; the finalizer path passes False.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Runs in Finally so the form itself is disposed even when releasing components
            ' throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    Private WithEvents PrintDocument1 As Printing.PrintDocument = New Printing.PrintDocument

    Public RENZOKU_U As Boolean = False
    Public renp As Integer = 0

    Private fastOPEN As Boolean = False

    Public Sub New()
        InitializeComponent()
    End Sub

    '項目と、その値を持つコントロール（読む順：ふりがなは名前の後、金額は選択の後）
    Private Const FLDS As String = "受付人数 担当 遺族名 フリガナ 郵便番号 住所 自宅電話 携帯 種類 名前 体重 命日時刻 享年 " &
        "死因 死因コメント 備考 来館動機 来館備考 紹介料 葬儀組合 葬儀組合２ 葬儀組合３ 葬儀組合４ 火葬報告 位牌 写真 利用日数 " &
        "お通夜確認 お通夜日時 お通夜金額 ご遺体 ご遺体確認 ご遺体日時 ご遺体金額 ご葬儀 ご葬儀確認 ご葬儀日時 ご葬儀金額 " &
        "ご火葬 ご火葬確認 ご火葬日時 ご火葬金額 お棺 お棺金額 お骨上 お骨上２ お骨上３ お骨上確認 お骨上日時 お骨上金額 " &
        "ご返骨 ご返骨確認 ご返骨日時 ご返骨金額 納骨棚 納骨確認 納骨期間開始 納骨期間年数 納骨金額 棚Z 棚Y 棚X " &
        "永代供養 永代供養確認 永代供養金額 納骨日 セレモニー写真数 メッセージ 本四十九日 理由 支払い方法 入金担当 入金日時 " &
        "入金合計 小計 消費税 合計 残額 メモ 四十九日出席 百箇日出席 一周忌出席 三回忌出席"

    ''' <summary>
    ''' Returns the controls in the same order as the words of FLDS: both hold 83 entries, and
    ''' LoadDATA and Button3_Click pair them by index. A new field must go in at the same position
    ''' in both lists, or every later column gets the wrong control's value.
    ''' </summary>
    Private Function FLDCTL() As Control()
        Return {NumericUpDown1, ComboBox15, TextBox4, TextBox3, TextBox7, TextBox8, TextBox5, TextBox6, ComboBox1, TextBox9, NumericUpDown2, TextBox10, NumericUpDown8,
            ComboBox2, TextBox12, TextBox11, ComboBox19, TextBox30, TextBox40, ComboBox3, ComboBox4, ComboBox5, TextBox32, CheckBox1, ComboBox6, ComboBox7, NumericUpDown3,
            CheckBox2, DateTimePicker4, TextBox14, ComboBox8, CheckBox3, DateTimePicker5, TextBox15, ComboBox9, CheckBox4, DateTimePicker6, TextBox17,
            ComboBox10, CheckBox5, DateTimePicker7, TextBox16, ComboBox11, TextBox19, ComboBox12, NumericUpDown4, NumericUpDown5, CheckBox6, DateTimePicker8, TextBox18,
            ComboBox13, CheckBox7, DateTimePicker9, TextBox21, ComboBox14, CheckBox8, DateTimePicker10, NumericUpDown6, TextBox20, ComboBox21, ComboBox22, ComboBox23,
            ComboBox20, CheckBox9, TextBox31, DateTimePicker14, NumericUpDown7, TextBox28, DateTimePicker12, TextBox27, ComboBox16, ComboBox17, DateTimePicker11,
            TextBox25, TextBox22, TextBox23, TextBox24, TextBox26, TextBox39, CheckBox10, CheckBox11, CheckBox12, CheckBox13}
    End Function

    '二択の項目：項目、ボタン、値、ボタン、値
    Private Function RADIOS() As Object()
        ' Each entry is {column, button A, value A, button B, value B}. The elements are typed
        ' Object, so `.Checked` on them is resolved late-bound at run time.
        Return {New Object() {"性別", RadioButton17, "女", RadioButton18, "男"}, New Object() {"雌雄", RadioButton1, "男の子", RadioButton2, "女の子"},
            New Object() {"お通夜", RadioButton4, "無", RadioButton3, "有"}, New Object() {"写真返却", RadioButton10, "未", RadioButton9, "済"},
            New Object() {"アレンジ写真", RadioButton12, "有", RadioButton11, "無"}, New Object() {"セレモニー郵送", RadioButton14, "有", RadioButton13, "無"},
            New Object() {"法要案内", RadioButton8, "要", RadioButton7, "不要"}, New Object() {"納骨OP", RadioButton6, "半枠", RadioButton5, "全枠"},
            New Object() {"永代供養OP", RadioButton16, "即日", RadioButton15, "法要後"}}
    End Function

    ''' <summary>
    ''' These are the money boxes. getVAL stores their text as a whole number, and setVAL shows the
    ''' number with thousands separators.
    ''' </summary>
    Private Function KINGAKU(ByVal C As Control) As Boolean
        Return New Control() {TextBox14, TextBox15, TextBox16, TextBox17, TextBox18, TextBox19, TextBox20, TextBox21, TextBox22, TextBox23, TextBox24, TextBox25, TextBox26, TextBox31, TextBox40}.Contains(C)
    End Function

    ''' <summary>
    ''' Turns a control's content into the value stored in its column. NumericUpDown gives Decimal,
    ''' CheckBox gives Boolean, DateTimePicker gives formatted text, and a money box gives Long or
    ''' DBNull.
    ''' </summary>
    Private Function getVAL(ByVal C As Control) As Object
        If TypeOf C Is NumericUpDown Then Return DirectCast(C, NumericUpDown).Value
        If TypeOf C Is CheckBox Then Return DirectCast(C, CheckBox).Checked
        If TypeOf C Is DateTimePicker Then
            Dim D As Date = DirectCast(C, DateTimePicker).Value
            ' Only these three pickers are stored as a bare date. Every other picker keeps hours
            ' and minutes.
            If C Is DateTimePicker10 OrElse C Is DateTimePicker11 OrElse C Is DateTimePicker12 Then Return Format(D, "yyyy-MM-dd")
            Return Format(D, "yyyy-MM-dd HH:mm")
        End If
        ' A masked box nobody typed into still has Text made of its literal characters, so it is
        ' saved as "" instead.
        If TypeOf C Is MaskedTextBox AndAlso DirectCast(C, MaskedTextBox).MaskedTextProvider.AssignedEditPositionCount = 0 Then Return ""
        ' Commas are stripped and Val reads up to the first character that isn't numeric. For
        ' example, "1,234円" becomes "1234円", then 1234. "1.5" becomes 2 through CLng's rounding,
        ' and an empty box is stored as NULL.
        If KINGAKU(C) Then Return If(C.Text = "", DBNull.Value, CLng(Val(Replace(C.Text, ",", ""))))
        Return C.Text
    End Function

    ''' <summary>
    ''' Inverse of getVAL used by LoadDATA. A NULL column leaves the control exactly as CLSFRM left
    ''' it.
    ''' </summary>
    Private Sub setVAL(ByVal C As Control, ByVal V As Object)
        If IsDBNull(V) Then Exit Sub
        If TypeOf C Is NumericUpDown Then
            ' NumericUpDown throws if the stored number lies outside its Minimum and Maximum.
            DirectCast(C, NumericUpDown).Value = CDec(V)
        ElseIf TypeOf C Is CheckBox Then
            DirectCast(C, CheckBox).Checked = CBool(V)
        ElseIf TypeOf C Is DateTimePicker Then
            ' Text that isn't a date leaves the picker unchanged instead of throwing.
            If IsDate(V) Then DirectCast(C, DateTimePicker).Value = CDate(V)
        ElseIf KINGAKU(C) Then
            ' For example, a stored 12345 shows as "12,345", which getVAL reads back as 12345.
            C.Text = Format(Val(V), "#,##0")
        Else
            C.Text = CStr(V)
        End If
    End Sub

    ''' <summary>値を返さない SQL を実行する（値は引数で渡す）</summary>
    Private Function DOSQL(ByVal SQL As String, ByVal ParamArray PRM() As SQLiteParameter) As Boolean
        Dim RS As SQLiteDataReader = Nothing
        Dim errMessage As String = ""
        Dim errNumber As Long = 0
        If ZDLL.getDataReaderSQLite(CURRENTDB, SQL, RS, errMessage, errNumber, PRM) = False Then
            MessageBox.Show(CStr(errNumber) & vbCr & errMessage, Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)
            Return False
        End If
        RS.Close()
        Return True
    End Function

    '‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾
    'コントロールの表示と停止
    '‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾
    Private Sub STOP_CTL()
        ' Hides and disables the same seven panels that START_CTL restores.
        For Each P As Panel In {Panel1, Panel2, Panel3, Panel4, Panel5, Panel6, Panel7}
            P.Visible = False
            P.Enabled = False
        Next
    End Sub

    ''' <summary>
    ''' Enables each panel before showing it, so no panel appears while still disabled.
    ''' </summary>
    Private Sub START_CTL()
        For Each P As Panel In {Panel1, Panel2, Panel3, Panel4, Panel5, Panel6, Panel7}
            P.Enabled = True
            P.Visible = True
        Next
    End Sub

    '‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾
    '新しい伝票（画面を空にする）
    '‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾
    Private Sub CLSFRM()
        ' An empty ID makes the next save in Button3_Click take a new number from getRENBAN
        ' instead of overwriting the previous record.
        TextBox2.Text = ""
        CLR(Me)
        ' CLR blanked these boxes, so they are set back to "0" for the totals and the option
        ' entry.
        For Each T As TextBox In {TextBox22, TextBox23, TextBox24, TextBox25, TextBox26, TextBox29, TextBox34, TextBox40}
            T.Text = "0"
        Next
        ' CLR put these at their Minimum; the form expects 1 here instead.
        For Each N As NumericUpDown In {NumericUpDown1, NumericUpDown6, NumericUpDown9, NumericUpDown10}
            N.Value = 1
        Next
        ' Checked means Button3_Click saves a cremation date/time. Unchecked saves "".
        CheckBox14.Checked = True
        ComboBox15.Text = PET.担当
        ' CLR set the pickers to Now, so each time box starts as the current time in four-digit
        ' HHmm form.
        TextBox1.Text = Format(DateTimePicker1.Value, "HHmm")
        TextBox10.Text = Format(DateTimePicker2.Value, "HHmm")
        TextBox13.Text = Format(DateTimePicker3.Value, "HHmm")
        TextBox33.Text = Format(DateTimePicker13.Value, "HHmm")
        DataGridView1.DataSource = Nothing
        PictureBox1.Image = My.Resources.noimage1
        ALLSUM()
    End Sub

    ''' <summary>
    ''' Recurses only into Panel and GroupBox. Controls inside any other kind of container keep
    ''' their values.
    ''' </summary>
    Private Sub CLR(ByVal P As Control)
        For Each C As Control In P.Controls
            If TypeOf C Is TextBoxBase Then
                C.Text = ""
            ElseIf TypeOf C Is ComboBox Then
                ' Resetting the index alone can leave typed text in an editable combo, so Text is
                ' cleared too.
                DirectCast(C, ComboBox).SelectedIndex = -1
                C.Text = ""
            ElseIf TypeOf C Is CheckBox Then
                DirectCast(C, CheckBox).Checked = False
            ElseIf TypeOf C Is RadioButton Then
                DirectCast(C, RadioButton).Checked = False
            ElseIf TypeOf C Is NumericUpDown Then
                DirectCast(C, NumericUpDown).Value = DirectCast(C, NumericUpDown).Minimum
            ElseIf TypeOf C Is DateTimePicker Then
                DirectCast(C, DateTimePicker).Value = Now
            End If
            If TypeOf C Is Panel OrElse TypeOf C Is GroupBox Then CLR(C)
        Next
    End Sub

    '‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾
    '伝票の読込み
    '‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾
    Public Sub LoadDATA(ByVal 受付ID As String)
        Dim RS As SQLiteDataReader = Nothing
        Dim errMessage As String = ""
        Dim errNumber As Long = 0

        ' Clearing first matters because setVAL skips NULL columns. Without it, those fields would
        ' keep the previous record's values.
        CLSFRM()
        If ZDLL.getDataReaderSQLite(CURRENTDB, "SELECT * FROM tblUKETUKE WHERE 受付ID = @受付ID;", RS, errMessage, errNumber, New SQLiteParameter("@受付ID", 受付ID)) = False Then
            MessageBox.Show(CStr(errNumber) & vbCr & errMessage, Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        ' An unknown ID leaves a blank form with an empty ID, so saving would create a new record.
        If Not RS.Read() Then
            RS.Close()
            Exit Sub
        End If

        ' Save reuses this ID, so editing a loaded record replaces its row.
        TextBox2.Text = RS("受付ID")
        If IsDate(RS("受付日時")) Then
            DateTimePicker1.Value = CDate(RS("受付日時"))
            TextBox1.Text = Format(DateTimePicker1.Value, "HHmm")
        End If
        ' Only the date part matters here. The time goes to TextBox10 through the 命日時刻 column in
        ' the loop below.
        setVAL(DateTimePicker2, RS("命日時"))
        Dim CTL() As Control = FLDCTL()
        Dim NM() As String = Split(FLDS, " ")
        ' Reads each column by name from FLDS into its matching control.
        For I As Integer = 0 To NM.Length - 1
            setVAL(CTL(I), RS(NM(I)))
        Next
        For Each R As Object() In RADIOS()
            ' Appending "" turns NULL into "", which matches neither value, so both buttons stay
            ' unchecked.
            R(1).Checked = (RS(R(0)) & "" = R(2))
            R(3).Checked = (RS(R(0)) & "" = R(4))
        Next
        ' Mirrors Button3_Click, which stores "" when CheckBox14 is off.
        CheckBox14.Checked = (RS("火葬日時") & "" <> "")
        If IsDate(RS("火葬日時")) Then
            DateTimePicker3.Value = CDate(RS("火葬日時"))
            TextBox13.Text = Format(DateTimePicker3.Value, "HHmm")
        End If
        If IsDate(RS("合同法要日時")) Then
            DateTimePicker13.Value = CDate(RS("合同法要日時"))
            TextBox33.Text = Format(DateTimePicker13.Value, "HHmm")
        End If
        ' The reader is closed before the following helpers run their own queries.
        RS.Close()

        getITEM(受付ID)
        ' TextBox25 is also the control for 入金合計 in FLDS. The value just loaded is replaced by
        ' what getNYUKIN_HISTORY returns.
        TextBox25.Text = getNYUKIN_HISTORY(受付ID)
        ' PICMAX gives the highest picture number, not a count. Picture 1 is shown only when that
        ' number is above zero.
        TextBox34.Text = PICMAX(受付ID)
        If Val(TextBox34.Text) > 0 Then getPICT(受付ID, 1)
        ALLSUM()
    End Sub

    ''' <summary>オプションの一覧（列 1 が商品、列 3 が金額）</summary>
    Private Sub getITEM(ByVal 受付ID As String)
        Dim RS As SQLiteDataReader = Nothing
        Dim DT As New DataTable
        Dim errMessage As String = ""
        Dim errNumber As Long = 0
        ' When the query fails, DT stays without columns, and the check below skips the column
        ' setup.
        If ZDLL.getDataReaderSQLite(CURRENTDB, "SELECT 番号, 商品, 数量, 金額 FROM tblOPTION WHERE 受付ID = @受付ID ORDER BY 番号;", RS, errMessage, errNumber, New SQLiteParameter("@受付ID", 受付ID)) Then
            DT.Load(RS)
            RS.Close()
        End If
        DataGridView1.DataSource = DT
        ' Column widths are set by position, so the grid needs all four selected columns.
        If DataGridView1.ColumnCount < 4 Then Exit Sub
        With DataGridView1
            ' Mono draws no cell text in the designer's cell font under a Japanese locale; the grid's
            ' own font is the same face on Windows.
            .DefaultCellStyle.Font = .Font
            .Columns(0).Width = 40
            .Columns(1).Width = 170
            .Columns(2).Width = 40
            .Columns(3).Width = 90
            ' Shows the amount column with thousands separators, aligned right.
            .Columns(3).DefaultCellStyle.Format = "#,##0"
            .Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        End With
    End Sub

    ''' <summary>オプションの行（商品・数量・金額）を一覧と表に加える</summary>
    Private Sub saveITEM()
        ' The next 番号 is computed inside the same statement, per 受付ID. With rows 1 and 2 present
        ' the new row gets 3; with none it gets 1. The amount gets the same comma stripping as
        ' getVAL.
        DOSQL("INSERT INTO tblOPTION (受付ID, 番号, 商品, 数量, 金額) VALUES (@受付ID, (SELECT IFNULL(MAX(番号), 0) + 1 FROM tblOPTION WHERE 受付ID = @受付ID), @商品, @数量, @金額);",
              New SQLiteParameter("@受付ID", TextBox2.Text), New SQLiteParameter("@商品", ComboBox18.Text),
              New SQLiteParameter("@数量", NumericUpDown9.Value), New SQLiteParameter("@金額", CLng(Val(Replace(TextBox29.Text, ",", "")))))
        ' Reloads the grid so the new row appears with its assigned number.
        getITEM(TextBox2.Text)
    End Sub

    '‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾
    '写真
    '‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾
    Private Function PICFILE(ByVal 受付ID As String, ByVal 番号 As Integer, ByVal TXT As TextBox) As String
        ' Stored paths may use backslashes. Replacing them with the platform's separator lets the
        ' file be found on systems that use "/".
        Return getPICNAME(受付ID, 番号, TXT).Replace("\", IO.Path.DirectorySeparatorChar)
    End Function

    Private Sub getPICT(ByVal 受付ID As String, ByVal 番号 As Integer)
        ' Cleared before getPICNAME receives it as TXT.
        TextBox28.Text = ""
        Dim F As String = PICFILE(受付ID, 番号, TextBox28)
        ' An empty name or a missing file shows the placeholder image instead of throwing.
        If F <> "" AndAlso IO.File.Exists(F) Then
            PictureBox1.Image = Image.FromFile(F)
        Else
            PictureBox1.Image = My.Resources.noimage1
        End If
    End Sub

    ''' <summary>
    ''' Returns the highest picture number for the ID as text. It is "0" when there are no pictures
    ''' or the query fails.
    ''' </summary>
    Private Function PICMAX(ByVal 受付ID As String) As String
        Dim RS As SQLiteDataReader = Nothing
        Dim errMessage As String = ""
        Dim errNumber As Long = 0
        Dim N As String = "0"
        If ZDLL.getDataReaderSQLite(CURRENTDB, "SELECT IFNULL(MAX(番号), 0) FROM tblPICT WHERE 受付ID = @受付ID;", RS, errMessage, errNumber, New SQLiteParameter("@受付ID", 受付ID)) Then
            If RS.Read() Then N = CStr(RS(0))
            RS.Close()
        End If
        Return N
    End Function

    Private Sub Button17_Click(sender As Object, e As EventArgs) Handles Button17.Click
        ' Acts on the picture number chosen in NumericUpDown10. Passing Nothing gives getPICNAME
        ' no text box.
        Dim F As String = PICFILE(TextBox2.Text, NumericUpDown10.Value, Nothing)
        If F = "" Then Exit Sub
        PictureBox1.Image = My.Resources.noimage1
        ' File.Delete does not throw when the file itself is already gone.
        IO.File.Delete(F)
        DOSQL("DELETE FROM tblPICT WHERE 受付ID = @受付ID AND 番号 = @番号;", New SQLiteParameter("@受付ID", TextBox2.Text), New SQLiteParameter("@番号", NumericUpDown10.Value))
        TextBox28.Text = ""
        ' Deleting the top picture lowers the maximum. Deleting one in the middle leaves a gap.
        TextBox34.Text = PICMAX(TextBox2.Text)
    End Sub

    Private Sub Button18_Click(sender As Object, e As EventArgs) Handles Button18.Click
        ' Updates the message of the picture selected in NumericUpDown10. If no such row exists,
        ' nothing is changed and no error is shown.
        DOSQL("UPDATE tblPICT SET メッセージ = @メッセージ WHERE 受付ID = @受付ID AND 番号 = @番号;", New SQLiteParameter("@メッセージ", TextBox28.Text),
              New SQLiteParameter("@受付ID", TextBox2.Text), New SQLiteParameter("@番号", NumericUpDown10.Value))
    End Sub

    '‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾
    '保存
    '‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾
    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        ' A new record gets its ID before the values are collected, because the ID is saved in
        ' 受付ID and in 検索用.
        If TextBox2.Text = "" Then TextBox2.Text = getRENBAN()

        Dim NM As New List(Of String)(Split(FLDS, " "))
        Dim VL As New List(Of Object)
        For Each C As Control In FLDCTL()
            VL.Add(getVAL(C))
        Next
        ' Stores the value of whichever button is checked, or "" when neither is.
        For Each R As Object() In RADIOS()
            NM.Add(R(0))
            VL.Add(If(R(1).Checked, R(2), If(R(3).Checked, R(4), "")))
        Next
        ' These nine names pair by position with the nine values below.
        NM.AddRange({"受付ID", "受付日時", "命日時", "命日月", "火葬日時", "合同法要日時", "お棺確認", "写真枚数", "検索用"})
        ' Date/time columns take the picker's date plus the HHmm text as typed, with no colon,
        ' unlike getVAL's "HH:mm". 命日月 is the month number alone. 写真枚数 is PICMAX's highest number.
        ' 検索用 joins the ID, names, address and phones with spaces.
        VL.AddRange({TextBox2.Text, Format(DateTimePicker1.Value, "yyyy-MM-dd ") & TextBox1.Text, Format(DateTimePicker2.Value, "yyyy-MM-dd"), DateTimePicker2.Value.Month,
                     If(CheckBox14.Checked, Format(DateTimePicker3.Value, "yyyy-MM-dd ") & TextBox13.Text, ""), Format(DateTimePicker13.Value, "yyyy-MM-dd ") & TextBox33.Text,
                     True, Val(TextBox34.Text),
                     Join({TextBox2.Text, TextBox4.Text, TextBox3.Text, TextBox7.Text, TextBox8.Text, TextBox5.Text, TextBox6.Text, TextBox9.Text}, " ")})

        Dim PRM As New List(Of SQLiteParameter)
        ' Parameters are named @p0, @p1 and so on, in the same order as the column names.
        For I As Integer = 0 To VL.Count - 1
            PRM.Add(New SQLiteParameter("@p" & I, VL(I)))
        Next
        ' Column names come only from the fixed lists above, and every value is a parameter.
        ' INSERT OR REPLACE removes the conflicting row first, so any column not in these lists
        ' resets to its default.
        If DOSQL("INSERT OR REPLACE INTO tblUKETUKE (" & Join(NM.ToArray(), ", ") & ") VALUES (" & Join(PRM.Select(Function(P) P.ParameterName).ToArray(), ", ") & ");", PRM.ToArray()) Then
            MessageBox.Show("保存しました。", "保存", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    '‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾
    '印刷
    '‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾
    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        SetTYPE()
        'A4 横向き
        For Each PS As PaperSize In PrintDocument1.PrinterSettings.PaperSizes
            ' If the printer lists no A4 size, the paper size stays at its default. If it lists
            ' several, the last one wins.
            If PS.Kind = PaperKind.A4 Then PrintDocument1.DefaultPageSettings.PaperSize = PS
        Next
        PrintDocument1.DefaultPageSettings.Landscape = True
        PrintDocument1.DocumentName = "受付票の印刷"
        ' Using disposes the dialog after it closes. PrintDocument1 belongs to the form and is
        ' reused.
        Using PPD As New PrintPreviewDialog
            PPD.Document = PrintDocument1
            PPD.SetBounds(0, 0, 900, 700)
            PreviewPrint(PPD)
            PPD.ShowDialog()
        End Using
    End Sub

    '‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾
    '削除
    '‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾
    Private Sub Button7_Click(sender As Object, e As EventArgs) Handles Button7.Click
        If MessageBox.Show("今表示している伝票を削除します。" & vbCrLf & "削除したら復帰出来ません。よろしいですか？", "伝票削除",
                           MessageBoxButtons.YesNo, MessageBoxIcon.Warning) <> DialogResult.Yes Then Exit Sub
        ' The ID is copied now because CLSFRM clears TextBox2 at the end.
        Dim ID As String = TextBox2.Text
        ' Files go first: PICMAX reads tblPICT, which is emptied in the next loop. Numbers missing
        ' from a gap give an empty name and are skipped.
        For I As Integer = 1 To Val(PICMAX(ID))
            Dim F As String = PICFILE(ID, I, Nothing)
            If F <> "" Then IO.File.Delete(F)
        Next
        For Each T As String In {"tblUKETUKE", "tblOPTION", "tblPICT", "tblNYUKIN"}
            ' The table name is joined from the fixed list. Only the ID is a parameter.
            DOSQL("DELETE FROM " & T & " WHERE 受付ID = @受付ID;", New SQLiteParameter("@受付ID", ID))
        Next
        CLSFRM()
    End Sub

    '‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾
    'メモ・法要出席・納骨棚・画像検索
    '‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾‾
    Private Sub Button14_Click(sender As Object, e As EventArgs) Handles Button14.Click
        ' The designer parks the panel at Panel3's corner.
        memo.Location = New System.Drawing.Point(60, 60)
        ' Each click toggles the memo panel between shown and hidden.
        memo.Visible = Not memo.Visible
    End Sub

    ''' <summary>
    ''' Click fires only on user clicks, not when LoadDATA or CLR set Checked. Loading or clearing a
    ''' record therefore writes nothing back. All four states are sent together on each click.
    ''' </summary>
    Private Sub CheckBox10_Click(sender As Object, e As EventArgs) Handles CheckBox10.Click, CheckBox11.Click, CheckBox12.Click, CheckBox13.Click
        ' A record that was never saved has no ID to attach to.
        If TextBox2.Text = "" Then Exit Sub
        HOYO_Check(TextBox2.Text, CheckBox10.Checked, CheckBox11.Checked, CheckBox12.Checked, CheckBox13.Checked)
    End Sub

    Private Sub Button15_Click(sender As Object, e As EventArgs) Handles Button15.Click
        ' Modal, so this form waits until frmTANA closes.
        frmTANA.ShowDialog()
    End Sub

    Private Sub Button16_Click(sender As Object, e As EventArgs) Handles Button16.Click
        frmGETFILE.Show()
    End Sub

    Private Sub Button13_Click(sender As Object, e As EventArgs) Handles Button13.Click
        ' The ID is filled in before the form is shown and its Button1 is clicked.
        frmGETFILE.TextBox1.Text = TextBox2.Text
        ' Showing first matters because PerformClick raises Click only when the button can be
        ' selected, which requires a visible form.
        frmGETFILE.Show()
        frmGETFILE.Button1.PerformClick()
    End Sub

End Class
