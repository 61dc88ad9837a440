' Stands in for the ComponentOne C1Chart control (C1.Win.C1Chart) that frmGraph uses: one chart group
' holding one series of dates and values, drawn by ZedGraph as points or as bars on a date axis.
Imports System.Collections.ObjectModel
Imports System.ComponentModel
Imports System.Drawing.Imaging
Imports System.Drawing.Printing
Imports ZedGraph

Namespace Global.C1.Win.C1Chart

    Public Enum Chart2DTypeEnum
        XYPlot
        Bar
    End Enum

    ' frmGraph sets 0 (plain numbers) and 7 (dates written with AnnoFormatString).
    Public Enum FormatEnum
        NumericAuto = 0
        DateManual = 7
    End Enum

    Public Enum TickMarksEnum
        None
        Outside
    End Enum

    ' frmGraph prints with 1: the chart is enlarged to fill the page margins, keeping its shape.
    Public Enum PrintScaleEnum
        ScaleToFit = 1
    End Enum

    Public Class C1Chart
        Inherits Control
        Implements ISupportInitialize

        Private ReadOnly _groups As New ChartGroups(Me)
        Private ReadOnly _area As New ChartArea(Me)

        Public Sub New()
            SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw, True)
        End Sub

        ' Kept as given; the chart's settings come from the code instead.
        Public Property PropBag() As String

        Public ReadOnly Property ChartGroups() As ChartGroups
            Get
                Return _groups
            End Get
        End Property

        Public ReadOnly Property ChartArea() As ChartArea
            Get
                Return _area
            End Get
        End Property

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub

        Public Sub SaveImage(ByVal fileName As String, ByVal format As ImageFormat)
            Using bmp As New Bitmap(Width, Height), g As Graphics = Graphics.FromImage(bmp)
                Draw(g, New RectangleF(0, 0, Width, Height))
                bmp.Save(fileName, format)
            End Using
        End Sub

        Public Sub PrintChart(ByVal scale As PrintScaleEnum)
            Using doc As New PrintDocument
                AddHandler doc.PrintPage, AddressOf PrintPage
                doc.Print()
            End Using
        End Sub

        ' The page is drawn in points (k = 0.72 of the hundredths of an inch of MarginBounds), since
        ' Mono places text on a printer in points whatever the PageUnit, which cut the labels off.
        Private Sub PrintPage(ByVal sender As Object, ByVal e As PrintPageEventArgs)
            Dim r As Rectangle = e.MarginBounds
            Dim k As Single = 0.72F
            Dim f As Single = Math.Min(CSng(r.Width / Width), CSng(r.Height / Height)) * k
            e.Graphics.PageUnit = GraphicsUnit.Point
            Draw(e.Graphics, New RectangleF(r.X * k, r.Y * k, Width * f, Height * f))
        End Sub

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            Draw(e.Graphics, ClientRectangle)
        End Sub

        Protected Overrides Sub OnTextChanged(ByVal e As EventArgs)
            MyBase.OnTextChanged(e)
            Invalidate()
        End Sub

        ' Builds a ZedGraph pane from the chart's settings and draws it into r.
        Private Sub Draw(ByVal g As Graphics, ByVal r As RectangleF)
            Dim pane As New GraphPane(r, Text, _area.AxisX.Text, _area.AxisY.Text)
            Dim s As ChartDataSeries = _groups.Group0.ChartData.SeriesList(0)
            Dim pts As New PointPairList
            For i As Integer = 0 To Math.Min(s.X.Count, s.Y.Count) - 1
                ' Dates become OLE dates, the numbers a ZedGraph date axis works in.
                pts.Add(If(TypeOf s.X(i) Is Date, CDate(s.X(i)).ToOADate(), CDbl(s.X(i))), CDbl(s.Y(i)))
            Next
            If _groups.Group0.ChartType = Chart2DTypeEnum.Bar Then
                pane.AddBar("", pts, Color.SteelBlue).Bar.Fill = New Fill(Color.SteelBlue)
            Else
                pane.AddCurve("", pts, Color.Blue, SymbolType.Circle)
            End If
            pane.Legend.IsVisible = False
            _area.AxisX.Apply(pane.XAxis)
            _area.AxisY.Apply(pane.YAxis)
            pane.AxisChange(g)
            ' A date format naming no day, like frmGraph's "MMM yy", would repeat a label at ticks
            ' less than a month apart.
            Dim x As Scale = pane.XAxis.Scale
            If Not x.FormatAuto AndAlso x.MajorUnit > DateUnit.Month AndAlso Not x.Format.Contains("d") Then
                x.MajorUnit = DateUnit.Month
                x.MajorStep = 1
            End If
            pane.Draw(g)
        End Sub
    End Class

    Public Class ChartGroups
        Private ReadOnly _list As New List(Of ChartGroup)

        Friend Sub New(ByVal chart As C1Chart)
            _list.Add(New ChartGroup(chart))
        End Sub

        Public ReadOnly Property ChartGroupsCollection() As List(Of ChartGroup)
            Get
                Return _list
            End Get
        End Property

        Public ReadOnly Property Group0() As ChartGroup
            Get
                Return _list(0)
            End Get
        End Property
    End Class

    Public Class ChartGroup
        Private ReadOnly _chart As C1Chart
        Private ReadOnly _data As ChartData
        Private _type As Chart2DTypeEnum = Chart2DTypeEnum.XYPlot

        Friend Sub New(ByVal chart As C1Chart)
            _chart = chart
            _data = New ChartData(chart)
        End Sub

        Public ReadOnly Property ChartData() As ChartData
            Get
                Return _data
            End Get
        End Property

        Public Property ChartType() As Chart2DTypeEnum
            Get
                Return _type
            End Get
            Set(ByVal value As Chart2DTypeEnum)
                _type = value
                _chart.Invalidate()
            End Set
        End Property
    End Class

    Public Class ChartData
        Private ReadOnly _series As New List(Of ChartDataSeries)

        Friend Sub New(ByVal chart As C1Chart)
            _series.Add(New ChartDataSeries(chart))
        End Sub

        Public ReadOnly Property SeriesList() As List(Of ChartDataSeries)
            Get
                Return _series
            End Get
        End Property
    End Class

    Public Class ChartDataSeries
        Public ReadOnly X As ChartDataArray, Y As ChartDataArray

        Friend Sub New(ByVal chart As C1Chart)
            X = New ChartDataArray(chart)
            Y = New ChartDataArray(chart)
        End Sub
    End Class

    ' The values of one coordinate of a series; any change redraws the chart.
    Public Class ChartDataArray
        Inherits Collection(Of Object)
        Private ReadOnly _chart As C1Chart

        Friend Sub New(ByVal chart As C1Chart)
            _chart = chart
        End Sub

        Protected Overrides Sub InsertItem(ByVal index As Integer, ByVal item As Object)
            MyBase.InsertItem(index, item)
            _chart.Invalidate()
        End Sub

        Protected Overrides Sub ClearItems()
            MyBase.ClearItems()
            _chart.Invalidate()
        End Sub
    End Class

    Public Class ChartArea
        Public ReadOnly AxisX As Axis, AxisY As Axis

        Friend Sub New(ByVal chart As C1Chart)
            AxisX = New Axis(chart)
            AxisY = New Axis(chart)
        End Sub
    End Class

    Public Class Axis
        Private ReadOnly _chart As C1Chart
        Private _text As String = ""
        Private _min As Double = Double.NaN
        Private _format As FormatEnum = FormatEnum.NumericAuto
        Private _formatString As String = ""
        Private _rotation As Integer
        Private _tickMinor As TickMarksEnum = TickMarksEnum.Outside

        Friend Sub New(ByVal chart As C1Chart)
            _chart = chart
        End Sub

        Public Property Text() As String
            Get
                Return _text
            End Get
            Set(ByVal value As String)
                _text = value
                _chart.Invalidate()
            End Set
        End Property

        ' NaN until set: the lowest value shown is then chosen from the data.
        Public Property Min() As Double
            Get
                Return _min
            End Get
            Set(ByVal value As Double)
                _min = value
                _chart.Invalidate()
            End Set
        End Property

        Public Property AnnoFormat() As FormatEnum
            Get
                Return _format
            End Get
            Set(ByVal value As FormatEnum)
                _format = value
                _chart.Invalidate()
            End Set
        End Property

        Public Property AnnoFormatString() As String
            Get
                Return _formatString
            End Get
            Set(ByVal value As String)
                _formatString = value
                _chart.Invalidate()
            End Set
        End Property

        ' Degrees, counter-clockwise.
        Public Property AnnotationRotation() As Integer
            Get
                Return _rotation
            End Get
            Set(ByVal value As Integer)
                _rotation = value
                _chart.Invalidate()
            End Set
        End Property

        Public Property TickMinor() As TickMarksEnum
            Get
                Return _tickMinor
            End Get
            Set(ByVal value As TickMarksEnum)
                _tickMinor = value
                _chart.Invalidate()
            End Set
        End Property

        Friend Sub Apply(ByVal a As ZedGraph.Axis)
            If Not Double.IsNaN(_min) Then a.Scale.Min = _min
            If _format = FormatEnum.DateManual Then
                a.Type = AxisType.Date
                ' Without a format string ZedGraph picks one to suit the span of dates.
                If _formatString <> "" Then a.Scale.Format = _formatString
            End If
            a.Scale.FontSpec.Angle += _rotation
            If _tickMinor = TickMarksEnum.None Then a.MinorTic.IsAllTics = False
        End Sub
    End Class

End Namespace
