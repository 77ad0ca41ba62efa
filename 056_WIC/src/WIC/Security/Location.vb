' Models a location, which is an agency and optionally a clinic within it, and a collection of
' locations that builds selection lists. The collection turns its items into NameValueCollections
' keyed by agency or clinic id, with duplicates dropped. It finds one location by agency and
' optional clinic through the inherited filtered search. Agency and clinic ids are trimmed on the
' way in and out, so comparisons use trimmed ids.
Imports System.Collections.Specialized
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess

Namespace WIC.Security

    ''' <summary>
    ''' Field defaults are set in InitObject; the constructor itself only clears LocationIsClinic.
    ''' </summary>
    <Serializable()> _
    Public Class Location : Inherits BusinessObject : Implements ILocation

#Region "Instance Variables"

        Private mLocationId As Int32
        Private mAgencyId As String
        Private mClinicId As String
        Private mAgencyName As String
        Private mClinicName As String
        Private mUserId As String
        Private mCheckOutUser As String
        Private mLocationName As String
        Private mLocationIsClinic As Boolean

#End Region

#Region "Constructors"

        Public Sub New()
            'Set the default property value(s)
            mLocationIsClinic = False
        End Sub

#End Region

#Region "Properties"
        Public Property UserId() As String
            Get
                Return mUserId
            End Get
            Set(ByVal Value As String)
                mUserId = Value
            End Set
        End Property
        Public Property LocationId() As Int32 Implements ILocation.LocationId
            Get
                Return mLocationId
            End Get
            Set(ByVal Value As Int32)
                mLocationId = Value
            End Set
        End Property
        ''' <summary>
        ''' Trimmed on both set and get, so stored ids never carry padding. Setting Nothing throws
        ''' because Trim is called on the value, and a read before any value or default is assigned
        ''' throws as well; ClinicId works the same way.
        ''' </summary>
        Public Property AgencyId() As String Implements ILocation.AgencyId
            Get
                Return mAgencyId.Trim()
            End Get
            Set(ByVal Value As String)
                mAgencyId = Value.Trim()
            End Set
        End Property
        Public Property ClinicId() As String Implements ILocation.ClinicId
            Get
                Return mClinicId.Trim()
            End Get
            Set(ByVal Value As String)
                mClinicId = Value.Trim()
            End Set
        End Property
        Public Property AgencyName() As String
            Get
                Return mAgencyName
            End Get
            Set(ByVal Value As String)
                mAgencyName = Value
            End Set
        End Property
        Public Property ClinicName() As String
            Get
                Return mClinicName
            End Get
            Set(ByVal Value As String)
                mClinicName = Value
            End Set
        End Property
        Public Property CheckoutUser() As String Implements ILocation.CheckoutUser
            Get
                Return mCheckOutUser
            End Get
            Set(ByVal Value As String)
                mCheckOutUser = Value
            End Set
        End Property
        Public Property LocationName() As String Implements ILocation.LocationName
            Get
                Return mLocationName
            End Get
            Set(ByVal Value As String)
                mLocationName = Value
            End Set
        End Property
        Public Property LocationIsClinic() As Boolean
            Get
                Return mLocationIsClinic
            End Get
            Set(ByVal Value As Boolean)
                mLocationIsClinic = Value
            End Set
        End Property
#End Region

#Region "Overrides"
        ''' <summary>
        ''' Loads the mappings, then gives every field an empty default so that the Trim calls in
        ''' the id getters have a string to work on.
        ''' </summary>
        Protected Overrides Sub InitObject()
            FieldMappings = Mapping.LocationMapping.GetMappings()
            FieldValues.Load(FieldMappings)
            'Set the default property value(s)
            mLocationId = Nothing
            mAgencyId = ""
            mClinicId = ""
            mAgencyName = ""
            mClinicName = ""
            mUserId = ""
            mCheckOutUser = ""
            mLocationName = ""
            mLocationIsClinic = False
        End Sub
        Public Overrides Sub Verify()
        End Sub

