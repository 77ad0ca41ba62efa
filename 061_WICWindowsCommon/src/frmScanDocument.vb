' Runs a modal Windows Forms dialog that drives a TWAIN scanner, captures a document into a
' temporary TIFF file and exposes that file as bytes (optionally zipped), as an extension and as a
' SHA-512 hash. The constructor probes the hardware: WMI must report a usbscan device, the TWAIN
' sources are listed (the user picks one when there are several), and the chosen source is opened
' to learn whether it has a flatbed tray, a feeder or both. Clicking OK prompts the user, then
' ScanDocument sends control to ScanFromTray or ScanFromFeeder. Each acquired page goes through
' ProcessDIB and then SavePage, which writes it and checks the file size. Every device transition
' goes through ChangeToState, which moves the lazily created EZTwain manager one state at a time.
' Failures are raised as business exceptions and shown by the button handlers.
Imports System.IO
Imports System.Management
Imports DRALENIA.BPDS.Rule

Partial Public Class frmScanDocument
    Inherits DRALENIA.BPDS.Windows.Forms.Form

#Region "Class Constants"

    ''' <summary>
    ''' User-facing texts, passed to RaiseBusinessException or shown with MsgBox while scanning.
    ''' </summary>
    Public Class Messages
        Public Const DRIVER_NOT_FOUND As String = "Document scanning is unavailable. The installation does not include an EZTWAIN compatible device driver."
        Public Const DETECTED_DEVICE_NOT_SUPPORTED As String = "Document scanning is not supported by the detected imaging device."
        Public Const SELECTED_DEVICE_NOT_SUPPORTED As String = "Document scanning is not supported by the selected imaging device."
        Public Const DEVICE_IS_OFFLINE As String = "Unable to connect to imaging device."
        Public Const LOAD_TRAY As String = "Place the first page of the document face down on the scanner glass, as indicated by the reference marks, and click OK to continue."
        Public Const LOAD_FEEDER As String = "Place the page(s) of the document in the automatic document feeder, as indicated by the reference marks, and click OK to continue."
        Public Const LOAD_TRAY_AGAIN As String = "To continue the scanning process, place the next page of the document face down on the scanner glass, as indicated by the reference marks, and click OK. To end the scanning process, click Cancel."
        Public Const NO_PAGES_SCANNED As String = "The scan process did not return data."
        Public Const NO_IMAGING_DEVICE As String = "No imaging device was selected, document scan will be cancelled."
    End Class

    ''' <summary>
    ''' Target resolutions and bit depths for each quality radio button. ProcessDIB uses the DPI_
    ''' values as its downsampling targets, while SetScanningParameters only reads the Draft and
    ''' Print entries and passes literal values for the other qualities.
    ''' </summary>
    Public Class Constants
        Public Const DPI_Draft As Double = 100 'Resolution for low quality scan setting used for printed draft documents with large fonts
        Public Const DPI_Print As Double = 200 'Resolution for medium quality scan setting used for printed documents with small fonts
        Public Const DPI_Handwritten As Double = 200 'Resolution for medium quality scan setting used for handwritten documents with small fonts
        Public Const DPI_GrayScale As Double = 150 'Resolution for low quality grayscale image scan setting used for documents with images
        Public Const DPI_Color As Double = 150 'Resolution for low quality color image scan setting used for documents with images
        ''' <summary>
        ''' This 300 DPI is requested from the device for the handwritten, grayscale and image
        ''' qualities; ProcessDIB then reduces the image to the lower DPI_ target of that quality.
        ''' </summary>
        Public Const DPI_Default As Double = 300 'Default Resolution used by the universal scan setting
        Public Const BPP_Draft As Integer = 1 'Bit depth for low quality scan setting used for printed draft documents with large fonts
        Public Const BPP_Print As Integer = 1 'Bit depth for medium quality scan setting used for printed documents with small fonts
        Public Const BPP_Handwritten As Integer = 1 'Bit depth for medium quality scan setting used for handwritten documents with small fonts
        Public Const BPP_GrayScale As Integer = 8 'Bit depth for low quality grayscale image scan setting used for documents with images
        Public Const BPP_Color As Integer = 24 'Bit depth for low quality color image scan setting used for documents with images
    End Class

#End Region

#Region "Class Variables"

    Private mDebugMode As Boolean = False
    ''' <summary>
    ''' Created on first use by the EZTwain property. The catch block in CheckScanningCapability
    ''' reads this field directly, so a failure that happens before any manager exists does not
    ''' create one just to quit it.
    ''' </summary>
    Private mEZTwain As EZTwainManager = Nothing
    ''' <summary>
    ''' Set by CheckTwainSources. It is True only when exactly one source was found and picked
    ''' without asking, and CheckScannerSupport uses it to choose between the "detected" and
    ''' "selected" unsupported-device messages.
    ''' </summary>
    Private mAutoDetectedDevice As Boolean = False
    Private mDuplexMode As EZTwainManager.TwainDuplexMode
    ''' <summary>
    ''' The form owns this temporary file. Assigning a new value through DocumentPath deletes the
    ''' file held before.
    ''' </summary>
    Private mDocumentPath As String = Nothing 'Version control document path full name
    Private mImagingSource As String = Nothing 'Imaging source name
    ''' <summary>
    ''' Until the constructor sets it this is 0, and at 0 any non-empty scan counts as oversized in
    ''' CheckFileSize.
    ''' </summary>
    Private mMaxImageSize As Long = Nothing 'Maximum image size before warning users
    Private mUseZipCompression As Boolean = Nothing 'Use Zip compression for large images
    Private mUseSinglePageMode As Boolean = False 'Scan a single page without prompting

#End Region

