' Gathers the participant facts that decide food item limits (adjusted WIC status, age category,
' breastfeeding amount codes, mother-of-multiples and food package III) and caches the matching
' food limit table. Four constructors fill these fields from a Participant, a MemberIssuance, a
' bare status and age category with a derived birth date, or a status, birth date and prescription
' date. The load methods query limits by these fields. GetMyValidBaseFoodCategories, FilterLimit
' and FilterLimits read the cached table, reloading it first when it is missing or was loaded with
' a filter. Breastfeeding codes default to "4" wherever no source value applies.
Imports WIC.Common
Imports WIC.Participant
Imports WIC.LocalCache
Imports WIC.Common.Enums


Public Class CalculatorInputData


    ''' <summary>
    ''' Adjusts status and age category to targetDate through clsAdjustParticipantStatsToDate and
    ''' copies them out, so later limit queries use the participant's standing on that date.
    ''' Breastfeeding and multiples values come from the Participant's own methods. A Limits table,
    ''' when given, is kept, and the first filter call uses it without reloading.
    ''' </summary>
    Public Sub New(ByVal participant As WIC.Participant.Participant,
                   ByVal targetDate As Date,
                   Optional OldCalculator As CalculatorInputData = Nothing,
                   Optional ByVal Limits As WIC.FoodInstruments.dsuspGetFoodItemLimitInfo.FoodLimitsDataTable = Nothing)
        mTargetDate = targetDate
        mAdjustedStats = New clsAdjustParticipantStatsToDate(participant, targetDate)
        ' Food package III counts as held only when a verified date was recorded, meaning one
        ' later than Date.MinValue, the default for an unset Date.
        mHasFoodPackageIII = participant.Member.FoodPackage3VerifiedDate > Date.MinValue
        mStateWicID = participant.StateWicId
        mWicStatusCodeAdjusted = mAdjustedStats.WicStatusCodeAdjusted
        mAgeCategoryIdAdjusted = mAdjustedStats.AgeCategoryIdAdjusted
        mIsInfant6to12 = mAdjustedStats.IsInfant6to12
        mMotherOfMultiples = participant.GetMotherOfMultiples
        ' Breastfeeding amounts are fetched only for pregnant, breastfeeding and infant statuses
        ' after adjustment. For any other status all three keep their "4" field default.
        Select Case mWicStatusCodeAdjusted
            Case Enums.WicStatusCode.Pregnant, Enums.WicStatusCode.BreastFeeding, Enums.WicStatusCode.Infant
                mBreastfeedingAmount = participant.GetFoodLimitBFAmount(mMotherOfMultiples)
                mBreastfeedingAmount1 = participant.GetMaximumBreastfeedingAmountOfAllInfants
                mBreastfeedingAmount2 = participant.GetSecondHighestBreastfeedingAmountOfAllInfants
        End Select
        If Limits IsNot Nothing Then
            mLimits = Limits
        End If
        mDOB = participant.Member.DateOfBirth
    End Sub

    ''' <summary>
    ''' Follows the same flow as the Participant constructor but works from an issuance record, with
    ''' the private helpers below taking the place of the Participant methods.
    ''' </summary>
    Public Sub New(ByVal MI As WIC.FoodInstruments.MemberIssuance,
                   ByVal targetDate As Date,
                   Optional OldCalculator As CalculatorInputData = Nothing,
                   Optional ByVal Limits As WIC.FoodInstruments.dsuspGetFoodItemLimitInfo.FoodLimitsDataTable = Nothing)
        mTargetDate = targetDate
        mAdjustedStats = New clsAdjustParticipantStatsToDate(MI.WicStatusCode, MI.DateOfbirth, targetDate)
        mHasFoodPackageIII = MI.FoodPackage3VerifiedDate > Date.MinValue
        mStateWicID = MI.StateWicId
        mWicStatusCodeAdjusted = mAdjustedStats.WicStatusCodeAdjusted
        mAgeCategoryIdAdjusted = mAdjustedStats.AgeCategoryIdAdjusted
        mIsInfant6to12 = mAdjustedStats.IsInfant6to12
        ' These helpers read WicStatusCodeAdjusted, so they must run after mWicStatusCodeAdjusted
        ' is assigned above. Called earlier, they would see Nothing and fall through to their
        ' defaults (False and "4").
        mMotherOfMultiples = GetMotherOfMultiples(MI)
        Select Case mWicStatusCodeAdjusted
            Case Enums.WicStatusCode.Pregnant, Enums.WicStatusCode.BreastFeeding, Enums.WicStatusCode.Infant
                mBreastfeedingAmount = GetFoodLimitBFAmount(mMotherOfMultiples, MI)
                mBreastfeedingAmount1 = GetMaximumBreastfeedingAmountOfAllInfants(MI)
                mBreastfeedingAmount2 = GetSecondHighestBreastfeedingAmountOfAllInfants(MI)

        End Select
        If Limits IsNot Nothing Then
            mLimits = Limits
        End If
        mDOB = MI.DateOfbirth
    End Sub
    ''' <summary>
    ''' Picks the code used in the limit query. An infant gets its own code, a breastfeeding woman
    ''' gets her highest infant code, and a pregnant woman gets her planned amount. For a
    ''' breastfeeding mother of multiples, the maximum is computed and then overwritten by the
    ''' second-highest. Every other status keeps "4".
    ''' </summary>
    Private Function GetFoodLimitBFAmount(ByVal motherOfMultiples As Boolean, ByVal MI As WIC.FoodInstruments.MemberIssuance) As String
        Dim limitBFAmount As String = "4"
        Select Case WicStatusCodeAdjusted
            Case Enums.WicStatusCode.Infant
                limitBFAmount = MI.AmountBreastfeedingCode
            Case Enums.WicStatusCode.BreastFeeding
                limitBFAmount = GetMaximumBreastfeedingAmountOfAllInfants(MI)
                If motherOfMultiples Then
                    limitBFAmount = GetSecondHighestBreastfeedingAmountOfAllInfants(MI)
                End If
            Case Enums.WicStatusCode.Pregnant
                limitBFAmount = MI.BFAmtDuringPreg
                ' An empty value falls back to "4". VB also treats Nothing as equal to "", so
                ' Nothing falls back to "4" as well.
                If limitBFAmount = "" Then
                    limitBFAmount = "4"
                End If
        End Select
        Return limitBFAmount
    End Function


    ''' <summary>
    ''' Unlike the other helpers, the case test reads the issuance's own WicStatusCode, not the
    ''' adjusted one. Any status other than breastfeeding, or a missing infant list, yields "4".
    ''' </summary>
    Public Function GetSecondHighestBreastfeedingAmountOfAllInfants(ByVal MI As WIC.FoodInstruments.MemberIssuance) As String

        Dim limitBFAmount As String = "4"

        Select Case MI.WicStatusCode
            Case Enums.WicStatusCode.BreastFeeding
                If MI.PostPartumInfants IsNot Nothing Then
                    limitBFAmount = MI.PostPartumInfants.GetSecondHighestBreastfeedingAmountOfAllInfants()
                End If
        End Select

        Return limitBFAmount
    End Function

    ''' <summary>
    ''' Returns early with the source code when one applies. An infant not currently breastfed, a
    ''' breastfeeding woman with no infant list, and every other status fall through to "4".
    ''' </summary>
    Public Function GetMaximumBreastfeedingAmountOfAllInfants(ByVal MI As WIC.FoodInstruments.MemberIssuance) As String
        Dim limitBFAmount As String = "4"

        Select Case WicStatusCodeAdjusted
            Case Enums.WicStatusCode.Infant
                If MI.IsCurrentlyBreastfed Then
                    Return MI.AmountBreastfeedingCode
                End If
            Case Enums.WicStatusCode.BreastFeeding
                If MI.PostPartumInfants IsNot Nothing Then
                    Return MI.PostPartumInfants.GetMaximumBreastfeedingAmount()
                End If
            Case Enums.WicStatusCode.Pregnant
                limitBFAmount = MI.BFAmtDuringPreg
                If limitBFAmount = "" Then
                    limitBFAmount = "4"
                End If
        End Select

        Return limitBFAmount
    End Function
    ''' <summary>
    ''' A breastfeeding woman's flag comes from her infant list. A pregnant woman counts only when
    ''' she is expecting multiples and IsMultiGestationRF335Assigned is also set. Every other
    ''' status, or a missing infant list, gives False.
    ''' </summary>
    Private Function GetMotherOfMultiples(ByVal MI As WIC.FoodInstruments.MemberIssuance) As Boolean
        Dim motherMulti As Boolean = False

        Select Case WicStatusCodeAdjusted
            Case Enums.WicStatusCode.BreastFeeding
                If MI.PostPartumInfants IsNot Nothing Then
                    Return MI.PostPartumInfants.GetMotherOfMultiplesBF()
                End If
            Case Enums.WicStatusCode.Pregnant
                motherMulti = MI.IsExpectingMultipleBirths
                If motherMulti Then
                    If Not MI.IsMultiGestationRF335Assigned Then
                        motherMulti = False
                    End If
                End If
        End Select

        Return motherMulti
    End Function

    ''' <summary>
    ''' Builds inputs without a participant, taking status and age category as given rather than
    ''' adjusting them. Both the first and the maximum breastfeeding amounts get BreastfeedingAmt,
    ''' while the second-highest stays "4". mAdjustedStats and mTargetDate are left unset, so
    ''' MinAgeAdjusted returns 0, targetDate returns the default Date, and AgeCatDescAdjusted cannot
    ''' be read.
    ''' </summary>
    Public Sub New(ByVal WicStatusCode As String,
                 ByVal AgeCatID As String,
                 ByVal BreastfeedingAmt As String,
                 ByVal MotherOfMultiples As Boolean,
                 ByVal FPIII As Boolean)

        mWicStatusCodeAdjusted = WicStatusCode
        mAgeCategoryIdAdjusted = AgeCatID
        mBreastfeedingAmount = BreastfeedingAmt
        mBreastfeedingAmount1 = BreastfeedingAmt
        mBreastfeedingAmount2 = "4"
        mMotherOfMultiples = MotherOfMultiples
        mHasFoodPackageIII = FPIII
        mStateWicID = "0000" 'This is used for Maintenance of Food item Limits. Maintenance is only at the state level (not a local clinic)

        ' SetFakeDOB also sets mIsInfant6to12 when its six-month probe matches, so this call is
        ' the only source of that flag here.
        mDOB = SetFakeDOB(WicStatusCode, AgeCatID)

    End Sub

    ''' <summary>
    ''' Finds a birth date whose age category, per ParticipantUtils.GetAgeCategory, equals AgeCatID
    ''' by probing ages from oldest to youngest, and the first match wins. Infants are probed at six
    ''' months plus a day, four months plus a day, one month plus a day, then one day old. Children
    ''' are probed at one, two and three years plus a day. Any other status gets a date twenty years
    ''' back. An infant or child with no matching probe returns Nothing, which for a Date is
    ''' Date.MinValue.
    ''' </summary>
    Private Function SetFakeDOB(ByVal WicStatusCode As String, ByVal AgeCatID As String) As Date
        Dim Dob As Date

        Select Case WicStatusCode
            Case Enums.WicStatusCode.Infant
                Dob = Today.AddMonths(-6).AddDays(-1)
                If WIC.Participant.ParticipantUtils.GetAgeCategory(Enums.WicStatusCode.Infant, Dob).AgeCategoryId = AgeCatID Then
                    ' Only the six-month probe sets this flag, so a match at a younger probe
                    ' leaves it False.
                    mIsInfant6to12 = True
                    Return Dob
                End If
                ' Example: if AgeCatID is the category GetAgeCategory gives a four-month-old, the
                ' six-month probe fails and this probe matches. Its date is returned with
                ' mIsInfant6to12 still False.
                Dob = Today.AddMonths(-4).AddDays(-1)
                If WIC.Participant.ParticipantUtils.GetAgeCategory(Enums.WicStatusCode.Infant, Dob).AgeCategoryId = AgeCatID Then
                    Return Dob
                End If
                Dob = Today.AddMonths(-1).AddDays(-1)
                If WIC.Participant.ParticipantUtils.GetAgeCategory(Enums.WicStatusCode.Infant, Dob).AgeCategoryId = AgeCatID Then
                    Return Dob
                End If
                Dob = Today.AddDays(-1)
                If WIC.Participant.ParticipantUtils.GetAgeCategory(Enums.WicStatusCode.Infant, Dob).AgeCategoryId = AgeCatID Then
                    Return Dob
                End If
            Case Enums.WicStatusCode.Child
                Dob = Today.AddYears(-1).AddDays(-1)
                If WIC.Participant.ParticipantUtils.GetAgeCategory(Enums.WicStatusCode.Child, Dob).AgeCategoryId = AgeCatID Then
                    Return Dob
                End If
                Dob = Today.AddYears(-2).AddDays(-1)
                If WIC.Participant.ParticipantUtils.GetAgeCategory(Enums.WicStatusCode.Child, Dob).AgeCategoryId = AgeCatID Then
                    Return Dob
                End If
                Dob = Today.AddYears(-3).AddDays(-1)
                If WIC.Participant.ParticipantUtils.GetAgeCategory(Enums.WicStatusCode.Child, Dob).AgeCategoryId = AgeCatID Then
                    Return Dob
                End If

            Case Else
                Return Today.AddYears(-20)
        End Select

        Return Nothing

    End Function
    ''' <summary>
    ''' Computes the age category from DOB as of prescriptionDate, but keeps WicStatusCode exactly
    ''' as passed rather than the adjusted status. Breastfeeding amounts and the state id are set as
    ''' in the code-and-category constructor, and mTargetDate is left unset.
    ''' </summary>
    Public Sub New(ByVal WicStatusCode As String,
                   ByVal DOB As Date,
                   ByVal prescriptionDate As Date,
                   ByVal BreastfeedingAmt As String,
                   ByVal MotherOfMultiples As Boolean,
                   ByVal FPIII As Boolean)

        mAdjustedStats = New clsAdjustParticipantStatsToDate(WicStatusCode, DOB, prescriptionDate)

        mWicStatusCodeAdjusted = WicStatusCode
        mAgeCategoryIdAdjusted = mAdjustedStats.AgeCategoryIdAdjusted
        mBreastfeedingAmount = BreastfeedingAmt
        mBreastfeedingAmount1 = BreastfeedingAmt
        mBreastfeedingAmount2 = "4"
        mMotherOfMultiples = MotherOfMultiples
        mHasFoodPackageIII = FPIII
        mIsInfant6to12 = mAdjustedStats.IsInfant6to12
        mStateWicID = "0000" 'This is used for Maintenance of Food item Limits. Maintenance is only at the state level (not a local clinic)
        mDOB = DOB

    End Sub


    ''' <summary>
    ''' Set when limits were loaded for one food item or one base category, which marks mLimits as
    ''' incomplete. Nothing in this class sets it back to False, so after one filtered load every
    ''' later filter call reloads from the source.
    ''' </summary>
    Private partialload As Boolean = False

    ''' <summary>
    ''' Queries limits through the service agent using the current status, age category, first
    ''' breastfeeding amount, Y/N multiples flag, package III flag and state id, and replaces
    ''' mLimits with the result. An Integer default of Nothing is 0, and a Nothing BaseCatID
    ''' compares equal to "". A call with no arguments is therefore a full load and leaves
    ''' partialload unchanged.
    ''' </summary>
    Public Sub LoadFoodLimits(Optional ByVal BaseCatID As String = Nothing, Optional ByVal FoodItemID As Integer = Nothing)
        If FoodItemID <> 0 Then
            partialload = True
        End If
        If BaseCatID <> "" Then
            partialload = True
        End If
        Dim limits As WIC.FoodInstruments.dsuspGetFoodItemLimitInfo = WIC.ServiceAgents.Instance.FoodInstrumentServiceAgent.GetFoodItemLimitInfo(WicStatusCodeAdjusted, AgeCategoryIdAdjusted, BreastfeedingAmount, MotherOfMultiplesYN, HasFoodPackageIII, mStateWicID, BaseCatID, FoodItemID)
        mLimits = limits.FoodLimits
    End Sub
    ''' <summary>
    ''' Runs the same query and filter rules as LoadFoodLimits, but through a FoodInstrumentsManager
    ''' created here instead of the service agent.
    ''' </summary>
    Public Sub LoadFoodLimitsServer(Optional ByVal BaseCatID As String = Nothing, Optional ByVal FoodItemID As Integer = Nothing)
        If FoodItemID <> 0 Then
            partialload = True
        End If
        If BaseCatID <> "" Then
            partialload = True
        End If
        Dim foodmanager As New WIC.FoodInstruments.FoodInstrumentsManager()
        Dim limits As WIC.FoodInstruments.dsuspGetFoodItemLimitInfo = foodmanager.GetFoodItemLimitInfo(WicStatusCodeAdjusted, AgeCategoryIdAdjusted, BreastfeedingAmount, MotherOfMultiplesYN, HasFoodPackageIII, mStateWicID, BaseCatID, FoodItemID)
        mLimits = limits.FoodLimits
    End Sub

    Public Function GetMyValidBaseFoodCategories(Optional ByVal mFormulaQty As Decimal = 0,
                                                 Optional ByVal mHasBabyFood As Boolean = False) _
    As WIC.FoodInstruments.BaseFoodCategories
        ' A missing table, or one left by a filtered load, triggers a full load here. A table
        ' passed to the constructor is used as it stands.
        If mLimits Is Nothing OrElse partialload Then
            LoadFoodLimits()
        End If

        ' Takes the complete list of base food categories from the local reference cache and keeps
        ' each one only if the limit table has rows for it.
        Dim LRD As New WIC.LocalCache.LocalReferenceData
        Dim FullBaseCats As New WIC.FoodInstruments.BaseFoodCategories
        LRD.GetData(WIC.LocalCache.LocalReferenceData.TableEnum.BaseFoodCategory, WIC.FoodInstruments.Mapping.BaseFoodCategoryMapping.GetMappings(), FullBaseCats, Nothing, False)
        Dim ValidBaseCats As New WIC.FoodInstruments.BaseFoodCategories


        For Each Bfc As WIC.FoodInstruments.BaseFoodCategory In FullBaseCats
            ' The category id is quoted as a string in the row filter. Rows are then copied into a
            ' typed table through Merge so they can be read as FoodLimitsRow.
            Dim dv2 As New System.Data.DataView(mLimits, "basefoodcategoryid = '" & Bfc.BaseFoodCategoryId & "'", "FoodItemid", DataViewRowState.CurrentRows)
            Dim tbl2 As New WIC.FoodInstruments.dsuspGetFoodItemLimitInfo.FoodLimitsDataTable
            tbl2.Merge(dv2.ToTable())
            If tbl2.Rows.Count > 0 Then
                'To make sure the condition for removing women ONLY INfant + FPIII's canned salmon
                If WicStatusCodeAdjusted = "I" AndAlso AgeCategoryIdAdjusted = "1" AndAlso HasFoodPackageIII Then
                    ' Under status "I", age category "1" and package III, a category passes as
                    ' soon as one item's calculated MaxQty or MaxRX is above zero, and Exit For
                    ' ensures it is added once. Example: an item with 0/0 followed by one with 0/2
                    ' adds the category on the second item.
                    For Each fl As WIC.FoodInstruments.dsuspGetFoodItemLimitInfo.FoodLimitsRow In tbl2.Rows
                        Dim FI As New FoodItemCalculator2(Me, fl, mFormulaQty, mHasBabyFood)
                        If FI.MaxQty > 0 Or FI.MaxRX > 0 Then
                            ValidBaseCats.Add(Bfc)
                            Exit For
                        End If
                    Next
                Else
                    ' Outside that case, any matching row at all keeps the category.
                    ValidBaseCats.Add(Bfc)
                End If
            End If
        Next

        Return ValidBaseCats
    End Function

    Private mTargetDate As Date
    Private mAdjustedStats As clsAdjustParticipantStatsToDate
    ''' <summary>
    ''' The first code feeds the limit query and FullyBreastfeeding. The other two hold the highest
    ''' and second-highest codes across infants. All three start at "4".
    ''' </summary>
    Private mBreastfeedingAmount As String = "4"
    Private mBreastfeedingAmount1 As String = "4"
    Private mBreastfeedingAmount2 As String = "4"
    Private mMotherOfMultiples As Boolean = False
    Private mAgeCategoryIdAdjusted As String
    Private mWicStatusCodeAdjusted As String
    Private mHasFoodPackageIII As Boolean = False
    Private mStateWicID As String = ""
    Private mIsInfant6to12 As Boolean = False
    Private mDOB As Date

    ''' <summary>
    ''' Shared cache read by the filter methods and LimitCount. It stays Nothing until it is loaded
    ''' or passed to a constructor.
    ''' </summary>
    Private mLimits As WIC.FoodInstruments.dsuspGetFoodItemLimitInfo.FoodLimitsDataTable = Nothing

    Public Overridable ReadOnly Property HasFoodPackageIII() As Boolean
        Get
            Return mHasFoodPackageIII
        End Get
    End Property

    Public Overridable ReadOnly Property AgeCategoryIdAdjusted() As String
        Get
            Return mAgeCategoryIdAdjusted
        End Get
    End Property

    Public Overridable ReadOnly Property WicStatusCodeAdjusted() As String
        Get
            Return mWicStatusCodeAdjusted
        End Get
    End Property

    ''' <summary>
    ''' Returns 0 when mAdjustedStats was never built, because a VB property that ends without
    ''' Return yields the type's default.
    ''' </summary>
    Public ReadOnly Property MinAgeAdjusted As Integer
        Get
            If mAdjustedStats IsNot Nothing Then
                Return mAdjustedStats.MinAgeAdjusted
            End If
        End Get
    End Property

    Public Overridable ReadOnly Property MotherOfMultiples() As Boolean
        Get
            Return mMotherOfMultiples
        End Get
    End Property
    ''' <summary>
    ''' Gives the flag in the Y/N form passed to the limit query.
    ''' </summary>
    Public ReadOnly Property MotherOfMultiplesYN() As String
        Get
            If mMotherOfMultiples = False Then
                Return "N"
            Else
                Return "Y"
            End If
        End Get
    End Property


    Public Overridable ReadOnly Property BreastfeedingAmount() As String
        Get
            Return mBreastfeedingAmount
        End Get
    End Property
    Public Overridable ReadOnly Property BreastfeedingAmount1() As String
        Get
            Return mBreastfeedingAmount1
        End Get
    End Property
    Public Overridable ReadOnly Property BreastfeedingAmount2() As String
        Get
            Return mBreastfeedingAmount2
        End Get
    End Property

    Public Overridable ReadOnly Property StateWicID() As String
        Get
            Return mStateWicID
        End Get
    End Property

    Public ReadOnly Property targetDate As Date
        Get
            Return mTargetDate
        End Get
    End Property
    ''' <summary>
    ''' Reads mAdjustedStats directly, so it needs one of the constructors that build it.
    ''' </summary>
    Public ReadOnly Property AgeCatDescAdjusted As String
        Get
            Return mAdjustedStats.AgeCatDescAdjusted
        End Get
    End Property

    Public ReadOnly Property IsInfant6to12() As Boolean
        Get
            Return mIsInfant6to12
        End Get
    End Property

    Public ReadOnly Property DOB() As Date
        Get
            Return mDOB
        End Get
    End Property

    ''' <summary>
    ''' True only for code "1", so the default "4" gives False.
    ''' </summary>
    Public ReadOnly Property FullyBreastfeeding() As Boolean
        Get
            Return mBreastfeedingAmount = "1"
        End Get
    End Property

    Public ReadOnly Property Limits() As WIC.FoodInstruments.dsuspGetFoodItemLimitInfo.FoodLimitsDataTable
        Get
            Return mLimits
        End Get
    End Property

    ''' <summary>
    ''' Loads just this food item when the cache is missing or partial, then returns the first
    ''' matching row sorted by FoodItemID, or Nothing when none match. That load sets partialload,
    ''' so the next filter call reloads again.
    ''' </summary>
    Public Function FilterLimit(ByVal FoodItemID As Integer) As WIC.FoodInstruments.dsuspGetFoodItemLimitInfo.FoodLimitsRow
        Dim dt2 As WIC.FoodInstruments.dsuspGetFoodItemLimitInfo.FoodLimitsDataTable
        If mLimits Is Nothing OrElse partialload Then
            LoadFoodLimits(, FoodItemID)
        End If

        Dim dv As New System.Data.DataView(mLimits, "FoodItemID = " & FoodItemID.ToString, "FoodItemID", DataViewRowState.CurrentRows)
        dt2 = New WIC.FoodInstruments.dsuspGetFoodItemLimitInfo.FoodLimitsDataTable
        dt2.Merge(dv.ToTable())
        If dt2.Rows.Count > 0 Then Return CType(dt2.Rows(0), WIC.FoodInstruments.dsuspGetFoodItemLimitInfo.FoodLimitsRow)
        Return Nothing
    End Function

    ''' <summary>
    ''' Loads only BaseCatID's rows when the cache is missing or partial, then returns a new typed
    ''' table of that category's rows ordered by FoodItemID. The table is empty when nothing
    ''' matches, and edits to it do not reach mLimits.
    ''' </summary>
    Public Function FilterLimits(ByVal BaseCatID As String) As WIC.FoodInstruments.dsuspGetFoodItemLimitInfo.FoodLimitsDataTable
        Dim dt2 As WIC.FoodInstruments.dsuspGetFoodItemLimitInfo.FoodLimitsDataTable
        If mLimits Is Nothing OrElse partialload Then
            LoadFoodLimits(BaseCatID)
        End If

        Dim dv As New System.Data.DataView(mLimits, "BaseFoodCategoryID = '" & BaseCatID & "'", "FoodItemID", DataViewRowState.CurrentRows)
        dt2 = New WIC.FoodInstruments.dsuspGetFoodItemLimitInfo.FoodLimitsDataTable
        dt2.Merge(dv.ToTable())

        Return dt2
    End Function

    ''' <summary>
    ''' Throws when mLimits is still Nothing, so limits must be loaded or passed in first.
    ''' </summary>
    Public ReadOnly Property LimitCount() As Integer
        Get
            Return mLimits.Rows.Count
        End Get
    End Property

End Class
