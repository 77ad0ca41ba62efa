' Holds the bytes of a Word package in this memory stream and keeps an Open XML
' WordprocessingDocument opened over those same bytes, so the document can be edited in place and
' then saved out. Open and CreateTemplate fill the stream and link the package, and most other
' members reach the package through WordDocument, which is Nothing until one of them or
' LinkWordDocument has run. The Append methods add content to the body, and CopyTo or Save write
' pending part changes, close the package so it flushes into the stream, reopen it, and copy the
' bytes out. GetFields and ReplaceText first simplify the document, which changes it permanently,
' and then work on the XML of the main part. ReplaceText writes the edited XML back and reopens
' the package.
Option Strict On
Option Explicit On

Imports System.IO
Imports DocumentFormat.OpenXml
Imports DocumentFormat.OpenXml.Packaging
Imports DocumentFormat.OpenXml.Drawing.Wordprocessing
Imports DocumentFormat.OpenXml.Drawing.Pictures
Imports OpenXmlPowerTools.Markup


Namespace Global.WIC.OpenXml
Public Class WordProcessingDocument
	Inherits MemoryStream

	''' <summary>
	''' The package opened over this stream's own bytes. It is Nothing after Clear or Rollback until
	''' Open, CreateTemplate or LinkWordDocument runs, and every getter below returns Nothing while
	''' it is absent.
	''' </summary>
	Private WithEvents mWordprocessingDocument As DocumentFormat.OpenXml.Packaging.WordprocessingDocument
	''' <summary>
	''' Paragraphs whose text became empty during one public ReplaceText call. The list is reset at
	''' the start of each call and read at its end to drop blank paragraphs or table rows.
	''' </summary>
	Private mNullMergeContainers As List(Of System.Xml.Linq.XElement)

	''' <summary>
	''' Returns the linked package, which is Nothing when none is open.
	''' </summary>
	Public Shared Narrowing Operator CType(ByVal wps As WordProcessingDocument) As DocumentFormat.OpenXml.Packaging.WordprocessingDocument
		Return wps.WordDocument
	End Operator

	''' <summary>
	''' Returns Nothing when no package is linked or the package has no main part yet.
	''' </summary>
	Public Shared Narrowing Operator CType(ByVal wps As WordProcessingDocument) As MainDocumentPart
		Return wps.MainDocumentPart
	End Operator

#Region "Getters"

	Private ReadOnly Property DocumentPart As DocumentFormat.OpenXml.Wordprocessing.Document
		Get
			If MainDocumentPart IsNot Nothing Then
				Return MainDocumentPart.Document
			End If
			Return Nothing
		End Get
	End Property

	''' <summary>
	''' Takes the first settings part under the main part, or Nothing when there is none or no main
	''' part exists.
	''' </summary>
	Private ReadOnly Property DocumentSettingsPart As DocumentSettingsPart
		Get
			If MainDocumentPart IsNot Nothing Then
				Dim oSettingsParts As IEnumerable(Of DocumentSettingsPart) = MainDocumentPart.GetPartsOfType(Of DocumentSettingsPart)()

				If oSettingsParts IsNot Nothing AndAlso oSettingsParts.Count > 0 Then
					Return oSettingsParts(0)
				Else
					Return Nothing
				End If

			Else
				Return Nothing
			End If
		End Get
	End Property

	Private ReadOnly Property DocumentSettings As DocumentFormat.OpenXml.Wordprocessing.Settings
		Get
			If DocumentSettingsPart IsNot Nothing Then
				Return DocumentSettingsPart.Settings
			End If
			Return Nothing
		End Get
	End Property

	Public ReadOnly Property Body As DocumentFormat.OpenXml.Wordprocessing.Body
		Get
			If DocumentPart IsNot Nothing Then
				Return DocumentPart.Body
			End If
			Return Nothing
		End Get
	End Property

	Public ReadOnly Property MainDocumentPart As MainDocumentPart
		Get
			If WordDocument IsNot Nothing Then
				Return WordDocument.MainDocumentPart
			End If
			Return Nothing
		End Get
	End Property

	Private ReadOnly Property WordDocument As DocumentFormat.OpenXml.Packaging.WordprocessingDocument
		Get
			Return mWordprocessingDocument
		End Get
	End Property

	''' <summary>
	''' Same lookup as DocumentSettingsPart, but for the web settings part.
	''' </summary>
	Private ReadOnly Property WebSettingsPart As WebSettingsPart
		Get
			If MainDocumentPart IsNot Nothing Then
				Dim oWebSettingsParts As IEnumerable(Of WebSettingsPart) = MainDocumentPart.GetPartsOfType(Of WebSettingsPart)()

				If oWebSettingsParts IsNot Nothing AndAlso oWebSettingsParts.Count > 0 Then
					Return oWebSettingsParts(0)
				Else
					Return Nothing
				End If

			Else
				Return Nothing
			End If
		End Get
	End Property

	Private ReadOnly Property WebSettings As DocumentFormat.OpenXml.Wordprocessing.WebSettings
		Get
			If WebSettingsPart IsNot Nothing Then
				Return WebSettingsPart.WebSettings
			End If
			Return Nothing
		End Get
	End Property

