' Lets the user reorder the chart's data layers from the menu, toggle a timer, open help resources
' and show the About box, and handles the chart control's mouse, click and load/save events. The
' four move handlers share one pattern: they scan DataLayer(I).DataSlice(J).Visible to pick a
' layer index, call GhChart1.MoveLayer, and on success rebuild m_DataLayerVisible before calling
' ResetEmployeeListBox. The chart event handlers write a line to frmE.lstEvents whenever that form
' exists, and the enter and leave handlers fill or clear lblPct and lblVal. cboCategory is
' owner-drawn, and its items are matched to data layers and CatColors by position.
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region " Move Functions "

    ''' <summary>
    ''' A layer counts as visible when at least one of its slices is visible. The inner Exit For
    ''' leaves only the slice loop, not the layer loop, so CurIndex ends as the highest layer index
    ''' that has a visible slice. With five layers where only layers 1 and 3 show slices, CurIndex
    ''' is 3, and that layer is sent to Extreme_Front. If no slice is visible at all, CurIndex keeps
    ''' its default of 0.
    ''' </summary>
    Private Sub mnuTMoveBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuTMoveBack.Click
        Dim I, J As Integer
        Dim CurIndex As Integer
        'Locate a visible Data Layer in order to move it to the front
        For I = 0 To GhChart1.NumberOfDataLayers - 1
            For J = 0 To GhChart1.NumberOfSlices - 1
                If GhChart1.DataLayer(I).DataSlice(J).Visible = True Then
                    CurIndex = I
                    Exit For
                End If
            Next
        Next
        'Attempt to move the selected layer to the extreme front (0)
        If GhChart1.MoveLayer(CurIndex, CristalChart.ghChart.ghMoveDirection.Extreme_Front) = True Then
            'Reset the Visible array of Data Layers for reference later in the sample
            For I = 0 To UBound(m_DataLayerVisible)
                m_DataLayerVisible(I) = False
                For J = 0 To GhChart1.NumberOfSlices - 1
                    If GhChart1.DataLayer(I).DataSlice(J).Visible = True Then
                        m_DataLayerVisible(I) = True
                        Exit For
                    End If
                Next
            Next
            ' Call Private Sub to reset the Checked status of the Data Layer Labels
            ResetEmployeeListBox()
            'Move was successful
        Else
            ' MoveLayer returned False, so m_DataLayerVisible and the list box are left as they
            ' were.
            MsgBox("Move Failed!")
        End If
    End Sub

    ''' <summary>
    ''' Swaps the highest visible layer with the nearest visible layer below it. Both indexes start
    ''' at -1, so a search that found nothing can be told apart from one that matched. With five
    ''' layers where layers 1 and 3 show slices, CurIndex becomes 3, the downward search from 2
    ''' finds 1, and MoveLayer(3, 1) is called.
    ''' </summary>
    Private Sub mnuTMoveBackward_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuTMoveBackward.Click
        Dim I, J As Integer
        Dim CurIndex As Integer = -1
        Dim TgtIndex As Integer = -1
        'Find the visible Data Layer with the highest Data Layer Index
        For I = GhChart1.NumberOfDataLayers - 1 To 0 Step -1
            For J = 0 To GhChart1.NumberOfSlices - 1
                If GhChart1.DataLayer(I).DataSlice(J).Visible = True Then
                    CurIndex = I
                    Exit For
                End If
            Next
            ' Leaving the layer loop at the first match keeps CurIndex at the highest visible
            ' layer instead of letting lower layers overwrite it.
            If CurIndex > -1 Then Exit For
        Next
        'Now that we found the Data Layer that will be moved, lets look for which
        'Data Layer to switch places with.
        If CurIndex > 0 Then
            'Generally speaking, next DataLayer with the lowest index that has a visible slice
            'is the Data Layer to switch places with.
            For I = CurIndex - 1 To 0 Step -1
                ' This is reached only when CurIndex is above 0. At 0 there is no layer below, and
                ' at -1 no slice is visible, so the handler ends with no move and no message.
                ' Layers between CurIndex and the target that show no slice are skipped over.
                For J = 0 To GhChart1.NumberOfSlices - 1
                    If GhChart1.DataLayer(I).DataSlice(J).Visible = True Then
                        TgtIndex = I
                        Exit For
                    End If
                Next
                ' The search stops at the first visible layer below CurIndex. If none exists,
                ' TgtIndex stays -1 and is passed to MoveLayer as is, and MoveLayer's return value
                ' then decides between the refresh and the failure message.
                If TgtIndex > -1 Then Exit For
            Next
            'MoveLayer will return false if you attempt to move the first Layer Back.
            'Check for yourself to see if this statement is True.
            If GhChart1.MoveLayer(CurIndex, TgtIndex) = True Then
                'Reset the Visible array of Data Layers for reference later in the sample
                For I = 0 To UBound(m_DataLayerVisible)
                    ' Same rebuild as in mnuTMoveBack_Click. It runs after the move, so each flag
                    ' describes the layer now at index I.
                    m_DataLayerVisible(I) = False
                    For J = 0 To GhChart1.NumberOfSlices - 1
                        If GhChart1.DataLayer(I).DataSlice(J).Visible = True Then
                            m_DataLayerVisible(I) = True
                            Exit For
                        End If
                    Next
                Next
                ' Call Private Sub to reset the Checked status of the Data Layer Labels
                ResetEmployeeListBox()
                'Move was successful
            Else
                ' A failed move leaves m_DataLayerVisible and the list box untouched.
                MsgBox("Move Failed!")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Mirror of mnuTMoveBackward_Click: swaps the lowest visible layer with the nearest visible
    ''' layer above it. With five layers where layers 1 and 3 show slices, CurIndex is 1, the upward
    ''' search finds 3, and MoveLayer(1, 3) is called.
    ''' </summary>
    Private Sub mnuTMoveForward_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuTMoveForward.Click
        Dim I, J As Integer
        Dim CurIndex As Integer = -1
        Dim TgtIndex As Integer = -1
        'Locate the visible Data Layer with the lowest index
        For I = 0 To GhChart1.NumberOfDataLayers - 1
            For J = 0 To GhChart1.NumberOfSlices - 1
                If GhChart1.DataLayer(I).DataSlice(J).Visible = True Then
                    CurIndex = I
                    Exit For
                End If
            Next
            ' Leaving at the first match fixes CurIndex at the lowest visible layer.
            If CurIndex > -1 Then Exit For
        Next
        ' Skips the move when the lowest visible layer already has the last index, since no layer
        ' lies above it. With five layers, that is CurIndex 4.
        If CurIndex < GhChart1.NumberOfDataLayers - 1 Then
            'Locate a Data Layer to switch the current Layer's position with
            For I = CurIndex + 1 To GhChart1.NumberOfDataLayers - 1
                For J = 0 To GhChart1.NumberOfSlices - 1
                    If GhChart1.DataLayer(I).DataSlice(J).Visible = True Then
                        TgtIndex = I
                        Exit For
                    End If
                Next
                ' If no higher layer shows a slice, TgtIndex stays -1, and MoveLayer's return
                ' value decides the outcome.
                If TgtIndex > -1 Then Exit For
            Next
            'MoveLayer will return false if you attempt to move the first Layer Back.
            'Check for yourself to see if this statement is True.
            If GhChart1.MoveLayer(CurIndex, TgtIndex) = True Then
                'Reset the Visible array of Data Layers for reference later in the sample
                For I = 0 To UBound(m_DataLayerVisible)
                    ' Flags are recomputed from the chart after the move rather than adjusted, so
                    ' they follow the new layer order.
                    m_DataLayerVisible(I) = False
                    For J = 0 To GhChart1.NumberOfSlices - 1
                        If GhChart1.DataLayer(I).DataSlice(J).Visible = True Then
                            m_DataLayerVisible(I) = True
                            Exit For
                        End If
                    Next
                Next
                ' Call Private Sub to reset the Checked status of the Data Layer Labels
                ResetEmployeeListBox()
                'Move was successful
            Else
                ' Nothing is refreshed when the move is rejected.
                MsgBox("Move Failed!")
            End If
        End If
    End Sub

    ''' <summary>
    ''' The descending scan does not leave the layer loop, so CurIndex ends as the lowest layer
    ''' index with a visible slice. With layers 1 and 3 showing slices it is 1, and that layer goes
    ''' to Extreme_Back. If nothing is visible, CurIndex stays 0.
    ''' </summary>
    Private Sub mnuTMoveFront_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuTMoveFront.Click
        Dim I, J As Integer
        Dim CurIndex As Integer
        'Locate a visible Data Layer
        For I = GhChart1.NumberOfDataLayers - 1 To 0 Step -1
            For J = 0 To GhChart1.NumberOfSlices - 1
                If GhChart1.DataLayer(I).DataSlice(J).Visible = True Then
                    CurIndex = I
                    Exit For
                End If
            Next
        Next
        'Attempt to move the selected layer to the extreme back of the z-order
        If GhChart1.MoveLayer(CurIndex, CristalChart.ghChart.ghMoveDirection.Extreme_Back) = True Then
            'Reset the Visible array of Data Layers for reference later in the sample
            For I = 0 To UBound(m_DataLayerVisible)
                ' Same post-move rebuild as the other three move handlers.
                m_DataLayerVisible(I) = False
                For J = 0 To GhChart1.NumberOfSlices - 1
                    If GhChart1.DataLayer(I).DataSlice(J).Visible = True Then
                        m_DataLayerVisible(I) = True
                        Exit For
                    End If
                Next
            Next
            ' Call Private Sub to reset the Checked status of the Data Layer Labels
            ResetEmployeeListBox()
            'Move was successful
        Else
            ' The move was rejected, so the stored flags and the list box keep their previous
            ' state.
            MsgBox("Move Failed!")
        End If
    End Sub

#End Region

#Region " Utility Functions "

    ''' <summary>
    ''' The menu check mark and timUtil.Enabled are always flipped together, so the check mark shows
    ''' whether the timer is running.
    ''' </summary>
    Private Sub mnuURotateLight_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuURotateLight.Click
        If mnuURotateLight.Checked = True Then
            timUtil.Enabled = False
            mnuURotateLight.Checked = False
        Else
            timUtil.Enabled = True
            mnuURotateLight.Checked = True
        End If
    End Sub
#End Region

#Region " Help Functions "

    Private Sub mnuHWeb_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuHWeb.Click
        ' Process.Start given a web address hands it to the shell, which opens it in the default
        ' browser.
        System.Diagnostics.Process.Start("http://www.chartvendor.example")
    End Sub

    Private Sub mnuHContents_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuHContents.Click
        ' The help file is looked for in a Help folder beside the executable, found through
        ' Application.StartupPath, so it must be installed there. The shell opens it with the
        ' program registered for its file type.
        System.Diagnostics.Process.Start(Application.StartupPath & "\Help\ghChart.chm")
    End Sub

    Private Sub mnuHFDDownload_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuHFDDownload.Click
        ' Opened through the shell in the same way as the other web menu items.
        System.Diagnostics.Process.Start("http://www.macromedia.com")
    End Sub

    Private Sub mnuHFDOverview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuHFDOverview.Click
        ' Starts a program from the same Help folder that holds the help file.
        System.Diagnostics.Process.Start(Application.StartupPath & "\Help\ghChart_Overview.exe")
    End Sub

    Private Sub mnuHPurchase_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuHPurchase.Click
        ' Same shell launch as mnuHWeb_Click, with a different page.
        System.Diagnostics.Process.Start("http://www.chartvendor.example/products.asp")
    End Sub

    Private Sub mnuHRegister_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuHRegister.Click
        ' The program path is the result of GetSystem32Path with a backslash and the file name
        ' appended.
        System.Diagnostics.Process.Start(GetSystem32Path() & "\ghChartReg.exe")
    End Sub

    Private Sub mnuHAbout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuHAbout.Click
        ' ShowDialog blocks until the About box closes. A form shown modally is not disposed when
        ' it closes, so Dispose is called here to release its window resources.
        Dim FormAbout As New frmAbout
        FormAbout.ShowDialog()
        FormAbout.Dispose()
        FormAbout = Nothing
    End Sub
#End Region

#Region " GhChart Events "
    ''' <summary>
    ''' Every chart event handler here logs only while frmE exists, and inserting at index 0 keeps
    ''' the newest entry at the top of lstEvents. For aggregate chart events, LyrIndex identifies a
    ''' slice: the log labels it that way, and the mouse-enter handler uses it to index
    ''' AggChart.Slice.
    ''' </summary>
    Private Sub GhChart1_ghAggChartDoubleClick(ByVal sender As Object, ByVal e As System.EventArgs, ByVal LyrIndex As Integer) Handles GhChart1.ghAggChartDoubleClick
        If Not IsNothing(frmE) Then
            frmE.lstEvents.Items.Insert(0, "AggChart DoubleClick: Slice " & CStr(LyrIndex))
        End If
    End Sub

    Private Sub GhChart1_ghAggChartMouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs, ByVal LyrIndex As Integer) Handles GhChart1.ghAggChartMouseDown
        If Not IsNothing(frmE) Then
            frmE.lstEvents.Items.Insert(0, "AggChart MouseDown: Slice " & CStr(LyrIndex))
        End If
    End Sub

    Private Sub GhChart1_ghAggChartMouseEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs, ByVal LyrIndex As Integer) Handles GhChart1.ghAggChartMouseEnter
        If Not IsNothing(frmE) Then
            frmE.lstEvents.Items.Insert(0, "AggChart MouseEnter: Slice " & CStr(LyrIndex))
        End If
        ' Shows the aggregate slice's share and amount. A Percent of 12.5 gives "12.50%" and a
        ' Value of 1234.5 gives "$1,234.50", because the trailing #0 forces two decimal places.
        lblPct.Text = Format(GhChart1.AggChart.Slice(LyrIndex).Percent, "###.#0") & "%"
        lblVal.Text = "$" & Format(GhChart1.AggChart.Slice(LyrIndex).Value, "###,###,###.#0")
    End Sub

    Private Sub GhChart1_ghAggChartMouseLeave(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs, ByVal LyrIndex As Integer) Handles GhChart1.ghAggChartMouseLeave
        If Not IsNothing(frmE) Then
            frmE.lstEvents.Items.Insert(0, "AggChart MouseLeave: Slice " & CStr(LyrIndex))
        End If
        ' Pairs with the enter handler. "--" means the pointer is over no aggregate slice.
        lblPct.Text = "--"
        lblVal.Text = "--"
    End Sub

    Private Sub GhChart1_ghAggChartMouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs, ByVal LyrIndex As Integer) Handles GhChart1.ghAggChartMouseUp
        If Not IsNothing(frmE) Then
            frmE.lstEvents.Items.Insert(0, "AggChart MouseUp: Slice " & CStr(LyrIndex))
        End If
    End Sub


    ''' <summary>
    ''' Data events carry both indexes, LyrIndex for the layer and SlcIndex for the slice within it,
    ''' matching DataLayer(LyrIndex).DataSlice(SlcIndex).
    ''' </summary>
    Private Sub GhChart1_ghDataDoubleClick(ByVal sender As Object, ByVal e As System.EventArgs, ByVal LyrIndex As Integer, ByVal SlcIndex As Integer) Handles GhChart1.ghDataDoubleClick
        If Not IsNothing(frmE) Then
            frmE.lstEvents.Items.Insert(0, "Data DoubleClick: Layer " & CStr(LyrIndex) & ", Slice " & CStr(SlcIndex))
        End If
    End Sub

    ''' <summary>
    ''' Layer label events receive only the layer index, with no slice.
    ''' </summary>
    Private Sub GhChart1_ghDataLayerLabelDoubleClick(ByVal sender As Object, ByVal e As System.EventArgs, ByVal LyrIndex As Integer) Handles GhChart1.ghDataLayerLabelDoubleClick
        If Not IsNothing(frmE) Then
            frmE.lstEvents.Items.Insert(0, "Data Layer Label DoubleClick: Layer " & CStr(LyrIndex))
        End If
    End Sub

    Private Sub GhChart1_ghDataLayerLabelMouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs, ByVal LyrIndex As Integer) Handles GhChart1.ghDataLayerLabelMouseDown
        If Not IsNothing(frmE) Then
            frmE.lstEvents.Items.Insert(0, "Data Layer Label MouseDown: Layer " & CStr(LyrIndex))
        End If
    End Sub

    Private Sub GhChart1_ghDataLayerLabelMouseEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs, ByVal LyrIndex As Integer) Handles GhChart1.ghDataLayerLabelMouseEnter
        If Not IsNothing(frmE) Then
            frmE.lstEvents.Items.Insert(0, "Data Layer Label MouseEnter: Layer " & CStr(LyrIndex))
        End If
    End Sub

    Private Sub GhChart1_ghDataLayerLabelMouseLeave(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs, ByVal LyrIndex As Integer) Handles GhChart1.ghDataLayerLabelMouseLeave
        If Not IsNothing(frmE) Then
            frmE.lstEvents.Items.Insert(0, "Data Layer Label MouseLeave: Layer " & CStr(LyrIndex))
        End If
    End Sub

    Private Sub GhChart1_ghDataLayerLabelMouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs, ByVal LyrIndex As Integer) Handles GhChart1.ghDataLayerLabelMouseUp
        If Not IsNothing(frmE) Then
            frmE.lstEvents.Items.Insert(0, "Data Layer Label MouseUp: Layer " & CStr(LyrIndex))
        End If
    End Sub


    ''' <summary>
    ''' Mouse down and up handlers only log. They leave lblPct and lblVal alone, so the figures set
    ''' on enter stay until leave.
    ''' </summary>
    Private Sub GhChart1_ghDataMouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs, ByVal LyrIndex As Integer, ByVal SlcIndex As Integer) Handles GhChart1.ghDataMouseDown
        If Not IsNothing(frmE) Then
            frmE.lstEvents.Items.Insert(0, "Data MouseDown: Layer " & CStr(LyrIndex) & ", Slice " & CStr(SlcIndex))
        End If
    End Sub

    Private Sub GhChart1_ghDataMouseEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs, ByVal LyrIndex As Integer, ByVal SlcIndex As Integer) Handles GhChart1.ghDataMouseEnter
        If Not IsNothing(frmE) Then
            frmE.lstEvents.Items.Insert(0, "Data MouseEnter: Layer " & CStr(LyrIndex) & ", Slice " & CStr(SlcIndex))
        End If
        ' A single data slice shows only its Value, so the percent label reads "N/A". The amount
        ' uses the same format as the other enter handlers.
        lblPct.Text = "N/A"
        lblVal.Text = "$" & Format(GhChart1.DataLayer(LyrIndex).DataSlice(SlcIndex).Value, "###,###,###.#0")
    End Sub

    Private Sub GhChart1_ghDataMouseLeave(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs, ByVal LyrIndex As Integer, ByVal SlcIndex As Integer) Handles GhChart1.ghDataMouseLeave
        If Not IsNothing(frmE) Then
            frmE.lstEvents.Items.Insert(0, "Data MouseLeave: Layer " & CStr(LyrIndex) & ", Slice " & CStr(SlcIndex))
        End If
        ' Clears both labels as the other leave handlers do, so no stale figures remain once the
        ' pointer moves off.
        lblPct.Text = "--"
        lblVal.Text = "--"
    End Sub

    Private Sub GhChart1_ghDataMouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs, ByVal LyrIndex As Integer, ByVal SlcIndex As Integer) Handles GhChart1.ghDataMouseUp
        If Not IsNothing(frmE) Then
            frmE.lstEvents.Items.Insert(0, "Data MouseUp: Layer " & CStr(LyrIndex) & ", Slice " & CStr(SlcIndex))
        End If
    End Sub


    ''' <summary>
    ''' Slice events carry only SlcIndex, with no layer.
    ''' </summary>
    Private Sub GhChart1_ghSliceDoubleClick(ByVal sender As Object, ByVal e As System.EventArgs, ByVal SlcIndex As Integer) Handles GhChart1.ghSliceDoubleClick
        If Not IsNothing(frmE) Then
            frmE.lstEvents.Items.Insert(0, "Slice DoubleClick: Slice " & CStr(SlcIndex))
        End If
    End Sub

    Private Sub GhChart1_ghSliceLabelDoubleClick(ByVal sender As Object, ByVal e As System.EventArgs, ByVal SlcIndex As Integer) Handles GhChart1.ghSliceLabelDoubleClick
        If Not IsNothing(frmE) Then
            frmE.lstEvents.Items.Insert(0, "Slice Label DoubleClick: Slice " & CStr(SlcIndex))
        End If
    End Sub

    Private Sub GhChart1_ghSliceLabelMouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs, ByVal SlcIndex As Integer) Handles GhChart1.ghSliceLabelMouseDown
        If Not IsNothing(frmE) Then
            frmE.lstEvents.Items.Insert(0, "Slice Label MouseDown: Slice " & CStr(SlcIndex))
        End If
    End Sub

    Private Sub GhChart1_ghSliceLabelMouseEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs, ByVal SlcIndex As Integer) Handles GhChart1.ghSliceLabelMouseEnter
        If Not IsNothing(frmE) Then
            frmE.lstEvents.Items.Insert(0, "Slice Label MouseEnter: Slice " & CStr(SlcIndex))
        End If
    End Sub

    Private Sub GhChart1_ghSliceLabelMouseLeave(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs, ByVal SlcIndex As Integer) Handles GhChart1.ghSliceLabelMouseLeave
        If Not IsNothing(frmE) Then
            frmE.lstEvents.Items.Insert(0, "Slice Label MouseLeave: Slice " & CStr(SlcIndex))
        End If
    End Sub

    Private Sub GhChart1_ghSliceLabelMouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs, ByVal SlcIndex As Integer) Handles GhChart1.ghSliceLabelMouseUp
        If Not IsNothing(frmE) Then
            frmE.lstEvents.Items.Insert(0, "Slice Label MouseUp: Slice " & CStr(SlcIndex))
        End If
    End Sub


    Private Sub GhChart1_ghSliceMouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs, ByVal SlcIndex As Integer) Handles GhChart1.ghSliceMouseDown
        If Not IsNothing(frmE) Then
            frmE.lstEvents.Items.Insert(0, "Slice MouseDown: Slice " & CStr(SlcIndex))
        End If
    End Sub

    Private Sub GhChart1_ghSliceMouseEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs, ByVal SlcIndex As Integer) Handles GhChart1.ghSliceMouseEnter
        If Not IsNothing(frmE) Then
            frmE.lstEvents.Items.Insert(0, "Slice MouseEnter: Slice " & CStr(SlcIndex))
        End If
    End Sub

    Private Sub GhChart1_ghSliceMouseLeave(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs, ByVal SlcIndex As Integer) Handles GhChart1.ghSliceMouseLeave
        If Not IsNothing(frmE) Then
            frmE.lstEvents.Items.Insert(0, "Slice MouseLeave: Slice " & CStr(SlcIndex))
        End If
    End Sub

    Private Sub GhChart1_ghSliceMouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs, ByVal SlcIndex As Integer) Handles GhChart1.ghSliceMouseUp
        If Not IsNothing(frmE) Then
            frmE.lstEvents.Items.Insert(0, "Slice MouseUp: Slice " & CStr(SlcIndex))
        End If
    End Sub


    ''' <summary>
    ''' Sub chart events use the same index pair as data events.
    ''' </summary>
    Private Sub GhChart1_ghSubChartDoubleClick(ByVal sender As Object, ByVal e As System.EventArgs, ByVal LyrIndex As Integer, ByVal SlcIndex As Integer) Handles GhChart1.ghSubChartDoubleClick
        If Not IsNothing(frmE) Then
            frmE.lstEvents.Items.Insert(0, "Sub Chart DoubleClick: Layer " & CStr(LyrIndex) & ", Slice " & CStr(SlcIndex))
        End If
    End Sub

    Private Sub GhChart1_ghSubChartMouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs, ByVal LyrIndex As Integer, ByVal SlcIndex As Integer) Handles GhChart1.ghSubChartMouseDown
        If Not IsNothing(frmE) Then
            frmE.lstEvents.Items.Insert(0, "Sub Chart MouseDown: Layer " & CStr(LyrIndex) & ", Slice " & CStr(SlcIndex))
        End If
    End Sub

    Private Sub GhChart1_ghSubChartMouseEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs, ByVal LyrIndex As Integer, ByVal SlcIndex As Integer) Handles GhChart1.ghSubChartMouseEnter
        If Not IsNothing(frmE) Then
            frmE.lstEvents.Items.Insert(0, "Sub Chart MouseEnter: Layer " & CStr(LyrIndex) & ", Slice " & CStr(SlcIndex))
        End If
        ' The indexes are used crosswise: SlcIndex picks the sub chart and LyrIndex the piece
        ' within it. Each sub chart therefore belongs to one slice and holds one piece per layer.
        lblPct.Text = Format(GhChart1.SubChart(SlcIndex).Slice(LyrIndex).Percent, "###.#0") & "%"
        lblVal.Text = "$" & Format(GhChart1.SubChart(SlcIndex).Slice(LyrIndex).Value, "###,###,###.#0")
    End Sub

    Private Sub GhChart1_ghSubChartMouseLeave(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs, ByVal LyrIndex As Integer, ByVal SlcIndex As Integer) Handles GhChart1.ghSubChartMouseLeave
        If Not IsNothing(frmE) Then
            frmE.lstEvents.Items.Insert(0, "Sub Chart MouseLeave: Layer " & CStr(LyrIndex) & ", Slice " & CStr(SlcIndex))
        End If
        ' Resets the labels when the pointer leaves a sub chart piece.
        lblPct.Text = "--"
        lblVal.Text = "--"
    End Sub

    Private Sub GhChart1_ghSubChartMouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs, ByVal LyrIndex As Integer, ByVal SlcIndex As Integer) Handles GhChart1.ghSubChartMouseUp
        If Not IsNothing(frmE) Then
            frmE.lstEvents.Items.Insert(0, "Sub Chart MouseUp: Layer " & CStr(LyrIndex) & ", Slice " & CStr(SlcIndex))
        End If
    End Sub


    ''' <summary>
    ''' Click handlers log in the same way as the mouse handlers, and this one also labels its index
    ''' as a slice.
    ''' </summary>
    Private Sub GhChart1_ghAggChartClick(ByVal sender As Object, ByVal e As System.EventArgs, ByVal LyrIndex As Integer) Handles GhChart1.ghAggChartClick
        If Not IsNothing(frmE) Then
            frmE.lstEvents.Items.Insert(0, "AggChart Click: Slice " & CStr(LyrIndex))
        End If
    End Sub

    Private Sub GhChart1_ghDataClick(ByVal sender As Object, ByVal e As System.EventArgs, ByVal LyrIndex As Integer, ByVal SlcIndex As Integer) Handles GhChart1.ghDataClick
        If Not IsNothing(frmE) Then
            frmE.lstEvents.Items.Insert(0, "Data Click: Layer " & CStr(LyrIndex) & ", Slice " & CStr(SlcIndex))
        End If
    End Sub

    ''' <summary>
    ''' The slice and slice label click entries put the index before "Click" rather than after a
    ''' colon.
    ''' </summary>
    Private Sub GhChart1_ghSliceClick(ByVal sender As Object, ByVal e As System.EventArgs, ByVal SlcIndex As Integer) Handles GhChart1.ghSliceClick
        If Not IsNothing(frmE) Then
            frmE.lstEvents.Items.Insert(0, "Slice " & CStr(SlcIndex) & " Click")
        End If
    End Sub

    Private Sub GhChart1_ghSliceLabelClick(ByVal sender As Object, ByVal e As System.EventArgs, ByVal SlcIndex As Integer) Handles GhChart1.ghSliceLabelClick
        If Not IsNothing(frmE) Then
            frmE.lstEvents.Items.Insert(0, "Slice Label " & CStr(SlcIndex) & " Click")
        End If
    End Sub

    Private Sub GhChart1_ghDataLayerLabelClick(ByVal sender As Object, ByVal e As System.EventArgs, ByVal LyrIndex As Integer) Handles GhChart1.ghDataLayerLabelClick
        If Not IsNothing(frmE) Then
            frmE.lstEvents.Items.Insert(0, "Data Layer Label " & CStr(LyrIndex) & " Click")
        End If
    End Sub

    Private Sub GhChart1_ghSubChartClick(ByVal sender As Object, ByVal e As System.EventArgs, ByVal LyrIndex As Integer, ByVal SlcIndex As Integer) Handles GhChart1.ghSubChartClick
        If Not IsNothing(frmE) Then
            frmE.lstEvents.Items.Insert(0, "Sub Chart Click: Layer " & CStr(LyrIndex) & ", Slice " & CStr(SlcIndex))
        End If
    End Sub


    ''' <summary>
    ''' MsgBox is modal, so this handler does not return until the box is dismissed. The same holds
    ''' for the other three load and save handlers.
    ''' </summary>
    Private Sub GhChart1_ghBeforeChartLoad() Handles GhChart1.ghBeforeChartLoad
        MsgBox("Event Fired: ghBeforeChartLoad")
    End Sub

    Private Sub GhChart1_ghBeforeChartSave() Handles GhChart1.ghBeforeChartSave
        MsgBox("Event Fired: ghBeforeChartSave")
    End Sub

    Private Sub GhChart1_ghAfterChartLoad() Handles GhChart1.ghAfterChartLoad
        MsgBox("Event Fired: ghAfterChartLoad")
    End Sub

    Private Sub GhChart1_ghAfterChartSave() Handles GhChart1.ghAfterChartSave
        MsgBox("Event Fired: ghAfterChartSave")
    End Sub

    ''' <summary>
    ''' Sets each item's height from its text. An index below 0 has no item to measure, so the
    ''' default height is kept. A text height of 15 times 1.1 gives 16.5, which CInt rounds to the
    ''' even value 16, leaving a little space around the text.
    ''' </summary>
    Private Sub cboCategory_MeasureItem(ByVal sender As Object, ByVal e As System.Windows.Forms.MeasureItemEventArgs) Handles cboCategory.MeasureItem
        If e.Index < 0 Then
            Exit Sub
        End If
        ' The item text is used to determine how much space the
        ' item will need.
        Dim txt As String = cboCategory.Items(e.Index).ToString
        ' Use MeasureString to see how much space the item needs.
        Dim item_size As SizeF = e.Graphics.MeasureString( _
            txt, cboCategory.Font)
        ' Apply the height.
        e.ItemHeight = CInt(item_size.Height * 1.1)
    End Sub

    ''' <summary>
    ''' Draws each item as a 45-pixel colour swatch followed by its text. The item index serves both
    ''' as a data layer index and as an index into CatColors, so the items must be in the same order
    ''' as the layers, and each layer needs a slice 0 to supply its gradient colours.
    ''' </summary>
    Private Sub cboCategory_DrawItem(ByVal sender As Object, ByVal e As System.Windows.Forms.DrawItemEventArgs) Handles cboCategory.DrawItem
        Try
            ' Index -1 is raised for the edit portion with no item selected, which has no layer or
            ' category to take colours from.
            If e.Index < 0 Then Exit Sub
            Dim CustomBrushArea As System.Drawing.Rectangle
            Dim CustomBrush As System.Drawing.Drawing2D.LinearGradientBrush
            Dim GradBoxBrush As System.Drawing.SolidBrush
            Dim BoxBrush As System.Drawing.SolidBrush
            Dim FontBrush As System.Drawing.SolidBrush
            Dim LnGradStart, LnGradEnd As PointF

            'The following section of code builds a small gradient rectangle to
            'the left of the text so that the user can identify what gradient
            'style has been applied to the Layers Slices, and what color the
            'Data Layer is.
            'The LnGradStart and LnGradEnd variables determine the vector.
            With e
                ' Both points share the same x and run from the item's top to its bottom, so the
                ' gradient runs vertically through the swatch. The x offset of 22 falls inside the
                ' 45-pixel swatch.
                LnGradStart = New PointF(.Bounds.Left + 22, .Bounds.Top)
                LnGradEnd = New PointF(.Bounds.Left + 22, .Bounds.Bottom)

                ' The layer's start and end colours from slice 0 are rebuilt at alpha 128, half
                ' transparent, so the gradient mixes with the back colour beneath it.
                CustomBrush = New System.Drawing.Drawing2D.LinearGradientBrush _
                        (LnGradStart, LnGradEnd, _
                        Color.FromArgb(128, GhChart1.DataLayer(.Index).DataSlice(0).Gradient.StartColor.R, _
                                                GhChart1.DataLayer(.Index).DataSlice(0).Gradient.StartColor.G, _
                                                GhChart1.DataLayer(.Index).DataSlice(0).Gradient.StartColor.B), _
                        Color.FromArgb(128, GhChart1.DataLayer(.Index).DataSlice(0).Gradient.EndColor.R, _
                                                GhChart1.DataLayer(.Index).DataSlice(0).Gradient.EndColor.G, _
                                                GhChart1.DataLayer(.Index).DataSlice(0).Gradient.EndColor.B))

                ' The category colour is also half transparent and is painted last, so the swatch
                ' shows the gradient tinted by the category.
                GradBoxBrush = New SolidBrush(Color.FromArgb(128, CatColors(.Index).R, CatColors(.Index).G, CatColors(.Index).B))
                BoxBrush = New SolidBrush(cboCategory.BackColor)
                FontBrush = New SolidBrush(Color.Black)

                ' The swatch is 45 pixels wide and as tall as the item. The text starts at Left +
                ' 50, leaving a 5-pixel gap.
                CustomBrushArea = New Rectangle(.Bounds.Left, .Bounds.Top, 45, .Bounds.Height)
                ' DrawBackground paints the normal or selection background for the whole item
                ' first. The swatch area is then covered in order by the combo box's back colour,
                ' the gradient and the category colour, each layer blending over the one before
                ' it.
                .DrawBackground()
                .Graphics.FillRectangle(BoxBrush, CustomBrushArea)
                .Graphics.FillRectangle(CustomBrush, CustomBrushArea)
                .Graphics.FillRectangle(GradBoxBrush, CustomBrushArea)
                ' The text is always drawn in black, including on a selected item's highlight.
                .Graphics.DrawString(CStr(cboCategory.Items(.Index)), _
                               cboCategory.Font, _
                               FontBrush, _
                               .Bounds.Left + 50, _
                               .Bounds.Top)
                ' A new set of brushes is created on every DrawItem call, so each is disposed once
                ' the item is drawn.
                BoxBrush.Dispose()
                GradBoxBrush.Dispose()
                FontBrush.Dispose()
                CustomBrush.Dispose()
            End With
        Catch ex As Exception
            ' Any exception while drawing, such as an item index with no matching layer or
            ' CatColors entry, is shown in a message box instead of leaving the handler.
            MsgBox(ex.ToString)
        End Try
    End Sub

#End Region

End Class
