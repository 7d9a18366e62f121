' 代用品：Windows の IME 部品 IMEComp（ふりがな取得）の代わり。
' この環境には IME が無いので、テキストボックスに打ち込まれたかな（ひらがな・カタカナ）を
' そのまま読みとして、半角カタカナにして Converted を起こす。漢字の読みは取れない。
Namespace Global.IMEComp

    Public Class ConvertedEventArgs
        Inherits EventArgs

        Private ReadOnly furigana As String

        Public Sub New(ByVal s As String)
            furigana = s
        End Sub

        Public ReadOnly Property FuriganaString As String
            Get
                Return furigana
            End Get
        End Property
    End Class

    Public Class Furigana
        Public Event Converted(ByVal sender As Object, ByVal e As ConvertedEventArgs)

        Private WithEvents box As TextBox
        Private last As String = ""

        Private Const ZEN As String = "アイウエオカキクケコサシスセソタチツテトナニヌネノハヒフヘホマミムメモヤユヨラリルレロワヲンァィゥェォッャュョー"
        Private Const HAN As String = "ｱｲｳｴｵｶｷｸｹｺｻｼｽｾｿﾀﾁﾂﾃﾄﾅﾆﾇﾈﾉﾊﾋﾌﾍﾎﾏﾐﾑﾒﾓﾔﾕﾖﾗﾘﾙﾚﾛﾜｦﾝｧｨｩｪｫｯｬｭｮｰ"
        Private Const DAKU As String = "ガギグゲゴザジズゼゾダヂヅデドバビブベボヴ"
        Private Const DAKU_BASE As String = "カキクケコサシスセソタチツテトハヒフヘホウ"
        Private Const HANDAKU As String = "パピプペポ"
        Private Const HANDAKU_BASE As String = "ハヒフヘホ"

        Public Sub New(ByVal target As TextBox)
            box = target
            last = target.Text
        End Sub

        Private Sub box_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles box.TextChanged
            Dim current As String = box.Text
            Dim added As String = ""
            If current.StartsWith(last) Then added = current.Substring(last.Length)
            last = current
            Dim kana As String = toHAN(added)
            If kana <> "" Then RaiseEvent Converted(box, New ConvertedEventArgs(kana))
        End Sub

        ''' <summary>かなを半角カタカナにする。かなでない文字は読みにしない。</summary>
        Private Shared Function toHAN(ByVal s As String) As String
            Dim sb As New System.Text.StringBuilder
            For Each c As Char In s
                If c >= "ぁ"c AndAlso c <= "ゖ"c Then c = ChrW(AscW(c) + &H60)
                Dim i As Integer = ZEN.IndexOf(c)
                If i >= 0 Then
                    sb.Append(HAN(i))
                ElseIf DAKU.IndexOf(c) >= 0 Then
                    sb.Append(HAN(ZEN.IndexOf(DAKU_BASE(DAKU.IndexOf(c))))).Append("ﾞ"c)
                ElseIf HANDAKU.IndexOf(c) >= 0 Then
                    sb.Append(HAN(ZEN.IndexOf(HANDAKU_BASE(HANDAKU.IndexOf(c))))).Append("ﾟ"c)
                ElseIf c >= "ｦ"c AndAlso c <= "ﾟ"c Then
                    sb.Append(c)
                End If
            Next
            Return sb.ToString()
        End Function
    End Class

End Namespace
