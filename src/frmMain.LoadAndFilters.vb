' Loads employees, categories and their products from an Access sales database over the shared OLE
' DB connection `conn`. It turns each employee into one chart data layer and each product of the
' chosen category into a slice. `frmMain_Load` fills the two filter lists first, then styles the
' chart, then selects the first category and the first employee. Choosing a category or clicking
' employees runs `FilterDataSet`, which queries sales per selected employee, merges the rows into
' one DataSet for the grid and chart, and rebuilds the slice menu. Index i in `lstEmployee`,
' `m_DataLayerVisible`, `emprows` and `GhChart1.DataLayer` always names the same employee, because
' `InitFilters` creates all four in one loop.
Option Strict Off
Option Explicit On

Imports System.Drawing.Drawing2D
Imports CristalChart
Imports gh = CristalChart.ghChart

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region " Private Variables "

    ''' <summary>
    ''' A category and its products in name order. Choosing the category makes the products the
    ''' chart's slices.
    ''' </summary>
    Private Structure Categories
        Dim Name As String
        ''' <summary>
        ''' Filled in ProductName order by GetCategories and left Nothing when the category has no
        ''' products, since the array is only grown as rows are read.
        ''' </summary>
        Dim Products() As String
    End Structure

    ''' <summary>
    ''' Where one employee's rows stand in the sales grid, so the grid can paint them in the colour
    ''' of the employee's data layer.
    ''' </summary>
    Private Structure EmployeeRows
        Dim FirstRow As Integer
        Dim RowCount As Integer
    End Structure

