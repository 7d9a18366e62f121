' 代用品：.NET Framework のグラフ部品（System.Windows.Forms.DataVisualization.Charting の Chart）の
' 代わり。Mono のその部品は要素を足した途端に NotImplementedException を投げるので、売上画面が使う
' 分だけ（Series の追加と、DataSource の表の値）を持ち、値を素の棒グラフか円グラフで描く。
Namespace Global.System.Windows.Forms.DataVisualization.Charting

    Public Enum SeriesChartType
        Column
        Pie
    End Enum

    Public Class Series
        Public Property Name As String
        Public Property ChartType As SeriesChartType = SeriesChartType.Column
        Public Property XValueMember As String = ""
        Public Property YValueMembers As String = ""
        ''' <summary>
        ''' Label is stored but never read here: the stub always prints each point's value above its
        ''' bar or beside its legend swatch. In the library, this property sets the data point label
        ''' text.
        ''' </summary>
        Public Property Label As String = ""

        Private ReadOnly attrs As New Dictionary(Of String, String)

        ' 名前付きの描画属性（DrawingStyle など）：覚えるだけで、描き方は変えない
        Default Public Property Item(ByVal name As String) As String
            Get
                Return If(attrs.ContainsKey(name), attrs(name), "")
            End Get
            Set(ByVal value As String)
                attrs(name) = value
            End Set
        End Property
    End Class

    Public Class SeriesCollection
        Private ReadOnly owner As Chart
        Private ReadOnly list As New List(Of Series)

        Friend Sub New(ByVal c As Chart)
            owner = c
        End Sub

        Default Public ReadOnly Property Item(ByVal index As Integer) As Series
            Get
                Return list(index)
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal name As String) As Series
            Get
                Return list.First(Function(s) s.Name = name)
            End Get
        End Property

        Public ReadOnly Property Count As Integer
            Get
                Return list.Count
            End Get
        End Property

        Public Function Add(ByVal name As String) As Series
            Dim s As New Series With {.Name = name}
            list.Add(s)
            owner.Invalidate()
            Return s
        End Function

        Public Sub Clear()
            list.Clear()
            owner.Invalidate()
        End Sub

        Friend Function ToList() As List(Of Series)
            Return list
        End Function
    End Class

    Public Class Chart
        Inherits Control

        Private ReadOnly seriesList As SeriesCollection
        Private src As Object

        Public Sub New()
            seriesList = New SeriesCollection(Me)
            SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw Or ControlStyles.UserPaint, True)
            BackColor = Color.White
        End Sub

        Public ReadOnly Property Series As SeriesCollection
            Get
                Return seriesList
            End Get
        End Property

        Public Property DataSource As Object
            Get
                Return src
            End Get
            Set(ByVal value As Object)
                src = value
                Invalidate()
            End Set
        End Property

        ' 描く点：系列が一つなら表の行ごと（名前は X の値）、複数なら系列ごと（名前は系列名）
        Private Function points(ByRef pie As Boolean) As List(Of KeyValuePair(Of String, Double))
            Dim pts As New List(Of KeyValuePair(Of String, Double))
            ' Only a DataTable source is drawn here. Any other object, such as a DataView or a
            ' list, leaves the chart blank, whereas the library can bind those too.
            Dim tb As DataTable = TryCast(src, DataTable)
            If tb Is Nothing Then Return pts
            For Each s As Series In seriesList.ToList()
                If Not tb.Columns.Contains(s.YValueMembers) Then Continue For
                ' One pie flag covers the whole chart, and the last series whose Y column exists
                ' decides it. Mixed chart types are therefore all drawn alike, unlike the library,
                ' which draws each series with its own type.
                pie = (s.ChartType = SeriesChartType.Pie)
                For Each r As DataRow In tb.Rows
                    Dim nm As String = s.Name
                    If seriesList.Count = 1 AndAlso tb.Columns.Contains(s.XValueMember) Then nm = Convert.ToString(r(s.XValueMember))
                    pts.Add(New KeyValuePair(Of String, Double)(nm, Val(Convert.ToString(r(s.YValueMembers)))))
                Next
            Next
            Return pts
        End Function

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dim g As Graphics = e.Graphics
            g.Clear(BackColor)
            Dim pie As Boolean = False
            Dim pts As List(Of KeyValuePair(Of String, Double)) = points(pie)
            If pts.Count = 0 Then Return
            Dim colors() As Color = {Color.SteelBlue, Color.Orange, Color.SeaGreen, Color.IndianRed, Color.MediumPurple,
                                     Color.Sienna, Color.HotPink, Color.Gray, Color.Olive, Color.DarkCyan}
            Dim fnt As Font = Me.Font
            If pie Then
                Dim total As Double = pts.Sum(Function(p) Math.Max(p.Value, 0))
                Dim d As Integer = Math.Min(Width - 140, Height - 20)
                If total <= 0 OrElse d <= 0 Then Return
                Dim start As Single = -90
                For i As Integer = 0 To pts.Count - 1
                    Dim sweep As Single = CSng(360 * Math.Max(pts(i).Value, 0) / total)
                    Using b As New SolidBrush(colors(i Mod colors.Length))
                        g.FillPie(b, 10, 10, d, d, start, sweep)
                        g.FillRectangle(b, d + 20, 10 + i * 16, 10, 10)
                    End Using
                    g.DrawString(pts(i).Key & " " & Format(pts(i).Value, "#,##0"), fnt, Brushes.Black, d + 34, 8 + i * 16)
                    start += sweep
                Next
            Else
                Dim mx As Double = Math.Max(pts.Max(Function(p) p.Value), 1)
                Dim bottom As Integer = Height - 24
                Dim w As Single = CSng((Width - 20) / pts.Count)
                g.DrawLine(Pens.Black, 10, bottom, Width - 10, bottom)
                For i As Integer = 0 To pts.Count - 1
                    Dim h As Single = CSng((bottom - 24) * Math.Max(pts(i).Value, 0) / mx)
                    Dim x As Single = 10 + i * w
                    Using b As New SolidBrush(colors(i Mod colors.Length))
                        g.FillRectangle(b, x + w * 0.15F, bottom - h, w * 0.7F, h)
                    End Using
                    g.DrawString(Format(pts(i).Value, "#,##0"), fnt, Brushes.Black, x, bottom - h - 14)
                    g.DrawString(pts(i).Key, fnt, Brushes.Black, x, bottom + 4)
                Next
            End If
        End Sub
    End Class

End Namespace
