' Builds three monthly caseload reports by running SQL against the database and shaping the
' results. Two methods read a stored SQL template from a view, fill its placeholder tokens with
' values derived from the requested month and year, and run it. The third builds its query inline.
' The participation report copies the query result into a fixed-schema table, the formula report
' returns the query's table under a new name, and the supplemental statistics report maps each row
' into a list item collection. Each method uses DBHelper's connection and, in its Finally block,
' closes that connection only when no transaction is active.
Imports DRALENIA.BPDS.DataAccess
Imports WIC.Common
Imports WIC.Common.Constants
Imports WIC.Common.Utilities

Partial Public Class CaseLoadManager
    Inherits BusinessManagerBase

#Region "Reports"

#Region "MonthReports"

    ''' <summary>
    ''' Returns a DataSet with one table whose rows carry agency, status and sub-status columns plus
    ''' twelve count columns, one for each month slot from the fiscal year start. The month and year
    ''' become a CYM string, and the fiscal year start is derived from FiscalYearChangeMonth. Both
    ''' values fill tokens in a SQL template read from V_REPORTED_PARTICIPATION_UNDUPLICATED.
    ''' </summary>
    Public Function GetReportedParticipationUndupItems(ByVal month As Integer, ByVal year As Integer) As DataSet

        Dim columnIdx As Integer

        Try
            'create temporary table and insert values into table
            Dim sCYM As String = ""
            ' The template text is the first value of the view's result, and every substitution
            ' below works on this string. Any token the stored template adds must also be replaced
            ' here, or it stays in the SQL sent to the database.
            Dim SQLText As String = DBHelper.ExecuteScalar("select SQLText from V_REPORTED_PARTICIPATION_UNDUPLICATED").ToString

            ' Pads a one-digit month so sCYM is six characters, year then month: month 3 of 2024
            ' gives "202403", and month 11 gives "202411".
            If CStr(month).Length = 1 Then
                sCYM = year & "0" & month
            Else
                sCYM = year & month
            End If

            '//for the case when the selected month is less than FiscalYearChangeMonth
            'the fiscal year started in the previous calendar year
            Dim startCYM As String
            ' Mid(sCYM, 5) takes the month digits back out. If the selected month falls before the
            ' change month, the fiscal year began in the prior calendar year. For instance, with a
            ' change month of 10, March 2024 gives startCYM "202310", while November 2024 gives
            ' "202410".
            If FiscalYearChangeMonth > CDbl(Val(Mid(sCYM, 5))) Then
                startCYM = CStr(Val(CDbl(Left(sCYM, 4)) - 1)) & FiscalYearChangeMonth
            Else
                startCYM = CStr(Val(Left(sCYM, 4))) & FiscalYearChangeMonth
            End If
            ' The numbered STARTCYMDATE tokens must be replaced before STARTCYM further down.
            ' STARTCYM is a prefix of them and would otherwise break each one.
            ' Offsets from startCYM fill the twelve fiscal-month slots in order. Date tokens get
            ' day "01" appended, while the FFCYM tokens stay as bare CYM values.
            SQLText = SQLText.Replace("STARTCYMDATE2", Common.Utilities.MonthAddCYM(startCYM, 1) & "01")
            SQLText = SQLText.Replace("STARTCYMDATE3", Common.Utilities.MonthAddCYM(startCYM, 2) & "01")
            SQLText = SQLText.Replace("STARTCYMDATE4", Common.Utilities.MonthAddCYM(startCYM, 3) & "01")
            SQLText = SQLText.Replace("STARTCYMDATE5", Common.Utilities.MonthAddCYM(startCYM, 4) & "01")
            SQLText = SQLText.Replace("STARTCYMDATE6", Common.Utilities.MonthAddCYM(startCYM, 5) & "01")
            SQLText = SQLText.Replace("STARTCYMDATE7", Common.Utilities.MonthAddCYM(startCYM, 6) & "01")
            SQLText = SQLText.Replace("STARTCYMDATE8", Common.Utilities.MonthAddCYM(startCYM, 7) & "01")
            SQLText = SQLText.Replace("STARTCYMDATE9", Common.Utilities.MonthAddCYM(startCYM, 8) & "01")
            SQLText = SQLText.Replace("STARTCYMDATE10", Common.Utilities.MonthAddCYM(startCYM, 9) & "01")
            SQLText = SQLText.Replace("STARTCYMDATE11", Common.Utilities.MonthAddCYM(startCYM, FiscalYearChangeMonth) & "01")
            SQLText = SQLText.Replace("STARTCYMDATE12", Common.Utilities.MonthAddCYM(startCYM, 11) & "01")
            ' STARTCYMDATE1 is replaced only after STARTCYMDATE10 through STARTCYMDATE12 because
            ' it is a prefix of those three. Replacing it first would turn them into startCYM and
            ' "01" followed by a stray digit.
            SQLText = SQLText.Replace("STARTCYMDATE1", startCYM & "01")
            ' The FFCYM tokens use two-digit suffixes, so FFCYM01 is not a prefix of FFCYM10
            ' through FFCYM12. Unlike the date tokens, these replacements do not depend on order.
            ' Slot 1 receives startCYM itself, and the later slots receive values computed from it
            ' by MonthAddCYM.
            SQLText = SQLText.Replace("FFCYM01", startCYM)
            SQLText = SQLText.Replace("FFCYM02", Common.Utilities.MonthAddCYM(startCYM, 1))
            SQLText = SQLText.Replace("FFCYM03", Common.Utilities.MonthAddCYM(startCYM, 2))
            SQLText = SQLText.Replace("FFCYM04", Common.Utilities.MonthAddCYM(startCYM, 3))
            SQLText = SQLText.Replace("FFCYM05", Common.Utilities.MonthAddCYM(startCYM, 4))
            SQLText = SQLText.Replace("FFCYM06", Common.Utilities.MonthAddCYM(startCYM, 5))
            SQLText = SQLText.Replace("FFCYM07", Common.Utilities.MonthAddCYM(startCYM, 6))
            SQLText = SQLText.Replace("FFCYM08", Common.Utilities.MonthAddCYM(startCYM, 7))
            SQLText = SQLText.Replace("FFCYM09", Common.Utilities.MonthAddCYM(startCYM, 8))
            SQLText = SQLText.Replace("FFCYM10", Common.Utilities.MonthAddCYM(startCYM, 9))
            SQLText = SQLText.Replace("FFCYM11", Common.Utilities.MonthAddCYM(startCYM, FiscalYearChangeMonth))
            SQLText = SQLText.Replace("FFCYM12", Common.Utilities.MonthAddCYM(startCYM, 11))
            ' SELECTEDDATE appends day "01" to the selected CYM, giving the first day of the
            ' selected month (for example "20240301"). SELECTEDMONTH and SELECTEDCYM both receive
            ' the bare six-character value.
            SQLText = SQLText.Replace("SELECTEDDATE", sCYM & "01")
            SQLText = SQLText.Replace("SELECTEDMONTH", sCYM)
            SQLText = SQLText.Replace("STARTCYM", startCYM)
            SQLText = SQLText.Replace("SELECTEDCYM", sCYM)

            ' Execute main query.
            Dim dsTemp As DataSet = DBHelper.ExecuteDataSet(SQLText)
            ' Create new dataset to return the items
            Dim dsReturn As New DataSet
            ' Create table to return the items
            Dim dtReturn As New DataTable
            ' The output schema is fixed here, and its column order matters because the copy loop
            ' below walks these columns by position.
            dtReturn.TableName = "ParticipationWICFarmersMarket"
            Dim dcReturn As DataColumn

            dcReturn = New DataColumn
            dcReturn.ColumnName = "LocalAgencyID"
            dcReturn.DataType = GetType(System.String)
            dcReturn.MaxLength = 3
            dtReturn.Columns.Add(dcReturn)

            dcReturn = New DataColumn
            dcReturn.ColumnName = "LocalAgencyDesc"
            dcReturn.DataType = GetType(System.String)
            dcReturn.MaxLength = 50
            dtReturn.Columns.Add(dcReturn)

            dcReturn = New DataColumn
            dcReturn.ColumnName = "SortOrder"
            dcReturn.DataType = GetType(System.Int32)
            dtReturn.Columns.Add(dcReturn)

            dcReturn = New DataColumn
            dcReturn.ColumnName = "WICStatus"
            dcReturn.DataType = GetType(System.String)
            dcReturn.MaxLength = 1
            dtReturn.Columns.Add(dcReturn)

            dcReturn = New DataColumn
            dcReturn.ColumnName = "WICStatusDesc"
            dcReturn.DataType = GetType(System.String)
            dcReturn.MaxLength = FiscalYearChangeMonth
            dtReturn.Columns.Add(dcReturn)

            dcReturn = New DataColumn
            dcReturn.ColumnName = "WICSubStatus"
            dcReturn.DataType = GetType(System.String)
            dcReturn.MaxLength = 1
            dtReturn.Columns.Add(dcReturn)

            dcReturn = New DataColumn
            dcReturn.ColumnName = "WICSubStatusDesc"
            dcReturn.DataType = GetType(System.String)
            dcReturn.MaxLength = 20
            dtReturn.Columns.Add(dcReturn)

            dcReturn = New DataColumn
            dcReturn.ColumnName = "ParticipantCount1"
            dcReturn.DataType = GetType(System.Int32)
            dtReturn.Columns.Add(dcReturn)

            dcReturn = New DataColumn
            dcReturn.ColumnName = "ParticipantCount2"
            dcReturn.DataType = GetType(System.Int32)
            dtReturn.Columns.Add(dcReturn)

            dcReturn = New DataColumn
            dcReturn.ColumnName = "ParticipantCount3"
            dcReturn.DataType = GetType(System.Int32)
            dtReturn.Columns.Add(dcReturn)

            dcReturn = New DataColumn
            dcReturn.ColumnName = "ParticipantCount4"
            dcReturn.DataType = GetType(System.Int32)
            dtReturn.Columns.Add(dcReturn)

            dcReturn = New DataColumn
            dcReturn.ColumnName = "ParticipantCount5"
            dcReturn.DataType = GetType(System.Int32)
            dtReturn.Columns.Add(dcReturn)

            dcReturn = New DataColumn
            dcReturn.ColumnName = "ParticipantCount6"
            dcReturn.DataType = GetType(System.Int32)
            dtReturn.Columns.Add(dcReturn)

            dcReturn = New DataColumn
            dcReturn.ColumnName = "ParticipantCount7"
            dcReturn.DataType = GetType(System.Int32)
            dtReturn.Columns.Add(dcReturn)

            dcReturn = New DataColumn
            dcReturn.ColumnName = "ParticipantCount8"
            dcReturn.DataType = GetType(System.Int32)
            dtReturn.Columns.Add(dcReturn)

            dcReturn = New DataColumn
            dcReturn.ColumnName = "ParticipantCount9"
            dcReturn.DataType = GetType(System.Int32)
            dtReturn.Columns.Add(dcReturn)

            dcReturn = New DataColumn
            dcReturn.ColumnName = "ParticipantCount10"
            dcReturn.DataType = GetType(System.Int32)
            dtReturn.Columns.Add(dcReturn)

            dcReturn = New DataColumn
            dcReturn.ColumnName = "ParticipantCount11"
            dcReturn.DataType = GetType(System.Int32)
            dtReturn.Columns.Add(dcReturn)

            dcReturn = New DataColumn
            dcReturn.ColumnName = "ParticipantCount12"
            dcReturn.DataType = GetType(System.Int32)
            dtReturn.Columns.Add(dcReturn)

            For Each drTemp As DataRow In dsTemp.Tables(0).Rows
                Dim drReturn As DataRow
                drReturn = dtReturn.NewRow

                ' Update table to add new items
                For columnIdx = 0 To dsTemp.Tables(0).Columns.Count - 1
                    ' For each position from 0 to the query's column count minus one, the output
                    ' column at that position names both the target and the source field, so
                    ' values are matched by name, not by query order. The query result must
                    ' contain every name looked up this way. It may also have no more than the 19
                    ' columns defined above, since a larger index has no output column.
                    drReturn.Item(dtReturn.Columns.Item(columnIdx).ColumnName) = drTemp.Item(dtReturn.Columns.Item(columnIdx).ColumnName)
                Next

                ' Add new row
                dtReturn.Rows.Add(drReturn)
            Next

            ' Add additional DataTables to Return DataSet
            dsReturn.Tables.Add(dtReturn)

            ' Return dataset
            Return dsReturn

        Catch ex As Exception
            Throw ex
        Finally
            ' Closing is skipped inside a transaction so the caller's transaction keeps its
            ' connection. Outside a transaction, the connection is closed whether the query
            ' succeeded or threw.
            If DBHelper.inTransaction = False AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try

    End Function

