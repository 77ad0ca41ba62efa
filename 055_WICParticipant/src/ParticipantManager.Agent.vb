Imports System.Data.SqlClient
Imports DRALENIA.BPDS.DataAccess
Imports WIC.Common

''' <summary>
''' The manager methods that ParticipantServicesAgent (057) calls when the workstation works offline, against the
''' local database: the state office participation reports, address labels, referral contacts, the participant
''' summary, duplicate participant criteria, the nutrition assessment check and the pending EBT households.
''' </summary>
Partial Public Class ParticipantManager
    Inherits WIC.Common.BusinessManagerBase

#Region "Participation Reports"

    ''' <summary>
    ''' The participants of one month (CYM, yyyyMM) with their agency, clinic, category, breastfeeding amount and
    ''' priority, from uspReportGetParticipationList; the table is ParticipationList_TTX.
    ''' </summary>
    Public Function GetReportParticipationListData(Optional ByVal pParticipationCYM As String = Nothing,
                                                   Optional ByVal pGranteeIDs As String = Nothing,
                                                   Optional ByVal pAgencyIDs As String = Nothing,
                                                   Optional ByVal pServiceSiteIDs As String = Nothing,
                                                   Optional ByVal pReportBy As String = Nothing,
                                                   Optional ByVal pExcelOutput As Boolean = False) As DataSet
        Using cmd As New SqlCommand("[dbo].[uspReportGetParticipationList]")
            cmd.Parameters.Add("@pParticipationCYM", SqlDbType.Int).Value = CInt(ReportMonthStart(pParticipationCYM).ToString("yyyyMM"))
            AddReportFilters(cmd, pGranteeIDs, pAgencyIDs, pServiceSiteIDs)
            Return ExecuteReportProcedure(cmd, "ParticipationList_TTX")
        End Using
    End Function

    ''' <summary>
    ''' The initial contacts made from pFromCYM through pToCYM (dates, or months as yyyyMM), from
    ''' uspReportGetInitialContacts; the table is InitialContacts_TTX.
    ''' </summary>
    Public Function GetInitialContactsReportData(Optional ByVal pFromCYM As String = Nothing,
                                                 Optional ByVal pToCYM As String = Nothing,
                                                 Optional ByVal pGranteeIDs As String = Nothing,
                                                 Optional ByVal pAgencyIDs As String = Nothing,
                                                 Optional ByVal pServiceSiteIDs As String = Nothing,
                                                 Optional ByVal pWICCategoryIDs As String = Nothing,
                                                 Optional ByVal pReportBy As String = Nothing,
                                                 Optional ByVal pExcelOutput As Boolean = False) As DataSet
        Using cmd As New SqlCommand("[dbo].[uspReportGetInitialContacts]")
            If Not String.IsNullOrEmpty(pFromCYM) Then
                cmd.Parameters.Add("@pFromDate", SqlDbType.DateTime).Value = ReportPeriodDate(pFromCYM, False)
            End If
            If Not String.IsNullOrEmpty(pToCYM) Then
                cmd.Parameters.Add("@pToDate", SqlDbType.DateTime).Value = ReportPeriodDate(pToCYM, True)
            End If
            AddReportFilters(cmd, pGranteeIDs, pAgencyIDs, pServiceSiteIDs)
            AddReportFilter(cmd, "@pWICCategoryIDs", pWICCategoryIDs)
            Return ExecuteReportProcedure(cmd, "InitialContacts_TTX")
        End Using
    End Function

    ''' <summary>
    ''' Participation, enrollment and their percentage for the month pParticipationCYM and the two months before it,
    ''' totalled per level of pReportBy (a StateOfficeReportEnum name), from uspReportGetParticipationVsEnrollment;
    ''' the table is Data_TTX.
    ''' </summary>
    Public Function GetParticipationVsEnrollmentReport(Optional ByVal pParticipationCYM As String = Nothing,
                                                       Optional ByVal pGranteeIDs As String = Nothing,
                                                       Optional ByVal pAgencyIDs As String = Nothing,
                                                       Optional ByVal pServiceSiteIDs As String = Nothing,
                                                       Optional ByVal pReportBy As String = Nothing,
                                                       Optional ByVal pExcelOutput As Boolean = False) As DataSet
        Using cmd As New SqlCommand("[dbo].[uspReportGetParticipationVsEnrollment]")
            cmd.Parameters.Add("@pMonthStart", SqlDbType.DateTime).Value = ReportMonthStart(pParticipationCYM)
            AddReportFilters(cmd, pGranteeIDs, pAgencyIDs, pServiceSiteIDs)
            cmd.Parameters.Add("@pReportBy", SqlDbType.Int).Value = ReportLevel(pReportBy)
            Dim ds As DataSet = ExecuteReportProcedure(cmd, "Data_TTX")
            If ds IsNot Nothing Then ds.DataSetName = GetType(dsParticipationVsMonthlyEnrollment).Name
            Return ds
        End Using
    End Function

    ''' <summary>
    ''' WIC participation as the FNS-798 counts it, from uspReportGetWicParticipationPerFNS798. pReportBy "Summary"
    ''' gives the participants of the month per grantee and agency (ParticipationCYM, GranteeId, AgencyId, Count);
    ''' Excel output gives one row per participant of the month; otherwise the counts of the twelve months up to the
    ''' month (M0 to M11, AVG) per level of pReportBy and category, after an options table (DBUtil.TransformDataSet)
    ''' that names the data table Data_TTX and captions M0 to M11 with their months.
    ''' </summary>
    Public Function GetWicParticipationPerFNS798(Optional ByVal pParticipationCYM As String = Nothing,
                                                 Optional ByVal pGranteeIDs As String = Nothing,
                                                 Optional ByVal pAgencyIDs As String = Nothing,
                                                 Optional ByVal pServiceSiteIDs As String = Nothing,
                                                 Optional ByVal pReportBy As String = Nothing,
                                                 Optional ByVal pExcelOutput As Boolean = False) As DataSet
        Dim isSummary As Boolean = String.Equals(pReportBy, "Summary", StringComparison.OrdinalIgnoreCase)
        Dim monthStart As Date = ReportMonthStart(pParticipationCYM)
        Dim firstMonth As Date = monthStart.AddMonths(-11)
        Dim ds As DataSet
        Using cmd As New SqlCommand("[dbo].[uspReportGetWicParticipationPerFNS798]")
            cmd.Parameters.Add("@pMode", SqlDbType.Int).Value = If(isSummary, 1, If(pExcelOutput, 2, 0))
            cmd.Parameters.Add("@pParticipationCYM", SqlDbType.Int).Value = CInt(monthStart.ToString("yyyyMM"))
            cmd.Parameters.Add("@pFirstMonth", SqlDbType.DateTime).Value = firstMonth
            AddReportFilters(cmd, pGranteeIDs, pAgencyIDs, pServiceSiteIDs)
            If Not isSummary Then cmd.Parameters.Add("@pReportBy", SqlDbType.Int).Value = ReportLevel(pReportBy)
            ds = ExecuteReportProcedure(cmd, "Data_TTX")
        End Using
        If ds Is Nothing OrElse isSummary OrElse pExcelOutput Then Return ds

        Dim options As New DataTable("Options")
        options.Columns.Add("DataSetName", GetType(String))
        options.Columns.Add("TableID", GetType(Integer))
        options.Columns.Add("TableName", GetType(String))
        options.Columns.Add("ColumnName", GetType(String))
        options.Columns.Add("ColumnCaption", GetType(String))
        options.Rows.Add(GetType(dsWicParticipationPerFNS798).Name, 1, "Data_TTX", Nothing, Nothing)
        For month As Integer = 0 To 11
            options.Rows.Add(Nothing, 1, Nothing, "M" & month, firstMonth.AddMonths(month).ToString("MMM yyyy"))
        Next
        Dim result As New DataSet
        result.Tables.Add(options)
        DBUtil.MoveTables(ds, result)
        Return result
    End Function

    ''' <summary>
    ''' The enrolled infants and children born from pStartDate through pEndDate with their breastfeeding start and end,
    ''' mother and certification, from uspReportGetBreastfeedingInitiation; the table is Data_TTX.
    ''' </summary>
    Public Function GetBreastfeedingInitiationReportData(Optional ByVal pStartDate As Date = Nothing,
                                                         Optional ByVal pEndDate As Date = Nothing,
                                                         Optional ByVal pGranteeIDs As String = Nothing,
                                                         Optional ByVal pAgencyIDs As String = Nothing,
                                                         Optional ByVal pServiceSiteIDs As String = Nothing,
                                                         Optional ByVal pReportBy As String = Nothing,
                                                         Optional ByVal pIsSummary As Boolean = False,
                                                         Optional ByVal pExcelOutput As Boolean = False) As DataSet
        Using cmd As New SqlCommand("[dbo].[uspReportGetBreastfeedingInitiation]")
            ' An omitted date is Date.MinValue: the parameter is left off, so that bound stays open.
            If pStartDate > Date.MinValue Then cmd.Parameters.Add("@pStartDate", SqlDbType.DateTime).Value = pStartDate
            If pEndDate > Date.MinValue Then cmd.Parameters.Add("@pEndDate", SqlDbType.DateTime).Value = pEndDate
            AddReportFilters(cmd, pGranteeIDs, pAgencyIDs, pServiceSiteIDs)
            Return ExecuteReportProcedure(cmd, "Data_TTX")
        End Using
    End Function

    ''' <summary>
    ''' Runs a report procedure (5 minutes allowed) in the open transaction, if any, and names its first table.
    ''' </summary>
    Private Function ExecuteReportProcedure(ByVal cmd As SqlCommand, ByVal tableName As String) As DataSet
        Try
            cmd.CommandType = CommandType.StoredProcedure
            cmd.CommandTimeout = 300
            If DBHelper.inTransaction Then cmd.Transaction = DBHelper.Transaction
            Dim ds As DataSet = DBUtil.ExecuteDataSet(cmd, DBHelper.DatabaseConnection)
            If ds IsNot Nothing AndAlso ds.Tables.Count > 0 Then ds.Tables(0).TableName = tableName
            Return ds
        Catch ex As Exception
            DBUtil.Rollback(DBHelper)
            Throw
        Finally
            DBUtil.Close(DBHelper)
        End Try
    End Function

    ''' <summary>
    ''' The grantee, agency and clinic lists of a report dialog. The clinics come as "AgencyId,ServiceSiteId" keys
    ''' separated by line breaks; every list is passed without spaces and with ';' between such keys.
    ''' </summary>
    Private Shared Sub AddReportFilters(ByVal cmd As SqlCommand, ByVal granteeIDs As String, ByVal agencyIDs As String, ByVal serviceSiteIDs As String)
        AddReportFilter(cmd, "@pGranteeIDs", granteeIDs)
        AddReportFilter(cmd, "@pAgencyIDs", agencyIDs)
        AddReportFilter(cmd, "@pServiceSiteIDs", serviceSiteIDs)
    End Sub

    ''' <summary>An empty list is left off, so the procedure does not filter on it.</summary>
    Private Shared Sub AddReportFilter(ByVal cmd As SqlCommand, ByVal name As String, ByVal ids As String)
        If String.IsNullOrEmpty(ids) Then Return
        Dim list As String = ids.Replace(" ", "").Replace(vbCrLf, ";").Replace(vbCr, ";").Replace(vbLf, ";").Trim(";"c)
        If list.Length > 0 Then cmd.Parameters.Add(name, SqlDbType.VarChar).Value = list
    End Sub

    ''' <summary>The first day of the month of a CYM (yyyyMM); the current month when none is given.</summary>
    Private Shared Function ReportMonthStart(ByVal cym As String) As Date
        If String.IsNullOrEmpty(cym) OrElse cym.Trim.Length < 6 Then Return New Date(Date.Today.Year, Date.Today.Month, 1)
        Return New Date(CInt(cym.Trim.Substring(0, 4)), CInt(cym.Trim.Substring(4, 2)), 1)
    End Function

    ''' <summary>A report bound given as a date, or as a CYM (yyyyMM) meaning its month's first or last day.</summary>
    Private Shared Function ReportPeriodDate(ByVal value As String, ByVal periodEnd As Boolean) As Date
        If value.Trim.Length = 6 AndAlso IsNumeric(value) Then
            Dim first As Date = ReportMonthStart(value)
            Return If(periodEnd, first.AddMonths(1).AddDays(-1), first)
        End If
        Return CDate(value)
    End Function

    ''' <summary>The StateOfficeReportEnum value of a report-by name (State when none is given).</summary>
    Private Shared Function ReportLevel(ByVal reportBy As String) As Integer
        If String.IsNullOrEmpty(reportBy) Then Return StateOfficeReportEnum.State
        Return CInt([Enum].Parse(GetType(StateOfficeReportEnum), reportBy, True))
    End Function

