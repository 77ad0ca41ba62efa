' Edits the clinic defaults of one ServiceSite in a dialog. On load, five combo boxes are filled
' from reference data, each with a blank entry added in front. The site's values are then copied
' into the controls, and the editable ones are disabled without update rights on ClinicDefaults.
' OK copies the control values back into the ServiceSite before Verify runs, so the object is
' changed even when verification fails. Verify throws FormVerificationException, which
' HandleException reports, and the form stays open. ServiceSite must be assigned before the form
' loads, because OnSetControlValues reads it directly.
#Region " Imports "
Imports DRALENIA.BPDS.Windows.Forms
Imports WIC.Common.HelpIntegration
Imports WIC.LocalCache
Imports WIC.Utilities
Imports WIC.Utilities.Mapping
Imports WIC.Security
Imports WIC.Shared.Security
#End Region

Partial Public Class frmClinic

#Region " Enums "
#End Region

#Region " Constants "
    Private Const WindowTitle As String = "Edit Clinic"
#End Region

#Region " Member Variables "
    Private mServiceSite As ServiceSite
    Private mResourceManager As New WIC.Common.ResourceManager
    ''' <summary>
    ''' Kept for the life of the form and emptied at the start of each Verify, so rules from an
    ''' earlier OK click do not carry over.
    ''' </summary>
    Private mBrokenRules As New DRALENIA.BPDS.Rules
#End Region

#Region " Properties "
    Public Property ServiceSite() As ServiceSite
        Get
            Return mServiceSite
        End Get

        Set(ByVal Value As ServiceSite)
            mServiceSite = Value
        End Set
    End Property

#End Region

