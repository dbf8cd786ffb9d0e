Imports ghChart_Sample
Imports CristalChart

''' <summary>Jobs 9 to 19: each View item sets the chart, and the check marks follow.</summary>
Public Class ViewMenuTests
    Implements IDisposable

    ''' <summary>
    ''' xUnit makes a new instance for each fact, so each test opens its own frmMain. Field
    ''' initializers run in order, so chart is read from the form just opened.
    ''' </summary>
    Private ReadOnly f As frmMain = Open()
    Private ReadOnly chart As ghChart = f.GhChart1

    ''' <summary>
    ''' xUnit calls Dispose after each fact, so one test's menu choices never reach the next test's
    ''' form.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        f.Close()
    End Sub

    ''' <summary>
    ''' The dash styles are listed in menu order: Dot, Dash, Solid. The array is typed Object() so
    ''' that it can be passed whole as the ParamArray values of EachSets.
    ''' </summary>
    Private Shared ReadOnly Styles() As Object = {LineAttributes.ghDashStyles.Dot, LineAttributes.ghDashStyles.Dash, LineAttributes.ghDashStyles.Solid}

    ''' <summary>The Color, Width, Dash Style and Opacity items of a line.</summary>
    Private Sub LineItems(ByVal line As LineAttributes, ByVal color As MenuItem, ByVal widths() As MenuItem, ByVal styles() As MenuItem, ByVal opacities() As MenuItem)
        ' The item arrays must list their items in the same order as the values they set, here 1,
        ' 2, 3 and 0, 128, 255. EachSets also checks that each click leaves only its own item
        ' checked.
        Colours(f, color, Function() line.Color)
        ' The expected values are boxed before comparison, so each must have the property's own
        ' type. A boxed Integer 1 does not equal a boxed Single 1.
        EachSets(Function() line.Width, widths, 1, 2, 3)
        EachSets(Function() line.DashStyle, styles, ViewMenuTests.Styles)
        EachSets(Function() line.Opacity, opacities, 0, 128, 255)
    End Sub

    ''' <summary>The Start and End Color and Opacity items of a gradient.</summary>
    Private Sub GradientItems(ByVal gradient As Gradient, ByVal startColor As MenuItem, ByVal startOpacities() As MenuItem, ByVal endColor As MenuItem, ByVal endOpacities() As MenuItem)
        ' A gradient's start and end are checked the same way, each with its own colour dialog and
        ' its own opacity group.
        Colours(f, startColor, Function() gradient.StartColor)
        EachSets(Function() gradient.StartOpacity, startOpacities, 0, 128, 255)
        Colours(f, endColor, Function() gradient.EndColor)
        EachSets(Function() gradient.EndOpacity, endOpacities, 0, 128, 255)
    End Sub

    <Fact>
    Public Sub FullScreenWidensTheChartAndItsSliceLabels()
        f.mnuVFullScreen.PerformClick()
        ' Full Screen widens the chart from 344 to 528 and raises the slice labels from 5 to 7
        ' points. A second click restores both sizes and clears the check mark.
        Assert.Equal(528, chart.Width)
        Assert.Equal(7, chart.Slice(3).Label.Font.Size)
        Assert.True(f.mnuVFullScreen.Checked)
        f.mnuVFullScreen.PerformClick()
        Assert.Equal(344, chart.Width)
        Assert.Equal(5, chart.Slice(3).Label.Font.Size)
        Assert.False(f.mnuVFullScreen.Checked)
    End Sub

    <Fact>
    Public Sub BaseItemsSetTheBase()
        ' Toggles clicks twice, so Base.Visible ends where it began and the steps after it see the
        ' starting state.
        Toggles(f.mnuVBaseVisible, Function() chart.Base.Visible)
        Colours(f, f.mnuVBaseColor, Function() chart.Base.Color)
        EachSets(Function() chart.Base.Opacity, {f.mnuVBaseOpacity0, f.mnuVBaseOpacity128, f.mnuVBaseOpacity255}, 0, 128, 255)
        ' The six rim heights run from 10 to 100, one menu item each, given in the same order as
        ' the values.
        EachSets(Function() chart.Base.Rim.Height, {f.mnuVBaseRimHeight10, f.mnuVBaseRimHeight20, f.mnuVBaseRimHeight30, f.mnuVBaseRimHeight40, f.mnuVBaseRimHeight50, f.mnuVBaseRimHeight100}, 10, 20, 30, 40, 50, 100)
    End Sub

    <Fact>
    Public Sub ChartScaleItemsSetTheScale()
        ' The scale is read once and the lambdas read through it. The menu must therefore change
        ' this same ChartScale object rather than replace it, or the reads would see stale values.
        Dim scale As ChartScale = chart.ChartScale
        Toggles(f.mnuVScaleVisible, Function() scale.Visible)
        Toggles(f.mnuVScaleOnTop, Function() scale.OnTop)
        ' The values are written as Doubles, because the boxed comparison in EachSets needs them
        ' to match the Double type of Value.
        EachSets(Function() scale.Value, {f.mnuVChartScaleValue100, f.mnuVChartScaleValue200, f.mnuVChartScaleValue500, f.mnuVChartScaleValue750, f.mnuVChartScaleValue1000}, 100.0, 200.0, 500.0, 750.0, 1000.0)
        EachSets(Function() scale.Mode, {f.mnuVScaleModePct, f.mnuVScaleModeVal}, ChartScale.ghScaleModes.ghScalePercent, ChartScale.ghScaleModes.ghScaleValue)
        ' The scale is passed where a LineAttributes is expected, so its colour, width, dash style
        ' and opacity are set by the same kind of line items as a highlight's.
        LineItems(scale, f.mnuVScaleColor, {f.mnuVScaleWidth1, f.mnuVScaleWidth2, f.mnuVScaleWidth3}, {f.mnuVScaleStyleDot, f.mnuVScaleStyleDash, f.mnuVScaleStyleSolid}, {f.mnuVScaleOpacity0, f.mnuVScaleOpacity128, f.mnuVScaleOpacity255})
    End Sub

    <Fact>
    Public Sub ScaleTextItemsSetTheScaleText()
        ' The scale text is read once, as the scale is above, so the menu must change this same
        ' ScaleText object.
        Dim text As ScaleText = chart.ChartScale.Text
        Toggles(f.mnuVScaleTextVisible, Function() text.Visible)
        Toggles(f.mnuVScaleTextOnTop, Function() text.OnTop)
        Colours(f, f.mnuVScaleTextColor, Function() text.Color)
        EachSets(Function() text.Opacity, {f.mnuVScaleTextOpacity0, f.mnuVScaleTextOpacity128, f.mnuVScaleTextOpacity255}, 0, 128, 255)
        ' The font check looks only at the size, 14 points, that the dialog is made to return.
        Fonts(f, f.mnuVScaleTextFont, Function() text.Font)
    End Sub

    <Fact>
    Public Sub ChartLinesItemsSetTheLines()
        ' The chart lines have the same Visible and On Top toggles as the scale, and then the
        ' usual line items.
        Toggles(f.mnuVLinesVisible, Function() chart.ChartLines.Visible)
        Toggles(f.mnuVLinesOnTop, Function() chart.ChartLines.OnTop)
        LineItems(chart.ChartLines, f.mnuVLinesColor, {f.mnuVLinesWidth1, f.mnuVLinesWidth2, f.mnuVLinesWidth3}, {f.mnuVLinesStyleDot, f.mnuVLinesStyleDash, f.mnuVLinesStyleSolid}, {f.mnuVLinesOpacity0, f.mnuVLinesOpacity128, f.mnuVLinesOpacity255})
    End Sub

    <Fact>
    Public Sub SlicesHighlightItemsSetTheHighlight()
        ' The slice highlight is a line with no toggles of its own, so only the line items apply
        ' to it.
        LineItems(chart.Slices.Highlight, f.mnuVSlicesHighlightColor, {f.mnuVSlicesHighlightWidth1, f.mnuVSlicesHighlightWidth2, f.mnuVSlicesHighlightWidth3},
                  {f.mnuVSlicesHighlightStyleDot, f.mnuVSlicesHighlightStyleDash, f.mnuVSlicesHighlightStyleSolid}, {f.mnuVSlicesHighlightOpacity0, f.mnuVSlicesHighlightOpacity128, f.mnuVSlicesHighlightOpacity255})
    End Sub

    <Fact>
    Public Sub LayersHighlightItemsSetTheHighlightAndItsStyle()
        LineItems(chart.DataLayers.Highlight, f.mnuVLayersHighlightColor, {f.mnuVLayersHighlightWidth1, f.mnuVLayersHighlightWidth2, f.mnuVLayersHighlightWidth3},
                  {f.mnuVLayersHighlightStyleDot, f.mnuVLayersHighlightStyleDash, f.mnuVLayersHighlightStyleSolid}, {f.mnuVLayersHighlightOpacity0, f.mnuVLayersHighlightOpacity128, f.mnuVLayersHighlightOpacity255})
        ' After the line items, the two highlight styles are each set and checked in turn: visible
        ' data, then all data.
        EachSets(Function() chart.DataLayers.HighlightStyle, {f.mnuVLayersHighlightStylesVisibleData, f.mnuVLayersHighlightStylesAllData},
                 DataLayers.ghLayerHighlightStyles.ghLayerHighlightVisibleData, DataLayers.ghLayerHighlightStyles.ghLayerHighlightAllData)
    End Sub

    <Fact>
    Public Sub SubChartItemsSetTheSubCharts()
        Dim subs As SubCharts = chart.SubCharts
        ' Raised and depressed depth take the same three values, 0, 5 and 10, from separate menu
        ' groups.
        EachSets(Function() subs.RaisedDepth, {f.mnuVSubChartRaisedDepth0, f.mnuVSubChartRaisedDepth5, f.mnuVSubChartRaisedDepth10}, 0, 5, 10)
        EachSets(Function() subs.DepressedDepth, {f.mnuVSubChartDepressedDepth0, f.mnuVSubChartDepressedDepth5, f.mnuVSubChartDepressedDepth10}, 0, 5, 10)
        LineItems(subs.Highlight, f.mnuVSubChartHighlightColor, {f.mnuVSubChartHighlightWidth1, f.mnuVSubChartHighlightWidth2, f.mnuVSubChartHighlightWidth3},
                  {f.mnuVSubChartHighlightStyleDot, f.mnuVSubChartHighlightStyleDash, f.mnuVSubChartHighlightStyleSolid}, {f.mnuVSubChartHighlightOpacity0, f.mnuVSubChartHighlightOpacity128, f.mnuVSubChartHighlightOpacity255})
        GradientItems(subs.Gradient, f.mnuVSubChartGradientStartColor, {f.mnuVSubChartGradientStartOpacity0, f.mnuVSubChartGradientStartOpacity128, f.mnuVSubChartGradientStartOpacity255},
                      f.mnuVSubChartGradientEndColor, {f.mnuVSubChartGradientEndOpacity0, f.mnuVSubChartGradientEndOpacity128, f.mnuVSubChartGradientEndOpacity255})
        ' The focal border has a visibility toggle as well as its line items, and the focal area
        ' has its own gradient.
        Toggles(f.mnuVSubChartFocalBorderVisible, Function() subs.Focal.Border.Visible)
        LineItems(subs.Focal.Border, f.mnuVSubChartFocalBorderColor, {f.mnuVSubChartFocalBorderWidth1, f.mnuVSubChartFocalBorderWidth2, f.mnuVSubChartFocalBorderWidth3},
                  {f.mnuVSubChartFocalBorderStyleDot, f.mnuVSubChartFocalBorderStyleDash, f.mnuVSubChartFocalBorderStyleSolid}, {f.mnuVSubChartFocalBorderOpacity0, f.mnuVSubChartFocalBorderOpacity128, f.mnuVSubChartFocalBorderOpacity255})
        GradientItems(subs.Focal.Gradient, f.mnuVSubChartFocalGradientStartColor, {f.mnuVSubChartFocalGradientStartOpacity0, f.mnuVSubChartFocalGradientStartOpacity128, f.mnuVSubChartFocalGradientStartOpacity255},
                      f.mnuVSubChartFocalGradientEndColor, {f.mnuVSubChartFocalGradientEndOpacity0, f.mnuVSubChartFocalGradientEndOpacity128, f.mnuVSubChartFocalGradientEndOpacity255})
    End Sub

    <Fact>
    Public Sub SubChartsVisibleShowsAllNoneOrOneSlice()
        ' In the Visible submenu, item 0 shows every subchart and item 1 hides them all. The items
        ' from index 3 on stand for one slice each, so item k+3 belongs to slice k.
        Dim items As Menu.MenuItemCollection = f.mnuVSubChartVisible.MenuItems
        Dim shown = Function() Enumerable.Range(0, chart.NumberOfSlices).Select(Function(k) chart.SubChart(k).Visible).ToArray()
        ' The check mark on item k+3 must match whether slice k's subchart is shown.
        Dim checks = Function() Enumerable.Range(0, chart.NumberOfSlices).Select(Function(k) items(k + 3).Checked).ToArray()
        items(0).PerformClick()
        ' This data has four slices, and Show All makes all four subcharts visible.
        Assert.Equal({True, True, True, True}, shown())
        Assert.Equal(shown(), checks())
        ' Starting from all shown, item 4, which stands for slice 1, hides only that slice's
        ' subchart.
        items(4).PerformClick()
        Assert.Equal({True, False, True, True}, shown())
        Assert.Equal(shown(), checks())
        items(1).PerformClick()
        ' Hide All clears every subchart and every per-slice check mark.
        Assert.Equal({False, False, False, False}, shown())
        Assert.Equal(shown(), checks())
        ' Starting from none shown, item 5, which stands for slice 2, shows only that slice's
        ' subchart.
        items(5).PerformClick()
        Assert.Equal({False, False, True, False}, shown())
        Assert.Equal(shown(), checks())
    End Sub

    <Fact>
    Public Sub AggregateChartItemsSetTheAggregateChart()
        Dim agg As AggChart = chart.AggChart
        Toggles(f.mnuVAggVisible, Function() agg.Visible)
        ' The two aggregate modes are each clicked and checked in turn, and the depth groups below
        ' use 0, 15 and 30.
        EachSets(Function() agg.Mode, {f.mnuVAggModeSubCharts, f.mnuVAggModeAll}, AggChart.ghAggChartModes.Subcharts_Partially, AggChart.ghAggChartModes.All)
        EachSets(Function() agg.RaisedDepth, {f.mnuVAggRaised0, f.mnuVAggRaised15, f.mnuVAggRaised30}, 0, 15, 30)
        EachSets(Function() agg.DepressedDepth, {f.mnuVAggDepress0, f.mnuVAggDepress15, f.mnuVAggDepress30}, 0, 15, 30)
        LineItems(agg.Highlight, f.mnuVAggHighlightColor, {f.mnuVAggHighlightWidth1, f.mnuVAggHighlightWidth2, f.mnuVAggHighlightWidth3},
                  {f.mnuVAggHighlightStyleDot, f.mnuVAggHighlightStyleDash, f.mnuVAggHighlightStyleSolid}, {f.mnuVAggHighlightOpacity0, f.mnuVAggHighlightOpacity128, f.mnuVAggHighlightOpacity255})
        GradientItems(agg.Gradient, f.mnuVAggGradientStartColor, {f.mnuVAggGradientStartOpacity0, f.mnuVAggGradientStartOpacity128, f.mnuVAggGradientStartOpacity255},
                      f.mnuVAggGradientEndColor, {f.mnuVAggGradientEndOpacity0, f.mnuVAggGradientEndOpacity128, f.mnuVAggGradientEndOpacity255})
    End Sub

    <Fact>
    Public Sub LightItemsSetTheLightAndShadow()
        ' The light angles are clicked in the order 90, 180, 270 and then 0, so each click changes
        ' the value.
        EachSets(Function() chart.LightSource, {f.mnuVLDeg90, f.mnuVLdeg180, f.mnuVLdeg270, f.mnuVLdeg0}, 90, 180, 270, 0)
        Colours(f, f.mnuVLColor, Function() chart.LightColor)
        ' Light and shadow intensity each take 0, 128 and 255, and each has its own colour dialog.
        EachSets(Function() chart.LightIntensity, {f.mnuVLIntensity0, f.mnuVLIntensity128, f.mnuVLIntensity255}, 0, 128, 255)
        Colours(f, f.mnuVShadColor, Function() chart.ShadowColor)
        EachSets(Function() chart.ShadowIntensity, {f.mnuVShadIntensity0, f.mnuVShadIntensity128, f.mnuVShadIntensity255}, 0, 128, 255)
    End Sub

    ''' <summary>The Visible, Color, Opacity and Font items of the header or the footer.</summary>
    Private Sub TextItems(ByVal text As ChartText, ByVal visible As MenuItem, ByVal color As MenuItem, ByVal opacities() As MenuItem, ByVal font As MenuItem)
        ' The header and the footer are both ChartText, so a single helper checks the visibility,
        ' colour, opacity and font of either one.
        Toggles(visible, Function() text.Visible)
        Colours(f, color, Function() text.Color)
        EachSets(Function() text.Opacity, opacities, 0, 128, 255)
        Fonts(f, font, Function() text.Font)
    End Sub

    <Fact>
    Public Sub HeaderAndFooterItemsSetThem()
        ' The header's four kinds of item are checked first, then the footer's, all on the same
        ' form.
        TextItems(chart.Header, f.mnuVHeaderVisible, f.mnuVHeaderColor, {f.mnuVHeaderOpacity0, f.mnuVHeaderOpacity128, f.mnuVHeaderOpacity255}, f.mnuVHeaderFont)
        TextItems(chart.Footer, f.mnuVFooterVisible, f.mnuVFooterColor, {f.mnuVFooterOpacity0, f.mnuVFooterOpacity128, f.mnuVFooterOpacity255}, f.mnuVFooterFont)
    End Sub

End Class
