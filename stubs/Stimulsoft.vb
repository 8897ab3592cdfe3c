' Stands in for Stimulsoft Reports (Stimulsoft.Report, .Engine, .Viewer). There is no report engine:
' Load reads a template file's ReportDescription and ReportAlias, the viewer shows the registered data
' plainly (one table after another), Print prints it and Design opens the template's text for editing.
Imports System.Drawing.Printing

Namespace Stimulsoft.Report

    Public Enum StiReportUnitType : Centimeters : End Enum
    Public Enum StiReportLanguageType : CSharp : End Enum

    Public Class StiReport
        Public EngineVersion As Engine.StiEngineVersion, ReferencedAssemblies As String()
        Public ReportAlias, ReportDescription, ReportGuid, ReportName, ReportSource As String
        Public ReportUnit As StiReportUnitType, ScriptLanguage As StiReportLanguageType, UseProgressInThread As Boolean
        Friend Viewer As Viewer.StiViewerControl
        Private _data As DataSet, _file As String

        ' A template is an XML file (.mrt) that holds ReportAlias and ReportDescription elements.
        Public Sub Load(path As String)
            Dim d As New Xml.XmlDocument
            d.Load(path)
            _file = path
            ReportAlias = Text(d, "ReportAlias")
            ReportDescription = Text(d, "ReportDescription")
        End Sub

        Private Shared Function Text(d As Xml.XmlDocument, name As String) As String
            Dim n = d.SelectSingleNode("//" & name)
            Return If(n Is Nothing, "", n.InnerText)
        End Function

        Public Sub RegData(data As DataSet)
            _data = data
        End Sub

        ' Nothing to build: the plain report has no script.
        Public Sub ScriptUpdate()
        End Sub

        Public Sub Compile()
        End Sub

        Public Sub Render()
            If Viewer IsNot Nothing Then Viewer.ShowData(_data)
        End Sub

        Public Sub Print(showPrintDialog As Boolean)
            Dim pages As New TablePages With {.Title = ReportAlias, .Rtl = True}
            If _data IsNot Nothing Then
                For Each t As DataTable In _data.Tables
                    Dim rows As New List(Of Object()) From {t.Columns.Cast(Of DataColumn).Select(Function(c) CObj(c.Caption)).ToArray()}
                    rows.AddRange(t.Rows.Cast(Of DataRow).Select(Function(r) r.ItemArray))
                    pages.Add(t.TableName, rows)
                Next
            End If
            Using doc As New PrintDocument
                AddHandler doc.PrintPage, Sub(s, e) e.HasMorePages = pages.PrintPage(e)
                If showPrintDialog Then
                    Using dlg As New PrintDialog With {.Document = doc}
                        If dlg.ShowDialog() <> DialogResult.OK Then Return
                    End Using
                End If
                doc.Print()
            End Using
        End Sub

        ' Opens the loaded template's text in a plain editor; "ذخیره" writes it back.
        Public Sub Design()
            Using f As New Form With {.Text = _file, .Size = New Size(800, 600), .StartPosition = FormStartPosition.CenterScreen}
                Dim t As New TextBox With {.Multiline = True, .ScrollBars = ScrollBars.Both, .WordWrap = False, .Dock = DockStyle.Fill, .Text = IO.File.ReadAllText(_file)}
                Dim ok As New Button With {.Text = "ذخیره", .Dock = DockStyle.Bottom, .DialogResult = DialogResult.OK}
                f.Controls.Add(t)
                f.Controls.Add(ok)
                If f.ShowDialog() = DialogResult.OK Then IO.File.WriteAllText(_file, t.Text)
            End Using
        End Sub
    End Class

End Namespace

Namespace Stimulsoft.Report.Engine
    Public Enum StiEngineVersion : EngineV2 : End Enum
End Namespace

Namespace Stimulsoft.Report.Viewer

    Public Enum StiPageViewMode : SinglePage : End Enum

    ' A close button over a scrolling page that holds, for every table of the rendered data, its name
    ' and its rows.
    Public Class StiViewerControl
        Inherits UserControl
        Public PageViewMode As StiPageViewMode, ShowZoom As Boolean
        Public Event Close As EventHandler
        Private ReadOnly Page As New Panel With {.Dock = DockStyle.Fill, .AutoScroll = True}
        Private _report As StiReport

        Public Sub New()
            Dim bar As New ToolStrip With {.GripStyle = ToolStripGripStyle.Hidden}
            bar.Items.Add("بستن", Nothing, Sub() RaiseEvent Close(Me, EventArgs.Empty))
            Controls.Add(Page)
            Controls.Add(bar)
        End Sub

        Public Property Report As StiReport
            Get
                Return _report
            End Get
            Set(value As StiReport)
                _report = value
                If value IsNot Nothing Then value.Viewer = Me
            End Set
        End Property

        ' The tables always take the page's width.
        Public Sub SetZoomPageWidth()
        End Sub

        Friend Sub ShowData(data As DataSet)
            Page.Controls.Clear()
            If data Is Nothing Then Return
            For Each t As DataTable In data.Tables
                Dim name As New Label With {.Text = t.TableName, .Dock = DockStyle.Top, .Height = Font.Height + 8, .Font = New Font(Font, FontStyle.Bold)}
                Dim g As New DataGridView With {.DataSource = t, .ReadOnly = True, .AllowUserToAddRows = False, .Dock = DockStyle.Top,
                    .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill, .BackgroundColor = SystemColors.Window}
                g.Height = g.ColumnHeadersHeight + Math.Min(t.Rows.Count + 1, If(data.Tables.Count = 1, 1000, 15)) * g.RowTemplate.Height
                Page.Controls.Add(name)
                name.BringToFront()
                Page.Controls.Add(g)
                g.BringToFront()
            Next
        End Sub
    End Class

End Namespace
