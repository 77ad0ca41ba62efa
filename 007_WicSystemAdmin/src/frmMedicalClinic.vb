Imports System
Imports System.Text
Imports vbRules = DRALENIA.BPDS.Rule
Imports WIC.Shared
Imports WIC.Shared.Services
Imports WIC.Common
Imports WIC.Security.Interface
Imports WIC.Security
Imports WIC.Utilities
Imports WIC.Windows.Common
Imports WIC.Common.Util
Imports WIC.Participant
Imports WIC.ServiceAgents

Public Class frmMedicalClinic
    Inherits DRALENIA.BPDS.Windows.Forms.Form

    Private mMedicalClinic As WIC.Participant.MedicalClinic
    Private mFormMode As FormModeTypeEnum
    Private mAgencies As New WIC.Utilities.Agencies()
    Private mBrokenRules As New DRALENIA.BPDS.Rules
    Private mResourceManager As New WIC.Common.ResourceManager
    Private mMedicalClinics As New WIC.Participant.MedicalClinics
    Private mOriginalMedicalClinic As String = String.Empty

#Region "Class Specific Constants"
    '----------------------------------------------------------------------------------
    ' Name:         AddWindowTitle()
    ' Purpose:      Display Title for Add mode
    '----------------------------------------------------------------------------------
    '----------------------------------------------------------------------------------
    ' Name:         EditWindowTitle()
    ' Purpose:      Display Title for Edit mode
    '----------------------------------------------------------------------------------
    Public Const AddWindowTitle As String = "Add Medical Clinic"
    Public Const EditWindowTitle As String = "Edit Medical Clinic"

    '----------------------------------------------------------------------------------
    ' Name:         EnterKey()
    ' Purpose:      Key Number for 'Enter'
    '----------------------------------------------------------------------------------
    Private Const EnterKey As String = "13" '"Enter"

#End Region

#Region "Designer Generated Constructor/Desctructor"


#End Region

#Region "Wic Generated Callable Properties"

    ''' <summary>
    ''' In Edit mode the caller must set this before showing the form. In Add mode the Load event
    ''' replaces it with a new instance.
    ''' </summary>
    Public Property MedicalClinic() As WIC.Participant.MedicalClinic
        Set(ByVal Value As WIC.Participant.MedicalClinic)
            mMedicalClinic = Value
        End Set
        Get
            MedicalClinic = mMedicalClinic
        End Get
    End Property

    Public Property FormMode() As FormModeTypeEnum
        Set(ByVal Value As FormModeTypeEnum)
            mFormMode = Value
        End Set
        Get
            FormMode = mFormMode
        End Get
    End Property

    ''' <summary>
    ''' Only clinics in this collection are checked for duplicate names. It starts out empty.
    ''' </summary>
    Public Property MedicalClinics() As WIC.Participant.MedicalClinics
        Set(ByVal Value As WIC.Participant.MedicalClinics)
            mMedicalClinics = Value
        End Set
        Get
            MedicalClinics = mMedicalClinics
        End Get
    End Property

#End Region

#Region "Windows Form Designer generated code"

#End Region

#Region " Methods "
    '-----------------------------------------------------------------------------
    ' Sets values to the controls after form validation done in OnLoad method
    '-----------------------------------------------------------------------------
    Private Sub OnSetControlValues()
        If FormMode = FormModeTypeEnum.Edit Then  ' Edit
            txtName.Text = mMedicalClinic.MedicalClinicName
            ' Records the loaded name so Verify can tell whether the user changed it.
            mOriginalMedicalClinic = mMedicalClinic.MedicalClinicName
            If mMedicalClinic.IsActive Then
                chkActive.Checked = True
            Else
                chkActive.Checked = False
            End If
        Else
            chkActive.Checked = True
        End If
    End Sub

    '-----------------------------------------------------------------------------
    '   OnGetControlValues
    '-----------------------------------------------------------------------------
    Private Sub OnGetControlValues()
        Try
            With mMedicalClinic
                .MedicalClinicName = txtName.Text
                .IsActive = chkActive.Checked
                ' The agency always comes from the current staff member, even in Edit mode,
                ' replacing whatever AgencyID the clinic was loaded with.
                .AgencyID = WIC.Shared.Security.ApplicationManager.CurrentStaffMember.Location.AgencyId
            End With

        Catch ex As Exception
            ' Errors are rethrown, so btnOK_Click reports them and stops before Verify.
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Runs after OnGetControlValues, because the duplicate check reads mMedicalClinic.AgencyID,
    ''' which that method fills from the current staff member. It collects every broken rule before
    ''' throwing, so all problems are reported together.
    ''' </summary>
    Private Sub Verify()
        mBrokenRules.Clear()
        ClearHalo()
        If txtName.Text.Trim.Length = 0 Then
            mBrokenRules.Add(vbRules.LevelTypeEnum.Err, _
                mResourceManager.GetString(10032).Replace("{Control Label}", CType(txtName.Tag, String)), _
                String.Empty, _
                CType(txtName.Tag, String))
        End If

        ' Add mode leaves mOriginalMedicalClinic empty, so the name is always checked. In Edit
        ' mode an unchanged name skips the check, so the clinic being edited is not reported as
        ' its own duplicate.
        If txtName.Text.Trim.Length > 0 AndAlso (mOriginalMedicalClinic = String.Empty Or (mOriginalMedicalClinic.ToString <> txtName.Text.Trim)) Then
            'check for duplicate names within an agency
            For x As Integer = 0 To mMedicalClinics.Count - 1
                ' Names are compared trimmed and ignoring case, and only within the same agency.
                ' With an empty MedicalClinics list no duplicate is ever found.
                If mMedicalClinics.Item(x).AgencyID = mMedicalClinic.AgencyID AndAlso txtName.Text.Trim.ToLower = mMedicalClinics.Item(x).MedicalClinicName.Trim.ToLower Then
                    mBrokenRules.Add(vbRules.LevelTypeEnum.Err, "The " & txtName.Tag & " already exists.", String.Empty, CType(txtName.Tag, String))
                    Exit For
                End If
            Next
        End If

        If mBrokenRules.Count > 0 Then
            ' The exception is caught in btnOK_Click before DialogResult is set, so the dialog
            ' stays open for correction.
            Throw New DRALENIA.BPDS.FormVerificationException(mBrokenRules)
        End If
    End Sub
