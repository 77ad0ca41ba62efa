' Collects the filters for an income eligibility report: agency, clinic, WIC status,
' race/ethnicity and proof of income. On Load, Initialize fills each combo from local reference
' data, puts an "(all)" entry at index 0 and leaves nothing selected. Choosing an agency rebuilds
' the clinic list, and the clinic list stays cleared and disabled while the agency is "(all)". On
' OK, Verify demands a choice in every combo, with the clinic required only for a specific agency.
' Each choice is then copied into a public property, with "(all)" stored as String.Empty, and
' DialogResult becomes OK.
Imports DRALENIA.BPDS

Public Class frmIncomeEligibilityDialog : Inherits frmReportDialogWithDestination

    Private Const FormTitle As String = "Generate Income Eligibility Report"
    ''' <summary>
    ''' Text of the entry placed at index 0 of each list. Selections are compared against it through
    ''' the combo's Text, not its value, and a match becomes String.Empty in the matching property.
    ''' </summary>
    Private Const AllText As String = "(all)"

    ''' <summary>
    ''' Created in Initialize. Verify also reads its strings, so Verify depends on Load having run
    ''' first.
    ''' </summary>
    Private mResourceManager As WIC.Common.ResourceManager 'Resource manager member to retrieve text from the dll.
    ''' <summary>
    ''' Reused across Verify calls: cleared at the start of each pass, then passed to
    ''' FormVerificationException when any rule failed.
    ''' </summary>
    Private mBrokenRules As New Rules()
    ''' <summary>
    ''' OnOK_Click fills these filter fields after a successful Verify, each with the chosen
    ''' ValueMember value or String.Empty for "(all)".
    ''' </summary>
    Private mClinicId As String
    Private mAgencyId As String
    Private mWicStatusCode As String
    Private mRaceEthencity As String
    Private mIncomeProofCode As String

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

#End Region

#Region " Enums "
#End Region

#Region " Structures "
#End Region

#Region " Public Events "
#End Region

