' Lets staff take a participant's electronic signature on a signature pad for tracked inventory
' items being issued, and store it through the inventory service. On load the form lists only
' tracked items and shows the print-release button if a business rule allows it. Capturing builds
' a 1-based collection of pad screens: the release statement and wrapped item lines, then a final
' graphic screen. It then opens the device and shows the first screen, and pad button events page
' through the screens or, on OK, copy the signature into the picture box and close the device.
' Saving requires that image, sends the device's signature data to the service and exposes the
' returned id through ESignatureId with an OK dialog result.
Imports DRALENIA.BPDS.Windows
Imports DRALENIA.BPDS
Imports WIC.Windows.Common
Imports WIC.Common
Imports WIC.Security.Authorization
Imports DRALENIA.BPDS.DataAccess
Imports WIC.ServiceAgents
Imports WIC.Inventory
Imports WIC.MailMerge
Imports System.IO
Imports WIC.Shared.Settings
Imports WIC.LocalCache


Partial Public Class frmCaptureSignature

#Region "Class level constants..."

    Private Const FormTitle As String = "Capture Electronic Signature"
    Private Const BreastFeedingPumps As String = "P"
    ''' <summary>
    ''' Label placed between product name and serial number in each list entry, so the pad text
    ''' carries the serial.
    ''' </summary>
    Private Const PumpId As String = "Pump ID:  "

#End Region

#Region " Private members..."

    ''' <summary>
    ''' Set by the caller through Items; only entries with IsTracked set reach the list box and the
    ''' pad text.
    ''' </summary>
    Private mInventoryIssuedListItems As InventoryIssuedListItems
    ''' <summary>
    ''' Record sent to the service; created with the form, then filled and replaced by the saved
    ''' record on save.
    ''' </summary>
    Private mInventoryIssuedESign As InventoryIssuedEsign = New InventoryIssuedEsign
    Private mESignatureId As String
    Private mESignature As String
    Private mParticipantName As String
    Private mBrokenRules As New DRALENIA.BPDS.Rules
    Private mResourceManager As New WIC.Common.ResourceManager
    ''' <summary>
    ''' Declared WithEvents so mSDC_ButtonPressed receives pad buttons; reassigning it on each
    ''' capture moves the handler to the new controller.
    ''' </summary>
    Private WithEvents mSDC As New WIC.Windows.Common.SignatureDeviceController
    ''' <summary>
    ''' Screens shown on the pad, rebuilt on each capture; it is a VB Collection, so indexes start
    ''' at 1.
    ''' </summary>
    Private mScreens As Collection
    Private mScreenIndex As Integer
    Private mSigData As String

#End Region

#Region "Constructors..."

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

#End Region

#Region "Property overrides..."


    Public Property Items() As WIC.Inventory.InventoryIssuedListItems
        Get
            Return Me.mInventoryIssuedListItems
        End Get
        Set(ByVal Value As WIC.Inventory.InventoryIssuedListItems)
            Me.mInventoryIssuedListItems = Value
        End Set
    End Property

    ''' <summary>
    ''' Holds the service's id for the saved signature after a successful save, for the caller to
    ''' read after an OK result.
    ''' </summary>
    Public Property ESignatureId() As String
        Get
            Return Me.mESignatureId
        End Get
        Set(ByVal Value As String)
            Me.mESignatureId = Value
        End Set
    End Property

    Public Property ParticipantName() As String
        Get
            Return mParticipantName
        End Get
        Set(ByVal Value As String)
            mParticipantName = Value
        End Set
    End Property

    Private mStateWicId As String

#End Region

