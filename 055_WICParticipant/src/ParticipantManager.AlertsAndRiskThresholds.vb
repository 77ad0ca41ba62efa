' Reads a member's or household's alert list, saves one risk factor threshold through a stored
' procedure, and certifies a member from a VOC with all the related records. Every method works
' through the shared DBHelper connection. The alert reads close that connection only when no
' transaction is open. The writes open a transaction, commit it on success and roll it back on any
' exception. CertifyFromVoc runs its steps in a fixed order inside one transaction: it updates the
' member, prepares the certification, writes pregnancy, postpartum, infant or child records
' according to the status, saves the certification, may add a system-assigned risk factor, and
' finally links the member to the certification. Two private helpers turn a status and a base date
' into a categorical ineligibility date, which can be rounded to month end.
#Region " Imports "
Imports System.Data.SqlClient
Imports WIC.Utilities
Imports WIC.Participant.Mapping
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess
Imports WIC.Common
Imports WIC.FoodInstruments
Imports WIC.LocalCache

#End Region

Partial Public Class ParticipantManager
    Inherits WIC.Common.BusinessManagerBase

#Region "Constants"

#End Region

#Region " GetMemberAlerts "

    ''' -----------------------------------------------------------------------------
    ''' <summary>
    ''' Gets the member alerts from database filtered by StateWicId 
    ''' </summary>
    ''' <param name="stateWicId"></param>
    ''' <param name="householdId"></param>
    ''' <returns>Array of member alerts under household wich display on household list</returns>
    ''' <remarks>
    ''' </remarks>
    ''' -----------------------------------------------------------------------------
    Public Function GetMemberAlerts(ByVal stateWicId As String, ByVal householdId As String) As AlertListItems

        ' Both IDs must be non-blank. A whitespace-only value fails the Trim test and raises a
        ' plain Exception before any filter is built or the database is touched.
        If stateWicId.Trim.Length = 0 Then
            Throw New Exception("StateWicId is required. Operation cancelled.")
        End If
        If householdId.Trim.Length = 0 Then
            Throw New Exception("HouseholdId is required. Operation cancelled.")
        End If

        Try

            Dim alerts As New AlertListItems
            Dim filters As New Filters
            Dim ActiveAlerts As Filters
            Dim HouseholdFilters As Filters
            Dim nowdate As String = Format(Now, STD_DATE_FORMAT)

            filters.Add(New Filter("ActiveDate", OperatorType.GreaterThanOrEqualTo, CDate(nowdate)), ComparerType.AND_)

            HouseholdFilters = New Filters()
            ' The household subgroup needs both the HouseholdId and the HouseholdDisplay column to
            ' match, the latter against this class's HouseholdDisplay member, so a household alert
            ' only qualifies when it carries that display value.
            HouseholdFilters.Add(New Filter("HouseholdId", OperatorType.EqualTo, householdId), ComparerType.AND_)
            HouseholdFilters.Add(New Filter("HouseholdDisplay", OperatorType.EqualTo, HouseholdDisplay), ComparerType.AND_)

            ActiveAlerts = New Filters
            ' The group starts with the StateWicId match and adds the household subgroup with OR_.
            ' An alert can therefore qualify either by belonging to the member or by being a
            ' displayed alert of the household, as long as the date condition also holds.
            ActiveAlerts.Add(New Filter("StateWicId", OperatorType.EqualTo, stateWicId), ComparerType.AND_)
            ActiveAlerts.Add(HouseholdFilters, ComparerType.OR_)

            filters.Add(ActiveAlerts, ComparerType.AND_)

            ' Search fills the alerts collection in place, using the alert list column mappings
            ' and the nested filters built above.
            DBHelper.Search(AlertListItemMapping.GetMappings(), alerts, filters)

            filters = Nothing
            HouseholdFilters = Nothing
            ActiveAlerts = Nothing
            Return alerts

        Catch ex As Exception
            Throw
        Finally
            ' The connection is closed only when no transaction is in progress. A call made while
            ' a caller's transaction is open leaves the shared connection open so that transaction
            ' can still finish on it.
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try

    End Function

#End Region

#Region "GetHouseholdAlerts"

    Public Function GetHouseholdAlerts(ByVal householdId As String, ByVal [protected] As Boolean) As AlertListItems
        Dim alerts As New AlertListItems
        Dim filters As New Filters
        Try
            ' Unlike GetMemberAlerts, this check does not trim, so a whitespace-only householdId
            ' passes. Because the check sits inside the Try, the Finally block still runs when it
            ' throws.
            If householdId.Length = 0 Then Throw New Exception("HouseholdId is required. Operation Cancelled")
            filters.Add(New Filter("HouseholdId", OperatorType.EqualTo, householdId), ComparerType.AND_)
            ' When protected is False, only rows with Protected = "N" are returned. When it is
            ' True, no Protected filter is added, so protected and unprotected alerts of the
            ' household both come back.
            If Not [protected] Then filters.Add(New Filter("Protected", OperatorType.EqualTo, "N"), ComparerType.AND_)
            DBHelper.Search(AlertListItemMapping.GetMappings(), alerts, filters)
            Return alerts
        Catch ex As Exception
            Throw
        Finally
            filters = Nothing
            ' Same rule as in GetMemberAlerts: the connection is left open while a transaction is
            ' active, so a caller's transaction keeps its connection.
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function
#End Region

