' Exposes an image-capture device library to the rest of the program by forwarding each public
' method, by name, through the Call method inherited from IPCBase. Every wrapper turns a member of
' the private Calls enum into its name string, passes its arguments in order to the overridden
' Call, and returns the first element of the result array converted to the method's declared type.
' Before most forwarded calls, SetupLicense registers the license once, tracked in a flag that
' Quit clears so the next use licenses again. Timeouts from the base call are replaced by a
' business-object exception carrying a user-facing message, and construction immediately sets a
' log folder and logging level.
Imports WIC.Common

''' <summary>
''' Wrapper for the EZTwain DLL.  Used to communicate with Image Capture Devices.  
''' These are used like Cameras, Scanners, Web Cams, etc.  
''' To read about the API that is wrapped http://www.dosadi.com/mm/winapi.html
''' </summary>
Public Class EZTwainIPC
    Inherits WIC.Common.IPCBase

    Public Const Twain3App As String = "<TWAIN3_LICENSEE>"
    Public Const Twain3Key As Integer = 0
    ''' <summary>
    ''' This licensee name and key are the pair SetupLicense passes to UniversalLicense, so changing
    ''' either changes what every licensed call registers before it runs.
    ''' </summary>
    Public Const Twain4App As String = "<TWAIN4_LICENSEE>"
    Public Const Twain4Key As Integer = 0

    ''' <summary>
    ''' Declared without As, it takes its type from the concatenated string literal; it is the only
    ''' message placed in the rule that Call raises on a timeout.
    ''' </summary>
    Const TimeoutMessage = "The imaging device failed.  Power it off and back on before attempting the scan again.  " & _
                            "If the problem persists, please contact the Help Desk."

    ' these are the calls we can use.  This is a one to one relationship with a DLL call
    Private Enum Calls
        AbortAllPendingXfers
        Acquire
        AcquireToFilename
        CloseSource
        CloseSourceManager
        ConvertToUniversalTiff
        DIB_BitsPerPixel
        DIB_ConvertToFormat
        DIB_Free
        DIB_PixelType
        DIB_Resample
        DIB_SmartThreshold
        DIB_WriteToFilename
        DIB_XResolution
        DIB_YResolution
        DisableParent
        DisableSource
        EnableSource
        EnableDuplex
        EndMultipageFile
        EndXfer
        GetDuplexSupport
        IsCapAvailable
        IsDone
        IsFeederLoaded
        IsTiffAvailable
        LastErrorCode
        LoadSourceManager
        LogFile
        Mgr
        OpenDefaultSource
        OpenSource
        OpenSourceManager
        ReportLastError
        Reset
        SelectFeeder
        SetApplicationKey
        SetAppTitle
        SetAutoBright
        SetAutoCrop
        SetAutoDeskew
        SetAutoFeed
        SetAutoScan
        SetBitDepth
        SetCapBool
        SetFileAppendFlag
        SetHideUI
        SetIndicators
        SetJpegQuality
        SetLightPath
        SetLogFolder
        SetPaperSize
        SetPixelType
        SetResolution
        SetTiffCompression
        SetUnits
        SetWindowPosition
        SetXferCount
        Shutdown
        State
        SuppressErrorMessages
        UniversalLicense
        UnloadSourceManager
    End Enum

    ''' <summary>
    ''' The base constructor runs first with the path and arguments, and the two calls after it
    ''' already go through Call, so the channel must be usable as soon as the base returns. Because
    ''' SetLogFolder and LogFile each call SetupLicense, the license is registered by SetLogFolder
    ''' before any logging setting is sent.
    ''' </summary>
    Sub New(ByVal Path As String, ByVal Args As String)
        MyBase.New(Path, Args)
        SetLogFolder(WIC.Common.Utilities.GetTemporaryDirectory(True))
        LogFile(4)
    End Sub

    ''' <summary>
    ''' All wrappers route through this override, so it is the single place where errors from the
    ''' base call are translated; it hands the function name and the collected argument array
    ''' straight to the base implementation and returns its result unchanged.
    ''' </summary>
    Protected Overrides Function [Call](ByVal FunctionName As String, ByVal ParamArray Args() As Object) As Object()
        Try
            Return MyBase.[Call](FunctionName, Args)
        Catch ex As Exception
            ' if the device can't connect with the selected device it throws a 
            ' messy message.  So, I'm catching the error and replacing it.
            If TypeOf ex Is TimeoutException Then

                ' Only a TimeoutException is converted: a new rule collection gets one Error-level
                ' rule holding TimeoutMessage with empty strings for its last two arguments, and
                ' the thrown exception wraps that collection, so the original timeout is not
                ' carried along.
                Dim rules As New DRALENIA.BPDS.Rules
                rules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, TimeoutMessage, "", "")
                Throw New DRALENIA.BPDS.BusinessObjectException(rules)
            Else
                ' Every other exception is rethrown, so callers see base-class failures other than
                ' timeouts as exceptions of their original type.
                Throw ex
            End If
        End Try
    End Function

    ''' <summary>
    ''' Clearing the flag before the base Quit means that if this instance is used again, the next
    ''' wrapper that goes through SetupLicense sends UniversalLicense anew instead of relying on the
    ''' registration from the ended session.
    ''' </summary>
    Public Overrides Function Quit() As Boolean
        mLicenseLoaded = False
        Return MyBase.Quit
    End Function

    ''' <summary>
    ''' Becomes True only when UniversalLicense returns True; a False result leaves it False, so
    ''' every later licensed call retries registration before sending its own request.
    ''' </summary>
    Private mLicenseLoaded As Boolean = False
    ''' <summary>
    ''' Called at the start of every wrapper except SetApplicationKey, SetAppTitle and
    ''' UniversalLicense. UniversalLicense must stay outside this group because SetupLicense calls
    ''' it, and adding the check there would recurse without end while the flag is False.
    ''' </summary>
    Private Sub SetupLicense()

        If (Not mLicenseLoaded) Then
            UniversalLicense(EZTwainIPC.Twain4App, EZTwainIPC.Twain4Key)
        End If
    End Sub

    ''' <summary>
    ''' Like every wrapper below, this returns results(0) converted to the declared type, here
    ''' Boolean, so the base must return a non-empty array or the index throws.
    ''' </summary>
    Public Function AbortAllPendingXfers() As Boolean

        SetupLicense()
        Dim results() As Object

        results = [Call]([Enum].GetName(GetType(Calls), Calls.AbortAllPendingXfers))

        Return results(0)
    End Function
    ''' <summary>
    ''' The first result element is converted to Int32 rather than Boolean, so callers receive the
    ''' returned number itself.
    ''' </summary>
    Public Function Acquire() As Int32

        SetupLicense()
        Dim results() As Object

        results = [Call]([Enum].GetName(GetType(Calls), Calls.Acquire))

        Return results(0)
    End Function

    ''' <summary>
    ''' The filename is forwarded as the only argument with no check here, so an empty or Nothing
    ''' name is passed on as given.
    ''' </summary>
    Public Function AcquireToFilename(ByVal sFilename As String) As Int32

        SetupLicense()
        Dim results() As Object

        results = [Call]([Enum].GetName(GetType(Calls), Calls.AcquireToFilename), sFilename)

        Return results(0)
    End Function

    Public Function CloseSource() As Boolean

        SetupLicense()
        Dim results() As Object

        results = [Call]([Enum].GetName(GetType(Calls), Calls.CloseSource))

        Return results(0)
    End Function

    Public Function CloseSourceManager() As Boolean

        SetupLicense()
        Dim results() As Object

        results = [Call]([Enum].GetName(GetType(Calls), Calls.CloseSourceManager))

        Return results(0)
    End Function

    ''' <summary>
    ''' The five arguments go out in exactly this order, both file names first and then the three
    ''' Double resolutions; reordering the parameters would change which value lands in which
    ''' position.
    ''' </summary>
    Public Function ConvertToUniversalTiff(ByVal inputFile As String, ByVal outputFile As String, ByVal bwDPI As Double, ByVal grayscaleDPI As Double, ByVal colorDPI As Double) As Boolean

        SetupLicense()
        Dim results() As Object

        results = [Call]([Enum].GetName(GetType(Calls), Calls.ConvertToUniversalTiff), inputFile, outputFile, bwDPI, grayscaleDPI, colorDPI)

        Return results(0)
    End Function

    ''' <summary>
    ''' The DIB_ methods all take the same Int32 index as their first argument, and it is passed
    ''' through unchanged; this class does no range check on it.
    ''' </summary>
    Public Function DIB_BitsPerPixel(ByVal nIndex As Int32) As Int32

        SetupLicense()
        Dim results() As Object

        results = [Call]([Enum].GetName(GetType(Calls), Calls.DIB_BitsPerPixel), nIndex)

        Return results(0)
    End Function

    ''' <summary>
    ''' Three Int32 values are sent in the order index, nPT, nBPP.
    ''' </summary>
    Public Function DIB_ConvertToFormat(ByVal nIndex As Int32, ByVal nPT As Int32, ByVal nBPP As Int32) As Int32

        SetupLicense()
        Dim results() As Object

        results = [Call]([Enum].GetName(GetType(Calls), Calls.DIB_ConvertToFormat), nIndex, nPT, nBPP)

        Return results(0)
    End Function

    Public Function DIB_Free(ByVal nIndex As Int32) As Int32

        SetupLicense()
        Dim results() As Object

        results = [Call]([Enum].GetName(GetType(Calls), Calls.DIB_Free), nIndex)

        Return results(0)
    End Function

    Public Function DIB_PixelType(ByVal nIndex As Int32) As Int32

        SetupLicense()
        Dim results() As Object

        results = [Call]([Enum].GetName(GetType(Calls), Calls.DIB_PixelType), nIndex)

        Return results(0)
    End Function

    ''' <summary>
    ''' The index stays Int32 while both resolution values are Doubles, and all three are forwarded
    ''' in that order.
    ''' </summary>
    Public Function DIB_Resample(ByVal nIndex As Int32, ByVal xdpi As Double, ByVal ydpi As Double) As Int32

        SetupLicense()
        Dim results() As Object

        results = [Call]([Enum].GetName(GetType(Calls), Calls.DIB_Resample), nIndex, xdpi, ydpi)

        Return results(0)
    End Function

    Public Function DIB_SmartThreshold(ByVal nIndex As Int32) As Int32

        SetupLicense()
        Dim results() As Object

        results = [Call]([Enum].GetName(GetType(Calls), Calls.DIB_SmartThreshold), nIndex)

        Return results(0)
    End Function

    Public Function DIB_WriteToFilename(ByVal nIndex As Int32, ByVal sFilename As String) As Int32

        SetupLicense()
        Dim results() As Object

        results = [Call]([Enum].GetName(GetType(Calls), Calls.DIB_WriteToFilename), nIndex, sFilename)

        Return results(0)
    End Function

    ''' <summary>
    ''' The result is converted to Double here and in DIB_YResolution, while the other DIB_ readers
    ''' convert to Int32, so fractional resolutions survive the conversion.
    ''' </summary>
    Public Function DIB_XResolution(ByVal nIndex As Int32) As Double

        SetupLicense()
        Dim results() As Object

        results = [Call]([Enum].GetName(GetType(Calls), Calls.DIB_XResolution), nIndex)

        Return results(0)
    End Function

    Public Function DIB_YResolution(ByVal nIndex As Int32) As Double

        SetupLicense()
        Dim results() As Object

        results = [Call]([Enum].GetName(GetType(Calls), Calls.DIB_YResolution), nIndex)

        Return results(0)
    End Function

    ''' <summary>
    ''' fYes is typed Int32, unlike the Boolean flags passed by methods such as EnableDuplex, and is
    ''' forwarded as that integer.
    ''' </summary>
    Public Function DisableParent(ByVal fYes As Int32) As Boolean

        SetupLicense()
        Dim results() As Object

        results = [Call]([Enum].GetName(GetType(Calls), Calls.DisableParent), fYes)

        Return results(0)
    End Function

    Public Function DisableSource() As Boolean

        SetupLicense()
        Dim results() As Object

        results = [Call]([Enum].GetName(GetType(Calls), Calls.DisableSource))

        Return results(0)
    End Function

    Public Function EnableSource() As Boolean

        SetupLicense()
        Dim results() As Object

        results = [Call]([Enum].GetName(GetType(Calls), Calls.EnableSource))

        Return results(0)
    End Function
    Public Function EnableDuplex(ByVal bYes As Boolean) As Boolean

        SetupLicense()
        Dim results() As Object

        results = [Call]([Enum].GetName(GetType(Calls), Calls.EnableDuplex), bYes)

        Return results(0)
    End Function
    Public Function EndMultipageFile() As Int32

        SetupLicense()
        Dim results() As Object

        results = [Call]([Enum].GetName(GetType(Calls), Calls.EndMultipageFile))

        Return results(0)
    End Function

    Public Function EndXfer() As Boolean

        SetupLicense()
        Dim results() As Object

        results = [Call]([Enum].GetName(GetType(Calls), Calls.EndXfer))

        Return results(0)
    End Function

    ''' <summary>
    ''' Returns the first element as Int32 rather than Boolean, so more than two outcomes can reach
    ''' the caller.
    ''' </summary>
    Public Function GetDuplexSupport() As Int32

        SetupLicense()
        Dim results() As Object

        results = [Call]([Enum].GetName(GetType(Calls), Calls.GetDuplexSupport))

        Return results(0)
    End Function

    Public Function IsCapAvailable(ByVal uCap As Int32) As Boolean

        SetupLicense()
        Dim results() As Object

        results = [Call]([Enum].GetName(GetType(Calls), Calls.IsCapAvailable), uCap)

        Return results(0)
    End Function

    Public Function IsDone() As Boolean

        SetupLicense()
        Dim results() As Object

        results = [Call]([Enum].GetName(GetType(Calls), Calls.IsDone))

        Return results(0)
    End Function

    Public Function IsFeederLoaded() As Boolean

        SetupLicense()
        Dim results() As Object

        results = [Call]([Enum].GetName(GetType(Calls), Calls.IsFeederLoaded))

        Return results(0)
    End Function

    Public Function IsTiffAvailable() As Boolean

        SetupLicense()
        Dim results() As Object

        results = [Call]([Enum].GetName(GetType(Calls), Calls.IsTiffAvailable))

        Return results(0)
    End Function

    ''' <summary>
    ''' SetupLicense runs first, so whenever the flag is False a licensing attempt is sent before
    ''' the error code is read.
    ''' </summary>
    Public Function LastErrorCode() As Int32

        SetupLicense()
        Dim results() As Object

        results = [Call]([Enum].GetName(GetType(Calls), Calls.LastErrorCode))

        Return results(0)
    End Function

    Public Function LoadSourceManager() As Boolean

        SetupLicense()
        Dim results() As Object

        results = [Call]([Enum].GetName(GetType(Calls), Calls.LoadSourceManager))

        Return results(0)
    End Function


    ''' <summary>
    ''' The constructor calls this with 4 right after SetLogFolder; the value is forwarded
    ''' unchanged.
    ''' </summary>
    Public Function LogFile(ByVal fLog As Int32) As Boolean

        SetupLicense()
        Dim results() As Object

        results = [Call]([Enum].GetName(GetType(Calls), Calls.LogFile), fLog)

        Return results(0)
    End Function


    ''' <summary>
    ''' The byte array goes out as the fourth argument and is ByRef: when the base returns more than
    ''' one element, the second replaces the caller's array, so a result of {True, bytes} sets
    ''' objData to bytes and returns True; with one element the caller's array is left as it was.
    ''' </summary>
    Public Function Mgr(ByVal DG As Int32, ByVal DAT As Int32, ByVal MSG As Int32, ByRef objData() As Byte) As Boolean

        SetupLicense()
        Dim results() As Object

        results = [Call]([Enum].GetName(GetType(Calls), Calls.Mgr), DG, DAT, MSG, objData)

        ' AndAlso short-circuits, so Count is evaluated only on a non-Nothing array, and an array
        ' of length one leaves objData untouched.
        If results IsNot Nothing AndAlso results.Count > 1 Then
            ' The Object element is assigned to a Byte() through late binding, so it must be a
            ' byte array or Nothing for the assignment to succeed.
            objData = results(1)
        End If

        Return results(0)
    End Function

    Public Function OpenDefaultSource() As Boolean

        SetupLicense()
        Dim results() As Object

        results = [Call]([Enum].GetName(GetType(Calls), Calls.OpenDefaultSource))

        Return results(0)
    End Function

    Public Function OpenSource(ByVal sName As String) As Boolean

        SetupLicense()
        Dim results() As Object

        results = [Call]([Enum].GetName(GetType(Calls), Calls.OpenSource), sName)

        Return results(0)
    End Function


    Public Function OpenSourceManager() As Boolean

        SetupLicense()
        Dim results() As Object

        results = [Call]([Enum].GetName(GetType(Calls), Calls.OpenSourceManager))

        Return results(0)
    End Function


    Public Function ReportLastError(ByVal msg As String) As Boolean

        SetupLicense()
        Dim results() As Object

        results = [Call]([Enum].GetName(GetType(Calls), Calls.ReportLastError), msg)

        Return results(0)
    End Function

    Public Function Reset(ByVal uCap As Int32) As Boolean

        SetupLicense()
        Dim results() As Object

        results = [Call]([Enum].GetName(GetType(Calls), Calls.Reset), uCap)

        Return results(0)
    End Function

    Public Function SelectFeeder(ByVal bYes As Boolean) As Boolean

        SetupLicense()
        Dim results() As Object

        results = [Call]([Enum].GetName(GetType(Calls), Calls.SelectFeeder), bYes)

        Return results(0)
    End Function

    ''' <summary>
    ''' This wrapper skips SetupLicense, so it can be sent before any license registration and never
    ''' triggers one.
    ''' </summary>
    Public Function SetApplicationKey(ByVal nKey As Int32) As Boolean

        Dim results() As Object

        results = [Call]([Enum].GetName(GetType(Calls), Calls.SetApplicationKey), nKey)

        Return results(0)
    End Function


    ''' <summary>
    ''' Also skips SetupLicense, so setting the title neither needs nor causes a license
    ''' registration.
    ''' </summary>
    Public Function SetAppTitle(ByVal sAppTitle As String) As Boolean

        Dim results() As Object

        results = [Call]([Enum].GetName(GetType(Calls), Calls.SetAppTitle), sAppTitle)

        Return results(0)
    End Function

    Public Function SetAutoBright(ByVal bOK As Boolean) As Boolean

        SetupLicense()
        Dim results() As Object

        results = [Call]([Enum].GetName(GetType(Calls), Calls.SetAutoBright), bOK)

        Return results(0)
    End Function

    Public Function SetAutoCrop(ByVal nMode As Int32) As Boolean

        SetupLicense()
        Dim results() As Object

        results = [Call]([Enum].GetName(GetType(Calls), Calls.SetAutoCrop), nMode)

        Return results(0)
    End Function

    Public Function SetAutoDeskew(ByVal nMode As Int32) As Boolean

        SetupLicense()
        Dim results() As Object

        results = [Call]([Enum].GetName(GetType(Calls), Calls.SetAutoDeskew), nMode)

        Return results(0)
    End Function

    Public Function SetAutoFeed(ByVal bYes As Boolean) As Boolean

        SetupLicense()
        Dim results() As Object

        results = [Call]([Enum].GetName(GetType(Calls), Calls.SetAutoFeed), bYes)

        Return results(0)
    End Function

    Public Function SetAutoScan(ByVal bYes As Boolean) As Boolean

        SetupLicense()
        Dim results() As Object

        results = [Call]([Enum].GetName(GetType(Calls), Calls.SetAutoScan), bYes)

        Return results(0)
    End Function

    Public Function SetBitDepth(ByVal nBits As Int32) As Boolean

        SetupLicense()
        Dim results() As Object

        results = [Call]([Enum].GetName(GetType(Calls), Calls.SetBitDepth), nBits)

        Return results(0)
    End Function

    ''' <summary>
    ''' The capability number and its Boolean value are forwarded in that order; the number is not
    ''' checked here.
    ''' </summary>
    Public Function SetCapBool(ByVal cap As Int32, ByVal bValue As Boolean) As Boolean

        SetupLicense()
        Dim results() As Object

        results = [Call]([Enum].GetName(GetType(Calls), Calls.SetCapBool), cap, bValue)

        Return results(0)
    End Function
    Public Function SetFileAppendFlag(ByVal bAppend As Boolean) As Boolean

        SetupLicense()
        Dim results() As Object

        results = [Call]([Enum].GetName(GetType(Calls), Calls.SetFileAppendFlag), bAppend)

        Return results(0)
    End Function


    Public Function SetHideUI(ByVal bHide As Boolean) As Boolean

        SetupLicense()
        Dim results() As Object

        results = [Call]([Enum].GetName(GetType(Calls), Calls.SetHideUI), bHide)

        Return results(0)
    End Function

    Public Function SetIndicators(ByVal bVisible As Boolean) As Boolean

        SetupLicense()
        Dim results() As Object

        results = [Call]([Enum].GetName(GetType(Calls), Calls.SetIndicators), bVisible)

        Return results(0)
    End Function

    Public Function SetJpegQuality(ByVal nQ As Int32) As Boolean

        SetupLicense()
        Dim results() As Object

        results = [Call]([Enum].GetName(GetType(Calls), Calls.SetJpegQuality), nQ)

        Return results(0)
    End Function

    Public Function SetLightPath(ByVal bTransmissive As Boolean) As Boolean

        SetupLicense()
        Dim results() As Object

        results = [Call]([Enum].GetName(GetType(Calls), Calls.SetLightPath), bTransmissive)

        Return results(0)
    End Function

    ''' <summary>
    ''' The constructor calls this before anything else, so it is the first wrapper every instance
    ''' runs and the one where UniversalLicense is first sent.
    ''' </summary>
    Public Function SetLogFolder(ByVal sFileName As String) As Boolean

        SetupLicense()
        Dim results() As Object

        results = [Call]([Enum].GetName(GetType(Calls), Calls.SetLogFolder), sFileName)

        Return results(0)
    End Function
    Public Function SetPaperSize(ByVal nPaper As Int32) As Boolean

        SetupLicense()
        Dim results() As Object

        results = [Call]([Enum].GetName(GetType(Calls), Calls.SetPaperSize), nPaper)

        Return results(0)
    End Function

    Public Function SetPixelType(ByVal nPixType As Int32) As Boolean

        SetupLicense()
        Dim results() As Object

        results = [Call]([Enum].GetName(GetType(Calls), Calls.SetPixelType), nPixType)

        Return results(0)
    End Function

    ''' <summary>
    ''' The resolution is forwarded as a Double, so fractional values are passed on unchanged.
    ''' </summary>
    Public Function SetResolution(ByVal dRes As Double) As Boolean

        SetupLicense()
        Dim results() As Object

        results = [Call]([Enum].GetName(GetType(Calls), Calls.SetResolution), dRes)

        Return results(0)
    End Function

    ''' <summary>
    ''' nPT is sent before nComp, matching the order used by DIB_ConvertToFormat for its type
    ''' argument.
    ''' </summary>
    Public Function SetTiffCompression(ByVal nPT As Int32, ByVal nComp As Int32) As Boolean

        SetupLicense()
        Dim results() As Object

        results = [Call]([Enum].GetName(GetType(Calls), Calls.SetTiffCompression), nPT, nComp)

        Return results(0)
    End Function

    Public Function SetUnits(ByVal nUnits As Int32) As Boolean

        SetupLicense()
        Dim results() As Object

        results = [Call]([Enum].GetName(GetType(Calls), Calls.SetUnits), nUnits)

        Return results(0)
    End Function

    ''' <summary>
    ''' Four Int32 values go out in the order Left, Top, Width, Height; no check that Width or
    ''' Height are positive is made here.
    ''' </summary>
    Public Function SetWindowPosition(ByVal Left As Int32, ByVal Top As Int32, ByVal Width As Int32, ByVal Height As Int32) As Boolean

        SetupLicense()
        Dim results() As Object

        results = [Call]([Enum].GetName(GetType(Calls), Calls.SetWindowPosition), Left, Top, Width, Height)

        Return results(0)
    End Function
    Public Function SetXferCount(ByVal nXfers As Int32) As Boolean

        SetupLicense()
        Dim results() As Object

        results = [Call]([Enum].GetName(GetType(Calls), Calls.SetXferCount), nXfers)

        Return results(0)
    End Function

    ''' <summary>
    ''' Unlike Quit, this leaves mLicenseLoaded as it is, so a later call on the same instance will
    ''' not resend UniversalLicense.
    ''' </summary>
    Public Function Shutdown() As Boolean

        SetupLicense()
        Dim results() As Object

        results = [Call]([Enum].GetName(GetType(Calls), Calls.Shutdown))

        Return results(0)
    End Function

    ''' <summary>
    ''' Returns the first element as Int32.
    ''' </summary>
    Public Function State() As Int32

        SetupLicense()
        Dim results() As Object

        results = [Call]([Enum].GetName(GetType(Calls), Calls.State))

        Return results(0)
    End Function

    Public Function SuppressErrorMessages(ByVal bYes As Boolean) As Boolean

        SetupLicense()
        Dim results() As Object

        results = [Call]([Enum].GetName(GetType(Calls), Calls.SuppressErrorMessages), bYes)

        Return results(0)
    End Function

    ''' <summary>
    ''' The only place the flag is assigned besides its initializer and Quit; any caller, not just
    ''' SetupLicense, can therefore mark the license as loaded, and this method itself skips
    ''' SetupLicense.
    ''' </summary>
    Public Function UniversalLicense(ByVal sLicensee As String, ByVal nKey As Int32) As Boolean

        Dim results() As Object

        results = [Call]([Enum].GetName(GetType(Calls), Calls.UniversalLicense), sLicensee, nKey)

        ' results(0) is converted to Boolean through late binding; a value that cannot convert
        ' throws before the flag changes.
        mLicenseLoaded = results(0)

        Return results(0)
    End Function

    ''' <summary>
    ''' SetupLicense still runs here, so if the flag is False a license is registered even on this
    ''' teardown call.
    ''' </summary>
    Public Function UnloadSourceManager() As Boolean

        SetupLicense()
        Dim results() As Object

        results = [Call]([Enum].GetName(GetType(Calls), Calls.UnloadSourceManager))

        Return results(0)
    End Function

End Class
