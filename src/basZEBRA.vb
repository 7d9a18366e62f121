Imports System.Data.SQLite
Imports System.IO
Imports System.Drawing.Printing

''' <summary>
''' 共通モジュール：設定値、データファイル、マスタの読み込み
''' </summary>
Module basZEBRA

    ''' <summary>
    ''' Path of the SQLite file that every query in this module passes to getDataReaderSQLite; Main
    ''' sets it, so queries need Main to have run first.
    ''' </summary>
    Public CURRENTDB As String = ""

    ''' <summary>会社と設定（ClientManager.ini）の値</summary>
    Public Structure PETINF
        Public 担当 As String
        Public 葉書 As String
        Public 屋号 As String
        Public 郵便番号 As String
        Public 住所 As String
        Public 電話 As String
        Public ファックス As String
        Public 銀行 As String
        Public 口座 As String
        Public 連番識別 As String
        Public 消費税 As String
        Public 日数調整 As String
        Public 税計算 As String
    End Structure
    ''' <summary>
    ''' Shared settings record: getRENBAN reads 連番識別, and frmHAGAKI prints 屋号, 住所, 電話 and 郵便番号 and
    ''' uses 葉書 as its font name.
    ''' </summary>
    Public PET As PETINF

    ''' <summary>印刷する受付票（SetTYPE が埋める）</summary>
    Public Structure UKETUKE
        Public 受付ID As String
        Public 受付日時 As String
        Public 受付人数 As String
        Public 担当 As String
        Public フリガナ As String
        Public 遺族名 As String
        Public 郵便番号 As String
        Public 住所 As String
        Public 自宅電話 As String
        Public 携帯 As String
        Public 種類 As String
        Public 名前 As String
        Public 体重 As String
        Public 命日 As String
        Public 命日時 As String
        Public 享年 As String
        Public 死因 As String
        Public 死因コメント As String
        Public 備考 As String
        Public 来館動機 As String
        Public 来館備考 As String
        Public 紹介料 As String
        Public 葬儀組合 As String
        Public 葬儀組合２ As String
        Public 葬儀組合３ As String
        Public 葬儀組合４ As String
        Public 火葬日時 As String
        Public 火葬報告 As Boolean
        Public 位牌 As String
        Public 写真 As String
        Public 利用日数 As String
        Public ご遺体 As String
        Public ご葬儀 As String
        Public ご火葬 As String
        Public お棺 As String
        Public お骨上 As String
        Public お骨上２ As String
        Public お骨上３ As String
        Public ご返骨 As String
        Public 納骨棚 As String
        Public 納骨期間開始 As String
        Public 納骨期間年数 As String
        Public 永代供養 As String
        Public 納骨日 As String
        Public 写真枚数 As String
        Public メッセージ As String
        Public 本四十九日 As String
        Public 合同法要日時 As String
        Public 理由 As String
        Public お通夜日時 As String
        Public お通夜金額 As String
        Public お通夜確認 As Boolean
        Public ご遺体日時 As String
        Public ご遺体金額 As String
        Public ご遺体確認 As Boolean
        Public ご葬儀日時 As String
        Public ご葬儀金額 As String
        Public ご葬儀確認 As Boolean
        Public ご火葬日時 As String
        Public ご火葬金額 As String
        Public ご火葬確認 As Boolean
        Public お棺金額 As String
        Public お棺確認 As Boolean
        Public お骨上日時 As String
        Public お骨上金額 As String
        Public お骨上確認 As Boolean
        Public ご返骨日時 As String
        Public ご返骨金額 As String
        Public ご返骨確認 As Boolean
        Public 永代供養金額 As String
        Public 永代供養確認 As Boolean
        Public 納骨金額 As String
        Public 納骨確認 As Boolean
        Public 支払い方法 As String
        Public 入金担当 As String
        Public 入金日時 As String
        Public 入金合計 As String
        Public 小計 As String
        Public 消費税 As String
        Public 合計 As String
        Public 残額 As String
        Public 棚Z As String
        Public 棚Y As String
        Public 棚X As String
        Public メモ As String
        Public 性別 As String
        Public 雌雄 As String
        Public お通夜 As String
        Public 写真返却 As String
        Public アレンジ写真 As String
        Public セレモニー写真数 As String
        Public セレモニー郵送 As String
        Public 法要案内 As String
        Public 納骨OP As String
        Public 永代供養OP As String
        Public オプション() As String
        Public オプション価格() As String
    End Structure
    ''' <summary>
    ''' One shared instance, so every form that reads U sees the same values.
    ''' </summary>
    Public U As UKETUKE

    Public USER_ADD As Boolean = False
    Public C_USER As Boolean = False
    Public KEN As Boolean = False
    Public ST As Boolean = False
    Public master_G As Boolean = False
    Public CALL_FRM As String = ""
    Public UNUM As String = ""
    Public Sel_Rows As Integer = 0
    ''' <summary>
    ''' Rows that frmHAGAKI prints, one postcard per row; when this is Nothing or has no rows, that
    ''' form refuses to print.
    ''' </summary>
    Public dtIO As DataTable = Nothing
    Public LicenceKIGEN As Date
    Public LicenceLANK As String = ""
    ' 認証キーはこのプログラムに無い：どの入力とも一致しない値
    Public lKey As String = vbNullChar

    ''' <summary>ini の相対パスはプログラムのフォルダから見る</summary>
    Private Function fullPATH(ByVal p As String) As String
        ' An empty path stays empty, so callers can test for "" and fall back to a default.
        If p = "" Then Return p
        ' Backslashes become the platform separator, and a relative path is resolved against the
        ' program folder, e.g. "data\x.db" becomes <program folder>/data/x.db on Linux;
        ' Path.Combine leaves a rooted path unchanged.
        Return Path.GetFullPath(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, p.Replace("\", Path.DirectorySeparatorChar)))
    End Function

    Private Sub SPLASH(ByVal percent As Integer)
        ' TryCast gives Nothing when there is no splash screen or it is of another type; the
        ' handle and disposed checks skip a screen that is not shown yet or is already closed.
        Dim sp As SplashScreen1 = TryCast(My.Application.SplashScreen, SplashScreen1)
        If sp IsNot Nothing AndAlso sp.IsHandleCreated AndAlso Not sp.IsDisposed Then sp.Init(percent)
    End Sub

    ''' <summary>
    ''' 共通モジュールのメイン：設定を読み、データファイルが無ければ作る
    ''' </summary>
    Public Sub Main()
        SPLASH(10)
        ' The DATA entry names the database file; an empty entry falls back to ClientManager.db in
        ' the program folder.
        Dim dataFile As String = fullPATH(ZDLL.getIniVal("FOLDER", "DATA"))
        If dataFile = "" Then dataFile = fullPATH("ClientManager.db")
        ' The resolved absolute paths are written back to the ini, so later readers such as
        ' frmGETFILE get them already resolved.
        ZDLL.setIniVal("FOLDER", "DATA", dataFile)
        Dim pict As String = fullPATH(ZDLL.getIniVal("FOLDER", "PICT"))
        If pict = "" Then pict = fullPATH("pict")
        ZDLL.setIniVal("FOLDER", "PICT", pict)
        ' Directory.CreateDirectory does nothing when the folder already exists.
        Directory.CreateDirectory(pict)
        CURRENTDB = dataFile
        SPLASH(40)

        ' The schema runs only when the file is absent, so an existing file is opened as it is.
        If Not File.Exists(dataFile) Then
            SQLiteConnection.CreateFile(dataFile)
            Using cn As New SQLiteConnection("Data Source=" & dataFile & ";Version=3;")
                cn.Open()
                ' schema.sql from the program folder is passed whole as one command text.
                Using cmd As New SQLiteCommand(File.ReadAllText(fullPATH("schema.sql")), cn)
                    cmd.ExecuteNonQuery()
                End Using
            End Using
        End If
        SPLASH(100)
    End Sub

    ''' <summary>
    ''' マスタ（tblINF の 項目）を順番どおりコンボに入れる。
    ''' 項目が "フィールド内容" の時は tblUKETUKE の列 FLD にある値を入れる。
    ''' </summary>
    Public Sub cmbSET(ByVal CMB As ComboBox, ByVal 項目 As String, ByVal FLD As String)
        Dim rd As SQLiteDataReader = Nothing
        Dim msg As String = ""
        Dim code As Long = 0
        Dim sql As String
        ' The list is cleared first, so any failure or empty result leaves the combo box empty.
        CMB.Items.Clear()
        If 項目 = "フィールド内容" Then
            If FLD = "" Then Exit Sub
            ' The column name is quoted as an SQLite identifier with inner double quotes doubled,
            ' e.g. 名前 becomes "名前" and a"b becomes "a""b".
            Dim col As String = """" & Replace(FLD, """", """""") & """"
            ' Distinct values of that column, without NULLs or empty strings, in sorted order.
            sql = "SELECT DISTINCT " & col & " FROM tblUKETUKE WHERE " & col & " IS NOT NULL AND " & col & " <> '' ORDER BY " & col & ";"
            If Not ZDLL.getDataReaderSQLite(CURRENTDB, sql, rd, msg, code) Then Exit Sub
        Else
            sql = "SELECT 内容 FROM tblINF WHERE 項目 = @項目 ORDER BY 順番;"
            ' Otherwise the master rows for 項目 come in 順番 order, with 項目 passed as a parameter.
            If Not ZDLL.getDataReaderSQLite(CURRENTDB, sql, rd, msg, code, New SQLiteParameter("@項目", 項目)) Then Exit Sub
        End If
        While rd.Read()
            ' Convert.ToString turns a NULL into an empty item rather than failing.
            CMB.Items.Add(Convert.ToString(rd(0)))
        End While
        rd.Close()
    End Sub

    ''' <summary>マスタの一行（項目と内容）の列 FLD の値。無い時は ""</summary>
    Public Function getOPTION(ByVal 項目 As String, ByVal 内容 As String, ByVal FLD As String) As String
        Dim rd As SQLiteDataReader = Nothing
        Dim msg As String = ""
        Dim code As Long = 0
        Dim RV As String = ""
        ' The column is quoted as in cmbSET, and the rows are sorted by 順番, so when several rows
        ' share 項目 and 内容 the first one read has the lowest 順番.
        Dim sql As String = "SELECT """ & Replace(FLD, """", """""") & """ FROM tblINF WHERE 項目 = @項目 AND 内容 = @内容 ORDER BY 順番;"
        If Not ZDLL.getDataReaderSQLite(CURRENTDB, sql, rd, msg, code, New SQLiteParameter("@項目", 項目), New SQLiteParameter("@内容", 内容)) Then Return RV
        ' Only that first row is used; no row or a NULL gives "".
        If rd.Read() Then RV = Convert.ToString(rd(0))
        rd.Close()
        Return RV
    End Function

    ''' <summary>受付の入金合計（"#,##0"、無い時は "0"）</summary>
    Public Function getNYUKIN_HISTORY(ByVal 受付ID As String) As String
        Return NYUKIN_SUM("SELECT Sum(入金額) FROM tblNYUKIN WHERE 受付ID = @受付ID;", 受付ID, "")
    End Function

    ''' <summary>受付の支払い方法ごとの入金合計</summary>
    Public Function getNYUKIN_HISTORY2(ByVal 受付ID As String, ByVal 支払い方法 As String) As String
        Return NYUKIN_SUM("SELECT Sum(入金額) FROM tblNYUKIN WHERE 受付ID = @受付ID AND 支払い方法 = @支払い方法;", 受付ID, 支払い方法)
    End Function

    Private Function NYUKIN_SUM(ByVal sql As String, ByVal 受付ID As String, ByVal 支払い方法 As String) As String
        Dim rd As SQLiteDataReader = Nothing
        Dim msg As String = ""
        Dim code As Long = 0
        Dim RV As Double = 0
        If ZDLL.getDataReaderSQLite(CURRENTDB, sql, rd, msg, code, New SQLiteParameter("@受付ID", 受付ID), New SQLiteParameter("@支払い方法", 支払い方法)) Then
            ' SUM over no rows returns NULL, so RV stays 0 and the result is "0".
            If rd.Read() AndAlso Not IsDBNull(rd(0)) Then RV = CDbl(rd(0))
            rd.Close()
        End If
        ' Format rounds to whole units and adds thousands separators, e.g. 12345.6 becomes
        ' "12,346".
        Return Format(RV, "#,##0")
    End Function

    ''' <summary>次の受付ID：連番識別と、使われている一番大きい番号の次（6桁）</summary>
    Public Function getRENBAN() As String
        Dim rd As SQLiteDataReader = Nothing
        Dim msg As String = ""
        Dim code As Long = 0
        ' & "" turns an unset prefix (Nothing) into an empty string.
        Dim head As String = PET.連番識別 & ""
        Dim MX As Long = 0
        ' UNION merges the IDs of the three tables, so a number used only by an option or picture
        ' row still counts as taken.
        Dim sql As String = "SELECT 受付ID FROM tblUKETUKE UNION SELECT 受付ID FROM tblOPTION UNION SELECT 受付ID FROM tblPICT;"
        If ZDLL.getDataReaderSQLite(CURRENTDB, sql, rd, msg, code) Then
            While rd.Read()
                Dim id As String = Convert.ToString(rd(0))
                ' IDs with another prefix or a non-numeric remainder are ignored.
                If id.StartsWith(head) AndAlso IsNumeric(id.Substring(head.Length)) Then
                    MX = Math.Max(MX, CLng(id.Substring(head.Length)))
                End If
            End While
            rd.Close()
        End If
        ' Example: with prefix A and IDs A000012, A000007 and B000050, MX is 12 and the result is
        ' A000013; with no matching IDs it is A000001, and past 999999 the number simply grows to
        ' seven digits.
        Return head & Format(MX + 1, "000000")
    End Function

    ''' <summary>法要の出欠（四十九日・百箇日・一周忌・三回忌）を保存する</summary>
    Public Sub HOYO_Check(ByVal 受付ID As String, ByVal 四十九日 As Object, ByVal 百箇日 As Object, ByVal 一周忌 As Object, ByVal 三回忌 As Object)
        Dim rd As SQLiteDataReader = Nothing
        Dim msg As String = ""
        Dim code As Long = 0
        Dim sql As String = "UPDATE tblUKETUKE SET 四十九日出席 = @a, 百箇日出席 = @b, 一周忌出席 = @c, 三回忌出席 = @d WHERE 受付ID = @受付ID;"
        ' The UPDATE goes through the reader helper; on success the returned reader is closed, and
        ' on failure the error is shown.
        If ZDLL.getDataReaderSQLite(CURRENTDB, sql, rd, msg, code,
                                    New SQLiteParameter("@a", FLAG(四十九日)), New SQLiteParameter("@b", FLAG(百箇日)),
                                    New SQLiteParameter("@c", FLAG(一周忌)), New SQLiteParameter("@d", FLAG(三回忌)),
                                    New SQLiteParameter("@受付ID", 受付ID)) Then
            rd.Close()
        Else
            MessageBox.Show(code & vbCr & msg, Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    Private Function FLAG(ByVal v As Object) As Boolean
        ' DBNull and Nothing count as False, since AndAlso stops before CBool sees them; any other
        ' value goes through CBool.
        Return Not IsDBNull(v) AndAlso v IsNot Nothing AndAlso CBool(v)
    End Function

    ''' <summary>受付の写真（番号）のファイルを記録する</summary>
    Public Sub savePIC(ByVal 受付ID As String, ByVal 番号 As Integer, ByVal FNAME As String)
        Dim rd As SQLiteDataReader = Nothing
        Dim msg As String = ""
        Dim code As Long = 0
        ' The subquery copies the メッセージ already stored for this 受付ID and 番号 into the new row, so
        ' recording a new file keeps the message; for a number not yet stored it is NULL.
        Dim sql As String = "INSERT OR REPLACE INTO tblPICT (受付ID, 番号, ファイル名, メッセージ) VALUES (@受付ID, @番号, @ファイル名, (SELECT メッセージ FROM tblPICT WHERE 受付ID = @受付ID AND 番号 = @番号));"
        If ZDLL.getDataReaderSQLite(CURRENTDB, sql, rd, msg, code, New SQLiteParameter("@受付ID", 受付ID),
                                    New SQLiteParameter("@番号", 番号), New SQLiteParameter("@ファイル名", FNAME)) Then
            rd.Close()
        Else
            MessageBox.Show(code & vbCr & msg, Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    ''' <summary>受付の写真（番号）のファイル名。その写真のメッセージを TXT に入れる。無い時は ""</summary>
    Public Function getPICNAME(ByVal 受付ID As String, ByVal 番号 As Integer, ByVal TXT As TextBox) As String
        Dim rd As SQLiteDataReader = Nothing
        Dim msg As String = ""
        Dim code As Long = 0
        Dim RV As String = ""
        Dim sql As String = "SELECT ファイル名, メッセージ FROM tblPICT WHERE 受付ID = @受付ID AND 番号 = @番号;"
        If Not ZDLL.getDataReaderSQLite(CURRENTDB, sql, rd, msg, code, New SQLiteParameter("@受付ID", 受付ID), New SQLiteParameter("@番号", 番号)) Then Return RV
        If rd.Read() Then
            RV = Convert.ToString(rd(0))
            ' TXT may be Nothing; when no row is found, TXT keeps its old text rather than being
            ' cleared.
            If TXT IsNot Nothing Then TXT.Text = Convert.ToString(rd(1))
        End If
        rd.Close()
        Return RV
    End Function

    ''' <summary>
    ''' 印刷プレビューの印刷ボタンで文書をプリンタに出す。Mono のプレビュー（ToolBar、印刷ボタンは Tag 0）は
    ''' 印刷ボタンで印刷しないので、ここで印刷する（Windows のプレビューは ToolStrip で、そのまま印刷する）。
    ''' </summary>
    Public Sub PreviewPrint(ByVal dlg As PrintPreviewDialog)
        For Each tb As ToolBar In dlg.Controls.OfType(Of ToolBar)()
            ' Removing before adding keeps exactly one handler when this runs before each
            ' ShowDialog; removing a handler that is not attached does nothing, and a dialog with
            ' no ToolBar is left unchanged.
            RemoveHandler tb.ButtonClick, AddressOf PREVIEW_PRINT
            AddHandler tb.ButtonClick, AddressOf PREVIEW_PRINT
        Next
    End Sub

    Private Sub PREVIEW_PRINT(ByVal sender As Object, ByVal e As ToolBarButtonClickEventArgs)
        ' Object.Equals compares the boxed Tag with the Integer 0 by value, so only a button
        ' tagged with Integer 0 prints.
        If Not Equals(e.Button.Tag, 0) Then Exit Sub
        Dim doc As PrintDocument = DirectCast(DirectCast(sender, ToolBar).FindForm(), PrintPreviewDialog).Document
        ' The preview's own controller is saved and put back after printing, so later previews
        ' render as before.
        Dim pc As PrintController = doc.PrintController
        doc.PrintController = New MonoPrintController
        doc.Print()
        doc.PrintController = pc
    End Sub

    ''' <summary>
    ''' Mono のプリンタは文字を 1/72 インチで置くので、ページをポイントで数え、1/100 インチの座標を 0.72 倍する
    ''' </summary>
    Private Class MonoPrintController
        Inherits StandardPrintController

        Public Overrides Function OnStartPage(ByVal document As PrintDocument, ByVal e As PrintPageEventArgs) As Graphics
            Dim g As Graphics = MyBase.OnStartPage(document, e)
            g.PageUnit = GraphicsUnit.Point
            ' The 0.72 scale turns 1/100-inch coordinates into points, e.g. x = 100 (one inch)
            ' lands at 72 pt, which is one inch.
            g.Transform = New Drawing2D.Matrix(0.72F, 0, 0, 0.72F, 0, 0)
            Return g
        End Function
    End Class

End Module
