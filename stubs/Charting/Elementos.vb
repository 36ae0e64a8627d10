' Stand-in for part of System.Windows.Forms.DataVisualization.Charting (the .NET Framework's chart
' control assembly, System.Windows.Forms.DataVisualization.dll): Mono's copy throws
' NotImplementedException as soon as a ChartArea is added. This file holds the chart's elements,
' collections and enums that 004_CBancoDadosAnalise uses; Chart.vb holds the control.

Namespace Global.System.Windows.Forms.DataVisualization.Charting

    Public Enum ChartDashStyle
        NotSet
        Dash
        DashDot
        DashDotDot
        Dot
        Solid
    End Enum

    Public Enum GridTickTypes
        None
        TickMark
        All
    End Enum

    Public Enum LabelMarkStyle
        None
        LineSideMark
    End Enum

    Public Enum LineAnchorCapStyle
        None
    End Enum

    Public Enum ChartImageFormat
        Jpeg
        Png
        Bmp
        Tiff
        Gif
        Emf
    End Enum

    <Flags()>
    Public Enum LabelAutoFitStyles
        None = 0
        IncreaseFont = 1
        DecreaseFont = 2
        LabelsAngleStep30 = 4
        LabelsAngleStep45 = 8
        LabelsAngleStep90 = 16
        WordWrap = 32
    End Enum

    Public Enum AreaAlignmentOrientations
        None
    End Enum

    Public Enum AreaAlignmentStyles
        PlotPosition
    End Enum

    Public Enum SeriesChartType
        Point
        FastLine
    End Enum

    Public Class ChartAreaCollection
        Inherits ObjectModel.Collection(Of ChartArea)

        Default Public Overloads ReadOnly Property Item(ByVal name As String) As ChartArea
            Get
                Return Me.First(Function(o) o.Name = name)
            End Get
        End Property
    End Class

    Public Class SeriesCollection
        Inherits ObjectModel.Collection(Of Series)

        Default Public Overloads ReadOnly Property Item(ByVal name As String) As Series
            Get
                Return Me.First(Function(o) o.Name = name)
            End Get
        End Property
    End Class

    Public Class LegendCollection
        Inherits ObjectModel.Collection(Of Legend)
    End Class

    Public Class AnnotationCollection
        Inherits ObjectModel.Collection(Of LineAnnotation)
    End Class

    Public Class ElementPosition
        Public Property Auto As Boolean = True
        Public Property X As Single
        Public Property Y As Single
        Public Property Width As Single
        Public Property Height As Single
    End Class

    Public Class ChartArea
        Public Property Name As String = ""
        Public Property AlignmentOrientation As AreaAlignmentOrientations
        Public Property AlignmentStyle As AreaAlignmentStyles
        Public ReadOnly Property AxisX As New Axis
        Public ReadOnly Property AxisX2 As New Axis
        Public ReadOnly Property AxisY As New Axis
        Public ReadOnly Property AxisY2 As New Axis
        Public ReadOnly Property Position As New ElementPosition
        Public ReadOnly Property InnerPlotPosition As New ElementPosition
    End Class

    Public Class LabelStyle
        Public Property Font As Font = New Font("Microsoft Sans Serif", 8.0!)
        Public Property TruncatedLabels As Boolean
    End Class

    Public Class Grid
        Public Property Enabled As Boolean = True
        Public Property LineDashStyle As ChartDashStyle = ChartDashStyle.Solid
    End Class

    Public Class TickMark
        Inherits Grid
    End Class

    Public Class Axis
        ''' <summary>
        ''' Desenha never reads the auto-fit settings, so labels keep their set font and stay level.
        ''' The real Axis uses these settings to shrink, grow, turn or wrap labels that do not fit.
        ''' </summary>
        Public Property IsLabelAutoFit As Boolean = True
        Public Property IsMarginVisible As Boolean = True
        Public Property LabelAutoFitMaxFontSize As Integer = 10
        Public Property LabelAutoFitMinFontSize As Integer = 6
        Public Property LabelAutoFitStyle As LabelAutoFitStyles
        ' NaN: taken from the points.
        Public Property Minimum As Double = Double.NaN
        Public Property Maximum As Double = Double.NaN
        Public Property Title As String = ""
        Public ReadOnly Property LabelStyle As New LabelStyle
        Public ReadOnly Property CustomLabels As New CustomLabelsCollection
        Public ReadOnly Property MajorGrid As New Grid
        Public ReadOnly Property MinorGrid As New Grid With {.Enabled = False}
        Public ReadOnly Property MajorTickMark As New TickMark
        Public ReadOnly Property MinorTickMark As New TickMark With {.Enabled = False}
    End Class

    Public Class CustomLabel
        ''' <summary>
        ''' These fields can only be read inside this assembly. The real CustomLabel exposes them as
        ''' the public properties FromPosition, ToPosition, Text, RowIndex and LabelMark.
        ''' </summary>
        Friend De As Double
        Friend Ate As Double
        Friend Texto As String = ""
        Friend Linha As Integer
        Friend Marca As LabelMarkStyle
        Public Property GridTicks As GridTickTypes
    End Class

    Public Class CustomLabelsCollection
        Inherits ObjectModel.Collection(Of CustomLabel)

        Public Overloads Function Add(ByVal fromPosition As Double, ByVal toPosition As Double, ByVal text As String) As CustomLabel
            Return Add(fromPosition, toPosition, text, 0, LabelMarkStyle.None, GridTickTypes.None)
        End Function

        Public Overloads Function Add(ByVal fromPosition As Double, ByVal toPosition As Double, ByVal text As String, ByVal rowIndex As Integer, ByVal markStyle As LabelMarkStyle, ByVal gridTick As GridTickTypes) As CustomLabel
            Dim cl As New CustomLabel With {.De = fromPosition, .Ate = toPosition, .Texto = text, .Linha = rowIndex, .Marca = markStyle, .GridTicks = gridTick}
            Add(cl)
            Return cl
        End Function
    End Class

    Public Class DataPoint
        Friend Serie As Series
        Public Property XValue As Double
        ''' <summary>
        ''' This stub keeps a single Friend Y value, while the real DataPoint exposes a public
        ''' YValues array.
        ''' </summary>
        Friend YValor As Double
    End Class

    Public Class DataPointCollection
        Inherits ObjectModel.Collection(Of DataPoint)

        Private ReadOnly objSerie As Series

        Friend Sub New(ByVal serie As Series)
            objSerie = serie
        End Sub

        ''' <summary>
        ''' Unlike the real AddXY, which returns the index of the new point, this stub returns
        ''' nothing.
        ''' </summary>
        Public Sub AddXY(ByVal xValue As Double, ByVal yValue As Double)
            Add(New DataPoint With {.Serie = objSerie, .XValue = xValue, .YValor = yValue})
        End Sub
    End Class

    Public Class Series
        Public Property Name As String = ""
        ' Name of the ChartArea it is drawn in; "" means the first one.
        Public Property ChartArea As String = ""
        Public Property Legend As String = ""
        ''' <summary>
        ''' The default here is Point (the enum's first member), while the real Series defaults to
        ''' Column.
        ''' </summary>
        Public Property ChartType As SeriesChartType
        Public Property Color As Color = Color.Black
        Public Property Font As Font
        Public Property IsVisibleInLegend As Boolean = True
        Public Property MarkerSize As Integer = 5
        ' Empty: the series' Color.
        Public Property MarkerColor As Color = Color.Empty
        Public Property BorderWidth As Integer = 1
        Public ReadOnly Property Points As DataPointCollection

        Public Sub New()
            Points = New DataPointCollection(Me)
        End Sub
    End Class

    Public Class Legend
        Public Property Name As String = ""
    End Class

    ''' <summary>
    ''' Drawn from its anchor point to Width and Height (percent of the chart's size) right and down.
    ''' </summary>
    Public Class LineAnnotation
        Public Property AnchorDataPoint As DataPoint
        Public Property Width As Double
        Public Property Height As Double
        Public Property LineWidth As Integer = 1
        Public Property AllowResizing As Boolean
        Public Property StartCap As LineAnchorCapStyle
        Public Property EndCap As LineAnchorCapStyle
    End Class

End Namespace