#Region "Construction/Finalization"

    ''' <summary>
    ''' Designer constructor. It is private, so callers must use the overload that supplies help and
    ''' size settings.
    ''' </summary>
    Private Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Besides setting up the form, the constructor runs the full device probe. The call can
    ''' therefore throw when no scanner or driver is present, and it can show a source-selection
    ''' dialog before the form itself appears.
    ''' </summary>
    Public Sub New(ByVal FormIcon As Icon, ByVal FormTitle As String, ByVal RelativeHelpPath As String, ByVal HelpKeyWord As String, ByVal MaxImageSize As Long, ByVal UseZipCompression As Boolean)
        Me.New()

        Me.Text = FormTitle
        ' The caller's icon is cloned so the form does not share that instance. When FormIcon is
        ' Nothing, the designer icon is kept.
        Me.Icon = CType(If(FormIcon IsNot Nothing, FormIcon.Clone, Me.Icon), Icon)
        Me.MaxImageSize = MaxImageSize
        Me.UseZipCompression = UseZipCompression

        ' Exceptions from the probe are rethrown, so they leave New and the form is never returned
        ' to the caller.
        CheckScanningCapability()

        '<Help File Path>
        Me.HelpProvider1.HelpNamespace = System.AppDomain.CurrentDomain.BaseDirectory + RelativeHelpPath
        ' Concatenating with String.Empty turns a Nothing keyword into "" so that Trim and
        ' IsNumeric receive a string. A keyword such as "1205" is then used as a topic ID, while
        ' "Scanning" is used as a topic name.
        If IsNumeric(Trim(String.Empty + HelpKeyWord)) Then
            Me.HelpProvider1.SetHelpNavigator(Me, HelpNavigator.TopicId)
            Me.HelpProvider1.SetHelpKeyword(Me, HelpKeyWord)
        Else
            Me.HelpProvider1.SetHelpNavigator(Me, HelpNavigator.Topic)
            Me.HelpProvider1.SetHelpKeyword(Me, HelpKeyWord)
        End If
        '</Help File Path>
    End Sub

#End Region

#Region "Class Properties"

    Private ReadOnly Property AutoDetectedDevice() As Boolean
        Get
            Return (mAutoDetectedDevice)
        End Get
    End Property

    Private Property DuplexMode() As EZTwainManager.TwainDuplexMode
        Get
            Return (mDuplexMode)
        End Get
        Set(ByVal Value As EZTwainManager.TwainDuplexMode)
            mDuplexMode = Value
        End Set
    End Property

    ''' <summary>
    ''' Before a new path is stored, the setter deletes the previously held file, so each new scan
    ''' discards the one before it. Delete failures are ignored, which can leave the old file on
    ''' disk.
    ''' </summary>
    Private Property DocumentPath() As String
        Get
            Return (mDocumentPath)
        End Get
        Set(ByVal Value As String)
            If Me.mDocumentPath IsNot Nothing AndAlso Not String.IsNullOrEmpty(Me.mDocumentPath) AndAlso File.Exists(Me.mDocumentPath) Then
                Try
                    File.Delete(Me.mDocumentPath)
                Catch ex As Exception
                End Try
            End If

            mDocumentPath = Value
        End Set
    End Property

    ''' <summary>
    ''' Each access reads the file from disk again. With compression off it returns the raw TIFF
    ''' bytes. With compression on it returns an in-memory zip archive that holds the file as a
    ''' single entry named "0.tif". It returns Nothing when there is no path or the file is gone.
    ''' </summary>
    Public ReadOnly Property DocumentData() As Byte()
        Get
            If Me.DocumentPath IsNot Nothing AndAlso File.Exists(Me.DocumentPath) Then
                If Not Me.UseZipCompression Then
                    Return File.ReadAllBytes(Me.DocumentPath)
                Else
                    Using objOutStream As New MemoryStream
                        Using objInFileStream As New FileStream(Me.DocumentPath, FileMode.Open, FileAccess.Read)
                            Dim objZip As WIC.Common.Compression.ZipCompressor = Nothing
                            Try
                                objZip = New WIC.Common.Compression.ZipCompressor()
                                objZip.AddFileToZipStream("0.tif", objInFileStream, objOutStream)

                            Finally
                                objZip = Nothing
                            End Try
                        End Using

                        ' ToArray copies the whole buffer whatever Position is, so this reset does
                        ' not change the returned bytes.
                        objOutStream.Position = 0
                        Return objOutStream.ToArray
                    End Using
                End If

            Else
                Return Nothing
            End If
        End Get
    End Property

    ''' <summary>
    ''' Lazy accessor that every device call in the form goes through. The first use creates the
    ''' manager, and later uses return the same instance.
    ''' </summary>
    Private ReadOnly Property EZTwain() As EZTwainManager
        Get
            If mEZTwain Is Nothing Then
                mEZTwain = New EZTwainManager
            End If
            Return (mEZTwain)
        End Get
    End Property

    Private Property ImagingSource() As String
        Get
            Return (mImagingSource)
        End Get
        Set(ByVal Value As String)
            mImagingSource = Value
        End Set
    End Property

    ''' <summary>
    ''' The hash is computed over the TIFF on disk, not over the zipped bytes that DocumentData
    ''' returns, so the two describe the same bytes only when UseZipCompression is False.
    ''' </summary>
    Public ReadOnly Property SHA512Hash() As Byte()
        Get
            If Me.DocumentPath IsNot Nothing AndAlso File.Exists(Me.DocumentPath) Then
                Using objFileStream As FileStream = File.OpenRead(Me.DocumentPath)
                    Return WIC.Common.Cryptography.Cryptography.ComputeHash(objFileStream, WIC.Common.Cryptography.Cryptography.HashEngine.SHA512)
                End Using
            Else
                Return Nothing
            End If
        End Get
    End Property

    ''' <summary>
    ''' The extension is taken from the path string alone, even when the file no longer exists.
    ''' Scans get ".tif" from ScanDocument.
    ''' </summary>
    Public ReadOnly Property DocumentExtension() As String
        Get
            If Me.DocumentPath IsNot Nothing Then
                Return System.IO.Path.GetExtension(Me.DocumentPath)
            Else
                Return Nothing
            End If
        End Get
    End Property

    ''' <summary>
    ''' Limit in bytes, compared with the written file length in CheckFileSize.
    ''' </summary>
    Private Property MaxImageSize() As Long
        Get
            Return (mMaxImageSize)
        End Get
        Set(ByVal Value As Long)
            mMaxImageSize = Value
        End Set
    End Property

    ''' <summary>
    ''' When True, btnOK_Click skips the "load the document" prompt and ScanFromTray stops after the
    ''' first page. Feeder scanning does not read this setting.
    ''' </summary>
    Public Property UseSinglePageMode() As Boolean
        Get
            Return (mUseSinglePageMode)
        End Get
        Set(ByVal Value As Boolean)
            mUseSinglePageMode = Value
        End Set
    End Property

    Private Property UseZipCompression() As Boolean
        Get
            Return (mUseZipCompression)
        End Get
        Set(ByVal Value As Boolean)
            mUseZipCompression = Value
        End Set
    End Property

#End Region

