Imports System.Text.RegularExpressions

''' <summary>プログラムそのものを起動し、利用者のように画面を押す（xwininfo と xdotool）</summary>
Public Class StartTests

    ''' <summary>
    ''' Runs cmd through bash -c, escaping its double quotes so the whole command stays one quoted
    ''' argument, and returns its standard output decoded as UTF-8.
    ''' </summary>
    Private Shared Function Shell(ByVal cmd As String) As String
        Dim si As New ProcessStartInfo("bash", "-c """ & cmd.Replace("""", "\""") & """") With {
            .UseShellExecute = False, .RedirectStandardOutput = True, .RedirectStandardError = True, .StandardOutputEncoding = System.Text.Encoding.UTF8}
        Using pr As Process = Process.Start(si)
            Dim out As String = pr.StandardOutput.ReadToEnd()
            pr.WaitForExit()
            Return out
        End Using
    End Function

    ''' <summary>画面の木で、section の行より後にある pattern の窓の中心を待って返す</summary>
    Private Shared Function Find(ByVal section As String, ByVal pattern As String, Optional ByVal seconds As Integer = 60) As Point
        ' Polls the xwininfo window tree about every 300 ms until the deadline passes, then throws
        ' TimeoutException, which callers can catch to retry.
        Dim limit As Date = Now.AddSeconds(seconds)
        Do
            ' Without a section, every line is searched. Otherwise, lines are skipped until one
            ' matches section, and every line after it is eligible.
            Dim inSection As Boolean = (section = "")
            For Each line As String In Shell("LANG=C.UTF-8 xwininfo -root -tree").Split(ControlChars.Lf)
                If Not inSection Then
                    inSection = Regex.IsMatch(line, section)
                    If Not inSection Then Continue For
                End If
                ' The regex reads a line's size WxH, skips the relative offset and captures the
                ' absolute position. For example, 80x30 at absolute +100+200 gives the center
                ' (140, 215).
                Dim m As Match = Regex.Match(line, "\(\)\s+(\d+)x(\d+)\+-?\d+\+-?\d+\s+\+(-?\d+)\+(-?\d+)")
                If m.Success AndAlso Regex.IsMatch(line, pattern) Then
                    Return New Point(CInt(m.Groups(3).Value) + CInt(m.Groups(1).Value) \ 2, CInt(m.Groups(4).Value) + CInt(m.Groups(2).Value) \ 2)
                End If
            Next
            Threading.Thread.Sleep(300)
        Loop While Now < limit
        Throw New TimeoutException("window not found: " & pattern)
    End Function

    ''' <summary>
    ''' Waits 500 ms, then clicks at p. When text is given, it selects everything in the focused
    ''' field with ctrl+a and types the text over it.
    ''' </summary>
    Private Shared Sub Click(ByVal p As Point, Optional ByVal typed As String = "")
        Threading.Thread.Sleep(500)
        Shell("xdotool mousemove " & p.X & " " & p.Y & " click 1" & If(typed = "", "", " key ctrl+a type " & typed))
    End Sub

    ''' <summary>
    ''' Starts the program under mono with the test output folder as working directory, so the
    ''' relative name ClientManager.exe resolves there.
    ''' </summary>
    Private Shared Function Start() As Process
        Return Process.Start(New ProcessStartInfo("mono", "ClientManager.exe") With {
            .WorkingDirectory = AppDomain.CurrentDomain.BaseDirectory, .UseShellExecute = False})
    End Function

    <Fact>
    Public Sub SplashThenLoginAndCancelEndsTheProgram()
        UI(Sub()
               Dim pr As Process = Start()
               Try
                   ' Waits for the splash window's text before trying the login form.
                   Find("", """Version 1\.00""")
                   ' 画面がまだ出ていない時や動いている時の押下は届かないので、ボタンを探し直して終わるまで押し直す
                   For attempt As Integer = 1 To 3
                       Threading.Thread.Sleep(2000)
                       Click(Find("^\s+0x\w+ ""ログイン"": \(\)", """キャンセル"""))
                       If pr.WaitForExit(10000) Then Exit For
                   Next
                   Assert.True(pr.HasExited)
               Finally
                   If Not pr.HasExited Then pr.Kill()
               End Try
           End Sub)
    End Sub

    <Fact>
    Public Sub AdminLogsInAndTheMenuCloseButtonEndsTheProgram()
        UI(Sub()
               Dim pr As Process = Start()
               Try
                   Const LOGIN As String = "^\s+0x\w+ ""ログイン"": \(\)"
                   ' 画面がまだ出ていない時の入力は届かないので、メニューが出るまでやり直す
                   For attempt As Integer = 1 To 3
                       Threading.Thread.Sleep(2000)
                       Shell("xdotool key Return")
                       ' The login form's child windows are told apart by their absolute x
                       ' offsets, 105, 101 and 103; the last match must also be on a line naming
                       ' ログイン.
                       Click(Find(LOGIN, "\(\)\s+\d+x\d+\+105\+"), "admin")
                       Click(Find(LOGIN, "\(\)\s+\d+x\d+\+101\+"), "admin")
                       Click(Find(LOGIN, """ログイン"": \(\)\s+\d+x\d+\+103\+"))
                       Try
                           ' A timeout waiting for the admin label is swallowed on attempts 1 and
                           ' 2 so the loop retries; on attempt 3 the filter fails, and the
                           ' exception ends the test.
                           Find("", """管理者モードでログイン中""", 15)
                           Exit For
                       Catch ex As TimeoutException When attempt < 3
                       End Try
                   Next
                   ' The close button is found as a 65-pixel-wide window at x 851 after the main
                   ' menu line, and clicking it must end the process within 20 seconds.
                   Click(Find("""メインメニュー""", "\(\)\s+65x\d+\+851\+"))
                   Assert.True(pr.WaitForExit(20000))
               Finally
                   If Not pr.HasExited Then pr.Kill()
               End Try
           End Sub)
    End Sub
End Class
