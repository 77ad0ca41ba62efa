' Models one income line and converts its entered amount into the period returned by
' BusinessRules.GetIncomeViewFrequency. FrequencyAmount takes a base amount, which is an hourly
' rate times weekly hours or the plain Amount. It then scales that base either by Duration or by
' MaximumDuration, the number of periods per year for FrequencyCode. AccurateDuration gives a
' matching per-view multiplier from the same view value and code. InitObject binds the mappings
' and resets the stored fields. IncomeItems holds the items, finds one by LineItemId and
' deep-copies itself through an XML round trip.
Imports DRALENIA
Imports DRALENIA.BPDS
Imports WIC.Participant.Mapping
Imports WIC.LocalCache


#Region " IncomeItem "
''' <summary>
''' Almost every property is a plain stored value. Only FrequencyAmount, MaximumDuration and
''' AccurateDuration compute anything. They read FrequencyCode, Amount, HoursPerWeek and Duration,
''' so set those before reading the computed properties.
''' </summary>
Public Class IncomeItem
    Inherits BPDS.BusinessObject

    ''' <summary>
    ''' The result depends on the view value: a value of 1 multiplies the base by Duration, and any
    ''' other value annualizes the base with MaximumDuration and divides by the view value. Example:
    ''' Amount 15, HoursPerWeek 40, FrequencyCode "0" and view 12 give 600 * 52 / 12 = 2600.00. The
    ''' same item with view 1 and Duration 3 gives 600 * 3 = 1800.00.
    ''' </summary>
    Public ReadOnly Property FrequencyAmount() As Decimal
        Get
            ' This value is both the branch selector and the divisor. AccurateDuration compares
            ' the same value with 1, 12 and 52.
            Dim iam As Integer = BusinessRules.GetIncomeViewFrequency()
            Dim am As Decimal = 0
            ' When HoursPerWeek is positive, Amount is treated as a per-hour rate and becomes a
            ' weekly figure. Zero or negative hours leave Amount as entered.
            If HoursPerWeek > 0 Then
                am = HoursPerWeek * Amount
            Else
                am = Amount
            End If

            If iam = 1 Then
                ' A Duration of 0 means no multiplier, so the base is returned unchanged apart
                ' from rounding to cents.
                If Duration <> 0 Then
                    am = CDec(Math.Round(CDbl(am) * Duration / iam, 2))
                Else
                    am = CDec(Math.Round(CDbl(am) / iam, 2))
                End If
            Else
                ' This branch is not rounded here. An unknown FrequencyCode makes MaximumDuration
                ' 0 and the result 0. A view value of 0 makes the Double division infinite or NaN,
                ' and CDec rejects that with an OverflowException.
                am = CDec(CDbl(am) * MaximumDuration / iam)
            End If

            ' This final rounding covers the annualized branch, which was left unrounded. A zero
            ' amount returns 0 directly.
            If am <> 0 Then
                Return Math.Round(am, 2)
            End If
            Return 0
        End Get
    End Property

    ''' <summary>
    ''' Gives the number of FrequencyCode periods in one year. A code outside "0" to "5", including
    ''' the empty string set by InitObject, matches no Case, so the getter returns the Integer
    ''' default 0.
    ''' </summary>
    Public ReadOnly Property MaximumDuration() As Integer
        Get
            Select Case FrequencyCode
                ' Hourly uses the weekly count because FrequencyAmount has already multiplied the
                ' hourly rate by HoursPerWeek, which leaves a weekly amount.
                Case "0" ' Hourly
                    Return WeeklyMaximum
                Case "1" ' Weekly
                    Return WeeklyMaximum
                Case "2" ' Monthly
                    Return MonthlyMaximum
                Case "3"
                    Return BiWeeklyMaximum
                Case "4"
                    Return SemiMonthlyMaximum
                Case "5"
                    Return YearlyMaximum
            End Select
        End Get
    End Property

#Region " Constants "
    ''' <summary>
    ''' These are .NET custom formats for whole-dollar display. With "$######" a zero prints as just
    ''' "$", while "$0" prints "$0".
    ''' </summary>
    Private Const CurrencyValue As String = "{0:$######}"
    Private Const CurrencyValueWithZero As String = "{0:$0}"
    ''' <summary>
    ''' These are periods per year for each frequency. MonthlyMaximum and WeeklyMaximum also serve
    ''' as the view values that AccurateDuration tests.
    ''' </summary>
    Private Const WeeklyMaximum As Integer = 52
    Private Const BiWeeklyMaximum As Integer = 26
    Private Const SemiMonthlyMaximum As Integer = 24
    Private Const MonthlyMaximum As Integer = 12
    Private Const YearlyMaximum As Integer = 1