#End Region

	''' <summary>
	''' Snapshots the current bytes before disposing the package, because disposing a package opened
	''' with auto-save may write in-memory part changes into this stream. Writing the snapshot back
	''' afterwards undoes those changes. The Finally block still restores the snapshot, or leaves
	''' the stream empty, when Dispose throws. The package is left unlinked, so LinkWordDocument or
	''' Open must run before further edits.
	''' </summary>
	Public Sub Rollback()
		Dim oNewArray() As Byte = Nothing
		Try
			oNewArray = ToArray()
			WordDocument.Dispose()
		Finally
			mWordprocessingDocument = Nothing
			If oNewArray IsNot Nothing AndAlso oNewArray.Length > 0 Then
				SetLength(0)
				Position = 0
				Write(oNewArray, 0, oNewArray.Length)
			Else
				SetLength(0)
				Position = 0
			End If
			If oNewArray IsNot Nothing Then
				Erase oNewArray
				oNewArray = Nothing
			End If
		End Try
	End Sub

	''' <summary>
	''' Saves the document, settings and web settings DOMs into their parts, then closes the package
	''' so it writes every part into this stream. Saving first matters because a package made by
	''' CreateTemplate has auto-save off. The package is then reopened so this instance stays usable
	''' after the copy. A linked package is required, because Close is called on WordDocument
	''' without a check.
	''' </summary>
	Public Overloads Sub CopyTo(ByVal destination As System.IO.Stream)
		If DocumentPart IsNot Nothing Then
			DocumentPart.Save()
		End If
		If DocumentSettings IsNot Nothing Then
			DocumentSettings.Save()
		End If
		If WebSettings IsNot Nothing Then
			WebSettings.Save()
		End If
		WordDocument.Close()
		LinkWordDocument()

		Common.Streams.CopyStream(Me, destination)

		Position = 0
	End Sub

	''' <summary>
	''' A missing file raises FileNotFoundException with the path. Otherwise the file is read
	''' through the stream overload and closed again.
	''' </summary>
	Public Overloads Sub Open(ByVal sPath As String)
		If File.Exists(sPath) Then
			Using oFS As FileStream = File.OpenRead(sPath)
				Open(oFS)
			End Using
		Else
			Throw New FileNotFoundException("Unable to open file.", sPath)
		End If
	End Sub

	''' <summary>
	''' Disposes any current package and empties the stream, then copies the source in and opens it
	''' as an editable package. If the bytes are not a valid package, the open throws and no package
	''' stays linked.
	''' </summary>
	Public Overloads Sub Open(ByVal source As System.IO.Stream)
		Clear()
		Common.Streams.CopyStream(source, Me)
		LinkWordDocument()
	End Sub

	''' <summary>
	''' Creates the target folder only when the path has a directory part, so a bare file name is
	''' written relative to the current directory. FileMode.Create truncates an existing file.
	''' </summary>
	Public Overloads Sub Save(ByVal sPath As String)
		If Not String.IsNullOrEmpty(System.IO.Path.GetDirectoryName(sPath)) AndAlso Not IO.Directory.Exists(System.IO.Path.GetDirectoryName(sPath)) Then
			System.IO.Directory.CreateDirectory(System.IO.Path.GetDirectoryName(sPath))
		End If
		Using oFS As FileStream = File.Open(sPath, FileMode.Create)
			CopyTo(oFS)
			oFS.Flush()
		End Using
	End Sub

	Public Overloads Sub Save(ByVal destination As IO.Stream)
		CopyTo(destination)
	End Sub

#Region "Document Append Methods"

	''' <summary>
	''' Discards any current contents and builds an empty document in dependency order: a new
	''' package, then the main part, then the root Document, then an empty Body.
	''' </summary>
	Public Sub CreateTemplate()
		AppendWordDocument()
		AppendMainDocumentPart()
		AppendDocumentPart()
		AppendBodyPart()
	End Sub

	''' <summary>
	''' Empties the stream before creating a new package over it. The package is created with
	''' auto-save off, so part content reaches the stream only through explicit Save calls such as
	''' those in CopyTo.
	''' </summary>
	Private Sub AppendWordDocument(Optional ByVal bAutoCommit As Boolean = True)
		Position = 0
		SetLength(0)
		mWordprocessingDocument = DocumentFormat.OpenXml.Packaging.WordprocessingDocument.Create(Me, WordprocessingDocumentType.Document, False)
	End Sub

	''' <summary>
	''' Rewinds before opening because the package reader starts at the current position. The
	''' reference is replaced without disposing any earlier package, so callers close or dispose the
	''' old one first, as CopyTo and ReplaceText do.
	''' </summary>
	Public Sub LinkWordDocument()
		Position = 0
		mWordprocessingDocument = DocumentFormat.OpenXml.Packaging.WordprocessingDocument.Open(Me, True)
	End Sub

	''' <summary>
	''' With no linked package, reopens existing bytes, or creates a fresh package when the stream
	''' is empty, before adding the main part.
	''' </summary>
	Private Sub AppendMainDocumentPart()
		If mWordprocessingDocument Is Nothing Then
			If Length > 0 Then
				LinkWordDocument()
			Else
				AppendWordDocument()
			End If
		End If
		mWordprocessingDocument.AddMainDocumentPart()
	End Sub

	''' <summary>
	''' Assigns a new root Document that declares the namespace prefixes listed below, replacing any
	''' root the main part already had. The main part is created first if it is missing.
	''' </summary>
	Private Sub AppendDocumentPart()
		If MainDocumentPart Is Nothing Then
			AppendMainDocumentPart()
		End If
		Dim oDocument As New DocumentFormat.OpenXml.Wordprocessing.Document
		With oDocument
			.AddNamespaceDeclaration("ve", "http://schemas.openxmlformats.org/markup-compatibility/2006")
			.AddNamespaceDeclaration("o", "urn:schemas-microsoft-com:office:office")
			.AddNamespaceDeclaration("r", "http://schemas.openxmlformats.org/officeDocument/2006/relationships")
			.AddNamespaceDeclaration("m", "http://schemas.openxmlformats.org/officeDocument/2006/math")
			.AddNamespaceDeclaration("v", "urn:schemas-microsoft-com:vml")
			.AddNamespaceDeclaration("wp", "http://schemas.openxmlformats.org/drawingml/2006/wordprocessingDrawing")
			.AddNamespaceDeclaration("w10", "urn:schemas-microsoft-com:office:word")
			.AddNamespaceDeclaration("w", "http://schemas.openxmlformats.org/wordprocessingml/2006/main")
			.AddNamespaceDeclaration("wne", "http://schemas.microsoft.com/office/word/2006/wordml")
		End With
		mWordprocessingDocument.MainDocumentPart.Document = oDocument
	End Sub

	''' <summary>
	''' Creates the root and main part on demand, then adds an empty Body under the root.
	''' </summary>
	Private Sub AppendBodyPart()
		If DocumentPart Is Nothing Then
			AppendDocumentPart()
		End If
		Dim oBody As New DocumentFormat.OpenXml.Wordprocessing.Body
		DocumentPart.AppendChild(Of DocumentFormat.OpenXml.Wordprocessing.Body)(oBody)
	End Sub

	''' <summary>
	''' Adds a settings part under the main part, creating the main part if needed.
	''' </summary>
	Private Sub AppendDocumentSettingsPart()
		If MainDocumentPart Is Nothing Then
			AppendMainDocumentPart()
		End If
		MainDocumentPart.AddNewPart(Of DocumentSettingsPart)()
	End Sub

	''' <summary>
	''' Gives the settings part a new Settings root with these prefixes declared. The
	''' AutoCompressPictures setter calls this when no settings exist.
	''' </summary>
	Private Sub AppendDocumentSettings()
		If DocumentSettingsPart Is Nothing Then
			AppendDocumentSettingsPart()
		End If
		Dim oSettings As New DocumentFormat.OpenXml.Wordprocessing.Settings
		With oSettings
			.AddNamespaceDeclaration("o", "urn:schemas-microsoft-com:office:office")
			.AddNamespaceDeclaration("r", "http://schemas.openxmlformats.org/officeDocument/2006/relationships")
			.AddNamespaceDeclaration("m", "http://schemas.openxmlformats.org/officeDocument/2006/math")
			.AddNamespaceDeclaration("v", "urn:schemas-microsoft-com:vml")
			.AddNamespaceDeclaration("w10", "urn:schemas-microsoft-com:office:word")
			.AddNamespaceDeclaration("w", "http://schemas.openxmlformats.org/wordprocessingml/2006/main")
			.AddNamespaceDeclaration("sl", "http://schemas.openxmlformats.org/schemaLibrary/2006/main")
		End With
		DocumentSettingsPart.Settings = oSettings
	End Sub

	''' <summary>
	''' Adds a web settings part under the main part, creating the main part if needed.
	''' </summary>
	Private Sub AppendWebSettingsPart()
		If MainDocumentPart Is Nothing Then
			AppendMainDocumentPart()
		End If
		MainDocumentPart.AddNewPart(Of WebSettingsPart)()
	End Sub

	''' <summary>
	''' Gives the web settings part a new root with the relationship and main prefixes declared.
	''' </summary>
	Private Sub AppendWebSettings()
		If WebSettingsPart Is Nothing Then
			AppendWebSettingsPart()
		End If
		Dim oSettings As New DocumentFormat.OpenXml.Wordprocessing.WebSettings
		With oSettings
			.AddNamespaceDeclaration("r", "http://schemas.openxmlformats.org/officeDocument/2006/relationships")
			.AddNamespaceDeclaration("w", "http://schemas.openxmlformats.org/wordprocessingml/2006/main")
		End With

		WebSettingsPart.WebSettings = oSettings
	End Sub

#End Region

#Region "Appenders"

	'Appends a text stored in a string to a body
	Public Sub AppendText(ByVal sText As String)
		' Creates the body if it is missing, then wraps the whole string in one new paragraph with
		' a single run at the end of the body.
		If Body Is Nothing Then
			AppendBodyPart()
		End If
		Dim oPar As New DocumentFormat.OpenXml.Wordprocessing.Paragraph
		Dim oRun As New DocumentFormat.OpenXml.Wordprocessing.Run
		Dim oText As New DocumentFormat.OpenXml.Wordprocessing.Text(sText)
		oRun.Append(oText)
		oPar.Append(oRun)
		Body.Append(oPar)
	End Sub

	''' <summary>
	''' Opens the file read-only and appends it through the stream overload. The picture is named
	''' inside the document by a new GUID, not by this file name.
	''' </summary>
	Public Sub AppendImage(ByVal sPath As String)
		Using oFS As FileStream = File.Open(sPath, FileMode.Open, FileAccess.Read)
			AppendImage(oFS, System.IO.Path.GetFileName(sPath))
		End Using
	End Sub

	''' <summary>
	''' Copies the source into a private memory stream because it must be read twice: once by
	''' System.Drawing to find the format and pixel size, and once to fill the image part. The new
	''' picture goes in its own paragraph at the end of the body, which is created if missing.
	''' </summary>
	Public Sub AppendImage(ByVal source As IO.Stream, Optional ByVal ImageName As String = Nothing)
		Dim oIType As ImagePartType = Nothing
		Dim oIPart As ImagePart = Nothing
		Dim oDrawing As DocumentFormat.OpenXml.Wordprocessing.Drawing = Nothing
		Dim sNewName As String = Nothing
		If Body Is Nothing Then
			AppendBodyPart()
		End If
		Using oMS As New MemoryStream
			Common.Streams.CopyStream(source, oMS)
			Using oImgCheck As System.Drawing.Image = System.Drawing.Image.FromStream(oMS)
				Dim oGuid As Guid
				Dim lEMUX As Long
				Dim lEMUY As Long
				' The detected format picks the part type and a GUID name with a matching
				' extension, and MemoryBmp is stored as Bmp. Exif and any unrecognised format
				' throw FileLoadException before any part is added, so the package is left
				' unchanged.
				If oImgCheck.RawFormat.Equals(System.Drawing.Imaging.ImageFormat.Bmp) Then
					oIType = ImagePartType.Bmp
					oGuid = Guid.NewGuid
					sNewName = oGuid.ToString & ".bmp"
				ElseIf oImgCheck.RawFormat.Equals(System.Drawing.Imaging.ImageFormat.Emf) Then
					oIType = ImagePartType.Emf
					oGuid = Guid.NewGuid
					sNewName = oGuid.ToString & ".emf"
				ElseIf oImgCheck.RawFormat.Equals(System.Drawing.Imaging.ImageFormat.Exif) Then
					Throw New FileLoadException("Image type of exif is not supported for this interface.")
				ElseIf oImgCheck.RawFormat.Equals(System.Drawing.Imaging.ImageFormat.Gif) Then
					oIType = ImagePartType.Gif
					oGuid = Guid.NewGuid
					sNewName = oGuid.ToString & ".gif"
				ElseIf oImgCheck.RawFormat.Equals(System.Drawing.Imaging.ImageFormat.Icon) Then
					oIType = ImagePartType.Icon
					oGuid = Guid.NewGuid
					sNewName = oGuid.ToString & ".ico"
				ElseIf oImgCheck.RawFormat.Equals(System.Drawing.Imaging.ImageFormat.Jpeg) Then
					oIType = ImagePartType.Jpeg
					oGuid = Guid.NewGuid
					sNewName = oGuid.ToString & ".jpg"
				ElseIf oImgCheck.RawFormat.Equals(System.Drawing.Imaging.ImageFormat.MemoryBmp) Then
					oIType = ImagePartType.Bmp
					oGuid = Guid.NewGuid
					sNewName = oGuid.ToString & ".bmp"
				ElseIf oImgCheck.RawFormat.Equals(System.Drawing.Imaging.ImageFormat.Png) Then
					oIType = ImagePartType.Png
					oGuid = Guid.NewGuid
					sNewName = oGuid.ToString & ".png"
				ElseIf oImgCheck.RawFormat.Equals(System.Drawing.Imaging.ImageFormat.Tiff) Then
					oIType = ImagePartType.Tiff
					oGuid = Guid.NewGuid
					sNewName = oGuid.ToString & ".tiff"
				ElseIf oImgCheck.RawFormat.Equals(System.Drawing.Imaging.ImageFormat.Wmf) Then
					oIType = ImagePartType.Wmf
					oGuid = Guid.NewGuid
					sNewName = oGuid.ToString & ".wmf"
				Else
					Throw New FileLoadException("Unable to determine image type.")
				End If
				' Rewinds the copy because Image.FromStream has already read it, and FeedData
				' reads from the current position.
				oMS.Position = 0
				oIPart = MainDocumentPart.AddImagePart(oIType)
				oIPart.FeedData(oMS)
				' Converts pixels to EMUs at 914400 per inch divided by the image DPI, with the
				' DPI rounded to a whole number by CLng. For example, 960 px at 96 dpi gives 960 *
				' 914400 / 96 = 9144000 EMU, which is 10 inches.
				lEMUX = CLng(((oImgCheck.Width * 914400L) / CLng(oImgCheck.HorizontalResolution)))
				lEMUY = CLng(oImgCheck.Height * 914400L / CLng(oImgCheck.VerticalResolution))
				' The docPr Id is one more than the largest docPr Id already in the body, or 1
				' when there are none; for example, existing ids 1 and 3 give 4. The name is
				' always Picture1. Embed links the blip to the new image part by its relationship
				' id, and both the inline extent and the transform carry the same EMU size.
				oDrawing = New DocumentFormat.OpenXml.Wordprocessing.Drawing(
					New DocumentFormat.OpenXml.Drawing.Wordprocessing.Inline(
						New DocumentFormat.OpenXml.Drawing.Wordprocessing.Extent() With {.Cx = lEMUX, .Cy = lEMUY},
						New DocumentFormat.OpenXml.Drawing.Wordprocessing.EffectExtent() With {.LeftEdge = CType(0L, Int64Value), .TopEdge = CType(0L, Int64Value), .RightEdge = CType(0L, Int64Value), .BottomEdge = CType(0L, Int64Value)},
						New DocumentFormat.OpenXml.Drawing.Wordprocessing.DocProperties() With {.Id = CType(Body.Descendants(Of DocumentFormat.OpenXml.Drawing.Wordprocessing.DocProperties)().Select(Function(d) If(d.Id IsNot Nothing AndAlso d.Id.HasValue, d.Id.Value, 0UI)).DefaultIfEmpty(0UI).Max() + 1UI, UInt32Value), .Name = "Picture1"},
						New DocumentFormat.OpenXml.Drawing.Wordprocessing.NonVisualGraphicFrameDrawingProperties(
							New DocumentFormat.OpenXml.Drawing.GraphicFrameLocks() With {.NoChangeAspect = CType(True, BooleanValue)}),
						New DocumentFormat.OpenXml.Drawing.Graphic(
							New DocumentFormat.OpenXml.Drawing.GraphicData(
								New DocumentFormat.OpenXml.Drawing.Pictures.Picture(
									New DocumentFormat.OpenXml.Drawing.Pictures.NonVisualPictureProperties(
										New DocumentFormat.OpenXml.Drawing.Pictures.NonVisualDrawingProperties() With {.Id = CType(0UI, UInt32Value), .Name = sNewName},
										New DocumentFormat.OpenXml.Drawing.Pictures.NonVisualPictureDrawingProperties()
									),
									New DocumentFormat.OpenXml.Drawing.Pictures.BlipFill(
										New DocumentFormat.OpenXml.Drawing.Blip(
											New DocumentFormat.OpenXml.Drawing.BlipExtensionList(
												New DocumentFormat.OpenXml.Drawing.BlipExtension(
													New DocumentFormat.OpenXml.Office2010.Drawing.UseLocalDpi() With {.Val = CType(True, BooleanValue)}
												) With {.Uri = "28A0092B-C50C-407e-A947-70E740481C1C"}
											)
										) With {.Embed = MainDocumentPart.GetIdOfPart(oIPart),
											.CompressionState = DocumentFormat.OpenXml.Drawing.BlipCompressionValues.None},
										New DocumentFormat.OpenXml.Drawing.Stretch(New DocumentFormat.OpenXml.Drawing.FillRectangle())
									),
									New DocumentFormat.OpenXml.Drawing.Pictures.ShapeProperties(
										New DocumentFormat.OpenXml.Drawing.Transform2D(
											New DocumentFormat.OpenXml.Drawing.Offset() With {.X = CType(0L, Int64Value), .Y = CType(0L, Int64Value)},
											New DocumentFormat.OpenXml.Drawing.Extents() With {.Cx = lEMUX, .Cy = lEMUY}
										),
										New DocumentFormat.OpenXml.Drawing.PresetGeometry(
											New DocumentFormat.OpenXml.Drawing.AdjustValueList()
										) With {.Preset = CType(DocumentFormat.OpenXml.Drawing.ShapeTypeValues.Rectangle, DocumentFormat.OpenXml.Drawing.ShapeTypeValues)}
									)
								)
							) With {.Uri = "http://schemas.openxmlformats.org/drawingml/2006/picture"}
						)
					) With {.DistanceFromTop = CType(0UI, UInt32Value), .DistanceFromBottom = CType(0UI, UInt32Value), .DistanceFromLeft = CType(0UI, UInt32Value), .DistanceFromRight = CType(0UI, UInt32Value)}
				)

				' Each picture becomes its own paragraph containing a single run at the end of the
				' body.
				Body.AppendChild(Of DocumentFormat.OpenXml.Wordprocessing.Paragraph)(
					New DocumentFormat.OpenXml.Wordprocessing.Paragraph(
						New DocumentFormat.OpenXml.Wordprocessing.Run(
							oDrawing
						)
					)
				)
			End Using
		End Using
	End Sub

	''' <summary>
	''' Disposes the package before emptying the stream, so anything it flushes on disposal is
	''' discarded with the rest. The base stream members are called directly.
	''' </summary>
	Public Sub Clear()
		If mWordprocessingDocument IsNot Nothing Then
			mWordprocessingDocument.Dispose()
			mWordprocessingDocument = Nothing
		End If
		MyBase.SetLength(0)
		MyBase.Position = 0
	End Sub

