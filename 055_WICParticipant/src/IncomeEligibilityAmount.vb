' Holds one income eligibility threshold row: fiscal year, household size, amounts at annual,
' monthly and weekly frequency, and audit fields. Amount reads or writes whichever of the three
' amounts matches BusinessRules.GetIncomeViewFrequency. InitObject loads the field mappings, then
' resets each field to empty, zero or Nothing.
Imports DRALENIA.BPDS
Imports WIC.LocalCache

Public Class IncomeEligibilityAmount
    Inherits BusinessObject

#Region "Instance Variables"

    Private mFiscalYear As String
    Private mHouseholdSize As Integer
    Private mAnnualAmount As Decimal
    Private mMonthlyAmount As Decimal
    Private mWeeklyAmount As Decimal
    Private mCreateUserId As String
    Private mCreateDate As Date
    Private mModifyUserId As String
    Private mModifyDate As Date

#End Region

#Region "Properties"

    ''' <summary>
    ''' Code 1 maps to AnnualAmount, code 12 to MonthlyAmount, and any other code to WeeklyAmount.
    ''' The frequency is read again on each access, so a change in BusinessRules between a set and a
    ''' get can route them to different fields.
    ''' </summary>
    Public Property Amount() As Decimal
        Get
            If BusinessRules.GetIncomeViewFrequency = 1 Then
                Return AnnualAmount
            ElseIf BusinessRules.GetIncomeViewFrequency = 12 Then
                Return MonthlyAmount
            Else
                Return WeeklyAmount
            End If
        End Get
        Set(ByVal Value As Decimal)
            ' The setter writes only one of the three amounts and leaves the other two unchanged.
            ' Example: at frequency 12, assigning 1500 changes MonthlyAmount alone, while
            ' AnnualAmount and WeeklyAmount keep their old values.
            If BusinessRules.GetIncomeViewFrequency = 1 Then
                AnnualAmount = Value
            ElseIf BusinessRules.GetIncomeViewFrequency = 12 Then
                MonthlyAmount = Value
            Else
                WeeklyAmount = Value
            End If
        End Set
    End Property

    Public Property FiscalYear() As String
        Get
            Return mFiscalYear
        End Get
        Set(ByVal Value As String)
            mFiscalYear = Value
        End Set
    End Property

    Public Property HouseholdSize() As Integer
        Get
            Return mHouseholdSize
        End Get
        Set(ByVal Value As Integer)
            mHouseholdSize = Value
        End Set
    End Property

    ''' <summary>
    ''' Unlike the IncomeContact amounts, these setters store the value without passing it through
    ''' TruncateToTwoPlaces.
    ''' </summary>
    Public Property AnnualAmount() As Decimal
        Get
            Return mAnnualAmount
        End Get
        Set(ByVal Value As Decimal)
            mAnnualAmount = Value
        End Set
    End Property

    Public Property MonthlyAmount() As Decimal
        Get
            Return mMonthlyAmount
        End Get
        Set(ByVal Value As Decimal)
            mMonthlyAmount = Value
        End Set
    End Property

    Public Property WeeklyAmount() As Decimal
        Get
            Return mWeeklyAmount
        End Get
        Set(ByVal Value As Decimal)
            mWeeklyAmount = Value
        End Set
    End Property

    Public Property CreateUserId() As String
        Get
            Return mCreateUserId
        End Get
        Set(ByVal Value As String)
            mCreateUserId = Value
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

    Public Property ModifyUserId() As String
        Get
            Return mModifyUserId
        End Get
        Set(ByVal Value As String)
            mModifyUserId = Value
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

#End Region

#Region "Constructors"

    Public Sub New()
        MyBase.New()
    End Sub

#End Region

#Region "Public Methods"

    ''' <summary>
    ''' FieldMappings must be set before FieldValues.Load, because Load is given those mappings.
    ''' </summary>
    Protected Overrides Sub InitObject()
        Me.FieldMappings = Mapping.IncomeEligibilityAmountMapping.GetMappings
        FieldValues.Load(Me.FieldMappings)


        mFiscalYear = ""
        mHouseholdSize = 0
        ' Nothing assigned to a Decimal yields 0, and assigned to a Date it yields Date.MinValue.
        mAnnualAmount = Nothing
        mMonthlyAmount = Nothing
        mWeeklyAmount = Nothing
        mCreateUserId = ""
        mCreateDate = Nothing
        mModifyUserId = ""
        mModifyDate = Nothing
    End Sub

    ''' <summary>
    ''' The override body is empty, so this class adds no validation of its own.
    ''' </summary>
    Public Overrides Sub Verify()

    End Sub

#End Region
End Class
