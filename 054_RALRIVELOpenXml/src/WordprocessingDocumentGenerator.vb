' Builds a Word document through an in-memory WordProcessingDocument and runs as a staged
' background worker whose stage overrides report progress text through e.Result. Callers either
' build content with CreateTemplate, AppendText and AppendImage, or load an existing file with
' OpenTemplate. OpenTemplate fills Fields and parallel Images and ImageHashes lists from that
' file. SaveTemplate and SaveDocument write the shared document to SourcePath or DestinationPath.
' OnBeforeProcessData copies the source file to the destination, and ShowDocument opens whichever
' of the two exists in Word through COM interop.
Option Explicit On
Imports System.ComponentModel
Imports System.IO
Imports System.Reflection
Imports ExOffice = Microsoft.Office.Interop.Word
Imports RALRIVEL.Common

Namespace Global.WIC.OpenXml
''' <summary>
''' Summary description for WordprocessingDocumentGenerator
''' </summary>
Public Class WordprocessingDocumentGenerator
    Inherits WIC.Common.BackgroundWorker

    Private Class Constants
        Public Const BEFORE_RETRIEVING_DATA As String = "Retrieving word document data..."
        Public Const RETRIEVING_DATA As String = "Retrieving word document data..."
        Public Const AFTER_RETRIEVING_DATA As String = "Completed retrieval of word document..."
        Public Const BEFORE_PROCESS_DATA As String = "Creating the word document..."
        Public Const PROCESS_DATA As String = "Populating the word document with data..."
        Public Const AFTER_PROCESS_DATA As String = "Completed the word document..."
        Public Const DISPLAYING_REPORT As String = "Displaying the word document..."
    End Class

    ''' <summary>
    ''' Word's predefined bookmark names, which Word resolves on the fly against the current
    ''' selection or document rather than against bookmarks stored in the file.
    ''' </summary>
    Private Class WordBookmarks
        Public Const CURRENT_SELECTION As String = "\Sel"
        Public Const PREVIOUS_SELECTION As String = "\PrevSel1"
        Public Const START_OF_SELECTION As String = "\StartOfSel"
        Public Const END_OF_SELECTION As String = "\EndOfSel"
        Public Const CURRENT_LINE As String = "\Line"
        Public Const CURRENT_CHARACTER As String = "\Char"
        Public Const CURRENT_PARAGRAPH As String = "\Para"
        Public Const CURRENT_SECTION As String = "\Section"
        Public Const CURRENT_DOCUMENT As String = "\Doc"
        Public Const CURRENT_PAGE As String = "\Page"
        Public Const START_OF_DOCUMENT As String = "\StartOfDoc"
        Public Const END_OF_DOCUMENT As String = "\EndOfDoc"
        Public Const CURRENT_CELL As String = "\Cell"
        Public Const CURRENT_TABLE As String = "\Table"
        Public Const HEADING_LEVEL As String = "\HeadingLevel"
    End Class

    Private Enum ImageModeEnum
        Find
        Replace
    End Enum

#Region " Member Variables "

    Private mDestinationPath As String
    Private mSourcePath As String
    Private mVisible As Boolean

    ''' <summary>
    ''' Holds the one document instance that every public method edits, saves or clones; it is
    ''' reached only through the lazily creating TemplateDocument property.
    ''' </summary>
    Private mTemplateDocument As WordProcessingDocument

    Private mFields As List(Of String)
    ''' <summary>
    ''' Images and ImageHashes are parallel lists: the hash at index i is the SHA256 hash of the
    ''' image at index i, and LoadImageData keeps them aligned.
    ''' </summary>
    Private mImages As List(Of Byte())
    Private mImageHashes As List(Of Byte())

#End Region

#Region " Properties "

    Public Property DestinationPath() As String
        Get
            Return mDestinationPath
        End Get
        Set(ByVal value As String)
            mDestinationPath = value
        End Set
    End Property

    ''' <summary>
    ''' Creates the document on first access and never replaces it afterwards, so CreateTemplate,
    ''' OpenTemplate, AppendText and the save methods all act on the same instance.
    ''' </summary>
    Private ReadOnly Property TemplateDocument() As WordProcessingDocument
        Get
            If mTemplateDocument Is Nothing Then
                mTemplateDocument = New WordProcessingDocument()
            End If
            Return mTemplateDocument
        End Get
    End Property

    Public Property SourcePath() As String
        Get
            Return mSourcePath
        End Get
        Set(ByVal value As String)
            mSourcePath = value
        End Set
    End Property

    ''' <summary>
    ''' Created on demand, so callers get an empty list rather than Nothing before OpenTemplate has
    ''' run.
    ''' </summary>
    Public ReadOnly Property Fields() As List(Of String)
        Get
            If mFields Is Nothing Then
                mFields = New List(Of String)()
            End If
            Return mFields
        End Get
    End Property

    Public ReadOnly Property Images() As List(Of Byte())
        Get
            If mImages Is Nothing Then
                mImages = New List(Of Byte())()
            End If
            Return mImages
        End Get
    End Property

    Public ReadOnly Property ImageHashes() As List(Of Byte())
        Get
            If mImageHashes Is Nothing Then
                mImageHashes = New List(Of Byte())()
            End If
            Return mImageHashes
        End Get
    End Property

#End Region

#Region " Constructors and Overrides "

    Public Sub New()
        MyBase.New()
    End Sub

    ''' <summary>
    ''' Each stage override follows the same pattern: set a status text in e.Result, then run the
    ''' base stage. Any exception sets e.Cancel and is passed to HandleException instead of being
    ''' rethrown.
    ''' </summary>
    Protected Overrides Sub OnBeforeRetrieveData(ByVal e As System.ComponentModel.DoWorkEventArgs)
        Try
            'Notify user that we are beginning to query the data source for your application's main data
            e.Result = "Retrieving word document data..."

            'Let the base class do some work
            MyBase.OnBeforeRetrieveData(e)
        Catch ex As Exception
            e.Cancel = True
            HandleException(ex)
        End Try
    End Sub

    Protected Overrides Sub OnRetrieveData(ByVal e As System.ComponentModel.DoWorkEventArgs)
        Try
            'Notify user that we are querying the data source for your application's main data
            e.Result = "Retrieving word document data..."

            MyBase.OnRetrieveData(e)
        Catch ex As Exception
            e.Cancel = True
            HandleException(ex)
        End Try
    End Sub

    Protected Overrides Sub OnAfterRetrieveData(ByVal e As System.ComponentModel.DoWorkEventArgs)
        Try
            'Notify user that we're done retrieving data
            e.Result = "Completed retrieval of word document..."

            MyBase.OnAfterRetrieveData(e)
        Catch ex As Exception
            e.Cancel = True
            HandleException(ex)
        End Try
    End Sub

    Protected Overrides Sub OnBeforeProcessData(ByVal e As System.ComponentModel.DoWorkEventArgs)
        Try
            ' The destination is deleted first because File.Copy without an overwrite flag throws
            ' when the target already exists. If SourcePath is Nothing or missing, File.Exists
            ' returns False and nothing is copied.
            If DestinationPath IsNot Nothing AndAlso file.Exists(DestinationPath) Then file.Delete(DestinationPath)
            If DestinationPath IsNot Nothing AndAlso file.Exists(SourcePath) Then file.Copy(SourcePath, DestinationPath)

            'Notify user that we are beginning to process the results
            e.Result = "Creating the word document..."

            MyBase.OnBeforeProcessData(e)
        Catch ex As Exception
            e.Cancel = True
            HandleException(ex)
        End Try
    End Sub

    Protected Overrides Sub OnProcessData(ByVal e As System.ComponentModel.DoWorkEventArgs)
        Try
            'Notify user that we are processing the results
            e.Result = "Populating the word document with data..."

            MyBase.OnProcessData(e)

            ' This runs after the base stage returns, so it replaces any e.Result the base set
            ' with the completion text.
            e.Result = "Completed the word document..."
        Catch ex As Exception
            e.Cancel = True
            HandleException(ex)
        End Try
    End Sub

    Protected Overrides Sub OnAfterProcessData(ByVal e As System.ComponentModel.DoWorkEventArgs)
        Try
            'Notify user that we're done processing the results
            e.Result = "Completed the word document..."

            MyBase.OnAfterProcessData(e)
        Catch ex As Exception
            e.Cancel = True
            HandleException(ex)
        End Try
    End Sub

