' Dialog for adding or editing one medical provider. Before showing it, the caller sets FormMode.
' For Edit mode the caller also supplies MedicalProvider, and MedicalProviders supplies the list
' used to check for duplicate names. On load the form either creates a new provider or copies the
' supplied one into the controls. OK copies the controls back, verifies them, and round-trips the
' provider through XML and the participant service. It then keeps the returned copy and sets
' DialogResult to OK only after every step succeeds.
Imports DRALENIA.BPDS.DataAccess
Imports WIC.Shared.Security
Imports WIC.Common
Imports WIC.ServiceAgents
Imports WIC.Windows.Common
Imports WIC.Participant
Imports WIC.Utilities
Imports WIC.Common.HelpIntegration

Partial Public Class frmMedicalProvider
    Inherits DRALENIA.BPDS.Windows.Forms.Form

#Region "Instance Variables"

    Private mMedicalProvider As WIC.Participant.MedicalProvider
    Private mFormMode As FormModeTypeEnum
    Private mAgencies As New Agencies
    Private mBrokenRules As New DRALENIA.BPDS.Rules
    Private mResourceManager As New WIC.Common.ResourceManager
    Private mMedicalProviders As New WIC.Participant.MedicalProviders
    ''' <summary>
    ''' Holds the name as loaded in Edit mode. It stays empty in Add mode, so Verify always runs the
    ''' duplicate check for a new provider.
    ''' </summary>
    Private mOriginalMedicalProvider As String = String.Empty

#End Region

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

#Region "Public Properties"

    Public Property MedicalProvider() As WIC.Participant.MedicalProvider
        Get
            MedicalProvider = mMedicalProvider
        End Get
        Set(ByVal Value As WIC.Participant.MedicalProvider)
            mMedicalProvider = Value
        End Set
    End Property

    Public Property FormMode() As WIC.Windows.Common.FormModeTypeEnum
        Get
            FormMode = mFormMode
        End Get
        Set(ByVal Value As WIC.Windows.Common.FormModeTypeEnum)
            mFormMode = Value
        End Set
    End Property

    Public Property MedicalProviders() As WIC.Participant.MedicalProviders
        Get
            MedicalProviders = mMedicalProviders
        End Get
        Set(ByVal Value As WIC.Participant.MedicalProviders)
            mMedicalProviders = Value
        End Set
    End Property

#End Region

