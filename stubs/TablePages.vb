' Not a stand-in itself: lays out tables of text (a name, a header row, rows) on printed pages, for the
' stand-ins of Janus GridEXPrintDocument and Stimulsoft StiReport.Print.
Imports System.Drawing.Printing

Friend Class TablePages
    Friend Title As String, Rtl As Boolean
    Private ReadOnly _names As New List(Of String), _tables As New List(Of String()())
    Private _t, _r As Integer

    ' Row 0 of rows holds the captions.
    Friend Sub Add(name As String, rows As List(Of Object()))
        _names.Add(name)
        _tables.Add(rows.Select(Function(r) r.Select(Function(v) Convert.ToString(v)).ToArray()).ToArray())
        _t = 0
        _r = 1
    End Sub

    ' Draws one page and tells whether more follow. Columns get widths in proportion to their longest
    ' text, fitted to the page; the header row is repeated on each page.
    Friend Function PrintPage(e As PrintPageEventArgs) As Boolean
        Dim b = e.MarginBounds
        Using f As New Font("Tahoma", 8), hf As New Font("Tahoma", 8, FontStyle.Bold)
            Dim h = f.GetHeight(e.Graphics) + 4, y As Single = b.Top
            Dim sf As New StringFormat With {.Trimming = StringTrimming.EllipsisCharacter, .FormatFlags = StringFormatFlags.NoWrap Or If(Rtl, StringFormatFlags.DirectionRightToLeft, 0)}
            If Title <> "" Then e.Graphics.DrawString(Title, hf, Brushes.Black, New RectangleF(b.Left, b.Top - 2 * h, b.Width, h), New StringFormat With {.Alignment = StringAlignment.Center})
            Do While _t < _tables.Count
                Dim rows = _tables(_t), n = rows(0).Length
                Dim w = Enumerable.Range(0, n).Select(Function(i) CSng(rows.Max(Function(r) r(i).Length) + 2)).ToArray()
                Dim k = b.Width / Math.Max(1, w.Sum())
                If y + 3 * h > b.Bottom AndAlso y > b.Top Then Return True
                If _names(_t) <> "" AndAlso _r = 1 Then
                    e.Graphics.DrawString(_names(_t), hf, Brushes.Black, New RectangleF(b.Left, y, b.Width, h), sf)
                    y += h
                End If
                Dim line = Sub(r As String(), font As Font)
                               Dim x As Single = If(Rtl, b.Right, b.Left)
                               For i = 0 To n - 1
                                   If Rtl Then x -= w(i) * k
                                   e.Graphics.DrawString(r(i), font, Brushes.Black, New RectangleF(x, y, w(i) * k, h), sf)
                                   If Not Rtl Then x += w(i) * k
                               Next
                               y += h
                           End Sub
                line(rows(0), hf)
                e.Graphics.DrawLine(Pens.Gray, b.Left, y - 2, b.Right, y - 2)
                Do While _r < rows.Length
                    If y + h > b.Bottom Then Return True
                    line(rows(_r), f)
                    _r += 1
                Loop
                _t += 1
                _r = 1
                y += h
            Loop
        End Using
        _t = 0
        _r = 1
        Return False
    End Function
End Class
