Public NotInheritable Class SplashScreen1


    Public Delegate Sub SetValueDelegate(ByVal percent As Integer)

    Private Sub SplashScreen1_Load(ByVal sender As Object, _
                                   ByVal e As System.EventArgs) Handles MyBase.Load

        ' Keeps the splash visible for at least 2000 milliseconds.
        My.Application.MinimumSplashScreenDisplayTime = 2000
        'バージョンの文字列を作成する
        Me.Version.Text = System.String.Format(Me.Version.Text, _
                                               My.Application.Info.Version.Major, _
                                                My.Application.Info.Version.Minor)

        '著作権情報を表示する
        Me.Copyright.Text = My.Application.Info.Copyright
    End Sub

    Public Sub Init(ByVal percent As Integer)

        'UIスレッドで値を設定する
        Me.Invoke(New SetValueDelegate(AddressOf SetValue), percent)
    End Sub


    Private Sub SetValue(ByVal percent As Integer)

        ' The value must lie within the bar's Minimum and Maximum, or the assignment throws.
        Me.ProgressBar1.Value = percent
    End Sub

End Class
