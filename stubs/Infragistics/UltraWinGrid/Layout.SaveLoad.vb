' Stand-in for the Infragistics grid layout's Save/Load of the Grid program, written from the program's calls:
' each band-0 column's Hidden, VisiblePosition, caption and width go to XML and come back onto the columns of the same key.
Imports System.Xml
Imports System.Xml.Linq
Namespace Infragistics.Win.UltraWinGrid
    Partial Public Class UltraGridLayout
        Public Sub Save(ByVal stream As IO.Stream, ByVal categories As PropertyCategories)
            Dim band As New XElement("Band")
            For Each c As UltraGridColumn In Bands(0).Columns
                band.Add(New XElement("Column", New XAttribute("Key", c.Key), New XAttribute("Hidden", c.Hidden),
                    New XAttribute("VisiblePosition", c.Header.VisiblePosition), New XAttribute("Caption", c.Header.Caption),
                    New XAttribute("Width", c.Width)))
            Next
            Using w = XmlWriter.Create(stream, New XmlWriterSettings With {.CloseOutput = False, .Indent = True})
                Call New XElement("Layout", band).Save(w)
            End Using
        End Sub

        ' Reads the first element only, up to its end element, so bytes left behind by an earlier, longer save are ignored.
        Public Sub Load(ByVal stream As IO.Stream)
            Dim root As XElement
            Using r = XmlReader.Create(stream, New XmlReaderSettings With {.CloseInput = False})
                r.MoveToContent()
                root = XElement.Load(r.ReadSubtree())
            End Using
            For Each e In root.Element("Band").Elements("Column")
                For Each c As UltraGridColumn In Bands(0).Columns
                    If String.Equals(c.Key, CStr(e.@Key), StringComparison.OrdinalIgnoreCase) Then
                        c.Hidden = CBool(e.@Hidden)
                        c.Header.VisiblePosition = CInt(e.@VisiblePosition)
                        c.Header.Caption = e.@Caption
                        c.Width = CInt(e.@Width)
                    End If
                Next
            Next
        End Sub
    End Class
End Namespace
