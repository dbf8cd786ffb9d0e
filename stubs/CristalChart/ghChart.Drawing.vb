' Stand-in for the third-party radial chart control (CristalChart.ghChart): its plain drawing, and
' the hit test on the same layout that raises the element events. Written from the sample's calls.
Imports System.Drawing.Drawing2D

Namespace CristalChart

    Partial Public Class ghChart

        ''' <summary>An element of the chart under a point.</summary>
        Private Enum HitKind
            None
            SliceLabel
            Slice
            LayerLabel
            Data
            SubChart
            AggChart
        End Enum

        Private Structure Hit
            Public Kind As HitKind
            Public Layer As Integer
            Public Slice As Integer
        End Structure

        Private m_Hover As Hit

        ' The layout: centre, outer radius, and the radii that the parts are drawn at.
        Private m_Centre As PointF
        Private m_Radius As Single

        Private ReadOnly Property AggRadius As Single
            Get
                Return m_Radius * 0.18F
            End Get
        End Property

        Private ReadOnly Property DataRadius As Single
            Get
                Return m_Radius * 0.75F
            End Get
        End Property

        Private ReadOnly Property SweepAngle As Single
            Get
                Return 360.0F / Math.Max(1, NumberOfSlices)
            End Get
        End Property

        Private Function StartAngle(ByVal SlcIndex As Integer) As Single
            Return -90 + SlcIndex * SweepAngle
        End Function

        Private Function PointAt(ByVal angle As Single, ByVal radius As Single) As PointF
            Dim a As Double = angle * Math.PI / 180
            Return New PointF(m_Centre.X + CSng(Math.Cos(a) * radius), m_Centre.Y + CSng(Math.Sin(a) * radius))
        End Function

        Private Function Circle(ByVal centre As PointF, ByVal radius As Single) As RectangleF
            Return New RectangleF(centre.X - radius, centre.Y - radius, 2 * radius, 2 * radius)
        End Function

        Private Function Pie(ByVal centre As PointF, ByVal radius As Single, ByVal start As Single, ByVal sweep As Single) As GraphicsPath
            Dim path As New GraphicsPath
            If radius > 0 AndAlso sweep > 0 Then path.AddPie(centre.X - radius, centre.Y - radius, 2 * radius, 2 * radius, start, sweep)
            Return path
        End Function

        Private Function TextHeight(ByVal t As ChartText) As Single
            If t.Visible AndAlso t.Text <> "" Then Return t.Font.GetHeight() + 4
            Return 0
        End Function

        Private Sub Measure()
            Dim top As Single = TextHeight(Header)
            Dim height As Single = ClientSize.Height - top - TextHeight(Footer)
            m_Centre = New PointF(ClientSize.Width / 2.0F, top + height / 2)
            m_Radius = Math.Max(10, Math.Min(ClientSize.Width, height) / 2 - 16)
        End Sub

        ''' <summary>The value that fills a data wedge to DataRadius.</summary>
        Private Function ScaleTop() As Double
            Dim max As Double
            For Each layer As DataLayer In m_Layers
                For Each d As Data In layer.Data
                    If d.Visible Then max = Math.Max(max, d.Value)
                Next
            Next
            If ChartScale.Mode = ChartScale.ghScaleModes.ghScalePercent Then Return If(ChartScale.Pct100Value > 0, ChartScale.Pct100Value, max)
            Return If(ChartScale.TopValue > 0, ChartScale.TopValue, max)
        End Function

        Private Function ValueRadius(ByVal value As Double, ByVal top As Double) As Single
            If top <= 0 OrElse value <= 0 Then Return 0
            Return AggRadius + CSng((DataRadius - AggRadius) * Math.Min(1, value / top))
        End Function

        Private Function DataPath(ByVal LyrIndex As Integer, ByVal SlcIndex As Integer, ByVal top As Double) As GraphicsPath
            Return Pie(m_Centre, ValueRadius(m_Layers(LyrIndex).Data(SlcIndex).Value, top), StartAngle(SlcIndex), SweepAngle)
        End Function

        Private Function SubChartCentre(ByVal SlcIndex As Integer) As PointF
            Return PointAt(StartAngle(SlcIndex) + SweepAngle / 2, m_Radius * 0.87F)
        End Function

        Private ReadOnly Property SubChartRadius As Single
            Get
                Return Math.Min(m_Radius * 0.1F, CSng(m_Radius * 0.87 * Math.Sin(Math.PI / Math.Max(2, NumberOfSlices)))) * 0.9F
            End Get
        End Property

        ''' <summary>The part of a pie that each layer takes, by the given values.</summary>
        Private Function Portions(ByVal centre As PointF, ByVal radius As Single, ByVal values() As Double) As GraphicsPath()
            Dim total As Double
            For Each v As Double In values
                total += v
            Next
            Dim paths(values.Length - 1) As GraphicsPath
            Dim angle As Single = -90
            For l As Integer = 0 To values.Length - 1
                Dim sweep As Single = If(total > 0, CSng(360 * values(l) / total), 0)
                paths(l) = Pie(centre, radius, angle, sweep)
                angle += sweep
            Next
            Return paths
        End Function

        Private Function SubChartPortions(ByVal SlcIndex As Integer) As GraphicsPath()
            Dim values(m_Layers.Count - 1) As Double
            For l As Integer = 0 To m_Layers.Count - 1
                If m_Layers(l).Data(SlcIndex).Visible Then values(l) = m_Layers(l).Data(SlcIndex).Value
            Next
            Return Portions(SubChartCentre(SlcIndex), SubChartRadius, values)
        End Function

        Private Function AggPortions() As GraphicsPath()
            Dim values(m_Layers.Count - 1) As Double
            For l As Integer = 0 To m_Layers.Count - 1
                values(l) = AggChart.Slice(l).Value
            Next
            Return Portions(m_Centre, AggRadius, values)
        End Function

        Private Function SliceLabelBounds(ByVal g As Graphics, ByVal SlcIndex As Integer) As RectangleF
            Dim l As ChartLabel = m_Slices(SlcIndex).Label
            Dim size As SizeF = g.MeasureString(l.Text, l.Font)
            Dim p As PointF = PointAt(StartAngle(SlcIndex) + SweepAngle / 2, m_Radius + 8)
            Return New RectangleF(p.X - size.Width / 2, p.Y - size.Height / 2, size.Width, size.Height)
        End Function

        ''' <summary>The slice where a layer's visible data reaches furthest, or -1.</summary>
        Private Function LongestSlice(ByVal LyrIndex As Integer) As Integer
            Dim best As Integer = -1
            For k As Integer = 0 To m_Slices.Count - 1
                Dim d As Data = m_Layers(LyrIndex).Data(k)
                If d.Visible AndAlso d.Value > 0 AndAlso (best < 0 OrElse d.Value > m_Layers(LyrIndex).Data(best).Value) Then best = k
            Next
            Return best
        End Function

        Private Function LayerLabelBounds(ByVal g As Graphics, ByVal LyrIndex As Integer, ByVal top As Double) As RectangleF
            Dim k As Integer = LongestSlice(LyrIndex)
            Dim l As LayerLabel = m_Layers(LyrIndex).Label
            If k < 0 OrElse Not l.Visible OrElse l.Text = "" Then Return RectangleF.Empty
            Dim size As SizeF = g.MeasureString(l.Text, l.Font)
            Dim p As PointF = PointAt(StartAngle(k) + SweepAngle / 2, ValueRadius(m_Layers(LyrIndex).Data(k).Value, top) + l.Offset)
            Return New RectangleF(p.X - size.Width / 2, p.Y - size.Height / 2, size.Width, size.Height)
        End Function

        Private Function HitTest(ByVal pt As Point) As Hit
            Measure()
            Dim top As Double = ScaleTop()
            Using g As Graphics = CreateGraphics()
                For k As Integer = 0 To m_Slices.Count - 1
                    If m_Slices(k).Label.Visible AndAlso m_Slices(k).Label.Text <> "" AndAlso SliceLabelBounds(g, k).Contains(pt) Then Return New Hit With {.Kind = HitKind.SliceLabel, .Slice = k}
                Next
                For l As Integer = 0 To m_Layers.Count - 1
                    If LayerLabelBounds(g, l, top).Contains(pt) Then Return New Hit With {.Kind = HitKind.LayerLabel, .Layer = l}
                Next
            End Using
            For k As Integer = 0 To m_SubCharts.Count - 1
                If m_SubCharts(k).Visible Then
                    Dim parts() As GraphicsPath = SubChartPortions(k)
                    For l As Integer = 0 To parts.Length - 1
                        If parts(l).IsVisible(pt) Then Return New Hit With {.Kind = HitKind.SubChart, .Layer = l, .Slice = k}
                    Next
                End If
            Next
            If AggChart.Visible Then
                Dim parts() As GraphicsPath = AggPortions()
                For l As Integer = 0 To parts.Length - 1
                    If parts(l).IsVisible(pt) Then Return New Hit With {.Kind = HitKind.AggChart, .Layer = l}
                Next
            End If
            For k As Integer = 0 To m_Slices.Count - 1
                If Pie(m_Centre, m_Radius, StartAngle(k), SweepAngle).IsVisible(pt) Then
                    ' Layer 0 is the front one: the first visible layer reaching the point is on top.
                    For l As Integer = 0 To m_Layers.Count - 1
                        If m_Layers(l).Data(k).Visible AndAlso DataPath(l, k, top).IsVisible(pt) Then Return New Hit With {.Kind = HitKind.Data, .Layer = l, .Slice = k}
                    Next
                    Return New Hit With {.Kind = HitKind.Slice, .Slice = k}
                End If
            Next
            Return New Hit
        End Function

        Private Function Faded(ByVal c As Color, ByVal opacity As Integer) As Color
            Return Color.FromArgb(Math.Max(0, Math.Min(255, opacity)), c)
        End Function

        Private Sub DrawText(ByVal g As Graphics, ByVal t As ChartText, ByVal y As Single)
            If TextHeight(t) = 0 Then Exit Sub
            Using b As New SolidBrush(Faded(t.Color, t.Opacity))
                Dim size As SizeF = g.MeasureString(t.Text, t.Font)
                g.DrawString(t.Text, t.Font, b, (ClientSize.Width - size.Width) / 2, y)
            End Using
        End Sub

        Private Sub DrawScale(ByVal g As Graphics, ByVal top As Double, ByVal rings As Boolean)
            If Not ChartScale.Visible OrElse top <= 0 Then Exit Sub
            Dim percent As Boolean = ChartScale.Mode = ChartScale.ghScaleModes.ghScalePercent
            Dim stepValue As Double = If(percent, top / 10, ChartScale.Value)
            If stepValue <= 0 Then Exit Sub
            Using p As Pen = ChartScale.CreatePen(), b As New SolidBrush(Faded(ChartScale.Text.Color, ChartScale.Text.Opacity))
                Dim i As Integer = 1
                Do While i * stepValue <= top AndAlso i <= 100
                    Dim r As Single = ValueRadius(i * stepValue, top)
                    If rings Then
                        g.DrawEllipse(p, Circle(m_Centre, r))
                    ElseIf ChartScale.Text.Visible Then
                        g.DrawString(If(percent, (i * 10) & "%", CStr(i * stepValue)), ChartScale.Text.Font, b, m_Centre.X + 2, m_Centre.Y - r)
                    End If
                    i += 1
                Loop
            End Using
        End Sub

        Private Sub DrawLines(ByVal g As Graphics)
            If Not ChartLines.Visible Then Exit Sub
            Using p As Pen = ChartLines.CreatePen()
                For k As Integer = 0 To m_Slices.Count - 1
                    g.DrawLine(p, m_Centre, PointAt(StartAngle(k), m_Radius))
                Next
            End Using
        End Sub

        Private Sub FillPart(ByVal g As Graphics, ByVal path As GraphicsPath, ByVal c As Color, ByVal gradient As Gradient, ByVal border As Border)
            If path.PointCount = 0 Then Exit Sub
            Using b As New SolidBrush(c)
                g.FillPath(b, path)
            End Using
            Dim bounds As RectangleF = path.GetBounds()
            If bounds.Width > 0 AndAlso bounds.Height > 0 Then
                Using b As Brush = gradient.CreateBrush(bounds, 45)
                    g.FillPath(b, path)
                End Using
            End If
            If border IsNot Nothing AndAlso border.Visible Then
                Using p As Pen = border.CreatePen()
                    g.DrawPath(p, path)
                End Using
            End If
        End Sub

        Private Sub Outline(ByVal g As Graphics, ByVal line As LineAttributes, ByVal path As GraphicsPath)
            Using p As Pen = line.CreatePen()
                g.DrawPath(p, path)
            End Using
        End Sub

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dim g As Graphics = e.Graphics
            g.SmoothingMode = SmoothingMode.AntiAlias
            Measure()
            Dim top As Double = ScaleTop()
            DrawText(g, Header, 2)
            DrawText(g, Footer, ClientSize.Height - TextHeight(Footer) + 2)

            Dim disc As RectangleF = Circle(m_Centre, m_Radius)
            If Base.Visible Then
                Using b As New SolidBrush(Faded(Base.Color, Base.Opacity))
                    g.FillEllipse(b, disc)
                End Using
                Dim rim As Single = m_Radius * Math.Max(0, Math.Min(100, Base.Rim.Height)) / 400
                If rim > 0 Then
                    Using p As New Pen(Faded(ControlPaint.Dark(Base.Color), Base.Opacity), rim)
                        g.DrawEllipse(p, Circle(m_Centre, m_Radius - rim / 2))
                    End Using
                End If
                Using b As New LinearGradientBrush(disc, Faded(LightColor, LightIntensity), Faded(ShadowColor, ShadowIntensity), LightSource)
                    g.FillEllipse(b, disc)
                End Using
            End If
            For k As Integer = 0 To m_Slices.Count - 1
                Using b As New SolidBrush(Faded(m_Slices(k).BackColor, m_Slices(k).BackOpacity))
                    g.FillPath(b, Pie(m_Centre, m_Radius, StartAngle(k), SweepAngle))
                End Using
            Next
            If Not ChartScale.OnTop Then DrawScale(g, top, True)
            If Not ChartScale.Text.OnTop Then DrawScale(g, top, False)
            If Not ChartLines.OnTop Then DrawLines(g)

            For l As Integer = m_Layers.Count - 1 To 0 Step -1
                For k As Integer = 0 To m_Slices.Count - 1
                    Dim d As Data = m_Layers(l).Data(k)
                    If d.Visible Then FillPart(g, DataPath(l, k, top), d.Color, d.Gradient, d.Border)
                Next
            Next
            If ChartScale.OnTop Then DrawScale(g, top, True)
            If ChartScale.Text.OnTop Then DrawScale(g, top, False)
            If ChartLines.OnTop Then DrawLines(g)

            For k As Integer = 0 To m_SubCharts.Count - 1
                If m_SubCharts(k).Visible Then
                    Dim focal As Boolean = m_Hover.Kind = HitKind.SubChart AndAlso m_Hover.Slice = k
                    Dim parts() As GraphicsPath = SubChartPortions(k)
                    For l As Integer = 0 To parts.Length - 1
                        FillPart(g, parts(l), m_Layers(l).Data(k).Color, If(focal, SubCharts.Focal.Gradient, SubCharts.Gradient), If(focal, SubCharts.Focal.Border, SubCharts.Border))
                    Next
                End If
            Next
            If AggChart.Visible Then
                Dim parts() As GraphicsPath = AggPortions()
                For l As Integer = 0 To parts.Length - 1
                    If parts(l).PointCount > 0 Then FillPart(g, parts(l), m_Layers(l).Data(0).Color, AggChart.Gradient, Nothing)
                Next
            End If

            For l As Integer = 0 To m_Layers.Count - 1
                Dim bounds As RectangleF = LayerLabelBounds(g, l, top)
                If Not bounds.IsEmpty Then
                    Dim label As LayerLabel = m_Layers(l).Label
                    Using back As New SolidBrush(Faded(label.BackColor, label.BackOpacity)), fore As New SolidBrush(ForeColor)
                        g.FillRectangle(back, bounds)
                        g.DrawString(label.Text, label.Font, fore, bounds.Location)
                    End Using
                End If
            Next
            For k As Integer = 0 To m_Slices.Count - 1
                Dim label As ChartLabel = m_Slices(k).Label
                If label.Visible AndAlso label.Text <> "" Then
                    Using fore As New SolidBrush(ForeColor)
                        g.DrawString(label.Text, label.Font, fore, SliceLabelBounds(g, k).Location)
                    End Using
                End If
            Next
            DrawHighlight(g, top)
        End Sub

        Private Sub DrawHighlight(ByVal g As Graphics, ByVal top As Double)
            Select Case m_Hover.Kind
                Case HitKind.Slice, HitKind.SliceLabel
                    Outline(g, Slices.Highlight, Pie(m_Centre, m_Radius, StartAngle(m_Hover.Slice), SweepAngle))
                Case HitKind.Data, HitKind.LayerLabel
                    For k As Integer = 0 To m_Slices.Count - 1
                        If m_Layers(m_Hover.Layer).Data(k).Visible OrElse DataLayers.HighlightStyle = DataLayers.ghLayerHighlightStyles.ghLayerHighlightAllData Then
                            Outline(g, DataLayers.Highlight, DataPath(m_Hover.Layer, k, top))
                        End If
                    Next
                Case HitKind.SubChart
                    Outline(g, SubCharts.Highlight, SubChartPortions(m_Hover.Slice)(m_Hover.Layer))
                Case HitKind.AggChart
                    Outline(g, AggChart.Highlight, AggPortions()(m_Hover.Layer))
            End Select
        End Sub

        ''' <summary>Raises the element's event of the given kind: Enter, Leave, Down, Up, Click or DoubleClick.</summary>
        Private Sub RaiseFor(ByVal h As Hit, ByVal what As String, ByVal e As EventArgs)
            Dim m As MouseEventArgs = TryCast(e, MouseEventArgs)
            Select Case h.Kind
                Case HitKind.Slice
                    Select Case what
                        Case "Enter" : RaiseEvent ghSliceMouseEnter(Me, m, h.Slice)
                        Case "Leave" : RaiseEvent ghSliceMouseLeave(Me, m, h.Slice)
                        Case "Down" : RaiseEvent ghSliceMouseDown(Me, m, h.Slice)
                        Case "Up" : RaiseEvent ghSliceMouseUp(Me, m, h.Slice)
                        Case "Click" : RaiseEvent ghSliceClick(Me, e, h.Slice)
                        Case "DoubleClick" : RaiseEvent ghSliceDoubleClick(Me, e, h.Slice)
                    End Select
                Case HitKind.SliceLabel
                    Select Case what
                        Case "Enter" : RaiseEvent ghSliceLabelMouseEnter(Me, m, h.Slice)
                        Case "Leave" : RaiseEvent ghSliceLabelMouseLeave(Me, m, h.Slice)
                        Case "Down" : RaiseEvent ghSliceLabelMouseDown(Me, m, h.Slice)
                        Case "Up" : RaiseEvent ghSliceLabelMouseUp(Me, m, h.Slice)
                        Case "Click" : RaiseEvent ghSliceLabelClick(Me, e, h.Slice)
                        Case "DoubleClick" : RaiseEvent ghSliceLabelDoubleClick(Me, e, h.Slice)
                    End Select
                Case HitKind.LayerLabel
                    Select Case what
                        Case "Enter" : RaiseEvent ghDataLayerLabelMouseEnter(Me, m, h.Layer)
                        Case "Leave" : RaiseEvent ghDataLayerLabelMouseLeave(Me, m, h.Layer)
                        Case "Down" : RaiseEvent ghDataLayerLabelMouseDown(Me, m, h.Layer)
                        Case "Up" : RaiseEvent ghDataLayerLabelMouseUp(Me, m, h.Layer)
                        Case "Click" : RaiseEvent ghDataLayerLabelClick(Me, e, h.Layer)
                        Case "DoubleClick" : RaiseEvent ghDataLayerLabelDoubleClick(Me, e, h.Layer)
                    End Select
                Case HitKind.AggChart
                    Select Case what
                        Case "Enter" : RaiseEvent ghAggChartMouseEnter(Me, m, h.Layer)
                        Case "Leave" : RaiseEvent ghAggChartMouseLeave(Me, m, h.Layer)
                        Case "Down" : RaiseEvent ghAggChartMouseDown(Me, m, h.Layer)
                        Case "Up" : RaiseEvent ghAggChartMouseUp(Me, m, h.Layer)
                        Case "Click" : RaiseEvent ghAggChartClick(Me, e, h.Layer)
                        Case "DoubleClick" : RaiseEvent ghAggChartDoubleClick(Me, e, h.Layer)
                    End Select
                Case HitKind.Data
                    Select Case what
                        Case "Enter" : RaiseEvent ghDataMouseEnter(Me, m, h.Layer, h.Slice)
                        Case "Leave" : RaiseEvent ghDataMouseLeave(Me, m, h.Layer, h.Slice)
                        Case "Down" : RaiseEvent ghDataMouseDown(Me, m, h.Layer, h.Slice)
                        Case "Up" : RaiseEvent ghDataMouseUp(Me, m, h.Layer, h.Slice)
                        Case "Click" : RaiseEvent ghDataClick(Me, e, h.Layer, h.Slice)
                        Case "DoubleClick" : RaiseEvent ghDataDoubleClick(Me, e, h.Layer, h.Slice)
                    End Select
                Case HitKind.SubChart
                    Select Case what
                        Case "Enter" : RaiseEvent ghSubChartMouseEnter(Me, m, h.Layer, h.Slice)
                        Case "Leave" : RaiseEvent ghSubChartMouseLeave(Me, m, h.Layer, h.Slice)
                        Case "Down" : RaiseEvent ghSubChartMouseDown(Me, m, h.Layer, h.Slice)
                        Case "Up" : RaiseEvent ghSubChartMouseUp(Me, m, h.Layer, h.Slice)
                        Case "Click" : RaiseEvent ghSubChartClick(Me, e, h.Layer, h.Slice)
                        Case "DoubleClick" : RaiseEvent ghSubChartDoubleClick(Me, e, h.Layer, h.Slice)
                    End Select
            End Select
        End Sub

        Private Sub HoverOver(ByVal h As Hit, ByVal e As MouseEventArgs)
            If h.Equals(m_Hover) Then Exit Sub
            Dim old As Hit = m_Hover
            m_Hover = h
            RaiseFor(old, "Leave", e)
            RaiseFor(h, "Enter", e)
            Invalidate()
        End Sub

        Protected Overrides Sub OnMouseMove(ByVal e As MouseEventArgs)
            MyBase.OnMouseMove(e)
            HoverOver(HitTest(e.Location), e)
        End Sub

        Protected Overrides Sub OnMouseLeave(ByVal e As EventArgs)
            MyBase.OnMouseLeave(e)
            HoverOver(New Hit, New MouseEventArgs(MouseButtons.None, 0, -1, -1, 0))
        End Sub

        Protected Overrides Sub OnMouseDown(ByVal e As MouseEventArgs)
            MyBase.OnMouseDown(e)
            RaiseFor(HitTest(e.Location), "Down", e)
        End Sub

        Protected Overrides Sub OnMouseUp(ByVal e As MouseEventArgs)
            MyBase.OnMouseUp(e)
            RaiseFor(HitTest(e.Location), "Up", e)
        End Sub

        Protected Overrides Sub OnClick(ByVal e As EventArgs)
            MyBase.OnClick(e)
            RaiseFor(m_Hover, "Click", e)
        End Sub

        Protected Overrides Sub OnDoubleClick(ByVal e As EventArgs)
            MyBase.OnDoubleClick(e)
            RaiseFor(m_Hover, "DoubleClick", e)
        End Sub

    End Class

End Namespace
