' A plain stand-in for the EZTwain scanner library (the class EZTwain over the native Eztwain4.dll
' TWAIN driver library), written for this project's runs and tests, with only the calls that
' EZTwainIPC.exe makes. There is no scanner here: the source manager offers one source, the
' "Blank Page Scanner", which goes through the TWAIN states as asked (1 no source manager,
' 2 loaded, 3 open, 4 source open, 5 source enabled, 7 transferring) and gives a blank white US
' Letter page at the resolution and pixel type set; its feeder holds one sheet each time the source
' is opened. Images are kept in memory under handles; files and buffers are TIFF (see Dib.vb), and
' the TIFF compression and JPEG quality asked for are not applied. The stand-in has no user
' interface, log or window messages, takes one direct source-manager triplet (Mgr lists the source's
' identity) and has no duplex. It holds no licence keys: it accepts none, so a licence or
' registration call answers unlicensed (False).

Public NotInheritable Class EZTwain

    Private Const SourceName As String = "Blank Page Scanner"
    ''' <summary>The source's maker and product family as its identity gives them (the machine's device list, the
    ''' System.Management stand-in's Win32_PnPEntity, names the scanner by the same maker and product name).</summary>
    Public Const Manufacturer As String = "WIC Stand-in"
    Public Const ProductFamily As String = "Blank Page"
    Public Const ProductName As String = SourceName
    Private Const PageWidthInches As Double = 8.5
    Private Const PageHeightInches As Double = 11

    ' The stand-in's error codes (LastErrorCode).
    Private Const ErrorWrongState As Integer = 1
    Private Const ErrorNoSuchSource As Integer = 2
    Private Const ErrorNoPaper As Integer = 3
    Private Const ErrorBadImage As Integer = 4
    Private Const ErrorFile As Integer = 5
    Private Const ErrorNotSupported As Integer = 6

    ' Capabilities of the source (TWAIN CAP_ codes) and their defaults.
    Private Const CapFeederEnabled As Integer = &H1002
    Private Const CapFeederLoaded As Integer = &H1003
    Private Const CapAutoFeed As Integer = &H1007
    Private Const CapIndicators As Integer = &H100B
    Private Const CapAutoScan As Integer = &H1010
    Private Const CapAutoBright As Integer = &H1100

    Private Shared ReadOnly mDefaults As New Dictionary(Of Integer, Boolean) From {
        {CapFeederEnabled, False}, {CapAutoFeed, True}, {CapIndicators, True}, {CapAutoScan, False}, {CapAutoBright, False}}
    Private Shared ReadOnly mCaps As New Dictionary(Of Integer, Boolean)(mDefaults)

    Private Shared ReadOnly mImages As New Dictionary(Of Integer, Dib)
    Private Shared mNextImage As Integer = 1
    Private Shared mState As Integer = 1
    Private Shared mSheets As Integer
    Private Shared mPixelType As Integer
    Private Shared mResolution As Double = 300
    Private Shared mAppend As Boolean
    Private Shared mSuppressErrors As Boolean
    Private Shared mLastError As Integer
    Private Shared mBlocked As Boolean

    Private Sub New()
    End Sub

    Private Shared Function Fail(ByVal code As Integer) As Boolean
        mLastError = code
        Return False
    End Function