#End Region

#Region "Form Events"
    '------------------------------------------------------------------------------
    '   frmMedicalClinic_Load Form Event
    '------------------------------------------------------------------------------
    Private Sub frmMedicalClinic_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Me.Icon = mResourceManager.GetIcon(4191)
            Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
            ' These settings replace the help keyword and navigator set in InitializeComponent.
            HelpProvider1.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory & WIC.Common.HelpIntegration.GetHelpPath(WIC.Common.HelpIntegration.MainExecutableEnum.WICSystemAdmin, WIC.Common.HelpIntegration.MainExecutableModeEnum.Admin)
            HelpProvider1.SetHelpNavigator(Me, HelpNavigator.TopicId)
            HelpProvider1.SetHelpKeyword(Me, "101000")
            If FormMode = FormModeTypeEnum.Add Then
                Me.Text = AddWindowTitle
            Else
                Me.Text = EditWindowTitle
            End If

            ' Add mode discards any clinic the caller assigned and starts from a new instance.
            Select Case mFormMode
                Case FormModeTypeEnum.Add
                    '50 Create a new instance of the MedicalClinic class 
                    mMedicalClinic = New WIC.Participant.MedicalClinic()
                    chkActive.Checked = True
                Case FormModeTypeEnum.Edit
                    '50.1 Set the form values from the instance of the property MedicalClinic
                    OnSetControlValues()
            End Select
        Catch ex As Exception
            Me.HandleException(ex, Me.Text)
        Finally
            ' Restores the cursor even when loading fails.
            Me.Cursor = System.Windows.Forms.Cursors.Default
        End Try
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
    End Sub

    '------------------------------------------------------------------------------
    '   btnOK_Click()
    '------------------------------------------------------------------------------
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click

        Dim trnslt As New DRALENIA.BPDS.DataAccess.Translator
        Dim strBuf As String = String.Empty
        Dim ServiceData As String
        Me.Cursor = Cursors.WaitCursor
        Dim MedicalClinicTemp As New WIC.Participant.MedicalClinic

        Try
            '5 Perform any object population and validations required prior to updating the database
            OnGetControlValues()

            '6 Verify the data in the controls
            Verify()
            If mFormMode = FormModeTypeEnum.Edit Then
                '7 Perform the update process steps i.e. Populate the business object and save the object to the database
                '7.1  Convert the object instance to an XML string
                trnslt.toXML(mMedicalClinic, strBuf)
                '7.2  Pass the XML string to the SaveMedicalClinic method of the participant service 
                ServiceData = ServiceInstance.ParticipantServices.SaveMedicalClinic(strBuf)

                '7.3 Convert the returned business object from XML back to an instance of the object
                trnslt.fromXML(ServiceData, MedicalClinicTemp)
                ' The caller reads the MedicalClinic property afterwards, so it receives the
                ' object returned by the service rather than the one that was sent.
                mMedicalClinic = MedicalClinicTemp

            ElseIf mFormMode = FormModeTypeEnum.Add Then
                '7 Perform the add process steps i.e. Populate the business object and save the object to the database
                '7.1  Convert the object instance to an XML string
                trnslt.toXML(mMedicalClinic, strBuf)
                '7.2  Pass the XML string to the SaveMedicalClinic method of the participant service 
                ServiceData = ServiceInstance.ParticipantServices.SaveMedicalClinic(strBuf)
                '7.3 Convert the returned business object from XML back to an instance of the object
                trnslt.fromXML(ServiceData, MedicalClinicTemp)
                mMedicalClinic = MedicalClinicTemp
            End If
            ' Only reached when verification and the save both succeed. Setting DialogResult
            ' closes the modal dialog with OK.
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Catch ex As Exception
            Me.HandleException(ex, Me.Text)
        Finally
            trnslt = Nothing
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    '-----------------------------------------------------------------------------
    ' Based on Key Press, activates button events
    '-----------------------------------------------------------------------------
    Private Sub frmUserProfile_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress

        ' EnterKey is the string "13". Select Case converts it to compare with the character code,
        ' which is 13 for Enter. KeyPreview is True, so the form sees Enter before the focused
        ' control does.
        Select Case Asc(e.KeyChar)
            'Based on Enter key click the OK button
            Case EnterKey
                btnOK_Click(sender, e)
        End Select
    End Sub

#End Region

    Private Sub txtName_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtName.KeyPress
        Try
            ' Setting Handled to True discards the keystroke, so only characters accepted by
            ' IsAlphaNumericAndSpecialChar reach the box.
            e.Handled = Not WIC.Common.Utilities.IsAlphaNumericAndSpecialChar(AscW(e.KeyChar))
        Catch ex As Exception
            CType(Me.ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, Me.ParentForm.Text)
        End Try
    End Sub
End Class