#End Region

#Region "Getters"

	''' <summary>
	''' Returns a byte copy of each image part directly under the main part, in the order the
	''' library lists them. Images owned by other parts, such as headers, are not included. A main
	''' part must exist.
	''' </summary>
	Public Function GetImages() As List(Of Byte())
		Dim oResults As New List(Of Byte())
		For Each oPart As ImagePart In MainDocumentPart.ImageParts
			Using oStream As Stream = oPart.GetStream(FileMode.Open, FileAccess.Read)
				Using oMS As New MemoryStream
					Common.Streams.CopyStream(oStream, oMS)
					oResults.Add(oMS.ToArray)
				End Using
			End Using
		Next
		Return oResults
	End Function

	''' <summary>
	''' Finds merge field names written between &lt;&lt; and &gt;&gt; or between « and », in
	''' document order. The pattern allows mixed delimiters, such as «Name&gt;&gt;, and a name
	''' cannot contain any delimiter character. For example, "«First» «First» &lt;&lt;Last&gt;&gt;"
	''' gives First and Last. Reading the text first runs SimplifyDocument, which permanently
	''' changes the document.
	''' </summary>
	Public Function GetFields() As List(Of String)
		Dim sAllText As String = GetRawText()
		Dim sMatches As System.Text.RegularExpressions.MatchCollection = System.Text.RegularExpressions.Regex.Matches(sAllText.ToString, "(?:<<|«)([^<«»>]*)(?:»|>>)")
		Dim sReplace As String
		Dim oFields As New List(Of String)

		For Each oMatch As System.Text.RegularExpressions.Match In sMatches
			' Strips the delimiter characters from the match. Names are de-duplicated with a
			' case-sensitive Contains.
			sReplace = oMatch.Value.Replace("<<", "").Replace(">>", "").Replace("«", "").Replace("»", "")
			If Not oFields.Contains(sReplace) Then oFields.Add(sReplace)
		Next
		Return oFields
	End Function


