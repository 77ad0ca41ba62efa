' Lets the signed-in staff member view, capture and save their own signature image with a
' signature pad. The constructor picks Add, Edit or View mode from the user's ManagerSignature
' permissions. Load fetches the stored signature by identity name, keeps a clone as the baseline
' and shows a copy in the picture box. Capture builds a one-screen list and opens the pad; the
' pad's Accept button moves a clone of its image into the picture box, closes the pad and enables
' Save. Save sends a new or updated UserSignature to the vendor service agent and closes the form
' with OK.
Imports WIC.Vendor
Imports WIC.Windows.Common
Imports WIC.Security
Imports WIC.Shared.Security
Imports System.Security.Principal
Imports DRALENIA.BPDS.Rule

Public Class frmCaptureVendorManagerSignature

    ''' <summary>
    ''' Declared WithEvents so the pad's ButtonPressed and DeviceDisconnected events reach the
    ''' handlers below. It is Nothing until OpenDevice creates a controller, and CloseDevice sets it
    ''' back to Nothing, so each capture creates a new controller.
    ''' </summary>
    Private WithEvents mSDC As WIC.Windows.Common.SignatureDeviceController
    ''' <summary>
    ''' A one-based VB Collection that is rebuilt on each capture click with a single Capture
    ''' screen.
    ''' </summary>
    Private mScreens As Microsoft.VisualBasic.Collection
    ''' <summary>
    ''' One-based position in mScreens. OpenDevice sets it to 1 and the pad's Forward and Backward
    ''' buttons move it.
    ''' </summary>
    Private mScreenIndex As Integer

#Region "Message Clients"
    Private Class Messages
        Public Const SignatureNotCollected As String = "A signature was not collected. Please retry to capture the signature."
        Public Const DeviceCancelPressed As String = "Cancel button has been selected." & ControlChars.NewLine & "Do you want to cancel?"
    End Class
#End Region
#Region "Properties"

    Private ReadOnly Property CurrentStaffMember() As IStaffMember
        Get
            Return WIC.Shared.Security.ApplicationManager.CurrentStaffMember
        End Get
    End Property

    Private mFormMode As WIC.Windows.Common.FormModeTypeEnum
    Private Property FormMode() As WIC.Windows.Common.FormModeTypeEnum
        Get
            Return mFormMode
        End Get
        Set(ByVal value As WIC.Windows.Common.FormModeTypeEnum)
            mFormMode = value
        End Set
    End Property

    ''' <summary>
    ''' The record loaded from the service; after a save it is replaced by the record the service
    ''' returns.
    ''' </summary>
    Private mSignature As UserSignature
    ''' <summary>
    ''' The baseline image used for change detection and for restoring the picture box. It is filled
    ''' once, and a later save does not refresh it.
    ''' </summary>
    Private mOldSignature As Drawing.Image
    Private ReadOnly Property OldSignature() As Drawing.Image
        Get
            ' This fills the baseline lazily only when none has been taken and the record has an
            ' image. Otherwise it stays Nothing, which CheckEditMode reads as "no signature yet".
            If mOldSignature Is Nothing AndAlso Not mSignature Is Nothing Then
                If Not mSignature.SignatureImage Is Nothing Then
                    mOldSignature = CType(mSignature.SignatureImage.Clone, Drawing.Image)
                End If
            End If

            Return mOldSignature
        End Get
    End Property
    ''' <summary>
    ''' The setter disposes the previous picture box image before it assigns the new one. For that
    ''' reason callers pass clones; passing the baseline itself would let the next assignment
    ''' dispose it.
    ''' </summary>
    Private Property NewSignature() As Drawing.Image
        Get
            Return picSignature.Image

        End Get
        Set(ByVal value As Drawing.Image)
            If Not picSignature.Image Is Nothing Then
                picSignature.Image.Dispose()
            End If
            picSignature.Image = value
        End Set
    End Property

    Public Property Signature() As UserSignature
        Get
            Return mSignature
        End Get
        Set(ByVal value As UserSignature)
            mSignature = value
        End Set
    End Property

    Private mResourceManager As WIC.Common.ResourceManager
    ''' <summary>
    ''' Created on first use. Its numeric-keyed strings serve as format templates for permission
    ''' messages.
    ''' </summary>
    Private ReadOnly Property ResourceManager() As WIC.Common.ResourceManager
        Get
            If mResourceManager Is Nothing Then
                mResourceManager = New WIC.Common.ResourceManager
            End If
            Return mResourceManager
        End Get
    End Property

