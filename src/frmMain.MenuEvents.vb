' Handles the main form's menu commands for the chart control GhChart1: saving and loading a chart
' file, closing the program, and choosing how the chart's base, scale, scale text, grid lines,
' slice and layer highlights and sub-chart depths look. Most handlers write one fixed value to a
' GhChart1 property and then set the Checked flag of every item in the same menu group by hand, so
' each group acts like a set of radio buttons. Toggle handlers take the current state from the
' chart rather than from the menu. Color and font handlers fill a shared dialog from the chart
' before writing its value back. Loading rebuilds the employee list's text and selection, the
' m_DataLayerVisible flags and the category combo from the loaded layers, and only then calls
' FilterDataSet and ResetEmployeeListBox.
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form


#Region " Private Methods "


    ''' <summary>
    ''' Returns the Windows system directory. It passes a buffer of 145 null characters to
    ''' GetSystemDirectory and keeps the text before the first null. Any nonzero result counts as
    ''' success. On a zero result a message box is shown and the function returns Nothing, because
    ''' the function name is never assigned on that path. Any exception is rethrown to the caller
    ''' unchanged.
    ''' </summary>
    Private Function GetSystem32Path() As String

        Try

            Dim lResult As Integer
            Dim lIndex As Integer
            Dim sBuffer As String
            ' The bounds 0 to 144 give 145 elements, which matches the buffer size of 145 passed
            ' to the API call below.
            Dim sChar(144) As String

            For lIndex = 0 To UBound(sChar)
                sChar(lIndex) = vbNullChar
            Next lIndex

            ' Joining the 145 null strings with no separator gives a 145-character string of
            ' nulls, which the API call fills in place.
            sBuffer = Join(sChar, "")

            ' GetSystemDirectory returns the number of characters it wrote, not counting the
            ' terminating null, or zero when it fails; the If below only tests whether that number
            ' is zero.
            lResult = GetSystemDirectory(sBuffer, 145)

            If lResult Then
                ' The path ends at the first null the API left in the buffer. For example, if the
                ' directory name is 19 characters long, the first null sits at position 20, InStr
                ' returns 20 and Mid$ takes characters 1 to 19.
                GetSystem32Path = Mid$(sBuffer, 1, InStr(sBuffer, Chr(0)) - 1)
            Else
                ' On failure only a message is shown, so the caller receives Nothing and has to
                ' handle that case itself.
                MsgBox("Failed to resolve System32 path.")
            End If

        Catch ex As Exception
            ' Throw with no argument rethrows the same exception object and keeps its original
            ' stack trace.
            Throw
        End Try

    End Function
#End Region

#Region " Form Level Menu Control Events "

    ''' <summary>
    ''' Saves the chart to a file chosen in saveDlg and shows the wait cursor only while
    ''' GhChart1.SaveChart runs.
    ''' </summary>
    Private Sub mnuFSave_Click(ByVal sender As Object, 
                               ByVal e As System.EventArgs) Handles mnuFSave.Click
        ' The selected category is stored in GhChart1.Tag before the dialog opens, so Tag changes
        ' even when the user cancels. mnuFLoad_Click reads Tag back right after LoadChart and uses
        ' it to set cboCategory.
        GhChart1.Tag = Me.cboCategory.SelectedItem
        ' A cancelled dialog or an empty file name ends the handler before the cursor or the chart
        ' is touched. The dialog keeps the last file name, so only its result tells a cancel.
        If saveDlg.ShowDialog() <> DialogResult.OK Then Exit Sub
        If Len(saveDlg.FileName) = 0 Then Exit Sub

        ' The wait cursor is set only after both exit checks have passed, so a cancelled save
        ' never changes the cursor.
        Me.Cursor = Cursors.WaitCursor
        GhChart1.SaveChart(saveDlg.FileName)
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Loads a chart file chosen in openDlg and then brings the form in line with it. Item text,
    ''' list selection, the m_DataLayerVisible flags and the category combo are all rebuilt from the
    ''' loaded chart before the data is filtered again.
    ''' </summary>
    Private Sub mnuFLoad_Click(ByVal sender As Object, 
                               ByVal e As System.EventArgs) Handles mnuFLoad.Click
        ' The result and empty-name checks come before ClearChartData, so a cancel or leaving
        ' without a name keeps the current chart and selection as they are.
        If openDlg.ShowDialog() <> DialogResult.OK Then Exit Sub
        If Len(openDlg.FileName) = 0 Then Exit Sub

        Me.Cursor = Cursors.WaitCursor
        ' ClearChartData runs before LoadChart, and ClearSelected empties the list selection.
        ' Together they ensure that only layers the loop below finds visible end up selected.
        ClearChartData()
        Me.lstEmployee.ClearSelected()
        GhChart1.LoadChart(openDlg.FileName)
        Dim lEmployee As Integer
        Dim lSlice As Integer
        ' Item n of lstEmployee is paired with chart layer n. The chart must therefore have at
        ' least as many data layers as the list has items, or DataLayer(lEmployee) is asked for an
        ' index the chart may not have.
        For lEmployee = 0 To Me.lstEmployee.Items.Count - 1
            ' The item takes the loaded layer's name first, so the filters below query the
            ' employee of that layer, whatever order the file was saved in.
            Me.lstEmployee.Items(lEmployee) = GhChart1.DataLayer(lEmployee).Label.Text
            ' Each layer's flag starts as False and turns True at its first visible slice. A layer
            ' with no visible slice keeps False, and its list item stays unselected. For example,
            ' if layer 2 has slices 0 and 1 hidden and slice 2 visible, the inner loop reaches
            ' slice 2, sets m_DataLayerVisible(2) to True and selects item 2.
            m_DataLayerVisible(lEmployee) = False
            For lSlice = 0 To GhChart1.NumberOfSlices - 1
                If GhChart1.DataLayer(lEmployee).DataSlice(lSlice).Visible Then
                    m_DataLayerVisible(lEmployee) = True
                    Me.lstEmployee.SetSelected(lEmployee, True)
                    ' Exit For leaves only the slice loop. One visible slice is enough to decide a
                    ' layer, so the remaining slices of that layer are not checked and the outer
                    ' loop moves on to the next employee.
                    Exit For
                End If
            Next lSlice
        Next lEmployee

        ' The category comes from the Tag that the save handler set before saving. It is restored
        ' before FilterDataSet and ResetEmployeeListBox run, so both are called only after the
        ' category, item names, selection and flags reflect the loaded file.
        Me.cboCategory.SelectedItem = Me.GhChart1.Tag
        FilterDataSet()
        ResetEmployeeListBox()
        ' The cursor goes back to the default only after the filter and list reset have finished,
        ' so the wait cursor covers the whole rebuild.
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Closes the form and then ends the program with End. End stops execution at once, so the
    ''' program ends here even if a FormClosing handler cancels the close.
    ''' </summary>
    Private Sub mnuFExit_Click(ByVal sender As Object, 
                               ByVal e As System.EventArgs) Handles mnuFExit.Click
        Me.Close()
        End
    End Sub

    ''' <summary>
    ''' Switches the chart between two widths, 528 and 344. Slice labels become Arial 7 point on the
    ''' wide chart and Arial 5 point on the narrow one, and the menu check marks the wide state.
    ''' </summary>
    Private Sub mnuVFullScreen_Click(ByVal sender As Object, 
                                     ByVal e As System.EventArgs) Handles mnuVFullScreen.Click
        Dim lSlice As Integer
        ' Only a width of exactly 528 counts as the wide state. Any other width, for example 400,
        ' goes to the else branch and becomes 528 with 7-point labels and the item checked.
        If GhChart1.Width = 528 Then
            GhChart1.Width = 344

            For lSlice = 0 To GhChart1.NumberOfSlices - 1
                ' A new Font is built for each slice on every switch, so the slices do not share
                ' one Font object.
                GhChart1.Slice(lSlice).Label.Font = New Font("Arial", 5, FontStyle.Regular)
            Next
            mnuVFullScreen.Checked = False
        Else
            GhChart1.Width = 528

            For lSlice = 0 To GhChart1.NumberOfSlices - 1
                GhChart1.Slice(lSlice).Label.Font = New Font("Arial", 7, FontStyle.Regular)
            Next
            mnuVFullScreen.Checked = True
        End If

    End Sub

    ''' <summary>
    ''' Toggles the base's visibility using the chart's own Visible flag as the state. Because of
    ''' that, each click also resets the menu check to match the chart, even if the two had drifted
    ''' apart.
    ''' </summary>
    Private Sub mnuVBaseVisible_Click(ByVal sender As Object, 
                                      ByVal e As System.EventArgs) Handles mnuVBaseVisible.Click
        If GhChart1.Base.Visible Then
            mnuVBaseVisible.Checked = False
            GhChart1.Base.Visible = False
        Else
            mnuVBaseVisible.Checked = True
            GhChart1.Base.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Fills the shared colorDlg with the current base color, then writes back whatever
    ''' colorDlg.Color holds when the dialog closes. The dialog's result is not checked.
    ''' </summary>
    Private Sub mnuVBaseColor_Click(ByVal sender As Object, 
                                    ByVal e As System.EventArgs) Handles mnuVBaseColor.Click
        Me.colorDlg.Color = GhChart1.Base.Color
        colorDlg.ShowDialog()
        GhChart1.Base.Color = colorDlg.Color
    End Sub

    ''' <summary>
    ''' The three base opacity handlers form one group. Each writes its fixed value, 0, 128 or 255,
    ''' to Base.Opacity, checks its own item and clears the other two, so a new level would need its
    ''' own handler and an extra line in each of these.
    ''' </summary>
    Private Sub mnuVBaseOpacity0_Click(ByVal sender As Object, 
                                       ByVal e As System.EventArgs) Handles mnuVBaseOpacity0.Click
        GhChart1.Base.Opacity = 0
        mnuVBaseOpacity0.Checked = True
        mnuVBaseOpacity128.Checked = False
        mnuVBaseOpacity255.Checked = False
    End Sub

    Private Sub mnuVBaseOpacity128_Click(ByVal sender As Object, 
                                         ByVal e As System.EventArgs) Handles mnuVBaseOpacity128.Click
        GhChart1.Base.Opacity = 128
        mnuVBaseOpacity0.Checked = False
        mnuVBaseOpacity128.Checked = True
        mnuVBaseOpacity255.Checked = False
    End Sub

    Private Sub mnuVBaseOpacity255_Click(ByVal sender As Object, 
                                         ByVal e As System.EventArgs) Handles mnuVBaseOpacity255.Click
        GhChart1.Base.Opacity = 255
        mnuVBaseOpacity0.Checked = False
        mnuVBaseOpacity128.Checked = False
        mnuVBaseOpacity255.Checked = True
    End Sub

    ''' <summary>
    ''' Each of the six rim-height handlers sets Base.Rim.Height to the value in its name (10, 20,
    ''' 30, 40, 50 or 100), checks its own item and clears the other five. Adding a height means
    ''' touching all six.
    ''' </summary>
    Private Sub mnuVBaseRimHeight10_Click(ByVal sender As Object, 
                                          ByVal e As System.EventArgs) Handles mnuVBaseRimHeight10.Click
        GhChart1.Base.Rim.Height = 10
        mnuVBaseRimHeight10.Checked = True
        mnuVBaseRimHeight20.Checked = False
        mnuVBaseRimHeight30.Checked = False
        mnuVBaseRimHeight40.Checked = False
        mnuVBaseRimHeight50.Checked = False
        mnuVBaseRimHeight100.Checked = False
    End Sub

    ''' <summary>
    ''' Writes 20 to Base.Rim.Height; only mnuVBaseRimHeight20 stays checked afterwards.
    ''' </summary>
    Private Sub mnuVBaseRimHeight20_Click(ByVal sender As Object, 
                                          ByVal e As System.EventArgs) Handles mnuVBaseRimHeight20.Click
        GhChart1.Base.Rim.Height = 20
        mnuVBaseRimHeight10.Checked = False
        mnuVBaseRimHeight20.Checked = True
        mnuVBaseRimHeight30.Checked = False
        mnuVBaseRimHeight40.Checked = False
        mnuVBaseRimHeight50.Checked = False
        mnuVBaseRimHeight100.Checked = False
    End Sub

    ''' <summary>
    ''' Writes 30 to Base.Rim.Height and leaves mnuVBaseRimHeight30 as the only checked rim item.
    ''' </summary>
    Private Sub mnuVBaseRimHeight30_Click(ByVal sender As Object, 
                                          ByVal e As System.EventArgs) Handles mnuVBaseRimHeight30.Click
        GhChart1.Base.Rim.Height = 30
        mnuVBaseRimHeight10.Checked = False
        mnuVBaseRimHeight20.Checked = False
        mnuVBaseRimHeight30.Checked = True
        mnuVBaseRimHeight40.Checked = False
        mnuVBaseRimHeight50.Checked = False
        mnuVBaseRimHeight100.Checked = False
    End Sub

    ''' <summary>
    ''' Writes 40 to Base.Rim.Height and leaves mnuVBaseRimHeight40 as the only checked rim item.
    ''' </summary>
    Private Sub mnuVBaseRimHeight40_Click(ByVal sender As Object, 
                                          ByVal e As System.EventArgs) Handles mnuVBaseRimHeight40.Click
        GhChart1.Base.Rim.Height = 40
        mnuVBaseRimHeight10.Checked = False
        mnuVBaseRimHeight20.Checked = False
        mnuVBaseRimHeight30.Checked = False
        mnuVBaseRimHeight40.Checked = True
        mnuVBaseRimHeight50.Checked = False
        mnuVBaseRimHeight100.Checked = False
    End Sub

    ''' <summary>
    ''' Writes 50 to Base.Rim.Height and leaves mnuVBaseRimHeight50 as the only checked rim item.
    ''' </summary>
    Private Sub mnuVBaseRimHeight50_Click(ByVal sender As Object, 
                                          ByVal e As System.EventArgs) Handles mnuVBaseRimHeight50.Click
        GhChart1.Base.Rim.Height = 50
        mnuVBaseRimHeight10.Checked = False
        mnuVBaseRimHeight20.Checked = False
        mnuVBaseRimHeight30.Checked = False
        mnuVBaseRimHeight40.Checked = False
        mnuVBaseRimHeight50.Checked = True
        mnuVBaseRimHeight100.Checked = False
    End Sub

    ''' <summary>
    ''' Writes 100, the largest rim height offered, and leaves mnuVBaseRimHeight100 as the only
    ''' checked rim item.
    ''' </summary>
    Private Sub mnuVBaseRimHeight100_Click(ByVal sender As Object, 
                                           ByVal e As System.EventArgs) Handles mnuVBaseRimHeight100.Click
        GhChart1.Base.Rim.Height = 100
        mnuVBaseRimHeight10.Checked = False
        mnuVBaseRimHeight20.Checked = False
        mnuVBaseRimHeight30.Checked = False
        mnuVBaseRimHeight40.Checked = False
        mnuVBaseRimHeight50.Checked = False
        mnuVBaseRimHeight100.Checked = True
    End Sub

    ''' <summary>
    ''' Toggles the scale's visibility from the chart's ChartScale.Visible flag, so the menu check
    ''' is set to match whatever the chart held before the click.
    ''' </summary>
    Private Sub mnuVScaleVisible_Click(ByVal sender As Object, 
                                       ByVal e As System.EventArgs) Handles mnuVScaleVisible.Click
        If GhChart1.ChartScale.Visible Then
            GhChart1.ChartScale.Visible = False
            mnuVScaleVisible.Checked = False
        Else
            GhChart1.ChartScale.Visible = True
            mnuVScaleVisible.Checked = True
        End If
    End Sub

    ''' <summary>
    ''' ChartScale.Value takes one of five fixed values: 100, 200, 500, 750 or 1000. Each of the
    ''' five handlers checks its own item and clears the other four, keeping exactly one checked.
    ''' </summary>
    Private Sub mnuVChartScaleValue100_Click(ByVal sender As Object, 
                                             ByVal e As System.EventArgs) Handles mnuVChartScaleValue100.Click
        GhChart1.ChartScale.Value = 100
        mnuVChartScaleValue100.Checked = True
        mnuVChartScaleValue200.Checked = False
        mnuVChartScaleValue500.Checked = False
        mnuVChartScaleValue750.Checked = False
        mnuVChartScaleValue1000.Checked = False
    End Sub

    ''' <summary>
    ''' Sets the scale value to 200 and clears the check on the other four value items.
    ''' </summary>
    Private Sub mnuVChartScaleValue200_Click(ByVal sender As Object, 
                                             ByVal e As System.EventArgs) Handles mnuVChartScaleValue200.Click
        GhChart1.ChartScale.Value = 200
        mnuVChartScaleValue100.Checked = False
        mnuVChartScaleValue200.Checked = True
        mnuVChartScaleValue500.Checked = False
        mnuVChartScaleValue750.Checked = False
        mnuVChartScaleValue1000.Checked = False
    End Sub

    ''' <summary>
    ''' Sets the scale value to 500 and clears the check on the other four value items.
    ''' </summary>
    Private Sub mnuVChartScaleValue500_Click(ByVal sender As Object, 
                                             ByVal e As System.EventArgs) Handles mnuVChartScaleValue500.Click
        GhChart1.ChartScale.Value = 500
        mnuVChartScaleValue100.Checked = False
        mnuVChartScaleValue200.Checked = False
        mnuVChartScaleValue500.Checked = True
        mnuVChartScaleValue750.Checked = False
        mnuVChartScaleValue1000.Checked = False
    End Sub

    ''' <summary>
    ''' Sets the scale value to 750 and clears the check on the other four value items.
    ''' </summary>
    Private Sub mnuVChartScaleValue750_Click(ByVal sender As Object, 
                                             ByVal e As System.EventArgs) Handles mnuVChartScaleValue750.Click
        GhChart1.ChartScale.Value = 750
        mnuVChartScaleValue100.Checked = False
        mnuVChartScaleValue200.Checked = False
        mnuVChartScaleValue500.Checked = False
        mnuVChartScaleValue750.Checked = True
        mnuVChartScaleValue1000.Checked = False
    End Sub

    ''' <summary>
    ''' Sets the scale value to 1000 and clears the check on the other four value items.
    ''' </summary>
    Private Sub mnuVChartScaleValue1000_Click(ByVal sender As Object, 
                                              ByVal e As System.EventArgs) Handles mnuVChartScaleValue1000.Click
        GhChart1.ChartScale.Value = 1000
        mnuVChartScaleValue100.Checked = False
        mnuVChartScaleValue200.Checked = False
        mnuVChartScaleValue500.Checked = False
        mnuVChartScaleValue750.Checked = False
        mnuVChartScaleValue1000.Checked = True
    End Sub

    ''' <summary>
    ''' The scale mode is one of two enum values, ghScalePercent or ghScaleValue. These two handlers
    ''' each check one item and clear the other.
    ''' </summary>
    Private Sub mnuVScaleModePct_Click(ByVal sender As Object, 
                                       ByVal e As System.EventArgs) Handles mnuVScaleModePct.Click
        GhChart1.ChartScale.Mode = CristalChart.ChartScale.ghScaleModes.ghScalePercent
        mnuVScaleModePct.Checked = True
        mnuVScaleModeVal.Checked = False
    End Sub

    Private Sub mnuVScaleModeVal_Click(ByVal sender As Object, 
                                       ByVal e As System.EventArgs) Handles mnuVScaleModeVal.Click
        GhChart1.ChartScale.Mode = CristalChart.ChartScale.ghScaleModes.ghScaleValue
        mnuVScaleModePct.Checked = False
        mnuVScaleModeVal.Checked = True
    End Sub

    ''' <summary>
    ''' Toggles ChartScale.OnTop from its current chart value and sets the menu check to the new
    ''' value.
    ''' </summary>
    Private Sub mnuVScaleOnTop_Click(ByVal sender As Object, 
                                     ByVal e As System.EventArgs) Handles mnuVScaleOnTop.Click
        If GhChart1.ChartScale.OnTop Then
            GhChart1.ChartScale.OnTop = False
            mnuVScaleOnTop.Checked = False
        Else
            GhChart1.ChartScale.OnTop = True
            mnuVScaleOnTop.Checked = True
        End If
    End Sub

    ''' <summary>
    ''' Fills colorDlg with the scale's current color and writes colorDlg.Color back after the
    ''' dialog closes, without looking at the dialog's result.
    ''' </summary>
    Private Sub mnuVScaleColor_Click(ByVal sender As Object, 
                                     ByVal e As System.EventArgs) Handles mnuVScaleColor.Click
        Me.colorDlg.Color = GhChart1.ChartScale.Color
        colorDlg.ShowDialog()
        GhChart1.ChartScale.Color = colorDlg.Color
    End Sub

    ''' <summary>
    ''' The three scale-width handlers set ChartScale.Width to 1, 2 or 3 and keep one of their three
    ''' items checked.
    ''' </summary>
    Private Sub mnuVScaleWidth1_Click(ByVal sender As Object, 
                                      ByVal e As System.EventArgs) Handles mnuVScaleWidth1.Click
        GhChart1.ChartScale.Width = 1
        mnuVScaleWidth1.Checked = True
        mnuVScaleWidth2.Checked = False
        mnuVScaleWidth3.Checked = False
    End Sub

    Private Sub mnuVScaleWidth2_Click(ByVal sender As Object, 
                                      ByVal e As System.EventArgs) Handles mnuVScaleWidth2.Click
        GhChart1.ChartScale.Width = 2
        mnuVScaleWidth1.Checked = False
        mnuVScaleWidth2.Checked = True
        mnuVScaleWidth3.Checked = False
    End Sub

    Private Sub mnuVScaleWidth3_Click(ByVal sender As Object, 
                                      ByVal e As System.EventArgs) Handles mnuVScaleWidth3.Click
        GhChart1.ChartScale.Width = 3
        mnuVScaleWidth1.Checked = False
        mnuVScaleWidth2.Checked = False
        mnuVScaleWidth3.Checked = True
    End Sub

    ''' <summary>
    ''' The three dash-style handlers choose solid, dot or dash from the chart's ghDashStyles enum
    ''' and keep one of the three items checked.
    ''' </summary>
    Private Sub mnuVScaleStyleSolid_Click(ByVal sender As Object, 
                                          ByVal e As System.EventArgs) Handles mnuVScaleStyleSolid.Click
        GhChart1.ChartScale.DashStyle = CristalChart.LineAttributes.ghDashStyles.ghDashStyleSolid
        mnuVScaleStyleSolid.Checked = True
        mnuVScaleStyleDot.Checked = False
        mnuVScaleStyleDash.Checked = False
    End Sub

    Private Sub mnuVScaleStyleDot_Click(ByVal sender As Object, 
                                        ByVal e As System.EventArgs) Handles mnuVScaleStyleDot.Click
        GhChart1.ChartScale.DashStyle = CristalChart.LineAttributes.ghDashStyles.ghDashStyleDot
        mnuVScaleStyleSolid.Checked = False
        mnuVScaleStyleDot.Checked = True
        mnuVScaleStyleDash.Checked = False
    End Sub

    Private Sub mnuVScaleStyleDash_Click(ByVal sender As Object, 
                                         ByVal e As System.EventArgs) Handles mnuVScaleStyleDash.Click
        GhChart1.ChartScale.DashStyle = CristalChart.LineAttributes.ghDashStyles.ghDashStyleDash
        mnuVScaleStyleSolid.Checked = False
        mnuVScaleStyleDot.Checked = False
        mnuVScaleStyleDash.Checked = True
    End Sub

    ''' <summary>
    ''' The scale opacity handlers use the same three levels as the base, 0, 128 and 255, and keep
    ''' one item checked.
    ''' </summary>
    Private Sub mnuVScaleOpacity0_Click(ByVal sender As Object, 
                                        ByVal e As System.EventArgs) Handles mnuVScaleOpacity0.Click
        GhChart1.ChartScale.Opacity = 0
        mnuVScaleOpacity0.Checked = True
        mnuVScaleOpacity128.Checked = False
        mnuVScaleOpacity255.Checked = False
    End Sub

    Private Sub mnuVScaleOpacity128_Click(ByVal sender As Object, 
                                          ByVal e As System.EventArgs) Handles mnuVScaleOpacity128.Click
        GhChart1.ChartScale.Opacity = 128
        mnuVScaleOpacity0.Checked = False
        mnuVScaleOpacity128.Checked = True
        mnuVScaleOpacity255.Checked = False
    End Sub

    Private Sub mnuVScaleOpacity255_Click(ByVal sender As Object, 
                                          ByVal e As System.EventArgs) Handles mnuVScaleOpacity255.Click
        GhChart1.ChartScale.Opacity = 255
        mnuVScaleOpacity0.Checked = False
        mnuVScaleOpacity128.Checked = False
        mnuVScaleOpacity255.Checked = True
    End Sub

    ''' <summary>
    ''' Toggles the visibility of the scale text from its current chart value. The check is set
    ''' before the property here, which has no effect on the outcome because both follow the same
    ''' test.
    ''' </summary>
    Private Sub mnuVScaleTextVisible_Click(ByVal sender As Object, 
                                           ByVal e As System.EventArgs) Handles mnuVScaleTextVisible.Click
        If GhChart1.ChartScale.Text.Visible Then
            mnuVScaleTextVisible.Checked = False
            GhChart1.ChartScale.Text.Visible = False
        Else
            mnuVScaleTextVisible.Checked = True
            GhChart1.ChartScale.Text.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Toggles whether the scale text is drawn on top, using the chart's Text.OnTop value as the
    ''' state.
    ''' </summary>
    Private Sub mnuVScaleTextOnTop_Click(ByVal sender As Object, 
                                         ByVal e As System.EventArgs) Handles mnuVScaleTextOnTop.Click
        If GhChart1.ChartScale.Text.OnTop Then
            mnuVScaleTextOnTop.Checked = False
            GhChart1.ChartScale.Text.OnTop = False
        Else
            mnuVScaleTextOnTop.Checked = True
            GhChart1.ChartScale.Text.OnTop = True
        End If
    End Sub

    ''' <summary>
    ''' Fills colorDlg with the scale text's current color and writes back colorDlg.Color after the
    ''' dialog closes, whatever the result.
    ''' </summary>
    Private Sub mnuVScaleTextColor_Click(ByVal sender As Object, 
                                         ByVal e As System.EventArgs) Handles mnuVScaleTextColor.Click
        Me.colorDlg.Color = GhChart1.ChartScale.Text.Color
        colorDlg.ShowDialog()
        GhChart1.ChartScale.Text.Color = colorDlg.Color
    End Sub

    ''' <summary>
    ''' The scale text opacity handlers set Text.Opacity to 0, 128 or 255 and keep one of their
    ''' three items checked.
    ''' </summary>
    Private Sub mnuVScaleTextOpacity0_Click(ByVal sender As Object, 
                                            ByVal e As System.EventArgs) Handles mnuVScaleTextOpacity0.Click
        GhChart1.ChartScale.Text.Opacity = 0
        mnuVScaleTextOpacity0.Checked = True
        mnuVScaleTextOpacity128.Checked = False
        mnuVScaleTextOpacity255.Checked = False
    End Sub

    Private Sub mnuVScaleTextOpacity128_Click(ByVal sender As Object, 
                                              ByVal e As System.EventArgs) Handles mnuVScaleTextOpacity128.Click
        GhChart1.ChartScale.Text.Opacity = 128
        mnuVScaleTextOpacity0.Checked = False
        mnuVScaleTextOpacity128.Checked = True
        mnuVScaleTextOpacity255.Checked = False
    End Sub

    Private Sub mnuVScaleTextOpacity255_Click(ByVal sender As Object, 
                                              ByVal e As System.EventArgs) Handles mnuVScaleTextOpacity255.Click
        GhChart1.ChartScale.Text.Opacity = 255
        mnuVScaleTextOpacity0.Checked = False
        mnuVScaleTextOpacity128.Checked = False
        mnuVScaleTextOpacity255.Checked = True
    End Sub

    ''' <summary>
    ''' Fills fontDlg with the scale text's current font. The dialog's result is not checked, so
    ''' fontDlg.Font is written back in either case.
    ''' </summary>
    Private Sub mnuVScaleTextFont_Click(ByVal sender As Object, 
                                        ByVal e As System.EventArgs) Handles mnuVScaleTextFont.Click
        Me.fontDlg.Font = GhChart1.ChartScale.Text.Font
        fontDlg.ShowDialog()
        GhChart1.ChartScale.Text.Font = fontDlg.Font
    End Sub

    ''' <summary>
    ''' Toggles the visibility of the chart lines, taking the current state from ChartLines.Visible
    ''' rather than from the menu check.
    ''' </summary>
    Private Sub mnuVLinesVisible_Click(ByVal sender As Object, 
                                       ByVal e As System.EventArgs) Handles mnuVLinesVisible.Click
        If GhChart1.ChartLines.Visible Then
            mnuVLinesVisible.Checked = False
            GhChart1.ChartLines.Visible = False
        Else
            mnuVLinesVisible.Checked = True
            GhChart1.ChartLines.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Toggles ChartLines.OnTop from the chart's current value and sets the menu check to match.
    ''' </summary>
    Private Sub mnuVLinesOnTop_Click(ByVal sender As Object, 
                                     ByVal e As System.EventArgs) Handles mnuVLinesOnTop.Click
        If GhChart1.ChartLines.OnTop Then
            mnuVLinesOnTop.Checked = False
            GhChart1.ChartLines.OnTop = False
        Else
            mnuVLinesOnTop.Checked = True
            GhChart1.ChartLines.OnTop = True
        End If
    End Sub

    ''' <summary>
    ''' Fills colorDlg with the line color and writes colorDlg.Color back after the dialog closes,
    ''' without checking its result.
    ''' </summary>
    Private Sub mnuVLinesColor_Click(ByVal sender As Object, 
                                     ByVal e As System.EventArgs) Handles mnuVLinesColor.Click
        Me.colorDlg.Color = GhChart1.ChartLines.Color
        colorDlg.ShowDialog()
        GhChart1.ChartLines.Color = colorDlg.Color
    End Sub

    ''' <summary>
    ''' The three line-width handlers set ChartLines.Width to 1, 2 or 3 and keep one of their items
    ''' checked.
    ''' </summary>
    Private Sub mnuVLinesWidth1_Click(ByVal sender As Object, 
                                      ByVal e As System.EventArgs) Handles mnuVLinesWidth1.Click
        GhChart1.ChartLines.Width = 1
        mnuVLinesWidth1.Checked = True
        mnuVLinesWidth2.Checked = False
        mnuVLinesWidth3.Checked = False
    End Sub

    Private Sub mnuVLinesWidth2_Click(ByVal sender As Object, 
                                      ByVal e As System.EventArgs) Handles mnuVLinesWidth2.Click
        GhChart1.ChartLines.Width = 2
        mnuVLinesWidth1.Checked = False
        mnuVLinesWidth2.Checked = True
        mnuVLinesWidth3.Checked = False
    End Sub

    Private Sub mnuVLinesWidth3_Click(ByVal sender As Object, 
                                      ByVal e As System.EventArgs) Handles mnuVLinesWidth3.Click
        GhChart1.ChartLines.Width = 3
        mnuVLinesWidth1.Checked = False
        mnuVLinesWidth2.Checked = False
        mnuVLinesWidth3.Checked = True
    End Sub

    ''' <summary>
    ''' The line dash-style handlers use the same three ghDashStyles values as the scale, each
    ''' checking its own item and clearing the other two.
    ''' </summary>
    Private Sub mnuVLinesStyleSolid_Click(ByVal sender As Object, 
                                          ByVal e As System.EventArgs) Handles mnuVLinesStyleSolid.Click
        GhChart1.ChartLines.DashStyle = CristalChart.LineAttributes.ghDashStyles.ghDashStyleSolid
        mnuVLinesStyleSolid.Checked = True
        mnuVLinesStyleDot.Checked = False
        mnuVLinesStyleDash.Checked = False
    End Sub

    Private Sub mnuVLinesStyleDot_Click(ByVal sender As Object, 
                                        ByVal e As System.EventArgs) Handles mnuVLinesStyleDot.Click
        GhChart1.ChartLines.DashStyle = CristalChart.LineAttributes.ghDashStyles.ghDashStyleDot
        mnuVLinesStyleSolid.Checked = False
        mnuVLinesStyleDot.Checked = True
        mnuVLinesStyleDash.Checked = False
    End Sub

    Private Sub mnuVLinesStyleDash_Click(ByVal sender As Object, 
                                         ByVal e As System.EventArgs) Handles mnuVLinesStyleDash.Click
        GhChart1.ChartLines.DashStyle = CristalChart.LineAttributes.ghDashStyles.ghDashStyleDash
        mnuVLinesStyleSolid.Checked = False
        mnuVLinesStyleDot.Checked = False
        mnuVLinesStyleDash.Checked = True
    End Sub

    ''' <summary>
    ''' The line opacity handlers set ChartLines.Opacity to 0, 128 or 255 and keep one item checked.
    ''' </summary>
    Private Sub mnuVLinesOpacity0_Click(ByVal sender As Object, 
                                        ByVal e As System.EventArgs) Handles mnuVLinesOpacity0.Click
        GhChart1.ChartLines.Opacity = 0
        mnuVLinesOpacity0.Checked = True
        mnuVLinesOpacity128.Checked = False
        mnuVLinesOpacity255.Checked = False
    End Sub

    Private Sub mnuVLinesOpacity128_Click(ByVal sender As Object, 
                                          ByVal e As System.EventArgs) Handles mnuVLinesOpacity128.Click
        GhChart1.ChartLines.Opacity = 128
        mnuVLinesOpacity0.Checked = False
        mnuVLinesOpacity128.Checked = True
        mnuVLinesOpacity255.Checked = False
    End Sub

    Private Sub mnuVLinesOpacity255_Click(ByVal sender As Object, 
                                          ByVal e As System.EventArgs) Handles mnuVLinesOpacity255.Click
        GhChart1.ChartLines.Opacity = 255
        mnuVLinesOpacity0.Checked = False
        mnuVLinesOpacity128.Checked = False
        mnuVLinesOpacity255.Checked = True
    End Sub

    ''' <summary>
    ''' Fills colorDlg with the slice highlight color and writes it back from the dialog, whatever
    ''' the dialog returned.
    ''' </summary>
    Private Sub mnuVSlicesHighlightColor_Click(ByVal sender As Object, 
                                               ByVal e As System.EventArgs) Handles mnuVSlicesHighlightColor.Click
        Me.colorDlg.Color = GhChart1.Slices.Highlight.Color
        colorDlg.ShowDialog()
        GhChart1.Slices.Highlight.Color = colorDlg.Color
    End Sub

    ''' <summary>
    ''' The slice-highlight width handlers set Slices.Highlight.Width to 1, 2 or 3 and keep one of
    ''' their three items checked.
    ''' </summary>
    Private Sub mnuVSlicesHighlightWidth1_Click(ByVal sender As Object, 
                                                ByVal e As System.EventArgs) Handles mnuVSlicesHighlightWidth1.Click
        GhChart1.Slices.Highlight.Width = 1
        mnuVSlicesHighlightWidth1.Checked = True
        mnuVSlicesHighlightWidth2.Checked = False
        mnuVSlicesHighlightWidth3.Checked = False
    End Sub

    Private Sub mnuVSlicesHighlightWidth2_Click(ByVal sender As Object, 
                                                ByVal e As System.EventArgs) Handles mnuVSlicesHighlightWidth2.Click
        GhChart1.Slices.Highlight.Width = 2
        mnuVSlicesHighlightWidth1.Checked = False
        mnuVSlicesHighlightWidth2.Checked = True
        mnuVSlicesHighlightWidth3.Checked = False
    End Sub

    Private Sub mnuVSlicesHighlightWidth3_Click(ByVal sender As Object, 
                                                ByVal e As System.EventArgs) Handles mnuVSlicesHighlightWidth3.Click
        GhChart1.Slices.Highlight.Width = 3
        mnuVSlicesHighlightWidth1.Checked = False
        mnuVSlicesHighlightWidth2.Checked = False
        mnuVSlicesHighlightWidth3.Checked = True
    End Sub

    ''' <summary>
    ''' The slice-highlight style handlers choose solid, dot or dash and keep one of their three
    ''' items checked.
    ''' </summary>
    Private Sub mnuVSlicesHighlightStyleSolid_Click(ByVal sender As Object, 
                                                    ByVal e As System.EventArgs) Handles mnuVSlicesHighlightStyleSolid.Click
        GhChart1.Slices.Highlight.DashStyle = CristalChart.LineAttributes.ghDashStyles.ghDashStyleSolid
        mnuVSlicesHighlightStyleSolid.Checked = True
        mnuVSlicesHighlightStyleDot.Checked = False
        mnuVSlicesHighlightStyleDash.Checked = False
    End Sub

    Private Sub mnuVSlicesHighlightStyleDot_Click(ByVal sender As Object, 
                                                  ByVal e As System.EventArgs) Handles mnuVSlicesHighlightStyleDot.Click
        GhChart1.Slices.Highlight.DashStyle = CristalChart.LineAttributes.ghDashStyles.ghDashStyleDot
        mnuVSlicesHighlightStyleSolid.Checked = False
        mnuVSlicesHighlightStyleDot.Checked = True
        mnuVSlicesHighlightStyleDash.Checked = False
    End Sub

    Private Sub mnuVSlicesHighlightStyleDash_Click(ByVal sender As Object, 
                                                   ByVal e As System.EventArgs) Handles mnuVSlicesHighlightStyleDash.Click
        GhChart1.Slices.Highlight.DashStyle = CristalChart.LineAttributes.ghDashStyles.ghDashStyleDash
        mnuVSlicesHighlightStyleSolid.Checked = False
        mnuVSlicesHighlightStyleDot.Checked = False
        mnuVSlicesHighlightStyleDash.Checked = True
    End Sub

    ''' <summary>
    ''' The slice-highlight opacity handlers set 0, 128 or 255 on Slices.Highlight.Opacity and keep
    ''' one of their three items checked.
    ''' </summary>
    Private Sub mnuVSlicesHighlightOpacity0_Click(ByVal sender As Object, 
                                                  ByVal e As System.EventArgs) Handles mnuVSlicesHighlightOpacity0.Click
        GhChart1.Slices.Highlight.Opacity = 0
        mnuVSlicesHighlightOpacity0.Checked = True
        mnuVSlicesHighlightOpacity128.Checked = False
        mnuVSlicesHighlightOpacity255.Checked = False
    End Sub

    Private Sub mnuVSlicesHighlightOpacity128_Click(ByVal sender As Object, 
                                                    ByVal e As System.EventArgs) Handles mnuVSlicesHighlightOpacity128.Click
        GhChart1.Slices.Highlight.Opacity = 128
        mnuVSlicesHighlightOpacity0.Checked = False
        mnuVSlicesHighlightOpacity128.Checked = True
        mnuVSlicesHighlightOpacity255.Checked = False
    End Sub

    Private Sub mnuVSlicesHighlightOpacity255_Click(ByVal sender As Object, 
                                                    ByVal e As System.EventArgs) Handles mnuVSlicesHighlightOpacity255.Click
        GhChart1.Slices.Highlight.Opacity = 255
        mnuVSlicesHighlightOpacity0.Checked = False
        mnuVSlicesHighlightOpacity128.Checked = False
        mnuVSlicesHighlightOpacity255.Checked = True
    End Sub

    ''' <summary>
    ''' Fills colorDlg with the data-layer highlight color and writes colorDlg.Color back after the
    ''' dialog closes, without checking its result.
    ''' </summary>
    Private Sub mnuVLayersHighlightColor_Click(ByVal sender As Object, 
                                               ByVal e As System.EventArgs) Handles mnuVLayersHighlightColor.Click
        Me.colorDlg.Color = GhChart1.DataLayers.Highlight.Color
        colorDlg.ShowDialog()
        GhChart1.DataLayers.Highlight.Color = colorDlg.Color
    End Sub

    ''' <summary>
    ''' The layer-highlight width handlers set DataLayers.Highlight.Width to 1, 2 or 3 and keep one
    ''' item checked.
    ''' </summary>
    Private Sub mnuVLayersHighlightWidth1_Click(ByVal sender As Object, 
                                                ByVal e As System.EventArgs) Handles mnuVLayersHighlightWidth1.Click
        GhChart1.DataLayers.Highlight.Width = 1
        mnuVLayersHighlightWidth1.Checked = True
        mnuVLayersHighlightWidth2.Checked = False
        mnuVLayersHighlightWidth3.Checked = False
    End Sub

    Private Sub mnuVLayersHighlightWidth2_Click(ByVal sender As Object, 
                                                ByVal e As System.EventArgs) Handles mnuVLayersHighlightWidth2.Click
        GhChart1.DataLayers.Highlight.Width = 2
        mnuVLayersHighlightWidth1.Checked = False
        mnuVLayersHighlightWidth2.Checked = True
        mnuVLayersHighlightWidth3.Checked = False
    End Sub

    Private Sub mnuVLayersHighlightWidth3_Click(ByVal sender As Object, 
                                                ByVal e As System.EventArgs) Handles mnuVLayersHighlightWidth3.Click
        GhChart1.DataLayers.Highlight.Width = 3
        mnuVLayersHighlightWidth1.Checked = False
        mnuVLayersHighlightWidth2.Checked = False
        mnuVLayersHighlightWidth3.Checked = True
    End Sub

    ''' <summary>
    ''' The layer-highlight style handlers write one ghDashStyles value to
    ''' DataLayers.Highlight.DashStyle and keep one of their three items checked.
    ''' </summary>
    Private Sub mnuVLayersHighlightStyleSolid_Click(ByVal sender As Object, 
                                                    ByVal e As System.EventArgs) Handles mnuVLayersHighlightStyleSolid.Click
        GhChart1.DataLayers.Highlight.DashStyle = CristalChart.LineAttributes.ghDashStyles.ghDashStyleSolid
        mnuVLayersHighlightStyleSolid.Checked = True
        mnuVLayersHighlightStyleDot.Checked = False
        mnuVLayersHighlightStyleDash.Checked = False
    End Sub

    Private Sub mnuVLayersHighlightStyleDot_Click(ByVal sender As Object, 
                                                  ByVal e As System.EventArgs) Handles mnuVLayersHighlightStyleDot.Click
        GhChart1.DataLayers.Highlight.DashStyle = CristalChart.LineAttributes.ghDashStyles.ghDashStyleDot
        mnuVLayersHighlightStyleSolid.Checked = False
        mnuVLayersHighlightStyleDot.Checked = True
        mnuVLayersHighlightStyleDash.Checked = False
    End Sub

    Private Sub mnuVLayersHighlightStyleDash_Click(ByVal sender As Object, 
                                                   ByVal e As System.EventArgs) Handles mnuVLayersHighlightStyleDash.Click
        GhChart1.DataLayers.Highlight.DashStyle = CristalChart.LineAttributes.ghDashStyles.ghDashStyleDash
        mnuVLayersHighlightStyleSolid.Checked = False
        mnuVLayersHighlightStyleDot.Checked = False
        mnuVLayersHighlightStyleDash.Checked = True
    End Sub

    ''' <summary>
    ''' The layer-highlight opacity handlers set 0, 128 or 255 on DataLayers.Highlight.Opacity and
    ''' keep one item checked.
    ''' </summary>
    Private Sub mnuVLayersHighlightOpacity0_Click(ByVal sender As Object, 
                                                  ByVal e As System.EventArgs) Handles mnuVLayersHighlightOpacity0.Click
        GhChart1.DataLayers.Highlight.Opacity = 0
        mnuVLayersHighlightOpacity0.Checked = True
        mnuVLayersHighlightOpacity128.Checked = False
        mnuVLayersHighlightOpacity255.Checked = False
    End Sub

    Private Sub mnuVLayersHighlightOpacity128_Click(ByVal sender As Object, 
                                                    ByVal e As System.EventArgs) Handles mnuVLayersHighlightOpacity128.Click
        GhChart1.DataLayers.Highlight.Opacity = 128
        mnuVLayersHighlightOpacity0.Checked = False
        mnuVLayersHighlightOpacity128.Checked = True
        mnuVLayersHighlightOpacity255.Checked = False
    End Sub

    Private Sub mnuVLayersHighlightOpacity255_Click(ByVal sender As Object, 
                                                    ByVal e As System.EventArgs) Handles mnuVLayersHighlightOpacity255.Click
        GhChart1.DataLayers.Highlight.Opacity = 255
        mnuVLayersHighlightOpacity0.Checked = False
        mnuVLayersHighlightOpacity128.Checked = False
        mnuVLayersHighlightOpacity255.Checked = True
    End Sub

    ''' <summary>
    ''' HighlightStyle takes one of two ghLayerHighlightStyles values, all data or visible data.
    ''' These two handlers check one item and clear the other.
    ''' </summary>
    Private Sub mnuVLayersHighlightStylesAllData_Click(ByVal sender As Object, 
                                                       ByVal e As System.EventArgs) Handles mnuVLayersHighlightStylesAllData.Click
        GhChart1.DataLayers.HighlightStyle = CristalChart.DataLayers.ghLayerHighlightStyles.ghLayerHighlightAllData
        mnuVLayersHighlightStylesAllData.Checked = True
        mnuVLayersHighlightStylesVisibleData.Checked = False
    End Sub

    Private Sub mnuVLayersHighlightStylesVisibleData_Click(ByVal sender As Object, 
                                                           ByVal e As System.EventArgs) Handles mnuVLayersHighlightStylesVisibleData.Click
        GhChart1.DataLayers.HighlightStyle = CristalChart.DataLayers.ghLayerHighlightStyles.ghLayerHighlightVisibleData
        mnuVLayersHighlightStylesAllData.Checked = False
        mnuVLayersHighlightStylesVisibleData.Checked = True
    End Sub

    ''' <summary>
    ''' The raised-depth handlers set SubCharts.RaisedDepth to 0, 5 or 10 and keep one of their
    ''' three items checked.
    ''' </summary>
    Private Sub mnuVSubChartRaisedDepth0_Click(ByVal sender As Object, 
                                               ByVal e As System.EventArgs) Handles mnuVSubChartRaisedDepth0.Click
        GhChart1.SubCharts.RaisedDepth = 0
        mnuVSubChartRaisedDepth0.Checked = True
        mnuVSubChartRaisedDepth5.Checked = False
        mnuVSubChartRaisedDepth10.Checked = False
    End Sub

    Private Sub mnuVSubChartRaisedDepth5_Click(ByVal sender As Object, 
                                               ByVal e As System.EventArgs) Handles mnuVSubChartRaisedDepth5.Click
        GhChart1.SubCharts.RaisedDepth = 5
        mnuVSubChartRaisedDepth0.Checked = False
        mnuVSubChartRaisedDepth5.Checked = True
        mnuVSubChartRaisedDepth10.Checked = False
    End Sub

    Private Sub mnuVSubChartRaisedDepth10_Click(ByVal sender As Object, 
                                                ByVal e As System.EventArgs) Handles mnuVSubChartRaisedDepth10.Click
        GhChart1.SubCharts.RaisedDepth = 10
        mnuVSubChartRaisedDepth0.Checked = False
        mnuVSubChartRaisedDepth5.Checked = False
        mnuVSubChartRaisedDepth10.Checked = True
    End Sub

    ''' <summary>
    ''' The depressed-depth handlers set SubCharts.DepressedDepth and also clear
    ''' mnuVSubChartDepressedDepth10. Whichever depth is picked here, that item ends up unchecked.
    ''' </summary>
    Private Sub mnuVSubChartDepressedDepth0_Click(ByVal sender As Object, 
                                                  ByVal e As System.EventArgs) Handles mnuVSubChartDepressedDepth0.Click
        GhChart1.SubCharts.DepressedDepth = 0
        mnuVSubChartDepressedDepth0.Checked = True
        mnuVSubChartDepressedDepth5.Checked = False
        mnuVSubChartDepressedDepth10.Checked = False
    End Sub

    ''' <summary>
    ''' Sets a depressed depth of 5 and checks only mnuVSubChartDepressedDepth5 among the three
    ''' depressed-depth items.
    ''' </summary>
    Private Sub mnuVSubChartDepressedDepth5_Click(ByVal sender As Object, 
                                                  ByVal e As System.EventArgs) Handles mnuVSubChartDepressedDepth5.Click
        GhChart1.SubCharts.DepressedDepth = 5
        mnuVSubChartDepressedDepth0.Checked = False
        mnuVSubChartDepressedDepth5.Checked = True
        mnuVSubChartDepressedDepth10.Checked = False
    End Sub

#End Region

End Class