#Region "Session"

    Public Shared Function State() As Integer
        Return mState
    End Function

    ''' <summary>True while an acquisition is running.</summary>
    Public Shared Function Blocked() As Boolean
        Return mBlocked
    End Function

    Public Shared Function LoadSourceManager() As Boolean
        If mState < 2 Then mState = 2
        Return True
    End Function

    Public Shared Function UnloadSourceManager() As Boolean
        If mState > 2 Then Return Fail(ErrorWrongState)
        mState = 1
        Return True
    End Function

    Public Shared Function OpenSourceManager(ByVal hwnd As IntPtr) As Boolean
        LoadSourceManager()
        If mState = 2 Then mState = 3
        Return True
    End Function

    Public Shared Function CloseSourceManager(ByVal hwnd As IntPtr) As Boolean
        If mState > 3 Then Return Fail(ErrorWrongState)
        If mState = 3 Then mState = 2
        Return True
    End Function

    Public Shared Function OpenDefaultSource() As Boolean
        Return OpenSource(String.Empty)
    End Function

    ''' <summary>Opens the stand-in's source (an empty name means the default source); the feeder then holds one sheet.</summary>
    Public Shared Function OpenSource(ByVal sName As String) As Boolean
        If Not String.IsNullOrEmpty(sName) AndAlso Not String.Equals(sName.Trim(), SourceName, StringComparison.OrdinalIgnoreCase) Then
            Return Fail(ErrorNoSuchSource)
        End If
        If mState >= 4 Then Return True
        OpenSourceManager(IntPtr.Zero)
        mState = 4
        mSheets = 1
        mCaps.Clear()
        For Each cap As KeyValuePair(Of Integer, Boolean) In mDefaults
            mCaps.Add(cap.Key, cap.Value)
        Next
        Return True
    End Function

    Public Shared Function CloseSource() As Boolean
        If mState > 5 Then Return Fail(ErrorWrongState)
        If mState >= 4 Then mState = 3
        mSheets = 0
        Return True
    End Function

    Public Shared Function EnableSource(ByVal hwnd As IntPtr) As Boolean
        If mState < 4 OrElse mState > 5 Then Return Fail(ErrorWrongState)
        mState = 5
        Return True
    End Function

    Public Shared Function DisableSource() As Boolean
        If mState > 5 Then Return Fail(ErrorWrongState)
        If mState = 5 Then mState = 4
        Return True
    End Function

    Public Shared Function EndXfer() As Boolean
        If mState < 6 Then Return Fail(ErrorWrongState)
        mState = 5
        Return True
    End Function

    Public Shared Function AbortAllPendingXfers() As Boolean
        If mState > 5 Then mState = 5
        Return True
    End Function

    ''' <summary>Pages are written to their file as they come, so no multipage file is left open: 0.</summary>
    Public Shared Function EndMultipageFile() As Integer
        If mState = 6 Then mState = 5
        Return 0
    End Function

    ''' <summary>True when no transfer is pending.</summary>
    Public Shared Function IsDone() As Boolean
        Return mState < 6
    End Function

    Public Shared Sub Shutdown()
        mState = 1
        mSheets = 0
    End Sub

    ''' <summary>The one source-manager triplet taken: listing the sources' identities (DG_CONTROL / DAT_IDENTITY /
    ''' MSG_GETFIRST, then MSG_GETNEXT until it fails), with the source manager open. pData is a TW_IDENTITY.</summary>
    Public Shared Function Mgr(ByVal DG As Integer, ByVal DAT As Integer, ByVal MSG As Integer, ByVal pData As IntPtr) As Boolean
        If DG <> DgControl OrElse DAT <> DatIdentity OrElse (MSG <> MsgGetFirst AndAlso MSG <> MsgGetNext) Then Return Fail(ErrorNotSupported)
        If mState < 3 Then Return Fail(ErrorWrongState)
        If MSG = MsgGetNext OrElse pData = IntPtr.Zero Then Return Fail(ErrorNoSuchSource)
        Dim identity As New TwIdentity
        ' No id assigned yet (0): EZTwainManager hands the identity's Id to Marshal.FreeHGlobal, which frees nothing for 0.
        identity.Id = 0
        identity.Version.MajorNum = 1
        identity.Version.Language = 13
        identity.Version.Country = 1
        identity.Version.Info = "1.0"
        identity.ProtocolMajor = 1
        identity.ProtocolMinor = 9
        identity.SupportedGroups = DgControl Or DgImage
        identity.Manufacturer = Manufacturer
        identity.ProductFamily = ProductFamily
        identity.ProductName = SourceName
        Marshal.StructureToPtr(identity, pData, False)
        Return True
    End Function

    Private Const DgControl As Integer = 1
    Private Const DgImage As Integer = 2
    Private Const DatIdentity As Integer = 3
    Private Const MsgGetFirst As Integer = 4
    Private Const MsgGetNext As Integer = 5

    <StructLayout(LayoutKind.Sequential, Pack:=2)>
    Private Structure TwVersion
        Public MajorNum As UShort
        Public MinorNum As UShort
        Public Language As UShort
        Public Country As UShort
        <MarshalAs(UnmanagedType.ByValTStr, SizeConst:=34)> Public Info As String
    End Structure

    <StructLayout(LayoutKind.Sequential, Pack:=2)>
    Private Structure TwIdentity
        Public Id As UInteger
        Public Version As TwVersion
        Public ProtocolMajor As UShort
        Public ProtocolMinor As UShort
        Public SupportedGroups As UInteger
        <MarshalAs(UnmanagedType.ByValTStr, SizeConst:=34)> Public Manufacturer As String
        <MarshalAs(UnmanagedType.ByValTStr, SizeConst:=34)> Public ProductFamily As String
        <MarshalAs(UnmanagedType.ByValTStr, SizeConst:=34)> Public ProductName As String
    End Structure

    Public Shared Function LastErrorCode() As Integer
        Return mLastError
    End Function

    ''' <summary>Writes msg and the last error code to the error output, unless error messages are suppressed.</summary>
    Public Shared Sub ReportLastError(ByVal msg As String)
        If mLastError <> 0 AndAlso Not mSuppressErrors Then
            Console.Error.WriteLine(msg & " (error " & mLastError & ")")
        End If
    End Sub

    ''' <summary>Returns the setting before.</summary>
    Public Shared Function SuppressErrorMessages(ByVal bYes As Boolean) As Boolean
        Dim before As Boolean = mSuppressErrors
        mSuppressErrors = bYes
        Return before
    End Function

    ''' <summary>No licensee and key are accepted: unlicensed.</summary>
    Public Shared Function UniversalLicense(ByVal sLicensee As String, ByVal nKey As Integer) As Boolean
        Return False
    End Function

    ''' <summary>No application key is accepted: unregistered.</summary>
    Public Shared Function SetApplicationKey(ByVal nKey As Integer) As Boolean
        Return False
    End Function

    ' No user interface, parent window or log.
    Public Shared Sub SetAppTitle(ByVal sAppTitle As String)
    End Sub

    Public Shared Sub SetHideUI(ByVal bHide As Boolean)
    End Sub

    Public Shared Sub DisableParent(ByVal bYes As Boolean)
    End Sub

    Public Shared Sub LogFile(ByVal fLog As Integer)
    End Sub

    Public Shared Function SetLogFolder(ByVal sFolder As String) As Boolean
        Return True
    End Function

