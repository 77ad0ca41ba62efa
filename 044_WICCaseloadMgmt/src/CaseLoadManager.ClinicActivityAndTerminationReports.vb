' Each function turns report parameters (dates, a month and year, an agency and clinic ids) into a
' query and returns the matching report rows as a typed list or a DataSet. Most functions build a
' Filters set and pass it to DBHelper.Search with a mapping. The termination summary and the food
' instrument report instead run SQL text through DBHelper.ExecuteDataSet and copy the rows by
' hand. Months are keyed as year-month values such as "202403". Every function rethrows errors
' and, in Finally, closes the shared DBHelper connection unless DBHelper reports an open
' transaction.
Imports DRALENIA.BPDS.DataAccess
Imports WIC.CaseloadMgmt.Mapping
Imports WIC.Utilities.Mapping

Partial Public Class CaseLoadManager
    Inherits WIC.Common.BusinessManagerBase


   

#Region "Newly Enrolled Pregnancy Trimester Summary Report queries"



    ''' <summary>
    ''' Reads newly enrolled pregnancy trimester detail rows for the months of startDate and
    ''' endDate. With ByAgency, an AgencyId filter limits the rows to one agency; otherwise rows for
    ''' every agency are returned. Only the year and month of each date are used.
    ''' </summary>
    Public Function GetNewlyEnrolledPregnancyTrimesterDetailItems(ByVal agencyId As String, ByVal startDate As Date, ByVal endDate As Date, ByVal reportBy As WIC.Common.StateOfficeReportEnum) As NewlyEnrolledPregnancyTrimesterDetailListItems
        Dim filters As New Filters
        Dim newlyenrolledPartTriListItems As New NewlyEnrolledPregnancyTrimesterDetailListItems
        Try
            ' Builds a six-character year-month key. For example, 15 Mar 2024 gives "2024" & "03"
            ' = "202403"; the "00" format keeps the month at two digits.
            Dim Year As String = CType(startDate.Year, String)
            Dim Month As String = startDate.Month.ToString("00")
            Dim startCYM As String = Year & Month

            Year = CType(endDate.Year, String)
            Month = endDate.Month.ToString("00")
            Dim endCYM As String = Year & Month

            ' The two ParticipationCYM equality tests are joined with Or, so a row matches the key
            ' of either month.
            filters.Add(New Filter("ParticipationCYM", OperatorType.Equal, startCYM), ComparerType.And)
            filters.Add(New Filter("ParticipationCYM", OperatorType.Equal, endCYM), ComparerType.Or)

            ' Both branches run the same search; the branch only decides whether the agency filter
            ' is added first.
            If reportBy = WIC.Common.StateOfficeReportEnum.ByAgency Then
                filters.Add(New Filter("AgencyId", OperatorType.Equal, agencyId), ComparerType.And)
                DBHelper.Search(NewlyEnrolledPregnancyTrimesterDetailListItemMapping.GetMappings, newlyenrolledPartTriListItems, filters)
            Else
                DBHelper.Search(NewlyEnrolledPregnancyTrimesterDetailListItemMapping.GetMappings, newlyenrolledPartTriListItems, filters)
            End If

            Return newlyenrolledPartTriListItems
        Catch ex As Exception
            Throw ex
        Finally
            filters = Nothing
            ' Closes the shared connection only when no transaction is active, so a caller's
            ' transaction keeps its connection open. A connection that is already closed is left
            ' alone.
            If DBHelper.inTransaction = False Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If
        End Try

    End Function
#End Region

#Region "Medicaid Adjunctive Eligibility Report"
    ''' <summary>
    ''' Returns Medicaid adjunctive items whose CertEffectiveDateCYM equals the year-month of
    ''' endDate; only endDate's year and month go into the filter.
    ''' </summary>
    Public Function GetMedicaidAdjunctiveItems(ByVal startDate As Date, ByVal endDate As Date) As MedicaidAdjunctiveListItems
        Dim filters As New Filters
        Try
            ' D4 and D2 pad the parts, so an endDate of 5 Jan 2024 gives "2024" + "01" = "202401".
            filters.Add(New Filter("CertEffectiveDateCYM", OperatorType.Equal, (Year(endDate).ToString("D4") + Month(endDate).ToString("D2"))), ComparerType.And)
            Dim medicaidAdjunctiveItems As New MedicaidAdjunctiveListItems
            DBHelper.Search(MedicaidAdjunctiveListItemMapping.GetMappings, medicaidAdjunctiveItems, filters)
            Return medicaidAdjunctiveItems
        Catch ex As Exception
            Throw ex
        Finally
            filters = Nothing
            If DBHelper.inTransaction = False Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If
        End Try
    End Function

#End Region

#Region "Clinic Activity Report"

    ''' <summary>
    ''' Returns clinic activity rows from the first month of the fiscal year containing month/year
    ''' up to and including that month. Both bounds are integer yyyyMM values compared against CYM.
    ''' </summary>
    Public Function GetClinicActivityItems(ByVal month As Integer, ByVal year As Integer) As ClinicActivityListItems
        Dim filters As New Filters
        Try
            Dim cdm As Integer
            ' A month before FiscalYearChangeMonth belongs to a fiscal year that began in the
            ' previous calendar year. For example, with a change month of 10, March 2024 gives a
            ' lower bound of 202310 and November 2024 gives 202410.
            If month < FiscalYearChangeMonth Then
                cdm = CType(CType(year - 1, String).ToString + FiscalYearChangeMonth.ToString, Integer)
            Else
                cdm = CType(CType(year, String).ToString + FiscalYearChangeMonth.ToString, Integer)
            End If
            filters.Add(New Filter("CYM", OperatorType.GreaterThanOrEqual, cdm), ComparerType.And)
            ' The upper bound pads the month, so March 2024 becomes 202403, matching the yyyyMM
            ' shape of the lower bound.
            filters.Add(New Filter("CYM", OperatorType.LessThanOrEqual, CType(CType(year, String).ToString + month.ToString.PadLeft(2, "0"c), Integer)), ComparerType.And)
            Dim clinicActivityItems As New ClinicActivityListItems
            DbHelper.Search(ClinicActivityListItemMapping.GetMappings, clinicActivityItems, filters)
            Return clinicActivityItems
        Catch ex As Exception
            Throw ex
        Finally
            filters = Nothing
            If DBHelper.inTransaction = False Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If
        End Try
    End Function

#End Region


#Region "Monthly Termination Report"
    ''' <summary>
    ''' Summarizes certification terminations for one agency and calendar month. For each clinic and
    ''' termination reason it counts how many terminated certifications had each WIC status. It
    ''' builds SQL text directly and maps each result row into a MonthlyTerminationSummaryListItem
    ''' by hand.
    ''' </summary>
    Public Function GetMonthlyTerminationSummaryItems(ByVal AgencyID As String, ByVal locationIds As String, ByVal month As Integer, ByVal year As Integer) As MonthlyTerminationSummaryListItems
        Dim monthlyTerminationSummaryListItems As New MonthlyTerminationSummaryListItems
        Dim sb As String = ""

        Try
            ' Wrapping the list in commas lets the LIKE test below match whole ids only. For
            ' example, "01,02" becomes ",01,02,", which contains ",02," but not ",0,".
            locationIds = "," + locationIds + ","
            sb = sb & "Select " & vbCrLf
            sb = sb & "			C.AGENCYID," & vbCrLf
            sb = sb & "			A.NAME," & vbCrLf
            sb = sb & "			C.SERVICESITEID," & vbCrLf
            sb = sb & "			SS.ServiceSiteName," & vbCrLf
            sb = sb & "			C.CERTTERMREASON AS TERMREASON," & vbCrLf
            ' A reason with no ReferenceDictionary entry in the TERMREASON category comes back
            ' null from the LEFT JOIN and is shown as 'Unknown'.
            sb = sb & "			ISNULL(R.Description,'Unknown') AS TERMREASONDESC, " & vbCrLf
            sb = sb & "			SUM((CASE WHEN (C.CERTWICSTATUS = 'P') THEN  1 ELSE 0 END)) AS COUNTPREGNANT," & vbCrLf
            sb = sb & "			SUM((CASE WHEN (C.CERTWICSTATUS = 'B') THEN  1 ELSE 0 END)) AS COUNTBREASTFED," & vbCrLf
            sb = sb & "			SUM((CASE WHEN (C.CERTWICSTATUS = 'N') THEN  1 ELSE 0 END)) AS COUNTNONBREASTFED," & vbCrLf
            sb = sb & "			SUM((CASE WHEN (C.CERTWICSTATUS = 'I') THEN  1 ELSE 0 END)) AS COUNTINFANTS," & vbCrLf
            sb = sb & "			SUM((CASE WHEN (C.CERTWICSTATUS = 'C') THEN  1 ELSE 0 END)	) AS COUNTCHILDREN " & vbCrLf
            sb = sb & "FROM" & vbCrLf
            sb = sb & "			Certcontact C " & vbCrLf
            sb = sb & "INNER JOIN  Agency A ON C.AgencyID = A.AGENCYID " & vbCrLf
            sb = sb & "INNER JOIN  ServiceSite SS ON  C.AgencyID=SS.AgencyID and  C.SERVICESITEID= SS.ServiceSiteID " & vbCrLf
            sb = sb & "LEFT JOIN   ReferenceDictionary R ON C.CERTTERMREASON = R.ExternalID " & vbCrLf
            sb = sb & "								     AND R.Category = 'TERMREASON'" & vbCrLf
            ' The extra condition on this join drops certifications whose termination reason is
            ' '0'.
            sb = sb & "INNER JOIN  Member M ON C.StateWicId = M.StateWicId " & vbCrLf
            sb = sb & "					 and   c.certtermreason <> '0'" & vbCrLf
            ' Single quotes in the agency id are doubled so the value stays inside the SQL string
            ' literal.
            sb = sb & "where		c.AGENCYID = '" & Replace(AgencyID, "'", "''") & "'" & vbCrLf
            ' Rows are matched on the calendar month and year of CERTTERMDATE, so every day of the
            ' month is included.
            sb = sb & "AND		MONTH(C.CERTTERMDATE)=" & month & vbCrLf
            sb = sb & "AND		YEAR(C.CERTTERMDATE)=" & year & vbCrLf
            ' Keeps only rows whose ServiceSiteID appears as a whole item in the comma-wrapped
            ' list.
            sb = sb & "AND  '" & Replace(locationIds, "'", "''") & "' LIKE '%,' + C.ServiceSiteID + ',%'" & vbCrLf
            ' R.Description is grouped so it can be selected. The query returns one row per
            ' agency, clinic, termination reason and description.
            sb = sb & "Group By	C.AGENCYID," & vbCrLf
            sb = sb & "			A.NAME," & vbCrLf
            sb = sb & "			C.SERVICESITEID," & vbCrLf
            sb = sb & "			SS.ServiceSiteName," & vbCrLf
            sb = sb & "			C.CERTTERMREASON," & vbCrLf
            sb = sb & "			R.Description" & vbCrLf

            Dim returnDataSet As DataSet = DBHelper.ExecuteDataSet(sb)
            ' Only the first result table is read.
            Dim dt As DataTable = returnDataSet.Tables(0)
            Dim item As MonthlyTerminationSummaryListItem

            For Each res As DataRow In dt.Rows
                item = New MonthlyTerminationSummaryListItem
                ' A column holding DBNull leaves the matching property at its default value.
                If Not res.Item("AGENCYID") Is DBNull.Value Then item.AgencyId = CType(res.Item("AGENCYID"), String)
                If Not res.Item("NAME") Is DBNull.Value Then item.AgencyName = CType(res.Item("NAME"), String)
                If Not res.Item("SERVICESITEID") Is DBNull.Value Then item.ServiceSiteId = CType(res.Item("SERVICESITEID"), String)
                If Not res.Item("ServiceSiteName") Is DBNull.Value Then item.ClinicName = CType(res.Item("ServiceSiteName"), String)
                If Not res.Item("TERMREASON") Is DBNull.Value Then item.TermReasonCode = CType(res.Item("TERMREASON"), String)
                If Not res.Item("TERMREASONDESC") Is DBNull.Value Then item.TermReasonDesc = CType(res.Item("TERMREASONDESC"), String)

                If Not res.Item("COUNTPREGNANT") Is DBNull.Value Then item.PregnantCnt = CType(res.Item("COUNTPREGNANT"), Integer)
                If Not res.Item("COUNTBREASTFED") Is DBNull.Value Then item.BreastFedCnt = CType(res.Item("COUNTBREASTFED"), Integer)
                If Not res.Item("COUNTNONBREASTFED") Is DBNull.Value Then item.NonBreastFedCnt = CType(res.Item("COUNTNONBREASTFED"), Integer)
                If Not res.Item("COUNTINFANTS") Is DBNull.Value Then item.InfantCnt = CType(res.Item("COUNTINFANTS"), Integer)
                If Not res.Item("COUNTINFANTS") Is DBNull.Value Then item.ChildrenCnt = CType(res.Item("COUNTCHILDREN"), Integer)

                monthlyTerminationSummaryListItems.Add(item)
            Next

            Return monthlyTerminationSummaryListItems
        Catch ex As Exception
            Throw ex
        Finally
            If DBHelper.inTransaction = False Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If
        End Try
    End Function

    ''' <summary>
    ''' Returns termination detail rows for the given agency's listed clinics whose ReportedCYM
    ''' equals the given year and padded month.
    ''' </summary>
    Public Function GetMonthlyTerminationDetailItems(ByVal AgencyID As String, ByVal locationIds As String, ByVal month As Integer, ByVal year As Integer) As MonthlyTerminationDetailListItems
        Dim filters As New Filters
        Try
            Dim locationArray As String()
            Dim locationFilters As New Filters
            Dim i As Integer
            ' Split always returns at least one element, so an empty list yields a single empty
            ' site id.
            locationArray = locationIds.Split(","c)

            ' For each site id, one AgencyId test and one ServiceSiteId test are added, with the
            ' AgencyId test joined by Or to the previous pair. The whole group then joins the main
            ' filters with And.
            For i = 0 To locationArray.Length - 1
                locationFilters.Add(New Filter("AgencyId", OperatorType.Equal, AgencyID), ComparerType.[Or])
                locationFilters.Add(New Filter("ServiceSiteId", OperatorType.Equal, locationArray(i)), ComparerType.And)
            Next
            If locationFilters.Count > 0 Then
                filters.Add(locationFilters, ComparerType.And)
            End If
            ' ReportedCYM is compared as text. For example, year 2024 and month 3 give "2024" +
            ' "03" = "202403".
            filters.Add(New Filter("ReportedCYM", OperatorType.Equal, year.ToString() + month.ToString.PadLeft(2, "0"c)), ComparerType.And)
            Dim monthlyTerminationDetailItems As New MonthlyTerminationDetailListItems
            DbHelper.Search(MonthlyTerminationDetailListItemMapping.GetMappings, monthlyTerminationDetailItems, filters)
            Return monthlyTerminationDetailItems
        Catch ex As Exception
            Throw ex
        Finally
            filters = Nothing
            If DBHelper.inTransaction = False Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If
        End Try
    End Function
#End Region


    ''' <summary>
    ''' Returns income guideline items whose FiscalYear equals the given text exactly.
    ''' </summary>
    Public Function GetIncomeGuidelineItems(ByVal fiscalYear As String) As IncomeGuidelineListItems
        Dim filters As New Filters
        Try
            filters.Add(New Filter("FiscalYear", OperatorType.Equal, fiscalYear), ComparerType.And)

            Dim incomeGuidelineItems As New IncomeGuidelineListItems
            DbHelper.Search(IncomeGuidelineListItemMapping.GetMappings, incomeGuidelineItems, filters)

            Return incomeGuidelineItems
        Catch ex As Exception
            Throw ex
        Finally
            filters = Nothing
            If DBHelper.inTransaction = False Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If
        End Try
    End Function

