' Runs a modal dialog that lets the user choose a document file, checks it, and packages its bytes
' for upload. The caller supplies the title, icon, help settings, a file filter and a byte limit
' through the public constructor. The user browses for a path or types one, and OK runs Verify,
' which checks the path and extension, then reads the file as-is or zips it into memory and
' enforces the limit. DialogResult becomes OK only after Verify succeeds. DocumentData is the
' snapshot Verify took, while SHA512Hash and DocumentExtension read the path textbox live each
' time they are accessed.
Imports System.Drawing

Imports WIC.Common
Imports WIC.Windows.Common
Imports WIC.LocalCache

Partial Public Class frmUploadDocument

#Region "Class Variables"
    ''' <summary>
    ''' Filter in OpenFileDialog syntax, also used by Verify to check the extension; when Nothing or
    ''' empty, Verify skips the extension-against-filter check.
    ''' </summary>
    Private mFileFilter As String = Nothing
    Private mDocumentPath As String = Nothing
    ''' <summary>
    ''' Bytes produced by Verify, either the raw file or a zip holding it; Nothing until Verify
    ''' reaches its read step.
    ''' </summary>
    Private mDocumentData As Byte() = Nothing

    ''' <summary>
    ''' Byte limit applied to the stored, possibly zipped data rather than the original file size;
    ''' if the caller passes 0, any non-empty data exceeds it.
    ''' </summary>
    Private mMaxImageSize As Int64 = 0