#Region "Private Methods"

    ''' <summary>
    ''' Only Edit mode copies provider data into the controls and records the original name. Any
    ''' other mode just defaults the Active box to checked.
    ''' </summary>
    Private Sub OnSetControlValues()

        If FormMode = FormModeTypeEnum.Edit Then

            txtName.Text = mMedicalProvider.MedicalProviderName
            mOriginalMedicalProvider = mMedicalProvider.MedicalProviderName

            'Sets the Active check box
            If mMedicalProvider.IsActive Then
                chkActive.Checked = True
            Else
                chkActive.Checked = False
            End If

        Else

            'only set it in add mode
            chkActive.Checked = True

        End If


    End Sub

    ''' <summary>
    ''' Stamps the provider with the current staff member's agency, which is the AgencyID that
    ''' Verify's duplicate check compares against. mMedicalProvider must already exist; in Add mode
    ''' it is created by Load.
    ''' </summary>
    Private Sub OnGetControlValues()

        Try
            mMedicalProvider.MedicalProviderName = txtName.Text
            mMedicalProvider.IsActive = chkActive.Checked     'Active indicator
            mMedicalProvider.AgencyID = ApplicationManager.CurrentStaffMember.Location.AgencyId
        Catch up As Exception
            HandleException(up, Me.Text)
        End Try

    End Sub

    ''' <summary>
    ''' Collects every broken rule first, then throws one FormVerificationException. btnOK_Click
    ''' catches it and passes it to HandleException before any save happens.
    ''' </summary>
    Private Sub Verify()

        'make sure edit control is back to default state
        mBrokenRules.Clear()
        ClearHalo()

        'Name is a required field
        If txtName.Text.Trim.Length = 0 Then
            mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, mResourceManager.GetString(10032).Replace("{Control Label}", Me.txtName.Tag), String.Empty, Me.txtName.Tag)
        End If
        'if a medical provider has been changed then code checks the entire list to insure the name does not already exists
        If (txtName.Text.Trim.Length > 0 AndAlso (mOriginalMedicalProvider = String.Empty Or Not mOriginalMedicalProvider.ToString = txtName.Text.Trim)) Then
            For i As Integer = 0 To mMedicalProviders.Count - 1
                ' Names are trimmed and lowercased on both sides, and only providers in the same
                ' agency count. For example, "Main Clinic" typed in Add mode matches an existing
                ' "main clinic " for that agency and is rejected.
                If (mMedicalProviders(i).AgencyID = mMedicalProvider.AgencyID AndAlso txtName.Text.Trim.ToLower = mMedicalProviders(i).MedicalProviderName.Trim.ToLower) Then
                    mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, "The " & txtName.Tag & " already exists.", String.Empty, txtName.Tag)
                    Exit For
                End If
            Next
        End If

        If mBrokenRules.Count > 0 Then
            Throw New DRALENIA.BPDS.FormVerificationException(mBrokenRules)
        End If

    End Sub

#End Region

#Region "Events"

    Private Sub frmMedicalProvider_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Me.Icon = mResourceManager.GetIcon(4192)
            Me.Cursor = Cursors.WaitCursor

            ' The help file path is the application base directory joined with the path returned
            ' for the System Administration executable.
            HelpProvider1.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory & GetHelpPath(MainExecutableEnum.WICSystemAdministration, MainExecutableModeEnum.NotAvailable)
            HelpProvider1.SetHelpNavigator(Me, HelpNavigator.TopicId)
            HelpProvider1.SetHelpKeyword(Me, "101100")

            If FormMode = FormModeTypeEnum.Add Then
                Me.Text = AddWindowTitle
            Else
                Me.Text = EditWindowTitle
            End If

            ' Add mode needs a fresh provider object for OnGetControlValues to fill. Edit mode
            ' depends on the caller having set MedicalProvider.
            Select Case mFormMode
                Case FormModeTypeEnum.Add                                           'Verify what type of form we are dealing with.
                    mMedicalProvider = New WIC.Participant.MedicalProvider
                    chkActive.Checked = True
                Case FormModeTypeEnum.Edit
                    OnSetControlValues()
            End Select

        Catch up As Exception
            HandleException(up, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click

        Me.DialogResult = DialogResult.Cancel

    End Sub

    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOK.Click

        Dim objTranslator As New Translator
        Dim strParticipant As String = String.Empty
        Dim strBodyXML As String

        Me.Cursor = Cursors.WaitCursor

        ' Receives the provider deserialized from the service reply, so the held provider is
        ' replaced only after a successful save.
        Dim aMedicalProvider As New WIC.Participant.MedicalProvider

        Try

            ' Controls are copied before Verify so the duplicate check sees the agency ID. Verify
            ' throws before anything is sent to the service.
            OnGetControlValues()

            'this will verify all the information entered
            Verify()


            ' Both branches do the same serialize, save, deserialize and replace sequence. A mode
            ' that is neither Add nor Edit saves nothing but still reaches DialogResult OK.
            If mFormMode = FormModeTypeEnum.Edit Then

                objTranslator.toXML(mMedicalProvider, strParticipant)

                strBodyXML = ServiceInstance.ParticipantServices.SaveMedicalProvider(strParticipant)


                objTranslator.fromXML(strBodyXML, aMedicalProvider)

                ' After OK, callers read MedicalProvider to get the version returned by the
                ' service rather than the one they passed in.
                mMedicalProvider = aMedicalProvider 'Update the medical provider


            ElseIf mFormMode = FormModeTypeEnum.Add Then

                objTranslator.toXML(mMedicalProvider, strParticipant)

                strBodyXML = ServiceInstance.ParticipantServices.SaveMedicalProvider(strParticipant)


                objTranslator.fromXML(strBodyXML, aMedicalProvider)

                mMedicalProvider = aMedicalProvider 'Update the medical provider


            End If

            Me.DialogResult = DialogResult.OK

        Catch up As Exception
            HandleException(up, Me.Text)
        Finally
            objTranslator = Nothing
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    Private Sub frmUserProfile_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        ' Pressing Enter anywhere on the form runs the same save path as clicking OK, including
        ' verification.
        If Asc(e.KeyChar) = EnterKey Then Call btnOK_Click(sender, e)
    End Sub

    Private Sub txtName_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtName.KeyPress
        Try
            ' Setting Handled to True discards any keystroke the utility does not accept, so those
            ' characters never reach the name box.
            e.Handled = Not WIC.Common.Utilities.IsAlphaNumericAndSpecialChar(AscW(e.KeyChar))
        Catch up As Exception
            CType(ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(up, ParentForm.Text)
        End Try
    End Sub

#End Region

#Region "Public Constants"
    Public Const AddWindowTitle As String = "Add Medical Provider"
    Public Const EditWindowTitle As String = "Edit Medical Provider"
#End Region

#Region " Private Constants "
    Private Const EnterKey As String = "13"
#End Region


End Class