#Region "Survey Tool queries"

    ''' <summary>
    ''' Returns survey results whose CreateDate lies between startDate and endDate inclusive. Any
    ''' time part of endDate is part of the bound, so a midnight endDate excludes later entries on
    ''' that day.
    ''' </summary>
    Public Function GetSurveyResults(ByVal startDate As Date, ByVal endDate As Date) As Utilities.SurveyResultsListItems
        Dim filters As New Filters
        Try
            filters.Add(New Filter("CreateDate", OperatorType.GreaterThanOrEqual, startDate), ComparerType.And)
            filters.Add(New Filter("CreateDate", OperatorType.LessThanOrEqual, endDate), ComparerType.And)
            Dim surveyResults As New Utilities.SurveyResultsListItems
            DbHelper.Search(SurveyResultsListItemMapping.GetMappings, surveyResults, filters)
            Return surveyResults
        Catch ex As Exception
            Throw ex
        Finally
            filters = Nothing
            If DBHelper.inTransaction = False Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If
        End Try
    End Function

#End Region

#Region "ParticipantsIssuedFoodInstruments"

	''' <summary>
	''' Builds an 18-month table of counts per agency, WIC status, sub status and priority. The SQL
	''' is stored text read from V_PARTICIPANT_FOODINSTRUMENT_ISSUED, and its month placeholders are
	''' replaced before it runs. The result rows are then copied into a typed table named
	''' ParticipantsIssuedFoodInstruments inside a new DataSet.
	''' </summary>
	Public Function GetParticipantIssuedFI(ByVal month As Integer, ByVal year As Integer) As DataSet

		Try
			Dim SQLText As String
			Dim ReturnDataSet As DataSet
			Dim cym As String
			Dim col As DataColumn
			Dim Rs As DataRow
			Dim NewRow As DataRow
			Dim MyDataSet As DataSet
			Dim MyDataTable As DataTable
			Dim col_index As Integer

			' ExecuteScalar returns the SQLText value from the first row the view returns.
			SQLText = CType(DBHelper.ExecuteScalar("select SQLText from V_PARTICIPANT_FOODINSTRUMENT_ISSUED"), String)
			' Pads a one-digit month so cym is yyyyMM. For example, month 3 of 2024 gives "2024" +
			' "0" + "3" = "202403".
			If CStr(month).Length = 1 Then
				cym = CStr(year) + "0" + CStr(month)
			Else
				cym = CStr(year) + CStr(month)
			End If
			' Each STARTCYMn token receives cym shifted by -(n-1) months through MonthAddCYM,
			' using offsets -1 through -17.
			SQLText = SQLText.Replace("STARTCYM2", WIC.Common.Utilities.MonthAddCYM(cym, -1))
			SQLText = SQLText.Replace("STARTCYM3", WIC.Common.Utilities.MonthAddCYM(cym, -2))
			SQLText = SQLText.Replace("STARTCYM4", WIC.Common.Utilities.MonthAddCYM(cym, -3))
			SQLText = SQLText.Replace("STARTCYM5", WIC.Common.Utilities.MonthAddCYM(cym, -4))
			SQLText = SQLText.Replace("STARTCYM6", WIC.Common.Utilities.MonthAddCYM(cym, -5))
			SQLText = SQLText.Replace("STARTCYM7", WIC.Common.Utilities.MonthAddCYM(cym, -6))
			SQLText = SQLText.Replace("STARTCYM8", WIC.Common.Utilities.MonthAddCYM(cym, -7))
			SQLText = SQLText.Replace("STARTCYM9", WIC.Common.Utilities.MonthAddCYM(cym, -8))
			' STARTCYM10 through STARTCYM18 must be replaced before STARTCYM1, because each of
			' those tokens begins with "STARTCYM1". Replacing STARTCYM1 first would turn
			' "STARTCYM12" into cym followed by "2".
			SQLText = SQLText.Replace("STARTCYM10", WIC.Common.Utilities.MonthAddCYM(cym, -9))
			SQLText = SQLText.Replace("STARTCYM11", WIC.Common.Utilities.MonthAddCYM(cym, -10))
			SQLText = SQLText.Replace("STARTCYM12", WIC.Common.Utilities.MonthAddCYM(cym, -11))
			SQLText = SQLText.Replace("STARTCYM13", WIC.Common.Utilities.MonthAddCYM(cym, -12))
			SQLText = SQLText.Replace("STARTCYM14", WIC.Common.Utilities.MonthAddCYM(cym, -13))
			SQLText = SQLText.Replace("STARTCYM15", WIC.Common.Utilities.MonthAddCYM(cym, -14))
			SQLText = SQLText.Replace("STARTCYM16", WIC.Common.Utilities.MonthAddCYM(cym, -15))
			SQLText = SQLText.Replace("STARTCYM17", WIC.Common.Utilities.MonthAddCYM(cym, -16))
			SQLText = SQLText.Replace("STARTCYM18", WIC.Common.Utilities.MonthAddCYM(cym, -17))
			' At this point only the STARTCYM1 tokens remain. They and ENDDATE receive the report
			' month, and STARTDATE receives the same -17 offset as STARTCYM18, bounding the
			' 18-month window.
			SQLText = SQLText.Replace("STARTCYM1", cym)
			SQLText = SQLText.Replace("STARTDATE", WIC.Common.Utilities.MonthAddCYM(cym, -17))
			SQLText = SQLText.Replace("ENDDATE", cym)

			ReturnDataSet = DBHelper.ExecuteDataSet(SQLText)
			MyDataSet = New DataSet
			MyDataTable = New DataTable
			MyDataTable.TableName = "ParticipantsIssuedFoodInstruments"
			' MaxLength makes the DataTable reject longer values, so a query value longer than its
			' column's limit raises an error during the copy below.
			col = New DataColumn
			col.ColumnName = "AgencyID"
			col.DataType = GetType(String)
			col.MaxLength = 3
			MyDataTable.Columns.Add(col)
			col = New DataColumn
			col.ColumnName = "AgencyName"
			col.DataType = GetType(String)
			col.MaxLength = 50
			MyDataTable.Columns.Add(col)
			col = New DataColumn
			col.ColumnName = "WICStatus"
			col.DataType = GetType(String)
			col.MaxLength = 1
			MyDataTable.Columns.Add(col)
			col = New DataColumn
			col.ColumnName = "WICStatusDesc"
			col.DataType = GetType(String)
			col.MaxLength = 10
			MyDataTable.Columns.Add(col)
			col = New DataColumn
			col.ColumnName = "WICSubStatus"
			col.DataType = GetType(String)
			col.MaxLength = 1
			MyDataTable.Columns.Add(col)
			col = New DataColumn
			col.ColumnName = "WICSubStatusDesc"
			col.DataType = GetType(String)
			col.MaxLength = 20
			MyDataTable.Columns.Add(col)
			col = New DataColumn
			col.ColumnName = "Priority"
			col.DataType = GetType(String)
			col.MaxLength = 1
			MyDataTable.Columns.Add(col)
			col = New DataColumn
			col.ColumnName = "PriorityDesc"
			col.DataType = GetType(String)
			col.MaxLength = 11
			MyDataTable.Columns.Add(col)
			' CL17_Count through CL1_Count, plus CL_Count, are integer columns, giving 26 columns
			' in all.
			col = New DataColumn
			col.ColumnName = "CL17_Count"
			col.DataType = GetType(Integer)
			MyDataTable.Columns.Add(col)
			col = New DataColumn
			col.ColumnName = "CL16_Count"
			col.DataType = GetType(Integer)
			MyDataTable.Columns.Add(col)
			col = New DataColumn
			col.ColumnName = "CL15_Count"
			col.DataType = GetType(Integer)
			MyDataTable.Columns.Add(col)
			col = New DataColumn
			col.ColumnName = "CL14_Count"
			col.DataType = GetType(Integer)
			MyDataTable.Columns.Add(col)
			col = New DataColumn
			col.ColumnName = "CL13_Count"
			col.DataType = GetType(Integer)
			MyDataTable.Columns.Add(col)
			col = New DataColumn
			col.ColumnName = "CL12_Count"
			col.DataType = GetType(Integer)
			MyDataTable.Columns.Add(col)
			col = New DataColumn
			col.ColumnName = "CL11_Count"
			col.DataType = GetType(Integer)
			MyDataTable.Columns.Add(col)
			col = New DataColumn
			col.ColumnName = "CL10_Count"
			col.DataType = GetType(Integer)
			MyDataTable.Columns.Add(col)
			col = New DataColumn
			col.ColumnName = "CL9_Count"
			col.DataType = GetType(Integer)
			MyDataTable.Columns.Add(col)
			col = New DataColumn
			col.ColumnName = "CL8_Count"
			col.DataType = GetType(Integer)
			MyDataTable.Columns.Add(col)
			col = New DataColumn
			col.ColumnName = "CL7_Count"
			col.DataType = GetType(Integer)
			MyDataTable.Columns.Add(col)
			col = New DataColumn
			col.ColumnName = "CL6_Count"
			col.DataType = GetType(Integer)
			MyDataTable.Columns.Add(col)
			col = New DataColumn
			col.ColumnName = "CL5_Count"
			col.DataType = GetType(Integer)
			MyDataTable.Columns.Add(col)
			col = New DataColumn
			col.ColumnName = "CL4_Count"
			col.DataType = GetType(Integer)
			MyDataTable.Columns.Add(col)
			col = New DataColumn
			col.ColumnName = "CL3_Count"
			col.DataType = GetType(Integer)
			MyDataTable.Columns.Add(col)
			col = New DataColumn
			col.ColumnName = "CL2_Count"
			col.DataType = GetType(Integer)
			MyDataTable.Columns.Add(col)
			col = New DataColumn
			col.ColumnName = "CL1_Count"
			col.DataType = GetType(Integer)
			MyDataTable.Columns.Add(col)
			col = New DataColumn
			col.ColumnName = "CL_Count"
			col.DataType = GetType(Integer)
			MyDataTable.Columns.Add(col)
			' Copies values by name, using the destination column at each index up to the source's
			' column count. The query must therefore return no more than 26 columns, and each
			' destination column reached must exist by the same name in the result.
			For Each Rs In ReturnDataSet.Tables(0).Rows
				NewRow = MyDataTable.NewRow
				For col_index = 0 To ReturnDataSet.Tables(0).Columns.Count - 1
					NewRow(MyDataTable.Columns.Item(col_index).ColumnName) = Rs.Item(MyDataTable.Columns.Item(col_index).ColumnName)
				Next
				MyDataTable.Rows.Add(NewRow)
			Next
			MyDataSet.Tables.Add(MyDataTable)
			Return MyDataSet
		Catch ex As Exception
			Throw ex
		Finally
			If DBHelper.inTransaction = False Then
				If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
					DBHelper.DatabaseConnection.Close()
				End If
			End If
		End Try

	End Function
#End Region

End Class
