' Stand-in for the third-party radial chart control (CristalChart.ghChart): the control itself,
' its slices, layers and sub charts, the values it works out, layer moves and its events.
' Written from the sample's calls alone; the drawing is plain (ghChart.Drawing.vb).
Imports System.Reflection

Namespace CristalChart

    Public Class ghChart
        Inherits Control

        Public Enum ghChartModes
            NodeFill
            ghModePie
        End Enum

        Public Enum ghTextAlignStyles
            AlignTopMiddle
            ghTextAlignCenter
        End Enum

        ''' <summary>Targets of MoveLayer besides a layer index; no index, nor -1, equals them.</summary>
        Public Enum ghMoveDirection
            Extreme_Front = -3
            Extreme_Back = -2
        End Enum

        Public Event ghBeforeChartSave()
        Public Event ghAfterChartSave()
        Public Event ghBeforeChartLoad()
        Public Event ghAfterChartLoad()

        Public Event ghSliceMouseEnter(ByVal sender As Object, ByVal e As MouseEventArgs, ByVal SlcIndex As Integer)
        Public Event ghSliceMouseLeave(ByVal sender As Object, ByVal e As MouseEventArgs, ByVal SlcIndex As Integer)
        Public Event ghSliceMouseDown(ByVal sender As Object, ByVal e As MouseEventArgs, ByVal SlcIndex As Integer)
        Public Event ghSliceMouseUp(ByVal sender As Object, ByVal e As MouseEventArgs, ByVal SlcIndex As Integer)
        Public Event ghSliceClick(ByVal sender As Object, ByVal e As EventArgs, ByVal SlcIndex As Integer)
        Public Event ghSliceDoubleClick(ByVal sender As Object, ByVal e As EventArgs, ByVal SlcIndex As Integer)

        Public Event ghSliceLabelMouseEnter(ByVal sender As Object, ByVal e As MouseEventArgs, ByVal SlcIndex As Integer)
        Public Event ghSliceLabelMouseLeave(ByVal sender As Object, ByVal e As MouseEventArgs, ByVal SlcIndex As Integer)
        Public Event ghSliceLabelMouseDown(ByVal sender As Object, ByVal e As MouseEventArgs, ByVal SlcIndex As Integer)
        Public Event ghSliceLabelMouseUp(ByVal sender As Object, ByVal e As MouseEventArgs, ByVal SlcIndex As Integer)
        Public Event ghSliceLabelClick(ByVal sender As Object, ByVal e As EventArgs, ByVal SlcIndex As Integer)
        Public Event ghSliceLabelDoubleClick(ByVal sender As Object, ByVal e As EventArgs, ByVal SlcIndex As Integer)

        Public Event ghDataLayerLabelMouseEnter(ByVal sender As Object, ByVal e As MouseEventArgs, ByVal LyrIndex As Integer)
        Public Event ghDataLayerLabelMouseLeave(ByVal sender As Object, ByVal e As MouseEventArgs, ByVal LyrIndex As Integer)
        Public Event ghDataLayerLabelMouseDown(ByVal sender As Object, ByVal e As MouseEventArgs, ByVal LyrIndex As Integer)
        Public Event ghDataLayerLabelMouseUp(ByVal sender As Object, ByVal e As MouseEventArgs, ByVal LyrIndex As Integer)
        Public Event ghDataLayerLabelClick(ByVal sender As Object, ByVal e As EventArgs, ByVal LyrIndex As Integer)
        Public Event ghDataLayerLabelDoubleClick(ByVal sender As Object, ByVal e As EventArgs, ByVal LyrIndex As Integer)

        Public Event ghAggChartMouseEnter(ByVal sender As Object, ByVal e As MouseEventArgs, ByVal LyrIndex As Integer)
        Public Event ghAggChartMouseLeave(ByVal sender As Object, ByVal e As MouseEventArgs, ByVal LyrIndex As Integer)
        Public Event ghAggChartMouseDown(ByVal sender As Object, ByVal e As MouseEventArgs, ByVal LyrIndex As Integer)
        Public Event ghAggChartMouseUp(ByVal sender As Object, ByVal e As MouseEventArgs, ByVal LyrIndex As Integer)
        Public Event ghAggChartClick(ByVal sender As Object, ByVal e As EventArgs, ByVal LyrIndex As Integer)
        Public Event ghAggChartDoubleClick(ByVal sender As Object, ByVal e As EventArgs, ByVal LyrIndex As Integer)

        Public Event ghDataMouseEnter(ByVal sender As Object, ByVal e As MouseEventArgs, ByVal LyrIndex As Integer, ByVal SlcIndex As Integer)
        Public Event ghDataMouseLeave(ByVal sender As Object, ByVal e As MouseEventArgs, ByVal LyrIndex As Integer, ByVal SlcIndex As Integer)
        Public Event ghDataMouseDown(ByVal sender As Object, ByVal e As MouseEventArgs, ByVal LyrIndex As Integer, ByVal SlcIndex As Integer)
        Public Event ghDataMouseUp(ByVal sender As Object, ByVal e As MouseEventArgs, ByVal LyrIndex As Integer, ByVal SlcIndex As Integer)
        Public Event ghDataClick(ByVal sender As Object, ByVal e As EventArgs, ByVal LyrIndex As Integer, ByVal SlcIndex As Integer)
        Public Event ghDataDoubleClick(ByVal sender As Object, ByVal e As EventArgs, ByVal LyrIndex As Integer, ByVal SlcIndex As Integer)

        Public Event ghSubChartMouseEnter(ByVal sender As Object, ByVal e As MouseEventArgs, ByVal LyrIndex As Integer, ByVal SlcIndex As Integer)
        Public Event ghSubChartMouseLeave(ByVal sender As Object, ByVal e As MouseEventArgs, ByVal LyrIndex As Integer, ByVal SlcIndex As Integer)
        Public Event ghSubChartMouseDown(ByVal sender As Object, ByVal e As MouseEventArgs, ByVal LyrIndex As Integer, ByVal SlcIndex As Integer)
        Public Event ghSubChartMouseUp(ByVal sender As Object, ByVal e As MouseEventArgs, ByVal LyrIndex As Integer, ByVal SlcIndex As Integer)
        Public Event ghSubChartClick(ByVal sender As Object, ByVal e As EventArgs, ByVal LyrIndex As Integer, ByVal SlcIndex As Integer)
        Public Event ghSubChartDoubleClick(ByVal sender As Object, ByVal e As EventArgs, ByVal LyrIndex As Integer, ByVal SlcIndex As Integer)

        Private ReadOnly m_Slices As New List(Of Slice)
        Private ReadOnly m_SubCharts As New List(Of SubChart)
        Private ReadOnly m_Layers As New List(Of DataLayer)

        Private m_ErrorLogging As Boolean
        Private m_LightColor As Color = Color.White
        Private m_LightIntensity As Integer
        Private m_LightSource As Integer
        Private m_ShadowColor As Color = Color.Gray
        Private m_ShadowIntensity As Integer
        Private m_Mode As ghChartModes
        Private m_Multiline As Boolean
        Private m_TextAlignment As ghTextAlignStyles
        Private m_TextGuidesVisible As Boolean

        Public Sub New()
            SetStyle(ControlStyles.UserPaint Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw, True)
            AdoptParts(Me)
        End Sub

        ''' <summary>Ties an option object, and those it holds, to this chart.</summary>
        Private Function Adopt(Of T As ChartPart)(ByVal part As T) As T
            part.Owner = Me
            AdoptParts(part)
            Return part
        End Function

        Private Sub AdoptParts(ByVal holder As Object)
            For Each p As PropertyInfo In Settings(holder)
                If GetType(ChartPart).IsAssignableFrom(p.PropertyType) Then Adopt(CType(p.GetValue(holder, Nothing), ChartPart))
            Next
        End Sub

        Private Sub Assign(Of T)(ByRef field As T, ByVal value As T)
            field = value
            Invalidate()
        End Sub

        Public ReadOnly Property Base As New Base
        Public ReadOnly Property ChartScale As New ChartScale
        Public ReadOnly Property ChartLines As New ChartLines
        Public ReadOnly Property Slices As New Slices
        Public ReadOnly Property DataLayers As New DataLayers
        Public ReadOnly Property SubCharts As New SubCharts
        Public ReadOnly Property AggChart As New AggChart
        Public ReadOnly Property Header As New ChartText
        Public ReadOnly Property Footer As New ChartText

        Public ReadOnly Property Slice(ByVal SlcIndex As Integer) As Slice
            Get
                Return m_Slices(SlcIndex)
            End Get
        End Property

        Public ReadOnly Property SubChart(ByVal SlcIndex As Integer) As SubChart
            Get
                Return m_SubCharts(SlcIndex)
            End Get
        End Property

        Public ReadOnly Property DataLayer(ByVal LyrIndex As Integer) As DataLayer
            Get
                Return m_Layers(LyrIndex)
            End Get
        End Property

        ''' <summary>Grows or shrinks the slices, their sub charts and every layer's data.</summary>
        Public Property NumberOfSlices As Integer
            Get
                Return m_Slices.Count
            End Get
            Set(ByVal value As Integer)
                Do While m_Slices.Count > value
                    m_Slices.RemoveAt(m_Slices.Count - 1)
                    m_SubCharts.RemoveAt(m_SubCharts.Count - 1)
                Loop
                Do While m_Slices.Count < value
                    m_Slices.Add(Adopt(New Slice))
                    m_SubCharts.Add(Adopt(New SubChart With {.Index = m_SubCharts.Count}))
                Loop
                For Each layer As DataLayer In m_Layers
                    FitData(layer)
                Next
                Invalidate()
            End Set
        End Property

        ''' <summary>Grows or shrinks the layers; a new layer has one Data per slice.</summary>
        Public Property NumberOfDataLayers As Integer
            Get
                Return m_Layers.Count
            End Get
            Set(ByVal value As Integer)
                Do While m_Layers.Count > value
                    m_Layers.RemoveAt(m_Layers.Count - 1)
                Loop
                Do While m_Layers.Count < value
                    m_Layers.Add(FitData(Adopt(New DataLayer)))
                Loop
                Invalidate()
            End Set
        End Property

        Private Function FitData(ByVal layer As DataLayer) As DataLayer
            Do While layer.Data.Count > m_Slices.Count
                layer.Data.RemoveAt(layer.Data.Count - 1)
            Loop
            Do While layer.Data.Count < m_Slices.Count
                layer.Data.Add(Adopt(New Data))
            Loop
            Return layer
        End Function

        Public Property ErrorLogging As Boolean
            Get
                Return m_ErrorLogging
            End Get
            Set(ByVal value As Boolean)
                Assign(m_ErrorLogging, value)
            End Set
        End Property

        Public Property LightColor As Color
            Get
                Return m_LightColor
            End Get
            Set(ByVal value As Color)
                Assign(m_LightColor, value)
            End Set
        End Property

        Public Property LightIntensity As Integer
            Get
                Return m_LightIntensity
            End Get
            Set(ByVal value As Integer)
                Assign(m_LightIntensity, value)
            End Set
        End Property

        ''' <summary>The angle, in degrees, that the light comes from.</summary>
        Public Property LightSource As Integer
            Get
                Return m_LightSource
            End Get
            Set(ByVal value As Integer)
                Assign(m_LightSource, value)
            End Set
        End Property

        Public Property ShadowColor As Color
            Get
                Return m_ShadowColor
            End Get
            Set(ByVal value As Color)
                Assign(m_ShadowColor, value)
            End Set
        End Property

        Public Property ShadowIntensity As Integer
            Get
                Return m_ShadowIntensity
            End Get
            Set(ByVal value As Integer)
                Assign(m_ShadowIntensity, value)
            End Set
        End Property

        Public Property Mode As ghChartModes
            Get
                Return m_Mode
            End Get
            Set(ByVal value As ghChartModes)
                Assign(m_Mode, value)
            End Set
        End Property

        Public Property Multiline As Boolean
            Get
                Return m_Multiline
            End Get
            Set(ByVal value As Boolean)
                Assign(m_Multiline, value)
            End Set
        End Property

        Public Property TextAlignment As ghTextAlignStyles
            Get
                Return m_TextAlignment
            End Get
            Set(ByVal value As ghTextAlignStyles)
                Assign(m_TextAlignment, value)
            End Set
        End Property

        Public Property TextGuidesVisible As Boolean
            Get
                Return m_TextGuidesVisible
            End Get
            Set(ByVal value As Boolean)
                Assign(m_TextGuidesVisible, value)
            End Set
        End Property

        ''' <summary>Layer LyrIndex's value in slice SlcIndex, against the slice's visible data.</summary>
        Friend Function SubChartSlice(ByVal SlcIndex As Integer, ByVal LyrIndex As Integer) As PieSlice
            Dim total As Double
            For Each layer As DataLayer In m_Layers
                If layer.Data(SlcIndex).Visible Then total += layer.Data(SlcIndex).Value
            Next
            Return New PieSlice(m_Layers(LyrIndex).Data(SlcIndex).Value, total)
        End Function

        ''' <summary>Layer LyrIndex's visible data summed, against all layers' sums.</summary>
        Friend Function AggregateSlice(ByVal LyrIndex As Integer) As PieSlice
            Dim total As Double
            For i As Integer = 0 To m_Layers.Count - 1
                total += LayerSum(i)
            Next
            Return New PieSlice(LayerSum(LyrIndex), total)
        End Function

        Private Function LayerSum(ByVal LyrIndex As Integer) As Double
            Dim sum As Double
            For k As Integer = 0 To m_Slices.Count - 1
                Dim d As Data = m_Layers(LyrIndex).Data(k)
                If d.Visible AndAlso (AggChart.Mode <> AggChart.ghAggChartModes.Subcharts_Partially OrElse m_SubCharts(k).Visible) Then sum += d.Value
            Next
            Return sum
        End Function

        ''' <summary>
        ''' Moves a whole layer: to index 0 (Extreme_Front), to the last index (Extreme_Back), or
        ''' into the place of the layer at index target, which takes its place. False, and nothing
        ''' moved, when index or target is no layer or the layer is already there.
        ''' </summary>
        Public Function MoveLayer(ByVal index As Integer, ByVal target As Integer) As Boolean
            Dim last As Integer = m_Layers.Count - 1
            If index < 0 OrElse index > last Then Return False
            Dim layer As DataLayer = m_Layers(index)
            Select Case target
                Case ghMoveDirection.Extreme_Front, ghMoveDirection.Extreme_Back
                    Dim place As Integer = If(target = ghMoveDirection.Extreme_Front, 0, last)
                    If index = place Then Return False
                    m_Layers.RemoveAt(index)
                    m_Layers.Insert(place, layer)
                Case Else
                    If target < 0 OrElse target > last OrElse target = index Then Return False
                    m_Layers(index) = m_Layers(target)
                    m_Layers(target) = layer
            End Select
            Invalidate()
            Return True
        End Function

    End Class

End Namespace
