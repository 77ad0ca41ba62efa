' The form records a new vendor claim or shows an existing one read-only, depending on Mode. On
' load it fills the staff and reason lists, then Initialize either resets the editable fields or
' fetches the claim for mOccurence and shows it. On OK, ValidateForm throws a
' FormVerificationException when any rule breaks, so the save is skipped and the exception goes to
' HandleException. Otherwise a VendorClaim is built, sent as XML to SaveClaim with the
' occurrence's start date and description, and the reply is translated into a VendorEvent that
' replaces mOccurence before the dialog closes with OK.
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess
Imports System.Windows.Forms
Imports WIC.ServiceAgents
Imports WIC.Common.ResourceManager
Imports WIC.Windows.Common
Imports WIC.Common
Imports WIC.Windows.Participant
Imports WIC.Participant
Imports WIC.Vendor


Public Class frmClaim

#Region "Fields"
    ''' <summary>
    ''' Holds the claim being shown or built: set by Initialize, rebuilt by each OK click, and
    ''' cleared after a save attempt or on Cancel.
    ''' </summary>
    Private mVendorClaim As VendorClaim
    Private mVendorID As String
    Private mStampNumber As String
    Private mTradename As String
    ''' <summary>
    ''' Reassigned before each translation in btnOK_Click; Initialize uses its own local translator
    ''' of the same name instead.
    ''' </summary>
    Private mTranslator As New DRALENIA.BPDS.DataAccess.Translator
    Private BrokenRules As New Rules
    Private mParentEvent As WIC.Vendor.Occurence
    Private Const EnterKey As String = "13"

#End Region

#Region "Constructors"
    ''' <summary>
    ''' Create Claim
    ''' </summary>
    Public Sub New(ByVal VendorInfo As VendorInfo, ByVal Icon As Icon, ByVal parentEvent As WIC.Vendor.Occurence)
        'This call is required by the Windows Form Designer.
        InitializeComponent()
        If Icon IsNot Nothing Then
            'Clone the Icon so that when the new Form is opened, using ShowDialog, owner Icon is always enabled
            'If not, then when opening again, the Icon will be disabled
            Me.Icon = CType(Icon.Clone(), Icon)
        End If

        Me.Text = "Claim"
        mParentEvent = parentEvent

        'Add any initialization after the InitializeComponent() call.
        Me.mVendorID = VendorInfo.Vendor.VendorId
        Me.mStampNumber = VendorInfo.Vendor.StampNumber
        Me.mTradename = VendorInfo.Vendor.TradeName
    End Sub

    ''' <summary>
    ''' Unlike the other constructor, this one sets no vendor fields, and any setup error is
    ''' reported through HandleException instead of being thrown to the caller.
    ''' </summary>
    Public Sub New(ByVal Icon As Icon, ByVal parentEvent As WIC.Vendor.Occurence)
        Try
            'This call is required by the Windows Form Designer.
            InitializeComponent()
            If Icon IsNot Nothing Then
                Me.Icon = CType(Icon.Clone(), Icon)
            End If
            Me.Text = "Claim"
            mParentEvent = parentEvent
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub
#End Region

#Region "Private Events"
    Private Sub frmClaim_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Part of help integration.
        HelpProvider1.HelpNamespace = System.AppDomain.CurrentDomain.BaseDirectory & WIC.Common.HelpIntegration.GetHelpPath(WIC.Common.HelpIntegration.MainExecutableEnum.WIC, WIC.Common.HelpIntegration.MainExecutableModeEnum.WIC)
        'Part of help integration.
        HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.TopicId)
        'Part of help integration.
        HelpProvider1.SetHelpKeyword(Me, "30700")

        ' The lists must be bound before Initialize, because view mode selects the stored staff
        ' member and reason by SelectedValue, which only matches once a data source is in place.
        Try
            PopulateStaffMember()
            PopulateReason()
            Initialize()
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Try
            Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
            Me.Close()
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            mVendorClaim = Nothing
        End Try
    End Sub
    ''' <summary>
    ''' Save this Claim
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' If ValidateForm throws, the claim is never built or sent, and the Catch below shows the
        ' broken rules.
        Dim Response As New VendorEvent
        Dim Request As String = String.Empty
        Dim xmlT As New DRALENIA.BPDS.DataAccess.Translator
        Dim xml As String = String.Empty
        Try
            ' ValidateForm sets BrokenRules to Nothing after a clean pass, so it is recreated
            ' here; otherwise a retry after a failed service call would call Clear on Nothing.
            BrokenRules = New Rules
            ValidateForm()
            mVendorClaim = New VendorClaim
            ' VendorID
            mVendorClaim.VendorID = mOccurence.VendorId
            ' Date of Claim
            mVendorClaim.ClaimDate = CDate(uccClaimDate.Value)
            ' Claim Assessed
            mVendorClaim.ClaimAssessed = Decimal.Parse(CStr(umeClaimAssessed.Value))
            ' SelectedValue is the bound UserId, not the displayed name, and the reason is its
            ' ExternalID.
            mVendorClaim.StaffMember = CStr(cboStaffMember.SelectedValue)
            mVendorClaim.ClaimReason = CStr(cboReason.SelectedValue)
            ' The two-character text backslash-n replaces each line break, so "A" CRLF "B" is sent
            ' as A\nB; Initialize reverses this when displaying.
            mVendorClaim.Note = txtNotes.Text.Replace(Microsoft.VisualBasic.vbCrLf, "\n")
            mVendorClaim.CreateUserID = System.Threading.Thread.CurrentPrincipal.Identity.Name
            mVendorClaim.ModifyUserID = System.Threading.Thread.CurrentPrincipal.Identity.Name

            ' Persist BO Here
            mTranslator = New Translator
            mTranslator.toXML(mVendorClaim, Request)
            'CR 12933  – Saving vendor claim and occurrence cards  along with the codes id. 
            ' Call datatype proxy
            '- Incorporate the changes in service method for CR 12933
            xml = ServiceInstance.VendorServices().SaveClaim(mOccurence.StartDate, mOccurence.Description, Request)

            mTranslator = New Translator
            ' The reply XML from SaveClaim is translated into Response, which then becomes the
            ' form's occurrence.
            mTranslator.fromXML(xml, CType(Response, BusinessObject))

            mOccurence = Response




            Me.DialogResult = System.Windows.Forms.DialogResult.OK
            Me.Close()

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            ' Runs on success and failure alike, so a retry after an error starts from a freshly
            ' built claim.
            xmlT = Nothing
            Response = Nothing
            mVendorClaim = Nothing
        End Try


    End Sub

    ''' <summary>
    ''' Selecting all on entry lets typing replace the whole amount instead of inserting into it.
    ''' </summary>
    Private Sub umeClaimAssessed_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles umeClaimAssessed.Enter
        umeClaimAssessed.SelectAll()
    End Sub
    Private Sub txtNotes_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNotes.Enter
        txtNotes.SelectAll()
    End Sub
    Private Sub umeClaimAssessed_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles umeClaimAssessed.LostFocus
        ' The currency sign is stripped before the check, so "$12.50" is kept while "abc" becomes
        ' 0; ValidateForm then treats that zero as missing.
        If Not (IsNumeric(umeClaimAssessed.Text.Replace("$", "").Trim)) Then
            umeClaimAssessed.Value = 0.0
        End If
    End Sub

    Private Sub umeClaimAssessed_PreviewKeyDown(ByVal sender As Object, ByVal e As PreviewKeyDownEventArgs) Handles umeClaimAssessed.PreviewKeyDown
        ' Handles Tab while the amount field still has focus, applying the same reset to 0 as
        ' LostFocus.
        If e.KeyCode = Keys.Tab And Not (IsNumeric(umeClaimAssessed.Text.Replace("$", "").Trim)) Then
            umeClaimAssessed.Value = 0
        End If
    End Sub
