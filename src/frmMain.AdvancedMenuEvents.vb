' Connects the main form's advanced menu items to display settings on the GhChart1 control:
' subchart depth, highlight and gradient, focal border and gradient, the aggregate chart, light,
' shadow, header and footer text, and a window for chart events. Three kinds of handler recur.
' Preset handlers write a fixed value and then set Checked on every item of their menu group.
' Picker handlers seed colorDlg or fontDlg with the chart's current value, show it modally and
' copy the result back. Toggle handlers invert the chart's own Visible flag and mirror it in the
' menu, so the chart properties are the only shared state.
Imports System.Drawing
Imports Microsoft.Win32
Imports System.reflection
Imports System.Windows.Forms

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region "Advanced Menu - ghDef object properties used for subcharts, aggchart..."

    'SUBCHART Properties.
    Private Sub mnuVSubChartDepressedDepth10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuVSubChartDepressedDepth10.Click
        ' The subchart depressed-depth group offers 0, 5 and 10, so this item picks the deepest of
        ' the three presets.
        GhChart1.SubCharts.DepressedDepth = 10
        ' Menu check marks are not bound to the chart and are kept by hand: every handler in a
        ' preset group names each sibling item and sets it explicitly. Adding a fourth preset
        ' means editing every handler of that group, or two items could stay ticked at once.
        mnuVSubChartDepressedDepth0.Checked = False
        mnuVSubChartDepressedDepth5.Checked = False
        mnuVSubChartDepressedDepth10.Checked = True
    End Sub
    Private Sub mnuVSubChartHighlightColor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuVSubChartHighlightColor.Click
        ' Seeding the shared dialog with the current highlight color matters because ShowDialog's
        ' result is not checked. If the user cancels, colorDlg.Color keeps this seeded value and
        ' the next line writes the same color back. Without the seed, cancelling would apply
        ' whatever color colorDlg last held from any other picker in this form.
        colorDlg.Color = GhChart1.SubCharts.Highlight.Color
        ' ShowDialog is modal and blocks until the dialog closes, so the copy back to the chart
        ' always sees the user's final choice.
        colorDlg.ShowDialog()
        GhChart1.SubCharts.Highlight.Color = colorDlg.Color
    End Sub
    Private Sub mnuVSubChartHighlightWidth1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuVSubChartHighlightWidth1.Click
        ' Highlight width presets are 1, 2 and 3, and the same three widths recur for the focal
        ' border and the aggregate highlight, each in its own independent menu group.
        GhChart1.SubCharts.Highlight.Width = 1
        mnuVSubChartHighlightWidth1.Checked = True
        mnuVSubChartHighlightWidth2.Checked = False
        mnuVSubChartHighlightWidth3.Checked = False
    End Sub
    Private Sub mnuVSubChartHighlightWidth2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuVSubChartHighlightWidth2.Click
        ' Same group as the width-1 handler: the value changes, and the three ticks are rewritten
        ' so only Width2 stays checked.
        GhChart1.SubCharts.Highlight.Width = 2
        mnuVSubChartHighlightWidth1.Checked = False
        mnuVSubChartHighlightWidth2.Checked = True
        mnuVSubChartHighlightWidth3.Checked = False
    End Sub
    Private Sub mnuVSubChartHighlightWidth3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuVSubChartHighlightWidth3.Click
        GhChart1.SubCharts.Highlight.Width = 3
        mnuVSubChartHighlightWidth1.Checked = False
        mnuVSubChartHighlightWidth2.Checked = False
        mnuVSubChartHighlightWidth3.Checked = True
    End Sub
    Private Sub mnuVSubChartHighlightStyleSolid_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuVSubChartHighlightStyleSolid.Click
        ' DashStyle takes a member of CristalChart.LineAttributes.ghDashStyles. Only Solid, Dot
        ' and Dash are offered here, and the same trio recurs for the focal border and the
        ' aggregate highlight.
        GhChart1.SubCharts.Highlight.DashStyle = CristalChart.LineAttributes.ghDashStyles.Solid
        mnuVSubChartHighlightStyleSolid.Checked = True
        mnuVSubChartHighlightStyleDot.Checked = False
        mnuVSubChartHighlightStyleDash.Checked = False
    End Sub
    Private Sub mnuVSubChartHighlightStyleDot_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuVSubChartHighlightStyleDot.Click
        GhChart1.SubCharts.Highlight.DashStyle = CristalChart.LineAttributes.ghDashStyles.Dot
        mnuVSubChartHighlightStyleSolid.Checked = False
        mnuVSubChartHighlightStyleDot.Checked = True
        mnuVSubChartHighlightStyleDash.Checked = False
    End Sub
    Private Sub mnuVSubChartHighlightStyleDash_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuVSubChartHighlightStyleDash.Click
        GhChart1.SubCharts.Highlight.DashStyle = CristalChart.LineAttributes.ghDashStyles.Dash
        mnuVSubChartHighlightStyleSolid.Checked = False
        mnuVSubChartHighlightStyleDot.Checked = False
        mnuVSubChartHighlightStyleDash.Checked = True
    End Sub
    Private Sub mnuVSubChartHighlightOpacity0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuVSubChartHighlightOpacity0.Click
        ' Opacity presets 0, 128 and 255 are the bottom, middle and top of a 0 to 255 range; 128
        ' is about half of 255 (128 / 255 ≈ 0.50). Every opacity and intensity group in this form
        ' uses these three values.
        GhChart1.SubCharts.Highlight.Opacity = 0
        mnuVSubChartHighlightOpacity0.Checked = True
        mnuVSubChartHighlightOpacity128.Checked = False
        mnuVSubChartHighlightOpacity255.Checked = False
    End Sub
    Private Sub mnuVSubChartHighlightOpacity128_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuVSubChartHighlightOpacity128.Click
        GhChart1.SubCharts.Highlight.Opacity = 128
        mnuVSubChartHighlightOpacity0.Checked = False
        mnuVSubChartHighlightOpacity128.Checked = True
        mnuVSubChartHighlightOpacity255.Checked = False
    End Sub
    Private Sub mnuVSubChartHighlightOpacity255_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuVSubChartHighlightOpacity255.Click
        GhChart1.SubCharts.Highlight.Opacity = 255
        mnuVSubChartHighlightOpacity0.Checked = False
        mnuVSubChartHighlightOpacity128.Checked = False
        mnuVSubChartHighlightOpacity255.Checked = True
    End Sub
    Private Sub mnuVSubChartGradientStartColor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuVSubChartGradientStartColor.Click
        ' The picker changes only the gradient's StartColor. StartOpacity is held separately and
        ' is set only by its own three-item group below.
        colorDlg.Color = GhChart1.SubCharts.Gradient.StartColor
        colorDlg.ShowDialog()
        GhChart1.SubCharts.Gradient.StartColor = colorDlg.Color
    End Sub
    Private Sub mnuVSubChartGradientStartOpacity0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuVSubChartGradientStartOpacity0.Click
        ' Start and end opacity are separate groups. For example, start 255 with end 0 and start 0
        ' with end 255 are both reachable by two clicks.
        GhChart1.SubCharts.Gradient.StartOpacity = 0
        mnuVSubChartGradientStartOpacity0.Checked = True
        mnuVSubChartGradientStartOpacity128.Checked = False
        mnuVSubChartGradientStartOpacity255.Checked = False
    End Sub
    Private Sub mnuVSubChartGradientStartOpacity128_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuVSubChartGradientStartOpacity128.Click
        GhChart1.SubCharts.Gradient.StartOpacity = 128
        mnuVSubChartGradientStartOpacity0.Checked = False
        mnuVSubChartGradientStartOpacity128.Checked = True
        mnuVSubChartGradientStartOpacity255.Checked = False
    End Sub
    Private Sub mnuVSubChartGradientStartOpacity255_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuVSubChartGradientStartOpacity255.Click
        GhChart1.SubCharts.Gradient.StartOpacity = 255
        mnuVSubChartGradientStartOpacity0.Checked = False
        mnuVSubChartGradientStartOpacity128.Checked = False
        mnuVSubChartGradientStartOpacity255.Checked = True
    End Sub
    Private Sub mnuVSubChartGradientEndColor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuVSubChartGradientEndColor.Click
        ' Same seed, show and copy-back sequence as the start color, but for the far end of the
        ' subchart gradient.
        colorDlg.Color = GhChart1.SubCharts.Gradient.EndColor
        colorDlg.ShowDialog()
        GhChart1.SubCharts.Gradient.EndColor = colorDlg.Color
    End Sub
    Private Sub mnuVSubChartGradientEndOpacity0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuVSubChartGradientEndOpacity0.Click
        ' The end-opacity group mirrors the start-opacity group, with its own three ticks that do
        ' not touch the start group's ticks.
        GhChart1.SubCharts.Gradient.EndOpacity = 0
        mnuVSubChartGradientEndOpacity0.Checked = True
        mnuVSubChartGradientEndOpacity128.Checked = False
        mnuVSubChartGradientEndOpacity255.Checked = False
    End Sub
    Private Sub mnuVSubChartGradientEndOpacity128_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuVSubChartGradientEndOpacity128.Click
        GhChart1.SubCharts.Gradient.EndOpacity = 128
        mnuVSubChartGradientEndOpacity0.Checked = False
        mnuVSubChartGradientEndOpacity128.Checked = True
        mnuVSubChartGradientEndOpacity255.Checked = False
    End Sub
    Private Sub mnuVSubChartGradientEndOpacity255_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuVSubChartGradientEndOpacity255.Click
        GhChart1.SubCharts.Gradient.EndOpacity = 255
        mnuVSubChartGradientEndOpacity0.Checked = False
        mnuVSubChartGradientEndOpacity128.Checked = False
        mnuVSubChartGradientEndOpacity255.Checked = True
    End Sub
    Private Sub mnuVSubChartFocalBorderVisible_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuVSubChartFocalBorderVisible.Click
        ' The toggle reads the chart's Focal.Border.Visible rather than the menu's Checked state.
        ' If the two ever disagree, the click still inverts the real chart value and brings the
        ' tick back in line. For example, Visible True becomes False and the item becomes
        ' unchecked. Me.GhChart1 and GhChart1 refer to the same control.
        If Me.GhChart1.SubCharts.Focal.Border.Visible = True Then
            mnuVSubChartFocalBorderVisible.Checked = False
            GhChart1.SubCharts.Focal.Border.Visible = False
        Else
            mnuVSubChartFocalBorderVisible.Checked = True
            GhChart1.SubCharts.Focal.Border.Visible = True
        End If
    End Sub
    Private Sub mnuVSubChartFocalBorderColor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuVSubChartFocalBorderColor.Click
        ' The focal border color is seeded and copied back like the other pickers, so cancelling
        ' leaves the border color unchanged.
        colorDlg.Color = GhChart1.SubCharts.Focal.Border.Color
        colorDlg.ShowDialog()
        GhChart1.SubCharts.Focal.Border.Color = colorDlg.Color
    End Sub
    Private Sub mnuVSubChartFocalBorderWidth1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuVSubChartFocalBorderWidth1.Click
        ' Focal border width is its own group, separate from the subchart highlight width, even
        ' though both offer 1, 2 and 3.
        GhChart1.SubCharts.Focal.Border.Width = 1
        mnuVSubChartFocalBorderWidth1.Checked = True
        mnuVSubChartFocalBorderWidth2.Checked = False
        mnuVSubChartFocalBorderWidth3.Checked = False
    End Sub
    Private Sub mnuVSubChartFocalBorderWidth2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuVSubChartFocalBorderWidth2.Click
        GhChart1.SubCharts.Focal.Border.Width = 2
        mnuVSubChartFocalBorderWidth1.Checked = False
        mnuVSubChartFocalBorderWidth2.Checked = True
        mnuVSubChartFocalBorderWidth3.Checked = False
    End Sub
    Private Sub mnuVSubChartFocalBorderWidth3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuVSubChartFocalBorderWidth3.Click
        GhChart1.SubCharts.Focal.Border.Width = 3
        mnuVSubChartFocalBorderWidth1.Checked = False
        mnuVSubChartFocalBorderWidth2.Checked = False
        mnuVSubChartFocalBorderWidth3.Checked = True
    End Sub
    Private Sub mnuVSubChartFocalBorderStyleSolid_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuVSubChartFocalBorderStyleSolid.Click
        ' Focal border dash style is independent of the highlight dash style, so the two lines can
        ' carry different patterns at the same time.
        GhChart1.SubCharts.Focal.Border.DashStyle = CristalChart.LineAttributes.ghDashStyles.Solid
        mnuVSubChartFocalBorderStyleSolid.Checked = True
        mnuVSubChartFocalBorderStyleDot.Checked = False
        mnuVSubChartFocalBorderStyleDash.Checked = False
    End Sub
    Private Sub mnuVSubChartFocalBorderStyleDot_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuVSubChartFocalBorderStyleDot.Click
        GhChart1.SubCharts.Focal.Border.DashStyle = CristalChart.LineAttributes.ghDashStyles.Dot
        mnuVSubChartFocalBorderStyleSolid.Checked = False
        mnuVSubChartFocalBorderStyleDot.Checked = True
        mnuVSubChartFocalBorderStyleDash.Checked = False
    End Sub
    Private Sub mnuVSubChartFocalBorderStyleDash_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuVSubChartFocalBorderStyleDash.Click
        GhChart1.SubCharts.Focal.Border.DashStyle = CristalChart.LineAttributes.ghDashStyles.Dash
        mnuVSubChartFocalBorderStyleSolid.Checked = False
        mnuVSubChartFocalBorderStyleDot.Checked = False
        mnuVSubChartFocalBorderStyleDash.Checked = True
    End Sub
    Private Sub mnuVSubChartFocalBorderOpacity0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuVSubChartFocalBorderOpacity0.Click
        ' Border opacity follows the 0/128/255 pattern. Opacity is a separate property from the
        ' color chosen with the border color picker.
        GhChart1.SubCharts.Focal.Border.Opacity = 0
        mnuVSubChartFocalBorderOpacity0.Checked = True
        mnuVSubChartFocalBorderOpacity128.Checked = False
        mnuVSubChartFocalBorderOpacity255.Checked = False
    End Sub
    Private Sub mnuVSubChartFocalBorderOpacity128_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuVSubChartFocalBorderOpacity128.Click
        GhChart1.SubCharts.Focal.Border.Opacity = 128
        mnuVSubChartFocalBorderOpacity0.Checked = False
        mnuVSubChartFocalBorderOpacity128.Checked = True
        mnuVSubChartFocalBorderOpacity255.Checked = False
    End Sub
    Private Sub mnuVSubChartFocalBorderOpacity255_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuVSubChartFocalBorderOpacity255.Click
        GhChart1.SubCharts.Focal.Border.Opacity = 255
        mnuVSubChartFocalBorderOpacity0.Checked = False
        mnuVSubChartFocalBorderOpacity128.Checked = False
        mnuVSubChartFocalBorderOpacity255.Checked = True
    End Sub
    Private Sub mnuVSubChartFocalGradientStartColor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuVSubChartFocalGradientStartColor.Click
        ' SubCharts.Focal.Gradient is a different object path from SubCharts.Gradient, so these
        ' focal gradient pickers and presets do not change the general subchart gradient set
        ' above.
        colorDlg.Color = GhChart1.SubCharts.Focal.Gradient.StartColor
        colorDlg.ShowDialog()
        GhChart1.SubCharts.Focal.Gradient.StartColor = colorDlg.Color
    End Sub
    Private Sub mnuVSubChartFocalGradientStartOpacity0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuVSubChartFocalGradientStartOpacity0.Click
        ' Focal gradient start opacity has its own three-item group; its ticks are separate from
        ' the general gradient's start-opacity ticks.
        GhChart1.SubCharts.Focal.Gradient.StartOpacity = 0
        mnuVSubChartFocalGradientStartOpacity0.Checked = True
        mnuVSubChartFocalGradientStartOpacity128.Checked = False
        mnuVSubChartFocalGradientStartOpacity255.Checked = False
    End Sub
    Private Sub mnuVSubChartFocalGradientStartOpacity128_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuVSubChartFocalGradientStartOpacity128.Click
        GhChart1.SubCharts.Focal.Gradient.StartOpacity = 128
        mnuVSubChartFocalGradientStartOpacity0.Checked = False
        mnuVSubChartFocalGradientStartOpacity128.Checked = True
        mnuVSubChartFocalGradientStartOpacity255.Checked = False
    End Sub
    Private Sub mnuVSubChartFocalGradientStartOpacity255_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuVSubChartFocalGradientStartOpacity255.Click
        GhChart1.SubCharts.Focal.Gradient.StartOpacity = 255
        mnuVSubChartFocalGradientStartOpacity0.Checked = False
        mnuVSubChartFocalGradientStartOpacity128.Checked = False
        mnuVSubChartFocalGradientStartOpacity255.Checked = True
    End Sub
    Private Sub mnuVSubChartFocalGradientEndColor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuVSubChartFocalGradientEndColor.Click
        ' The focal gradient end color is seeded from the chart, so a cancelled dialog writes the
        ' existing end color back.
        colorDlg.Color = GhChart1.SubCharts.Focal.Gradient.EndColor
        colorDlg.ShowDialog()
        GhChart1.SubCharts.Focal.Gradient.EndColor = colorDlg.Color
    End Sub
    Private Sub mnuVSubChartFocalGradientEndOpacity0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuVSubChartFocalGradientEndOpacity0.Click
        ' Focal gradient end opacity completes the focal section; like the others, it rewrites all
        ' three sibling ticks on every click.
        GhChart1.SubCharts.Focal.Gradient.EndOpacity = 0
        mnuVSubChartFocalGradientEndOpacity0.Checked = True
        mnuVSubChartFocalGradientEndOpacity128.Checked = False
        mnuVSubChartFocalGradientEndOpacity255.Checked = False
    End Sub
    Private Sub mnuVSubChartFocalGradientEndOpacity128_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuVSubChartFocalGradientEndOpacity128.Click
        GhChart1.SubCharts.Focal.Gradient.EndOpacity = 128
        mnuVSubChartFocalGradientEndOpacity0.Checked = False
        mnuVSubChartFocalGradientEndOpacity128.Checked = True
        mnuVSubChartFocalGradientEndOpacity255.Checked = False
    End Sub
    Private Sub mnuVSubChartFocalGradientEndOpacity255_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuVSubChartFocalGradientEndOpacity255.Click
        GhChart1.SubCharts.Focal.Gradient.EndOpacity = 255
        mnuVSubChartFocalGradientEndOpacity0.Checked = False
        mnuVSubChartFocalGradientEndOpacity128.Checked = False
        mnuVSubChartFocalGradientEndOpacity255.Checked = True
    End Sub
    'AGGREGATE chart.
    Private Sub mnuVAggVisible_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuVAggVisible.Click
        ' This toggle also reads the chart's own AggChart.Visible flag. It writes the chart before
        ' the tick, the reverse order of the focal border toggle, but neither step reads the
        ' other, so the order has no effect.
        If GhChart1.AggChart.Visible = True Then
            GhChart1.AggChart.Visible = False
            mnuVAggVisible.Checked = False
        Else
            GhChart1.AggChart.Visible = True
            mnuVAggVisible.Checked = True
        End If
    End Sub
    Private Sub mnuVAggModeAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuVAggModeAll.Click
        ' The mode group has only two items, so each handler clears just the other one. Ticks are
        ' set before Mode here, so if the Mode setter raised an error, the menu would already show
        ' the new choice.
        mnuVAggModeAll.Checked = True
        mnuVAggModeSubCharts.Checked = False
        GhChart1.AggChart.Mode = CristalChart.AggChart.ghAggChartModes.All
    End Sub
    Private Sub mnuVAggModeSubCharts_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuVAggModeSubCharts.Click
        mnuVAggModeAll.Checked = False
        mnuVAggModeSubCharts.Checked = True
        ' The Sub Charts item maps to the enum member Subcharts_Partially, not to a member with
        ' the menu's shorter name.
        GhChart1.AggChart.Mode = CristalChart.AggChart.ghAggChartModes.Subcharts_Partially
    End Sub
    Private Sub mnuVAggRaised0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuVAggRaised0.Click
        ' Aggregate raised-depth presets step by 15 (0, 15, 30), unlike the subchart depressed
        ' group's 0, 5, 10 steps.
        GhChart1.AggChart.RaisedDepth = 0
        mnuVAggRaised0.Checked = True
        mnuVAggRaised15.Checked = False
        mnuVAggRaised30.Checked = False
    End Sub
    Private Sub mnuVAggRaised15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuVAggRaised15.Click
        ' Picking 15 here leaves the aggregate depressed depth untouched, because raised and
        ' depressed depth are separate properties with separate groups.
        GhChart1.AggChart.RaisedDepth = 15
        mnuVAggRaised0.Checked = False
        mnuVAggRaised15.Checked = True
        mnuVAggRaised30.Checked = False
    End Sub
    Private Sub mnuVAggRaised30_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuVAggRaised30.Click
        GhChart1.AggChart.RaisedDepth = 30
        mnuVAggRaised0.Checked = False
        mnuVAggRaised15.Checked = False
        mnuVAggRaised30.Checked = True
    End Sub
    Private Sub mnuVAggDepress0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuVAggDepress0.Click
        ' The aggregate depressed-depth group also uses 0, 15 and 30. It is independent of
        ' RaisedDepth, so any raised preset can be paired with any depressed preset.
        GhChart1.AggChart.DepressedDepth = 0
        mnuVAggDepress0.Checked = True
        mnuVAggDepress15.Checked = False
        mnuVAggDepress30.Checked = False
    End Sub
    Private Sub mnuVAggDepress15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuVAggDepress15.Click
        GhChart1.AggChart.DepressedDepth = 15
        mnuVAggDepress0.Checked = False
        mnuVAggDepress15.Checked = True
        mnuVAggDepress30.Checked = False
    End Sub
    Private Sub mnuVAggDepress30_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuVAggDepress30.Click
        GhChart1.AggChart.DepressedDepth = 30
        mnuVAggDepress0.Checked = False
        mnuVAggDepress15.Checked = False
        mnuVAggDepress30.Checked = True
    End Sub
    Private Sub mnuVAggHighlightColor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuVAggHighlightColor.Click
        ' The aggregate highlight color uses the same shared colorDlg, and the seeding again keeps
        ' a cancelled dialog from carrying over another picker's color.
        colorDlg.Color = GhChart1.AggChart.Highlight.Color
        colorDlg.ShowDialog()
        GhChart1.AggChart.Highlight.Color = colorDlg.Color
    End Sub
    Private Sub mnuVAggHighlightOpacity0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuVAggHighlightOpacity0.Click
        ' Aggregate highlight opacity follows the common 0/128/255 pattern, with ticks local to
        ' this group.
        GhChart1.AggChart.Highlight.Opacity = 0
        mnuVAggHighlightOpacity0.Checked = True
        mnuVAggHighlightOpacity128.Checked = False
        mnuVAggHighlightOpacity255.Checked = False
    End Sub
    Private Sub mnuVAggHighlightOpacity128_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuVAggHighlightOpacity128.Click
        GhChart1.AggChart.Highlight.Opacity = 128
        mnuVAggHighlightOpacity0.Checked = False
        mnuVAggHighlightOpacity128.Checked = True
        mnuVAggHighlightOpacity255.Checked = False
    End Sub
    Private Sub mnuVAggHighlightOpacity255_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuVAggHighlightOpacity255.Click
        GhChart1.AggChart.Highlight.Opacity = 255
        mnuVAggHighlightOpacity0.Checked = False
        mnuVAggHighlightOpacity128.Checked = False
        mnuVAggHighlightOpacity255.Checked = True
    End Sub
    Private Sub mnuVAggHighlightWidth1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuVAggHighlightWidth1.Click
        ' Aggregate highlight width mirrors the subchart highlight width presets, but writes
        ' AggChart.Highlight rather than SubCharts.Highlight.
        GhChart1.AggChart.Highlight.Width = 1
        mnuVAggHighlightWidth1.Checked = True
        mnuVAggHighlightWidth2.Checked = False
        mnuVAggHighlightWidth3.Checked = False
    End Sub
    Private Sub mnuVAggHighlightWidth2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuVAggHighlightWidth2.Click
        GhChart1.AggChart.Highlight.Width = 2
        mnuVAggHighlightWidth1.Checked = False
        mnuVAggHighlightWidth2.Checked = True
        mnuVAggHighlightWidth3.Checked = False
    End Sub
    Private Sub mnuVAggHighlightWidth3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuVAggHighlightWidth3.Click
        GhChart1.AggChart.Highlight.Width = 3
        mnuVAggHighlightWidth1.Checked = False
        mnuVAggHighlightWidth2.Checked = False
        mnuVAggHighlightWidth3.Checked = True
    End Sub
    Private Sub mnuVAggHighlightStyleSolid_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuVAggHighlightStyleSolid.Click
        ' Aggregate highlight dash style uses the same three ghDashStyles members as the subchart
        ' highlight.
        GhChart1.AggChart.Highlight.DashStyle = CristalChart.LineAttributes.ghDashStyles.Solid
        mnuVAggHighlightStyleSolid.Checked = True
        mnuVAggHighlightStyleDot.Checked = False
        mnuVAggHighlightStyleDash.Checked = False
    End Sub
    Private Sub mnuVAggHighlightStyleDot_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuVAggHighlightStyleDot.Click
        GhChart1.AggChart.Highlight.DashStyle = CristalChart.LineAttributes.ghDashStyles.Dot
        mnuVAggHighlightStyleSolid.Checked = False
        mnuVAggHighlightStyleDot.Checked = True
        mnuVAggHighlightStyleDash.Checked = False
    End Sub
    Private Sub mnuVAggHighlightStyleDash_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuVAggHighlightStyleDash.Click
        GhChart1.AggChart.Highlight.DashStyle = CristalChart.LineAttributes.ghDashStyles.Dash
        mnuVAggHighlightStyleSolid.Checked = False
        mnuVAggHighlightStyleDot.Checked = False
        mnuVAggHighlightStyleDash.Checked = True
    End Sub
    Private Sub mnuVAggGradientStartColor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuVAggGradientStartColor.Click
        ' The aggregate gradient start color is seeded and copied back; it has no effect on
        ' SubCharts.Gradient.
        colorDlg.Color = GhChart1.AggChart.Gradient.StartColor
        colorDlg.ShowDialog()
        GhChart1.AggChart.Gradient.StartColor = colorDlg.Color
    End Sub
    Private Sub mnuVAggGradientStartOpacity0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuVAggGradientStartOpacity0.Click
        ' Aggregate gradient start opacity has its own group of three ticks.
        GhChart1.AggChart.Gradient.StartOpacity = 0
        mnuVAggGradientStartOpacity0.Checked = True
        mnuVAggGradientStartOpacity128.Checked = False
        mnuVAggGradientStartOpacity255.Checked = False
    End Sub
    Private Sub mnuVAggGradientStartOpacity128_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuVAggGradientStartOpacity128.Click
        GhChart1.AggChart.Gradient.StartOpacity = 128
        mnuVAggGradientStartOpacity0.Checked = False
        mnuVAggGradientStartOpacity128.Checked = True
        mnuVAggGradientStartOpacity255.Checked = False
    End Sub
    Private Sub mnuVAggGradientStartOpacity255_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuVAggGradientStartOpacity255.Click
        GhChart1.AggChart.Gradient.StartOpacity = 255
        mnuVAggGradientStartOpacity0.Checked = False
        mnuVAggGradientStartOpacity128.Checked = False
        mnuVAggGradientStartOpacity255.Checked = True
    End Sub
    Private Sub mnuVAggGradientEndColor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuVAggGradientEndColor.Click
        ' The aggregate gradient end color follows the same seed, show and copy-back sequence.
        colorDlg.Color = GhChart1.AggChart.Gradient.EndColor
        colorDlg.ShowDialog()
        GhChart1.AggChart.Gradient.EndColor = colorDlg.Color
    End Sub
    Private Sub mnuVAggGradientEndOpacity0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuVAggGradientEndOpacity0.Click
        ' Aggregate gradient end opacity is the last aggregate preset group. Its three handlers
        ' each write all three ticks.
        GhChart1.AggChart.Gradient.EndOpacity = 0
        mnuVAggGradientEndOpacity0.Checked = True
        mnuVAggGradientEndOpacity128.Checked = False
        mnuVAggGradientEndOpacity255.Checked = False
    End Sub
    Private Sub mnuVAggGradientEndOpacity128_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuVAggGradientEndOpacity128.Click
        GhChart1.AggChart.Gradient.EndOpacity = 128
        mnuVAggGradientEndOpacity0.Checked = False
        mnuVAggGradientEndOpacity128.Checked = True
        mnuVAggGradientEndOpacity255.Checked = False
    End Sub
    Private Sub mnuVAggGradientEndOpacity255_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuVAggGradientEndOpacity255.Click
        GhChart1.AggChart.Gradient.EndOpacity = 255
        mnuVAggGradientEndOpacity0.Checked = False
        mnuVAggGradientEndOpacity128.Checked = False
        mnuVAggGradientEndOpacity255.Checked = True
    End Sub

    '-- Light.
    Private Sub mnuVLdeg0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuVLdeg0.Click
        ' The light-direction group has four items; the menu names mark 0, 90, 180 and 270 as
        ' degrees, a quarter turn apart. These handlers set the ticks first and LightSource last.
        mnuVLdeg0.Checked = True
        mnuVLDeg90.Checked = False
        mnuVLdeg180.Checked = False
        mnuVLdeg270.Checked = False
        ' Because the property is assigned after the ticks, the menu shows the new direction even
        ' if the LightSource setter raised an error.
        GhChart1.LightSource = 0
    End Sub
    Private Sub mnuVLDeg90_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuVLDeg90.Click
        mnuVLdeg0.Checked = False
        mnuVLDeg90.Checked = True
        mnuVLdeg180.Checked = False
        mnuVLdeg270.Checked = False
        ' Like every handler in this group, this one rewrites all four ticks; a missed sibling
        ' would leave two directions checked.
        GhChart1.LightSource = 90
    End Sub
    Private Sub mnuVLdeg180_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuVLdeg180.Click
        mnuVLdeg0.Checked = False
        mnuVLDeg90.Checked = False
        mnuVLdeg180.Checked = True
        mnuVLdeg270.Checked = False
        GhChart1.LightSource = 180
    End Sub
    Private Sub mnuVLdeg270_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuVLdeg270.Click
        mnuVLdeg0.Checked = False
        mnuVLDeg90.Checked = False
        mnuVLdeg180.Checked = False
        mnuVLdeg270.Checked = True
        GhChart1.LightSource = 270
    End Sub

    Private Sub mnuVLColor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuVLColor.Click
        ' The light color is seeded from the chart so that cancelling the dialog writes back the
        ' color already in use.
        colorDlg.Color = GhChart1.LightColor
        colorDlg.ShowDialog()
        GhChart1.LightColor = colorDlg.Color
    End Sub
    Private Sub mnuVLIntensity0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuVLIntensity0.Click
        ' Light intensity uses the 0/128/255 presets. It is separate from LightColor, which only
        ' the picker above changes.
        GhChart1.LightIntensity = 0
        mnuVLIntensity0.Checked = True
        mnuVLIntensity128.Checked = False
        mnuVLIntensity255.Checked = False
    End Sub
    Private Sub mnuVLIntensity128_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuVLIntensity128.Click
        GhChart1.LightIntensity = 128
        mnuVLIntensity0.Checked = False
        mnuVLIntensity128.Checked = True
        mnuVLIntensity255.Checked = False
    End Sub
    Private Sub mnuVLIntensity255_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuVLIntensity255.Click
        GhChart1.LightIntensity = 255
        mnuVLIntensity0.Checked = False
        mnuVLIntensity128.Checked = False
        mnuVLIntensity255.Checked = True
    End Sub

    '-- Shadow.
    Private Sub mnuVShadColor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuVShadColor.Click
        ' The shadow color is seeded from the chart and copied back like the light color.
        colorDlg.Color = GhChart1.ShadowColor
        colorDlg.ShowDialog()
        GhChart1.ShadowColor = colorDlg.Color
    End Sub
    Private Sub mnuVShadIntensity0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuVShadIntensity0.Click
        ' Shadow intensity is its own 0/128/255 group and is independent of light intensity.
        GhChart1.ShadowIntensity = 0
        mnuVShadIntensity0.Checked = True
        mnuVShadIntensity128.Checked = False
        mnuVShadIntensity255.Checked = False
    End Sub
    Private Sub mnuVShadIntensity128_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuVShadIntensity128.Click
        GhChart1.ShadowIntensity = 128
        mnuVShadIntensity0.Checked = False
        mnuVShadIntensity128.Checked = True
        mnuVShadIntensity255.Checked = False
    End Sub
    Private Sub mnuVShadIntensity255_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuVShadIntensity255.Click
        GhChart1.ShadowIntensity = 255
        mnuVShadIntensity0.Checked = False
        mnuVShadIntensity128.Checked = False
        mnuVShadIntensity255.Checked = True
    End Sub

    '-- Text.
    Private Sub mnuVHeaderVisible_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuVHeaderVisible.Click
        ' The header toggle inverts the chart's own Header.Visible and sets the tick to match.
        ' Header color, opacity and font stay as set while hidden, since none of these handlers
        ' touch them.
        If GhChart1.Header.Visible = True Then
            mnuVHeaderVisible.Checked = False
            GhChart1.Header.Visible = False
        Else
            mnuVHeaderVisible.Checked = True
            GhChart1.Header.Visible = True
        End If
    End Sub
    Private Sub mnuVHeaderColor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuVHeaderColor.Click
        ' Header text color follows the seed, show and copy-back sequence.
        colorDlg.Color = GhChart1.Header.Color
        colorDlg.ShowDialog()
        GhChart1.Header.Color = colorDlg.Color
    End Sub
    Private Sub mnuVHeaderOpacity0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuVHeaderOpacity0.Click
        ' Header opacity presets mirror the footer's, but each group keeps its own ticks.
        GhChart1.Header.Opacity = 0
        mnuVHeaderOpacity0.Checked = True
        mnuVHeaderOpacity128.Checked = False
        mnuVHeaderOpacity255.Checked = False
    End Sub
    Private Sub mnuVHeaderOpacity128_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuVHeaderOpacity128.Click
        GhChart1.Header.Opacity = 128
        mnuVHeaderOpacity0.Checked = False
        mnuVHeaderOpacity128.Checked = True
        mnuVHeaderOpacity255.Checked = False
    End Sub
    Private Sub mnuVHeaderOpacity255_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuVHeaderOpacity255.Click
        GhChart1.Header.Opacity = 255
        mnuVHeaderOpacity0.Checked = False
        mnuVHeaderOpacity128.Checked = False
        mnuVHeaderOpacity255.Checked = True
    End Sub
    Private Sub mnuVHeaderFont_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuVHeaderFont.Click
        ' fontDlg is shared by the header and footer pickers. Seeding it with the header font
        ' stops a cancelled dialog from applying the footer font last shown in it, because the
        ' result of ShowDialog is not checked.
        fontDlg.Font = GhChart1.Header.Font
        fontDlg.ShowDialog()
        GhChart1.Header.Font = fontDlg.Font
    End Sub
    Private Sub mnuVFooterVisible_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuVFooterVisible.Click
        ' The footer toggle works like the header toggle: it reads the chart flag, inverts it and
        ' mirrors it in the tick.
        If GhChart1.Footer.Visible = True Then
            mnuVFooterVisible.Checked = False
            GhChart1.Footer.Visible = False
        Else
            mnuVFooterVisible.Checked = True
            GhChart1.Footer.Visible = True
        End If
    End Sub
    Private Sub mnuVFooterColor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuVFooterColor.Click
        ' Footer text color is picked independently of the header color.
        colorDlg.Color = GhChart1.Footer.Color
        colorDlg.ShowDialog()
        GhChart1.Footer.Color = colorDlg.Color
    End Sub
    Private Sub mnuVFooterOpacity0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuVFooterOpacity0.Click
        ' Footer opacity uses the same 0/128/255 presets as the header, applied to Footer.
        GhChart1.Footer.Opacity = 0
        mnuVFooterOpacity0.Checked = True
        mnuVFooterOpacity128.Checked = False
        mnuVFooterOpacity255.Checked = False
    End Sub
    Private Sub mnuVFooterOpacity128_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuVFooterOpacity128.Click
        GhChart1.Footer.Opacity = 128
        mnuVFooterOpacity0.Checked = False
        mnuVFooterOpacity128.Checked = True
        mnuVFooterOpacity255.Checked = False
    End Sub
    Private Sub mnuVFooterOpacity255_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuVFooterOpacity255.Click
        GhChart1.Footer.Opacity = 255
        mnuVFooterOpacity0.Checked = False
        mnuVFooterOpacity128.Checked = False
        mnuVFooterOpacity255.Checked = True
    End Sub
    Private Sub mnuVFooterFont_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuVFooterFont.Click
        ' Seeding fontDlg with the footer font keeps a cancelled dialog from carrying the header
        ' font over to the footer.
        fontDlg.Font = GhChart1.Footer.Font
        fontDlg.ShowDialog()
        GhChart1.Footer.Font = fontDlg.Font
    End Sub
    Private Sub mnuVEventsWindow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuVEventsWindow.Click
        ' Each click builds a new frmEvents and stores it in frmE, so frmE refers to the most
        ' recently opened window.
        frmE = New frmEvents
        ' The window's left edge is the form's left plus the chart's width, which places it beside
        ' the chart. For example, a form at Left 100 with a chart 600 wide puts the window at Left
        ' 700.
        frmE.Left = GhChart1.Width + Me.Left
        ' The window sits 50 pixels lower than the main form's top edge.
        frmE.Top = Me.Top + 50
        ' Show is modeless, unlike the pickers' ShowDialog, so the main form keeps taking menu
        ' clicks while the events window is open.
        frmE.Show()
    End Sub
#End Region 'Advanced Menu - ghDef object properties used for subcharts, aggchart...
End Class