#End Region

#Region "Text Manipulation"

	''' <summary>
	''' Changes the document permanently: it accepts any tracked revisions, then removes comments,
	''' content controls, field codes, permission ranges, proofing marks, rsid attributes, smart
	''' tags, soft hyphens and last-rendered page breaks from the package.
	''' </summary>
	Public Sub SimplifyDocument()
		If OpenXmlPowerTools.Revisions.RevisionTracker.HasTrackedRevisions(WordDocument) Then
			OpenXmlPowerTools.Revisions.RevisionAccepter.AcceptRevisions(WordDocument)
		End If

		Dim oSimplify As New OpenXmlPowerTools.Markup.SimplifyMarkupSettings()
		With oSimplify
			.RemoveComments = True
			.RemoveContentControls = True
			.RemoveFieldCodes = True
			.RemoveLastRenderedPageBreak = True
			.RemovePermissions = True
			.RemoveProof = True
			.RemoveRsidInfo = True
			.RemoveSmartTags = True
			.RemoveSoftHyphens = True
			OpenXmlPowerTools.Markup.MarkupSimplifier.SimplifyMarkup(WordDocument, oSimplify)
		End With
	End Sub

	''' <summary>
	''' Simplifies first, then reads the main part's XML as an XDocument and reparses it into an
	''' XmlDocument for the recursive walk. Returns Nothing when the part yields no XML text.
	''' </summary>
	Private Function GetRawText() As String
		SimplifyDocument()
		Dim oDoc As System.Xml.Linq.XDocument = MainDocumentPart.GetXDocument()
		Dim sDocumentContents As String = If(oDoc Is Nothing, Nothing, oDoc.ToString)

		If Not String.IsNullOrEmpty(sDocumentContents) Then
			Dim oXmlDoc As New System.Xml.XmlDocument
			oXmlDoc.LoadXml(sDocumentContents)

			Return ExtractText(oXmlDoc.ChildNodes)
		Else
			Return Nothing
		End If
	End Function

	''' <summary>
	''' Walks nodes by local name, ignoring namespaces. A t node adds its text, cr and br add CRLF,
	''' tab adds a tab, and p recurses then adds CRLF; anything else just recurses. For example,
	''' &lt;w:p&gt;&lt;w:r&gt;&lt;w:t&gt;A&lt;/w:t&gt;&lt;w:tab/&gt;&lt;w:t&gt;B&lt;/w:t&gt;&lt;/w:r&gt;&lt;/w:p&gt;
	''' yields "A", a tab, "B", then CRLF.
	''' </summary>
	Private Function ExtractText(ByRef oXmlNodes As System.Xml.XmlNodeList) As String
		If oXmlNodes Is Nothing OrElse oXmlNodes.Count = 0 Then Return String.Empty

		Dim sbResults As New System.Text.StringBuilder

		For Each oXmlNode As System.Xml.XmlNode In oXmlNodes
			Dim sNodeType As String = oXmlNode.LocalName.ToLower

			Select Case sNodeType
				Case "t"
					sbResults.Append(oXmlNode.InnerText)
				Case "cr"
					sbResults.Append(ControlChars.CrLf)
				Case "br"
					sbResults.Append(ControlChars.CrLf)
				Case "tab"
					sbResults.Append(ControlChars.Tab)
				Case "p"
					sbResults.Append(ExtractText(oXmlNode.ChildNodes))
					sbResults.Append(ControlChars.CrLf)
				Case Else
					sbResults.Append(ExtractText(oXmlNode.ChildNodes))
			End Select

		Next

		Return sbResults.ToString()
	End Function

	''' <summary>
	''' Mirrors the inverse of the doNotAutoCompressPictures setting. It reads True when there are
	''' no settings or no such element. An element with no val reads False, val=true reads False and
	''' val=false reads True. The setter creates the settings and the element when needed, and
	''' stores Not value, so setting False writes val=true.
	''' </summary>
	Public Property AutoCompressPictures As Boolean
		Get
			If DocumentSettings IsNot Nothing Then
				Dim oNoComp As DocumentFormat.OpenXml.Wordprocessing.DoNotAutoCompressPictures = DocumentSettings.GetFirstChild(Of DocumentFormat.OpenXml.Wordprocessing.DoNotAutoCompressPictures)()
				If oNoComp Is Nothing Then
					Return True
				Else
					Return oNoComp.Val IsNot Nothing AndAlso Not DocumentFormat.OpenXml.OnOffValue.ToBoolean(oNoComp.Val)
				End If
			Else
				Return True
			End If
		End Get
		Set(ByVal value As Boolean)
			If DocumentSettings Is Nothing Then AppendDocumentSettings()
			Dim oNoComp As DocumentFormat.OpenXml.Wordprocessing.DoNotAutoCompressPictures = DocumentSettings.GetFirstChild(Of DocumentFormat.OpenXml.Wordprocessing.DoNotAutoCompressPictures)()
			If oNoComp Is Nothing Then
				oNoComp = New DocumentFormat.OpenXml.Wordprocessing.DoNotAutoCompressPictures
				DocumentSettings.Append(oNoComp)
			End If
			oNoComp.Val = DocumentFormat.OpenXml.OnOffValue.FromBoolean(Not value)
		End Set
	End Property

	'Replaces a string with a new string in all other text nodes
	Public Sub ReplaceText(ByVal Texts As List(Of String), _
						   ByVal ReplacementTexts As List(Of String), _
						   Optional ByRef Compare As Microsoft.VisualBasic.CompareMethod = CompareMethod.Text)
		' Applies Texts(i) → ReplacementTexts(i) pairwise and returns silently on null, empty or
		' mismatched lists. Each entry of Texts is used as a regular expression matched ignoring
		' case, so characters such as . or ( keep their regex meaning.
		If Texts Is Nothing OrElse ReplacementTexts Is Nothing Then Exit Sub
		If Texts.Count = 0 OrElse ReplacementTexts.Count = 0 Then Exit Sub
		If Texts.Count <> ReplacementTexts.Count Then Exit Sub
		' Runs the same permanent simplification as GetRawText before editing the XML.
		SimplifyDocument()
		Dim oDoc As System.Xml.Linq.XDocument = MainDocumentPart.GetXDocument()
		If oDoc IsNot Nothing Then
			Dim i As Integer
			Dim x As Integer
			Dim oRemove As System.Xml.Linq.XElement
			If mNullMergeContainers Is Nothing Then
				mNullMergeContainers = New List(Of System.Xml.Linq.XElement)
			Else
				mNullMergeContainers.Clear()
			End If

			' Applies each pair across every w:t before starting the next pair, so a later pattern
			' can match text produced by an earlier one. For example, patterns «A» and X with
			' replacements X and Y turn «A» into Y.
			For i = 0 To Texts.Count - 1
				Dim oNodes As IEnumerable(Of System.Xml.Linq.XElement)
				' Reverse buffers the w:t descendants first, so the helper can replace or insert
				' w:t nodes without breaking this enumeration. Nodes are visited from last to
				' first.
				oNodes = oDoc.Descendants.Where(Function(n) n.Name.LocalName.ToLower = "t").Reverse
				For Each oNode As System.Xml.Linq.XElement In oNodes
					ReplaceText(oNode, Texts(i), ReplacementTexts(i), Compare)
				Next
			Next
			' Handles the collected paragraphs last to first after all replacements.
			' GetNodeForRemoval decides whether to drop the paragraph, its table row or nothing.
			' Remove throws for an element that has no parent, such as a paragraph whose row was
			' already removed, and those errors are swallowed.
			If mNullMergeContainers.Count > 0 Then
				For x = mNullMergeContainers.Count - 1 To 0 Step -1
					oRemove = GetNodeForRemoval(mNullMergeContainers(x))
					If oRemove IsNot Nothing Then
						Try
							oRemove.Remove()
						Catch ex As Exception

						End Try
					End If
				Next
			End If
			' The edited tree replaces the XML of the main part, and then the package is
			' closed and reopened over the stream.
			Using oXmlwriter As System.Xml.XmlWriter = System.Xml.XmlWriter.Create(MainDocumentPart.GetStream(FileMode.Create, FileAccess.Write), New System.Xml.XmlWriterSettings() With {.CloseOutput = True})
				oDoc.Save(oXmlwriter)
			End Using
			WordDocument.Close()
			LinkWordDocument()
		End If
	End Sub

	''' <summary>
	''' Acts only on elements whose text is empty or whitespace. A blank paragraph directly under
	''' the body is returned itself. Inside a table cell, the check moves up to the cell, so the
	''' whole row is returned only when the cell is blank and the row holds no text. For example, a
	''' row with another cell containing 5 is kept. Blank paragraphs anywhere else return Nothing.
	''' </summary>
	Private Function GetNodeForRemoval(ByRef oNode As System.Xml.Linq.XElement) As System.Xml.Linq.XElement
		If oNode IsNot Nothing Then
			Dim sNodeType As String = If(oNode.Name IsNot Nothing, oNode.Name.LocalName, String.Empty)
			Dim sParentNodeType As String = If(oNode.Parent IsNot Nothing AndAlso oNode.Parent.Name IsNot Nothing, oNode.Parent.Name.LocalName, String.Empty)

			If String.IsNullOrEmpty(oNode.Value) OrElse String.IsNullOrEmpty(oNode.Value.Trim) Then
				Select Case sParentNodeType.ToUpper
					Case "BODY"
						Return oNode
					Case "TC"
						Return GetNodeForRemoval(oNode.Parent)
					Case "TR"
						Dim sText As String = String.Empty
						sText = sText & GetNodeText(oNode.Parent)
						If String.IsNullOrEmpty(sText.Trim) Then
							Return oNode.Parent
						End If
				End Select
			End If

		End If
		Return Nothing
	End Function

	''' <summary>
	''' Concatenates the trimmed text found in t elements under the node. The result is used only to
	''' test whether a row is blank.
	''' </summary>
	Private Function GetNodeText(ByRef oNode As System.Xml.Linq.XElement) As String
		Dim sName As String = If(oNode.Name IsNot Nothing, oNode.Name.LocalName, String.Empty)
		Dim sText As String = String.Empty
		If sName.ToUpper = "T" Then
			sText = String.Empty & oNode.Value
		Else
			Dim oNodes As IEnumerable(Of System.Xml.Linq.XElement) = oNode.Descendants
			For Each oDescendantNode As System.Xml.Linq.XElement In oNodes
				sText = sText & GetNodeText(oDescendantNode)
			Next
		End If
		Return sText.Trim
	End Function

#End Region

#Region "Helpers"

	''' <summary>
	''' For a t element: a value that is only a delimiter after trimming, such as a lone « left by a
	''' field split across runs, is cleared. Otherwise, when the pattern matches, the new text
	''' decides one of three outcomes. Whitespace-only text empties the node and queues its
	''' paragraph, text with CR or LF splits it into several nodes, and anything else replaces the
	''' value. Any other element is handled by recursing into its descendants, last to first.
	''' </summary>
	Private Sub ReplaceText( _
	  ByRef oNode As System.Xml.Linq.XElement, _
	  ByRef Text As String, _
	  ByRef ReplacementText As String, _
	  Optional ByRef Compare As Microsoft.VisualBasic.CompareMethod = CompareMethod.Text)

		If oNode.Name.LocalName.ToLower = "t" Then
			Select Case oNode.Value.Trim.ToLower
				Case "<<", ">>", "&lt;&lt;", "&gt;&gt;", "«", "»"
					oNode.Value = String.Empty

				Case Else
					' Skips values shorter than the pattern source string itself.
					If Not String.IsNullOrEmpty(oNode.Value) AndAlso
					   oNode.Value.Length >= Text.Length Then

						If System.Text.RegularExpressions.Regex.IsMatch(oNode.Value, Text, System.Text.RegularExpressions.RegexOptions.IgnoreCase) Then
							Dim sNewText As String = String.Empty & System.Text.RegularExpressions.Regex.Replace(oNode.Value, Text, ReplacementText, System.Text.RegularExpressions.RegexOptions.IgnoreCase)

							' For example, a field «Title» replaced with an empty string leaves an
							' empty w:t, and its enclosing paragraph is queued for possible
							' removal at the end of the public ReplaceText.
							If String.IsNullOrEmpty(sNewText.Trim) Then 'Remove the node all together
								oNode.Value = ""
								' Find the container node @w:p/w of this node and add it to the 
								' null merge containers 
								' For removal later
								Dim oParent As System.Xml.Linq.XElement = GetParentContainer(oNode)
								If oParent IsNot Nothing AndAlso Not mNullMergeContainers.Contains(oParent) Then
									mNullMergeContainers.Add(oParent)
								End If

							ElseIf sNewText.Contains(ControlChars.Cr) OrElse sNewText.Contains(ControlChars.Lf) Then
								' Builds a temporary run of Text, Break, Text... from the
								' LF-separated pieces, then copies each child into the tree as an
								' XElement. The first copy replaces the original node, and each
								' later one goes after the previous because oNode is moved forward
								' each time. For example, "A" LF "B" becomes
								' <w:t>A</w:t><w:br/><w:t>B</w:t> inside the same run.
								Dim oTexts() As String = Common.Utilities.CleanString(sNewText).Split(ControlChars.Lf)
								If oTexts IsNot Nothing AndAlso oTexts.Count > 0 Then
									Dim i As Integer
									Dim oTypedNodes As IEnumerable(Of DocumentFormat.OpenXml.OpenXmlElement)
									Dim oText As New DocumentFormat.OpenXml.Wordprocessing.Run
									For i = 0 To oTexts.Count - 1
										If i > 0 Then
											oText.AppendChild(Of DocumentFormat.OpenXml.Wordprocessing.Break)(New DocumentFormat.OpenXml.Wordprocessing.Break())
										End If
										oText.AppendChild(Of DocumentFormat.OpenXml.Wordprocessing.Text)(New DocumentFormat.OpenXml.Wordprocessing.Text(oTexts(i)))
									Next
									oTypedNodes = oText.Descendants
									Dim oNewNode As System.Xml.Linq.XElement
									For i = 0 To oTypedNodes.Count - 1
										oNewNode = System.Xml.Linq.XElement.Parse(oTypedNodes(i).OuterXml)
										If i = 0 Then
											oNode.ReplaceWith(oNewNode)
										Else
											oNode.AddAfterSelf(oNewNode)
										End If
										oNode = oNewNode
									Next
								Else
									oNode.Value = String.Empty
								End If
							Else
								oNode.Value = sNewText
							End If
						End If
					End If
			End Select
		Else
			For Each oDescendantNode As System.Xml.Linq.XElement In oNode.Descendants.Reverse
				ReplaceText(oDescendantNode, Text, ReplacementText, Compare)
			Next
		End If

	End Sub

	''' <summary>
	''' Climbs through ancestors to the nearest element named p in any namespace, returning Nothing
	''' when no such element encloses the node.
	''' </summary>
	Private Function GetParentContainer(ByRef oNode As System.Xml.Linq.XElement) As System.Xml.Linq.XElement
		If oNode IsNot Nothing Then
			If oNode.Name IsNot Nothing AndAlso oNode.Name.LocalName.ToLower = "p" Then
				Return oNode
			Else
				Return GetParentContainer(oNode.Parent)
			End If
		End If
		Return Nothing
	End Function

#End Region

End Class
End Namespace
