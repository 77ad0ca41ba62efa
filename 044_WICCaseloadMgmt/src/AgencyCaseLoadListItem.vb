' Holds an agency's caseload figures: a total assigned count, separate counts for pregnant, child,
' infant, non-breastfeeding and breastfeeding categories, and the agency id and name. Agencys
' joins the id and name into one string. InitObject loads field mappings from
' AgencyCaseLoadListItemMapping into FieldValues and resets the fields. AgencyCaseLoadListItems is
' the typed collection for these items.
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.Base


Public Class AgencyCaseLoadListItem
    Inherits BusinessObject

#Region "Private Fields"

    Private mAgencyId As String
    Private mCaseLoadTotalAssigned As Integer
    Private mCaseLoadPregnant As Integer
    Private mCaseLoadChild As Integer
    Private mCaseLoadInfant As Integer
    Private mCaseLoadNonBreastFeeding As Integer
    Private mCaseLoadBreastFeeding As Integer
    Private mAgencyName As String

#End Region

#Region "Properties"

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
    ''' <summary>
    ''' The string is built from the two fields on every read. For example, id "01" and name "North"
    ''' give "01-North", and two empty strings give "-". The + operator concatenates here because
    ''' both operands are String.
    ''' </summary>
    Public ReadOnly Property Agencys() As String
        Get
            Return mAgencyId + "-" + mAgencyName
        End Get
    End Property

    ''' <summary>
    ''' The total is stored exactly as set. It is not computed from the category counts below, so
    ''' any caller that changes one has to keep the other consistent.
    ''' </summary>
    Public Property CaseLoadTotalAssigned() As Integer
        Get
            Return mCaseLoadTotalAssigned
        End Get
        Set(ByVal Value As Integer)
            mCaseLoadTotalAssigned = Value
        End Set
    End Property

    Public Property CaseLoadPregnant() As Integer
        Get
            Return mCaseLoadPregnant
        End Get
        Set(ByVal Value As Integer)
            mCaseLoadPregnant = Value
        End Set
    End Property

    Public Property CaseLoadChild() As Integer
        Get
            Return mCaseLoadChild
        End Get
        Set(ByVal Value As Integer)
            mCaseLoadChild = Value
        End Set
    End Property

    Public Property CaseLoadInfant() As Integer
        Get
            Return mCaseLoadInfant
        End Get
        Set(ByVal Value As Integer)
            mCaseLoadInfant = Value
        End Set
    End Property

    Public Property CaseLoadNonBreastFeeding() As Integer
        Get
            Return mCaseLoadNonBreastFeeding
        End Get
        Set(ByVal Value As Integer)
            mCaseLoadNonBreastFeeding = Value
        End Set
    End Property

    Public Property CaseLoadBreastFeeding() As Integer
        Get
            Return mCaseLoadBreastFeeding
        End Get
        Set(ByVal Value As Integer)
            mCaseLoadBreastFeeding = Value
        End Set
    End Property


#End Region

#Region "Construction"

    Public Sub New()
        MyBase.InitObject()
    End Sub

#End Region

#Region "Public Methods"

    Protected Overrides Sub InitObject()
        ' FieldMappings is assigned before FieldValues.Load, which receives it as its argument.
        FieldMappings = Mapping.AgencyCaseLoadListItemMapping.GetMappings
        FieldValues.Load(FieldMappings)

        ' Once this method has run, empty strings rather than Nothing make Agencys return "-" for
        ' an item with no id or name.
        mAgencyId = ""
        mCaseLoadTotalAssigned = 0
        mCaseLoadPregnant = 0
        mCaseLoadChild = 0
        mCaseLoadInfant = 0
        mCaseLoadNonBreastFeeding = 0
        mCaseLoadBreastFeeding = 0
        mAgencyName = ""
    End Sub

    Public Overrides Sub Verify()

    End Sub

    Public Sub UpdateCaseLoad(ByVal AgencyCaseLoad As AgencyCaseLoad)

    End Sub

#End Region
End Class
