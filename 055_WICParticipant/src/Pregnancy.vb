''' <summary>
''' An pregnancy object
''' </summary>
''' <remarks></remarks>
Public Class Pregnancy
    Inherits DRALENIA.BPDS.BusinessObject

#Region "Constants"

    ''' <summary>
    ''' Weight limits for Verify. A non-blank PrePregnancyWeight outside 50..499 adds a broken rule
    ''' unless it equals this value. The equality test runs only after the range test has failed, so
    ''' 999 always passes.
    ''' </summary>
    Private Const PREPREGNANCY_WEIGHT_UNKNOWN As Integer = 999    'Sets to need to get changed if changed in SPs
    Private Const MIN_PREPREGNANCY_WEIGHT As Integer = 50
    Private Const MAX_PREPREGNANCY_WEIGHT As Integer = 499
    ''' <summary>
    ''' Count limits of 0..29 for NumberofPregnancies, NumberOfLiveBirths and
    ''' NumberOfWicPregnancies. None of these counts has its own unknown code; all three share
    ''' UNKNOWN_VALUE.
    ''' </summary>
    Private Const MIN_NUMBER_OF_PREGNANCIES As Integer = 0
    Private Const MAX_NUMBER_OF_PREGNANCIES As Integer = 29
    Private Const MIN_NUMBER_OF_LIVE_BIRTHS As Integer = 0
    Private Const MAX_NUMBER_OF_LIVE_BIRTHS As Integer = 29
    ''' <summary>
    ''' UNKNOWN_VALUE (99) lies above every MAX_NUMBER_OF_* limit. Verify therefore has to exempt it
    ''' by name, both in the range checks and in the comparisons against NumberofPregnancies.
    ''' </summary>
    Private Const UNKNOWN_VALUE As Integer = 99
    Private Const MIN_NUMBER_OF_WIC_PREGNANCIES As Integer = 0
    Private Const MAX_NUMBER_OF_WIC_PREGNANCIES As Integer = 29
    ''' <summary>
    ''' These bounds govern Parity. Verify reports Parity under the label "Number of Pregnancies 20
    ''' or more Weeks".
    ''' </summary>
    Private Const MIN_NUMBER_OF_PREV_PREGNANCIES As Integer = 0
    Private Const MAX_NUMBER_OF_PREV_PREGNANCIES As Integer = 29
    ''' <summary>
    ''' The cigarette bounds of 0..99 have no matching unknown or refused code, so Verify flags
    ''' every value outside them.
    ''' </summary>
    Private Const MIN_NUMBER_OF_CIGARETTES_PER_DAY As Integer = 0
    Private Const MAX_NUMBER_OF_CIGARETTES_PER_DAY As Integer = 99
    ''' <summary>
    ''' The alcohol bounds stop at 97. ALCOHOL_INTAKE_UNKNOWN (98) and ALCOHOL_INTAKE_REFUSED (99)
    ''' therefore fall outside the range, and Verify then lets them through by name.
    ''' </summary>
    Private Const MIN_ALCOHOL_DRINKS_WEEK_3MONTHS As Integer = 0
    Private Const MAX_ALCOHOL_DRINKS_WEEK_3MONTHS As Integer = 97
    Private Const MIN_ALCOHOL_DRINKS_WEEK_CURRENT As Integer = 0
    Private Const MAX_ALCOHOL_DRINKS_WEEK_CURRENT As Integer = 97
    Private Const ALCOHOL_INTAKE_UNKNOWN As Integer = 98
    Private Const ALCOHOL_INTAKE_REFUSED As Integer = 99

#End Region

