' Stand-in for the third-party radial chart control (CristalChart.ghChart): SaveChart and LoadChart,
' which keep every setting, the slices, the layers with their data and the sub charts in an XML
' file of this stand-in's own layout. Written from the sample's calls alone.
Imports System.ComponentModel
Imports System.Reflection
Imports System.Xml

Namespace CristalChart

    Partial Public Class ghChart

        Public Sub SaveChart(ByVal FileName As String)
            RaiseEvent ghBeforeChartSave()
            Dim doc As New XmlDocument
            Dim root As XmlElement = WritePart(doc, "ghChart", Me)
            root.SetAttribute("Tag", CStr(Tag))
            For k As Integer = 0 To m_Slices.Count - 1
                WritePart(root, "Slice", m_Slices(k))
                WritePart(root, "SubChart", m_SubCharts(k))
            Next
            For Each layer As DataLayer In m_Layers
                Dim element As XmlElement = WritePart(root, "DataLayer", layer)
                For Each d As Data In layer.Data
                    WritePart(element, "Data", d)
                Next
            Next
            doc.Save(FileName)
            RaiseEvent ghAfterChartSave()
        End Sub

        Public Sub LoadChart(ByVal FileName As String)
            RaiseEvent ghBeforeChartLoad()
            Dim doc As New XmlDocument
            doc.Load(FileName)
            Dim root As XmlElement = doc.DocumentElement
            ' The counts come first, with the other attributes, so that every slice and layer exists.
            ReadPart(root, Me)
            Tag = root.GetAttribute("Tag")
            ReadList(root, "Slice", m_Slices)
            ReadList(root, "SubChart", m_SubCharts)
            Dim layers As XmlNodeList = root.SelectNodes("DataLayer")
            For l As Integer = 0 To layers.Count - 1
                ReadList(CType(layers(l), XmlElement), "Data", m_Layers(l).Data)
            Next
            ReadList(root, "DataLayer", m_Layers)
            Invalidate()
            RaiseEvent ghAfterChartLoad()
        End Sub

        ''' <summary>The settings of an option object, or the chart's own.</summary>
        Private Shared Function Settings(ByVal part As Object) As PropertyInfo()
            Dim flags As BindingFlags = BindingFlags.Public Or BindingFlags.Instance
            If TypeOf part Is ghChart Then flags = flags Or BindingFlags.DeclaredOnly
            Return Array.FindAll(part.GetType().GetProperties(flags), Function(p) p.GetIndexParameters().Length = 0)
        End Function

        ''' <summary>Writes the part's values as attributes and the parts it holds as elements.</summary>
        Private Shared Function WritePart(ByVal parent As XmlNode, ByVal name As String, ByVal part As Object) As XmlElement
            Dim doc As XmlDocument = If(TryCast(parent, XmlDocument), parent.OwnerDocument)
            Dim element As XmlElement = CType(parent.AppendChild(doc.CreateElement(name)), XmlElement)
            For Each p As PropertyInfo In Settings(part)
                Dim value As Object = p.GetValue(part, Nothing)
                If TypeOf value Is ChartPart Then
                    WritePart(element, p.Name, value)
                ElseIf p.CanWrite Then
                    element.SetAttribute(p.Name, TypeDescriptor.GetConverter(p.PropertyType).ConvertToInvariantString(value))
                End If
            Next
            Return element
        End Function

        Private Shared Sub ReadPart(ByVal element As XmlElement, ByVal part As Object)
            For Each p As PropertyInfo In Settings(part)
                If GetType(ChartPart).IsAssignableFrom(p.PropertyType) Then
                    Dim child As XmlElement = element(p.Name)
                    If child IsNot Nothing Then ReadPart(child, p.GetValue(part, Nothing))
                ElseIf p.CanWrite AndAlso element.HasAttribute(p.Name) Then
                    p.SetValue(part, TypeDescriptor.GetConverter(p.PropertyType).ConvertFromInvariantString(element.GetAttribute(p.Name)), Nothing)
                End If
            Next
        End Sub

        Private Shared Sub ReadList(Of T As ChartPart)(ByVal parent As XmlElement, ByVal name As String, ByVal parts As List(Of T))
            Dim elements As XmlNodeList = parent.SelectNodes(name)
            For i As Integer = 0 To Math.Min(elements.Count, parts.Count) - 1
                ReadPart(CType(elements(i), XmlElement), parts(i))
            Next
        End Sub

    End Class

End Namespace
