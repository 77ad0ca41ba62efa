' Holds one income screening record: screen and certification dates, household size, income
' amounts at three frequencies, five adjunctive eligibility flags with proof codes, and audit
' fields. It also holds the linked income items and the eligibility threshold row.
' IsAdjunctivelyEligible derives its answer from the flags alone. IsFinanciallyEligibile sums the
' income items and compares the total with the threshold chosen by
' BusinessRules.GetIncomeViewFrequency. GetAmount picks among the stored amounts by frequency in a
' similar way. InitObject loads the field mappings and resets state, but it leaves IncomeItems and
' IncomeEligibilityAmount as Nothing, so a caller must assign both before the financial check can
' return True.
Option Strict On

Imports DRALENIA.BPDS
Imports WIC.LocalCache

Public Class IncomeContact
    Inherits BusinessObject

#Region "Instance Variables"

    Private mOriginalScreenDate As Date
    Private mIsCopied As Boolean


    Private mStateWicId As String
    Private mScreenDate As Date
    Private mCertStartDate As Date
    Private mAnnualAmount As Decimal
    Private mMonthlyAmount As Decimal
    Private mWeeklyAmount As Decimal
    Private mHouseholdSize As Integer
    Private mPresumptiveEligibilityDate As Date
    Private mIsPendingProof As Boolean
    Private mIsTanfParticipant As Boolean
    Private mUsesFoodStamps As Boolean
    Private mIsOnMedicaid As Boolean
    Private mHasOtherAdjunctiveEligibility As Boolean
    Private mIsFdpirParticipant As Boolean
    Private mTanfProofCode As String
    Private mFoodStampsProofCode As String
    Private mMedicaidProofCode As String
    Private mOtherAdjunctiveEligibilityProofCode As String
    Private mFdpirProofCode As String
    Private mUpdateRecordCode As String
    Private mCreateUserId As String
    Private mCreateDate As Date
    Private mModifyUserId As String
    Private mModifyDate As Date

    ''' <summary>
    ''' Assigned only by callers through their properties. InitObject does not create either one,
    ''' and IsFinanciallyEligibile needs both.
    ''' </summary>
    Private mIncomeEligibilityAmount As IncomeEligibilityAmount
    Private mIncomeItems As IncomeItems
    Private mAmount As Decimal

    Private mMemberAdjEligibilityContact As AdjunctiveEligibilityContact
    Private mOtherHouseholdAdjContact As AdjunctiveEligibilityContact
    Private mIncomeAdjunctiveItems As IncomeContactAdjunctiveItems
#End Region

