' Stands in for Janus.Windows.GridEX.GridEXPrintDocument and Janus.Windows.GridEX.Export.GridEXExporter
' (Janus Systems GridEX): printing the grid's rows, and writing them to a file a spreadsheet program opens.
Imports System.Drawing.Printing
Imports System.Xml

Namespace Janus.Windows.GridEX

    ' Prints the visible columns of the grid's records (and its totals), the header centred above them.
    Public Class GridEXPrintDocument
        Inherits PrintDocument
        ''' <summary>
        ''' FitColumns is never read in this stub, whereas the real GridEXPrintDocument uses it to
        ''' fit the columns to the page.
        ''' </summary>
        Public GridEX As GridEX, PageHeaderCenter As String, FitColumns As FitColumnsMode
        Private _pages As TablePages

        Protected Overrides Sub OnBeginPrint(e As PrintEventArgs)
            _pages = New TablePages With {.Title = PageHeaderCenter, .Rtl = GridEX.RightToLeft = RightToLeft.Yes}
            _pages.Add("", GridEX.Snapshot(True))
            MyBase.OnBeginPrint(e)
        End Sub

        Protected Overrides Sub OnPrintPage(e As PrintPageEventArgs)
            MyBase.OnPrintPage(e)
            e.HasMorePages = _pages.PrintPage(e)
        End Sub
    End Class

End Namespace

Namespace Janus.Windows.GridEX.Export

    ' Writes an Excel 2003 XML workbook (SpreadsheetML): one sheet, the captions, then the records.
    Public Class GridEXExporter
        Public GridEX As GridEX, ExportMode As ExportMode
        Public IncludeChildTables, IncludeCollapsedRows, IncludeHeaders As Boolean

        Public Sub Export(s As IO.Stream)
            Const ns = "urn:schemas-microsoft-com:office:spreadsheet"
            ' Only IncludeHeaders shapes the output. ExportMode, IncludeChildTables and
            ' IncludeCollapsedRows are never read here, though the real exporter honours them.
            Dim rows = GridEX.Snapshot(False)
            If Not IncludeHeaders Then rows.RemoveAt(0)
            Using w = XmlWriter.Create(s, New XmlWriterSettings With {.CloseOutput = False})
                w.WriteProcessingInstruction("mso-application", "progid=""Excel.Sheet""")
                w.WriteStartElement("Workbook", ns)
                w.WriteAttributeString("xmlns", "ss", Nothing, ns)
                w.WriteStartElement("Worksheet", ns)
                w.WriteAttributeString("Name", ns, "Sheet1")
                w.WriteStartElement("Table", ns)
                For Each r In rows
                    w.WriteStartElement("Row", ns)
                    For Each v In r
                        Dim num = Not (TypeOf v Is String OrElse TypeOf v Is Boolean) AndAlso IsNumeric(v)
                        w.WriteStartElement("Cell", ns)
                        w.WriteStartElement("Data", ns)
                        w.WriteAttributeString("Type", ns, If(num, "Number", "String"))
                        w.WriteString(If(num, Convert.ToString(v, Globalization.CultureInfo.InvariantCulture), Convert.ToString(v)))
                        w.WriteEndElement()
                        w.WriteEndElement()
                    Next
                    w.WriteEndElement()
                Next
                w.WriteEndDocument()
            End Using
        End Sub
    End Class

End Namespace