#End Region

#End Region

#Region "FORMULA SUPPLEMENT OF BFI"
    ''' <summary>
    ''' Returns per-agency counts, for the requested month, of enrolled records with WICStatus 'I'.
    ''' The counts are split by the breastfeeding flag and by how much formula was issued relative
    ''' to package thresholds. The query is built inline, and the CYM value is the only value
    ''' inserted into it.
    ''' </summary>
    Public Function GetFormulaSupplementOfBFI(month As Integer, year As Integer) As DataSet
        Try
            ' D4 and D2 zero-pad the parts, so year 2024 and month 3 give "202403", the form
            ' compared against ParticipationCYM in the WHERE clause.
            Dim cym As String = year.ToString("D4") & month.ToString("D2")

            Dim SQLText As String = ""
            SQLText = SQLText & "SELECT      CL.AgencyID                                                                                 AS AgencyID," & vbCrLf
            ' NumInfants counts distinct IDs, but the SUM columns count joined rows. The PF
            ' subquery yields one row per participant, month and formulation format, so a
            ' participant issued more than one format adds to the SUM columns once per format.
            SQLText = SQLText & "            COUNT(DISTINCT CL.StateWICID)                                                               AS NumInfants," & vbCrLf
            SQLText = SQLText & "            SUM(CASE WHEN CL.CurrentlyBreastfeeding = 'Y'" & vbCrLf
            SQLText = SQLText & "                      AND PF.ParticipationCYM IS     NULL" & vbCrLf
            SQLText = SQLText & "                     THEN 1" & vbCrLf
            SQLText = SQLText & "                     ELSE 0" & vbCrLf
            SQLText = SQLText & "                END)                                                                                    AS CountNoPackage," & vbCrLf
            SQLText = SQLText & "            SUM(CASE WHEN CL.CurrentlyBreastfeeding = 'Y'" & vbCrLf
            SQLText = SQLText & "                      AND PF.ParticipationCYM IS NOT NULL" & vbCrLf
            ' Issued units are scaled by FormulaPackage's EquivalentFactor, which defaults to 1
            ' when null, and each bucket is a half-open range between consecutive thresholds. For
            ' example, 6 issued units with factor 2 give 12; with a half threshold of 10 and a
            ' three-quarter threshold of 15, that row counts only in CountHalfPackage. A row below
            ' the quarter threshold, or with no matching FormulaPackage row so its thresholds are
            ' null, counts in none of the package columns.
            SQLText = SQLText & "                      AND (PF.IssUnits * ISNULL(FP.EquivalentFactor, 1)) >= FP.MinimumUnitsOneQtrPkg" & vbCrLf
            SQLText = SQLText & "                      AND (PF.IssUnits * ISNULL(FP.EquivalentFactor, 1)) <  FP.MinimumUnitsHalfPkg" & vbCrLf
            SQLText = SQLText & "                     THEN 1" & vbCrLf
            SQLText = SQLText & "                     ELSE 0" & vbCrLf
            SQLText = SQLText & "                END)                                                                                    AS CountQtrPackage," & vbCrLf
            SQLText = SQLText & "            SUM(CASE WHEN CL.CurrentlyBreastfeeding = 'Y'" & vbCrLf
            SQLText = SQLText & "                      AND PF.ParticipationCYM IS NOT NULL" & vbCrLf
            SQLText = SQLText & "                      AND (PF.IssUnits * ISNULL(FP.EquivalentFactor, 1)) >= FP.MinimumUnitsHalfPkg" & vbCrLf
            SQLText = SQLText & "                      AND (PF.IssUnits * ISNULL(FP.EquivalentFactor, 1)) <  FP.MinimumUnitsThreeQtrPkg" & vbCrLf
            SQLText = SQLText & "                     THEN 1" & vbCrLf
            SQLText = SQLText & "                     ELSE 0" & vbCrLf
            SQLText = SQLText & "                END)                                                                                    AS CountHalfPackage," & vbCrLf
            SQLText = SQLText & "            SUM(CASE WHEN CL.CurrentlyBreastfeeding = 'Y'" & vbCrLf
            SQLText = SQLText & "                      AND PF.ParticipationCYM IS NOT NULL" & vbCrLf
            SQLText = SQLText & "                      AND (PF.IssUnits * ISNULL(FP.EquivalentFactor, 1)) >= FP.MinimumUnitsThreeQtrPkg" & vbCrLf
            SQLText = SQLText & "                      AND (PF.IssUnits * ISNULL(FP.EquivalentFactor, 1)) <  FP.MinimumUnitsFullPkg" & vbCrLf
            SQLText = SQLText & "                     THEN 1" & vbCrLf
            SQLText = SQLText & "                     ELSE 0" & vbCrLf
            SQLText = SQLText & "                END)                                                                                    AS Count3QtrPackage," & vbCrLf
            SQLText = SQLText & "            SUM(CASE WHEN CL.CurrentlyBreastfeeding = 'Y'" & vbCrLf
            SQLText = SQLText & "                      AND PF.ParticipationCYM IS NOT NULL" & vbCrLf
            SQLText = SQLText & "                      AND (PF.IssUnits * ISNULL(FP.EquivalentFactor, 1)) >= FP.MinimumUnitsFullPkg" & vbCrLf
            SQLText = SQLText & "                     THEN 1" & vbCrLf
            SQLText = SQLText & "                     ELSE 0" & vbCrLf
            SQLText = SQLText & "                END)                                                                                    AS CountFullPackage," & vbCrLf
            ' CountNBF counts every non-breastfeeding row whether or not formula was issued. A
            ' CurrentlyBreastfeeding value other than 'Y' or 'N' counts only toward NumInfants.
            SQLText = SQLText & "            SUM(CASE WHEN CL.CurrentlyBreastfeeding = 'N'" & vbCrLf
            SQLText = SQLText & "                     THEN 1" & vbCrLf
            SQLText = SQLText & "                     ELSE 0" & vbCrLf
            SQLText = SQLText & "                END)                                                                                    AS CountNBF" & vbCrLf
            SQLText = SQLText & "FROM        CaseloadCountEnrollment         CL" & vbCrLf
            SQLText = SQLText & "LEFT JOIN   (SELECT   A.StateWICID," & vbCrLf
            SQLText = SQLText & "                      A.ParticipationCYM," & vbCrLf
            SQLText = SQLText & "                      A.FormulationFormat," & vbCrLf
            SQLText = SQLText & "                      SUM(A.IssuedFormulationUnits) AS IssUnits" & vbCrLf
            ' Voided, reported-stolen and reported-lost issuances are dropped before units are
            ' summed per participant, month and format.
            SQLText = SQLText & "             FROM     ParticipantFormula A" & vbCrLf
            SQLText = SQLText & "             WHERE    A.VoidedDate          IS NULL" & vbCrLf
            SQLText = SQLText & "             AND      A.ReportedStolenDate  IS NULL" & vbCrLf
            SQLText = SQLText & "             AND      A.ReportedLostDate    IS NULL" & vbCrLf
            SQLText = SQLText & "             GROUP BY A.StateWICID," & vbCrLf
            SQLText = SQLText & "                      A.ParticipationCYM," & vbCrLf
            ' Both joins are LEFT joins, so enrolled records without a qualifying issuance stay in
            ' the result with null PF columns. CountNoPackage tests for exactly that null.
            SQLText = SQLText & "                      A.FormulationFormat)  PF  ON  CL.StateWICID        = PF.StateWICID" & vbCrLf
            SQLText = SQLText & "                                                AND CL.ParticipationCYM  = PF.ParticipationCYM" & vbCrLf
            SQLText = SQLText & "LEFT JOIN   FormulaPackage                  FP  ON  PF.FormulationFormat = FP.FormulationFormat" & vbCrLf
            SQLText = SQLText & "WHERE       CL.ParticipationCYM  = '" & cym & "'" & vbCrLf
            SQLText = SQLText & "AND         CL.WICStatus         = 'I'" & vbCrLf
            SQLText = SQLText & "AND         CL.EnrolledThisMonth = 'Y'" & vbCrLf
            SQLText = SQLText & "GROUP BY    CL.AgencyID" & vbCrLf
            SQLText = SQLText & "ORDER BY    CL.AgencyID" & vbCrLf

            ' Execute main query.
            Dim ds As DataSet = DBHelper.ExecuteDataSet(SQLText)
            ' The first table is renamed so consumers can find it by this name. The DataSet is
            ' otherwise returned as the query produced it.
            ds.Tables(0).TableName = "FormulaSupplementOfBFI_TTX"

            Return ds

        Catch ex As Exception
            Throw (ex)
        Finally
            If DBHelper.inTransaction = False AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try

    End Function
