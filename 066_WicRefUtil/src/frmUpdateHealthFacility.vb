' Edits one health facility's name, address, city, state and ZIP code. Verify requires a name that
' is unique among the other listed facilities and allows the ZIP to be empty or five or nine
' digits long. btnOK_Click writes the boxes into the facility, saves it through the participant
' services and replaces HealthFacility with the facility read from the reply. Verification
' failures and service errors go to HandleException and leave the dialog open, with DialogResult
' unset.
Imports DRALENIA.BPDS.DataAccess
Imports WIC.Common
Imports WIC.Windows.Common

''' <summary>
''' Adds or edits one health facility. FormMode, HealthFacilities (the listed facilities, for the
''' duplicate check) and, for an edit, HealthFacility are set before it is shown; after OK
''' HealthFacility holds the facility as saved.
''' </summary>
Public Class frmUpdateHealthFacility
    Inherits DRALENIA.BPDS.Windows.Forms.Form

#Region "Declarations"

    Private mFormMode As FormModeTypeEnum
    Private mHealthFacility As WIC.Common.HealthFacility
    ''' <summary>
    ''' Used only for the duplicate-name check; when it is Nothing, that check is skipped.
    ''' </summary>
    Private mHealthFacilities As WIC.Common.HealthFacilities
    Private mResourceManager As New ResourceManager
    Private mBrokenRules As New DRALENIA.BPDS.Rules

    Private Const FormTitleAddMode As String = "Add Health Facility"
    Private Const FormTitleEditMode As String = "Edit Health Facility"

#End Region

#Region "Properties"

    Public Property FormMode() As FormModeTypeEnum
        Get
            Return mFormMode
        End Get
        Set(ByVal Value As FormModeTypeEnum)
            mFormMode = Value
        End Set
    End Property

    Public Property HealthFacility() As WIC.Common.HealthFacility
        Get
            Return mHealthFacility
        End Get
        Set(ByVal Value As WIC.Common.HealthFacility)
            mHealthFacility = Value
        End Set
    End Property

    Public Property HealthFacilities() As WIC.Common.HealthFacilities
        Get
            Return mHealthFacilities
        End Get
        Set(ByVal Value As WIC.Common.HealthFacilities)
            mHealthFacilities = Value
        End Set
    End Property

#End Region

#Region "Private Methods"

    ''' <summary>
    ''' The name is required and may not repeat another listed facility's (case is ignored).
    ''' </summary>
    Private Sub Verify()
        mBrokenRules.Clear()
        ClearHalo()

        If txtName.Text.Trim.Length = 0 Then
            mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Fatal, mResourceManager.GetString(10032D).Replace("{Control Label}", lblName.Text), "", CStr(txtName.Tag))
        ElseIf Not mHealthFacilities Is Nothing Then
            For Each facility As WIC.Common.HealthFacility In mHealthFacilities
                ' Prefixing "" turns a Nothing name into an empty string before Trim. IsNot skips
                ' the facility being edited by reference, so the caller must pass the object it
                ' holds in this list.
                If facility IsNot mHealthFacility AndAlso String.Compare(("" & facility.Name).Trim, txtName.Text.Trim, True) = 0 Then
                    mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Fatal, mResourceManager.GetString(10375D).Replace("{Control Label}", txtName.Text.Trim), "", CStr(txtName.Tag))
                    Exit For
                End If
            Next
        End If
        ' The ZIP is optional: an empty box passes, "12345" and "123456789" pass, and "1234"
        ' fails. No hyphen needs stripping, since the box does not accept one.
        Dim zip As String = txtZipCode.Text.Trim
        If zip.Length > 0 AndAlso Not (zip.Length = 5 OrElse zip.Length = 9) Then
            mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Fatal, mResourceManager.GetString(10041D).Replace("{Control Label}", lblZipCode.Text), "", CStr(txtZipCode.Tag))
        End If

        If mBrokenRules.Count > 0 Then
            Throw New DRALENIA.BPDS.FormVerificationException(mBrokenRules)
        End If
    End Sub

#End Region

#Region "Form Event Handlers"

    Private Sub frmUpdateHealthFacility_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        HelpProvider1.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory & "..\help\RefUtil.chm"
        Try
            Me.Icon = mResourceManager.GetIcon(4127D)
            ' A missing facility is handled as add mode, whatever FormMode says.
            If mFormMode = FormModeTypeEnum.Add OrElse mHealthFacility Is Nothing Then
                Me.Text = FormTitleAddMode
            Else
                Me.Text = FormTitleEditMode
                With mHealthFacility
                    txtName.Text = .Name
                    txtAddress.Text = .Address
                    txtCity.Text = .City
                    txtState.Text = .StateCode
                    txtZipCode.Text = .ZipCode
                End With
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim translator As New Translator
            Dim xml As String = String.Empty

            Verify()

            ' In edit mode the caller's object is updated in place before the save.
            Dim facility As WIC.Common.HealthFacility = mHealthFacility
            If facility Is Nothing Then
                facility = New WIC.Common.HealthFacility
            End If
            With facility
                .Name = txtName.Text.Trim
                .Address = txtAddress.Text.Trim
                .City = txtCity.Text.Trim
                ' The state is stored in upper case whatever was typed, so "ny" is saved as "NY".
                .StateCode = txtState.Text.Trim.ToUpper
                .ZipCode = txtZipCode.Text.Trim
            End With

            translator.toXML(facility, xml)
            xml = WIC.ServiceAgents.ServiceInstance.ParticipantServices.SaveHealthFacility(xml)

            ' A new object replaces the caller's, so after OK the caller must read HealthFacility
            ' back from the form to get the saved values.
            mHealthFacility = New WIC.Common.HealthFacility
            translator.fromXML(xml, mHealthFacility)

            Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
    End Sub

    Private Sub txtZipCode_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtZipCode.KeyPress
        ' Only digits and control keys are accepted, so the ZIP is stored without a hyphen.
        e.Handled = Not (Char.IsDigit(e.KeyChar) OrElse Char.IsControl(e.KeyChar))
    End Sub

#End Region

End Class
