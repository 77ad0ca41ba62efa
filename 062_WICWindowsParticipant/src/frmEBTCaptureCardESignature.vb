' Collects a participant's electronic signature on a signature pad and saves it for an EBT card
' through the participant service. The caller sets the member names, state WIC id, proxy id and
' PAN before the form loads. Load shows the name and card number and takes the agency and clinic
' ids from the current staff member's location. The capture button builds the pad screens, reopens
' the device controller and shows the first screen. The controller's button events then step
' through screens, keep the signature on OK or reset on Cancel, and saving sends the signature
' string with the stored ids to the service.
#Region " Imports "
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.Windows.Forms
Imports System.Security.Principal
Imports System.Text.RegularExpressions

Imports WIC.Common
Imports WIC.Windows.Common
Imports WIC.Shared
Imports WIC.ServiceAgents
#End Region

Partial Public Class frmEBTCaptureCardESignature

#Region " Devices Declaration "
    ''' <summary>
    ''' Declared WithEvents so the Handles clause on mSDC_ButtonPressed follows whatever controller
    ''' this field holds, including the new one assigned on each capture.
    ''' </summary>
    Private WithEvents mSDC As New SignatureDeviceController

#End Region
#Region "Member variables"
    ''' <summary>
    ''' VB Collection of pad screens, built on each capture click; its items are 1-based, so index 1
    ''' is the first screen.
    ''' </summary>
    Private mScreens As Collection
    ''' <summary>
    ''' Position in mScreens of the screen on the pad; set to 1 on capture and advanced by the
    ''' Forward button.
    ''' </summary>
    Private mScreenIndex As Integer
    ''' <summary>
    ''' Signature string taken from the device on OK; the save button only calls the service when
    ''' this is non-empty.
    ''' </summary>
    Private mSigData As String
    Private mMemberFirstName As String
    Private mMemberLastName As String
    Private mPAN As String
    Private mStateWicId As String
    Private mProxyID As String
    Private mAgencyID As String
    Private mClinicID As String

#End Region
#Region " Constructor "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub
#End Region

#Region " Properties "

    Public Property MemberFirstName() As String
        Get
            Return mMemberFirstName
        End Get
        Set(ByVal Value As String)
            mMemberFirstName = Value
        End Set
    End Property

    Public Property MemberLastName() As String
        Get
            Return mMemberLastName
        End Get
        Set(ByVal Value As String)
            mMemberLastName = Value
        End Set
    End Property

    Public Property StateWicId() As String
        Get
            Return mStateWicId
        End Get
        Set(ByVal Value As String)
            mStateWicId = Value
        End Set
    End Property

    Public Property ProxyID() As String
        Get
            Return mProxyID
        End Get
        Set(ByVal Value As String)
            mProxyID = Value
        End Set
    End Property

    Public Property PAN() As String
        Get
            Return mPAN
        End Get
        Set(ByVal Value As String)
            mPAN = Value
        End Set
    End Property
#End Region

    Private mResourceManager As New WIC.Common.ResourceManager
    Private mBrokenRules As New Rules

#Region "    Form Methods   "

#Region "     Verification   "
    ''' <summary>
    ''' Clears the preview picture, tries to blank and close the pad, and re-enables the capture
    ''' button so a new capture can start.
    ''' </summary>
    Private Sub ResetUserInterface()
        Me.picSignature.Image = Nothing

        If Not mSDC Is Nothing Then
            'attempt a clear of the device... the screen may not be showing when the user elects to cancel or clear,
            'which is fine, so just ignore any error this may produce
            Try
                ' Both device calls share one Try, so if ClearScreen fails CloseDevice is skipped
                ' and the error is dropped.
                mSDC.ClearScreen()
                mSDC.CloseDevice()
            Catch ex As Exception

            End Try
        End If

        Me.btnCaptureESignature.Enabled = True

    End Sub

    ''' <summary>
    ''' Clears earlier rules and highlighting, then throws FormVerificationException carrying every
    ''' rule recorded, which the save handler passes to HandleException before any service call.
    ''' </summary>
    Private Sub Verify()
        mBrokenRules.Clear()
        ClearHalo()
        Try

        Catch ex As Exception
            mBrokenRules.Add(Rule.LevelTypeEnum.Critical, ex.Message, "", "")
        End Try

        If mBrokenRules.Count > 0 Then
            Throw New FormVerificationException(mBrokenRules)
        End If
    End Sub