#End Region

#Region "Source settings"

    Public Shared Function IsCapAvailable(ByVal uCap As Integer) As Boolean
        If mState < 4 Then Return Fail(ErrorWrongState)
        Return mCaps.ContainsKey(uCap) OrElse uCap = CapFeederLoaded
    End Function

    Public Shared Function SetCapBool(ByVal uCap As Integer, ByVal bValue As Boolean) As Boolean
        If mState <> 4 Then Return Fail(ErrorWrongState)
        If Not mCaps.ContainsKey(uCap) Then Return Fail(ErrorNotSupported)
        mCaps(uCap) = bValue
        Return True
    End Function

    Public Shared Function Reset(ByVal uCap As Integer) As Boolean
        If mState <> 4 Then Return Fail(ErrorWrongState)
        If Not mDefaults.ContainsKey(uCap) Then Return Fail(ErrorNotSupported)
        mCaps(uCap) = mDefaults(uCap)
        Return True
    End Function

    Public Shared Function SelectFeeder(ByVal bYes As Boolean) As Boolean
        Return SetCapBool(CapFeederEnabled, bYes)
    End Function

    Public Shared Function IsFeederLoaded() As Boolean
        Return mState >= 4 AndAlso mSheets > 0
    End Function

    Public Shared Function SetAutoFeed(ByVal bYes As Boolean) As Boolean
        Return SetCapBool(CapAutoFeed, bYes)
    End Function

    Public Shared Function SetAutoScan(ByVal bYes As Boolean) As Boolean
        Return SetCapBool(CapAutoScan, bYes)
    End Function

    Public Shared Function SetIndicators(ByVal bVisible As Boolean) As Boolean
        Return SetCapBool(CapIndicators, bVisible)
    End Function

    Public Shared Function SetAutoBright(ByVal bOK As Boolean) As Boolean
        Return SetCapBool(CapAutoBright, bOK)
    End Function

    ''' <summary>No duplex.</summary>
    Public Shared Function GetDuplexSupport() As Integer
        Return 0
    End Function

    Public Shared Function EnableDuplex(ByVal bYes As Boolean) As Boolean
        If bYes Then Return Fail(ErrorNotSupported)
        Return True
    End Function

    ''' <summary>Reflective only.</summary>
    Public Shared Function SetLightPath(ByVal bTransmissive As Boolean) As Boolean
        If bTransmissive Then Return Fail(ErrorNotSupported)
        Return True
    End Function

    ''' <summary>0 black and white, 1 grayscale, 2 RGB.</summary>
    Public Shared Function SetPixelType(ByVal nPixType As Integer) As Boolean
        If nPixType < 0 OrElse nPixType > 2 Then Return Fail(ErrorNotSupported)
        mPixelType = nPixType
        Return True
    End Function

    ''' <summary>The bit depth of the pixel type set (1, 8 or 24) is the only one.</summary>
    Public Shared Function SetBitDepth(ByVal nBits As Integer) As Boolean
        If nBits <> Dib.BitsPerPixelOf(mPixelType) Then Return Fail(ErrorNotSupported)
        Return True
    End Function

    Public Shared Function SetResolution(ByVal dRes As Double) As Boolean
        If dRes <= 0 Then Return Fail(ErrorNotSupported)
        mResolution = dRes
        Return True
    End Function

    ''' <summary>Inches (0) only.</summary>
    Public Shared Function SetUnits(ByVal nUnits As Integer) As Boolean
        If nUnits <> 0 Then Return Fail(ErrorNotSupported)
        Return True
    End Function

    ''' <summary>US Letter (3), or none (0): the page is US Letter.</summary>
    Public Shared Function SetPaperSize(ByVal nPaper As Integer) As Boolean
        If nPaper <> 0 AndAlso nPaper <> 3 Then Return Fail(ErrorNotSupported)
        Return True
    End Function

    ''' <summary>Any count; each Acquire transfers one page.</summary>
    Public Shared Function SetXferCount(ByVal nXfers As Integer) As Boolean
        Return True
    End Function

    ' A blank page needs no cropping or deskewing.
    Public Shared Sub SetAutoCrop(ByVal nMode As Integer)
    End Sub

    Public Shared Sub SetAutoDeskew(ByVal nMode As Integer)
    End Sub

#End Region

#Region "Acquiring"

    ''' <summary>
    ''' Opens the source if it is not open, transfers one blank page (from the feeder when it is
    ''' selected: none when it is empty) and goes back to the state it started from. The page's handle,
    ''' or IntPtr.Zero.
    ''' </summary>
    Public Shared Function Acquire(ByVal hwndApp As IntPtr) As IntPtr
        Dim startState As Integer = mState
        mBlocked = True
        Try
            If mState < 4 Then OpenDefaultSource()
            If mState > 5 Then
                Fail(ErrorWrongState)
                Return IntPtr.Zero
            End If
            Dim page As Dib = Nothing
            If mCaps(CapFeederEnabled) AndAlso mSheets = 0 Then
                Fail(ErrorNoPaper)
            Else
                If mCaps(CapFeederEnabled) Then mSheets -= 1
                mState = 7
                page = Dib.Blank(CInt(Math.Round(PageWidthInches * mResolution)), CInt(Math.Round(PageHeightInches * mResolution)), mPixelType, mResolution, mResolution)
                mState = 5
            End If
            If startState < 4 Then
                CloseSource()
                If startState < 3 Then CloseSourceManager(IntPtr.Zero)
                If startState < 2 Then UnloadSourceManager()
            Else
                mState = startState
            End If
            Return AddImage(page)
        Finally
            mBlocked = False
        End Try
    End Function

    ''' <summary>Acquires one page into the file (TIFF): 0, or -1 when no page came or the file could not be written.</summary>
    Public Shared Function AcquireToFilename(ByVal hwndApp As IntPtr, ByVal sFile As String) As Integer
        Dim hdib As IntPtr = Acquire(hwndApp)
        If hdib = IntPtr.Zero Then Return -1
        Try
            Return If(DIB_WriteToFilename(hdib, sFile) = 0, 0, -1)
        Finally
            DIB_Free(hdib)
        End Try
    End Function

    Public Shared Function IsTiffAvailable() As Boolean
        Return True
    End Function

    ''' <summary>Also appends to a file that exists when the append flag is set.</summary>
    Public Shared Sub SetFileAppendFlag(ByVal bAppend As Boolean)
        mAppend = bAppend
    End Sub

    ' TIFF pages are written uncompressed.
    Public Shared Function SetTiffCompression(ByVal nPT As Integer, ByVal nComp As Integer) As Boolean
        Return True
    End Function

    Public Shared Sub SetJpegQuality(ByVal nQ As Integer)
    End Sub

