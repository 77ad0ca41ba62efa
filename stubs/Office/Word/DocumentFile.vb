' A plain stand-in for Word (Microsoft.Office.Interop.Word), written for this project's runs and
' tests: reading and writing a document's text, and printing it.

Namespace Microsoft.Office.Interop.Word

    Friend Module DocumentFile

        Private ReadOnly w As XNamespace = "http://schemas.openxmlformats.org/wordprocessingml/2006/main"

        ''' <summary>The text of a .docx (one line per paragraph) or of any other file.</summary>
        Friend Function ReadText(ByVal path As String) As String
            If Not IO.File.Exists(path) Then Throw New IO.FileNotFoundException("'" & path & "' could not be found.", path)
            Try
                Using zip As New IO.Compression.ZipArchive(IO.File.OpenRead(path), IO.Compression.ZipArchiveMode.Read)
                    Dim entry = zip.GetEntry("word/document.xml")
                    If entry IsNot Nothing Then
                        Using s = entry.Open()
                            Dim body = XDocument.Load(s).Descendants(w + "p")
                            ' Only the text of w:t elements is kept. Tabs, line breaks inside a
                            ' paragraph and all formatting are lost, and each table-cell paragraph
                            ' becomes a line of its own, unlike a document Word opens.
                            Return String.Join(vbCrLf, body.Select(Function(p) String.Concat(p.Descendants(w + "t").Select(Function(t) t.Value))))
                        End Using
                    End If
                End Using
            Catch ex As IO.InvalidDataException
                ' Not a zip package: plain text.
            End Try
            ' A binary .doc, an RTF file or any other non-zip file is read as raw text with its
            ' markup included, where Word would convert it.
            Return IO.File.ReadAllText(path)
        End Function

        ''' <summary>Word XML formats (12, 16; or a .docx name with no format): a .docx with one
        ''' paragraph per line. HTML formats (8, 10): a simple HTML page. Else plain text.</summary>
        Friend Sub Save(ByVal text As String, ByVal path As String, ByVal format As Integer)
            Dim folder As String = IO.Path.GetDirectoryName(path)
            If folder.Length > 0 Then IO.Directory.CreateDirectory(folder)
            Dim lines() As String = text.Split(New String() {vbCrLf, vbLf, vbFormFeed}, StringSplitOptions.None)
            If format = WdSaveFormat.wdFormatXMLDocument OrElse format = WdSaveFormat.wdFormatDocumentDefault OrElse (format < 0 AndAlso path.EndsWith(".docx", StringComparison.OrdinalIgnoreCase)) Then
                If IO.File.Exists(path) Then IO.File.Delete(path)
                Using zip As New IO.Compression.ZipArchive(IO.File.Create(path), IO.Compression.ZipArchiveMode.Create)
                    AddEntry(zip, "[Content_Types].xml", New XElement(XName.Get("Types", "http://schemas.openxmlformats.org/package/2006/content-types"),
                        New XElement(XName.Get("Default", "http://schemas.openxmlformats.org/package/2006/content-types"), New XAttribute("Extension", "rels"), New XAttribute("ContentType", "application/vnd.openxmlformats-package.relationships+xml")),
                        New XElement(XName.Get("Default", "http://schemas.openxmlformats.org/package/2006/content-types"), New XAttribute("Extension", "xml"), New XAttribute("ContentType", "application/xml")),
                        New XElement(XName.Get("Override", "http://schemas.openxmlformats.org/package/2006/content-types"), New XAttribute("PartName", "/word/document.xml"), New XAttribute("ContentType", "application/vnd.openxmlformats-officedocument.wordprocessingml.document.main+xml"))))
                    AddEntry(zip, "_rels/.rels", New XElement(XName.Get("Relationships", "http://schemas.openxmlformats.org/package/2006/relationships"),
                        New XElement(XName.Get("Relationship", "http://schemas.openxmlformats.org/package/2006/relationships"), New XAttribute("Id", "rId1"), New XAttribute("Type", "http://schemas.openxmlformats.org/officeDocument/2006/relationships/officeDocument"), New XAttribute("Target", "word/document.xml"))))
                    AddEntry(zip, "word/document.xml", New XElement(w + "document", New XAttribute(XNamespace.Xmlns + "w", w.NamespaceName),
                        New XElement(w + "body", lines.Select(Function(l) New XElement(w + "p", New XElement(w + "r", New XElement(w + "t", New XAttribute(XNamespace.Xml + "space", "preserve"), l)))))))
                End Using
            ElseIf format = WdSaveFormat.wdFormatHTML OrElse format = WdSaveFormat.wdFormatFilteredHTML Then
                Dim html As New XElement("html", New XElement("body", lines.Select(Function(l) New XElement("p", l))))
                IO.File.WriteAllText(path, html.ToString())
            Else
                ' wdFormatDocument, wdFormatRTF and wdFormatPDF all end up here as plain text
                ' under the given name, while Word writes a binary document, RTF or PDF.
                IO.File.WriteAllText(path, text)
            End If
        End Sub

        Private Sub AddEntry(ByVal zip As IO.Compression.ZipArchive, ByVal name As String, ByVal root As XElement)
            Using s = zip.CreateEntry(name).Open()
                root.Save(s)
            End Using
        End Sub

        ''' <summary>Prints the text, a page a form feed or as many lines as fit, on the named
        ''' printer (or the default one).</summary>
        Friend Sub Print(ByVal text As String, ByVal title As String, ByVal printer As String, ByVal copies As Integer)
            Dim pages = text.Split(ChrW(12)).Select(Function(p) New Queue(Of String)(p.Split(New String() {vbCrLf, vbLf}, StringSplitOptions.None))).ToList()
            Dim page As Integer = 0
            Using document As New Drawing.Printing.PrintDocument()
                document.DocumentName = title
                If Not String.IsNullOrEmpty(printer) Then document.PrinterSettings.PrinterName = printer
                document.PrinterSettings.Copies = CShort(Math.Max(1, copies))
                ' Text is printed in a fixed 10-point Courier New, where Word prints the
                ' document's own formatting.
                Using font As New Drawing.Font("Courier New", 10)
                    AddHandler document.PrintPage,
                        Sub(sender As Object, e As Drawing.Printing.PrintPageEventArgs)
                            ' Mono's printer graphics takes a unit for a point, the bounds are in hundredths of an inch.
                            If Type.GetType("Mono.Runtime") IsNot Nothing Then e.Graphics.ScaleTransform(0.72F, 0.72F)
                            Dim y As Single = e.MarginBounds.Top
                            Dim lines = pages(page)
                            Do While lines.Count > 0 AndAlso y + font.GetHeight(e.Graphics) <= e.MarginBounds.Bottom
                                e.Graphics.DrawString(lines.Dequeue(), font, Drawing.Brushes.Black, e.MarginBounds.Left, y)
                                y += font.GetHeight(e.Graphics)
                            Loop
                            If lines.Count = 0 Then page += 1
                            e.HasMorePages = page < pages.Count
                        End Sub
                    document.Print()
                End Using
            End Using
        End Sub

    End Module

End Namespace