#Region "Class Level Variables"

    ''' <summary>
    ''' Backing fields for the properties below. InitObject assigns every one of them, so an
    ''' initializer here matters only before InitObject runs.
    ''' </summary>
    Private mConceptionAge As Integer
    Private mCreateDate As DateTime
    Private mCreateUserId As String
    ''' <summary>
    ''' Smoking, alcohol, weight and height values are held as strings whose setters accept only
    ''' input that IsNumeric accepts. Verify converts them with Convert.ToInt32 when they are
    ''' non-empty.
    ''' </summary>
    Private mCurrentDrinksPerWeek As String
    Private mCurrentCigarettesPerDay As String
    Private mDateReportedToCdc As DateTime
    Private mEatingNonFoodItemsCode As String
    Private mEducationLevelCode As String
    Private mExpectedDeliveryDate As DateTime
    Private mFeedingMethodCode As String
    Private mHasNoPrenatalCare As Boolean
    Private mPlannedCSection As Boolean
    Private mHouseholdSmokingCode As String
    Private mIsExpectingMultipleBirths As Boolean
    Private mLastPregnancyEndCode As String
    Private mLmpStartDate As DateTime
    Private mMaritalStatusCode As String
    Private mModifyUserId As String
    Private mModifyDate As DateTime
    Private mMultiVitaminUseBeforePregnancyCode As String
    Private mMultiVitaminUseDuringPregnancyCode As String
    ''' <summary>
    ''' Counts are strings so that an empty value can mean "not entered". Their setters accept "",
    ''' and Verify skips blank ones.
    ''' </summary>
    Private mNumberOfLiveBirths As String
    Private mNumberOfPregnancies As String
    Private mNumberOfWicPregnancies As String
    Private mParity As String
    Private mPregnancyId As Integer
    Private mPrenatalCareBeganDate As String
    Private mPrepregnancyCigarettesPerDay As String
    Private mPrepregnancyDrinksPerWeek As String
    Private mPrePregnancyWeight As String
    Private mPrePregnancyHeight As String
    Private mSmokingChangeCode As String
    Private mStateWicId As String
    Private mUpdateRecordCode As String
    Private mPregRecordedDate As DateTime
    Private mInfoDate As DateTime
    Private mGestationalDiabetes As Boolean
    Private mDiabetesMellitus As Boolean
    Private mHypertension As Boolean
    ''' <summary>
    ''' A stored value only; nothing in this class computes it from weight or height.
    ''' </summary>
    Private mPrepregBMI As Decimal
    Private mLiveBirthWithin18Months As Boolean
    Private mIsCurrentlyBreastfeedingInfant As Boolean
    ''' <summary>
    ''' Starts at "4", the same value InitObject assigns. HasBreastfeedingAmount returns False for
    ''' "4", while HasValidBreastfeedingValues gives it a case of its own.
    ''' </summary>
    Private mBFAmtDuringPreg As String = "4"
    Private mBFVerifiedPregnancy As DateTime
    Private mIsCurrentlyBreastfeedingChild As Boolean

#End Region

