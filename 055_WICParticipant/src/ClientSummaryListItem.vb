' Summarises a client's standing: a qualifying date, agency and service site, WIC status, assigned
' priority and four integer counts. InitObject attaches ClientSummaryListItemMapping, loads field
' values through it, and then resets the fields to empty strings, Date.MinValue and 0.
' ClientSummaryListItems gives typed indexed access to these rows. Nothing in the class computes
' the counts; callers set them through the properties.
Imports DRALENIA.BPDS
Imports WIC.Participant.Mapping

Public Class ClientSummaryListItem
    Inherits BusinessObject

#Region "Fields"
    Private mQualifyingDate As Date
    ''' <summary>
    ''' Agency and site ids are strings here, while ClinicProgram keeps its agency id as an Integer,
    ''' so values moving between them need conversion.
    ''' </summary>
    Private mAgencyId As String
    Private mServiceSiteId As String
    Private mServiceSiteName As String
    Private mWicStatus As String
    ''' <summary>
    ''' Priority is text, so sorting by it is alphabetical: "10" sorts before "2".
    ''' </summary>
    Private mCertAssignedPriority As String
    ''' <summary>
    ''' The four counts are plain integers with no lower bound; the setters accept negative values
    ''' and nothing here derives them from other data.
    ''' </summary>
    Private mInitCertificationCount As Integer
    Private mSubSeqCertificationCount As Integer
    Private mFoodPresChangeCount As Integer
    Private mCheckPickupCount As Integer
#End Region

#Region "Properties"
    Public Property QualifyingDate() As Date
        Get
            Return mQualifyingDate
        End Get
        Set(ByVal Value As Date)
            mQualifyingDate = Value
        End Set
    End Property

    Public Property AgencyId() As String
        Get
            Return mAgencyId
        End Get
        Set(ByVal Value As String)
            mAgencyId = Value
        End Set
    End Property

    Public Property ServiceSiteId() As String
        Get
            Return mServiceSiteId
        End Get
        Set(ByVal Value As String)
            mServiceSiteId = Value
        End Set
    End Property

    Public Property ServiceSiteName() As String
        Get
            Return mServiceSiteName
        End Get
        Set(ByVal Value As String)
            mServiceSiteName = Value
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

    Public Property CertAssignedPriority() As String
        Get
            Return mCertAssignedPriority
        End Get
        Set(ByVal Value As String)
            mCertAssignedPriority = Value
        End Set
    End Property

    Public Property InitCertificationCount() As Integer
        Get
            Return mInitCertificationCount
        End Get
        Set(ByVal Value As Integer)
            mInitCertificationCount = Value
        End Set
    End Property
    Public Property SubSeqCertificationCount() As Integer
        Get
            Return mSubSeqCertificationCount
        End Get
        Set(ByVal Value As Integer)
            mSubSeqCertificationCount = Value
        End Set
    End Property
    Public Property FoodPresChangeCount() As Integer
        Get
            Return mFoodPresChangeCount
        End Get
        Set(ByVal Value As Integer)
            mFoodPresChangeCount = Value
        End Set
    End Property

    Public Property CheckPickupCount() As Integer
        Get
            Return mCheckPickupCount
        End Get
        Set(ByVal Value As Integer)
            mCheckPickupCount = Value
        End Set
    End Property

#End Region

#Region "Constructors"

    Public Sub New()
        ' do nothing
    End Sub

#End Region

    Protected Overrides Sub InitObject()
        ' The mapping must be set before FieldValues.Load, which takes it as its argument.
        Me.FieldMappings = ClientSummaryListItemMapping.GetMappings()

        ' Pulls/loads any values from table into the business objects field values
        FieldValues.Load(Me.FieldMappings)

        ' Runs after the load, so the defaults below are what the fields hold when InitObject
        ' returns; Nothing gives this date Date.MinValue.
        mQualifyingDate = Nothing
        mAgencyId = ""
        mServiceSiteId = ""
        mServiceSiteName = ""
        mWicStatus = ""
        mCertAssignedPriority = ""
        mInitCertificationCount = 0
        mSubSeqCertificationCount = 0
        mFoodPresChangeCount = 0
        mCheckPickupCount = 0

    End Sub

    ''' <summary>
    ''' No validation is performed on summary rows.
    ''' </summary>
    Public Overrides Sub Verify()
    End Sub

End Class

Public Class ClientSummaryListItems
    Inherits BusinessObjectCollection

    Default Public Overloads Property Item(ByVal index As Integer) As ClientSummaryListItem
        Get
            ' CType throws InvalidCastException if the element at that index is not a
            ' ClientSummaryListItem.
            Return CType(MyBase.Item(index), ClientSummaryListItem)
        End Get
        Set(ByVal Value As ClientSummaryListItem)
            MyBase.Item(index) = Value
        End Set
    End Property

End Class