#Region " Public Properties "

    ''' <summary>
    ''' Gets or sets the clinic ID.
    ''' </summary>
    Public Property ClinicId() As String
        Get
            Return Me.mClinicId
        End Get
        Set(ByVal Value As String)
            Me.mClinicId = Value
        End Set
    End Property

    ''' <summary>
    ''' Gets or sets the agency ID.
    ''' </summary>
    Public Property AgencyId() As String
        Get
            Return Me.mAgencyId
        End Get
        Set(ByVal Value As String)
            Me.mAgencyId = Value
        End Set
    End Property


    ''' <summary>
    ''' Gets or sets the WIC status code.
    ''' </summary>
    Public Property WicStatusCode() As String
        Get
            Return mWicStatusCode
        End Get
        Set(ByVal Value As String)
            mWicStatusCode = Value
        End Set
    End Property

    ''' <summary>
    ''' OnOK_Click sets this to the WicRaceEthnicityCode value of cboRaceEthnicity.
    ''' </summary>
    Public Property RaceEthencity() As String
        Get
            Return mRaceEthencity
        End Get
        Set(ByVal Value As String)
            mRaceEthencity = Value
        End Set
    End Property

    ''' <summary>
    ''' OnOK_Click sets this to the ExternalID value of the chosen proof-of-income item.
    ''' </summary>
    Public Property IncomeProofCode() As String
        Get
            Return mIncomeProofCode
        End Get
        Set(ByVal Value As String)
            mIncomeProofCode = Value
        End Set
    End Property

#End Region

#Region " Public Methods "
#End Region

#Region " Private and Friend Methods "

    ''' <summary>
    ''' The resource manager must exist before GetIcon and before any later Verify. The clinic list
    ''' is not loaded here; it waits for an agency choice.
    ''' </summary>
    Private Sub Initialize()
        Try

            mResourceManager = New WIC.Common.ResourceManager()

            Me.Icon = mResourceManager.GetIcon(4042D)
            Me.Text = FormTitle

            LoadAgencies()
            LoadWicStatuses()
            LoadRaceEthnicity()
            LoadIncomeProof()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Private Sub LoadAgencies()
        Dim oFilters As DRALENIA.BPDS.DataAccess.Filters
        Dim oAgencies As WIC.Utilities.Agencies
        Dim oLocalReferenceData As WIC.LocalCache.LocalReferenceData
        Try
            oFilters = New DRALENIA.BPDS.DataAccess.Filters
            oAgencies = New WIC.Utilities.Agencies
            oLocalReferenceData = New WIC.LocalCache.LocalReferenceData
            ' Only agencies whose HIDDENAGENCY column equals "N" are offered.
            oFilters.Add(New DRALENIA.BPDS.DataAccess.Filter("HIDDENAGENCY", _
                            DRALENIA.BPDS.DataAccess.OperatorType.Equal, _
                            "N"), DRALENIA.BPDS.DataAccess.ComparerType.[And])
            oLocalReferenceData.GetData(WIC.LocalCache.LocalReferenceData.TableEnum.Agency, Utilities.Mapping.AgencyMapping.GetMappings, oAgencies, oFilters, False)
            ' The "(all)" entry is inserted after loading, so it always sits above the real
            ' agencies.
            oAgencies.Insert(0, AllText)

            ' The handler is detached while binding, so the index changes caused by setting
            ' DataSource and SelectedIndex don't trigger LoadServicesites; it is attached again
            ' once the list is settled.
            RemoveHandler cboAgency.SelectedIndexChanged, AddressOf cboAgency_SelectedIndexChanged
            With Me.cboAgency
                ' A fresh BindingContext gives this combo its own position tracking instead of
                ' sharing the form's.
                .BindingContext = New BindingContext()
                .DataSource = oAgencies
                .ValueMember = "AgencyId"
                .DisplayMember = "Name"
                ' Assigning DataSource selects the first item, which would silently pick "(all)";
                ' resetting to -1 forces a real choice, which Verify checks.
                .SelectedIndex = -1  'must be set AFTER the DataSource.
            End With
            AddHandler cboAgency.SelectedIndexChanged, AddressOf cboAgency_SelectedIndexChanged
        Catch ex As Exception
            Throw ex
        Finally
            oFilters = Nothing
            oAgencies = Nothing
            oLocalReferenceData = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds the clinic list whenever the agency changes. For "(all)" the clinic combo is
    ''' emptied and disabled, so no clinic filter exists in that case.
    ''' </summary>
    Private Sub LoadServicesites()
        Dim oFilters As DRALENIA.BPDS.DataAccess.Filters
        Dim oServiceSites As WIC.Utilities.ServiceSites
        Dim oLocalReferenceData As WIC.LocalCache.LocalReferenceData
        Try
            'Load the service sites based on the agency selected 
            If Me.cboAgency.Text <> AllText Then
                cboClinic.Enabled = True
                ' Unbinds the previous agency's sites first. If the new agency has no sites,
                ' nothing is bound and the combo stays enabled but empty, so Verify reports the
                ' clinic as missing.
                cboClinic.DataSource = Nothing
                oFilters = New DRALENIA.BPDS.DataAccess.Filters
                oServiceSites = New WIC.Utilities.ServiceSites
                oLocalReferenceData = New WIC.LocalCache.LocalReferenceData
                ' The filter restricts the sites to those whose AgencyId equals the selected
                ' agency's value.
                oFilters.Add(New DRALENIA.BPDS.DataAccess.Filter("AgencyId", _
                                DRALENIA.BPDS.DataAccess.OperatorType.Equal, _
                                Me.cboAgency.SelectedValue), DRALENIA.BPDS.DataAccess.ComparerType.[And])
                oLocalReferenceData.GetData(WIC.LocalCache.LocalReferenceData.TableEnum.ServiceSite, Utilities.Mapping.ServiceSiteMapping.GetMappings, oServiceSites, oFilters, False)
                If oServiceSites.Count > 0 Then
                    ' Sorting happens before "(all)" is inserted, so the entry stays at index 0
                    ' rather than being sorted among the sites.
                    oServiceSites.Sort("ServiceSiteId", DRALENIA.BPDS.DataAccess.SortDirection.Ascending)
                    oServiceSites.Insert(0, AllText)
                    With Me.cboClinic
                        .BindingContext = New BindingContext()
                        .DataSource = oServiceSites
                        .ValueMember = "ServiceSiteId"
                        .DisplayMember = "Name"
                        .SelectedIndex = -1  'must be set AFTER the DataSource.
                    End With
                End If
            Else
                Me.cboClinic.DataSource = Nothing
                ' Clearing Text makes OnOK_Click skip both of its clinic branches that read the
                ' combo, and ClinicId ends up as String.Empty.
                Me.cboClinic.Text = ""
                Me.cboClinic.Enabled = False
            End If
        Catch ex As Exception
            Throw ex
        Finally
            oFilters = Nothing
            oServiceSites = Nothing
            oLocalReferenceData = Nothing
        End Try
    End Sub

    Private Sub LoadWicStatuses()
        Dim oFilters As DRALENIA.BPDS.DataAccess.Filters
        Dim oDictionaryItems As WIC.Common.WicStatuses
        Dim oLocalReferenceData As WIC.LocalCache.LocalReferenceData
        Try
            oFilters = New DRALENIA.BPDS.DataAccess.Filters
            oDictionaryItems = New WIC.Common.WicStatuses
            oLocalReferenceData = New WIC.LocalCache.LocalReferenceData
            ' No filter is passed here, unlike the agency and site queries.
            oLocalReferenceData.GetData(WIC.LocalCache.LocalReferenceData.TableEnum.lWicStatus, WIC.Common.Mapping.WicStatusMapping.GetMappings, oDictionaryItems, Nothing, False)
            oDictionaryItems.Insert(0, AllText) 'Add item to beginning of list
            With Me.cboWicStatus
                .BindingContext = New BindingContext()
                .DataSource = oDictionaryItems
                .ValueMember = "WicStatusCode"
                .DisplayMember = "Description"
                .SelectedIndex = -1    'must be set AFTER the DataSource.
            End With

        Catch ex As Exception
            Throw ex
        Finally
            oFilters = Nothing
            oDictionaryItems = Nothing
            oLocalReferenceData = Nothing
        End Try
    End Sub

    Private Sub LoadRaceEthnicity()
        Dim oFilters As DRALENIA.BPDS.DataAccess.Filters
        Dim oRaceEthnicityItems As WIC.Common.RaceEthnicityListItems
        Dim oLocalReferenceData As WIC.LocalCache.LocalReferenceData
        Try
            oFilters = New DRALENIA.BPDS.DataAccess.Filters
            oRaceEthnicityItems = New WIC.Common.RaceEthnicityListItems
            oLocalReferenceData = New WIC.LocalCache.LocalReferenceData
            ' As with the statuses, no filter is passed. The combo shows WicRaceDescription and
            ' yields WicRaceEthnicityCode.
            oLocalReferenceData.GetData(WIC.LocalCache.LocalReferenceData.TableEnum.lWicRaceEthnicity, WIC.Common.Mapping.RaceEthnicityListItemMapping.GetMappings, oRaceEthnicityItems, Nothing, False)
            oRaceEthnicityItems.Insert(0, AllText) 'Add item to beginning of list
            With Me.cboRaceEthnicity
                .BindingContext = New BindingContext()
                .DataSource = oRaceEthnicityItems
                .ValueMember = "WicRaceEthnicityCode"
                .DisplayMember = "WicRaceDescription"
                .SelectedIndex = -1    'must be set AFTER the DataSource.
            End With
        Catch ex As Exception
            Throw ex
        Finally
            oFilters = Nothing
            oRaceEthnicityItems = Nothing
            oLocalReferenceData = Nothing
        End Try
    End Sub

    Private Sub LoadIncomeProof()
        Dim oFilters As DRALENIA.BPDS.DataAccess.Filters
        Dim oDictionaryItems As WIC.LocalCache.DictionaryListItems
        Try
            oFilters = New DRALENIA.BPDS.DataAccess.Filters
            oDictionaryItems = New WIC.LocalCache.DictionaryListItems
            ' Items come from the ProofOfIncome dictionary category, and the returned list takes
            ' the place of the instance created on the line before.
            oDictionaryItems = WIC.LocalCache.Dictionary.GetList(WIC.LocalCache.Dictionary.DictionaryCategoryEnum.ProofOfIncome, False, False)
            oDictionaryItems.Insert(0, AllText) 'Add item to beginning of list
            With Me.cboProofOfIncome
                .BindingContext = New BindingContext()
                .DataSource = oDictionaryItems
                .ValueMember = "ExternalID"
                .DisplayMember = "Description"
                .SelectedIndex = -1    'must be set AFTER the DataSource.
            End With
        Catch ex As Exception
            Throw ex
        Finally
            oFilters = Nothing
            oDictionaryItems = Nothing
        End Try
    End Sub
#End Region

#Region " Public and Friend Methods "
    ''' <summary>
    ''' Every check runs before anything is thrown, so one FormVerificationException lists all
    ''' missing fields at once. Each message is the same resource string with {Control Label}
    ''' replaced by the field's label, and the combo's Tag goes with it.
    ''' </summary>
    Public Overrides Sub Verify()
        Try

            mBrokenRules.Clear()

            ClearHalo()

            If Me.cboAgency.SelectedIndex = -1 Then
                mBrokenRules.Add(Rule.LevelTypeEnum.Critical, mResourceManager.GetString(10041D).Replace("{Control Label}", Me.lblAgency.Text), "", CType(Me.cboAgency.Tag, String))
            End If

            ' Example: with no agency chosen, Text is empty, which is not "(all)", so both agency
            ' and clinic are reported. With "(all)" chosen, the disabled clinic combo is not
            ' checked.
            If Me.cboAgency.Text <> AllText Then
                If Me.cboClinic.SelectedIndex = -1 Then
                    mBrokenRules.Add(Rule.LevelTypeEnum.Critical, mResourceManager.GetString(10041D).Replace("{Control Label}", Me.lblClinic.Text), "", CType(Me.cboClinic.Tag, String))
                End If
            End If

            If Me.cboWicStatus.SelectedIndex = -1 Then
                mBrokenRules.Add(Rule.LevelTypeEnum.Critical, mResourceManager.GetString(10041D).Replace("{Control Label}", Me.lblWicStatus.Text), "", CType(Me.cboWicStatus.Tag, String))
            End If

            If Me.cboRaceEthnicity.SelectedIndex = -1 Then
                mBrokenRules.Add(Rule.LevelTypeEnum.Critical, mResourceManager.GetString(10041D).Replace("{Control Label}", Me.lblRaceEthnicity.Text), "", CType(Me.cboRaceEthnicity.Tag, String))
            End If

            If Me.cboProofOfIncome.SelectedIndex = -1 Then
                mBrokenRules.Add(Rule.LevelTypeEnum.Critical, mResourceManager.GetString(10041D).Replace("{Control Label}", Me.lblProofOfIncome.Text), "", CType(Me.cboProofOfIncome.Tag, String))
            End If

            ' An empty rule list means every required combo has a selection, and Verify returns
            ' normally.
            If mBrokenRules.Count > 0 Then
                Throw New FormVerificationException(mBrokenRules)
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

