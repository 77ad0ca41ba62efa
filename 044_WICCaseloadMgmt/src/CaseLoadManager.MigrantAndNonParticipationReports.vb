' Builds and runs two caseload reports as dynamic SQL through DBHelper: migrant participant counts
' grouped by priority and race/ethnicity, and non-participation counts grouped by certification
' termination reason. Each method fills up to two StringBuilders. One holds a per-agency query,
' and the other holds a state-wide query whose rows carry the agency id 'ZZZ'. The reportBy
' argument then decides whether the method runs the first query, the second, or both joined by
' UNION ALL. The first table of the resulting DataSet is copied row by row into a typed item
' collection. Each method closes the shared DBHelper connection on the way out, except while a
' transaction is open, so callers inside a transaction keep their connection.
Imports WIC.Common
Imports WIC.Xml
Imports WIC.Reporting
Imports System.IO.Path
Imports System.IO.File
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Text
Imports System.Collections.Generic
Imports DRALENIA.BPDS.DataAccess
Partial Public Class CaseLoadManager
    Inherits WIC.Common.BusinessManagerBase

#Region " Private Constants "
#End Region
#Region " Public Methods  "
#Region " Strong Types DataSet Public Methods"
#Region " Report "

#Region " GetMigrantReportItems "
    ''' <summary>
    '''     Gets list of MigrantReportListItems
    ''' </summary>
    ''' <param name="agencyId">unique identifier for the agency.</param>
    ''' <param name="month">numeric Value for the month</param>
    ''' <param name="year">numeric value for the year</param>
    ''' <param name="reportBy">0-by agency,1-state office totals,3-both</param>
    ''' <param name="isEnrollment"> is weather it is enrollement or Not.</param>
    Public Function GetMigrantReportItems(ByVal agencyId As String, ByVal month As Integer, ByVal year As Integer, ByVal reportBy As Integer, ByVal isEnrollment As Boolean) As MigrantReportListItems
        ' Each returned item is one group of migrant participants for one period, with counts
        ' split by WIC status. When isEnrollment is False, counts come from CaseloadCount rows
        ' reported this month, and CaseloadCountEnrollment only supplies the migrant flag and race
        ' code. When isEnrollment is True, counts come from CaseloadCountEnrollment rows enrolled
        ' this month. reportBy 0 runs only the agency query, 1 only the state query, and any other
        ' value runs the union of the two.
        Const METHOD_NAME As String = "GetMigrantReportItems"
        Dim resultSet As DataSet
        Dim reportFilters As Filters
        Dim item As MigrantReportListItem
        Dim items As New MigrantReportListItems()
        Dim agencySQLBuilder As New StringBuilder()
        Dim stateOfficeSQLBuilder As New StringBuilder()
        Dim combinedQuery As String

        ' Period key compared with ParticipationCYM in every section. It is built once from month
        ' and year so that all sections filter on the same value.
        Dim parId As Integer
        Try


            ' For a month below FiscalYearChangeMonth, a zero goes between year and month. For
            ' example, year 2020 and month 5 give CInt("2020" & "0" & "5") = 202005. Otherwise the
            ' digits are joined as they are, so month 11 gives 202011.
            If month < FiscalYearChangeMonth Then
                parId = CInt(year & "0" & month)
            Else
                parId = CInt(year & month)
            End If
            ' Participation branch. A participant is counted when the CaseloadCount row is flagged
            ' RptedThisMonth and the enrollment row it joins to is flagged Migrant.
            If Not isEnrollment Then
                'only append this section if a 0 or 3 is passed
                If (reportBy = 0 Or reportBy = 3) Then

                    ' Per-agency section. One row per agency, priority, race code, race
                    ' description and period. Its column order must match the state section,
                    ' because UNION ALL pairs columns by position.
                    agencySQLBuilder.Append("SELECT   A.Agencyid                                             AS AGENCYID,")
                    agencySQLBuilder.Append(ControlChars.NewLine)
                    agencySQLBuilder.Append("         'AGENCY: ' + A.Agencyid + ' - ' + A.Name               AS AGENCYNAME,")
                    agencySQLBuilder.Append(ControlChars.NewLine)
                    ' Rows with no matching PRIORITYPERWICSTATUS entry get P.Priority NULL from
                    ' the left join. They are grouped together and labelled 'UNKNOWN'.
                    agencySQLBuilder.Append("         Case WHEN P.Priority IS NULL THEN 'UNKNOWN' ELSE P.Priority END    AS PRIORITY,")
                    agencySQLBuilder.Append(ControlChars.NewLine)
                    ' Joining a NULL description with '+' gives NULL under the default SQL Server
                    ' setting. So a missing race match, or either description being NULL, yields
                    ' 'Unknown/Unknown'.
                    agencySQLBuilder.Append("         ISNULL(R.RACEDESCRIPTION + '/' + R.EthnicityDescription,'Unknown/Unknown')       AS RACEDESC,")
                    agencySQLBuilder.Append(ControlChars.NewLine)
                    ' A NULL race code, or one absent from dbo.RaceEthnicity, is reported as
                    ' '999'. Any code found in the table passes through unchanged.
                    agencySQLBuilder.Append("         (CASE WHEN CE.RaceEthnicity IS NULL  OR CE.RaceEthnicity NOT IN (SELECT DISTINCT ")
                    agencySQLBuilder.Append(ControlChars.NewLine)
                    agencySQLBuilder.Append("																			WICRACEETHNICITYCD FROM   dbo.RaceEthnicity)")
                    agencySQLBuilder.Append(ControlChars.NewLine)
                    agencySQLBuilder.Append("			   THEN '999'")
                    agencySQLBuilder.Append(ControlChars.NewLine)
                    agencySQLBuilder.Append("               ELSE CE.RaceEthnicity   END )                     AS RACEETHNICITY,")
                    agencySQLBuilder.Append(ControlChars.NewLine)
                    agencySQLBuilder.Append("         SUM((CASE WHEN (CC.WICStatus = 'P') THEN 1 ELSE 0 END)) AS COUNTPREGNANT,")
                    agencySQLBuilder.Append(ControlChars.NewLine)
                    agencySQLBuilder.Append("         SUM((CASE WHEN (CC.WICStatus = 'B') THEN 1 ELSE 0 END)) AS COUNTBREASTFED,")
                    agencySQLBuilder.Append(ControlChars.NewLine)
                    agencySQLBuilder.Append("         SUM((CASE WHEN (CC.WICStatus = 'N') THEN 1 ELSE 0 END)) AS COUNTNONBREASTFED,")
                    agencySQLBuilder.Append(ControlChars.NewLine)
                    agencySQLBuilder.Append("         SUM((CASE WHEN (CC.WICStatus = 'I') THEN 1 ELSE 0 END)) AS COUNTINFANTS,")
                    agencySQLBuilder.Append(ControlChars.NewLine)
                    agencySQLBuilder.Append("         SUM((CASE WHEN (CC.WICStatus = 'C') THEN 1 ELSE 0 END)) AS COUNTCHILDREN,")
                    agencySQLBuilder.Append(ControlChars.NewLine)
                    agencySQLBuilder.Append("         CC.ParticipationCYM")
                    agencySQLBuilder.Append(ControlChars.NewLine)
                    agencySQLBuilder.Append("FROM	  dbo.CaseloadCount CC ")
                    agencySQLBuilder.Append(ControlChars.NewLine)
                    ' Caseload rows are matched to enrollment rows on period, program and
                    ' StateWICID. The Migrant flag and race code are read from the enrollment
                    ' side.
                    agencySQLBuilder.Append("JOIN	  dbo.CaseloadCountEnrollment CE ON CC.ParticipationCYM = CE.ParticipationCYM and")
                    agencySQLBuilder.Append(ControlChars.NewLine)
                    agencySQLBuilder.Append("											  CC.ProgramCode = CE.ProgramCode and")
                    agencySQLBuilder.Append(ControlChars.NewLine)
                    agencySQLBuilder.Append("											  CC.StateWICID = CE.StateWICID")
                    agencySQLBuilder.Append(ControlChars.NewLine)
                    agencySQLBuilder.Append("JOIN        dbo.AGENCY                  A  ON A.Agencyid            = CC.Agencyid")
                    agencySQLBuilder.Append(ControlChars.NewLine)
                    ' Left join, so participants whose race code has no RaceEthnicity row are
                    ' kept. They then fall into the 'Unknown/Unknown' and '999' cases above.
                    agencySQLBuilder.Append("LEFT JOIN        dbo.RaceEthnicity           R  ON R.WICRACEETHNICITYCD  = CE.RACEETHNICITY")
                    agencySQLBuilder.Append(ControlChars.NewLine)
                    agencySQLBuilder.Append("LEFT JOIN   PRIORITYPERWICSTATUS P ON  P. Priority= CC.Priority AND P.WICSTATUS=CC.WICSTATUS")
                    agencySQLBuilder.Append(ControlChars.NewLine)
                    ' Only program code '0' is counted. The same literal appears in every section
                    ' of both report paths.
                    agencySQLBuilder.Append("WHERE       CC.ProgramCode       = '0'")
                    agencySQLBuilder.Append(ControlChars.NewLine)
                    agencySQLBuilder.Append("AND         CE.Migrant           = 'Y'")
                    agencySQLBuilder.Append(ControlChars.NewLine)
                    agencySQLBuilder.Append("AND         CC.RptedThisMonth = 'Y' ")
                    agencySQLBuilder.Append(ControlChars.NewLine)
                    ' D6 pads the number to at least six digits. A six-digit key such as 202005 is
                    ' appended unchanged, as an unquoted numeric literal.
                    agencySQLBuilder.Append("AND         CC.ParticipationCYM    = " & parId.ToString("D6"))
                    agencySQLBuilder.Append(ControlChars.NewLine)
                    ' A NULL HIDDENAGENCY compares as unknown against 'Y', so those agencies are
                    ' excluded together with the hidden ones.
                    agencySQLBuilder.Append("AND         A.HIDDENAGENCY      <> 'Y'")
                    agencySQLBuilder.Append(ControlChars.NewLine)
                    ' An empty agencyId means all agencies. In VB a Nothing string compares equal
                    ' to String.Empty, so Nothing also skips the filter. Single quotes are doubled
                    ' to keep the value inside the SQL literal, so O'X becomes 'O''X'.
                    If agencyId <> String.Empty Then agencySQLBuilder.Append("AND      CC.AgencyId             = '" & agencyId.ToString().Replace("'", "''") & "'" & ControlChars.NewLine)
                    ' Every non-aggregated select column is grouped here. Grouping on P.Priority
                    ' and CE.RaceEthnicity is what lets the CASE expressions above use them.
                    ' Grouping on the joined description expression lets ISNULL wrap it in the
                    ' select.
                    agencySQLBuilder.Append("GROUP BY A.Agencyid,")
                    agencySQLBuilder.Append(ControlChars.NewLine)
                    agencySQLBuilder.Append("         A.Name,")
                    agencySQLBuilder.Append(ControlChars.NewLine)
                    agencySQLBuilder.Append("         P.Priority,")
                    agencySQLBuilder.Append(ControlChars.NewLine)
                    agencySQLBuilder.Append("         CE.RaceEthnicity,")
                    agencySQLBuilder.Append(ControlChars.NewLine)
                    agencySQLBuilder.Append("         R.RACEDESCRIPTION + '/' + R.EthnicityDescription,")
                    agencySQLBuilder.Append(ControlChars.NewLine)
                    agencySQLBuilder.Append("         CC.ParticipationCYM")
                    agencySQLBuilder.Append(ControlChars.NewLine)

                End If

                'only append this section if a 1 or 3 is passed
                'on select state total without select all state offices as agency 
                'will be omitted else it will be included
                If (reportBy = 1 Or reportBy = 3) Then

                    ' State section. It uses the same joins and filters as the agency section, but
                    ' it has no agencyId filter and no agency columns in its GROUP BY. Counts are
                    ' therefore summed across every non-hidden agency, and each row is marked with
                    ' the agency id and name 'ZZZ'.
                    stateOfficeSQLBuilder.Append("Select      'ZZZ'                                               AS AGENCYID,")
                    stateOfficeSQLBuilder.Append(ControlChars.NewLine)
                    stateOfficeSQLBuilder.Append("            'ZZZ'                                               AS AGENCYNAME,")
                    stateOfficeSQLBuilder.Append(ControlChars.NewLine)
                    stateOfficeSQLBuilder.Append("            Case WHEN P.Priority IS NULL THEN 'UNKNOWN' ELSE P.Priority END AS PRIORITY,")
                    stateOfficeSQLBuilder.Append(ControlChars.NewLine)
                    stateOfficeSQLBuilder.Append("            ISNULL(R.RACEDESCRIPTION + '/' + R.EthnicityDescription,'Unknown/Unknown')    AS RACEDESC,")
                    stateOfficeSQLBuilder.Append(ControlChars.NewLine)
                    stateOfficeSQLBuilder.Append("            (CASE WHEN CE.RaceEthnicity IS NULL OR  CE.RaceEthnicity NOT IN (SELECT DISTINCT WICRACEETHNICITYCD")
                    stateOfficeSQLBuilder.Append(ControlChars.NewLine)
                    stateOfficeSQLBuilder.Append("                                                                              FROM   dbo.RaceEthnicity)")
                    stateOfficeSQLBuilder.Append(ControlChars.NewLine)
                    stateOfficeSQLBuilder.Append("                 THEN '999'")
                    stateOfficeSQLBuilder.Append(ControlChars.NewLine)
                    stateOfficeSQLBuilder.Append("                 ELSE CE.RaceEthnicity")
                    stateOfficeSQLBuilder.Append(ControlChars.NewLine)
                    stateOfficeSQLBuilder.Append("             END)    AS RACEETHNICITY,")
                    stateOfficeSQLBuilder.Append(ControlChars.NewLine)
                    stateOfficeSQLBuilder.Append("            SUM((CASE WHEN (CC.WICStatus = 'P') THEN 1 ELSE 0 END)) AS COUNTPREGNANT,")
                    stateOfficeSQLBuilder.Append(ControlChars.NewLine)
                    stateOfficeSQLBuilder.Append("            SUM((CASE WHEN (CC.WICStatus = 'B') THEN 1 ELSE 0 END)) AS COUNTBREASTFED,")
                    stateOfficeSQLBuilder.Append(ControlChars.NewLine)
                    stateOfficeSQLBuilder.Append("            SUM((CASE WHEN (CC.WICStatus = 'N') THEN 1 ELSE 0 END)) AS COUNTNONBREASTFED,")
                    stateOfficeSQLBuilder.Append(ControlChars.NewLine)
                    stateOfficeSQLBuilder.Append("            SUM((CASE WHEN (CC.WICStatus = 'I') THEN 1 ELSE 0 END)) AS COUNTINFANTS,")
                    stateOfficeSQLBuilder.Append(ControlChars.NewLine)
                    stateOfficeSQLBuilder.Append("            SUM((CASE WHEN (CC.WICStatus = 'C') THEN 1 ELSE 0 END)) AS COUNTCHILDREN,")
                    stateOfficeSQLBuilder.Append(ControlChars.NewLine)
                    stateOfficeSQLBuilder.Append("            CC.ParticipationCYM")
                    stateOfficeSQLBuilder.Append(ControlChars.NewLine)
                    stateOfficeSQLBuilder.Append("FROM		 dbo.CaseloadCount CC ")
                    stateOfficeSQLBuilder.Append(ControlChars.NewLine)
                    stateOfficeSQLBuilder.Append("JOIN		dbo.CaseloadCountEnrollment CE ON CC.ParticipationCYM = CE.ParticipationCYM and")
                    stateOfficeSQLBuilder.Append(ControlChars.NewLine)
                    stateOfficeSQLBuilder.Append("											  CC.ProgramCode = CE.ProgramCode and")
                    stateOfficeSQLBuilder.Append(ControlChars.NewLine)
                    stateOfficeSQLBuilder.Append("											  CC.StateWICID = CE.StateWICID ")
                    stateOfficeSQLBuilder.Append(ControlChars.NewLine)
                    stateOfficeSQLBuilder.Append("JOIN        dbo.AGENCY                  A  ON A.Agencyid            = CC.Agencyid")
                    stateOfficeSQLBuilder.Append(ControlChars.NewLine)
                    stateOfficeSQLBuilder.Append("LEFT JOIN        dbo.RaceEthnicity           R  ON R.WICRACEETHNICITYCD  = CE.RACEETHNICITY")
                    stateOfficeSQLBuilder.Append(ControlChars.NewLine)
                    stateOfficeSQLBuilder.Append("LEFT JOIN   PRIORITYPERWICSTATUS P ON  P. Priority= CC.Priority AND P.WICSTATUS=CC.WICSTATUS")
                    stateOfficeSQLBuilder.Append(ControlChars.NewLine)
                    stateOfficeSQLBuilder.Append("WHERE       CC.ProgramCode       = '0'")
                    stateOfficeSQLBuilder.Append(ControlChars.NewLine)
                    stateOfficeSQLBuilder.Append("AND         CE.Migrant           = 'Y'")
                    stateOfficeSQLBuilder.Append(ControlChars.NewLine)
                    stateOfficeSQLBuilder.Append("AND         CC.ParticipationCYM  = " & parId.ToString("D6"))
                    stateOfficeSQLBuilder.Append(ControlChars.NewLine)
                    stateOfficeSQLBuilder.Append("AND         CC.RptedThisMonth = 'Y' ")
                    stateOfficeSQLBuilder.Append(ControlChars.NewLine)
                    stateOfficeSQLBuilder.Append("AND         A.HIDDENAGENCY      <> 'Y'")
                    stateOfficeSQLBuilder.Append(ControlChars.NewLine)
                    ' Grouping omits the agency, which collapses all agencies into one row per
                    ' priority, race code, description and period.
                    stateOfficeSQLBuilder.Append("GROUP BY    P.Priority,")
                    stateOfficeSQLBuilder.Append(ControlChars.NewLine)
                    stateOfficeSQLBuilder.Append("            CE.RaceEthnicity,")
                    stateOfficeSQLBuilder.Append(ControlChars.NewLine)
                    stateOfficeSQLBuilder.Append("            R.RACEDESCRIPTION + '/' + R.EthnicityDescription,")
                    stateOfficeSQLBuilder.Append(ControlChars.NewLine)
                    stateOfficeSQLBuilder.Append("            CC.ParticipationCYM")
                    stateOfficeSQLBuilder.Append(ControlChars.NewLine)
                    ' When this section is the last part of a UNION ALL, this ORDER BY sorts the
                    ' whole combined result. 'ZZZ' sorts after every name starting with 'AGENCY:
                    ' ', so the state rows end up last.
                    stateOfficeSQLBuilder.Append("ORDER BY    AGENCYNAME")
                    stateOfficeSQLBuilder.Append(ControlChars.NewLine)

                End If
            Else
                'only append this section if a 0 or 3 is passed
                If (reportBy = 0 Or reportBy = 3) Then

                    ' Enrollment branch, agency section. An inner query counts enrollment rows per
                    ' agency, priority, raw race code and period. The outer query adds the agency
                    ' name and race description, then sums the counts again by the mapped race
                    ' code.
                    agencySQLBuilder.Append("SELECT      SUB.AGENCYID                                        AS AGENCYID,")
                    agencySQLBuilder.Append(ControlChars.NewLine)
                    agencySQLBuilder.Append("            'AGENCY: ' + SUB.AGENCYID + ' - ' + A.Name          AS AGENCYNAME,")
                    agencySQLBuilder.Append(ControlChars.NewLine)
                    agencySQLBuilder.Append("            SUB.PRIORITY                                        AS PRIORITY,")
                    agencySQLBuilder.Append(ControlChars.NewLine)
                    agencySQLBuilder.Append("            SUB.RACEETHNICITY                                   AS RACEETHNICITY,")
                    agencySQLBuilder.Append(ControlChars.NewLine)
                    agencySQLBuilder.Append("            ISNULL(R.RACEDESCRIPTION + '/' + R.EthnicityDescription,'Unknown/Unknown')    AS RACEDESC,")
                    agencySQLBuilder.Append(ControlChars.NewLine)
                    agencySQLBuilder.Append("            SUM(SUB.COUNTPREGNANT)                                   AS COUNTPREGNANT,")
                    agencySQLBuilder.Append(ControlChars.NewLine)
                    agencySQLBuilder.Append("            SUM(SUB.COUNTBREASTFED)                                  AS COUNTBREASTFED,")
                    agencySQLBuilder.Append(ControlChars.NewLine)
                    agencySQLBuilder.Append("            SUM(SUB.COUNTNONBREASTFED)                               AS COUNTNONBREASTFED,")
                    agencySQLBuilder.Append(ControlChars.NewLine)
                    agencySQLBuilder.Append("            SUM(SUB.COUNTINFANTS)                                   AS COUNTINFANTS,")
                    agencySQLBuilder.Append(ControlChars.NewLine)
                    agencySQLBuilder.Append("            SUM(SUB.COUNTCHILDREN)                                   AS COUNTCHILDREN,")
                    agencySQLBuilder.Append(ControlChars.NewLine)
                    agencySQLBuilder.Append("            SUB.ParticipationCYM")
                    agencySQLBuilder.Append(ControlChars.NewLine)
                    ' The inner query reads only CaseloadCountEnrollment, so CaseloadCount plays
                    ' no part in enrollment counts.
                    agencySQLBuilder.Append("FROM        (SELECT   C.AgencyID                                                AS AGENCYID,")
                    agencySQLBuilder.Append(ControlChars.NewLine)
                    agencySQLBuilder.Append("                      Case WHEN P.Priority IS NULL THEN 'UNKNOWN' ELSE P.Priority END AS PRIORITY,")
                    agencySQLBuilder.Append(ControlChars.NewLine)
                    agencySQLBuilder.Append("                      (CASE")
                    agencySQLBuilder.Append(ControlChars.NewLine)
                    agencySQLBuilder.Append("                           WHEN C.RaceEthnicity IS NULL")
                    agencySQLBuilder.Append(ControlChars.NewLine)
                    agencySQLBuilder.Append("                             OR C.RaceEthnicity NOT IN (SELECT DISTINCT WICRACEETHNICITYCD")
                    agencySQLBuilder.Append(ControlChars.NewLine)
                    agencySQLBuilder.Append("                                                        FROM   RaceEthnicity)")
                    agencySQLBuilder.Append(ControlChars.NewLine)
                    agencySQLBuilder.Append("                           THEN '999'")
                    agencySQLBuilder.Append(ControlChars.NewLine)
                    agencySQLBuilder.Append("                           ELSE C.RaceEthnicity")
                    agencySQLBuilder.Append(ControlChars.NewLine)
                    agencySQLBuilder.Append("                       END)                                                     AS RACEETHNICITY,")
                    agencySQLBuilder.Append(ControlChars.NewLine)
                    agencySQLBuilder.Append("                      SUM((CASE WHEN (C.WICStatus = 'P') THEN 1 ELSE 0 END))    AS COUNTPREGNANT,")
                    agencySQLBuilder.Append(ControlChars.NewLine)
                    agencySQLBuilder.Append("                      SUM((CASE WHEN (C.WICStatus = 'B') THEN 1 ELSE 0 END))    AS COUNTBREASTFED,")
                    agencySQLBuilder.Append(ControlChars.NewLine)
                    agencySQLBuilder.Append("                      SUM((CASE WHEN (C.WICStatus = 'N') THEN 1 ELSE 0 END))    AS COUNTNONBREASTFED,")
                    agencySQLBuilder.Append(ControlChars.NewLine)
                    agencySQLBuilder.Append("                      SUM((CASE WHEN (C.WICStatus = 'I') THEN 1 ELSE 0 END))    AS COUNTINFANTS,")
                    agencySQLBuilder.Append(ControlChars.NewLine)
                    agencySQLBuilder.Append("                      SUM((CASE WHEN (C.WICStatus = 'C') THEN 1 ELSE 0 END))    AS COUNTCHILDREN,")
                    agencySQLBuilder.Append(ControlChars.NewLine)
                    agencySQLBuilder.Append("                      C.ParticipationCYM")
                    agencySQLBuilder.Append(ControlChars.NewLine)
                    ' Rows must be enrolled this month, migrant and program '0', in the period
                    ' given by parId.
                    agencySQLBuilder.Append("             FROM     CaseloadCountEnrollment  C ")
                    agencySQLBuilder.Append(ControlChars.NewLine)
                    agencySQLBuilder.Append("             LEFT JOIN    PRIORITYPERWICSTATUS P ON  P. Priority= C.Priority AND P.WICSTATUS=C.WICSTATUS ")
                    agencySQLBuilder.Append(ControlChars.NewLine)
                    agencySQLBuilder.Append("             WHERE    C.ProgramCode         = '0'")
                    agencySQLBuilder.Append(ControlChars.NewLine)
                    agencySQLBuilder.Append("             AND      C.EnrolledThisMonth   = 'Y'")
                    agencySQLBuilder.Append(ControlChars.NewLine)
                    agencySQLBuilder.Append("             AND      C.Migrant             = 'Y'")
                    agencySQLBuilder.Append(ControlChars.NewLine)
                    agencySQLBuilder.Append("             AND      C.ParticipationCYM    = " & parId.ToString("D6"))
                    agencySQLBuilder.Append(ControlChars.NewLine)
                    ' The inner grouping uses the raw C.RaceEthnicity, while the outer grouping
                    ' uses the mapped code. Two different unmatched codes therefore come out of
                    ' the inner query as two '999' rows, and the outer SUM merges them into one.
                    agencySQLBuilder.Append("             GROUP BY C.AgencyID,")
                    agencySQLBuilder.Append(ControlChars.NewLine)
                    agencySQLBuilder.Append("                      P.Priority,")
                    agencySQLBuilder.Append(ControlChars.NewLine)
                    agencySQLBuilder.Append("                      C.RaceEthnicity,")
                    agencySQLBuilder.Append(ControlChars.NewLine)
                    agencySQLBuilder.Append("                      C.ParticipationCYM  )                     SUB")
                    agencySQLBuilder.Append(ControlChars.NewLine)
                    ' Inner join on Agency: inner rows whose AgencyID has no Agency row are
                    ' dropped before the outer sums are taken.
                    agencySQLBuilder.Append("JOIN        Agency                                              A   ON SUB.AgencyID      = A.AgencyID")
                    agencySQLBuilder.Append(ControlChars.NewLine)
                    agencySQLBuilder.Append(" Left JOIN        RaceEthnicity                                       R   ON SUB.RaceEthnicity = R.WICRaceEthnicityCD")
                    agencySQLBuilder.Append(ControlChars.NewLine)

                    ' The agency filter is applied to the grouped subquery, with quotes doubled as
                    ' in the participation branch. An empty or Nothing agencyId leaves all
                    ' agencies in.
                    If agencyId <> String.Empty Then agencySQLBuilder.Append("WHERE       SUB.AgencyID = '" & agencyId.ToString().Replace("'", "''") & "'")
                    ' The outer GROUP BY repeats every non-aggregated outer column, including the
                    ' description expression that ISNULL wraps in the select.
                    agencySQLBuilder.Append("GROUP BY    SUB.AGENCYID ,")
                    agencySQLBuilder.Append(ControlChars.NewLine)
                    agencySQLBuilder.Append("            A.NAME,")
                    agencySQLBuilder.Append(ControlChars.NewLine)
                    agencySQLBuilder.Append("            SUB.PRIORITY,")
                    agencySQLBuilder.Append(ControlChars.NewLine)
                    agencySQLBuilder.Append("            SUB.RACEETHNICITY,")
                    agencySQLBuilder.Append(ControlChars.NewLine)
                    agencySQLBuilder.Append("            R.RACEDESCRIPTION + '/' + R.EthnicityDescription,")
                    agencySQLBuilder.Append(ControlChars.NewLine)
                    agencySQLBuilder.Append("            SUB.ParticipationCYM")
                    agencySQLBuilder.Append(ControlChars.NewLine)
                End If


                'only append this section if a 1 or 3 is passed
                If (reportBy = 1 Or reportBy = 3) Then

                    ' Enrollment branch, state section. It uses the same inner query as the agency
                    ' section, and its columns are in the same order. The outer query drops the
                    ' agency from grouping and tags every row 'ZZZ'.
                    stateOfficeSQLBuilder.Append("SELECT      'ZZZ'                                               AS AGENCYID,         ")
                    stateOfficeSQLBuilder.Append(ControlChars.NewLine)
                    stateOfficeSQLBuilder.Append("            'ZZZ'                                               AS AGENCYNAME,       ")
                    stateOfficeSQLBuilder.Append(ControlChars.NewLine)
                    stateOfficeSQLBuilder.Append("            SUB.PRIORITY                                        AS PRIORITY,         ")
                    stateOfficeSQLBuilder.Append(ControlChars.NewLine)
                    stateOfficeSQLBuilder.Append("            SUB.RACEETHNICITY                                   AS RACEETHNICITY,    ")
                    stateOfficeSQLBuilder.Append(ControlChars.NewLine)
                    stateOfficeSQLBuilder.Append("            ISNULL(R.RACEDESCRIPTION + '/' + R.EthnicityDescription,'Unknown/Unknown')    AS RACEDESC,         ")
                    stateOfficeSQLBuilder.Append(ControlChars.NewLine)
                    stateOfficeSQLBuilder.Append("            SUM(SUB.COUNTPREGNANT)                              AS COUNTPREGNANT,    ")
                    stateOfficeSQLBuilder.Append(ControlChars.NewLine)
                    stateOfficeSQLBuilder.Append("            SUM(SUB.COUNTBREASTFED)                             AS COUNTBREASTFED,   ")
                    stateOfficeSQLBuilder.Append(ControlChars.NewLine)
                    stateOfficeSQLBuilder.Append("            SUM(SUB.COUNTNONBREASTFED)                          AS COUNTNONBREASTFED,")
                    stateOfficeSQLBuilder.Append(ControlChars.NewLine)
                    stateOfficeSQLBuilder.Append("            SUM(SUB.COUNTINFANTS)                               AS COUNTINFANTS,     ")
                    stateOfficeSQLBuilder.Append(ControlChars.NewLine)
                    stateOfficeSQLBuilder.Append("            SUM(SUB.COUNTCHILDREN)                              AS COUNTCHILDREN,    ")
                    stateOfficeSQLBuilder.Append(ControlChars.NewLine)
                    stateOfficeSQLBuilder.Append("            SUB.ParticipationCYM                                   ")
                    stateOfficeSQLBuilder.Append(ControlChars.NewLine)
                    stateOfficeSQLBuilder.Append("FROM        (SELECT   C.AgencyID                                              AS AGENCYID,")
                    stateOfficeSQLBuilder.Append(ControlChars.NewLine)
                    stateOfficeSQLBuilder.Append("                       Case WHEN P.Priority IS NULL THEN 'UNKNOWN' ELSE P.Priority END AS PRIORITY,")
                    stateOfficeSQLBuilder.Append(ControlChars.NewLine)
                    stateOfficeSQLBuilder.Append("                      (CASE")
                    stateOfficeSQLBuilder.Append(ControlChars.NewLine)
                    stateOfficeSQLBuilder.Append("                           WHEN C.RaceEthnicity IS NULL")
                    stateOfficeSQLBuilder.Append(ControlChars.NewLine)
                    stateOfficeSQLBuilder.Append("                             OR C.RaceEthnicity NOT IN (SELECT DISTINCT WICRACEETHNICITYCD")
                    stateOfficeSQLBuilder.Append(ControlChars.NewLine)
                    stateOfficeSQLBuilder.Append("                                                        FROM   RaceEthnicity)")
                    stateOfficeSQLBuilder.Append(ControlChars.NewLine)
                    stateOfficeSQLBuilder.Append("                           THEN '999'")
                    stateOfficeSQLBuilder.Append(ControlChars.NewLine)
                    stateOfficeSQLBuilder.Append("                           ELSE C.RaceEthnicity")
                    stateOfficeSQLBuilder.Append(ControlChars.NewLine)
                    stateOfficeSQLBuilder.Append("                       END)                                                   AS RACEETHNICITY,")
                    stateOfficeSQLBuilder.Append(ControlChars.NewLine)
                    stateOfficeSQLBuilder.Append("                      SUM((CASE WHEN (C.WICStatus = 'P') THEN 1 ELSE 0 END))  AS COUNTPREGNANT,")
                    stateOfficeSQLBuilder.Append(ControlChars.NewLine)
                    stateOfficeSQLBuilder.Append("                      SUM((CASE WHEN (C.WICStatus = 'B') THEN 1 ELSE 0 END))  AS COUNTBREASTFED,")
                    stateOfficeSQLBuilder.Append(ControlChars.NewLine)
                    stateOfficeSQLBuilder.Append("                      SUM((CASE WHEN (C.WICStatus = 'N') THEN 1 ELSE 0 END))  AS COUNTNONBREASTFED,")
                    stateOfficeSQLBuilder.Append(ControlChars.NewLine)
                    stateOfficeSQLBuilder.Append("                      SUM((CASE WHEN (C.WICStatus = 'I') THEN 1 ELSE 0 END))  AS COUNTINFANTS,")
                    stateOfficeSQLBuilder.Append(ControlChars.NewLine)
                    stateOfficeSQLBuilder.Append("                      SUM((CASE WHEN (C.WICStatus = 'C') THEN 1 ELSE 0 END))  AS COUNTCHILDREN,")
                    stateOfficeSQLBuilder.Append(ControlChars.NewLine)
                    stateOfficeSQLBuilder.Append("                      C.ParticipationCYM")
                    stateOfficeSQLBuilder.Append(ControlChars.NewLine)
                    stateOfficeSQLBuilder.Append("             FROM     CaseloadCountEnrollment C")
                    stateOfficeSQLBuilder.Append(ControlChars.NewLine)
                    stateOfficeSQLBuilder.Append("              LEFT JOIN    PRIORITYPERWICSTATUS P ON  P. Priority= C.Priority AND P.WICSTATUS=C.WICSTATUS ")
                    stateOfficeSQLBuilder.Append(ControlChars.NewLine)
                    stateOfficeSQLBuilder.Append("             WHERE    C.ProgramCode         = '0' ")
                    stateOfficeSQLBuilder.Append(ControlChars.NewLine)
                    stateOfficeSQLBuilder.Append("             AND      C.EnrolledThisMonth   = 'Y'")
                    stateOfficeSQLBuilder.Append(ControlChars.NewLine)
                    stateOfficeSQLBuilder.Append("             AND      C.Migrant             = 'Y'")
                    stateOfficeSQLBuilder.Append(ControlChars.NewLine)
                    stateOfficeSQLBuilder.Append("             AND      C.ParticipationCYM    = " & parId.ToString("D6"))
                    stateOfficeSQLBuilder.Append(ControlChars.NewLine)
                    stateOfficeSQLBuilder.Append("             GROUP BY C.AgencyID,")
                    stateOfficeSQLBuilder.Append(ControlChars.NewLine)
                    stateOfficeSQLBuilder.Append("                      P.Priority,")
                    stateOfficeSQLBuilder.Append(ControlChars.NewLine)
                    stateOfficeSQLBuilder.Append("                      C.RaceEthnicity,")
                    stateOfficeSQLBuilder.Append(ControlChars.NewLine)
                    stateOfficeSQLBuilder.Append("                      C.ParticipationCYM)                       SUB")
                    stateOfficeSQLBuilder.Append(ControlChars.NewLine)
                    stateOfficeSQLBuilder.Append("JOIN        Agency                                              A   ON SUB.AgencyID      = A.AgencyID")
                    stateOfficeSQLBuilder.Append(ControlChars.NewLine)
                    stateOfficeSQLBuilder.Append("LEFT JOIN        RaceEthnicity                                       R   ON SUB.RACEETHNICITY = R.WICRACEETHNICITYCD")
                    stateOfficeSQLBuilder.Append(ControlChars.NewLine)
                    ' Hidden agencies are removed after the inner aggregation, through the joined
                    ' Agency row. A NULL HIDDENAGENCY is excluded, because NULL <> 'Y' is not
                    ' true.
                    stateOfficeSQLBuilder.Append("WHERE       A.HIDDENAGENCY      <> 'Y'")
                    stateOfficeSQLBuilder.Append(ControlChars.NewLine)
                    ' One row per priority, mapped race code, description and period, summed over
                    ' all remaining agencies.
                    stateOfficeSQLBuilder.Append("GROUP BY    SUB.PRIORITY,")
                    stateOfficeSQLBuilder.Append(ControlChars.NewLine)
                    stateOfficeSQLBuilder.Append("            SUB.RACEETHNICITY,")
                    stateOfficeSQLBuilder.Append(ControlChars.NewLine)
                    stateOfficeSQLBuilder.Append("            R.RACEDESCRIPTION + '/' + R.EthnicityDescription,")
                    stateOfficeSQLBuilder.Append(ControlChars.NewLine)
                    stateOfficeSQLBuilder.Append("            SUB.ParticipationCYM")
                    stateOfficeSQLBuilder.Append(ControlChars.NewLine)
                    ' This sorts the combined result when the section is last in the UNION ALL.
                    ' 'ZZZ' places state rows after the agency rows.
                    stateOfficeSQLBuilder.Append("ORDER BY    AGENCYNAME")
                    stateOfficeSQLBuilder.Append(ControlChars.NewLine)

                End If
            End If

            ' The agency query gets its ORDER BY only when it runs alone. Inside a UNION ALL, SQL
            ' Server allows ORDER BY only after the last part, which the state section already
            ' supplies.
            If reportBy = 0 Then
                agencySQLBuilder.Append("ORDER BY    AgencyName")
                resultSet = DBHelper.ExecuteDataSet(agencySQLBuilder.ToString())

            ElseIf reportBy = 1 Then

                ' The state text already ends with its own ORDER BY.
                resultSet = DBHelper.ExecuteDataSet(stateOfficeSQLBuilder.ToString())
            Else

                ' The agency text comes first and the state text second. The state section's
                ' trailing ORDER BY then applies to the whole union. Columns are paired by
                ' position, so both sections must keep the same select order.
                combinedQuery = agencySQLBuilder.ToString() & ControlChars.NewLine &
                    ControlChars.NewLine & "  UNION ALL" & ControlChars.NewLine & ControlChars.NewLine & stateOfficeSQLBuilder.ToString()
                resultSet = DBHelper.ExecuteDataSet(combinedQuery)

            End If


            ' Columns are read by name, and DataRow name lookup ignores case. So "AgencyID" finds
            ' AGENCYID, and the select order matters only to the UNION, not to this mapping.
            For Each row As DataRow In resultSet.Tables(0).Rows
                item = New MigrantReportListItem

                item.AgencyId = CStr(row("AgencyID"))
                item.AgencyName = CStr(row("AgencyName"))
                ' The SQL has already turned a missing priority into 'UNKNOWN' before it reaches
                ' this line.
                item.PriorityCode = WIC.Common.Utilities.IsItNull(row("PRIORITY"))
                item.RaceEthencityCode = CStr(row("RACEETHNICITY"))
                item.RaceDesc = CStr(row("RACEDESC"))
                ' The SUM columns are never NULL, because each group has at least one row and each
                ' CASE yields 0 or 1. That is why CInt is applied directly.
                item.CountPregnant = CInt(row("COUNTPREGNANT"))
                item.CountBreastFed = CInt(row("COUNTBREASTFED"))
                item.CountNonBreastFed = CInt(row("COUNTNONBREASTFED"))
                item.CountInfant = CInt(row("COUNTINFANTS"))
                item.CountChildren = CInt(row("COUNTCHILDREN"))
                ' ParticipationCYM is the numeric period key, equal to parId for every row.
                item.ParticipationCYM = CInt(row("ParticipationCYM"))
                items.Add(item)
            Next

            ' If no rows match, the collection is returned empty rather than Nothing.
            Return items
        Catch ex As Exception
            ' The Finally block below runs on both this path and the return path.
            Throw ex
        Finally
            reportFilters = Nothing
            ' Closing is skipped while DBHelper is in a transaction, so the transaction's
            ' connection stays usable for later calls. An already closed connection is left alone.
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then DBHelper.DatabaseConnection.Close()
        End Try
    End Function
