' A small stand-in, written for this project over DocumentFormat.OpenXml: finding and accepting
' the tracked revisions (insertions, deletions, moves and property changes) of a Word document.

Imports DocumentFormat.OpenXml.Packaging
Imports OpenXmlPowerTools.Markup

Namespace OpenXmlPowerTools.Revisions

    Friend Module RevisionMarkup

        ''' <summary>The WordprocessingML elements that record a tracked change.</summary>
        Friend ReadOnly RevisionNames As New HashSet(Of String) From {
            "ins", "del", "moveFrom", "moveTo",
            "moveFromRangeStart", "moveFromRangeEnd", "moveToRangeStart", "moveToRangeEnd",
            "rPrChange", "pPrChange", "sectPrChange", "tblPrChange", "trPrChange", "tcPrChange",
            "tblGridChange", "tblPrExChange", "numberingChange", "cellIns", "cellDel", "cellMerge",
            "customXmlInsRangeStart", "customXmlInsRangeEnd", "customXmlDelRangeStart", "customXmlDelRangeEnd",
            "customXmlMoveFromRangeStart", "customXmlMoveFromRangeEnd", "customXmlMoveToRangeStart", "customXmlMoveToRangeEnd"}

        Friend Function IsRevision(ByVal e As XElement) As Boolean
            Return e.Name.Namespace = W AndAlso RevisionNames.Contains(e.Name.LocalName)
        End Function

        ''' <summary>True for an ins/del/moveFrom/moveTo that marks a paragraph mark (in w:rPr) or a
        ''' table row (in w:trPr) rather than wrapping content.</summary>
        Private Function IsMarker(ByVal e As XElement) As Boolean
            Return e.Parent IsNot Nothing AndAlso (e.Parent.Name = W + "rPr" OrElse e.Parent.Name = W + "trPr")
        End Function

        ''' <summary>Accepts every tracked change under the root; True when anything changed.</summary>
        Friend Function Accept(ByVal root As XElement) As Boolean
            Dim revisions As List(Of XElement) = root.Descendants().Where(AddressOf IsRevision).ToList()
            If revisions.Count = 0 Then Return False

            ' Deleted rows and cells go with their content.
            For Each e As XElement In revisions
                Dim name As String = e.Name.LocalName
                If (name = "del" OrElse name = "moveFrom") AndAlso e.Parent IsNot Nothing AndAlso e.Parent.Name = W + "trPr" Then
                    Dim row As XElement = e.Parent.Parent
                    If row IsNot Nothing AndAlso row.Parent IsNot Nothing Then row.Remove()
                ElseIf name = "cellDel" Then
                    Dim cell As XElement = e.Ancestors(W + "tc").FirstOrDefault()
                    If cell IsNot Nothing AndAlso cell.Parent IsNot Nothing Then cell.Remove()
                End If
            Next

            ' A deleted paragraph mark joins the paragraph to the one that follows it (last first,
            ' so a run of joined paragraphs ends up in order).
            Dim joined As List(Of XElement) = root.Descendants(W + "p").Where(
                Function(p) p.Elements(W + "pPr").Elements(W + "rPr").Elements().Any(Function(m) m.Name = W + "del" OrElse m.Name = W + "moveFrom")).ToList()
            joined.Reverse()
            For Each p As XElement In joined
                Dim nextElement As XElement = p.ElementsAfterSelf().FirstOrDefault()
                If nextElement IsNot Nothing AndAlso nextElement.Name = W + "p" Then
                    Dim content As List(Of XNode) = p.Nodes().Where(Function(n) Not (TypeOf n Is XElement AndAlso DirectCast(n, XElement).Name = W + "pPr")).ToList()
                    Dim nextProperties As XElement = nextElement.Element(W + "pPr")
                    If nextProperties IsNot Nothing Then nextProperties.AddAfterSelf(content) Else nextElement.AddFirst(content)
                    p.Remove()
                End If
            Next

            ' Deleted and moved-away content goes; inserted and moved-here content stays without
            ' its wrapper; the old properties of a property change and all markers go.
            For Each e As XElement In revisions
                If e.Parent Is Nothing Then Continue For
                Select Case e.Name.LocalName
                    Case "del", "moveFrom"
                        e.Remove()
                    Case "ins", "moveTo"
                        If IsMarker(e) Then e.Remove() Else Unwrap(e)
                    Case Else
                        e.Remove()
                End Select
            Next

            ' A table whose every row was deleted goes too.
            For Each table As XElement In root.Descendants(W + "tbl").Where(Function(t) Not t.Elements(W + "tr").Any()).ToList()
                table.Remove()
            Next
            Return True
        End Function

    End Module

    Public Class RevisionTracker

        ''' <summary>True when any text part of the document holds a tracked change.</summary>
        Public Shared Function HasTrackedRevisions(ByVal doc As WordprocessingDocument) As Boolean
            For Each part As OpenXmlPart In TextParts(doc)
                Dim xml As XDocument = part.GetXDocument()
                If xml IsNot Nothing AndAlso xml.Root.Descendants().Any(AddressOf IsRevision) Then Return True
            Next
            Return False
        End Function

    End Class

    Public Class RevisionAccepter

        ''' <summary>Accepts every tracked change of the document, in place.</summary>
        Public Shared Sub AcceptRevisions(ByVal doc As WordprocessingDocument)
            For Each part As OpenXmlPart In TextParts(doc)
                Dim xml As XDocument = part.GetXDocument()
                If xml IsNot Nothing AndAlso Accept(xml.Root) Then part.PutXDocument(xml)
            Next
        End Sub

    End Class

End Namespace
