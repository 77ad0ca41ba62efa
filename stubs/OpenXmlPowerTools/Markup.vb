' A small stand-in, written for this project over DocumentFormat.OpenXml: stripping the markup
' that splits a Word document's text into pieces (comments, content controls, field codes,
' proofing and rsid marks, smart tags, soft hyphens, permissions, rendered page breaks), so that
' the text lies in plain runs; adjacent runs of the same formatting are then joined.

Imports DocumentFormat.OpenXml.Packaging

Namespace OpenXmlPowerTools.Markup

    ''' <summary>What SimplifyMarkup strips; every setting is off until set.</summary>
    Public Class SimplifyMarkupSettings
        Public Property RemoveComments As Boolean
        Public Property RemoveContentControls As Boolean
        Public Property RemoveFieldCodes As Boolean
        Public Property RemoveLastRenderedPageBreak As Boolean
        Public Property RemovePermissions As Boolean
        Public Property RemoveProof As Boolean
        Public Property RemoveRsidInfo As Boolean
        Public Property RemoveSmartTags As Boolean
        Public Property RemoveSoftHyphens As Boolean
    End Class

    Public Class MarkupSimplifier

        ''' <summary>Simplifies every text part of the document in place.</summary>
        Public Shared Sub SimplifyMarkup(ByVal doc As WordprocessingDocument, ByVal settings As SimplifyMarkupSettings)
            For Each part As OpenXmlPart In TextParts(doc)
                Dim xml As XDocument = part.GetXDocument()
                If xml IsNot Nothing AndAlso Simplify(xml.Root, settings) Then part.PutXDocument(xml)
            Next
            Dim main As MainDocumentPart = doc.MainDocumentPart
            If main Is Nothing Then Return
            If settings.RemoveComments AndAlso main.WordprocessingCommentsPart IsNot Nothing Then
                main.DeletePart(main.WordprocessingCommentsPart)
            End If
            If settings.RemoveRsidInfo AndAlso main.DocumentSettingsPart IsNot Nothing Then
                Dim xml As XDocument = main.DocumentSettingsPart.GetXDocument()
                If xml IsNot Nothing AndAlso xml.Root.Elements(W + "rsids").Any() Then
                    xml.Root.Elements(W + "rsids").Remove()
                    main.DocumentSettingsPart.PutXDocument(xml)
                End If
            End If
        End Sub

        ''' <summary>True when anything under the root changed.</summary>
        Private Shared Function Simplify(ByVal root As XElement, ByVal settings As SimplifyMarkupSettings) As Boolean
            Dim before As String = root.ToString(SaveOptions.DisableFormatting)
            Dim emptied As New HashSet(Of XElement)

            ' Wrappers: innermost first, each replaced by its content.
            If settings.RemoveContentControls Then
                For Each sdt As XElement In root.Descendants(W + "sdt").Reverse().ToList()
                    Dim content As XElement = sdt.Element(W + "sdtContent")
                    If content Is Nothing Then sdt.Remove() Else sdt.ReplaceWith(content.Nodes().ToList())
                Next
            End If
            If settings.RemoveSmartTags Then
                For Each tag As XElement In root.Descendants(W + "smartTag").Reverse().ToList()
                    tag.Elements(W + "smartTagPr").Remove()
                    Unwrap(tag)
                Next
            End If

            ' Marks that carry no text.
            Dim names As New List(Of String)
            If settings.RemoveComments Then names.AddRange({"commentRangeStart", "commentRangeEnd", "commentReference"})
            If settings.RemovePermissions Then names.AddRange({"permStart", "permEnd"})
            If settings.RemoveProof Then names.AddRange({"proofErr", "noProof"})
            If settings.RemoveSoftHyphens Then names.Add("softHyphen")
            If settings.RemoveLastRenderedPageBreak Then names.Add("lastRenderedPageBreak")
            For Each e As XElement In root.Descendants().Where(Function(d) d.Name.Namespace = W AndAlso names.Contains(d.Name.LocalName)).ToList()
                If e.Parent.Name = W + "r" Then emptied.Add(e.Parent)
                e.Remove()
            Next

            If settings.RemoveFieldCodes Then RemoveFields(root, emptied)

            If settings.RemoveRsidInfo Then
                For Each e As XElement In root.DescendantsAndSelf()
                    e.Attributes().Where(Function(a) a.Name.Namespace = W AndAlso a.Name.LocalName.StartsWith("rsid")).Remove()
                Next
            End If

            ' Runs left with nothing but their properties go.
            For Each run As XElement In emptied
                If run.Parent IsNot Nothing AndAlso Not run.Elements().Any(Function(e) e.Name <> W + "rPr") Then run.Remove()
            Next

            JoinRuns(root)
            Return root.ToString(SaveOptions.DisableFormatting) <> before
        End Function

        ''' <summary>
        ''' Keeps each field's result and drops its code: w:fldSimple gives way to its content; for
        ''' a complex field (w:fldChar begin, code, separate, result, end) the fldChar marks and
        ''' everything between begin and separate go. Nested fields are followed with a stack.
        ''' </summary>
        Private Shared Sub RemoveFields(ByVal root As XElement, ByVal emptied As HashSet(Of XElement))
            For Each simple As XElement In root.Descendants(W + "fldSimple").Reverse().ToList()
                simple.Elements(W + "fldData").Remove()
                Unwrap(simple)
            Next

            ' True on the stack = still in the field's code; False = in its result.
            Dim fields As New Stack(Of Boolean)
            For Each run As XElement In root.Descendants(W + "r").ToList()
                For Each child As XElement In run.Elements().ToList()
                    If child.Name = W + "rPr" Then Continue For
                    If child.Name = W + "fldChar" Then
                        Select Case CStr(child.Attribute(W + "fldCharType"))
                            Case "begin"
                                fields.Push(True)
                            Case "separate"
                                If fields.Count > 0 Then fields.Pop() : fields.Push(False)
                            Case "end"
                                If fields.Count > 0 Then fields.Pop()
                        End Select
                        child.Remove()
                        emptied.Add(run)
                    ElseIf child.Name = W + "instrText" OrElse fields.Contains(True) Then
                        child.Remove()
                        emptied.Add(run)
                    End If
                Next
            Next
        End Sub

        ''' <summary>
        ''' Joins each run into the one before it when both hold only text and have the same run
        ''' properties, so text split over several runs (by rsid or proofing marks) is in one w:t.
        ''' </summary>
        Private Shared Sub JoinRuns(ByVal root As XElement)
            For Each run As XElement In root.Descendants(W + "r").ToList()
                If run.Parent Is Nothing OrElse Not IsTextRun(run) Then Continue For
                Dim previous As XElement = TryCast(run.PreviousNode, XElement)
                If previous Is Nothing OrElse previous.Name <> W + "r" OrElse Not IsTextRun(previous) Then Continue For
                If Not XNode.DeepEquals(previous.Element(W + "rPr"), run.Element(W + "rPr")) Then Continue For
                Dim text As String = String.Concat(previous.Elements(W + "t").Concat(run.Elements(W + "t")).Select(Function(t) t.Value))
                previous.Elements(W + "t").Remove()
                previous.Add(New XElement(W + "t", New XAttribute(XNamespace.Xml + "space", "preserve"), text))
                run.Remove()
            Next
        End Sub

        Private Shared Function IsTextRun(ByVal run As XElement) As Boolean
            Dim content = run.Elements().Where(Function(e) e.Name <> W + "rPr").ToList()
            Return content.Count > 0 AndAlso content.All(Function(e) e.Name = W + "t")
        End Function

    End Class

End Namespace
