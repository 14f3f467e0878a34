' Stand-in for System.Windows.Forms.DataVisualization.Charting, whose Chart throws
' NotImplementedException under Mono. A chart is a renderer: this one keeps the members the
' designers and the code use and draws each series' points as plain columns with their axis labels.
Imports System.Collections.ObjectModel

Namespace Global.System.Windows.Forms.DataVisualization.Charting

    Public Enum BorderSkinStyle
        Emboss
    End Enum
    Public Enum Docking
        Bottom
    End Enum
    Public Enum DateTimeIntervalType
        Auto
    End Enum
    Public Enum ScrollBarButtonStyles
        SmallScroll
    End Enum
    Public Enum IntervalAutoMode
        VariableCount
    End Enum
    Public Enum TickMarkStyle
        AcrossAxis
    End Enum

    Public Class ChartNamedElement
        Public Property Name As String
    End Class

    ''' <summary>Elements looked up by position or by name.</summary>
    Public Class NamedCollection(Of T As ChartNamedElement)
        Inherits Collection(Of T)
        Friend Owner As Control

        ''' <summary>
        ''' A missing name makes First throw InvalidOperationException, where the library throws
        ''' ArgumentException; duplicate names are accepted here and the first one wins, where the
        ''' library refuses them.
        ''' </summary>
        Default Public Overloads ReadOnly Property Item(ByVal strName As String) As T
            Get
                Return Me.First(Function(element) element.Name = strName)
            End Get
        End Property

        Protected Overrides Sub InsertItem(ByVal index As Integer, ByVal item As T)
            MyBase.InsertItem(index, item)
            If TypeOf item Is Series Then CType(CObj(item), Series).Points.Owner = Owner
        End Sub
    End Class

    ''' <summary>A series' points; the chart is drawn again when they change.</summary>
    Public Class DataPointCollection
        Inherits Collection(Of DataPoint)
        Friend Owner As Control

        ''' <summary>
        ''' Only inserting and clearing redraw the chart here; removing or replacing a point does
        ''' not, unlike the library.
        ''' </summary>
        Protected Overrides Sub InsertItem(ByVal index As Integer, ByVal item As DataPoint)
            MyBase.InsertItem(index, item)
            If Owner IsNot Nothing Then Owner.Invalidate()
        End Sub

        Protected Overrides Sub ClearItems()
            MyBase.ClearItems()
            If Owner IsNot Nothing Then Owner.Invalidate()
        End Sub
    End Class

    ''' <summary>
    ''' Nothing from here through Axis is read by OnPaint, whereas the library styles borders,
    ''' grids, ticks and labels by these values.
    ''' </summary>
    Public Class BorderSkin
        Public Property BackColor As Color
        Public Property BackSecondaryColor As Color
        Public Property BorderColor As Color
        Public Property PageColor As Color
        Public Property SkinStyle As BorderSkinStyle
    End Class

    Public Class Grid
        Public Property Enabled As Boolean = True
        Public Property Interval As Double
        Public Property IntervalOffset As Double
        Public Property IntervalOffsetType As DateTimeIntervalType
        Public Property IntervalType As DateTimeIntervalType
        Public Property LineColor As Color
    End Class
    Public Class TickMark
        Inherits Grid
        Public Property TickMarkStyle As TickMarkStyle
    End Class
    Public Class LabelStyle
        Public Property Format As String = ""
        Public Property TruncatedLabels As Boolean
    End Class
    Public Class AxisScaleView
        Public Property Size As Double
    End Class
    Public Class AxisScrollBar
        Public Property ButtonStyle As ScrollBarButtonStyles
    End Class
    Public Class Axis
        Public Property Interval As Double
        Public Property IntervalOffset As Double
        Public Property IntervalAutoMode As IntervalAutoMode
        Public ReadOnly Property LabelStyle As New LabelStyle
        Public ReadOnly Property MajorTickMark As New TickMark
        Public ReadOnly Property MajorGrid As New Grid
        Public ReadOnly Property MinorGrid As New Grid
        Public ReadOnly Property ScaleView As New AxisScaleView
        Public ReadOnly Property ScrollBar As New AxisScrollBar
    End Class

    Public Class ChartArea
        Inherits ChartNamedElement
        Public Property BackColor As Color
        Public Property BackSecondaryColor As Color
        Public Property BorderColor As Color
        Public Property IsSameFontSizeForAllAxes As Boolean
        Public ReadOnly Property AxisX As New Axis
        Public ReadOnly Property AxisX2 As New Axis
        Public ReadOnly Property AxisY As New Axis
    End Class

    Public Class Legend
        Inherits ChartNamedElement
        Public Property AutoFitMinFontSize As Integer
        Public Property Docking As Docking
        Public Property ItemColumnSpacing As Integer
        Public Property TitleFont As Font
    End Class

    Public Class Title
        Inherits ChartNamedElement
        Public Property Text As String = ""
    End Class

    Public Class DataPoint
        Public Property AxisLabel As String = ""
        Public Property Label As String = ""
        Public Property LabelFormat As String = ""
        Public Property ToolTip As String = ""
        Public Property Color As Color = Color.Empty
        Public Property YValues As Double() = {0}

        Public Sub New()
        End Sub
        ''' <summary>
        ''' The X value is dropped, unlike the library, which keeps it as XValue; columns are placed
        ''' by point order alone.
        ''' </summary>
        Public Sub New(ByVal dblXValue As Double, ByVal dblYValue As Double)
            YValues(0) = dblYValue
        End Sub
    End Class

    Public Class Series
        Inherits ChartNamedElement
        Public Property ChartArea As String
        ''' <summary>
        ''' SteelBlue is a fixed default here; the library's default is Color.Empty, and each series
        ''' is given a palette colour when the chart is drawn.
        ''' </summary>
        Public Property Color As Color = Color.SteelBlue
        Public Property CustomProperties As String
        Public Property IsXValueIndexed As Boolean
        Public Property Legend As String
        Public Property LegendText As String = ""
        Public Property MarkerSize As Integer
        Public Property Font As Font
        Public ReadOnly Property Points As New DataPointCollection
    End Class

    Public Class Chart
        Inherits Control
        Implements System.ComponentModel.ISupportInitialize

        Public Property BackImageTransparentColor As Color
        Public Property BackSecondaryColor As Color
        Public Property BorderlineColor As Color
        Public ReadOnly Property BorderSkin As New BorderSkin
        Public ReadOnly Property ChartAreas As New NamedCollection(Of ChartArea)
        Public ReadOnly Property Legends As New NamedCollection(Of Legend)
        Public ReadOnly Property Series As New NamedCollection(Of Series)
        Public ReadOnly Property Titles As New NamedCollection(Of Title)

        Public Sub New()
            DoubleBuffered = True
            ResizeRedraw = True
            Series.Owner = Me
        End Sub

        Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
            Invalidate()
        End Sub

        ''' <summary>
        ''' Title on top, legend at the bottom, and between them one group of columns for each point
        ''' index, one column per series, scaled to the largest value, with the point's axis label.
        ''' </summary>
        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            Dim g As Graphics = e.Graphics
            Dim iTop As Integer = 4
            Dim iBottom As Integer = ClientSize.Height - Font.Height - 8
            Dim iPoints As Integer = 0
            Dim dblMax As Double = 0

            g.Clear(BackColor)
            For Each titleEach As Title In Titles
                g.DrawString(titleEach.Text, Font, Brushes.Black, (ClientSize.Width - g.MeasureString(titleEach.Text, Font).Width) / 2, iTop)
                iTop += Font.Height + 4
            Next
            Dim iLegendX As Integer = 4
            For Each seriesEach As Series In Series
                iPoints = Math.Max(iPoints, seriesEach.Points.Count)
                For Each pointEach As DataPoint In seriesEach.Points
                    dblMax = Math.Max(dblMax, Math.Abs(pointEach.YValues(0)))
                Next
                Using brushSeries As New SolidBrush(seriesEach.Color)
                    g.FillRectangle(brushSeries, iLegendX, iBottom + 4, 10, 10)
                End Using
                g.DrawString(seriesEach.LegendText, Font, Brushes.Black, iLegendX + 12, iBottom + 2)
                iLegendX += 16 + CInt(g.MeasureString(seriesEach.LegendText, Font).Width)
            Next
            iBottom -= Font.Height + 4
            If iPoints = 0 OrElse Series.Count = 0 Then Return

            Dim sngGroup As Single = (ClientSize.Width - 8) / iPoints
            Dim sngColumn As Single = sngGroup * 0.8F / Series.Count
            Dim sngHeight As Single = iBottom - iTop - Font.Height
            For iPoint As Integer = 0 To iPoints - 1
                Dim sngX As Single = 4 + iPoint * sngGroup + sngGroup * 0.1F
                For iSeries As Integer = 0 To Series.Count - 1
                    If iPoint >= Series(iSeries).Points.Count Then Continue For
                    Dim pointEach As DataPoint = Series(iSeries).Points(iPoint)
                    ' Heights use absolute values, so -5 beside a largest value of 10 rises to
                    ' half height, where the library draws negative values below zero.
                    Dim sngBar As Single = If(dblMax = 0, 0, CSng(Math.Abs(pointEach.YValues(0)) / dblMax * sngHeight))
                    Using brushPoint As New SolidBrush(If(pointEach.Color.IsEmpty, Series(iSeries).Color, pointEach.Color))
                        g.FillRectangle(brushPoint, sngX + iSeries * sngColumn, iTop + Font.Height + sngHeight - sngBar, sngColumn, sngBar)
                    End Using
                    If iSeries = 0 Then g.DrawString(pointEach.AxisLabel, Font, Brushes.Black, sngX, iBottom + 2)
                Next
            Next
            g.DrawLine(Pens.Gray, 4, iBottom, ClientSize.Width - 4, iBottom)
        End Sub
    End Class
End Namespace