#Region "Properties"

    Public Property ConceptionAge() As Integer
        Get
            Return mConceptionAge
        End Get
        Set(ByVal Value As Integer)
            mConceptionAge = Value
        End Set
    End Property

    Public Property CreateDate() As DateTime
        Get
            Return mCreateDate
        End Get
        Set(ByVal Value As DateTime)
            mCreateDate = Value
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

    ''' <summary>
    ''' Input that IsNumeric rejects, including "" and Nothing, is dropped and the old value stays.
    ''' Once set, the field can become empty again only through InitObject.
    ''' </summary>
    Public Property CurrentDrinksPerWeek() As String
        Get
            Return mCurrentDrinksPerWeek
        End Get
        Set(ByVal value As String)
            If IsNumeric(value) Then
                mCurrentDrinksPerWeek = value
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same rule as CurrentDrinksPerWeek: non-numeric assignments are silently ignored.
    ''' </summary>
    Public Property CurrentCigarettesPerDay() As String
        Get
            Return mCurrentCigarettesPerDay
        End Get
        Set(ByVal value As String)
            If IsNumeric(value) Then
                mCurrentCigarettesPerDay = value
            End If
        End Set
    End Property

    Public Property DateReportedToCdc() As DateTime
        Get
            Return mDateReportedToCdc
        End Get
        Set(ByVal Value As DateTime)
            mDateReportedToCdc = Value
        End Set
    End Property

    Public Property EatingNonFoodItemsCode() As String
        Get
            Return mEatingNonFoodItemsCode
        End Get
        Set(ByVal Value As String)
            mEatingNonFoodItemsCode = Value
        End Set
    End Property

    Public Property EducationLevelCode() As String
        Get
            Return mEducationLevelCode
        End Get
        Set(ByVal Value As String)
            mEducationLevelCode = Value
        End Set
    End Property

    Public Property ExpectedDeliveryDate() As DateTime
        Get
            Return mExpectedDeliveryDate
        End Get
        Set(ByVal Value As DateTime)
            mExpectedDeliveryDate = Value
        End Set
    End Property

    Public Property FeedingMethodCode() As String
        Get
            Return mFeedingMethodCode
        End Get
        Set(ByVal Value As String)
            mFeedingMethodCode = Value
        End Set
    End Property

    Public Property HasNoPrenatalCare() As Boolean
        Get
            Return mHasNoPrenatalCare
        End Get
        Set(ByVal Value As Boolean)
            mHasNoPrenatalCare = Value
        End Set
    End Property

    Public Property HasPlannedCSection() As Boolean
        Get
            Return mPlannedCSection
        End Get
        Set(ByVal Value As Boolean)
            mPlannedCSection = Value
        End Set
    End Property

    Public Property HouseholdSmokingCode() As String
        Get
            Return mHouseholdSmokingCode
        End Get
        Set(ByVal Value As String)
            mHouseholdSmokingCode = Value
        End Set
    End Property

    ''' <summary>
    ''' A stored flag; it is not derived from any other field here.
    ''' </summary>
    Public Property IsExpectingMultipleBirths() As Boolean
        Get
            Return mIsExpectingMultipleBirths
        End Get
        Set(ByVal Value As Boolean)
            mIsExpectingMultipleBirths = Value
        End Set
    End Property

    Public Property LastPregnancyEndCode() As String
        Get
            Return mLastPregnancyEndCode
        End Get
        Set(ByVal Value As String)
            mLastPregnancyEndCode = Value
        End Set
    End Property

    Public Property LmpStartDate() As DateTime
        Get
            Return mLmpStartDate
        End Get
        Set(ByVal Value As DateTime)
            mLmpStartDate = Value
        End Set
    End Property

    Public Property MaritalStatusCode() As String
        Get
            Return mMaritalStatusCode
        End Get
        Set(ByVal Value As String)
            mMaritalStatusCode = Value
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

    Public Property ModifyDate() As DateTime
        Get
            Return mModifyDate
        End Get
        Set(ByVal Value As DateTime)
            mModifyDate = Value
        End Set
    End Property

    Public Property MultiVitaminUseBeforePregnancyCode() As String
        Get
            Return mMultiVitaminUseBeforePregnancyCode
        End Get
        Set(ByVal Value As String)
            mMultiVitaminUseBeforePregnancyCode = Value
        End Set
    End Property

    Public Property MultiVitaminUseDuringPregnancyCode() As String
        Get
            Return mMultiVitaminUseDuringPregnancyCode
        End Get
        Set(ByVal Value As String)
            mMultiVitaminUseDuringPregnancyCode = Value
        End Set
    End Property

    ''' <summary>
    ''' The count setters also accept "", so a count can be cleared. Any other non-numeric input is
    ''' ignored and the previous value kept.
    ''' </summary>
    Public Property NumberOfLiveBirths() As String
        Get
            Return mNumberOfLiveBirths
        End Get
        Set(ByVal Value As String)
            If IsNumeric(Value) Or Value = "" Then
                mNumberOfLiveBirths = Value
            End If
        End Set
    End Property

    ''' <summary>
    ''' The property is spelled NumberofPregnancies, while its field and the broken-rule key in
    ''' Verify use NumberOfPregnancies.
    ''' </summary>
    Public Property NumberofPregnancies() As String
        Get
            Return mNumberOfPregnancies
        End Get
        Set(ByVal Value As String)
            If IsNumeric(Value) Or Value = "" Then
                mNumberOfPregnancies = Value
            End If
        End Set
    End Property

    Public Property NumberOfWicPregnancies() As String
        Get
            Return mNumberOfWicPregnancies
        End Get
        Set(ByVal Value As String)
            If IsNumeric(Value) Or Value = "" Then
                mNumberOfWicPregnancies = Value
            End If
        End Set
    End Property

    ''' <summary>
    ''' Verify checks Parity against the MIN/MAX_NUMBER_OF_PREV_PREGNANCIES limits and also requires
    ''' that it not exceed NumberofPregnancies.
    ''' </summary>
    Public Property Parity() As String
        Get
            Return mParity
        End Get
        Set(ByVal Value As String)
            If IsNumeric(Value) Or Value = "" Then
                mParity = Value
            End If
        End Set
    End Property

    ''' <summary>
    ''' InitObject sets this to 0.
    ''' </summary>
    Public Property PregnancyId() As Integer
        Get
            Return mPregnancyId
        End Get
        Set(ByVal Value As Integer)
            mPregnancyId = Value
        End Set
    End Property
    ''' <summary>
    ''' Held as unvalidated text rather than a DateTime; InitObject sets it to "".
    ''' </summary>
    Public Property PrenatalCareBeganDate() As String
        Get
            Return mPrenatalCareBeganDate
        End Get
        Set(ByVal Value As String)
            mPrenatalCareBeganDate = Value
        End Set
    End Property
    Public Property PrepregnancyCigarettesPerDay() As String
        Get
            Return mPrepregnancyCigarettesPerDay
        End Get
        Set(ByVal value As String)
            If IsNumeric(value) Then
                mPrepregnancyCigarettesPerDay = value
            End If
        End Set
    End Property
    Public Property PrepregnancyDrinksPerWeek() As String
        Get
            Return mPrepregnancyDrinksPerWeek
        End Get
        Set(ByVal value As String)
            If IsNumeric(value) Then
                mPrepregnancyDrinksPerWeek = value
            End If
        End Set
    End Property

    ''' <summary>
    ''' Numeric-only setter, so "" cannot be assigned through it. Verify treats a blank or
    ''' whitespace-only value as not entered and skips the range check.
    ''' </summary>
    Public Property PrePregnancyWeight() As String
        Get
            Return mPrePregnancyWeight
        End Get
        Set(ByVal Value As String)
            If IsNumeric(Value) Then
                mPrePregnancyWeight = Value
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same numeric-only rule as PrePregnancyWeight. Verify applies no check to this value.
    ''' </summary>
    Public Property PrePregnancyHeight() As String
        Get
            Return mPrePregnancyHeight
        End Get
        Set(ByVal Value As String)
            If IsNumeric(Value) Then
                mPrePregnancyHeight = Value
            End If
        End Set
    End Property

    Public Property SmokingChangeCode() As String
        Get
            Return mSmokingChangeCode
        End Get
        Set(ByVal Value As String)
            mSmokingChangeCode = Value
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

    Public Property UpdateRecordCode() As String
        Get
            Return mUpdateRecordCode
        End Get
        Set(ByVal Value As String)
            mUpdateRecordCode = Value
        End Set
    End Property

    Public Property PregRecordedDate() As DateTime
        Get
            Return mPregRecordedDate
        End Get
        Set(ByVal Value As DateTime)
            mPregRecordedDate = Value
        End Set
    End Property
    Public Property InfoDate() As DateTime
        Get
            Return mInfoDate
        End Get
        Set(ByVal Value As DateTime)
            mInfoDate = Value
        End Set
    End Property

    Public Property GestationalDiabetes() As Boolean
        Get
            Return mGestationalDiabetes
        End Get
        Set(ByVal value As Boolean)
            mGestationalDiabetes = value
        End Set
    End Property

    Public Property DiabetesMellitus() As Boolean
        Get
            Return mDiabetesMellitus
        End Get
        Set(ByVal Value As Boolean)
            mDiabetesMellitus = Value
        End Set
    End Property

    Public Property Hypertension() As Boolean
        Get
            Return mHypertension
        End Get
        Set(ByVal Value As Boolean)
            mHypertension = Value
        End Set
    End Property

    Public Property PrepregBMI() As Decimal
        Get
            Return mPrepregBMI
        End Get
        Set(ByVal Value As Decimal)
            mPrepregBMI = Value
        End Set
    End Property

    ''' <summary>
    ''' A stored flag; nothing here computes it from dates.
    ''' </summary>
    Public Property LiveBirthWithin18Months() As Boolean
        Get
            Return mLiveBirthWithin18Months
        End Get
        Set(ByVal Value As Boolean)
            mLiveBirthWithin18Months = Value
        End Set
    End Property

    ''' <summary>
    ''' Read by HasValidBreastfeedingValues together with IsCurrentlyBreastfeedingChild and
    ''' BFAmtDuringPreg.
    ''' </summary>
    Public Property IsCurrentlyBreastfeedingInfant() As Boolean
        Get
            Return mIsCurrentlyBreastfeedingInfant
        End Get
        Set(ByVal Value As Boolean)
            mIsCurrentlyBreastfeedingInfant = Value
        End Set
    End Property

    ''' <summary>
    ''' No validation on set. The two breastfeeding methods read this code and treat "1", "2" and
    ''' "5" alike.
    ''' </summary>
    Public Property BFAmtDuringPreg() As String
        Get
            Return mBFAmtDuringPreg
        End Get
        Set(ByVal Value As String)
            mBFAmtDuringPreg = Value
        End Set
    End Property

    Public Property BFVerifiedPregnancy() As DateTime
        Get
            Return mBFVerifiedPregnancy
        End Get
        Set(ByVal Value As DateTime)
            mBFVerifiedPregnancy = Value
        End Set
    End Property
    Public Property IsCurrentlyBreastfeedingChild() As Boolean
        Get
            Return mIsCurrentlyBreastfeedingChild
        End Get
        Set(ByVal Value As Boolean)
            mIsCurrentlyBreastfeedingChild = Value
        End Set
    End Property