#End Region
    End Class

    <Serializable()> _
    Public Class Locations : Inherits BusinessObjectCollection

        Private Const StateOfficeAgency As String = ""
        Private Const StateOfficeClinic As String = ""

        Public Default Overloads ReadOnly Property Item(ByVal index As Integer) As Location
            Get
                Return CType(MyBase.Item(index), Location)
            End Get
        End Property
        ''' <summary>
        ''' Builds an AgencyId-to-AgencyName list in the order agencies first appear, keeping the
        ''' name from the first row of each agency. Duplicates must be skipped because
        ''' NameValueCollection.Add on an existing key appends the value instead of replacing it.
        ''' Example: rows (A01, North), (A01, North), (B02, South) give two entries, A01 and B02. An
        ''' empty collection gives an empty list.
        ''' </summary>
        Public Function GetAgencyList() As NameValueCollection
            Dim objAgencies As Locations
            Dim strAgencyId As String
            Dim strAgencyName As String
            Dim objNameValueCollection As NameValueCollection
            Dim blnExist As Boolean
            Dim intAgencyCtr As Integer
            Dim intAgencyNameCtr As Integer

            objAgencies = Me
            blnExist = False

            objNameValueCollection = New NameValueCollection

            For intAgencyCtr = 0 To objAgencies.Count - 1
                strAgencyId = objAgencies(intAgencyCtr).AgencyId
                strAgencyName = objAgencies(intAgencyCtr).AgencyName
                'Do not add duplicated agency
                If objNameValueCollection.Count > 0 Then
                    ' Linear scan of the keys added so far; setting the counter to Count ends the
                    ' loop once a match is found.
                    For intAgencyNameCtr = 0 To objNameValueCollection.Count - 1
                        If objNameValueCollection.GetKey(intAgencyNameCtr) = strAgencyId Then
                            blnExist = True
                            intAgencyNameCtr = objNameValueCollection.Count
                        End If
                    Next
                    If blnExist = False Then
                        objNameValueCollection.Add(strAgencyId, strAgencyName)
                    End If
                    ' Reset for the next row, since the flag is shared across the outer loop.
                    blnExist = False
                Else    'For the first time
                    objNameValueCollection.Add(strAgencyId, strAgencyName)
                End If
            Next intAgencyCtr
            Return objNameValueCollection

        End Function
        ''' <summary>
        ''' Builds a ClinicId-to-ClinicName list for rows whose trimmed AgencyId equals agencyId
        ''' exactly, so the argument must be trimmed and match in case. Each clinic id appears once,
        ''' with the name from its first matching row. Example: rows (A01, C1), (B02, C2), (A01, C1)
        ''' with agencyId A01 give one entry, C1.
        ''' </summary>
        Public Function GetClinicList(ByVal agencyId As String) As NameValueCollection
            Dim objClinics As Locations
            Dim strClinicId As String
            Dim strClinicName As String
            Dim strAgencyId As String
            Dim objNameValueCollection As NameValueCollection
            Dim blnExist As Boolean
            Dim intClinicCtr As Integer
            Dim intClinicNameCtr As Integer

            objClinics = Me
            blnExist = False

            objNameValueCollection = New NameValueCollection

            For intClinicCtr = 0 To objClinics.Count - 1
                strClinicId = objClinics(intClinicCtr).ClinicId
                strClinicName = objClinics(intClinicCtr).ClinicName
                strAgencyId = objClinics(intClinicCtr).AgencyId
                'Do not add duplicated clinic
                If objNameValueCollection.Count > 0 Then
                    For intClinicNameCtr = 0 To objNameValueCollection.Count - 1
                        ' The duplicate check only sees clinics already added, and these all
                        ' belong to agencyId.
                        If objNameValueCollection.GetKey(intClinicNameCtr) = strClinicId Then
                            blnExist = True
                            ' Count - 1 still ends the loop, because Next then steps past the last
                            ' index.
                            intClinicNameCtr = objNameValueCollection.Count - 1
                        End If
                    Next
                    If blnExist = False Then
                        If strAgencyId = agencyId Then
                            objNameValueCollection.Add(strClinicId, strClinicName)
                        End If
                    End If
                    blnExist = False
                Else    'For the first time
                    If strAgencyId = agencyId Then
                        objNameValueCollection.Add(strClinicId, strClinicName)
                    End If
                End If
            Next intClinicCtr

            Return objNameValueCollection

        End Function
        ''' <summary>
        ''' Returns the first location whose AgencyId equals agencyId and, when clinicId is not
        ''' empty, whose ClinicId equals clinicId. It returns Nothing when no row matches. An empty
        ''' clinicId, or Nothing, which VB compares as empty, matches any clinic of the agency, so
        ''' the result is whichever match Search returns first.
        ''' </summary>
        Public Function GetLocation(ByVal agencyId As String, ByVal clinicId As String) As Location
            Dim objLocations As Locations
            Dim objFilters As New Filters
            objFilters.Add(New Filter("AgencyId", OperatorType.Equal, agencyId), ComparerType.And)

            If clinicId <> String.Empty Then
                objFilters.Add(New Filter("ClinicId", OperatorType.Equal, clinicId), ComparerType.And)
            End If

            objLocations = CType(Search(objFilters), Locations)

            If objLocations.Count > 0 Then
                Return objLocations(0)
            Else
                Return Nothing
            End If
        End Function
    End Class

End Namespace
