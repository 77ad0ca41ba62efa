' Drives a SigPlusNET signature pad whose control lives on a frmLCDWindow. The constructor probes
' the pad model and loads the screen bitmaps. OpenDevice re-creates that window, rebinds mDevice
' to its control and turns the tablet on, so it is called before ShowScreen. ShowScreen draws
' either a text page with navigation hotspots or a signing area with Ok/Cancel hotspots, then
' restarts two pollers. A 100 ms timer reads the hotspots and raises ButtonPressed, and a
' SignatureDeviceWatcher reads the tablet state and raises DeviceDisconnected. CloseDevice stops
' both pollers and disposes the window, moving onto the window's thread when needed.
Imports Topaz
Imports WIC.Common
Imports WIC.LocalCache
Imports DRALENIA.BPDS.DataAccess.Xml

''' <summary>
''' Description of SignatureDeviceController.
''' </summary>
Public Class SignatureDeviceController

#Region " Private Constants "

    ' Seem as though the graphic displayed is a hardcoded position or the top corner. That's why it display on the LED but not the real screen 
    ' Therefore, the value for the area of the Next button should correspond to the LED screen area and top corner region.
#Region " TL755 (4x3) LCD Constants and Variables "

    'TL755 (4x3) LCD constants
    Private Const btnPrev As Integer = 0
    ''' <summary>
    ''' Hotspot ids shared by KeyPadAddHotSpot and KeyPadQueryHotSpot. Text screens register 0 and 1
    ''' as literals, which the timer reads back as btnPrev and btnNext.
    ''' </summary>
    Private Const btnNext As Integer = 1
    Private Const btnOk As Integer = 2
    Private Const btnCancel As Integer = 3
    ''' <summary>
    ''' Full 4x3 screen size in pixels, used when a whole-screen window is set or the whole screen
    ''' is refreshed.
    ''' </summary>
    Private Const LCD4X3Xsize As Integer = 240
    Private Const LCD4X3Ysize As Integer = 128
    ''' <summary>
    ''' Top-left corners of the Ok and Cancel hotspots on the 4x3 signing screen. The hotspot size
    ''' of 60x20 is passed as a literal, and the timer repaints the same rectangle when a button is
    ''' pressed.
    ''' </summary>
    Private Const LCD4X3OkButtonHotSpotX As Integer = 6
    Private Const LCD4X3OkButtonHotSpotY As Integer = 103
    Private Const LCD4X3CancelButtonSpotX As Integer = 180
    Private Const LCD4X3CancelButtonSpotY As Integer = 103
    ''' <summary>
    ''' Origin of the 4x3 inking area, which is 228x88 in DisplaySignatureScreen. It spans x 6..234
    ''' and y 8..96, so it ends above the buttons that start at y 103.
    ''' </summary>
    Private Const LCD4X3InkingAreaX As Integer = 6
    Private Const LCD4X3InkingAreaY As Integer = 8

#End Region