#Region "Save Risk Factor Threshold"

    ''' -----------------------------------------------------------------------------
    ''' <summary>
    ''' Saves Risk Factor Threshold data
    ''' </summary>
    ''' <param name="rfThreshold">A risk threshold object to be saved</param>
    ''' <returns>
    ''' RiskFactorThreshold object
    ''' </returns>
    ''' <remarks>
    ''' </remarks>
    ''' -----------------------------------------------------------------------------
    Public Function SaveRiskFactorThreshold(ByVal rfThreshold As RiskFactorThreshold) As RiskFactorThreshold
        Try
            ' The user recorded with the save comes from DBHelper.User. A blank value is replaced
            ' with BATCHUSER before it is sent as @pUserID.
            Dim user As String = DBHelper.User
            'Values to be saved should be set in the RiskFactorThreshold object before calling this method
            If user.Trim.Length = 0 Then user = "BATCHUSER"
            DBHelper.BeginTrans()
            Dim saveCmd As SqlClient.SqlCommand = Nothing
            saveCmd = New SqlClient.SqlCommand("dbo.uspSaveRiskFactorThreshold")
            saveCmd.CommandType = CommandType.StoredProcedure
            ' The declared sizes cap what is sent: 30 characters for each field value, 20 for the
            ' user ID and one character for the assignment type.
            saveCmd.Parameters.Add("@pFieldValue", SqlDbType.VarChar, 30).Value = rfThreshold.FieldValue
            saveCmd.Parameters.Add("@pWHOFieldValue", SqlDbType.VarChar, 30).Value = rfThreshold.WHOFieldValue
            saveCmd.Parameters.Add("@pUserID", SqlDbType.VarChar, 20).Value = user
            saveCmd.Parameters.Add("@pThresholdId", SqlDbType.Decimal, 18).Value = rfThreshold.ThresholdId
            saveCmd.Parameters.Add("@pAssignmentType", SqlDbType.Char, 1).Value = rfThreshold.AssignmentType
            saveCmd.Parameters.Add("@pOperationPriority", SqlDbType.Decimal, 5).Value = rfThreshold.OperationPriority

            If DBHelper.inTransaction Then
                saveCmd.Transaction = DBHelper.Transaction
            End If

            ' The procedure runs on the shared connection through DBUtil. The commit follows only
            ' if the call returns without an exception.
            Common.DBUtil.ExecuteNonQuery(saveCmd, DBHelper.DatabaseConnection)
            DBHelper.CommitTrans()
        Catch ex As Exception
            DBHelper.RollbackTrans()
            Throw
        Finally
            ' DBUtil.Close is given the whole DBHelper and runs on both the success and the
            ' failure path.
            Common.DBUtil.Close(DBHelper)
        End Try

        ' The caller's own object is returned. No output parameter or result is read back, so it
        ' holds only the values the caller set.
        Return rfThreshold

    End Function
#End Region

#Region "SaveRiskFactorThresholds"
    ''' -----------------------------------------------------------------------------
    ''' <summary>
    ''' Saves Risk Factor Threshold data
    ''' </summary>
    ''' <param name="rfThresholds">Array of risk thresholds to be saved</param>
    ''' <returns>
    ''' Array of RiskFactorThreshold objects
    ''' </returns>
    ''' -----------------------------------------------------------------------------
    Public Function SaveRiskFactorThresholds(ByVal rfThresholds As RiskFactorThresholds) As RiskFactorThresholds
        Try
        Catch ex As Exception
            Throw
        End Try

        Return rfThresholds
    End Function
#End Region

