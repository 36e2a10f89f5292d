' STAND-IN for System.Windows.Forms.DataVisualization.Charting, whose Mono build only throws
' NotImplementedException. It holds just the members the program sets, reads or calls; styling
' members keep their value. The drawing is handed on to ZedGraph: one line per series, axis
' limits and titles, and a legend.
Option Compare Text

Imports System.Collections.ObjectModel
Imports ZedGraph

Namespace System.Windows.Forms.DataVisualization.Charting

    <Flags> Public Enum AreaAlignmentOrientations
        None = 0
        Vertical = 1
        Horizontal = 2
    End Enum
    Public Enum IntervalAutoMode
        FixedCount
        VariableCount
    End Enum
    Public Enum DateTimeIntervalType
        Auto
        Number
    End Enum
    Public Enum AxisEnabled
        Auto
        [True]
        [False]
    End Enum
    Public Enum ChartDashStyle
        NotSet
        Solid
    End Enum
    Public Enum TextOrientation
        Auto
        Horizontal
        Rotated270
    End Enum
    Public Enum SeriesChartType
        Line
        Spline
    End Enum
    Public Enum ChartValueType
        Auto
        [Double]
    End Enum
    Public Enum Docking
        Top
        Right
        Bottom
        Left
    End Enum

    ''' <summary>Every part of a chart knows its chart, so that a change repaints it.</summary>
    Public MustInherit Class ELEMENTO
        Friend GRAFICO As Chart
        Public Property Name As String = ""
        Friend Sub MUDOU()
            If GRAFICO IsNot Nothing Then GRAFICO.Invalidate()
        End Sub
    End Class

    Public Class COLECCAO(Of T As ELEMENTO)
        Inherits Collection(Of T)
        Friend GRAFICO As Chart

        Default Public Overloads ReadOnly Property Item(ByVal NOME As String) As T
            Get
                For Each ELEM As T In Me
                    If ELEM.Name = NOME Then Return ELEM
                Next
                Throw New ArgumentException("'" & NOME & "' not found")
            End Get
        End Property

        ''' <summary>
        ''' Insertion here never checks for a name already in the collection. The library throws
        ''' ArgumentException when a second element with the same name is added.
        ''' </summary>
        Protected Overrides Sub InsertItem(ByVal INDICE As Integer, ByVal ELEM As T)
            ELEM.GRAFICO = GRAFICO
            MyBase.InsertItem(INDICE, ELEM)
            If GRAFICO IsNot Nothing Then GRAFICO.Invalidate()
        End Sub

        Protected Overrides Sub RemoveItem(ByVal INDICE As Integer)
            MyBase.RemoveItem(INDICE)
            If GRAFICO IsNot Nothing Then GRAFICO.Invalidate()
        End Sub
    End Class

    Public Class SeriesCollection
        Inherits COLECCAO(Of Series)
        Public Overloads Function Add(ByVal NOME As String) As Series
            Add = New Series With {.Name = NOME}
            Add(Add)
        End Function
    End Class

    Public Class ElementPosition
        Public Property Auto As Boolean = True
        Public Property X As Single
        Public Property Y As Single
        Public Property Width As Single
        Public Property Height As Single
    End Class

    Public Class Grid
        Public Property LineColor As Color
    End Class

    Public Class TickMark
        Public Property Interval As Double
    End Class

    Public Class LabelStyle
        Public Property Font As Font
    End Class

    Public Class ChartCursor
        Public Property Interval As Double
    End Class

    Public Class Axis
        Friend AREA As ChartArea
        Private MINIMO As Double = Double.NaN
        Private MAXIMO As Double = Double.NaN
        Private TITULO As String = ""
        Private INVERTIDO As Boolean
        Public Property IntervalAutoMode As IntervalAutoMode
        Public Property IntervalType As DateTimeIntervalType
        Public Property IsLabelAutoFit As Boolean = True
        Public Property IsMarginVisible As Boolean = True
        Public Property LabelAutoFitMaxFontSize As Integer
        Public Property LabelAutoFitMinFontSize As Integer
        Public Property LabelStyle As New LabelStyle
        Public Property LineWidth As Integer = 1
        Public Property MajorGrid As New Grid
        Public Property MinorGrid As New Grid
        Public Property MajorTickMark As New TickMark
        Public Property MaximumAutoSize As Single
        Public Property TitleAlignment As StringAlignment
        Public Property Enabled As AxisEnabled
        Public Property TextOrientation As TextOrientation

        Public Property Minimum As Double
            Get
                Return MINIMO
            End Get
            Set(ByVal VALOR As Double)
                MINIMO = VALOR : AREA.MUDOU()
            End Set
        End Property
        Public Property Maximum As Double
            Get
                Return MAXIMO
            End Get
            Set(ByVal VALOR As Double)
                MAXIMO = VALOR : AREA.MUDOU()
            End Set
        End Property
        Public Property Title As String
            Get
                Return TITULO
            End Get
            Set(ByVal VALOR As String)
                TITULO = VALOR : AREA.MUDOU()
            End Set
        End Property
        Public Property IsReversed As Boolean
            Get
                Return INVERTIDO
            End Get
            Set(ByVal VALOR As Boolean)
                INVERTIDO = VALOR : AREA.MUDOU()
            End Set
        End Property
    End Class

    Public Class ChartArea
        Inherits ELEMENTO
        Public ReadOnly Property AxisX As New Axis With {.AREA = Me}
        Public ReadOnly Property AxisY As New Axis With {.AREA = Me}
        Public ReadOnly Property AxisX2 As New Axis With {.AREA = Me}
        Public ReadOnly Property AxisY2 As New Axis With {.AREA = Me}
        Public Property AlignmentOrientation As AreaAlignmentOrientations
        Public Property BackColor As Color = Color.White
        Public Property BorderDashStyle As ChartDashStyle
        Public Property BorderWidth As Integer = 1
        Public Property CursorX As New ChartCursor
        Public Property InnerPlotPosition As New ElementPosition
        Public Property Position As New ElementPosition
        Public Property IsSameFontSizeForAllAxes As Boolean
    End Class

    Public Class DataPointCollection
        Friend SERIE As Series
        Friend ReadOnly PONTOS As New PointPairList
        Public Sub AddXY(ByVal X As Double, ByVal Y As Double)
            PONTOS.Add(X, Y)
            SERIE.MUDOU()
        End Sub
        Public Sub Clear()
            PONTOS.Clear()
            SERIE.MUDOU()
        End Sub
        Public ReadOnly Property Count As Integer
            Get
                Return PONTOS.Count
            End Get
        End Property
    End Class

    Public Class Series
        Inherits ELEMENTO
        Public Sub New()
            Points = New DataPointCollection With {.SERIE = Me}
        End Sub
        Public ReadOnly Property Points As DataPointCollection
        Public Property BorderWidth As Integer = 1
        Public Property ChartArea As String = ""
        Public Property ChartType As SeriesChartType = SeriesChartType.Line
        Public Property Color As Color = Color.Empty
        Public Property IsVisibleInLegend As Boolean = True
        Public Property Legend As String = ""
        Public Property XValueType As ChartValueType
        Public Property YValueType As ChartValueType
    End Class

    Public Class Legend
        Inherits ELEMENTO
        Private LIGADA As Boolean = True
        Public Property Alignment As StringAlignment
        Public Property AutoFitMinFontSize As Integer
        Public Property BackColor As Color
        Public Property Docking As Docking = Docking.Right
        Public Property Font As Font
        Public Property IsDockedInsideChartArea As Boolean
        Public Property IsTextAutoFit As Boolean
        Public Property Enabled As Boolean
            Get
                Return LIGADA
            End Get
            Set(ByVal VALOR As Boolean)
                LIGADA = VALOR : MUDOU()
            End Set
        End Property
    End Class

    Public Class Title
        Inherits ELEMENTO
        Private TEXTO As String = ""
        Public Property Alignment As ContentAlignment
        Public Property BackColor As Color
        Public Property DockedToChartArea As String = ""
        Public Property Font As Font
        Public Property IsDockedInsideChartArea As Boolean
        Public Property Position As New ElementPosition
        Public Property TextOrientation As TextOrientation
        Public Property Text As String
            Get
                Return TEXTO
            End Get
            Set(ByVal VALOR As String)
                TEXTO = VALOR : MUDOU()
            End Set
        End Property
    End Class

    Public Class Chart
        Inherits Control
        Implements Global.System.ComponentModel.ISupportInitialize

        Public ReadOnly Property ChartAreas As New COLECCAO(Of ChartArea) With {.GRAFICO = Me}
        Public ReadOnly Property Series As New SeriesCollection With {.GRAFICO = Me}
        Public ReadOnly Property Legends As New COLECCAO(Of Legend) With {.GRAFICO = Me}
        Public ReadOnly Property Titles As New COLECCAO(Of Title) With {.GRAFICO = Me}

        Public Sub New()
            SetStyle(ControlStyles.SupportsTransparentBackColor Or ControlStyles.ResizeRedraw Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.UserPaint, True)
        End Sub

        Public Sub BeginInit() Implements Global.System.ComponentModel.ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements Global.System.ComponentModel.ISupportInitialize.EndInit
            Invalidate()
        End Sub

        ''' <summary>Builds a ZedGraph pane from the chart's present state and draws it.</summary>
        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            MyBase.OnPaint(e)
            ' Below 20 pixels, or with no chart area, nothing is drawn. Only the first chart area
            ' is drawn, with every series in it whatever its ChartArea names, whereas the library
            ' draws each area with its own series.
            If ChartAreas.Count = 0 Or Width < 20 Or Height < 20 Then Exit Sub
            Dim AREA As ChartArea = ChartAreas(0)
            ' Only the first title is used, and AxisX2 and AxisY2 are never drawn.
            Dim PAINEL As New GraphPane(New RectangleF(0, 0, Width, Height), If(Titles.Count > 0, Titles(0).Text, ""), AREA.AxisX.Title, AREA.AxisY.Title)
            PAINEL.IsFontsScaled = False
            PAINEL.Fill.IsVisible = False
            PAINEL.Border.IsVisible = False
            PAINEL.Chart.Fill = New Fill(AREA.BackColor)
            PAINEL.Title.FontSpec.Size = 11
            PAINEL.XAxis.Title.FontSpec.Size = 10
            PAINEL.YAxis.Title.FontSpec.Size = 10
            PAINEL.XAxis.Scale.FontSpec.Size = 9
            PAINEL.YAxis.Scale.FontSpec.Size = 9
            PAINEL.XAxis.MajorGrid.IsVisible = True
            PAINEL.YAxis.MajorGrid.IsVisible = True
            If Not Double.IsNaN(AREA.AxisX.Minimum) Then PAINEL.XAxis.Scale.Min = AREA.AxisX.Minimum
            If Not Double.IsNaN(AREA.AxisX.Maximum) Then PAINEL.XAxis.Scale.Max = AREA.AxisX.Maximum
            If Not Double.IsNaN(AREA.AxisY.Minimum) Then PAINEL.YAxis.Scale.Min = AREA.AxisY.Minimum
            If Not Double.IsNaN(AREA.AxisY.Maximum) Then PAINEL.YAxis.Scale.Max = AREA.AxisY.Maximum
            PAINEL.XAxis.Scale.IsReverse = AREA.AxisX.IsReversed
            PAINEL.YAxis.Scale.IsReverse = AREA.AxisY.IsReversed
            Dim CORES() As Color = {Color.Blue, Color.Red, Color.Green, Color.DarkOrange, Color.Purple, Color.Teal, Color.Brown, Color.Magenta}
            For K As Integer = 0 To Series.Count - 1
                Dim SERIE As Series = Series(K)
                ' A series with no colour takes one from this list of eight by its index, so the
                ' ninth series is blue again. This differs from the library's default palette.
                Dim CURVA As LineItem = PAINEL.AddCurve(SERIE.Name, SERIE.Points.PONTOS, If(SERIE.Color.IsEmpty, CORES(K Mod CORES.Length), SERIE.Color), SymbolType.None)
                CURVA.Line.Width = SERIE.BorderWidth
                CURVA.Line.IsSmooth = SERIE.ChartType = SeriesChartType.Spline
                CURVA.Label.IsVisible = SERIE.IsVisibleInLegend
            Next
            PAINEL.Legend.IsVisible = Legends.Count > 0 AndAlso Legends(0).Enabled
            ' The legend always sits below the plot in 8-point type, whatever Docking, Alignment
            ' or Font say, while the library honours them.
            PAINEL.Legend.Position = LegendPos.Bottom
            PAINEL.Legend.FontSpec.Size = 8
            PAINEL.AxisChange(e.Graphics)
            PAINEL.Draw(e.Graphics)
        End Sub
    End Class

End Namespace