#End Region

#Region "Nutrition Assessment"

    ''' <summary>
    ''' True when the nutrition assessment of the certification starting pCertStartDate was taken for another WIC
    ''' category, age category or breastfeeding amount than the participant's (uspNutritionAssessmentMismatchesCertification).
    ''' </summary>
    Public Function GetNutritionAssessmentMismatchesCertification(ByVal pStateWicID As String, ByVal pCertStartDate As Date,
                                                                  ByVal pWicStatus As String, ByVal pAgeCategoryID As String,
                                                                  ByVal pAmountBreastfeeding As String, ByVal pAmountBreastfeeding2 As String) As Boolean
        Try
            Using command As New SqlCommand("[dbo].[uspNutritionAssessmentMismatchesCertification]")
                command.CommandType = CommandType.StoredProcedure
                command.Parameters.Add("@pStateWicID", SqlDbType.VarChar).Value = If(pStateWicID, String.Empty)
                If pCertStartDate > Date.MinValue Then command.Parameters.Add("@pCertStartDate", SqlDbType.DateTime).Value = pCertStartDate
                If Not String.IsNullOrEmpty(pWicStatus) Then command.Parameters.Add("@pWicStatus", SqlDbType.VarChar).Value = pWicStatus
                If Not String.IsNullOrEmpty(pAgeCategoryID) Then command.Parameters.Add("@pAgeCategoryID", SqlDbType.VarChar).Value = pAgeCategoryID
                If Not String.IsNullOrEmpty(pAmountBreastfeeding) Then command.Parameters.Add("@pAmountBreastfeeding", SqlDbType.VarChar).Value = pAmountBreastfeeding
                If Not String.IsNullOrEmpty(pAmountBreastfeeding2) Then command.Parameters.Add("@pAmountBreastfeeding2", SqlDbType.VarChar).Value = pAmountBreastfeeding2
                If DBHelper.inTransaction Then command.Transaction = DBHelper.Transaction
                Return CType(DBUtil.ExecuteScalar(command, DBHelper.DatabaseConnection), Boolean)
            End Using
        Catch ex As Exception
            DBUtil.Rollback(DBHelper)
            Throw
        Finally
            DBUtil.Close(DBHelper)
        End Try
    End Function

