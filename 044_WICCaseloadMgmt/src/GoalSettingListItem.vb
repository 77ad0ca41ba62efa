' Holds one row of a goal-setting listing. It carries agency and service-site identifiers and
' names, a goal description, a WicStatus held as an Integer and a SetGoalCount. It also has seven
' numbered goal results, each paired with an integer percent. The constructor calls
' MyBase.InitObject, which runs the base class's version and not the override in this file, so
' construction does not run the mapping assignment and field resets written here. Properties are
' plain get/set pairs with no validation, and GoalSettingListItems returns stored entries cast to
' this type.
Imports DRALENIA.BPDS.DataAccess
Imports WIC.CaseloadMgmt.UtilityManager

Public Class GoalSettingListItem
    Inherits DRALENIA.BPDS.BusinessObject

#Region " Class Member Declarations "
    ''' <summary>
    ''' Agency and site identifiers are Strings. The site ID field and its property are spelled
    ''' ServceSiteId, and callers must use that spelling.
    ''' </summary>
    Dim mAgencyId As String
    Dim mAgencyName As String
    Dim mServceSiteId As String
    Dim mServiceSiteName As String
    Dim mGoalDescription As String
    ''' <summary>
    ''' This is an Integer here, while FormulaContNContReportListItem and IncomeEligibilityListItem
    ''' hold WicStatus as a String. Values from those rows need converting before they are compared
    ''' with this one.
    ''' </summary>
    Dim mWicStatus As Integer
    Dim mSetGoalCount As Integer
    ''' <summary>
    ''' These are seven result counts numbered 1 to 7. GoalResultN pairs with the GoalResultPercentN
    ''' of the same number.
    ''' </summary>
    Dim mGoalResult1 As Integer
    Dim mGoalResult2 As Integer
    Dim mGoalResult3 As Integer
    Dim mGoalResult4 As Integer
    Dim mGoalResult5 As Integer
    Dim mGoalResult6 As Integer
    Dim mGoalResult7 As Integer
    ''' <summary>
    ''' Percents are Integers, so only whole percentages fit. Nothing here computes them from the
    ''' counts or checks that they lie between 0 and 100.
    ''' </summary>
    Dim mGoalResultPercent1 As Integer
    Dim mGoalResultPercent2 As Integer
    Dim mGoalResultPercent3 As Integer
    Dim mGoalResultPercent4 As Integer
    Dim mGoalResultPercent5 As Integer
    Dim mGoalResultPercent6 As Integer
    Dim mGoalResultPercent7 As Integer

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
    Public Property ServceSiteId() As String
        Get
            Return mServceSiteId
        End Get
        Set(ByVal Value As String)
            mServceSiteId = Value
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
    Public Property GoalDescription() As String
        Get
            Return mGoalDescription
        End Get
        Set(ByVal Value As String)
            mGoalDescription = Value
        End Set
    End Property
    Public Property WicStatus() As Integer
        Get
            Return mWicStatus
        End Get
        Set(ByVal Value As Integer)
            mWicStatus = Value
        End Set
    End Property
    Public Property SetGoalCount() As Integer
        Get
            Return mSetGoalCount
        End Get
        Set(ByVal Value As Integer)
            mSetGoalCount = Value
        End Set
    End Property
    Public Property GoalResult1() As Integer
        Get
            Return mGoalResult1
        End Get
        Set(ByVal Value As Integer)
            mGoalResult1 = Value
        End Set
    End Property
    Public Property GoalResult2() As Integer
        Get
            Return mGoalResult2
        End Get
        Set(ByVal Value As Integer)
            mGoalResult2 = Value
        End Set
    End Property
    Public Property GoalResult3() As Integer
        Get
            Return mGoalResult3
        End Get
        Set(ByVal Value As Integer)
            mGoalResult3 = Value
        End Set
    End Property
    Public Property GoalResult4() As Integer
        Get
            Return mGoalResult4
        End Get
        Set(ByVal Value As Integer)
            mGoalResult4 = Value
        End Set
    End Property
    Public Property GoalResult5() As Integer
        Get
            Return mGoalResult5
        End Get
        Set(ByVal Value As Integer)
            mGoalResult5 = Value
        End Set
    End Property
    Public Property GoalResult6() As Integer
        Get
            Return mGoalResult6
        End Get
        Set(ByVal Value As Integer)
            mGoalResult6 = Value
        End Set
    End Property
    Public Property GoalResult7() As Integer
        Get
            Return mGoalResult7
        End Get
        Set(ByVal Value As Integer)
            mGoalResult7 = Value
        End Set
    End Property
    Public Property GoalResultPercent1() As Integer
        Get
            Return mGoalResultPercent1
        End Get
        Set(ByVal Value As Integer)
            mGoalResultPercent1 = Value
        End Set
    End Property
    Public Property GoalResultPercent2() As Integer
        Get
            Return mGoalResultPercent2
        End Get
        Set(ByVal Value As Integer)
            mGoalResultPercent2 = Value
        End Set
    End Property
    Public Property GoalResultPercent3() As Integer
        Get
            Return mGoalResultPercent3
        End Get
        Set(ByVal Value As Integer)
            mGoalResultPercent3 = Value
        End Set
    End Property
    Public Property GoalResultPercent4() As Integer
        Get
            Return mGoalResultPercent4
        End Get
        Set(ByVal Value As Integer)
            mGoalResultPercent4 = Value
        End Set
    End Property
    Public Property GoalResultPercent5() As Integer
        Get
            Return mGoalResultPercent5
        End Get
        Set(ByVal Value As Integer)
            mGoalResultPercent5 = Value
        End Set
    End Property
    Public Property GoalResultPercent6() As Integer
        Get
            Return mGoalResultPercent6
        End Get
        Set(ByVal Value As Integer)
            mGoalResultPercent6 = Value
        End Set
    End Property
    Public Property GoalResultPercent7() As Integer
        Get
            Return mGoalResultPercent7
        End Get
        Set(ByVal Value As Integer)
            mGoalResultPercent7 = Value
        End Set
    End Property

#End Region

#Region " Constructors "

    ''' <summary>
    ''' MyBase.InitObject skips the override below. A new instance keeps Nothing in its string
    ''' fields and 0 in its integers until something sets them, and this constructor does not run
    ''' the Mapping.GoalSettingListItemMapping assignment.
    ''' </summary>
    Public Sub New()
        MyBase.InitObject()
    End Sub