#Region "Class Methods (Twain Interface)"

    ''' <summary>
    ''' Any exception while reading the manager state is reported as None rather than thrown, so
    ''' ChangeToState keeps looping on that value instead of failing.
    ''' </summary>
    Private Function GetDeviceState() As EZTwainManager.TwainDeviceState

        Try

            Return (Me.EZTwain.State)

        Catch ex As Exception

            Return (EZTwainManager.TwainDeviceState.None)

        End Try

    End Function

    ''' <summary>
    ''' Each caller in this form reaches this capability query with the source already opened
    ''' through ChangeToState.
    ''' </summary>
    Private Function DeviceSupports(ByVal ability As EZTwainManager.TwainDeviceAbility) As Boolean
        Return (Me.EZTwain.IsCapAvailable(ability))
    End Function

    Private Function SetDeviceBoolean(ByVal ability As EZTwainManager.TwainDeviceAbility, ByVal value As Boolean) As Boolean
        Return (Me.EZTwain.SetCapBool(ability, value))
    End Function

    Private Function ResetDeviceBoolean(ByVal ability As EZTwainManager.TwainDeviceAbility) As Boolean
        Return (Me.EZTwain.Reset(ability))
    End Function

    ''' <summary>
    ''' The device counts as tray-only when it lacks the feeder capability or refuses to switch the
    ''' feeder on. The Finally block resets the capability even after an early return, so the probe
    ''' leaves the device setting as it was.
    ''' </summary>
    Private Function DetectedScanTrayOnly() As Boolean
        Try
            If (Not DeviceSupports(EZTwainManager.TwainDeviceAbility.FeederEnabled)) OrElse (DeviceSupports(EZTwainManager.TwainDeviceAbility.FeederEnabled) AndAlso (Not SetDeviceBoolean(EZTwainManager.TwainDeviceAbility.FeederEnabled, True))) Then
                Return True
            End If

            Return False

        Finally
            Call ResetDeviceBoolean(EZTwainManager.TwainDeviceAbility.FeederEnabled)
        End Try
    End Function

    ''' <summary>
    ''' CheckScannerSupport only calls this after DetectedScanTrayOnly returned False, so the feeder
    ''' capability exists and accepted True here. Feeder-only then means the device refuses to
    ''' switch the feeder off.
    ''' </summary>
    Private Function DetectedFeederOnly() As Boolean
        Try
            If DeviceSupports(EZTwainManager.TwainDeviceAbility.FeederEnabled) AndAlso (Not SetDeviceBoolean(EZTwainManager.TwainDeviceAbility.FeederEnabled, False)) Then
                Return True
            End If

            Return False

        Finally
            Call ResetDeviceBoolean(EZTwainManager.TwainDeviceAbility.FeederEnabled)
        End Try
    End Function

    ''' <summary>
    ''' The device has both when it accepts the feeder being switched on and then off. As with the
    ''' other probes, the capability is reset afterwards.
    ''' </summary>
    Private Function DetectedScanTrayAndFeeder() As Boolean
        Try
            If DeviceSupports(EZTwainManager.TwainDeviceAbility.FeederEnabled) AndAlso SetDeviceBoolean(EZTwainManager.TwainDeviceAbility.FeederEnabled, True) Then
                If SetDeviceBoolean(EZTwainManager.TwainDeviceAbility.FeederEnabled, False) Then
                    Return True
                End If
            End If

            Return False

        Finally
            Call ResetDeviceBoolean(EZTwainManager.TwainDeviceAbility.FeederEnabled)
        End Try
    End Function

    Private Function GetDuplexSupport() As EZTwainManager.TwainDuplexMode
        Return (Me.EZTwain.GetDuplexSupport())
    End Function

    ''' <summary>
    ''' Called only from SetStateParameters, when the source has just opened for a scan, so every
    ''' setting is in place before Acquire enables the source. The quality chosen here is only the
    ''' capture mode. ProcessDIB converts each page to its final format afterwards.
    ''' </summary>
    Private Sub SetScanningParameters()
        '<Set Feeder/Tray Preferred Mode>
        If Me.rdoScanFromFeeder.Checked Then
            Me.EZTwain.SelectFeeder(True)
            Me.EZTwain.EnableDuplex(True)

        Else
            Me.EZTwain.SelectFeeder(False)
            Me.EZTwain.EnableDuplex(False)

        End If

        '<Set Paper Size>
        Me.EZTwain.SetPaperSize(EZTwainManager.TwainPaperSize.Letter)

        '<Set Image Quality>
        If Me.rdoDraftQuality.Checked Then
            Me.EZTwain.SetPixelType(EZTwainManager.TwainPixelType.BlackWhite)
            Me.EZTwain.SetBitDepth(Constants.BPP_Draft)
            Me.EZTwain.SetUnits(EZTwainManager.TwainUnits.Inches)
            Me.EZTwain.SetResolution(Constants.DPI_Draft)
        ElseIf Me.rdoPrintQuality.Checked Then
            Me.EZTwain.SetPixelType(EZTwainManager.TwainPixelType.BlackWhite)
            Me.EZTwain.SetBitDepth(Constants.BPP_Print)
            Me.EZTwain.SetUnits(EZTwainManager.TwainUnits.Inches)
            Me.EZTwain.SetResolution(Constants.DPI_Print)
        ElseIf Me.rdoHandwrittenQuality.Checked Then
            Me.EZTwain.SetPixelType(EZTwainManager.TwainPixelType.Grayscale)
            Me.EZTwain.SetBitDepth(8)
            Me.EZTwain.SetUnits(EZTwainManager.TwainUnits.Inches)
            Me.EZTwain.SetResolution(Constants.DPI_Default)
        ElseIf Me.rdoGrayScaleQuality.Checked Then
            Me.EZTwain.SetPixelType(EZTwainManager.TwainPixelType.Grayscale)
            Me.EZTwain.SetBitDepth(8)
            Me.EZTwain.SetUnits(EZTwainManager.TwainUnits.Inches)
            Me.EZTwain.SetResolution(Constants.DPI_Default)
        ElseIf Me.rdoImageQuality.Checked Then
            Me.EZTwain.SetPixelType(EZTwainManager.TwainPixelType.RGB)
            Me.EZTwain.SetBitDepth(24)
            Me.EZTwain.SetUnits(EZTwainManager.TwainUnits.Inches)
            Me.EZTwain.SetResolution(Constants.DPI_Default)
        End If

        '<Set Paper Size>
        Me.EZTwain.SetPaperSize(EZTwainManager.TwainPaperSize.Letter)
        ' Cropping and deskewing are turned off, so each page keeps the geometry it had on the
        ' glass or in the feeder.
        Me.EZTwain.SetAutoCrop(EZTwainManager.TwainCroppingMode.None)
        Me.EZTwain.SetAutoDeskew(EZTwainManager.TwainDeskewMode.None)

        '<Set Scan Options>
        Me.EZTwain.SetAutoScan(True)
        Me.EZTwain.SetAutoFeed(False)

        '<Set Indicators>
        If DeviceSupports(EZTwainManager.TwainDeviceAbility.Indicators) Then
            SetDeviceBoolean(EZTwainManager.TwainDeviceAbility.Indicators, True)
            Me.EZTwain.SetIndicators(True)
        End If

        ' TWAIN transfer count of one, so each Acquire call returns a single image and the page
        ' loops call Acquire once per page.
        Me.EZTwain.SetXferCount(1)
    End Sub

    ''' <summary>
    ''' ChangeToState calls this after each successful upward step, passing the state just reached.
    ''' ManagerOpen configures the session, SourceOpen applies the scan settings only when bForScan
    ''' is set, and the higher states change nothing.
    ''' </summary>
    Private Sub SetStateParameters(ByVal currentState As EZTwainManager.TwainDeviceState, Optional ByVal bForScan As Boolean = False)
        Select Case currentState
            Case EZTwainManager.TwainDeviceState.ManagerOpen
                '<Manager State>
                Me.EZTwain.SetHideUI(True)
                Me.EZTwain.SuppressErrorMessages(True)
                ' SavePage writes every page of one scan to the same path and relies on this flag
                ' being set when the manager opens.
                Me.EZTwain.SetFileAppendFlag(True)

            Case EZTwainManager.TwainDeviceState.SourceOpen
                '<Source Manager State>
                '<Allow Parent Until After We've Enabled Source State>
                Me.EZTwain.DisableParent(False)
                If bForScan Then
                    Call SetScanningParameters()
                End If

            Case EZTwainManager.TwainDeviceState.SourceEnabled
                '<Source State>
            Case EZTwainManager.TwainDeviceState.ReadyToScan
                '<Data Transfer State>
        End Select
    End Sub

    ''' <summary>
    ''' Moves the device to desiredState one step at a time, closing things when it is above the
    ''' target and opening them when it is below. The comparisons assume the enum values rise from
    ''' ManagerNotLoaded through ManagerLoaded, ManagerOpen, SourceOpen and SourceEnabled to
    ''' ReadyToScan. A step that fails sets iter to MaxStateIterations, which ends the loop and
    ''' marks failure. For example, going from ManagerLoaded to SourceOpen with bForScan True runs
    ''' OpenSourceManager, then OpenSource, and applies the scan settings, taking two iterations.
    ''' </summary>
    Private Function ChangeToState(ByVal desiredState As EZTwainManager.TwainDeviceState, Optional ByVal bForScan As Boolean = False) As Boolean
        Dim startState As EZTwainManager.TwainDeviceState = desiredState
        Dim currentState As EZTwainManager.TwainDeviceState
        Dim iter As Integer = 0

        ' A target of None means a full teardown, down to ManagerNotLoaded, followed by
        ' Shutdown(True) after the loop.
        If desiredState = EZTwainManager.TwainDeviceState.None Then
            startState = EZTwainManager.TwainDeviceState.ManagerNotLoaded
        End If

        currentState = GetDeviceState()

        ' A successful step also increments iter, so a long path uses up the same budget. A failed
        ' step sets iter to the maximum and then adds one, which the >= check after the loop
        ' catches.
        Do While (startState <> currentState) AndAlso (iter < EZTwainManager.TwainDeviceState.MaxStateIterations)
            ' Downward branch: each case undoes one level, and the loop reads the state again to
            ' decide the next step.
            If currentState > startState Then
                Select Case currentState
                    Case EZTwainManager.TwainDeviceState.MaxStateIterations
                        '<Data Transfer State>
                        If Me.EZTwain.EndXfer() Then
                            currentState = GetDeviceState()

                            '<Clean Up Any Pending Xfer Memory>
                        ElseIf Me.EZTwain.AbortAllPendingXfers() Then
                            currentState = GetDeviceState()

                        Else
                            iter = EZTwainManager.TwainDeviceState.MaxStateIterations

                        End If

                    Case EZTwainManager.TwainDeviceState.ReadyToScan
                        '<Source Manager State/Disabled Source>
                        If Me.EZTwain.EndMultipageFile() = 0 Then
                            currentState = GetDeviceState()

                        Else
                            iter = EZTwainManager.TwainDeviceState.MaxStateIterations

                        End If

                    Case EZTwainManager.TwainDeviceState.SourceEnabled
                        '<Source Manager State/Enabled Source>
                        If Me.EZTwain.DisableSource() Then
                            currentState = GetDeviceState()

                        Else
                            iter = EZTwainManager.TwainDeviceState.MaxStateIterations

                        End If

                    Case EZTwainManager.TwainDeviceState.SourceOpen
                        '<Manager State>
                        If Me.EZTwain.CloseSource() Then
                            currentState = GetDeviceState()

                        Else
                            iter = EZTwainManager.TwainDeviceState.MaxStateIterations

                        End If

                    Case EZTwainManager.TwainDeviceState.ManagerOpen
                        '<No Source Manager Selected>
                        If Me.EZTwain.CloseSourceManager(Me.Handle) Then
                            currentState = GetDeviceState()

                        Else
                            iter = EZTwainManager.TwainDeviceState.MaxStateIterations

                        End If

                    Case EZTwainManager.TwainDeviceState.ManagerLoaded
                        If Me.EZTwain.UnloadSourceManager() Then
                            currentState = GetDeviceState()

                        Else
                            iter = EZTwainManager.TwainDeviceState.MaxStateIterations

                        End If

                    Case EZTwainManager.TwainDeviceState.ManagerNotLoaded
                        '<Should Not Get Here>
                End Select

            Else
                ' Upward branch: this method never starts a transfer. Acquire does that in the
                ' scan methods, so reaching the transfer states here throws.
                Select Case currentState
                    Case EZTwainManager.TwainDeviceState.MaxStateIterations
                        '<Data Transfer State>
                        Throw New NotSupportedException("Document scanning should not be called from here!")

                    Case EZTwainManager.TwainDeviceState.ReadyToScan
                        '<Data Transfer State/Fall Through>
                        Throw New NotSupportedException("Document scanning should not be called from here!")

                    Case EZTwainManager.TwainDeviceState.SourceEnabled
                        '<Data Transfer State/Fall Through>
                        If desiredState = EZTwainManager.TwainDeviceState.ReadyToScan Then
                            Return (True)
                        Else
                            Throw New NotSupportedException("Preparing document scanning should not be called from here!")
                        End If
                    Case EZTwainManager.TwainDeviceState.SourceOpen
                        '<Source Manager State/Enabled Source>
                        If Me.EZTwain.EnableSource(Me.Handle) Then
                            currentState = GetDeviceState()
                            Call SetStateParameters(currentState, bForScan)

                        Else
                            iter = EZTwainManager.TwainDeviceState.MaxStateIterations

                        End If

                    Case EZTwainManager.TwainDeviceState.ManagerOpen
                        '<Manager State>
                        If Me.ImagingSource Is Nothing OrElse String.IsNullOrEmpty(Me.ImagingSource) Then
                            If Me.EZTwain.OpenDefaultSource Then
                                currentState = GetDeviceState()
                                Call SetStateParameters(currentState, bForScan)

                            Else
                                iter = EZTwainManager.TwainDeviceState.MaxStateIterations

                            End If

                        Else
                            '<No Source Manager Selected>
                            If Me.EZTwain.OpenSource(ImagingSource) Then
                                currentState = GetDeviceState()
                                Call SetStateParameters(currentState, bForScan)

                            Else
                                iter = EZTwainManager.TwainDeviceState.MaxStateIterations

                            End If

                        End If

                    Case EZTwainManager.TwainDeviceState.ManagerLoaded
                        '<No Source Manager Selected>
                        If Me.EZTwain.OpenSourceManager(Me.Handle) Then
                            currentState = GetDeviceState()
                            Call SetStateParameters(currentState, bForScan)

                        Else
                            iter = EZTwainManager.TwainDeviceState.MaxStateIterations

                        End If

                    Case EZTwainManager.TwainDeviceState.ManagerNotLoaded
                        If Me.EZTwain.LoadSourceManager Then
                            currentState = GetDeviceState()
                            Call SetStateParameters(currentState, bForScan)

                        Else
                            iter = EZTwainManager.TwainDeviceState.MaxStateIterations

                        End If

                End Select
            End If

            iter = iter + 1
        Loop

        ' A teardown always reports success, whatever happened in the loop.
        If desiredState = EZTwainManager.TwainDeviceState.None Then
            Me.EZTwain.DisableParent(False)
            Me.EZTwain.Shutdown(True)
            Return (True)
        Else
            ' When the step budget ran out or a step failed, the session is shut down and False is
            ' returned. Callers such as ScanFromTray then report the device as offline.
            If iter >= EZTwainManager.TwainDeviceState.MaxStateIterations Then
                Me.EZTwain.DisableParent(False)
                Me.EZTwain.Shutdown(False)
                Return (False)

            Else
                ' On success at or below SourceOpen, the owning window is left enabled.
                If GetDeviceState() <= EZTwainManager.TwainDeviceState.SourceOpen Then
                    Me.EZTwain.DisableParent(False)
                End If
                Return (True)

            End If
        End If
    End Function

    ''' <summary>
    ''' Runs the checks in a fixed order. WMI must see a scanner first; then a TWAIN source must be
    ''' found or chosen, which also sets ImagingSource; then the source is opened to set the tray
    ''' and feeder options. Any failure quits the manager and rethrows. On success the session is
    ''' shut down, so the device stays idle until OK is clicked. The only value it returns is True.
    ''' </summary>
    Private Function CheckScanningCapability(Optional ByVal sName As String = Nothing) As Boolean
        Dim bReturned As Boolean = True

        Try
            '<Check For Imaging Devices>
            CheckForImagingDevices()

            '<Check Imaging Devices for Required Capabilites>
            CheckTwainSources()

            '<Check Selected Scanner Capabilities>
            CheckScannerSupport()

        Catch ex As Exception
            bReturned = False

            If mEZTwain IsNot Nothing Then
                mEZTwain.Quit()
            End If

            '<Pass On Exception>
            Throw

        Finally
            If bReturned Then
                Me.EZTwain.Shutdown(False)
            End If

        End Try

        Return (True)
    End Function

