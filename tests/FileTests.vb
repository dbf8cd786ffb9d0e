Imports System.Xml
Imports ghChart_Sample

''' <summary>Jobs 6 to 8: File > Save Chart to XML, Load Chart from XML and Exit.</summary>
Public Class FileTests

    ''' <summary>Clicks the file dialog's Open or Save button (and the messages' OK).</summary>
    Private Shared ReadOnly OK As Action(Of Form) = Sub(d) CType(d.AcceptButton, Button).PerformClick()

    ''' <summary>Saves the chart through File > Save: the file dialog and the save events' two messages.</summary>
    Private Shared Function Save(ByVal f As frmMain) As String
        Dim file As String = IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid().ToString() & ".xml")
        f.saveDlg.FileName = file
        Assert.Equal(3, Answering(AddressOf f.mnuFSave.PerformClick, OK).Count)
        Return file
    End Function

    <Fact>
    Public Sub SaveWritesTheChartWithItsCategoryAndData()
        Dim f As frmMain = Open()
        f.cboCategory.SelectedItem = "Confections"
        Dim doc As New XmlDocument
        Dim file As String = Save(f)
        ' Cancelling the next save leaves the file as it was, although the dialog keeps its name.
        f.cboCategory.SelectedItem = "Produce"
        Assert.Single(Answering(AddressOf f.mnuFSave.PerformClick))
        doc.Load(file)
        Dim root As XmlElement = doc.DocumentElement
        Assert.Equal("Confections", root.GetAttribute("Tag"))
        Assert.Equal("4", root.GetAttribute("NumberOfSlices"))
        Dim layers As XmlNodeList = root.SelectNodes("DataLayer")
        Assert.Equal(9, layers.Count)
        Assert.Equal("Steven Buchanan", CType(layers(0), XmlElement)("Label").GetAttribute("Text"))
        Dim data As XmlElement = CType(layers(0).SelectNodes("Data")(1), XmlElement)
        Assert.Equal(f.GhChart1.DataLayer(0).DataSlice(1).Value, Double.Parse(data.GetAttribute("Value"), Globalization.CultureInfo.InvariantCulture))
        Assert.Equal("True", data.GetAttribute("Visible"))
        f.Close()
    End Sub

    <Fact>
    Public Sub LoadRestoresTheChartTheEmployeesAndTheCategory()
        Dim f As frmMain = Open()
        f.cboCategory.SelectedItem = "Seafood"
        Click(f.lstEmployee, 1, 3)
        f.mnuVBaseOpacity0.PerformClick()
        Dim saved As Double = f.GhChart1.DataLayer(3).DataSlice(2).Value
        f.openDlg.FileName = Save(f)

        f.cboCategory.SelectedItem = "Beverages"
        Click(f.lstEmployee, 0)
        f.mnuVBaseOpacity255.PerformClick()
        ' A cancelled load keeps the chart and the selection as they are.
        Assert.Single(Answering(AddressOf f.mnuFLoad.PerformClick))
        Assert.Equal("Beverages", f.cboCategory.SelectedItem)
        Assert.Equal({0}, f.lstEmployee.SelectedIndices.Cast(Of Integer)())
        Assert.Equal(255, f.GhChart1.Base.Opacity)
        Assert.Equal(3, Answering(AddressOf f.mnuFLoad.PerformClick, OK).Count)

        Assert.Equal("Seafood", f.cboCategory.SelectedItem)
        Assert.Equal({1, 3}, f.lstEmployee.SelectedIndices.Cast(Of Integer)())
        Assert.Equal(0, f.GhChart1.Base.Opacity)
        Assert.Equal(5, f.GhChart1.NumberOfSlices)
        Assert.Equal(saved, f.GhChart1.DataLayer(3).DataSlice(2).Value)
        Assert.False(f.GhChart1.DataLayer(0).DataSlice(2).Visible)

        ' A file saved after a layer move loads each layer's own sales into a list in another order.
        f.mnuTMoveBack.PerformClick()
        Dim layer0 As String = f.GhChart1.DataLayer(0).Label.Text
        Dim layer0Sales As Func(Of Double()) = Function() Enumerable.Range(0, 5).Select(Function(k) f.GhChart1.DataLayer(0).DataSlice(k).Value).ToArray()
        Dim sales() As Double = layer0Sales()
        f.openDlg.FileName = Save(f)
        f.mnuTMoveFront.PerformClick()
        Answering(AddressOf f.mnuFLoad.PerformClick, OK)
        Assert.Equal(layer0, f.lstEmployee.Items(0))
        Assert.Equal(sales, layer0Sales())
        f.Close()
    End Sub

    <Fact>
    Public Sub ExitEndsTheProgram()
        Dim info As New ProcessStartInfo("mono", """" & GetType(ExitChild).Assembly.Location & """") With {.UseShellExecute = False}
        Using child As Process = Process.Start(info)
            Assert.True(child.WaitForExit(60000))
            Assert.Equal(0, child.ExitCode)
        End Using
    End Sub

End Class
