' Holds the loaded parts of one participant's record and derives program values from them:
' breastfeeding amounts, certification end dates and risk-factor assignments. These parts include
' the member, the current certification, pregnancy or postpartum details, the household and many
' contact and history collections. The WIC status code on Member or Certification picks the rule
' in nearly every method, so callers load those two parts first. Risk-factor work runs in one
' direction: codes are matched against the reference table in the local cache, filtered by the
' participant's current status, age category and breastfeeding amounts, and merged into
' CertificationRiskFactors. UpdateRiskFactorFlags then copies selected codes onto pregnancy,
' postpartum, woman and child fields. Copy rebuilds the whole graph through XML, Revert undoes
' pending edits on each part, and CompactData releases unchanged records and all collections.
Option Strict On

Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess
Imports Wic.LocalCache
Imports Wic.Common
Imports Wic.Common.ConfigSettings
Imports WIC.Common.Utilities
Imports Wic.Common.Interfaces
Imports Wic.Common.ErrorReporting
Imports Wic.Common.Enums
Imports Wic.Security
Imports Wic.Participant.Mapping
Imports Wic.FoodInstruments

''' <summary>
''' Aggregate of one participant's records. Its ICopyable implementation copies through an XML round
''' trip instead of copying field by field, so only state the translator carries reaches the copy.
''' </summary>
Public Class Participant
    Implements ICopyable

#Region " Public Variables/Properties "

    ''' <summary>
    ''' Source of the status code read by WicStatus, Verify, WicStatusDescription and the
    ''' breastfeeding-amount helpers, and of the date of birth used for age category and
    ''' certification end dates.
    ''' </summary>
    Private mMember As Member
    Private mPregnancy As Pregnancy
    ''' <summary>
    ''' Current certification. Its WicStatusCode, not Member's, chooses the branch in
    ''' AmountBreastfeeding1, DetermineCertEndDate and the risk-factor flag updates, so the two
    ''' codes decide different things.
    ''' </summary>
    Private mCertification As Certification
    Private mHousehold As Household
    Private mHouseholdHistory As HouseholdHistory
    Private mStateWicId As String
    Private mChild As Child
    Private mMemberOtherInfo As MemberOtherInfo
    Private mPostpartum As Postpartum
    ''' <summary>
    ''' Infants in a breastfeeding woman's care. They supply the maximum and second-highest
    ''' breastfeeding amounts and the multiples check.
    ''' </summary>
    Private mPostpartumInfants As PostPartumInfants
    Private mWoman As Woman
    Private mIncomeContacts As IncomeContacts
    ''' <summary>
    ''' Risk factors on the current certification. Entries flagged IsDeleted stay in the collection,
    ''' and HasRiskFactor, IsHighRisk and GetAvailableRiskFactors still see them.
    ''' </summary>
    Private mCertificationRiskFactors As RiskFactors
    Private mAnthropContacts As AnthropContacts
    Private mFixedLocationListItem As FixedLocationListItem
    Private mChildBfStoppedReasons As ChildBfStopReasons
    Private mPostpartumInfantBfStopReasons As PostpartumInfantBfStopReasons
    Private mEducationContacts As EducationContacts
    Private mDietIntakeContacts As DietIntakes
    Private mDietRecommendations As DietRecommendations
    ''' <summary>
    ''' Read only by Revert, where it is guarded against Nothing. The ReferralContactListItems
    ''' property is backed by mReferralContactListItems instead.
    ''' </summary>
    Private mReferralContacts As ReferralContactListItems
    Private mImmunizationDoseItems As ImmunizationDoseItems
    Private mCertifications As Certifications
    ''' <summary>
    ''' Risk factors grouped by certification, earlier certifications included.
    ''' IsRiskFactorInPreviousCertification searches it before any history flag on Woman is cleared.
    ''' </summary>
    Private mCertRiskFactorListItems As CertRiskFactorListItems
    Private mBloodworkItems As BloodworkItems
    Private mGoalContacts As GoalContacts
    Private mFoodPrescriptions As FoodInstruments.FoodPrescriptions
    Private mOtherProgramContacts As OtherProgramContacts
    Private mReferralContactListItems As ReferralContactListItems
    Private mGsControl As GsControl
    Private mGsChangeHouseholdId As GsChangeHouseholdId
    Private mVenaContacts As NutritionAssessmentContacts
    Private mPregnancies As Pregnancies
    Private mPeerCounselorReferrals As PeerCounselorReferrals
    Private mAlertListItems As AlertListItems
    Private mCertHistoryControl As CertHistoryControl
    Private mMidCertificationAssessment As MidCertificationAssessment
    Private mUserID As String
    Private mUserTimestamp As String
    Private mRecreateMidCertificationAssessmentRecord As Boolean = False
    Private mMachineID As String

    ''' <summary>
    ''' State-assigned participant ID. GetEBTCardholderName prints it in the participant form of the
    ''' cardholder name.
    ''' </summary>
    Public Property StateWicId() As String
        Get
            Return mStateWicId
        End Get
        Set(ByVal Value As String)
            mStateWicId = Value
        End Set
    End Property

    Public Property Certification() As Certification
        Get
            Return mCertification
        End Get
        Set(ByVal Value As Certification)
            mCertification = Value
        End Set
    End Property

    Public Property Member() As Member
        Get
            Return mMember
        End Get
        Set(ByVal Value As Member)
            mMember = Value
        End Set
    End Property

    Public Property Pregnancy() As Pregnancy
        Get
            Return Me.mPregnancy
        End Get
        Set(ByVal Value As Pregnancy)
            Me.mPregnancy = Value
        End Set
    End Property

    Public Property Household() As Household
        Get
            Return Me.mHousehold
        End Get
        Set(ByVal Value As Household)
            Me.mHousehold = Value
        End Set
    End Property

    ''' <summary>
    ''' Current HouseHoldHistory off household an ADD.
    ''' </summary>
    ''' <value></value>
    ''' <returns>HouseholdHistory</returns>
    ''' <remarks>
    ''' Not used yet.
    ''' </remarks>
    Public Property HouseholdHistory() As HouseholdHistory
        Get
            Return Me.mHouseholdHistory
        End Get
        Set(ByVal Value As HouseholdHistory)
            Me.mHouseholdHistory = Value
        End Set
    End Property

    ''' <summary>
    ''' Infant records consulted only for a breastfeeding woman. Keeping it loaded also stops
    ''' CompactData from dropping an unchanged Postpartum.
    ''' </summary>
    Public Property PostPartumInfants() As PostPartumInfants
        Get
            Return Me.mPostpartumInfants
        End Get
        Set(ByVal Value As PostPartumInfants)
            Me.mPostpartumInfants = Value
        End Set
    End Property

    Public Property Child() As Child
        Get
            Return Me.mChild
        End Get
        Set(ByVal Value As Child)
            Me.mChild = Value
        End Set
    End Property

    Public Property Woman() As Woman
        Get
            Return mWoman
        End Get
        Set(ByVal Value As Woman)
            mWoman = Value
        End Set
    End Property

    Public Property Postpartum() As Postpartum
        Get
            Return Me.mPostpartum
        End Get
        Set(ByVal Value As Postpartum)
            Me.mPostpartum = Value
        End Set
    End Property

    Public Property MemberOtherInfo() As MemberOtherInfo
        Get
            Return Me.mMemberOtherInfo
        End Get
        Set(ByVal value As MemberOtherInfo)
            Me.mMemberOtherInfo = value
        End Set
    End Property

    Public Property IncomeContacts() As IncomeContacts
        Get
            Return mIncomeContacts
        End Get
        Set(ByVal Value As IncomeContacts)
            mIncomeContacts = Value
        End Set
    End Property

    Public Property CertificationRiskFactors() As RiskFactors
        Get
            Return mCertificationRiskFactors
        End Get
        Set(ByVal Value As RiskFactors)
            mCertificationRiskFactors = Value
        End Set
    End Property

    ''' <summary>
    ''' Returns 0 instead of failing when no risk factors are loaded. AssignRiskFactor,
    ''' GetAvailableRiskFactors and ReassessRiskFactors use it as a loop bound, so their loops
    ''' simply do not run.
    ''' </summary>
    Public ReadOnly Property CertificationRiskFactorsCount() As Integer
        Get
            If mCertificationRiskFactors Is Nothing Then
                Return 0
            Else
                Return mCertificationRiskFactors.Count
            End If
        End Get
    End Property

    Public Property AnthropContacts() As AnthropContacts
        Get
            Return mAnthropContacts
        End Get
        Set(ByVal Value As AnthropContacts)
            mAnthropContacts = Value
        End Set
    End Property

    Public Property FixedLocationListItem() As FixedLocationListItem 'AA 13459
        Get
            Return mFixedLocationListItem
        End Get
        Set(ByVal Value As FixedLocationListItem)
            mFixedLocationListItem = Value
        End Set
    End Property

    Public Property ChildBfStoppedReasons() As ChildBfStopReasons
        Get
            Return mChildBfStoppedReasons
        End Get
        Set(ByVal Value As ChildBfStopReasons)
            mChildBfStoppedReasons = Value
        End Set
    End Property

    Public Property PostpartumInfantBfStopReasons() As PostpartumInfantBfStopReasons
        Get
            Return mPostpartumInfantBfStopReasons
        End Get
        Set(ByVal Value As PostpartumInfantBfStopReasons)
            mPostpartumInfantBfStopReasons = Value
        End Set
    End Property

    Public Property EducationContacts() As EducationContacts
        Get
            Return mEducationContacts
        End Get
        Set(ByVal Value As EducationContacts)
            mEducationContacts = Value
        End Set
    End Property

    Public Property PeerCounselorReferrals() As PeerCounselorReferrals
        Get
            Return mPeerCounselorReferrals
        End Get
        Set(ByVal Value As PeerCounselorReferrals)
            mPeerCounselorReferrals = Value
        End Set
    End Property

    Public Property DietIntakes() As DietIntakes
        Get
            Return mDietIntakeContacts
        End Get
        Set(ByVal Value As DietIntakes)
            mDietIntakeContacts = Value
        End Set
    End Property

    Public Property DietRecommendations() As DietRecommendations
        Get
            Return mDietRecommendations
        End Get
        Set(ByVal Value As DietRecommendations)
            mDietRecommendations = Value
        End Set
    End Property

    Public Property ReferralContactListItems() As ReferralContactListItems 'AA 13459
        Get
            Return mReferralContactListItems
        End Get
        Set(ByVal Value As ReferralContactListItems)
            mReferralContactListItems = Value
        End Set
    End Property

    Public Property ImmunizationDoseItems() As ImmunizationDoseItems
        Get
            Return mImmunizationDoseItems
        End Get
        Set(ByVal Value As ImmunizationDoseItems)
            mImmunizationDoseItems = Value
        End Set
    End Property

    ''' <summary>
    ''' More than one entry marks an infant recertification in DetermineCertEndDate. The child rule
    ''' there also looks up its anchoring certification in this collection.
    ''' </summary>
    Public Property Certifications() As Certifications
        Get
            Return mCertifications
        End Get
        Set(ByVal Value As Certifications)
            mCertifications = Value
        End Set
    End Property

    Public Property CertRiskFactorListItems() As CertRiskFactorListItems
        Get
            Return mCertRiskFactorListItems
        End Get
        Set(ByVal Value As CertRiskFactorListItems)
            mCertRiskFactorListItems = Value
        End Set
    End Property

    Public Property BloodworkItems() As BloodworkItems
        Get
            Return mBloodworkItems
        End Get
        Set(ByVal Value As BloodworkItems)
            mBloodworkItems = Value
        End Set
    End Property

    Public Property GoalContacts() As GoalContacts
        Get
            Return mGoalContacts
        End Get
        Set(ByVal Value As GoalContacts)
            mGoalContacts = Value
        End Set
    End Property

    ''' <summary>
    ''' Read by HasCurrentorFuturePrescriptions and released unconditionally by CompactData.
    ''' </summary>
    Public Property FoodPrescriptions() As FoodInstruments.FoodPrescriptions
        Get
            Return mFoodPrescriptions
        End Get
        Set(ByVal Value As FoodInstruments.FoodPrescriptions)
            mFoodPrescriptions = Value
        End Set
    End Property

    Public Property OtherProgramContacts() As OtherProgramContacts
        Get
            Return mOtherProgramContacts
        End Get
        Set(ByVal Value As OtherProgramContacts)
            mOtherProgramContacts = Value
        End Set
    End Property

    Public Property GSControl() As GsControl
        Get
            Return mGsControl
        End Get
        Set(ByVal Value As GsControl)
            mGsControl = Value
        End Set
    End Property

    Public Property GsChangeHouseholdId() As GsChangeHouseholdId
        Get
            Return Me.mGsChangeHouseholdId
        End Get
        Set(ByVal Value As GsChangeHouseholdId)
            Me.mGsChangeHouseholdId = Value
        End Set
    End Property

    Public Property AlertListItems() As AlertListItems 'AA 22558
        Get
            Return mAlertListItems
        End Get
        Set(ByVal Value As AlertListItems)
            mAlertListItems = Value
        End Set
    End Property

    ''' <summary>
    ''' Nutrition assessment contacts, backed by mVenaContacts; CompactData releases them.
    ''' </summary>
    Public Property VenaContacts() As NutritionAssessmentContacts
        Get
            Return mVenaContacts
        End Get
        Set(ByVal Value As NutritionAssessmentContacts)
            mVenaContacts = Value
        End Set
    End Property

    Public Property Pregnancies() As Pregnancies
        Get
            Return Me.mPregnancies
        End Get
        Set(ByVal Value As Pregnancies)
            Me.mPregnancies = Value
        End Set
    End Property

    Public Property CertHistoryControl() As CertHistoryControl
        Get
            Return Me.mCertHistoryControl
        End Get
        Set(ByVal Value As CertHistoryControl)
            Me.mCertHistoryControl = Value
        End Set
    End Property

    ''' <summary>
    ''' Only its start and completed dates are read here, by IsMidCertificationAssessmentInProcess.
    ''' </summary>
    Public Property MidCertificationAssessment() As MidCertificationAssessment
        Get
            Return mMidCertificationAssessment
        End Get
        Set(ByVal value As MidCertificationAssessment)
            mMidCertificationAssessment = value
        End Set
    End Property

    Public Property UserID() As String
        Get
            Return mUserID
        End Get
        Set(ByVal Value As String)
            mUserID = Value
        End Set
    End Property

    Public Property UserTimestamp() As String
        Get
            Return mUserTimestamp
        End Get
        Set(ByVal Value As String)
            mUserTimestamp = Value
        End Set
    End Property

    Public Property RecreateMidCertificationAssessmentRecord() As Boolean
        Get
            Return mRecreateMidCertificationAssessmentRecord
        End Get
        Set(ByVal Value As Boolean)
            mRecreateMidCertificationAssessmentRecord = Value
        End Set
    End Property

    Public Property MachineID() As String
        Get
            Return mMachineID
        End Get
        Set(ByVal Value As String)
            mMachineID = Value
        End Set
    End Property

