Imports ghChart_Sample

''' <summary>Jobs 1 to 3: the start, the employee list and the category box; FilterDataSet's cases.</summary>
Public Class DataTests

    <Fact>
    Public Sub SubMainOpensTheWindowWithTheFirstCategoryAndEmployeeCharted()
        ' Main is called directly, so a timer tick looks at its window from inside the running
        ' program, and the asserts after Main use what the handler copied out.
        Dim seen As frmMain = Nothing
        Dim categories, employees As New List(Of String)
        Dim rows As Integer
        Using t As New Timer With {.Interval = 200}
            AddHandler t.Tick, Sub()
                                   ' Stopped first, so the handler runs once even if reading the
                                   ' form takes longer than the interval.
                                   t.Stop()
                                   seen = Application.OpenForms.OfType(Of frmMain)().Last()
                                   For Each c As Object In seen.cboCategory.Items
                                       categories.Add(CStr(c))
                                   Next
                                   For Each e As Object In seen.lstEmployee.Items
                                       employees.Add(CStr(e))
                                   Next
                                   rows = CType(seen.dg.DataSource, DataSet).Tables("Northwind Sales").Rows.Count
                                   seen.Close()
                               End Sub
            t.Start()
            frmMain.Main()
        End Using
        Assert.Equal({"Beverages", "Condiments", "Confections", "Dairy Products", "Grains/Cereals", "Meat/Poultry", "Produce", "Seafood"}, categories)
        Assert.Equal(9, employees.Count)
        Assert.Equal("Steven Buchanan", employees(0))
        ' At the start only the first category and the first employee are selected, so layer 0
        ' shows and layer 1 stays hidden.
        Assert.Equal(0, seen.cboCategory.SelectedIndex)
        Assert.Equal({0}, seen.lstEmployee.SelectedIndices.Cast(Of Integer)())
        Assert.Equal(4, seen.GhChart1.NumberOfSlices)
        Assert.Equal("Chai", seen.GhChart1.Slice(0).Label.Text)
        Assert.True(seen.GhChart1.DataLayer(0).DataSlice(0).Visible)
        Assert.False(seen.GhChart1.DataLayer(1).DataSlice(0).Visible)
        Assert.True(rows > 0)
    End Sub

    Private Shared Function Sales(ByVal f As frmMain) As DataTable
        Return CType(f.dg.DataSource, DataSet).Tables("Northwind Sales")
    End Function

    ''' <summary>What the grid's rows say an employee sold of a product.</summary>
    Private Shared Function Total(ByVal rows As DataTable, ByVal name As String, ByVal product As String) As Double
        ' Strips the dollar sign and lets CDbl read the grouped number, so "$1,234.50" gives
        ' 1234.5 under a culture with comma grouping; no matching rows sum to 0.
        Return rows.Rows.Cast(Of DataRow)().Where(Function(r) CStr(r("Name")) = name AndAlso CStr(r("Product")) = product).Sum(Function(r) CDbl(CStr(r("Sale Amount")).Replace("$", "")))
    End Function

    <Fact>
    Public Sub SelectingEmployeesShowsTheirLayersAndListsTheirSales()
        Dim f As frmMain = Open()
        ' Employees 0 and 2 are picked, which must show layer 2 and leave layer 1 hidden.
        Click(f.lstEmployee, 0, 2)
        Dim chart As CristalChart.ghChart = f.GhChart1
        Assert.True(chart.DataLayer(2).DataSlice(0).Visible)
        Assert.False(chart.DataLayer(1).DataSlice(0).Visible)
        Dim rows As DataTable = Sales(f)
        ' Distinct and OrderBy make the check independent of the grid's row order.
        Assert.Equal({"Nancy Davolio", "Steven Buchanan"}, rows.Rows.Cast(Of DataRow)().Select(Function(r) CStr(r("Name"))).Distinct().OrderBy(Function(n) n))
        For k As Integer = 0 To chart.NumberOfSlices - 1
            Dim product As String = chart.Slice(k).Label.Text
            ' Each slice of layer 2 must equal the grid's total for that product to six decimal
            ' places, so chart and grid must come from the same sales.
            Assert.Equal(Total(rows, "Nancy Davolio", product), chart.DataLayer(2).DataSlice(k).Value, 6)
        Next
        ' Sale Amount is text with a dollar sign, digit groups and exactly two decimals, which is
        ' why Total strips the sign before converting.
        Assert.Matches("^\$[0-9,]+\.[0-9]{2}$", CStr(rows.Rows(0)("Sale Amount")))
        ' Each row is painted in its employee's layer colour, a quarter strong over the white grid.
        Dim tint As Func(Of Byte, Integer) = Function(c) 255 + (c - 255) * 64 \ 255
        Using shot As New Bitmap(f.dg.Width, f.dg.Height)
            f.dg.DrawToBitmap(shot, New Rectangle(Point.Empty, shot.Size))
            For r As Integer = 0 To rows.Rows.Count - 1
                ' The layer index is the employee's position in the list box, and slice 0's colour
                ' stands for the layer's colour.
                Dim layer As Color = chart.DataLayer(f.lstEmployee.Items.IndexOf(rows.Rows(r)("Name"))).DataSlice(0).Color
                Dim cell As Rectangle = f.dg.GetCellBounds(r, 1)
                ' The sample is taken three pixels inside the cell's top-right corner, away from
                ' its borders.
                Dim pixel As Color = shot.GetPixel(cell.Right - 3, cell.Top + 3)
                ' The tint uses integer division toward white: c = 0 gives 255 - 64 = 191, c = 255
                ' stays 255, c = 100 gives 255 - 38 = 217; red and green must be within 2 of it.
                Assert.InRange(CInt(pixel.R), tint(layer.R) - 2, tint(layer.R) + 2)
                Assert.InRange(CInt(pixel.G), tint(layer.G) - 2, tint(layer.G) + 2)
            Next
        End Using

        ' Clicking with no index given must hide both layers that were shown.
        Click(f.lstEmployee)
        Assert.False(chart.DataLayer(0).DataSlice(0).Visible)
        Assert.False(chart.DataLayer(2).DataSlice(0).Visible)
        f.Close()
    End Sub

    <Fact>
    Public Sub AnEmployeeWithNoSalesInTheCategoryHasAnEmptyLayerBeforeOrAfterOneWithSales()
        Dim f As frmMain = Open()
        Dim chart As CristalChart.ghChart = f.GhChart1
        ' check asserts that every row belongs to seller, that seller's layer matches the grid per
        ' product, and that idle's layer is zero on every slice.
        Dim check As Action(Of Integer, Integer) =
            Sub(seller, idle)
                Dim rows As DataTable = Sales(f)
                Dim name As String = CStr(f.lstEmployee.Items(seller))
                ' NotEmpty keeps All from passing on an empty table.
                Assert.NotEmpty(rows.Rows)
                Assert.All(rows.Rows.Cast(Of DataRow)(), Sub(r) Assert.Equal(name, r("Name")))
                For k As Integer = 0 To chart.NumberOfSlices - 1
                    Assert.Equal(Total(rows, name, chart.Slice(k).Label.Text), chart.DataLayer(seller).DataSlice(k).Value, 6)
                    Assert.Equal(0.0, chart.DataLayer(idle).DataSlice(k).Value)
                Next
            End Sub
        ' Michael Suyama (8) sold no Beverages; Steven Buchanan (0) sold no Condiments.
        Click(f.lstEmployee, 0, 8)
        check(0, 8)
        ' Here the idle employee 0 comes before the seller 1, the reverse of the previous case;
        ' the category is changed only through SelectedItem, so the form must react to a selection
        ' made in code.
        Click(f.lstEmployee, 0, 1)
        f.cboCategory.SelectedItem = "Condiments"
        check(1, 0)
        f.Close()
    End Sub

    <Fact>
    Public Sub ChoosingACategoryMakesItsProductsTheSlices()
        Dim f As frmMain = Open()
        f.cboCategory.SelectedItem = "Seafood"
        Dim chart As CristalChart.ghChart = f.GhChart1
        Dim products() As String = {"Carnarvon Tigers", "Ikura", "Inlagd Sill", "Konbu", "Nord-Ost Matjeshering"}
        ' The slices are the category's products in alphabetical order, read from the slice
        ' labels.
        Assert.Equal(products, Enumerable.Range(0, chart.NumberOfSlices).Select(Function(k) chart.Slice(k).Label.Text))
        Assert.All(Sales(f).Rows.Cast(Of DataRow)(), Sub(r) Assert.Equal("Seafood", r("Category")))
        ' Slice 4 exists only with a five-product category; it must still get layer 0's colour,
        ' opacity 40 and a visible border.
        Assert.Equal(chart.DataLayer(0).DataSlice(0).Color, chart.DataLayer(0).DataSlice(4).Color)
        Assert.Equal(40, chart.Slice(4).BackOpacity)
        Assert.True(chart.DataLayer(0).DataSlice(4).Border.Visible)
        Dim visible As Menu.MenuItemCollection = f.mnuVSubChartVisible.MenuItems
        ' The visibility menu starts with [ALL], [NONE] and a separator, then one item per product
        ' in slice order.
        Assert.Equal({"[ALL]", "[NONE]", "-"}.Concat(products), visible.Cast(Of MenuItem)().Select(Function(m) m.Text))
        ' The box draws its edit portion with index -1 when no item is selected: no message.
        Using g As Graphics = f.cboCategory.CreateGraphics()
            Dim blank As New DrawItemEventArgs(g, f.cboCategory.Font, f.cboCategory.ClientRectangle, -1, DrawItemState.None)
            Assert.Empty(Answering(Sub() Raise(f.cboCategory, "OnDrawItem", blank)))
        End Using
        f.Close()
    End Sub

    <Fact>
    Public Sub NoCategoryAndNoEmployeeUnbindsTheGridAndClearsTheChart()
        Dim f As frmMain = Open()
        Click(f.lstEmployee)
        ' With no employee and no category, the grid's DataSet has no tables, and layer 0 is zero
        ' and hidden.
        f.cboCategory.SelectedIndex = -1
        Assert.Equal(0, CType(f.dg.DataSource, DataSet).Tables.Count)
        Assert.Equal(0.0, f.GhChart1.DataLayer(0).DataSlice(0).Value)
        Assert.False(f.GhChart1.DataLayer(0).DataSlice(0).Visible)
        f.Close()
    End Sub

    <Fact>
    Public Sub ACategoryAndNoEmployeeShowsTheProductsWithNoData()
        Dim f As frmMain = Open()
        Click(f.lstEmployee)
        f.cboCategory.SelectedItem = "Produce"
        ' A category with no employee still gives its products as slices, four for Produce, but no
        ' grid table and zero values.
        Assert.Equal(0, CType(f.dg.DataSource, DataSet).Tables.Count)
        Assert.Equal(4, f.GhChart1.NumberOfSlices)
        Assert.Equal("Manjimup Dried Apples", f.GhChart1.Slice(0).Label.Text)
        Assert.Equal(0.0, f.GhChart1.DataLayer(0).DataSlice(0).Value)
        f.Close()
    End Sub

End Class
