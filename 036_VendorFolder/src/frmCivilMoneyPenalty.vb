' Records a civil money penalty follow-up for a vendor: the penalty date, amount assessed, days of
' disqualification and a staff member chosen from users who hold a permission. Load fills the
' staff list first. In view mode it then loads the saved penalty and disables every input;
' otherwise it sets today and zeros. OK runs Verify, which throws FormVerificationException
' listing every broken rule. It then builds the penalty from the controls and saves it with the
' occurrence's start date, the parent id and the parent flag. The follow-up activity returned
' replaces mOccurence before the dialog closes with OK.
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess
Imports WIC.Vendor

''' <summary>
''' Civil money penalty follow-up: the date of the penalty, the amount assessed, the days of
''' disqualification it stands for and the staff member. Add saves it under its parent occurrence;
''' view shows the saved penalty (its CMPID is the follow-up activity's id).
''' </summary>
Public Class frmCivilMoneyPenalty

#Region "Fields"
    Private Const Title As String = "Civil Money Penalty"
    Private mParentEvent As WIC.Vendor.Occurence
    Private mBrokenRules As New Rules
#End Region

#Region "Constructors"
    Public Sub New(ByVal vendorInfo As VendorInfo, ByVal icon As Icon, ByVal parentEvent As WIC.Vendor.Occurence)
        InitializeComponent()
        If icon IsNot Nothing Then
            ' The clone gives the form its own copy, apart from the caller's icon; passing Nothing
            ' keeps the default icon.
            Me.Icon = CType(icon.Clone(), Icon)
        End If
        Me.Text = Title
        mVendorInfo = vendorInfo
        mParentEvent = parentEvent
    End Sub
#End Region

#Region "Form Events"
    Private Sub frmCivilMoneyPenalty_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' Must run before the view branch sets SelectedValue, which only matches once the list
            ' is bound.
            PopulateStaffMember()
            If IsViewOnly Then
                Dim penalty As New CivilMoneyPenalty
                Dim translator As New Translator
                ' The CType lets fromXML fill the penalty as a BusinessObject.
                translator.fromXML(ServiceAgents.ServiceInstance.VendorServices().GetCivilMoneyPenaltyByID(mOccurence.OccurenceID), CType(penalty, BusinessObject))
                uccPenaltyDate.Value = penalty.PenaltyDate
                unePenaltyAssessed.Value = penalty.PenaltyAssessed
                uneDisqualificationDays.Value = penalty.DisqDays
                ' Matched against UserId, the value member bound in PopulateStaffMember.
                cboStaffMember.SelectedValue = penalty.StaffMember
                uccPenaltyDate.Enabled = False
                unePenaltyAssessed.Enabled = False
                uneDisqualificationDays.Enabled = False
                cboStaffMember.Enabled = False
                btnOK.Visible = False
                btnCancel.Text = "Close"
            Else
                uccPenaltyDate.Value = Date.Today
                ' A zero amount fails Verify, so the user must enter one; zero days pass.
                unePenaltyAssessed.Value = 0
                uneDisqualificationDays.Value = 0
                ' Starts with no staff member chosen, so Verify reports it until one is picked.
                cboStaffMember.SelectedIndex = -1
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Dim request As String = String.Empty
        Try
            ' Throws on any broken rule, so no penalty is built or saved.
            Verify()
            Dim penalty As New CivilMoneyPenalty
            With penalty
                ' The vendor comes from the occurrence handed in, not from mVendorInfo.
                .VendorID = mOccurence.VendorId
                .PenaltyDate = CDate(uccPenaltyDate.Value)
                .PenaltyAssessed = CDec(unePenaltyAssessed.Value)
                .DisqDays = CInt(uneDisqualificationDays.Value)
                .StaffMember = CStr(cboStaffMember.SelectedValue)
                ' On this save the creator and the modifier are both the current thread's user
                ' name.
                .CreateUserID = System.Threading.Thread.CurrentPrincipal.Identity.Name
                .ModifyUserID = System.Threading.Thread.CurrentPrincipal.Identity.Name
            End With
            Dim translator As New Translator
            translator.toXML(penalty, request)
            ' Sends the start date, parent id and parent-is-event flag along with the penalty XML.
            Dim response As String = ServiceAgents.ServiceInstance.VendorServices().SaveCivilMoneyPenalty(mOccurence.StartDate, mParentId, mParentIsAnEvent, request)
            Dim activity As New FollowupActivity
            translator = New Translator
            translator.fromXML(response, CType(activity, BusinessObject))
            ' The saved follow-up activity replaces the occurrence handed in.
            mOccurence = activity
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
            ' Close follows DialogResult and is reached only after the save succeeds.
            Me.Close()
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub
#End Region

#Region "Private Methods"
    ''' <summary>
    ''' The date is required and not later than today; the amount assessed and the staff member are
    ''' required.
    ''' </summary>
    Private Sub Verify()
        Dim resourceManager As New WIC.Common.ResourceManager
        mBrokenRules.Clear()
        ClearHalo()
        ' Both DBNull and Nothing count as a missing date.
        If uccPenaltyDate.Value Is DBNull.Value OrElse uccPenaltyDate.Value Is Nothing Then
            mBrokenRules.Add(Rule.LevelTypeEnum.Information, resourceManager.GetString(10032).Replace("{Control Label}", lblPenaltyDate.Text), "", CStr(uccPenaltyDate.Tag))
        ElseIf CDate(uccPenaltyDate.Value) > Date.Today Then
            mBrokenRules.Add(Rule.LevelTypeEnum.Information, resourceManager.GetString(10126).Replace("The date entered", "The " & lblPenaltyDate.Text), "", CStr(uccPenaltyDate.Tag))
        End If
        ' A zero amount counts as missing, so the 0 that Load puts in add mode is reported as
        ' required.
        If unePenaltyAssessed.Value Is DBNull.Value OrElse unePenaltyAssessed.Value Is Nothing OrElse CDec(unePenaltyAssessed.Value) = 0 Then
            mBrokenRules.Add(Rule.LevelTypeEnum.Information, resourceManager.GetString(10032).Replace("{Control Label}", lblPenaltyAssessed.Text), "", CStr(unePenaltyAssessed.Tag))
        End If
        ' Tests the combo's text rather than SelectedValue, and an empty text counts as no staff
        ' member.
        If cboStaffMember.Text = "" Then
            mBrokenRules.Add(Rule.LevelTypeEnum.Information, resourceManager.GetString(10032).Replace("{Control Label}", lblStaffMember.Text), "", CStr(cboStaffMember.Tag))
        End If
        ' All broken rules are thrown together so the user sees each one at once.
        If mBrokenRules.Count > 0 Then
            Throw New FormVerificationException(mBrokenRules)
        End If
    End Sub

    ''' <summary>Staff members with the vendor compliance permission, as the claim dialog lists them.</summary>
    Private Sub PopulateStaffMember()
        ' The combo is bound only when the list has users; with none it stays unbound.
        Dim userProfiles As WIC.Security.UserProfiles = ServiceAgents.Instance.SecurityServicesAgent().GetUsersWithPermission(622, 3, 0)
        If userProfiles.Count > 0 Then
            ' Sorted by the display name before binding.
            userProfiles.Sort("StaffMember", SortDirection.Ascending)
            ' Its own BindingContext gives the combo a separate current position, so its selection
            ' is not shared with other controls bound to the same list.
            cboStaffMember.BindingContext = New BindingContext
            cboStaffMember.DataSource = userProfiles
            cboStaffMember.DisplayMember = "StaffMember"
            cboStaffMember.ValueMember = "UserId"
            ' Set after binding to clear the first item that binding selects.
            cboStaffMember.SelectedIndex = -1
        End If
    End Sub
#End Region

End Class
