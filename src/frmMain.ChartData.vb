' Fills a chart and a sales grid from a data set and keeps the two in step: each chart data layer
' stands for one employee, at the same index as in the employee list box, and each slice stands
' for one product of the chosen category. LoadChartData adds each sales row's amount into its
' employee's layer and product slice. It also records where each employee's rows start and how
' many there are, and builds one translucent brush and font per layer. The grid's EmployeeColumn
' cells ask EmployeeOfRow which employee owns a row and paint it with that layer's brush. Because
' the brushes are built at load time, a later change of layer colour shows in the grid only after
' the next load.
Partial Public Class frmMain

    Inherits System.Windows.Forms.Form

#Region " Chart Data and Layer Functions "

    Private Sub SetDataLayerColors()
        Dim LayerColors() As Color = {Color.Red, Color.RoyalBlue, Color.LimeGreen, Color.Orange, Color.MediumOrchid, _
            Color.Teal, Color.Goldenrod, Color.HotPink, Color.SaddleBrown}
        Dim i As Integer
        For i = 0 To GhChart1.NumberOfDataLayers - 1
            ' Layers past the ninth reuse the colours from the start; for example, layer 9 gets
            ' Red again, since 9 Mod 9 = 0.
            GhChart1.DataLayer(i).DataSlice(0).Color = LayerColors(i Mod LayerColors.Length)
        Next
        ' Spreads each layer's new slice 0 colour to its other slices, so a layer shows as one
        ' colour.
        ResetDataLayerColors()
    End Sub

    Private Sub ResetDataLayerColors()
        Dim i, k As Integer
        ' Slice 0 keeps its data when the number of slices changes, and so its colour.
        For i = 0 To GhChart1.NumberOfDataLayers - 1
            For k = 1 To GhChart1.NumberOfSlices - 1
                GhChart1.DataLayer(i).DataSlice(k).Color = GhChart1.DataLayer(i).DataSlice(0).Color
            Next
        Next
    End Sub

    ''' <summary>
    ''' Applies InitChart's slice and data slice settings to the slices that exist now, keeping the
    ''' slice label texts.
    ''' </summary>
    Private Sub ResetChartProperties()
        Dim i, k As Integer
        With GhChart1
            For i = 0 To .NumberOfSlices - 1
                With .Slice(i)
                    .Label.Visible = True
                    .Label.Font = New Font("Arial", 5, FontStyle.Regular)
                    .BackColor = Color.Blue
                    .BackOpacity = 40
                End With
            Next
            For i = 0 To .NumberOfDataLayers - 1
                For k = 0 To .NumberOfSlices - 1
                    With .DataLayer(i).DataSlice(k)
                        .Gradient.StartColor = Color.Gray
                        .Gradient.StartOpacity = 50
                        .Gradient.EndColor = Color.White
                        .Gradient.EndOpacity = 50
                        .Border.Visible = True
                        .Border.Color = Color.Gray
                        .Border.Opacity = 128
                        .Border.Width = 1
                    End With
                Next
            Next
        End With
    End Sub

    ''' <summary>
    ''' Makes the chosen category's products the slices and each layer's data that employee's sales
    ''' of each product, and shows the sales rows in the grid.
    ''' </summary>
    Private Sub LoadChartData(ByVal ds As DataSet)
        Dim i, k, r As Integer
        ' The selected category's product names become the slice labels and also the lookup table
        ' for each row's product below.
        sProductName = Category(cboCategory.SelectedIndex).Products
        GhChart1.NumberOfSlices = sProductName.Length
        For k = 0 To GhChart1.NumberOfSlices - 1
            GhChart1.Slice(k).Label.Text = sProductName(k)
        Next
        For i = 0 To GhChart1.NumberOfDataLayers - 1
            For k = 0 To GhChart1.NumberOfSlices - 1
                GhChart1.DataLayer(i).DataSlice(k).Value = 0
                ' Visibility comes from m_DataLayerVisible, the same flags that
                ' ResetEmployeeListBox copies into the list selection.
                GhChart1.DataLayer(i).DataSlice(k).Visible = m_DataLayerVisible(i)
            Next
            ' The counts are cleared first so the loop below can mark an employee's first row when
            ' it meets it.
            emprows(i).RowCount = 0
        Next
        ' With no sales table, the slices stay zeroed, and the grid binding and row brushes are
        ' left as they were.
        If Not ds.Tables.Contains("Northwind Sales") Then Exit Sub

        Dim Rows As DataRowCollection = ds.Tables("Northwind Sales").Rows
        For r = 0 To Rows.Count - 1
            ' The list box order matches the layer order, so the employee's position is the layer
            ' index.
            i = lstEmployee.Items.IndexOf(Rows(r)("Name"))
            k = Array.IndexOf(sProductName, Rows(r)("Product"))
            ' Sale Amount is text formatted as "$1,234.50".
            GhChart1.DataLayer(i).DataSlice(k).Value += CDbl(Replace(Rows(r)("Sale Amount"), "$", ""))
            ' Only the first row and a count are kept, so an employee's rows are taken to be
            ' consecutive; for example, rows 4, 5 and 6 give FirstRow 4 and RowCount 3.
            If emprows(i).RowCount = 0 Then emprows(i).FirstRow = r
            emprows(i).RowCount += 1
        Next
        ' The row colours are taken now, as each layer's rows are, so a later layer move keeps both.
        If Not currentRowBackBrush Is Nothing Then
            ' The old brushes are disposed before the arrays are resized and refilled.
            For i = 0 To UBound(currentRowBackBrush)
                currentRowBackBrush(i).Dispose()
            Next
        End If
        ReDim currentRowBackBrush(GhChart1.NumberOfDataLayers - 1)
        ReDim currentRowFont(GhChart1.NumberOfDataLayers - 1)
        For i = 0 To GhChart1.NumberOfDataLayers - 1
            ' An alpha of 64 out of 255 gives a pale tint of the layer's colour over the grid's
            ' own row background.
            currentRowBackBrush(i) = New SolidBrush(Color.FromArgb(64, GhChart1.DataLayer(i).DataSlice(0).Color))
            currentRowFont(i) = dg.Font
        Next
        ' Binding comes last, so the grid's first paint finds emprows and the brushes already
        ' filled.
        dg.SetDataBinding(ds, "Northwind Sales")
    End Sub

    Private Sub ClearChartData()
        Dim i, k As Integer
        For i = 0 To GhChart1.NumberOfDataLayers - 1
            For k = 0 To GhChart1.NumberOfSlices - 1
                GhChart1.DataLayer(i).DataSlice(k).Value = 0
                ' The slices are hidden as well as zeroed, unlike in LoadChartData, which takes
                ' visibility from m_DataLayerVisible.
                GhChart1.DataLayer(i).DataSlice(k).Visible = False
            Next
        Next
    End Sub

    Private Sub CreateCustomDataGrid()
        Dim TableStyle As New DataGridTableStyle
        Dim ColumnNames() As String = {"Name", "Category", "Product", "Sale Amount"}
        Dim ColumnWidths() As Integer = {110, 100, 180, 80}
        Dim i As Integer
        TableStyle.MappingName = "Northwind Sales"
        ' The row colours follow the rows' order as loaded, so the grid is not sorted.
        TableStyle.AllowSorting = False
        For i = 0 To UBound(ColumnNames)
            ' Each column gets the form so that its Paint can reach the row brushes and fonts.
            TableStyle.GridColumnStyles.Add(New EmployeeColumn(Me, ColumnNames(i), ColumnWidths(i)))
        Next
        dg.TableStyles.Add(TableStyle)
    End Sub

    ''' <summary>The employee (list and layer index) whose rows hold grid row Row, or -1.</summary>
    Private Function EmployeeOfRow(ByVal Row As Integer) As Integer
        Dim i As Integer
        ' Rows are painted in order, so the employee of the row painted last is tried first.
        For i = CurrentEmployeeRow To CurrentEmployeeRow + UBound(emprows)
            With emprows(i Mod emprows.Length)
                If .RowCount > 0 AndAlso Row >= .FirstRow AndAlso Row < .FirstRow + .RowCount Then
                    CurrentEmployeeRow = i Mod emprows.Length
                    Return CurrentEmployeeRow
                End If
            End With
        Next
        Return -1
    End Function

    ''' <summary>A grid column that paints each row in the colour of its employee's data layer.</summary>
    Private Class EmployeeColumn
        Inherits DataGridTextBoxColumn

        Private ReadOnly Owner As frmMain

        Public Sub New(ByVal Owner As frmMain, ByVal Name As String, ByVal ColumnWidth As Integer)
            Me.Owner = Owner
            MappingName = Name
            HeaderText = Name
            Width = ColumnWidth
        End Sub

        Protected Overloads Overrides Sub Paint(ByVal g As Graphics, ByVal bounds As Rectangle, ByVal source As CurrencyManager, ByVal rowNum As Integer, _
                                                 ByVal backBrush As Brush, ByVal foreBrush As Brush, ByVal alignToRight As Boolean)
            Dim RowFont As Font = DataGridTableStyle.DataGrid.Font
            Dim Employee As Integer = Owner.EmployeeOfRow(rowNum)
            ' The default background is painted first so the translucent employee brush tints it
            ' rather than replacing it.
            g.FillRectangle(backBrush, bounds)
            ' Rows outside every employee's range keep the default background and the grid's font.
            If Employee >= 0 Then
                g.FillRectangle(Owner.currentRowBackBrush(Employee), bounds)
                RowFont = Owner.currentRowFont(Employee)
            End If
            g.DrawString(CStr(GetColumnValueAtRow(source, rowNum)), RowFont, foreBrush, bounds)
        End Sub
    End Class

    Private Sub ResetEmployeeListBox()
        Dim i As Integer
        For i = 0 To lstEmployee.Items.Count - 1
            ' Item i is renamed to layer i's label, which keeps list index and layer index the
            ' same.
            lstEmployee.Items(i) = GhChart1.DataLayer(i).Label.Text
            lstEmployee.SetSelected(i, m_DataLayerVisible(i))
        Next
        lstEmployee.Invalidate()
    End Sub

    Private Sub SubChartVisibleClickHandler(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim i As Integer
        For i = 0 To GhChart1.NumberOfSlices - 1
            ' Item 0 shows every sub-chart, item 1 hides every one, and item i + 3 toggles
            ' sub-chart i alone.
            If sender Is m_SliceMenuItem(0) Then
                GhChart1.SubChart(i).Visible = True
            ElseIf sender Is m_SliceMenuItem(1) Then
                GhChart1.SubChart(i).Visible = False
            ElseIf sender Is m_SliceMenuItem(i + 3) Then
                GhChart1.SubChart(i).Visible = Not GhChart1.SubChart(i).Visible
            End If
            ' After any click, each slice's check mark is set again from its sub-chart, so
            ' show-all and hide-all update every item.
            m_SliceMenuItem(i + 3).Checked = GhChart1.SubChart(i).Visible
        Next
    End Sub

#End Region

End Class