#End Region
#Region "Member Functions"
    Private Sub CheckEditMode()
        ' Add mode always passes. View mode is always refused. Edit mode is refused only when no
        ' signature exists yet. Both callers catch the raised exception and stop their click
        ' handler.
        If FormMode = FormModeTypeEnum.View Then
            Dim errorFormMessage As String
            errorFormMessage = String.Format(ResourceManager.GetString(5109D), "add", Me.Text)
            Me.RaiseBusinessException(LevelTypeEnum.Error, errorFormMessage, "", "")
        ElseIf FormMode = FormModeTypeEnum.Edit Then
            If Me.OldSignature Is Nothing Then ' if no old image exists, this would add a signature
                Dim errorFormMessage As String
                errorFormMessage = String.Format(ResourceManager.GetString(5109D), "add", Me.Text)
                Me.RaiseBusinessException(LevelTypeEnum.Error, errorFormMessage, "", "")

            End If
        End If
    End Sub
    ''' <summary>
    ''' The icon clone is null-conditional, so a Nothing icon stays Nothing. The mode is decided
    ''' during construction, so a user with no ManagerSignature access gets the business exception
    ''' before the form is shown.
    ''' </summary>
    Public Sub New(ByVal FormIcon As System.Drawing.Icon, ByVal FormTitle As System.String)
        InitializeComponent()
        Me.Icon = CType(FormIcon?.Clone(), System.Drawing.Icon)
        Me.Text = FormTitle
        SetFormMode()
    End Sub

    ''' <summary>
    ''' Access levels are tried from highest to lowest and the first match wins. For example, a user
    ''' holding both Edit and View gets Edit.
    ''' </summary>
    Private Sub SetFormMode()
        If Me.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Add, FeatureTypeEnum.ManagerSignature) Then
            Me.FormMode = FormModeTypeEnum.Add
        ElseIf Me.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Edit, FeatureTypeEnum.ManagerSignature) Then
            Me.FormMode = FormModeTypeEnum.Edit
        ElseIf Me.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.View, FeatureTypeEnum.ManagerSignature) Then
            Me.FormMode = FormModeTypeEnum.View
        Else
            Dim errorFormMessage As String
            errorFormMessage = String.Format(ResourceManager.GetString(5108D), Me.Text)
            Me.RaiseBusinessException(LevelTypeEnum.Error, errorFormMessage, "", "")
        End If
    End Sub
    ''' <summary>
    ''' The picture box image is chosen in priority order: the passed image, then a clone of the
    ''' open pad's image, then a clone of the baseline, which may be Nothing. The pad is then closed
    ''' and the buttons are reset.
    ''' </summary>
    Private Sub ResetDevice(Optional ByVal newImage As System.Drawing.Image = Nothing)
        If newImage IsNot Nothing Then
            ' Set picSignature to newImage if available
            Me.NewSignature = newImage
        ElseIf Not mSDC Is Nothing AndAlso mSDC.IsOpen AndAlso Not mSDC.SignatureImage Is Nothing Then
            ' Otherwise, set picSignature to signature in device if present
            Me.NewSignature = CType(mSDC.SignatureImage.Clone, Drawing.Image)
        Else
            ' Otherwise, set picSignature to original signature or blank
            Me.NewSignature = CType(Me.OldSignature?.Clone, Drawing.Image)
        End If

        If Not mSDC Is Nothing Then
            ' The status is updated while the controller still exists, so the label reflects the
            ' device before CloseDevice drops it.
            UpdateDeviceStatus()
            CloseDevice()
        End If

        ' The Accept handler turns Save back on after this call. Every other caller leaves it off.
        btnSave.Enabled = False
        btnCapture.Enabled = True
    End Sub
    ''' <summary>
    ''' The pad screen and the signature window are cleared before the device closes. Dropping the
    ''' reference makes later Nothing checks treat the pad as gone.
    ''' </summary>
    Private Sub CloseDevice()
        If Not mSDC Is Nothing Then
            mSDC.ClearScreen()
            mSDC.ClearSignatureWindow()
            mSDC.CloseDevice()
            mSDC = Nothing
        End If
    End Sub

    ''' <summary>
    ''' mScreens must already hold at least one item, because item 1 is shown. The picture box is
    ''' assigned directly here rather than through NewSignature, so the old image is not disposed at
    ''' this point.
    ''' </summary>
    Private Sub OpenDevice()

        Me.picSignature.Image = Nothing

        'connect to the device
        Me.mSDC = New SignatureDeviceController
        mSDC.ShowLCDWindow = True
        mSDC.OpenDevice()

        'display the first screen
        mScreenIndex = 1
        mSDC.SetLCDCaptureMode(2)
        mSDC.ShowScreen(CType(mScreens.Item(mScreenIndex), Screen))
        btnSave.Enabled = False

        lblStatus.Text = "Input Signature"
    End Sub

    Private Sub UpdateDeviceStatus(Optional ByVal msg As String = "")
        ' This function updates the lblStatus display.  The text shows information 
        ' prepended to the message determined by whether or not a device is connected
        ' to the host PC.  A blank message deletes only the information appended to
        ' a _valid_ message.
        '
        ' Furthermore, if a client passes a custom message then that value will be
        ' displayed as is but if the device is capturing a signature then the prompt 
        ' "Waiting for signature..." will display.

        If msg.Length > 0 Then
            ' Create a custom message
            lblStatus.Text = msg
        ElseIf Not mSDC Is Nothing AndAlso mSDC.IsOpen Then
            'prompt the user to enter information
            lblStatus.Text = "Displaying " & mScreenIndex.ToString & " of " & mScreens.Count.ToString & " screens. " & _
                "Waiting for input..."

            ' With the single Capture screen that btnCapture_Click builds, this replaces the "1 of
            ' 1 screens" text with the signature prompt.
            If mScreens.Item(mScreenIndex).ScreenType = WIC.Windows.Common.Screen.ScreenTypeEnum.Capture Then
                lblStatus.Text = "Waiting for signature..."
            End If
        Else
            ' Otherwise, delete the information connected to visible text
            lblStatus.Text = ""
        End If
        Me.Update()
    End Sub
    ''' <summary>
    ''' Unlike CloseDevice, this closes the device but keeps the mSDC reference, so later code sees
    ''' a non-Nothing controller whose IsOpen reports closed.
    ''' </summary>
    Private Sub ClearDeviceStatus()
        lblStatus.Text = ""
        '
        ' re-initialize device
        '
        If Not mSDC Is Nothing Then
            Try
                mSDC.CloseDevice()
            Catch ex As Exception
                ' squash exceptions that deal with freeing device handles
            End Try
        End If
        Me.Update()

    End Sub

    ''' <summary>
    ''' The service may return Nothing when the user has no stored signature. The Load handler
    ''' allows for that.
    ''' </summary>
    Private Function LoadSignature(ByVal userID As String) As UserSignature
        Dim nvm As UserSignature = WIC.ServiceAgents.Instance.VendorServicesAgent().GetUserSignature(userID)
        Return nvm
    End Function
#End Region
#Region "Event Handlers"

    Private Sub frmCaptureVendorManagerSignature_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Try
            CloseDevice()
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    Private Sub frmCaptureSignature_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' Set up help provider properties.
            HelpProvider1.HelpNamespace = System.AppDomain.CurrentDomain.BaseDirectory & "..\help\Vendor.chm"
            HelpProvider1.SetHelpNavigator(Me, HelpNavigator.TopicId)
            HelpProvider1.SetHelpKeyword(Me, "22200")

            ' This turns off cross-thread call checking for all controls in the process, so
            ' control updates made from the device event handlers are not checked.
            System.Windows.Forms.Control.CheckForIllegalCrossThreadCalls = False
            ' Load the signature of the current user.
            mSignature = LoadSignature(CType(WIC.Shared.Security.ApplicationManager.CurrentStaffMember, System.Security.Principal.IPrincipal).Identity.Name)

            ' Both branches call ResetDevice with no device open. The picture box therefore gets a
            ' clone of the baseline, or Nothing when no stored image exists. Setting mOldSignature
            ' here keeps the OldSignature getter from cloning again.
            If Not mSignature Is Nothing AndAlso Not mSignature.SignatureImage Is Nothing Then
                Me.mOldSignature = CType(mSignature.SignatureImage().Clone, Drawing.Image)
                ResetDevice(Nothing)
            Else
                ResetDevice(Nothing)
            End If

        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    Private Sub btnCapture_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCapture.Click
        ' A refused permission check stops the handler before any device work begins.
        Try

            CheckEditMode()
        Catch ex As Exception
            HandleException(ex, Me.Text)
            Exit Sub
        End Try

        Try
            btnCapture.Enabled = False

            'build the screen collection
            mScreens = New Microsoft.VisualBasic.Collection
            UpdateDeviceStatus("Initializing device. Please Wait...")
            Dim captureScreen As New Screen()

            captureScreen.ScreenType = Screen.ScreenTypeEnum.Capture
            captureScreen.NavigationStyle = Screen.NavigationStyleTypeEnum.None
            mScreens.Add(captureScreen)
        Catch ex As Exception
            ClearDeviceStatus()
            HandleException(ex, Me.Text)
        End Try

        Try
            OpenDevice()

        Catch ex As Exception
            ClearDeviceStatus()
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, Me.Text)
            mSDC = Nothing
            Me.Close()

        Finally
            ' Save stays disabled while the pad is open, until the pad's Accept button is pressed.
            ' It is enabled only when no open device remains.
            If Not mSDC Is Nothing Then
                If CType(mSDC, SignatureDeviceController).IsOpen Then
                    btnSave.Enabled = False
                Else
                    btnSave.Enabled = True
                End If
            Else : btnSave.Enabled = True
            End If
        End Try

    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click

        Try
            ' Check that the user has permissions to edit.
            Try
                CheckEditMode()
            Catch ex As Exception
                HandleException(ex, Me.Text)
                Exit Sub
            End Try

            ' If user signature has changed, then save.
            If Not Object.Equals(Me.NewSignature, Me.OldSignature) Then
                Try
                    Cursor = Cursors.WaitCursor
                    ' A new record gets CreateUserId and an existing one gets ModifyUserId. Both
                    ' use the identity name, like LoadSignature's key.
                    If mSignature Is Nothing Then
                        mSignature = New UserSignature
                        With mSignature
                            .UserId = (CType(WIC.Shared.Security.ApplicationManager.CurrentStaffMember, System.Security.Principal.IPrincipal)).Identity.Name
                            .CreateUserId = .UserId
                            .SignatureImage = Me.NewSignature
                        End With

                    Else
                        With mSignature
                            .UserId = (CType(WIC.Shared.Security.ApplicationManager.CurrentStaffMember, System.Security.Principal.IPrincipal)).Identity.Name
                            .ModifyUserId = .UserId
                            .SignatureImage = Me.NewSignature
                        End With
                    End If

                    ' The saved record returned by the service replaces the local one.
                    mSignature = WIC.ServiceAgents.Instance.VendorServicesAgent().SaveUserSignature(mSignature)

                    ResetDevice(Nothing)
                    Me.DialogResult = System.Windows.Forms.DialogResult.OK
                    Me.Close()
                Catch ex As Exception
                    HandleException(ex, Me.Text)
                Finally
                    Cursor = Cursors.Default
                End Try
            Else
                ' picSignature.Tag is passed through CStr, so a Nothing tag becomes an empty
                ' string.
                MyBase.RaiseBusinessException(LevelTypeEnum.Error, Messages.SignatureNotCollected, "", CStr(picSignature.Tag))
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Try
            ' This restores the picture box to the pad image or the baseline and closes any open
            ' pad before the form closes with Cancel.
            ResetDevice(Nothing)
            Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
            Me.Close()
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    Private Sub mSDC_ButtonPressed(ByVal button As WIC.Windows.Common.Screen.ButtonTypeEnum) Handles mSDC.ButtonPressed
        Try
            'clear the status from the screen
            ClearDeviceStatus()

            ' The status is cleared and the device closed before the button is acted on, because
            ' ClearDeviceStatus runs first.
            Select Case button
                Case Screen.ButtonTypeEnum.Forward
                    mScreenIndex += 1
                    mSDC.ShowScreen(CType(mScreens.Item(mScreenIndex), Screen))
                Case Screen.ButtonTypeEnum.Backward
                    mScreenIndex -= 1
                    mSDC.ShowScreen(CType(mScreens.Item(mScreenIndex), Screen))
                Case Screen.ButtonTypeEnum.Accept
                    ' A clone of the pad image, or Nothing, becomes the picture box image.
                    ' ResetDevice disables Save, so it is re-enabled on the next line.
                    ResetDevice(CType(Me.mSDC.SignatureImage?.Clone, Drawing.Image))
                    btnSave.Enabled = True
                Case Screen.ButtonTypeEnum.Cancel
                    MsgBox("The action was cancelled from the signature pad.", MsgBoxStyle.Information, Me.Text)
                    ResetDevice(Nothing)
            End Select

            'prompt the user to enter information
            UpdateDeviceStatus()

        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    Private Sub mSDC_DeviceDisconnected(ByVal sender As Object, ByVal e As System.EventArgs) Handles mSDC.DeviceDisconnected
        Try
            ' Errors from clearing the window of a pad that has already disconnected are ignored
            ' so the close can still run.
            Try
                mSDC.ClearSignatureWindow()
            Catch ex As Exception
            End Try

            ' The reference is kept, not set to Nothing, and Capture is re-enabled so the user can
            ' start a fresh capture.
            mSDC.CloseDevice()

            btnCapture.Enabled = True
            btnSave.Enabled = False
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try

    End Sub
#End Region 'Event Handlers

End Class