#End Region

#Region " Properties "
    Private mStateWicId As String
    Public Property StateWicId() As String
        Get
            Return mStateWicId
        End Get
        Set(ByVal Value As String)
            mStateWicId = Value
        End Set
    End Property

    Private mScreenDate As Date
    Public Property ScreenDate() As Date
        Get
            Return mScreenDate
        End Get
        Set(ByVal Value As Date)
            mScreenDate = Value
        End Set
    End Property

    Private mOriginalScreenDate As Date
    Public Property OriginalScreenDate() As Date
        Get
            Return mOriginalScreenDate
        End Get
        Set(ByVal Value As Date)
            mOriginalScreenDate = Value
        End Set
    End Property

    Private mCopied As Boolean
    Public Property IsCopied() As Boolean
        Get
            Return mCopied
        End Get
        Set(ByVal Value As Boolean)
            mCopied = Value
        End Set
    End Property

    Private mLineItemId As Integer
    Public Property LineItemId() As Integer
        Get
            Return mLineItemId
        End Get
        Set(ByVal Value As Integer)
            mLineItemId = Value
        End Set
    End Property

    Private mFrequencyCode As String
    Public Property FrequencyCode() As String
        Get
            Return mFrequencyCode
        End Get
        Set(ByVal Value As String)
            mFrequencyCode = Value
        End Set
    End Property

    ''' <summary>
    ''' Only AccurateDuration writes this field, and only on its fixed-ratio branches. It holds the
    ''' last such ratio computed.
    ''' </summary>
    Private mAccurateDuration As Decimal

    Private mAmountPerMonth As String
    Public Property AmountPerMonth() As String
        Get
            Return mAmountPerMonth
        End Get
        Set(ByVal Value As String)
            mAmountPerMonth = Value
        End Set
    End Property

    ''' <summary>
    ''' With a monthly view (12), weekly and hourly items give weeks per month and code "3" gives
    ''' 2.17. With a weekly view (52), they give 1 and 0.5. A view of 1, any other view value or any
    ''' other code returns the stored Duration.
    ''' </summary>
    Public ReadOnly Property AccurateDuration() As Decimal
        Get

            Dim am As Integer = BusinessRules.GetIncomeViewFrequency()
            If am = MonthlyMaximum Then
                ' FrequencyCode is compared as text here, as in MaximumDuration. The empty
                ' string set in InitObject matches no code and falls back to Duration.
                If FrequencyCode = "1" Or FrequencyCode = "0" Then
                    ' 52 / 12 = 4.333..., computed as a Double, is converted to Decimal on
                    ' assignment and returned as 4.33.
                    mAccurateDuration = 52.0 / 12.0
                    Return Math.Round(mAccurateDuration, 2)
                ElseIf FrequencyCode = "3" Then
                    ' 2.17 equals 26 / 12 rounded to two places. Unlike the weekly branch, it is
                    ' returned without another Math.Round.
                    mAccurateDuration = 2.17
                    Return mAccurateDuration
                Else
                    Return Duration
                End If
            ElseIf am = 1 Then
                Return Duration
            ElseIf am = WeeklyMaximum Then
                If FrequencyCode = "1" Or FrequencyCode = "0" Then
                    mAccurateDuration = 1.0
                    Return Math.Round(mAccurateDuration, 2)
                ElseIf FrequencyCode = "3" Then
                    ' 26 / 52 = 0.5, so an amount with code "3" is halved for a weekly view.
                    mAccurateDuration = 26.0 / 52.0
                    Return mAccurateDuration
                Else
                    Return Duration
                End If
            Else
                Return Duration
            End If
        End Get
    End Property

    Private mAmount As Decimal
    Public Property Amount() As Decimal
        Get
            Return mAmount
        End Get
        Set(ByVal Value As Decimal)
            mAmount = Value
        End Set
    End Property

    Private mUpdateRecordCode As String
    Public Property UpdateRecordCode() As String
        Get
            Return mUpdateRecordCode
        End Get
        Set(ByVal Value As String)
            mUpdateRecordCode = Value
        End Set
    End Property

    Private mHoursPerWeek As Integer
    Public Property HoursPerWeek() As Integer
        Get
            Return mHoursPerWeek
        End Get
        Set(ByVal Value As Integer)
            mHoursPerWeek = Value
        End Set
    End Property

    Private mDuration As Integer
    Public Property Duration() As Integer
        Get
            Return mDuration
        End Get
        Set(ByVal Value As Integer)
            mDuration = Value
        End Set
    End Property

    Private mProofOfIncome As String
    Public Property ProofOfIncome() As String
        Get
            Return mProofOfIncome
        End Get
        Set(ByVal Value As String)
            mProofOfIncome = Value
        End Set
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

    Private mFrequencyDescription As String
    Public Property FrequencyDescription() As String
        Get
            Return mFrequencyDescription
        End Get
        Set(ByVal Value As String)
            mFrequencyDescription = Value
        End Set
    End Property

    Private mFrequencyAmount As Decimal

    Private mCreateUserId As String
    Public Property CreateUserId() As String
        Get
            Return mCreateUserId
        End Get
        Set(ByVal Value As String)
            mCreateUserId = Value
        End Set
    End Property

    Private mCreateDate As Date
    Public Property CreateDate() As Date
        Get
            Return mCreateDate
        End Get
        Set(ByVal Value As Date)
            mCreateDate = Value
        End Set
    End Property

    Private mModifyUserId As String
    Public Property ModifyUserId() As String
        Get
            Return mModifyUserId
        End Get
        Set(ByVal Value As String)
            mModifyUserId = Value
        End Set
    End Property

    Private mModifyDate As Date
    Public Property ModifyDate() As Date
        Get
            Return mModifyDate
        End Get
        Set(ByVal Value As Date)
            mModifyDate = Value
        End Set
    End Property
#End Region

    Public Sub New()
        MyBase.New()
    End Sub

    ''' <summary>
    ''' OriginalScreenDate, IsCopied, Description, FrequencyDescription and AmountPerMonth are not
    ''' reset here. Their strings stay Nothing rather than empty until they are set.
    ''' </summary>
    Protected Overrides Sub InitObject()
        'begin property group - Foreign Keys
        Me.FieldMappings = IncomeItemMapping.GetMappings()
        ' FieldMappings must be assigned before this call, because Load receives it as its
        ' argument.
        FieldValues.Load(Me.FieldMappings)
        mStateWicId = ""
        mScreenDate = Nothing
        mLineItemId = 0
        ' An item with Amount set but FrequencyCode left empty gets MaximumDuration 0. Its
        ' FrequencyAmount is then 0 for every view value except 1.
        mFrequencyCode = ""
        mAmount = 0
        mUpdateRecordCode = ""
        mHoursPerWeek = 0
        mDuration = 0
        mProofOfIncome = ""
        mCreateUserId = ""
        mCreateDate = Nothing
        mModifyUserId = ""
        mModifyDate = Nothing
    End Sub

    Public Overrides Sub Verify()

    End Sub

End Class
#End Region

#Region " IncomeItems "

Public Class IncomeItems
    Inherits BPDS.BusinessObjectCollection
    Implements ICopyable

    ''' <summary>
    ''' Shadows the base indexer so that it returns IncomeItem. DirectCast throws
    ''' InvalidCastException if an element of another type is stored through the base collection.
    ''' </summary>
    Default Public Shadows Property Item(ByVal index As Integer) As IncomeItem
        Get
            Return DirectCast(MyBase.Item(index), IncomeItem)
        End Get
        Set(ByVal Value As IncomeItem)
            MyBase.Item(index) = Value
        End Set
    End Property

    ''' <summary>
    ''' Scans the items in order and stops at the first item whose LineItemId matches. An empty
    ''' collection returns False, and further items with the same id are never reached.
    ''' </summary>
    Public Function Contains(ByVal lineItemId As Integer) As Boolean
        Dim rtn As Boolean = False
        Dim i As IncomeItem
        For Each i In Me
            If i.LineItemId = lineItemId Then
                rtn = True
                Exit For
            End If
        Next
        Return rtn

    End Function

    ''' <summary>
    ''' Builds a deep copy by writing this collection to XML with the Translator and reading that
    ''' text back into a new IncomeItems. The copy is rebuilt from text, not from the original item
    ''' objects. The method returns Object to satisfy ICopyable, so callers must cast the result.
    ''' </summary>
    Public Overloads Function Copy() As Object Implements ICopyable.Copy

        Dim dalTranslator As BPDS.DataAccess.Translator
        Dim oCopy As New IncomeItems
        Dim xml As String = String.Empty
        Try
            dalTranslator = New BPDS.DataAccess.Translator
            oCopy = New IncomeItems

            dalTranslator.toXML(Me, xml)

            dalTranslator.fromXML(xml, oCopy)

        Catch ex As Exception
            ' Any Translator failure reaches the caller as an exception, so no partial copy is
            ' returned.
            Throw ex
        Finally
            dalTranslator = Nothing
        End Try

        Return oCopy

    End Function
End Class

#End Region