#Region " Methods "

    ''' <summary>
    ''' Runs from Load, so Items must be set before the form is shown; with Items Nothing the list
    ''' stays empty and the pad shows only the statement.
    ''' </summary>
    Private Sub Initialise()
        Dim itm As WIC.Inventory.InventoryIssuedListItem

        Me.Text = FormTitle

        'Populate List Box With Only TRACKED Items
        If Not Items Is Nothing Then
            For Each itm In Items
                If itm.IsTracked Then
                    lstItems.Items.Add(itm.ProductName & " " & PumpId & itm.SerialNumber)
                End If
            Next itm
        End If

        If BusinessRules.GetPrintBreastpumpRelease() Then
            btnPrintRelease.Visible = True
        Else
            btnPrintRelease.Visible = False
        End If

    End Sub


    ''' <summary>
    ''' A signature image must be in the picture box, and only the pad's OK button puts one there.
    ''' Broken rules are gathered and thrown as one FormVerificationException for the save handler
    ''' to report.
    ''' </summary>
    Private Sub Verify()

        mBrokenRules.Clear()

        ClearHalo()

        If picSignature.Image Is Nothing Then

            ' Friendly-level rule with a resource message, tied to the signature group box through
            ' its Tag.
            mBrokenRules.Add(New DRALENIA.BPDS.Rule(DRALENIA.BPDS.Rule.LevelTypeEnum.s_friendly, Me.mResourceManager.GetString(10246D), "", CStr(Me.grpParticipantSignature.Tag)))

        End If

        If Me.mBrokenRules.Count > 0 Then
            Throw New FormVerificationException(Me.mBrokenRules)
        End If

    End Sub

#End Region

#Region "Event handlers..."

    Private Sub frmCaptureSignature_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Initialise()
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Try
            Me.Close()
            ' Reports Cancel to the caller; nothing is saved and ESignatureId is left as it was.
            Me.DialogResult = DialogResult.Cancel
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' Page building and device start are separate Try blocks, so a failure while building shows a
    ''' message and the device is still opened.
    ''' </summary>
    Private Sub btnCaptureSignature_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCaptureSignature.Click
        Dim i As Integer
        Dim j As Integer
        Dim mListCount As Integer
        Dim mItem As String
        Dim mCharCount As Double
        Dim scrTemp As WIC.Windows.Common.Screen
        Dim mStr As String
        Dim mSplit() As String

        Try
            ' Enabled again by the pad's OK or Cancel, or by a failure opening the device.
            btnCaptureSignature.Enabled = False


            mScreens = New Collection

            scrTemp = New WIC.Windows.Common.Screen

            scrTemp.ScreenType = WIC.Windows.Common.Screen.ScreenTypeEnum.Text

            scrTemp.NavigationStyle = WIC.Windows.Common.Screen.NavigationStyleTypeEnum.ForwardNavigation

            scrTemp.Line(1) = "I, " & mParticipantName
            scrTemp.Line(2) = "have read and will comply with the liability "
            scrTemp.Line(3) = "release statement and acknowledge receipt "
            scrTemp.Line(4) = "of the following items :"
            scrTemp.Line(5) = " "

            ' Next free line on the current screen; a screen holds 9 lines.
            mListCount = 6


            For i = 0 To lstItems.Items.Count - 1

                mItem = CType(lstItems.Items(i), String)

                ' Estimated line count at 55 characters per line; / is floating division, so a
                ' 60-character entry gives Ceiling(1.09) = 2.
                mCharCount = Math.Ceiling(CDbl(mItem.Length / 55))

                If (mCharCount + mListCount - 1) > 9 Then
                    mListCount = 1

                End If

                ' mListCount starts at 6 and only grows, so it is 1 here only after the overflow
                ' reset above.
                If mListCount = 1 Then

                    'add prev screen to collection
                    mScreens.Add(scrTemp)

                    'create new screen
                    scrTemp = New WIC.Windows.Common.Screen

                    scrTemp.ScreenType = WIC.Windows.Common.Screen.ScreenTypeEnum.Text

                    ' Screens after the first show Previous and Next (BackwardNavigation is the
                    ' Prev/Next style); the first shows Next only.
                    scrTemp.NavigationStyle = WIC.Windows.Common.Screen.NavigationStyleTypeEnum.BackwardNavigation

                End If

                ' An empty entry gives 0 and writes no line.
                If mCharCount >= 1 Then

                    j = 0

                    mStr = ""

                    mSplit = mItem.Split(" "c)

                    ' Greedy word wrap: words are appended while the line stays under 55
                    ' characters, each prefixed by a space, so every line begins with one.
                    While j < mSplit.Length

                        While (mStr.Length + mSplit(j).Length) < 55

                            mStr = mStr & " " & mSplit(j)

                            j = j + 1

                            If j >= mSplit.Length Then Exit While

                        End While

                        scrTemp.Line(mListCount) = mStr

                        mListCount = mListCount + 1

                        mStr = ""

                    End While

                End If
            Next i

            'add last screen to collection
            mScreens.Add(scrTemp)

            'create the last screen - blank
            scrTemp = New WIC.Windows.Common.Screen


            ' Last screen is graphic and allows no navigation, so paging forward ends here.
            scrTemp.ScreenType = WIC.Windows.Common.Screen.ScreenTypeEnum.Graphic

            scrTemp.NavigationStyle = WIC.Windows.Common.Screen.NavigationStyleTypeEnum.NavigationNotAllowed

            mScreens.Add(scrTemp)


        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

        Try

            ' Drops any earlier image, so Save cannot pass Verify until this capture is confirmed
            ' with OK.
            picSignature.Image = Nothing

            mSDC = New WIC.Windows.Common.SignatureDeviceController

            mSDC.ShowLCDWindow = True

            mSDC.OpenDevice()

            'create screen with first page of documentation (if any)

            mScreenIndex = 1

            ' Index 1 is the first statement screen.
            mSDC.ShowScreen(CType(mScreens(mScreenIndex), WIC.Windows.Common.Screen))


        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Critical, FormTitle)

            btnCaptureSignature.Enabled = True

        Finally


            ' With the device open, Save waits for the pad's OK; if the device did not open, Save
            ' is enabled again.
            If Not mSDC Is Nothing Then


                If mSDC.IsOpen Then

                    btnSaveSignature.Enabled = False

                Else

                    btnSaveSignature.Enabled = True

                End If

            Else

                btnSaveSignature.Enabled = True

            End If


        End Try

    End Sub

    ''' <summary>
    ''' The controller's SignatureData, not the picture box image, is what gets saved; the service
    ''' returns the stored record, whose id becomes ESignatureId.
    ''' </summary>
    Private Sub btnSaveSignature_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveSignature.Click
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor

        Try
            Verify()

            mInventoryIssuedESign.CSignature = mSDC.SignatureData
            mInventoryIssuedESign.SignedDateTime = Now

            mInventoryIssuedESign = WIC.ServiceAgents.Instance.InventoryServicesAgent().SaveSignature(mInventoryIssuedESign)

            ESignatureId = CStr(mInventoryIssuedESign.InventoryIssuedESignId)

            If Not mSDC Is Nothing Then
                mSDC.ClearScreen()
            End If

            mInventoryIssuedESign = Nothing

            ' Set only after the save succeeds; any exception leaves DialogResult unchanged and is
            ' reported by HandleException.
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = System.Windows.Forms.Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' Runs for each button on the pad while it is open; Forward and Back move mScreenIndex by one
    ''' and show that entry of mScreens.
    ''' </summary>
    Private Sub mSDC_ButtonPressed(ByVal button As WIC.Windows.Common.Screen.ButtonTypeEnum) Handles mSDC.ButtonPressed

        Try

            Select Case button

                Case WIC.Windows.Common.Screen.ButtonTypeEnum.ForwardButton

                    mScreenIndex = mScreenIndex + 1

                    mSDC.ShowScreen(CType(mScreens(mScreenIndex), WIC.Windows.Common.Screen))

                Case WIC.Windows.Common.Screen.ButtonTypeEnum.BackButton

                    mScreenIndex = mScreenIndex - 1

                    mSDC.ShowScreen(CType(mScreens(mScreenIndex), WIC.Windows.Common.Screen))

                Case WIC.Windows.Common.Screen.ButtonTypeEnum.OKButton

                    ' Clears the image and closes the device; the image is then rebuilt at 208 by
                    ' 48 from the controller's SignatureData.
                    ResetUserInterface()

                    Me.picSignature.Image = mSDC.GetSignatureImage(mSDC.SignatureData, 208, 48)

                    btnCaptureSignature.Enabled = True
                    btnSaveSignature.Enabled = True

                Case WIC.Windows.Common.Screen.ButtonTypeEnum.CancelButton

                    ' Cancel discards the capture: the device is closed, the image cleared and
                    ' Save disabled, so a new capture is needed.
                    MsgBox("Cancel button has been pressed.")

                    ResetUserInterface()

                    Me.picSignature.Image = Nothing

                    btnCaptureSignature.Enabled = True
                    btnSaveSignature.Enabled = False

            End Select

        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try

    End Sub

    ''' <summary>
    ''' Prints the paper liability release by mail merge from the Templates folder in the parent of
    ''' the start-up folder, on the workstation's laser printer and tray.
    ''' </summary>
    Private Sub btnPrintRelease_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrintRelease.Click
        Dim mMailMergeEngine As MailMergeEngine = New MailMergeEngine

        Try

            mMailMergeEngine.DocumentFilename = "BreastpumpLiabilityRelease.doc"
            mMailMergeEngine.TemplatePath = System.IO.Path.Combine(System.Windows.Forms.Application.StartupPath, "../Templates")
            mMailMergeEngine.OutputPath = System.Windows.Forms.Application.StartupPath

            'Printer
            Dim mPrinterName As String = String.Empty
            Dim mPrinterSetting As New PrinterSetting
            mPrinterSetting = WIC.Windows.Common.frmDefaultPrinters.GetReportPrinterName(PrinterType.LaserPrinter)
            ' A missing laser printer setting raises an error that HandleException reports, and
            ' nothing is printed.
            If mPrinterSetting Is Nothing Then
                Throw New System.ApplicationException("No printer has been specified for this workstation.")
            Else
                mMailMergeEngine.PrinterName = mPrinterSetting.PrinterName
            End If
            mMailMergeEngine.PrinterTrayID = WIC.Windows.Common.frmDefaultPrinters.GetReportTrayKind(PrinterType.LaserPrinter)
            mMailMergeEngine.PrintDocument(1)
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            mMailMergeEngine = Nothing
        End Try


    End Sub

    ''' <summary>
    ''' Shared by the pad's OK and Cancel: clears the picture, closes the device if there is a
    ''' controller, and re-enables Capture.
    ''' </summary>
    Private Sub ResetUserInterface()

        Me.picSignature.Image = Nothing

        If Not mSDC Is Nothing Then
            mSDC.CloseDevice()
        End If

        btnCaptureSignature.Enabled = True

    End Sub

#End Region

End Class