#End Region

#Region " Class Method Declarations "

    ''' <summary>
    ''' Attaches the mappings, loads FieldValues from them and resets every field to an empty string
    ''' or zero. It runs only when InitObject is invoked on the instance, which this class's
    ''' constructor does not do.
    ''' </summary>
    Protected Overrides Sub InitObject()
        Me.FieldMappings = Mapping.GoalSettingListItemMapping.GetMappings
        FieldValues.Load(Me.FieldMappings)

        mAgencyId = ""
        mAgencyName = ""
        mServceSiteId = ""
        mServiceSiteName = ""
        mGoalDescription = ""
        mWicStatus = 0
        mSetGoalCount = 0
        mGoalResult1 = 0
        mGoalResult2 = 0
        mGoalResult3 = 0
        mGoalResult4 = 0
        mGoalResult5 = 0
        mGoalResult6 = 0
        mGoalResult7 = 0
        mGoalResultPercent1 = 0
        mGoalResultPercent2 = 0
        mGoalResultPercent3 = 0
        mGoalResultPercent4 = 0
        mGoalResultPercent5 = 0
        mGoalResultPercent6 = 0
        mGoalResultPercent7 = 0
    End Sub

#End Region

#Region " Public Methods "

    'implements the abstract method of the base definition
    Public Overrides Sub Verify()
    End Sub

#End Region
End Class

Public Class GoalSettingListItems
    Inherits DRALENIA.BPDS.BusinessObjectCollection

#Region " Public Methods "

    Public Overloads ReadOnly Property Item(ByVal index As Integer) As GoalSettingListItem
        Get
            ' CType throws InvalidCastException if the stored entry is not a GoalSettingListItem.
            Return CType(MyBase.Item(index), GoalSettingListItem)
        End Get
    End Property

#End Region

End Class
