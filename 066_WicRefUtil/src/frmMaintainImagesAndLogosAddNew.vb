' A dialog for adding, editing or viewing one image or logo record: the user picks a picture file,
' gives it a description and sets an active flag, and the form prepares the file for upload.
' Verify does the work behind OK. It checks the fields and loads the file. It turns bitmaps into
' PNG, hashes and compresses the bytes, and stores them through CompressedImage, whose setter also
' redraws the new-image thumbnail. It then asks the vendor service whether the description or hash
' is already in use. The caller is expected to set LogoID, OldCompressedImage and related hash
' properties before showing the form, and to read CompressedImage and ImageHash after an OK
' result.
Imports DRALENIA.BPDS
Imports System.IO
Imports WIC.Common.Compression
Imports WIC.Windows.Common
Imports WIC.Common.Cryptography
Imports WIC.Common
Imports WIC.LocalCache
Imports System.Threading
Imports WIC.ServiceAgents

Public Class frmMaintainImagesAndLogosAddNew

    ''' <summary>
    ''' Fixed values shared by the form. ReadSize is the chunk size used when copying the chosen
    ''' file into memory.
    ''' </summary>
    Private Class Constants
        Public Const EventWaitInTicks As Long = 1000000
        Public Const ReadSize As Integer = 4096
        Public Const FileFilter As String = "Bitmap Files (*.BMP)|*.BMP|JPEG (*.JPG; *.JPEG; *.JPE; *.JFIF)|*.JPG;*.JPEG;*.JPE;*.JFIF|GIF (*.GIF)|*.GIF|TIFF (*.TIF;*.TIFF)|*.TIF;*.TIFF|PNG (*.PNG)|*.PNG|ICO (*.ICO)|*.ICO|All Picture Files|*.BMP;*.JPG;*.JPEG;*.JPE;*.JFIF;*.GIF;*.TIF;*.TIFF;*.PNG;*.ICO"
        ''' <summary>
        ''' FileFilter holds seven description/pattern pairs and the dialog's index is 1-based, so 7
        ''' preselects the last pair, "All Picture Files".
        ''' </summary>
        Public Const FileFilterIndex As Integer = 7
        ''' <summary>
        ''' Verify matches an extension by substring search in this list, so ".png" from "logo.png"
        ''' is accepted because ".PNG" appears in "*.PNG".
        ''' </summary>
        Public Const ValidExtension As String = "*.BMP;*.JPG;*.JPEG;*.JPE;*.JFIF;*.GIF;*.TIF;*.TIFF;*.PNG;*.ICO"
        Public Const UserID As String = "UserId"
        Public Const UserFullName As String = "FullName"
        ''' <summary>
        ''' Pixels reserved at the bottom of each preview button for its caption; thumbnails get the
        ''' button height minus this, so a 120-pixel button yields a 95-pixel-high thumbnail.
        ''' </summary>
        Public Const ImageButtonTextHeight As Integer = 25
        ''' <summary>
        ''' Starts the Yes/No prompt shown when the service reports that the same image hash is
        ''' already stored; the resource text follows after the line break.
        ''' </summary>
        Public Const DuplicateMessagePrefix As String = "You are attempting to upload an image or logo that already exists." & ControlChars.CrLf
    End Class

    ''' <summary>
    ''' Compressed bytes of the newly chosen file, filled by Verify and read back by the caller
    ''' after OK.
    ''' </summary>
    Private mCompressedImage As Byte() = Nothing
    ''' <summary>
    ''' Hash of the uncompressed (possibly PNG-converted) bytes, which is sent to the duplicate
    ''' check.
    ''' </summary>
    Private mImageHash As Byte() = Nothing
    Private mCompressor As ZipCompressor = Nothing
    Private mFileName As String = Nothing
    Private mFormMode As FormModeTypeEnum
    Private mLogoID As String = Nothing
    ''' <summary>
    ''' Held as Object so that Nothing can mark "not yet fetched"; the MaxImageSize getter fills it.
    ''' </summary>
    Private mMaxImageSize As Object = Nothing
    ''' <summary>
    ''' The stored image's compressed bytes, used only to draw and preview the old-image button.
    ''' </summary>
    Private mOldCompressedImage As Byte() = Nothing
    Private mOldImageHash As Byte() = Nothing
    ''' <summary>
    ''' Folder of the last file Verify processed; the Browse dialog opens here when the text box
    ''' holds no usable folder.
    ''' </summary>
    Private mSelectedDirectory As String = Nothing