#End Region

#Region "Class Methods (Image Processing)"

    ''' <summary>
    ''' Turns a raw scanned image into the stored form in three stages: grayscale conversion,
    ''' downsampling to the target DPI, and thresholding to black and white. Each stage replaces
    ''' hDib and frees the old handle only after the new one is non-zero; if a stage fails, it keeps
    ''' the previous image. For Handwritten, a 300 DPI gray page skips stage one, is resampled to
    ''' 200 DPI, and is then thresholded to 1-bit.
    ''' </summary>
    Private Function ProcessDIB(ByVal hDib As IntPtr) As IntPtr
        Dim dpi_to_use As Double = 0.0 'DPI variable
        Dim bConvertToBW As Boolean = False 'B/W Conversion
        Dim bConvertToGray As Boolean = False 'Grayscale Conversion
        Dim bSmartThreshold As Boolean = False 'Threshold filter for 24bit->BW
        Dim hTemp As IntPtr = IntPtr.Zero 'Temporary image holder

        '<Check our input image handle>
        If hDib = IntPtr.Zero Then Return (hDib)

        '<Select Image Quality>
        If rdoDraftQuality.Checked Then
            bConvertToGray = True
            bConvertToBW = True
            bSmartThreshold = False
            dpi_to_use = Constants.DPI_Draft
        ElseIf rdoPrintQuality.Checked Then
            bConvertToGray = True
            bConvertToBW = True
            bSmartThreshold = False
            dpi_to_use = Constants.DPI_Print
        ElseIf rdoHandwrittenQuality.Checked Then
            bConvertToGray = True
            bConvertToBW = True
            bSmartThreshold = False
            dpi_to_use = Constants.DPI_Handwritten
        ElseIf rdoGrayScaleQuality.Checked Then
            bConvertToGray = True
            bConvertToBW = False
            bSmartThreshold = False
            dpi_to_use = Constants.DPI_GrayScale
        ElseIf rdoImageQuality.Checked Then
            bConvertToGray = False
            bConvertToBW = False
            bSmartThreshold = True
            dpi_to_use = Constants.DPI_Color
        End If

        '<Conver Photo to Grayscale Image> 
        If bConvertToGray Then
            Try
                '<Store Working Image Handle>
                hTemp = hDib
                Dim nPixelType As EZTwainManager.TwainPixelType = Me.EZTwain.DIB_PixelType(hTemp)
                ' Only colour input is converted; for example, a 24-bit RGB page becomes 8-bit
                ' gray, and the RGB handle is freed in Finally.
                If (nPixelType <> EZTwainManager.TwainPixelType.BlackWhite) AndAlso (nPixelType <> EZTwainManager.TwainPixelType.Grayscale) Then
                    '<Convert Full Color to Grayscale for Easier B/W Conversion>
                    hDib = Me.EZTwain.DIB_ConvertToFormat(hTemp, EZTwainManager.TwainPixelType.Grayscale, 8)
                    If Not hDib = IntPtr.Zero Then
                        '<Success>
                    Else
                        '<Failure>
                        hDib = hTemp
                        ' Clearing hTemp keeps Finally from freeing the image that is being
                        ' returned, and Exit Try still runs Finally.
                        hTemp = IntPtr.Zero
                        Exit Try
                    End If
                Else
                    '<Image Already Grayscale or B/W>
                    hTemp = IntPtr.Zero
                End If
            Finally
                If hTemp <> IntPtr.Zero Then
                    Me.EZTwain.DIB_Free(hTemp)
                End If
            End Try
        End If

        '<Check for DPI Specification>
        Try
            '<Store Working Image Handle>
            hTemp = IntPtr.Zero
            ' Black-and-white images are never resampled; Draft and Print pages already arrive as
            ' 1-bit.
            If (Me.EZTwain.DIB_PixelType(hDib) <> EZTwainManager.TwainPixelType.BlackWhite) AndAlso (dpi_to_use > 0) Then
                '<Check for Automatic Scanning at 300 DPI (Use Default DPI = 300)>
                Dim nXDPI As Integer = Me.EZTwain.DIB_XResolution(hDib) 'Current Image X-DPI
                Dim nYDPI As Integer = Me.EZTwain.DIB_YResolution(hDib) 'Current Image Y-DPI
                ' Images are only ever reduced, never enlarged. A 300 DPI capture with a 150 DPI
                ' target is resampled, while a 150 DPI capture is left as it is.
                If (nXDPI > dpi_to_use) OrElse (nYDPI > dpi_to_use) Then
                    '<Reset Working Image Handle>
                    hTemp = hDib
                    hDib = Me.EZTwain.DIB_Resample(hTemp, dpi_to_use, dpi_to_use)
                    If hDib = IntPtr.Zero Then
                        hDib = hTemp
                        hTemp = IntPtr.Zero
                    End If
                End If
            End If

        Finally
            If hTemp <> IntPtr.Zero Then
                Me.EZTwain.DIB_Free(hTemp)
            End If
        End Try

        '<Convert Grayscale to B/W Image>
        If bConvertToBW Then
            Try
                '<Store Working Image Handle>
                hTemp = hDib
                ' Only grayscale input is thresholded. A page that is already black and white
                ' passes through unchanged.
                If (Me.EZTwain.DIB_PixelType(hTemp) = EZTwainManager.TwainPixelType.Grayscale) Then
                    '<Convert to Monochrome>
                    '<May Want to Use Adaptive/Smart Monochrome Algorithm>
                    hDib = Me.EZTwain.DIB_SmartThreshold(hTemp)
                    If Not hDib = IntPtr.Zero Then
                        '<Success>
                    Else
                        '<Failure>
                        hDib = hTemp
                        hTemp = IntPtr.Zero
                        Exit Try
                    End If
                Else
                    '<Image Already B/W>
                    hTemp = IntPtr.Zero
                End If
            Finally
                If hTemp <> IntPtr.Zero Then
                    Me.EZTwain.DIB_Free(hTemp)
                End If
            End Try
        End If

        ' Ownership of the returned handle passes to the caller. SavePage frees it after writing.
        Return (hDib)
    End Function

#End Region

#Region "Class Methods (Scanning)"

    ''' <summary>
    ''' Compares the file's current length, which includes every page written so far, with
    ''' MaxImageSize. When it is larger and compression is on, the whole file is zipped in memory
    ''' only to measure the result. An error is raised when the file is oversized and either
    ''' compression is off or the zipped size is still too large. For example, with a limit of
    ''' 1,000,000, a 1,500,000-byte file that zips to 800,000 passes with compression on and fails
    ''' with it off.
    ''' </summary>
    Public Sub CheckFileSize(ByVal sTempFile As String)
        Dim bCheckCompress As Boolean = False
        Dim bCheckDecompress As Boolean = False
        Dim objTemp As FileInfo = Nothing

        Try
            ' An invalid path makes FileInfo or Length throw, and that exception propagates to the
            ' scan method.
            objTemp = New FileInfo(sTempFile)

            '<Sign #219>
            If (objTemp.Length > Me.MaxImageSize) Then
                bCheckCompress = True
            End If
        Finally
            objTemp = Nothing
        End Try

        ' Nothing is written here; the zip is built only to measure its size, and DocumentData
        ' builds the stored archive again later.
        If bCheckCompress AndAlso Me.UseZipCompression Then
            Using objOutStream As New MemoryStream
                Using objReadFileStream As New FileStream(sTempFile, FileMode.Open, FileAccess.Read)
                    Dim objZip As WIC.Common.Compression.ZipCompressor = Nothing
                    Try
                        objZip = New WIC.Common.Compression.ZipCompressor()
                        objZip.AddFileToZipStream("0.tif", objReadFileStream, objOutStream)
                    Finally
                        objZip = Nothing
                    End Try

                    If objOutStream.Length > Me.MaxImageSize Then
                        bCheckDecompress = True
                    End If
                End Using
            End Using
        End If

        ' The empty Then branch accepts a file that is oversized but small enough once zipped.
        ' Every other oversized case raises an error message that includes the limit, formatted
        ' with thousands separators.
        If bCheckCompress Then
            If (Not bCheckDecompress) And Me.UseZipCompression Then
            Else
                Me.RaiseBusinessException(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, WIC.Common.ResourceManager.GetString(0010643, "scanned", Format(Me.MaxImageSize, "#,0."), "scan"), "", "")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Lossy JPEG is used inside the TIFF for Grayscale and Image pages, and lossless LZW for the
    ''' black-and-white qualities.
    ''' </summary>
    Public Sub SavePage(ByVal sTempFile As String, ByVal hDIB As IntPtr)
        '<Set Image Quality>
        If Me.rdoGrayScaleQuality.Checked OrElse Me.rdoImageQuality.Checked Then
            '<JPEG Compression for Best Results with Color/Graysacle (Lossy)>
            Call Me.EZTwain.SetJpegQuality(80)
            Call Me.EZTwain.SetTiffCompression(Me.EZTwain.DIB_PixelType(hDIB), EZTwainManager.TwainCompression.JPEG)
        Else
            '<LZW Compression for Best Results with B/W (Lossless)>
            Call Me.EZTwain.SetJpegQuality(100)
            Call Me.EZTwain.SetTiffCompression(Me.EZTwain.DIB_PixelType(hDIB), EZTwainManager.TwainCompression.LZW)
        End If

        ' The handle is freed right after writing, so callers must not use hDIB after this call.
        ' The size check that follows can throw in the middle of a scan.
        Call Me.EZTwain.DIB_WriteToFilename(hDIB, sTempFile)
        Call Me.EZTwain.DIB_Free(hDIB)

        '<Check File Size>
        CheckFileSize(sTempFile)
    End Sub

    ''' <summary>
    ''' Handles one page per pass. Each pass steps the device down to ManagerOpen, which closes any
    ''' open source, then reopens the source with the scan settings, acquires, processes and saves
    ''' the page, and asks the user whether to continue. A zero handle from acquisition ends the
    ''' loop quietly. The result is True when at least one page was saved.
    ''' </summary>
    Private Function ScanFromTray(ByVal sTempFile As String) As Boolean
        Dim bContinue As Boolean = True
        Dim nPage As Integer = 0
        Dim hDib As IntPtr = IntPtr.Zero

        Try
            '<Scan Tray>
            Do
                Call ChangeToState(EZTwainManager.TwainDeviceState.ManagerOpen)
                If ChangeToState(EZTwainManager.TwainDeviceState.SourceOpen, True) Then
                    Me.EZTwain.SetWindowPosition(Me)
                    hDib = ProcessDIB(Me.EZTwain.Acquire(Me.Handle))
                    If hDib = IntPtr.Zero Then
                        '<Failure>
                        Exit Do
                    Else
                        '<Acquire Page>
                        nPage += 1
                        Call SavePage(sTempFile, hDib)
                        If Not Me.UseSinglePageMode Then
                            If MsgBox(Messages.LOAD_TRAY_AGAIN, MsgBoxStyle.OkCancel Or MsgBoxStyle.Question, Me.Text) = MsgBoxResult.Ok Then
                                bContinue = True
                            Else
                                '<No More Pages>
                                bContinue = False
                            End If
                        Else
                            '<No More Pages>
                            bContinue = False
                        End If
                    End If
                Else
                    ' The business exception leaves the loop and is handled by the catch below,
                    ' which tears the session down before the error reaches ScanDocument.
                    RaiseBusinessException(LevelTypeEnum.Error, Messages.DEVICE_IS_OFFLINE, "", "")
                End If
            Loop While bContinue

            '<Restore State>
            Call ChangeToState(EZTwainManager.TwainDeviceState.ManagerOpen)

            ' The caller deletes the file and reports NO_PAGES_SCANNED when this is False.
            Return (nPage > 0)

        Catch ex As Exception
            ' Any failure, including business exceptions from SavePage, fully unloads the manager
            ' before rethrowing, so the next attempt starts from a fresh state.
            Call ChangeToState(EZTwainManager.TwainDeviceState.None)
            Throw (ex)

        End Try
    End Function

    ''' <summary>
    ''' Opens the source once and acquires pages until no transfer is pending and the feeder is
    ''' empty. When the manager drops below SourceOpen between pages, the source is reopened with
    ''' the scan settings. An empty feeder at the start raises NO_PAGES_SCANNED before anything is
    ''' acquired. After the loop the file size is checked once more, and the result is True when any
    ''' page was saved.
    ''' </summary>
    Private Function ScanFromFeeder(ByVal sTempFile As String) As Boolean
        Dim nPage As Integer = 0
        Dim hDib As IntPtr = IntPtr.Zero

        Try
            '<Scan Feeder>
            If ChangeToState(EZTwainManager.TwainDeviceState.SourceOpen, True) Then
                If Not Me.EZTwain.IsFeederLoaded Then
                    RaiseBusinessException(LevelTypeEnum.Error, Messages.NO_PAGES_SCANNED, "", "")
                End If
                Do
                    Me.EZTwain.SetWindowPosition(Me)
                    hDib = ProcessDIB(Me.EZTwain.Acquire(Me.Handle))
                    If hDib = IntPtr.Zero Then
                        '<Failure>
                        Exit Do
                    Else
                        '<Acquire Page>
                        nPage += 1
                        Call SavePage(sTempFile, hDib)
                        If Me.EZTwain.State < EZTwainManager.TwainDeviceState.SourceOpen Then
                            Call ChangeToState(EZTwainManager.TwainDeviceState.SourceOpen, True)
                        End If
                    End If
                Loop While Not Me.EZTwain.IsDone OrElse Me.EZTwain.IsFeederLoaded

                '<Restore State>
                Call ChangeToState(EZTwainManager.TwainDeviceState.ManagerOpen)

                If nPage > 0 Then
                    Call CheckFileSize(sTempFile)
                    Return (True)
                Else
                    Return (False)
                End If
            Else
                RaiseBusinessException(LevelTypeEnum.Error, Messages.DEVICE_IS_OFFLINE, "", "")
                Call ChangeToState(EZTwainManager.TwainDeviceState.SourceOpen)
            End If

        Catch ex As Exception
            ' As in ScanFromTray, any failure unloads the manager completely before rethrowing.
            Call ChangeToState(EZTwainManager.TwainDeviceState.None)
            Throw (ex)

        End Try

        Return (False)
    End Function

    ''' <summary>
    ''' Errors are ignored, so a file that cannot be deleted stays in the temp folder.
    ''' </summary>
    Private Sub DeleteFile(ByVal sTempFile As String)
        Try
            '<Delete Scanned Doc>
            If File.Exists(sTempFile) Then
                File.Delete(sTempFile)
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Creates a fresh .tif temporary path and sends it to the tray or feeder routine, depending on
    ''' the checked radio. A scan with no pages deletes the file and raises an error. Nothing is
    ''' returned only when neither radio is checked.
    ''' </summary>
    Private Function ScanDocument() As String
        Dim sTempFile As String = WIC.Common.Utilities.GetTemporaryFileName(".tif")

        If Me.rdoScanFromTray.Checked Then
            If ScanFromTray(sTempFile) Then
                Return (sTempFile)
            Else
                Call DeleteFile(sTempFile)
                RaiseBusinessException(LevelTypeEnum.Error, Messages.NO_PAGES_SCANNED, "", "")
            End If

        ElseIf Me.rdoScanFromFeeder.Checked Then
            If ScanFromFeeder(sTempFile) Then
                Return (sTempFile)
            Else
                Call DeleteFile(sTempFile)
                RaiseBusinessException(LevelTypeEnum.Error, Messages.NO_PAGES_SCANNED, "", "")
            End If

        End If

        Return Nothing
    End Function