#Region " TL766SE (4x5) LCD Constants and Variables "

    'TL766SE (4x5) LCD constants
    Private Const LCD4X5Xsize As Integer = 320
    ''' <summary>
    ''' 4x5 screen size (320x240). The drawing code writes the height as the literal 240.
    ''' </summary>
    Private Const LCD4X5Ysize As Integer = 240
    ''' <summary>
    ''' Used by the timer to repaint a pressed 4x5 Ok or Cancel button. DisplaySignatureScreen
    ''' registers the 4x5 hotspots themselves with literal corners 37,185 and 213,185, each 60x25.
    ''' </summary>
    Private Const LCD4X5OkButtonHotSpotX As Integer = 40
    Private Const LCD4X5OkButtonHotSpotY As Integer = 175
    Private Const LCD4X5CancelButtonSpotX As Integer = 212
    Private Const LCD4X5CancelButtonSpotY As Integer = 176
    ''' <summary>
    ''' Origin of the 4x5 inking area, which is 228x92. It spans y 68..160, so it stays above the
    ''' buttons at y 185.
    ''' </summary>
    Private Const LCD4X5InkingAreaX As Integer = 39
    Private Const LCD4X5InkingAreaY As Integer = 68

#End Region

#End Region

#Region " Private Variables "

    ''' <summary>
    ''' Pad control taken from the window's CtlTopazLcdInterface1. It is rebound in OpenDevice each
    ''' time a new window is built.
    ''' </summary>
    Private mDevice As SigPlusNET
    ''' <summary>
    ''' System.Timers.Timer raises Elapsed on a pool thread, so ButtonPressed handlers run off the
    ''' UI thread. CloseDevice checks InvokeRequired for that reason.
    ''' </summary>
    Private WithEvents mTimer As System.Timers.Timer
    Private WithEvents mWatcher As WIC.Windows.Common.SignatureDeviceWatcher
    Private mFont As System.Drawing.Font
    ''' <summary>
    ''' Set by ShowScreen before the pollers restart. The timer reads it to decide which hotspots to
    ''' query.
    ''' </summary>
    Private mCurrentScreen As Screen
    Private mNextButton As System.Drawing.Bitmap
    Private mPrevNextButtons As System.Drawing.Bitmap
    Private mSignatureScreen As System.Drawing.Bitmap
    Private mSignatureData As String
    Private mSignatureImage As System.Drawing.Image
    Private mIsOpen As Boolean
    Private mShowLCDWindow As Boolean
    Private WithEvents mfrmLCDWindow As frmLCDWindow
    ''' <summary>
    ''' Left at its default when no pad answers or the model is neither 1 nor 2. Every value other
    ''' than ptTL755 gets the 4x5 layout.
    ''' </summary>
    Private mPadType As PadTypeEnum

#End Region

#Region " Events "

    Public Event DeviceDisconnected(ByVal sender As Object, ByVal e As System.EventArgs)

    ''' <summary>
    ''' ButtonPressed Event that returns the Button Type enumeration.
    ''' </summary>
    ''' <param name="button"></param>
    ''' <remarks></remarks>
    Public Event ButtonPressed(ByVal button As Screen.ButtonTypeEnum)

#End Region

#Region " Properties "

    ''' <summary>
    ''' Property Device is the Sigplusnet Device.
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property Device() As SigPlusNET
        Get
            Return mDevice
        End Get
        Set(ByVal value As SigPlusNET)
            mDevice = value
        End Set
    End Property
    'Property is used for debugging purpose only. Not to be used in production version.
    Public Property ShowLCDWindow() As Boolean
        Get
            Return mShowLCDWindow
        End Get
        Set(ByVal value As Boolean)
            mShowLCDWindow = value
            ' True builds a fresh window that the next OpenDevice shows and binds to. False only
            ' drops the reference, so OpenDevice later creates one anyway.
            If mShowLCDWindow = True Then
                mfrmLCDWindow = New frmLCDWindow()
            Else
                mfrmLCDWindow = Nothing
            End If
        End Set
    End Property
    Public Property SignatureData() As String
        Get
            Return mSignatureData
        End Get
        Set(ByVal value As String)
            mSignatureData = value
        End Set
    End Property
    Public ReadOnly Property SignatureImage() As System.Drawing.Image
        Get
            Return mSignatureImage
        End Get
    End Property
    Public ReadOnly Property IsOpen() As Boolean
        Get
            Return mIsOpen
        End Get
    End Property

    ''' <summary>
    ''' Layout code reads this on every draw, but the font and the signature background were picked
    ''' from mPadType in the constructor. Changing it afterwards does not change those.
    ''' </summary>
    Public Property ConnectedPad() As PadTypeEnum
        Get
            Return mPadType
        End Get
        Set(ByVal value As PadTypeEnum)
            mPadType = value
        End Set
    End Property

#End Region

