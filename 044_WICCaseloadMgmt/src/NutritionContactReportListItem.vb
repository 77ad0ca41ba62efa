' Holds one row of a nutrition contact report: agency and service site identity, the contact type,
' and counts of prenatal women by trimester, breast-fed and non-breast-fed participants, infants
' and children. Callers set each value through its property, and the class itself does no counting
' or validation. InitObject wires the row's field mappings to FieldValues and gives the fields
' empty-string, zero and Date.MinValue defaults. NutritionContactReportListItems serves these rows
' back by index.
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.Base

''' <summary>
''' Business class for the listing of NutritionContactReport.
''' </summary>
Public Class NutritionContactReportListItem
    Inherits DRALENIA.BPDS.BusinessObject

#Region " Private Members "
    Private mAgencyId As String
    Private mAgencyName As String
    Private mServiceSiteId As String
    Private mServiceSiteName As String
    Private mEducationContactType As String
    ''' <summary>
    ''' Prenatal counts are split by trimester into three separate fields. Nothing here adds them up
    ''' or checks them against any total.
    ''' </summary>
    Private mCountPrenatalWomenTrimester1 As Integer
    Private mCountPrenatalWomenTrimester2 As Integer
    Private mCountPrenatalWomenTrimester3 As Integer
    Private mCountNonBreastFed As Integer
    Private mCountBreastFed As Integer
    Private mCountInfants As Integer
    Private mCountChildren As Integer
    ''' <summary>
    ''' An integer ordering key for the row. Nothing in this class reads it, so its meaning is fixed
    ''' by whatever sets it.
    ''' </summary>
    Private mSortCode As Integer
    ''' <summary>
    ''' A Date, so an unset value reads as Date.MinValue rather than Nothing.
    ''' </summary>
    Private mCertEndDate As Date
#End Region

#Region " Public Properties "
    Public Property AgencyId() As String
        Get
            Return mAgencyId
        End Get
        Set(ByVal Value As String)
            mAgencyId = Value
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

    Public Property EducationContactType() As String
        Get
            Return mEducationContactType
        End Get
        Set(ByVal Value As String)
            mEducationContactType = Value
        End Set
    End Property

    Public Property CountPrenatalWomenTrimester1() As Integer
        Get
            Return mCountPrenatalWomenTrimester1
        End Get
        Set(ByVal Value As Integer)
            mCountPrenatalWomenTrimester1 = Value
        End Set
    End Property

    Public Property CountPrenatalWomenTrimester2() As Integer
        Get
            Return mCountPrenatalWomenTrimester2
        End Get
        Set(ByVal Value As Integer)
            mCountPrenatalWomenTrimester2 = Value
        End Set
    End Property

    Public Property CountPrenatalWomenTrimester3() As Integer
        Get
            Return mCountPrenatalWomenTrimester3
        End Get
        Set(ByVal Value As Integer)
            mCountPrenatalWomenTrimester3 = Value
        End Set
    End Property

    Public Property CountNonBreastFed() As Integer
        Get
            Return mCountNonBreastFed
        End Get
        Set(ByVal Value As Integer)
            mCountNonBreastFed = Value
        End Set
    End Property

    Public Property CountBreastFed() As Integer
        Get
            Return mCountBreastFed
        End Get
        Set(ByVal Value As Integer)
            mCountBreastFed = Value
        End Set
    End Property

    Public Property CountInfants() As Integer
        Get
            Return mCountInfants
        End Get
        Set(ByVal Value As Integer)
            mCountInfants = Value
        End Set
    End Property

    Public Property CountChildren() As Integer
        Get
            Return mCountChildren
        End Get
        Set(ByVal Value As Integer)
            mCountChildren = Value
        End Set
    End Property

    Public Property SortCode() As Integer
        Get
            Return mSortCode
        End Get
        Set(ByVal Value As Integer)
            mSortCode = Value
        End Set
    End Property

    Public Property CertEndDate() As Date
        Get
            Return mCertEndDate
        End Get
        Set(ByVal Value As Date)
            mCertEndDate = Value
        End Set
    End Property
#End Region

#Region " Constructors "
    ''' <summary>
    ''' Creates a new NutritionContactReportList.
    ''' </summary>
    Public Sub New()
        ' MyBase.InitObject runs the base implementation without virtual dispatch, so this line
        ' does not run the override below, with its mapping load and empty-string defaults. Until
        ' something runs that override, the string fields hold Nothing.
        MyBase.InitObject()
    End Sub
#End Region

#Region " Public Overloaded "
    ''' <summary>
    ''' Sets the object's properties to their 
    ''' default values.
    ''' </summary>
    Protected Overrides Sub InitObject()
        ' The mappings must be assigned before FieldValues.Load, which takes them as its argument
        ' to build the field values.
        FieldMappings = Mapping.NutritionContactReportListItemMapping.GetMappings()
        FieldValues.Load(FieldMappings)


        ' Strings get empty values so that a row read before loading never yields Nothing for
        ' these properties.
        mAgencyId = ""
        mAgencyName = ""
        mServiceSiteId = ""
        mServiceSiteName = ""
        mEducationContactType = ""
        mCountPrenatalWomenTrimester1 = 0
        mCountPrenatalWomenTrimester2 = 0
        mCountPrenatalWomenTrimester3 = 0
        mCountNonBreastFed = 0
        mCountBreastFed = 0
        mCountInfants = 0
        mCountChildren = 0
        mSortCode = 0
        ' Assigning Nothing to a Date stores Date.MinValue.
        mCertEndDate = Nothing
    End Sub 'InitObject

    ''' <summary>
    ''' Empty, so every combination of values passes.
    ''' </summary>
    Public Overrides Sub Verify()
    End Sub
#End Region

End Class
