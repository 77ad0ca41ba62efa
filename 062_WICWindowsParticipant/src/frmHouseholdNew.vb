' Collects a new residence and mailing address, phone numbers, languages, authorized
' representative details and a reason, copies them into a Household, checks them and submits the
' change through the participant services agent. On load it fills the dropdowns from the local
' reference cache, reads the logged-in clinic's area code and default language, and then
' Initialize clears every field and applies those defaults. The residence fields cascade: the
' state text decides whether counties apply, a county loads its cities, a city proposes a ZIP, and
' leaving the ZIP looks up its county and city. The mUpdatingZIP and mUpdatingCounty flags stop
' one handler's programmatic changes from re-running or clearing the other steps. OK runs
' SaveHousehold, then Verify, then the service save.
Imports Wic.Common.ApplicationTypeEnum
Imports Wic.Security.FeatureTypeEnum
Imports System.Text
Imports Wic.Common.MessageTypeEnum
Imports Wic.Common.Utilities
Imports Wic.Common
Imports Wic.Windows.Common.HaloSafe


Partial Public Class frmHouseholdNew
    Inherits DRALENIA.BPDS.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    ''' <summary>
    ''' Only builds the designer controls; all data loading waits for the Load handler, so nothing
    ''' is bound yet when the constructor returns.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

#End Region

#Region " Member Variables "

    ''' <summary>
    ''' Backing value for StateWicId; btnOK_Click passes it as the first argument to
    ''' SaveHouseholdChange.
    ''' </summary>
    Private mStateWicId As String
    ''' <summary>
    ''' Set by LoadClinicAssigned from the matching service site and put into an empty telephone
    ''' field when it gains focus; stays unset when no site matches the current clinic.
    ''' </summary>
    Private mAreaCode As String
    ''' <summary>
    ''' Set by LoadClinicAssigned; Initialize selects it in cboLanguage1, so LoadClinicAssigned has
    ''' to run first.
    ''' </summary>
    Private mDefaultLanguage As String
    ''' <summary>
    ''' Replaced in the Load handler by the profile from the service agent; its StateCode becomes
    ''' the default for both state fields in Initialize.
    ''' </summary>
    Private mStateProfile As New Wic.Common.StateProfile
    Private mResidenceCounty As String
    ''' <summary>
    ''' Filled from the controls by SaveHousehold, checked by Verify, and replaced by the object
    ''' SaveHouseholdChange returns after a successful OK.
    ''' </summary>
    Private mHousehold As New Wic.Participant.Household
    Private mMember As Wic.Participant.Member

    ''' <summary>
    ''' Field initializers run when the form is constructed, so this reflects the staff member's
    ''' location at construction time; LoadClinicAssigned uses it to find this clinic's service
    ''' site.
    ''' </summary>
    Private mCurrentClinicId As String = Wic.[Shared].Security.ApplicationManager.CurrentStaffMember.Location.ClinicId
    ''' <summary>
    ''' Limits the service sites LoadClinicAssigned searches to the current agency.
    ''' </summary>
    Private mCurrentAgencyId As String = Wic.[Shared].Security.ApplicationManager.CurrentStaffMember.Location.AgencyId
    ''' <summary>
    ''' Used only for the permission-denied message in btnViewEBA_Click.
    ''' </summary>
    Private mresourcemanager As New Wic.Common.ResourceManager
    ''' <summary>
    ''' True for the whole Load handler; the city selection handler skips ZIP population while it is
    ''' set, so the defaults applied during load never open a ZIP picker.
    ''' </summary>
    Private mLoadingForm As Boolean = False

    'Flags to prevent incidental execution of events during programmatic
    'field updates. As we enter the routine to programmatically set a field value, check
    'these flags - if they are true, it means that we are in the midst of programmatically
    'setting other field values and so the interim field value changes are being ignored.
    'This prevents zip code based updates and validation from triggering during non-zip field updates.
    Private mUpdatingZIP As Boolean = False
    ''' <summary>
    ''' Set around LoadResidenceCity in the county handler, so that rebinding the city list does not
    ''' trigger ZIP population or clearing.
    ''' </summary>
    Private mUpdatingCounty As Boolean = False

#End Region

#Region " Constants "

    ''' <summary>
    ''' Applied in Initialize; Me.Text is also passed as the caption to HandleException and the
    ''' picker dialogs.
    ''' </summary>
    Private Const FormTitle As String = "Create New Household"

#End Region

