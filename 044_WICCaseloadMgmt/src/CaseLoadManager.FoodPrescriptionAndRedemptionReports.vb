' Builds two report data sets: a ranked list of the most prescribed food prescription types, and a
' month-by-month redeemed-participation table. The food prescription report composes SQL for one
' agency, for every visible agency plus state totals, or for state totals alone, runs it through
' DBHelper, and walks the sorted rows to number prescription types within each agency and status.
' The participation report reads query text stored in the database and fills its placeholder
' tokens with months of the fiscal year that holds the chosen month. It then copies the result
' into a fixed 21-column table. Both methods close the shared DBHelper connection afterwards
' unless a transaction is open.
Imports System.Data.SqlClient
Imports System.Text
Imports WIC.Common.Utilities
Imports WIC.Common
Imports WIC.LocalCache
Imports WIC.Reporting


Partial Public Class CaseLoadManager
    Inherits WIC.Common.BusinessManagerBase

    ''' <summary>
    ''' The mode is chosen by agencyId: Nothing gives state totals only, "" or "ZZZ" gives every
    ''' agency followed by state totals, and any other value gives that agency alone. The rows come
    ''' back sorted so a single pass can rank prescription types and keep the top ten per group.
    ''' </summary>
    Public Function GetFoodPrescriptionReportItems(ByVal agencyId As String, ByVal endDate As DateTime, ByVal startDate As DateTime) As FoodPrescriptionReportListItems
        Dim listItems As New FoodPrescriptionReportListItems()
        Dim listItem As New FoodPrescriptionReportListItem()
        ' Position of the current prescription type within its agency and status group, starting
        ' at 1 for the type with the most participants.
        Dim rank As Integer = 0
        Dim previousStatus As String = ""
        Dim previousAgencyId As String = ""
        Dim previousFoodPrescType As Integer = 0
        ' True only on the first food-item row of a prescription type, so counts and percentages
        ' are reported once per type rather than once per food item.
        Dim firstOccurenceOfFoodType As Boolean
        Dim rankWithinStatus As Integer = 0
        Dim sb As New StringBuilder()
        Dim sbStateWide As New StringBuilder()

        ' SPECIFIC AGENCY SELECTION ------------------------------------------------------------------
        Try
            sb = New StringBuilder()
            sb.Append("SELECT SUB.AGENCYID AS AGENCYID, A.NAME AS AGENCYNAME, SUB.Status AS STATUS, SUB.FOODPRESCRIPTIONTYPEID AS FOODPRESCRIPTIONTYPEID, ")
            ' Gives statuses a fixed report order P, B, N, I, C (1 to 5); any other status gets 0
            ' and so sorts ahead of them.
            sb.Append("   CASE SUB.STATUS WHEN 'P' THEN '1' ")
            sb.Append("                   WHEN 'B' THEN '2' ")
            sb.Append("                   WHEN 'N' THEN '3' ")
            sb.Append("                   WHEN 'I' THEN '4' ")
            sb.Append("                   WHEN 'C' THEN '5' ")
            sb.Append("                   ELSE '0' ")
            sb.Append("   END AS STATUSORDER, FI.DESCRIPTION AS DESCRIPTION, FPTI.QUANTITY AS QUANTITY, SUB.PRTCPNTCOUNT AS PRTCPNTCOUNT, SUB2.AgencyStatusCount ")
            sb.Append("FROM dbo.AGENCY A ")
            ' SUB counts prescription rows per agency, status and prescription type within the
            ' date range; this count is the numerator of the percentage.
            sb.Append("INNER JOIN (SELECT M.AGENCYID AS AGENCYID, FP.WICStatus AS STATUS, FP.FoodPrescriptionTypeID AS FOODPRESCRIPTIONTYPEID, COUNT(FP.StateWICID) AS PRTCPNTCOUNT ")
            sb.Append("            FROM  Member M  ")
            sb.Append("            INNER JOIN FoodPrescription FP ON FP.StateWICID = M.STATEWICID ")
            sb.Append("            WHERE FP.PrescriptionDate BETWEEN '" & startDate & "' AND '" & endDate & "' ")
            sb.Append("              AND FP.FoodPrescriptionTypeID Is Not NULL ")
            If agencyId <> "" AndAlso agencyId <> "ZZZ" Then
                ' The id is placed into the SQL as a quoted literal, so only letters and digits
                ' are accepted.
                If Not agencyId.All(AddressOf Char.IsLetterOrDigit) Then Throw New ArgumentException("Invalid agency id.", "agencyId")
                sb.Append("          AND M.AgencyId = '" & agencyId & "' ")
            End If
            sb.Append("            GROUP BY M.AGENCYID, FP.WICStatus, FP.FoodPrescriptionTypeID ")
            ' Only agencies whose HIDDENAGENCY is 'N' appear in the agency rows.
            sb.Append(") SUB ON A.AGENCYID = SUB.AGENCYID AND A.HIDDENAGENCY = 'N' ")
            ' SUB2 counts prescription rows per agency and status across all types; it is the
            ' denominator for each type's percentage.
            sb.Append("INNER JOIN (SELECT COUNT(FP.StateWICID) AS AgencyStatusCount, M.AGENCYID AS AGENCYID, FP.WicStatus as STATUS2 ")
            sb.Append("            FROM  Member M ")
            sb.Append("            INNER JOIN FoodPrescription FP ON FP.StateWICID = M.STATEWICID ")
            sb.Append("            WHERE FP.PrescriptionDate BETWEEN '" & startDate & "' AND '" & endDate & "' ")
            sb.Append("              AND FP.FoodPrescriptionTypeID Is Not NULL ")
            sb.Append("            GROUP BY M.AGENCYID, FP.WICStatus ")
            sb.Append(") SUB2 ON A.AGENCYID = SUB2.AGENCYID AND SUB.STATUS = SUB2.STATUS2 AND A.HIDDENAGENCY = 'N' ")
            ' Each prescription type expands here into one row per active food item it contains,
            ' which is why a type spans several consecutive rows.
            sb.Append("INNER JOIN dbo.FOODPRESCRIPTIONTYPEITEM FPTI ON SUB.FOODPRESCRIPTIONTYPEID = FPTI.FOODPRESCRIPTIONTYPEID ")
            sb.Append("INNER JOIN dbo.FOODITEM FI ON FPTI.FOODITEMID = FI.FOODITEMID and FI.ACTIVE = 'Y' ")
            sb.Append("GROUP BY SUB.AGENCYID, A.NAME, SUB.STATUS, SUB.FOODPRESCRIPTIONTYPEID, FI.DESCRIPTION, FPTI.QUANTITY, SUB.PRTCPNTCOUNT, SUB2.AgencyStatusCount ")
            ' Left off in the combined mode because the state-wide query's ORDER BY, placed last,
            ' then orders the whole UNION ALL result.
            If agencyId <> "" AndAlso agencyId <> "ZZZ" Then sb.Append("ORDER BY SUB.AGENCYID, STATUSORDER, SUB.PRTCPNTCOUNT DESC, SUB.FOODPRESCRIPTIONTYPEID")

            ' STATE WIDE SELECTION -----------------------------------------------------------------------
            sbStateWide = New StringBuilder()
            ' Same columns and meaning as the agency query, but with no agency grouping, and with
            ' the agency fixed as 'ZZZ' named 'STATE TOTALS' so these rows can be unioned with
            ' agency rows.
            sbStateWide.Append("SELECT 'ZZZ' AS AGENCYID, 'STATE TOTALS' AS AGENCYNAME, SUB.Status AS STATUS, SUB.FOODPRESCRIPTIONTYPEID AS FOODPRESCRIPTIONTYPEID, ")
            sbStateWide.Append("   CASE SUB.STATUS WHEN 'P' THEN '1' ")
            sbStateWide.Append("                   WHEN 'B' THEN '2' ")
            sbStateWide.Append("                   WHEN 'N' THEN '3' ")
            sbStateWide.Append("                   WHEN 'I' THEN '4' ")
            sbStateWide.Append("                   WHEN 'C' THEN '5' ")
            sbStateWide.Append("                   ELSE '0' ")
            sbStateWide.Append("   END AS STATUSORDER, FI.DESCRIPTION AS DESCRIPTION, FPTI.QUANTITY AS QUANTITY, SUB.PRTCPNTCOUNT AS PRTCPNTCOUNT, SUB2.AgencyStatusCount ")
            sbStateWide.Append("FROM dbo.FOODPRESCRIPTIONTYPEITEM FPTI ")
            sbStateWide.Append("INNER JOIN (SELECT FP.WICStatus AS STATUS, FP.FoodPrescriptionTypeID AS FOODPRESCRIPTIONTYPEID, COUNT(FP.StateWICID) AS PRTCPNTCOUNT ")
            sbStateWide.Append("            FROM  Member M  ")
            sbStateWide.Append("            INNER JOIN FoodPrescription FP ON M.STATEWICID = FP.StateWICID ")
            sbStateWide.Append("            INNER JOIN Agency A ON M.AgencyId = A.AgencyId")
            sbStateWide.Append("            WHERE FP.PrescriptionDate BETWEEN '" & startDate & "' AND '" & endDate & "' ")
            sbStateWide.Append("              AND FP.FoodPrescriptionTypeID Is Not NULL ")
            sbStateWide.Append("              AND A.HiddenAgency = 'N'")
            sbStateWide.Append("            GROUP BY FP.WICStatus, FP.FoodPrescriptionTypeID ")
            sbStateWide.Append(") SUB ON SUB.FOODPRESCRIPTIONTYPEID = FPTI.FOODPRESCRIPTIONTYPEID ")
            sbStateWide.Append("INNER JOIN (SELECT COUNT(FP.StateWICID) AS AgencyStatusCount, FP.WicStatus as STATUS2 ")
            sbStateWide.Append("            FROM  Member M ")
            sbStateWide.Append("            INNER JOIN FoodPrescription FP ON FP.StateWICID = M.STATEWICID ")
            sbStateWide.Append("            INNER JOIN Agency A ON M.AgencyId = A.AgencyId ")
            sbStateWide.Append("            WHERE FP.PrescriptionDate BETWEEN '" & startDate & "' AND '" & endDate & "' ")
            sbStateWide.Append("              AND FP.FoodPrescriptionTypeID Is Not NULL ")
            sbStateWide.Append("              AND A.HiddenAgency = 'N' ")
            sbStateWide.Append("            GROUP BY FP.WICStatus ")
            sbStateWide.Append(") SUB2 ON SUB.STATUS = SUB2.STATUS2 ")
            sbStateWide.Append("INNER JOIN dbo.FOODITEM FI ON FPTI.FOODITEMID = FI.FOODITEMID AND FI.ACTIVE = 'Y' ")
            sbStateWide.Append("GROUP BY SUB.STATUS, SUB.FOODPRESCRIPTIONTYPEID, FI.DESCRIPTION, FPTI.QUANTITY, SUB.PRTCPNTCOUNT, SUB2.AgencyStatusCount ")
            ' Participant count descending within each status puts the most prescribed type first,
            ' which the ranking loop depends on; type id breaks ties so each type's food-item rows
            ' stay together.
            sbStateWide.Append("ORDER BY AGENCYID, STATUSORDER, SUB.PRTCPNTCOUNT DESC, SUB.FOODPRESCRIPTIONTYPEID")


            Dim ds As DataSet
            Dim dt As DataTable

            ' A Nothing agencyId is treated differently from an empty one: it skips agency rows
            ' entirely and runs only the state-wide query.
            If agencyId IsNot Nothing Then
                If agencyId = "ZZZ" Or agencyId = "" Then
                    ds = DBHelper.ExecuteDataSet(sb.ToString() & " UNION ALL " & sbStateWide.ToString())
                Else
                    ds = DBHelper.ExecuteDataSet(sb.ToString())
                End If
            Else
                ds = DBHelper.ExecuteDataSet(sbStateWide.ToString())
            End If

            dt = ds.Tables(0)

            ' Rows arrive grouped by agency and status and ordered by descending count, so rank
            ' only ever needs to compare with the previous row.
            For Each dr As DataRow In dt.Rows

                If agencyId IsNot Nothing Then
                    ' A change of agency or status starts a new group; resetting the previous type
                    ' to 0 makes the next row count as a new type, provided no type id is 0.
                    If dr("AgencyID") <> previousAgencyId Or dr("Status") <> previousStatus Then
                        rank = 0
                        previousStatus = CStr(dr("Status"))
                        previousAgencyId = CStr(dr("AgencyID"))
                        previousFoodPrescType = 0
                    End If
                Else  ' STATE WIDE SELECTION
                    ' State-wide rows all share agency 'ZZZ', so status alone defines a group.
                    If dr("Status") <> previousStatus Then
                        rank = 0
                        previousStatus = CStr(dr("Status"))
                        previousFoodPrescType = 0
                    End If
                End If

                ' Rank rises only when the type id changes, so all food-item rows of one type
                ' share a rank; e.g. types 7, 7, 3 give ranks 1, 1, 2.
                If dr("FoodPrescriptionTypeId") <> previousFoodPrescType Then
                    rank = rank + 1
                    firstOccurenceOfFoodType = True
                    previousFoodPrescType = dr("FoodPrescriptionTypeId")
                Else
                    firstOccurenceOfFoodType = False
                End If

                ' Keeps the top ten types per group; rows of rank 11 and beyond are read but not
                ' added.
                If rank < 11 Then
                    listItem = New FoodPrescriptionReportListItem()
                    listItem.Rank = rank

                    ' The state-wide query already returns 'ZZZ', but the id is set directly for
                    ' this mode.
                    If agencyId Is Nothing Then
                        listItem.AgencyId = "ZZZ"
                    Else
                        listItem.AgencyId = dr("AgencyID")
                    End If

                    listItem.AgencyName = dr("AgencyName")
                    listItem.StateCode = ""

                    listItem.Status = dr("Status")
                    listItem.StatusOrder = dr("StatusOrder")
                    listItem.FoodPrescriptionTypeId = dr("FoodPrescriptionTypeId")
                    listItem.Description = dr("Description")
                    listItem.Quantity = dr("Quantity")
                    listItem.TotalForStatus = dr("AgencyStatusCount")

                    ' Example: 37 participants of 150 for the status gives 37 / 150 * 100 =
                    ' 24.666..., rounded to 24.67.
                    If firstOccurenceOfFoodType Then
                        listItem.ParticipantCount = dr("PrtcpntCount")

                        ' A zero total would divide by zero, so the percentage falls back to 0.
                        If dr("AgencyStatusCount") > 0 Then
                            listItem.Percentage = Math.Round((dr("PrtcpntCount") / dr("AgencyStatusCount") * 100), 2)
                        Else
                            listItem.Percentage = 0
                        End If
                    Else
                        ' Later food-item rows of the same type carry zeros so summing the column
                        ' counts each type once.
                        listItem.ParticipantCount = 0
                        listItem.Percentage = 0
                    End If

                    If listItem IsNot Nothing Then
                        listItems.Add(listItem)
                    End If
                End If
            Next

            Return listItems

        Catch ex As Exception
            Throw ex
        Finally
            ' Closes the connection only when no transaction is open, so a caller's transaction
            ' keeps its connection.
            If DBHelper.inTransaction = False Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If
        End Try
    End Function

    ''' <summary>
    ''' Returns a data set holding one table named RedeemedWICFarmersMarket, with agency, site,
    ''' status and sub-status columns plus twelve participant counts, filled from a stored query run
    ''' for the fiscal year containing the given month.
    ''' </summary>
    Public Function GetRedeemedParticipationUndupItems(ByVal month As Integer, ByVal year As Integer) As DataSet
        Try
            Dim strMonth As String
            Dim CYM As String

            Dim strSQLText As String
            ' The query is not built here; its text is read from the view and then edited by plain
            ' string replacement of placeholder tokens.
            strSQLText = DBHelper.ExecuteScalar("select SQLText from V_REDEEMED_PARTICIPATION_UNDUPLICATED")

            ' Pads the month to two digits so strMonth is always yyyyMM; e.g. month 3 of 2023
            ' gives "202303".
            If CStr(month).Length = 1 Then
                strMonth = CStr(year) & "0" & CStr(month)
            Else
                strMonth = CStr(year) & CStr(month)
            End If

            ' Months before the 10th month belong to the fiscal year that began in the previous
            ' calendar year; e.g. "202303" gives 2022 as the start year, while "202311" gives
            ' 2023.
            If 10 > Val(Mid(strMonth, 5)) Then
                CYM = Val(Left(strMonth, 4) - 1) & FiscalYearChangeMonth
            Else
                CYM = Val(Left(strMonth, 4)) & FiscalYearChangeMonth
            End If

            ' Replace the constants in the SQL text with proper values.
            ' Each STARTCYMDATEn becomes the first day of the fiscal year's nth month, as
            ' yyyyMM01, counted from October.
            strSQLText = strSQLText.Replace("STARTCYMDATE2", WIC.Common.Utilities.MonthAddCYM(CYM, 1) & "01")
            strSQLText = strSQLText.Replace("STARTCYMDATE3", WIC.Common.Utilities.MonthAddCYM(CYM, 2) & "01")
            strSQLText = strSQLText.Replace("STARTCYMDATE4", WIC.Common.Utilities.MonthAddCYM(CYM, 3) & "01")
            strSQLText = strSQLText.Replace("STARTCYMDATE5", WIC.Common.Utilities.MonthAddCYM(CYM, 4) & "01")
            strSQLText = strSQLText.Replace("STARTCYMDATE6", WIC.Common.Utilities.MonthAddCYM(CYM, 5) & "01")
            strSQLText = strSQLText.Replace("STARTCYMDATE7", WIC.Common.Utilities.MonthAddCYM(CYM, 6) & "01")
            strSQLText = strSQLText.Replace("STARTCYMDATE8", WIC.Common.Utilities.MonthAddCYM(CYM, 7) & "01")
            strSQLText = strSQLText.Replace("STARTCYMDATE9", WIC.Common.Utilities.MonthAddCYM(CYM, 8) & "01")
            strSQLText = strSQLText.Replace("STARTCYMDATE10", WIC.Common.Utilities.MonthAddCYM(CYM, 9) & "01")
            strSQLText = strSQLText.Replace("STARTCYMDATE11", WIC.Common.Utilities.MonthAddCYM(CYM, FiscalYearChangeMonth) & "01")
            strSQLText = strSQLText.Replace("STARTCYMDATE12", WIC.Common.Utilities.MonthAddCYM(CYM, 11) & "01")
            ' Must run after the STARTCYMDATE10 to 12 replacements, because "STARTCYMDATE1" is a
            ' prefix of those tokens and would otherwise corrupt them.
            strSQLText = strSQLText.Replace("STARTCYMDATE1", CYM & "01")
            strSQLText = strSQLText.Replace("FFCYM01", CYM)
            strSQLText = strSQLText.Replace("FFCYM02", WIC.Common.Utilities.MonthAddCYM(CYM, 1))
            strSQLText = strSQLText.Replace("FFCYM03", WIC.Common.Utilities.MonthAddCYM(CYM, 2))
            strSQLText = strSQLText.Replace("FFCYM04", WIC.Common.Utilities.MonthAddCYM(CYM, 3))
            strSQLText = strSQLText.Replace("FFCYM05", WIC.Common.Utilities.MonthAddCYM(CYM, 4))
            strSQLText = strSQLText.Replace("FFCYM06", WIC.Common.Utilities.MonthAddCYM(CYM, 5))
            strSQLText = strSQLText.Replace("FFCYM07", WIC.Common.Utilities.MonthAddCYM(CYM, 6))
            strSQLText = strSQLText.Replace("FFCYM08", WIC.Common.Utilities.MonthAddCYM(CYM, 7))
            strSQLText = strSQLText.Replace("FFCYM09", WIC.Common.Utilities.MonthAddCYM(CYM, 8))
            strSQLText = strSQLText.Replace("FFCYM10", WIC.Common.Utilities.MonthAddCYM(CYM, 9))
            strSQLText = strSQLText.Replace("FFCYM11", WIC.Common.Utilities.MonthAddCYM(CYM, FiscalYearChangeMonth))
            strSQLText = strSQLText.Replace("FFCYM12", WIC.Common.Utilities.MonthAddCYM(CYM, 11))
            strSQLText = strSQLText.Replace("SELECTEDDATE", CStr(strMonth & "01"))
            strSQLText = strSQLText.Replace("SELECTEDMONTH", CStr(strMonth))
            ' Must run after every STARTCYMDATEn replacement, since "STARTCYM" is a prefix of
            ' those tokens.
            strSQLText = strSQLText.Replace("STARTCYM", CStr(CYM))
            strSQLText = strSQLText.Replace("SELECTEDCYM", CStr(strMonth))

            ' The target table is built column by column so its names, types and string lengths
            ' are fixed whatever the query returns; a string longer than a column's MaxLength
            ' makes the row assignment throw.
            Dim dsTemp As DataSet = DBHelper.ExecuteDataSet(strSQLText)
            Dim dsReportData As New DataSet()

            Dim dt As New DataTable()
            dt.TableName = "RedeemedWICFarmersMarket"

            Dim col As New DataColumn()
            col.ColumnName = "LocalAgencyID"
            col.DataType = GetType(String)
            col.MaxLength = 3
            dt.Columns.Add(col)

            col = New DataColumn()
            col.ColumnName = "LocalAgencyDesc"
            col.DataType = GetType(String)
            col.MaxLength = 50
            dt.Columns.Add(col)

            col = New DataColumn()
            col.ColumnName = "ServiceSiteId"
            col.DataType = GetType(String)
            col.MaxLength = 3
            dt.Columns.Add(col)

            col = New DataColumn()
            col.ColumnName = "ServiceSiteName"
            col.DataType = GetType(String)
            col.MaxLength = 50
            dt.Columns.Add(col)

            col = New DataColumn()
            col.ColumnName = "SortOrder"
            col.DataType = GetType(String)
            col.MaxLength = 3
            dt.Columns.Add(col)

            col = New DataColumn()
            col.ColumnName = "WICStatus"
            col.DataType = GetType(String)
            col.MaxLength = 1
            dt.Columns.Add(col)

            col = New DataColumn()
            col.ColumnName = "WICStatusDesc"
            col.DataType = GetType(String)
            col.MaxLength = FiscalYearChangeMonth
            dt.Columns.Add(col)

            col = New DataColumn()
            col.ColumnName = "WICSubStatus"
            col.DataType = GetType(String)
            col.MaxLength = 1
            dt.Columns.Add(col)

            col = New DataColumn()
            col.ColumnName = "WICSubStatusDesc"
            col.DataType = GetType(String)
            col.MaxLength = 20
            dt.Columns.Add(col)

            col = New DataColumn()
            col.ColumnName = "ParticipantCount1"
            col.DataType = GetType(Integer)
            dt.Columns.Add(col)

            col = New DataColumn()
            col.ColumnName = "ParticipantCount2"
            col.DataType = GetType(Integer)
            dt.Columns.Add(col)

            col = New DataColumn()
            col.ColumnName = "ParticipantCount3"
            col.DataType = GetType(Integer)
            dt.Columns.Add(col)

            col = New DataColumn()
            col.ColumnName = "ParticipantCount4"
            col.DataType = GetType(Integer)
            dt.Columns.Add(col)

            col = New DataColumn()
            col.ColumnName = "ParticipantCount5"
            col.DataType = GetType(Integer)
            dt.Columns.Add(col)

            col = New DataColumn()
            col.ColumnName = "ParticipantCount6"
            col.DataType = GetType(Integer)
            dt.Columns.Add(col)

            col = New DataColumn()
            col.ColumnName = "ParticipantCount7"
            col.DataType = GetType(Integer)
            dt.Columns.Add(col)

            col = New DataColumn()
            col.ColumnName = "ParticipantCount8"
            col.DataType = GetType(Integer)
            dt.Columns.Add(col)

            col = New DataColumn()
            col.ColumnName = "ParticipantCount9"
            col.DataType = GetType(Integer)
            dt.Columns.Add(col)

            col = New DataColumn()
            col.ColumnName = "ParticipantCount10"
            col.DataType = GetType(Integer)
            dt.Columns.Add(col)

            col = New DataColumn()
            col.ColumnName = "ParticipantCount11"
            col.DataType = GetType(Integer)
            dt.Columns.Add(col)

            col = New DataColumn()
            col.ColumnName = "ParticipantCount12"
            col.DataType = GetType(Integer)
            dt.Columns.Add(col)

            Dim dr As DataRow
            For Each sourceRow As DataRow In dsTemp.Tables(0).Rows()
                dr = dt.NewRow()

                ' Uses the source's column count but takes each name from the target's column at
                ' that position, so the query must return no more than the target's 21 columns,
                ' with each of those names present in its result.
                For index As Integer = 0 To dsTemp.Tables(0).Columns.Count - 1
                    dr(dt.Columns(index).ColumnName) = sourceRow(dt.Columns(index).ColumnName)
                Next

                dt.Rows.Add(dr)
            Next

            dsReportData.Tables.Add(dt)
            Return dsReportData

        Catch ex As Exception
            Throw ex
        Finally
            ' Same connection rule as the prescription report: it stays open only while a
            ' transaction is in progress.
            If DBHelper.inTransaction = False Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If
        End Try
    End Function
End Class
