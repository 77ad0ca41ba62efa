' Carries one record that combines a person's first name, middle initial and last name, a state
' WIC id and household id, a residence address with city, a WIC status, a service site and a
' telephone number, all as string properties. InitObject loads the field mappings from
' HouseholdAddressLabelMapping into FieldValues and then sets each of the twelve fields to an
' empty string, so no property returns Nothing unless a caller assigns it. The class has no
' database code of its own, and its Verify adds no broken rules.
Imports DRALENIA.BPDS

''' <summary>
''' The setters accept any value, including Nothing, so the empty-string defaults last only until a
''' caller replaces them.
''' </summary>
Public Class HouseholdAddressLabel
    Inherits BusinessObject

    Private mStateWicId As String
    Private mHouseholdId As String
    Private mFirstName As String
    Private mMiddleInitial As String
    Private mLastName As String
    Private mAddress As String
    Private mState As String
    Private mZip As String
    Private mCity As String
    Private mWicStatus As String
    Private mServiceSiteId As String
    Private mTelephoneNo As String

    Public Property ServiceSiteId() As String
        Get
            Return mServiceSiteId
        End Get
        Set(ByVal Value As String)
            mServiceSiteId = Value
        End Set
    End Property

    Public Property FirstName() As String
        Get
            Return mFirstName
        End Get
        Set(ByVal Value As String)
            mFirstName = Value
        End Set
    End Property

    Public Property MiddleInitial() As String
        Get
            Return mMiddleInitial
        End Get
        Set(ByVal Value As String)
            mMiddleInitial = Value
        End Set
    End Property

    Public Property LastName() As String
        Get
            Return mLastName
        End Get
        Set(ByVal Value As String)
            mLastName = Value
        End Set
    End Property

    Public Property StateWicId() As String
        Get
            Return mStateWicId
        End Get
        Set(ByVal Value As String)
            mStateWicId = Value
        End Set
    End Property

    Public Property HouseholdId() As String
        Get
            Return mHouseholdId
        End Get
        Set(ByVal Value As String)
            mHouseholdId = Value
        End Set
    End Property
    Public Property Address() As String
        Get
            Return mAddress
        End Get
        Set(ByVal Value As String)
            mAddress = Value
        End Set
    End Property
    Public Property State() As String
        Get
            Return mState
        End Get
        Set(ByVal Value As String)
            mState = Value
        End Set
    End Property
    Public Property Zip() As String
        Get
            Return mZip
        End Get
        Set(ByVal Value As String)
            mZip = Value
        End Set
    End Property
    Public Property City() As String
        Get
            Return mCity
        End Get
        Set(ByVal Value As String)
            mCity = Value
        End Set
    End Property
    Public Property WicStatus() As String
        Get
            Return mWicStatus
        End Get
        Set(ByVal Value As String)
            mWicStatus = Value
        End Set
    End Property
    Public Property TelephoneNo() As String
        Get
            Return mTelephoneNo
        End Get
        Set(ByVal Value As String)
            mTelephoneNo = Value
        End Set
    End Property
#Region " Constructors "
    Public Sub New()
    End Sub
#End Region
    ''' <summary>
    ''' The mappings are assigned before FieldValues.Load because Load is passed them. The field
    ''' defaults are set afterwards.
    ''' </summary>
    Protected Overrides Sub InitObject()
        Me.FieldMappings = Mapping.HouseholdAddressLabelMapping.GetMappings
        Me.FieldValues.Load(Me.FieldMappings)
        mHouseholdId = ""
        mStateWicId = ""
        mAddress = ""
        mState = ""
        mZip = ""
        mCity = ""
        mFirstName = ""
        mMiddleInitial = ""
        mLastName = ""
        mWicStatus = ""
        mServiceSiteId = ""
        mTelephoneNo = ""
    End Sub
    ''' <summary>
    ''' Verify is overridden with an empty body, so it adds no broken rules for this object.
    ''' </summary>
    Public Overrides Sub Verify()
    End Sub
End Class