#Region "Properties"

    Public Property MemberAdjEligibilityContact() As AdjunctiveEligibilityContact
        Get
            Return mMemberAdjEligibilityContact
        End Get
        Set(ByVal Value As AdjunctiveEligibilityContact)
            mMemberAdjEligibilityContact = Value
        End Set
    End Property

    Public Property OtherHouseholdAdjContact() As AdjunctiveEligibilityContact
        Get
            Return mOtherHouseholdAdjContact
        End Get
        Set(ByVal Value As AdjunctiveEligibilityContact)
            mOtherHouseholdAdjContact = Value
        End Set
    End Property

    Public Property OriginalScreenDate() As Date
        Get
            Return mOriginalScreenDate
        End Get
        Set(ByVal Value As Date)
            mOriginalScreenDate = Value
        End Set
    End Property

    Public Property IncomeEligibilityAmount() As IncomeEligibilityAmount
        Get
            Return mIncomeEligibilityAmount
        End Get
        Set(ByVal Value As IncomeEligibilityAmount)
            mIncomeEligibilityAmount = Value
        End Set
    End Property

    Public Property IncomeItems() As IncomeItems
        Get
            Return mIncomeItems
        End Get
        Set(ByVal Value As IncomeItems)
            mIncomeItems = Value
        End Set
    End Property

    ''' <summary>
    ''' True when any one of the five flags is set. The proof codes and IsPendingProof play no part
    ''' in the result.
    ''' </summary>
    Public ReadOnly Property IsAdjunctivelyEligible() As Boolean
        Get
            Return UsesFoodStamps Or IsTanfParticipant Or IsOnMedicaid Or IsFdpirParticipant Or HasOtherAdjunctiveEligibility

        End Get
    End Property
    ''' <summary>
    ''' Returns False when IncomeItems or IncomeEligibilityAmount is Nothing. Otherwise it sums each
    ''' item's FrequencyAmount as is, with no conversion between frequencies. Example: at frequency
    ''' 12, items of 800 and 650 total 1450, which is checked against MonthlyAmount. A threshold of
    ''' 1500 gives True and one of 1400 gives False. An empty IncomeItems totals 0.
    ''' </summary>
    Public ReadOnly Property IsFinanciallyEligibile() As Boolean

        Get
            Dim returnValue As Boolean
            Dim comment As String = ""
            Dim amount As Decimal = 0
            Dim IncomeTotal As Decimal = 0

            If mIncomeItems Is Nothing Then
                returnValue = False
            Else
                'create total amount
                For Each oIncomeItem As IncomeItem In mIncomeItems
                    IncomeTotal = IncomeTotal + oIncomeItem.FrequencyAmount
                Next

                'get encome eligibulity amount based on the view frequency
                If IncomeEligibilityAmount Is Nothing = False Then
                    ' Frequency codes 1, 12 and 52 select the annual, monthly and weekly
                    ' threshold. This differs from GetAmount, which treats every value other than
                    ' 1 and 12 as weekly.
                    Select Case BusinessRules.GetIncomeViewFrequency
                        Case 1
                            amount = IncomeEligibilityAmount.AnnualAmount
                        Case 12
                            amount = IncomeEligibilityAmount.MonthlyAmount
                        Case 52
                            amount = IncomeEligibilityAmount.WeeklyAmount
                        Case Else
                            ' Any other frequency code falls back to 1000000000, so any total up
                            ' to that amount counts as eligible.
                            amount = 1000000000
                    End Select

                    'compare total income with elibility amount
                    If IncomeTotal <= amount Then
                        ' The comparison is inclusive: a total exactly equal to the threshold
                        ' counts as eligible.
                        returnValue = True
                    Else
                        returnValue = False
                    End If
                End If
            End If

            Return returnValue
        End Get

    End Property

    Public Property IncomeContactAdjunctiveItems() As IncomeContactAdjunctiveItems
        Get
            Return mIncomeAdjunctiveItems
        End Get
        Set(ByVal Value As IncomeContactAdjunctiveItems)
            mIncomeAdjunctiveItems = Value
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

    ''' <summary>
    ''' Both the getter and the setter round-trip through ToShortDateString and CDate, dropping the
    ''' time of day. Example: 3:45 PM on a date is stored and read as midnight of that date. The
    ''' parse uses the current culture's short date format.
    ''' </summary>
    Public Property ScreenDate() As Date
        Get
            Return CDate(mScreenDate.ToShortDateString)
        End Get
        Set(ByVal Value As Date)
            mScreenDate = CDate(Value.ToShortDateString)
        End Set
    End Property

    Public Property CertStartDate() As Date
        Get
            Return mCertStartDate
        End Get
        Set(ByVal Value As Date)
            mCertStartDate = Value
        End Set
    End Property

    Public Property AnnualAmount() As Decimal
        Get
            Return mAnnualAmount
        End Get
        Set(ByVal Value As Decimal)
            ' Each of the three amount setters stores whatever
            ' Common.Utilities.TruncateToTwoPlaces returns, not the raw argument. The amounts in
            ' IncomeEligibilityAmount are stored unchanged.
            mAnnualAmount = Common.Utilities.TruncateToTwoPlaces(Value)
        End Set
    End Property

    Public Property MonthlyAmount() As Decimal
        Get
            Return mMonthlyAmount
        End Get
        Set(ByVal Value As Decimal)
            mMonthlyAmount = Common.Utilities.TruncateToTwoPlaces(Value)
        End Set
    End Property

    Public Property WeeklyAmount() As Decimal
        Get
            Return mWeeklyAmount
        End Get
        Set(ByVal Value As Decimal)
            mWeeklyAmount = Common.Utilities.TruncateToTwoPlaces(Value)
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

    Public Property PresumptiveEligibilityDate() As Date
        Get
            Return mPresumptiveEligibilityDate
        End Get
        Set(ByVal Value As Date)
            mPresumptiveEligibilityDate = Value
        End Set
    End Property

    Public Property IsPendingProof() As Boolean
        Get
            Return mIsPendingProof
        End Get
        Set(ByVal Value As Boolean)
            mIsPendingProof = Value
        End Set
    End Property

    Public Property IsTanfParticipant() As Boolean
        Get
            Return mIsTanfParticipant
        End Get
        Set(ByVal Value As Boolean)
            mIsTanfParticipant = Value
        End Set
    End Property

    Public Property UsesFoodStamps() As Boolean
        Get
            Return mUsesFoodStamps
        End Get
        Set(ByVal Value As Boolean)
            mUsesFoodStamps = Value
        End Set
    End Property

    Public Property IsOnMedicaid() As Boolean
        Get
            Return mIsOnMedicaid
        End Get
        Set(ByVal Value As Boolean)
            mIsOnMedicaid = Value
        End Set
    End Property

    Public Property HasOtherAdjunctiveEligibility() As Boolean
        Get
            Return mHasOtherAdjunctiveEligibility
        End Get
        Set(ByVal Value As Boolean)
            mHasOtherAdjunctiveEligibility = Value
        End Set
    End Property

    Public Property IsFdpirParticipant() As Boolean
        Get
            Return mIsFdpirParticipant
        End Get
        Set(ByVal Value As Boolean)
            mIsFdpirParticipant = Value
        End Set
    End Property

    Public Property TanfProofCode() As String
        Get
            Return mTanfProofCode
        End Get
        Set(ByVal Value As String)
            mTanfProofCode = Value
        End Set
    End Property

    Public Property FoodStampsProofCode() As String
        Get
            Return mFoodStampsProofCode
        End Get
        Set(ByVal Value As String)
            mFoodStampsProofCode = Value
        End Set
    End Property

    Public Property MedicaidProofCode() As String
        Get
            Return mMedicaidProofCode
        End Get
        Set(ByVal Value As String)
            mMedicaidProofCode = Value
        End Set
    End Property

    Public Property OtherAdjunctiveEligibilityProofCode() As String
        Get
            Return mOtherAdjunctiveEligibilityProofCode
        End Get
        Set(ByVal Value As String)
            mOtherAdjunctiveEligibilityProofCode = Value
        End Set
    End Property

    Public Property FdpirProofCode() As String
        Get
            Return mFdpirProofCode
        End Get
        Set(ByVal Value As String)
            mFdpirProofCode = Value
        End Set
    End Property

    Public Property UpdateRecordCode() As String
        Get
            Return mUpdateRecordCode
        End Get
        Set(ByVal Value As String)
            mUpdateRecordCode = Value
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

    ''' <summary>
    ''' Code 1 returns AnnualAmount and code 12 returns MonthlyAmount. Every other value, including
    ''' 52 and unexpected codes, returns WeeklyAmount.
    ''' </summary>
    Public Function GetAmount() As Decimal
        Select Case BusinessRules.GetIncomeViewFrequency
            Case 1
                Return AnnualAmount
            Case 12
                Return MonthlyAmount
            Case Else
                Return WeeklyAmount
        End Select
    End Function

    ''' <summary>
    ''' Takes the frequency from the caller instead of BusinessRules.GetIncomeViewFrequency and
    ''' accepts only the three named members.
    ''' </summary>
    Public Function GetAmount(ByVal IncomeFreq As BusinessRules.IncomeViewFrequencyEnum) As Decimal
        Select Case IncomeFreq
            Case BusinessRules.IncomeViewFrequencyEnum.MONTHLY
                Return MonthlyAmount
            Case BusinessRules.IncomeViewFrequencyEnum.WEEKLY
                Return WeeklyAmount
            Case BusinessRules.IncomeViewFrequencyEnum.YEARLY
                Return AnnualAmount
            Case Else
                ' Any enum value other than the three handled raises a plain Exception instead of
                ' returning a default amount.
                Throw New Exception("Invalid IncomeFreq enum")
        End Select
    End Function

    Public Property IsCopied() As Boolean
        Get
            Return mIsCopied
        End Get
        Set(ByVal Value As Boolean)
            mIsCopied = Value
        End Set
    End Property

#Region "Constructors"

    Public Sub New()
        MyBase.New()
    End Sub

#End Region

#Region "Public Methods"

    ''' <summary>
    ''' Sets FieldMappings before FieldValues.Load, because Load reads the mappings it is passed. It
    ''' then resets every scalar field.
    ''' </summary>
    Protected Overrides Sub InitObject()
        Me.FieldMappings = Mapping.IncomeContactMapping.GetMappings
        FieldValues.Load(Me.FieldMappings)

        mStateWicId = ""
        ' Only the adjunctive items collection gets a fresh instance. The income items, the
        ' threshold row and both adjunctive contacts stay Nothing.
        mIncomeAdjunctiveItems = New IncomeContactAdjunctiveItems

        ' Assigning Nothing to a Date yields Date.MinValue, and assigning it to a Decimal yields
        ' 0.
        mOriginalScreenDate = Nothing
        mScreenDate = Nothing
        mCertStartDate = Nothing
        mAnnualAmount = Nothing
        mMonthlyAmount = Nothing
        mWeeklyAmount = Nothing
        mHouseholdSize = 0
        mPresumptiveEligibilityDate = Nothing
        mIsPendingProof = False
        mIsTanfParticipant = False
        mUsesFoodStamps = False
        mIsOnMedicaid = False
        mHasOtherAdjunctiveEligibility = False
        mIsFdpirParticipant = False
        mTanfProofCode = ""
        mFoodStampsProofCode = ""
        mMedicaidProofCode = ""
        mOtherAdjunctiveEligibilityProofCode = ""
        mFdpirProofCode = ""
        mUpdateRecordCode = ""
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
