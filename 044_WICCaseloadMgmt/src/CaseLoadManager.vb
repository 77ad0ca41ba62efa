' Reads dual enrollment, dual participation and statewide education contact data and returns each
' result as a typed business-object collection. Each public method runs its own query through the
' shared DBHelper: a mapping-driven Search, SQL text built in code or loaded from the database, or
' a stored procedure. Result rows are then copied into list items. The methods keep no state of
' their own beyond DBHelper, and no call order is needed between them. The first four close the
' connection in Finally unless DBHelper reports an open transaction, and the last one leaves
' cleanup to modSqlCommand.Close.
Imports System.Data
Imports DRALENIA.BPDS.BusinessObjectCollection
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.DataAccess.DBHelper
Imports System.Text
Imports WIC.HelperModule.Utilities


Imports WIC.Common
Imports WIC.CaseloadMgmt.Mapping
Imports System.Data.SqlClient
Imports WIC.ReportGen.ReportBPManager


Partial Public Class CaseLoadManager
    Inherits BusinessManagerBase

#Region "Variables and Constants"
    'The value of All from the ddlDespReason .aspx Page
    Private Const AllRecords As String = "all"
    'The text for All from the ddlDespReason .aspx Page
    Private Const AllText As String = "(all)"
    'The month when the fiscal year changes 
    Private Const FiscalYearChangeMonth As Integer = 10
#End Region