#Region " Methods "

    ''' <summary>
    ''' Reads counties from the local reference cache through CountyMapping. The list is bound only
    ''' when at least one row comes back; otherwise the combo stays unbound and its SelectedValue
    ''' stays Nothing.
    ''' </summary>
    Private Sub LoadCounty()
        Dim objLocalCache As New LocalReferenceData
        Dim objCounties As New Counties
        Dim objCounty As County
        Try

            objCounty = New County
            objLocalCache.GetData(LocalReferenceData.TableEnum.County, _
            CountyMapping.GetMappings(), objCounties, Nothing, False)
            If objCounties.Count > 0 Then
                ' A county with an empty code and name goes first as the "no selection" entry, and
                ' Verify rejects its empty code.
                objCounty.CountyCode = ""
                objCounty.Name = ""
                objCounties.Insert(0, objCounty)
                With cboDefaultCounty
                    ' A fresh BindingContext gives this combo its own position in its list instead
                    ' of sharing the form's context.
                    .BindingContext = New BindingContext
                    .DataSource = objCounties
                    .ValueMember = "CountyCode"
                    .DisplayMember = "Name"
                    ' Clears the selection made by binding; OnSetControlValues chooses the stored
                    ' value afterwards.
                    .SelectedIndex = -1
                End With
            End If

        Catch ex As Exception

            HandleException(ex, Me.Text)

        End Try
    End Sub

    ''' <summary>
    ''' Same pattern as LoadCounty, but the list comes from the Dictionary Language category. The
    ''' blank item is inserted before sorting by Description, so where it ends up depends on that
    ''' sort.
    ''' </summary>
    Private Sub LoadLanguage()
        Dim list As New DictionaryListItems
        Dim li As New DictionaryListItem
        Try
            list = Dictionary.GetList(Dictionary.DictionaryCategoryEnum.Language, False, False)
            If list.Count > 0 Then
                li.ExternalID = ""
                li.Description = ""
                list.Insert(0, li)
                list.Sort("Description", DRALENIA.BPDS.DataAccess.SortDirection.Ascending)
                With cboDefaultLanguage
                    .BindingContext = New BindingContext
                    .DataSource = list
                    .ValueMember = "ExternalID"
                    .DisplayMember = "Description"
                    .SelectedIndex = -1
                End With
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            ' Only drops the local reference; the blank item stays in the bound list.
            li = Nothing
        End Try
    End Sub
    ''' <summary>
    ''' Fills the education frequency combo from the Frequencies category; its value is stored as
    ''' FollowupFrequencyCode.
    ''' </summary>
    Private Sub LoadEducationFrequency()
        Dim list As New DictionaryListItems
        Dim li As New DictionaryListItem
        Try
            list = Dictionary.GetList(Dictionary.DictionaryCategoryEnum.Frequencies, False, False)
            If list.Count > 0 Then
                li.ExternalID = ""
                li.Description = ""
                list.Insert(0, li)
                list.Sort("Description", DRALENIA.BPDS.DataAccess.SortDirection.Ascending)
                With cboEducationFrequency
                    .BindingContext = New BindingContext
                    .DataSource = list
                    .ValueMember = "ExternalID"
                    .DisplayMember = "Description"
                    .SelectedIndex = -1
                End With
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            li = Nothing
        End Try
    End Sub
    ''' <summary>
    ''' Fills the issuance frequency combo from the FrequenciesIssuance category, which Verify
    ''' requires to be non-blank.
    ''' </summary>
    Private Sub LoadIssuanceFrequency()
        Dim list As New DictionaryListItems
        Dim li As New DictionaryListItem
        Try
            list = Dictionary.GetList(Dictionary.DictionaryCategoryEnum.FrequenciesIssuance, False, False)
            If list.Count > 0 Then
                li.ExternalID = ""
                li.Description = ""
                list.Insert(0, li)
                list.Sort("Description", DRALENIA.BPDS.DataAccess.SortDirection.Ascending)
                With cboIssuanceFrequency
                    .BindingContext = New BindingContext
                    .DataSource = list
                    .ValueMember = "ExternalID"
                    .DisplayMember = "Description"
                    .SelectedIndex = -1
                End With
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            li = Nothing
        End Try
    End Sub
    ''' <summary>
    ''' Fills the education method combo from the FollowupMethod category; its value is stored as
    ''' FollowupMethodCode.
    ''' </summary>
    Private Sub LoadEducationMethod()
        Dim list As New DictionaryListItems
        Dim li As New DictionaryListItem
        Try
            list = Dictionary.GetList(Dictionary.DictionaryCategoryEnum.FollowupMethod, False, False)
            If list.Count > 0 Then
                li.ExternalID = ""
                li.Description = ""
                list.Insert(0, li)
                list.Sort("Description", DRALENIA.BPDS.DataAccess.SortDirection.Ascending)
                With cboEducationMethod
                    .BindingContext = New BindingContext
                    .DataSource = list
                    .ValueMember = "ExternalID"
                    .DisplayMember = "Description"
                    .SelectedIndex = -1
                End With
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            li = Nothing
        End Try
    End Sub
    ''' <summary>
    ''' Setting SelectedValue picks the bound item whose ValueMember matches the stored code, so the
    ''' loaders must already have run.
    ''' </summary>
    Private Sub OnSetControlValues()
        lblServiceSiteIdValue.Text = mServiceSite.ServiceSiteId
        lblServiceSiteNameValue.Text = mServiceSite.Name
        lblServiceSiteAddressValue.Text = mServiceSite.Address
        lblServiceSiteCityValue.Text = mServiceSite.City
        lblServiceSiteZipValue.Text = mServiceSite.ZipCode
        cboDefaultLanguage.SelectedValue = mServiceSite.DefaultLanguageCode
        cboDefaultCounty.SelectedValue = mServiceSite.CountyCode
        cboIssuanceFrequency.SelectedValue = mServiceSite.IssuanceFrequencyCode
        cboEducationFrequency.SelectedValue = mServiceSite.FollowupFrequencyCode
        cboEducationMethod.SelectedValue = mServiceSite.FollowupMethodCode
        umeAreaCode.Text = mServiceSite.Areacode

        ' Check if current staff member has "Service Site - Clinic Defaults" permission and disable all controls if not.
        If Not ApplicationManager.CurrentStaffMember.HasPermission( _
        AccessLevelTypeEnum.Update, _
        FeatureTypeEnum.ClinicDefaults) Then
            ' Only the editable inputs are disabled; OK stays available and still writes these
            ' controls' values back.
            cboDefaultLanguage.Enabled = False
            cboDefaultCounty.Enabled = False
            cboIssuanceFrequency.Enabled = False
            cboEducationFrequency.Enabled = False
            cboEducationMethod.Enabled = False
            umeAreaCode.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' A combo with no selection yields Nothing, and the blank entry yields an empty string; both
    ''' are stored as they are.
    ''' </summary>
    Private Sub OnGetControlValues()
        mServiceSite.DefaultLanguageCode = CType(cboDefaultLanguage.SelectedValue, String)
        mServiceSite.CountyCode = CType(cboDefaultCounty.SelectedValue, String)
        mServiceSite.IssuanceFrequencyCode = CType(cboIssuanceFrequency.SelectedValue, String)
        mServiceSite.FollowupFrequencyCode = CType(cboEducationFrequency.SelectedValue, String)
        mServiceSite.FollowupMethodCode = CType(cboEducationMethod.SelectedValue, String)
        ' Stores Text as the masked editor gives it, while Verify measures the raw text without
        ' mask literals.
        mServiceSite.Areacode = CType(umeAreaCode.Text, String)
    End Sub
    ''' <summary>
    ''' Collects every broken rule first and throws once, so the user sees all problems together.
    ''' For raw area code "" rule 10032 applies, for "12" rule 10556 applies, and "123" passes.
    ''' </summary>
    Private Sub Verify()
        mBrokenRules.Clear()
        ClearHalo()
        'Area Code
        If umeAreaCode.GetText(Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw).Trim.Length = 0 Then
            ' The message template's "{Control Label}" is replaced with the control's Tag, and the
            ' same Tag is passed as the rule's last argument.
            mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Low, _
                             mResourceManager.GetString(10032).Replace("{Control Label}", umeAreaCode.Tag), _
                             "", CType(umeAreaCode.Tag, String))
        End If
        If umeAreaCode.GetText(Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw).Trim.Length > 0 And umeAreaCode.GetText(Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw).Trim.Length < 3 Then
            mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Low, _
                             mResourceManager.GetString(10556), "", _
                             CType(umeAreaCode.Tag, String))
        End If
        'Default County
        If cboDefaultCounty.SelectedValue = "" Then
            ' The comparison is made on an Object, so both the blank entry and no selection break
            ' this rule. Language and both education fields may stay blank.
            mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Low, _
                             mResourceManager.GetString(10122).Replace("{Control Label}", cboDefaultCounty.Tag), _
                             "", CType(cboDefaultCounty.Tag, String))
        End If

        'Issuance Frequency
        If cboIssuanceFrequency.SelectedValue = "" Then
            mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Low, _
                             mResourceManager.GetString(10122).Replace("{Control Label}", cboIssuanceFrequency.Tag), _
                             "", CType(cboIssuanceFrequency.Tag, String))
        End If


        If mBrokenRules.Count > 0 Then
            ' The exception carries the rules to the caller's HandleException, and the line that
            ' sets DialogResult is skipped.
            Throw New DRALENIA.BPDS.FormVerificationException(mBrokenRules)
        End If
    End Sub

#End Region

#Region " Event Handlers "

    Private Sub frmClinic_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Cursor = Cursors.WaitCursor
        ' The help file path is the application base directory plus the path returned for the
        ' Admin executable in Development mode.
        HelpProvider1.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory & WIC.Common.HelpIntegration.GetHelpPath(WIC.Common.HelpIntegration.MainExecutableEnum.Admin, WIC.Common.HelpIntegration.MainExecutableModeEnum.Development)
        Try
            Me.Icon = mResourceManager.GetIcon(4118)

            Text = WindowTitle

            'Load the Comboboxes
            LoadCounty()
            ' Each loader catches its own errors, so one failed list does not stop the others or
            ' OnSetControlValues.
            LoadLanguage()
            LoadEducationFrequency()
            LoadEducationMethod()
            LoadIssuanceFrequency()
            OnSetControlValues()

        Catch ex As Exception

            HandleException(ex, Me.Text)

        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' The order matters: values are copied into mServiceSite, then checked. Only a clean Verify
    ''' reaches DialogResult = OK, which closes the modal dialog.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Cursor = Cursors.WaitCursor
        Try
            OnGetControlValues()
            Verify()
            DialogResult = DialogResult.OK
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

#End Region

End Class
