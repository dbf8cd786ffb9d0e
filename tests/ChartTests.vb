Imports ghChart_Sample

''' <summary>Jobs 4 and 5: the pointer over the chart, and the Events window.</summary>
Public Class ChartTests

    ''' <summary>The slice, from the second on, where the first employee sold most.</summary>
    Private Shared Function BestSlice(ByVal f As frmMain) As Integer
        Dim layer As CristalChart.DataLayer = f.GhChart1.DataLayer(0)
        ' Range skips slice 0, so with four slices k is tried as 1, 2 and 3; OrderByDescending is
        ' stable, so among equal best values First takes the lowest index.
        Return Enumerable.Range(1, f.GhChart1.NumberOfSlices - 1).OrderByDescending(Function(k) layer.DataSlice(k).Value).First()
    End Function

    ''' <summary>
    ''' Another slice where the first employee sold: his layer's label lies over BestSlice's sub
    ''' chart, whatever the size of the machine's font, and not over this one's.
    ''' </summary>
    Private Shared Function OtherSlice(ByVal f As frmMain) As Integer
        Dim layer As CristalChart.DataLayer = f.GhChart1.DataLayer(0)
        Dim best As Integer = BestSlice(f)
        ' Slices are scanned from 0, so the lowest index other than BestSlice with a positive
        ' value wins; First throws if layer 0 has no such slice.
        Return Enumerable.Range(0, f.GhChart1.NumberOfSlices).First(Function(k) k <> best AndAlso layer.DataSlice(k).Value > 0)
    End Function

    Private Shared Function Money(ByVal value As Double) As String
        ' Builds the expected label text: a dollar sign before the value formatted with digit
        ' groups and a fixed fractional pattern.
        Return "$" & Format(value, "###,###,###.#0")
    End Function

    <Fact>
    Public Sub HoveringTheChartFillsTheSliceDetail()
        Dim f As frmMain = Open()
        Dim chart As CristalChart.ghChart = f.GhChart1
        Dim k As Integer = BestSlice(f)
        Dim value As Double = chart.DataLayer(0).DataSlice(k).Value

        ' With only the data layer shown, the percent label reads N/A and the value label the
        ' slice's amount; leaving the chart puts -- in both.
        Hover(f, k, 0.5)
        Assert.Equal("N/A", f.lblPct.Text)
        Assert.Equal(Money(value), f.lblVal.Text)
        Raise(chart, "OnMouseLeave", EventArgs.Empty)
        Assert.Equal("--", f.lblPct.Text)
        Assert.Equal("--", f.lblVal.Text)

        ' After this menu click, a hover with no slice given must report 100.00% and the sum of
        ' layer 0 over every slice.
        f.mnuVAggVisible.PerformClick()
        Hover(f)
        Assert.Equal("100.00%", f.lblPct.Text)
        Dim total As Double = Enumerable.Range(0, chart.NumberOfSlices).Sum(Function(s) chart.DataLayer(0).DataSlice(s).Value)
        Assert.Equal(Money(total), f.lblVal.Text)

        ' Item 0 of this menu is [ALL], as the category test's item list shows; the other slice
        ' then reports 100.00% and its own value, while BestSlice goes back to N/A.
        f.mnuVSubChartVisible.MenuItems(0).PerformClick()
        Dim other As Integer = OtherSlice(f)
        Hover(f, other, 0.87)
        Assert.Equal("100.00%", f.lblPct.Text)
        Assert.Equal(Money(chart.DataLayer(0).DataSlice(other).Value), f.lblVal.Text)
        Hover(f, k, 0.5)
        Assert.Equal("N/A", f.lblPct.Text)
        f.Close()
    End Sub

    <Fact>
    Public Sub TheEventsWindowListsTheChartsMouseEventsNewestFirst()
        Dim f As frmMain = Open()
        f.mnuVEventsWindow.PerformClick()
        ' Last takes the newest events window, so one left open elsewhere is not read.
        Dim window As frmEvents = Application.OpenForms.OfType(Of frmEvents)().Last()
        Dim events As ListBox = window.lstEvents
        Dim k As Integer = BestSlice(f)
        Dim p As Point = Hover(f, k, 0.5)
        Raise(f.GhChart1, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, p.X, p.Y, 0))
        Raise(f.GhChart1, "OnMouseLeave", EventArgs.Empty)
        ' Newest first means the leave, then the down, then the enter, each naming layer 0 and
        ' slice k.
        Assert.Equal({"Data MouseLeave: Layer 0, Slice " & k, "Data MouseDown: Layer 0, Slice " & k, "Data MouseEnter: Layer 0, Slice " & k},
                     events.Items.Cast(Of String)())
        window.Close()
        f.Close()
    End Sub

End Class
