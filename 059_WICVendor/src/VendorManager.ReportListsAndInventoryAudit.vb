' Runs the vendor manager's report-list queries, corporate-parent deletion, compliance-buy
' follow-up and voiding, and inventory-audit reads and writes against the shared DBHelper
' connection. Most reads build a Filters tree from the arguments and pass it with a mapping to
' DBHelper.Search, which fills the typed collection that is returned. Writes either save business
' objects through DBHelper.Save or run hand-built SQL through ExecuteNonQuery, and several wrap
' that work in BeginTrans/CommitTrans with RollbackTrans on failure. Every method ends with the
' same Finally, which closes the connection only when no transaction is open, so any of them can
' run inside a caller's transaction without ending it.
Imports System.Data.SqlClient
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess
Imports WIC.Common
Imports WIC.Vendor.Mapping
Imports WIC.PrineTix
Imports WIC.PrineTix.QUALATIA2EBT
Imports Wic.FoodInstruments.FoodInstrumentManager
Imports Wic.FoodInstruments
Imports Wic.LocalCache

Partial Public Class VendorManager
    Inherits BusinessManagerBase

    ''' <summary>
    ''' A value of "0" in either argument means "do not filter on this field". With both at "0" no
    ''' filter is added, the Filters text is blank, and the unfiltered Search overload returns all
    ''' corporate stores. Both arguments must be non-Nothing, because Trim is called on them before
    ''' anything else.
    ''' </summary>
    Public Function GetCorporateStores(ByVal corporateParentId As String, ByVal vendorId As String) As CorporateStores
        Dim corporateStores As New CorporateStores
        Dim filters As New Filters
        Try
            If (corporateParentId.Trim <> "0") Then
                filters.Add(New Filter("CorporateParentId", OperatorType.Equal, CType(corporateParentId, Object)), ComparerType.And)
            End If
            If (vendorId.Trim <> "0") Then
                If (corporateParentId.Trim <> "0") Then
                    filters.Add(New Filter("VendorId", OperatorType.Equal, CType(vendorId, Object)), ComparerType.And)
                Else
                    filters.Add(New Filter("VendorId", OperatorType.Equal, CType(vendorId, Object)), ComparerType.And)
                End If
            End If
            ' An empty Filters object renders as blank text, which is how the code tells the "no
            ' criteria" case apart from a filtered search.
            If (filters.ToString().Trim = "") Then
                DBHelper.Search(CorporateStoreMapping.GetMappings, corporateStores)
            Else
                DBHelper.Search(CorporateStoreMapping.GetMappings, corporateStores, filters)
            End If
            Return corporateStores
        Catch ex As Exception
            Throw ex
        Finally
            filters = Nothing
            ' Closing here while a transaction is open would end the caller's transaction, so the
            ' connection is left open in that case.
            If Not DBHelper.inTransaction Then
                If (DBHelper.DatabaseConnection.State = ConnectionState.Open) Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If
        End Try
    End Function

    ''' <summary>
    ''' An empty first vendor id, or an empty array, leaves out the vendor filter, so every vendor's
    ''' training inside the date range is returned. Both date bounds are inclusive. A Nothing array
    ''' throws at vendorIds.Length.
    ''' </summary>
    Public Function GetTrainingHistory(ByVal vendorIds() As String, ByVal fromDate As Date, ByVal toDate As Date) As TrainingHistoryReportListItems
        Dim trainingHistoryReportListItems As New TrainingHistoryReportListItems
        Dim filters As New Filters
        Dim vendorFilters As New Filters
        Try
            ' The first id is joined with And and later ids with Or. For {"12","40"} the vendor
            ' group reads VendorId = 12 Or VendorId = 40.
            For i As Integer = 0 To vendorIds.Length - 1
                If i = 0 Then
                    If vendorIds(i).ToString() = String.Empty Then
                        ' Only the first element is checked for emptiness. An empty first id stops
                        ' the loop at once, so ids after it are ignored too.
                        Exit For
                    Else
                        vendorFilters.Add(New Filter("VendorId", OperatorType.Equal, CType(vendorIds(i).ToString, Object)), ComparerType.And)
                    End If

                Else
                    vendorFilters.Add(New Filter("VendorId", OperatorType.Equal, CType(vendorIds(i).ToString, Object)), ComparerType.Or)
                End If
            Next
            If (vendorFilters.ToString().Trim <> "") Then
                ' The vendor terms are added as one nested Filters entry, so the Or terms stay in
                ' their own group and the date terms below are Anded with that group as a whole.
                filters.Add(vendorFilters, ComparerType.And)
            End If
            filters.Add(New Filter("DateAttended", OperatorType.GreaterThanOrEqual, CType(fromDate, Object)), ComparerType.And)
            filters.Add(New Filter("DateAttended", OperatorType.LessThanOrEqual, CType(toDate, Object)), ComparerType.And)
            DBHelper.Search(TrainingHistoryReportListItemMapping.GetMappings, trainingHistoryReportListItems, filters)
            Return trainingHistoryReportListItems
        Catch ex As Exception
            Throw ex
        Finally
            filters = Nothing
            If Not DBHelper.inTransaction Then
                If (DBHelper.DatabaseConnection.State = ConnectionState.Open) Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If
        End Try
    End Function

    ''' <summary>
    ''' Runs an unfiltered search, so which vendors count as authorized is decided entirely by
    ''' AuthorizedVendorListItemMapping.
    ''' </summary>
    Public Function GetAuthorizedVendors() As AuthorizedVendorListItems
        Dim authorizedVendorListItems As New AuthorizedVendorListItems
        Try
            DBHelper.Search(AuthorizedVendorListItemMapping.GetMappings, authorizedVendorListItems)
            Return authorizedVendorListItems
        Catch ex As Exception
            Throw ex
        Finally
            If Not DBHelper.inTransaction Then
                If (DBHelper.DatabaseConnection.State = ConnectionState.Open) Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If
        End Try
    End Function

    ''' <summary>
    ''' Both AssignedDate bounds are inclusive. If fromDate is later than toDate, no rows can match.
    ''' </summary>
    Public Function GetViolationSummaryListItems(ByVal fromDate As Date, ByVal toDate As Date) As ViolationSummaryListItems
        Dim violationSummaryListItems As New ViolationSummaryListItems
        Dim filters As New Filters
        Try
            filters.Add(New Filter("AssignedDate", OperatorType.GreaterThanOrEqual, CType(fromDate, Object)), ComparerType.And)
            filters.Add(New Filter("AssignedDate", OperatorType.LessThanOrEqual, CType(toDate, Object)), ComparerType.And)
            DBHelper.Search(ViolationSummaryListItemMapping.GetMappings, violationSummaryListItems, filters)
            Return violationSummaryListItems
        Catch ex As Exception
            Throw ex
        Finally
            filters = Nothing
            If Not DBHelper.inTransaction Then
                If (DBHelper.DatabaseConnection.State = ConnectionState.Open) Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If
        End Try
    End Function

    ''' <summary>
    ''' The PRIMARYAGENCY state business rule chooses between two mappings for the same roster
    ''' collection.
    ''' </summary>
    Public Function GetAnnualTrainingRosterItems() As AnnualTrainingRosterItems
        Dim annualTrainingRosterItems As New AnnualTrainingRosterItems
        Try

            Dim strExeScalar As String
            strExeScalar = CStr(DBHelper.ExecuteScalar("SELECT Value FROM StateBusinessRules WHERE CategoryId='PRIMARYAGENCY'"))

            ' The test is case-sensitive and runs on the trimmed value, so "Y" and "Yes" pick the
            ' default mapping, while "y" or any other value picks the service-site mapping.
            If strExeScalar.Trim.StartsWith("Y") Then
                DBHelper.Search(AnnualTrainingRosterItemMapping.GetMappings, annualTrainingRosterItems)
            Else

                DBHelper.Search(AnnualTrainingRosterItemMapping.GetMappingsForServiceSiteDefinition, annualTrainingRosterItems)

            End If
            Return annualTrainingRosterItems
        Catch ex As Exception
            Throw ex
        Finally
            If Not DBHelper.inTransaction Then
                If (DBHelper.DatabaseConnection.State = ConnectionState.Open) Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If
        End Try
    End Function

    ''' <summary>
    ''' Unfiltered search; the mapping alone decides which vendors are returned as terminated.
    ''' </summary>
    Public Function GetTerminatedVendors() As TerminatedVendors
        Dim terminatedVendors As TerminatedVendors
        terminatedVendors = New TerminatedVendors
        Try
            DBHelper.Search(TerminatedVendorMapping.GetMappings, terminatedVendors)
            Return terminatedVendors
        Catch ex As Exception
            Throw ex
        Finally
            If Not DBHelper.inTransaction Then
                If (DBHelper.DatabaseConnection.State = ConnectionState.Open) Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If
        End Try
    End Function

    ''' <summary>
    ''' Matches one exact month and year on separate HighRiskMonth and HighRiskYear columns. Neither
    ''' value is range-checked, so a month of 13 simply returns an empty list.
    ''' </summary>
    Public Function GetHighRiskReportListItems(ByVal month As Integer, ByVal year As Integer) As HighRiskReportListItems
        Dim highRiskReportListItems As New HighRiskReportListItems
        Dim filters As New Filters
        Try
            filters.Add(New Filter("HighRiskMonth", OperatorType.Equal, CType(month, Object)), ComparerType.And)
            filters.Add(New Filter("HighRiskYear", OperatorType.Equal, CType(year, Object)), ComparerType.And)
            DBHelper.Search(HighRiskReportListItemMapping.GetMappings, highRiskReportListItems, filters)
            Return highRiskReportListItems
        Catch ex As Exception
            Throw ex
        Finally
            filters = Nothing
            If Not DBHelper.inTransaction Then
                If (DBHelper.DatabaseConnection.State = ConnectionState.Open) Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If
        End Try
    End Function

    ''' <summary>
    ''' Returns registrations whose EnrollmentDate falls before the first day of the given month.
    ''' </summary>
    Public Function GetStateRegistrationListItems(ByVal Month As Integer, ByVal Year As Integer) As StateRegistrationListItems
        Dim stateRegistrationListItems As New StateRegistrationListItems
        Dim filters As New Filters
        Dim objUtilities As Common.Utilities
        Try
            ' Convert the month and year into a date string.
            Dim dtDate As String = Month.ToString() & "/01/" & Year.ToString()

            ' The built string is parsed with the current culture. If it is not a valid date, for
            ' example month 13, the search is skipped and an empty list is returned rather than an
            ' error.
            If IsDate(dtDate) Then
                Dim dtMonthStartDate As DateTime = Common.Utilities.GetMonthStartDate(CDate(dtDate))
                Dim dtMonthEndDate As DateTime = Common.Utilities.GetMonthEndDate(CDate(dtDate))
                ' For Month = 3 and Year = 2024 the string is "3/01/2024", and the filter keeps
                ' rows with EnrollmentDate earlier than the start date that GetMonthStartDate
                ' returns for it. The filter uses LessThan, so enrollments on that start date
                ' itself are excluded.
                filters.Add(New Filter("EnrollmentDate", OperatorType.LessThan, CType(dtMonthStartDate, Object)), ComparerType.And)
                DBHelper.Search(StateRegistrationListItemMapping.GetMappings, stateRegistrationListItems, filters)
            End If

            Return stateRegistrationListItems
        Catch ex As Exception
            Throw ex
        Finally
            filters = Nothing
            objUtilities = Nothing
            If Not DBHelper.inTransaction Then
                If (DBHelper.DatabaseConnection.State = ConnectionState.Open) Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If
        End Try
    End Function

    ''' <summary>
    ''' Removes the corporate parent's Owner contact cross-references, then the CorporateParent row
    ''' itself, in one batch inside one transaction, so either both deletes take effect or neither
    ''' does.
    ''' </summary>
    Public Sub DeleteCorporateParent(ByVal CorporateParentID As Integer)
        Dim Qry As String
        Try
            DBHelper.BeginTrans()

            Qry = "DELETE" & vbCrLf & _
        "FROM   ContactCrossRef" & vbCrLf & _
        "WHERE  TableName    = 'CorpPrnt'" & vbCrLf & _
        "AND    ContactType  = 'Owner'" & vbCrLf & _
        "AND    TableKey     = '" & CorporateParentID & "'; delete CorporateParent where CORPORATEPARENTID = " & CorporateParentID & ";"
            DBHelper.ExecuteNonQuery(Qry)
            DBHelper.CommitTrans()
        Catch ex As Exception
            ' Rolls back both deletes, then rethrows the original exception to the caller.
            DBHelper.RollbackTrans()
            Throw
        Finally
            If Not DBHelper.inTransaction Then
                If (DBHelper.DatabaseConnection.State = ConnectionState.Open) Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If
        End Try
    End Sub

    ''' <summary>
    ''' The county and vendor filters are optional: an empty string, or Nothing (which VB compares
    ''' equal to String.Empty), leaves them out. The redemption-month range is always applied.
    ''' </summary>
    Public Function GetVendorsByCountyListItems(ByVal countyCd As String, ByVal vendorId As String, ByVal fiscalYear As String) As VendorByCountyListItems
        Dim vendorsByCountyListItems As New VendorByCountyListItems

        Dim filters As New Filters
        Dim monthFilters As New Filters
        'The FiscalYear filter is a date range that is converted from the fiscalYear parameter value
        Dim fiscalYearInt As Integer = CType(fiscalYear, Integer)
        ' The fiscal year starts in the previous calendar year. For fiscalYear "2024" the lower
        ' bound is "2023" followed by FiscalYearStartMonth, and the upper bound is "2024" followed
        ' by FiscalYearEndMonth.
        Dim fiscalYearStartDate As String = (fiscalYearInt - 1).ToString & FiscalYearStartMonth
        Dim fiscalYearEndDate As String = fiscalYear & FiscalYearEndMonth
        Try
            If (countyCd <> String.Empty) Then
                filters.Add(New Filter("countyCd", OperatorType.Equal, CType(countyCd, Object)), ComparerType.And)
            End If

            If (vendorId <> String.Empty) Then
                filters.Add(New Filter("VendorId", OperatorType.Equal, CType(vendorId, Object)), ComparerType.And)
            End If

            ' The bounds are strings, so MonthOfRedemption is compared against concatenated text,
            ' and both ends are inclusive.
            monthFilters.Add(New Filter("MonthOfRedemption", OperatorType.GreaterThanOrEqual, CType(fiscalYearStartDate, Object)), ComparerType.And)
            monthFilters.Add(New Filter("MonthOfRedemption", OperatorType.LessThanOrEqual, CType(fiscalYearEndDate, Object)), ComparerType.And)
            filters.Add(monthFilters, ComparerType.And)

            DBHelper.Search(VendorByCountyListItemMapping.GetMappings, vendorsByCountyListItems, filters)
            Return vendorsByCountyListItems
        Catch ex As Exception
            Throw ex
        Finally
            filters = Nothing
            If Not DBHelper.inTransaction Then
                If (DBHelper.DatabaseConnection.State = ConnectionState.Open) Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If
        End Try
    End Function

    ''' <summary>
    ''' Creates a ComplianceBuy follow-up activity for the occurrence's vendor. It then links that
    ''' activity to parentId through SaveRelationship, using the activity id returned by
    ''' SaveFollowupActivity. The commit happens only after both calls succeed, so a failure in
    ''' either rolls back both.
    ''' </summary>
    Public Function SaveComplianceBuyFollowup(ByVal startDate As Date, ByVal parentId As Integer, ByVal isEvent As Boolean, ByVal occurence As Occurence) As FollowupActivity
        Try
            DBHelper.BeginTrans()
            Dim followupActivity As New FollowupActivity
            With followupActivity
                .VendorId = occurence.VendorId
                .StartDate = startDate
                .Type = FollowupActivitiesTypeEnum.ComplianceBuy
            End With
            ' The returned object replaces the local one, so its FollowUpActivityId is set before
            ' it is passed to SaveRelationship.
            followupActivity = SaveFollowupActivity(followupActivity)
            SaveRelationship(parentId, followupActivity.FollowUpActivityId, isEvent)
            DBHelper.CommitTrans()

            Return followupActivity
        Catch ex As Exception
            DBHelper.RollbackTrans()
            Throw ex
        Finally
            If Not DBHelper.inTransaction Then
                If (DBHelper.DatabaseConnection.State = ConnectionState.Open) Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If
        End Try
    End Function

    ''' <summary>
    ''' Voids every food instrument in the sets for stateWicId that is neither paid nor already
    ''' voided, writing void reason 9 and stamping the current user. This method opens no
    ''' transaction of its own; if the caller has one open, the update takes part in it.
    ''' </summary>
    Public Sub VoidComplianceBuy(ByVal stateWicId As String)
        Dim sbQuery As Text.StringBuilder
        Try
            sbQuery = New Text.StringBuilder
            sbQuery.Append("UPDATE FI  SET ")
            sbQuery.Append("FI.VOIDREASON = '")
            sbQuery.Append("9")
            sbQuery.Append("', FI.VOIDEDDATE = '")
            ' The void date and modify stamp are written as yyyy-MM-ddT00:00:00, with no time part.
            sbQuery.Append(Today.Date.ToString("yyyy-MM-dd'T00:00:00'", System.Globalization.CultureInfo.InvariantCulture))
            sbQuery.Append("', FI.MODIFYUSERID = '")
            sbQuery.Append(DBHelper.User)
            sbQuery.Append("', FI.MODIFYDTTM = '")
            sbQuery.Append(Today.Date.ToString("yyyy-MM-dd'T00:00:00'", System.Globalization.CultureInfo.InvariantCulture)).Append("'")
            sbQuery.Append(" From FOODINSTRUMENT FI, FOODINSTRUMENTSET FS ")
            sbQuery.Append(" WHERE FS.STATEWICID = '")
            ' Single quotes in the id are doubled so that the value stays inside its SQL string
            ' literal.
            sbQuery.Append(Replace(stateWicId, "'", "''"))
            ' The PAIDDATE and VOIDEDDATE checks leave paid or already-voided instruments
            ' untouched, so running this again for the same id changes nothing more.
            sbQuery.Append("' AND FI.PAIDDATE IS NULL ")
            sbQuery.Append("AND FI.VOIDEDDATE IS NULL ")
            sbQuery.Append("AND FS.FOODINSTRUMENTSETID = FI.FOODINSTRUMENTSETID")
            DBHelper.ExecuteNonQuery(sbQuery.ToString)
        Catch ex As Exception
            Throw ex
        Finally
            If Not DBHelper.inTransaction Then
                If (DBHelper.DatabaseConnection.State = ConnectionState.Open) Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Works the same way as VoidComplianceBuy, but skips any instrument whose serial number
    ''' already appears in RETURNEDCOMPLIANCEBUYFI, so instruments recorded as returned keep their
    ''' current void state.
    ''' </summary>
    Public Sub VoidEBTComplianceBuy(ByVal stateWicId As String)
        Dim sbQuery As Text.StringBuilder
        Try
            sbQuery = New Text.StringBuilder
            sbQuery.Append("UPDATE FI  SET ")
            sbQuery.Append("FI.VOIDREASON = '")
            sbQuery.Append("9")
            sbQuery.Append("', FI.VOIDEDDATE = '")
            sbQuery.Append(Today.Date.ToString("yyyy-MM-dd'T00:00:00'", System.Globalization.CultureInfo.InvariantCulture))
            sbQuery.Append("', FI.MODIFYUSERID = '")
            sbQuery.Append(DBHelper.User)
            sbQuery.Append("', FI.MODIFYDTTM = '")
            sbQuery.Append(Today.Date.ToString("yyyy-MM-dd'T00:00:00'", System.Globalization.CultureInfo.InvariantCulture)).Append("'")
            sbQuery.Append(" FROM FOODINSTRUMENT FI, FOODINSTRUMENTSET FS ")
            sbQuery.Append(" WHERE NOT EXISTS( ")
            sbQuery.Append(" SELECT 1 FROM RETURNEDCOMPLIANCEBUYFI RFI ")
            sbQuery.Append(" WHERE FI.SERIALNO = RFI.SERIALNO ) ")
            sbQuery.Append(" AND FS.STATEWICID = '")
            sbQuery.Append(Replace(stateWicId, "'", "''"))
            sbQuery.Append("' AND FI.PAIDDATE IS NULL ")
            sbQuery.Append("AND FI.VOIDEDDATE IS NULL ")
            sbQuery.Append("AND FS.FOODINSTRUMENTSETID = FI.FOODINSTRUMENTSETID")
            DBHelper.ExecuteNonQuery(sbQuery.ToString)
        Catch ex As Exception
            Throw ex
        Finally
            If Not DBHelper.inTransaction Then
                If (DBHelper.DatabaseConnection.State = ConnectionState.Open) Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Saves each inventory-audit FI inside one transaction, so a failure on any item rolls back
    ''' all of them. An empty collection just begins and commits an empty transaction.
    ''' </summary>
    Public Sub SaveInventoryAuditfis(ByVal FIs As InvAuditFis)
        Dim oFI As InvAuditFI
        Try
            DBHelper.BeginTrans()

            For Each oFI In FIs
                DBHelper.Save(oFI)
            Next

            DBHelper.CommitTrans()
        Catch ex As Exception
            DBHelper.RollbackTrans()
            Throw ex
        Finally
            If Not DBHelper.inTransaction Then
                If (DBHelper.DatabaseConnection.State = ConnectionState.Open) Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Saves every inventory-audit entry as one unit, with the same all-or-nothing rollback as the
    ''' FI save.
    ''' </summary>
    Public Sub SaveInventoryAuditEntries(ByVal IAEs As InvAuditEntries)
        Dim oIAE As InvAuditEntry
        Try
            DBHelper.BeginTrans()

            For Each oIAE In IAEs
                DBHelper.Save(oIAE)
            Next

            DBHelper.CommitTrans()
        Catch ex As Exception
            DBHelper.RollbackTrans()
            Throw ex
        Finally
            If Not DBHelper.inTransaction Then
                If (DBHelper.DatabaseConnection.State = ConnectionState.Open) Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Saves every inventory-audit invoice as one unit, with the same all-or-nothing rollback as
    ''' the other audit saves.
    ''' </summary>
    Public Sub SaveInventoryAuditInvoices(ByVal IAIs As InvAuditInvoices)
        Dim oIAI As InvAuditInvoice
        Try
            DBHelper.BeginTrans()

            For Each oIAI In IAIs
                DBHelper.Save(oIAI)
            Next

            DBHelper.CommitTrans()
        Catch ex As Exception
            DBHelper.RollbackTrans()
            Throw ex
        Finally
            If Not DBHelper.inTransaction Then
                If (DBHelper.DatabaseConnection.State = ConnectionState.Open) Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Returns Nothing instead of an empty collection when the audit has no invoices, so callers
    ''' must check for Nothing before they iterate.
    ''' </summary>
    Public Function GetInventoryAuditInvoices(ByVal invAuditId As Integer) As InvAuditInvoices
        Dim IAIs As New InvAuditInvoices
        Dim filters As Filters
        Try
            filters = New Filters
            filters.Add(New Filter("InvAuditID", OperatorType.Equal, CType(invAuditId, Object)), ComparerType.And)
            DBHelper.Search(InvAuditInvoiceMapping.GetMappings, IAIs, filters)
            If (IAIs.Count > 0) Then
                Return IAIs
            End If
            Return Nothing
        Catch ex As Exception
            Throw ex
        Finally
            If Not DBHelper.inTransaction Then
                If (DBHelper.DatabaseConnection.State = ConnectionState.Open) Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If
        End Try
    End Function

    ''' <summary>
    ''' Filters on both the audit id and the record type. The exclusion rows written by
    ''' GetInvAudit_ChangeExcludeList use RecType 0, so they come back when recType is 0. Like the
    ''' other audit reads, it returns Nothing when no rows match.
    ''' </summary>
    Public Function GetInventoryAuditFIs(ByVal invAuditId As Integer, ByVal recType As Integer) As InvAuditFis
        Dim IAFis As New InvAuditFis
        Dim filters As Filters
        Try
            filters = New Filters
            filters.Add(New Filter("InvAuditID", OperatorType.Equal, CType(invAuditId, Object)), ComparerType.And)
            filters.Add(New Filter("RecType", OperatorType.Equal, CType(recType, Object)), ComparerType.And)
            DBHelper.Search(InvAuditFIMapping.GetMappings, IAFis, filters)
            If (IAFis.Count > 0) Then
                Return IAFis
            End If
            Return Nothing
        Catch ex As Exception
            Throw ex
        Finally
            If Not DBHelper.inTransaction Then
                If (DBHelper.DatabaseConnection.State = ConnectionState.Open) Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If
        End Try

    End Function

    ''' <summary>
    ''' Returns Nothing when the audit has no entries, never an empty collection.
    ''' </summary>
    Public Function GetInventoryAuditEntries(ByVal InvAuditId As Integer) As InvAuditEntries
        Dim IAEs As New InvAuditEntries
        Dim filters As Filters
        Try
            filters = New Filters
            filters.Add(New Filter("InvAuditID", OperatorType.Equal, CType(InvAuditId, Object)), ComparerType.And)
            DBHelper.Search(InvAuditEntryMapping.GetMappings, IAEs, filters)
            If (IAEs.Count > 0) Then
                Return IAEs
            End If
            Return Nothing
        Catch ex As Exception
            Throw ex
        Finally
            If Not DBHelper.inTransaction Then
                If (DBHelper.DatabaseConnection.State = ConnectionState.Open) Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If
        End Try
    End Function

    ''' <summary>
    ''' Despite its name, this method changes data: it deletes InvAuditFI rows for the serials in
    ''' includeList and inserts RecType 0 rows for the serials in excludeList. It opens no
    ''' transaction, so the delete and the inserts commit independently unless the caller wraps them
    ''' in one. Both lists must be non-Nothing.
    ''' </summary>
    Public Sub GetInvAudit_ChangeExcludeList(ByVal invAuditID As Integer, ByVal includeList As String, ByVal excludeList As String)
        Dim query As String
        Dim serialArray() As String
        Dim odfi As InvAuditFI
        Dim s As String

        Try
            'remove last ","
            If includeList.EndsWith(",") Then
                ' Only one trailing comma is removed, so an input such as "A1,,", after trimming,
                ' still ends with an empty segment.
                includeList = includeList.Substring(0, includeList.Length - 1)
            End If
            If excludeList.EndsWith(",") Then
                excludeList = excludeList.Substring(0, excludeList.Length - 1)
            End If

            'remove the includeList (included FIs)
            If includeList <> "" Then
                Dim serialValues As New System.Collections.Generic.List(Of String)
                For Each s In includeList.Split(","c)
                    ' Quotes are stripped and blanks skipped before each serial is re-quoted. For
                    ' "A1,'B2', " the IN list becomes 'A1','B2'. If every segment is blank, no
                    ' delete runs.
                    Dim serialNo As String = s.Replace("'", "").Trim
                    If serialNo <> "" Then
                        serialValues.Add("'" & serialNo & "'")
                    End If
                Next
                If serialValues.Count > 0 Then
                    query = "Delete from InvAuditFI where InvauditID = " & invAuditID & " AND serialno in (" & String.Join(",", serialValues) & ")"
                    DBHelper.ExecuteNonQuery(query)
                End If
            End If

            'insert record for excluded vouchers.
            If excludeList <> "" Then
                ' Each excluded serial becomes a new InvAuditFI row with its quotes removed and
                ' RecType 0, saved one at a time.
                serialArray = excludeList.Split(","c)
                For Each s In serialArray
                    odfi = New InvAuditFI
                    odfi.SerialNo = s.Replace("'", "").Trim
                    odfi.InvAuditID = invAuditID
                    odfi.RecType = 0
                    DBHelper.Save(odfi)
                Next
            End If
        Catch ex As Exception
            Throw ex
        Finally
            If Not DBHelper.inTransaction Then
                If (DBHelper.DatabaseConnection.State = ConnectionState.Open) Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If
        End Try
    End Sub

    ''' <summary>
    ''' A zero id throws before the Try block runs, so no database work happens in that case.
    ''' </summary>
    Public Function GetInventoryAudit(ByVal InvAuditId As Integer) As InvAudit
        Dim oInvAudit As InvAudit

        If (InvAuditId = 0) Then
            Throw New Exception("InvAuditId is required. Operation Cancelled.")
        End If
        oInvAudit = New InvAudit
        Try
            oInvAudit.InvAuditID = InvAuditId
            DBHelper.Load(CType(oInvAudit, BusinessObject))

            ' If the object is still flagged IsNew after Load, no stored audit was found for the
            ' id, and Nothing is returned instead of an empty object.
            If oInvAudit.IsNew Then
                Return Nothing
            End If
            Return oInvAudit
        Catch ex As Exception
            Throw ex
        Finally
            If (DBHelper.inTransaction = False) Then
                If (DBHelper.DatabaseConnection.State = ConnectionState.Open) Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If
        End Try

    End Function

End Class
