' Shows one vendor sanction for viewing or records a new one, as either a vendor event or a
' followup. On load, the form checks edit permission and fills the sanction type, staff and
' Federal/State lists. It then disables input in view-only mode and, in that mode, fetches the
' existing sanction by occurrence id. OK (or Enter) runs Verify, which throws a
' FormVerificationException if any rule is broken; otherwise the control values go into a
' Sanction, serialized to XML and sent to the vendor service. The service's reply replaces
' mOccurence.
Imports WIC.Vendor
Imports WIC.ServiceAgents
Imports DRALENIA.BPDS

Public Class frmSanction
    Inherits frmDialogBase

    Private mTranslator As New DRALENIA.BPDS.DataAccess.Translator
    ''' <summary>
    ''' Cleared at the start of every Verify and refilled; if it holds any rule when Verify ends,
    ''' the save is stopped.
    ''' </summary>
    Private mBrokenRules As New DRALENIA.BPDS.Rules
    ' Contants for Window Title and text on buttons
    Const WindowTitle As String = "Sanction"
    Const CancelText As String = "Close"
    Const PadLength As Integer = 9
    ''' <summary>
    ''' Compared with the character code of the pressed key, so 13 (carriage return) triggers the OK
    ''' logic.
    ''' </summary>
    Const EnterKey As String = "13"

    Private Sub Initialize()

        ' Check security, if user can't edit, then don't show the ok button
        If Not WIC.Shared.Security.ApplicationManager.CurrentStaffMember.HasPermission(WIC.Security.AccessLevelTypeEnum.AccessType_Edit, WIC.Security.FeatureTypeEnum.VendorEventsSanctions) Then
            ' Without edit permission the dialog becomes read-only, and the mode is set here
            ' before the later view-only checks run.
            btnCancel.Text = CancelText
            btnOK.Visible = False
            mFormMode = WIC.Windows.Common.FormModeTypeEnum.ViewOnly
        End If

        ' The lists are bound before any existing sanction is loaded, because LoadExistingSanction
        ' selects entries by value and needs the lists already bound.
        LoadSanctionTypes()
        LoadStaffMembers()
        LoadSanctionCategories()
        EnableDisableControls()

        ' populate the new controls with values for the existing sanction 
        If IsViewOnly Then LoadExistingSanction()
    End Sub
    Private Sub LoadSanctionCategories()
        Dim categoryTable As New DataTable
        categoryTable.Columns.Add("CategoryDisplayName")
        categoryTable.Columns.Add("CategoryItemData")
        ' Federal is stored as "Y" and State as "N"; the selected value is written to
        ' Sanction.Federal when saving.
        categoryTable.Rows.Add("Federal", "Y")
        categoryTable.Rows.Add("State", "N")

        cboSanctionCategory.DataSource = categoryTable
        cboSanctionCategory.DisplayMember = "CategoryDisplayName"
        cboSanctionCategory.ValueMember = "CategoryItemData"
        ' Starts with no selection; Verify treats index -1 as a missing required value.
        cboSanctionCategory.SelectedIndex = -1
    End Sub
    Private Sub LoadSanctionTypes()
        Dim s As New WIC.LocalCache.DictionaryListItems
        s = WIC.LocalCache.Dictionary.GetList(WIC.LocalCache.Dictionary.DictionaryCategoryEnum.SanctionType, False, False)

        ' Sort sanction types by description
        s.Sort("Description", DRALENIA.BPDS.DataAccess.SortDirection.Ascending)

        With cboSanctionType
            ' A fresh BindingContext gives this combo its own currency manager, so its selection
            ' is not tied to another control bound to the same list.
            .BindingContext = New BindingContext
            .DataSource = s
            .DisplayMember = "Description"
            ' ExternalID is the value saved in Sanction.Type and matched again when an existing
            ' sanction is shown.
            .ValueMember = "ExternalID"
            .SelectedIndex = -1
        End With

    End Sub
    Private Sub LoadStaffMembers()
        ' uses existing partial function to load users
        LoadUserProfiles(cboStaffMember)
    End Sub
    Friend Function MapURL(ByVal Url As String) As String
        ' Joins the Wic.ServicesURL setting with only the last segment of the given path;
        ' "dir/Vendor.asmx" becomes the setting combined with "Vendor.asmx".
        Return IO.Path.Combine(System.Configuration.ConfigurationManager.AppSettings("Wic.ServicesURL"), _
            IO.Path.GetFileName(Url))
    End Function
    Private Sub EnableDisableControls()
        'if view then disable controls and dont show ok button
        If IsViewOnly Then
            cboSanctionCategory.Enabled = False
            uccDateSanctionOccurred.Enabled = False
            cboSanctionType.Enabled = False
            cboStaffMember.Enabled = False
            umeAmountAssessed.Enabled = False
            mtbSanctionPoints.Enabled = False
            mtbSanctionDays.Enabled = False
            ' The OK button is hidden so a read-only sanction cannot be saved; Cancel is
            ' relabelled Close.
            btnOK.Visible = False

            btnCancel.Text = CancelText
        End If
    End Sub
    Private Sub LoadExistingSanction()
        Dim sanctionText As String
        Dim s As New Sanction
        Dim translator As New DRALENIA.BPDS.DataAccess.Translator

        'Load existing sanction
        Try

            ' The sanction XML is looked up by the current occurrence id and deserialized into a
            ' Sanction; on any failure the error is shown and the controls keep whatever was
            ' filled so far.
            sanctionText = ServiceInstance.VendorServices().GetSanction(mOccurence.OccurenceID)
            translator.fromXML(sanctionText, s)

            uccDateSanctionOccurred.Text = s.OccurredDate
            cboSanctionType.SelectedValue = s.Type
            umeAmountAssessed.Text = s.AmountAssessed
            cboStaffMember.SelectedValue = s.UserId

            ' Map Federal and State to Y and N
            If s.Federal = "" Then
                ' A blank Federal flag is shown as State.
                cboSanctionCategory.SelectedValue = "N"
            Else
                cboSanctionCategory.SelectedValue = s.Federal
            End If

            ' Points and Days appear only when numeric, otherwise the box is blank; setting the
            ' points text raises TextChanged, which decides whether Days is enabled.
            mtbSanctionPoints.Text = CStr(IIf(IsNumeric(s.Points), s.Points.ToString, ""))
            mtbSanctionDays.Text = CStr(IIf(IsNumeric(s.Days), s.Days.ToString, ""))

        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub
    Private Sub Verify()
        Dim resourceManager As New WIC.Common.ResourceManager
        Me.Cursor = Cursors.WaitCursor
        mBrokenRules.Clear()
        ' The previous error markers are cleared so only the problems found on this pass are
        ' flagged.
        ClearHalo()

        Try
            ' Verify Required 
            If Me.cboSanctionCategory.SelectedIndex = -1 Then
                mBrokenRules.Add(Rule.LevelTypeEnum.Broken, resourceManager.GetString(10032).Replace("{Control Label}", lblSanctionCategory.Text), "", CStr(cboSanctionCategory.Tag))
            End If
            If Me.uccDateSanctionOccurred.Text = String.Empty Then
                mBrokenRules.Add(Rule.LevelTypeEnum.Broken, resourceManager.GetString(10032).Replace("{Control Label}", lblDateSanctionOccurred.Text), "", CStr(uccDateSanctionOccurred.Tag))
            End If
            If Me.cboSanctionType.SelectedIndex = -1 Then
                mBrokenRules.Add(Rule.LevelTypeEnum.Broken, resourceManager.GetString(10041).Replace("{Control Label}", lblSanctionType.Text), "", CStr(cboSanctionType.Tag))
            End If
            If Me.cboStaffMember.SelectedIndex = -1 Then
                mBrokenRules.Add(Rule.LevelTypeEnum.Broken, resourceManager.GetString(10041).Replace("{Control Label}", lblStaffInitiatingSanction.Text), "", CStr(cboStaffMember.Tag))
            End If

            ' A sanction date later than the current moment is rejected.
            If CDate(uccDateSanctionOccurred.Text) > Date.Now Then
                mBrokenRules.Add(Rule.LevelTypeEnum.Broken, resourceManager.GetString(10126), "", CStr(uccDateSanctionOccurred.Tag))
            End If

            ' Enhancement: 22932 Sanction Days should be required if sanction point has points
            If Me.mtbSanctionDays.Enabled Then
                ' Days is checked only while enabled, i.e. when points were entered; Int
                ' truncates, so "0" or "0.5" gives 0 and fails the minimum of 1.
                If mtbSanctionDays.Text.Trim = "" OrElse Int(mtbSanctionDays.Text.Trim) < 1 Then
                    mBrokenRules.Add(Rule.LevelTypeEnum.Broken, resourceManager.GetString(10024).Replace("{Control Label}", "Sanction Days"), "", CStr(mtbSanctionDays.Tag))
                End If
            End If

        Catch ex As Exception
            Throw ex
        Finally
            If mBrokenRules.Count > 0 Then
                ' Raised in Finally so every broken rule is reported together; when it is thrown
                ' the cursor reset below is skipped, and btnOK_Click's Finally restores the cursor
                ' instead.
                Throw New DRALENIA.BPDS.FormVerificationException(mBrokenRules)
            End If
            Me.Cursor = Cursors.Default
        End Try
    End Sub
    Private Sub LoadUserProfiles(ByVal cboBox As ComboBox)
        Dim u As New WIC.Security.UserProfiles
        Dim translator As New DRALENIA.BPDS.DataAccess.Translator
        Dim xmlStaffMembers As String

        Try
            'get list of all internal staff
            xmlStaffMembers = ServiceInstance.SecurityServices().GetUserProfiles()
            translator.fromXML(xmlStaffMembers, u)

            ' If the service returns no profiles, the combo is left unbound and empty.
            If u.Count > 0 Then
                'sort by LastFirstMiddle
                u.Sort("StaffMember", DRALENIA.BPDS.DataAccess.SortDirection.Ascending)
                'set lookups and databindings
                With cboBox
                    .BindingContext = New BindingContext
                    .DataSource = u
                    .DisplayMember = "StaffMember"
                    .ValueMember = "UserId"
                End With
                cboBox.SelectedIndex = -1 'No selected item
            End If
        Catch ex As Exception
            Me.HandleException(ex, Me.Text)
        Finally
            u = Nothing
        End Try
    End Sub