#End Region
    Private Property FileFilter() As String
        Get
            Return mFileFilter
        End Get
        Set(ByVal Value As String)
            mFileFilter = Value
        End Set
    End Property

    ' Document location
    Private Property DocumentPath() As String
        Get
            ' Backed by the textbox rather than mDocumentPath, so it returns whatever the user
            ' last typed or picked.
            Return (Me.txtPath.Text)
        End Get
        Set(ByVal Value As String)
            Me.txtPath.Text = Value
        End Set
    End Property

    ' Compressed document.
    Public ReadOnly Property DocumentData() As Byte()
        Get
            Return (mDocumentData)
        End Get
    End Property

    ' SHA512 hash of the document to be uploaded/attached.
    Public ReadOnly Property SHA512Hash() As Byte()
        Get
            ' Hashes the uncompressed file on disk at the moment of access, not DocumentData,
            ' reopening the file on every read; returns Nothing when the path does not exist.
            If (Me.DocumentPath IsNot Nothing) AndAlso (System.IO.File.Exists(Me.DocumentPath)) Then
                Using FStream As IO.FileStream = IO.File.OpenRead(Me.DocumentPath)
                    Return WIC.Common.Cryptography.Cryptography.ComputeHash(FStream, WIC.Common.Cryptography.Cryptography.HashEngine.SHA512)
                End Using
            Else
                Return Nothing
            End If
        End Get
    End Property

    ' Document Extension.
    Public ReadOnly Property DocumentExtension() As String
        Get
            If (Me.DocumentPath IsNot Nothing) Then
                ' Includes the leading dot, so "C:\docs\a.pdf" gives ".pdf"; a name with no
                ' extension gives an empty string.
                Return (System.IO.Path.GetExtension(Me.DocumentPath))
            Else
                Return (Nothing)
            End If
        End Get
    End Property

    Private Property MaxImageSize() As Int64
        Get
            Return mMaxImageSize
        End Get
        Set(ByVal value As Int64)
            mMaxImageSize = value
        End Set
    End Property

    ''' <summary>
    ''' Parameterless constructor kept private, so callers must supply the settings through the
    ''' overload below.
    ''' </summary>
    Private Sub New()

        MyBase.New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Public Sub New(ByVal FormIcon As Icon, ByVal FormTitle As String, ByVal RelativeHelpPath As String, ByVal HelpKeyWord As String, _
         ByVal FileFilter As String, ByVal MaxImageSize As Integer)
        ' Runs InitializeComponent first, so HelpProvider1 and the other controls exist before
        ' they are configured.
        MyClass.New()

        Me.Text = FormTitle
        ' Uses a clone of the caller's icon, or keeps the designer's icon when none is passed.
        Me.Icon = CType(If(FormIcon IsNot Nothing, FormIcon.Clone, Me.Icon), Icon)

        Me.HelpProvider1.HelpNamespace = RelativeHelpPath
        Me.HelpProvider1.SetHelpNavigator(Me, HelpNavigator.TopicId)
        Me.HelpProvider1.SetHelpKeyword(Me, HelpKeyWord)

        Me.FileFilter = FileFilter
        Me.MaxImageSize = MaxImageSize

    End Sub

    Private Sub Verify()
        Dim oRules As DRALENIA.BPDS.Rules = Nothing

        Try
            ' Dropping earlier data first means a rerun after a failed check does not keep bytes
            ' from a previous attempt.
            If (mDocumentData IsNot Nothing) Then
                mDocumentData = Nothing
                mDocumentData = Nothing
            End If

            ClearHalo()

            oRules = New DRALENIA.BPDS.Rules()

            ' The checks form an ElseIf chain, so at most one path rule is added: the first one
            ' that fails.
            If (Me.txtPath.Text.Trim.Length = 0) Then
                Dim sMsg As String = ResourceManager.GetString(ResourceMessageEnum.IsRequired, lblDocument.Text)
                oRules.Add(New DRALENIA.BPDS.Rule(DRALENIA.BPDS.Rule.LevelTypeEnum.Information, sMsg, "", CStr(txtPath.Tag)))
            ElseIf (Not IO.File.Exists(Me.txtPath.Text)) Then
                Dim sMsg As String = ResourceManager.GetString(ResourceMessageEnum.DocumentFileNotFound, Nothing)

                oRules.Add(New DRALENIA.BPDS.Rule(DRALENIA.BPDS.Rule.LevelTypeEnum.Information, sMsg, "", CStr(Me.txtPath.Tag)))
            ElseIf (IO.Path.GetExtension(Me.txtPath.Text).Length = 0) Then
                Dim sMsg As String = ResourceManager.GetString(ResourceMessageEnum.DocumentTypeInvalid, Nothing)

                oRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Information, sMsg, "", CStr(Me.txtPath.Tag))
            ElseIf (Not String.IsNullOrEmpty(Me.FileFilter)) AndAlso (Not FilterAllowsExtension(IO.Path.GetExtension(Me.txtPath.Text))) Then
                Dim sMsg As String = ResourceManager.GetString(ResourceMessageEnum.DocumentTypeNotMatch, IO.Path.GetExtension(Me.txtPath.Text))

                oRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Information, sMsg, "", CStr(Me.txtPath.Tag))
            End If

            ' The file is read only when every path check passed.
            If (oRules.Count = 0) Then
                ' Formats that already carry zip compression are stored raw; every other format is
                ' wrapped in a zip entry named after the file.
                If ImagingUtils.HasNativeZipCompression(System.IO.Path.GetExtension(Me.txtPath.Text)) Then
                    mDocumentData = IO.File.ReadAllBytes(Me.txtPath.Text)
                Else
                    Using oMemStream As New IO.MemoryStream
                        Using oFStream As IO.FileStream = System.IO.File.OpenRead(Me.DocumentPath)
                            ' For an empty file no entry is written, so mDocumentData becomes a
                            ' zero-length array, which then passes the size check.
                            If (oFStream.Length > 0) Then
                                Dim oCompressor As WIC.Common.Compression.ZipCompressor = Nothing

                                Try
                                    oCompressor = New WIC.Common.Compression.ZipCompressor()
                                    oCompressor.AddFileToZipStream(System.IO.Path.GetFileName(Me.txtPath.Text), oFStream, oMemStream)
                                Finally
                                    oCompressor = Nothing
                                End Try

                                oMemStream.Flush()
                            End If
                        End Using

                        mDocumentData = oMemStream.ToArray
                    End Using
                End If

                ' Compares stored bytes, e.g. a limit of 1000000 rejects a 1200000-byte zip; the
                ' message shows the limit formatted as "1,000,000". The oversized data stays in
                ' mDocumentData even though the exception follows.
                If (mDocumentData IsNot Nothing) AndAlso (mDocumentData.Length > MaxImageSize) Then
                    oRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Information, ResourceManager.GetString(ResourceMessageEnum.FileSizeTooLarge, "uploaded", Format(MaxImageSize, "#,0."), "upload"), "", CStr(Me.txtPath.Tag))
                End If
            End If

            If (oRules.Count > 0) Then
                ' All collected rules travel in one exception, which btnOK_Click catches so the
                ' dialog stays open.
                Throw New DRALENIA.BPDS.FormVerificationException(oRules)
            End If
        Finally
            oRules = Nothing
        End Try

    End Sub

    Private Function FilterAllowsExtension(ByVal Extension As String) As Boolean
        ' Uses a suffix test on every piece of the filter, split on pipe, semicolon and comma. For
        ' "PDF (*.pdf)|*.pdf", the pieces "PDF (*.pdf)" and "*.pdf" both end with ".pdf". The
        ' comparison ignores case, so "a.PDF" also matches.
        For Each sPart As String In Me.FileFilter.Split("|"c, ";"c, ","c)
            If sPart.Trim.EndsWith(Extension, StringComparison.OrdinalIgnoreCase) Then
                Return True
            End If
        Next
        Return False
    End Function

    Private Sub frmUploadDocument_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' Missing help settings raise a business exception that the Catch below reports, but
            ' the form still finishes loading.
            If Me.HelpProvider1.HelpNamespace Is Nothing OrElse String.IsNullOrEmpty(Me.HelpProvider1.HelpNamespace) Then
                RaiseBusinessException(DRALENIA.BPDS.Rule.LevelTypeEnum.Information, "Relative help path has not been provided.", "", "")
            End If

            If Me.HelpProvider1.GetHelpKeyword(Me) Is Nothing OrElse String.IsNullOrEmpty(Me.HelpProvider1.GetHelpKeyword(Me)) Then
                RaiseBusinessException(DRALENIA.BPDS.Rule.LevelTypeEnum.Information, "Help keyword has not been provided.", "", "")
            End If

            ' Setup the path pattern for UNC validation.
            Me.txtPath.Pattern = BusinessRules.GetUNCPattern
        Catch ex As System.Exception
            MyBase.HandleException(ex, Me.Text)
        End Try
    End Sub

    Private Sub btnSelectFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelectFile.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            Using dlgOpenFile As New OpenFileDialog()
                dlgOpenFile.Title = "Browse for Document"
                dlgOpenFile.Filter = Me.FileFilter
                dlgOpenFile.CheckFileExists = True
                dlgOpenFile.CheckPathExists = True

                ' Setup the initial directory path
                If (Me.txtPath.Text = "") OrElse (Not System.IO.Directory.Exists(WIC.Common.Utilities.GetDirectoryName(Me.txtPath.Text))) Then
                    dlgOpenFile.InitialDirectory = System.Environment.GetFolderPath(Environment.SpecialFolder.Personal)
                Else
                    dlgOpenFile.InitialDirectory = System.IO.Path.GetDirectoryName(Me.txtPath.Text)
                End If

                If dlgOpenFile.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                    Me.txtPath.Text = dlgOpenFile.FileName
                    Me.btnSelectFile.Focus()
                    ' Focus goes to the browse button and Tab is sent, so focus moves on to the
                    ' next control in tab order after a file is chosen.
                    SendKeys.Send("{TAB}")
                End If
            End Using
        Catch ex As Exception
            MyBase.HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Try
            Me.Cursor = Cursors.WaitCursor

            ' A failed check throws, which skips setting OK and closing.
            Verify()

            Me.DialogResult = System.Windows.Forms.DialogResult.OK
            Me.Close()
        Catch ex As Exception
            ' Only a verified document sets OK (btnOK has no DialogResult of its own: Mono closed the
            ' form as the button set one), so the dialog stays open after a failed Verify.
            Me.DialogResult = System.Windows.Forms.DialogResult.None
            MyBase.HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Try
            Me.Cursor = Cursors.WaitCursor

            ' Cancelling leaves DocumentData as the last Verify left it, so callers should check
            ' DialogResult before reading it.
            Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
            Me.Close()
        Catch ex As Exception
            MyBase.HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub
End Class