#End Region

#Region "SUPPLEMENTAL STATISTICS"

    ''' <summary>
    ''' This function returns supplemental statistics data.
    ''' </summary>
    ''' <param name="Month"></param>
    ''' <param name="Year"></param>
    ''' <returns>Returns SuummaryStatisticsSupplementalListItems collection.</returns>
    ''' <remarks></remarks>
    Public Function GetSummaryStatsSupplementalItems(ByVal Month As Integer, ByVal Year As Integer, ByVal SQLType As String) As SummaryStatisticsSupplementalListItems
        ' Builds one list item per row of the supplemental statistics query for the requested
        ' month. SQLType "IC" or "BNP" selects the WICStatus list and which commented block of the
        ' stored template is active. It also decides which age-bucket columns are read from each
        ' row.
        Dim myFilters As Filters
        Dim m_SummaryStatisticsSupplementalListItems As New SummaryStatisticsSupplementalListItems
        Dim m_SummaryStatisticsSupplementalListItem As New SummaryStatisticsSupplementalListItem
        Dim dasSSRResults As New DataSet

        Try
            ' DateSerial rolls month 13 into January of the next year, so CAT is the first day of
            ' the following month and EndMonthDT is the last day of the requested one. Month 12
            ' gives January 1 of the next year and December 31, and Month 2 of a leap year ends on
            ' the 29th.
            Dim CAT As Date = DateSerial(Year, (Month + 1), 1)
            Dim BeginMonthDT As Date = DateSerial(Year, Month, 1)
            Dim EndMonthDT As Date = CAT.AddDays(-1)

            Dim CAT1 As String
            Dim SQLText As String

            CAT1 = CInt(Year.ToString & (Month.ToString.PadLeft(2, CChar("0"))))

            'Get Infant and Children Query from LU SQL Store
            SQLText = DBHelper.ExecuteScalar("SELECT SQLText from V_SUPPLEMENTAL_STATISTICS").ToString

            'replace begin and end date
            SQLText = SQLText.Replace("[BEGINDT]", BeginMonthDT)
            ' Both dates reach the SQL through Visual Basic's implicit Date-to-String conversion,
            ' so the [BEGINDT] and [ENDDT] tokens receive text in that conversion's format.
            SQLText = SQLText.Replace("[ENDDT]", EndMonthDT)

            Select Case SQLType
                Case "IC"
                    SQLText = SQLText.Replace("[WICSTATUS]", "'I', 'C'")
                    SQLText = SQLText.Replace("[COMMENT_IC_START]", "")
                    SQLText = SQLText.Replace("[COMMENT_IC_END]", "")
                    SQLText = SQLText.Replace("[COMMENT_BNP_START]", "/*")
                    SQLText = SQLText.Replace("[COMMENT_BNP_END]", "*/")
                Case "BNP"
                    SQLText = SQLText.Replace("[WICSTATUS]", "'B', 'N', 'P'")
                    SQLText = SQLText.Replace("[COMMENT_BNP_START]", "")
                    SQLText = SQLText.Replace("[COMMENT_BNP_END]", "")
                    SQLText = SQLText.Replace("[COMMENT_IC_START]", "/*")
                    SQLText = SQLText.Replace("[COMMENT_IC_END]", "*/")
            End Select

            dasSSRResults = DBHelper.ExecuteDataSet(SQLText)

            'add each result row to the collection.
            For Each drvResultRow As DataRowView In dasSSRResults.Tables(0).DefaultView
                ' A new item is created for each row so that each collection entry is a separate
                ' object.
                m_SummaryStatisticsSupplementalListItem = New SummaryStatisticsSupplementalListItem

                With m_SummaryStatisticsSupplementalListItem
                    ' CStr and CInt throw on a DBNull field, so each column read here must be
                    ' non-null in every row.
                    .StateWICID = CStr(drvResultRow("STATEWICID"))
                    .AgencyId = CStr(drvResultRow("AGENCYID"))
                    .AgencyDesc = CStr(drvResultRow("AGENCYNAME"))
                    .ServiceSiteId = CStr(drvResultRow("SERVICESITEID"))
                    .ServiceSiteDesc = CStr(drvResultRow("SERVICESITENAME"))
                    .WicStatus = CStr(drvResultRow("CERTWICSTATUS"))
                    .WicStatusDesc = CStr(drvResultRow("WICSTATUSDESCRIPTION"))
                    ' The risk factor is left-padded with zeros to three characters, so "5"
                    ' becomes "005" while "123" is unchanged.
                    .RiskFactor = CStr(drvResultRow("RISKFACTORID")).ToString.PadLeft(3, CChar("0"))
                    .RiskFactorDesc = CStr(drvResultRow("RISKFACTORDESCRIPTION"))
                    .ReportTotal = CInt(drvResultRow("REPORTTOTAL"))

                    ' Only the age columns produced by the active template block are read. For any
                    ' other SQLType, no age property is set.
                    Select Case SQLType
                        Case "IC"
                            .Age12Months = CInt(drvResultRow("Age12Months"))
                            .Age12To18Months = CInt(drvResultRow("AGE12TO18MONTHS"))
                            .Age18To24Months = CInt(drvResultRow("AGE18TO24MONTHS"))
                            .Age24To30Months = CInt(drvResultRow("AGE24TO30MONTHS"))
                            .Age30To36Months = CInt(drvResultRow("AGE30TO36MONTHS"))
                            .Age36To48Months = CInt(drvResultRow("AGE36TO48MONTHS"))
                            .Age48To60Months = CInt(drvResultRow("AGE48TO60MONTHS"))

                        Case "BNP"
                            .Age15Years = CInt(drvResultRow("AGE15YEARS"))
                            .Age15To18Years = CInt(drvResultRow("AGE15TO18YEARS"))
                            .Age18To35Years = CInt(drvResultRow("AGE18TO35YEARS"))
                            .Age35Years = CInt(drvResultRow("AGE35YEARS"))
                    End Select

                End With
                m_SummaryStatisticsSupplementalListItems.Add(m_SummaryStatisticsSupplementalListItem)
            Next

            dasSSRResults = Nothing

            Return m_SummaryStatisticsSupplementalListItems

        Catch ex As Exception
            Throw (ex)
        Finally
            myFilters = Nothing

            If DBHelper.inTransaction = False AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try

    End Function

#End Region

End Class
