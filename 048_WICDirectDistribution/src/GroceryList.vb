' Holds one participant's grocery-list header as a serializable business object: household and
' state WIC ids, name parts, the benefit serial number, the use-date window and up to three
' representative names. Every property is a plain get and set over its private field with no
' checks. The constructor calls InitObject, which sets the strings to empty and the dates to
' Nothing; unlike FoodInstrumentItemRedeemed, it assigns no FieldMappings and loads no
' FieldValues.
Imports WIC.DirectDistribution.Mapping
Imports WIC.Common.BaseTypes
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess

''' <summary>
''' Every field declared here is a String or DateTime, types the runtime serializers can handle.
''' </summary>
<Serializable()> Public Class GroceryList
    Inherits DRALENIA.BPDS.BusinessObject

#Region " Private Data "

    Private mHouseholdID As String 
    Private mStateWicID As String
    Private mLastName As String
    Private mFirstName As String
    Private mMiddleInitial As String
    Private mSerialNo As String 
    ''' <summary>
    ''' The use dates are DateTime here, while FoodInstrumentList.InsertFoodInstrumentsRow receives
    ''' the same dates as strings.
    ''' </summary>
    Private mFirstUseDate As DateTime 
    Private mLastUseDate As DateTime
    ''' <summary>
    ''' The three representative fields start as empty strings, so an unset name reads as "" rather
    ''' than Nothing.
    ''' </summary>
    Private mAuthorizedRepresentative As String 
    Private mAlternateRepresentativeProxy1 As String
    Private mAlternateRepresentativeProxy2 As String

#End Region

#Region " Accessors "


    '========================================================================
    ' Accesor for HouseholdID
    '========================================================================
    Public Property HouseholdID() As String
        Get
            Return mHouseholdID
        End Get
        Set(ByVal Value As String)
            mHouseholdID = Value
        End Set
    End Property


    '========================================================================
    ' Accesor for State ID
    '========================================================================
    Public Property StateWicID() As String
        Get
            Return mStateWicID
        End Get
        Set(ByVal Value As String)
            mStateWicID = Value
        End Set
    End Property

    '========================================================================
    ' Accesor for Last Name
    '========================================================================
    Public Property LastName() As String
        Get
            Return mLastName
        End Get
        Set(ByVal Value As String)
            mLastName = Value
        End Set
    End Property

    '========================================================================
    ' Accesor for First Name
    '========================================================================
    Public Property FirstName() As String
        Get
            Return mFirstName
        End Get
        Set(ByVal Value As String)
            mFirstName = Value
        End Set
    End Property

    '========================================================================
    ' Accesor for MiddleInitial
    '========================================================================
    Public Property MiddleInitial() As String
        Get
            Return mMiddleInitial
        End Get
        Set(ByVal Value As String)
            mMiddleInitial = Value
        End Set
    End Property


    '========================================================================
    ' Accesor for Serial Number (new benefit number)
    '========================================================================
    Public Property SerialNo() As String
        Get
            ' This is the SerialNo value that the FoodInstrumentList and history grids show under
            ' the header "Benefit Number".
            Return mSerialNo
        End Get
        Set(ByVal Value As String)
            mSerialNo = Value
        End Set
    End Property

    '========================================================================
    ' Accesor for First Use Date
    '========================================================================
    Public Property FirstUseDate() As DateTime
        Get
            ' Reads DateTime.MinValue on a new instance, because InitObject sets the field to
            ' Nothing.
            Return mFirstUseDate
        End Get
        Set(ByVal Value As DateTime)
            mFirstUseDate = Value
        End Set
    End Property

    '========================================================================
    ' Accesor for Last Use Date
    '========================================================================
    Public Property LastUseDate() As DateTime
        Get
            Return mLastUseDate
        End Get
        Set(ByVal Value As DateTime)
            mLastUseDate = Value
        End Set
    End Property

 
    '========================================================================
    ' Accesor for Authorized Representative
    '========================================================================
    Public Property AuthorizedRepresentative() As String
        Get
            Return mAuthorizedRepresentative
        End Get
        Set(ByVal Value As String)
            mAuthorizedRepresentative = Value
        End Set
    End Property

    '========================================================================
    ' Accesor for Alternate Rep/Proxy 1
    '========================================================================
    Public Property AlternateRepresentativeProxy1() As String
        Get
            Return mAlternateRepresentativeProxy1
        End Get
        Set(ByVal Value As String)
            mAlternateRepresentativeProxy1 = Value
        End Set
    End Property

    '========================================================================
    ' Accesor for Alternate Rep/Proxy 2
    '========================================================================
    Public Property AlternateRepresentativeProxy2() As String
        Get
            Return mAlternateRepresentativeProxy2
        End Get
        Set(ByVal Value As String)
            mAlternateRepresentativeProxy2 = Value
        End Set
    End Property

#End Region

#Region " New "

    ''' <summary>
    ''' Calling InitObject here means string properties read empty strings, not Nothing, right after
    ''' construction.
    ''' </summary>
    Public Sub New()

        'InitObect sets initial values
        InitObject()

    End Sub

#End Region

#Region " InitObject "

    ''' <summary>
    ''' Calling this again on a used instance returns every field to these blank values.
    ''' </summary>
    Protected Overrides Sub InitObject()
        mHouseholdID = ""
        mStateWicID = ""
        mLastName = ""
        mFirstName = ""
        mMiddleInitial = ""
        mSerialNo = "" 
        mFirstUseDate = Nothing
        mLastUseDate = Nothing 
        mAuthorizedRepresentative = "" 
        mAlternateRepresentativeProxy1 = ""
        mAlternateRepresentativeProxy2 = ""

    End Sub


#End Region

#Region " Verify "

    Public Overrides Sub Verify()

    End Sub


#End Region

End Class
