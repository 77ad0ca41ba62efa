' Holds one WIC postpartum record on top of the BPDS BusinessObject base: delivery and discharge
' dates, weights, smoking and alcohol answers, and pregnancy-outcome flags. The constructor runs
' InitObject, which loads the PostpartumMapping field mappings into the base's FieldValues and
' resets the record's fields to empty strings, zero, False or Date.MinValue. Properties carry data
' in and out, and the setters for numeric text drop any value that IsNumeric rejects. Verify
' clears BrokenRules and adds one Error rule for each failed date or range check. In Verify,
' Date.MinValue and empty strings mean "not entered", and those fields are skipped.
Imports System.Data.SqlClient
Imports dralenia.BPDS
Imports dralenia.BPDS.Rule
Imports dralenia.BPDS.DataAccess
Imports System.Text
Imports dralenia.BPDS.Base
Imports dralenia.BPDS.SQLHelper

Public Class Postpartum
    Inherits DRALENIA.BPDS.BusinessObject


    ' Wics Values for magic numbers
    Private Const PrepregnancyWeightUnknown As Integer = 999

    ' Constants for StatusForParticipant
    Private Const WicStatusForPregnant As String = "P"
    Private Const WicStatusForBreastfeeding As String = "B"
    Private Const WicStatusForNonBreastfeeding As String = "N"

    ' Magic number constants
    Private Const LMPDays As Integer = -280
    Private Const LMPStartDays As Integer = 280
    Private Const ValidMonthYearLength As Integer = 7
    Private Const MinimumPrePregnancyWeight As Integer = 50
    Private Const MaximumPrePregnancyWeight As Integer = 499
    Private Const MinimumNumberOfPregnancies As Integer = 0
    Private Const MaximumNumberOfPregnancies As Integer = 29
    Private Const MinimumNumberOfLiveBirths As Integer = 0
    Private Const MaximumNumberOfLiveBirths As Integer = 29
    Private Const UnknownValue As Integer = 99
    Private Const MinimumNumberOfWicPregnancies As Integer = 0
    Private Const MaximumNumberOfWicPregnancies As Integer = 29
    Private Const MinimumNumberOfPrevioiusPregnancies As Integer = 0
    Private Const MaximumNumberOfPreviousPregnancies As Integer = 29
    Private Const MinimumNumberOfCigarettesPerDay As Integer = 0
    Private Const MaximumNumberOfCigarettesPerDay As Integer = 99
    Private Const MinimumAlcoholDrinksWeek3Months As Integer = 0
    Private Const MaximumAlcoholDrinksWeek3Months As Integer = 97
    Private Const MinimumAlcoholDrinksWeekCurrent As Integer = 0
    Private Const MaximumAlcoholDrinksWeekCurrent As Integer = 97
    ''' <summary>
    ''' Verify accepts 98 and 99 as separate coded drink answers, even though both lie outside the
    ''' 0–97 range.
    ''' </summary>
    Private Const AlcoholIntakeUnknown As Integer = 98
    Private Const AlcoholIntakeRefused As Integer = 99
    ''' <summary>
    ''' Verify also accepts 0 for weight at delivery, besides this 50–499 range.
    ''' </summary>
    Private Const MinimumWeightAtDelivery As Integer = 50
    Private Const MaximumWeightAtDelivery As Integer = 499
    ''' <summary>
    ''' Weight gained may be negative, and Verify accepts -97 through 98 inclusive.
    ''' </summary>
    Private Const MinimumWeightGained As Integer = -97
    Private Const MaximumWeightGained As Integer = 98
    Private Const ValidDateFormatLength As Integer = 10
    Private Const WICMotherMinimumAge As Integer = 10
    Private Const StoppedSmoking As String = "2"
    Private Const DecreasedSmoking As String = "1"
    Private Const StartedSmoking As String = "4"
    Private Const IncreasedSmoking As String = "5"
    Private Const DidNotStopSmoking As String = "0"
    Private Const NotSmokingApplicable As String = "8"
    Private Const WeekDays45 As Integer = 315
    Private Const UnknownOrRefused As String = "9"


    Private mActualDeliveryDate As Date
    Private mCreateDate As Date
    Private mCreateUserId As String
    Private mCurrentCigarettesPerDay As String
    Private mCurrentDrinksPerWeek As String
    Private mDateReportedToCdc As Date
    Private mDischargeDate As Date
    Private mExpectedDeliveryDate As Date
    Private mFinalTrimesterCigerettesPerDay As String
    Private mFinalTrimesterDrinksPerWeek As String
    Private mHadCSection As Boolean
    Private mHadLowBirthWeight As Boolean
    Private mHadNeonatalDeath As Boolean
    Private mHadNoPrenatalCare As Boolean
    Private mHouseholdSmokingCode As String
    Private mLmpStartDate As Date
    Private mModifyDate As Date
    Private mModifyUserId As String
    Private mPostpartumId As Integer
    Private mPregnancyId As Integer
    Private mPrenatalCareBeganDate As String
    Private mPrePregnancyWeight As Integer
    Private mSmokingChangeCode As String
    Private mStateWicId As String
    Private mUpdateRecordCode As String
    Private mWasOnWicDuringPregnancy As Boolean
    Private mWasPrematureBirth As Boolean
    ''' <summary>
    ''' Weights are kept as text; Verify reads them with Val and skips them when blank after
    ''' trimming.
    ''' </summary>
    Private mWeightAtDelivery As String
    Private mWeightGained As String
    Private mHealthFacilityId As Integer
    Private mHadDiabetesMellitus As Boolean
    Private mHadMultiFetalGestation As Boolean
    Private mHadHypertension As Boolean
    Private mPrepregBMI As Decimal
    Private mLiveBirthWithin18Months As Boolean


    Private mUtilities As New WIC.Common.Utilities

    Public Property ActualDeliveryDate() As Date
        Get
            Return mActualDeliveryDate
        End Get
        Set(ByVal value As Date)
            mActualDeliveryDate = value
        End Set
    End Property

    Public Property CreateDate() As Date
        Get
            Return mCreateDate
        End Get
        Set(ByVal value As Date)
            mCreateDate = value
        End Set
    End Property

    Public Property CreateUserId() As String
        Get
            Return mCreateUserId
        End Get
        Set(ByVal value As String)
            mCreateUserId = value
        End Set
    End Property

    Public Property CurrentCigarettesPerDay() As String
        Get
            Return mCurrentCigarettesPerDay
        End Get
        Set(ByVal Value As String)
            ' Input that IsNumeric rejects, including "", is silently ignored and the previous
            ' value stays. Once a count is set, it can't be set back to "" through this property.
            If IsNumeric(Value) Then
                mCurrentCigarettesPerDay = Value
            End If
        End Set
    End Property

    Public Property CurrentDrinksPerWeek() As String
        Get
            Return mCurrentDrinksPerWeek
        End Get
        Set(ByVal Value As String)
            ' Same IsNumeric filter as CurrentCigarettesPerDay: rejected input leaves the old
            ' value.
            If IsNumeric(Value) Then
                mCurrentDrinksPerWeek = Value
            End If
        End Set
    End Property

    Public Property DateReportedToCdc() As Date
        Get
            Return mDateReportedToCdc
        End Get
        Set(ByVal value As Date)
            mDateReportedToCdc = value
        End Set
    End Property

    Public Property DischargeDate() As Date
        Get
            Return mDischargeDate
        End Get
        Set(ByVal value As Date)
            mDischargeDate = value
        End Set
    End Property

    Public Property ExpectedDeliveryDate() As Date
        Get
            Return mExpectedDeliveryDate
        End Get
        Set(ByVal value As Date)
            mExpectedDeliveryDate = value
        End Set
    End Property

    Public Property FinalTrimesterCigerettesPerDay() As String
        Get
            Return mFinalTrimesterCigerettesPerDay
        End Get
        Set(ByVal Value As String)
            ' Same IsNumeric filter: non-numeric or empty input is dropped.
            If IsNumeric(Value) Then
                mFinalTrimesterCigerettesPerDay = Value
            End If
        End Set
    End Property

    Public Property FinalTrimesterDrinksPerWeek() As String
        Get
            Return mFinalTrimesterDrinksPerWeek
        End Get
        Set(ByVal Value As String)
            ' Same IsNumeric filter: non-numeric or empty input is dropped.
            If IsNumeric(Value) Then
                mFinalTrimesterDrinksPerWeek = Value
            End If
        End Set
    End Property

    Public Property HadCSection() As Boolean
        Get
            Return mHadCSection
        End Get
        Set(ByVal value As Boolean)
            mHadCSection = value
        End Set
    End Property

    Public Property HadLowBirthWeight() As Boolean
        Get
            Return mHadLowBirthWeight
        End Get
        Set(ByVal value As Boolean)
            mHadLowBirthWeight = value
        End Set
    End Property

    Public Property HadNeonatalDeath() As Boolean
        Get
            Return mHadNeonatalDeath
        End Get
        Set(ByVal value As Boolean)
            mHadNeonatalDeath = value
        End Set
    End Property

    Public Property HadNoPrenatalCare() As Boolean
        Get
            Return mHadNoPrenatalCare
        End Get
        Set(ByVal value As Boolean)
            mHadNoPrenatalCare = value
        End Set
    End Property

    Public Property HouseholdSmokingCode() As String
        Get
            Return mHouseholdSmokingCode
        End Get
        Set(ByVal value As String)
            mHouseholdSmokingCode = value
        End Set
    End Property

    Public Property LmpStartDate() As Date
        Get
            Return mLmpStartDate
        End Get
        Set(ByVal value As Date)
            mLmpStartDate = value
        End Set
    End Property

    Public Property ModifyDate() As Date
        Get
            Return mModifyDate
        End Get
        Set(ByVal value As Date)
            mModifyDate = value
        End Set
    End Property

    Public Property ModifyUserId() As String
        Get
            Return mModifyUserId
        End Get
        Set(ByVal value As String)
            mModifyUserId = value
        End Set
    End Property

    Public Property PostpartumId() As Integer
        Get
            Return mPostpartumId
        End Get
        Set(ByVal value As Integer)
            mPostpartumId = value
        End Set
    End Property

    Public Property PregnancyId() As Integer
        Get
            Return mPregnancyId
        End Get
        Set(ByVal value As Integer)
            mPregnancyId = value
        End Set
    End Property

    Public Property PrenatalCareBeganDate() As String
        Get
            Return mPrenatalCareBeganDate
        End Get
        Set(ByVal value As String)
            mPrenatalCareBeganDate = value
        End Set
    End Property

    Public Property PrePregnancyWeight() As Integer
        Get
            Return mPrePregnancyWeight
        End Get
        Set(ByVal value As Integer)
            mPrePregnancyWeight = value
        End Set
    End Property

    Public Property LiveBirthWithin18Months() As Boolean
        Get
            Return mLiveBirthWithin18Months
        End Get
        Set(ByVal value As Boolean)
            mLiveBirthWithin18Months = value
        End Set
    End Property
    Public Property StateWicId() As String
        Get
            Return mStateWicId
        End Get
        Set(ByVal value As String)
            mStateWicId = value
        End Set
    End Property

    Public Property SmokingChangeCode() As String
        Get
            Return mSmokingChangeCode
        End Get
        Set(ByVal value As String)
            mSmokingChangeCode = value
        End Set
    End Property

    Public Property UpdateRecordCode() As String
        Get
            Return mUpdateRecordCode
        End Get
        Set(ByVal value As String)
            mUpdateRecordCode = value
        End Set
    End Property

    Public Property WasOnWicDuringPregnancy() As Boolean
        Get
            Return mWasOnWicDuringPregnancy
        End Get
        Set(ByVal value As Boolean)
            mWasOnWicDuringPregnancy = value
        End Set
    End Property

    Public Property WasPrematureBirth() As Boolean
        Get
            Return mWasPrematureBirth
        End Get
        Set(ByVal value As Boolean)
            mWasPrematureBirth = value
        End Set
    End Property

    Public Property WeightAtDelivery() As String
        Get
            Return mWeightAtDelivery
        End Get
        Set(ByVal Value As String)
            ' Same IsNumeric filter. Verify still range-checks the accepted text.
            If IsNumeric(Value) Then
                mWeightAtDelivery = Value
            End If
        End Set
    End Property

    Public Property WeightGained() As String
        Get
            Return mWeightGained
        End Get
        Set(ByVal Value As String)
            ' Same IsNumeric filter. Negative numeric text such as "-10" passes it.
            If IsNumeric(Value) Then
                mWeightGained = Value
            End If
        End Set
    End Property

    Public Property HealthFacilityId() As Integer
        Get
            Return mHealthFacilityId
        End Get
        Set(ByVal value As Integer)
            mHealthFacilityId = value
        End Set
    End Property

    Public Property DiabetesMellitus() As Boolean
        Get
            Return mHadDiabetesMellitus
        End Get
        Set(ByVal value As Boolean)
            mHadDiabetesMellitus = value
        End Set
    End Property

    Public Property Hypertension() As Boolean
        Get
            Return mHadHypertension
        End Get
        Set(ByVal value As Boolean)
            mHadHypertension = value
        End Set
    End Property
    Public Property PrepregBMI() As Decimal
        Get
            Return mPrepregBMI
        End Get
        Set(ByVal value As Decimal)
            mPrepregBMI = value
        End Set
    End Property

    Public Property MultiFetalGestation() As Boolean
        Get
            Return mHadMultiFetalGestation
        End Get
        Set(ByVal value As Boolean)
            mHadMultiFetalGestation = value
        End Set
    End Property

    Public Sub New()
        MyBase.New()
        ' InitObject is called here so the mappings and defaults exist before any property is
        ' used. Verify calls Trim and Length on the string fields, so they must be "" from here
        ' rather than Nothing.
        Call InitObject()
    End Sub

    Protected Overrides Sub InitObject()
        ' The mappings must be assigned before FieldValues.Load, which reads them.
        MyBase.FieldMappings = WIC.Participant.Mapping.PostpartumMapping.GetMappings()
        MyBase.FieldValues.Load(MyBase.FieldMappings)
        mPostpartumId = 0
        mStateWicId = ""
        mPregnancyId = 0
        ' Date.MinValue marks an unset date, and Verify skips its date checks for that value.
        mLmpStartDate = Date.MinValue
        mExpectedDeliveryDate = Date.MinValue
        mPrePregnancyWeight = 0
        mActualDeliveryDate = Date.MinValue
        mDischargeDate = Date.MinValue
        mWeightGained = ""
        mWeightAtDelivery = ""
        mHadCSection = False
        mWasOnWicDuringPregnancy = False
        ' Integer 0 converts to False for these Boolean fields, the same as the False used
        ' elsewhere.
        mHadNoPrenatalCare = 0
        mPrenatalCareBeganDate = ""
        mFinalTrimesterCigerettesPerDay = String.Empty
        mCurrentCigarettesPerDay = String.Empty
        mSmokingChangeCode = ""
        mHouseholdSmokingCode = ""
        mFinalTrimesterDrinksPerWeek = String.Empty
        mCurrentDrinksPerWeek = String.Empty
        mHadLowBirthWeight = 0
        mWasPrematureBirth = 0
        mHadNeonatalDeath = 0
        mDateReportedToCdc = Date.MinValue
        mUpdateRecordCode = ""
        mCreateUserId = ""
        mCreateDate = Date.MinValue
        mModifyUserId = ""
        mModifyDate = Date.MinValue
        mHadDiabetesMellitus = False
        mHadHypertension = False
        mHadMultiFetalGestation = False
        mLiveBirthWithin18Months = False
        mPrepregBMI = 0

    End Sub

    Public Overrides Sub Verify()
        ' Cleared first so repeated calls don't pile up duplicate rules; the list then reflects
        ' only the current values.
        Me.BrokenRules.Clear()
        ' Messages come from the resource manager by number, with a placeholder such as {Control
        ' Label} or {Control} replaced by the field's display label.
        Dim imrm As New WIC.Common.ResourceManager

        ' A delivery date is only checked when one has been entered.
        If Me.ActualDeliveryDate <> Date.MinValue Then
            If Me.ActualDeliveryDate > Date.Today Then
                Me.BrokenRules.Add(Rule.LevelTypeEnum.Error, imrm.GetString(10096).Replace("{Control Label}", "Actual Delivery Date"), "", "ActualDeliveryDate")
            End If
        End If



        If Me.DischargeDate <> Date.MinValue Then
            If Me.DischargeDate > Date.Today Then
                ' This message is literal text rather than a resource. Its field key
                ' HospitalDischargeDate differs from the property name DischargeDate.
                Me.BrokenRules.Add(Rule.LevelTypeEnum.Error, "The Hospital Discharge Date must be less than or equal to today's date.", "", "HospitalDischargeDate")


            End If
        End If

        ' When no delivery date is set, ActualDeliveryDate is Date.MinValue, so any discharge date
        ' passes. A discharge dated two days before a set delivery date fails.
        If Me.DischargeDate <> Date.MinValue Then
            If Me.DischargeDate < Me.ActualDeliveryDate Then
                Me.BrokenRules.Add(Rule.LevelTypeEnum.Error, imrm.GetString(10071).Replace("{Control}", "Hospital Discharge Date"), "", "HospitalDischargeDate")


            End If
        End If


        ' Val reads the leading number. For example, "-20" and "98" pass, while "-98" and "99"
        ' fail the -97..98 range.
        If Me.WeightGained.Trim.Length > 0 Then
            If Not (Val(Me.WeightGained) >= MinimumWeightGained And Val(Me.WeightGained) <= MaximumWeightGained) Then
                Me.BrokenRules.Add(Rule.LevelTypeEnum.Error, imrm.GetString(10073).Replace("{Control Label}", "Weight Gained"), "", "WeightGainedDuringPregnancy")


            End If
        End If


        If Me.WeightAtDelivery.Trim.Length > 0 Then
            ' Zero is accepted outright next to the 50–499 range. For example, "0" and "150" pass,
            ' while "30" and "500" fail.
            If Not (Val(Me.WeightAtDelivery) = 0 Or (Val(Me.WeightAtDelivery) >= MinimumWeightAtDelivery And Val(Me.WeightAtDelivery) <= MaximumWeightAtDelivery)) Then
                Me.BrokenRules.Add(Rule.LevelTypeEnum.Error, imrm.GetString(10065).Replace("{Control Label}", "Weight at Delivery"), "", "WeightAtDelivery")


            End If
        End If

        If Me.FinalTrimesterCigerettesPerDay.Length > 0 Then
            If Not (Convert.ToDouble(Me.FinalTrimesterCigerettesPerDay) >= MinimumNumberOfCigarettesPerDay And Convert.ToDouble(Me.FinalTrimesterCigerettesPerDay) <= MaximumNumberOfCigarettesPerDay) Then
                Me.BrokenRules.Add(Rule.LevelTypeEnum.Error, imrm.GetString(10069).Replace("{Control Label}", "Cigarette Usage Per Day - Last 3 Months of Pregnancy"), "", "CigarrettesPerDay3MonthsPP")


            End If
        End If
        ' Same range and message number as the final-trimester count, with its own label and field
        ' key.
        If Me.CurrentCigarettesPerDay.Length > 0 Then
            If Not (Convert.ToDouble(Me.CurrentCigarettesPerDay) >= MinimumNumberOfCigarettesPerDay And Convert.ToDouble(Me.CurrentCigarettesPerDay) <= MaximumNumberOfCigarettesPerDay) Then
                Me.BrokenRules.Add(Rule.LevelTypeEnum.Error, imrm.GetString(10069).Replace("{Control Label}", "Cigarette Usage Per Day - Current"), "", "CurrentCigarettesPerDayPP")


            End If
        End If
        If Me.FinalTrimesterDrinksPerWeek.Length > 0 Then
            ' Accepts 0–97 or exactly 98 or 99. A fractional "97.5" fails because it is above 97
            ' and matches neither code, while "98" passes.
            If Not ((Convert.ToDouble(Me.FinalTrimesterDrinksPerWeek) >= MinimumAlcoholDrinksWeek3Months And Convert.ToDouble(Me.FinalTrimesterDrinksPerWeek) <= MaximumAlcoholDrinksWeek3Months) Or Convert.ToDouble(Me.FinalTrimesterDrinksPerWeek) = AlcoholIntakeUnknown _
                                    Or Convert.ToDouble(Me.FinalTrimesterDrinksPerWeek) = AlcoholIntakeRefused) Then
                Me.BrokenRules.Add(Rule.LevelTypeEnum.Error, imrm.GetString(10070).Replace("{Control Label}", "Alcohol Intake Drinks/Week - Last 3 Months of Pregnancy"), "", "AlcoholDrinksPerWeekPP")


            End If
        End If
        If Me.CurrentDrinksPerWeek.Length > 0 Then
            ' Same rule as the final-trimester drinks check, applied to the current weekly count.
            If Not ((Convert.ToDouble(Me.CurrentDrinksPerWeek) >= MinimumAlcoholDrinksWeekCurrent And Convert.ToDouble(Me.CurrentDrinksPerWeek) <= MaximumAlcoholDrinksWeekCurrent) Or Convert.ToDouble(Me.CurrentDrinksPerWeek) = AlcoholIntakeUnknown _
                                     Or Convert.ToDouble(Me.CurrentDrinksPerWeek) = AlcoholIntakeRefused) Then
                Me.BrokenRules.Add(Rule.LevelTypeEnum.Error, imrm.GetString(10070).Replace("{Control Label}", "Alcohol Intake Drinks/Week current"), "", "AlcoholDrinksWeekCurrentPP")


            End If
        End If
    End Sub

End Class