#End Region

#Region "Class Methods (Scanning Setup/Verification)"

    ''' <summary>
    ''' Reports whether the local WMI service lists any Plug and Play device served by the usbscan
    ''' driver, returning True on the first match. Scanners that use another driver service are not
    ''' counted here, and WMI exceptions are rethrown.
    ''' </summary>
    Private Function PhysicalScannersDetected() As Boolean
        Dim objScopeConnection As ManagementScope = Nothing
        Dim strQuery As String = "SELECT Name, Description, Manufacturer FROM Win32_PnPEntity Where Service='usbscan'"
        Dim objOquery As ObjectQuery = Nothing
        Dim objSearcher As ManagementObjectSearcher = Nothing
        Dim objCollection As ManagementObjectCollection = Nothing

        Try
            '<Establish Our Query Parameters>
            objScopeConnection = New ManagementScope("\\.\ROOT\cimv2")
            objOquery = New ObjectQuery(strQuery)
            objSearcher = New ManagementObjectSearcher(objScopeConnection, objOquery)
            objCollection = objSearcher.Get()
            ' The first item is enough, so the method returns without looking at the others. The
            ' Finally block still disposes the collection and the searcher.
            For Each objItem As ManagementObject In objCollection
                Return (True)
            Next

        Catch ex As Exception
            '<Failure/Pass On Exception>
            Throw ex

        Finally
            '<Clean Up Working Variables>
            If objCollection IsNot Nothing Then objCollection.Dispose()
            If objSearcher IsNot Nothing Then objSearcher.Dispose()
            objScopeConnection = Nothing
            objOquery = Nothing

        End Try

        Return (False)
    End Function

    ''' <summary>
    ''' Opens the source manager only long enough to list its sources, filtered through
    ''' GetPhysicalDeviceDrivers, and closes it in Finally, even when listing fails. The list can
    ''' come back as Nothing.
    ''' </summary>
    Private Function GetTwainSources() As List(Of EZTwainManager.TwainSource)
        Dim objSources As List(Of EZTwainManager.TwainSource) = Nothing

        Try
            Try
                '<Halt Active Source Sessions>
                Call Me.EZTwain.OpenSourceManager(Me.Handle)

                '<Enumerate Twain Sources for Documents Scanning Capable Devices>
                objSources = Me.EZTwain.GetPhysicalDeviceDrivers(Me.EZTwain.GetTwainSources())

            Finally
                '<Left Us Off at Source Manager State>
                Call Me.EZTwain.CloseSourceManager(Me.Handle)

            End Try

        Catch ex As Exception
            '<Failure/Pass On Exception>
            Throw ex

        End Try

        Return (objSources)
    End Function

    ''' <summary>
    ''' With no source it raises DRIVER_NOT_FOUND. With one source it picks it automatically. With
    ''' several it shows a selection dialog, and cancelling the dialog raises NO_IMAGING_DEVICE. The
    ''' chosen product name goes into ImagingSource, which ChangeToState later opens by name. The
    ''' caller ignores the Boolean result and relies only on exceptions.
    ''' </summary>
    Private Function CheckTwainSources() As Boolean
        Dim objSources As List(Of EZTwainManager.TwainSource) = Nothing

        Try
            objSources = GetTwainSources()

            If (objSources Is Nothing) OrElse (objSources.Count = 0) Then
                '<No Driver Detected---Cannot Scan Document>
                mAutoDetectedDevice = False
                Me.RaiseBusinessException(LevelTypeEnum.Error, Messages.DRIVER_NOT_FOUND, "", "")
            ElseIf objSources.Count = 1 Then
                '<One Driver Detected>
                mAutoDetectedDevice = True
                Me.ImagingSource = objSources(0).ProductName
                Return (True)
            Else
                '<Multiple Driver Detected---Let the User Select the Source>
                mAutoDetectedDevice = False
                Using objFrm As New frmScanDocumentSelectSource(Me.Icon, "Select Source", objSources)
                    If objFrm.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                        Me.ImagingSource = objFrm.ImagingSource
                    Else
                        '<User did not select an imaging source, document scan is cancelled>
                        Me.RaiseBusinessException(LevelTypeEnum.Error, Messages.NO_IMAGING_DEVICE, "", "")
                    End If
                End Using
            End If

        Catch ex As Exception
            '<Failure/Pass On Exception>
            Throw ex

        Finally

        End Try

        Return (False)
    End Function

    ''' <summary>
    ''' This check runs before any TWAIN call, so a missing USB scanner is reported as offline
    ''' without the source manager being loaded.
    ''' </summary>
    Private Function CheckForImagingDevices() As Boolean
        If Not PhysicalScannersDetected() Then
            '<No Driver Detected---Cannot Scan Document>
            Me.RaiseBusinessException(LevelTypeEnum.Error, Messages.DEVICE_IS_OFFLINE, "", "")
        End If
    End Function

    ''' <summary>
    ''' Opens the source without the scan settings and probes it in a fixed order: tray only, then
    ''' feeder only, then both. The first match enables or disables the tray and feeder radios, and
    ''' a device with both defaults to the tray. On success the source is left open for
    ''' CheckScanningCapability to shut down. Any failure unloads the manager and rethrows.
    ''' </summary>
    Private Function CheckScannerSupport() As Boolean
        Try
            If ChangeToState(EZTwainManager.TwainDeviceState.SourceOpen) Then
                ' The order matters, because DetectedFeederOnly only gives a meaningful answer
                ' once tray-only has been ruled out.
                If DetectedScanTrayOnly() Then
                    '<Detected Tray Only---Enable Tray Only Scanning>
                    Me.rdoScanFromTray.Enabled = True
                    Me.rdoScanFromTray.Checked = True
                    Me.rdoScanFromFeeder.Enabled = False
                ElseIf DetectedFeederOnly() Then
                    '<Detected Feeder Only---Enable Feeder Only Scanning>
                    Me.rdoScanFromFeeder.Enabled = True
                    Me.rdoScanFromFeeder.Checked = True
                    Me.rdoScanFromTray.Enabled = False
                ElseIf DetectedScanTrayAndFeeder() Then
                    '<Detected Tray and Feeder---Enable Both, Default to Tray>
                    Me.rdoScanFromTray.Enabled = True
                    Me.rdoScanFromFeeder.Enabled = True
                    Me.rdoScanFromTray.Checked = True
                Else
                    '<Device Does Not Support Scanning Documents>
                    If Me.AutoDetectedDevice Then
                        Me.RaiseBusinessException(LevelTypeEnum.Error, Messages.DETECTED_DEVICE_NOT_SUPPORTED, "", "")
                    Else
                        Me.RaiseBusinessException(LevelTypeEnum.Error, Messages.SELECTED_DEVICE_NOT_SUPPORTED, "", "")
                    End If
                End If

            Else
                '<Device Is Offline---Cannot Scan Document>
                RaiseBusinessException(LevelTypeEnum.Error, Messages.DEVICE_IS_OFFLINE, "", "")
            End If

        Catch ex As Exception
            '<Failure Pass On Exception>
            Call ChangeToState(EZTwainManager.TwainDeviceState.None)
            Throw ex

        End Try
    End Function

