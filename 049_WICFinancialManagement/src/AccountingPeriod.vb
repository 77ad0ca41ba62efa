' Holds one accounting period record as a business object: year, period number, an open flag, a
' description, a start and end date, and create and modify stamps. The constructor runs
' InitObject, which first loads field mappings into FieldValues and then resets every field to a
' default. Verify rebuilds BrokenRules from the current year and period values, so it should run
' after the properties are set. AccountingPeriods is a collection whose indexer returns its items
' already cast to AccountingPeriod.
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.Validation

Public Class AccountingPeriod
	Inherits BusinessObject

#Region "Class Level Declarations"
	Private mAccountingYear As Integer
	Private mAccountingPeriodValue As Integer
	''' <summary>
	''' Open or closed state of the period; InitObject sets it to False, and no other code here
	''' changes it.
	''' </summary>
	Private mIsAcocuntingPeriodOpen As Boolean
	Private mAccountingPeriodDescription As String
	Private mStartDate As Date
	Private mEndDate As Date
	Private mModifyDate As Date
	Private mModifyUser As String
	Private mCreateDate As Date
	Private mCreateUser As String
#End Region

#Region "Properties"
	Public Property AccountingYear() As Integer
        Get
            Return mAccountingYear
        End Get
		Set(ByVal Value As Integer)
			mAccountingYear = Value
		End Set
	End Property

	Public Property AccountingPeriodValue() As Integer
        Get
            Return mAccountingPeriodValue
        End Get
		Set(ByVal Value As Integer)
			mAccountingPeriodValue = Value
		End Set
	End Property

	Public Property IsAcocuntingPeriodOpen() As Boolean
        Get
            Return mIsAcocuntingPeriodOpen
        End Get
		Set(ByVal Value As Boolean)
			mIsAcocuntingPeriodOpen = Value
		End Set
	End Property

	Public Property AccountingPeriodDescription() As String
        Get
            Return mAccountingPeriodDescription
        End Get
		Set(ByVal Value As String)
			mAccountingPeriodDescription = Value
		End Set
	End Property

	Public Property StartDate() As Date
        Get
            Return mStartDate
        End Get
		Set(ByVal Value As Date)
			mStartDate = Value
		End Set
	End Property

	Public Property EndDate() As Date
        Get
            Return mEndDate
        End Get
		Set(ByVal Value As Date)
			mEndDate = Value
		End Set
	End Property

	Public Property ModifyDate() As Date
        Get
            Return mModifyDate
        End Get
		Set(ByVal Value As Date)
			mModifyDate = Value
		End Set
	End Property

	Public Property ModifyUser() As String
        Get
            Return mModifyUser
        End Get
		Set(ByVal Value As String)
			mModifyUser = Value
		End Set
	End Property

	Public Property CreateDate() As Date
        Get
            Return mCreateDate
        End Get
		Set(ByVal Value As Date)
			mCreateDate = Value
		End Set
	End Property

	Public Property CreateUser() As String
        Get
            Return mCreateUser
        End Get
		Set(ByVal Value As String)
			mCreateUser = Value
		End Set
	End Property

#End Region

#Region "Business Methods"

	Public Sub New()
		InitObject()
	End Sub

	''' <summary>
	''' FieldMappings must be assigned before FieldValues.Load, because Load is passed those same
	''' mappings.
	''' </summary>
	Protected Overrides Sub InitObject()
		'Load field mappings for object ...
		Me.FieldMappings = Mapping.AccountingPeriodMapping.GetMappings()
		FieldValues.Load(Me.FieldMappings)

		'Initialize object variables ...
		mAccountingYear = 0
		mAccountingPeriodValue = 0
		mIsAcocuntingPeriodOpen = False
		mAccountingPeriodDescription = ""
		' Date.MinValue is the starting value for all four dates, so a date still equal to it was
		' never set after construction.
		mStartDate = Date.MinValue
		mEndDate = Date.MinValue
		mModifyDate = Date.MinValue
		mModifyUser = ""
		mCreateDate = Date.MinValue
		mCreateUser = ""


    End Sub

	''' <summary>
	''' BrokenRules is cleared first, so each call reports only the current values and rules never
	''' pile up. Example: year 2024 with period 0 adds one high-priority rule, tagged
	''' AccountingPeriodValue, whose message is resource string 10032 with "{Control Label}"
	''' replaced by "Accounting PeriodValue". Only zero is flagged; negative numbers pass.
	''' </summary>
	Public Overrides Sub Verify()
		'Check for required rules ...
		BrokenRules.Clear()
		Dim oRes As New Common.ResourceManager
		Try
			If AccountingYear.Equals(0) Then
				BrokenRules.Add(Rule.LevelTypeEnum.HighPriority, oRes.GetString(10032).Replace("{Control Label}", "Accounting Year"), "", "AccountingYear")
			End If
			If AccountingPeriodValue.Equals(0) Then
				BrokenRules.Add(Rule.LevelTypeEnum.HighPriority, oRes.GetString(10032).Replace("{Control Label}", "Accounting PeriodValue"), "", "AccountingPeriodValue")
			End If
		Catch ex As Exception
			BrokenRules.Add(Rule.LevelTypeEnum.HighPriority, ex.Message, "", "")
		Finally
			oRes = Nothing
		End Try
	End Sub

#End Region

End Class

	Public Class AccountingPeriods
	Inherits BusinessObjectCollection

	''' <summary>
	''' Shadows the base indexer with a typed one; the CType cast throws if the stored item is not
	''' an AccountingPeriod.
	''' </summary>
	Default Overloads ReadOnly Property Item(ByVal index As Integer) As AccountingPeriod
		Get
            Return CType(MyBase.Item(index), AccountingPeriod)
		End Get
	End Property

End Class