#End Region

#Region "Duplicate Participant Criteria"

    ''' <summary>
    ''' Stores the criteria rows of the dataset (the ones the user changed) in DuplicateParticipantConfiguration, by
    ''' FieldCriteriaID, in one transaction.
    ''' </summary>
    Public Sub SaveDuplicatePartCriteria(ByVal dsDPC As dsDuplicateParticipantConfiguration)
        Dim columns() As String = {"IncludeInDisplay", "SortOrder", "IncludeInCompare", "CharacterMatchLimit",
                                   "DateMatchVariance", "RemoveSpacesAndSpecial", "TypeOfCompare", "FieldCriteriaID"}
        Dim isInternalTransaction As Boolean = False
        Try
            If Not DBHelper.inTransaction Then
                DBHelper.BeginTrans()
                isInternalTransaction = True
            End If
            For Each row As DataRow In dsDPC.dtDuplicateParticipantConfiguration.Rows
                If row.RowState = DataRowState.Deleted Then Continue For
                Using cmd As New SqlCommand("UPDATE DuplicateParticipantConfiguration SET IncludeInDisplay = @IncludeInDisplay, " &
                                            "SortOrder = @SortOrder, IncludeInCompare = @IncludeInCompare, " &
                                            "CharacterMatchLimit = @CharacterMatchLimit, DateMatchVariance = @DateMatchVariance, " &
                                            "RemoveSpacesAndSpecial = @RemoveSpacesAndSpecial, TypeOfCompare = @TypeOfCompare, " &
                                            "MODIFYUSERID = @ModifyUserId, MODIFYDTTM = @ModifyDate WHERE FieldCriteriaID = @FieldCriteriaID")
                    For Each column As String In columns
                        cmd.Parameters.AddWithValue("@" & column, row(column))
                    Next
                    cmd.Parameters.Add("@ModifyUserId", SqlDbType.VarChar, 20).Value = WIC.Common.Utilities.GetModifyUserID()
                    cmd.Parameters.Add("@ModifyDate", SqlDbType.DateTime).Value = Now
                    modSqlCommand.ExecuteNonQuery(cmd, DBHelper)
                End Using
            Next
            If isInternalTransaction Then DBHelper.CommitTrans()
        Catch ex As Exception
            If isInternalTransaction Then DBUtil.Rollback(DBHelper)
            Throw
        Finally
            DBUtil.Close(DBHelper)
        End Try
    End Sub

