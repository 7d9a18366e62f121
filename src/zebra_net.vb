Imports System.Data.SQLite
Imports System.IO
Imports System.Text

Namespace Global.zebra_net

    ''' <summary>
    ''' データファイルと設定ファイル（ClientManager.ini）の共通処理
    ''' </summary>
    Public Class ZDLL

        ''' <summary>設定ファイルはプログラムと同じフォルダに置く</summary>
        Private Shared ReadOnly Property IniPath As String
            Get
                ' The settings file is always looked for next to the program, not in the current
                ' directory.
                Return Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "ClientManager.ini")
            End Get
        End Property

        ''' <summary>
        ''' SQL を実行してリーダーを返す。リーダーを閉じるとデータファイルも閉じる。
        ''' 新しい SQL は値を SQLiteParameter で渡す。
        ''' </summary>
        Public Shared Function getDataReaderSQLite(ByVal db As String, ByVal sql As String, ByRef reader As SQLiteDataReader,
                                                   ByRef message As String, ByRef code As Long,
                                                   ByVal ParamArray params() As SQLiteParameter) As Boolean
            ' The connection is declared outside Try so that both Catch blocks can close it when
            ' opening or executing fails.
            Dim cn As SQLiteConnection = Nothing
            Try
                ' With FailIfMissing, a wrong path raises an error instead of silently creating an
                ' empty database.
                cn = New SQLiteConnection("Data Source=" & db & ";Version=3;FailIfMissing=True;")
                cn.Open()
                Dim cmd As New SQLiteCommand(sql, cn)
                If params IsNot Nothing Then cmd.Parameters.AddRange(params)
                ' On success the connection stays open for the reader. The caller must close the
                ' reader, and closing it also closes the connection.
                reader = cmd.ExecuteReader(CommandBehavior.CloseConnection)
                message = ""
                code = 0
                Return True
            Catch ex As SQLiteException
                If cn IsNot Nothing Then cn.Close()
                message = ex.Message
                code = ex.ErrorCode
                Return False
            Catch ex As Exception
                If cn IsNot Nothing Then cn.Close()
                message = ex.Message
                code = -1
                Return False
            End Try
        End Function

        ''' <summary>
        ''' Reads the file line by line each call. Section and key names match case-insensitively,
        ''' and the first matching key wins. A missing file, section or key all return "", so
        ''' callers cannot tell these apart from an empty value.
        ''' </summary>
        Public Shared Function getIniVal(ByVal section As String, ByVal key As String) As String
            If Not File.Exists(IniPath) Then Return ""
            Dim cur As String = ""
            For Each line As String In File.ReadAllLines(IniPath, Encoding.UTF8)
                Dim t As String = line.Trim()
                If t.StartsWith("[") AndAlso t.EndsWith("]") Then
                    cur = t.Substring(1, t.Length - 2)
                ElseIf String.Equals(cur, section, StringComparison.OrdinalIgnoreCase) AndAlso t.Contains("=") Then
                    Dim p As Integer = t.IndexOf("="c)
                    If String.Equals(t.Substring(0, p).Trim(), key, StringComparison.OrdinalIgnoreCase) Then
                        Return t.Substring(p + 1).Trim()
                    End If
                End If
            Next
            Return ""
        End Function

        ''' <summary>
        ''' Rewrites the whole file on every call. An existing key in the section is replaced in
        ''' place; otherwise the key is inserted at the section's end, or a new section is appended.
        ''' </summary>
        Public Shared Sub setIniVal(ByVal section As String, ByVal key As String, ByVal value As String)
            Dim lines As New List(Of String)
            If File.Exists(IniPath) Then lines.AddRange(File.ReadAllLines(IniPath, Encoding.UTF8))
            Dim cur As String = ""
            Dim sectionEnd As Integer = -1
            For i As Integer = 0 To lines.Count - 1
                Dim t As String = lines(i).Trim()
                If t.StartsWith("[") AndAlso t.EndsWith("]") Then
                    cur = t.Substring(1, t.Length - 2)
                    ' A header alone sets the insertion point just below it, so a key added to an
                    ' empty section lands right under its header.
                    If String.Equals(cur, section, StringComparison.OrdinalIgnoreCase) Then sectionEnd = i + 1
                ElseIf String.Equals(cur, section, StringComparison.OrdinalIgnoreCase) Then
                    ' Blank lines do not move the insertion point. For example, with lines [A],
                    ' x=1 and a blank line, sectionEnd is 2, so a new key goes after x=1 and
                    ' before the blank line.
                    If t <> "" Then sectionEnd = i + 1
                    Dim p As Integer = t.IndexOf("="c)
                    If p > 0 AndAlso String.Equals(t.Substring(0, p).Trim(), key, StringComparison.OrdinalIgnoreCase) Then
                        ' The line is rewritten as key=value with no spaces, using the key's
                        ' spelling as passed in.
                        lines(i) = key & "=" & value
                        File.WriteAllLines(IniPath, lines, Encoding.UTF8)
                        Exit Sub
                    End If
                End If
            Next
            If sectionEnd < 0 Then
                lines.Add("[" & section & "]")
                sectionEnd = lines.Count
            End If
            lines.Insert(sectionEnd, key & "=" & value)
            File.WriteAllLines(IniPath, lines, Encoding.UTF8)
        End Sub
    End Class

    ''' <summary>
    ''' フォームの中では Left が Form.Left になるので、文字列関数をここから呼ぶ
    ''' </summary>
    Public Class clsZEBRA
        Public Shared Function Left(ByVal s As String, ByVal length As Integer) As String
            Return Strings.Left(s, length)
        End Function

        Public Shared Function Right(ByVal s As String, ByVal length As Integer) As String
            Return Strings.Right(s, length)
        End Function

        ''' <summary>
        ''' A negative length, the default, returns everything from start to the end of the string.
        ''' </summary>
        Public Shared Function Mid(ByVal s As String, ByVal start As Integer, Optional ByVal length As Integer = -1) As String
            If length < 0 Then Return Strings.Mid(s, start)
            Return Strings.Mid(s, start, length)
        End Function
    End Class

End Namespace