#End Region

#Region " Public Methods "

    Public Sub CreateTemplate()
        TemplateDocument.CreateTemplate()
        TemplateDocument.AutoCompressPictures = False
    End Sub

    Public Sub SaveTemplate()
        ' An empty or missing path is replaced by a temporary .docx name and stored back in
        ' SourcePath, so OnBeforeProcessData and ShowDocument later find the file. An existing
        ' file at the path is deleted before saving.
        If SourcePath Is Nothing OrElse SourcePath.Length = 0 Then
            SourcePath = Utilities.GetTemporaryFileName(".docx")
        ElseIf file.Exists(SourcePath) Then
            file.Delete(SourcePath)
        End If
        TemplateDocument.Save(SourcePath)
    End Sub

    Public Sub SaveDocument()
        ' This follows the same rule as SaveTemplate, but for DestinationPath, which ShowDocument
        ' tries before SourcePath.
        If DestinationPath Is Nothing OrElse DestinationPath.Length = 0 Then
            DestinationPath = Utilities.GetTemporaryFileName(".docx")
        ElseIf file.Exists(DestinationPath) Then
            file.Delete(DestinationPath)
        End If
        TemplateDocument.Save(DestinationPath)
    End Sub

    ''' <summary>
    ''' Opens DestinationPath if that file exists, otherwise SourcePath, and then makes Word
    ''' visible. With bIsNewDocument True, the file opens hidden and its whole content is moved into
    ''' a new unsaved document, so the user does not edit the file on disk.
    ''' </summary>
    Public Sub ShowDocument(Optional ByVal bIsNewDocument As Boolean = False)

        Dim wordApplication As ExOffice.ApplicationClass = Nothing
        Dim wordDocument As ExOffice.Document = Nothing
        Dim destinationFile As String = Nothing

        Try
            wordApplication = OfficeAutomation.CreateWord(False, True)

            If Not String.IsNullOrEmpty(DestinationPath) AndAlso file.Exists(DestinationPath) Then
                ' The destination is opened editable with Revert False. The Visible argument is
                ' Not bIsNewDocument, so the file stays hidden when it only serves as a copy
                ' source.
                wordDocument = _
                    wordApplication.Documents.Open(CType(DestinationPath, Object), _
                                                   CType(False, Object), CType(False, Object), CType(False, Object), _
                                                   CType(Missing.Value, Object), CType(Missing.Value, Object), _
                                                   CType(False, Object), CType(Missing.Value, Object), _
                                                   CType(Missing.Value, Object), CType(Missing.Value, Object), _
                                                   CType(Missing.Value, Object), CType(Not bIsNewDocument, Object), _
                                                   CType(Missing.Value, Object), CType(Missing.Value, Object), _
                                                   CType(Missing.Value, Object), CType(Missing.Value, Object))
                destinationFile = DestinationPath
            ElseIf Not String.IsNullOrEmpty(SourcePath) AndAlso file.Exists(SourcePath) Then
                ' The source template is opened read-only with Revert True, so the template file
                ' cannot be changed from this window.
                wordDocument = _
                    wordApplication.Documents.Open(CType(SourcePath, Object), _
                                                   CType(False, Object), CType(True, Object), CType(False, Object), _
                                                   CType(Missing.Value, Object), CType(Missing.Value, Object), _
                                                   CType(True, Object), CType(Missing.Value, Object), _
                                                   CType(Missing.Value, Object), CType(Missing.Value, Object), _
                                                   CType(Missing.Value, Object), CType(Not bIsNewDocument, Object), _
                                                   CType(Missing.Value, Object), CType(Missing.Value, Object), _
                                                   CType(Missing.Value, Object), CType(Missing.Value, Object))
                destinationFile = SourcePath
            End If

            ' If neither file exists, wordDocument stays Nothing and this copy step is skipped.
            ' The copy goes through the Windows clipboard, so whatever the user had there is
            ' overwritten and then cleared below.
            If bIsNewDocument AndAlso Not wordDocument Is Nothing Then
                wordDocument.Range(wordDocument.Content.Start, wordDocument.Content.End).Copy()
                ' The hidden original closes without saving, and Documents.Add passes True as its
                ' Visible argument before the clipboard content is pasted into the full range.
                wordDocument.Close(CType(False, Object), CType(Missing.Value, Object), _
                                   CType(Missing.Value, Object))
                wordDocument = wordApplication.Documents.Add(CType(Missing.Value, Object), _
                                                             CType(Missing.Value, Object), _
                                                             CType(Missing.Value, Object), _
                                                             CType(True, Object))
                wordDocument.Range(wordDocument.Content.Start, wordDocument.Content.End).Paste()
            End If

            OfficeAutomation.SetWordVisible(wordApplication, True, True)

            ' The Windows Forms Clipboard requires an STA thread, so this method must run on such
            ' a thread.
            System.Windows.Forms.Clipboard.Clear()
        Catch ex As Exception
            ' Word is shut down only while still hidden, so a window the user can already see is
            ' left open after a failure.
            If wordApplication IsNot Nothing AndAlso Not wordApplication.Visible Then
                OfficeAutomation.CloseWord(wordApplication)
            End If
            HandleException(ex)
        Finally
            wordApplication = Nothing
            wordDocument = Nothing
        End Try
    End Sub

    Public Sub AppendText(ByVal pData As String)
        TemplateDocument.AppendText(pData)
    End Sub

    ''' <summary>
    ''' Null or empty arrays are ignored. The bytes are copied into a MemoryStream that is disposed
    ''' as soon as the AppendImage call returns.
    ''' </summary>
    Public Sub AppendImage(ByVal pImage As Byte(), Optional ByVal ImageName As String = Nothing)
        If pImage IsNot Nothing AndAlso pImage.Length > 0 Then
            Using oStream As IO.MemoryStream = New IO.MemoryStream
                oStream.Write(pImage, 0, pImage.Length)
                TemplateDocument.AppendImage(oStream, ImageName)
            End Using
        End If
    End Sub

    ''' <summary>
    ''' Open must come first because both loaders read from the document it loads. Each call clears
    ''' and refills Fields, Images and ImageHashes.
    ''' </summary>
    Public Sub OpenTemplate()
        TemplateDocument.Open(SourcePath)
        LoadImageData()
        LoadFieldData()
    End Sub

#End Region

    ''' <summary>
    ''' Null or empty entries are skipped in both lists together. For example, if GetImages returns
    ''' A, Nothing and B, Images becomes A, B and ImageHashes becomes the hashes of A and B.
    ''' </summary>
    Private Sub LoadImageData()
        Images.Clear()
        ImageHashes.Clear()
        Dim rawImages As List(Of Byte()) = TemplateDocument.GetImages()
        For Each rawImage As Byte() In rawImages
            If rawImage IsNot Nothing AndAlso rawImage.Length > 0 Then
                Images.Add(rawImage)
                ImageHashes.Add(Cryptography.Cryptography.ComputeHash(rawImage, Cryptography.Cryptography.HashEngine.SHA256))
            End If
        Next
    End Sub

    ''' <summary>
    ''' A Nothing or empty result leaves Fields empty after the Clear.
    ''' </summary>
    Private Sub LoadFieldData()
        Fields.Clear()
        Dim rawFields As List(Of String) = TemplateDocument.GetFields()
        If rawFields IsNot Nothing AndAlso rawFields.Count > 0 Then Fields.AddRange(rawFields)
    End Sub

    Public Sub SimplifyTemplate()
        TemplateDocument.SimplifyDocument()
    End Sub

    ''' <summary>
    ''' Returns a separate WordProcessingDocument, filled by CopyTo and then LinkWordDocument.
    ''' mTemplateDocument remains the generator's own instance.
    ''' </summary>
    Public Function CloneTemplate() As WordProcessingDocument
        Dim _docClone As New WordProcessingDocument()

        TemplateDocument.CopyTo(_docClone)

        _docClone.LinkWordDocument()

        Return _docClone
    End Function

End Class
End Namespace
