' Keeps an agency combo box, a clinic combo box and an optional city combo box in step, offering
' only the agencies and clinics that the security service lists for the user. The constructor
' fetches the city rows and the permitted IDs, and Intialize must be called afterwards to fill the
' agency list. Changing the agency rebuilds the clinic list and then the cities, and changing the
' clinic rebuilds the cities. The mLoading flag suppresses the clinic handler while clinics are
' rebound, and any "All" entry reads back as an empty ID.
Option Explicit On 

Imports Wic.LocalCache
Imports Wic.Participant
Imports Wic.ServiceAgents
Imports Wic.Utilities
Imports DRALENIA.BPDS.DataAccess

Public Class AgencyClinicComboBoxController
    Private WithEvents cboAgency As ComboBox
    Private WithEvents cboClinic As ComboBox
    Private WithEvents cboCity As ComboBox
    ''' <summary>
    ''' True only while LoadClinics rebinds cboClinic, so selection events raised by the rebinding
    ''' do not rebuild the city list halfway through.
    ''' </summary>
    Private mLoading As Boolean = False
    Private mCities As DataSet
    Private mLocalReferenceData As New LocalReferenceData
    Private mUserID As String
    Private mAgenciesPermitted As List(Of String)
    Private mClinicsPermitted As List(Of String)

    ''' <summary>
    ''' Set by LoadClinics before the "All" placeholder is added, so it is True when no permitted
    ''' clinic matched.
    ''' </summary>
    Public NoClinicChoices As Boolean = False
    Public NoAgencyChoices As Boolean = False

    Private dsPermitted As DataSet

    ''' <summary>
    ''' The getter gives an empty string both for no selection and for an item named "All" in any
    ''' letter case. The setter selects the first item whose AgencyId matches and leaves the
    ''' selection unchanged when none does.
    ''' </summary>
    Property SelectedAgencyID() As String
        Get
            If Me.cboAgency.SelectedItem IsNot Nothing Then
                If CType(cboAgency.SelectedItem, Agency).Name.ToUpper = "ALL" Then
                    Return String.Empty
                Else
                    Return CType(cboAgency.SelectedItem, Agency).AgencyId
                End If
            Else
                Return String.Empty
            End If
        End Get
        Set(ByVal value As String)
            For i As Integer = 0 To cboAgency.Items.Count - 1
                If CType(cboAgency.Items(i), Agency).AgencyId = value Then
                    cboAgency.SelectedIndex = i
                    Exit For
                End If
            Next
        End Set
    End Property

    ''' <summary>
    ''' The "All" placeholder from LoadClinics has ServiceSiteId 0, but the getter checks the name
    ''' first, so it still reads back as an empty string.
    ''' </summary>
    Property SelectedClinicID() As String
        Get
            If Me.cboClinic.SelectedItem IsNot Nothing Then
                If CType(cboClinic.SelectedItem, ServiceSite).Name.ToUpper = "ALL" Then
                    Return String.Empty
                Else
                    Return CType(Me.cboClinic.SelectedItem, ServiceSite).ServiceSiteId
                End If
            Else
                Return String.Empty
            End If
        End Get
        Set(ByVal value As String)
            For i As Integer = 0 To Me.cboClinic.Items.Count - 1
                If CType(cboClinic.Items(i), ServiceSite).ServiceSiteId = value Then
                    cboClinic.SelectedIndex = i
                    Exit For
                End If
            Next
        End Set
    End Property

    ''' <summary>
    ''' The selected value is returned only when a city combo exists, something is selected, and
    ''' that item is not "All".
    ''' </summary>
    ReadOnly Property SelectedCity() As String
        Get
            If cboCity IsNot Nothing AndAlso cboCity.SelectedItem IsNot Nothing AndAlso cboCity.SelectedItem.ToUpper <> "ALL" Then
                Return CType(cboCity.SelectedValue, String)
            Else
                Return String.Empty
            End If

        End Get
    End Property

    ''' <summary>
    ''' The combo boxes are only stored; assigning them to WithEvents fields is what connects the
    ''' handlers below. When cboCity is omitted, every city step returns early. Agencies are not
    ''' loaded here, so callers must call Intialize next.
    ''' </summary>
    Public Sub New(ByVal userId As String, ByRef cboAgency As ComboBox, ByRef cboClinic As ComboBox, Optional ByRef cboCity As ComboBox = Nothing)

        Me.cboAgency = cboAgency
        Me.cboClinic = cboClinic
        If cboCity IsNot Nothing Then
            Me.cboCity = cboCity
        End If
        mUserID = userId
        mCities = Instance.ParticipantServicesAgent.GetMailCitiesByLocation

        LoadPermitted()
    End Sub
    Public Sub Intialize()
        LoadAgencies()
    End Sub
    ''' <summary>
    ''' Column 0 of the permitted table supplies agency IDs and column 2 supplies clinic keys. The
    ''' lists are used only through Contains, so repeated rows do no harm.
    ''' </summary>
    Private Sub LoadPermitted()
        dsPermitted = Instance.SecurityServicesAgent.GetBatchInfoLocations(mUserID)

        mAgenciesPermitted = (From R As DataRow In dsPermitted.Tables(0).AsEnumerable _
                       Select AgencyId = R(0).ToString()).ToList

        mClinicsPermitted = (From R As DataRow In dsPermitted.Tables(0).AsEnumerable _
                       Select ClinicId = R(2).ToString()).ToList

    End Sub

    ''' <summary>
    ''' Clinics are cleared and reloaded for the new agency before the cities, because LoadCities
    ''' reads the freshly selected clinic.
    ''' </summary>
    Private Sub cboAgency_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cboAgency.SelectedIndexChanged
        If Not mLoading Then
            ClearClinics()
            LoadClinics(Me.SelectedAgencyID)
            LoadCities()
        End If
    End Sub
    Private Sub cboClinic_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cboClinic.SelectedIndexChanged
        If Not mLoading Then LoadCities()
    End Sub
    Private Sub ClearClinics()
        cboClinic.DataSource = Nothing
    End Sub
    Private Sub LoadAgencies()

        Dim Agencies As Agencies
        Dim f As Filters
        Dim ListOfAgencies As List(Of Agency)

        ' Load All Data
        Agencies = New Agencies
        f = New Filters
        ' Only agencies whose HIDDENAGENCY value is "N" are read from the local reference data.
        f.Add(New Filter("HIDDENAGENCY", OperatorType.Equal, "N"), ComparerType.[And])
        ListOfAgencies = CType(mLocalReferenceData.GetDataAsList(LocalReferenceData.TableEnum.Agencies, Mapping.AgencyMapping.GetMappings, GetType(Agency), f, False), List(Of Agency))
        ' And the ones permitted
        ListOfAgencies = (From Ag As Agency In ListOfAgencies Where mAgenciesPermitted.Contains(Ag.AgencyId)).ToList
        NoAgencyChoices = ListOfAgencies.Count = 0
        cboAgency.DataSource = ListOfAgencies
        ' With no permitted agency, nothing is selected and SelectedAgencyID reads as empty, so
        ' LoadClinics would offer only "All".
        If ListOfAgencies.Count > 0 Then cboAgency.SelectedIndex = 0 ' Default Selection to first item in the list.
    End Sub
    Private Sub LoadClinics(Optional ByVal AgencyID As String = "")
        Dim f As Filters
        Dim ListOfClinics As List(Of ServiceSite)
        ' When Reloading, temporarily disable the SelectedIndexChanged  Event Handler.
        mLoading = True

        f = New Filters
        ' The agency filter is added only when an ID is given; otherwise the filter set stays
        ' empty.
        If Not String.IsNullOrEmpty(AgencyID) Then f.Add(New Filter("AgencyId", OperatorType.Equal, AgencyID), ComparerType.[And])
        ' Load All Data
        If SelectedAgencyID = "" Then
            ListOfClinics = New List(Of ServiceSite)
        Else
            ListOfClinics = CType(mLocalReferenceData.GetDataAsList(LocalReferenceData.TableEnum.ServiceSite, Mapping.ServiceSiteMapping.GetMappings, GetType(ServiceSite), f, False), List(Of ServiceSite))
            ' And the ones permitted
            ListOfClinics = (From C As ServiceSite In ListOfClinics Where mClinicsPermitted.Contains(C.ServiceSiteKey)).ToList
        End If
        NoClinicChoices = ListOfClinics.Count = 0
        ' With 0 clinics the list becomes just "All". A single clinic stands alone and is
        ' selected. Three clinics become four items, with "All" first and selected.
        If ListOfClinics.Count <> 1 Then
            Dim Choose As New ServiceSite
            With Choose
                .ServiceSiteId = 0
                .AgencyId = 0
                .Name = "All"
                ListOfClinics.Insert(0, Choose)
            End With
        End If
        cboClinic.DataSource = ListOfClinics
        ' Default Selection to first item in the list.
        cboClinic.SelectedIndex = 0

        ' Cleared so later user picks in cboClinic reach the clinic handler again.
        mLoading = False
    End Sub
    Private Sub LoadCities()
        If cboCity Is Nothing Then Return
        Dim ListOfCity As List(Of String)

        ClearCites()

        ' Both IDs are read once into locals for the query below, instead of re-reading the combo
        ' boxes for every row.
        Dim SelectedAgencyLocal = SelectedAgencyID ' need to store in a local variable for the lambda expression in clinic filter
        Dim SelectedClinicLocal = SelectedClinicID
        If mCities IsNot Nothing Then
            Dim dt As DataTable = mCities.Tables(0)
            ' A row is kept when the selected agency is empty or equals its Agencyid, and the
            ' selected clinic is empty or equals its ClinicID. City names are sorted and
            ' duplicates removed.
            ListOfCity = (From R As DataRow In dt.Rows
                Where (SelectedAgencyLocal = "" Or R("Agencyid") = SelectedAgencyLocal) _
                And (SelectedClinicLocal = "" Or SelectedClinicLocal = R("ClinicID")) _
                Select Cityname = R.Field(Of String)("City").ToString() _
                Order By Cityname).Distinct.ToList

            ' Default Selection to first item in the list.
            If ListOfCity.Count <> 1 Then
                ListOfCity.Insert(0, "All")
            End If
            cboCity.DataSource = ListOfCity
            cboCity.SelectedIndex = 0
        End If
    End Sub
    Private Sub ClearCites()
        If cboCity Is Nothing Then Return
        cboCity.DataSource = Nothing
    End Sub
    ''' <summary>
    ''' When typed text matches no item, SelectedItem is Nothing. The text and selection are then
    ''' cleared so SelectedCity reads as empty instead of holding stray text.
    ''' </summary>
    Private Sub cboCity_LostFocus(ByVal sender As Object, ByVal e As EventArgs) Handles cboCity.LostFocus
        If cboCity IsNot Nothing AndAlso cboCity.SelectedItem Is Nothing Then
            cboCity.Text = ""
            cboCity.SelectedIndex = -1
            cboCity.SelectedIndex = -1
        End If
    End Sub


End Class