#End Region

#Region "Private Subs"

    ''' <summary>
    ''' In add mode the combos are left with no selection, so their empty Text makes ValidateForm
    ''' report them until the user picks a value.
    ''' </summary>
    Private Sub Initialize()

        'New Claim
        If Mode = WIC.Windows.Common.FormModeTypeEnum.addType Then
            EnableFields(True)
            'Date of Claim
            uccClaimDate.Value = System.DateTime.Today
            'Claim Assessed
            umeClaimAssessed.Value = 0
            ' Staff Member
            cboStaffMember.SelectedIndex = -1
            ' Reason
            cboReason.SelectedIndex = -1
            txtNotes.Text = ""
            btnOK.Visible = True
            btnCancel.Visible = True
            mVendorClaim = New VendorClaim

        Else
            'Disable all fields and buttons, user can only view
            EnableFields(False)
            Dim xmlX As String
            Dim mTranslator As New DRALENIA.BPDS.DataAccess.Translator
            mVendorClaim = New VendorClaim
            ' View mode loads the claim by the occurrence's ID and shows it with every input
            ' disabled.
            xmlX = ServiceInstance.VendorServices().GetVendorClaimByID(mOccurence.OccurenceID)
            mTranslator.fromXML(xmlX, CType(mVendorClaim, BusinessObject))


            With mVendorClaim

                uccClaimDate.Value = .ClaimDate                   'Date Of Claim
                umeClaimAssessed.Value = .ClaimAssessed 'Claim Assessed
                cboStaffMember.SelectedValue = .StaffMember     'Staff Member
                cboReason.SelectedValue = .ClaimReason          'Reason
                txtNotes.Text = .Note.Replace("\n", Microsoft.VisualBasic.vbCrLf)  'Notes

            End With
            ' Only a Close button remains; it goes through btnCancel_Click, so the dialog returns
            ' Cancel.
            btnOK.Visible = False
            btnCancel.Visible = True
            btnCancel.Text = "Close"
        End If
    End Sub

    Private Sub ValidateForm()

        Dim mResourceManager As New WIC.Common.ResourceManager
        ' The Finally block restores the arrow cursor whether validation passes, fails or throws.
        Me.Cursor = Cursors.WaitCursor

        BrokenRules.Clear()
        ClearHalo()

        Try

            'Date of Claim
            If uccClaimDate.Value Is DBNull.Value Then
                BrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Information, mResourceManager.GetString(10032).Replace("{Control Label}", lblDate.Text), "", uccClaimDate.Tag)
            ElseIf uccClaimDate.Value > Date.Today Then
                BrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Information, mResourceManager.GetString(10126).Replace("The date entered", "The " & lblDate.Text), "", uccClaimDate.Tag)
            End If
            'Claim Assessed
            If umeClaimAssessed.Value Is DBNull.Value Then
                BrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Information, mResourceManager.GetString(10032).Replace("{Control Label}", lblClaimAssessed.Text), "", umeClaimAssessed.Tag)
            ElseIf IsNumeric(umeClaimAssessed.Value) And CSng(umeClaimAssessed.Value) = 0 Then
                BrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Information, mResourceManager.GetString(10032).Replace("{Control Label}", lblClaimAssessed.Text), "", umeClaimAssessed.Tag)
            End If
            'Staff Member
            If cboStaffMember.Text = "" Then
                BrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Information, WIC.Common.ResourceManager.EditStrings(WIC.Common.ResourceManager.EditErrorMessagesTypeEnum.DedupControl).Replace("{Control Label}", lblStaffMember.Text), "", cboStaffMember.Tag)
            End If

            'Reason
            If cboReason.Text = "" Then
                BrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Information, WIC.Common.ResourceManager.EditStrings(WIC.Common.ResourceManager.EditErrorMessagesTypeEnum.DedupControl).Replace("{Control Label}", lblReason.Text), "", cboReason.Tag)
            End If

            'Notes
            If txtNotes.Text.Trim = "" Then
                BrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Information, mResourceManager.GetString(10032).Replace("{Control Label}", lblNotes.Text), "", txtNotes.Tag)
            End If

        Catch ex As Exception
            ' An unexpected error during checking becomes one more rule, so it is reported through
            ' the same exception.
            BrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Information, ex.Message, "", "")
        Finally
            'Show any Rule Violations
            Me.Cursor = Cursors.Arrow
            mResourceManager = Nothing
            ' Any rule at all blocks the save, even though every rule here is added at Information
            ' level.
            If BrokenRules.Count > 0 Then
                Me.Focus()
                Throw New DRALENIA.BPDS.FormVerificationException(BrokenRules)
            End If
            BrokenRules = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Notes use ReadOnly instead of Enabled, so in view mode their text can still be selected and
    ''' scrolled.
    ''' </summary>
    Private Sub EnableFields(ByVal Enable As Boolean)
        Try
            uccClaimDate.Enabled = Enable
            umeClaimAssessed.Enabled = Enable
            cboStaffMember.Enabled = Enable
            cboReason.Enabled = Enable
            txtNotes.ReadOnly = Not (Enable)

        Catch ex As Exception
            Throw ex
        End Try

    End Sub

    Private Sub PopulateStaffMember()
        Dim UserProfiles As New WIC.Security.UserProfiles
        Dim xmlT As New Translator

        Try
            ' Sorting by StaffMember orders the list alphabetically by displayed name; if no users
            ' come back the combo stays unbound and validation reports the staff member as
            ' missing.
            UserProfiles = Instance.SecurityServicesAgent().GetUsersWithPermission(622, 3, 0)
            If UserProfiles.Count > 0 Then
                With UserProfiles
                    'Alphabetize
                    .Sort("StaffMember", SortDirection.Ascending)
                    With cboStaffMember
                        ' A separate BindingContext gives this combo its own position in the list,
                        ' so its selection is not shared with other controls bound to the same
                        ' data.
                        .BindingContext = New BindingContext
                        .DataSource = UserProfiles
                        .DisplayMember = "StaffMember"
                        .ValueMember = "UserId"
                    End With
                End With
                cboStaffMember.SelectedIndex = -1
            End If
        Catch ex As Exception
            ' Errors are handled here instead of being rethrown, so Load still goes on to fill the
            ' reasons and run Initialize.
            HandleException(ex, Me.Text)
        Finally
            UserProfiles = Nothing
        End Try
    End Sub

    Private Sub PopulateReason()

        Dim dictionaryListItems As LocalCache.DictionaryListItems

        Try

            ' Reasons come from the cached clmRsn dictionary category; the stored value is each
            ' item's ExternalID, while users see its Description.
            dictionaryListItems = WIC.LocalCache.Dictionary.GetList(WIC.LocalCache.Dictionary.DictionaryCategoryEnum.clmRsn, False, False)
            With Me.cboReason
                .DataSource = dictionaryListItems
                .ValueMember = "ExternalID"
                .DisplayMember = "Description"
            End With
            cboReason.SelectedIndex = -1

        Catch ex As Exception
            HandleException(ex, Me.Text)

        Finally
            dictionaryListItems = Nothing
        End Try
    End Sub
#End Region


End Class
