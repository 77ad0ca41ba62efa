' A plain stand-in for the Crystal Reports renderer, written for this project's runs and tests:
' what a report writes. The title; then each parameter with its value; then each table with a
' header row of its column names and a row per data row; then each subreport the same way. As
' HTML (an h1/h2 heading and a table each) or as plain text (tab-separated rows).

Namespace CrystalDecisions.CrystalReports.Engine

    ''' <summary>
    ''' Turns a ReportDocument into HTML or plain text and prints the text. Render picks the form,
    ''' and AddHtml or AddText then walks the report's title, parameters and tables (through
    ''' TableRows), recursing into subreports. Print splits the plain text into lines and lays them
    ''' out in Courier New across as many printer pages as the margins need. Crystal Reports would
    ''' instead lay out the report's own design.
    ''' </summary>
    Friend Module ReportText

        Friend Function IsHtml(ByVal format As ExportFormatType) As Boolean
            Select Case format
                ' The Excel and Word formats give HTML here as well, whereas Crystal Reports
                ' writes native Excel and Word documents for them.
                Case ExportFormatType.Excel, ExportFormatType.ExcelRecord, ExportFormatType.ExcelWorkbook, ExportFormatType.HTML32, ExportFormatType.HTML40, ExportFormatType.WordForWindows
                    Return True
            End Select
            Return False
        End Function

        Private Function Text(ByVal value As Object) As String
            If value Is Nothing OrElse IsDBNull(value) Then Return ""
            Return Convert.ToString(value)
        End Function

        Private Function ParameterValue(ByVal p As ParameterFieldDefinition) As String
            Return String.Join(", ", p.CurrentValues.OfType(Of ParameterDiscreteValue)().Select(Function(v) Text(v.Value)))
        End Function

        ''' <summary>The rows of a report: the heading row of each table first.</summary>
        Private Iterator Function TableRows(ByVal t As Table) As IEnumerable(Of String())
            If t.Data Is Nothing Then Return
            Yield t.Data.Columns.Cast(Of DataColumn)().Select(Function(c) c.ColumnName).ToArray()
            For Each row As DataRow In t.Data.Rows
                If row.RowState <> DataRowState.Deleted Then Yield row.ItemArray.Select(Function(v) Text(v)).ToArray()
            Next
        End Function

        Friend Function Render(ByVal report As ReportDocument, ByVal html As Boolean) As String
            If html Then
                Dim body As New XElement("body")
                AddHtml(body, report, "h1")
                Return "<!DOCTYPE html>" & vbCrLf & New XElement("html", New XElement("head", New XElement("meta", New XAttribute("charset", "utf-8")), New XElement("title", report.Title)), body).ToString()
            End If
            Dim sb As New Text.StringBuilder()
            AddText(sb, report, "")
            Return sb.ToString()
        End Function

        Private Sub AddHtml(ByVal body As XElement, ByVal report As ReportDocument, ByVal heading As String)
            body.Add(New XElement(heading, report.Title))
            If report.Parameters.Count > 0 Then
                body.Add(New XElement("h2", "Parameters"), New XElement("table", New XAttribute("border", 1),
                    report.Parameters.Select(Function(p) New XElement("tr", New XElement("th", p.Name), New XElement("td", ParameterValue(p))))))
            End If
            For Each t As Table In report.Tables
                Dim rows = TableRows(t).ToList()
                body.Add(New XElement("h2", t.Name), New XElement("table", New XAttribute("border", 1),
                    rows.Select(Function(r, i) New XElement("tr", r.Select(Function(v) New XElement(If(i = 0, "th", "td"), v))))))
            Next
            For Each subreport As ReportDocument In report.Subreports
                AddHtml(body, subreport, "h2")
            Next
        End Sub

        Private Sub AddText(ByVal sb As Text.StringBuilder, ByVal report As ReportDocument, ByVal indent As String)
            sb.AppendLine(indent & report.Title)
            For Each p As ParameterFieldDefinition In report.Parameters
                sb.AppendLine(indent & p.Name & ": " & ParameterValue(p))
            Next
            For Each t As Table In report.Tables
                sb.AppendLine()
                sb.AppendLine(indent & t.Name)
                For Each r As String() In TableRows(t)
                    sb.AppendLine(indent & String.Join(vbTab, r))
                Next
            Next
            For Each subreport As ReportDocument In report.Subreports
                sb.AppendLine()
                AddText(sb, subreport, indent & "    ")
            Next
        End Sub

        ''' <summary>Prints the text of the report, as many lines a page as fit; a line wider than the page goes on
        ''' in the next ones.</summary>
        Friend Sub Print(ByVal report As ReportDocument, ByVal copies As Integer, ByVal collated As Boolean)
            ' Only the plain-text rendering is printed, not the report's designed layout.
            Dim lines As New Queue(Of String)(Render(report, False).Replace(vbTab, "  ").Split(New String() {vbCrLf, vbLf}, StringSplitOptions.None))
            Dim rest As String = Nothing
            Dim options As PrintOptions = report.PrintOptions
            Using document As New System.Drawing.Printing.PrintDocument()
                document.DocumentName = report.Title
                If Not String.IsNullOrEmpty(options.PrinterName) Then document.PrinterSettings.PrinterName = options.PrinterName
                document.PrinterSettings.Copies = CShort(Math.Max(1, copies))
                document.PrinterSettings.Collate = collated
                If options.PrinterDuplex <> PrinterDuplex.Default Then document.PrinterSettings.Duplex = CType(options.PrinterDuplex, System.Drawing.Printing.Duplex)
                If options.PaperOrientation <> PaperOrientation.DefaultPaperOrientation Then document.DefaultPageSettings.Landscape = (options.PaperOrientation = PaperOrientation.Landscape)
                If options.CustomPaperSource IsNot Nothing Then document.DefaultPageSettings.PaperSource = options.CustomPaperSource
                Using font As New System.Drawing.Font("Courier New", 9)
                    AddHandler document.PrintPage,
                        Sub(sender As Object, e As System.Drawing.Printing.PrintPageEventArgs)
                            ' Mono's printer graphics takes a unit for a point, the bounds are in hundredths of an inch.
                            If Type.GetType("Mono.Runtime") IsNot Nothing Then e.Graphics.ScaleTransform(0.72F, 0.72F)
                            Dim y As Single = e.MarginBounds.Top
                            Dim perLine As Integer = Math.Max(20, CInt(Math.Floor(e.MarginBounds.Width * 10 / e.Graphics.MeasureString(New String("M"c, 10), font).Width)))
                            Do While (rest IsNot Nothing OrElse lines.Count > 0) AndAlso y + font.GetHeight(e.Graphics) <= e.MarginBounds.Bottom
                                Dim line As String = If(rest, lines.Dequeue())
                                rest = If(line.Length > perLine, line.Substring(perLine), Nothing)
                                e.Graphics.DrawString(line.Substring(0, Math.Min(perLine, line.Length)), font, System.Drawing.Brushes.Black, e.MarginBounds.Left, y)
                                y += font.GetHeight(e.Graphics)
                            Loop
                            e.HasMorePages = rest IsNot Nothing OrElse lines.Count > 0
                        End Sub
                    document.Print()
                End Using
            End Using
        End Sub

    End Module

End Namespace
