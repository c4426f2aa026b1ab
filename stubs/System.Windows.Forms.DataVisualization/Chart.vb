' Stand-in for the chart types of System.Windows.Forms.DataVisualization (Mono's build is a shell): a Chart control
' that draws Line and Column series on axes scaled to the data, with each point's colour and label and a legend.
Imports System.ComponentModel

Namespace System.Windows.Forms.DataVisualization.Charting

    ''' <summary>
    ''' The library's SeriesChartType has many more members, such as Bar and Pie; this stub draws
    ''' only these two.
    ''' </summary>
    Public Enum SeriesChartType
        Line
        Column
    End Enum

    Public Class ChartArea
        Public Property Name As String
    End Class

    Public Class Legend
        Public Property Name As String
    End Class

    Public Class DataPoint
        ''' <summary>
        ''' These are Friend fields here, while the library's DataPoint has a public XValue property
        ''' and a YValues array rather than a single Y value.
        ''' </summary>
        Friend XValue, YValue As Double
        Public Property Color As Color = Color.Empty
        Public Property Label As String
    End Class

    Public Class DataPointCollection
        Inherits System.Collections.ObjectModel.Collection(Of DataPoint)
        Friend Owner As Series

        ''' <summary>
        ''' This is a Sub here, while the library's AddXY returns the index of the point it added.
        ''' </summary>
        Public Sub AddXY(X As Double, Y As Double)
            Add(New DataPoint With {.XValue = X, .YValue = Y})
        End Sub

        Protected Overrides Sub InsertItem(Index As Integer, Item As DataPoint)
            MyBase.InsertItem(Index, Item)
            Owner.Changed()
        End Sub

        Protected Overrides Sub ClearItems()
            MyBase.ClearItems()
            Owner.Changed()
        End Sub
    End Class

    Public Class Series
        Friend Chart As Chart
        Private SeriesName As String

        Public Sub New()
            Me.New("")
        End Sub

        Public Sub New(Name As String)
            SeriesName = Name
            Points = New DataPointCollection With {.Owner = Me}
        End Sub

        Public ReadOnly Property Points As DataPointCollection
        Public Property ChartType As SeriesChartType = SeriesChartType.Column
        ''' <summary>
        ''' ChartArea and Legend are stored but never read. OnPaint draws every series on one plot
        ''' and lists them all in one legend, whereas the library places each series in the area and
        ''' legend it names.
        ''' </summary>
        Public Property ChartArea As String
        Public Property Legend As String

        ' Names are unique among a chart's series.
        Public Property Name As String
            Get
                Return SeriesName
            End Get
            Set(value As String)
                If Chart IsNot Nothing AndAlso Chart.Series.Any(Function(S) S IsNot Me AndAlso S.Name = value) Then Throw New ArgumentException("A series named " & value & " already exists.")
                SeriesName = value
                Changed()
            End Set
        End Property

        Friend Sub Changed()
            If Chart IsNot Nothing Then Chart.Invalidate()
        End Sub
    End Class

    Public Class SeriesCollection
        Inherits System.Collections.ObjectModel.Collection(Of Series)
        Friend Chart As Chart

        Protected Overrides Sub InsertItem(Index As Integer, Item As Series)
            If Me.Any(Function(S) S.Name = Item.Name) Then Throw New ArgumentException("A series named " & Item.Name & " already exists.")
            MyBase.InsertItem(Index, Item)
            Item.Chart = Chart
            Chart.Invalidate()
        End Sub
    End Class

    Public Class Chart
        Inherits Control
        Implements ISupportInitialize

        ' Series colours by position.
        Private Shared ReadOnly Palette As Color() = {Color.SteelBlue, Color.DarkOrange, Color.SeaGreen, Color.Firebrick, Color.MediumPurple, Color.Goldenrod}

        Public ReadOnly Property ChartAreas As New List(Of ChartArea)
        Public ReadOnly Property Legends As New List(Of Legend)
        Public ReadOnly Property Series As New SeriesCollection

        Public Sub New()
            Series.Chart = Me
            BackColor = Color.White
            DoubleBuffered = True
            ResizeRedraw = True
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub

        ' A step of 1, 2 or 5 times a power of ten that cuts Range into about Count parts.
        Private Shared Function NiceStep(Range As Double, Count As Integer) As Double
            Dim Raw As Double = Range / Math.Max(1, Count)
            Dim Unit As Double = 10 ^ Math.Floor(Math.Log10(Raw))
            For Each F In {1, 2, 5}
                If F * Unit >= Raw Then Return F * Unit
            Next
            Return 10 * Unit
        End Function

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            If ChartAreas.Count = 0 Then Return
            Dim G As Graphics = e.Graphics

            ' Legend along the top, to the right: each series' name after a swatch of its colour.
            Dim PlotTop As Integer = 10 + Font.Height \ 2
            If Legends.Count > 0 AndAlso Series.Count > 0 Then
                Dim X As Single = Width - 10 - Series.Sum(Function(S) G.MeasureString(S.Name, Font).Width + 26)
                For I As Integer = 0 To Series.Count - 1
                    Using B As New SolidBrush(Palette(I Mod Palette.Length))
                        G.FillRectangle(B, X, 8, 12, Font.Height - 4)
                    End Using
                    G.DrawString(Series(I).Name, Font, Brushes.Black, X + 14, 6)
                    X += G.MeasureString(Series(I).Name, Font).Width + 26
                Next
                PlotTop += Font.Height + 6
            End If

            ' Axes span the X and Y values of all series; Y always takes in 0, columns get half a gap on each side.
            Dim All = Series.SelectMany(Function(S) S.Points).ToList()
            If All.Count = 0 Then Return
            Dim MinX As Double = All.Min(Function(P) P.XValue), MaxX As Double = All.Max(Function(P) P.XValue)
            Dim MinY As Double = Math.Min(0, All.Min(Function(P) P.YValue)), MaxY As Double = Math.Max(0, All.Max(Function(P) P.YValue))
            Dim Columns = Series.Where(Function(S) S.ChartType = SeriesChartType.Column).ToList()
            Dim Xs = Columns.SelectMany(Function(S) S.Points).Select(Function(P) P.XValue).Distinct().OrderBy(Function(X) X).ToList()
            Dim Gap As Double = If(Xs.Count > 1, Enumerable.Range(1, Xs.Count - 1).Min(Function(I) Xs(I) - Xs(I - 1)), 1)
            If Columns.Count > 0 Then
                MinX -= Gap / 2
                MaxX += Gap / 2
            End If
            If MaxX = MinX Then MaxX += 1
            If MaxY = MinY Then MaxY += 1
            Dim StepY As Double = NiceStep(MaxY - MinY, (Height - 40) \ (Font.Height * 2))
            MinY = Math.Floor(MinY / StepY) * StepY
            MaxY = Math.Ceiling(MaxY / StepY) * StepY
            Dim TicksY = Enumerable.Range(0, CInt(Math.Round((MaxY - MinY) / StepY)) + 1).Select(Function(K) Math.Round(MinY + K * StepY, 9)).ToList()
            Dim PlotLeft As Integer = 14 + CInt(TicksY.Max(Function(V) G.MeasureString(V.ToString(), Font).Width))
            Dim Plot As Rectangle = Rectangle.FromLTRB(PlotLeft, PlotTop, Width - 20, Height - Font.Height - 14)
            If Plot.Width <= 0 OrElse Plot.Height <= 0 Then Return
            Dim PX = Function(X As Double) CSng(Plot.Left + (X - MinX) / (MaxX - MinX) * Plot.Width)
            Dim PY = Function(Y As Double) CSng(Plot.Bottom - (Y - MinY) / (MaxY - MinY) * Plot.Height)

            For Each V In TicksY
                G.DrawLine(Pens.LightGray, Plot.Left, PY(V), Plot.Right, PY(V))
                G.DrawString(V.ToString(), Font, Brushes.Black, Plot.Left - 4 - G.MeasureString(V.ToString(), Font).Width, PY(V) - Font.Height / 2.0F)
            Next
            Dim StepX As Double = NiceStep(MaxX - MinX, Plot.Width \ 50)
            For X As Double = Math.Ceiling(MinX / StepX) * StepX To MaxX Step StepX
                Dim Text As String = Math.Round(X, 9).ToString()
                G.DrawString(Text, Font, Brushes.Black, PX(X) - G.MeasureString(Text, Font).Width / 2, Plot.Bottom + 4)
            Next
            G.DrawLine(Pens.Black, Plot.Left, Plot.Top, Plot.Left, Plot.Bottom)
            G.DrawLine(Pens.Black, Plot.Left, Plot.Bottom, Plot.Right, Plot.Bottom)

            ' Columns share each X slot side by side; a line joins its points in the order they were added.
            Dim ColumnW As Single = CSng(Gap / (MaxX - MinX) * Plot.Width * 0.8 / Math.Max(1, Columns.Count))
            For I As Integer = 0 To Series.Count - 1
                Dim S = Series(I)
                Dim Previous As PointF? = Nothing
                For Each P In S.Points
                    Dim Pt As New PointF(PX(P.XValue), PY(P.YValue))
                    Using Pen As New Pen(If(P.Color.IsEmpty, Palette(I Mod Palette.Length), P.Color), 2)
                        If S.ChartType = SeriesChartType.Column Then
                            Pt.X += ColumnW * (Columns.IndexOf(S) - Columns.Count / 2.0F + 0.5F)
                            Using B As New SolidBrush(Pen.Color)
                                G.FillRectangle(B, Pt.X - ColumnW / 2, Math.Min(Pt.Y, PY(0)), ColumnW, Math.Abs(PY(0) - Pt.Y))
                            End Using
                        ElseIf Previous.HasValue Then
                            G.DrawLine(Pen, Previous.Value, Pt)
                        End If
                    End Using
                    If P.Label IsNot Nothing Then G.DrawString(P.Label, Font, Brushes.Black, Pt.X - G.MeasureString(P.Label, Font).Width / 2, Pt.Y - Font.Height)
                    Previous = Pt
                Next
            Next
        End Sub
    End Class

End Namespace