#End Region

    ''' <summary>
    ''' Returns the current wic status for this participant
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function WicStatus() As String
        ' Reads Member's code directly, so Member must be loaded. The risk-factor filters compare
        ' reference rows against this value.
        Return Me.Member.WicStatusCode
    End Function

    ''' <summary>
    ''' Returns the current age category for this participant
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function AgeCategory() As String
        Dim age As String
        ' The category comes from ParticipantUtils using the status code and date of birth. When
        ' no category matches, an empty string is returned instead of Nothing.
        Dim ageCat As Common.AgeCategory = ParticipantUtils.GetAgeCategory(WicStatus(), Member.DateOfBirth)

        If Not ageCat Is Nothing Then
            age = ageCat.AgeCategoryId
        Else
            age = String.Empty
        End If

        Return age
    End Function

    Public Function AmountBreastfeeding1() As String
        ' "4" is the fallback amount used throughout this class whenever nothing better is known.
        ' VerifyCanAddVenaContact treats it as an unknown amount for a breastfeeding woman.
        Dim theBfAmount1 As String = "4"

        ' based on wicstatus
        Select Case Me.Certification.WicStatusCode
            ' Status here comes from Certification, while
            ' GetMaximumBreastfeedingAmountOfAllInfants switches on Member's status. A
            ' breastfeeding certification therefore yields the infants' maximum only if Member is
            ' also B; a pregnant Member would give the pregnancy amount instead.
            Case Enums.WicStatusCode.Infant
                If Not Child Is Nothing Then
                    theBfAmount1 = Child.AmountBreastfeedingCode
                Else
                    theBfAmount1 = "4"
                End If
            Case Enums.WicStatusCode.BreastFeeding
                theBfAmount1 = GetMaximumBreastfeedingAmountOfAllInfants()
            Case Else
                theBfAmount1 = "4"
        End Select

        ' validate that amounts are existing
        If Not (theBfAmount1 >= "1" AndAlso theBfAmount1 <= "5" AndAlso _
                        theBfAmount1 <> "3") Then
            ' The range test compares strings. A code below "1", above "5" or equal to "3",
            ' including an empty string or Nothing, is replaced by "4"; "1", "2", "4" and "5" pass
            ' through unchanged.
            theBfAmount1 = "4"
        End If

        Return theBfAmount1
    End Function

    Public Function AmountBreastfeeding2() As String
        Dim theBfAmount2 As String
        ' A second-highest amount exists only for a breastfeeding woman with infants; every other
        ' case gets "4" from the helper. The same range check as in AmountBreastfeeding1 follows.
        theBfAmount2 = GetSecondHighestBreastfeedingAmountOfAllInfants()

        ' validate that amounts are existing
        If Not (theBfAmount2 >= "1" AndAlso theBfAmount2 <= "5" AndAlso _
                       theBfAmount2 <> "3") Then
            theBfAmount2 = "4"
        End If

        Return theBfAmount2
    End Function

    ''' <summary>
    ''' do a deep copy
    ''' </summary>
    ''' <returns></returns>
    Public Function Copy() As Object Implements ICopyable.Copy
        ' Serialises this participant to an XML string with the translator and reads it back into
        ' a fresh instance. The copy is rebuilt from text instead of sharing the original's part
        ' objects. Any failure in either direction reaches the caller.
        Dim cpy As Participant
        Dim objTrans As New DRALENIA.BPDS.DataAccess.Translator
        cpy = New Participant
        Try
            Dim objXML As String = String.Empty
            objTrans.toXML(Me, objXML)
            objTrans.fromXML(objXML, CType(cpy, Object))
        Catch ex As Exception
            Throw ex
        Finally
            objTrans = Nothing
        End Try
        Return cpy
    End Function

    ''' <summary>
    ''' Remove changes
    ''' </summary>
    Public Sub Revert()
        ' Calls Revert on each part in turn. Apart from mReferralContacts none is checked for
        ' Nothing, so every part listed must be loaded; otherwise the first missing one raises
        ' NullReferenceException and the later parts are not reverted.
        With Me
            .Member.Revert()
            .Pregnancy.Revert()
            .Certification.Revert()
            .Household.Revert()
            .Child.Revert()
            .MemberOtherInfo.Revert()
            .Postpartum.Revert()
            .PostpartumInfants.Revert()
            .Woman.Revert()
            .IncomeContacts.Revert()
            .CertificationRiskFactors.Revert()
            .AnthropContacts.Revert()
            .FixedLocationListItem.Revert() 'AA 13459
            .ChildBfStoppedReasons.Revert()
            .PostpartumInfantBfStopReasons.Revert()
            .EducationContacts.Revert()
            .DietIntakes.Revert()
            .DietRecommendations.Revert()
            If Not .mReferralContacts Is Nothing Then .mReferralContacts.Revert()
            .ImmunizationDoseItems.Revert()
            .Certifications.Revert()
            .CertRiskFactorListItems.Revert()
            .BloodworkItems.Revert()
            .GoalContacts.Revert()
            .FoodPrescriptions.Revert()
            .OtherProgramContacts.Revert()
            .ReferralContactListItems.Revert() 'AA 13459
            .GSControl.Revert()
            .GsChangeHouseholdId.Revert()
            .VenaContacts.Revert()
            .Pregnancies.Revert()
            .AlertListItems.Revert()
            .PeerCounselorReferrals.Revert()
            .CertHistoryControl.Revert()
        End With
    End Sub

    Public Sub CompactData()
        Try

            ' A single record is dropped only when it is not new and has no property changes, so
            ' pending inserts and edits survive. The collections further down are dropped whatever
            ' their state.
            If Not Pregnancy Is Nothing Then
                If Pregnancy.IsNew = False AndAlso Pregnancy.PropertyValuesHaveChanged = False Then
                    Pregnancy = Nothing
                End If
            End If

            If Not Me.Postpartum Is Nothing Then
                ' Postpartum is kept while PostPartumInfants is loaded, even when it is unchanged.
                If Postpartum.IsNew = False AndAlso Postpartum.PropertyValuesHaveChanged = False And Me.PostPartumInfants Is Nothing Then
                    Me.Postpartum() = Nothing
                End If
            End If

            ' Woman and Household are dropped on unchanged values alone, without the IsNew test
            ' used for Pregnancy, Postpartum and MemberOtherInfo.
            If Not Me.mWoman Is Nothing AndAlso Me.mWoman.PropertyValuesHaveChanged() = False Then
                Me.mWoman = Nothing
            End If

            If Not Me.mHousehold Is Nothing AndAlso Me.mHousehold.PropertyValuesHaveChanged() = False Then
                Me.mHousehold = Nothing
            End If

            If Not Me.mMemberOtherInfo Is Nothing AndAlso _
                        Me.mMemberOtherInfo.IsNew = False AndAlso _
                        Me.mMemberOtherInfo.PropertyValuesHaveChanged = False Then
                Me.mMemberOtherInfo = Nothing
            End If

            ' From here every collection is released whether or not it holds changes, so anything
            ' that needs them afterwards has to load them again.
            If Not mReferralContactListItems Is Nothing Then
                mReferralContactListItems = Nothing
            End If

            If Not mDietIntakeContacts Is Nothing Then
                mDietIntakeContacts = Nothing
            End If

            If Not mDietRecommendations Is Nothing Then
                mDietRecommendations = Nothing
            End If

            If Not mEducationContacts Is Nothing Then
                mEducationContacts = Nothing
            End If

            If Not mGoalContacts Is Nothing Then
                mGoalContacts = Nothing
            End If

            If Not mIncomeContacts Is Nothing Then
                mIncomeContacts = Nothing
            End If

            If Not mImmunizationDoseItems Is Nothing Then
                mImmunizationDoseItems = Nothing
            End If

            If Not mFoodPrescriptions Is Nothing Then
                mFoodPrescriptions = Nothing
            End If

            If Not mBloodworkItems Is Nothing Then
                mBloodworkItems = Nothing
            End If

            If Not mCertifications Is Nothing Then
                mCertifications = Nothing
            End If

            If Not mAnthropContacts Is Nothing Then
                mAnthropContacts = Nothing
            End If

            If Not mCertRiskFactorListItems Is Nothing Then
                mCertRiskFactorListItems = Nothing
            End If

            If Not mCertificationRiskFactors Is Nothing Then
                mCertificationRiskFactors = Nothing
            End If

            If Not mVenaContacts Is Nothing Then
                mVenaContacts = Nothing
            End If

            If Not mPregnancies Is Nothing Then
                mPregnancies = Nothing
            End If

            If Not mPeerCounselorReferrals Is Nothing Then
                mPeerCounselorReferrals = Nothing
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Public Function HasChanged() As Boolean

    End Function

    ''' <summary>
    ''' Verifies the data using the data mapping object.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub Verify()

        If Me.Member.WicStatusCode = Enums.WicStatusCode.Pregnant Then
            Me.Pregnancy.Verify()
        ElseIf Me.Member.WicStatusCode = Enums.WicStatusCode.BreastFeeding _
                    Or Me.Member.WicStatusCode = Enums.WicStatusCode.NonBreastFeeding Then
            Me.Postpartum.Verify()
        ElseIf Me.Member.WicStatusCode = Enums.WicStatusCode.Child _
                    Or Me.Member.WicStatusCode = Enums.WicStatusCode.Infant Then
            Me.Child.Verify()
        End If

    End Sub

    ''' <summary>
    ''' Returns true if the participant is a breastfeeding woman who exclusively
    ''' breastfeeds two or more infants.
    ''' </summary>
    ''' <remarks>
    ''' Babies are Exclusively breastfeeding when they do not require additional food.
    ''' </remarks>
    Public Function IsExclusivelyBreastfeedingMultipleInfants() As Boolean
        ' is the participant a breastfeeding woman, then count the number of
        ' breastfeeding infants that do not take additional food.
        If Me.Member.WicStatusCode = Enums.WicStatusCode.BreastFeeding AndAlso _
                    Not Me.PostPartumInfants Is Nothing Then
            ' Counts infants that have a breastfeeding start date and amount code "1". An unset
            ' start date equals DateTime.MinValue, so those infants are skipped. Three infants
            ' with codes "1", "1" and "2", all with start dates, give a count of 2 and a True
            ' result.
            Dim exclusivelyBfCount As Integer = 0
            For Each pi As PostPartumInfant In Me.PostPartumInfants
                If pi.BreastfeedingBeganDate = Nothing Then
                    ' not breastfeeding
                ElseIf pi.AmountBreastfeedingCode = "1" Then
                    exclusivelyBfCount += 1
                End If
            Next
            Return exclusivelyBfCount >= 2
        End If
        Return False
    End Function

    ''' <summary>
    ''' Returns amount breastfeeding depending upon given information about mother of
    ''' multiple or this being a person who is expecting a multiple birth
    ''' </summary>
    ''' <param name="motherOfMultiples">flag that says that this is a mother of multiples </param>
    ''' <returns></returns>
    Public Function GetFoodLimitBFAmount(ByVal motherOfMultiples As Boolean) As String
        ' Unlike AmountBreastfeeding1, this switches on Member's status, applies no range check
        ' and returns "4" instead of failing when Member is missing.
        Dim foodLimitBFAmount As String = "4"

        If Me.Member Is Nothing Then
            Return foodLimitBFAmount
        End If
        ' based on wicstatus
        Select Case Me.Member.WicStatusCode
            Case Enums.WicStatusCode.Infant
                If Not Child Is Nothing Then
                    foodLimitBFAmount = Child.AmountBreastfeedingCode
                End If
            Case Enums.WicStatusCode.BreastFeeding
                foodLimitBFAmount = GetMaximumBreastfeedingAmountOfAllInfants()
                ' The maximum is computed first and then overwritten, so a mother of multiples
                ' gets only the second-highest amount.
                If motherOfMultiples Then
                    foodLimitBFAmount = GetSecondHighestBreastfeedingAmountOfAllInfants()
                End If
            Case Enums.WicStatusCode.Pregnant
                ' A pregnant woman gets the amount recorded on Pregnancy; without a Pregnancy the
                ' default "4" stays.
                If Not Me.Pregnancy Is Nothing Then
                    foodLimitBFAmount = Me.Pregnancy.BFAmtDuringPreg
                End If
        End Select

        Return foodLimitBFAmount
    End Function

    ''' <summary>
    ''' Support routine to retrieve highest food amount from all family infants
    ''' </summary>
    ''' <remarks>
    ''' Note: infants that the parent is breastfeeding figure into this calculation regardless
    ''' of whether the parent is exclusively breastfeeding them.
    ''' </remarks>
    ''' <returns></returns>
    Public Function GetMaximumBreastfeedingAmountOfAllInfants() As String
        ' Each branch returns as soon as it has data. Only a currently breastfed infant, a
        ' breastfeeding woman with infants, or a pregnant woman with a Pregnancy record gets
        ' something other than "4".
        Dim theInfantFoodAmount As String = "4"

        ' based on wicstatus
        Select Case Me.Member.WicStatusCode
            Case Enums.WicStatusCode.Infant
                If Not Me.Child Is Nothing AndAlso Me.Child.IsCurrentlyBreastfed Then
                    Return Me.Child.AmountBreastfeedingCode
                End If
            Case Enums.WicStatusCode.BreastFeeding
                If Not Me.PostPartumInfants Is Nothing Then
                    Return Me.PostPartumInfants.GetMaximumBreastfeedingAmount()
                End If
            Case Enums.WicStatusCode.Pregnant
                If Not Me.Pregnancy Is Nothing Then
                    Return Me.Pregnancy.BFAmtDuringPreg
                End If
        End Select

        Return theInfantFoodAmount
    End Function

    ''' <summary>
    ''' Support routine to retrieve second highest amount given to any dependents under
    ''' breastfeeding parent's care.
    ''' </summary>
    ''' <returns></returns>
    Public Function GetSecondHighestBreastfeedingAmountOfAllInfants() As String
        ' Only a breastfeeding woman with loaded infants delegates to PostPartumInfants; every
        ' other status, and a breastfeeding woman without infants, gets "4".
        Dim theInfantFoodAmount As String = "4"

        ' based on wicstatus
        Select Case Me.Member.WicStatusCode
            Case Enums.WicStatusCode.BreastFeeding
                If Not Me.PostPartumInfants Is Nothing Then
                    Return Me.PostPartumInfants.GetSecondHighestBreastfeedingAmountOfAllInfants()
                End If
        End Select

        Return theInfantFoodAmount
    End Function

    ''' <summary>
    ''' Gets the motherOfMultiples faction for this participant
    ''' </summary>
    ''' <returns>
    ''' True participant has multiple breastfeeding infants
    ''' </returns>
    Public Function GetMotherOfMultiples() As Boolean
        ' Starts False, so any status other than B or P, or missing data, reports no multiples.
        Dim result As Boolean = False

        Select Case Me.Member.WicStatusCode
            Case Enums.WicStatusCode.BreastFeeding
                If Not Me.PostPartumInfants Is Nothing Then
                    Return Me.PostPartumInfants.GetMotherOfMultiplesBF()
                End If
            Case Enums.WicStatusCode.Pregnant

                If Not Me.Pregnancy Is Nothing Then
                    result = Me.Pregnancy.IsExpectingMultipleBirths
                End If
                ' Add a validation check against the certification riskfactors to make sure all riskfactors are consistent 
                If result = True Then
                    ' A pregnancy flagged for multiple births counts only while risk factor 335 is
                    ' also assigned, so the two sources must agree. UpdateForRiskFactor335 keeps
                    ' the flag in step with that code, and CertificationRiskFactors must be loaded
                    ' whenever the flag is set.
                    If Me.CertificationRiskFactors.IsMultiGestationRF335Assigned = False Then
                        result = False
                    End If
                End If
        End Select

        Return result
    End Function

    ''' <summary>
    ''' Determines to what date this certification is good for
    ''' </summary>
    ''' <remarks>
    ''' Checks for business rules that determine the certification end date.
    ''' The certification end date is not necessary the wic id expiration date.
    ''' They can not stay on the program after their wic id expires.
    ''' </remarks>
    Public Function GetCertEndDate() As DateTime
        ' A stored end date wins. Otherwise the date is computed starting from MinValue, so
        ' MinValue comes back when no rule in DetermineCertEndDate applies.
        Dim certEndDate As DateTime = DateTime.MinValue
        If Not Me.Certification Is Nothing AndAlso Me.Certification.EndDate > Date.MinValue Then
            certEndDate = Me.Certification.EndDate
        Else
            DetermineCertEndDate(certEndDate)
        End If
        Return certEndDate
    End Function

    ''' <summary>
    ''' Determines to what date this certification is good for.
    ''' </summary>
    ''' <remarks>
    ''' Checks for business rules that determine the certification end date.
    ''' The certification end date is not necessary the wic id expiration date.
    ''' They can not stay on the program after their wic id expires.
    ''' </remarks>
    Public Sub DetermineCertEndDate(ByRef certificationEndDate As DateTime, Optional ByVal IsRecert As Boolean = False)
        ' certificationEndDate is both input and output. Branches that lack data leave the
        ' caller's value untouched, and the child branch uses it as a fallback. A missing date of
        ' birth returns the value as given.
        If Me.Member.DateOfBirth = Nothing Then
            Exit Sub
        End If

        ' Certification must be loaded, because its status and not Member's picks the rule below.
        If Me.Certification.WicStatusCode = Enums.WicStatusCode.Infant Then
            ' did they get the infant one year certification rules?
            Dim get1YearInfantCert As Boolean = BusinessRules.IsOneYearInfantCertification()
            '  If they get the infant one year cert... do they get a full year ( date of birth 1 year).
            '  otherwise just cert for 6 months
            If get1YearInfantCert = True And DateTime.Today < Member.DateOfBirth.AddMonths(6) Then
                ' Under the one-year infant rule, an infant younger than six months is certified
                ' to the first birthday. For example, an infant born four months ago ends on the
                ' day it turns one.
                certificationEndDate = Member.DateOfBirth.AddYears(1)
                '  If they get the infant one year cert... they get it for 6 months only
            Else

                If get1YearInfantCert = True And DateTime.Today >= Member.DateOfBirth.AddMonths(6) Then

                    ' Under the rule at six months or older, or without the rule at all, the end
                    ' is six months from today. An infant born eight months ago therefore ends six
                    ' months after today, not at the first birthday.
                    certificationEndDate = DateTime.Today.AddMonths(6)
                Else
                    If get1YearInfantCert = False Then

                        certificationEndDate = DateTime.Today.AddMonths(6)
                    End If
                End If
            End If
            '   If this is a subsequent recert for an infant within 30 days before the first birthday
            '   and InfantReCertBefore1stBirthday = True, use the infant cert length from today.
            If Not Certifications Is Nothing AndAlso Certifications.Count > 1 Then
                ' date that will represent the participant's first birthday.
                Dim firstBirthday As DateTime = Member.DateOfBirth.AddYears(1)

                ' A recertification (more than one certification on file) in the 30 days before
                ' the first birthday, with the rule on, replaces the date above by today plus the
                ' configured infant length. For example, 20 days before the birthday with a length
                ' of 6 gives today plus six months.
                If BusinessRules.InfantReCertBefore1stBirthday() = True AndAlso _
                DateTime.Today >= firstBirthday.AddDays(-30) AndAlso _
                DateTime.Today < firstBirthday Then
                    certificationEndDate = DateTime.Today.AddMonths(BusinessRules.InfantCertLength())

                End If
            End If

            ' next insure the cert end date does not go on weekends
            certificationEndDate = AdjustEndDate(certificationEndDate)

        ElseIf Me.Certification.WicStatusCode = Enums.WicStatusCode.Child Then
            ''  If this is a subsequent recert: then add the number of months allowed in the business rule.
            Dim cCert As DateTime = DateTime.MinValue
            If Not Certifications Is Nothing Then
                ' The effective date of the certification returned for the current start date
                ' anchors the child end date. For example, an effective date and a configured
                ' length of 6 give an end six months after that effective date.
                cCert = Certifications.GetFirstCertByStartDate(Me.Certification.StartDate).EffectiveDate
            End If
            Dim certLength As Integer = BusinessRules.ChildCertLength
            ' If a current cert was found, set the new cert end date relative to the cert effective date.
            ' Otherwise, if no end date was given, use today.
            If cCert <> Nothing Then
                ' Comparing a DateTime with Nothing compares it with MinValue, so this branch runs
                ' whenever an anchoring date was found. Otherwise today plus the length is used
                ' only when the caller passed MinValue; any other passed-in date is kept.
                certificationEndDate = cCert.AddMonths(certLength)
            ElseIf certificationEndDate = Nothing Then
                certificationEndDate = System.DateTime.Today.AddMonths(certLength)
            End If

            ' long range business rule exception # I00203
            ' Drop down end date to the day before, if the certificate end date is the child's fifth birthday under this rule.
            ' Under a separate rule, extend the end date to the end of the month for children turning five if so rule is set
            If certificationEndDate > Member.DateOfBirth.AddYears(5) Then
                ' End dates beyond the fifth birthday are capped. With end-of-month certification
                ' on, the cap is the birthday itself, and AdjustEndDate below then moves it to
                ' that month's last day. Otherwise the cap is the day before the birthday.
                If BusinessRules.CanCertifyTillEOM = True Then
                    certificationEndDate = Member.DateOfBirth.AddYears(5)
                Else
                    certificationEndDate = Member.DateOfBirth.AddYears(5).AddDays(-1)
                End If
            End If

            ' next insure the cert end date does not go on weekends
            certificationEndDate = AdjustEndDate(certificationEndDate)

        ElseIf Me.Certification.WicStatusCode = Enums.WicStatusCode.Pregnant Then
            ''  Add 42 days to the expected delivery date
            If Not Pregnancy Is Nothing Then
                If Not Pregnancy.ExpectedDeliveryDate = Nothing Then
                    ' Pregnant: the expected delivery date plus 42 days. A due date on the 10th of
                    ' a 31-day month gives the 21st of the next month. With no due date nothing is
                    ' set or adjusted.
                    certificationEndDate = Pregnancy.ExpectedDeliveryDate.AddDays(42)

                    'check to see if the certification can go into reserve time
                    certificationEndDate = AdjustEndDate(certificationEndDate)
                End If
            End If

        ElseIf Me.Certification.WicStatusCode = Enums.WicStatusCode.BreastFeeding Then
            ' They should end a breast feeding certifications in a year.
            ' Add one year to the actual delivery date.
            If Not Postpartum Is Nothing Then
                If Not Postpartum.ActualDeliveryDate = Nothing Then
                    ' Breastfeeding ends one year after the actual delivery, and non-breastfeeding
                    ' below ends six months after it. In both cases a missing delivery date leaves
                    ' the passed-in value unadjusted.
                    certificationEndDate = Postpartum.ActualDeliveryDate.AddYears(1)
                    'check to see if the certification can go into reserve time
                    certificationEndDate = AdjustEndDate(certificationEndDate)
                End If
            End If
        ElseIf Me.Certification.WicStatusCode = Enums.WicStatusCode.NonBreastFeeding Then
            '  Add 6 months to actual delivery date.
            If Not Postpartum Is Nothing Then
                If Not Postpartum.ActualDeliveryDate = Nothing Then
                    certificationEndDate = Postpartum.ActualDeliveryDate.AddMonths(6)
                    'check to see if the certification can go into reserve time
                    certificationEndDate = AdjustEndDate(certificationEndDate)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Applies two configured rules in order: first move to the last day of the month, then pull a
    ''' weekend date back to Friday. The order matters, because a month that ends on a Sunday
    ''' finishes on the Friday two days earlier. The parameter is updated as well as returned.
    ''' </summary>
    Private Function AdjustEndDate(ByRef ThisEndDate As DateTime) As DateTime
        ''  Set the end date to the end of the month (if rule set)
        ''  add the difference in days to this month
        Try
            If BusinessRules.CanCertifyTillEOM = True Then
                ' DaysInMonth gives the month's length, so adding its difference from the current
                ' day lands on the last day without changing the month. For example, the 12th of a
                ' 30-day month gains 18 days and becomes the 30th.
                Dim MonthDays As Integer = DateTime.DaysInMonth(ThisEndDate.Year, ThisEndDate.Month)
                Dim DaysDiff As Integer = MonthDays - ThisEndDate.Day
                ThisEndDate = ThisEndDate.AddDays(DaysDiff)
            End If

            ''  Check to see if business rule allows the end date to run beyond the weekend
            ''  If so, set the end date appropriately
            If BusinessRules.CanEndCertificationBeforeWeekend = True Then
                ' Saturday moves back one day and Sunday two, both landing on the preceding
                ' Friday. Weekday dates pass unchanged, and so do all dates when the rule is off.
                If ThisEndDate.DayOfWeek() = DayOfWeek.Saturday Then
                    ThisEndDate = ThisEndDate.AddDays(-1)
                ElseIf ThisEndDate.DayOfWeek() = DayOfWeek.Sunday Then
                    ThisEndDate = ThisEndDate.AddDays(-2)
                Else
                    ''do nothing even if the end date is during weekdays.
                End If
            Else
                ''do nothing even if the end date is during weekends.
            End If
            Return ThisEndDate
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' Does the participant have any foodprescriptions?
    ''' return true if the participant has a prescription dated on or after
    ''' the certification start date.
    ''' return false otherwise.
    ''' </summary>
    Public Function HasCurrentorFuturePrescriptions() As Boolean

        ' Returns True at the first prescription dated on or after the certification start. A
        ' missing certification, a missing prescription collection or an empty one all give False.
        If Me.Certification Is Nothing Then
            Return False
        End If
        Dim foodPrescription As Wic.FoodInstruments.FoodPrescription
        If Me.FoodPrescriptions Is Nothing Then
            Return False
        End If
        If Me.FoodPrescriptions.Count = 0 Then
            Return False
        End If

        For Each foodPrescription In Me.FoodPrescriptions
            If foodPrescription.PrescriptionDate >= Me.Certification.StartDate Then
                Return True
            End If
        Next

        Return False
    End Function

    ''' <summary>
    ''' Name of the WIC status that this person is currently assigned in
    ''' </summary>
    ''' <value></value>
    ''' <returns>string</returns>
    ''' <remarks>
    ''' P Pregnant, B Breast Feeding, N NonBreast Feeding, C Children, I Infant 
    ''' </remarks>
    Public ReadOnly Property WicStatusDescription() As String
        Get
            ' we must be dealing with someone just entering WIC 
            ' in which case it can be none of these
            If Member Is Nothing Then
                Return ""
            End If
            ' Each of the five single-letter codes maps to one display name. Any other code,
            ' including an empty one, gives an empty string, the same result as the no-Member case
            ' above.
            Dim Status As String = mMember.WicStatusCode
            Select Case Status
                Case "I"
                    Return "Infant"
                Case "C"
                    Return "Child"
                Case "P"
                    Return "Pregnant"
                Case "B"
                    Return "Breastfeeding"
                Case "N"
                    Return "Non-breastfeeding"
                Case Else
                    Return String.Empty
            End Select
        End Get
    End Property

    ''' <summary>
    ''' Searches CertRiskFactorListItems for a certification other than the current one that lists
    ''' the given code, testing the certification id on both the list item and each risk factor. It
    ''' needs CertRiskFactorListItems loaded whenever Certification and CertificationRiskFactors are
    ''' present. Callers use the answer to decide whether a woman's history flag may be cleared.
    ''' </summary>
    Private Function IsRiskFactorInPreviousCertification(ByVal RiskFactorID As String) As Boolean
        If Not Certification Is Nothing AndAlso Not CertificationRiskFactors Is Nothing Then
            Dim certId As Integer = Certification.CertificationId
            Dim i As Integer
            For i = 0 To CertRiskFactorListItems.Count - 1
                Dim listItem As CertRiskFactorListItem = CType(CertRiskFactorListItems(i), CertRiskFactorListItem)
                If listItem.CertificationId <> certId AndAlso _
                        Not listItem.RiskFactors Is Nothing Then
                    Dim j As Integer
                    For j = 0 To listItem.RiskFactors.Count - 1
                        Dim rf As RiskFactorListItem = CType(listItem.RiskFactors(j), RiskFactorListItem)
                        If Not rf Is Nothing AndAlso _
                                rf.CertificationId <> certId AndAlso _
                                rf.RiskFactorId = RiskFactorID Then
                            Return True 'found previous certification with the selected risk factor
                        End If
                    Next
                End If
            Next
        End If
        Return False
    End Function

    ''' <summary>
    ''' add a risk factor to the participant
    ''' </summary>
    ''' <param name="RiskfactorID"></param>
    ''' <param name="AssignmentMethod"></param>
    ''' <remarks>RiskFactor is being added and not replaced</remarks>
    Public Sub AssignRiskFactor(ByVal RiskfactorID As String, Optional ByVal AssignmentMethod As String = Nothing)
        ' Adds one code without losing the others of the same assignment method. The set-based
        ' AssignRiskFactors marks unlisted codes of that method as deleted, so the new code is
        ' joined with every existing code that carries the method. For example, method "M" with
        ' 401 and 425 assigned plus new code 211 passes "211,401,425". Concatenating with
        ' String.Empty turns a Nothing code into an empty string.
        Dim newRFs As String = String.Empty + RiskfactorID

        'Use to keep previously assigned risk factor of the same assignment method in the risk factor object
        Dim i As Integer
        For i = 0 To CertificationRiskFactorsCount - 1
            Dim rf As RiskFactor = CType(CertificationRiskFactors(i), RiskFactor)
            If rf.AssignmentMethod = AssignmentMethod Then
                If (newRFs.Length > 0) Then
                    newRFs &= ","
                End If
                newRFs &= rf.RiskFactorCode
            End If
        Next
        AssignRiskFactors(newRFs, AssignmentMethod)
    End Sub

    ''' <summary>
    ''' Assign Risk Factors to the participant
    ''' </summary>
    ''' <param name="newRiskFactorReferences"></param>
    ''' <param name="AssignmentMethod"></param>
    ''' <remarks>RiskFactor is being added and not replaced</remarks>
    Public Sub AssignRiskFactors(ByVal newRiskFactorReferences As String, Optional ByVal AssignmentMethod As String = Nothing)
        Dim newRiskFactors As New List(Of String)
        ' Splits on commas only, with no trimming, so each code must match the reference code
        ' exactly. A single code with no commas yields a one-item list.
        newRiskFactors.AddRange(newRiskFactorReferences.Split(CType(",", Char)))
        AssignRiskFactors(newRiskFactors, AssignmentMethod)
    End Sub


    Public Sub AssignRiskFactors(ByVal newRiskFactorReferences As List(Of String), Optional ByVal AssignmentMethod As String = Nothing)
        Dim rfr As RiskFactorReferences
        Dim wStatus As String = WicStatus()
        Dim aCategory As String = AgeCategory()
        Dim bfAmount1 As String = AmountBreastfeeding1()
        Dim bfAmount2 As String = AmountBreastfeeding2()

        rfr = New RiskFactorReferences
        Dim reference As New LocalReferenceData
        ' Reads the whole risk-factor reference table from the local cache through the mapping,
        ' then narrows it in memory.
        reference.GetData(LocalReferenceData.TableEnum.RiskFactorReference, RiskFactorReferenceMapping.GetMappings(), rfr, Nothing, False)

        ' Don't rely on these filters in normal mode. Normally it should not cause a problem;
        ' but for custom code, do filter the collection.
        If Not rfr Is Nothing AndAlso rfr.Count > 0 Then
            ' GetPropertyName turns each lambda into the property's name, so the filters name the
            ' reference properties without string literals. rfr(0) only supplies the type, which
            ' is why the collection must be non-empty here.
            Dim cpe As String = Common.Utilities.GetPropertyName(Function() rfr(0).WicStatusCode)
            Dim apmt As String = Common.Utilities.GetPropertyName(Function() rfr(0).AgeCategoryCode)
            Dim bma As String = Common.Utilities.GetPropertyName(Function() rfr(0).AmountBreastfeeding)
            Dim bma2 As String = Common.Utilities.GetPropertyName(Function() rfr(0).AmountBreastfeeding2)

            Dim filters As New Filters
            ' All filters are joined with And, so a reference row survives only when its status,
            ' age category and both breastfeeding amounts equal the participant's current values.
            filters.Add(New Filter(cpe, OperatorType.EqualTo, WicStatus()), ComparerType.And)
            filters.Add(New Filter(apmt, OperatorType.EqualTo, AgeCategory()), ComparerType.And)
            filters.Add(New Filter(bma, OperatorType.EqualTo, AmountBreastfeeding1()), ComparerType.And)
            filters.Add(New Filter(bma2, OperatorType.EqualTo, AmountBreastfeeding2()), ComparerType.And)

            rfr = CType(rfr.Search(filters), RiskFactorReferences)

            'Remove all risk factor references which do not match user selected risk factor codes
            For z = rfr.Count - 1 To 0 Step -1
                ' Walking backwards keeps indexes valid while rows are removed. A row survives
                ' only if the caller listed its code: caller codes "211,401" and filtered rows
                ' 211, 302 and 401 leave 211 and 401.
                Dim curRFR As RiskFactorReference = rfr(z)
                If (Not curRFR Is Nothing) Then
                    If Not newRiskFactorReferences.Contains(curRFR.RiskFactorCode) Then 'Remove the risk factor the user did not select to be assigned
                        rfr.Remove(curRFR)
                    End If
                End If
            Next

        End If

        If Not rfr Is Nothing Then
            ' Whatever remains, even an empty collection, is passed to the overload that edits
            ' CertificationRiskFactors.
            AssignRiskFactors(rfr, AssignmentMethod)
        End If
    End Sub

    Public Sub AssignRiskFactors(ByVal newRiskFactorReferences As RiskFactorReferences, Optional ByVal AssignmentMethod As String = Nothing)
        ' Reconciles the chosen references with CertificationRiskFactors in three groups: existing
        ' factors chosen again (intersection), existing factors not chosen (complement), and
        ' chosen references with no existing factor. Nothing happens without a Certification or a
        ' reference collection. After the merge, UpdateRiskFactorFlags pushes the result onto the
        ' pregnancy, postpartum, woman and child fields.
        If Not Me.Certification Is Nothing AndAlso Not newRiskFactorReferences Is Nothing Then
            Dim newRiskFactors As New RiskFactors()
            Dim RFComplement, RFIntersection As RiskFactors
            ' Make a copy so that you are not changing the original collection
            Dim newRFR As New RiskFactorReferences()
            ' Works on a copy, so removing already-assigned references below does not change the
            ' caller's collection.
            newRFR.AddRange(newRiskFactorReferences)

            If Not CertificationRiskFactors Is Nothing Then
                ' With no risk factors loaded, both groups stay Nothing. Every chosen reference
                ' then becomes a new factor, and the new list replaces the empty property at the
                ' end.
                RFIntersection = CType(CertificationRiskFactors.GetIntersection(newRFR), RiskFactors)
                RFComplement = CType(CertificationRiskFactors.GetComplement(newRFR), RiskFactors)
            End If

            'Intersection & existing risk factors
            If Not RFIntersection Is Nothing AndAlso RFIntersection.Count > 0 Then
                'Set up existing risk factor code list
                Dim exRFCodeList As New List(Of String)
                ' Codes of the already-assigned factors are collected once each.
                For i = 0 To RFIntersection.Count - 1
                    Dim exRF As RiskFactor = CType(RFIntersection(i), RiskFactor)
                    If (Not exRF Is Nothing AndAlso Not exRFCodeList.Contains(exRF.RiskFactorCode)) Then
                        exRFCodeList.Add(exRF.RiskFactorCode)
                    End If
                Next

                ' Each reference whose code is already assigned is removed from the copy, leaving
                ' only the codes that need a new RiskFactor.
                For z = newRFR.Count - 1 To 0 Step -1
                    Dim newRF As RiskFactorReference = newRFR(z)
                    If (Not newRF Is Nothing) Then
                        If exRFCodeList.Contains(newRF.RiskFactorCode) Then 'Remove the particular risk factor reference which is already assigned
                            newRFR.RemoveAt(z)
                        End If
                    End If
                Next
            End If

            'This form can add/remove/not change
            Dim fCertid As Integer = Me.Certification.CertificationId
            ' The current status, age category and breastfeeding amounts are stamped on every
            ' factor touched below. ReassessRiskFactors later compares these stamps with fresh
            ' values.
            Dim wStatus As String = WicStatus()
            Dim aCategory As String = AgeCategory()
            Dim bfAmount1 As String = AmountBreastfeeding1()
            Dim bfAmount2 As String = AmountBreastfeeding2()

            'Updates existing risk factors
            If Not RFIntersection Is Nothing AndAlso RFIntersection.Count > 0 Then
                For i = 0 To RFIntersection.Count - 1
                    Dim rf As RiskFactor = CType(RFIntersection(i), RiskFactor)
                    If (Not rf Is Nothing) Then
                        rf.WicStatusCode = wStatus
                        rf.AgeCategoryId = aCategory
                        rf.AmountBreastfeeding = bfAmount1
                        rf.AmountBreastfeeding2 = bfAmount2

                        ' Choosing a factor again clears any earlier deletion flag.
                        rf.IsDeleted = False
                        newRiskFactors.Add(rf)
                    End If
                Next
            End If

            'Updates removing
            If Not RFComplement Is Nothing AndAlso RFComplement.Count > 0 Then
                For i = 0 To RFComplement.Count - 1
                    Dim rf As RiskFactor = CType(RFComplement(i), RiskFactor)
                    If (Not rf Is Nothing) Then

                        ' Unchosen existing factors are restamped, and marked deleted only when
                        ' they carry the assignment method being edited. An earlier deletion is
                        ' never undone here, and with no method given nothing is newly deleted.
                        ' For example, editing method "M" with choices 101 and 301 while 101 (M)
                        ' and 201 (N) exist keeps 101, leaves 201 alone and adds 301.
                        rf.WicStatusCode = wStatus
                        rf.AgeCategoryId = aCategory
                        rf.AmountBreastfeeding = bfAmount1
                        rf.AmountBreastfeeding2 = bfAmount2
                        ' set delete flag based on matching or not assignment method
                        rf.IsDeleted = rf.IsDeleted OrElse (Not String.IsNullOrEmpty(AssignmentMethod) AndAlso rf.AssignmentMethod = AssignmentMethod)
                        newRiskFactors.Add(rf)

                    End If
                Next
            End If

            'Updates adding
            If Not newRFR Is Nothing AndAlso newRFR.Count > 0 Then
                For i = 0 To newRFR.Count - 1
                    Dim rfr As RiskFactorReference = CType(newRFR(i), RiskFactorReference)
                    If (Not rfr Is Nothing) Then
                        Dim rf As New RiskFactor()
                        rf.RiskFactorCode = rfr.RiskFactorCode

                        rf.WicStatusCode = wStatus
                        rf.AgeCategoryId = aCategory
                        rf.AmountBreastfeeding = bfAmount1
                        rf.AmountBreastfeeding2 = bfAmount2
                        ' A new factor takes the caller's assignment method when one is given,
                        ' otherwise the reference's own. IsVENARisk is set exactly when that
                        ' method is "N", and IsHighRisk is copied from the reference.
                        rf.AssignmentMethod = If(String.IsNullOrEmpty(AssignmentMethod), rfr.AssignmentMethod, AssignmentMethod)
                        rf.IsHighRisk = rfr.IsHighRisk
                        rf.IsVENARisk = (rf.AssignmentMethod = "N")
                        newRiskFactors.Add(rf)
                    End If
                Next
            End If

            'Merge into the existing list
            If Not Me.CertificationRiskFactors Is Nothing Then
                ' add risk factors not yet in the existing list
                For i = 0 To newRiskFactors.Count - 1
                    ' Only factors that the collection's Contains does not already report are
                    ' appended. When no list existed, the new list becomes
                    ' CertificationRiskFactors as a whole.
                    Dim rf As RiskFactor = CType(newRiskFactors(i), RiskFactor)
                    If Not CertificationRiskFactors.Contains(rf) Then
                        CertificationRiskFactors.Add(rf)
                    End If
                Next
            Else
                ' replace list
                CertificationRiskFactors = newRiskFactors
            End If


            ''Used by stored procedure/ gateway service for conditional logic.
            UpdateRiskFactorFlags()
        End If

    End Sub

    ''' <summary>
    ''' Loads the full reference table and lets it compare itself with the current risk factors; no
    ''' filtering by status or date happens first.
    ''' </summary>
    Public Function GetRiskFactorChanges() As RiskFactorReferences
        Dim currentRFRs As RiskFactorReferences
        Dim rfr As New LocalReferenceData
        currentRFRs = New RiskFactorReferences
        rfr.GetData(LocalReferenceData.TableEnum.RiskFactorReference, RiskFactorReferenceMapping.GetMappings(), currentRFRs, Nothing, False)
        Return currentRFRs.GetChanges(CertificationRiskFactors)
    End Function

    ''' <summary>
    ''' Turns selected codes into tri-state values: UseDefault when the code is absent, False when
    ''' it is present but deleted, True when it is present and active. Every UpdateForRiskFactor
    ''' method leaves its field alone for UseDefault. If a code occurs more than once, the last
    ''' entry decides.
    ''' </summary>
    Public Sub UpdateRiskFactorFlags()
        Dim cr As RiskFactors = CertificationRiskFactors
        If Not cr Is Nothing AndAlso cr.Count > 0 Then


            Dim ischeckedGestationalDiabetes, ischeckedPreeclampsia As TriState
            Dim ischeckedMultiGestation, ischeckedDiabetesMellitus As TriState
            Dim ischeckedChronicHypertension, ischeckedAsthma As TriState

            ischeckedGestationalDiabetes = TriState.UseDefault
            ischeckedPreeclampsia = TriState.UseDefault
            ischeckedMultiGestation = TriState.UseDefault
            ischeckedDiabetesMellitus = TriState.UseDefault
            ischeckedChronicHypertension = TriState.UseDefault
            ischeckedAsthma = TriState.UseDefault

            For i = 0 To cr.Count - 1
                Dim rf As RiskFactor = CType(cr(i), RiskFactor)
                If Not rf Is Nothing Then

                    If rf.RiskFactorCode = "302" Then
                        ischeckedGestationalDiabetes = CType(If(rf.IsDeleted, TriState.False, TriState.True), TriState)
                    End If

                    If rf.RiskFactorCode = "303" Then
                        ischeckedPreeclampsia = CType(If(rf.IsDeleted, TriState.False, TriState.True), TriState)
                    End If

                    If rf.RiskFactorCode = "304" Then
                        ischeckedMultiGestation = CType(If(rf.IsDeleted, TriState.False, TriState.True), TriState)
                    End If

                    If rf.RiskFactorCode = "335" Then
                        ischeckedDiabetesMellitus = CType(If(rf.IsDeleted, TriState.False, TriState.True), TriState)
                    End If

                    If rf.RiskFactorCode = "343" Then
                        ischeckedChronicHypertension = CType(If(rf.IsDeleted, TriState.False, TriState.True), TriState)
                    End If

                    If rf.RiskFactorCode = "345" Then
                        ischeckedAsthma = CType(If(rf.IsDeleted, TriState.False, TriState.True), TriState)
                    End If
                End If
            Next

            ' The certification status decides which updates run. Pregnant runs all six;
            ' breastfeeding or non-breastfeeding runs all except 302; infant or child runs only
            ' 343 and 345; any other status, or no certification, changes nothing.
            If Not Certification Is Nothing Then
                If Certification.WicStatusCode = Enums.WicStatusCode.Pregnant Then
                    UpdateForRiskFactor302(ischeckedGestationalDiabetes)
                    UpdateForRiskFactor303(ischeckedPreeclampsia)
                    UpdateForRiskFactor304(ischeckedMultiGestation)
                    UpdateForRiskFactor335(ischeckedDiabetesMellitus)
                    UpdateForRiskFactor343(ischeckedChronicHypertension)
                    UpdateForRiskFactor345(ischeckedAsthma)

                ElseIf Certification.WicStatusCode = Enums.WicStatusCode.NonBreastFeeding _
                            Or Certification.WicStatusCode = Enums.WicStatusCode.BreastFeeding Then
                    UpdateForRiskFactor303(ischeckedPreeclampsia)
                    UpdateForRiskFactor304(ischeckedMultiGestation)
                    UpdateForRiskFactor335(ischeckedDiabetesMellitus)
                    UpdateForRiskFactor343(ischeckedChronicHypertension)
                    UpdateForRiskFactor345(ischeckedAsthma)

                ElseIf Certification.WicStatusCode = Enums.WicStatusCode.Infant _
                            Or Certification.WicStatusCode = Enums.WicStatusCode.Child Then
                    UpdateForRiskFactor343(ischeckedChronicHypertension)
                    UpdateForRiskFactor345(ischeckedAsthma)

                End If
            End If


        End If
    End Sub

    ''' <summary>
    ''' Code 302 sets or clears Pregnancy.GestationalDiabetes, and only for a pregnant
    ''' certification. UseDefault or a missing Pregnancy leaves the field as it is.
    ''' </summary>
    Private Sub UpdateForRiskFactor302(ByVal riskFactorSet As TriState)
        Select Case Certification.WicStatusCode
            Case Enums.WicStatusCode.Pregnant
                If riskFactorSet = TriState.True Then
                    If Not Pregnancy Is Nothing Then
                        Pregnancy.GestationalDiabetes = True
                    End If
                ElseIf riskFactorSet = TriState.False Then
                    If Not Pregnancy Is Nothing Then
                        Pregnancy.GestationalDiabetes = False
                    End If
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Code 303 drives Woman.HasHistoryGestationalDiabetes for pregnant and postpartum
    ''' certifications. Setting is unconditional, but clearing is skipped when an earlier
    ''' certification carried 303, so a history once recorded is kept.
    ''' </summary>
    Private Sub UpdateForRiskFactor303(ByVal riskFactorSet As TriState)
        Select Case Certification.WicStatusCode
            Case Enums.WicStatusCode.Pregnant
                If riskFactorSet = TriState.True Then
                    If Not Woman Is Nothing Then
                        Woman.HasHistoryGestationalDiabetes = True
                    End If
                ElseIf riskFactorSet = TriState.False Then
                    If Not Woman Is Nothing AndAlso _
                        Not IsRiskFactorInPreviousCertification("303") Then
                        Woman.HasHistoryGestationalDiabetes = False 'Only update if participant doesn't have GD in prev certification
                    End If
                End If

            Case Enums.WicStatusCode.BreastFeeding,
                Enums.WicStatusCode.NonBreastFeeding
                If riskFactorSet = TriState.True Then
                    If Not Woman Is Nothing Then
                        Woman.HasHistoryGestationalDiabetes = True
                    End If
                ElseIf riskFactorSet = TriState.False Then
                    If Not Woman Is Nothing AndAlso _
                         Not IsRiskFactorInPreviousCertification("303") Then
                        Woman.HasHistoryGestationalDiabetes = False 'Only update if participant doesn't have GD in prev certification
                    End If
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Code 304 drives Woman.HasHistoryPreeclampsia with the same rule: it is set whenever the code
    ''' is active and cleared only when no earlier certification had 304.
    ''' </summary>
    Private Sub UpdateForRiskFactor304(ByVal riskFactorSet As TriState)
        Select Case Certification.WicStatusCode
            Case Enums.WicStatusCode.Pregnant
                If riskFactorSet = TriState.True Then
                    If Not Woman Is Nothing Then
                        Woman.HasHistoryPreeclampsia = True
                    End If
                ElseIf riskFactorSet = TriState.False Then
                    If Not Woman Is Nothing AndAlso _
                        Not IsRiskFactorInPreviousCertification("304") Then
                        Woman.HasHistoryPreeclampsia = False 'Only update if participant doesn't have PE in prev certification
                    End If
                End If
            Case Enums.WicStatusCode.BreastFeeding,
                Enums.WicStatusCode.NonBreastFeeding
                If riskFactorSet = TriState.True Then
                    If Not Woman Is Nothing Then
                        Woman.HasHistoryPreeclampsia = True
                    End If
                ElseIf riskFactorSet = TriState.False Then
                    If Not Woman Is Nothing AndAlso _
                        Not IsRiskFactorInPreviousCertification("304") Then
                        Woman.HasHistoryPreeclampsia = False 'Only update if participant doesn't have PE in prev certification
                    End If
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Code 335 drives the multiple-birth flag: Pregnancy.IsExpectingMultipleBirths while pregnant,
    ''' Postpartum.MultiFetalGestation after delivery. GetMotherOfMultiples reads the pregnancy flag
    ''' back together with the 335 assignment.
    ''' </summary>
    Private Sub UpdateForRiskFactor335(ByVal riskFactorSet As TriState)
        Select Case Certification.WicStatusCode
            Case Enums.WicStatusCode.Pregnant
                If riskFactorSet = TriState.True Then
                    If Not Pregnancy Is Nothing Then
                        Pregnancy.IsExpectingMultipleBirths = True
                    End If
                ElseIf riskFactorSet = TriState.False Then
                    If Not Pregnancy Is Nothing Then
                        Pregnancy.IsExpectingMultipleBirths = False
                    End If
                End If
            Case Enums.WicStatusCode.BreastFeeding,
                Enums.WicStatusCode.NonBreastFeeding
                If riskFactorSet = TriState.True Then
                    If Not Postpartum Is Nothing Then
                        Postpartum.MultiFetalGestation = True
                    End If
                ElseIf riskFactorSet = TriState.False Then
                    If Not Postpartum Is Nothing Then
                        Postpartum.MultiFetalGestation = False
                    End If
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Code 343 sets the current-record DiabetesMellitus field (Pregnancy, Postpartum or Child, by
    ''' status) and, for women, also Woman's history flag. The current field is cleared freely, but
    ''' the history flag only when no earlier certification had 343.
    ''' </summary>
    Private Sub UpdateForRiskFactor343(ByVal riskFactorSet As TriState)
        Select Case Certification.WicStatusCode
            Case Enums.WicStatusCode.Pregnant
                If riskFactorSet = TriState.True Then
                    If Not Pregnancy Is Nothing Then
                        Pregnancy.DiabetesMellitus = True
                    End If
                    If Not Woman Is Nothing Then
                        Woman.HasHistoryDiabetesMellitus = True
                    End If
                ElseIf riskFactorSet = TriState.False Then
                    If Not Pregnancy Is Nothing Then
                        Pregnancy.DiabetesMellitus = False
                    End If
                    If Not Woman Is Nothing AndAlso _
                          Not IsRiskFactorInPreviousCertification("343") Then
                        Woman.HasHistoryDiabetesMellitus = False 'Only update if participant doesn't have DM in prev certification
                    End If
                End If
            Case Enums.WicStatusCode.BreastFeeding,
                Enums.WicStatusCode.NonBreastFeeding
                If riskFactorSet = TriState.True Then
                    If Not Postpartum Is Nothing Then
                        Postpartum.DiabetesMellitus = True
                    End If
                    If Not Woman Is Nothing Then
                        Woman.HasHistoryDiabetesMellitus = True
                    End If
                ElseIf riskFactorSet = TriState.False Then
                    If Not Postpartum Is Nothing Then
                        Postpartum.DiabetesMellitus = False
                    End If
                    If Not Woman Is Nothing AndAlso _
                         Not IsRiskFactorInPreviousCertification("343") Then
                        Woman.HasHistoryDiabetesMellitus = False 'Only update if participant doesn't have DM in prev certification
                    End If
                End If
            Case Enums.WicStatusCode.Infant, Enums.WicStatusCode.Child
                If riskFactorSet = TriState.True Then
                    If Not Child Is Nothing Then
                        Child.DiabetesMellitus = True
                    End If
                ElseIf riskFactorSet = TriState.False Then
                    If Not Child Is Nothing Then
                        Child.DiabetesMellitus = False
                    End If
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Code 345 sets or clears Hypertension on whichever record matches the status. There is no
    ''' history field here, so clearing needs no check of earlier certifications.
    ''' </summary>
    Private Sub UpdateForRiskFactor345(ByVal riskFactorSet As TriState)
        Select Case Certification.WicStatusCode
            Case Enums.WicStatusCode.Pregnant
                If riskFactorSet = TriState.True Then
                    If Not Pregnancy Is Nothing Then
                        Pregnancy.Hypertension = True
                    End If
                ElseIf riskFactorSet = TriState.False Then
                    If Not Pregnancy Is Nothing Then
                        Pregnancy.Hypertension = False
                    End If
                End If
            Case Enums.WicStatusCode.BreastFeeding,
                Enums.WicStatusCode.NonBreastFeeding
                If riskFactorSet = TriState.True Then
                    If Not Postpartum Is Nothing Then
                        Postpartum.Hypertension = True
                    End If
                ElseIf riskFactorSet = TriState.False Then
                    If Not Postpartum Is Nothing Then
                        Postpartum.Hypertension = False
                    End If
                End If
            Case Enums.WicStatusCode.Child, Enums.WicStatusCode.Infant
                If riskFactorSet = TriState.True Then
                    If Not Child Is Nothing Then
                        Child.Hypertension = True
                    End If
                ElseIf riskFactorSet = TriState.False Then
                    If Not Child Is Nothing Then
                        Child.Hypertension = False
                    End If
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Builds the pick list for a contact date. It keeps reference rows for the current status, age
    ''' category and breastfeeding amounts that are in effect on ContactDate (effective on or before
    ''' it, expiring on or after it). Rows with assignment method "S" are dropped unless
    ''' bIncludeSystemRiskfactors is set.
    ''' </summary>
    Public Function GetAvailableRiskFactors(ByVal ContactDate As DateTime, Optional ByVal AssignmentMethod As String = Nothing, Optional ByVal bIncludeSystemRiskfactors As Boolean = False) As RiskFactorReferences
        Dim riskFactorRefs As New RiskFactorReferences()
        Dim rfr As New LocalReferenceData
        rfr.GetData(LocalReferenceData.TableEnum.RiskFactorReference, RiskFactorReferenceMapping.GetMappings(), riskFactorRefs, Nothing, False)
        ' Don't rely on these filters in normal mode. Normally it should not cause a problem;
        ' but for custom code, does filter the collection.
        If Not riskFactorRefs Is Nothing AndAlso riskFactorRefs.Count > 0 Then
            Dim cpe As String = Common.Utilities.GetPropertyName(Function() riskFactorRefs(0).WicStatusCode)
            Dim apmt As String = Common.Utilities.GetPropertyName(Function() riskFactorRefs(0).AgeCategoryCode)
            Dim bma As String = Common.Utilities.GetPropertyName(Function() riskFactorRefs(0).AmountBreastfeeding)
            Dim bma2 As String = Common.Utilities.GetPropertyName(Function() riskFactorRefs(0).AmountBreastfeeding2)
            Dim rfc As String = Common.Utilities.GetPropertyName(Function() riskFactorRefs(0).RiskFactorCode)
            Dim am As String = Common.Utilities.GetPropertyName(Function() riskFactorRefs(0).AssignmentMethod)
            Dim ed As String = Common.Utilities.GetPropertyName(Function() riskFactorRefs(0).EffectiveDate)
            Dim xdd As String = Common.Utilities.GetPropertyName(Function() riskFactorRefs(0).ExpirationDate)

            Dim filters As New Filters
            filters.Add(New Filter(cpe, OperatorType.EqualTo, WicStatus()), ComparerType.And)
            filters.Add(New Filter(apmt, OperatorType.EqualTo, AgeCategory()), ComparerType.And)
            filters.Add(New Filter(bma, OperatorType.EqualTo, AmountBreastfeeding1()), ComparerType.And)
            filters.Add(New Filter(bma2, OperatorType.EqualTo, AmountBreastfeeding2()), ComparerType.And)
            If Not bIncludeSystemRiskfactors Then
                filters.Add(New Filter(am, OperatorType.NotEqualTo, "S"), ComparerType.And)
            End If
            filters.Add(New Filter(ed, OperatorType.LessThanOrEqualTo, ContactDate), ComparerType.And)
            filters.Add(New Filter(xdd, OperatorType.GreaterThanOrEqualTo, ContactDate), ComparerType.And)

            riskFactorRefs = CType(riskFactorRefs.Search(filters), RiskFactorReferences)

            'Remove risk factor references which are already assigned to the participant
            Dim currentRFCodes As List(Of String) = New List(Of String)

            ' Collects codes assigned under any other assignment method, deleted factors included;
            ' rows with those codes are dropped below. For example, with 401 assigned by "M" and
            ' 211 by "N", a call for "M" drops 211 and keeps 401.
            For i = 0 To CertificationRiskFactorsCount - 1
                Dim rf As RiskFactor = CType(CertificationRiskFactors(i), RiskFactor)
                ''Remove all risk factor references of which have the same assignment method from the list as they are populated earlier.
                ''But keep them to be displayed in view.
                If (Not rf Is Nothing AndAlso rf.AssignmentMethod <> AssignmentMethod AndAlso Not currentRFCodes.Contains(rf.RiskFactorCode)) Then
                    currentRFCodes.Add(rf.RiskFactorCode)
                End If
            Next

            ' The backward loop keeps indexes valid while rows are removed; the survivors are then
            ' sorted ascending by risk factor code.
            For i = riskFactorRefs.Count - 1 To 0 Step -1
                Dim rfr1 As RiskFactorReference = riskFactorRefs(i)
                If (Not rfr1 Is Nothing) Then
                    If currentRFCodes.Contains(rfr1.RiskFactorCode) Then
                        riskFactorRefs.Remove(rfr1)
                    End If
                End If
            Next
            'Sort the risk factor references by risk factor code
            riskFactorRefs.Sort(rfc, SortDirection.Ascending)
        End If

        Return riskFactorRefs
    End Function


    ''' <summary>
    '''Whether or not participant is on a certification or not
    '''Check for a certification that is in use and by definition on a cert.
    '''This assumes also that there is always only one certification in use or none at all for a person.
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function IsCertificationInProcess() As Boolean
        ' A certification is in process while it has neither an end date nor an ineligible date.
        ' No certification gives False.
        Dim inprocess As Boolean = False

        If Not Certification Is Nothing Then
            If Certification.EndDate = DateTime.MinValue _
            AndAlso Certification.IneligibleDate = DateTime.MinValue Then
                inprocess = True
            Else
                inprocess = False
            End If
        End If

        Return inprocess
    End Function

    ''' <summary>
    '''Whether or not participant is on a NA assessment or not
    '''Check for a NA assessment that is in use and by definition on a cert.
    '''This assumes also that there is always only one NA assessment is use or none at all for a person.
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function IsMidCertificationAssessmentInProcess() As Boolean
        ' In process means started (StartDate set) but not completed (CompletedDate still
        ' MinValue).
        Dim inprocess As Boolean = False

        If Not MidCertificationAssessment Is Nothing Then
            If MidCertificationAssessment.StartDate > DateTime.MinValue AndAlso _
        Me.MidCertificationAssessment.CompletedDate = DateTime.MinValue Then
                inprocess = True
            Else
                inprocess = False
            End If
        End If
        Return inprocess
    End Function

    ''' <summary>
    ''' True at the first factor that is deleted, new or has changed properties. A missing or empty
    ''' list gives False.
    ''' </summary>
    Public Function HasRiskFactorsChanged() As Boolean
        If Not Me.CertificationRiskFactors Is Nothing Then
            For i = 0 To Me.CertificationRiskFactors.Count - 1
                Dim rf As RiskFactor = CType(Me.CertificationRiskFactors(i), RiskFactor)
                If rf.IsDeleted OrElse rf.IsNew OrElse rf.PropertyValuesHaveChanged Then
                    Return True
                End If
            Next
        End If
        Return False
    End Function

    ''' <summary>
    ''' Does the certification risk factor exist (Doesn't check to see if it is to be deleted)
    ''' </summary>
    ''' <param name="RiskFactorID">The risk factor code to look for</param>
    ''' <returns>True if it exists</returns>
    ''' <remarks></remarks>
    Public Function HasRiskFactor(ByVal RiskFactorID As String) As Boolean
        If Me.CertificationRiskFactors Is Nothing Then
            Return False
        End If
        For Each rf As RiskFactor In Me.CertificationRiskFactors
            If rf.RiskFactorCode = RiskFactorID Then
                Return True
            End If
        Next
        Return False
    End Function

    ''' <summary>
    ''' Factors flagged IsDeleted are not excluded here, so a high-risk factor keeps this True for
    ''' as long as it stays in the list.
    ''' </summary>
    Public Function IsHighRisk() As Boolean

        'someone is high risk if
        '1. they inherited their high risk factor member code,e.g. hemophilia hit
        '2. or if they are on the certification with a high risk factor, e.g. failure to thrive

        If Not Me.mMember Is Nothing AndAlso Me.mMember.IsHighRisk Then
            Return True
        End If

        If Not Me.mCertificationRiskFactors Is Nothing Then
            For Each rf As RiskFactor In Me.mCertificationRiskFactors
                If rf.IsHighRisk Then
                    Return True 'certified participant with a high risk factor	
                End If
            Next
        End If

        Return False
    End Function

    Public Function ReassessRiskFactors() As Boolean
        ' Re-checks every assigned factor against the participant's current values. Active factors
        ' are first grouped by assignment method into code lists such as "M" to "401,425" and "N"
        ' to "211". Each factor whose stamps differ from the current values is then marked
        ' deleted, and each group is reassigned. A code still valid under the current values is
        ' found in the reference table again and undeleted; an invalid one stays deleted. The
        ' result is HasRiskFactorsChanged.
        Dim dict As New Dictionary(Of String, String)
        For i = 0 To CertificationRiskFactorsCount - 1
            Dim rf As RiskFactor = CType(CertificationRiskFactors(i), RiskFactor)
            ' Deleted factors, and factors without a method or code, are left out of the groups,
            ' so they are never reassigned.
            If (Not rf Is Nothing AndAlso Not String.IsNullOrEmpty(rf.AssignmentMethod) AndAlso Not String.IsNullOrEmpty(rf.RiskFactorCode) AndAlso rf.IsDeleted = False) Then
                If (Not dict.ContainsKey(rf.AssignmentMethod)) Then
                    dict.Add(rf.AssignmentMethod, rf.RiskFactorCode)
                Else
                    If (dict(rf.AssignmentMethod).Length > 0) Then
                        dict(rf.AssignmentMethod) += ","
                    End If
                    dict(rf.AssignmentMethod) += rf.RiskFactorCode
                End If
            End If
        Next

        'This form can add/remove/not change
        Dim curWicStatus As String = "" + WicStatus()
        ' Prefixing an empty string turns Nothing into "" on both sides of the comparison below,
        ' so a missing stamp equals an empty current value.
        Dim curAgeCategory As String = "" + AgeCategory()
        Dim bfAmount1 As String = "" + AmountBreastfeeding1()
        Dim bfAmount2 As String = "" + AmountBreastfeeding2()

        Dim rfs As RiskFactors = New RiskFactors
        For i = 0 To CertificationRiskFactorsCount - 1
            Dim rf As RiskFactor = CType(CertificationRiskFactors(i), RiskFactor)
            If (Not rf Is Nothing) Then
                ' A factor survives this pass only if all four stamps equal the current values.
                ' The reassignment loop may then undo the deletion.
                rf.IsDeleted = Not (("" + rf.WicStatusCode) = curWicStatus AndAlso ("" + rf.AgeCategoryId) = curAgeCategory AndAlso ("" + rf.AmountBreastfeeding) = bfAmount1 AndAlso ("" + rf.AmountBreastfeeding2) = bfAmount2)
            End If
        Next

        'Add back to the risk factor object
        For Each randomCollection As String In dict.Keys
            ' Each call edits only its own method's factors, so the groups do not interfere.
            ' Factors outside every group keep the deletion set above.
            AssignRiskFactors(dict(randomCollection), randomCollection)
        Next

        Return HasRiskFactorsChanged()
    End Function

    ''' <summary>
    '''  Make sure that if a nutrition assessment contact is added for a breastfeeding member
    '''  without a known breastfeeding amount, the request is rejected.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub VerifyCanAddVenaContact(ByVal InCGS As Boolean)
        ' Collects rules and throws them together as a BusinessObjectException. The only rule
        ' rejects a breastfeeding woman whose first breastfeeding amount is the fallback "4", and
        ' it is checked only when InCGS is True. The message text comes from the resource manager.
        Dim cRules As New DRALENIA.BPDS.Rules

        If InCGS = True Then
            If WicStatus() = "B" AndAlso AmountBreastfeeding1() = "4" Then
                Dim errorMessage As String
                errorMessage = Common.ResourceManager.GetString(10713D, Nothing)
                cRules.Add(New DRALENIA.BPDS.Rule(DRALENIA.BPDS.Rule.LevelTypeEnum.Reject, errorMessage, "", ""))
            End If
        End If

        If cRules.Count > 0 Then
            Throw New DRALENIA.BPDS.BusinessObjectException(cRules)
        End If
    End Sub

    Public Function VerifyCanGenerateOfficialNotification(ByVal Title As String) As Boolean

        ' Both dates start at MinValue, which is on or before today. The check therefore passes
        ' only when Member supplies a categorical ineligibility date after today and a non-pending
        ' certification supplies a last day after today.
        Dim catIneligibilityDate As DateTime = DateTime.MinValue
        Dim pendingCertId As Integer = Integer.MinValue

        If Not Member Is Nothing Then

            catIneligibilityDate = Member.CategoricalIneligibilityDate
            pendingCertId = Member.PendingCertificationId

        End If
        Dim certLastDate As DateTime = DateTime.MinValue

        If Not Certification Is Nothing Then
            ' The pending certification's last day is not read and stays MinValue, so a pending
            ' certification alone blocks the notification.
            If Me.Certification.CertificationId <> pendingCertId Then
                certLastDate = Me.Certification.LastDay
            End If
        End If

        If catIneligibilityDate <= DateTime.Today OrElse certLastDate <= DateTime.Today Then

            Dim message As String
            message = Common.ResourceManager.GetString(10714D, Nothing)
            ' Shows a modal warning with the caller's title before returning False, so this method
            ' needs an interactive user session.
            MsgBox(message, MsgBoxStyle.Exclamation, Title)

            Return False
        End If

        Return True

    End Function

    Public Function GetEBTCardholderName() As String
        ' An ID containing "_" marks a proxy cardholder. The proxy's name comes from the EBT
        ' account lookup, with indexes 1 to 3 read as last, middle and first. Otherwise the member
        ' is the cardholder. InStr returns 0 for a Nothing ID, so that case also takes the member
        ' path, but Household must be loaded.
        Dim ebtAccount As New EBTHouseholdAccount(New dsEBTHouseholdAccount(), System.Environment.MachineName)
        Dim LastName As String = String.Empty
        Dim FirstName As String = String.Empty
        Dim Middle As String = String.Empty
        Dim name As String = String.Empty
        Dim partId As String = String.Empty

        If InStr(Me.Household.EbtPrimaryCardholderID, "_") > 0 Then
            ' Get EBT cardholder name for Proxy
            Dim value As String() = ebtAccount.GetProxyName(Me, Common.Utilities.EBTHouseholdAccountActionCode.SettingsUpdate)
            LastName = value(1)
            Middle = value(2)
            FirstName = value(3)

            ' The middle part appears, followed by a period, only when it has non-blank text; a
            ' blank middle gives just the two names separated by a space.
            If Not IsNothing(Middle) AndAlso Middle.Trim.Length > 0 Then
                name = LastName & " " & Middle & ". " & FirstName
            Else
                name = LastName & " " & FirstName
            End If
        Else
            ' Get EBT cardholder name for participant
            LastName = Me.Member.FirstName
            Middle = Me.Member.MiddleInitial
            FirstName = Me.Member.LastName
            partId = StateWicId
            ' In this branch the variable LastName holds Member.FirstName and FirstName holds
            ' Member.LastName. The text therefore reads the ID, the member's first name, the
            ' middle initial with a period, and the member's last name.
            name = "Participant ID: "

            If Not IsNothing(Middle) AndAlso Middle.Trim.Length > 0 Then
                name = name & partId & ", " & LastName & " " & Middle & ". " & FirstName
            Else
                name = name & partId & ", " & LastName & " " & FirstName
            End If
        End If

        Return name
    End Function

End Class