#Region "Properties"

    Public Property CompressedImage() As Byte()
        Get
            Return mCompressedImage
        End Get
        Set(ByVal value As Byte())

            ' The thumbnail is refreshed before the value is stored. If the bytes cannot be turned
            ' into a thumbnail, the button is disabled and reset to centred text, but the value is
            ' still kept.
            Try
                btnPreviewNewImage.Enabled = True
                btnPreviewNewImage.Image = ImageCompressor.CreateThumbnail(value, btnPreviewOldImage.Width, btnPreviewOldImage.Height - Constants.ImageButtonTextHeight, True)
                btnPreviewNewImage.ImageAlign = ContentAlignment.TopCenter
                btnPreviewNewImage.TextAlign = ContentAlignment.BottomCenter
            Catch Exc As Exception
                btnPreviewNewImage.Enabled = False
                btnPreviewNewImage.Image = Nothing
                btnPreviewNewImage.ImageAlign = ContentAlignment.MiddleCenter
                btnPreviewNewImage.TextAlign = ContentAlignment.MiddleCenter
            End Try

            If Not mCompressedImage Is Nothing Then
                mCompressedImage = Nothing
            End If
            mCompressedImage = value
        End Set
    End Property

    ''' <summary>
    ''' Lazily creates a single ZipCompressor with the configured event wait. Verify passes its own
    ''' local variable to CompressImage rather than this property.
    ''' </summary>
    Public ReadOnly Property Compressor() As ZipCompressor
        Get

            If mCompressor Is Nothing Then
                mCompressor = New ZipCompressor
                mCompressor.EventWaitInTicks = Constants.EventWaitInTicks
            End If
            Return mCompressor

        End Get
    End Property

    Public Property FileName() As String
        Get
            Return mFileName
        End Get
        Set(ByVal value As String)
            mFileName = value
            ' Remembering the folder here lets btnBrowse_Click reopen the dialog where the last
            ' processed file was found.
            SelectedDirectory = Path.GetDirectoryName(value)
        End Set
    End Property

    Public Property FormMode() As FormModeTypeEnum
        Get
            Return mFormMode
        End Get
        Set(ByVal value As FormModeTypeEnum)
            mFormMode = value

            ' Only the controls listed under each mode are changed, so the mode is meant to be set
            ' once, right after the designer controls exist. View makes every input read-only and
            ' turns Cancel into Close.
            Select Case mFormMode
                Case FormModeTypeEnum.Add
                    Me.Text = "Add Image or Logo"
                    chkIsActive.Checked = True
                    btnPreviewOldImage.Enabled = False
                    btnPreviewNewImage.Enabled = False
                Case FormModeTypeEnum.Edit
                    Me.Text = "Edit Image or Logo"
                    btnPreviewNewImage.Enabled = False
                Case FormModeTypeEnum.View
                    Me.Text = "Image or Logo"
                    txtDescription.ReadOnly = True
                    txtFileName.ReadOnly = True
                    chkIsActive.Enabled = False
                    btnBrowse.Enabled = False
                    btnPreviewNewImage.Enabled = False
                    btnPreviewOldImage.Enabled = True
                    btnOK.Visible = False
                    btnCancel.Text = "Close"
            End Select
        End Set
    End Property

    Public Property ImageHash() As Byte()
        Get
            Return mImageHash
        End Get
        Set(ByVal value As Byte())
            mImageHash = value
        End Set
    End Property

    Public Property LogoID() As String
        Get
            Return mLogoID
        End Get
        Set(ByVal value As String)
            mLogoID = value
        End Set
    End Property

    Private ReadOnly Property MaxImageSize() As Long
        Get
            ' The service's request limit is scaled to 75 percent because the upload travels as
            ' Base64. For example, a limit of 4096 gives 3072, and that value is compared against
            ' the compressed byte count.
            If mMaxImageSize Is Nothing OrElse (Not TypeOf mMaxImageSize Is Long) Then
                'Since the incoming data is Base64 string, the actual value is 75% of the Web.config setting
                'Arrived @ WD 14383
                mMaxImageSize = WIC.ServiceAgents.Instance.SystemServicesAgent.GetMaxRequestLength(32768L) * 0.75
            End If
            Return mMaxImageSize
        End Get
    End Property

    Public Property OldCompressedImage() As Byte()
        Get
            Return mOldCompressedImage
        End Get
        Set(ByVal value As Byte())
            ' Same thumbnail handling as CompressedImage, but the field is stored first. A bad or
            ' empty value leaves the old-image button disabled.
            mOldCompressedImage = value
            Try
                btnPreviewOldImage.Enabled = True
                btnPreviewOldImage.Image = ImageCompressor.CreateThumbnail(mOldCompressedImage, btnPreviewOldImage.Width, btnPreviewOldImage.Height - Constants.ImageButtonTextHeight, True)
                btnPreviewOldImage.ImageAlign = ContentAlignment.TopCenter
                btnPreviewOldImage.TextAlign = ContentAlignment.BottomCenter
            Catch Exc As Exception
                btnPreviewOldImage.Enabled = False
                btnPreviewOldImage.Image = Nothing
                btnPreviewOldImage.ImageAlign = ContentAlignment.MiddleCenter
                btnPreviewOldImage.TextAlign = ContentAlignment.MiddleCenter
            End Try
        End Set
    End Property

    Public Property OldImageHash() As Byte()
        Get
            Return mOldImageHash
        End Get
        Set(ByVal value As Byte())
            mOldImageHash = value
        End Set
    End Property

    Public Property SelectedDirectory() As String
        Get
            Return mSelectedDirectory
        End Get
        Set(ByVal value As String)
            mSelectedDirectory = value
        End Set
    End Property