#End Region

#Region "Methods"

    ''' <summary>
    ''' The constructor assigns nothing itself; starting values are assigned in InitObject.
    ''' </summary>
    Public Sub New()
    End Sub

    ''' <summary>
    ''' FieldMappings must be assigned before FieldValues.Load, which takes the mappings as its
    ''' argument. The field resets follow.
    ''' </summary>
    Protected Overrides Sub InitObject()
        FieldMappings = Mapping.PregnancyMapping.GetMappings
        FieldValues.Load(FieldMappings)

        ' String fields are set to "" rather than left as Nothing, because Verify calls Trim and
        ' Length on them directly. Dates use DateTime.MinValue, which Verify reads as "not
        ' entered" for PregRecordedDate.
        mPregnancyId = 0
        mStateWicId = ""
        mPregRecordedDate = DateTime.MinValue
        mLmpStartDate = DateTime.MinValue
        mLastPregnancyEndCode = ""
        mExpectedDeliveryDate = DateTime.MinValue
        mIsExpectingMultipleBirths = False
        mNumberOfPregnancies = ""
        mNumberOfWicPregnancies = ""
        mMultiVitaminUseBeforePregnancyCode = ""
        mMultiVitaminUseDuringPregnancyCode = ""
        mNumberOfLiveBirths = ""
        mHasNoPrenatalCare = False
        mParity = ""
        mPrenatalCareBeganDate = ""
        mPrePregnancyWeight = ""
        mPrePregnancyHeight = ""
        mFeedingMethodCode = ""
        mPlannedCSection = False
        mEatingNonFoodItemsCode = ""
        mCurrentCigarettesPerDay = String.Empty
        mCurrentDrinksPerWeek = String.Empty
        mPrepregnancyCigarettesPerDay = String.Empty
        mPrepregnancyDrinksPerWeek = String.Empty
        mSmokingChangeCode = ""
        mHouseholdSmokingCode = ""
        mEducationLevelCode = ""
        mMaritalStatusCode = ""
        mConceptionAge = 0
        mInfoDate = DateTime.MinValue
        mCreateUserId = ""
        mCreateDate = DateTime.MinValue
        mModifyUserId = ""
        mModifyDate = DateTime.MinValue
        mUpdateRecordCode = ""
        mDateReportedToCdc = DateTime.MinValue
        mGestationalDiabetes = False
        mDiabetesMellitus = False
        mHypertension = False
        mPrepregBMI = 0
        mIsCurrentlyBreastfeedingInfant = False
        mIsCurrentlyBreastfeedingChild = False
        ' Same "4" default as the field initializer, so both paths leave the breastfeeding code
        ' with the same value.
        mBFAmtDuringPreg = "4"
        mBFVerifiedPregnancy = DateTime.MinValue
        mLiveBirthWithin18Months = False
    End Sub

    ''' <summary>
    ''' Rebuilds BrokenRules from scratch on each call, so results from an earlier call never
    ''' linger. Each message is looked up by number, and "{Control Label}" is replaced with a
    ''' readable label. The third argument is empty and the property key comes last. Each numeric
    ''' check runs only when its field is non-blank, and every rule is added at Required level.
    ''' </summary>
    Public Overrides Sub Verify()

        BrokenRules.Clear()

        Dim iResourceManager As New WIC.Common.ResourceManager

        'Pregnancy Recorded Date
        If Me.PregRecordedDate = DateTime.MinValue Then
            ' PregRecordedDate is the only mandatory field; a value still at DateTime.MinValue
            ' counts as missing.
            BrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Required, _
                            iResourceManager.GetString(10032D).Replace("{Control Label}", "Pregnancy Recorded Date"), _
                            "", "Pregnancy Recorded Date")
        End If

        'Pre-pregnancy Weight
        If Me.PrePregnancyWeight.Trim.Length > 0 Then
            ' Trace: "45" is below 50 and is not 999, so a rule is added. "999" is out of range
            ' but matches PREPREGNANCY_WEIGHT_UNKNOWN, so it passes. "200" is in range and passes.
            If (Convert.ToInt32(Me.PrePregnancyWeight) < MIN_PREPREGNANCY_WEIGHT OrElse _
                Convert.ToInt32(Me.PrePregnancyWeight) > MAX_PREPREGNANCY_WEIGHT) Then
                If Convert.ToInt32(Me.PrePregnancyWeight) = PREPREGNANCY_WEIGHT_UNKNOWN Then
                Else
                    BrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Required, _
                                    iResourceManager.GetString(10065D).Replace("{Control Label}", "Pre-pregnancy Weight"), _
                                    "", "PrePregnancyWeight")
                End If
            End If
        End If

        'NumberOfPregnancies
        If Me.NumberofPregnancies.Trim.Length > 0 Then
            ' Trace: "30" fails the 0..29 range and adds a rule. "99" also fails the range but
            ' equals UNKNOWN_VALUE, so nothing is added.
            If (Convert.ToInt32(Me.NumberofPregnancies) < MIN_NUMBER_OF_PREGNANCIES OrElse _
                Convert.ToInt32(Me.NumberofPregnancies) > MAX_NUMBER_OF_PREGNANCIES) Then
                If Convert.ToInt32(Me.NumberofPregnancies) = UNKNOWN_VALUE Then
                Else
                    BrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Required, _
                                    iResourceManager.GetString(10066D).Replace("{Control Label}", "Number of Pregnancies"), _
                                    "", "NumberOfPregnancies")
                End If
            End If
        End If

        'NumberOFLiveBirths
        If Me.NumberOfLiveBirths.Trim.Length > 0 Then
            ' Live births use the same limits, unknown code and message number as the pregnancy
            ' count, with their own label and key.
            If (Convert.ToInt32(Me.NumberOfLiveBirths) < MIN_NUMBER_OF_LIVE_BIRTHS OrElse _
                Convert.ToInt32(Me.NumberOfLiveBirths) > MAX_NUMBER_OF_LIVE_BIRTHS) Then
                If Convert.ToInt32(Me.NumberOfLiveBirths) = UNKNOWN_VALUE Then
                Else
                    BrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Required, _
                                    iResourceManager.GetString(10066D).Replace("{Control Label}", "Number of Live Births"), _
                                    "", "NumberOfLiveBirths")
                End If
            End If
        End If

        'NumberOfWicPregnancies
        If Me.NumberOfWicPregnancies.Trim.Length > 0 Then
            ' Range check for the WIC count. The comparison with the total count follows
            ' separately below.
            If (Convert.ToInt32(Me.NumberOfWicPregnancies) < MIN_NUMBER_OF_WIC_PREGNANCIES OrElse _
                Convert.ToInt32(Me.NumberOfWicPregnancies) > MAX_NUMBER_OF_WIC_PREGNANCIES) Then
                If Convert.ToInt32(Me.NumberOfWicPregnancies) = UNKNOWN_VALUE Then
                Else
                    BrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Required, _
                                    iResourceManager.GetString(10066D).Replace("{Control Label}", "Number of WIC Pregnancies"), _
                                    "", "NumberOfWicPregnancies")
                End If
            End If
        End If

        'NumberOfWicPregnancies
        If Me.NumberOfWicPregnancies.Trim.Length > 0 Then
            ' This cross-check runs only when both counts are filled in. WIC "3" with total "2"
            ' adds a rule using message 10067. WIC "99" is exempt. A total of "99" with WIC "5"
            ' passes, because 5 is not greater than 99.
            If Me.NumberofPregnancies.Trim.Length > 0 Then
                If Convert.ToInt32(Me.NumberOfWicPregnancies) > Convert.ToInt32(Me.NumberofPregnancies) Then
                    If Convert.ToInt32(Me.NumberOfWicPregnancies) <> UNKNOWN_VALUE Then
                        BrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Required, _
                                        iResourceManager.GetString(10067D).Replace("{Control Label}", "Number of WIC Pregnancies"), _
                                        "", "NumberOfWicPregnancies")
                    End If
                End If
            End If
        End If

        'Parity
        If Me.Parity.Trim.Length > 0 Then
            ' Same shape as the count checks. The rule is keyed
            ' "NumberOfPreviousPregnancy20OrMoreWeeks", not Parity.
            If (Convert.ToInt32(Me.Parity) < MIN_NUMBER_OF_PREV_PREGNANCIES OrElse _
                Convert.ToInt32(Me.Parity) > MAX_NUMBER_OF_PREV_PREGNANCIES) Then
                If Convert.ToInt32(Me.Parity) = UNKNOWN_VALUE Then
                Else
                    BrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Required, _
                                    iResourceManager.GetString(10066D).Replace("{Control Label}", "Number of Pregnancies 20 or more Weeks"), _
                                    "", "NumberOfPreviousPregnancy20OrMoreWeeks")
                End If
            End If
        End If

        If Me.Parity.Trim.Length > 0 Then
            If Me.NumberofPregnancies.Trim.Length > 0 Then
                ' Trace: Parity "4" with NumberofPregnancies "3" adds a rule. Parity "99" is
                ' skipped. An empty NumberofPregnancies skips the comparison entirely.
                If Convert.ToInt32(Me.Parity) > Convert.ToInt32(Me.NumberofPregnancies) Then
                    If Convert.ToInt32(Me.Parity) <> UNKNOWN_VALUE Then
                        BrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Required, _
                                        iResourceManager.GetString(10067D).Replace("{Control Label}", "Number of Pregnancies 20 or more Weeks"), _
                                        "", "NumberOfPreviousPregnancy20OrMoreWeeks")
                    End If
                End If
            End If
        End If

        'Smoking Intake Per Day
        If Me.CurrentCigarettesPerDay.Length > 0 Then
            ' There is no exempt code for cigarettes, so any value above 99, such as "150", adds a
            ' rule.
            If (Convert.ToInt32(Me.CurrentCigarettesPerDay) < MIN_NUMBER_OF_CIGARETTES_PER_DAY OrElse _
                Convert.ToInt32(Me.CurrentCigarettesPerDay) > MAX_NUMBER_OF_CIGARETTES_PER_DAY) Then
                BrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Required, _
                                iResourceManager.GetString(10069D).Replace("{Control Label}", "Cigarette Usage Per Day Current"), _
                                "", "CurrentCigarettesPerDay")
            End If
        End If

        ' Trace: "10" passes. "98" and "99" fall outside 0..97 but match the unknown and refused
        ' codes, so they pass. "120" adds a rule.
        If (PrepregnancyDrinksPerWeek).Length > 0 Then
            If Convert.ToDouble(PrepregnancyDrinksPerWeek) < MIN_ALCOHOL_DRINKS_WEEK_3MONTHS OrElse _
                Convert.ToInt32(PrepregnancyDrinksPerWeek) > MAX_ALCOHOL_DRINKS_WEEK_3MONTHS Then
                If Convert.ToInt32(PrepregnancyDrinksPerWeek) = ALCOHOL_INTAKE_UNKNOWN OrElse _
                    Convert.ToInt32(PrepregnancyDrinksPerWeek) = ALCOHOL_INTAKE_REFUSED Then
                Else
                    BrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Required, _
                            iResourceManager.GetString(10070D).Replace("{Control Label}", "Alcohol Intake Drinks/Week 3 Months Prior to Pregnancy"), _
                            "", "AlcoholDrinksPerWeek")
                End If
            End If
        End If

        ' Current drinks follow the same rule and message number as the pre-pregnancy check, with
        ' their own label and the key "AlcoholDrinksWeekCurrent".
        If Me.CurrentDrinksPerWeek.Length > 0 Then
            If Convert.ToInt32(Me.CurrentDrinksPerWeek) < MIN_ALCOHOL_DRINKS_WEEK_CURRENT OrElse _
                Convert.ToInt32(Me.CurrentDrinksPerWeek) > MAX_ALCOHOL_DRINKS_WEEK_CURRENT Then
                If Convert.ToInt32(Me.CurrentDrinksPerWeek) = ALCOHOL_INTAKE_UNKNOWN OrElse _
                    Convert.ToInt32(Me.CurrentDrinksPerWeek) = ALCOHOL_INTAKE_REFUSED Then
                Else
                    BrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Required, _
                            iResourceManager.GetString(10070D).Replace("{Control Label}", "Alcohol Intake Drinks/Week Current"), _
                            "", "AlcoholDrinksWeekCurrent")
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Reads the field directly. Only codes "1", "2" and "5" give True; the default "4", "" and any
    ''' other value give False.
    ''' </summary>
    Public Function HasBreastfeedingAmount() As Boolean
        ' For IAs 34,35,36,37,38
        Select Case mBFAmtDuringPreg
            Case ("1")
                Return True
            Case ("2")
                Return True
            Case ("5")
                Return True
            Case Else
                Return False
        End Select

    End Function
    ''' <summary>
    ''' Returns true if pregnancy has amount breastfeeding values and are valid. Does not check more than one pregnancy
    ''' can be breastfeeding.
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function HasValidBreastfeedingValues() As Boolean

        ' For IAs 34,35,36,37,38
        Select Case BFAmtDuringPreg
            ' A breastfeeding amount of "1", "2" or "5" is valid only while
            ' IsCurrentlyBreastfeedingInfant is True.
            Case ("1"), ("2"), ("5")

                Return IsCurrentlyBreastfeedingInfant

            ' For code "4", the values are valid if IsCurrentlyBreastfeedingChild is True;
            ' otherwise they are valid only when no infant is being breastfed. For example, child
            ' False with infant True gives False.
            Case ("4")
                If (IsCurrentlyBreastfeedingChild) Then
                    Return True
                Else
                    Return Not IsCurrentlyBreastfeedingInfant
                End If

        End Select

        ' Any code not listed above, such as "3" or "", reaches this line and is reported as
        ' invalid.
        Return False
    End Function
#End Region

End Class
