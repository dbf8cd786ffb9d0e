Imports System.Reflection
Imports ghChart_Sample

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>What a test does as a user does it: open the main window, answer dialogs, move the pointer.</summary>
Public Module Ui

    ''' <summary>frmMain as Sub Main creates it, shown: its Load reads the Northwind data.</summary>
    Public Function Open() As frmMain
        Dim f As New frmMain()
        f.Show()
        Return f
    End Function

    ''' <summary>
    ''' Runs the action while a timer closes each modal dialog it opens (file, colour and font
    ''' dialogs, message boxes, the About box), after answer has had its turn with the dialog.
    ''' Returns the dialogs in the order they opened.
    ''' </summary>
    Public Function Answering(ByVal action As Action, Optional ByVal answer As Action(Of Form) = Nothing) As List(Of Form)
        Dim shown As New List(Of Form)
        Using t As New Timer With {.Interval = 50}
            AddHandler t.Tick, Sub()
                                   For Each f As Form In Application.OpenForms
                                       If f.Modal AndAlso Not shown.Contains(f) Then
                                           shown.Add(f)
                                           If answer IsNot Nothing Then answer(f)
                                           f.Close()
                                           Exit For
                                       End If
                                   Next
                               End Sub
            t.Start()
            action()
        End Using
        Return shown
    End Function

    ''' <summary>Calls a control's own handler of a user's input, as Windows Forms does.</summary>
    Public Sub Raise(ByVal c As Control, ByVal handler As String, ByVal e As EventArgs)
        c.GetType().GetMethod(handler, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(c, New Object() {e})
    End Sub

    Public Sub Click(ByVal list As ListBox, ByVal ParamArray selected() As Integer)
        list.ClearSelected()
        For Each i As Integer In selected
            list.SetSelected(i, True)
        Next
        Raise(list, "OnClick", EventArgs.Empty)
    End Sub

    ''' <summary>
    ''' Moves the pointer over the chart to the point at radius (a share of the chart's radius)
    ''' in the middle of slice SlcIndex, or to the chart's centre; the chart lays itself out in
    ''' the space its footer leaves. Returns the point.
    ''' </summary>
    Public Function Hover(ByVal f As frmMain, Optional ByVal SlcIndex As Integer = 0, Optional ByVal radius As Double = 0) As Point
        Dim chart As CristalChart.ghChart = f.GhChart1
        Dim height As Single = chart.ClientSize.Height - chart.Footer.Font.GetHeight() - 4
        Dim r As Double = radius * (Math.Min(chart.ClientSize.Width, height) / 2 - 16)
        Dim angle As Double = (-90 + (SlcIndex + 0.5) * 360 / chart.NumberOfSlices) * Math.PI / 180
        Dim x As Integer = CInt(chart.ClientSize.Width / 2 + r * Math.Cos(angle))
        Dim y As Integer = CInt(height / 2 + r * Math.Sin(angle))
        Raise(chart, "OnMouseMove", New MouseEventArgs(MouseButtons.None, 0, x, y, 0))
        Return New Point(x, y)
    End Function

    ''' <summary>Clicks each item of a group in turn: the chart holds its value, and only it is checked.</summary>
    Public Sub EachSets(ByVal read As Func(Of Object), ByVal items() As MenuItem, ByVal ParamArray values() As Object)
        For i As Integer = 0 To items.Length - 1
            items(i).PerformClick()
            Assert.Equal(values(i), read())
            Assert.Equal({items(i)}, items.Where(Function(m) m.Checked))
        Next
    End Sub

    ''' <summary>Clicks a toggle twice: each time the chart's value flips and the check mark follows.</summary>
    Public Sub Toggles(ByVal item As MenuItem, ByVal read As Func(Of Boolean))
        For Each turn As Integer In {1, 2}
            Dim before As Boolean = read()
            item.PerformClick()
            Assert.Equal(Not before, read())
            Assert.Equal(read(), item.Checked)
        Next
    End Sub

    ''' <summary>Picks a colour in the dialog that the item opens: the chart then holds it.</summary>
    Public Sub Colours(ByVal f As frmMain, ByVal item As MenuItem, ByVal read As Func(Of Color))
        Assert.Single(Answering(AddressOf item.PerformClick, Sub(d) f.colorDlg.Color = Color.Chartreuse))
        Assert.Equal(Color.Chartreuse, read())
    End Sub

    ''' <summary>Picks a font in the dialog that the item opens: the chart then holds it.</summary>
    Public Sub Fonts(ByVal f As frmMain, ByVal item As MenuItem, ByVal read As Func(Of Font))
        Assert.Single(Answering(AddressOf item.PerformClick, Sub(d) f.fontDlg.Font = New Font("Courier New", 14)))
        Assert.Equal(14.0F, read().Size)
    End Sub

End Module