#End Region

#Region "     Devices Hanlders   "
    ''' <summary>
    ''' Runs on the controller's event when a pad button is pressed; any error, such as stepping
    ''' past the last screen, is shown in a message box instead of escaping the event.
    ''' </summary>
    Private Sub mSDC_ButtonPressed(ByVal button As Screen.ButtonTypeEnum) Handles mSDC.ButtonPressed
        Try
            Select Case button
                ' Moves to the next screen; with the two screens built on capture, Forward from
                ' index 1 shows index 2 and a further Forward fails on index 3.
                Case Screen.ButtonTypeEnum.Forward
                    mScreenIndex += 1
                    mSDC.ShowScreen(mScreens.Item(mScreenIndex))
                ' ResetUserInterface clears the picture and re-enables capture first, and the
                ' signature data and image are then read from the controller, so the picture ends
                ' up showing the captured signature and saving becomes possible.
                Case Screen.ButtonTypeEnum.OK 'Done Button
                    ResetUserInterface()
                    mSigData = mSDC.SignatureData
                    Me.btnSaveSignature.Enabled = True
                    Me.picSignature.Image = mSDC.SignatureImage
                ' Cancel discards the capture: the pad is reset and saving is disabled, while
                ' mSigData keeps any earlier value.
                Case Screen.ButtonTypeEnum.Cancel
                    MsgBox("User pressed cancel button.", MsgBoxStyle.Information, Me.Text)
                    ResetUserInterface()
                    Me.picSignature.Image = Nothing
                    Me.btnSaveSignature.Enabled = False
            End Select
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
#End Region