#End Region

    ''' <summary>
    ''' FormMode is assigned after InitializeComponent because its setter changes controls that only
    ''' exist once the designer code has run.
    ''' </summary>
    Public Sub New(ByVal Icon As System.Drawing.Icon, ByVal FormMode As FormModeTypeEnum)

        InitializeComponent()
        Me.FormMode = FormMode
        ' Clone gives this form its own copy of the caller's icon.
        Me.Icon = Icon.Clone

    End Sub

    ''' <summary>
    ''' Returns True when the form may close with OK, and False when the user declines to upload a
    ''' duplicate image. Any field error is raised as a FormVerificationException that carries every
    ''' collected rule.
    ''' </summary>
    Public Overloads Function Verify() As Boolean

        Dim Rules As Rules = Nothing

        ' Until the end, Verify also serves as a flag. It becomes True only when the description
        ' is empty, which later suppresses the duplicate-description rule; the final result is set
        ' separately.
        Verify = False

        Try

            ' Clears the error markers left by a previous attempt before new rules are gathered.
            ClearHalo()
            Rules = New Rules

            'Verify that the Description is filled in.
            If txtDescription.Text.Trim.Length = 0 Then
                Verify = True
                Rules.Add(Rule.LevelTypeEnum.Error, ResourceManager.GetString(10604D, _
                    lblDescription.Text), String.Empty, CStr(txtDescription.Tag))
            End If

            'Verify that the FileName is filled in if user selected a file.
            If (FormMode = FormModeTypeEnum.Add) OrElse (FormMode = FormModeTypeEnum.Edit AndAlso txtFileName.TextLength > 0) Then
                ' File checks run in order: presence, existence on disk, having an extension, an
                ' allowed extension, and being loadable as an image. Only the first failing check
                ' adds a rule.
                If txtFileName.Text.Trim = String.Empty Then
                    Rules.Add(Rule.LevelTypeEnum.Error, ResourceManager.GetString(10604D, _
                        lblFileName.Text), String.Empty, CStr(txtFileName.Tag))
                Else
                    If Not File.Exists(txtFileName.Text) Then
                        Rules.Add(Rule.LevelTypeEnum.Error, ResourceManager.GetString(10625D, Nothing), String.Empty, CStr(txtFileName.Tag))
                    Else
                        If Path.GetExtension(txtFileName.Text).Length = 0 Then
                            Rules.Add(Rule.LevelTypeEnum.Error, ResourceManager.GetString(10626D, Nothing), String.Empty, CStr(txtFileName.Tag))
                        Else
                            If Constants.ValidExtension.ToUpper.Contains(Path.GetExtension(txtFileName.Text).ToUpper) = False Then
                                Rules.Add(Rule.LevelTypeEnum.Error, ResourceManager.GetString(10627D, Path.GetExtension(txtFileName.Text)), String.Empty, CStr(txtFileName.Tag))
                            Else

                                Dim ImageError As Boolean = False
                                Try
                                    ' Opening and disposing the image proves that the file
                                    ' decodes. A failure becomes a rule instead of an exception.
                                    Using image As Image = Image.FromFile(txtFileName.Text)
                                    End Using
                                Catch ex As Exception
                                    ImageError = True
                                    Dim msg As String = ResourceManager.GetString(10628D, Nothing)
                                    Rules.Add(Rule.LevelTypeEnum.Error, msg, String.Empty, CStr(txtFileName.Tag))
                                End Try
                                If ImageError = False Then
                                    ' The file is re-read, hashed and compressed only when the
                                    ' path differs from the one last processed. Repeated OK clicks
                                    ' on the same file reuse the earlier CompressedImage and
                                    ' ImageHash.
                                    If FileName <> txtFileName.Text Then
                                        FileName = txtFileName.Text

                                        ' Copies the whole file into memory in 4096-byte chunks,
                                        ' until Read returns 0, so that it can be decoded and then
                                        ' rewound for conversion or copying.
                                        Using fs As New System.IO.FileStream(txtFileName.Text, IO.FileMode.Open, IO.FileAccess.Read)

                                            Using fileContents As New System.IO.MemoryStream

                                                Dim Buff As Byte() = Nothing
                                                Dim cnt As Integer = 0

                                                Buff = New Byte(Constants.ReadSize - 1) {}
                                                Do
                                                    cnt = fs.Read(Buff, 0, Buff.Length)
                                                    If cnt > 0 Then
                                                        fileContents.Write(Buff, 0, cnt)
                                                    End If
                                                Loop While cnt > 0

                                                fileContents.Position = 0
                                                Using fileBuffer As New MemoryStream

                                                    Using img As Image = Image.FromStream(fileContents)
                                                        ' Bitmaps are converted to PNG before hashing and
                                                        ' compression. Every other format is copied byte for
                                                        ' byte, so a JPEG's hash is that of the file itself.
                                                        If img.RawFormat.Equals(Drawing.Imaging.ImageFormat.Bmp) OrElse img.RawFormat.Equals(Imaging.ImageFormat.MemoryBmp) Then
                                                            fileContents.Position = 0
                                                            ImageCompressor.ConvertImageStream(fileContents, fileBuffer, Imaging.ImageFormat.Png)
                                                        Else
                                                            fileBuffer.Write(fileContents.ToArray, 0, CInt(fileContents.Length))
                                                        End If
                                                    End Using

                                                    fileBuffer.Position = 0
                                                    ' The buffer is rewound before hashing. Without it
                                                    ' the hash would cover no bytes, since the write
                                                    ' left the position at the end.
                                                    mImageHash = Cryptography.ComputeHash(fileBuffer, Cryptography.HashEngine.Default)

                                                    'Compress 'FileName' to CompressedImage
                                                    Using compressedFileBuffer As New System.IO.MemoryStream
                                                        fileBuffer.Position = 0
                                                        Dim Compressor As ZipCompressor = Nothing
                                                        ' Compresses the prepared bytes into a fresh stream.
                                                        ' Assigning the result through the property on the
                                                        ' next line also redraws the new-image thumbnail.
                                                        ImageCompressor.CompressImage(fileBuffer, compressedFileBuffer, Compressor)
                                                        CompressedImage = compressedFileBuffer.ToArray
                                                    End Using
                                                End Using

                                            End Using

                                        End Using

                                    End If

                                    'Verify that the image is less than the max allowed (bug #1086).
                                    If Not CompressedImage Is Nothing Then
                                        ' The size limit applies to the compressed bytes. In Edit
                                        ' mode with no new file, it still checks any image already
                                        ' in CompressedImage.
                                        If CompressedImage.Length > MaxImageSize Then
                                            Rules.Add(Rule.LevelTypeEnum.Error, ResourceManager.GetString(10643D, "uploaded", Format(MaxImageSize, "#,0."), "upload"), String.Empty, CStr(txtFileName.Tag))
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    End If

                End If
            End If

            'Display a message to the user if duplicate check identifed any duplicate
            Dim bIsDuplicateDescription As Boolean = False
            Dim bIsDuplicateHash As Boolean = False
            Dim ds As DataSet
            ' The duplicate check always runs, even after errors above. It sends the record's
            ' LogoID, the typed description and the current ImageHash, which is the
            ' caller-supplied value when no new file was processed.
            ds = WIC.ServiceAgents.Instance.VendorServicesAgent.CheckLogo(LogoID, txtDescription.Text, ImageHash)
            If ds IsNot Nothing AndAlso ds.Tables.Count > 0 Then
                ' When any table comes back, a table named "Result" with at least one row, holding
                ' DuplicateDescription and DuplicateHash columns, is expected.
                Dim dr As DataRow = ds.Tables("Result").Rows(0)
                bIsDuplicateDescription = CBool(dr("DuplicateDescription"))
                bIsDuplicateHash = CBool(dr("DuplicateHash"))
            End If

            ' A duplicate-description error is added only when the description was not empty. It
            ' goes to the front so that it is listed first.
            If Not Verify Then
                If bIsDuplicateDescription Then
                    Rules.Insert(0, New Rule(Rule.LevelTypeEnum.Error, ResourceManager.GetString(10637D, lblDescription.Text, lblDescription.Text), String.Empty, CStr(txtDescription.Tag)))
                End If
            End If

            ' Any rule stops the save by throwing. The duplicate-hash prompt appears only when
            ' everything else passed, and the user's Yes or No becomes the result.
            If Rules.Count > 0 Then
                Me.Focus()
                Throw New FormVerificationException(Rules)
            Else
                If bIsDuplicateHash Then
                    Dim Message As String = Constants.DuplicateMessagePrefix & ResourceManager.GetString(10617D, "upload", "image or logo")
                    If Me.AskQuestion(Message, Me.Text) = System.Windows.Forms.DialogResult.Yes Then
                        Return True
                    Else
                        Return False
                    End If

                End If
            End If

            Verify = True
        Catch ex As Exception
            Throw ex
        Finally
            Rules = Nothing
        End Try

    End Function

#Region "Private"

    ''' <summary>
    ''' Opens a full preview of image bytes in the external viewer chosen by file extension.
    ''' </summary>
    Private Sub PreviewImage(ByVal arrContents As Byte(), Optional ByVal bDecompress As Boolean = False)
        Dim FileName As String = Nothing

        Using msFileContents As New MemoryStream(arrContents)

            ' When the bytes are compressed, the extension comes from the name that
            ' DecompressImage returns. Otherwise it comes from the path typed in txtFileName.
            If bDecompress Then
                Using msUncompressedImage As New MemoryStream
                    FileName = ImageCompressor.DecompressImage(msFileContents, msUncompressedImage, Nothing)
                    ImagingUtils.PreviewFile(msUncompressedImage, Path.GetExtension(FileName))
                End Using
            Else
                'If bDecompress = False then arrContents has an uncompressed image
                FileName = txtFileName.Text
                ImagingUtils.PreviewFile(msFileContents, Path.GetExtension(FileName))
            End If

        End Using

    End Sub

    'Making the function name similar to the current control accessing pattern
    Public Delegate Sub SetPreviewNewImageCallback(ByVal path As Object)

    ''' <summary>
    ''' Starts a new thread for each call, so the TextChanged handler returns at once. String.Copy
    ''' gives that thread its own string instance.
    ''' </summary>
    Private Sub InvokeSetPreviewNewImage(ByVal Path As String)
        Dim t As New Thread(New ParameterizedThreadStart(AddressOf SetPreviewNewImage))
        t.Start(String.Copy(Path))
    End Sub


    Private Sub SetPreviewNewImage(ByVal Path As Object)

        ' On the worker thread this is True, and the call is sent back to the UI thread through
        ' the synchronous Invoke. The thumbnail is therefore always built on the UI thread.
        If btnPreviewNewImage.InvokeRequired OrElse txtFileName.InvokeRequired OrElse txtDescription.InvokeRequired Then

            Dim d As New SetPreviewNewImageCallback(AddressOf SetPreviewNewImage)
            Me.Invoke(d, New Object() {Path})

        Else

            Try

                ' Concatenating with an empty string turns a Nothing argument into "", which the
                ' check below treats as no file.
                Path = "" & Path
                ' A missing, empty or unreadable path resets the new-image button to its disabled,
                ' centred state.
                If Not String.IsNullOrEmpty(CStr(Path)) AndAlso File.Exists(CStr(Path)) Then
                    Using fs As System.IO.FileStream = File.OpenRead(CStr(Path))
                        btnPreviewNewImage.Image = ImageCompressor.CreateThumbnail(fs, btnPreviewOldImage.Width, btnPreviewOldImage.Height - Constants.ImageButtonTextHeight)
                        btnPreviewNewImage.Enabled = True
                        btnPreviewNewImage.ImageAlign = ContentAlignment.TopCenter
                        btnPreviewNewImage.TextAlign = ContentAlignment.BottomCenter
                    End Using
                Else
                    btnPreviewNewImage.Enabled = False
                    btnPreviewNewImage.Image = Nothing
                    btnPreviewNewImage.ImageAlign = ContentAlignment.MiddleCenter
                    btnPreviewNewImage.TextAlign = ContentAlignment.MiddleCenter
                End If
            Catch ex As Exception
                btnPreviewNewImage.Enabled = False
                btnPreviewNewImage.Image = Nothing
                btnPreviewNewImage.ImageAlign = ContentAlignment.MiddleCenter
                btnPreviewNewImage.TextAlign = ContentAlignment.MiddleCenter
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Points the form's help at the WicAdmin help file under the application folder, then assigns
    ''' the file-name box's pattern from BusinessRules.
    ''' </summary>
    Private Sub frmMaintainImagesAndLogosAddNew_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            HelpProvider1.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory & HelpIntegration.GetHelpPath(HelpIntegration.MainExecutableEnum.WicAdmin, HelpIntegration.MainExecutableModeEnum.Default)
            HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.TopicId)
            HelpProvider1.SetHelpKeyword(Me, "400200")

            Me.txtFileName.Pattern = BusinessRules.GetUNCPattern()

        Catch Exc As Exception
            Me.HandleException(Exc, Me.Text)
        End Try
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Try
            Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
            Me.Close()
        Catch exc As Exception
            Me.HandleException(exc, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' Closes with OK only when Verify returns True. A declined duplicate prompt leaves the form
    ''' open, and a FormVerificationException or any other error goes to HandleException.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Try

            Me.Cursor = Cursors.WaitCursor
            Call ClearHalo()

            If Verify() Then
                Me.Cursor = Cursors.Default
                Me.DialogResult = System.Windows.Forms.DialogResult.OK
                Me.Close()
                Return
            End If

            Me.Cursor = Cursors.Default
            ' Setting None keeps the dialog open after a False result from Verify.
            Me.DialogResult = System.Windows.Forms.DialogResult.None
            Return
        Catch exc As Exception
            Me.Cursor = Cursors.Default
            Me.HandleException(exc, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' The dialog's starting folder is chosen in order of preference: the folder of the path
    ''' already typed, then SelectedDirectory, then the user's Pictures folder.
    ''' </summary>
    Private Sub btnBrowse_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnBrowse.Click

        Dim fileOpenDlg As OpenFileDialog = Nothing

        Try
            fileOpenDlg = New System.Windows.Forms.OpenFileDialog()
            fileOpenDlg.Title = "Browse for Image or Logo"

            'Browse to a new file
            If txtFileName.Text = String.Empty OrElse Directory.Exists(WIC.Common.Utilities.GetDirectoryName(txtFileName.Text)) = False Then
                If SelectedDirectory IsNot Nothing AndAlso Directory.Exists(SelectedDirectory) Then
                    fileOpenDlg.InitialDirectory = SelectedDirectory
                Else
                    fileOpenDlg.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.MyPictures)
                End If
            Else
                'Browse to the existing file
                fileOpenDlg.InitialDirectory = Path.GetDirectoryName(txtFileName.Text)
            End If
            fileOpenDlg.Filter = Constants.FileFilter
            fileOpenDlg.FilterIndex = Constants.FileFilterIndex
            ' The dialog itself refuses a path or file that does not exist. Verify still checks
            ' again because the text box can be edited by hand.
            fileOpenDlg.CheckFileExists = True
            fileOpenDlg.CheckPathExists = True

            'Display the dialog box and get any user selected files.
            If fileOpenDlg.ShowDialog = System.Windows.Forms.DialogResult.OK Then

                ' Setting the text fires TextChanged, which starts the new-image thumbnail
                ' refresh.
                txtFileName.Text = fileOpenDlg.FileName

                ' An empty description defaults to the chosen file's name including its extension,
                ' e.g. "logo.png"; an existing description is left untouched.
                If txtDescription.Text = String.Empty Then
                    txtDescription.Text = Path.GetFileName(txtFileName.Text)
                End If

                ' Focuses Browse and then sends a Tab keystroke, which moves focus to the next
                ' control in tab order.
                btnBrowse.Focus()
                System.Windows.Forms.SendKeys.Send("{TAB}")
            End If

        Catch exc As Exception
            Me.HandleException(exc, Me.Text)
        End Try

    End Sub

    ''' <summary>
    ''' Shows the stored image by decompressing OldCompressedImage.
    ''' </summary>
    Private Sub btnPreviewOldImage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreviewOldImage.Click
        Try
            Me.Cursor = Cursors.WaitCursor
            Call PreviewImage(OldCompressedImage, True)
        Catch exc As Exception
            Me.HandleException(exc, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' Prefers the compressed bytes from the last Verify. Before any Verify, it previews the raw
    ''' file from the typed path when that file exists.
    ''' </summary>
    Private Sub btnPreviewNewImage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreviewNewImage.Click
        Try
            Me.Cursor = Cursors.WaitCursor
            If CompressedImage IsNot Nothing Then
                PreviewImage(CompressedImage, True)
            Else
                If txtFileName.TextLength > 0 AndAlso File.Exists(txtFileName.Text) Then
                    PreviewImage(File.ReadAllBytes(txtFileName.Text), False)
                End If
            End If
        Catch exc As Exception
            Me.HandleException(exc, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' Each edit of the path starts a background refresh of the new-image thumbnail, so typing a
    ''' path fires one refresh per keystroke.
    ''' </summary>
    Private Sub txtFileName_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFileName.TextChanged
        Try
            Me.InvokeSetPreviewNewImage(txtFileName.Text)
        Catch exc As Exception
            Me.HandleException(exc, Me.Text)
        End Try

    End Sub

#End Region


End Class