#Region " Event Handlers "
    Private Sub frmSanction_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Set form icon
        Me.Icon = WIC.Common.ResourceManager.Icons(WIC.Common.ResourceManager.IconResourceLocatorTypeEnum.VendorSanction)
        Try

            Me.Cursor = Cursors.WaitCursor

            'Setup Help File
            HelpProvider1.HelpNamespace = System.AppDomain.CurrentDomain.BaseDirectory & "..\help\Vendor.chm"
            ' Help opens a topic by id from Vendor.chm in the help folder beside the application's
            ' base directory.
            HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.TopicId)
            HelpProvider1.SetHelpKeyword(Me, "27300")

            Me.Text = WindowTitle

            ' Initialize runs inside the Try so any loading error is reported instead of leaving
            ' the form half built.
            Initialize()
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Dim s As New Sanction
        Dim xmlSanctionResponse As String
        Dim translator As New DRALENIA.BPDS.DataAccess.Translator
        Dim xmlSaveResponse As String = String.Empty
        Dim r As New VendorEvent
        Dim r2 As New FollowupActivity

        Me.Cursor = Cursors.WaitCursor

        Try
            ' Verify throws when a rule is broken, so nothing below runs: no save and no
            ' DialogResult, and the dialog stays open.
            Verify()

            ' Populate sanction object
            s.OccurredDate = uccDateSanctionOccurred.Text
            s.AmountAssessed = umeAmountAssessed.Text
            s.UserId = CStr(cboStaffMember.SelectedValue)
            s.Type = CStr(cboSanctionType.SelectedValue)
            s.Federal = CStr(cboSanctionCategory.SelectedValue)

            ' If blank then 0  
            If mtbSanctionPoints.Text <> "" AndAlso IsNumeric(mtbSanctionPoints.Text) Then
                ' Blank or non-numeric points are saved as 0.
                s.Points = Convert.ToInt32(mtbSanctionPoints.Text)
            Else
                s.Points = 0
            End If
            If mtbSanctionDays.Enabled = True AndAlso mtbSanctionDays.Text <> "" AndAlso IsNumeric(mtbSanctionDays.Text) Then
                ' Days are kept only while the box is enabled, so clearing the points saves Days
                ' as 0.
                s.Days = Convert.ToInt32(mtbSanctionDays.Text)
            Else
                s.Days = 0
            End If

            ' Save
            If ParentId = 0 Then  'Save as event
                ' ParentId of 0 saves the sanction as a new vendor event, and the returned
                ' VendorEvent replaces mOccurence for the caller.
                s.VendorId = mOccurence.VendorId
                translator.toXML(s, xmlSaveResponse)
                xmlSanctionResponse = ServiceInstance.VendorServices().SaveSanctionEvent(mOccurence.StartDate, mOccurence.Description, xmlSaveResponse)
                translator.fromXML(xmlSanctionResponse, r)
                mOccurence = r
            Else ' Save as followup
                s.VendorId = mOccurence.VendorId
                translator.toXML(s, xmlSaveResponse)
                ' Otherwise it is saved as a followup under mParentId, and the returned
                ' FollowupActivity replaces mOccurence.
                xmlSanctionResponse = ServiceInstance.VendorServices().SaveSanctionFollowup(mOccurence.StartDate, mParentId, mParentIsAnEvent, xmlSaveResponse)
                translator.fromXML(xmlSanctionResponse, r2)
                mOccurence = r2
            End If

            ' Setting DialogResult closes the modal dialog and reports success to the caller.
            Me.DialogResult = System.Windows.Forms.DialogResult.OK

        Catch ex As Exception
            Me.HandleException(ex, Me.Text)
        Finally
            translator = Nothing
            Me.Cursor = Cursors.Default
        End Try
    End Sub
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
    End Sub
    Private Sub umeAmountAssessed_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs)
        Dim val As String
        Me.Cursor = Cursors.WaitCursor
        Try
            ' pad string with spaces if its a number
            val = umeAmountAssessed.Text
            ' A numeric amount is formatted with two decimals and left-padded to PadLength; 12.5
            ' becomes "12.50" with four leading spaces, nine characters in all.
            If IsNumeric(val) Then umeAmountAssessed.Text = CType(val, Double).ToString("F").PadLeft(PadLength, CType(" ", Char))
        Catch ex As Exception
            CType(ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, ParentForm.Text)
        End Try

        Me.Cursor = Cursors.Default
    End Sub
    Private Sub frmSanction_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        'ENTER key was keypressed
        If Asc(e.KeyChar) = CDbl(EnterKey) AndAlso Not IsViewOnly Then
            btnOK_Click(sender, e)
        End If
    End Sub
    Private Sub mtbSanctionPoints_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mtbSanctionPoints.TextChanged
        ' sanction days not required if sanction points is blank
        If mtbSanctionPoints.Text.Trim <> "" And Not IsViewOnly Then
            mtbSanctionDays.Enabled = True
        Else
            mtbSanctionDays.Enabled = False
        End If
    End Sub
#End Region

    Private Sub umeAmountAssessed_PreviewKeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.PreviewKeyDownEventArgs) Handles umeAmountAssessed.PreviewKeyDown
        ' Tabbing out with a value that is not numeric after removing "$" and spaces resets the
        ' amount to 0.
        If e.KeyCode = Keys.Tab And Not IsNumeric(umeAmountAssessed.Text.Replace("$", "").Trim) Then
            umeAmountAssessed.Value = 0
        End If
    End Sub

    Private Sub umeAmountAssessed_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles umeAmountAssessed.LostFocus
        ' The same reset applies on any loss of focus, so the saved amount text is always numeric
        ' or 0.
        If Not IsNumeric(umeAmountAssessed.Text.Replace("$", "").Trim) Then
            umeAmountAssessed.Value = 0
        End If
    End Sub
End Class