#Region " Constructors "
    ''' <summary>
    ''' Signature Device Controller constructor.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub New()
        Dim assm As Reflection.Assembly
        Dim mRM As ResourceManager

        ' A window is needed here only to reach the SigPlusNET control for the model probe.
        If mfrmLCDWindow Is Nothing Then
            mfrmLCDWindow = New frmLCDWindow
        End If
        mDevice = mfrmLCDWindow.CtlTopazLcdInterface1.SigPlusNET1
        ' The tablet is turned on just long enough to read the model. It is then turned off and
        ' the probe window is disposed, which is why OpenDevice builds a new one.
        If mDevice.TabletConnectQuery Then
            mDevice.SetTabletState(1)
            'Return tablet model numbers of connected pad: 0=NoPad, 1=TL755, 2=TL776A, 3=TL775C, 4=TL755GS, 5=TL766SE
            Dim tabletModelNum As Integer = BusinessRules.GetTabletModelNumber
            mDevice.SetTabletState(0)
            mfrmLCDWindow.Dispose()
            mfrmLCDWindow = Nothing
            ' Per the model list above, 2 selects the 4x5 layout and 1 selects the 4x3 layout. Any
            ' other value leaves mPadType unchanged.
            If tabletModelNum = 2 Then  '4x5 Pad
                mPadType = PadTypeEnum.ptTL766SE
            ElseIf tabletModelNum = 1 Then  '4X3 Pad
                mPadType = PadTypeEnum.ptTL755
            End If
        End If
        mRM = New ResourceManager
        mIsOpen = False
        ' The smaller pad gets a 7-point font. CalcYPos spaces text lines by this font's height,
        ' so the font size decides how many of the nine lines fit.
        If ConnectedPad = PadTypeEnum.ptTL755 Then
            mFont = New System.Drawing.Font("Courier", 7, FontStyle.Regular)
        Else
            mFont = New System.Drawing.Font("Courier", 9, FontStyle.Regular)
        End If

        mTimer = New System.Timers.Timer
        ' 100 ms polling period for hotspot presses. The timer is only started by ShowScreen.
        mTimer.Interval = 100

        ' Device check every 1000 ms. The watcher still reacts to cancellation within 100 ms.
        mWatcher = New WIC.Windows.Common.SignatureDeviceWatcher(1000)

        assm = Me.GetType.Assembly

        mPrevNextButtons = mRM.GetImage(84D)
        mNextButton = mRM.GetImage(83D)
        ' The signing-screen background differs by pad size. The navigation button bitmaps are the
        ' same for both.
        If mPadType = PadTypeEnum.ptTL755 Then
            mSignatureScreen = mRM.GetImage(85D)
        Else
            mSignatureScreen = mRM.GetImage(86D)
        End If

        assm = Nothing
        mRM = Nothing
    End Sub

#End Region