#End Region

#Region "Class Methods (User Interface)"

    ''' <summary>
    ''' Asks the user to load the paper, runs the scan and stores the result in DocumentPath, which
    ''' deletes any earlier scan file. The dialog closes with OK only when the new file exists.
    ''' Exceptions are shown by HandleException and the form stays open, so the user can try again.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Try
            Me.Cursor = Cursors.WaitCursor

            '<Confirm Scan Ready>
            If Not Me.UseSinglePageMode Then
                If Me.rdoScanFromTray.Checked Then
                    ' DefaultButton2 makes Cancel the default, so pressing Enter does not start a
                    ' scan. Cancelling leaves the form open, and the Finally block still restores
                    ' the cursor.
                    If MsgBox(Messages.LOAD_TRAY, MsgBoxStyle.OkCancel Or MsgBoxStyle.Information Or MsgBoxStyle.DefaultButton2, Me.Text) = MsgBoxResult.Ok Then
                    Else
                        '<User Elected Not to Scan>-<Ignore OK Click>
                        Exit Sub
                    End If
                ElseIf Me.rdoScanFromFeeder.Checked Then
                    If MsgBox(Messages.LOAD_FEEDER, MsgBoxStyle.OkCancel Or MsgBoxStyle.Information Or MsgBoxStyle.DefaultButton2, Me.Text) = MsgBoxResult.Ok Then
                    Else
                        '<User Elected Not to Scan>-<Ignore OK Click>
                        Exit Sub
                    End If
                Else
                    '<Nothing To Do>
                End If
            End If

            Me.DocumentPath = Me.ScanDocument

            If Me.DocumentPath IsNot Nothing AndAlso Not String.IsNullOrEmpty(Me.DocumentPath) AndAlso File.Exists(Me.DocumentPath) Then

                '<Close Form>
                Me.DialogResult = System.Windows.Forms.DialogResult.OK
                Me.Close()
            End If

        Catch ex As Exception
            '<Handle Exception>
            Call HandleException(ex, Me.Text)

        Finally
            Me.Cursor = Cursors.Default

        End Try
    End Sub

    ''' <summary>
    ''' Closes with Cancel and leaves DocumentPath as it was.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Try
            '<Cancel>
            Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
            Me.Close()

        Catch ex As Exception
            '<Handle Exception>
            Call HandleException(ex, Me.Text)

        End Try
    End Sub

    ''' <summary>
    ''' Checks that the constructor supplied help settings. A missing value is shown as an error,
    ''' but the form still loads.
    ''' </summary>
    Private Sub frmScanDocument_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Try
            '<Help File Path>
            If Me.HelpProvider1.HelpNamespace Is Nothing OrElse String.IsNullOrEmpty(Me.HelpProvider1.HelpNamespace) Then
                RaiseBusinessException(LevelTypeEnum.Error, "Relative help path has not been provided.", "", "")
            End If
            '<Help Keyword>
            If Me.HelpProvider1.GetHelpKeyword(Me) Is Nothing OrElse String.IsNullOrEmpty(Me.HelpProvider1.GetHelpKeyword(Me)) Then
                RaiseBusinessException(LevelTypeEnum.Error, "Help keyword has not been provided.", "", "")
            End If

        Catch ex As Exception
            '<Handle Exception>
            Call HandleException(ex, Me.Text)

        End Try
    End Sub

    ''' <summary>
    ''' Draws a 600 by 800 white bitmap stamped with the current time, paints it onto the form
    ''' surface and saves it to filename with Image.Save.
    ''' </summary>
    Private Sub FakeTif(ByVal filename As String)
        '<The format of the fake image follows the extension of the file name>
        Using fnt As New Font("Arial", 10, FontStyle.Regular)
            Using sf As New StringFormat
                Dim rec As New Rectangle(0, 0, 600, 800)
                Using g As Graphics = Me.CreateGraphics
                    Using newbmp As Image = New Bitmap(rec.Width, rec.Height, g)

                        Using bg As Graphics = Graphics.FromImage(newbmp)

                            bg.FillRectangle(Brushes.White, rec)

                            sf.Alignment = StringAlignment.Center
                            sf.LineAlignment = StringAlignment.Center
                            bg.DrawString(String.Format("Fake Scan: {0:MM/dd/yy HH:mm:ss}", Now), fnt, Brushes.Black, 10, 10)
                            g.DrawImage(newbmp, rec)

                            newbmp.Save(filename)

                        End Using
                    End Using
                End Using
            End Using
        End Using
    End Sub

#End Region

End Class
