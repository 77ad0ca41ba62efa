' Builds the data for a caseload report that counts participants by category, priority and
' ethnicity. GetReportData fills date fields from the process control, then works through a
' uniquely named work table in order: create, fill with one INSERT…SELECT, read back into a
' fixed-layout DataTable, drop. Grouping and filters in the SELECT depend on mReportBy, the
' selected agency, service site and grantee ids, and whether grantees are enabled. The resulting
' dataset and three report parameters go into mReportData, which is returned. Every database
' helper closes the shared DBHelper connection afterwards unless a transaction is open.
Imports System.Text
Imports WIC.Common
Imports WIC.Common.ApplicationCONST
Imports WIC.Reporting
Imports WIC.LocalCache
Imports WIC.BusinessLogic
Imports DRALENIA.BPDS.DataAccess

''' <summary>
''' Members used here but not declared, such as mProcessControl, mReportBy, mSelectedYearMonth,
''' mMonthEndDate, mStaffMember, DBHelper and DropTable, come from CaseLoadReportBase or the
''' imported namespaces.
''' </summary>
Public Class ParticipationByCategoryPriorityEthnicity
    Inherits CaseLoadReportBase

    Dim msStateYear_CCYY As String
    Dim msSelectedCCYYMM As String
    Dim msPrinter As String
    Dim miReportDest As Integer
    Dim msReportLocation As String
    Dim msMonthEndCODate As String
    Dim msCurr_CCYYMM As String
    Dim msFedYear_CCYY As String
    Dim msFedStartDate As String
    Dim msFedStart_CCYYMM As String
    ''' <summary>
    ''' Set in GetReportData by converting six-digit CCYYMM text from the process control to Long,
    ''' so the text "200001" becomes the number 200001.
    ''' </summary>
    Dim mlCO_CCYYMM As Long
    Dim mlISSD_CCYYMM As Long
    Dim ml30DY_CCYYMM As Long
    Dim msReportType As String
    Dim mbInvokedByMonthEnd As Boolean
    Dim msAgency As String
    Dim msServiceSite As String
    Dim msReportBy As String
    ''' <summary>
    ''' The same instance is filled and returned on every GetReportData call made on this object, so
    ''' a second call overwrites the parameters and data of the first.
    ''' </summary>
    Dim mReportData As New ReportData
    Dim msMonthEndDate As String
    Dim sTempTable As String
    Private BreastFeedingPriorityList() As String
    Private NonBreastFeedingPriorityList() As String
    Private PregnantPriorityList() As String
    Private InfantPriorityList() As String
    Private ChildPriorityList() As String
    Private UnknownPriorityList() As String

    ''' <summary>
    ''' Assigned to mReportData.ReportName in GetDataSet.
    ''' </summary>
    Const msREPORT_NAME As String = "ParticipationByPriorityCategory.rpt"
    Const sA As String = "A."
    Const sC As String = "C."
    Const sP As String = "P."
    Const sS As String = "S."
    Const sTOTA As String = "TOTA."
    Const sAVGCNT As String = "AvgCnt"
    Const sWICStatus As String = "WICStatus"
    Const sAGENCYNAME As String = "AgencyName"
    Const sAgencyID As String = "AgencyID"
    Const sServiceSiteName As String = "ServiceSiteName"
    Const sServiceSiteID As String = "ServiceSiteID"
    Const sPriority As String = "Priority"
    Const sWICSTATUS_GROUP_WOMEN As String = "'W'"
    Const sDEFAULT_AGENCYID As String = "'ZZZ'"
    Const sDEFAULT_SERVICESITEID As String = "'ZZZ'"
    Const sCNT_SUFFIX As String = "Cnt"
    Const sENRCNT_SUFFIX As String = "EnrCnt"
    Const sRPTCNT_SUFFIX As String = "RptCnt"
    Const RPTHEADINGPARAMETER As String = "RPTHEADING"
    Const REPORTPERIODPARAMETER As String = "REPORTPERIOD"
    Const ENDOFLISTINGPARAMETER As String = "ENDOFLISTING"
    Const HD1_SUFFIXPARAMETER As String = "HD1"
    Const HD2_SUFFIXPARAMETER As String = "HD2"
    Const USERNAME As String = "USERNAME"

    ''' <summary>
    ''' These three ids are quoted into the WHERE clause by BuildSql, so they must be set before
    ''' GetReportData for the agency, service site and grantee report types.
    ''' </summary>
    Private mSelectedAgencyId As String
    Private mSelectedServiceSiteId As String
    Private mSelectedGranteeId As String
    ''' <summary>
    ''' Set once per GetReportData call. GetDataSet reads this field directly, while the other
    ''' helpers take the name as a parameter, so GetDataSet only works after GetReportData has
    ''' assigned it.
    ''' </summary>
    Private tempTable As String

    ''' <summary>
    ''' Plain pass-through; nothing validates the value, and an empty id simply matches no
    ''' CaseloadCount rows in BuildSql.
    ''' </summary>
    Public Property SelectedAgencyId() As String
        Get
            Return mSelectedAgencyId
        End Get
        Set(ByVal value As String)
            mSelectedAgencyId = value
        End Set
    End Property

    Public Property SelectedServiceSiteId() As String
        Get
            Return mSelectedServiceSiteId
        End Get
        Set(ByVal value As String)
            mSelectedServiceSiteId = value
        End Set
    End Property
    Public Property SelectedGranteeId() As String
        Get
            Return mSelectedGranteeId
        End Get
        Set(ByVal value As String)
            mSelectedGranteeId = value
        End Set
    End Property
    ''' <summary>
    ''' Generates ReportData for the participation by category, priority and ethnicity report
    ''' </summary>
    Public Function GetReportData() As ReportData
        ' The order of steps matters: dates first, then a fresh table, the INSERT, the parameters,
        ' and the read-back, which needs the filled table; the drop comes last.
        Try

            'Populate relevant date values
            PopulateDateValues()

            'Get Closed CO MonthEnd YYYYMM value
            mlCO_CCYYMM = CLng(mProcessControl.CloseMonthEndDateYYYYMM)
            ' The current and prior month-end values come from the same process control object as
            ' the closed month-end, so all three describe one month-end cycle.
            mlISSD_CCYYMM = CLng(mProcessControl.CurrentMonthEndDateYYYYMM)
            ml30DY_CCYYMM = CLng(mProcessControl.PriorMonthEndDateYYYYMM)
            msMonthEndCODate = mProcessControl.CloseMonthEndDate
            ' A month-end run takes the current month and federal year straight from the process
            ' control; any other caller derives them from the month the user selected.
            If mInvokedFrom = InvokedFromTypeEnum.MONTH_END Then
                msMonthEndDate = mMonthEndDate
                msCurr_CCYYMM = mProcessControl.CurrentMonthEndDateYYYYMM
                msFedStartDate = mProcessControl.FederalCurrentYearStartDate
                msFedStart_CCYYMM = mProcessControl.FederalStartCCYYMM
                msFedYear_CCYY = mProcessControl.FederalYear
            Else
                msMonthEndDate = mMonthEndDate
                msCurr_CCYYMM = mSelectedYearMonth
                ' The selected year-month is passed to both shared helpers, so the federal start
                ' date and CCYYMM follow the chosen month rather than the current process month.
                msFedStartDate = Common.Utilities.DetermineFedStartDate(mProcessControl.FederalCurrentYearStartDate, mSelectedYearMonth)
                msFedStart_CCYYMM = Common.Utilities.DetermineFedStartCCYYMM(msFedStartDate, mSelectedYearMonth)
                ' The first four characters of the federal start CCYYMM are read as a year and one
                ' is added, so a start in year CCYY gives CCYY + 1, stored back as text through
                ' implicit conversion.
                msFedYear_CCYY = CDbl(Left(msFedStart_CCYYMM, 4)) + 1
            End If

            ' Each call uses its own table name, so runs at the same time do not share a table.
            tempTable = "dbo.CASE020_" & Guid.NewGuid().ToString("N")

            'build report output table
            DropTable(Trim(Replace(tempTable, "dbo.", "")))
            ' Must run before BuildSql, because the INSERT has no column list and relies on this
            ' table already existing with the same column order as the SELECT.
            CreateTempTable(tempTable)
            'populate report output table with data
            BuildSql(tempTable)

            'Set Crystal Report properties
            mReportData.SetReportParameters(CreateReportParameters())

            'Set Crystal ReportDataSet
            mReportData.SetReportData(GetDataSet())

            'drop worktable
            DropTempTable(tempTable)

            ' The Finally block still runs after this Return, so the work table is dropped before
            ' the caller receives the data.
            Return mReportData

        Catch ex As Exception
            Throw ex
        Finally
            ' Runs whether or not an earlier step threw, and also after DropTempTable has already
            ' been called on success. DropTable takes the name without the schema prefix.
            DropTable(Trim(Replace(tempTable, "dbo.", "")))
        End Try

    End Function
    'Create table to retrive Data
    Private Sub CreateTempTable(ByVal tempTable As String)
        Try
            ' The fourteen columns are in the same order as the SELECT built in BuildSql: six
            ' identity columns, priority text, ethnicity, race-ethnicity, then five counts.
            ' Reordering either side breaks the INSERT.
            Dim sqlString = "CREATE TABLE " & Trim(tempTable) & " ("
            sqlString = sqlString & " GranteeID VarChar(3) " & vbCrLf
            sqlString = sqlString & ", GranteeName VarChar(50) " & vbCrLf
            sqlString = sqlString & " ,AgencyId VarChar(3) " & vbCrLf
            sqlString = sqlString & ", AgencyName VarChar(50) " & vbCrLf
            sqlString = sqlString & " ,ServiceSiteId VarChar(3) " & vbCrLf
            sqlString = sqlString & ", ServiceSiteName VarChar(50) " & vbCrLf
            ' Holds text such as "Priority 3" or "Priority U".
            sqlString = sqlString & ", PriorityStatusText VarChar(20) " & vbCrLf
            ' One character, enough for an ethnicity code or the default '9'.
            sqlString = sqlString & ", Ethnicity VarChar(1) " & vbCrLf
            sqlString = sqlString & ", RaceEthnicity VarChar(3) " & vbCrLf
            ' The counts are whole-number SUM results; GetDataSet later converts them to Int32.
            sqlString = sqlString & ", InfantCount Numeric(9,0) " & vbCrLf
            sqlString = sqlString & ", ChildCount Numeric(9,0) " & vbCrLf
            sqlString = sqlString & ", PregnantCount	 Numeric(9,0) " & vbCrLf
            sqlString = sqlString & ", BFCount	 Numeric(9,0) " & vbCrLf
            sqlString = sqlString & ", NBFCount	 Numeric(9,0) " & vbCrLf
            sqlString = sqlString & " )"
            DBHelper.ExecuteNonQuery(sqlString)

        Catch ex As Exception
            Throw ex
        Finally
            ' The connection is closed only when no transaction is open, so a caller's transaction
            ' keeps its connection across these calls.
            If (DBHelper.inTransaction = False) Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If
        End Try

    End Sub
    'build Sql Statement for report data output 
    Private Sub BuildSql(ByVal tempTable As String)

        ' The INSERT…SELECT is assembled as one statement and run once at the end; the clauses
        ' below must stay in SELECT, FROM, WHERE, GROUP BY, ORDER BY order.
        Dim sqlString As New StringBuilder
        Try
            'insert query		
            sqlString.Append(" INSERT INTO " & tempTable).Append(vbCrLf)
            sqlString.Append("SELECT").Append(vbCrLf)
            ' mReportBy must be one of these four values. Otherwise no identity columns are
            ' appended, the SELECT yields only eight columns, and the INSERT into the
            ' fourteen-column table fails.
            If mReportBy = StateOfficeReportEnum.AGENCY Then
                If BusinessRules.GetIncludeGranteesEnabled() Then
                    sqlString.Append(" GC.GranteeID AS GranteeID,").Append(vbCrLf)
                    sqlString.Append(" G.Name AS GranteeName, ").Append(vbCrLf)
                Else
                    ' Levels the report does not break down by get the literal 'ZZZ'. Constants
                    ' need not appear in GROUP BY, so those levels collapse into one group.
                    sqlString.Append("'ZZZ' AS GranteeID,").Append(vbCrLf)
                    sqlString.Append("'ZZZ' AS GranteeName,").Append(vbCrLf)
                End If
                sqlString.Append("C.AgencyId  AS AgencyId,  ").Append(vbCrLf)
                sqlString.Append("A.NaME  As AgencyName,").Append(vbCrLf)
                sqlString.Append("'ZZZ' AS ServiceSiteId,").Append(vbCrLf)
                sqlString.Append("'ZZZ' AS ServiceSiteName,").Append(vbCrLf)
            ElseIf mReportBy = StateOfficeReportEnum.ServiceSite Then
                If BusinessRules.GetIncludeGranteesEnabled() Then
                    sqlString.Append(" GC.GranteeID AS GranteeID,").Append(vbCrLf)
                    sqlString.Append(" G.Name AS GranteeName, ").Append(vbCrLf)
                Else
                    sqlString.Append("'ZZZ' AS GranteeID,").Append(vbCrLf)
                    sqlString.Append("'ZZZ' AS GranteeName,").Append(vbCrLf)
                End If
                sqlString.Append("C.AgencyId  AS AgencyId,  ").Append(vbCrLf)
                sqlString.Append("A.NaME  As AgencyName,").Append(vbCrLf)
                sqlString.Append("  C.ServiceSiteId as ServiceSiteId , ").Append(vbCrLf)
                sqlString.Append(" S.ServiceSiteName as ServiceSiteName, ").Append(vbCrLf)
            ElseIf mReportBy = StateOfficeReportEnum.GRANTEE Then
                sqlString.Append(" GC.GranteeID AS GranteeID,").Append(vbCrLf)
                sqlString.Append(" G.Name AS GranteeName, ").Append(vbCrLf)
                sqlString.Append("'ZZZ' AS AgencyId,").Append(vbCrLf)
                sqlString.Append("'ZZZ' AS AgencyName,").Append(vbCrLf)
                sqlString.Append("'ZZZ' AS ServiceSiteId,").Append(vbCrLf)
                sqlString.Append("'ZZZ' AS ServiceSiteName,").Append(vbCrLf)
            ElseIf mReportBy = StateOfficeReportEnum.STATE_OFFICE Then
                sqlString.Append("'ZZZ' AS GranteeID,").Append(vbCrLf)
                sqlString.Append("'ZZZ' AS GranteeName,").Append(vbCrLf)
                sqlString.Append("'ZZZ' AS AgencyId,").Append(vbCrLf)
                sqlString.Append("'ZZZ' AS AgencyName,").Append(vbCrLf)
                sqlString.Append("'ZZZ' AS ServiceSiteId,").Append(vbCrLf)
                sqlString.Append("'ZZZ' AS ServiceSiteName,").Append(vbCrLf)
            End If
            ' A missing priority becomes "Priority U". A row whose priority is '2' gives "Priority
            ' 2".
            sqlString.Append("'Priority ' + ISNULL(C.Priority, 'U') AS PriorityStatusText,").Append(vbCrLf)
            ' Missing ethnicity defaults to '9', and missing race-ethnicity defaults to '999'. The
            ' same expressions are repeated verbatim in GROUP BY and ORDER BY.
            sqlString.Append(" ISNULL(RE.ETHNICITYCD, '9') AS Ethnicity,").Append(vbCrLf)
            sqlString.Append(" ISNULL(CE.RACEETHNICITY, '999') AS RaceEthnicity,").Append(vbCrLf)
            ' Each count adds 1 only when the row's participation month equals the selected
            ' year-month and its WIC status matches the letter. A row from another month still
            ' joins a group but adds 0, so a group can show all zeros.
            sqlString.Append(" Sum(Case when  (C.ParticipationCym = '" & SqlText(mSelectedYearMonth) & "'").Append(vbCrLf)
            sqlString.Append(" and C.WICSTATUS  = 'I') then 1 else 0 end )as InfantCount,").Append(vbCrLf)
            sqlString.Append(" Sum(Case when  (C.ParticipationCym = '" & SqlText(mSelectedYearMonth) & "'").Append(vbCrLf)
            sqlString.Append(" and C.WICSTATUS  = 'C') then 1 else 0 end )as ChildCount,").Append(vbCrLf)
            sqlString.Append(" Sum(Case when  (C.ParticipationCym = '" & SqlText(mSelectedYearMonth) & "'").Append(vbCrLf)
            sqlString.Append(" and C.WICSTATUS  = 'P') then 1 else 0 end )as PregnantCount,").Append(vbCrLf)
            sqlString.Append(" Sum(Case when  (C.ParticipationCym = '" & SqlText(mSelectedYearMonth) & "'").Append(vbCrLf)
            sqlString.Append(" and C.WICSTATUS  = 'B') then 1 else 0 end )as BFCount,").Append(vbCrLf)
            sqlString.Append(" Sum(Case when  (C.ParticipationCym = '" & SqlText(mSelectedYearMonth) & "'").Append(vbCrLf)
            sqlString.Append(" and C.WICSTATUS  = 'N') then 1 else 0 end )as NBFCount").Append(vbCrLf)
            ' CaseloadCount drives the query; the enrollment and race-ethnicity joins are outer
            ' joins, so a participant without an enrollment row is still counted.
            sqlString.Append("from CaseloadCount C ").Append(vbCrLf)
            sqlString.Append("LEFT JOIN   CASELOADCOUNTENROLLMENT as ce on c.STATEWICID = ce.STATEWICID and c.PARTICIPATIONCYM = ce.PARTICIPATIONCYM and c.PROGRAMCODE = ce.PROGRAMCODE ").Append(vbCrLf)
            sqlString.Append("LEFT JOIN   PRIORITYPERWICSTATUS P ON  P. Priority= C.Priority AND P.WICSTATUS=C.WICSTATUS").Append(vbCrLf)
            ' This join goes through the enrollment row. When no enrollment row matches, RE is
            ' null too, and the ISNULL defaults '9' and '999' apply.
            sqlString.Append("LEFT JOIN   RACEETHNICITY RE ON  CE.RACEETHNICITY= RE.WICRACEETHNICITYCD").Append(vbCrLf)
            ' These are inner joins, so rows whose agency and service site have no ServiceSite
            ' row, or whose agency is hidden, are left out of every count.
            sqlString.Append("JOIN ServiceSite S ON C.SERVICESITEID =S.SERVICESITEID ").Append(vbCrLf)
            sqlString.Append("AND C.AGENCYID =S.AGENCYID ").Append(vbCrLf)
            sqlString.Append("JOIN AGENCY A ON  C.AGENCYID =A.AGENCYID AND A.HIDDENAGENCY='N'").Append(vbCrLf)
            ' With grantees enabled, each GRANTEECLINIC row for an agency repeats that agency's
            ' caseload rows. Without the grantee filter below, an agency linked to two grantees is
            ' counted under both.
            If BusinessRules.GetIncludeGranteesEnabled() Then
                sqlString.Append("JOIN	GRANTEECLINIC GC ON GC.AGENCYID =C.AGENCYID").Append(vbCrLf)
                sqlString.Append("JOIN	Grantee G ON GC.GRANTEEID =G.GRANTEEID ").Append(vbCrLf)
            End If

            ' Only program code '0' rows that were reported this month are considered, for every
            ' report type.
            sqlString.Append(" WHERE C.PROGRAMCODE='0' AND C.RPTEDTHISMONTH = 'Y' ").Append(vbCrLf)
            If mReportBy = StateOfficeReportEnum.ServiceSite Then
                sqlString.Append("  AND C.AgencyId = '" & SqlText(mSelectedAgencyId) & "'").Append(vbCrLf)
                sqlString.Append(" and C.ServiceSiteId = '" & SqlText(mSelectedServiceSiteId) & "'").Append(vbCrLf)
            End If
            If mReportBy = StateOfficeReportEnum.AGENCY Then
                sqlString.Append("  AND  C.AgencyId = '" & SqlText(mSelectedAgencyId) & "'").Append(vbCrLf)
            End If
            ' The grantee filter is applied for every report type except state office whenever
            ' grantees are enabled, so SelectedGranteeId must be set then as well.
            If BusinessRules.GetIncludeGranteesEnabled And mReportBy <> StateOfficeReportEnum.STATE_OFFICE Then
                sqlString.Append("  AND  G.GranteeId='" & SqlText(mSelectedGranteeId) & "'").Append(vbCrLf)
            End If
            ' The GROUP BY must list every non-constant SELECT expression. The comma handling
            ' below depends on which parts come first in the list.
            sqlString.Append("group by ").Append(vbCrLf)
            If mReportBy = StateOfficeReportEnum.AGENCY Or mReportBy = StateOfficeReportEnum.ServiceSite Then
                sqlString.Append(" C.AgencyId ").Append(vbCrLf)
                sqlString.Append(" ,A.Name ").Append(vbCrLf)
            End If
            If mReportBy = StateOfficeReportEnum.ServiceSite Then

                sqlString.Append(",C.ServiceSiteId ").Append(vbCrLf)
                sqlString.Append(" ,S.ServiceSiteName ").Append(vbCrLf)
            End If
            If BusinessRules.GetIncludeGranteesEnabled And mReportBy <> StateOfficeReportEnum.STATE_OFFICE Then

                ' In grantee mode the grantee columns open the list, so no leading comma is
                ' written; in agency or service-site mode they follow the agency columns and need
                ' one.
                If mReportBy <> StateOfficeReportEnum.GRANTEE Then
                    'if report by Clinic, then necessary to insert a comma here.
                    sqlString.Append(",")
                End If
                sqlString.Append(" GC.GranteeId").Append(vbCrLf)
                sqlString.Append(" ,G.Name").Append(vbCrLf)
            End If
            ' The state-office list starts with these three expressions, so no comma is written.
            ' For a service-site run with grantees, the list is C.AgencyId, A.Name,
            ' C.ServiceSiteId, S.ServiceSiteName, GC.GranteeId, G.Name, then these three.
            If mReportBy <> StateOfficeReportEnum.STATE_OFFICE Then
                sqlString.Append(" ,ISNULL(RE.ETHNICITYCD, '9'), 'Priority ' + ISNULL(C.Priority, 'U'), ISNULL(CE.RACEETHNICITY, '999') " & vbCrLf)
            Else
                sqlString.Append(" ISNULL(RE.ETHNICITYCD, '9'),'Priority ' + ISNULL(C.Priority, 'U'), ISNULL(CE.RACEETHNICITY, '999') " & vbCrLf)
            End If
            ' The ORDER BY repeats the GROUP BY list. GetDataSet sorts again when it reads the
            ' table, by Ethnicity and then PriorityStatusText.
            sqlString.Append("Order by ").Append(vbCrLf)
            If mReportBy = StateOfficeReportEnum.AGENCY Or mReportBy = StateOfficeReportEnum.ServiceSite Then
                sqlString.Append(" C.AgencyId ").Append(vbCrLf)
                sqlString.Append(" ,A.Name ").Append(vbCrLf)

            End If
            If mReportBy = StateOfficeReportEnum.ServiceSite Then
                sqlString.Append(",C.ServiceSiteId ").Append(vbCrLf)
                sqlString.Append(" ,S.ServiceSiteName ").Append(vbCrLf)
            End If


            If BusinessRules.GetIncludeGranteesEnabled And mReportBy <> StateOfficeReportEnum.STATE_OFFICE Then
                If mReportBy <> StateOfficeReportEnum.GRANTEE Then
                    'if report by Clinic, then necessary to insert a comma here.
                    sqlString.Append(",")
                End If
                sqlString.Append(" GC.GranteeId").Append(vbCrLf)
                sqlString.Append(" ,G.Name").Append(vbCrLf)
            End If
            If mReportBy <> StateOfficeReportEnum.STATE_OFFICE Then
                sqlString.Append(" ,ISNULL(RE.ETHNICITYCD, '9'), 'Priority ' + ISNULL(C.Priority, 'U'), ISNULL(CE.RACEETHNICITY, '999') " & vbCrLf)
            Else
                sqlString.Append(" ISNULL(RE.ETHNICITYCD, '9'),'Priority ' + ISNULL(C.Priority, 'U'), ISNULL(CE.RACEETHNICITY, '999') " & vbCrLf)
            End If

            ' Runs the single INSERT…SELECT against the work table created earlier; any SQL error
            ' is rethrown to GetReportData.
            DBHelper.ExecuteNonQuery(sqlString.ToString)

        Catch ex As Exception
            Throw ex
        Finally
            If (DBHelper.inTransaction = False) Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If
        End Try
    End Sub

    'doubles single quotes so a value can stand inside a SQL string literal
    Private Function SqlText(ByVal value As String) As String
        ' Each quote becomes two, so O'Neil becomes O''Neil and stays inside one quoted literal
        ' when concatenated into SQL.
        Return Replace(value, "'", "''")
    End Function

    ''' <summary>
    ''' drop work table
    ''' </summary>
    Private Sub DropTempTable(ByVal tempTable As String)
        Try
            Dim sqlString As String
            ' Takes the schema-qualified name, unlike DropTable, which receives the name with
            ' "dbo." removed.
            sqlString = "DROP TABLE " & tempTable
            DBHelper.ExecuteNonQuery(sqlString)
        Catch ex As Exception
            Throw ex
        Finally
            If (DBHelper.inTransaction = False) Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Create report parameters
    ''' </summary>
    Private Function CreateReportParameters() As ReportParameter()

        Dim reportParameters() As ReportParameter
        ' The array has exactly three slots, so a fourth parameter needs this size raised as well.
        reportParameters = Array.CreateInstance(New ReportParameter().GetType, 3)


        reportParameters(0) = New ReportParameter

        reportParameters(0).Name = RPTHEADINGPARAMETER

        reportParameters(0).Value = mReportHeading

        reportParameters(1) = New ReportParameter

        reportParameters(1).Name = REPORTPERIODPARAMETER
        ' The month name and four-digit year of the month-end date are used, so a month-end in
        ' March gives "Month of March" followed by its year.
        reportParameters(1).Value = "Month of " & MonthName(Month(mMonthEndDate), False) & " " & CStr(Year(mMonthEndDate))

        reportParameters(2) = New ReportParameter
        reportParameters(2).Name = USERNAME
        ' A missing staff member is replaced by an empty string, so the USERNAME parameter always
        ' carries a string. This also changes the shared mStaffMember field.
        If mStaffMember Is Nothing Then
            mStaffMember = ""
        End If
        reportParameters(2).Value = mStaffMember

        Return reportParameters

    End Function

    Private Function GetDataSet() As DataSet
        Dim resultDataSet As DataSet
        Dim ds As DataSet
        Dim newColumn As DataColumn
        Dim targetRow As DataRow
        Dim dt As DataTable
        Dim row As DataRow
        Dim columnIndex As Integer

        ' Reads the whole work table through the tempTable field, sorted by Ethnicity and then
        ' priority text, so rows reach the report grouped by ethnicity code.
        Try
            'get data from temp table
            ds = DBHelper.ExecuteDataSet("SELECT * FROM " & tempTable & " ORDER BY " & _
                          "Ethnicity ASC, PriorityStatusText ASC")
            'name table
            ds.Tables(0).TableName = "ParticipationByPriority_ttx"

            'set Crystal report name 
            mReportData.ReportName = msREPORT_NAME

            'create new dataset to hold column formated and sorted datatable
            resultDataSet = New DataSet()

            'create new table
            dt = New DataTable()
            ' The result table keeps the same name as the source table.
            dt.TableName = "ParticipationByPriority_ttx"

            'add columns

            'GranteeId
            newColumn = New DataColumn()
            newColumn.ColumnName = "GranteeId"
            newColumn.DataType = System.Type.GetType("System.String")
            newColumn.MaxLength = 3
            dt.Columns.Add(newColumn)

            'GranteeName
            newColumn = New DataColumn()
            newColumn.ColumnName = "GranteeName"
            newColumn.DataType = System.Type.GetType("System.String")
            newColumn.MaxLength = 50
            dt.Columns.Add(newColumn)

            'AgencyId
            newColumn = New DataColumn()
            newColumn.ColumnName = "AgencyId"
            newColumn.DataType = System.Type.GetType("System.String")
            newColumn.MaxLength = 3
            dt.Columns.Add(newColumn)

            'AgencyName
            newColumn = New DataColumn()
            newColumn.ColumnName = sAGENCYNAME
            newColumn.DataType = System.Type.GetType("System.String")
            newColumn.MaxLength = 50
            dt.Columns.Add(newColumn)

            'ServiceSiteId
            newColumn = New DataColumn()
            ' The name comes from CaseloadCountEnrollmentServiceSiteId, and it must match a
            ' work-table column name, because the copy below reads each value by the target
            ' column's name.
            newColumn.ColumnName = CaseloadCountEnrollmentServiceSiteId
            newColumn.DataType = System.Type.GetType("System.String")
            newColumn.MaxLength = 3
            dt.Columns.Add(newColumn)

            'ServiceSiteName
            newColumn = New DataColumn()
            newColumn.ColumnName = "ServiceSiteName"
            newColumn.DataType = System.Type.GetType("System.String")
            newColumn.MaxLength = 50
            dt.Columns.Add(newColumn)

            'PriorityStatusText
            newColumn = New DataColumn()
            newColumn.ColumnName = "PriorityStatusText"
            newColumn.DataType = System.Type.GetType("System.String")
            ' Ten characters fit "Priority " plus one character, such as "Priority U". A longer
            ' value assigned in the copy loop would make the assignment throw.
            newColumn.MaxLength = 10
            dt.Columns.Add(newColumn)

            'Ethnicity
            newColumn = New DataColumn()
            newColumn.ColumnName = "Ethnicity"
            newColumn.DataType = System.Type.GetType("System.String")
            ' The source column is one character, so this limit of three is never reached by
            ' values from the work table.
            newColumn.MaxLength = 3
            dt.Columns.Add(newColumn)

            'RaceEthnicity
            newColumn = New DataColumn()
            newColumn.ColumnName = "RaceEthnicity"
            ' The work table holds race-ethnicity as text. The DataRow assignment converts it, so
            ' "999" becomes the integer 999, and a non-numeric code would fail the conversion.
            newColumn.DataType = System.Type.GetType("System.Int32")
            dt.Columns.Add(newColumn)

            'InfantCount
            newColumn = New DataColumn()
            newColumn.ColumnName = "InfantCount"
            ' The Numeric(9,0) sums arrive as decimals and are converted to Int32 on assignment.
            newColumn.DataType = System.Type.GetType("System.Int32")
            dt.Columns.Add(newColumn)

            'ChildCount
            newColumn = New DataColumn()
            newColumn.ColumnName = "ChildCount"
            newColumn.DataType = System.Type.GetType("System.Int32")
            dt.Columns.Add(newColumn)

            'PregnantCount
            newColumn = New DataColumn()
            newColumn.ColumnName = "PregnantCount"
            newColumn.DataType = System.Type.GetType("System.Int32")
            dt.Columns.Add(newColumn)

            'BFCount
            newColumn = New DataColumn()
            newColumn.ColumnName = "BFCount"
            newColumn.DataType = System.Type.GetType("System.Int32")
            dt.Columns.Add(newColumn)

            'NBFCount
            newColumn = New DataColumn()
            newColumn.ColumnName = "NBFCount"
            newColumn.DataType = System.Type.GetType("System.Int32")
            dt.Columns.Add(newColumn)

            'now copy the retrieved data to the correctly laid out table
            'assume column sequence matches and only the column name may 
            'vary - if this is not the case, iterate through the columns
            ' instead of referencing them by index
            For Each row In ds.Tables(0).Rows
                ' One target row is created per source row, so row count and order match the
                ' sorted query result.
                targetRow = dt.NewRow()

                ' The index runs over the source column count but selects target columns. Each
                ' value is fetched from the source row by the target column's name, so matching
                ' names, not positions, decide the copy; a name missing from the source throws.
                For columnIndex = 0 To ds.Tables(0).Columns.Count - 1
                    ' Column lookup by name falls back to a case-insensitive match, which is how
                    ' "GranteeId" here finds the work-table column "GranteeID".
                    targetRow(CStr(dt.Columns(columnIndex).ColumnName)) = row(CStr(dt.Columns(columnIndex).ColumnName))
                Next columnIndex

                'add row when done
                dt.Rows.Add(targetRow)
            Next row

            'add table to dataset 
            resultDataSet.Tables.Add(dt)

            'return dataset
            Return resultDataSet


        Catch ex As Exception
            ' A failure in the read or copy propagates to GetReportData, whose Finally still drops
            ' the work table.
            Throw ex
        Finally
            If (DBHelper.inTransaction = False) Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If
        End Try


    End Function

End Class