#Region " Public Methods "

    Public Sub OpenDevice()
        Dim BMP As Bitmap
        Try
            If mfrmLCDWindow Is Nothing Then
                mfrmLCDWindow = New frmLCDWindow
            End If
            mfrmLCDWindow.Show()
            mDevice = mfrmLCDWindow.CtlTopazLcdInterface1.SigPlusNET1
            ' With no pad attached this throws before mIsOpen is set, so IsOpen stays False.
            If Not mDevice.TabletConnectQuery Then
                Throw New Exception("Signature Device is not connected to the computer.")
            End If
            With mDevice
                ' Capture image size of 2000x400, the same default size GetSignatureImage renders
                ' at.
                .SetImageXSize(2000)
                .SetImageYSize(400)
                .SetTabletState(1)
                BMP = mSignatureScreen
                .LCDSendGraphic(1, &H2, 0, 0, mSignatureScreen)
            End With
            mIsOpen = True
            ' Debug mirror: the window is raised above other windows and repainted so it reflects
            ' the pad at once.
            If mShowLCDWindow = True Then
                mfrmLCDWindow.TopMost = True
                mfrmLCDWindow.Show()
                mfrmLCDWindow.Update()
                mfrmLCDWindow.Refresh()
            End If

        Catch ex As System.Exception
            ' handle it here
            Throw ex
        End Try
    End Sub

    Public Sub CloseDevice()
        Try

            'close if it is open.
            If mDevice.GetTabletState = 1 Then
                ' Both pollers are stopped before the tablet goes off, so neither polls the pad
                ' while it is being shut down. Only a tablet in state 1 is shut down this way.
                mTimer.Stop()
                mWatcher.CancelAsync()
                mDevice.ClearSigWindow(0)
                mDevice.SetTabletState(0)
            End If
            mIsOpen = False
            ' From the pad's timer thread (a ButtonPressed handler) the window is closed on its own thread: closed from
            ' another thread, Mono disposes the form and leaves its window on the screen. A window already closed has no
            ' thread to run on (Mono still counts it as another thread's).
            If Not mfrmLCDWindow Is Nothing AndAlso mfrmLCDWindow.IsHandleCreated AndAlso mfrmLCDWindow.InvokeRequired Then
                ' Re-enters CloseDevice on the window's own thread and returns, so the form is
                ' only closed and disposed there. On that second pass the tablet is already in
                ' state 0, so only the window teardown runs.
                mfrmLCDWindow.Invoke(New MethodInvoker(AddressOf CloseDevice))
                Return
            End If

            If mShowLCDWindow = True Then
                If Not mfrmLCDWindow Is Nothing Then
                    mfrmLCDWindow.Close()
                End If
            End If

            ' The window is disposed whether or not it was shown for debugging. The next
            ' OpenDevice creates a new one.
            If Not mfrmLCDWindow Is Nothing Then
                mfrmLCDWindow.Dispose()
                mfrmLCDWindow = Nothing
            End If

        Catch ex As System.Exception
            ' handle it here
            Throw ex
        End Try

    End Sub

    Public Sub ClearSignatureWindow()
        Try
            ' Clears both the ink on the pad and the captured points, so NumberOfTabletPoints
            ' starts again from zero.
            mDevice.ClearSigWindow(1)
            mDevice.ClearTablet()
        Catch ex As System.Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Shows the screen.
    ''' </summary>
    ''' <param name="s">Screen to be displayed on the LCD.</param>
    ''' <remarks></remarks>
    Public Sub ShowScreen(ByVal s As Screen)
        Try
            ' Stored before the timer restarts, because Elapsed reads it on the first tick.
            mCurrentScreen = s

            ' Polling is paused while the screen and hotspot list are rebuilt, so no tick queries
            ' a half-built hotspot list.
            mTimer.Stop()
            mWatcher.CancelAsync()

            If s.ScreenType = Screen.ScreenTypeEnum.Text Then
                DisplayTextScreen(s)
            ElseIf s.ScreenType = Screen.ScreenTypeEnum.Signature Then
                DisplaySignatureScreen()
            End If

            If mShowLCDWindow = True Then
                UpdateLCDWindow(s)
            End If

            mTimer.Start()
            ' Both pollers run again for every screen shown, including after a button press has
            ' stopped the timer.
            mWatcher.RunWorkerAsync()
        Catch ex As System.Exception
            Throw ex
        End Try

    End Sub

#End Region

#Region " Private Methods "

    Private Sub DisplayTextScreen(ByVal s As Screen)
        Dim idx As Integer
        Try
            With mDevice
                ' Ink, captured points and hotspots from the previous screen are cleared first.
                ' The signature window is then shrunk to 1x1 at the origin, so a text screen
                ' collects almost no ink.
                .ClearSigWindow(1)
                .ClearTablet()
                .KeyPadClearHotSpotList()
                If ConnectedPad = PadTypeEnum.ptTL755 Then
                    .LCDSetWindow(0, 0, LCD4X3Xsize, LCD4X3Ysize)
                    .SetSigWindow(1, 0, 0, 1, 1)
                    .LCDRefresh(0, 0, 0, LCD4X3Xsize, LCD4X3Ysize)
                    .SetTabletState(1)
                Else
                    .LCDSetWindow(0, 0, LCD4X5Xsize, 240)
                    .SetSigWindow(1, 0, 0, 1, 1)
                    .LCDRefresh(0, 0, 0, LCD4X5Xsize, 240)
                    .SetTabletState(1)
                End If
            End With


            For idx = 1 To 9
                If s(idx) Is Nothing = False Then
                    mDevice.LCDWriteString(0, 2, 1, CalcYPos(idx), mFont, s(idx))
                End If
            Next

        Catch ex As System.Exception
            ' Drawing errors are shown and swallowed, so the navigation buttons below are still
            ' drawn and registered.
            MsgBox(ex.Message)
        End Try

        'Set the Pevious/Next and/or Next buttons if there are any
        If s.NavigationStyle = Screen.NavigationStyleTypeEnum.NavNext Then
            If ConnectedPad = PadTypeEnum.ptTL755 Then
                ' The Next graphic and its hotspot: 60x20 at 75,103 on the 4x3 pad, and 71x29 at
                ' 120,155 on the 4x5 pad.
                mDevice.LCDSendGraphic(0, &H2, 75, 99, mNextButton)
            Else
                mDevice.LCDSendGraphic(0, &H2, 110, 145, mNextButton)
            End If

            If ConnectedPad = PadTypeEnum.ptTL755 Then
                mDevice.KeyPadAddHotSpot(1, 1, 75, 103, 60, 20)
            Else
                mDevice.KeyPadAddHotSpot(1, 1, 120, 155, 71, 29)
            End If

        ElseIf s.NavigationStyle = Screen.NavigationStyleTypeEnum.NavPrevNext Then
            If ConnectedPad = PadTypeEnum.ptTL755 Then
                ' One bitmap holds both buttons and is drawn from x 0. Prev (id 0) is hit-tested
                ' at x 37 and Next (id 1) at x 139, each 60 wide.
                mDevice.LCDSendGraphic(0, &H2, 0, 99, mPrevNextButtons)
            Else
                mDevice.LCDSendGraphic(0, &H2, 0, 200, mPrevNextButtons)
            End If

            If ConnectedPad = PadTypeEnum.ptTL755 Then
                mDevice.KeyPadAddHotSpot(0, 1, 37, 103, 60, 20)
            Else
                mDevice.KeyPadAddHotSpot(0, 1, 37, 220, 60, 20)
            End If

            If ConnectedPad = PadTypeEnum.ptTL755 Then
                mDevice.KeyPadAddHotSpot(1, 1, 139, 103, 60, 20)
            Else
                mDevice.KeyPadAddHotSpot(1, 1, 139, 220, 60, 20)
            End If
        End If
        'allows the user to touch the screen and press the buttons without having to show the signature image
        mDevice.SetLCDCaptureMode(&H2)
    End Sub

    Private Sub DisplaySignatureScreen()
        Try
            With mDevice
                .ClearSigWindow(1)
                .ClearTablet()

                If ConnectedPad = PadTypeEnum.ptTL755 Then
                    ' The whole screen is repainted first. The Ok and Cancel hotspots are then
                    ' registered, and the inking window is set to the same rectangle in both calls
                    ' so ink is captured only where it is shown.
                    .LCDRefresh(2, 0, 0, LCD4X3Xsize, LCD4X3Ysize)
                    .KeyPadClearHotSpotList()
                    .KeyPadAddHotSpot(btnOk, 1, LCD4X3OkButtonHotSpotX, LCD4X3OkButtonHotSpotY, 60, 20)
                    .KeyPadAddHotSpot(btnCancel, 2, LCD4X3CancelButtonSpotX, LCD4X3CancelButtonSpotY, 60, 20)
                    .LCDSetWindow(LCD4X3InkingAreaX, LCD4X3InkingAreaY, 228, 88)
                    .SetSigWindow(1, LCD4X3InkingAreaX, LCD4X3InkingAreaY, 228, 88)
                Else
                    .LCDRefresh(2, 0, 0, LCD4X5Xsize, 240)
                    .KeyPadClearHotSpotList()
                    .KeyPadAddHotSpot(btnOk, 1, 37, 185, 60, 25)
                    .KeyPadAddHotSpot(btnCancel, 2, 213, 185, 60, 25)
                    .LCDSetWindow(LCD4X5InkingAreaX, LCD4X5InkingAreaY, 228, 92)
                    .SetSigWindow(1, LCD4X5InkingAreaX, LCD4X5InkingAreaY, 228, 92)
                End If
                ' The tablet is turned on only after the layout is complete.
                .SetTabletState(1)
                .SetLCDCaptureMode(&H2)
            End With
        Catch ex As System.Exception
            Throw ex
        End Try
    End Sub

    Public Sub SetLCDCaptureMode(ByVal iMode As Integer)
        ' Passes the mode straight through. ShowScreen sets mode &H2 on every draw, so a different
        ' mode has to be set after ShowScreen.
        mDevice.SetLCDCaptureMode(iMode)
    End Sub

    Private Sub UpdateLCDWindow(ByVal s As Screen)
        mfrmLCDWindow.CtlTopazLcdInterface1.ShowScreen(s)
    End Sub

    Private Function CalcYPos(ByVal lineno As Integer) As Integer
        Return (lineno - 1) * mFont.Height
    End Function

    ''' <summary>
    ''' Runs on a timer thread every 100 ms. Each branch stops the timer before raising
    ''' ButtonPressed, so one press raises one event until the next ShowScreen restarts polling.
    ''' </summary>
    Private Sub mTimer_Elapsed(ByVal sender As Object, ByVal e As System.Timers.ElapsedEventArgs) Handles mTimer.Elapsed
        If mCurrentScreen.ScreenType = Screen.ScreenTypeEnum.Text Then
            If mCurrentScreen.NavigationStyle = Screen.NavigationStyleTypeEnum.NavNext Then
                If mDevice.KeyPadQueryHotSpot(btnNext) > 0 Then

                    mTimer.Stop()

                    If ConnectedPad = PadTypeEnum.ptTL755 Then
                        ' The pressed button's area is refreshed as visual feedback. On the 4x5
                        ' pad that area is 60x20 at 115,150.
                        mDevice.LCDRefresh(1, 75, 103, 60, 20)
                    Else
                        mDevice.LCDRefresh(1, 75 + 40, 150, 60, 20)
                    End If

                    RaiseEvent ButtonPressed(Screen.ButtonTypeEnum.ButtonNext)
                End If
            ElseIf mCurrentScreen.NavigationStyle = Screen.NavigationStyleTypeEnum.NavPrevNext Then
                ' Next is tested before Prev, so if both report a press in the same tick only
                ' ButtonNext is raised.
                If mDevice.KeyPadQueryHotSpot(btnNext) > 0 Then

                    mTimer.Stop()
                    If ConnectedPad = PadTypeEnum.ptTL755 Then
                        mDevice.LCDRefresh(1, 139, 103, 60, 20)
                    Else
                        mDevice.LCDRefresh(1, 139, 200, 60, 20)
                    End If

                    RaiseEvent ButtonPressed(Screen.ButtonTypeEnum.ButtonNext)
                ElseIf mDevice.KeyPadQueryHotSpot(btnPrev) > 0 Then

                    mTimer.Stop()
                    If ConnectedPad = PadTypeEnum.ptTL755 Then
                        mDevice.LCDRefresh(1, 37, 103, 60, 20)
                    Else
                        mDevice.LCDRefresh(1, 37, 200, 60, 20)
                    End If

                    RaiseEvent ButtonPressed(Screen.ButtonTypeEnum.ButtonPrevious)
                End If
            End If
        ElseIf mCurrentScreen.ScreenType = Screen.ScreenTypeEnum.Signature Then
            If mDevice.KeyPadQueryHotSpot(btnOk) > 0 Then

                mTimer.Stop()
                ' The watcher is cancelled as well, because the Ok path may switch the tablet off,
                ' and the watcher would then report a disconnect.
                mWatcher.CancelAsync()

                If ConnectedPad = PadTypeEnum.ptTL755 Then
                    mDevice.LCDRefresh(1, LCD4X3OkButtonHotSpotX, LCD4X3OkButtonHotSpotY, 60, 20)
                Else
                    mDevice.LCDRefresh(1, LCD4X5OkButtonHotSpotX, LCD4X5OkButtonHotSpotY, 60, 25)
                End If
                Threading.Thread.Sleep(200)
                ' When points were captured, the tablet is turned off and both the string and the
                ' image are stored. When none were, SignatureData becomes "" and SignatureImage
                ' becomes Nothing; ButtonOk is raised in both cases, so handlers must check for an
                ' empty SignatureData.
                If mDevice.NumberOfTabletPoints > 0 Then
                    ' Topaz.SigPlusNET.TabletState.TabletOff = 0
                    mDevice.SetTabletState(0)

                    'this puts the data signature into a string which is needed for the database 
                    mSignatureData = mDevice.GetSigString
                    mSignatureImage = mDevice.GetSigImage()

                    RaiseEvent ButtonPressed(Screen.ButtonTypeEnum.ButtonOk)
                Else
                    mSignatureImage = Nothing
                    mSignatureData = ""
                    ClearScreen()
                    RaiseEvent ButtonPressed(Screen.ButtonTypeEnum.ButtonOk)
                End If
            ElseIf mDevice.KeyPadQueryHotSpot(btnCancel) > 0 Then

                mTimer.Stop()
                mWatcher.CancelAsync()
                If ConnectedPad = PadTypeEnum.ptTL755 Then
                    mDevice.LCDRefresh(1, LCD4X3CancelButtonSpotX, LCD4X3CancelButtonSpotY, 60, 20)
                Else
                    mDevice.LCDRefresh(1, LCD4X5CancelButtonSpotX, LCD4X5CancelButtonSpotY, 60, 25)
                End If
                Threading.Thread.Sleep(200)
                ' Cancel clears SignatureData but leaves SignatureImage at its previous value.
                mSignatureData = ""
                mfrmLCDWindow.TopMost = False
                RaiseEvent ButtonPressed(Screen.ButtonTypeEnum.ButtonCancel)
            End If
        End If
    End Sub

    ''' <summary>
    ''' GetSignatureImage returns signature Image from the signature Data string for viewing.
    ''' </summary>
    ''' <param name="signatureData">String used to create signature image. </param>
    ''' <param name="xSize">The x value of the new size of the image.</param>
    ''' <param name="ySize">The y value of the new size of the image.</param>
    ''' <returns>Signature Image.</returns>
    ''' <remarks></remarks>
    Public Function GetSignatureImage(ByVal signatureData As String, Optional ByVal xSize As Integer = 2000, Optional ByVal ySize As Integer = 400) As System.Drawing.Image
        ' A separate control loads the stored string and renders it with pen width 7 at the
        ' requested size, then is disposed. This works without an open pad and does not touch
        ' mDevice.
        Dim device As New SigPlusNET  'Can't use mDevice here as the mDevice's interface may be disposed.
        device.SetImageXSize(xSize)
        device.SetImageYSize(ySize)
        device.SetImagePenWidth(7)
        device.SetImageFileFormat(4)
        device.SetJustifyMode(5)
        device.SetSigString(signatureData)
        Dim img As System.Drawing.Image = device.GetSigImage()
        device.Dispose()
        Return img
    End Function

    ''' <summary>
    ''' ClearScreen.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub ClearScreen()
        ' Clears the whole screen for the current pad size.
        If ConnectedPad = PadTypeEnum.ptTL755 Then
            mDevice.LCDRefresh(0, 0, 0, LCD4X3Xsize, LCD4X3Ysize)
        Else
            mDevice.LCDRefresh(0, 0, 0, LCD4X5Xsize, 240)
        End If
    End Sub

    Protected Overridable Sub OnDeviceDisconnect()
        ' Raised on the watcher's background thread, not the UI thread.
        RaiseEvent DeviceDisconnected(Me, EventArgs.Empty)
    End Sub

    Private Sub mWatcher_CheckDevice(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles mWatcher.CheckDevice
        Dim isClosing As Boolean = False
        Try

            ' Runs on the watcher thread each interval. Tablet state 0 counts as a disconnect, and
            ' setting e.Cancel ends the watcher loop after this check.
            If mDevice.GetTabletState() = 0 Then
                isClosing = True
                e.Cancel = True
                OnDeviceDisconnect()
            End If
        Catch ex As System.Exception
            ' Any failure while reading the state also stops the watcher and reports a disconnect.
            ' isClosing keeps the event from being raised a second time when a DeviceDisconnected
            ' handler is what threw.
            e.Cancel = True
            If Not isClosing Then
                OnDeviceDisconnect()
            End If
        End Try
    End Sub

#End Region


End Class
