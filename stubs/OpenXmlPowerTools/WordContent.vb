' A small stand-in, written for this project over DocumentFormat.OpenXml: the parts of a Word
' document that hold its text, and reading and writing a part's XML as an XDocument.

Imports System.IO
Imports System.Runtime.CompilerServices
Imports DocumentFormat.OpenXml.Packaging

Namespace OpenXmlPowerTools

    Friend Module WordContent

        Friend ReadOnly W As XNamespace = "http://schemas.openxmlformats.org/wordprocessingml/2006/main"

        ''' <summary>The main document, its headers and footers, footnotes and endnotes.</summary>
        Friend Function TextParts(ByVal doc As WordprocessingDocument) As List(Of OpenXmlPart)
            Dim parts As New List(Of OpenXmlPart)
            Dim main As MainDocumentPart = doc.MainDocumentPart
            If main Is Nothing Then Return parts
            parts.Add(main)
            parts.AddRange(main.HeaderParts)
            parts.AddRange(main.FooterParts)
            If main.FootnotesPart IsNot Nothing Then parts.Add(main.FootnotesPart)
            If main.EndnotesPart IsNot Nothing Then parts.Add(main.EndnotesPart)
            Return parts
        End Function

        ''' <summary>Replaces the element by its child nodes.</summary>
        Friend Sub Unwrap(ByVal element As XElement)
            If element.Parent IsNot Nothing Then element.ReplaceWith(element.Nodes().ToList())
        End Sub

    End Module

End Namespace

Namespace OpenXmlPowerTools.Markup

    Public Module PartXml

        ''' <summary>
        ''' The part's XML, or Nothing when the part is empty. A tree the SDK has loaded (and may
        ''' have changed) is written to the part first, so the XML read is the current one.
        ''' </summary>
        <Extension()>
        Public Function GetXDocument(ByVal part As OpenXmlPart) As XDocument
            If part.IsRootElementLoaded AndAlso part.RootElement IsNot Nothing Then part.RootElement.Save()
            Using s As Stream = part.GetStream(FileMode.Open, FileAccess.Read)
                Using buffer As New MemoryStream
                    s.CopyTo(buffer)
                    If buffer.Length = 0 Then Return Nothing
                    buffer.Position = 0
                    Return XDocument.Load(buffer, LoadOptions.PreserveWhitespace)
                End Using
            End Using
        End Function

        ''' <summary>
        ''' Writes the XML into the part. A tree the SDK has loaded is read again from it, so a
        ''' later save of that tree does not put the old XML back.
        ''' </summary>
        <Extension()>
        Public Sub PutXDocument(ByVal part As OpenXmlPart, ByVal document As XDocument)
            Using s As Stream = part.GetStream(FileMode.Create, FileAccess.Write)
                document.Save(s, SaveOptions.DisableFormatting)
            End Using
            If part.IsRootElementLoaded AndAlso part.RootElement IsNot Nothing Then part.RootElement.Reload()
        End Sub

    End Module

End Namespace
