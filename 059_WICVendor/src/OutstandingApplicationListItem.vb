' Holds one outstanding application row on top of VendorAddressReportListItem: municipality and
' count code, telephone, status, sent and received dates, WIC contact name parts and a
' description. Its constructor runs the base class's InitObject and then its own, which loads
' OutstandingApplicationListItemMapping into FieldValues and resets the added fields.
' MunicipalityCountCd is the one derived value, and Verify does no checks.
Imports WIC.Vendor.Mapping

''' <summary>
''' Represents an outstanding application
''' </summary>
Public Class OutstandingApplicationListItem
    Inherits VendorAddressReportListItem

#Region "Properties"
    Private mMunicipality As String
    Private mCountCd As String
    Private mTelephone As String
    Private mCurrentStatus As String
    Private mApplicationSentDate As Date
    Private mApplicationReceivedDate As Date
    Private mWicContactFirstName As String
    Private mWicContactLastName As String
    Private mWicContactSalutation As String
    Private mWicContactTitle As String

    Public Property WicContactTitle() As String
        Get
            Return mWicContactTitle
        End Get
        Set(ByVal Value As String)
            mWicContactTitle = Value
        End Set
    End Property

    Public Property WicContactSalutation() As String
        Get
            Return mWicContactSalutation
        End Get
        Set(ByVal Value As String)
            mWicContactSalutation = Value
        End Set
    End Property

    Public Property WicContactLastName() As String
        Get
            Return mWicContactLastName
        End Get
        Set(ByVal Value As String)
            mWicContactLastName = Value
        End Set
    End Property

    Public Property WicContactFirstName() As String
        Get
            Return mWicContactFirstName
        End Get
        Set(ByVal Value As String)
            mWicContactFirstName = Value
        End Set
    End Property

    Public Property Municipality() As String
        Get
            Return mMunicipality
        End Get
        Set(ByVal Value As String)
            mMunicipality = Value
        End Set

    End Property

    Public Property CountCd() As String
        Get
            Return mCountCd
        End Get
        Set(ByVal Value As String)
            mCountCd = Value
        End Set
    End Property

    Public Property Telephone() As String
        Get
            Return mTelephone
        End Get
        Set(ByVal Value As String)
            mTelephone = Value
        End Set
    End Property

    Public Property CurrentStatus() As String
        Get
            Return mCurrentStatus
        End Get
        Set(ByVal Value As String)
            mCurrentStatus = Value
        End Set
    End Property

    Public Property ApplicationSentDate() As Date
        Get
            Return mApplicationSentDate
        End Get
        Set(ByVal Value As Date)
            mApplicationSentDate = Value
        End Set
    End Property

    Public Property ApplicationReceivedDate() As Date
        Get
            Return mApplicationReceivedDate
        End Get
        Set(ByVal Value As Date)
            mApplicationReceivedDate = Value
        End Set
    End Property

    ''' <summary>
    ''' Joins the two values with no separator: Municipality "Albany" and CountCd "01" give
    ''' "Albany01", and a Nothing part counts as an empty string under VB's &amp; operator.
    ''' </summary>
    Public ReadOnly Property MunicipalityCountCd() As String
        Get
            Return mMunicipality & mCountCd
        End Get
    End Property

    Private mDescription As String
    Public Property Description() As String
        Get
            Return mDescription
        End Get
        Set(ByVal Value As String)
            mDescription = Value
        End Set
    End Property

#End Region

#Region "Object Constructors"

    ''' <summary>
    ''' The InitObject override does not call MyBase.InitObject, so the constructor calls the base
    ''' version first and the override second; the override's FieldMappings assignment is therefore
    ''' the last one this constructor makes.
    ''' </summary>
    Sub New()
        MyBase.InitObject()
        Me.InitObject()
    End Sub

    ''' <summary>
    ''' Initializes members of the object
    ''' </summary>
    Protected Overrides Sub InitObject()
        ' Replaces any mappings the base initialization set with this class's own mappings before
        ' FieldValues.Load reads them.
        Me.FieldMappings = OutstandingApplicationListItemMapping.GetMappings()
        Me.FieldValues.Load(Me.FieldMappings)

        ' Only the fields declared in this class are reset here; the inherited fields are left to
        ' MyBase.InitObject.
        mMunicipality = ""
        mCountCd = ""
        mTelephone = ""
        mCurrentStatus = ""
        ' The sent and received dates start at Date.MinValue, the same value an unassigned Date
        ' has.
        mApplicationSentDate = Date.MinValue
        mApplicationReceivedDate = Date.MinValue
        mWicContactFirstName = ""
        mWicContactLastName = ""
        mWicContactSalutation = ""
        mWicContactTitle = ""
        mDescription = ""

    End Sub

#End Region

    ''' <summary>
    ''' Verifies that the object is valid
    ''' </summary>
    Public Overrides Sub Verify()

    End Sub

End Class