#Region "Get"

    ''----------------------------------------------------------------------------
    ''
    '' Description: 
    ''  this function will return Dual Enrollment records from database
    ''----------------------------------------------------------------------------
    Public Function GetDualEnrollmentItems(ByVal Month As Integer, ByVal Year As Integer) As DualEnrollmentListItems
        ' The collection is returned as is, and may be empty when the search matches no rows for
        ' the period.
        Dim items As New DualEnrollmentListItems
        Dim filters As New Filters

        ' The filter value joins the year to a two-digit month and is compared with
        ' DualEnrollPrintCYM. For example, Year 2019 and Month 3 become "2019" & "03", which is
        ' 201903. Month is not range-checked, so 13 gives 201913.
        Try
            'set filter
            filters.Add(New Filter("DualEnrollPrintCYM", OperatorType.Equal, CInt(Year.ToString + Month.ToString.PadLeft(2, "0"c))), ComparerType.And)
            'Do the search, hydrate the item and set to result
            DBHelper.Search(DualEnrollmentListItemMapping.GetMappings, items, filters)

        Catch ex As Exception
            ' Errors from the search reach the caller, but only after the Finally block below has
            ' run.
            Throw ex
        Finally
            filters = Nothing
            ' While DBHelper is in a transaction the connection stays open, so a caller's
            ' transaction can span several of these calls. Otherwise an open connection is closed
            ' here.
            If Not DBHelper.inTransaction Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If
        End Try
        Return items
    End Function

    '----------------------------------------------------------------------------
    '
    ' Description: 
    '  this function will return Dual Participation Cases 
    '  from database for the current user's agency
    '  sorted by Agency ID ascending
    '  and within each Agency ID total from LastName ascending
    '----------------------------------------------------------------------------
    Public Function GetDualPartcipationCasesItems(Optional ByVal FromMonthEnd As Boolean = False, Optional ByVal YearMonth As Integer = 0) As DualParticipationCasesListItems
        Dim items As New DualParticipationCasesListItems
        Dim rDataSet As DataSet = New DataSet
        Dim _StrBuilder As New StringBuilder

        ' The query pairs each DuplicateEnrollParticipation row F with its mirror row F2. Both
        ' members' details are joined in, once per side of the pair.
        Try
            'Added new columns for Dual Participation Data Exchange
            _StrBuilder.Append("SELECT TOP 100 PERCENT")
            ' Columns ending in 1 describe the member in F.StateWICID1, and those ending in 2
            ' describe the member in F.StateWICID2. These aliases must match the column names read
            ' back in the row loop below.
            _StrBuilder.Append("                F.PARTAgencyID                AS AgencyID1," + vbCrLf)
            _StrBuilder.Append("                A1.Name                     AS AgencyName," + vbCrLf)
            _StrBuilder.Append("                F.PartInvestigationCD       AS PartInvestigationCD1," + vbCrLf)
            _StrBuilder.Append("                F.PartInvestigationDT       AS PartInvestigationDT1," + vbCrLf)
            _StrBuilder.Append("                F.PartServiceSiteID         AS ServiceSite1," + vbCrLf)
            _StrBuilder.Append("                F.StateWICID1,")
            _StrBuilder.Append("                M1.WICStatus                AS WICStatus1," + vbCrLf)
            _StrBuilder.Append("                F.ParticipationCYM          AS ParticipationCYM1," + vbCrLf)
            _StrBuilder.Append("                C1.CertEffectiveDate        AS CertEffectiveDate1," + vbCrLf)
            ' Turns a yyyymm integer into the first day of that month. ParticipationCYM 202307
            ' gives '2023' from the left four characters and '07' from characters 5 and 6, so
            ' '2023-07-01' is cast to DATE. This needs a six-digit value, and a null month gives a
            ' null date.
            _StrBuilder.Append("                CAST(CONVERT(VARCHAR,left(F.ParticipationCYM,4))+ '-' + Substring(CONVERT(VARCHAR,F.ParticipationCYM),5,2) + '-' + '01'   AS DATE)       AS PartStartDate1," + vbCrLf)
            _StrBuilder.Append("                CAST(CONVERT(VARCHAR,left(F2.ParticipationCYM,4))+ '-' + Substring(CONVERT(VARCHAR,F2.ParticipationCYM),5,2) + '-' + '01'   AS DATE)  AS PartStartDate2," + vbCrLf)
            _StrBuilder.Append("                F.Gender1," + vbCrLf)
            _StrBuilder.Append("                F.DateOfBirth1," + vbCrLf)
            ' A member whose WICStatus is B, P or N gets an empty foster value. Any other status
            ' takes FosterParents, with null turned into an empty string.
            _StrBuilder.Append("                CASE M1.WICStatus" + vbCrLf)
            _StrBuilder.Append("                    WHEN 'B' THEN ''" + vbCrLf)
            _StrBuilder.Append("                    WHEN 'P' THEN ''" + vbCrLf)
            _StrBuilder.Append("                    WHEN 'N' THEN ''" + vbCrLf)
            _StrBuilder.Append("                    ELSE ISNULL(M1.FosterParents,'')" + vbCrLf)
            _StrBuilder.Append("                END                         AS LivFstr1," + vbCrLf)
            _StrBuilder.Append("                AN1.WeightPounds            AS WeightPounds1," + vbCrLf)
            _StrBuilder.Append("                AN1.WeightOunces            AS WeightOunces1," + vbCrLf)
            _StrBuilder.Append("                F.LastName1," + vbCrLf)
            _StrBuilder.Append("                F.FirstName1," + vbCrLf)
            _StrBuilder.Append("                ISNULL(F.MiddleInitial1,'') MiddleInitial1," + vbCrLf)
            _StrBuilder.Append("                ISNULL(H1.AuthRepLastName,'')          AS AuthLastName1," + vbCrLf)
            _StrBuilder.Append("                ISNULL(H1.AuthRepFirstName,'')         AS AuthFirstName1," + vbCrLf)
            _StrBuilder.Append("                ISNULL(H1.AuthRepMiddleInitial,'')     AS MidInitial1," + vbCrLf)
            _StrBuilder.Append("                H1.Address                  AS Address1," + vbCrLf)
            _StrBuilder.Append("                L1.Name                     AS City1," + vbCrLf)
            ' Agency, investigation fields, service site and participation month for member 2 come
            ' from the mirror row F2. Member 2's ID, gender, birth date and names come from F.
            _StrBuilder.Append("                F2.PartAgencyID                 AS AgencyID2," + vbCrLf)
            _StrBuilder.Append("                F2.PartInvestigationCD       AS PartInvestigationCD2," + vbCrLf)
            ' This column is aliased without the 2 suffix, so the loop reads it back as
            ' PartInvestigationDT.
            _StrBuilder.Append("                F2.PartInvestigationDT       AS PartInvestigationDT," + vbCrLf)
            _StrBuilder.Append("                F2.PartServiceSiteID            AS ServiceSite2," + vbCrLf)
            _StrBuilder.Append("                F.StateWICID2," + vbCrLf)
            _StrBuilder.Append("                M2.WICStatus                AS WICStatus2," + vbCrLf)
            _StrBuilder.Append("                F2.ParticipationCYM         AS ParticipationCYM2," + vbCrLf)
            _StrBuilder.Append("                C2.CertEffectiveDate        AS CertEffectiveDate2," + vbCrLf)
            _StrBuilder.Append("                F.Gender2," + vbCrLf)
            _StrBuilder.Append("                F.DateOfBirth2," + vbCrLf)
            _StrBuilder.Append("                CASE M2.WICStatus" + vbCrLf)
            _StrBuilder.Append("                    WHEN 'B' THEN ''" + vbCrLf)
            _StrBuilder.Append("                    WHEN 'P' THEN ''" + vbCrLf)
            _StrBuilder.Append("                    WHEN 'N' THEN ''" + vbCrLf)
            _StrBuilder.Append("                    ELSE ISNULL(M2.FosterParents,'')" + vbCrLf)
            _StrBuilder.Append("                END                         AS LivFstr2," + vbCrLf)
            ' These two columns keep their table names, so the loop reads member 2's weight as
            ' WeightPounds and WeightOunces.
            _StrBuilder.Append("                AN2.WeightPounds," + vbCrLf)
            _StrBuilder.Append("                AN2.WeightOunces," + vbCrLf)
            _StrBuilder.Append("                F.LastName2," + vbCrLf)
            _StrBuilder.Append("                F.FirstName2," + vbCrLf)
            _StrBuilder.Append("                ISNULL(F.MiddleInitial2,'') MiddleInitial2," + vbCrLf)
            _StrBuilder.Append("                ISNULL(H2.AuthRepLastName,'')          AS AuthLastName2," + vbCrLf)
            _StrBuilder.Append("                ISNULL(H2.AuthRepFirstName,'')         AS AuthFirstName2," + vbCrLf)
            _StrBuilder.Append("                ISNULL(H2.AuthRepMiddleInitial,'')     AS MidInitial2," + vbCrLf)
            _StrBuilder.Append("                H2.Address                  AS Address2," + vbCrLf)
            _StrBuilder.Append("                L2.Name                     AS City2" + vbCrLf)
            _StrBuilder.Append("FROM            DuplicateEnrollParticipation    F" + vbCrLf)
            _StrBuilder.Append("--- Records for Member 1 ------------------------------------------------------------------------------------------" + vbCrLf)
            ' Inner joins to Member, Household, LocalMunicipality and Agency drop any pair whose
            ' member 1 lacks a matching row in one of them.
            _StrBuilder.Append("JOIN            Member                          M1  ON  F.StateWICID1                         = M1.StateWICID" + vbCrLf)
            _StrBuilder.Append("JOIN            Household                       H1  ON  M1.HouseholdID                        = H1.HouseholdID" + vbCrLf)
            _StrBuilder.Append("JOIN            LocalMunicipality               L1  ON  H1.LocalMunicipalityID                = L1.LocalMunicipalityID" + vbCrLf)
            _StrBuilder.Append("JOIN            Agency                          A1  ON  F.PARTAgencyID                           = A1.AgencyID" + vbCrLf)
            _StrBuilder.Append("LEFT JOIN       Child                           CH1 ON  F.StateWICID1                         = CH1.StateWICID" + vbCrLf)
            ' This inner join uses each member's latest non-null CertEffectiveDate. A pair is
            ' returned only when the member has at least one certification with an effective date.
            _StrBuilder.Append("JOIN           (SELECT     StateWICID," + vbCrLf)
            _StrBuilder.Append("                            MAX(CertEffectiveDate) AS CertEffectiveDate" + vbCrLf)
            _StrBuilder.Append("                FROM       CertContact" + vbCrLf)
            _StrBuilder.Append("                WHERE" & vbTab & vbTab & "CertEffectiveDate IS NOT NULL" & vbCrLf)
            _StrBuilder.Append("                GROUP BY   StateWICID)         C1  ON  F.StateWICID1                         = C1.StateWICID" + vbCrLf)
            ' The left join picks the anthropometric row whose MeasurementDate equals the member's
            ' latest one. With no measurements the weight columns are null. If several rows share
            ' the latest date, each one yields its own result row.
            _StrBuilder.Append("LEFT JOIN       AnthropContact                  AN1 ON  F.StateWICID1                         = AN1.StateWICID" + vbCrLf)
            _StrBuilder.Append("                                                    AND (SELECT MAX(B.MeasurementDate)" + vbCrLf)
            _StrBuilder.Append("                                                         FROM   AnthropContact B" + vbCrLf)
            _StrBuilder.Append("                                                         WHERE  M1.StateWICID = B.StateWICID) = AN1.MeasurementDate" + vbCrLf)
            _StrBuilder.Append("-------- Records for Member 2 ------------------------------------------------------------------------------------------" + vbCrLf)
            ' Member 2 gets the same inner joins, except Agency, which is taken only for member 1.
            _StrBuilder.Append("JOIN            Member                          M2  ON  F.StateWICID2                         = M2.StateWICID" + vbCrLf)
            _StrBuilder.Append("JOIN            Household                       H2  ON  M2.HouseholdID                        = H2.HouseholdID" + vbCrLf)
            _StrBuilder.Append("JOIN            LocalMunicipality               L2  ON  H2.LocalMunicipalityID                = L2.LocalMunicipalityID" + vbCrLf)
            _StrBuilder.Append("LEFT JOIN       Child                           CH2 ON  F.StateWICID2                         = CH2.StateWICID" + vbCrLf)
            _StrBuilder.Append("JOIN            (SELECT     StateWICID," + vbCrLf)
            _StrBuilder.Append("                            MAX(CertEffectiveDate) AS CertEffectiveDate" + vbCrLf)
            _StrBuilder.Append("                 FROM       CertContact" + vbCrLf)
            _StrBuilder.Append("                 WHERE" & vbTab & vbTab & "CertEffectiveDate IS NOT NULL" & vbCrLf)
            _StrBuilder.Append("                 GROUP BY   StateWICID)         C2  ON  F.StateWICID2                         = C2.StateWICID" + vbCrLf)
            _StrBuilder.Append("LEFT JOIN        AnthropContact                  AN2 ON  F.StateWICID2                         = AN2.StateWICID" + vbCrLf)
            _StrBuilder.Append("                                                    AND (SELECT MAX(B.MeasurementDate)" + vbCrLf)
            _StrBuilder.Append("                                                         FROM   AnthropContact B" + vbCrLf)
            _StrBuilder.Append("                                                         WHERE  M2.StateWICID = B.StateWICID) = AN2.MeasurementDate" + vbCrLf)
            ' This self-join on the swapped ID pair keeps a row for (A, B) only when a row for (B,
            ' A) also exists. Both rows satisfy the join, so each such pair comes back twice, once
            ' from each member's side.
            _StrBuilder.Append("JOIN             DuplicateEnrollParticipation F2 ON F.STATEWICID1 =F2.STATEWICID2  and F.STATEWICID2 =F2.STATEWICID1  " + vbCrLf)
            _StrBuilder.Append("WHERE      " + vbCrLf)
            ' Both branches keep pairs where at least one side has no investigation code and both
            ' sides have an agency. The month-end branch also limits rows to one reported
            ' year-month.
            If FromMonthEnd = True Then
                _StrBuilder.Append("              (F.PartInvestigationCD IS  NULL OR F2.PartInvestigationCD  IS NULL) " + vbCrLf)
                ' YearMonth is written into the SQL text as a number. With the default 0 and
                ' FromMonthEnd True, the condition becomes PartCYMLastReported = 0.
                _StrBuilder.Append(" AND         F.PartCYMLastReported= " & YearMonth & vbCrLf)
                _StrBuilder.Append(" AND              (F.PARTAgencyID  IS NOT NULL AND  F2.PARTAgencyID IS NOT NULL)  " + vbCrLf)
                ' Agency IDs are cast to INTEGER so that 9 sorts before 10. Every PARTAgencyID in
                ' the result must be numeric text, or the query raises a conversion error.
                _StrBuilder.Append("ORDER BY     CAST(F.PARTAgencyID  AS INTEGER) ASC,  F.PartCYMLastReported DESC, F.LastName1 ASC,  F.StateWICID1 ASC" + vbCrLf)
            Else
                _StrBuilder.Append("              ((F.PartInvestigationCD IS  NULL OR F2.PartInvestigationCD  IS NULL))" + vbCrLf)
                _StrBuilder.Append("AND              F.PARTAgencyID  IS NOT NULL AND  F2.PARTAgencyID IS NOT NULL  " + vbCrLf)
                ' Without month-end filtering, rows sort by agency, then by member 1's last name,
                ' then by ID, so the two mirror rows of a pair usually land apart.
                _StrBuilder.Append("ORDER BY     CAST( F.PartAgencyID   AS INTEGER) ASC,  F.LastName1 ASC,  F.StateWICID1 ASC" + vbCrLf)
            End If

            ' Only the first table of the result is read, and each of its rows becomes one
            ' DualParticipationCasesListItem.
            rDataSet = DBHelper.ExecuteDataSet(_StrBuilder.ToString)
            Dim searchResultRow As DataRow

            For Each searchResultRow In rDataSet.Tables(0).Rows
                Dim Item As New DualParticipationCasesListItem()
                With Item
                    ' Columns that can be null are guarded, so the item keeps its default value.
                    ' The other columns are assigned straight from the row with no null check.
                    If Not searchResultRow("AgencyID1") Is DBNull.Value Then
                        .AgencyId1 = searchResultRow("AgencyID1")
                    End If
                    .AgencyName1 = searchResultRow("AgencyName")
                    'Added new columns for Dual Participation Data Exchange
                    If Not searchResultRow("PartInvestigationCD1") Is DBNull.Value Then
                        .PartInvestigationCode1 = searchResultRow("PartInvestigationCD1")
                    End If
                    If Not searchResultRow("PartInvestigationDT1") Is DBNull.Value Then
                        .PartInvestigationDate1 = searchResultRow("PartInvestigationDT1")
                    End If
                    If Not searchResultRow("ServiceSite1") Is DBNull.Value Then
                        .ServiceSiteId1 = searchResultRow("ServiceSite1")
                    End If
                    .StateWicId1 = searchResultRow("StateWICID1")
                    .WicStatus1 = searchResultRow("WICStatus1")
                    If Not searchResultRow("ParticipationCYM1") Is DBNull.Value Then
                        .ParticipationCYM1 = searchResultRow("ParticipationCYM1")
                    End If
                    ' This value is never null here, because C1 keeps only non-null effective
                    ' dates.
                    .CertEffectiveDate1 = searchResultRow("CertEffectiveDate1")
                    ' PartStartDate1 stays at its default when ParticipationCYM1 is null, since
                    ' the SQL cast then yields null.
                    If Not searchResultRow("PartStartDate1") Is DBNull.Value Then
                        .PartStartDate1 = searchResultRow("PartStartDate1")
                    End If
                    If Not searchResultRow("PartStartDate2") Is DBNull.Value Then
                        .PartStartDate2 = searchResultRow("PartStartDate2")
                    End If
                    .Gender1 = searchResultRow("Gender1")
                    .DateOfBirth1 = searchResultRow("DateOfBirth1")
                    ' This is never DBNull, because the CASE expression returns either an empty
                    ' string or ISNULL(FosterParents, '').
                    .LivFoster1 = searchResultRow("LivFstr1")
                    If Not searchResultRow("WeightPounds1") Is DBNull.Value Then
                        .WeightPounds1 = searchResultRow("WeightPounds1")
                    End If
                    If Not searchResultRow("WeightOunces1") Is DBNull.Value Then
                        .WeightOunces1 = searchResultRow("WeightOunces1")
                    End If
                    .LastName1 = searchResultRow("LastName1")
                    .FirstName1 = searchResultRow("FirstName1")
                    ' The middle initial and the authorized representative's names are wrapped in
                    ' ISNULL in the SQL, so these reads always get a string.
                    .MiddleInitial1 = searchResultRow("MiddleInitial1")
                    .AuthLastName1 = searchResultRow("AuthLastName1")
                    .AuthFirstName1 = searchResultRow("AuthFirstName1")
                    .AuthMiddleInitial1 = searchResultRow("MidInitial1")
                    .Address1 = searchResultRow("Address1")
                    .City1 = searchResultRow("City1")
                    ' This is read without a null check because the WHERE clause requires
                    ' F2.PARTAgencyID to be non-null.
                    .AgencyId2 = searchResultRow("AgencyID2")
                    'Added new columns for Dual Participation Data Exchange
                    If Not searchResultRow("PartInvestigationCD2") Is DBNull.Value Then
                        .PartInvestigationCode2 = searchResultRow("PartInvestigationCD2")
                    End If
                    If Not searchResultRow("PartInvestigationDT") Is DBNull.Value Then
                        .PartInvestigationDate2 = searchResultRow("PartInvestigationDT")
                    End If
                    If Not searchResultRow("ServiceSite2") Is DBNull.Value Then
                        .ServiceSiteId2 = searchResultRow("ServiceSite2")
                    End If
                    .StateWicId2 = searchResultRow("StateWICID2")
                    .WicStatus2 = searchResultRow("WICStatus2")
                    If Not searchResultRow("ParticipationCYM2") Is DBNull.Value Then
                        .ParticipationCYM2 = searchResultRow("ParticipationCYM2")
                    End If
                    .CertEffectiveDate2 = searchResultRow("CertEffectiveDate2")
                    .Gender2 = searchResultRow("Gender2")
                    .DateOfBirth2 = searchResultRow("DateOfBirth2")
                    .LivFoster2 = searchResultRow("LivFstr2")
                    ' Member 2's weight is read under the unsuffixed names that the SQL produces.
                    If Not searchResultRow("WeightPounds") Is DBNull.Value Then
                        .WeightPounds2 = searchResultRow("WeightPounds")
                    End If
                    If Not searchResultRow("WeightOunces") Is DBNull.Value Then
                        .WeightOunces2 = searchResultRow("WeightOunces")
                    End If
                    .LastName2 = searchResultRow("LastName2")
                    .FirstName2 = searchResultRow("FirstName2")
                    .MiddleInitial2 = searchResultRow("MiddleInitial2")
                    .AuthLastName2 = searchResultRow("AuthLastName2")
                    .AuthFirstName2 = searchResultRow("AuthFirstName2")
                    .AuthMidInitial2 = searchResultRow("MidInitial2")
                    .Address2 = searchResultRow("Address2")
                    .City2 = searchResultRow("City2")
                End With
                items.Add(Item)
            Next
        Catch ex As Exception
            Throw ex
        Finally
            ' The connection is closed only when it is open and DBHelper is not in a transaction.
            If Not DBHelper.inTransaction Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If
        End Try

        Return items
    End Function

    ''' <summary>
    ''' This builds one file item per row of the stored dual participation query for the given
    ''' date range. Null columns are turned into type defaults by Common.Utilities.IsNull.
    ''' </summary>
    Public Function GetDualParticipationFileItems(ByVal startDate As Date, ByVal endDate As Date) As DualParticipationFileListItems
        Dim items As New DualParticipationFileListItems
        ' This instance is replaced on every loop pass before use and cleared in Finally.
        Dim item As New DualParticipationFileListItem
        Dim rDataSet As DataSet = New DataSet

        Try

            ' The query text is stored in the database and read from the SQLText column of
            ' V_DUAL_PARTICIPATION. ExecuteScalar returns the first column of the first row.
            Dim Sql As String = CType(DBHelper.ExecuteScalar("select SQLText from V_DUAL_PARTICIPATION"), String)
            ' Every occurrence of [FROMDATE] and [TODATE] is replaced with the dates' short date
            ' strings, which follow the current culture. The stored SQL must accept that format
            ' wherever the placeholders appear.
            Sql = Sql.Replace("[FROMDATE]", startDate.ToShortDateString)
            Sql = Sql.Replace("[TODATE]", endDate.ToShortDateString)
            ' Rows are read through the first table's DefaultView, in the order the stored SQL
            ' returns them.
            rDataSet = DBHelper.ExecuteDataSet(Sql)
            Dim rdr As DataRowView
            ' These locals are reused across rows and are only read after being set in the same
            ' pass.
            Dim LastCheckLastDateToUse As Date
            Dim NextPUDueDate As Date
            For Each rdr In rDataSet.Tables(0).DefaultView
                item = New DualParticipationFileListItem()
                With item
                    .StateWicId = Common.Utilities.IsNull(rdr("STATEWICID"), SQLDBTypeEnum.smallString)
                    .LastName = Common.Utilities.IsNull(rdr("LASTNAME"), SQLDBTypeEnum.smallString)
                    .FirstName = Common.Utilities.IsNull(rdr("FIRSTNAME"), SQLDBTypeEnum.smallString)
                    .MiddleInitial = Common.Utilities.IsNull(rdr("MIDDLEINITIAL"), SQLDBTypeEnum.smallString)
                    .DateOfBirth = Common.Utilities.IsNull(rdr("DATEOFBIRTH"), SQLDBTypeEnum.smallDateTime)
                    .Address = Common.Utilities.IsNull(rdr("MAILADDRESS"), SQLDBTypeEnum.smallString)
                    .City = Common.Utilities.IsNull(rdr("MAILCITY"), SQLDBTypeEnum.smallString)
                    .State = Common.Utilities.IsNull(rdr("MAILSTATE"), SQLDBTypeEnum.smallString)
                    .EffectiveDate = Common.Utilities.IsNull(rdr("CERTEFFECTIVEDATE"), SQLDBTypeEnum.smallDateTime)
                    .EndDate = Common.Utilities.IsNull(rdr("CERTENDDATE"), SQLDBTypeEnum.smallDateTime)
                    .TerminationDate = Common.Utilities.IsNull(rdr("CERTTERMDATE"), SQLDBTypeEnum.smallDateTime)
                    .WICStatus = Common.Utilities.IsNull(rdr("WICSTATUS"), SQLDBTypeEnum.smallString)
                    .FirstUseDate = Common.Utilities.IsNull(rdr("FIRSTUSEDATE"), SQLDBTypeEnum.smallDateTime)
                    .LastUseDate = Common.Utilities.IsNull(rdr("LASTUSEDATE"), SQLDBTypeEnum.smallDateTime)
                    .IssuedDate = Common.Utilities.IsNull(rdr("IssuedDate"), SQLDBTypeEnum.smallDateTime)
                    ' Participationdate holds the string form that CStr makes of the value IsNull
                    ' returns.
                    .Participationdate = CStr(Common.Utilities.IsNull(rdr("ParticipationDate"), SQLDBTypeEnum.smallDateTime))
                    .PaidDate = Common.Utilities.IsNull(rdr("PaidDate"), SQLDBTypeEnum.smallString)
                    ' NextPUDueDate is the day after LastCheckLastDateToUse with the time removed.
                    ' A value late on one day becomes midnight of the next day, because
                    ' ToShortDateString keeps only the date and CDate parses it back. A null
                    ' source sets Nothing, which is the Date default.
                    If Not rdr("LastCheckLastDateToUse") Is DBNull.Value Then
                        LastCheckLastDateToUse = rdr("LastCheckLastDateToUse")
                        NextPUDueDate = CDate(LastCheckLastDateToUse.AddDays(1).ToShortDateString)

                        ' The round trip through a trimmed string gives back the same date, and
                        ' the property receives a Date.
                        .NextPUDueDate = CDate(Convert.ToString(NextPUDueDate).Trim)
                    Else
                        .NextPUDueDate = Nothing
                    End If

                End With
                items.Add(item)
            Next
            ' The return happens inside Try, so the Finally block still runs before the caller
            ' gets the collection.
            rDataSet = Nothing
            Return items
        Catch ex As Exception
            Throw ex
        Finally

            item = Nothing
            If Not DBHelper.inTransaction Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If
        End Try
    End Function

    '----------------------------------------------------------------------------
    '
    ' Description: This method is used to get the state profile records.
    '
    '----------------------------------------------------------------------------
    Public Function GetStateProfiles() As StateProfiles
        Dim items As New StateProfiles
        Try
            ' The collection is filled from StateProfileMapping with no filter, so every state
            ' profile row is loaded.
            DBHelper.Search(Common.Mapping.StateProfileMapping.GetMappings, items)
            ' An empty result is treated as an error. The exception is caught by the handler below
            ' and rethrown, and the connection is closed in Finally.
            If items.Count = 0 Then
                Throw New Exception("State Profile record cannot be found in the database.")
            End If
            Return items
        Catch ex As Exception
            Throw ex
        Finally
            If Not DBHelper.inTransaction Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If
        End Try
    End Function

    Public Function GetStatewideEducationContacts(AgencyId As String, Month As Integer, Year As Integer) As StatewideEducationContactsListItems
        Dim items As New StatewideEducationContactsListItems
        Dim FYBeginDate As Date
        Dim CYMEndDate As Date

        Try
            Dim filters As New Filters

            ' Month 3 starts the window on October 1 of the previous year, and any other month
            ' starts it on April 1 of Year. So Month 3 covers October 1 of Year-1 to March 31, and
            ' Month 9 covers April 1 to September 30. CDate parses these month-first strings using
            ' the current culture.
            If Month = 3 Then
                FYBeginDate = CDate(String.Concat("10/01/", Year - 1))
            Else
                FYBeginDate = CDate(String.Concat("04/01/", Year))
            End If

            ' The last day of the month is the first day of the next month minus one day.
            ' DateSerial rolls Month + 1 = 13 into January of Year+1, so Month 12 yields December
            ' 31 of Year.
            CYMEndDate = DateSerial(Year, Month + 1, 1).AddDays(-1)

            Using oCommand As New SqlCommand("dbo.uspReportGetStatewideEducationSummary")
                oCommand.CommandType = CommandType.StoredProcedure
                ' The timeout is 600 seconds, far above the SqlCommand default of 30.
                oCommand.CommandTimeout = 600

                modSqlCommand.AddParameter(oCommand, "@pAgencyIDs", AgencyId)
                modSqlCommand.AddParameter(oCommand, "@pStartDate", FYBeginDate)
                modSqlCommand.AddParameter(oCommand, "@pEndDate", CYMEndDate)

                ' When no table comes back, the empty collection created above is returned.
                Using results As DataSet = modSqlCommand.ExecuteDataSet(oCommand, DBHelper)
                    If results.Tables.Count > 0 Then
                        ' ObjectTranslator builds the collection from the first table's rows,
                        ' producing StatewideEducationContactsListItem objects.
                        items = ObjectTranslator.toBusinessObjectCollection(results.Tables(0), GetType(StatewideEducationContactsListItems), GetType(StatewideEducationContactsListItem), Nothing)
                    End If
                End Using
            End Using

        Catch exp As Exception
            ' On any failure, modSqlCommand.Rollback is called with DBHelper before
            ' Common.Utilities.Rethrow passes the exception on. Finally still runs afterwards.
            modSqlCommand.Rollback(DBHelper)
            Common.Utilities.Rethrow(exp)
        Finally
            ' Unlike the other methods, cleanup here is left to modSqlCommand.Close, which runs
            ' whatever the outcome.
            modSqlCommand.Close(DBHelper)
        End Try

        Return items
    End Function
#End Region

End Class