#End Region

    Private Sub lstEmployee_MeasureItem(ByVal sender As Object, ByVal e As System.Windows.Forms.MeasureItemEventArgs) Handles lstEmployee.MeasureItem
        ' Negative indexes come from an empty list and have no row to size.
        If e.Index < 0 Then Exit Sub
        Dim stSize As SizeF
        stSize = e.Graphics.MeasureString(Me.lstEmployee.SelectedIndex.ToString(), lstEmployee.Font)
        ' Row height is 10% taller than the measured text height of the list font, so a 14-pixel
        ' text height gives CInt(15.4) = 15 pixels.
        e.ItemHeight = CInt(stSize.Height * 1.1)
    End Sub

    Private Sub lstEmployee_DrawItem(ByVal sender As Object, ByVal e As System.Windows.Forms.DrawItemEventArgs) Handles lstEmployee.DrawItem
        Try
            ' An empty list raises DrawItem with index -1, and DataLayer(-1) would fail below.
            If e.Index = -1 Then Exit Sub

            Dim tmpSliceBrush As SolidBrush
            Dim tmpBackBrush As SolidBrush
            Dim pGradientStartPoint As PointF
            Dim pGradientEndPoint As PointF
            Dim rdot As Rectangle
            Dim UnselectedBrush As SolidBrush
            Dim SelectedBrush As SolidBrush

            ' Start and end points share the same X, so the gradient runs vertically from the
            ' row's top to its bottom.
            pGradientStartPoint.X = e.Bounds.Left + 22
            pGradientStartPoint.Y = e.Bounds.Top

            pGradientEndPoint.X = e.Bounds.Left + 22
            pGradientEndPoint.Y = e.Bounds.Bottom

            ' List item e.Index is drawn with data layer e.Index's first slice colours at alpha
            ' 128, which works because InitFilters adds list items and data layers in the same
            ' order.
            Dim tmpGradientBrush As LinearGradientBrush = New LinearGradientBrush(pGradientStartPoint, pGradientEndPoint, Color.FromArgb(128, GhChart1.DataLayer(e.Index).DataSlice(0).Gradient.StartColor.R, _
            GhChart1.DataLayer(e.Index).DataSlice(0).Gradient.StartColor.G, GhChart1.DataLayer(e.Index).DataSlice(0).Gradient.StartColor.B), _
            Color.FromArgb(128, GhChart1.DataLayer(e.Index).DataSlice(0).Gradient.EndColor.R, _
            GhChart1.DataLayer(e.Index).DataSlice(0).Gradient.EndColor.G, GhChart1.DataLayer(e.Index).DataSlice(0).Gradient.EndColor.B))

            tmpSliceBrush = New SolidBrush(Color.FromArgb(128, GhChart1.DataLayer(e.Index).DataSlice(0).Color.R, GhChart1.DataLayer(e.Index).DataSlice(0).Color.G, GhChart1.DataLayer(e.Index).DataSlice(0).Color.B))
            tmpBackBrush = New SolidBrush(lstEmployee.BackColor)
            UnselectedBrush = New SolidBrush(Color.Black)
            SelectedBrush = New SolidBrush(Color.White)

            ' The swatch is a 45-pixel strip at the left of the row, and the name is drawn at x +
            ' 50, leaving a 5-pixel gap.
            rdot = New Rectangle(e.Bounds.Left, e.Bounds.Top, 45, e.Bounds.Height)

            e.DrawBackground()

            ' Layers are painted in order: list background, then the half-transparent gradient,
            ' then the half-transparent slice colour. Each shows through the next, so the swatch
            ' stays the same on selected and unselected rows.
            e.Graphics.FillRectangle(tmpBackBrush, rdot)
            e.Graphics.FillRectangle(tmpGradientBrush, rdot)
            e.Graphics.FillRectangle(tmpSliceBrush, rdot)

            ' White text marks selected rows over the selection background that DrawBackground
            ' paints, and black marks the rest.
            If lstEmployee.SelectedIndices.Contains(e.Index) Then
                e.Graphics.DrawString(lstEmployee.Items(e.Index), Me.lstEmployee.Font, SelectedBrush, e.Bounds.Left + 50, e.Bounds.Top)
            Else
                e.Graphics.DrawString(lstEmployee.Items(e.Index), Me.lstEmployee.Font, UnselectedBrush, e.Bounds.Left + 50, e.Bounds.Top)
            End If

            tmpBackBrush.Dispose()
            tmpSliceBrush.Dispose()
            tmpGradientBrush.Dispose()

            UnselectedBrush.Dispose()
            SelectedBrush.Dispose()
        Catch ex As Exception
            ' Any drawing failure, such as a missing data layer for this index, is shown in a
            ' message box rather than raised out of the paint event.
            MsgBox(ex.ToString)
        End Try
    End Sub

    Private Sub cboCategory_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboCategory.SelectedIndexChanged
        ' The data is reloaded first. The menu is rebuilt last so its entries match the slice
        ' count and labels as they stand after the reset steps.
        FilterDataSet()
        ResetDataLayerColors()
        ResetChartProperties()
        CustomizeMenu()
    End Sub

    Private Sub lstEmployee_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstEmployee.Click
        Dim i As Integer

        ' Each visibility flag ends equal to whether its row is selected, whatever it held before.
        ' The four branches cover every combination of selection and old flag.
        For i = 0 To lstEmployee.Items.Count - 1
            If Not lstEmployee.SelectedIndices.Contains(i) And Not m_DataLayerVisible(i) Then
                m_DataLayerVisible(i) = False
            ElseIf Not lstEmployee.SelectedIndices.Contains(i) And m_DataLayerVisible(i) Then
                m_DataLayerVisible(i) = False
            ElseIf lstEmployee.SelectedIndices.Contains(i) And Not m_DataLayerVisible(i) Then
                m_DataLayerVisible(i) = True
            ElseIf lstEmployee.SelectedIndices.Contains(i) And m_DataLayerVisible(i) Then
                m_DataLayerVisible(i) = True
            End If
        Next
        ' Repaint so every row's text colour follows the new selection before the sales are
        ' reloaded.
        lstEmployee.Invalidate()
        FilterDataSet()
    End Sub

    Private Sub timUtil_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timUtil.Tick
        ' Each tick moves the chart's light source by 5, so while the timer runs the lighting
        ' keeps shifting.
        GhChart1.LightSource += 5
    End Sub

    Private Sub frmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        GhChart1.Location = New Point(0, 0)
        GhChart1.Size = New Size(344, 344)

        conn.ConnectionString = GetConnString()
        conn.Open()

        ' If the connection cannot open, the form is disposed and End stops the whole program, so
        ' nothing below runs without a database.
        If conn.State <> ConnectionState.Open Then
            MsgBox("Unable to open connection!")
            Me.Dispose()
            End
        Else
            ' Eight fixed colours held in CatColors.
            CatColors(0) = Color.DodgerBlue
            CatColors(1) = Color.ForestGreen
            CatColors(2) = Color.Chocolate
            CatColors(3) = Color.Orange
            CatColors(4) = Color.DarkKhaki
            CatColors(5) = Color.Firebrick
            CatColors(6) = Color.DarkSeaGreen
            CatColors(7) = Color.DarkOrchid

            ' Order matters here. InitFilters fills the category list and creates one data layer
            ' per employee. GetCategories needs those category items. InitChart styles every data
            ' layer and slice, so it must come after the layers exist. FilterDataSet with nothing
            ' selected yet binds the grid to an empty DataSet.
            InitFilters()
            GetCategories()
            FilterDataSet()
            CreateCustomDataGrid()
            InitChart()
            ' Setting the index raises cboCategory_SelectedIndexChanged, which loads data for the
            ' first category before any employee is selected.
            cboCategory.SelectedIndex = 0
            lstEmployee.SetSelected(0, True)
            ' SetSelected does not raise Click, so the handler is called directly to set the
            ' visibility flags and load the first employee's sales.
            lstEmployee_Click(sender, e)
            ResetChartProperties()
            CustomizeMenu()
        End If
    End Sub

    Private Function GetConnString() As String
        ' Cuts the last four characters off the startup path and looks for the database file under
        ' that folder. For example, a startup path of C:\App\bin becomes
        ' C:\App\Northwind\Nwind_2000.mdb, so the program expects to run from a four-character
        ' subfolder.
        Return "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & _
            Mid(Application.StartupPath, 1, Len(Application.StartupPath) - 4) & _
            "\Northwind\Nwind_2000.mdb;Persist Security Info=False"
    End Function

    Private Sub InitChart()
        Dim i As Integer, k As Integer
        Try
            With Me.GhChart1
                .Multiline = True
                .TextAlignment = ghChart.ghTextAlignStyles.ghTextAlignCenter
                ' Pie mode, with the base, scale, grid lines, lighting and highlights given fixed
                ' styles before any data is loaded.
                .Mode = ghChart.ghChartModes.ghModePie
                With .Base
                    .Visible = True
                    .Color = Color.WhiteSmoke
                    .Opacity = 128
                    .Rim.Height = 30
                End With
                With .ChartScale
                    .TopValue = 0
                    .Pct100Value = 0
                    .Mode = ChartScale.ghScaleModes.ghScaleModeAuto
                    .Visible = True
                    .Value = 500
                    .Width = 1
                    .Color = Color.Gray
                    .Opacity = 128
                    .DashStyle = LineAttributes.ghDashStyles.ghDashStyleSolid
                    .OnTop = False
                End With
                With .ChartScale.Text
                    .Visible = True
                    .Font = New Font("Tahoma", 6)
                    .Color = Color.Black
                    .Opacity = 128
                    .OnTop = False
                End With
                With .ChartLines
                    .Visible = True
                    .Width = 1
                    .Color = Color.Gray
                    .Opacity = 128
                    .DashStyle = LineAttributes.ghDashStyles.ghDashStyleSolid
                    .OnTop = False
                End With
                .LightSource = 0
                .LightColor = Color.White
                .LightIntensity = 128
                .ShadowColor = Color.Gray
                .ShadowIntensity = 128
                With .Slices.Highlight
                    .Color = Color.Yellow
                    .DashStyle = LineAttributes.ghDashStyles.ghDashStyleSolid
                    .Opacity = 255
                    .Width = 1
                End With
                With .DataLayers.Highlight
                    .Color = Color.Yellow
                    .DashStyle = LineAttributes.ghDashStyles.ghDashStyleSolid
                    .Opacity = 255
                    .Width = 1
                End With
                With .SubCharts
                    With .Border
                        .Color = Color.Gray
                        .DashStyle = LineAttributes.ghDashStyles.ghDashStyleSolid
                        .Opacity = 175
                        .Visible = False
                        .Width = 1
                    End With
                    With .Gradient
                        .StartColor = Color.White
                        .StartOpacity = 128
                        .EndColor = Color.Gray
                        .EndOpacity = 128
                    End With
                    With .Highlight
                        .Color = Color.Yellow
                        .DashStyle = LineAttributes.ghDashStyles.ghDashStyleDash
                        .Opacity = 255
                        .Width = 1
                    End With
                    With .Focal
                        With .Gradient
                            .StartColor = Color.White
                            .StartOpacity = 128
                            .EndColor = Color.Gray
                            .EndOpacity = 128
                        End With
                        With .Border
                            .Visible = False
                            .Color = Color.Gray
                            .DashStyle = LineAttributes.ghDashStyles.ghDashStyleSolid
                            .Opacity = 128
                            .Width = 1
                        End With
                    End With
                End With
                With .AggChart
                    .Mode = AggChart.ghAggChartModes.ghAggChartModeSegment
                    .RaisedDepth = 15
                    .DepressedDepth = 30
                    With .Gradient
                        .StartColor = Color.White
                        .StartOpacity = 128
                        .EndColor = Color.Gray
                        .EndOpacity = 128
                    End With
                    With .Highlight
                        .Color = Color.Yellow
                        .DashStyle = LineAttributes.ghDashStyles.ghDashStyleSolid
                        .Opacity = 255
                        .Width = 1
                    End With
                End With
                .Header.Text = ""
                .Header.Font = New Font("Tahoma", 12, FontStyle.Bold)
                .Header.Color = Color.Gray
                .Header.Opacity = 255
                .Footer.Text = "Copyright 2004 Contoso Charts, Inc. All Rights Reserved. Patent Application Pending."
                .Footer.Font = New Font("Tahoma", 5, FontStyle.Regular)
                .Footer.Color = Color.Gray
                .Footer.Opacity = 255

                ' Only the slices and layers that exist now get label and border styles. Slices
                ' added later by loading data keep whatever defaults the chart gives them.
                For i = 0 To .NumberOfSlices - 1
                    With .Slice(i)
                        With .Label
                            .Visible = True
                            .Text = ""
                            .Font = New Font("Arial", 5, FontStyle.Regular)
                        End With
                        .BackColor = Color.Blue
                        .BackOpacity = 40
                    End With
                Next

                For i = 0 To .NumberOfDataLayers - 1
                    With .DataLayer(i).Label
                        .Offset = 7
                        .Font = New Font("Courier New", 10, FontStyle.Bold)
                        .BackColor = Color.Red
                        .BackOpacity = 255
                        .Visible = True
                    End With
                Next

                ' Every layer and slice pair gets the same faint grey-to-white gradient and grey
                ' border. The list swatch in lstEmployee_DrawItem reads slice 0's gradient from
                ' here unless it is changed later.
                For i = 0 To .NumberOfDataLayers - 1
                    For k = 0 To .NumberOfSlices - 1
                        With .DataLayer(i).DataSlice(k)
                            With .Gradient
                                .StartColor = Color.Gray
                                .StartOpacity = 50
                                .EndColor = Color.White
                                .EndOpacity = 50
                            End With
                            With .Border
                                .Visible = True
                                .Color = Color.Gray
                                .Opacity = 128
                                .Width = 1
                            End With
                        End With
                    Next
                Next
            End With

        Catch TheException As Exception
            ' Styling errors are reported in a message box, and start-up continues with whatever
            ' settings were applied before the failure.
            MsgBox(TheException)
        Finally

        End Try
    End Sub

    Private Sub InitFilters()
        Dim objCmd As New OleDb.OleDbCommand
        Dim objCmd2 As New OleDb.OleDbCommand

        Dim sqlRead As OleDb.OleDbDataReader
        Dim sqlRead2 As OleDb.OleDbDataReader

        With objCmd
            .Connection = conn
            .CommandType = CommandType.Text
            ' GROUP BY on the name yields each category name once, and those names fill the combo
            ' box in query order.
            .CommandText = "SELECT CategoryName FROM Categories GROUP BY CategoryName"
            sqlRead = .ExecuteReader
        End With

        Do While sqlRead.Read
            cboCategory.Items.Add(sqlRead.Item("CategoryName"))
        Loop

        objCmd.Dispose()
        objCmd = Nothing

        sqlRead.Close()
        sqlRead = Nothing

        Dim n As Integer

        With objCmd2
            .Connection = conn
            .CommandType = CommandType.Text
            ' Names are built as first name, a space, then last name. FilterDataSet splits this
            ' text on the space to get the two query parameters back.
            .CommandText = "SELECT [FirstName] & ' ' & [LastName] AS Name FROM(Employees) ORDER BY Employees.LastName"
            sqlRead2 = .ExecuteReader

            Do While sqlRead2.Read
                lstEmployee.Items.Add(sqlRead2.Item("Name"))
                ' The chart is taken to start with one data layer. The first employee (n = 0) uses
                ' it, and each later employee adds one, so the layer count always equals the
                ' number of employees read.
                If n > 0 Then
                    With GhChart1
                        .NumberOfDataLayers += 1
                    End With
                End If
                ' Both per-employee arrays are grown with Preserve to one entry per layer, and
                ' each new employee starts hidden.
                ReDim Preserve m_DataLayerVisible(GhChart1.NumberOfDataLayers - 1)
                ReDim Preserve emprows(GhChart1.NumberOfDataLayers - 1)
                m_DataLayerVisible(GhChart1.NumberOfDataLayers - 1) = False

                GhChart1.DataLayer(n).Label.Text = sqlRead2.Item("Name")
                n = n + 1
            Loop
            ' Colours are assigned once, after the loop, when every data layer exists.
            SetDataLayerColors()
        End With

        objCmd2.Dispose()
        objCmd2 = Nothing

        sqlRead2.Close()
        sqlRead2 = Nothing

    End Sub
    Private Sub GetCategories()
        Dim objCmd As OleDb.OleDbCommand
        Dim sqlRead As OleDb.OleDbDataReader
        Dim i As Integer
        Dim n As Integer
        ' One Category entry per combo item, in the same order, so Category(i) matches
        ' cboCategory.Items(i).
        ReDim Category(cboCategory.Items.Count - 1)
        For i = 0 To cboCategory.Items.Count - 1
            objCmd = New OleDb.OleDbCommand
            ' The connection is closed and reopened for each category, since Open throws if the
            ' connection is not already closed.
            If conn.State <> ConnectionState.Closed Then conn.Close()
            conn.Open()

            Category(i).Name = cboCategory.Items(i)
            With objCmd
                .Connection = conn
                .CommandType = CommandType.Text
                .CommandText = "SELECT Products.ProductName From Products INNER JOIN Categories ON Products.CategoryID = Categories.CategoryID WHERE Categories.CategoryName = ? ORDER BY Products.ProductName"
                ' OLE DB fills ? placeholders by position, so this single parameter binds to the
                ' CategoryName test whatever its name.
                .Parameters.AddWithValue("@CategoryName", cboCategory.Items(i))
                sqlRead = .ExecuteReader(CommandBehavior.SingleResult)
            End With

            Do While sqlRead.Read
                ' The array grows by one per row read, so a category with no products keeps
                ' Products as Nothing.
                ReDim Preserve Category(i).Products(n)
                Category(i).Products(n) = sqlRead.Item("ProductName")
                n = n + 1
            Loop

            objCmd.Dispose()
            objCmd = Nothing

            sqlRead.Close()
            sqlRead = Nothing
            ' Reset the counter so the next category's product list starts at index 0.
            n = 0
        Next
    End Sub
    Private Sub FilterDataSet()
        Dim i As Integer
        Dim objCmd As OleDb.OleDbCommand
        Dim objDa As OleDb.OleDbDataAdapter

        Dim FilterByCategory As String
        ' One DataSet per selected employee. Upper bound -1 gives an empty array when nothing is
        ' selected.
        Dim dsFilter(lstEmployee.SelectedIndices.Count - 1) As DataSet
        Dim NewTable As DataTable

        Dim strSplit(), SQL As String
        ' With no employee and no category, the grid is bound to an empty DataSet and the chart is
        ' cleared.
        If lstEmployee.SelectedIndices.Count = 0 AndAlso cboCategory.SelectedIndex = -1 Then
            Dim dsFake As New DataSet
            dg.DataBindings.Clear()
            dg.SetDataBinding(dsFake, "")
            ClearChartData()
            dsFake.Dispose()
            dsFake = Nothing
            Exit Sub
        ElseIf cboCategory.SelectedIndex <> -1 AndAlso lstEmployee.SelectedIndices.Count = 0 Then
            Dim dsFake As New DataSet
            dg.DataBindings.Clear()
            dg.SetDataBinding(dsFake, "")
            LoadChartData(dsFake)
            dsFake.Dispose()
            dsFake = Nothing
            Exit Sub
        Else
            For i = 0 To lstEmployee.SelectedIndices.Count - 1

                If Not cboCategory.SelectedItem = Nothing AndAlso lstEmployee.SelectedItems.Count > 0 Then

                    SQL = "SELECT Products.ProductID, Employees.[FirstName] & ' ' & [LastName] AS Name, Categories.CategoryName As Category, Products.ProductName As Product, "
                    ' Sale Amount is price × quantity × (1 − discount), returned as formatted
                    ' currency text. For example, 10.00 × 3 × (1 − 0.1) gives "$27.00".
                    SQL = SQL & "Format([Order Details].[UnitPrice]*[Quantity]*(1-[Discount]),'$#,##0.00') AS [Sale Amount] FROM (Categories INNER JOIN Products ON Categories.CategoryID = Products.CategoryID) "
                    SQL = SQL & "INNER JOIN ((Employees INNER JOIN Orders ON Employees.EmployeeID = Orders.EmployeeID) INNER JOIN [Order Details] ON Orders.OrderID = [Order Details].OrderID) ON Products.ProductID = [Order Details].ProductID "

                    SQL = SQL & "WHERE "

                    FilterByCategory = "Categories.CategoryName=? AND [Order Details].Quantity>0 AND [Order Details].UnitPrice>0 "

                    ' The list text is first and last name joined by one space, so element 0 is
                    ' the first name and element 1 the last name.
                    strSplit = Split(lstEmployee.SelectedItems(i), " ")

                    ' The placeholders are, in order, first name, last name, then category, and
                    ' the parameters below are added in that same order because OLE DB binds them
                    ' by position.
                    SQL = SQL & "Employees.[FirstName]=? AND Employees.[LastName]=? AND " & FilterByCategory

                    SQL = SQL & "ORDER BY Employees.[LastName], Categories.[CategoryName], Products.[ProductName]"

                End If

                objCmd = New OleDb.OleDbCommand
                objDa = New OleDb.OleDbDataAdapter

                ' Reopen for each employee's query, for the same reason as in GetCategories.
                If conn.State <> ConnectionState.Closed Then conn.Close()
                conn.Open()
                With objCmd
                    .Connection = conn
                    .CommandType = CommandType.Text
                    .CommandText = SQL
                    If Not strSplit Is Nothing Then
                        .Parameters.AddWithValue("@FirstName", strSplit(0))
                        .Parameters.AddWithValue("@LastName", strSplit(1))
                        .Parameters.AddWithValue("@CategoryName", cboCategory.SelectedItem)
                    End If
                End With
                objDa.SelectCommand = objCmd
                NewTable = New DataTable("Northwind Sales")
                ' Each employee's rows go into their own DataSet, named by the loop index, and are
                ' merged into the first one. For i = 0 the DataSet merges into itself.
                dsFilter(i) = New DataSet(i)

                objDa.Fill(NewTable)
                dsFilter(i).Tables.Add(NewTable)
                dsFilter(0).Merge(dsFilter(i))

                objCmd.Dispose()
                objCmd = Nothing
                objDa.Dispose()
                objDa = Nothing

                NewTable.Dispose()
                NewTable = Nothing

            Next
            ' The merged DataSet holds the rows of all selected employees in turn. It becomes
            ' NorthwindDS and feeds the chart.
            NorthwindDS = dsFilter(0)
            LoadChartData(dsFilter(0))
        End If
    End Sub

    Private Sub CustomizeMenu()
        ' The upper bound NumberOfSlices + 2 gives three fixed entries ([ALL], [NONE], a
        ' separator) plus one per slice. Four slices give seven items, indexes 0 to 6.
        ReDim m_SliceMenuItem(GhChart1.NumberOfSlices + 2)
        ' The submenu is cleared first so repeated calls after category changes do not pile up
        ' entries.
        mnuVSubChartVisible.MenuItems.Clear()
        m_SliceMenuItem(0) = New MenuItem("[ALL]", AddressOf SubChartVisibleClickHandler)
        mnuVSubChartVisible.MenuItems.Add(m_SliceMenuItem(0))
        m_SliceMenuItem(1) = New MenuItem("[NONE]", AddressOf SubChartVisibleClickHandler)
        mnuVSubChartVisible.MenuItems.Add(m_SliceMenuItem(1))
        m_SliceMenuItem(2) = New MenuItem("-")
        mnuVSubChartVisible.MenuItems.Add(m_SliceMenuItem(2))
        Dim i As Integer
        For i = 0 To GhChart1.NumberOfSlices - 1
            ' Slice i sits at menu index i + 3. A slice with an empty label is shown as "Slice "
            ' followed by its number.
            If Len(GhChart1.Slice(i).Label.Text) <> 0 Then
                m_SliceMenuItem(i + 3) = New MenuItem(GhChart1.Slice(i).Label.Text, AddressOf SubChartVisibleClickHandler)
            Else
                m_SliceMenuItem(i + 3) = New MenuItem("Slice " & i, AddressOf SubChartVisibleClickHandler)
            End If

            mnuVSubChartVisible.MenuItems.Add(m_SliceMenuItem(i + 3))
        Next
    End Sub

End Class