#End Region

#Region " GetNonParticipationReasonItems "
    ''' <summary>
    '''     Gets list of NonParticipationReasonListItem that satify the filter criteria passed
    ''' </summary>
    ''' <param name="agencyId">Unique identifer of the agency</param>
    ''' <param name="month">numeric value of a month</param>
    ''' <param name="year">numeric value of a year</param>        
    ''' <param name="reportBy">tells what agency value has been selected like by agency,by state office or both</param>
    Public Function GetNonParticipationReasonItems(ByVal agencyId As String, ByVal month As Integer, ByVal year As Integer, ByVal reportBy As StateOfficeReportEnum) As NonParticipationReasonListItems
        ' reportBy Agency runs only the by-agency query, STATE_OFFICE_ONLY runs only the state total,
        ' and BOTH joins the two with UNION ALL. month is a calendar month 1 to 12 matched against
        ' the termination date.
        Const METHOD_NAME As String = "GetNonParticipationReasonItems"
        Dim resultSet As DataSet
        Dim item As NonParticipationReasonListItem
        Dim items As NonParticipationReasonListItems
        ' Each builder stays empty unless reportBy selects its section. The text they produce is
        ' only combined in the final dispatch.
        Dim byAgencyStrBuilder As New StringBuilder
        Dim stateOffStrBuilder As New StringBuilder
        Dim combinedQuery As String

        items = New NonParticipationReasonListItems
        Try


            ' Agency here means one row set per agency, not a single combined total. The state total
            ' comes only from STATE_OFFICE_ONLY or BOTH.
            If reportBy = StateOfficeReportEnum.Agency OrElse
                 reportBy = StateOfficeReportEnum.BOTH Then 'only append this section if a 0 or 3 is passed


                ' Per-agency section. Counts certification contacts terminated in the given month
                ' and year, grouped by state code, agency and termination reason. The statecd
                ' column is selected and grouped but never read into the items.
                byAgencyStrBuilder.Append("SELECT")
                byAgencyStrBuilder.Append(ControlChars.NewLine)
                byAgencyStrBuilder.Append("			A.statecd,")
                byAgencyStrBuilder.Append(ControlChars.NewLine)
                byAgencyStrBuilder.Append("			C.AgencyId AGENCYID,")
                byAgencyStrBuilder.Append(ControlChars.NewLine)
                byAgencyStrBuilder.Append("			'AGENCY: ' + C.AgencyId + ' - '+ A.Name AS AGENCYNAME,")
                byAgencyStrBuilder.Append(ControlChars.NewLine)
                ' A NULL reason and an empty reason both become ''. The GROUP BY uses the same
                ' ISNULL expression, so both kinds merge into one row.
                byAgencyStrBuilder.Append("			ISNULL(C.CertTermReason,'') CERTTERMREASON,")
                byAgencyStrBuilder.Append(ControlChars.NewLine)
                ' Reasons with no dictionary entry are labelled 'Unknown'.
                byAgencyStrBuilder.Append("			ISNULL(R.Description,'Unknown') CERTTERMDESC,")
                byAgencyStrBuilder.Append(ControlChars.NewLine)
                ' Each contact adds 1 to one of these five sums according to CERTWICSTATUS. A
                ' status outside C, I, P, B and N adds to none.
                byAgencyStrBuilder.Append("			SUM(Case WHEN C.CERTWICSTATUS ='C' THEN 1 ELSE 0 END) CHILDREN,")
                byAgencyStrBuilder.Append(ControlChars.NewLine)
                byAgencyStrBuilder.Append("			SUM(Case WHEN C.CERTWICSTATUS ='I' THEN 1 ELSE 0 END) INFANTS,")
                byAgencyStrBuilder.Append(ControlChars.NewLine)
                byAgencyStrBuilder.Append("			SUM(Case WHEN C.CERTWICSTATUS ='P' THEN 1 ELSE 0 END) WOMENP,")
                byAgencyStrBuilder.Append(ControlChars.NewLine)
                byAgencyStrBuilder.Append("			SUM(Case WHEN C.CERTWICSTATUS ='B' THEN 1 ELSE 0 END) WOMENB,")
                byAgencyStrBuilder.Append(ControlChars.NewLine)
                byAgencyStrBuilder.Append("			SUM(Case WHEN C.CERTWICSTATUS ='N' THEN 1 ELSE 0 END) WOMENN")
                byAgencyStrBuilder.Append(ControlChars.NewLine)
                byAgencyStrBuilder.Append("FROM		CertContact C")
                byAgencyStrBuilder.Append(ControlChars.NewLine)
                byAgencyStrBuilder.Append("JOIN		AGENCY A ON C.AGENCYID=A.AgencyId ")
                byAgencyStrBuilder.Append(ControlChars.NewLine)
                ' The category test sits in the ON clause of the left join rather than in WHERE. A
                ' contact with no TERMREASON entry is therefore kept with R columns NULL instead
                ' of being removed.
                byAgencyStrBuilder.Append("LEFT Join	REFERENCEDICTIONARY R ON C.CertTermReason = r.EXTERNALID ")
                byAgencyStrBuilder.Append(ControlChars.NewLine)
                byAgencyStrBuilder.Append("								  AND R.CATEGORY = 'TERMREASON'")
                byAgencyStrBuilder.Append(ControlChars.NewLine)
                ' NULL <> '0' is unknown in SQL, so the explicit IS NULL keeps contacts that have
                ' no reason. Only contacts whose reason is exactly '0' are left out.
                byAgencyStrBuilder.Append("WHERE       ( C.CERTTERMREASON <>'0' or C.CERTTERMREASON is null)")
                byAgencyStrBuilder.Append(ControlChars.NewLine)
                ' The month and year are appended as bare integers, so month 3 gives
                ' "MONTH(C.CERTTERMDATE) =3". A NULL termination date never matches and is
                ' excluded.
                byAgencyStrBuilder.Append("AND         MONTH(C.CERTTERMDATE) =" & month)
                byAgencyStrBuilder.Append(ControlChars.NewLine)
                byAgencyStrBuilder.Append("AND         YEAR(C.CERTTERMDATE)=" & year)
                byAgencyStrBuilder.Append(ControlChars.NewLine)
                ' "0", an empty string and Nothing (which VB compares equal to "") all mean every
                ' agency. Any other id is quoted, with single quotes doubled.
                If Not (agencyId = "0" Or agencyId = "") Then
                    byAgencyStrBuilder.Append(" AND C.AgencyId = '")

                    byAgencyStrBuilder.Append(agencyId.Replace("'", "''"))
                    byAgencyStrBuilder.Append("'")
                End If
                ' Only agencies flagged exactly 'N' are counted. A NULL or any other flag value is
                ' excluded.
                byAgencyStrBuilder.Append("AND         A.HIDDENAGENCY ='N'")
                byAgencyStrBuilder.Append(ControlChars.NewLine)
                ' GROUP BY must repeat the ISNULL expressions exactly as selected so that the
                ' select list stays valid.
                byAgencyStrBuilder.Append("GROUP BY ")
                byAgencyStrBuilder.Append(ControlChars.NewLine)
                byAgencyStrBuilder.Append("			 A.statecd,")
                byAgencyStrBuilder.Append(ControlChars.NewLine)
                byAgencyStrBuilder.Append("			 C.AgencyId,")
                byAgencyStrBuilder.Append(ControlChars.NewLine)
                byAgencyStrBuilder.Append("			 A.Name,")
                byAgencyStrBuilder.Append(ControlChars.NewLine)
                byAgencyStrBuilder.Append("			 ISNULL(C.CertTermReason,''),")
                byAgencyStrBuilder.Append(ControlChars.NewLine)
                byAgencyStrBuilder.Append("			 ISNULL(R.Description,'Unknown')")
                byAgencyStrBuilder.Append(ControlChars.NewLine)
                ' The trailing blank line separates this text from the " UNION ALL " inserted in
                ' the combined query.
                byAgencyStrBuilder.Append(ControlChars.NewLine)

            End If

            ' State section. It uses the same source, filters and columns as the agency section,
            ' minus the agency filter and the agency grouping.
            If reportBy = StateOfficeReportEnum.STATE_OFFICE_ONLY OrElse
                reportBy = StateOfficeReportEnum.BOTH Then

                stateOffStrBuilder.Append("SELECT")
                stateOffStrBuilder.Append(ControlChars.NewLine)
                stateOffStrBuilder.Append("			A.statecd,")
                stateOffStrBuilder.Append(ControlChars.NewLine)
                ' Constant agency id and name mark these rows as state totals. Their column
                ' positions line up with AGENCYID and AGENCYNAME in the agency section.
                stateOffStrBuilder.Append("			'ZZZ' AGENCYID,")
                stateOffStrBuilder.Append(ControlChars.NewLine)
                stateOffStrBuilder.Append("			'** State Total **' AS AGENCYNAME,")
                stateOffStrBuilder.Append(ControlChars.NewLine)
                stateOffStrBuilder.Append("			ISNULL(C.CertTermReason,'') CERTTERMREASON,")
                stateOffStrBuilder.Append(ControlChars.NewLine)
                stateOffStrBuilder.Append("			ISNULL(R.Description,'Unknown') CERTTERMDESC,")
                stateOffStrBuilder.Append(ControlChars.NewLine)
                stateOffStrBuilder.Append("			SUM(Case WHEN C.CERTWICSTATUS ='C' THEN 1 ELSE 0 END) CHILDREN,")
                stateOffStrBuilder.Append(ControlChars.NewLine)
                stateOffStrBuilder.Append("			SUM(Case WHEN C.CERTWICSTATUS ='I' THEN 1 ELSE 0 END) INFANTS,")
                stateOffStrBuilder.Append(ControlChars.NewLine)
                stateOffStrBuilder.Append("			SUM(Case WHEN C.CERTWICSTATUS ='P' THEN 1 ELSE 0 END) WOMENP,")
                stateOffStrBuilder.Append(ControlChars.NewLine)
                stateOffStrBuilder.Append("			SUM(Case WHEN C.CERTWICSTATUS ='B' THEN 1 ELSE 0 END) WOMENB,")
                stateOffStrBuilder.Append(ControlChars.NewLine)
                stateOffStrBuilder.Append("			SUM(Case WHEN C.CERTWICSTATUS ='N' THEN 1 ELSE 0 END) WOMENN")
                stateOffStrBuilder.Append(ControlChars.NewLine)
                stateOffStrBuilder.Append("FROM		CertContact C")
                stateOffStrBuilder.Append(ControlChars.NewLine)
                stateOffStrBuilder.Append("JOIN		AGENCY A ON C.AGENCYID=A.AgencyId ")
                stateOffStrBuilder.Append(ControlChars.NewLine)
                stateOffStrBuilder.Append("LEFT Join	REFERENCEDICTIONARY R ON C.CertTermReason = r.EXTERNALID ")
                stateOffStrBuilder.Append(ControlChars.NewLine)
                stateOffStrBuilder.Append("								  AND R.CATEGORY = 'TERMREASON'")
                stateOffStrBuilder.Append(ControlChars.NewLine)
                stateOffStrBuilder.Append("WHERE      ( C.CERTTERMREASON <>'0' or C.CERTTERMREASON is null)")
                stateOffStrBuilder.Append(ControlChars.NewLine)
                stateOffStrBuilder.Append("AND         MONTH(C.CERTTERMDATE) =" & month)
                stateOffStrBuilder.Append(ControlChars.NewLine)
                stateOffStrBuilder.Append("AND         YEAR(C.CERTTERMDATE)=" & year)
                stateOffStrBuilder.Append(ControlChars.NewLine)

                ' No agencyId filter here. The state total always covers every agency flagged 'N',
                ' even when a single agency was requested.
                stateOffStrBuilder.Append("AND         A.HIDDENAGENCY ='N'")
                stateOffStrBuilder.Append(ControlChars.NewLine)
                ' Grouping by statecd gives one total row per state code and reason. Agencies with
                ' different state codes produce separate 'ZZZ' rows.
                stateOffStrBuilder.Append("GROUP BY ")
                stateOffStrBuilder.Append(ControlChars.NewLine)
                stateOffStrBuilder.Append("			 A.statecd,")
                stateOffStrBuilder.Append(ControlChars.NewLine)
                stateOffStrBuilder.Append("			 ISNULL(C.CertTermReason,''),")
                stateOffStrBuilder.Append(ControlChars.NewLine)
                stateOffStrBuilder.Append("			 ISNULL(R.Description,'Unknown')")
                stateOffStrBuilder.Append(ControlChars.NewLine)
                stateOffStrBuilder.Append(ControlChars.NewLine)
            End If

            Dim byAgencyQuery = byAgencyStrBuilder.ToString()
            Dim stateOfficeQuery = stateOffStrBuilder.ToString()
            ' Any value other than Agency or STATE_OFFICE_ONLY takes the union branch. Only BOTH
            ' fills both builders, so other values send "UNION ALL" with empty sides and the query
            ' fails.
            If reportBy = StateOfficeReportEnum.Agency Then
                ' Neither section has an ORDER BY, so rows arrive in whatever order the database
                ' returns them.
                resultSet = DBHelper.ExecuteDataSet(byAgencyStrBuilder.ToString())
            ElseIf reportBy = StateOfficeReportEnum.STATE_OFFICE_ONLY Then
                resultSet = DBHelper.ExecuteDataSet(stateOffStrBuilder.ToString())
            Else
                ' UNION ALL pairs columns by position. Both sections select statecd, the agency id
                ' and name, the reason code and description, and the five counts, in that order.
                combinedQuery = byAgencyStrBuilder.ToString() & " UNION ALL  " & stateOffStrBuilder.ToString()
                resultSet = DBHelper.ExecuteDataSet(combinedQuery)
            End If

            items = New NonParticipationReasonListItems
            ' Rows are mapped by column alias. The SUM columns cannot be NULL because every group
            ' has at least one contact.
            For Each row As DataRow In resultSet.Tables(0).Rows
                item = New NonParticipationReasonListItem

                item.AgencyId = CStr(row("AgencyID"))
                item.AgencyName = CStr(row("AgencyName"))
                item.CertTermReasonCode = CStr(row("CERTTERMREASON"))
                item.CertTermReasonDesc = CStr(row("CERTTERMDESC"))
                ' The women counts split by CERTWICSTATUS: P for pregnant, B for breastfeeding and
                ' N for non-breastfeeding, as in the SQL aliases.
                item.CountWomenPregnant = CInt(row("WOMENP"))
                item.CountWomenBreastFeeding = CInt(row("WOMENB"))
                item.CountWomenNonBreastfeeding = CInt(row("WOMENN"))
                item.CountInfants = CInt(row("INFANTS"))
                item.CountChildren = CInt(row("CHILDREN"))
                items.Add(item)
            Next

            ' If no rows match, the collection is returned empty.
            Return items
        Catch ex As Exception
            Throw ex
        Finally
            ' As in the migrant report, the connection is closed only when it is open and no
            ' transaction is in progress.
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then DBHelper.DatabaseConnection.Close()
        End Try
    End Function
#End Region
#End Region

#End Region


#End Region


End Class
