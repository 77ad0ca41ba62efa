' Load either prepares a new organization (Add) or fills the controls from the given one and
' records its name (any other mode). OK runs Verify, copies the trimmed control values into
' mOrganization, saves it as XML through SaveOrganization and replaces mOrganization with the
' organization translated from the reply. UpdateList then puts that result into Organizations.
' DialogResult is set to OK only when all of these succeed. Any exception goes to HandleException.
Imports vbRules = DRALENIA.BPDS.Rule
Imports WIC.Common
Imports WIC.Participant
Imports WIC.ServiceAgents
Imports WIC.Windows.Common

''' <summary>
''' Adds or edits one partner organization and saves it through the participant service. After
''' OK, Organization is the organization the service returned; Organizations, when given, holds it
''' in place of the one edited (or at its end when added).
''' </summary>
Public Class frmOrganization
    Inherits DRALENIA.BPDS.Windows.Forms.Form

    Private mOrganization As WIC.Participant.Organization
    Private mOrganizations As WIC.Participant.Organizations
    Private mFormMode As FormModeTypeEnum
    Private mBrokenRules As New DRALENIA.BPDS.Rules
    Private mResourceManager As New WIC.Common.ResourceManager
    ''' <summary>
    ''' Stays empty in Add mode, because OnSetControlValues is not called there, so any name typed
    ''' is checked for duplicates.
    ''' </summary>
    Private mOriginalName As String = String.Empty

    Public Const AddWindowTitle As String = "Add Organization"
    Public Const EditWindowTitle As String = "Edit Organization"

#Region "Wic Generated Callable Properties"

    ''' <summary>
    ''' In Edit mode the caller sets the organization to edit. In Add mode a new one is made when
    ''' none is given.
    ''' </summary>
    Public Property Organization() As WIC.Participant.Organization
        Set(ByVal Value As WIC.Participant.Organization)
            mOrganization = Value
        End Set
        Get
            Organization = mOrganization
        End Get
    End Property

    ''' <summary>
    ''' The list names are checked against for duplicates, updated with the saved organization.
    ''' </summary>
    Public Property Organizations() As WIC.Participant.Organizations
        Set(ByVal Value As WIC.Participant.Organizations)
            mOrganizations = Value
        End Set
        Get
            Organizations = mOrganizations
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

#End Region

#Region " Methods "
    Private Sub OnSetControlValues()
        With mOrganization
            txtName.Text = .OrganizationName
            ' The loaded name is kept so Verify can tell whether the user changed it.
            mOriginalName = .OrganizationName
            txtContactName.Text = .ContactName
            txtAddress1.Text = .Address1
            txtAddress2.Text = .Address2
            txtCity.Text = .City
            txtState.Text = .StateCode
            txtZipCode.Text = .ZipCode
            txtTelephone.Text = .Telephone1
            txtEmailAddress.Text = .EmailAddress
            chkActive.Checked = .IsActive
            chkOutreachAgency.Checked = .IsOutreachAgency
        End With
    End Sub

    Private Sub OnGetControlValues()
        With mOrganization
            .OrganizationName = txtName.Text.Trim
            .ContactName = txtContactName.Text.Trim
            .Address1 = txtAddress1.Text.Trim
            .Address2 = txtAddress2.Text.Trim
            .City = txtCity.Text.Trim
            .StateCode = txtState.Text.Trim
            .ZipCode = txtZipCode.Text.Trim
            .Telephone1 = txtTelephone.Text.Trim
            .EmailAddress = txtEmailAddress.Text.Trim
            .IsActive = chkActive.Checked
            .IsOutreachAgency = chkOutreachAgency.Checked
        End With
    End Sub

    Private Sub Verify()
        mBrokenRules.Clear()
        ClearHalo()
        ' The name is required. The message comes from resource string 10032, with "{Control
        ' Label}" replaced by the name box's Tag.
        If txtName.Text.Trim.Length = 0 Then
            mBrokenRules.Add(vbRules.LevelTypeEnum.Err, _
                mResourceManager.GetString(10032).Replace("{Control Label}", CType(txtName.Tag, String)), _
                String.Empty, _
                CType(txtName.Tag, String))
        ElseIf mOrganizations IsNot Nothing AndAlso mOriginalName.Trim.ToLower <> txtName.Text.Trim.ToLower Then
            For x As Integer = 0 To mOrganizations.Count - 1
                If txtName.Text.Trim.ToLower = mOrganizations.Item(x).OrganizationName.Trim.ToLower Then
                    mBrokenRules.Add(vbRules.LevelTypeEnum.Err, "The " & txtName.Tag & " already exists.", String.Empty, CType(txtName.Tag, String))
                    ' One duplicate is enough to stop the search, so at most one such error is
                    ' added.
                    Exit For
                End If
            Next
        End If

        If mBrokenRules.Count > 0 Then
            Throw New DRALENIA.BPDS.FormVerificationException(mBrokenRules)
        End If
    End Sub

    ''' <summary>
    ''' Puts the saved organization in the list: in place of the one with its id, else at the end.
    ''' </summary>
    Private Sub UpdateList()
        ' With no list given, the saved organization is only available through the Organization
        ' property.
        If mOrganizations Is Nothing Then Exit Sub
        For x As Integer = 0 To mOrganizations.Count - 1
            ' Entries match on OrganizationId of the saved organization. When none matches, the
            ' loop ends and the organization is appended.
            If mOrganizations.Item(x).OrganizationId = mOrganization.OrganizationId Then
                ' The list entry is replaced by the saved object rather than updated field by
                ' field.
                mOrganizations.Item(x) = mOrganization
                Exit Sub
            End If
        Next
        mOrganizations.Add(mOrganization)
    End Sub
#End Region

#Region "Form Events"
    Private Sub frmOrganization_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Me.Icon = mResourceManager.GetIcon(4191)
            Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
            ' Every mode other than Add is treated as an edit. That needs Organization set
            ' beforehand, or the With block in OnSetControlValues throws on Nothing and the error
            ' goes to HandleException.
            If mFormMode = FormModeTypeEnum.Add Then
                Me.Text = AddWindowTitle
                If mOrganization Is Nothing Then
                    mOrganization = New WIC.Participant.Organization()
                End If
                ' A new organization starts out active. In Add mode a supplied organization's
                ' values are not shown, and OnGetControlValues later overwrites its fields.
                chkActive.Checked = True
            Else
                Me.Text = EditWindowTitle
                OnSetControlValues()
            End If
        Catch ex As Exception
            Me.HandleException(ex, Me.Text)
        Finally
            Me.Cursor = System.Windows.Forms.Cursors.Default
        End Try
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Dim translator As New DRALENIA.BPDS.DataAccess.Translator
        Dim strBuf As String = String.Empty
        ' The reply is translated into a separate object, and mOrganization is replaced only once
        ' the save and translation have finished.
        Dim savedOrganization As New WIC.Participant.Organization
        Me.Cursor = Cursors.WaitCursor

        Try
            Verify()
            OnGetControlValues()

            ' Verify runs before the control values are copied, so a failed check leaves
            ' mOrganization unchanged.
            translator.toXML(mOrganization, strBuf)
            translator.fromXML(WIC.ServiceAgents.ServiceInstance.ParticipantServices.SaveOrganization(strBuf), savedOrganization)
            mOrganization = savedOrganization
            ' The list is updated with the organization the service returned, not with the edited
            ' copy.
            UpdateList()

            Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Catch ex As Exception
            Me.HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub
#End Region

End Class