#End Region

#Region "Images"

    Private Shared Function AddImage(ByVal image As Dib) As IntPtr
        If image Is Nothing Then Return IntPtr.Zero
        SyncLock mImages
            Dim handle As Integer = mNextImage
            mNextImage += 1
            mImages.Add(handle, image)
            Return New IntPtr(handle)
        End SyncLock
    End Function

    Private Shared Function GetImage(ByVal hdib As IntPtr) As Dib
        SyncLock mImages
            Dim image As Dib = Nothing
            If Not mImages.TryGetValue(hdib.ToInt32(), image) Then Fail(ErrorBadImage)
            Return image
        End SyncLock
    End Function

    Public Shared Sub DIB_Free(ByVal hdib As IntPtr)
        SyncLock mImages
            mImages.Remove(hdib.ToInt32())
        End SyncLock
    End Sub

    ''' <summary>0 black and white, 1 grayscale, 2 RGB; -1 for no image.</summary>
    Public Shared Function DIB_PixelType(ByVal hdib As IntPtr) As Integer
        Dim image As Dib = GetImage(hdib)
        Return If(image Is Nothing, -1, image.PixelType)
    End Function

    Public Shared Function DIB_BitsPerPixel(ByVal hdib As IntPtr) As Integer
        Dim image As Dib = GetImage(hdib)
        Return If(image Is Nothing, 0, image.BitsPerPixel)
    End Function

    Public Shared Function DIB_XResolution(ByVal hdib As IntPtr) As Double
        Dim image As Dib = GetImage(hdib)
        Return If(image Is Nothing, 0, image.XResolution)
    End Function

    Public Shared Function DIB_YResolution(ByVal hdib As IntPtr) As Double
        Dim image As Dib = GetImage(hdib)
        Return If(image Is Nothing, 0, image.YResolution)
    End Function

    ''' <summary>A new image of pixel type nPT with nBPP bits per pixel (the bit depth of that type only).</summary>
    Public Shared Function DIB_ConvertToFormat(ByVal hdib As IntPtr, ByVal nPT As Integer, ByVal nBPP As Integer) As IntPtr
        Dim image As Dib = GetImage(hdib)
        If image Is Nothing Then Return IntPtr.Zero
        If nPT < 0 OrElse nPT > 2 OrElse nBPP <> Dib.BitsPerPixelOf(nPT) Then
            Fail(ErrorNotSupported)
            Return IntPtr.Zero
        End If
        Return AddImage(image.ConvertTo(nPT))
    End Function

    Public Shared Function DIB_Resample(ByVal hdib As IntPtr, ByVal xdpi As Double, ByVal ydpi As Double) As IntPtr
        Dim image As Dib = GetImage(hdib)
        If image Is Nothing OrElse xdpi <= 0 OrElse ydpi <= 0 Then Return IntPtr.Zero
        Return AddImage(image.Resample(xdpi, ydpi))
    End Function

    ''' <summary>A new black and white image (gray level 128 or more is white).</summary>
    Public Shared Function DIB_SmartThreshold(ByVal hdib As IntPtr) As IntPtr
        Dim image As Dib = GetImage(hdib)
        If image Is Nothing Then Return IntPtr.Zero
        Return AddImage(image.ConvertTo(0))
    End Function

    ''' <summary>Writes the image to a .tif/.tiff file (added as a page when the append flag is set and the file exists): 0, or -1.</summary>
    Public Shared Function DIB_WriteToFilename(ByVal hdib As IntPtr, ByVal sFilename As String) As Integer
        Dim image As Dib = GetImage(hdib)
        If image Is Nothing Then Return -1
        Dim extension As String = IO.Path.GetExtension("" & sFilename).ToLowerInvariant()
        If extension <> ".tif" AndAlso extension <> ".tiff" Then
            Fail(ErrorNotSupported)
            Return -1
        End If
        Try
            Dim existing() As Byte = Nothing
            If mAppend AndAlso IO.File.Exists(sFilename) AndAlso New IO.FileInfo(sFilename).Length > 0 Then
                existing = IO.File.ReadAllBytes(sFilename)
            End If
            Dim data() As Byte = image.ToTiff(existing)
            If data Is Nothing Then
                Fail(ErrorFile)
                Return -1
            End If
            IO.File.WriteAllBytes(sFilename, data)
            Return 0
        Catch ex As IO.IOException
            Fail(ErrorFile)
            Return -1
        Catch ex As UnauthorizedAccessException
            Fail(ErrorFile)
            Return -1
        End Try
    End Function

    ''' <summary>
    ''' The image as a file of format nFF (0, TIFF) in pBuffer, the first of nbMax bytes: the size of
    ''' the file, which is written only when it fits; -1 for no image or another format.
    ''' </summary>
    Public Shared Function DIB_WriteToBuffer(ByVal hdib As IntPtr, ByVal nFF As Integer, ByRef pBuffer As Byte, ByVal nbMax As Integer) As Integer
        Dim image As Dib = GetImage(hdib)
        If image Is Nothing Then Return -1
        If nFF <> 0 Then
            Fail(ErrorNotSupported)
            Return -1
        End If
        Dim data() As Byte = image.ToTiff(Nothing)
        If data.Length <= nbMax Then System.Runtime.CompilerServices.Unsafe.CopyBlock(pBuffer, data(0), CUInt(data.Length))
        Return data.Length
    End Function

    ''' <summary>An image from the file (TIFF) of nBytes bytes in the buffer whose first byte is pBuffer.</summary>
    Public Shared Function DIB_LoadFromBuffer(ByRef pBuffer As Byte, ByVal nBytes As Integer) As IntPtr
        If nBytes <= 0 Then Return IntPtr.Zero
        Dim data(nBytes - 1) As Byte
        System.Runtime.CompilerServices.Unsafe.CopyBlock(data(0), pBuffer, CUInt(nBytes))
        Dim image As Dib = Dib.FromTiff(data, 0)
        If image Is Nothing Then Fail(ErrorFile)
        Return AddImage(image)
    End Function

    ''' <summary>Page n (from 0) of a TIFF file; IntPtr.Zero when there is no such page.</summary>
    Public Shared Function DIB_LoadPage(ByVal sFilename As String, ByVal n As Integer) As IntPtr
        If Not IO.File.Exists(sFilename) Then
            Fail(ErrorFile)
            Return IntPtr.Zero
        End If
        Return AddImage(Dib.FromTiff(IO.File.ReadAllBytes(sFilename), n))
    End Function

#End Region

End Class