#Region "CertifyFromVoc"

    ''' <summary>
    ''' Processes a member's Certification
    ''' </summary>
    ''' <param name="stateWicId">StateWicId of the member</param>
    ''' <param name="wicStatusCode">Member new status code value</param>
    ''' <param name="certificationEndDate">Member certification end date value when member was certified/recertified</param>
    ''' <param name="bfAmount">Breastfeeding amount code</param>
    ''' <param name="newPregnancy">New pregnancy creation indicator</param>
    ''' <param name="expectedDeliveryDate">New pregnancy expected delivery date value</param>
    ''' <param name="lmpStartDate">LmpStartDate of the new pregnancy</param>
    ''' <param name="actualDeliveryDate">Member actual delivery date when switch from pregnant to breastfeeding status</param>
    ''' <param name="ManualPriority">Manual priority</param>
    ''' <param name="OnWICPregnancy">Indicates whether the pregnancy was on WIC</param>
    ''' <remarks>
    ''' </remarks>
    Public Sub CertifyFromVoc(ByVal stateWicId As String, _
                              ByVal wicStatusCode As String, _
                              ByVal certificationEndDate As Date, _
                              ByVal bfAmount As String, _
                              ByVal newPregnancy As Boolean, _
                              ByVal expectedDeliveryDate As Date, _
                              ByVal lmpStartDate As Date, _
                              ByVal actualDeliveryDate As Date, _
                              ByVal ManualPriority As Integer, _
                              ByVal OnWICPregnancy As Boolean)

        ' assignedPriority receives the maximum reference priority for the status and age
        ' category, and is then weighed against ManualPriority.
        Dim assignedPriority As Integer

        Dim rheumaticFever As String
        Dim previousPregnancy As Pregnancy
        Dim certification As Certification
        Dim ageCategoryQuestion As String

        Try
            'StateWicId is required
            If stateWicId.Trim.Length = 0 Then Throw New Exception("StateWicId is required. Operation cancelled.")

            certification = New Certification()
            Dim mMember As Member = GetMember(stateWicId)
            rheumaticFever = "4"

            ' The age category is worked out from the status and date of birth before the
            ' transaction opens. It is reused for the priority lookup and the risk factor.
            ageCategoryQuestion = WebReferenceData.AgeCategories.GetAgeCategoryID(wicStatusCode, mMember.DateOfBirth)

            DBHelper.BeginTrans()

            Dim iCatEligibilityDate As Date = Nothing
            'when certifying a member we need to save a new
            'categoricallyIneligibleDate
            Select Case wicStatusCode
                Case "I", _
                     "C"
                    iCatEligibilityDate = GetCategoricalIneligibilityDate(wicStatusCode, _
                           mMember.DateOfBirth)
                Case "B"
                    If actualDeliveryDate <> Nothing Then
                        iCatEligibilityDate = GetCategoricalIneligibilityDate( _
                        wicStatusCode, actualDeliveryDate)
                    End If
                Case "P"
                    If expectedDeliveryDate <> Nothing Then
                        iCatEligibilityDate = GetCategoricalIneligibilityDate( _
                        wicStatusCode, expectedDeliveryDate)
                    End If
                Case "N"
                    If actualDeliveryDate <> Nothing Then
                        iCatEligibilityDate = GetCategoricalIneligibilityDate( _
                        wicStatusCode, actualDeliveryDate)
                    End If
                Case Else
                    ' statuses with dates that do not expire 
            End Select

            mMember.CategoricalIneligibilityDate = iCatEligibilityDate
            ' Certifying reactivates a terminated member: the termination date and flag are
            ' cleared before the member is saved.
            If mMember.IsTerminated Then
                mMember.TerminatedDate = Nothing
                mMember.IsTerminated = False
            End If
            DBHelper.Save(mMember)

            'get the last cert date so you can know which data to pull
            If mMember.PendingCertificationId <> 0 Then
                certification = GetCertification(mMember.PendingCertificationId)
            End If


            If certification Is Nothing Then
                certification = New Certification()
            End If

            Dim vocCompleteDate As Date
            vocCompleteDate = Date.Today() 'need this variable to make sure that the effective date is allways before or equal the start date

            With certification
                .StateWicId = stateWicId
                .StartDate = vocCompleteDate
                .EffectiveDate = vocCompleteDate
                .EndDate = certificationEndDate 'must be set long in advance because of date checks in the save

                .HasVocDocument = True


                ' Agency and clinic are copied from the member, so the certification belongs to
                ' the member's current agency and clinic.
                .AgencyId = mMember.AgencyId
                .ClinicId = mMember.ClinicId
                'Set default Priority by Risk factor on certification
                '===========================================================
                assignedPriority = GetMaximumPriorityCode(wicStatusCode, ageCategoryQuestion, RiskFactorCode, _
                                                                "RISKFACTORREFERENCE")

                ' A manual priority above zero is compared with the reference priority, and the
                ' numerically smaller one wins. Reference 3 with manual 5 gives 3; reference 4
                ' with manual 2 gives 2; equal values give that value. A ManualPriority of 0 or
                ' less uses the reference priority.
                If ManualPriority > 0 Then
                    If assignedPriority < ManualPriority Then
                        .AssignedPriorityCode = assignedPriority
                    Else
                        .AssignedPriorityCode = ManualPriority
                    End If
                Else
                    .AssignedPriorityCode = assignedPriority
                End If

                .WicStatusCode = wicStatusCode
                .ResolveHighRisk = "1"
            End With


            'Creates a new Pregnancy record for this certification if a new pregnancy
            Dim pregId As Integer
            ' VB evaluates And before Or, so the test below reads BreastFeeding Or
            ' (NonBreastFeeding And Not OnWICPregnancy). BreastFeeding never creates a pregnancy
            ' here; NonBreastFeeding skips it only when the pregnancy was not on WIC; every other
            ' status creates one.
            If newPregnancy Then
                'if category is breastfed, or non breastfed and not on wic, do not create pregnancy
                If (wicStatusCode = Enums.WicStatusCode.BreastFeeding) Or _
                    (wicStatusCode = Enums.WicStatusCode.NonBreastFeeding) And Not OnWICPregnancy Then
                    pregId = 0
                    certification.PregnancyId = 0
                Else
                    ' The new pregnancy records today as both its recorded date and its info date.
                    ' The expected delivery and LMP dates are copied only when they are not
                    ' Nothing.
                    Dim pregnancy As New Pregnancy
                    With pregnancy
                        .StateWicId = stateWicId
                        .PregRecordedDate = vocCompleteDate

                        .InfoDate = vocCompleteDate

                        If Not expectedDeliveryDate = Nothing Then
                            .ExpectedDeliveryDate = expectedDeliveryDate
                        End If

                        If Not lmpStartDate = Nothing Then
                            .LmpStartDate = lmpStartDate
                        End If
                    End With


                    ' PregnancyId is read only after the save, and that value links the
                    ' certification to the new pregnancy.
                    DBHelper.Save(pregnancy)


                    pregId = pregnancy.PregnancyId
                    certification.PregnancyId = pregId
                    pregnancy = Nothing
                End If
            End If

            ' The status branches below form one ElseIf chain, so at most one runs. A
            ' BreastFeeding certification with bfAmount "1" and newPregnancy takes the second
            ' branch and never reaches the general breastfeeding branch.
            If wicStatusCode = Enums.WicStatusCode.Pregnant And _
                Not newPregnancy Then

                ' For a continuing pregnancy, the previous pregnancy's dates are overwritten only
                ' by the supplied dates that are not Nothing.
                Dim prevPregnancy As Pregnancy = GetPreviousPregnancy(stateWicId)

                If Not expectedDeliveryDate = Nothing Then
                    prevPregnancy.ExpectedDeliveryDate = expectedDeliveryDate
                End If

                If Not lmpStartDate = Nothing Then
                    prevPregnancy.LmpStartDate = lmpStartDate
                End If

                'Set the pregnancyId on the newly created cert if it's an ongoing pregnancy
                If prevPregnancy.ExpectedDeliveryDate <> Nothing And DateDiff( _
                    DateInterval.Day, prevPregnancy.ExpectedDeliveryDate, Date.Today) _
                    < 42 Then
                    ' DateDiff counts days from the expected delivery date to today. An expected
                    ' delivery 30 days ago gives 30, below 42, so the certification is linked. A
                    ' future date gives a negative count and is also linked. One 50 days ago is
                    ' not linked by this test.
                    certification.PregnancyId = prevPregnancy.PregnancyId

                End If

                If prevPregnancy IsNot Nothing Then
                    'Set the pregnancyId on the cert if it is a pregnancy renewal
                    If prevPregnancy.ExpectedDeliveryDate = Nothing Then
                        ' A previous pregnancy that still has no expected delivery date after the
                        ' update is treated as a renewal and linked as well.
                        certification.PregnancyId = prevPregnancy.PregnancyId
                    End If
                End If
                ' The previous pregnancy is saved whether or not it was linked, so the updated
                ' dates persist either way.
                DBHelper.Save(prevPregnancy)
                prevPregnancy = Nothing
            ElseIf wicStatusCode = Enums.WicStatusCode.BreastFeeding And _
                bfAmount = "1" And newPregnancy Then
                'create a postpartum for a new breastfed infant if participant is in Breastfed category
                Dim postpartum As New Postpartum
                With postpartum
                    .PregnancyId = certification.PregnancyId
                    .StateWicId = certification.StateWicId
                    If Not actualDeliveryDate = Nothing Then
                        .ActualDeliveryDate = actualDeliveryDate

                    End If


                End With

                ' The postpartum is saved first; only then is its PostpartumId given to the infant
                ' record and the certification.
                DBHelper.Save(postpartum)
                Dim postPartumInfant As New PostPartumInfant
                With postPartumInfant
                    .PostPartumId = postpartum.PostpartumId
                    .InfantNumber = 1
                    If wicStatusCode = Enums.WicStatusCode.NonBreastFeeding Then
                        .HasEverBeenBreastfed = "U"
                        .IsCurrentlyBreastfed = False
                    Else
                        .HasEverBeenBreastfed = "Y"
                        .IsCurrentlyBreastfed = True
                    End If
                    ' The breastfeeding code is fixed at "1", which matches bfAmount because this
                    ' branch requires bfAmount = "1".
                    .AmountBreastfeedingCode = "1"

                End With
                DBHelper.Save(postPartumInfant)

                certification.PostpartumId = postpartum.PostpartumId

                DBHelper.Save(certification)

                postpartum = Nothing
                postPartumInfant = Nothing
            ElseIf wicStatusCode = Enums.WicStatusCode.BreastFeeding Or _
                wicStatusCode = Enums.WicStatusCode.NonBreastFeeding Then
                ' The member's existing postpartum record chooses the path. If one is found and
                ' the pregnancy was on WIC, the delivery's age decides between reusing that record
                ' and starting a new period. Otherwise a fresh postpartum is created.
                Dim postpartum As Postpartum = Nothing


                'if participant is in breast feeding or post partum category
                '   the participant is in a new PP period
                postpartum = GetPostpartum(stateWicId)


                Dim prevPregnancy As Pregnancy

                'if a postpartum record is found and the pregnancy was on WIC
                If Not postpartum Is Nothing And OnWICPregnancy = True Then
                    'delivery was within the last year
                    If DateDiff(DateInterval.Day, postpartum.ActualDeliveryDate, Date.Today) < 365 Then
                        certification.PostpartumId = postpartum.PostpartumId

                        prevPregnancy = GetPreviousPregnancy(stateWicId)

                        If Not expectedDeliveryDate = Nothing Then
                            prevPregnancy.ExpectedDeliveryDate = expectedDeliveryDate
                        End If

                        If Not lmpStartDate = Nothing Then
                            prevPregnancy.LmpStartDate = lmpStartDate
                        End If
                        ' The previous pregnancy is saved with its updated dates before its
                        ' expected delivery date is compared with the delivery.
                        DBHelper.Save(prevPregnancy)

                        If DateDiff(DateInterval.Day, prevPregnancy.ExpectedDeliveryDate, _
                                    postpartum.ActualDeliveryDate) < 42 Then  'postpartum threshold

                            'the CDC reported date carries over to each pregnancy
                            postpartum.PregnancyId = prevPregnancy.PregnancyId
                            ' This block runs when delivery came fewer than 42 days after the
                            ' expected date. With an expected date 19 days before delivery the
                            ' count is 19, so the postpartum is linked to the pregnancy; early
                            ' deliveries give a negative count and are linked too. At 50 days the
                            ' postpartum is left unchanged and no infant check is made.
                            postpartum.DateReportedToCdc = prevPregnancy.DateReportedToCdc

                            If Not actualDeliveryDate = Nothing Then
                                postpartum.ActualDeliveryDate = actualDeliveryDate
                            End If
                            ' The stored actual delivery date is replaced only when the caller
                            ' supplies one.
                            DBHelper.Save(postpartum)

                            postpartum = Nothing
                            'check if there is a record in PP_Infant
                            Dim postPartumInfantColl As New PostPartumInfants
                            Dim filtersPPInfant As New Filters

                            filtersPPInfant.Add(New Filter("PostPartumId", OperatorType.EqualTo, certification.PostpartumId), ComparerType.AND_)
                            DBHelper.Search(PostPartumInfantMapping.GetMappings(), postPartumInfantColl, filtersPPInfant)
                            ' With no infant on record, infant number 1 is created with the
                            ' caller's bfAmount. With one or more infants, none is added, and
                            ' rheumaticFever takes the value returned by the collection's
                            ' second-highest breastfeeding amount method.
                            If postPartumInfantColl.Count = 0 Then
                                'if not create one
                                Dim postPartumInfant As New PostPartumInfant
                                With postPartumInfant
                                    .PostPartumId = certification.PostpartumId
                                    .InfantNumber = 1
                                    If wicStatusCode = Enums.WicStatusCode.NonBreastFeeding Then
                                        .HasEverBeenBreastfed = "U"
                                        .IsCurrentlyBreastfed = False
                                    Else
                                        .HasEverBeenBreastfed = "Y"
                                        .IsCurrentlyBreastfed = True
                                    End If
                                    .AmountBreastfeedingCode = bfAmount

                                End With
                                DBHelper.Save(postPartumInfant)

                                postPartumInfant = Nothing

                            Else
                                rheumaticFever = postPartumInfantColl.GetSecondHighestBreastfeedingAmountOfAllInfants()
                            End If
                            postPartumInfantColl = Nothing
                        End If

                    Else 'A new pregnancy

                        ' A delivery 365 or more days ago starts a new postpartum period. The old
                        ' record is used only as the fallback delivery date on the 42-day test
                        ' below.
                        Dim postpartum2 As New Postpartum
                        postpartum2.StateWicId = stateWicId
                        prevPregnancy = GetPreviousPregnancy(stateWicId)
                        If Not expectedDeliveryDate = Nothing Then
                            prevPregnancy.ExpectedDeliveryDate = expectedDeliveryDate
                        End If

                        If Not lmpStartDate = Nothing Then
                            prevPregnancy.LmpStartDate = lmpStartDate
                        End If
                        DBHelper.Save(prevPregnancy)

                        ' The certification is linked to the previous pregnancy in both
                        ' sub-branches below.
                        certification.PregnancyId = prevPregnancy.PregnancyId

                        ' This compares against the new delivery date when one is given, else
                        ' the delivery date of the postpartum found above.
                        If DateDiff(DateInterval.Day, prevPregnancy.ExpectedDeliveryDate, _
                                    CDate(IIf(actualDeliveryDate = Nothing, postpartum.ActualDeliveryDate, actualDeliveryDate))) < 42 Then

                            ' IIf evaluates both of its arms, and postpartum is never Nothing
                            ' inside this branch. The same 42-day rule as above decides whether
                            ' the new postpartum joins the pregnancy.
                            postpartum2.PregnancyId = prevPregnancy.PregnancyId

                            If Not actualDeliveryDate = Nothing Then
                                postpartum2.ActualDeliveryDate = actualDeliveryDate
                            End If

                            ' postpartum2 is saved before its PostpartumId is given to the
                            ' certification and the infant record.
                            DBHelper.Save(postpartum2)
                            certification.PostpartumId = postpartum2.PostpartumId


                            'create a record in PP_Infant
                            Dim postPartumInfant1 As New PostPartumInfant
                            With postPartumInfant1
                                .PostPartumId = postpartum2.PostpartumId
                                .InfantNumber = 1
                                If wicStatusCode = Enums.WicStatusCode.NonBreastFeeding Then
                                    .HasEverBeenBreastfed = "U"
                                    .IsCurrentlyBreastfed = False
                                Else
                                    .HasEverBeenBreastfed = "Y"
                                    .IsCurrentlyBreastfed = True
                                End If
                                .AmountBreastfeedingCode = bfAmount

                            End With
                            DBHelper.Save(postPartumInfant1)

                            postPartumInfant1 = Nothing
                            postpartum2 = Nothing
                        Else

                            postpartum2.StateWicId = stateWicId


                            If Not actualDeliveryDate = Nothing Then
                                postpartum2.ActualDeliveryDate = actualDeliveryDate
                            End If

                            DBHelper.Save(postpartum2)
                            If OnWICPregnancy = False Then
                                certification.PregnancyId = 0
                                postpartum2.PregnancyId = 0
                            Else
                                ' The previous pregnancy is fetched again, and its ID goes to both
                                ' the certification and the new postpartum.
                                prevPregnancy = GetPreviousPregnancy(stateWicId)
                                certification.PregnancyId = prevPregnancy.PregnancyId
                                postpartum2.PregnancyId = prevPregnancy.PregnancyId
                            End If

                            DBHelper.Save(postpartum2)
                            certification.PostpartumId = postpartum2.PostpartumId


                            'create a record in PP_Infant
                            Dim postPartumInfant As New PostPartumInfant
                            With postPartumInfant
                                .PostPartumId = postpartum2.PostpartumId
                                .InfantNumber = 1
                                If wicStatusCode = Enums.WicStatusCode.NonBreastFeeding Then
                                    .HasEverBeenBreastfed = "U"
                                    .IsCurrentlyBreastfed = False
                                Else
                                    .HasEverBeenBreastfed = "Y"
                                    .IsCurrentlyBreastfed = True
                                End If
                                .AmountBreastfeedingCode = bfAmount

                            End With
                            DBHelper.Save(postPartumInfant)

                            postPartumInfant = Nothing
                            postpartum2 = Nothing
                        End If

                    End If

                Else 'no usable postpartum record was found
                    'create a new one
                    Dim postpartum2 As New Postpartum
                    ' This branch runs when no postpartum exists or the pregnancy was not on WIC.
                    ' A new postpartum is always created, with the actual delivery date only when
                    ' one is supplied.
                    postpartum2.StateWicId = stateWicId

                    If Not actualDeliveryDate = Nothing Then
                        postpartum2.ActualDeliveryDate = actualDeliveryDate
                    End If

                    DBHelper.Save(postpartum2)
                    If OnWICPregnancy = False Then
                        certification.PregnancyId = 0
                        postpartum2.PregnancyId = 0
                    Else
                        prevPregnancy = GetPreviousPregnancy(stateWicId)
                        certification.PregnancyId = prevPregnancy.PregnancyId
                        postpartum2.PregnancyId = prevPregnancy.PregnancyId
                    End If
                    DBHelper.Save(postpartum2)
                    certification.PostpartumId = postpartum2.PostpartumId


                    'create a record in PP_Infant
                    Dim postPartumInfant As New PostPartumInfant
                    With postPartumInfant
                        .PostPartumId = postpartum2.PostpartumId
                        .InfantNumber = 1
                        If wicStatusCode = Enums.WicStatusCode.NonBreastFeeding Then
                            .HasEverBeenBreastfed = "U"
                            .IsCurrentlyBreastfed = False
                        Else
                            .HasEverBeenBreastfed = "Y"
                            .IsCurrentlyBreastfed = True
                        End If
                        ' Infant number 1 takes the caller's bfAmount. A NonBreastFeeding status
                        ' records HasEverBeenBreastfed "U" and not currently breastfed;
                        ' BreastFeeding records "Y" and currently breastfed.
                        .AmountBreastfeedingCode = bfAmount
                    End With
                    DBHelper.Save(postPartumInfant)

                    postPartumInfant = Nothing
                    postpartum2 = Nothing
                End If

            ElseIf wicStatusCode = Enums.WicStatusCode.Infant Then
                ' An Infant status updates the child's own record rather than any postpartum. The
                ' Child built here is replaced by the record GetChild returns.
                Dim child As New Child
                child = GetChild(stateWicId)
                child.AmountBreastfeedingCode = bfAmount
                Dim computerDate As Date = Nothing
                computerDate = System.DateTime.Now
                'The following doesn't check for midnight exceptions since dates in the files are before the users system date
                'situations where user switches to breast feeding status upon person's birthday need to be tested upon stateside implementation

                Select Case bfAmount
                    ' Code "4" marks the child as not currently breastfed with HasEverBreastfed
                    ' "U". Codes "2" and "5" mark it breastfed and stamp both the verified date
                    ' and the supplemental feeding start with today's short date string. Code "1"
                    ' marks it breastfed and stamps only the verified date. Any other code changes
                    ' nothing but AmountBreastfeedingCode.
                    Case "4"
                        child.HasEverBreastfed = "U"
                        child.IsCurrentlyBreastfed = False
                    Case "2", "5"
                        child.HasEverBreastfed = "Y"
                        child.IsCurrentlyBreastfed = True
                        'supplemental feeding started when switched to supplementally breastfed
                        child.BfVerifiedDate = computerDate.ToShortDateString
                        child.SupplementalFeedingBeganDate = computerDate.ToShortDateString
                    Case "1"
                        child.HasEverBreastfed = "Y"
                        child.IsCurrentlyBreastfed = True
                        child.BfVerifiedDate = computerDate.ToShortDateString
                End Select
                DBHelper.Save(child)

                child = Nothing
            End If

            ' The certification is saved after every branch, so it carries the PregnancyId and
            ' PostpartumId chosen above. It is also saved before the risk factor, which needs its
            ' CertificationId.
            DBHelper.Save(certification)

            'CreateRiskFactor 502 category  
            Dim participant As Participant = GetParticipant(stateWicId)

            ' The risk factor is added only when RiskFactorCanBeSystemAssigned allows it for this
            ' participant. It is marked with assignment method "S", and its high-risk flag comes
            ' from the reference data using the status, age category, bfAmount and rheumaticFever.
            If RiskFactorCanBeSystemAssigned(RiskFactorCode, participant) Then
                Dim riskFactor As New RiskFactor
                riskFactor.AgeCategoryId = ageCategoryQuestion
                riskFactor.IsHighRisk = WebReferenceData.RiskFactorReferences.IsHighRisk(RiskFactorCode, wicStatusCode, _
                                                                                         ageCategoryQuestion, bfAmount, rheumaticFever)
                riskFactor.CertificationId = certification.CertificationId
                riskFactor.RiskFactorCode = RiskFactorCode
                riskFactor.WicStatusCode = wicStatusCode
                riskFactor.AssignmentMethod = "S"
                riskFactor.AmountBreastfeeding = bfAmount
                riskFactor.AmountBreastfeeding2 = rheumaticFever

                DBHelper.Save(riskFactor)

                riskFactor = Nothing
            End If

            ' The member is linked to the certification on the same transaction before the commit,
            ' so a failure here also undoes every save above.
            SetMemberCertification(mMember, certification, DBHelper.Transaction)

            DBHelper.CommitTrans()


            certification = Nothing
            previousPregnancy = Nothing
            mMember = Nothing

        Catch ex As Exception
            If DBHelper.inTransaction Then
                DBHelper.RollbackTrans()
            End If
            Throw
        Finally
            ' Unlike the alert reads, this closes the connection whenever it is open, whether or
            ' not a transaction was in progress.
            If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try

    End Sub
#End Region

#Region "GetCategoricalIneligibilityDate"
    ''' <summary>
    ''' Returns the Categorical Ineligibility Date for a participant.  It uses the date 
    ''' parameter (dateToCheck) passed to it to calculate the Ineligibility date and does
    ''' not use the date passed on the status (wicStatus)
    ''' </summary>
    ''' <param name="wicStatus">WicStausCode</param>
    ''' <param name="dateToCheck">Date value used to calculate cat ineligibility when adding a status</param>
    ''' <returns>
    ''' Returns the Categorical Ineligibility Date based on the dateToCheck value
    ''' </returns>
    ''' <remarks>
    ''' This method is called from CertifyFromVoc as an active date for the certification.
    ''' </remarks>
    Private Function GetCategoricalIneligibilityDate(ByVal wicStatus As String, _
                                ByVal dateToCheck As DateTime) As Date
        ' The result starts as Nothing. It stays Nothing for statuses not listed below or when
        ' dateToCheck is Nothing, and the month-end step also skips a Nothing result.
        Dim iCatEligDate As Date
        Dim oWicStatus As String = wicStatus

        ' The offsets are: five years for infant and child, one year for breastfeeding, six months
        ' for non-breastfeeding and 42 days for pregnant. The status is matched against the enum
        ' values' ToString text.
        Select Case oWicStatus
            Case WIC.Common.Enums.WicStatusCode.Infant.ToString, WIC.Common.Enums.WicStatusCode.Child.ToString
                If dateToCheck <> Nothing Then
                    iCatEligDate = dateToCheck.AddYears(5)
                End If
            Case WIC.Common.Enums.WicStatusCode.BreastFeeding.ToString
                If dateToCheck <> Nothing Then
                    iCatEligDate = dateToCheck.AddYears(1)
                End If
            Case WIC.Common.Enums.WicStatusCode.NonBreastFeeding.ToString
                If dateToCheck <> Nothing Then
                    iCatEligDate = dateToCheck.AddMonths(6)
                End If
            Case WIC.Common.Enums.WicStatusCode.Pregnant.ToString
                If dateToCheck <> Nothing Then
                    iCatEligDate = dateToCheck.AddDays(42)
                End If
            Case Else
                ' statuses with dates that do not expire 
        End Select

        'The company policy check to see if the Last End-of-Month-End is set  
        If BusinessRules.CanCertifyTillEOM Then
            If iCatEligDate <> Nothing Then
                ' With month-end certification on, the date moves to the last day of its month. An
                ' expected delivery on day 10 of a 30-day month plus 42 days falls on day 22 of
                ' the next month, which then becomes that next month's last day.
                iCatEligDate = New Date(iCatEligDate.Year, iCatEligDate.Month, DateTime.DaysInMonth(iCatEligDate.Year, iCatEligDate.Month))
            End If
        End If

        Return iCatEligDate
    End Function