#End Region



    ''' <summary>
    ''' Verifies the form, then saves only when a signature string exists; any exception from
    ''' verification, the service or the result check goes to HandleException and leaves the form
    ''' open.
    ''' </summary>
    Private Sub btnSaveSignature_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveSignature.Click
        Dim dataSetTranslator As New DataSetTranslator

        Try
            Verify()

            'Saving Signature
            If Not mSigData Is Nothing AndAlso mSigData.Length > 0 Then

                ' Sends the agency and clinic ids from Load, the caller-set participant fields and
                ' the signature data; the service answers with a string that describes an
                ' exception.
                Dim exception As String = ServiceInstance.ParticipantServices().SaveEBTCardSignature(mAgencyID, mClinicID, mStateWicId, mMemberFirstName, mMemberLastName, mProxyID, mPAN, mSigData)
                ' Turns the returned string into an exception when it reports one, so the form
                ' only closes after a clean result.
                dataSetTranslator.CheckForException(exception)
                Me.Close()
            Else
                ' Reached when no OK press has stored signature data; the form stays open for
                ' another capture.
                MsgBox("A signature was not collected. Please retry to capture the signature.", MsgBoxStyle.Information, Me.Text)

            End If


        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            dataSetTranslator = Nothing
        End Try

    End Sub

    ''' <summary>
    ''' Sets DialogResult to Cancel so the caller can tell the user backed out without saving.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    ''' <summary>
    ''' Runs after the caller has set the properties, since the labels are filled from them here;
    ''' setting them after the form is shown does not update the labels.
    ''' </summary>
    Private Sub frmCaptureESignature_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Icon = mResourceManager.GetIcon(4001D)

        'Setting the HelpProvider
        Me.HelpProvider1.HelpNamespace = System.AppDomain.CurrentDomain.BaseDirectory & "..\help\Vendor.chm"
        ' The help topic is looked up by id in the help file under the application's base
        ' directory.
        Me.HelpProvider1.SetHelpNavigator(Me, HelpNavigator.TopicId)
        Me.HelpProvider1.SetHelpKeyword(Me, "34400") ' setting current forms help topic id

        ' Agency and clinic come from the logged-in staff member's location, not from the caller,
        ' and are only used when saving.
        mAgencyID = WIC.Shared.Security.ApplicationManager.CurrentStaffMember.Location.AgencyId
        mClinicID = WIC.Shared.Security.ApplicationManager.CurrentStaffMember.Location.ClinicId

        Me.lblCardNumber.Text = mPAN
        Me.lblMemberName.Text = Me.MemberFirstName & " " & Me.mMemberLastName

        Me.btnSaveFake.Visible = False
    End Sub

    ''' <summary>
    ''' Builds the screen list first, then opens a fresh controller and shows screen 1; the save
    ''' button state is set from whether the device ended up open.
    ''' </summary>
    Private Sub btnCaptureESignature_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCaptureESignature.Click
        'Setup for Signature Pad
        Try
            mScreens = New Collection

            ' First screen: a large layout with only a Done button, showing the date, a caption
            ' and the participant's name.
            Dim padScreen As New Screen
            padScreen.ScreenType = Screen.ScreenTypeEnum.Large
            padScreen.NavigationStyle = Screen.NavigationStyleTypeEnum.DoneOnly
            padScreen.Line(1) = " "
            padScreen.Line(2) = Today.ToShortDateString
            padScreen.Line(3) = " "
            padScreen.Line(4) = "Signature of participant"
            padScreen.Line(5) = " "
            padScreen.Line(6) = mMemberFirstName & " " & MemberLastName

            mScreens.Add(padScreen)

            ' Second screen has no navigation and is only reached by a Forward press.
            padScreen = New Screen
            padScreen.ScreenType = Screen.ScreenTypeEnum.Standard
            padScreen.NavigationStyle = Screen.NavigationStyleTypeEnum.None
            mScreens.Add(padScreen)

        Catch ex As Exception
            MsgBox(ex.Message, , Me.Text)
        End Try

        Try
            Me.picSignature.Image = Nothing

            ' An open device is closed before the field is replaced, so the old controller does
            ' not keep the pad.
            If Not mSDC Is Nothing AndAlso mSDC.IsOpen Then
                mSDC.CloseDevice()
            End If
            ' Assigning the WithEvents field moves the ButtonPressed handler to this new
            ' controller.
            mSDC = New SignatureDeviceController
            mSDC.ShowLCDWindow = True
            mSDC.OpenDevice()

            ' Index 1 because Collection items start at 1; a failed screen build leaves mScreens
            ' empty and this lookup throws into the message box below.
            mScreenIndex = 1
            mSDC.ShowScreen(mScreens.Item(mScreenIndex))

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation Or MsgBoxStyle.OkOnly, Me.Text)
        Finally
            ' While the pad is open, saving waits for the OK press; if the device did not open,
            ' saving stays enabled so existing signature data can still be sent.
            If mSDC.IsOpen Then
                Me.btnSaveSignature.Enabled = False
            Else
                Me.btnSaveSignature.Enabled = True
            End If
        End Try

    End Sub

    ''' <summary>
    ''' Hidden on Load, so users do not normally reach this path.
    ''' </summary>
    Private Sub btnSaveFake_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveFake.Click
        ' Puts a fixed signature string in place of captured data.
        mSigData = "3235380D0A32330D0A313239203136340D0A313239203136350D0A313337203136370D0A313434203136360D0A313435203136360D0A313436203136360D0A313437203136360D0A313438203136360D0A313439203136360D0A313439203136350D0A313530203136350D0A313632203135370D0A313632203135360D0A313637203135310D0A313637203135300D0A313832203133360D0A313833203133360D0A313833203133370D0A313833203134350D0A313832203134360D0A313832203134380D0A313831203134390D0A313831203135300D0A313830203135310D0A313830203135320D0A313738203135340D0A313738203135350D0A313636203136350D0A313538203136370D0A313530203136370D0A313330203136330D0A313334203136320D0A313435203136350D0A313436203136350D0A313437203136350D0A313438203136350D0A313334203134310D0A313334203134320D0A313334203134340D0A313335203134350D0A313335203134370D0A313433203135320D0A313537203135300D0A313638203134310D0A313638203133360D0A313634203133330D0A313536203133340D0A313438203133380D0A313434203134320D0A313434203134330D0A313430203134370D0A313335203133380D0A313335203133390D0A313335203134300D0A313336203133360D0A313336203133370D0A313337203133350D0A313338203133340D0A313338203133330D0A313436203132380D0A313534203132350D0A313632203132340D0A313730203132350D0A313738203132380D0A313830203133300D0A313830203133310D0A313832203133330D0A313832203133340D0A313832203133350D0A313833203133350D0A313834203133350D0A313838203133320D0A313737203136320D0A313737203136330D0A313737203136360D0A313739203136370D0A313835203136340D0A313836203136350D0A313838203136370D0A323036203135340D0A323038203135360D0A323030203136340D0A323030203136350D0A323032203136370D0A323131203136320D0A323132203136320D0A323133203136320D0A323134203136320D0A323135203136320D0A323136203136320D0A323136203136330D0A323136203136350D0A323138203136370D0A323236203136340D0A323330203136310D0A313738203136310D0A313834203135360D0A313932203135350D0A313933203135360D0A313932203135370D0A313836203136330D0A313934203135350D0A313936203135350D0A323132203136310D0A323134203135390D0A323134203135380D0A323135203135370D0A323135203135360D0A323138203135350D0A323137203136310D0A323231203135380D0A323232203135390D0A323234203136300D0A323239203135370D0A323239203135360D0A323237203135350D0A323232203135370D0A323539203133310D0A323539203133320D0A323539203133340D0A323633203133370D0A323637203133380D0A323735203133350D0A323737203133330D0A323630203132390D0A323630203133300D0A323631203132380D0A323639203132340D0A323737203132340D0A323739203132360D0A323739203132380D0A323833203133320D0A323931203132390D0A323932203132390D0A323932203133300D0A323739203134320D0A323739203134330D0A323735203134370D0A323735203134380D0A323733203135300D0A323733203135310D0A323730203135340D0A323730203135350D0A323638203135370D0A323638203135380D0A323636203136300D0A323636203136310D0A323631203136350D0A323633203136360D0A323731203136310D0A333032203133300D0A333033203133300D0A333033203133310D0A333033203133320D0A323934203134310D0A323934203134320D0A323930203134360D0A323930203134370D0A323837203135300D0A323837203135310D0A323835203135330D0A323835203135340D0A323832203135370D0A323832203135380D0A323739203136310D0A323739203136320D0A323734203136360D0A323736203136370D0A323830203136340D0A323832203136340D0A333232203132370D0A333334203132330D0A333338203132350D0A333338203132360D0A333339203132370D0A333337203132390D0A333335203132380D0A333335203132370D0A323932203132380D0A323933203132380D0A323938203132330D0A323937203136330D0A323937203136340D0A323937203136360D0A323939203136370D0A333036203136320D0A333037203136320D0A333037203136330D0A333037203136360D0A333039203136370D0A333131203136360D0A333132203136360D0A333132203136350D0A333133203136350D0A333135203136330D0A333136203136330D0A333136203136340D0A333136203136350D0A333138203136370D0A333234203136340D0A333235203136340D0A333235203136330D0A333236203136330D0A333237203136330D0A333236203136320D0A333236203136310D0A333336203135350D0A333338203135360D0A333338203135370D0A333238203136320D0A323938203136320D0A333035203135350D0A333034203132390D0A333132203132330D0A333037203136310D0A333038203136310D0A333132203135370D0A333230203135350D0A333232203135370D0A333231203135380D0A333137203136320D0A333130203134380D0A333130203134390D0A333131203135300D0A333133203134380D0A333131203134370D0A333233203135360D0A333431203133380D0A333433203133380D0A333236203136350D0A333236203136360D0A333238203136370D0A333332203136360D0A333439203135340D0A333530203135350D0A333439203135360D0A333431203136340D0A333431203136360D0A333433203136370D0A333532203136310D0A333530203135330D0A333531203135320D0A333531203135330D0A333531203135340D0A333532203135330D0A333532203135320D0A333533203135320D0A333533203135310D0A333534203135310D0A333535203135310D0A333534203135300D0A333535203134390D0A333536203135300D0A333634203134360D0A333736203133360D0A333736203133340D0A333732203133330D0A333536203134380D0A300D0A33300D0A33360D0A35310D0A35340D0A35360D0A37320D0A39350D0A3130310D0A3130330D0A3130390D0A3131370D0A3132340D0A3132360D0A3137380D0A3138310D0A3231300D0A3231320D0A3231340D0A3232310D0A3232360D0A3232390D0A3234300D0A"
        ' Runs the normal save handler, so verification, the service call and closing all happen
        ' as for a real capture.
        Me.btnSaveSignature.PerformClick()

    End Sub
End Class