#Region " Properties "

    ''' <summary>
    ''' The caller sets this before the user clicks OK; the form itself only reads it when saving.
    ''' </summary>
    Public Property StateWicId() As String
        Get
            Return mStateWicId
        End Get
        Set(ByVal Value As String)
            mStateWicId = Value
        End Set
    End Property

    ''' <summary>
    ''' Before OK this is the form's working copy; after a successful OK it is the household
    ''' returned by the service.
    ''' </summary>
    Public ReadOnly Property Household() As Wic.Participant.Household
        Get
            Return mHousehold
        End Get
    End Property

#End Region

#Region "Private Methods"


    ''' <summary>
    ''' Loads the whole reference dictionary table from the local cache, keeps only active rows in
    ''' the HOWHEARD category, sorts them by SortValue and binds them to ucboHeardAboutWIC with
    ''' ExternalID as the stored value. Errors are shown through HandleException rather than
    ''' rethrown, so the remaining loaders in the Load handler still run.
    ''' </summary>
    Private Sub LoadHeardAboutWIC()
        Try
            Dim list As New Wic.Utilities.ReferenceDictionaryItems
            Dim localReferenceData As New LocalCache.LocalReferenceData
            'Local cache is populated with most reference data when infrastructure is initialized.
            'This data includes address, W-2, employment, income, marital, relationship, residence
            'reference data lists. There is a question of whether this reference data is up to date
            'as the agency's lists could be modified since the cache was last refreshed. Agency's
            'cache is refreshed every day and so if the user (with a permission) modified lists, these
            'modificaitons should appear in the table.

            localReferenceData = New LocalCache.LocalReferenceData
            ' No filter is passed to GetData, so the whole table comes back and the narrowing
            ' happens in memory through Search below.
            localReferenceData.GetData(LocalCache.LocalReferenceData.TableEnum.ReferenceDictionaryItem, Wic.Utilities.Mapping.ReferenceDictionaryItemMapping.GetMappings, list, Nothing, False)

            ''NOTE that no need to filter "clinic-database" mixed state for HowWic because clinic database
            ''will load all reference data only once when logged in.  For this particular HowWIC
            ''category, user will need to verify address even if user doesn't change address.  Therefore,
            ''this reference dictionary needs to be refreshed everytime user want to verify address during
            ''transfer, change ID, or create new household
            Dim filters As New DRALENIA.BPDS.DataAccess.Filters
            ' Both filters are joined with And, so a row must be in the category and also be
            ' active to be kept.
            filters.Add(New DRALENIA.BPDS.DataAccess.Filter("Category", DRALENIA.BPDS.DataAccess.OperatorType.And, "HOWHEARD"), DRALENIA.BPDS.DataAccess.ComparerType.Equals)
            filters.Add(New DRALENIA.BPDS.DataAccess.Filter("IsActive", DRALENIA.BPDS.DataAccess.OperatorType.And, True), DRALENIA.BPDS.DataAccess.ComparerType.Equals)
            ' Search returns a new collection that has to be cast back to the typed list before it
            ' can be sorted and bound.
            list = CType(list.Search(filters), Wic.Utilities.ReferenceDictionaryItems)

            list.Sort("SortValue", DRALENIA.BPDS.DataAccess.SortDirection.Ascending)
            ' Replaces the form's binding context before binding. The other bound lists each get
            ' their own BindingContext, so no two controls share a position and a selection in one
            ' cannot move another.
            Me.BindingContext = New BindingContext()

            With Me.ucboHeardAboutWIC
                .DataSource = list
                .ValueMember = "ExternalID"
                .DisplayMember = "Description"
            End With
            ' The dropdown width is measured from the bound rows, so this has to come after
            ' DataSource and DisplayMember are set.
            Me.ucboHeardAboutWIC.DropDownWidth = Me.ucboHeardAboutWIC.CalculateDropdownWidth()

        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' Binds the Language dictionary to cboLanguage1 with no item selected. The change handler is
    ''' detached during binding so that assigning DataSource and SelectedIndex does not run it, and
    ''' it is reattached afterwards; Initialize then selects the clinic default.
    ''' </summary>
    Private Sub LoadLanguage1()
        Dim dictionaryItems As LocalCache.DictionaryListItems

        Try
            'Remove event handler to prevent cascade of events.  We want to reload the
            'controls without triggering the events.
            RemoveHandler cboLanguage1.SelectedIndexChanged, AddressOf cboLanguage1_SelectedIndexChanged

            dictionaryItems = LocalCache.Dictionary.GetList(LocalCache.Dictionary.DictionaryCategoryEnum.Language, False, False)
            With cboLanguage1
                .BindingContext = New BindingContext()
                .DataSource = dictionaryItems
                .ValueMember = "ExternalID"
                .DisplayMember = "Description"
                .SelectedIndex = -1

            End With

            AddHandler cboLanguage1.SelectedIndexChanged, AddressOf cboLanguage1_SelectedIndexChanged

        Catch ex As Exception
            ' Rethrown to the Load handler, which reports it once through HandleException and
            ' skips the loaders that follow.
            Throw (ex)
        Finally
            dictionaryItems = Nothing
        End Try

    End Sub

    ''' <summary>
    ''' Same binding as LoadLanguage1, but with its own GetList result and its own BindingContext,
    ''' so choosing a first language never changes the second.
    ''' </summary>
    Private Sub LoadLanguage2()
        Dim dictionaryItems As LocalCache.DictionaryListItems

        Try
            'Remove event handler to prevent cascade of events.  We want to reload the
            'controls without triggering the events.
            RemoveHandler cboLanguage2.SelectedIndexChanged, AddressOf cboLanguage2_SelectedIndexChanged

            dictionaryItems = Wic.LocalCache.Dictionary.GetList(Wic.LocalCache.Dictionary.DictionaryCategoryEnum.Language, False, False)
            With cboLanguage2
                .BindingContext = New BindingContext()
                .DataSource = dictionaryItems
                .ValueMember = "ExternalID"
                .DisplayMember = "Description"
                .SelectedIndex = -1
            End With

            AddHandler cboLanguage2.SelectedIndexChanged, AddressOf cboLanguage2_SelectedIndexChanged

        Catch ex As Exception
            Throw (ex)
        Finally
            dictionaryItems = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Loads the Relationship category twice, with the two boolean flags swapped between the calls,
    ''' then hides inactive rows so that only active relationships can be chosen.
    ''' </summary>
    Private Sub LoadRelationship()

        Try
            ''Relationship is operational data and now only loads when opened
            Me.ucboRelationship.Load(LocalCache.Dictionary.DictionaryCategoryEnum.Relationship, True, False, Nothing)
            Me.ucboRelationship.Load(LocalCache.Dictionary.DictionaryCategoryEnum.Relationship, False, True, Nothing)

            Me.ucboRelationship.HideInactiveRows()

        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try

    End Sub
    ''' <summary>
    ''' Loads education levels with Nothing as the value argument, so no level is preset; inactive
    ''' rows are hidden, and any failure is reported without stopping the load.
    ''' </summary>
    Private Sub LoadAuthRepEducationLevel()

        Dim selectedValue As Object = Nothing

        Try

            Me.ucboEducationLevel.Load(LocalCache.Dictionary.DictionaryCategoryEnum.EducationalLevel, False, True, selectedValue)
            Me.ucboEducationLevel.HideInactiveRows()

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            If selectedValue IsNot Nothing Then selectedValue = Nothing
        End Try
    End Sub
    ''' <summary>
    ''' Same pattern as the education level loader, for the registered-to-vote list.
    ''' </summary>
    Private Sub LoadAuthRepRegisterToVote()

        Dim selectedValue As Object = Nothing

        Try
            Me.ucboRegisterToVote.Load(LocalCache.Dictionary.DictionaryCategoryEnum.RegisteredToVote, False, True, selectedValue)
            Me.ucboRegisterToVote.HideInactiveRows()

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            If selectedValue IsNot Nothing Then selectedValue = Nothing
        End Try
    End Sub
    ''' <summary>
    ''' Same pattern again, for marital status; like the other Load-based lists, failures are
    ''' reported here and not rethrown.
    ''' </summary>
    Private Sub LoadAuthRepMaritalStatus()

        Dim selectedValue As Object = Nothing
        Try

            Me.ucboMaritalStatus.Load(LocalCache.Dictionary.DictionaryCategoryEnum.MaritalStatus, False, True, selectedValue)
            Me.ucboMaritalStatus.HideInactiveRows()

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            If selectedValue IsNot Nothing Then selectedValue = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Resets every entry field to blank and then applies the defaults: the clinic's language with
    ''' Read and Spoken checked, and the state profile's code in both state fields. It runs last in
    ''' the Load handler because it depends on mDefaultLanguage and mStateProfile being loaded
    ''' already.
    ''' </summary>
    Private Sub Initialize()

        Try
            Me.Text = FormTitle

            txtResidenceAddress.Text = String.Empty
            ' Clearing the county and city here raises their SelectedIndexChanged handlers; the
            ' city handler does nothing while mLoadingForm is set.
            cboResidenceCounty.SelectedIndex = -1
            cboResidenceCity.SelectedIndex = -1
            umeResidenceZip.Text = String.Empty
            txtMailingAddress.Text = String.Empty
            txtMailingCity.Text = String.Empty
            umeMailingZip.Text = String.Empty
            ucboHeardAboutWIC.Value = Nothing
            ucboRelationship.Value = Nothing
            ucboEducationLevel.Value = Nothing
            ucboMaritalStatus.Value = Nothing
            ucboRegisterToVote.Value = Nothing
            umeTelephone1.Text = String.Empty
            txtComment1.Text = String.Empty
            umeTelephone2.Text = String.Empty
            txtComment2.Text = String.Empty
            cboLanguage2.SelectedIndex = -1
            chkLanguage2Read.Checked = False
            chkLanguage2Spoken.Checked = False
            chkNeedInterpreter.Checked = False
            cboReason.SelectedIndex = -1


            ''Default language comes from the clinic the user is assigned to.
            cboLanguage1.SelectedValue = mDefaultLanguage

            ' Both checkboxes follow whether a language ended up selected: checked when the
            ' default matched an entry, cleared when nothing is selected.
            If Not cboLanguage1.SelectedValue Is Nothing Then
                chkLanguage1Read.Checked = True
            Else
                chkLanguage1Read.Checked = False
            End If

            If Not cboLanguage1.SelectedValue Is Nothing Then
                chkLanguage1Spoken.Checked = True
            Else
                chkLanguage1Spoken.Checked = False
            End If

            ' Setting the residence state raises umeResidenceState_TextChanged. That handler,
            ' through OnStateCodeChange, either loads the county list for this state or disables
            ' county, city and ZIP, so the county list is first filled here and not by a loader in
            ' the Load handler.
            umeMailingState.Text = mStateProfile.StateCode
            umeResidenceState.Text = mStateProfile.StateCode


        Catch ex As Exception
            Throw (ex)
        End Try
    End Sub

    ''' <summary>
    ''' Loads all counties from the cache, keeps those whose StateCode equals the residence state
    ''' text, sorts them by name and binds them with CountyCode as the value, with none selected.
    ''' The city is then disabled and cleared because its list belonged to the old county. The ZIP
    ''' is cleared as well unless a ZIP-driven update is running.
    ''' </summary>
    Private Sub LoadResidenceCounty()
        Dim counties As Wic.Utilities.Counties
        Dim filters As DRALENIA.BPDS.DataAccess.Filters
        Dim localReferenceData As LocalCache.LocalReferenceData

        Try
            'Remove event handler to prevent cascade of events.  We want to reload the
            'controls without triggering the events.
            RemoveHandler cboResidenceCounty.SelectedIndexChanged, AddressOf cboResidenceCounty_SelectedIndexChanged

            localReferenceData = New LocalCache.LocalReferenceData
            counties = New Wic.Utilities.Counties
            localReferenceData.GetData(LocalCache.LocalReferenceData.TableEnum.County, Wic.Utilities.Mapping.CountyMapping.GetMappings, counties, Nothing, False)

            'Populate the tenant county options based on the user selected state.
            'An agency/clinic can have tenants from multiple states so the county
            'selection can contain more than one state.

            ''NOTE that no need to add mixed state(STAT) for "clinic-database" when clinic user logs in
            ''This is another table will load only 1 time when clinic user logs in.
            filters = New DRALENIA.BPDS.DataAccess.Filters
            ' Compares against the state text exactly as entered; a code that matches no county
            ' leaves an empty list.
            filters.Add(New DRALENIA.BPDS.DataAccess.Filter("StateCode", DRALENIA.BPDS.DataAccess.OperatorType.And, umeResidenceState.Text), DRALENIA.BPDS.DataAccess.ComparerType.Equals)
            counties = CType(counties.Search(filters), Wic.Utilities.Counties)
            counties.Sort("Name", DRALENIA.BPDS.DataAccess.SortDirection.Ascending)
            filters = Nothing
            localReferenceData = Nothing

            With cboResidenceCounty
                .BindingContext = New BindingContext()
                .DataSource = counties
                .ValueMember = "CountyCode"
                .DisplayMember = "Name"
                .SelectedIndex = -1
            End With
            Me.EnableCity(False, True)
            ' When OnZipCodeChange changes the state, this reload must not clear the ZIP the user
            ' has just typed, so the ZIP is left alone while mUpdatingZIP is set.
            If Me.mUpdatingZIP = False Then
                Me.EnableZIP(False, True)
            End If

        Catch ex As Exception
            Throw (ex)
        Finally
            AddHandler cboResidenceCounty.SelectedIndexChanged, AddressOf cboResidenceCounty_SelectedIndexChanged
            counties = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Loads all municipalities from the cache, keeps those in the selected county, sorts them by
    ''' name and binds them with LocalMunicipalityId as the value. It is called only from the county
    ''' handler when a county is selected, and that handler sets mUpdatingCounty around the call, so
    ''' resetting the city selection here does not start ZIP population.
    ''' </summary>
    Private Sub LoadResidenceCity()
        Dim cities As Wic.Utilities.LocalMunicipalities = New Wic.Utilities.LocalMunicipalities
        Dim localReferenceData As LocalCache.LocalReferenceData = New LocalCache.LocalReferenceData
        Dim filters As DRALENIA.BPDS.DataAccess.Filters = New DRALENIA.BPDS.DataAccess.Filters

        Try
            localReferenceData.GetData(LocalCache.LocalReferenceData.TableEnum.LocalMunicipality, Wic.Utilities.Mapping.LocalMunicipalityMapping.GetMappings, cities, Nothing, False)

            filters.Add(New DRALENIA.BPDS.DataAccess.Filter("CountyCode", DRALENIA.BPDS.DataAccess.OperatorType.And, CType(cboResidenceCounty.SelectedValue, String)), DRALENIA.BPDS.DataAccess.ComparerType.Equals)
            cities = CType(cities.Search(filters), Wic.Utilities.LocalMunicipalities)
            cities.Sort("Name", DRALENIA.BPDS.DataAccess.SortDirection.Ascending)
            localReferenceData = Nothing
            filters = Nothing

            With cboResidenceCity
                .BindingContext = New BindingContext()
                .DataSource = cities
                ' This id is what SaveHousehold stores as both municipality codes and what
                ' PopulateResidenceZIP filters the ZIP table on.
                .ValueMember = "LocalMunicipalityId"
                .DisplayMember = "Name"
                .SelectedIndex = -1
            End With

        Catch ex As Exception
            Throw (ex)
        Finally
            cities = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Decides whether the county and city fields apply. The residence state text is compared,
    ''' exactly, with the ExternalID of each CountyState dictionary entry. On a match the county is
    ''' enabled and reloaded; otherwise county and city are disabled and cleared, and so is the ZIP
    ''' unless a ZIP-driven update is running.
    ''' </summary>
    Private Sub OnStateCodeChange()
        'Based on the currently selected state
        'check if the state is one of the county states
        'if yes then load counties based on that state

        Dim states As LocalCache.DictionaryListItems
        Dim countyStates As Boolean = False
        Dim ctr As Integer

        Try
            states = LocalCache.Dictionary.GetList(LocalCache.Dictionary.DictionaryCategoryEnum.CountyState, False, False)

            ' Linear scan that stops at the first match; an empty dictionary leaves countyStates
            ' False.
            For ctr = 0 To states.Count - 1
                If states.Item(ctr).ExternalID = umeResidenceState.Text Then
                    countyStates = True

                    Exit For
                End If
            Next ctr

            If countyStates Then
                ' The current selection is kept here without clearing, because LoadResidenceCounty
                ' rebinds the list straight afterwards.
                EnableCounty(True, False)
                LoadResidenceCounty()
            Else
                EnableCounty(False, True)
                EnableCity(False, True)
                If Me.mUpdatingZIP = False Then
                    EnableZIP(False, True)
                End If


            End If
        Catch ex As Exception
            Throw (ex)
        Finally
            states = Nothing
        End Try

    End Sub

    ''' <summary>
    ''' Turns a typed ZIP into state, county and city. It runs only when the raw ZIP has 5 or 9
    ''' digits and no ZIP or county update is in progress. mUpdatingZIP stays set for the whole
    ''' lookup, so the state, county and city changes it makes do not clear the ZIP; the Finally
    ''' block resets the flag.
    ''' </summary>
    Public Sub OnZipCodeChange()
        Dim cityStateCounty As Wic.Utilities.CountyCityByZip = New Wic.Utilities.CountyCityByZip
        Dim citySelection As Wic.Utilities.CountyCityByZipItems = New Wic.Utilities.CountyCityByZipItems
        Dim localReferenceData As LocalCache.LocalReferenceData
        Dim filters As DRALENIA.BPDS.DataAccess.Filters
        Dim enteredZipCode As String
        Dim resultsListItems As String
        Dim numberOfEntries As Integer
        Dim cityNameList As String
        Dim citiesFoundIn As Wic.Utilities.CountyCityByZip
        Dim listedCities As New System.Collections.Generic.List(Of Wic.Utilities.CountyCityByZip)
        Dim ZIPCodePassed As Boolean

        Try
            ''when zip code is changed, the changed zip code will be verified against zip codes table and based on which the county and city will be populated
            If (umeResidenceZip.GetText(Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw).Length = 5 Or umeResidenceZip.GetText(Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw).Length = 9) And Me.mUpdatingZIP = False And Me.mUpdatingCounty = False Then
                ' Has to be set before any programmatic change below, because each change raises
                ' handlers that check this flag.
                Me.mUpdatingZIP = True
                enteredZipCode = umeResidenceZip.GetText(Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw).Trim
                filters = New DRALENIA.BPDS.DataAccess.Filters
                filters.Add(New DRALENIA.BPDS.DataAccess.Filter("ZipCode", DRALENIA.BPDS.DataAccess.OperatorType.And, enteredZipCode), DRALENIA.BPDS.DataAccess.ComparerType.Equals)

                localReferenceData = New LocalCache.LocalReferenceData
                ' The filter is passed to GetData here, so only rows for this ZIP are loaded.
                localReferenceData.GetData(LocalCache.LocalReferenceData.TableEnum.CountyCityByZip, Wic.Utilities.Mapping.CountyCityByZipMapping.GetMappings, citySelection, filters, False)

                ''TT# 1303 - Allow to Enter Zip+4

                If citySelection.Count = 0 And enteredZipCode.Length > 5 Then
                    ' When a 9-digit ZIP finds nothing, the lookup is retried on its first five
                    ' digits; for example, 123456789 is retried as 12345.
                    enteredZipCode = enteredZipCode.Substring(0, 5)

                    filters = New DRALENIA.BPDS.DataAccess.Filters()
                    filters.Add(New DRALENIA.BPDS.DataAccess.Filter("ZipCode", DRALENIA.BPDS.DataAccess.OperatorType.And, enteredZipCode), DRALENIA.BPDS.DataAccess.ComparerType.Equals)

                    localReferenceData.GetData(LocalCache.LocalReferenceData.TableEnum.CountyCityByZip, Wic.Utilities.Mapping.CountyCityByZipMapping.GetMappings, citySelection, filters, False)
                End If

                ' Zero rows changes nothing on the form; one or more rows use the first row for
                ' the single-match case below.
                If citySelection.Count >= 1 Then
                    ''We are getting only one record and hence using the first record to fetch the data
                    cityStateCounty = citySelection.Item(0)

                    'TT#2699 - Verfiy Change ID allows errors to be silently changed
                    'The requirements also state that if a ZIP code has several cities, then the user should
                    'be prompted to choose the appropriate city upon leaving the control.  The issue is this only
                    'works with an 84xxx ZIP code currently.  We need to check the city count to see if it's 1 (the
                    'condition may need a second look).
                    If citySelection.Count = 1 And cityStateCounty.CountyCode <> String.Empty And cityStateCounty.City <> String.Empty Then
                        'TT 6656 Changing the state code in change of ID screen does not re-validate ZIP code
                        If umeResidenceState.Text <> cityStateCounty.StateCode Then
                            ' Reached only when exactly one row exists and it has both a county
                            ' and a city. The new state text raises TextChanged, which reloads the
                            ' counties for that state; the ZIP survives because mUpdatingZIP is
                            ' set.
                            umeResidenceState.Text = cityStateCounty.StateCode
                        End If

                        'TT #3109 - Change ID screens - both losing both source and destination tenant county name
                        'If the county code is already set to the same county, then we don't need to reset it.
                        If cboResidenceCounty.SelectedValue <> cityStateCounty.CountyCode Then
                            ' Assigning the county raises the county handler, which the reload
                            ' above has reattached; it loads that county's cities before the city
                            ' is set on the next line.
                            cboResidenceCounty.SelectedValue = cityStateCounty.CountyCode
                        End If
                        ' The city combo's value member is LocalMunicipalityId, so this selects an
                        ' entry only when City holds an id that exists in the freshly loaded list.
                        cboResidenceCity.SelectedValue = cityStateCounty.City
                    End If

                    'Now we need to check the city list to see if any more than one city is returned.
                    'If so, display a list to let the user choose the proper city and state (currently
                    'we don't allow the user to change the attached state)
                    If citySelection.Count > 1 Then
                        'Need first to assume that we need to validate the city.  When changing county, this
                        'chain of events is triggered, but we no longer need to verify the city.
                        ZIPCodePassed = True

                        'Using sorted list issue here.  If the order is different with same data, the results set will
                        'not match the filter
                        citySelection.Sort("CityNameCountyName", DRALENIA.BPDS.DataAccess.SortDirection.Ascending)

                        ' With several rows, the picker is skipped if the current city and county
                        ' names already equal one row; otherwise the distinct "City in County
                        ' county ST" entries are collected as a pipe-delimited list.
                        resultsListItems = ""
                        cityNameList = ""
                        numberOfEntries = 0

                        For Each citiesFoundIn In citySelection
                            'I believe that this code is used to prevent the prompt when we enter a combination
                            'that includes a city name, but doesn't include an acronym for a = city ZIP combination.
                            If cboResidenceCity.Text = citiesFoundIn.CityName And _
                            cboResidenceCounty.Text = citiesFoundIn.CountyName Then
                                ZIPCodePassed = False
                                Exit For
                            Else
                                'Currently refers to county state index.  When multi-state agencys are supported, this will
                                'need a generic state index.
                                cityNameList = citiesFoundIn.CityName & " in " & citiesFoundIn.CountyName & " county " & citiesFoundIn.StateCode
                                ' Wrapping both sides in pipes makes this a whole-entry match. For
                                ' example, with the list "|A in X county ST", searching "|A in X
                                ' county ST|" in "|A in X county ST|" finds the duplicate and
                                ' skips it.
                                If (resultsListItems & "|").IndexOf("|" & cityNameList & "|") = -1 Then
                                    resultsListItems = resultsListItems & "|" & cityNameList
                                    ' listedCities and numberOfEntries grow only together with
                                    ' resultsListItems, so the picker's index N maps to
                                    ' listedCities(N).
                                    listedCities.Add(citiesFoundIn)
                                    numberOfEntries = numberOfEntries + 1
                                End If
                            End If
                        Next

                        If resultsListItems.Length > 1 Then
                            ' Drops the leading pipe: "|A…|B…" becomes "A…|B…"; an empty list
                            ' stays empty.
                            resultsListItems = resultsListItems.Substring(1)
                        End If

                        If ZIPCodePassed = True Then
                            'Fix for outlook 138,now user can able to add the zip code without zipcode+4 identifier
                            If enteredZipCode.Length > 5 Then
                                ' For display only: 123456789 is shown as 12345-6789. A ZIP
                                ' already cut to five digits by the retry is shown as is.
                                enteredZipCode = enteredZipCode.Substring(0, 5) & "-" & enteredZipCode.Substring(5, 4)
                            End If

                            Dim listTitle As String = "ZIP code '" & enteredZipCode & "' includes multiple cities." & vbCrLf & "Please select a city from the list and click OK" & vbCrLf & "or click Cancel and enter a different ZIP code."
                            Dim selectFromList As New Windows.Common.frmListPicker(listTitle, resultsListItems, "Cities", Me.Text, Me.Icon)
                            Dim result As DialogResult

                            result = selectFromList.ShowDialog
                            If result = System.Windows.Forms.DialogResult.OK Then
                                ' An index outside 0 to numberOfEntries-1 is treated as no choice,
                                ' and focus returns to the ZIP.
                                If selectFromList.SelectedItem >= 0 And selectFromList.SelectedItem < numberOfEntries Then
                                    umeResidenceState.Text = listedCities(selectFromList.SelectedItem).StateCode

                                    'Sorted list selection
                                    cboResidenceCounty.Text = listedCities(selectFromList.SelectedItem).CountyName
                                    cboResidenceCity.Text = listedCities(selectFromList.SelectedItem).CityName
                                Else
                                    umeResidenceZip.Focus()
                                End If
                            Else
                                ' On Cancel both city and ZIP are re-enabled and cleared, so the
                                ' user has to enter a different ZIP or pick a city.
                                EnableCity(True, True)
                                EnableZIP(True, True)
                                umeResidenceZip.Focus()
                            End If
                            selectFromList.Dispose()
                        End If
                    End If
                End If
            Else
                'TT#2699 - Verfiy Change ID allows errors to be silently changed
                'Ensure that we're through entering the ZIP before we complain that it's
                'too short.  As it is, the message pops up while entering the first
                'digit while tabbing into the control and when applying the change ID
                'via the "same as agency" button.
                'TT 2714 No Warning when entering an invalid ZIP Code
                If umeResidenceZip.GetText(Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw).Trim.Length > 5 And umeResidenceZip.GetText(Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw).Trim.Length < 9 Then
                    ' Covers a ZIP of 6 to 8 raw digits that is only part of a ZIP+4; 1 to 4
                    ' digits raise no message.
                    MsgBox("The entry for ZIP code is invalid." & vbCrLf & "Please enter a complete ZIP code.", MsgBoxStyle.Exclamation, "Invalid ZIP code")
                    umeResidenceZip.Focus()
                End If
            End If

        Catch ex As Exception
            Throw (ex)
        Finally
            'Reset update flag
            Me.mUpdatingZIP = False
            cityStateCounty = Nothing
        End Try
    End Sub

    'Loads the area code, default language and county of the clinic the user is logged in to,
    'from the list of all clinics in the current agency.
    Private Sub LoadClinicAssigned()
        ' Finds this clinic among the agency's service sites and copies its area code, default
        ' language and county code into the member fields. If no site matches, the fields keep
        ' their previous values.
        Dim serviceSites As Wic.Utilities.ServiceSites
        Dim filters As DRALENIA.BPDS.DataAccess.Filters
        Dim localReferenceData As LocalCache.LocalReferenceData

        Dim ctr As Integer

        Try
            localReferenceData = New LocalCache.LocalReferenceData
            serviceSites = New Wic.Utilities.ServiceSites
            localReferenceData.GetData(LocalCache.LocalReferenceData.TableEnum.ServiceSite, Wic.Utilities.Mapping.ServiceSiteMapping.GetMappings, serviceSites, Nothing, False)

            filters = New DRALENIA.BPDS.DataAccess.Filters()
            filters.Add(New DRALENIA.BPDS.DataAccess.Filter("AgencyId", DRALENIA.BPDS.DataAccess.OperatorType.And, mCurrentAgencyId), DRALENIA.BPDS.DataAccess.ComparerType.Equals)
            ' Filtering by agency first keeps the scan below limited to this agency's sites.
            serviceSites = CType(serviceSites.Search(filters), Wic.Utilities.ServiceSites)
            localReferenceData = Nothing
            filters = Nothing

            If serviceSites.Count > 0 Then
                For ctr = 0 To serviceSites.Count - 1
                    ' The first site whose id matches wins and the scan ends.
                    If serviceSites.Item(ctr).ServiceSiteId = mCurrentClinicId Then
                        mAreaCode = serviceSites.Item(ctr).Areacode
                        mDefaultLanguage = serviceSites.Item(ctr).DefaultLanguageCode
                        mResidenceCounty = serviceSites.Item(ctr).CountyCode
                        Exit For
                    End If
                Next ctr
            End If

        Catch ex As Exception
            Throw (ex)
        Finally
            serviceSites = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Binds the reason list with nothing selected. Verify requires a choice, and btnOK_Click sends
    ''' its ExternalID value to SaveHouseholdChange.
    ''' </summary>
    Private Sub LoadReasonChange()
        Dim reasons As LocalCache.DictionaryListItems

        Try
            reasons = LocalCache.Dictionary.GetList(LocalCache.Dictionary.DictionaryCategoryEnum.IDReasonChange, False, False)
            With cboReason
                .BindingContext = New BindingContext()
                .DataSource = reasons
                .ValueMember = "ExternalID"
                .DisplayMember = "Description"
                .SelectedIndex = -1
            End With
            reasons = Nothing

        Catch ex As Exception
            Throw (ex)
        End Try
    End Sub

    ''' <summary>
    ''' Gathers every broken rule into one collection and, if any exist, throws a
    ''' FormVerificationException from the Finally block; the caller then skips the save. The rules
    ''' come from the household's own Verify, the ZIP lookup, the authorized representative's first
    ''' and last name, and the reason. SaveHousehold has to run first so that mHousehold holds the
    ''' current form values.
    ''' </summary>
    Private Sub Verify()
        Dim resourceManager As Wic.Common.ResourceManager = New Wic.Common.ResourceManager
        Dim brokenRuleCollection As DRALENIA.BPDS.Rules = New DRALENIA.BPDS.Rules

        Try
            'Verify the user input and display any broken rules 
            brokenRuleCollection.Clear()

            'In order to be able to load errorProvider from set of codes
            'We first clear all 
            Me.ClearHalo()

            ' Checks the values that SaveHousehold has just copied in; its broken rules are merged
            ' into this form's collection below.
            mHousehold.Verify()

            ' Begin TT#1771 - Verify is not working on this change id form
            If Me.mHousehold.BrokenRules.Count > 0 Then
                Dim brokenRule As New DRALENIA.BPDS.Rule
                For Each brokenRule In Me.mHousehold.BrokenRules
                    brokenRuleCollection.Add(brokenRule)
                Next
            End If
            ' End TT#1771

            'Begin TT#1764: Cannot leave Change ID screen if Zip+4 is entered.
            If umeResidenceZip.Text.Length >= 5 Then

                ' This check runs when the display text has at least five characters. The display
                ' text can include mask literals, while the lookup below uses only the raw digits.
                Dim filters As DRALENIA.BPDS.DataAccess.Filters
                Dim cityByCountyItem As Wic.Utilities.CountyCityByZipItems
                Dim localReferenceData As LocalCache.LocalReferenceData
                Dim inputZipCode As String

                filters = New DRALENIA.BPDS.DataAccess.Filters
                cityByCountyItem = New Wic.Utilities.CountyCityByZipItems
                localReferenceData = New LocalCache.LocalReferenceData
                inputZipCode = Me.umeResidenceZip.GetText(Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw).Trim

                filters.Add(New DRALENIA.BPDS.DataAccess.Filter("ZipCode", DRALENIA.BPDS.DataAccess.OperatorType.And, inputZipCode), DRALENIA.BPDS.DataAccess.ComparerType.Equals)
                ' Same 9-digit-then-5-digit lookup as OnZipCodeChange, so a ZIP+4 that is not in
                ' the table still validates on its first five digits.
                localReferenceData.GetData(LocalCache.LocalReferenceData.TableEnum.CountyCityByZip, Wic.Utilities.Mapping.CountyCityByZipMapping.GetMappings, cityByCountyItem, filters, False)

                'TT# 1303 - Allow to Enter Zip+4
                If cityByCountyItem.Count = 0 And inputZipCode.Length > 5 Then
                    inputZipCode = inputZipCode.Substring(0, 5)

                    filters = New DRALENIA.BPDS.DataAccess.Filters()
                    filters.Add(New DRALENIA.BPDS.DataAccess.Filter("ZipCode", DRALENIA.BPDS.DataAccess.OperatorType.And, inputZipCode), DRALENIA.BPDS.DataAccess.ComparerType.Equals)

                    localReferenceData.GetData(LocalCache.LocalReferenceData.TableEnum.CountyCityByZip, Wic.Utilities.Mapping.CountyCityByZipMapping.GetMappings, cityByCountyItem, filters, False)
                End If

                If cityByCountyItem.Count = 0 Then
                    ' Tied to the ResidenceZip control name, so the message appears against the
                    ' ZIP field.
                    brokenRuleCollection.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, "ZIP code '" & inputZipCode & "' is unknown.", String.Empty, "ResidenceZip")
                Else
                    ' Starts True and stays True only if no row's city and county names both equal
                    ' the selected combo texts; True adds the error. For example, rows for city A
                    ' in county X with city B selected give "ZIP code '12345' is invalid for the
                    ' city and county."
                    Dim isValidZipCode As Boolean = True
                    For Each item As Wic.Utilities.CountyCityByZip In cityByCountyItem
                        'TT #1893 The Zip code validation is using the city name and the county name from the cityByZipCodeItem list and not based on the names selected from the dropdowns
                        If item.CityName = cboResidenceCity.Text And item.CountyName = cboResidenceCounty.Text Then
                            isValidZipCode = False
                        End If
                    Next

                    If isValidZipCode = True Then
                        ' Only the first five digits are shown in the message, even for a ZIP+4.
                        brokenRuleCollection.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, "ZIP code '" & inputZipCode.Substring(0, 5) & "' is invalid for the city and county.", String.Empty, "ResidenceZip")
                    End If
                End If
            End If
            'End TT#1764 
            If txtAuthRepFirst.Text = "" Then
                ' The shared required-field message has its {Control Label} placeholder replaced
                ' with the field's caption.
                brokenRuleCollection.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, resourceManager.GetString(10032D).Replace("{Control Label}", "First Name"), String.Empty, "AuthRepFirst")
            End If
            If txtAuthRepLast.Text = "" Then
                brokenRuleCollection.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, resourceManager.GetString(10032D).Replace("{Control Label}", "Last Name"), String.Empty, "AuthRepLast")
            End If

            ' Checked by index, so a reason must be chosen from the list.
            If cboReason.SelectedIndex = -1 Then
                brokenRuleCollection.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, resourceManager.GetString(10032D).Replace("{Control Label}", "Reason"), String.Empty, "Reason")
            End If

        Catch ex As Exception
            ' Any unexpected failure becomes an error rule with no control name, so it also ends
            ' as a verification failure rather than a save.
            brokenRuleCollection.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, ex.Message, String.Empty, String.Empty)
        Finally
            ' Thrown only when at least one rule was collected; an empty collection lets
            ' btnOK_Click go on to the service save.
            If brokenRuleCollection.Count > 0 Then
                Throw New DRALENIA.BPDS.FormVerificationException(brokenRuleCollection)
            End If
            resourceManager = Nothing
            brokenRuleCollection = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Copies the controls into mHousehold. A combo with nothing selected becomes an empty string;
    ''' ZIPs, phones and the mailing state use raw masked text without literals; the selected city
    ''' id is written to both municipality codes. Exceptions are rethrown to btnOK_Click, which then
    ''' skips Verify and the save.
    ''' </summary>
    Private Sub SaveHousehold()
        Try

            mHousehold.Address = txtResidenceAddress.Text.Trim
            If Not cboResidenceCounty.SelectedValue Is Nothing Then
                mHousehold.CountyCode = CType(cboResidenceCounty.SelectedValue, String)
            Else
                mHousehold.CountyCode = String.Empty
            End If

            If Not cboResidenceCity.SelectedValue Is Nothing Then
                mHousehold.LocalMunicipalityCode = CType(cboResidenceCity.SelectedValue, String)
            Else
                mHousehold.LocalMunicipalityCode = String.Empty
            End If

            ' The local municipality and the legal municipality both take the same residence city
            ' id.
            If Not cboResidenceCity.SelectedValue Is Nothing Then
                mHousehold.LegalMunicipalityCode = CType(cboResidenceCity.SelectedValue, String)
            Else
                mHousehold.LegalMunicipalityCode = String.Empty
            End If

            mHousehold.State = umeResidenceState.Text.Trim

            ' Stored as raw digits, for example 123450000 after the Leave handler has padded a
            ' five-digit entry.
            mHousehold.Zip = umeResidenceZip.GetText(Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw).Trim

            mHousehold.MailAddress = txtMailingAddress.Text.Trim
            mHousehold.MailCity = txtMailingCity.Text.Trim
            mHousehold.MailState = umeMailingState.GetText(Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw).Trim
            mHousehold.MailZip = umeMailingZip.GetText(Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw).Trim

            If Not ucboHeardAboutWIC.Value Is Nothing Then
                mHousehold.LearnedOfWicCode = ucboHeardAboutWIC.Value.ToString
            Else
                mHousehold.LearnedOfWicCode = String.Empty
            End If

            If Not ucboRelationship.Value Is Nothing Then
                mHousehold.AuthRepRelationship = ucboRelationship.Value.ToString
            Else
                mHousehold.AuthRepRelationship = String.Empty
            End If

            If Not ucboMaritalStatus.Value Is Nothing Then
                mHousehold.AuthRepMaritalStatus = ucboMaritalStatus.Value.ToString
            Else
                mHousehold.AuthRepMaritalStatus = String.Empty
            End If

            If Not ucboEducationLevel.Value Is Nothing Then
                mHousehold.AuthRepEducationLevel = ucboEducationLevel.Value.ToString
            Else
                mHousehold.AuthRepEducationLevel = String.Empty
            End If
            If Not ucboRegisterToVote.Value Is Nothing Then
                mHousehold.AuthRepRegisterToVote = ucboRegisterToVote.Value.ToString
            Else
                mHousehold.AuthRepRegisterToVote = String.Empty
            End If

            ' Names and phone comments are stored untrimmed, unlike the address fields above.
            mHousehold.AuthRepLastName = txtAuthRepLast.Text
            mHousehold.AuthRepFirstName = txtAuthRepFirst.Text
            mHousehold.AuthRepMiddleInitial = txtAuthRepMI.Text

            mHousehold.Telephone1 = umeTelephone1.GetText(Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw).Trim
            mHousehold.TelephoneCommentOne = txtComment1.Text
            mHousehold.Telephone2 = umeTelephone2.GetText(Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw).Trim
            mHousehold.TelephoneCommentTwo = txtComment2.Text
            ' An empty language code is used when no language is selected; the Read and Spoken
            ' flags are saved either way.
            If cboLanguage1.SelectedValue Is Nothing Then
                mHousehold.Language1Code = ""
            Else
                mHousehold.Language1Code = CType(cboLanguage1.SelectedValue, String)
            End If
            If chkLanguage1Read.Checked Then
                mHousehold.Language1Read = True
            Else
                mHousehold.Language1Read = False
            End If
            If chkLanguage1Spoken.Checked Then
                mHousehold.Language1Spoken = True
            Else
                mHousehold.Language1Spoken = False
            End If

            If cboLanguage2.SelectedValue Is Nothing Then
                mHousehold.Language2Code = ""
            Else
                mHousehold.Language2Code = CType(cboLanguage2.SelectedValue, String)
            End If
            If chkLanguage2Read.Checked Then
                mHousehold.Language2Read = True
            Else
                mHousehold.Language2Read = False
            End If
            If chkLanguage2Spoken.Checked Then
                mHousehold.Language2Spoken = True
            Else
                mHousehold.Language2Spoken = False
            End If
            If chkNeedInterpreter.Checked Then
                mHousehold.IsInterpreterNeeded = True
            Else
                mHousehold.IsInterpreterNeeded = False
            End If

        Catch ex As Exception
            Throw (ex)
        End Try
    End Sub

    ''' <summary>
    ''' Enables or disables the city label and combo together; with Clear, the selection is reset,
    ''' which raises the city handler, and that handler does nothing while no city is selected.
    ''' </summary>
    Private Sub EnableCity(ByVal Enabled As Boolean, ByVal Clear As Boolean)
        lblCity.Enabled = Enabled
        cboResidenceCity.Enabled = Enabled
        If Clear Then
            cboResidenceCity.SelectedIndex = -1
            cboResidenceCity.SelectedIndex = -1
            cboResidenceCity.Refresh()
        End If

    End Sub
    ''' <summary>
    ''' Same as EnableCity, for the county label and combo; clearing raises the county handler.
    ''' </summary>
    Private Sub EnableCounty(ByVal Enabled As Boolean, ByVal Clear As Boolean)
        lblCounty.Enabled = Enabled
        cboResidenceCounty.Enabled = Enabled
        If Clear Then
            cboResidenceCounty.SelectedIndex = -1
            cboResidenceCounty.SelectedIndex = -1
            cboResidenceCounty.Refresh()
        End If

    End Sub
    ''' <summary>
    ''' Clearing changes only the text; it does not raise the Leave handler, so no ZIP lookup
    ''' follows.
    ''' </summary>
    Private Sub EnableZIP(ByVal Enabled As Boolean, ByVal Clear As Boolean)
        lblResidenceZip.Enabled = Enabled
        umeResidenceZip.Enabled = Enabled
        If Clear Then
            umeResidenceZip.Text = ""
            umeResidenceZip.Refresh()
        End If

    End Sub

    ''' <summary>
    ''' Proposes a ZIP once both county and city are selected and no update is running. It looks up
    ''' ZIP rows by county code and municipality id. One row fills the ZIP if it is blank or has a
    ''' different five-digit prefix; several rows open a picker unless the current prefix is already
    ''' among them; no rows clear the ZIP and ask the user to contact the help desk.
    ''' </summary>
    Private Sub PopulateResidenceZIP()
        Dim cityByCountyItem As Wic.Utilities.CountyCityByZipItems = New Wic.Utilities.CountyCityByZipItems
        Dim localReferenceData As LocalCache.LocalReferenceData = New LocalCache.LocalReferenceData
        Dim filters As DRALENIA.BPDS.DataAccess.Filters = New DRALENIA.BPDS.DataAccess.Filters

        Try
            'Provide the zip code default only when the complete address (county and city) is provided
            If cboResidenceCounty.SelectedValue.ToString <> "" And cboResidenceCity.SelectedValue.ToString <> "" And Me.mUpdatingZIP = False And Me.mUpdatingCounty = False Then
                filters.Add(New DRALENIA.BPDS.DataAccess.Filter("CountyCd", DRALENIA.BPDS.DataAccess.OperatorType.And, cboResidenceCounty.SelectedValue.ToString), DRALENIA.BPDS.DataAccess.ComparerType.Equals)
                filters.Add(New DRALENIA.BPDS.DataAccess.Filter("LocalMunicipalityID", DRALENIA.BPDS.DataAccess.OperatorType.And, cboResidenceCity.SelectedValue.ToString), DRALENIA.BPDS.DataAccess.ComparerType.Equals)
                localReferenceData.GetData(LocalCache.LocalReferenceData.TableEnum.CountyCityByZip, Wic.Utilities.Mapping.CountyCityByZipMapping.GetMappings, cityByCountyItem, filters, False)

                If Not cityByCountyItem Is Nothing Then
                    If cityByCountyItem.Count = 1 Then
                        ' "-" counts as empty because the masked display text can be just the
                        ' literal.
                        Dim blnZipCodeError As Boolean = ((umeResidenceZip.Text = "") Or (umeResidenceZip.Text = "-"))
                        ' An Integer despite its name: 1 when the ZIP text has at least five
                        ' characters and its prefix differs from the row's ZIP, otherwise 0. For
                        ' example, 98765… against row 12345 gives 1; text shorter than five
                        ' characters gives 0.
                        Dim blnZipCodeChanged As Integer = If(umeResidenceZip.Text.Length < 5 OrElse umeResidenceZip.Text.Substring(0, 5) = cityByCountyItem.Item(0).ZipCode, 0, 1)

                        If blnZipCodeError Or blnZipCodeChanged Then
                            ' Pads to nine digits: 12345 becomes 123450000, matching what the
                            ' Leave handler does.
                            umeResidenceZip.Text = cityByCountyItem.Item(0).ZipCode & "0000"
                        End If
                    Else
                        If cityByCountyItem.Count > 1 Then
                            Dim ZIPCodePassed As Boolean = True
                            ' Sorted by ZIP so the picker lists the ZIPs in ascending order.
                            cityByCountyItem.Sort("ZipCode", DRALENIA.BPDS.DataAccess.SortDirection.Ascending)
                            Dim resultsListItems As String = ""
                            Dim numberOfEntries As Integer = 0
                            For Each cityStateCounty As Wic.Utilities.CountyCityByZip In cityByCountyItem
                                ' A ZIP whose prefix already matches any row for this city is
                                ' accepted without a prompt.
                                If umeResidenceZip.Text.Length >= 5 AndAlso umeResidenceZip.Text.Substring(0, 5) = cityStateCounty.ZipCode Then
                                    ZIPCodePassed = False
                                    Exit For
                                Else
                                    ' Deduplicates by substring search on the ZIP; for example, a
                                    ' second 12345 row is skipped once "|12345" is in the list.
                                    If resultsListItems.IndexOf(cityStateCounty.ZipCode) = -1 Then
                                        resultsListItems = resultsListItems & "|" & cityStateCounty.ZipCode
                                        numberOfEntries = numberOfEntries + 1
                                    End If
                                End If
                            Next
                            If resultsListItems.Length > 1 Then
                                resultsListItems = resultsListItems.Substring(1)
                            End If

                            If ZIPCodePassed = True Then
                                Dim listTitle As String = cboResidenceCity.Text & " spans multiple ZIP codes." & vbCrLf & _
                     "Please select a ZIP code from the list and click OK" & vbCrLf & _
                     "or click Cancel and select a different city."
                                Dim selectFromList As New Windows.Common.frmListPicker(listTitle, resultsListItems, "ZIP Codes", Me.Text, Me.Icon)
                                With selectFromList
                                    Dim result As DialogResult = .ShowDialog()
                                    If result = System.Windows.Forms.DialogResult.OK Then
                                        If CType(.SelectedItem, Integer) >= 0 And CType(.SelectedItem, Integer) < numberOfEntries Then
                                            ' The picker index maps straight onto the split list
                                            ' because entries were appended in the same order they
                                            ' are counted.
                                            umeResidenceZip.Text = resultsListItems.Split("|"c)(CType(.SelectedItem, Integer)) & "0000"
                                        Else
                                            cboResidenceCity.Focus()
                                        End If
                                    Else
                                        'Since the user select cancel option don't provide the zip code and also check with selectedIndexchange event
                                        mUpdatingZIP = True
                                        EnableCity(True, True)
                                        EnableZIP(True, True)
                                        cboResidenceCity.Focus()
                                        mUpdatingZIP = False
                                    End If
                                End With

                                selectFromList.Dispose()
                            End If
                        Else
                            ' Reached when no ZIP row matches this county and city.
                            umeResidenceZip.Text = ""
                            MsgBox("The ZIP code for this city must be added to the database. Please contact the help desk.", MsgBoxStyle.Exclamation, Me.Text)
                        End If
                    End If
                Else
                    umeResidenceZip.Text = ""
                    MsgBox("The ZIP code for this city must be added to the database. Please contact the help desk.", MsgBoxStyle.Exclamation, Me.Text)
                End If
            Else
                ' When the county or city is blank, the ZIP is cleared unless a ZIP or county
                ' update is in progress.
                If Me.mUpdatingZIP = False And Me.mUpdatingCounty = False Then
                    umeResidenceZip.Text = ""
                End If
            End If
        Catch ex As Exception
            Throw (ex)
        Finally
            cityByCountyItem = Nothing
        End Try
    End Sub

#End Region

#Region "Control Event Logic"

    ''' <summary>
    ''' Loads the lists, clinic defaults and initial values in an order that matters: mStateProfile
    ''' and LoadClinicAssigned have to come before Initialize, which uses their results.
    ''' mLoadingForm stays set throughout to stop city-driven ZIP population. A failure in any step
    ''' is reported once and skips the steps after it; the Finally block always clears the flag and
    ''' restores the cursor.
    ''' </summary>
    Private Sub frmCreateNewHousehold_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.Cursor = Cursors.WaitCursor

        ' The help file path is resolved relative to the application's base directory.
        Me.HelpProvider1.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory() & "..\help\" & "Clinic.chm"

        Dim resourceManager As Wic.Common.ResourceManager = New Wic.Common.ResourceManager

        Try
            'When loading the form, set the mLoadingForm flag to avoid triggering unnecessary events
            mLoadingForm = True
            'Create New Household screen icon
            Me.Icon = resourceManager.GetIcon(4034D)
            ' Replaces the profile created by the field initializer with the one from the service.
            mStateProfile = ServiceAgents.Instance.ParticipantServicesAgent().GetStateProfile()

            LoadHeardAboutWIC()
            LoadRelationship()
            LoadAuthRepEducationLevel()
            LoadAuthRepMaritalStatus()
            LoadAuthRepRegisterToVote()
            LoadLanguage1()
            LoadLanguage2()
            'Load the defaults (area code, language, county) of the clinic the user is logged in to
            LoadClinicAssigned()
            LoadReasonChange()
            Initialize()
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            mLoadingForm = False
            resourceManager = Nothing
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' Setting Handled to True drops the key, so only characters accepted by IsSpecialCharacters or
    ''' IsAlphaCharacter reach the last name box.
    ''' </summary>
    Private Sub txtLastName_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAuthRepLast.KeyPress
        'Allow only Alphanumeric and Special Characters
        e.Handled = Not (Wic.Common.Utilities.IsSpecialCharacters(AscW(e.KeyChar)) Or Wic.Common.Utilities.IsAlphaCharacter(AscW(e.KeyChar)))
    End Sub

    ''' <summary>
    ''' Same filter as the last name, applied to the first name.
    ''' </summary>
    Private Sub txtFirstName_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAuthRepFirst.KeyPress
        'Allow only Alphanumeric and Special Characters
        e.Handled = Not (Wic.Common.Utilities.IsSpecialCharacters(AscW(e.KeyChar)) Or Wic.Common.Utilities.IsAlphaCharacter(AscW(e.KeyChar)))
    End Sub

    ''' <summary>
    ''' Stricter than the name boxes: only characters that IsAlphaCharacter accepts are kept.
    ''' </summary>
    Private Sub txtMiddleInitial_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAuthRepMI.KeyPress
        'Allow only Alphanumeric Characters
        e.Handled = Not Wic.Common.Utilities.IsAlphaCharacter(AscW(e.KeyChar))
    End Sub

    ''' <summary>
    ''' Address keys are filtered by IsAddressValid rather than the name filters.
    ''' </summary>
    Private Sub txtResidenceAddress_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtResidenceAddress.KeyPress
        Me.Cursor = Cursors.WaitCursor

        Try
            'Allow only Alphanumeric and a, and special characters
            e.Handled = Not Wic.Common.Utilities.IsAddressValid(AscW(e.KeyChar))


        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' The state field accepts only characters that IsAlphaCharacter accepts; each accepted key
    ''' still raises TextChanged and the state cascade.
    ''' </summary>
    Private Sub umeResidenceState_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles umeResidenceState.KeyPress
        Me.Cursor = Cursors.WaitCursor

        Try
            'Allow only Alphanumeric and Special Characters
            e.Handled = Not Wic.Common.Utilities.IsAlphaCharacter(AscW(e.KeyChar))


        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Uses the same address filter as the residence address.
    ''' </summary>
    Private Sub txtMailingAddress_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtMailingAddress.KeyPress
        Me.Cursor = Cursors.WaitCursor

        Try
            'Allow only Alphanumeric and a, and special characters
            e.Handled = Not Wic.Common.Utilities.IsAddressValid(AscW(e.KeyChar))


        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' The mailing city is free text filtered like the name fields, not a city chosen from a list.
    ''' </summary>
    Private Sub txtMailingCity_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtMailingCity.KeyPress
        Me.Cursor = Cursors.WaitCursor

        Try
            'Allow only Alphanumeric and Special Characters
            e.Handled = Not (Wic.Common.Utilities.IsSpecialCharacters(AscW(e.KeyChar)) Or Wic.Common.Utilities.IsAlphaCharacter(AscW(e.KeyChar)))


        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Phone comment keys are filtered like the name fields.
    ''' </summary>
    Private Sub txtComment1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtComment1.KeyPress
        Me.Cursor = Cursors.WaitCursor

        Try
            'Allow only Alphanumeric and Special Characters
            e.Handled = Not (Wic.Common.Utilities.IsSpecialCharacters(AscW(e.KeyChar)) Or Wic.Common.Utilities.IsAlphaCharacter(AscW(e.KeyChar)))


        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Same filter for the second phone comment.
    ''' </summary>
    Private Sub txtComment2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtComment2.KeyPress
        Me.Cursor = Cursors.WaitCursor

        Try
            'Allow only Alphanumeric and Special Characters
            e.Handled = Not (Wic.Common.Utilities.IsSpecialCharacters(AscW(e.KeyChar)) Or Wic.Common.Utilities.IsAlphaCharacter(AscW(e.KeyChar)))


        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Same alphabetic-only filter as the residence state; the mailing state starts cascading
    ''' nothing.
    ''' </summary>
    Private Sub umeMailingState_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles umeMailingState.KeyPress
        Me.Cursor = Cursors.WaitCursor

        Try
            'Allow only Alphanumeric and Special Characters
            e.Handled = Not Wic.Common.Utilities.IsAlphaCharacter(AscW(e.KeyChar))


        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Runs the ZIP lookup when the user leaves the ZIP field. It is skipped when focus moved to OK
    ''' or Cancel, so clicking them never starts a lookup or a message. Five or nine raw digits go
    ''' to OnZipCodeChange; six to eight give an invalid-ZIP message and refocus the field. A
    ''' five-digit ZIP is then padded with 0000.
    ''' </summary>
    Private Sub umeResidenceZip_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles umeResidenceZip.Leave
        Me.Cursor = Cursors.WaitCursor

        Dim modifiedZipCode As StringBuilder = Nothing

        Try
            'Verify a zip code change has actually occured before processing it.
            'If not, bypass this step (except in the most recent zip code length
            'condition).
            If btnCancel.Focused Or btnOK.Focused Then
                'do nothing
                Return
            End If
            If umeResidenceZip.GetText(Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw).Length = 5 Or _
              umeResidenceZip.GetText(Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw).Length = 9 Then
                OnZipCodeChange()
            ElseIf umeResidenceZip.GetText(Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw).Length > 5 And _
                  umeResidenceZip.GetText(Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw).Length < 9 Then
                MsgBox("The entry for ZIP code is invalid." & vbCrLf & "Please enter a complete ZIP code.", MsgBoxStyle.Exclamation, "Invalid ZIP code")
                umeResidenceZip.Focus()
            End If

            ' Read again after the lookup, because a Cancel in the picker may have cleared the
            ' ZIP; for example, 12345 becomes 123450000.
            If umeResidenceZip.GetText(Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw).Length = 5 Then
                modifiedZipCode = New StringBuilder
                With modifiedZipCode
                    .Append(umeResidenceZip.GetText(Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw))
                    .Append("0000")
                End With
                umeResidenceZip.Text = modifiedZipCode.ToString
                modifiedZipCode = Nothing
            End If


        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Acts only while the residence address is enabled. A selected county enables city and ZIP and
    ''' loads its cities with mUpdatingCounty set; no county disables and clears them. The city is
    ''' always reset afterwards, and the ZIP is cleared unless a ZIP-driven update is running: a
    ''' county picked by hand clears the ZIP, while one set by OnZipCodeChange keeps it.
    ''' </summary>
    Private Sub cboResidenceCounty_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboResidenceCounty.SelectedIndexChanged
        Me.Cursor = Cursors.WaitCursor

        Try

            If txtResidenceAddress.Enabled Then
                If cboResidenceCounty.SelectedIndex > -1 Then
                    EnableCity(True, False)
                    EnableZIP(True, False)
                    'only load cities when a different county is selected, other wise no
                    mUpdatingCounty = True
                    LoadResidenceCity()
                    mUpdatingCounty = False
                Else
                    EnableCity(False, True)
                    EnableZIP(False, True)
                End If

                ' Resetting the city raises the city handler, which does nothing while no city is
                ' selected.
                cboResidenceCity.SelectedIndex = -1
                If Me.mUpdatingZIP = False And Me.mUpdatingCounty = False Then
                    umeResidenceZip.Text = ""
                End If
            Else
                ' A disabled address locks county, city and ZIP without clearing their values.
                EnableCounty(False, False)
                EnableCity(False, False)
                EnableZIP(False, False)
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            'Reset update flag
            mUpdatingCounty = False
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Fires on every keystroke and on every programmatic change, including those from Initialize
    ''' and OnZipCodeChange. Non-blank text re-evaluates the county fields; blank text disables and
    ''' clears county and city, and clears the ZIP too unless a ZIP update is running.
    ''' </summary>
    Private Sub umeResidenceState_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles umeResidenceState.TextChanged

        Me.Cursor = Cursors.WaitCursor
        Try
            If umeResidenceState.Text.Trim.Length > 0 Then
                OnStateCodeChange()
            Else
                EnableCounty(False, True)
                EnableCity(False, True)
                If Me.mUpdatingZIP = False Then
                    EnableZIP(False, True)
                End If

            End If

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Enables the first language's Read and Spoken boxes once a language is chosen; it never
    ''' disables them again.
    ''' </summary>
    Private Sub cboLanguage1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboLanguage1.SelectedIndexChanged
        Me.Cursor = Cursors.WaitCursor

        Try
            If Not cboLanguage1.SelectedValue Is Nothing Then
                chkLanguage1Read.Enabled = True
                chkLanguage1Spoken.Enabled = True
            End If

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Same as the first language, for the second language's Read and Spoken boxes.
    ''' </summary>
    Private Sub cboLanguage2_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboLanguage2.SelectedIndexChanged
        Me.Cursor = Cursors.WaitCursor

        Try
            If Not cboLanguage2.SelectedValue Is Nothing Then
                chkLanguage2Read.Enabled = True
                chkLanguage2Spoken.Enabled = True
            End If

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Copies the residence fields to the mailing fields: the city by its display name, and the ZIP
    ''' as formatted text, which SaveHousehold later stores as raw digits.
    ''' </summary>
    Private Sub btnSameAsResidence_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSameAsResidence.Click
        Me.Cursor = Cursors.WaitCursor

        Try
            txtMailingAddress.Text = txtResidenceAddress.Text
            txtMailingCity.Text = cboResidenceCity.Text
            umeMailingState.Text = umeResidenceState.Text
            umeMailingZip.Text = umeResidenceZip.Text


        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' SaveHousehold runs first so that Verify checks current values. A broken rule throws out of
    ''' Verify, which skips the service call and leaves the dialog open with the error shown. On
    ''' success the saved household replaces mHousehold, and setting DialogResult closes the modal
    ''' form.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Me.Cursor = Cursors.WaitCursor

        Try
            SaveHousehold()
            Verify()
            mHousehold = ServiceAgents.Instance.ParticipantServicesAgent().SaveHouseholdChange(StateWicId, mHousehold, CStr(cboReason.SelectedValue))
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Drops the profile and member references as the form closes; the Household property still
    ''' returns mHousehold.
    ''' </summary>
    Private Sub frmHouseholdNew_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        Me.Cursor = Cursors.WaitCursor

        Try
            mStateProfile = Nothing
            mMember = Nothing

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Opens the EBT account dialog for this household only when the staff member has Write access
    ''' to UserAccountEBT; otherwise it shows a resource message.
    ''' </summary>
    Private Sub btnViewEBA_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Me.Cursor = Cursors.WaitCursor
        Try
            If Wic.[Shared].Security.ApplicationManager.CurrentStaffMember.HasPermission(Wic.Security.AccessLevelTypeEnum.Write, Wic.Security.FeatureTypeEnum.UserAccountEBT) Then
                Dim ebtAccount As New frmHHEBTAccount
                ebtAccount.HouseholdID = mHousehold.HouseholdId
                ebtAccount.ShowDialog()
            Else
                MsgBox(mresourcemanager.GetString(5093D), MsgBoxStyle.Exclamation, Me.Text)
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' Prefills the clinic's area code into an empty first phone and puts the caret at index
    ''' area-code length plus one; for a three-digit code that is index 4.
    ''' </summary>
    Private Sub umeTelephone1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles umeTelephone1.GotFocus
        Me.Cursor = Cursors.WaitCursor

        Try
            If umeTelephone1.GetText(Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw) = "" Then
                umeTelephone1.Text = mAreaCode
                umeTelephone1.Select(mAreaCode.Length + 1, 0)
            End If

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Same area code prefill for the second phone.
    ''' </summary>
    Private Sub umeTelephone2_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles umeTelephone2.GotFocus
        Me.Cursor = Cursors.WaitCursor

        Try
            If umeTelephone2.GetText(Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw) = "" Then
                umeTelephone2.Text = mAreaCode
                umeTelephone2.Select(mAreaCode.Length + 1, 0)
            End If

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Fewer than ten raw digits clears the phone, so a field holding only the prefilled area code
    ''' is not saved.
    ''' </summary>
    Private Sub umeTelephone1_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles umeTelephone1.LostFocus
        Me.Cursor = Cursors.WaitCursor

        Try
            If umeTelephone1.Text = "" Or umeTelephone1.GetText(Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw).Length < 10 Then
                umeTelephone1.Text = String.Empty
            End If

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Same ten-digit rule for the second phone.
    ''' </summary>
    Private Sub umeTelephone2_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles umeTelephone2.LostFocus
        Me.Cursor = Cursors.WaitCursor

        Try
            If umeTelephone2.Text = "" Or umeTelephone2.GetText(Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw).Length < 10 Then
                umeTelephone2.Text = String.Empty
            End If

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Proposes a ZIP when both county and city are selected and no ZIP, county or form-load update
    ''' is running. If the residence address is disabled, county, city and ZIP are locked instead.
    ''' </summary>
    Private Sub cboResidenceCity_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboResidenceCity.SelectedIndexChanged
        Me.Cursor = Cursors.WaitCursor

        Try

            If txtResidenceAddress.Enabled Then
                If cboResidenceCounty.SelectedIndex > -1 And cboResidenceCity.SelectedIndex > -1 And Me.mUpdatingZIP = False And Me.mUpdatingCounty = False And mLoadingForm = False Then

                    EnableZIP(True, False)
                    PopulateResidenceZIP()
                End If

            Else
                cboResidenceCounty.Enabled = False
                cboResidenceCity.Enabled = False
                umeResidenceZip.Enabled = False
            End If

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Shared layout for the five UltraCombo dropdowns: columns fit the width, the caption and
    ''' headers are hidden, the Description column is kept visible, and rows are borderless and 15
    ''' pixels high. Each combo's first band has to have a Description column.
    ''' </summary>
    Private Sub InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles ucboHeardAboutWIC.InitializeLayout, ucboRegisterToVote.InitializeLayout, ucboEducationLevel.InitializeLayout, ucboMaritalStatus.InitializeLayout, ucboRelationship.InitializeLayout
        Dim combo As Infragistics.Win.UltraWinGrid.UltraCombo = Nothing
        Dim rbo As Infragistics.Win.UltraWinGrid.UltraGridOverride = Nothing

        Try
            combo = CType(sender, Infragistics.Win.UltraWinGrid.UltraCombo)
            With combo.DisplayLayout
                .AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
                .CaptionVisible = Infragistics.Win.DefaultableBoolean.False
                .BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
            End With

            With e.Layout.Bands(0)
                .Columns.Item("Description").Hidden = False
                .ColHeadersVisible = False
                .GroupHeadersVisible = False
                rbo = .Override
            End With

            With rbo
                .BorderStyleCell = Infragistics.Win.UIElementBorderStyle.None
                .BorderStyleHeader = Infragistics.Win.UIElementBorderStyle.None
                .BorderStyleRow = Infragistics.Win.UIElementBorderStyle.None
                .MinRowHeight = 15
                .DefaultRowHeight = 15
            End With

        Catch ex As Exception
            Throw (ex)

        Finally
            If Not rbo Is Nothing Then rbo = Nothing
            If Not combo Is Nothing Then combo = Nothing
        End Try
    End Sub

#End Region

End Class