#End Region

#Region " Event Handlers "
    ''' <summary>
    ''' Only a real selection reloads clinics. Errors are shown through HandleException here instead
    ''' of escaping the event.
    ''' </summary>
    Private Sub cboAgency_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboAgency.SelectedIndexChanged
        Try
            If Me.cboAgency.SelectedIndex > -1 Then
                LoadServicesites()
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' The wait cursor is restored in Finally, so it resets even when loading a list fails and the
    ''' error is shown.
    ''' </summary>
    Private Sub frmIncomeEligibilityDialog_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Cursor = Cursors.WaitCursor
        Try
            ' CtlNoticeType is hidden before the lists load.
            Me.CtlNoticeType.Visible = False  'hide the control
            Initialize()
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub
#End Region

#Region " Public Overridden Methods "

    Public Overrides Sub OnOK_Click()
        Me.Cursor = Cursors.WaitCursor
        Try
            ' A missing choice makes Verify throw. The Catch below shows the error, DialogResult
            ' is never set, and the dialog stays open for correction.
            Verify()
            If cboAgency.Text = AllText Then
                AgencyId = String.Empty
            Else
                AgencyId = CStr(cboAgency.SelectedValue)
            End If
            ' ClinicId has three outcomes. A selected "(all)" gives String.Empty, a selected site
            ' gives its ServiceSiteId, and a cleared combo (the agency is "(all)") also gives
            ' String.Empty.
            If cboClinic.Text = AllText Then
                ClinicId = String.Empty
            ElseIf cboClinic.SelectedIndex > -1 Then
                ClinicId = CStr(cboClinic.SelectedValue)
            Else
                ClinicId = String.Empty
            End If
            If cboWicStatus.Text = AllText Then
                WicStatusCode = String.Empty
            Else
                WicStatusCode = CStr(cboWicStatus.SelectedValue)
            End If
            If cboRaceEthnicity.Text = AllText Then
                RaceEthencity = String.Empty
            Else
                RaceEthencity = CStr(cboRaceEthnicity.SelectedValue)
            End If
            If cboProofOfIncome.Text = AllText Then
                IncomeProofCode = String.Empty
            Else
                IncomeProofCode = CStr(cboProofOfIncome.SelectedValue)
            End If


            ' DialogResult is set only after every property has been filled from a verified
            ' selection.
            Me.DialogResult = DialogResult.OK
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Closes without touching the filter properties, so they keep whatever values they held
    ''' before.
    ''' </summary>
    Public Overrides Sub OnCancel_Click()
        Me.Cursor = Cursors.WaitCursor
        Try
            Me.Close()
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

#End Region

End Class
