' Stand-in for the third-party chart control (CristalChart): the option objects that the chart
' holds. Each setting repaints the chart that holds it. Written from the sample's calls alone.
Namespace CristalChart

    ''' <summary>An option object of a chart: a change repaints the chart it belongs to.</summary>
    Public MustInherit Class ChartPart
        Friend Owner As ghChart

        Protected Sub Assign(Of T)(ByRef field As T, ByVal value As T)
            field = value
            If Owner IsNot Nothing Then Owner.Invalidate()
        End Sub
    End Class

    ''' <summary>A line's look: the scale, the chart lines, the borders and the highlight pens.</summary>
    Public Class LineAttributes
        Inherits ChartPart

        Private m_Color As Color = Color.Gray
        Private m_Width As Integer = 1
        Private m_DashStyle As ghDashStyles = ghDashStyles.Solid
        Private m_Opacity As Integer = 255

        Public Enum ghDashStyles
            Solid = 0
            Dot = 1
            Dash = 2
            ghDashStyleSolid = Solid
            ghDashStyleDot = Dot
            ghDashStyleDash = Dash
        End Enum

        Friend Function CreatePen() As Pen
            Dim p As New Pen(System.Drawing.Color.FromArgb(Opacity, Color), Width)
            Select Case DashStyle
                Case ghDashStyles.Dot
                    p.DashStyle = Drawing2D.DashStyle.Dot
                Case ghDashStyles.Dash
                    p.DashStyle = Drawing2D.DashStyle.Dash
            End Select
            Return p
        End Function

        Public Property Color As Color
            Get
                Return m_Color
            End Get
            Set(ByVal value As Color)
                Assign(m_Color, value)
            End Set
        End Property

        Public Property Width As Integer
            Get
                Return m_Width
            End Get
            Set(ByVal value As Integer)
                Assign(m_Width, value)
            End Set
        End Property

        Public Property DashStyle As ghDashStyles
            Get
                Return m_DashStyle
            End Get
            Set(ByVal value As ghDashStyles)
                Assign(m_DashStyle, value)
            End Set
        End Property

        Public Property Opacity As Integer
            Get
                Return m_Opacity
            End Get
            Set(ByVal value As Integer)
                Assign(m_Opacity, value)
            End Set
        End Property
    End Class

    ''' <summary>A line that can be hidden.</summary>
    Public Class Border
        Inherits LineAttributes

        Private m_Visible As Boolean = True

        Public Property Visible As Boolean
            Get
                Return m_Visible
            End Get
            Set(ByVal value As Boolean)
                Assign(m_Visible, value)
            End Set
        End Property
    End Class

    ''' <summary>The lines between the slices.</summary>
    Public Class ChartLines
        Inherits Border

        Private m_OnTop As Boolean

        Public Property OnTop As Boolean
            Get
                Return m_OnTop
            End Get
            Set(ByVal value As Boolean)
                Assign(m_OnTop, value)
            End Set
        End Property
    End Class

    ''' <summary>The scale rings and their text.</summary>
    Public Class ChartScale
        Inherits ChartLines

        Public ReadOnly Property Text As New ScaleText

        Private m_Value As Double = 500
        Private m_Mode As ghScaleModes = ghScaleModes.ghScaleValue
        Private m_TopValue As Double
        Private m_Pct100Value As Double

        Public Enum ghScaleModes
            ghScaleModeAuto
            ghScalePercent
            ghScaleValue
        End Enum

        Public Property Value As Double
            Get
                Return m_Value
            End Get
            Set(ByVal value As Double)
                Assign(m_Value, value)
            End Set
        End Property

        Public Property Mode As ghScaleModes
            Get
                Return m_Mode
            End Get
            Set(ByVal value As ghScaleModes)
                Assign(m_Mode, value)
            End Set
        End Property

        Public Property TopValue As Double
            Get
                Return m_TopValue
            End Get
            Set(ByVal value As Double)
                Assign(m_TopValue, value)
            End Set
        End Property

        Public Property Pct100Value As Double
            Get
                Return m_Pct100Value
            End Get
            Set(ByVal value As Double)
                Assign(m_Pct100Value, value)
            End Set
        End Property
    End Class

    ''' <summary>A text of the chart in a colour: the header, the footer, the scale text.</summary>
    Public Class ChartText
        Inherits ChartLabel

        Private m_Color As Color = Color.Gray
        Private m_Opacity As Integer = 255

        Public Property Color As Color
            Get
                Return m_Color
            End Get
            Set(ByVal value As Color)
                Assign(m_Color, value)
            End Set
        End Property

        Public Property Opacity As Integer
            Get
                Return m_Opacity
            End Get
            Set(ByVal value As Integer)
                Assign(m_Opacity, value)
            End Set
        End Property
    End Class

    ''' <summary>The values written on the scale rings.</summary>
    Public Class ScaleText
        Inherits ChartText

        Private m_OnTop As Boolean

        Public Property OnTop As Boolean
            Get
                Return m_OnTop
            End Get
            Set(ByVal value As Boolean)
                Assign(m_OnTop, value)
            End Set
        End Property
    End Class

    ''' <summary>The disc under the chart.</summary>
    Public Class Base
        Inherits ChartPart

        Public ReadOnly Property Rim As New Rim

        Private m_Visible As Boolean = True
        Private m_Color As Color = Color.WhiteSmoke
        Private m_Opacity As Integer = 128

        Public Property Visible As Boolean
            Get
                Return m_Visible
            End Get
            Set(ByVal value As Boolean)
                Assign(m_Visible, value)
            End Set
        End Property

        Public Property Color As Color
            Get
                Return m_Color
            End Get
            Set(ByVal value As Color)
                Assign(m_Color, value)
            End Set
        End Property

        Public Property Opacity As Integer
            Get
                Return m_Opacity
            End Get
            Set(ByVal value As Integer)
                Assign(m_Opacity, value)
            End Set
        End Property
    End Class

    ''' <summary>The ring at the edge of the base.</summary>
    Public Class Rim
        Inherits ChartPart

        Private m_Height As Integer = 30

        Public Property Height As Integer
            Get
                Return m_Height
            End Get
            Set(ByVal value As Integer)
                Assign(m_Height, value)
            End Set
        End Property
    End Class

    ''' <summary>A fill from one colour to another.</summary>
    Public Class Gradient
        Inherits ChartPart

        Private m_StartColor As Color = Color.White
        Private m_StartOpacity As Integer
        Private m_EndColor As Color = Color.Gray
        Private m_EndOpacity As Integer

        Friend Function CreateBrush(ByVal bounds As RectangleF, ByVal angle As Single) As Drawing2D.LinearGradientBrush
            Return New Drawing2D.LinearGradientBrush(bounds, System.Drawing.Color.FromArgb(StartOpacity, StartColor), System.Drawing.Color.FromArgb(EndOpacity, EndColor), angle)
        End Function

        Public Property StartColor As Color
            Get
                Return m_StartColor
            End Get
            Set(ByVal value As Color)
                Assign(m_StartColor, value)
            End Set
        End Property

        Public Property StartOpacity As Integer
            Get
                Return m_StartOpacity
            End Get
            Set(ByVal value As Integer)
                Assign(m_StartOpacity, value)
            End Set
        End Property

        Public Property EndColor As Color
            Get
                Return m_EndColor
            End Get
            Set(ByVal value As Color)
                Assign(m_EndColor, value)
            End Set
        End Property

        Public Property EndOpacity As Integer
            Get
                Return m_EndOpacity
            End Get
            Set(ByVal value As Integer)
                Assign(m_EndOpacity, value)
            End Set
        End Property
    End Class

    ''' <summary>What all slices share.</summary>
    Public Class Slices
        Inherits ChartPart

        Public ReadOnly Property Highlight As New LineAttributes
    End Class

    ''' <summary>What all data layers share.</summary>
    Public Class DataLayers
        Inherits ChartPart

        Public ReadOnly Property Highlight As New LineAttributes

        Private m_HighlightStyle As ghLayerHighlightStyles = ghLayerHighlightStyles.ghLayerHighlightAllData

        Public Enum ghLayerHighlightStyles
            ghLayerHighlightAllData
            ghLayerHighlightVisibleData
        End Enum

        Public Property HighlightStyle As ghLayerHighlightStyles
            Get
                Return m_HighlightStyle
            End Get
            Set(ByVal value As ghLayerHighlightStyles)
                Assign(m_HighlightStyle, value)
            End Set
        End Property
    End Class

    ''' <summary>What all sub charts share; Focal is the one under the pointer.</summary>
    Public Class SubCharts
        Inherits ChartPart

        Public ReadOnly Property Highlight As New LineAttributes
        Public ReadOnly Property Gradient As New Gradient
        Public ReadOnly Property Border As New Border
        Public ReadOnly Property Focal As New Focal

        Private m_RaisedDepth As Integer = 5
        Private m_DepressedDepth As Integer = 5

        Public Property RaisedDepth As Integer
            Get
                Return m_RaisedDepth
            End Get
            Set(ByVal value As Integer)
                Assign(m_RaisedDepth, value)
            End Set
        End Property

        Public Property DepressedDepth As Integer
            Get
                Return m_DepressedDepth
            End Get
            Set(ByVal value As Integer)
                Assign(m_DepressedDepth, value)
            End Set
        End Property
    End Class

    ''' <summary>The look of the sub chart under the pointer.</summary>
    Public Class Focal
        Inherits ChartPart

        Public ReadOnly Property Gradient As New Gradient
        Public ReadOnly Property Border As New Border
    End Class

    ''' <summary>The pie in the centre that sums each layer.</summary>
    Public Class AggChart
        Inherits ChartPart

        Public ReadOnly Property Gradient As New Gradient
        Public ReadOnly Property Highlight As New LineAttributes

        Private m_Visible As Boolean
        Private m_Mode As ghAggChartModes = ghAggChartModes.All
        Private m_RaisedDepth As Integer = 15
        Private m_DepressedDepth As Integer = 30

        Public Enum ghAggChartModes
            All
            Subcharts_Partially
            ghAggChartModeSegment
        End Enum

        ''' <summary>Layer LyrIndex's share of the aggregate chart.</summary>
        Public ReadOnly Property Slice(ByVal LyrIndex As Integer) As PieSlice
            Get
                Return Owner.AggregateSlice(LyrIndex)
            End Get
        End Property

        Public Property Visible As Boolean
            Get
                Return m_Visible
            End Get
            Set(ByVal value As Boolean)
                Assign(m_Visible, value)
            End Set
        End Property

        Public Property Mode As ghAggChartModes
            Get
                Return m_Mode
            End Get
            Set(ByVal value As ghAggChartModes)
                Assign(m_Mode, value)
            End Set
        End Property

        Public Property RaisedDepth As Integer
            Get
                Return m_RaisedDepth
            End Get
            Set(ByVal value As Integer)
                Assign(m_RaisedDepth, value)
            End Set
        End Property

        Public Property DepressedDepth As Integer
            Get
                Return m_DepressedDepth
            End Get
            Set(ByVal value As Integer)
                Assign(m_DepressedDepth, value)
            End Set
        End Property
    End Class

    ''' <summary>One slice: a wedge of the chart with its label.</summary>
    Public Class Slice
        Inherits ChartPart

        Public ReadOnly Property Label As New ChartLabel

        Private m_BackColor As Color = Color.White
        Private m_BackOpacity As Integer

        Public Property BackColor As Color
            Get
                Return m_BackColor
            End Get
            Set(ByVal value As Color)
                Assign(m_BackColor, value)
            End Set
        End Property

        Public Property BackOpacity As Integer
            Get
                Return m_BackOpacity
            End Get
            Set(ByVal value As Integer)
                Assign(m_BackOpacity, value)
            End Set
        End Property
    End Class

    ''' <summary>A text of the chart: a slice's or a layer's name, the header, the footer, the scale text.</summary>
    Public Class ChartLabel
        Inherits ChartPart

        Private m_Visible As Boolean = True
        Private m_Text As String = ""
        Private m_Font As Font = New Font("Arial", 8)

        Public Property Visible As Boolean
            Get
                Return m_Visible
            End Get
            Set(ByVal value As Boolean)
                Assign(m_Visible, value)
            End Set
        End Property

        Public Property Text As String
            Get
                Return m_Text
            End Get
            Set(ByVal value As String)
                Assign(m_Text, value)
            End Set
        End Property

        Public Property Font As Font
            Get
                Return m_Font
            End Get
            Set(ByVal value As Font)
                Assign(m_Font, value)
            End Set
        End Property
    End Class

    ''' <summary>The small pie of one slice, split by layer.</summary>
    Public Class SubChart
        Inherits ChartPart

        Private m_Visible As Boolean

        Friend Index As Integer

        ''' <summary>Layer LyrIndex's part of this slice.</summary>
        Public ReadOnly Property Slice(ByVal LyrIndex As Integer) As PieSlice
            Get
                Return Owner.SubChartSlice(Index, LyrIndex)
            End Get
        End Property

        Public Property Visible As Boolean
            Get
                Return m_Visible
            End Get
            Set(ByVal value As Boolean)
                Assign(m_Visible, value)
            End Set
        End Property
    End Class

    ''' <summary>One layer: a value per slice and a label.</summary>
    Public Class DataLayer
        Inherits ChartPart

        Public ReadOnly Property Label As New LayerLabel

        Friend ReadOnly Data As New List(Of Data)

        Public ReadOnly Property DataSlice(ByVal SlcIndex As Integer) As Data
            Get
                Return Data(SlcIndex)
            End Get
        End Property

    End Class

    ''' <summary>A layer's name, written at the tip of its data.</summary>
    Public Class LayerLabel
        Inherits ChartLabel

        Private m_Offset As Integer
        Private m_BackColor As Color = Color.White
        Private m_BackOpacity As Integer

        Public Property Offset As Integer
            Get
                Return m_Offset
            End Get
            Set(ByVal value As Integer)
                Assign(m_Offset, value)
            End Set
        End Property

        Public Property BackColor As Color
            Get
                Return m_BackColor
            End Get
            Set(ByVal value As Color)
                Assign(m_BackColor, value)
            End Set
        End Property

        Public Property BackOpacity As Integer
            Get
                Return m_BackOpacity
            End Get
            Set(ByVal value As Integer)
                Assign(m_BackOpacity, value)
            End Set
        End Property

    End Class

    ''' <summary>One layer's value in one slice, drawn as a wedge.</summary>
    Public Class Data
        Inherits ChartPart

        Public ReadOnly Property Gradient As New Gradient
        Public ReadOnly Property Border As New Border

        Private m_Value As Double
        Private m_Visible As Boolean
        Private m_Color As Color = Color.Gray

        Public Property Value As Double
            Get
                Return m_Value
            End Get
            Set(ByVal value As Double)
                Assign(m_Value, value)
            End Set
        End Property

        Public Property Visible As Boolean
            Get
                Return m_Visible
            End Get
            Set(ByVal value As Boolean)
                Assign(m_Visible, value)
            End Set
        End Property

        Public Property Color As Color
            Get
                Return m_Color
            End Get
            Set(ByVal value As Color)
                Assign(m_Color, value)
            End Set
        End Property
    End Class

    ''' <summary>A part of a pie: its value and its share of the pie in percent.</summary>
    Public Class PieSlice
        Public ReadOnly Property Value As Double
        Public ReadOnly Property Percent As Double

        Friend Sub New(ByVal value As Double, ByVal total As Double)
            Me.Value = value
            If total <> 0 Then Percent = value / total * 100
        End Sub
    End Class

End Namespace
