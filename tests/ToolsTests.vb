Imports ghChart_Sample

''' <summary>Jobs 20 to 22: the Tools layer moves, Utility > Rotate Light Source and Help > About.</summary>
Public Class ToolsTests

    ''' <summary>
    ''' Gives the layer labels in layer order, index 0 first, so that the order before a move can be
    ''' kept and compared with the order after it.
    ''' </summary>
    Private Shared Function Layers(ByVal f As frmMain) As String()
        Return Enumerable.Range(0, f.GhChart1.NumberOfDataLayers).Select(Function(i) f.GhChart1.DataLayer(i).Label.Text).ToArray()
    End Function

    ''' <summary>The list shows the chart's layers in order, selected where the layer shows.</summary>
    Private Shared Sub AssertListFollowsLayers(ByVal f As frmMain)
        ' The list's items must be the layer labels in the same order, because Assert.Equal
        ' compares the two sequences item by item.
        Assert.Equal(Layers(f), f.lstEmployee.Items.Cast(Of String)())
        For i As Integer = 0 To f.GhChart1.NumberOfDataLayers - 1
            ' A layer counts as shown when its first slice is visible, and row i of the list must
            ' be selected exactly then.
            Assert.Equal(f.GhChart1.DataLayer(i).DataSlice(0).Visible, f.lstEmployee.GetSelected(i))
        Next
    End Sub

    <Fact>
    Public Sub EachMoveReordersTheLayersAndTheList()
        Dim f As frmMain = Open()
        ' Clearing the list and then selecting rows 1 and 3 shows those two layers, and raising
        ' OnClick makes the form act on the selection. The moves below are then expected to carry
        ' the layer at index 3, kept here as anne.
        Click(f.lstEmployee, 1, 3)
        Dim before() As String = Layers(f)
        Dim anne As CristalChart.DataLayer = f.GhChart1.DataLayer(3)

        ' Move Back puts anne at index 0, and layers 0 to 2 each shift up by one: labels a, b, c,
        ' d become d, a, b, c.
        f.mnuTMoveBack.PerformClick()
        Assert.Same(anne, f.GhChart1.DataLayer(0))
        Assert.Equal({before(3), before(0), before(1), before(2)}, Layers(f).Take(4))
        AssertListFollowsLayers(f)

        ' Move Front takes anne to index 8, which is the front position with this data.
        f.mnuTMoveFront.PerformClick()
        Assert.Same(anne, f.GhChart1.DataLayer(8))
        AssertListFollowsLayers(f)

        ' From index 8, Move Backward lands anne at 1, not at 7. It trades places with the other
        ' shown layer, before(1), which was at index 1 and goes to 8.
        f.mnuTMoveBackward.PerformClick()
        Assert.Same(anne, f.GhChart1.DataLayer(1))
        Assert.Equal(before(1), Layers(f)(8))
        AssertListFollowsLayers(f)

        ' Move Forward trades the two shown layers back, so anne is again at 8 and before(1) is
        ' again at 1.
        f.mnuTMoveForward.PerformClick()
        Assert.Same(anne, f.GhChart1.DataLayer(8))
        Assert.Equal(before(1), Layers(f)(1))
        AssertListFollowsLayers(f)
        f.Close()
    End Sub

    <Fact>
    Public Sub AMoveWithNoLayerShownFails()
        Dim f As frmMain = Open()
        ' Passing no indices leaves nothing selected, so no layer is shown when the move is made.
        Click(f.lstEmployee)
        Dim before() As String = Layers(f)
        ' The move must open exactly one modal dialog, which Answering closes, and it must leave
        ' the layer order unchanged.
        Assert.Single(Answering(AddressOf f.mnuTMoveForward.PerformClick))
        Assert.Equal(before, Layers(f))
        f.Close()
    End Sub

    <Fact>
    Public Sub RotateLightTurnsTheLightSourceWhileChecked()
        Dim f As frmMain = Open()
        f.mnuURotateLight.PerformClick()
        Assert.True(f.mnuURotateLight.Checked)
        ' The light turns on timer ticks, which only run while messages are pumped. DoEvents pumps
        ' them until the light source reaches 10 or two seconds have passed.
        Dim until As Date = Now.AddSeconds(2)
        Do While f.GhChart1.LightSource < 10 AndAlso Now < until
            Application.DoEvents()
        Loop
        Assert.True(f.GhChart1.LightSource >= 10)
        ' Whatever value the light has reached, it must be a multiple of 5.
        Assert.Equal(0, f.GhChart1.LightSource Mod 5)
        ' A second click clears the check mark and must also stop timUtil, so the light stops
        ' turning.
        f.mnuURotateLight.PerformClick()
        Assert.False(f.mnuURotateLight.Checked)
        Assert.False(f.timUtil.Enabled)
        f.Close()
    End Sub

    <Fact>
    Public Sub AboutShowsTheProgramsNameAndVersion()
        Dim f As frmMain = Open()
        ' About must open exactly one dialog, and that dialog is a frmAbout. Answering hands it
        ' back after closing it, so its labels can still be read.
        Dim about As frmAbout = CType(Assert.Single(Answering(AddressOf f.mnuHAbout.PerformClick)), frmAbout)
        Assert.Equal(f.Text, about.lblTitle.Text)
        Assert.Equal("Version " & GetType(frmMain).Assembly.GetName().Version.ToString(), about.lblVersion.Text)
        f.Close()
    End Sub

End Class