#End Region

#Region "GetCategoricalIneligibilityDateByWicStatus"
    ''' <summary>
    ''' This applies the same offsets and month-end rule as GetCategoricalIneligibilityDate, but
    ''' takes the base date from the participant's own records: the member's date of birth, the
    ''' postpartum's actual delivery date or the pregnancy's expected delivery date. A missing
    ''' Postpartum or Pregnancy object leaves the result at Nothing.
    ''' </summary>
    Private Function GetCategoricalIneligibilityDateByWicStatus( _
        ByVal mParticipant As Participant) As Date
        Dim iCatEligDate As Date
        Dim oWicStatus As String = mParticipant.Certification.WicStatusCode.ToString
        Select Case oWicStatus
            Case WIC.Common.Enums.WicStatusCode.Infant.ToString, WIC.Common.Enums.WicStatusCode.Child.ToString
                iCatEligDate = mParticipant.Member.DateOfBirth.AddYears(5)
            Case WIC.Common.Enums.WicStatusCode.BreastFeeding.ToString
                If Not mParticipant.Postpartum Is Nothing Then
                    iCatEligDate = mParticipant.Postpartum.ActualDeliveryDate.AddYears(1)
                End If
            Case WIC.Common.Enums.WicStatusCode.NonBreastFeeding.ToString
                If Not mParticipant.Postpartum Is Nothing Then
                    iCatEligDate = mParticipant.Postpartum.ActualDeliveryDate.AddMonths(6)
                End If
            Case WIC.Common.Enums.WicStatusCode.Pregnant.ToString
                If Not mParticipant.Pregnancy Is Nothing Then
                    iCatEligDate = mParticipant.Pregnancy.ExpectedDeliveryDate.AddDays(42)
                End If
            Case Else
                ' statuses with dates that do not expire 
        End Select

        'The policy check to see if the Last End-of-Month-End is set 

        If BusinessRules.CanCertifyTillEOM Then
            If iCatEligDate <> Nothing Then
                iCatEligDate = New Date(iCatEligDate.Year, iCatEligDate.Month, Date.DaysInMonth(iCatEligDate.Year, iCatEligDate.Month))
            End If
        End If

        Return iCatEligDate
    End Function
#End Region
End Class