#End Region

#Region "Address Labels"

    ''' <summary>The address labels of the members of a household (V_AddressLabels).</summary>
    Public Function GetAddressLabelsForHousehold(ByVal householdId As String) As HouseholdAddressLabels
        Return GetAddressLabels("HouseholdId", householdId)
    End Function

    ''' <summary>The address label of one member (V_AddressLabels).</summary>
    Public Function GetAddressLabelsForMember(ByVal stateWicId As String) As HouseholdAddressLabels
        Return GetAddressLabels("StateWicId", stateWicId)
    End Function

    Private Function GetAddressLabels(ByVal propertyName As String, ByVal value As String) As HouseholdAddressLabels
        Dim labels As New HouseholdAddressLabels
        Try
            Dim filters As New Filters
            filters.Add(New Filter(propertyName, OperatorType.Equal, value), ComparerType.And)
            DBHelper.Search(Mapping.AddressLabelMapping.GetMappings, labels, filters)
        Finally
            DBUtil.Close(DBHelper)
        End Try
        Return labels
    End Function

#End Region

#Region "Referral Contacts"

    ''' <summary>
    ''' Stores the referrals of one referral contact (REFERRALCONTACT) and its programs (REFERRALCONTACTITEM), in one
    ''' transaction. The list is the contact's whole set: a contact stored at the referral date the items were loaded
    ''' with (their original ReferralDate) is moved to the new date and its programs are replaced by the list; else
    ''' the contact is added. A contact already stored at the new date gives a duplicate key error.
    ''' </summary>
    Public Sub SaveReferralContacts(ByVal referralContactListItems As ReferralContactListItems)
        If referralContactListItems Is Nothing OrElse referralContactListItems.Count = 0 Then Return
        Dim contact As ReferralContactListItem = referralContactListItems(0)
        Dim originalDate As Object = WIC.Common.Utilities.GetOriginalValue(contact, "ReferralDate")
        Dim hasOriginal As Boolean = TypeOf originalDate Is Date AndAlso CDate(originalDate) > Date.MinValue
        Dim isInternalTransaction As Boolean = False
        Try
            If Not DBHelper.inTransaction Then
                DBHelper.BeginTrans()
                isInternalTransaction = True
            End If
            Dim stored As Integer = 0
            If hasOriginal Then
                Using cmd As New SqlCommand("SELECT COUNT(*) FROM REFERRALCONTACT WHERE STATEWICID = @StateWicId AND REFERRALDATE = @OriginalDate")
                    cmd.Parameters.Add("@StateWicId", SqlDbType.VarChar, 8).Value = contact.StateWicId
                    cmd.Parameters.Add("@OriginalDate", SqlDbType.DateTime).Value = originalDate
                    stored = CInt(modSqlCommand.ExecuteScalar(cmd, DBHelper))
                End Using
            End If
            Dim sql As String
            If stored > 0 Then
                sql = "UPDATE REFERRALCONTACT SET REFERRALDATE = @ReferralDate, CERTSTARTDATE = @CertStartDate, AGENCYID = @AgencyId, " &
                      "SERVICESITEID = @ServiceSiteId, MODIFYUSERID = @ModifyUserId, MODIFYDTTM = @ModifyDate " &
                      "WHERE STATEWICID = @StateWicId AND REFERRALDATE = @OriginalDate; " &
                      "DELETE FROM REFERRALCONTACTITEM WHERE STATEWICID = @StateWicId AND REFERRALDATE = @OriginalDate"
            Else
                sql = "INSERT INTO REFERRALCONTACT (STATEWICID, REFERRALDATE, CERTSTARTDATE, AGENCYID, SERVICESITEID, CREATEUSERID, " &
                      "CREATEDTTM, MODIFYUSERID, MODIFYDTTM) VALUES (@StateWicId, @ReferralDate, @CertStartDate, @AgencyId, " &
                      "@ServiceSiteId, @ModifyUserId, @ModifyDate, @ModifyUserId, @ModifyDate)"
            End If
            Using cmd As New SqlCommand(sql)
                cmd.Parameters.Add("@StateWicId", SqlDbType.VarChar, 8).Value = contact.StateWicId
                cmd.Parameters.Add("@ReferralDate", SqlDbType.DateTime).Value = contact.ReferralDate
                cmd.Parameters.Add("@CertStartDate", SqlDbType.DateTime).Value = DateOrNull(contact.CertStartDate)
                cmd.Parameters.Add("@AgencyId", SqlDbType.VarChar, 3).Value = If(contact.AgencyId, String.Empty)
                cmd.Parameters.Add("@ServiceSiteId", SqlDbType.VarChar, 3).Value = If(contact.ServiceSiteId, String.Empty)
                cmd.Parameters.Add("@ModifyUserId", SqlDbType.VarChar, 20).Value = WIC.Common.Utilities.GetModifyUserID()
                cmd.Parameters.Add("@ModifyDate", SqlDbType.DateTime).Value = Now
                If stored > 0 Then cmd.Parameters.Add("@OriginalDate", SqlDbType.DateTime).Value = originalDate
                modSqlCommand.ExecuteNonQuery(cmd, DBHelper)
            End Using
            For Each item As ReferralContactListItem In referralContactListItems
                Using cmd As New SqlCommand("INSERT INTO REFERRALCONTACTITEM (STATEWICID, REFERRALDATE, STATELOCAL, PROGRAMID, ORGANIZATIONID, " &
                                            "CREATEUSERID, CREATEDTTM, MODIFYUSERID, MODIFYDTTM) VALUES (@StateWicId, @ReferralDate, " &
                                            "@StateLocal, @ProgramId, @OrganizationId, @CreateUserId, @CreateDate, @ModifyUserId, @ModifyDate)")
                    cmd.Parameters.Add("@StateWicId", SqlDbType.VarChar, 8).Value = contact.StateWicId
                    cmd.Parameters.Add("@ReferralDate", SqlDbType.DateTime).Value = contact.ReferralDate
                    ' The program's level (state, agency or clinic) is the list item's ProgramLevel.
                    cmd.Parameters.Add("@StateLocal", SqlDbType.VarChar, 1).Value = If(String.IsNullOrEmpty(item.ProgramLevel), item.StateLocal, item.ProgramLevel)
                    cmd.Parameters.Add("@ProgramId", SqlDbType.Int).Value = item.ProgramId
                    ' An OrganizationId of 0 stands for no organization.
                    cmd.Parameters.Add("@OrganizationId", SqlDbType.Int).Value = If(item.OrganizationId = 0, CObj(DBNull.Value), item.OrganizationId)
                    cmd.Parameters.Add("@CreateUserId", SqlDbType.VarChar, 20).Value = If(String.IsNullOrEmpty(item.CreateUserId), WIC.Common.Utilities.GetModifyUserID(), item.CreateUserId)
                    cmd.Parameters.Add("@CreateDate", SqlDbType.DateTime).Value = If(item.CreateDate > Date.MinValue, item.CreateDate, Now)
                    cmd.Parameters.Add("@ModifyUserId", SqlDbType.VarChar, 20).Value = WIC.Common.Utilities.GetModifyUserID()
                    cmd.Parameters.Add("@ModifyDate", SqlDbType.DateTime).Value = Now
                    modSqlCommand.ExecuteNonQuery(cmd, DBHelper)
                End Using
            Next
            If isInternalTransaction Then DBHelper.CommitTrans()
        Catch ex As Exception
            If isInternalTransaction Then DBUtil.Rollback(DBHelper)
            Throw
        Finally
            DBUtil.Close(DBHelper)
        End Try
    End Sub

    ''' <summary>An unset date (Date.MinValue) is stored as NULL.</summary>
    Private Shared Function DateOrNull(ByVal value As Date) As Object
        If value = Date.MinValue Then Return DBNull.Value
        Return value
    End Function

#End Region

#Region "Participant Summary"

    ''' <summary>
    ''' The printed summary of one certification period of a participant: the period's certifications (starting
    ''' startDate, ending endDate), its risk factors, and the measurements, blood work, food packages, group education
    ''' and food instruments from the earliest effective date of its certifications (MinEffDate) or its start through
    ''' its end (open when endDate is not given).
    ''' </summary>
    Public Function GetParticipantSummaryInfo(ByVal startDate As Date, ByVal endDate As Date, ByVal stateWicId As String, ByVal MinEffDate As Date) As ParticipantSummaryInfo
        Dim summary As New ParticipantSummaryInfo
        Dim fromDate As Date = If(MinEffDate > Date.MinValue AndAlso MinEffDate < startDate, MinEffDate, startDate)
        Dim toDate As Date = If(endDate > Date.MinValue, endDate, Date.MaxValue.Date)

        summary.ParticipantSummaryListItems = GetParticipantSummaryListItems(startDate, endDate, stateWicId)
        ' Measurements lie in the past: an open period's end is today.
        summary.HeightWeightListItems = GetHeightWeightListItems(fromDate, If(endDate > Date.MinValue, endDate, Date.Today), stateWicId)
        summary.BloodWorkListItems = GetBloodWorkListItems(fromDate, If(endDate > Date.MinValue, endDate, Date.Today), stateWicId)

        Dim filters As New Filters
        filters.Add(New Filter("StateWicId", OperatorType.Equal, stateWicId), ComparerType.And)
        filters.Add(New Filter("CertStartDate", OperatorType.Equal, startDate), ComparerType.And)
        summary.PrtRiskFactorListItems = CType(SearchSummaryItems(New PrtRiskFactorListItems, Mapping.PrtRiskFactorListItemMapping.GetMappings, filters), PrtRiskFactorListItems)
        summary.PrtFoodPackageListItems = CType(SearchSummaryItems(New PrtFoodPackageListItems, Mapping.PrtFoodPackageListItemMapping.GetMappings, SummaryPeriodFilters(stateWicId, "PrescriptionDate", fromDate, toDate)), PrtFoodPackageListItems)
        summary.PrtGeTopicListItems = CType(SearchSummaryItems(New PrtGeTopicListItems, Mapping.PrtGeTopicListItemMapping.GetMappings, SummaryPeriodFilters(stateWicId, "ContactDate", fromDate, toDate)), PrtGeTopicListItems)
        summary.PrtFoodInstrumentListItems = CType(SearchSummaryItems(New PrtFoodInstrumentListItems, Mapping.PrtFoodInstrumentListItemMapping.GetMappings, SummaryPeriodFilters(stateWicId, "FirstUseDate", fromDate, toDate)), PrtFoodInstrumentListItems)
        Return summary
    End Function

    Private Shared Function SummaryPeriodFilters(ByVal stateWicId As String, ByVal dateProperty As String, ByVal fromDate As Date, ByVal toDate As Date) As Filters
        Dim filters As New Filters
        filters.Add(New Filter("StateWicId", OperatorType.Equal, stateWicId), ComparerType.And)
        filters.Add(New Filter(dateProperty, OperatorType.GreaterThanEqualTo, fromDate), ComparerType.And)
        filters.Add(New Filter(dateProperty, OperatorType.LessThanEqualTo, toDate), ComparerType.And)
        Return filters
    End Function

    Private Function SearchSummaryItems(ByVal items As BusinessObjectCollection, ByVal mappings As FieldMappings, ByVal filters As Filters) As BusinessObjectCollection
        Try
            DBHelper.Search(mappings, items, filters)
        Finally
            DBUtil.Close(DBHelper)
        End Try
        Return items
    End Function

#End Region

#Region "EBT Pending Households"

    ''' <summary>
    ''' The households with issuances or voids pending at the EBT processor (EBTPENDING_HOUSEHOLDS), oldest first:
    ''' only those of compliance buys (COMPLIANCEBUY) when IsComplianceBuy, else only those of participants. Columns
    ''' by position: ERRORCODE (the pending action), HOUSEHOLDID, EBTISSUANCENBR, STATEWICID, COMPLIANCEBUYID,
    ''' FOODINSTRUMENTSETID.
    ''' </summary>
    Public Function GetPendingEBTHouseHolds(ByVal IsComplianceBuy As Boolean) As DataTable
        Dim pending As New DataTable("EBTPendingHouseholds")
        Dim sqlCommand As SqlCommand = Nothing
        Try
            sqlCommand = CreateEbtPendingCommand(
                "SELECT h.ERRORCODE, h.HOUSEHOLDID, h.EBTISSUANCENBR, h.STATEWICID, " &
                "(SELECT MAX(cb.COMPLIANCEBUYID) FROM COMPLIANCEBUY cb WHERE cb.STATEWICID = h.STATEWICID) AS COMPLIANCEBUYID, " &
                "h.FOODINSTRUMENTSETID FROM EBTPENDING_HOUSEHOLDS h " &
                "WHERE CASE WHEN EXISTS (SELECT 1 FROM COMPLIANCEBUY cb WHERE cb.STATEWICID = h.STATEWICID) THEN 1 ELSE 0 END = @isComplianceBuy " &
                "ORDER BY h.CREATEDTTM")
            sqlCommand.Parameters.Add("@isComplianceBuy", SqlDbType.Int).Value = If(IsComplianceBuy, 1, 0)
            Using adapter As New SqlDataAdapter(sqlCommand)
                adapter.Fill(pending)
            End Using
        Finally
            If sqlCommand IsNot Nothing Then sqlCommand.Dispose()
            DBUtil.Close(DBHelper)
        End Try
        Return pending
    End Function

    ''' <summary>
    ''' Sends the household's pending issuances to the EBT processor again, oldest first. Each one the processor
    ''' accepts (return code 0000) is written from the pending tables into the food instrument tables and leaves
    ''' the pending tables. Stops at the first one not accepted: no reply or a connection failure (DT04, DT99) is a
    ''' communication error, another DT code a DT error, anything else an unknown error. A household without an EBT
    ''' account (the primary cardholder that EBT Household Demographics keeps in HOUSEHOLD once the processor holds its
    ''' account) has nothing to resolve.
    ''' </summary>
    Public Function ResolveEBTPending(ByVal householdID As String, ByVal clinicId As String, ByVal agencyId As String) As WIC.Common.Utilities.EBTIssuanceReturnCode
        Dim pending As New DataTable
        Dim sqlCommand As SqlCommand = Nothing
        Try
            sqlCommand = CreateEbtPendingCommand("SELECT COUNT(*) FROM HOUSEHOLD WHERE HOUSEHOLDID = @householdId AND COALESCE(EBTPRIMARYCARDHOLDERID, '') <> ''")
            sqlCommand.Parameters.AddWithValue("@householdId", If(householdID, String.Empty))
            If CInt(sqlCommand.ExecuteScalar()) = 0 Then Return WIC.Common.Utilities.EBTIssuanceReturnCode.ProcedureError
            sqlCommand.Dispose()

            sqlCommand = CreateEbtPendingCommand(
                "SELECT h.FOODINSTRUMENTSETID, h.EBTISSUANCENBR, s.FIRSTUSEDATE, s.LASTUSEDATE, s.SERVICESITEID " &
                "FROM EBTPENDING_HOUSEHOLDS h JOIN EBTPENDING_FOODINSTRUMENTSET s ON s.FOODINSTRUMENTSETID = h.FOODINSTRUMENTSETID " &
                "WHERE h.HOUSEHOLDID = @householdId ORDER BY h.CREATEDTTM")
            sqlCommand.Parameters.AddWithValue("@householdId", If(householdID, String.Empty))
            Using adapter As New SqlDataAdapter(sqlCommand)
                adapter.Fill(pending)
            End Using
        Finally
            If sqlCommand IsNot Nothing Then sqlCommand.Dispose()
            DBUtil.Close(DBHelper)
        End Try

        For Each issuance As DataRow In pending.Rows
            Dim setId As Integer = CInt(issuance("FOODINSTRUMENTSETID"))
            Dim scriptItems As dsQUALATIAScriptItem = GetPendingScriptItems(setId)
            Dim reply As EBTBenefitMessage = SaveEBTBenefitMessage(EBTBenefitMessage.issueActionCode, householdID,
                CDate(issuance("FIRSTUSEDATE")).ToString("yyyyMMdd"), CDate(issuance("LASTUSEDATE")).ToString("yyyyMMdd"),
                CStr(issuance("EBTISSUANCENBR")), clinicId, CStr(scriptItems.ScriptItems.Count), scriptItems.GetXml(),
                Environment.MachineName, agencyId, String.Empty & issuance("SERVICESITEID"))
            Dim returnCode As String = String.Empty
            If reply.DataSet.HouseholdItems.Rows.Count > 0 Then returnCode = (String.Empty & reply.DataSet.HouseholdItems.Rows(0)("RETURN_CODE")).Trim
            Select Case True
                Case returnCode = "0000"
                    MovePendingIssuance(setId)
                Case returnCode = String.Empty, returnCode = "DT04", returnCode = "DT99"
                    Return WIC.Common.Utilities.EBTIssuanceReturnCode.CommunicationError
                Case returnCode.StartsWith("DT")
                    Return WIC.Common.Utilities.EBTIssuanceReturnCode.DTError
                Case Else
                    Return WIC.Common.Utilities.EBTIssuanceReturnCode.UnknownError
            End Select
        Next
        Return WIC.Common.Utilities.EBTIssuanceReturnCode.Success
    End Function

    ''' <summary>
    ''' The benefit items of a pending set: its instruments' pending items per food category and subcategory of their
    ''' distribution item, each quantity packed as the issuance sends it (999v99, category 19 in hundredths).
    ''' </summary>
    Private Function GetPendingScriptItems(ByVal setId As Integer) As dsQUALATIAScriptItem
        Dim items As New DataTable
        Dim sqlCommand As SqlCommand = Nothing
        Try
            sqlCommand = CreateEbtPendingCommand(
                "SELECT d.FOODCATEGORYCD, d.FOODSUBCATEGORYCD, SUM(i.ITEMQUANTITY) AS QUANTITY " &
                "FROM EBTPENDING_FOODINSTRUMENTITEM i JOIN EBTPENDING_FOODINSTRUMENT f ON f.FOODINSTRUMENTID = i.FOODINSTRUMENTID " &
                "JOIN FOODDISTRIBUTIONITEM d ON d.DISTRIBUTIONITEMID = i.DISTRIBUTIONITEMID " &
                "WHERE f.FOODINSTRUMENTSETID = @setId GROUP BY d.FOODCATEGORYCD, d.FOODSUBCATEGORYCD")
            sqlCommand.Parameters.Add("@setId", SqlDbType.Int).Value = setId
            Using adapter As New SqlDataAdapter(sqlCommand)
                adapter.Fill(items)
            End Using
        Finally
            If sqlCommand IsNot Nothing Then sqlCommand.Dispose()
            DBUtil.Close(DBHelper)
        End Try
        Dim scriptItems As New dsQUALATIAScriptItem
        For Each item As DataRow In items.Rows
            scriptItems.ScriptItems.AddScriptItemsRow(String.Empty & item("FOODCATEGORYCD"), String.Empty & item("FOODSUBCATEGORYCD"),
                WIC.Common.Utilities.ConvertDoubleToPackedDecimal(CDbl(item("QUANTITY")) / If(String.Empty & item("FOODCATEGORYCD") = "19", 100, 1), "999v99"),
                Nothing, Nothing, Nothing, CStr(setId))
        Next
        Return scriptItems
    End Function

    ''' <summary>
    ''' Writes an accepted pending set, its instruments, their items, compliance buy instruments and item details
    ''' into the food instrument tables (item details under new ids after the highest one there), then removes the
    ''' set from the pending tables, in one transaction.
    ''' </summary>
    Private Sub MovePendingIssuance(ByVal setId As Integer)
        Const SetColumns As String = "FOODINSTRUMENTSETID, STATEWICID, ISSUEDDATE, AGENCYID, SERVICESITEID, WICSTATUS, PRIORITY, " &
            "SUBPRIORITY, PARTICIPATIONDATE, FIRSTUSEDATE, LASTUSEDATE, PACKAGESIZE, OVERRIDEREASON, COMPLIANCEBUY, MAILED, " &
            "UPDATERECORD, CREATEUSERID, CREATEDTTM, MODIFYUSERID, MODIFYDTTM, AMOUNTBREASTFED, CycleAdjust, Added, Replacement, PRINTEDFDTU"
        Const InstrumentColumns As String = "FOODINSTRUMENTID, FOODINSTRUMENTSETID, PROGRAMCODE, DELIVERYSYSTEMTYPE, SERIALNO, " &
            "ISSUEDCODE, REBATE, PHARMACYALLOWED, VOIDEDDATE, VOIDREASON, REPORTEDSTOLENDATE, REPORTEDLOSTDATE, STAFFIDVOIDSTOLEN, " &
            "FOODINSTRUMENTTYPE, OBLIGATIONAMT, PRESENTMENTAMT, PAIDAMT, PAIDDATE, REJECTED, RECONCILED, STAMPNUMBER, VENDORID, " &
            "PEERGROUP, FOODINSTRUMENTESIGNID, EXPIRATIONDATE, UPDATERECORD, PRINTEDAMOUNT, ShipTo, ShipToAddress, ShipToCity, " &
            "ShipToStateCD, ShipToZIPCode, Reprint, CREATEUSERID, CREATEDTTM, MODIFYUSERID, MODIFYDTTM"
        Const ItemColumns As String = "FOODINSTRUMENTID, DISTRIBUTIONITEMID, ITEMQUANTITY, FOODITEMID, CREATEUSERID, CREATEDTTM, MODIFYUSERID, MODIFYDTTM"
        Const ComplianceBuyColumns As String = "COMPLIANCEBUYFIID, COMPLIANCEBUYID, FoodInstrumentId, PROGRAMCODE, DeliverySystemType, " &
            "SerialNo, VENDORID, CREATEUSERID, CREATEDTTM, MODIFYUSERID, MODIFYDTTM"
        Const DetailColumns As String = "FOODINSTRUMENTID, FOODCATEGORYCD, FOODSUBCATEGORYCD, DISTRIBUTIONITEMID, ITEMQUANTITY, " &
            "TRANSACTIONTYPEID, CREATEUSERID, CREATEDTTM, MODIFYUSERID, MODIFYDTTM"
        Const OfSet As String = " WHERE FOODINSTRUMENTSETID = @setId"
        Const OfSetInstruments As String = " WHERE FOODINSTRUMENTID IN (SELECT FOODINSTRUMENTID FROM EBTPENDING_FOODINSTRUMENT WHERE FOODINSTRUMENTSETID = @setId)"

        Dim batch As String =
            "INSERT INTO FOODINSTRUMENTSET (" & SetColumns & ") SELECT " & SetColumns & " FROM EBTPENDING_FOODINSTRUMENTSET" & OfSet & ";" &
            "INSERT INTO FOODINSTRUMENT (" & InstrumentColumns & ") SELECT " & InstrumentColumns & " FROM EBTPENDING_FOODINSTRUMENT" & OfSet & ";" &
            "INSERT INTO FOODINSTRUMENTITEM (" & ItemColumns & ") SELECT " & ItemColumns & " FROM EBTPENDING_FOODINSTRUMENTITEM" & OfSetInstruments & ";" &
            "INSERT INTO COMPLIANCEBUYFI (" & ComplianceBuyColumns & ") SELECT " & ComplianceBuyColumns & " FROM EBTPENDING_COMPLIANCEBUYFI" & OfSetInstruments & ";" &
            "INSERT INTO FOODINSTRUMENTITEMDETAIL (DETAILITEMID, " & DetailColumns & ", HOUSEHOLDCHANGEEBTID, FOODINSTRUMENTSETID) " &
            "SELECT (SELECT COALESCE(MAX(DETAILITEMID), 0) FROM FOODINSTRUMENTITEMDETAIL) + DETAILITEMID, " & DetailColumns & ", 0, @setId " &
            "FROM EBTPENDING_FOODINSTRUMENTITEMDETAIL" & OfSetInstruments & ";" &
            "DELETE FROM EBTPENDING_FOODINSTRUMENTITEMDETAIL" & OfSetInstruments & ";" &
            "DELETE FROM EBTPENDING_FOODINSTRUMENTITEM" & OfSetInstruments & ";" &
            "DELETE FROM EBTPENDING_COMPLIANCEBUYFI" & OfSetInstruments & ";" &
            "DELETE FROM EBTPENDING_FOODINSTRUMENT" & OfSet & ";" &
            "DELETE FROM EBTPENDING_FOODINSTRUMENTSET" & OfSet & ";" &
            "DELETE FROM EBTPENDING_HOUSEHOLDS" & OfSet

        Dim isInternalTransaction As Boolean = False
        Try
            If Not DBHelper.inTransaction Then
                DBHelper.BeginTrans()
                isInternalTransaction = True
            End If
            Using sqlCommand As SqlCommand = CreateEbtPendingCommand(batch)
                sqlCommand.Parameters.Add("@setId", SqlDbType.Int).Value = setId
                sqlCommand.ExecuteNonQuery()
            End Using
            If isInternalTransaction Then DBHelper.CommitTrans()
        Catch ex As Exception
            If isInternalTransaction Then DBUtil.Rollback(DBHelper)
            Throw
        Finally
            DBUtil.Close(DBHelper)
        End Try
    End Sub

#End Region

End Class
