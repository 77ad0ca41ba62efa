' Loads the rows behind several certification and caseload reports and returns them as list item
' collections. Each public function takes a reporting period, and some take an agency id. Rows are
' read through the shared DBHelper in one of two ways: a mapped Search narrowed by Filters, or raw
' SQL (text read from a view, or text built with StringBuilder) whose rows are copied field by
' field into list items. Every method ends with the same Finally step, which closes the DBHelper
' connection only when it is open and no transaction is running. Exceptions are rethrown to the
' caller.
#Region " Option Statements "

Option Explicit On
Option Strict On

#End Region

#Region " Imports "

Imports WIC.Common
Imports WIC.CaseloadMgmt.Mapping
Imports DRALENIA.BPDS.DataAccess
Imports WIC.Reporting

#End Region

Partial Public Class CaseLoadManager
    Inherits BusinessManagerBase

#Region "Constatants and Variables"
#End Region



#Region "Supporting Methods for Reports"


#End Region

    'TechInitiative-679
    Public Function GetEnrolledVsCaseloadAssignedItems(ByVal Month As Integer, ByVal Year As Integer) As ActualEnrollmentVsCaseloadAssignedListItems
        Dim actualEnrollmentVsCaseloadAssignedListItems As New ActualEnrollmentVsCaseloadAssignedListItems
        Dim filters As New Filters()

        Try
            Dim currentYearMonth As Integer
            ' Builds the six-digit year-month key by padding the month to two digits, so Year 2024
            ' and Month 3 give "2024" & "03" = 202403 rather than 20243.
            currentYearMonth = CInt(Year.ToString & Month.ToString.PadLeft(2, CType("0", Char)))
            filters.Add(New Filter("ParticipationCYM", OperatorType.Equal, currentYearMonth), ComparerType.And)
            ' Search uses the mapping to turn the matching rows into items, added to the
            ' collection passed in, which is then returned.
            DBHelper.Search(ActualEnrollmentVsCaseloadAssignedListItemMapping.GetMappings, actualEnrollmentVsCaseloadAssignedListItems, filters)

        Catch ex As Exception

            Throw ex

        Finally

            filters = Nothing

            ' The connection is left open while a transaction is active, so later calls in the
            ' same transaction can keep using it. Otherwise it is closed after each report query.
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If

        End Try

        Return actualEnrollmentVsCaseloadAssignedListItems
    End Function
    Public Function GetCompPreAndPostCertItems(ByVal agencyID As String, ByVal startDate As DateTime, ByVal endDate As DateTime) As ComparisonOfPreAndPostCertListItems
        Dim compPreAndPostCertListItems As New ComparisonOfPreAndPostCertListItems
        Dim filters As New Filters()
        Dim dsData As New DataSet()

        Try

            ' ExecuteScalar returns the first column of the first row, so the view must hold the
            ' query text there. Its [AgencyId], [StartDate] and [EndDate] tokens are filled in
            ' below.
            Dim sql As String = CStr(DBHelper.ExecuteScalar("SELECT SQLText FROM V_COMP_PRE_POST_NATAL_CERT"))
            ' agencyID must not be Nothing, because Trim is called on it. Doubling single quotes
            ' stops an apostrophe in the id from ending a quoted SQL literal, so O'X becomes O''X.
            sql = sql.Replace("[AgencyId]", agencyID.Trim().Replace("'", "''"))
            ' The dates are written as dd-MMM-yyyy, so 5 March 2024 becomes 05-Mar-2024. The month
            ' abbreviation comes from the current culture.
            sql = sql.Replace("[StartDate]", startDate.ToString("dd-MMM-yyyy"))
            sql = sql.Replace("[EndDate]", endDate.ToString("dd-MMM-yyyy"))
            dsData = DBHelper.ExecuteDataSet(sql)

            ' Column names here must match the stored query's output. A DBNull in any of these
            ' columns makes the CStr or CInt conversion throw.
            For Each row As DataRowView In dsData.Tables(0).DefaultView
                Dim compPreAndPostCertListItem As New ComparisonOfPreAndPostCertListItem
                compPreAndPostCertListItem.AgencyId = CStr(row("AgencyId"))
                compPreAndPostCertListItem.AgencyName = CStr(row("AgencyName"))
                compPreAndPostCertListItem.CountBFNotOnWIC = CInt(row("BF_NonWIC"))
                compPreAndPostCertListItem.CountBFOnWIC = CInt(row("BF_WIC"))
                compPreAndPostCertListItem.CountNBFNotOnWIC = CInt(row("NBF_NonWIC"))
                compPreAndPostCertListItem.CountNBFOnWIC = CInt(row("NBF_WIC"))
                compPreAndPostCertListItem.ServiceSiteId = CStr(row("ServiceSiteID"))
                ' The stored query's columns are not read for a state code, so every item gets an
                ' empty one.
                compPreAndPostCertListItem.StateCode = String.Empty
                compPreAndPostCertListItems.Add(compPreAndPostCertListItem)
            Next
            dsData = Nothing
            Return compPreAndPostCertListItems

        Catch ex As Exception
            Throw ex
        Finally
            filters = Nothing
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function
    ''' <summary>
    ''' Returns breastfeeding certification counts per agency and service site, per-agency
    ''' state-total rows, or both combined, depending on reportType.
    ''' </summary>
    Public Function GetBFCertificationPeriods(ByVal agencyID As String, ByVal startDate As DateTime, ByVal endDate As DateTime, ByVal reportType As StateOfficeReportEnum) As BFCertificationPeriodsListItems
        Dim sql As New System.Text.StringBuilder
        Dim sql2 As New System.Text.StringBuilder
        Dim dsData As DataSet
        Dim BF As BFCertificationPeriodsListItem

        Try
            ' The window is the year before startDate, and the endDate argument is replaced. For
            ' startDate 1 July 2024, the window runs from 1 July 2023 to 30 June 2024, with both
            ' ends inclusive in the WHERE clause. The order matters: endDate must be taken from
            ' startDate before startDate is moved back.
            endDate = startDate.AddDays(-1)
            startDate = startDate.AddYears(-1)
            If reportType = StateOfficeReportEnum.GetCaseLoadByAgencyReport Or reportType = StateOfficeReportEnum.GetCaseLoadByAgencyReportWithStateTotal Then
                ' CertEffectiveDate is output as a fixed literal, so every item gets the same
                ' date, parsed later by CDate.
                sql.Append("SELECT CertContact.AgencyID, 'Agency: '  +  CertContact.AgencyID +' - '+  Agency.Name as AgencyName, Agency.StateCD, CertContact.ServiceSiteID As ServiceSiteID, ")
                sql.Append(" '1/1/2007' as CertEffectiveDate,")
                ' The first window runs from ActDelivDate up to, but not including, six months
                ' later. The second window runs from six months through twelve months inclusive.
                ' For a delivery on 10 Jan 2024, a certification on 1 May 2024 counts in the first
                ' window and one on 10 Jul 2024 counts in the second. Each window is split by
                ' OnWicDuringPregnancy Y or N.
                sql.Append("  SUM(case when (OnWicDuringPregnancy = 'Y' AND CertEffectiveDate >= ActDelivDate AND CertEffectiveDate < DATEADD (month , 6 , ActDelivDate)) THEN 1 ELSE 0 END) AS CountBF1stSixMonthsOnWIC,")
                sql.Append("  SUM(case when (OnWicDuringPregnancy = 'N' AND CertEffectiveDate >= ActDelivDate AND CertEffectiveDate < DATEADD (month , 6 , ActDelivDate)) THEN 1 ELSE 0 END) as CountBF1stSixMonthsNotOnWIC,")
                sql.Append("   SUM(case when (OnWicDuringPregnancy = 'Y' AND CertEffectiveDate >= DATEADD (month , 6 , ActDelivDate) AND CertEffectiveDate <= DATEADD (month , 12 , ActDelivDate)) THEN 1 ELSE 0 END) AS CountBF2ndSixMonthsOnWIC, ")
                sql.Append("   SUM(case when (OnWicDuringPregnancy = 'N' AND CertEffectiveDate >= DATEADD (month , 6 , ActDelivDate) AND CertEffectiveDate <= DATEADD (month , 12 , ActDelivDate)) THEN 1 ELSE 0 END) AS CountBF2ndSixMonthsNotOnWIC ")
                sql.Append(" FROM CertContact JOIN PostPartum ON CertContact.PostPartumID = PostPartum.PostPartumID ")
                sql.Append(" JOIN Agency on CertContact.AgencyId = Agency.AgencyID ")
                sql.Append(" JOIN ServiceSite on CertContact.AgencyID = ServiceSite.AgencyID AND CertContact.ServiceSiteID = ServiceSite.ServiceSiteID ")
                ' Only rows with certification status 'B' and agencies not marked hidden are
                ' counted.
                sql.Append(" WHERE CertWicStatus = 'B' and ")
                sql.Append("Agency.HiddenAgency <> 'Y' and ")
                ' In VB, Nothing compares equal to String.Empty, so both an empty and a Nothing
                ' agencyID leave out the agency condition and include all agencies.
                If agencyID <> String.Empty Then
                    sql.Append(" CertContact.AgencyId = '")
                    sql.Append(agencyID.Replace("'", "''"))
                    sql.Append("' and ")
                End If
                sql.Append(" CertEffectiveDate >= '")
                ' ToShortDateString follows the current culture, and the server must parse that
                ' text as a date.
                sql.Append(startDate.ToShortDateString())
                sql.Append("' and CertEffectiveDate <= '")
                sql.Append(endDate.ToShortDateString())
                sql.Append("' ")
                sql.Append(" GROUP BY CertContact.AgencyID, Agency.Name, Agency.StateCD, CertContact.ServiceSiteID ")

            End If
            ' The state-total query ignores agencyID. It still groups by agency, so it returns one
            ' 'State Total' row per agency, with AgencyID fixed to 'ZZZ' and the agency id carried
            ' in the ServiceSiteID column.
            If reportType = StateOfficeReportEnum.GetCaseLoadAcrossNetwork Or reportType = StateOfficeReportEnum.GetCaseLoadByAgencyReportWithStateTotal Then
                sql2.Append("SELECT 'ZZZ' As AgencyID, 'State Total' AS AgencyName, Agency.StateCD, ")
                sql2.Append("CertContact.AgencyID As ServiceSiteID,")
                sql2.Append(" '1/1/2007' as CertEffectiveDate,")
                sql2.Append("  SUM(case when (OnWicDuringPregnancy = 'Y' AND CertEffectiveDate >= ActDelivDate AND CertEffectiveDate < DATEADD (month , 6 , ActDelivDate)) THEN 1 ELSE 0 END) AS CountBF1stSixMonthsOnWIC,")
                sql2.Append("  SUM(case when (OnWicDuringPregnancy = 'N' AND CertEffectiveDate >= ActDelivDate AND CertEffectiveDate < DATEADD (month , 6 , ActDelivDate)) THEN 1 ELSE 0 END) as CountBF1stSixMonthsNotOnWIC,")
                sql2.Append("   SUM(case when (OnWicDuringPregnancy = 'Y' AND CertEffectiveDate >= DATEADD (month , 6 , ActDelivDate) AND CertEffectiveDate <= DATEADD (month , 12 , ActDelivDate)) THEN 1 ELSE 0 END) AS CountBF2ndSixMonthsOnWIC, ")
                sql2.Append("   SUM(case when (OnWicDuringPregnancy = 'N' AND CertEffectiveDate >= DATEADD (month , 6 , ActDelivDate) AND CertEffectiveDate <= DATEADD (month , 12 , ActDelivDate)) THEN 1 ELSE 0 END) AS CountBF2ndSixMonthsNotOnWIC ")
                sql2.Append(" FROM CertContact JOIN PostPartum ON CertContact.PostPartumID = PostPartum.PostPartumID ")
                sql2.Append(" JOIN Agency on CertContact.AgencyId = Agency.AgencyID ")
                sql2.Append(" JOIN ServiceSite on CertContact.AgencyID = ServiceSite.AgencyID AND CertContact.ServiceSiteID = ServiceSite.ServiceSiteID ")
                sql2.Append(" WHERE CertWicStatus = 'B' and ")
                sql2.Append("Agency.HiddenAgency <> 'Y' and ")
                sql2.Append(" CertEffectiveDate >= '")
                sql2.Append(startDate.ToShortDateString())
                sql2.Append("' and CertEffectiveDate <= '")
                sql2.Append(endDate.ToShortDateString())
                sql2.Append("' ")
                sql2.Append(" GROUP BY CertContact.AgencyID, Agency.Name, Agency.StateCD")
                ' ORDER BY 1,4 sorts by AgencyID and then ServiceSiteID. Because it comes at the
                ' end of sql2, in the union it orders the whole combined result. The
                ' per-agency-only query has no ordering.
                sql2.Append(" ORDER BY 1,4")

            End If
            Dim str As String = sql.ToString
            If reportType = StateOfficeReportEnum.GetCaseLoadByAgencyReport Then
                dsData = DBHelper.ExecuteDataSet(sql.ToString)
            ElseIf reportType = StateOfficeReportEnum.GetCaseLoadAcrossNetwork Then
                dsData = DBHelper.ExecuteDataSet(sql2.ToString)
            Else
                ' UNION ALL needs both selects to have the same column count and compatible types.
                ' Both produce the same nine columns in the same order. Only
                ' GetCaseLoadByAgencyReportWithStateTotal fills both builders above.
                Dim unionSQLs As String = sql.ToString & " UNION ALL  " & sql2.ToString
                dsData = DBHelper.ExecuteDataSet(unionSQLs)
            End If

            Dim retLI As New BFCertificationPeriodsListItems
            ' Values are read by column name from the first table. A DBNull in StateCD or another
            ' read column makes the conversion throw.
            For Each row As DataRow In dsData.Tables(0).Rows
                BF = New BFCertificationPeriodsListItem()
                BF.AgencyId = CStr(row("AgencyID"))
                BF.AgencyName = CStr(row("AgencyName"))
                BF.CertEffectiveDate = CDate(row("CertEffectiveDate"))
                BF.CountBF1stSixMonthsNotOnWIC = CInt(row("CountBF1stSixMonthsNotOnWIC"))
                BF.CountBF1stSixMonthsOnWIC = CInt(row("CountBF1stSixMonthsOnWIC"))
                BF.CountBF2ndSixMonthsNotOnWIC = CInt(row("CountBF2ndSixMonthsNotOnWIC"))
                BF.CountBF2ndSixMonthsOnWIC = CInt(row("CountBF2ndSixMonthsOnWIC"))
                BF.ServiceSiteId = CStr(row("ServiceSiteID"))
                BF.StateCode = CStr(row("StateCD"))
                retLI.Add(BF)
            Next

            Return retLI

        Catch ex As Exception
            'ErrorHanding
            Throw ex
        Finally
            ' The connection is closed here only when it is open and no transaction is running,
            ' the same rule as in the other methods.
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try

    End Function

    ''' <summary>
    ''' The agency filter is added only when agencyId is not Nothing. An empty string is still
    ''' applied as an equality filter. The date range includes both startDate and endDate.
    ''' </summary>
    Function GetRiskFactorAtCertificationChildItems(ByVal agencyId As String, ByVal startDate As DateTime, ByVal endDate As DateTime) As RiskFactorAtCertChildListItems

        Dim riskFactorAtCertChildListItems As New RiskFactorAtCertChildListItems
        Dim filters As New Filters()

        Try
            If Not agencyId Is Nothing Then
                filters.Add(New Filter("AgencyId", OperatorType.Equal, CObj(agencyId)), ComparerType.And)
            End If
            filters.Add(New Filter("CertEffectiveDate", OperatorType.GreaterThanOrEqualTo, CObj(startDate)), ComparerType.And)
            filters.Add(New Filter("CertEffectiveDate", OperatorType.LessThanOrEqualTo, CObj(endDate)), ComparerType.And)

            ' The mapping decides which table or view is searched and how rows become child items.
            DBHelper.Search(RiskFactorAtCertChildListItemMapping.GetMappings(), riskFactorAtCertChildListItems, filters)


            Return riskFactorAtCertChildListItems

        Catch ex As Exception
            'ErrorHandling
            Throw ex

        Finally
            filters = Nothing

            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If

        End Try


    End Function

    ''' <summary>
    ''' Uses the same filter rules as the child version: an optional agency equality filter and an
    ''' inclusive CertEffectiveDate range. Results go through the infant mapping.
    ''' </summary>
    Function GetRiskFactorAtCertificationInfantItems(ByVal agencyId As String, ByVal startDate As DateTime, ByVal endDate As DateTime) As RiskFactorAtCertInfantListItems

        Dim riskFactorAtCertInfantListItems As New RiskFactorAtCertInfantListItems
        Dim filters As New Filters()

        Try
            If Not agencyId Is Nothing Then
                filters.Add(New Filter("AgencyId", OperatorType.Equal, CObj(agencyId)), ComparerType.And)
            End If
            filters.Add(New Filter("CertEffectiveDate", OperatorType.GreaterThanOrEqualTo, CObj(startDate)), ComparerType.And)
            filters.Add(New Filter("CertEffectiveDate", OperatorType.LessThanOrEqualTo, CObj(endDate)), ComparerType.And)

            ' Matching rows are added to the infant collection that is returned.
            DBHelper.Search(RiskFactorAtCertInfantListItemMapping.GetMappings(), riskFactorAtCertInfantListItems, filters)

            Return riskFactorAtCertInfantListItems

        Catch ex As Exception
            'ErrorHandling
            Throw ex

        Finally
            filters = Nothing

            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If

        End Try
    End Function

    ''' <summary>
    ''' Uses the same agency and inclusive date filters as the child and infant versions, with
    ''' results mapped to woman items.
    ''' </summary>
    Function GetRiskFactorAtCertificationWomanItems(ByVal agencyId As String, ByVal startDate As DateTime, ByVal endDate As DateTime) As RiskFactorAtCertWomanListItems

        Dim riskFactorAtCertWomanListItems As New RiskFactorAtCertWomanListItems
        Dim filters As New Filters()

        Try
            If Not agencyId Is Nothing Then
                filters.Add(New Filter("AgencyId", OperatorType.Equal, CObj(agencyId)), ComparerType.And)
            End If
            filters.Add(New Filter("CerteffectiveDate", OperatorType.GreaterThanOrEqualTo, CObj(startDate)), ComparerType.And)
            filters.Add(New Filter("CerteffectiveDate", OperatorType.LessThanOrEqualTo, CObj(endDate)), ComparerType.And)

            DBHelper.Search(RiskFactorAtCertWomanListItemMapping.GetMappings(), riskFactorAtCertWomanListItems, filters)

            Return riskFactorAtCertWomanListItems

        Catch ex As Exception
            'ErrorHandling
            Throw ex

        Finally
            filters = Nothing

            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If

        End Try

    End Function

    ''' <summary>
    ''' Returns insurance type rows for one participation year-month. Unlike
    ''' GetEnrolledVsCaseloadAssignedItems, the month is zero-padded based on FiscalYearChangeMonth
    ''' rather than by PadLeft.
    ''' </summary>
    Function GetParticipantInsuranceTypeItems(ByVal month As Integer, ByVal year As Integer) As ParticipantInsuranceTypeListItems
        Dim ParticipantInsuranceTypeListItems As New ParticipantInsuranceTypeListItems
        Dim filters As New Filters()

        Try
            ' A month below FiscalYearChangeMonth gets a leading "0", so year 2024 and month 3
            ' give 202403. Any other month is appended unpadded, so month 11 gives 202411.
            If month < FiscalYearChangeMonth Then
                filters.Add(New Filter("ParticipationCYM", OperatorType.Equal, CInt(year.ToString & "0" & month.ToString)), ComparerType.And)

            Else
                filters.Add(New Filter("ParticipationCYM", OperatorType.Equal, CInt(year.ToString & month.ToString)), ComparerType.And)
            End If


            ' Search fills the collection with rows whose ParticipationCYM equals that key. With
            ' no match, the empty collection is returned.
            DBHelper.Search(ParticipantInsuranceTypeListItemMapping.GetMappings, ParticipantInsuranceTypeListItems, filters)
            Return ParticipantInsuranceTypeListItems

        Catch ex As Exception
            Throw ex

        Finally

            filters = Nothing

            ' The same close rule applies: the connection is closed only when it is open and no
            ' transaction is running.
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If

        End Try
    End Function


End Class
