' Builds the data behind several caseload reports: formula issuance counts, formula compliance,
' goal-setting results, nutrition contacts, clinic and agency eligibles, and the fiscal-year list.
' Each public method turns its month/year or fiscal-year input into query criteria, runs it
' through DBHelper and returns a typed item list. Some methods use SQL text, either built here or
' read from a view, and copy the DataSet rows into items by hand. The others pass a Filters set
' and a mapping to DBHelper.Search. In every method the Finally block closes DBHelper's connection
' only when no transaction is active, so the methods can run inside a caller's transaction.
Imports WIC.Common
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.Utilities
Imports WIC.CaseloadMgmt.Mapping
Imports System.Globalization

Partial Public Class CaseLoadManager
    Inherits WIC.Common.BusinessManagerBase

    ''' <summary>
    ''' Counts formula issuances for one participation month, with one item per agency, service
    ''' site, month and WIC status. It builds the SQL here, runs it with ExecuteDataSet and copies
    ''' the counts into FormulaContNContReportListItem objects.
    ''' </summary>
    Public Function GetFormulaContNContReportItems(ByVal Month As Integer, ByVal Year As Integer) As FormulaContNContReportListItems
        Dim formulaContNContReportListItems As New FormulaContNContReportListItems
        Dim dataFilters As New Filters
        Dim fromformulaContNContReportListItem As FormulaContNContReportListItem
        ' Holds the year-and-month number that ParticipationCYM is compared against. It is set
        ' from a concatenated string, so the string is converted to Integer on assignment.
        Dim participationCYM As Integer = 0
        Dim sqlStatement As String = ""

        Dim resultDataSet As New DataSet
        Dim dataRow As DataRowView

        Try
            'calculate CYM.
            If Month < FiscalYearChangeMonth Then
                ' Months below FiscalYearChangeMonth get a leading zero, so Year 2023 and Month 4
                ' give the text 202304, which converts to 202304. Months at or above
                ' FiscalYearChangeMonth are appended as they are, so Month 11 gives 202311.
                participationCYM = Year.ToString & "0" & Month.ToString
            Else
                participationCYM = Year.ToString & Month.ToString
            End If
            ' Each SUM(CASE...) column counts rows for one combination of formula type, base and
            ' format. Rows that match no combination add zero, so every count column exists for
            ' each group even when it is zero.
            sqlStatement += "SELECT  D.WICStatus," & vbCrLf
            sqlStatement += "             D.AgencyID," & vbCrLf
            sqlStatement += "             F.Name          AS AgencyName," & vbCrLf
            sqlStatement += "             D.ServiceSiteID," & vbCrLf
            sqlStatement += "             E.ServiceSiteName," & vbCrLf
            sqlStatement += "             SUM (CASE WHEN (D.FormulaType = 'C' AND D.FormulationBase = 'M' AND D.FormulationFormat = 'C') THEN 1 ELSE  0 END) AS CountContMilkCon," & vbCrLf
            sqlStatement += "             SUM (CASE WHEN (D.FormulaType = 'C' AND D.FormulationBase = 'M' AND D.FormulationFormat = 'P') THEN 1 ELSE  0 END) AS CountContMilkPow," & vbCrLf
            sqlStatement += "               SUM (CASE WHEN (D.FormulaType = 'C' AND D.FormulationBase = 'M' AND D.FormulationFormat = 'R') THEN 1 ELSE  0 END) AS CountContReadyMilk," & vbCrLf
            sqlStatement += "                SUM (CASE WHEN (D.FormulaType = 'C' AND D.FormulationBase = 'S' AND D.FormulationFormat = 'C') THEN 1 ELSE  0 END) AS CountContSoyCon," & vbCrLf
            sqlStatement += "                SUM (CASE WHEN (D.FormulaType = 'C' AND D.FormulationBase = 'S' AND D.FormulationFormat = 'P') THEN 1 ELSE  0 END) AS CountContSoyPow," & vbCrLf
            sqlStatement += "                SUM (CASE WHEN (D.FormulaType = 'C' AND D.FormulationBase = 'S' AND D.FormulationFormat = 'R') THEN 1 ELSE  0 END) AS CountContReadySoy," & vbCrLf
            sqlStatement += "                 SUM (CASE WHEN (D.FormulaType = 'N' AND D.FormulationBase = 'M' AND D.FormulationFormat = 'C') THEN 1 ELSE  0 END) AS CountNContMilkCon," & vbCrLf
            sqlStatement += "                SUM (CASE WHEN (D.FormulaType = 'N' AND D.FormulationBase = 'M' AND D.FormulationFormat = 'P') THEN 1 ELSE  0 END) AS CountNContMilkPow," & vbCrLf
            sqlStatement += "                SUM (CASE WHEN (D.FormulaType = 'N' AND D.FormulationBase = 'M' AND D.FormulationFormat = 'R') THEN 1 ELSE  0 END) AS CountNContReadyMilk," & vbCrLf
            sqlStatement += "                SUM (CASE WHEN (D.FormulaType = 'N' AND D.FormulationBase = 'S' AND D.FormulationFormat = 'C') THEN 1 ELSE  0 END) AS CountNContSoyCon," & vbCrLf
            sqlStatement += "                SUM (CASE WHEN (D.FormulaType = 'N' AND D.FormulationBase = 'S' AND D.FormulationFormat = 'P') THEN 1 ELSE  0 END) AS CountNContSoyPow," & vbCrLf
            sqlStatement += "               SUM (CASE WHEN (D.FormulaType = 'N' AND D.FormulationBase = 'S' AND D.FormulationFormat = 'R') THEN 1 ELSE  0 END) AS CountNContReadySoy," & vbCrLf
            sqlStatement += "                SUM (CASE WHEN (D.FormulaType = 'S' AND D.FormulationBase = 'M' AND D.FormulationFormat = 'C') THEN 1 ELSE  0 END) AS CountMilkSpecialCont," & vbCrLf
            sqlStatement += "               SUM (CASE WHEN (D.FormulaType = 'S' AND D.FormulationBase = 'M' AND D.FormulationFormat = 'P') THEN 1 ELSE  0 END) AS CountMilkSpecialPow," & vbCrLf
            sqlStatement += "               SUM (CASE WHEN (D.FormulaType = 'S' AND D.FormulationBase = 'M' AND D.FormulationFormat = 'R') THEN 1 ELSE  0 END) AS CountReadyMilkSpecial," & vbCrLf
            sqlStatement += "                SUM (CASE WHEN (D.FormulaType = 'S' AND D.FormulationBase = 'S' AND D.FormulationFormat = 'C') THEN 1 ELSE  0 END) AS CountSoySpecialCont," & vbCrLf
            sqlStatement += "               SUM (CASE WHEN (D.FormulaType = 'S' AND D.FormulationBase = 'S' AND D.FormulationFormat = 'P') THEN 1 ELSE  0 END) AS CountSoySpecialPow," & vbCrLf
            sqlStatement += "                SUM (CASE WHEN (D.FormulaType = 'S' AND D.FormulationBase = 'S' AND D.FormulationFormat = 'R') THEN 1 ELSE  0 END) AS CountReadySoySpecial," & vbCrLf
            sqlStatement += "                D.ParticipationCYM" & vbCrLf
            ' Derived table D holds the paid rows with status I, C or F for the month, limited to
            ' the row chosen per participant by the join with B below.
            sqlStatement += "                 FROM     (SELECT    A.AgencyID,  " & vbCrLf
            sqlStatement += "                                    A.ServiceSiteID," & vbCrLf
            sqlStatement += "                                    B.StateWICID," & vbCrLf
            sqlStatement += "                                    A.ParticipationCYM," & vbCrLf
            sqlStatement += "                                    A.WICStatus AS WICStatus," & vbCrLf
            sqlStatement += "                                    A.FormulationFormat," & vbCrLf
            sqlStatement += "                                    A.FormulationBase," & vbCrLf
            sqlStatement += "                                    A.FormulaType" & vbCrLf
            sqlStatement += "                           FROM     ParticipantFormula              A" & vbCrLf
            ' For each StateWICID, B finds MAX(IssuedDate) and MAX(SERIALNO) separately over the
            ' same status, paid and month conditions as the outer rows.
            sqlStatement += "                            JOIN        (SELECT  " & vbCrLf
            sqlStatement += "                                              StateWICID,  " & vbCrLf
            sqlStatement += "                                              MAX(IssuedDate) AS IssuedDate," & vbCrLf
            sqlStatement += "                                              MAX(SERIALNO) AS SERIALNO" & vbCrLf
            sqlStatement += "                                     FROM     ParticipantFormula" & vbCrLf
            sqlStatement += "                                     WHERE    WICStatus IN ('I','C','F')" & vbCrLf
            sqlStatement += "                                     AND      PaidDate  IS NOT NULL" & vbCrLf
            ' The month number is concatenated into the SQL text as a bare integer literal. The
            ' same value is repeated in each of the three month conditions.
            sqlStatement += "                     AND PARTICIPATIONCYM =" & participationCYM & vbCrLf
            sqlStatement += "                                     GROUP BY " & vbCrLf
            sqlStatement += "                                              StateWICID ) B" & vbCrLf
            ' The join keeps a participant's row only when that row has both the latest IssuedDate
            ' and the highest SERIALNO found for its StateWICID, so each participant adds at most
            ' the rows matching that pair.
            sqlStatement += "                                    ON          A.StateWICID       = B.StateWICID" & vbCrLf
            sqlStatement += "                           AND      A.IssuedDate       = B.IssuedDate" & vbCrLf
            sqlStatement += "                           AND" & vbTab & vbTab & "A.SERIALNO =B.SERIALNO " & vbCrLf
            sqlStatement += "                           WHERE    A.WICStatus       IN ('I','C','F')" & vbCrLf
            sqlStatement += "                           AND      A.PaidDate        IS NOT NULL" & vbCrLf
            sqlStatement += "                         AND A.PARTICIPATIONCYM =" & participationCYM & vbCrLf
            sqlStatement += "               )          D" & vbCrLf
            ' Agencies are kept only when HIDDENAGENCY is 'N'. The ServiceSite join needs both
            ' AgencyID and ServiceSiteID because site IDs are matched within an agency.
            sqlStatement += "    JOIN        Agency         F ON  D.AgencyID      = F.AgencyID AND F.HIDDENAGENCY ='N'" & vbCrLf
            sqlStatement += "    JOIN        ServiceSite     E ON  D.AgencyID      = E.AgencyID" & vbCrLf
            sqlStatement += "                                   AND D.ServiceSiteID = E.ServiceSiteID" & vbCrLf
            ' The outer filter keeps only formula types C and N, bases M and S, and formats C, P
            ' and R before grouping.
            sqlStatement += "      WHERE    D.PARTICIPATIONCYM =" & participationCYM & vbCrLf
            sqlStatement += "     AND  D.FORMULATYPE in ('C','N') " & vbCrLf
            sqlStatement += "     and D.FORMULATIONBASE in ('M','S') " & vbCrLf
            sqlStatement += "     and D.FORMULATIONFORMAT in ('C','P','R') " & vbCrLf
            ' Grouping by agency, agency name, site, site name, month and WICStatus gives one
            ' result row for each status at each site.
            sqlStatement += "     GROUP BY " & vbCrLf
            sqlStatement += vbTab & vbTab & "D.AgencyID," & vbCrLf
            sqlStatement += vbTab & vbTab & "F.Name," & vbCrLf
            sqlStatement += "         D.ServiceSiteID," & vbCrLf
            sqlStatement += "         E.ServiceSiteName," & vbCrLf
            sqlStatement += "              D.ParticipationCYM," & vbCrLf
            sqlStatement += "                D.WICStatus" & vbCrLf

            ' The rows are read from the first table's DefaultView, and each one becomes a single
            ' list item in query order.
            resultDataSet = DBHelper.ExecuteDataSet(sqlStatement)
            'Iterate the dataset and load the fromModel.
            For Each dataRow In resultDataSet.Tables(0).DefaultView
                'Create new instance
                fromformulaContNContReportListItem = New FormulaContNContReportListItem
                ' Each column is copied only when it is not DBNull. A null column leaves the
                ' property at whatever value a new FormulaContNContReportListItem starts with.
                With fromformulaContNContReportListItem
                    If dataRow("WICStatus") Is DBNull.Value = False Then
                        .WicStatus = dataRow("WICStatus")
                    End If

                    If dataRow("AgencyId") Is DBNull.Value = False Then
                        .AgencyId = dataRow("AgencyId")
                    End If

                    If dataRow("AgencyName") Is DBNull.Value = False Then
                        .AgencyName = dataRow("AgencyName")
                    End If

                    If dataRow("ServiceSiteId") Is DBNull.Value = False Then
                        .ServiceSiteId = dataRow("ServiceSiteId")
                    End If

                    If dataRow("ServiceSiteName") Is DBNull.Value = False Then
                        .ServiceSiteName = dataRow("ServiceSiteName")
                    End If

                    If dataRow("CountContMilkCon") Is DBNull.Value = False Then
                        .CountContMilkCon = dataRow("CountContMilkCon")
                    End If

                    If dataRow("CountContMilkPow") Is DBNull.Value = False Then
                        .CountContMilkPow = dataRow("CountContMilkPow")
                    End If

                    If dataRow("CountContSoyCon") Is DBNull.Value = False Then
                        .CountContSoyCon = dataRow("CountContSoyCon")
                    End If

                    If dataRow("CountContSoyPow") Is DBNull.Value = False Then
                        .CountContSoyPow = dataRow("CountContSoyPow")
                    End If

                    If dataRow("CountNContMilkCon") Is DBNull.Value = False Then
                        .CountNContMilkCon = dataRow("CountNContMilkCon")
                    End If

                    If dataRow("CountNContMilkPow") Is DBNull.Value = False Then
                        .CountNContMilkPow = dataRow("CountNContMilkPow")
                    End If

                    If dataRow("CountNContReadyMilk") Is DBNull.Value = False Then
                        .CountNContReadyMilk = dataRow("CountNContReadyMilk")
                    End If

                    If dataRow("CountNContSoyCon") Is DBNull.Value = False Then
                        .CountNContSoyCon = dataRow("CountNContSoyCon")
                    End If

                    If dataRow("CountNContSoyPow") Is DBNull.Value = False Then
                        .CountNContSoyPow = dataRow("CountNContSoyPow")
                    End If

                    If dataRow("CountNContReadySoy") Is DBNull.Value = False Then
                        .CountNContReadySoy = dataRow("CountNContReadySoy")
                    End If

                    If dataRow("CountContReadyMilk") Is DBNull.Value = False Then
                        .CountContReadyMilk = dataRow("CountContReadyMilk")
                    End If

                    If dataRow("CountContReadySoy") Is DBNull.Value = False Then
                        .CountContReadySoy = dataRow("CountContReadySoy")
                    End If

                    If dataRow("PARTICIPATIONCYM") Is DBNull.Value = False Then
                        .ParticipationCYM = dataRow("PARTICIPATIONCYM")
                    End If

                End With
                ' Items are added in the order the rows come back. No sorting or de-duplication is
                ' done here.
                formulaContNContReportListItems.Add(fromformulaContNContReportListItem)
            Next
        Catch ex As Exception
            ' A bare Throw rethrows the exception with its original stack trace. The Finally block
            ' still runs first.
            Throw
        Finally
            dataFilters = Nothing
            ' While DBHelper.inTransaction is set, the connection stays open so the caller's
            ' transaction can keep using it. Otherwise an open connection is closed after the
            ' read.
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If

        End Try

        ' When the query returns no rows, this returns an empty list.
        Return formulaContNContReportListItems
    End Function

    ''' <summary>
    ''' Returns formula compliance rows for one participation month. It filters ParticipationCYM
    ''' with the same year-and-month number that GetFormulaContNContReportItems builds, and lets the
    ''' mapping define the source and the columns.
    ''' </summary>
    Public Function GetFormulaComplianceReportItems(ByVal Month As Integer, ByVal Year As Integer) As FormulaComplianceListItems
        Dim formulaComplianceListItems As New FormulaComplianceListItems
        Dim dataFilters As New Filters
        Try
            If Month < FiscalYearChangeMonth Then
                ' This uses the same zero-padding rule as above. For example, Year 2024 and Month
                ' 2 give 202402 when 2 is below FiscalYearChangeMonth, and CInt turns the text
                ' into the integer the filter compares.
                dataFilters.Add(New Filter("ParticipationCYM", OperatorType.Equal, CInt(Year.ToString & "0" & Month.ToString)), ComparerType.And_)
            Else
                dataFilters.Add(New Filter("ParticipationCYM", OperatorType.Equal, CInt(Year.ToString & Month.ToString)), ComparerType.And_)
            End If

            ' DBHelper.Search fills formulaComplianceListItems directly, using the column mappings
            ' from FormulaComplianceListItemMapping and the single month filter.
            DBHelper.Search(FormulaComplianceListItemMapping.GetMappings(), formulaComplianceListItems, dataFilters)

        Catch ex As Exception
            Throw ex
        Finally
            dataFilters = Nothing
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If

        End Try

        Return formulaComplianceListItems
    End Function

    ''' <summary>
    ''' Runs the goal-setting report. It reads SQL templates stored in the database, fills in the
    ''' date range and any agency or site limits, picks the agency template, the state template or
    ''' both by reportType, and copies each row into a GoalSettingListItem.
    ''' </summary>
    Public Function GetGoalSettingReportItems(ByVal ServiceSiteId As String, ByVal AgencyId As String, ByVal Month As Integer, ByVal Year As Integer, _
                                              ByVal reportType As StateOfficeReportEnum) As GoalSettingListItems
        Dim goalSettingListItems As New GoalSettingListItems
        Dim goalSettingListItem As GoalSettingListItem

        Dim dataSet As New DataSet
        Dim reportNextBeginDate As DateTime
        Dim reportNextEndDate As DateTime

        Try
            'Determine the begin date
            If Month = 3 Then
                ' The window starts on October 1 of the year before when Month is 3, and on April
                ' 1 of Year for any other month. For example, Year 2024 and Month 3 give
                ' 10/01/2023, while Month 9 gives 04/01/2024. The text is converted to DateTime on
                ' assignment.
                reportNextBeginDate = "10/01/" & (Year - 1)
            Else
                reportNextBeginDate = "04/01/" & Year
            End If

            'Determine the end date as the first day of the next month.
            reportNextEndDate = Format(DateSerial(Year, Month + 1, 1), "MM/dd/yyyy")

            ''Get the text of the query from the data table and then parse (search/replace) the parameters with real data
            ''Perform parsing for Agency level goals
            Dim SQL As String = String.Empty
            ' The end date set just above is the first day of the month after Month. DateSerial
            ' carries month 13 into January, so Year 2024 and Month 12 give 01/01/2025.
            Dim SQLText1 As String = String.Empty
            Dim SQLText2 As String = String.Empty

            ' The agency-level template is the SQLTEXT value read by ExecuteScalar from
            ' V_GOALSETTING. It must contain the bracketed placeholders that are replaced below.
            SQLText1 = "select SQLTEXT from V_GOALSETTING"
            SQLText1 = DBHelper.ExecuteScalar(SQLText1)

            ' The DateTime values are turned back into text when they replace [BeginRptDate] and
            ' [EndRptDate], so the template receives them as date strings.
            SQLText1 = SQLText1.Replace("[BeginRptDate]", reportNextBeginDate)
            SQLText1 = SQLText1.Replace("[EndRptDate]", reportNextEndDate)

            If Not ServiceSiteId Is Nothing Then
                ' A site ID replaces [ServiceSite_Clause] with an extra AND condition. The ID is
                ' first passed through ToNumericLiteral, so only an integer literal reaches the
                ' SQL.
                SQLText1 = SQLText1.Replace("[ServiceSite_Clause]", "AND C.ServiceSiteId = " & ToNumericLiteral(ServiceSiteId) & " ")
            Else
                ' With no site ID, the placeholder is removed and no site restriction applies. The
                ' agency clause below works the same way.
                SQLText1 = SQLText1.Replace("[ServiceSite_Clause]", "")
            End If

            If Not AgencyId Is Nothing Then
                SQLText1 = SQLText1.Replace("[Agency_Clause]", "AND C.AgencyId = " & ToNumericLiteral(AgencyId) & " ")
            Else
                SQLText1 = SQLText1.Replace("[Agency_Clause]", "")
            End If

            ''Perform parsing for State level goals
            SQLText2 = "select SQLTEXT from V_GOALSETTING_STATE"
            ' The state-level template comes from V_GOALSETTING_STATE. Only its date placeholders
            ' are filled, so the agency and site arguments do not limit the state rows.
            SQLText2 = DBHelper.ExecuteScalar(SQLText2)

            SQLText2 = SQLText2.Replace("[BeginRptDate]", reportNextBeginDate)
            SQLText2 = SQLText2.Replace("[EndRptDate]", reportNextEndDate)

            'Build SQL based on reportType parameter
            If reportType = StateOfficeReportEnum.AgencyServiceSite Or reportType = StateOfficeReportEnum.ReportOption2 Then
                ' AgencyServiceSite and ReportOption2 both use the agency template, and
                ' StateServiceSite uses the state template. Any reportType not handled here leaves
                ' SQL empty.
                SQL = SQLText1
            ElseIf reportType = StateOfficeReportEnum.StateServiceSite Then
                SQL = SQLText2
            ElseIf reportType = StateOfficeReportEnum.All Then
                ' All joins the two filled templates with UNION ALL, so their select lists must
                ' match in count and order. Rows that appear in both are kept twice.
                SQL = SQLText1 & " UNION ALL " & SQLText2
            End If

            ' The rows are read from the first table of the result, in the order the database
            ' returns them.
            dataSet = DBHelper.ExecuteDataSet(SQL)
            Dim dataTable As DataTable = dataSet.Tables(0)
            For Each dataRow As DataRow In dataTable.Rows

                goalSettingListItem = New GoalSettingListItem
                With goalSettingListItem
                    ' Every column, including the counts and percentages, is read through
                    ' Common.Utilities.IsNull with the string type, and the result is assigned to
                    ' the matching property.
                    .AgencyId = Common.Utilities.IsNull(dataRow("AGENCYID"), SQLDBTypeEnum.StringType)
                    .AgencyName = Common.Utilities.IsNull(dataRow("AGENCYNAME"), SQLDBTypeEnum.StringType)
                    .ServceSiteId = Common.Utilities.IsNull(dataRow("SERVICESITEID"), SQLDBTypeEnum.StringType)
                    .ServiceSiteName = Common.Utilities.IsNull(dataRow("SERVICESITENAME"), SQLDBTypeEnum.StringType)
                    .GoalDescription = Common.Utilities.IsNull(dataRow("GOALDESCRIPTION"), SQLDBTypeEnum.StringType)
                    .WicStatus = Common.Utilities.IsNull(dataRow("WICSTATUS"), SQLDBTypeEnum.StringType)
                    .SetGoalCount = Common.Utilities.IsNull(dataRow("SETGOALCOUNT"), SQLDBTypeEnum.StringType)
                    .GoalResult1 = Common.Utilities.IsNull(dataRow("GOALRESULT1"), SQLDBTypeEnum.StringType)
                    .GoalResult2 = Common.Utilities.IsNull(dataRow("GOALRESULT2"), SQLDBTypeEnum.StringType)
                    .GoalResult3 = Common.Utilities.IsNull(dataRow("GOALRESULT3"), SQLDBTypeEnum.StringType)
                    .GoalResult4 = Common.Utilities.IsNull(dataRow("GOALRESULT4"), SQLDBTypeEnum.StringType)
                    .GoalResult5 = Common.Utilities.IsNull(dataRow("GOALRESULT5"), SQLDBTypeEnum.StringType)
                    .GoalResult6 = Common.Utilities.IsNull(dataRow("GOALRESULT6"), SQLDBTypeEnum.StringType)
                    .GoalResult7 = Common.Utilities.IsNull(dataRow("GOALRESULT7"), SQLDBTypeEnum.StringType)
                    .GoalResultPercent1 = Common.Utilities.IsNull(dataRow("GOALRESULTPERCENT1"), SQLDBTypeEnum.StringType)
                    .GoalResultPercent2 = Common.Utilities.IsNull(dataRow("GOALRESULTPERCENT2"), SQLDBTypeEnum.StringType)
                    .GoalResultPercent3 = Common.Utilities.IsNull(dataRow("GOALRESULTPERCENT3"), SQLDBTypeEnum.StringType)
                    .GoalResultPercent4 = Common.Utilities.IsNull(dataRow("GOALRESULTPERCENT4"), SQLDBTypeEnum.StringType)
                    .GoalResultPercent5 = Common.Utilities.IsNull(dataRow("GOALRESULTPERCENT5"), SQLDBTypeEnum.StringType)
                    .GoalResultPercent6 = Common.Utilities.IsNull(dataRow("GOALRESULTPERCENT6"), SQLDBTypeEnum.StringType)
                    .GoalResultPercent7 = Common.Utilities.IsNull(dataRow("GOALRESULTPERCENT7"), SQLDBTypeEnum.StringType)
                End With

                If Not goalSettingListItem Is Nothing Then
                    goalSettingListItems.Add(goalSettingListItem)
                End If
            Next

            ' The Return is inside Try, so the Finally block still closes the connection before
            ' the list reaches the caller.
            Return goalSettingListItems

        Catch ex As Exception
            Throw ex
        Finally
            ' The connection is closed here only when no transaction is active, as in the other
            ' methods.
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try

    End Function

    ''' <summary>
    ''' Turns an ID string into plain digits for the SQL text. Leading and trailing spaces and a
    ''' leading sign are allowed, so " 042" becomes "42" and "-7" stays "-7". Empty or non-numeric
    ''' text throws FormatException, and a value beyond the Long range throws OverflowException.
    ''' </summary>
    Private Shared Function ToNumericLiteral(ByVal value As String) As String
        Return Long.Parse(value, NumberStyles.Integer, CultureInfo.InvariantCulture).ToString(CultureInfo.InvariantCulture)
    End Function

    ''' <summary>
    ''' Returns nutrition contact rows whose CertEndDate falls in a reporting window. The window
    ''' starts on the same October 1 or April 1 as the goal-setting report but ends on the last day
    ''' of Month rather than the first day of the next month.
    ''' </summary>
    Public Function GetNutritionContactReportItems(ByVal ServiceSiteId As String, ByVal AgencyId As String, ByVal Month As Integer, ByVal Year As Integer) As NutritionContactReportListItems
        Dim nutritionContactReportListItems As New NutritionContactReportListItems
        Dim dataFilters As New Filters
        Dim reportNextBeginDate As DateTime
        Dim reportNextEndDate As DateTime

        Try
            'Determine the begin date
            If Month = 3 Then
                ' This uses the same begin-date rule as GetGoalSettingReportItems: Month 3 starts
                ' the window on October 1 of the year before, and any other month starts it on
                ' April 1 of Year.
                reportNextBeginDate = "10/01/" & (Year - 1)
            Else
                reportNextBeginDate = "04/01/" & Year
            End If
            'Determine the end date
            'new day, allowing for February in leap years, 30-day-months, and others
            Dim newdate As New DateTime(Year, (Month + 1), 1)
            ' Taking one day off the first of the next month gives the true last day. For example,
            ' Year 2024 and Month 2 give March 1 minus one day, which is February 29, 2024, and
            ' Month 4 gives April 30.
            Dim enddate As DateTime = newdate
            'get the last date in this month
            reportNextEndDate = enddate.AddDays(-1)

            ' The site and agency filters are added only when their arguments are not Nothing.
            ' Omitting both reports on every site and agency in the window.
            If Not ServiceSiteId Is Nothing Then
                dataFilters.Add(New Filter("ServiceSiteId", OperatorType.Equal, ServiceSiteId), ComparerType.And_)
            End If

            If Not AgencyId Is Nothing Then
                dataFilters.Add(New Filter("AgencyId", OperatorType.Equal, AgencyId), ComparerType.And_)
            End If

            ' The two CertEndDate conditions, joined by And, make an inclusive range. For Year
            ' 2024 and Month 9 that range is 04/01/2024 through 09/30/2024.
            dataFilters.Add(New Filter("CertEndDate", OperatorType.GreaterOrEqual, reportNextBeginDate), ComparerType.And_)
            dataFilters.Add(New Filter("CertEndDate", OperatorType.LessOrEqual, reportNextEndDate), ComparerType.And_)

            ' DBHelper.Search applies the filters and fills nutritionContactReportListItems using
            ' NutritionContactReportListItemMapping.
            DBHelper.Search(NutritionContactReportListItemMapping.GetMappings(), nutritionContactReportListItems, dataFilters)
        Catch ex As Exception
            Throw ex
        Finally
            dataFilters = Nothing
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try

        Return nutritionContactReportListItems
    End Function

    ''' <summary>
    ''' Returns the clinic eligibles rows for one fiscal year, matched by FiscalYearId equality and
    ''' loaded through ClinicEligiblesItemMapping.
    ''' </summary>
    Public Function GetClinicEligibles(ByVal fiscalYearId As String) As ClinicEligiblesItems
        Dim dataFilters As New Filters
        Dim clinicEligiblesItems As New ClinicEligiblesItems

        Try
            ' fiscalYearId goes into the filter as a string. Matching is left to DBHelper.Search
            ' and the mapping.
            dataFilters.Add(New Filter("FiscalYearId", OperatorType.Equal, fiscalYearId), ComparerType.And_)
            DBHelper.Search(ClinicEligiblesItemMapping.GetMappings(), clinicEligiblesItems, dataFilters)

            ' The list returns from inside Try, and the Finally block still closes the connection
            ' when no transaction is active.
            Return clinicEligiblesItems
        Catch ex As Exception
            Throw ex
        Finally
            dataFilters = Nothing
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function

    ''' <summary>
    ''' Returns the agency eligibles rows for one fiscal year. The steps match GetClinicEligibles,
    ''' but the mapping is AgencyEligiblesItemMapping.
    ''' </summary>
    Public Function GetAgencyEligibles(ByVal fiscalYearId As String) As AgencyEligiblesItems
        Dim dataFilters As New Filters
        Dim agencyEligiblesItems As New AgencyEligiblesItems

        Try
            dataFilters.Add(New Filter("FiscalYearId", OperatorType.Equal, fiscalYearId), ComparerType.And_)
            DBHelper.Search(AgencyEligiblesItemMapping.GetMappings(), agencyEligiblesItems, dataFilters)

            Return agencyEligiblesItems
        Catch ex As Exception
            Throw ex
        Finally
            dataFilters = Nothing
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function

    ''' <summary>
    ''' Returns every row that FiscalYearItemMapping maps, with no filter, for use as the list of
    ''' fiscal years.
    ''' </summary>
    Public Function GetFiscalYears() As FiscalYearItems
        Dim dataFilters As New Filters
        Dim fiscalYearItems As New FiscalYearItems

        Try
            ' This call uses the Search overload without a Filters argument, so no restriction is
            ' applied.
            DBHelper.Search(FiscalYearItemMapping.GetMappings(), fiscalYearItems)

            Return fiscalYearItems
        Catch ex As Exception
            Throw ex
        Finally
            dataFilters = Nothing
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function

End Class
