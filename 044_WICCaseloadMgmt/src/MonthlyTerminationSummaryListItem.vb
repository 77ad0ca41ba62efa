''' <summary>
''' One agency, clinic and termination reason row of the monthly termination summary report, with
''' the terminations counted by WIC status.
''' </summary>
Public Class MonthlyTerminationSummaryListItem
    Inherits DRALENIA.BPDS.BusinessObject

#Region " Private Members "
    ''' <summary>
    ''' Holds one monthly termination summary row as private fields with pass-through properties.
    ''' The constructor calls InitObject, which assigns this row's field mappings, loads the
    ''' inherited field value store from them, and then resets every string to "" and every count to
    ''' 0. Callers fill the row through the setters. No property validates its value, and Verify
    ''' adds nothing.
    ''' </summary>
    Private mAgencyId As String
    Private mServiceSiteId As String
    Private mTermReasonCode As String
    ''' <summary>
    ''' The reason text is named TermReasonDesc here but TermReasonDescription in the detail item,
    ''' so code that moves values between the two must map the names by hand.
    ''' </summary>
    Private mTermReasonDesc As String
    ''' <summary>
    ''' The five counts are independent and no total is stored. For example, 2 pregnant, 1
    ''' breastfed, 0 non-breastfed, 3 infant and 4 children counts sum to 10 terminations for the
    ''' row.
    ''' </summary>
    Private mPregnantCnt As Integer
    Private mBreastFedCnt As Integer
    Private mNonBreastFedCnt As Integer
    Private mInfantCnt As Integer
    Private mChildrenCnt As Integer
    Private mAgencyName As String
    Private mClinicName As String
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

    Public Property ServiceSiteId() As String
        Get
            Return mServiceSiteId
        End Get
        Set(ByVal Value As String)
            mServiceSiteId = Value
        End Set
    End Property

    Public Property TermReasonCode() As String
        Get
            Return mTermReasonCode
        End Get
        Set(ByVal Value As String)
            mTermReasonCode = Value
        End Set
    End Property

    Public Property TermReasonDesc() As String
        Get
            Return mTermReasonDesc
        End Get
        Set(ByVal Value As String)
            mTermReasonDesc = Value
        End Set
    End Property

    Public Property PregnantCnt() As Integer
        Get
            Return mPregnantCnt
        End Get
        Set(ByVal Value As Integer)
            mPregnantCnt = Value
        End Set
    End Property

    Public Property BreastFedCnt() As Integer
        Get
            Return mBreastFedCnt
        End Get
        Set(ByVal Value As Integer)
            mBreastFedCnt = Value
        End Set
    End Property

    Public Property NonBreastFedCnt() As Integer
        Get
            Return mNonBreastFedCnt
        End Get
        Set(ByVal Value As Integer)
            mNonBreastFedCnt = Value
        End Set
    End Property

    Public Property InfantCnt() As Integer
        Get
            Return mInfantCnt
        End Get
        Set(ByVal Value As Integer)
            mInfantCnt = Value
        End Set
    End Property

    Public Property ChildrenCnt() As Integer
        Get
            Return mChildrenCnt
        End Get
        Set(ByVal Value As Integer)
            mChildrenCnt = Value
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
#End Region

#Region " Constructors "
    ''' <summary>
    ''' Creates a new MonthlyTerminationSummaryListItem.
    ''' </summary>
    Public Sub New()
        ' Every field's starting value comes from InitObject, which runs here.
        InitObject()
    End Sub
#End Region

#Region " Public Overloaded "
    ''' <summary>
    ''' Sets the object's properties to their 
    ''' default values.
    ''' </summary>
    Protected Overrides Sub InitObject()
        ' The mappings must be set before Load on the next line, since Load is passed
        ' FieldMappings and reads whatever it currently holds.
        FieldMappings = Mapping.MonthlyTerminationSummaryListItemMapping.GetMappings()
        FieldValues.Load(FieldMappings)

        mAgencyId = ""
        mServiceSiteId = ""
        mTermReasonCode = ""
        mTermReasonDesc = ""
        ' Counts start at 0, so an unfilled row contributes nothing to any column sum.
        mPregnantCnt = 0
        mBreastFedCnt = 0
        mNonBreastFedCnt = 0
        mInfantCnt = 0
        mChildrenCnt = 0
        mAgencyName = ""
        mClinicName = ""
    End Sub 'InitObject

    ''' <summary>
    ''' Verify is empty; calling it changes nothing and accepts any count.
    ''' </summary>
    Public Overrides Sub Verify()
    End Sub
#End Region

End Class
