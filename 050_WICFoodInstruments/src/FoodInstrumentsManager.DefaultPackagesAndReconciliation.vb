' Data-access operations for food instruments, packages and prescriptions, all run through the
' shared DBHelper connection. Simple lookups fill typed collections through mapping-driven
' searches. Reports either build SQL text inline or load a SQL template from a database view and
' fill its placeholders by plain string replacement. Prescription deletion runs inside one
' transaction. Every method ends in a Finally block that closes the connection only when DBHelper
' reports no active transaction, so a caller's open transaction keeps its connection.
Imports WIC.Common
Imports DRALENIA.BPDS.DataAccess
Imports System.Text

Partial Public Class FoodInstrumentsManager
    Inherits Common.BusinessManagerBase
    ''' <summary>
    ''' Get Default Food Packages
    ''' </summary>
    ''' <returns> FoodPackages </returns>
    Public Function GetDefaultFoodPackages() As FoodPackages
        Try
            Dim selection As New FoodPackages()
            ' With no filter argument, the search is not narrowed, so the collection is filled
            ' with every row the food package mapping covers.
            DBHelper.Search(Mapping.FoodPackageMapping.GetMappings, selection)
            Return selection
        Catch ex As System.Exception
            Throw ex
        Finally
            ' The connection is left open while DBHelper is in a transaction, because closing it
            ' would cut off the caller's pending work. Otherwise it is closed after each call.
            If Not DBHelper.inTransaction Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If
        End Try
    End Function

    ''' <summary>
    ''' Gets the DefaultFoodItems for the specified food item.
    ''' </summary>
    ''' <param name="foodItemId">The food item id used as the search criterion.
    ''' </param>
    ''' <returns>DefaultFoodItems object.</returns>
    Public Function GetDefaultFoodItems(ByVal foodItemId As Integer) As DefaultFoodItems
        Dim searchFilters As New Filters()
        Dim selection As New DefaultFoodItems
        Try
            ' There is only one criterion, so the And comparer has no second condition to join.
            ' The result holds every default food item row whose FoodItemId equals the argument,
            ' and it is empty when none match.
            searchFilters.Add(New Filter("FoodItemId", OperatorType.Equal, foodItemId), ComparerType.And)
            DBHelper.Search(Mapping.DefaultFoodItemMapping.GetMappings, selection, searchFilters)
            Return selection
        Catch ex As System.Exception
            Throw ex
        Finally
            If Not DBHelper.inTransaction Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If
        End Try
    End Function


    ''' <summary>
    ''' Removes every food prescription stored for the given participant id as one unit. Either all
    ''' matching rows are deleted or, on any failure, the transaction is rolled back and the
    ''' exception is rethrown.
    ''' </summary>
    Public Sub DeleteFoodPrescriptions(ByVal stateWicId As String)
        Dim beans As New FoodPrescriptions
        Dim searchFilters As Filters
        searchFilters = New Filters

        Try
            ' The transaction opens before the id is checked, so a rejected id also passes through
            ' the Catch block and its rollback. A Nothing id fails on the Length call and is
            ' rolled back in the same way.
            DBHelper.BeginTrans()
            If stateWicId.Length = 0 Then
                Throw New Exception("StateWicId is required. Operation cancelled.")
            End If
            searchFilters.Add(New Filter("StateWicId", OperatorType.Equal, stateWicId), ComparerType.And)
            DBHelper.Search(Mapping.FoodPrescriptionMapping.GetMappings, beans, searchFilters)
            ' Rows are deleted one by one with the same transaction held open. If a later delete
            ' fails, the deletes that already ran are undone by the rollback.
            For Each prescription As FoodPrescription In beans
                DBHelper.Delete(prescription)
            Next
            DBHelper.CommitTrans()
        Catch ex As Exception
            ' The rollback runs before the rethrow, so the database is restored before the caller
            ' sees the error.
            DBHelper.RollbackTrans()
            Throw ex
        Finally
            searchFilters = Nothing
            beans = Nothing
            If Not DBHelper.inTransaction Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Builds a SQL WHERE fragment, not a full query. It matches prescription types by comparing
    ''' the sum of their item ids that appear in the prescription's item list against the sum of
    ''' that list.
    ''' </summary>
    Public Function MakeWhereForFoodPrescriptionType(ByVal foodPrescription As FoodPrescription) As String
        Dim sqlToRunTemp As New StringBuilder
        Dim sbIDList As New StringBuilder
        Dim iIDSum As Integer
        ' The derived table groups the type-item rows that survive the IN filter and sums their
        ' item ids per type. The outer select keeps the types whose sum equals the prescription's
        ' total.
        sqlToRunTemp.Append(" FOODPRESCRIPTIONTYPEID in (select FOODPRESCRIPTIONTYPEID FROM")
        sqlToRunTemp.Append(" (SELECT FOODPRESCRIPTIONTYPEID, SUM(FOODITEMID) AS ItemIds")
        sqlToRunTemp.Append(" FROM FoodPrescriptionTypeItem")
        sqlToRunTemp.Append(" WHERE FOODITEMID IN ([IDList])")
        sqlToRunTemp.Append(" GROUP BY FOODPRESCRIPTIONTYPEID) AS derivedtbl_1 where itemids = [IdSum])")
        ' For items 3, 5 and 9, the list becomes "3,5,9," and the sum is 17. The trailing comma is
        ' then dropped, giving IN (3,5,9) and itemids = 17. The prescription needs at least one
        ' item: with none, the builder is empty and shrinking its length below zero throws.
        For Each prescriptionItem As FoodPrescriptionItem In foodPrescription.FoodPrescriptionItems
            sbIDList.Append(prescriptionItem.FoodItemId)
            sbIDList.Append(",")
            iIDSum += prescriptionItem.FoodItemId
        Next
        'remove the unwanted , from the end of the string
        sbIDList.Length -= 1

        'format the bit of sql text now
        sqlToRunTemp = sqlToRunTemp.Replace("[IDList]", sbIDList.ToString)
        ' The integer sum is turned into text by implicit conversion, so 17 is inserted as the
        ' bare literal 17.
        sqlToRunTemp = sqlToRunTemp.Replace("[IdSum]", iIDSum)

        Return sqlToRunTemp.ToString
    End Function

#Region " Top Up Food Package Stuff "
    'TFS 4506/2959 Get the maximum limit from the database
    Public Function GetMaximumBaseFoodLimit(ByVal wicStatusCode As String, ByVal ageCategoryId As String, ByVal BFAmount As String, ByVal basefoodcategoryid As String, ByVal postpartumId As Integer) As String
        ' There is no Catch here. Any exception, including the not-found one below, goes straight
        ' to the caller after the Finally block has closed the connection.
        Try
            Dim sql As String = ""
            ' Non-breastfeeding statuses read the limit from basefoodcategorylimits. The status,
            ' age category and base food category are each quoted and escaped as string literals.
            If Not (wicStatusCode = Enums.WicStatusCode.BreastFeeding) Then            ''Rally 1047 Aug09
                sql = "select MAXIMUMQTY from basefoodcategorylimits where wicstatus='" & EscapeSqlLiteral(wicStatusCode) & "' "
                sql &= " and agecategoryid='" & EscapeSqlLiteral(ageCategoryId) & "' "
                sql &= " and BaseFoodCategoryid='" & EscapeSqlLiteral(basefoodcategoryid) & "' "
            Else
                ' For breastfeeding, the whole query text comes from a database view. The only
                ' value put into that text is the postpartum id.
                sql = CType(DBHelper.ExecuteScalar("SELECT SQLTEXT FROM V_BASEFOODCATEGORYLIMIT_BF_MAXIMUMQTY"), String)
                ' Every #POSTPARTUMID# marker in the stored text is replaced with the integer
                ' converted to text. Any other marker in the template is left as it is.
                sql = sql.Replace("#POSTPARTUMID#", postpartumId)
            End If
            ' The query is expected to return one scalar, the maximum quantity, which is returned
            ' as text without being parsed.
            Dim resultStr As String = CType(DBHelper.ExecuteScalar(sql), String)
            ' A blank or whitespace-only result counts as no limit found and is turned into an
            ' exception rather than returned.
            If resultStr.Trim.Trim.Length = 0 Then
                Throw New Exception("Unable to find the maximum quantity")
            End If
            Return resultStr
        Finally
            If Not DBHelper.inTransaction Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If
        End Try
    End Function
#End Region

#Region "One to One Reconciliation Report Reconciliation "


    Public Function GetOneToOneReconciliationReportData(ByVal StartDate As DateTime, ByVal NoLongerValidEndDate As DateTime) As DataSet
        Try
            ' The start date is reduced to its four-digit year followed by a two-digit month.
            ' Month 3, for example, is padded to "03", which matches the participationdate text
            ' stored in the tables. Only that one month is reported.
            Dim sql As String
            Dim showParticipationYearMonth As String

            ' Format the start date as year + month
            showParticipationYearMonth = StartDate.Year.ToString() + StartDate.Month.ToString.PadLeft(2, "0"c)

            ' The expiration period is read once from StateBusinessRules into a SQL variable. The
            ' first select covers paid instruments and the second covers unpaid ones. In each CASE
            ' the first true branch wins, so voided beats lost, lost beats stolen, and so on.
            ' UNION takes its column names from the first select and drops rows that are exact
            ' duplicates. "order by 2, 3" sorts by participation date and then serial number.
            sql = "declare @ExpirationPeriodInDays int   " & _
                  "set @ExpirationPeriodInDays = (select value from StateBusinessRules where categoryid = 'FI_EXPIRATION_DAYS')  " & _
                  "select datename(MM,  cast( right(participationdate, 2) + '/01/' + left(participationdate, 4) as datetime)) + ' ' + convert(varchar(4), datepart(yyyy,  cast( right(participationdate, 2) + '/01/' + left(participationdate, 4) as datetime))) as ParticipationYearMonth, " & _
                  "participationdate as ParticipationDate, " & _
                  "SerialNo, " & _
                  "convert(varchar(10), PaidDate, 101) as PaidDate, " & _
                  "coalesce(PaidAmt, 0.0) as PaidAmt, " & _
                  "ObligationAmt, " & _
                  "case when (FoodInstrument.VoidedDate is not null) then 'Voided but still Paid'        " & _
                  "when (FoodInstrument.ReportedLostDate is not null) then 'Lost but still Paid'      " & _
                  "when (FoodInstrument.ReportedStolenDate is not null) then 'Stolen but still Paid'      " & _
                  "when (FoodInstrument.Rejected = 'Y') then 'Rejected then Paid'      " & _
                  "when (FoodInstrumentSet.StateWicID is null) then 'Unmatched to Issuance'      " & _
                  "else 'Validly Redeemed' " & _
                  "end as Status,  " & _
                  "case when (FoodInstrument.VoidedDate is not null) then 2      " & _
                  "when (FoodInstrument.ReportedLostDate is not null) then 3      " & _
                  "when (FoodInstrument.ReportedStolenDate is not null) then 4      " & _
                  "when (FoodInstrument.Rejected = 'Y') then 1      " & _
                  "when (FoodInstrumentSet.StateWicID is null) then 6      " & _
                  "else 1 " & _
                  "end as StatusID,  " & _
                  "convert(varchar(10), IssuedDate, 101) as IssuedDate, " & _
                  "convert(varchar(10), VoidedDate, 101) as VoidedDate, " & _
                  "convert(varchar(10), dateadd(dd, @ExpirationPeriodInDays, LastUseDate), 101) as ExpirationDate " & _
                  "from FoodInstrument " & _
                  "join FoodInstrumentSet " & _
                  "on FoodInstrument.FoodInstrumentSetID = FoodInstrumentSet.FoodInstrumentSetID  " & _
                  "Where not paiddate is null and participationdate = '" & showParticipationYearMonth & "'  " & _
                  "union " & _
                  "select datename(MM,  cast( right(participationdate, 2) + '/01/' + left(participationdate, 4) as datetime)) + ' ' + convert(varchar(4), datepart(yyyy,  cast( right(participationdate, 2) + '/01/' + left(participationdate, 4) as datetime))) as ParticipationDate, " & _
                  "participationdate as ParticipationYearMonth, " & _
                  "SerialNo, " & _
                  "convert(varchar(10), PaidDate, 101) as PaidDate, " & _
                  "coalesce(PaidAmt, 0.0), " & _
                  "ObligationAmt, " & _
                  "case when (FoodInstrument.VoidedDate is not null) then 'Voided'      " & _
                  "when (FoodInstrument.ReportedLostDate is not null) then 'Lost'      " & _
                  "when (FoodInstrument.ReportedStolenDate is not null) then 'Stolen'      " & _
                  "when (dateadd(dd, @ExpirationPeriodInDays + 1, LastUseDate) < getdate()) then 'Expired'      " & _
                  "else 'Still Valid' " & _
                  "end as Status,  " & _
                  "case when (FoodInstrument.VoidedDate is not null) then 12      " & _
                  "when (FoodInstrument.ReportedLostDate is not null) then 13      " & _
                  "when (FoodInstrument.ReportedStolenDate is not null) then 14      " & _
                  "when (dateadd(dd, @ExpirationPeriodInDays + 1, LastUseDate) < getdate()) then 17      " & _
                  "else 11 " & _
                  "end as StatusID,  " & _
                  "convert(varchar(10), IssuedDate, 101) as IssuedDate, " & _
                  "convert(varchar(10), VoidedDate, 101) as VoidedDate, " & _
                  "convert(varchar(10), dateadd(dd, @ExpirationPeriodInDays, LastUseDate), 101) as ExpirationDate " & _
                  "from FoodInstrument " & _
                  "join FoodInstrumentSet " & _
                  "on FoodInstrument.FoodInstrumentSetID = FoodInstrumentSet.FoodInstrumentSetID  " & _
                  "Where paiddate is null and participationdate = '" & showParticipationYearMonth & "'  " & _
                  "order by 2, 3"


            ' Get the data set
            Dim result As DataSet = DBHelper.ExecuteDataSet(sql)
            ' The first result table gets a fixed name in place of the default one that the data
            ' set assigns.
            result.Tables(0).TableName = "OneTo1Reconciliation"
            Return result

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

    Public Function GetOneToOneReconciliationDirectDistData(ByVal StartDate As DateTime, ByVal NoLongerValidEndDate As DateTime) As DataSet
        Try
            ' Follows the same pattern as the report query but adds a LastUsedDate column. In the
            ' paid branch the paid amount comes from FOODINSTRUMENTITEMREDEEMED through an inner
            ' join, so paid instruments with no redeemed-item row drop out. An instrument with
            ' several redeemed items produces one row per item. UNION ALL keeps those repeated
            ' rows.
            Dim sql As String
            Dim showParticipationYearMonth As String

            ' Format the start date as year + month
            showParticipationYearMonth = StartDate.Year.ToString() + StartDate.Month.ToString.PadLeft(2, "0"c)

            ' To get the Last Use Date from FIS now for DD case
            sql = "declare @ExpirationPeriodInDays int   " & _
                  "set @ExpirationPeriodInDays = (select value from StateBusinessRules where categoryid = 'FI_EXPIRATION_DAYS')  " & _
                  "select datename(MM,  cast( right(participationdate, 2) + '/01/' + left(participationdate, 4) as datetime)) + ' ' + convert(varchar(4), datepart(yyyy,  cast( right(participationdate, 2) + '/01/' + left(participationdate, 4) as datetime))) as ParticipationYearMonth, " & _
                  "participationdate as ParticipationDate, " & _
                  "SerialNo, " & _
                  "convert(varchar(10), PaidDate, 101) as PaidDate, " & _
                  "coalesce(FOODINSTRUMENTITEMREDEEMED.PaidAmount, 0.0) as PaidAmt, " & _
                  "ObligationAmt, " & _
                  "convert(varchar(10), FoodInstrumentSet.Lastusedate, 101) as LastUsedDate, " & _
                  "case when (FoodInstrument.VoidedDate is not null) then 'Voided but still Paid'        " & _
                  "when (FoodInstrument.ReportedLostDate is not null) then 'Lost but still Paid'      " & _
                  "when (FoodInstrument.ReportedStolenDate is not null) then 'Stolen but still Paid'      " & _
                  "when (FoodInstrument.Rejected = 'Y') then 'Rejected then Paid'      " & _
                  "when (FoodInstrumentSet.StateWicID is null) then 'Unmatched to Issuance'      " & _
                  "else 'Validly Redeemed' " & _
                  "end as Status,  " & _
                  "case when (FoodInstrument.VoidedDate is not null) then 2      " & _
                  "when (FoodInstrument.ReportedLostDate is not null) then 3      " & _
                  "when (FoodInstrument.ReportedStolenDate is not null) then 4      " & _
                  "when (FoodInstrument.Rejected = 'Y') then 1      " & _
                  "when (FoodInstrumentSet.StateWicID is null) then 6      " & _
                  "else 1 " & _
                  "end as StatusID,  " & _
                  "convert(varchar(10), IssuedDate, 101) as IssuedDate, " & _
                  "convert(varchar(10), VoidedDate, 101) as VoidedDate, " & _
                  "convert(varchar(10), dateadd(dd, @ExpirationPeriodInDays, LastUseDate), 101) as ExpirationDate " & _
                  "from FoodInstrument " & _
                  "join FoodInstrumentSet " & _
                  "on FoodInstrument.FoodInstrumentSetID = FoodInstrumentSet.FoodInstrumentSetID " & _
                  " inner join FOODINSTRUMENTITEMREDEEMED  on FoodInstrument.FoodInstrumentID = FOODINSTRUMENTITEMREDEEMED.FoodInstrumentID  " & _
                  "Where not paiddate is null and participationdate = '" & showParticipationYearMonth & "'  " & _
                  "union all " & _
                  "select datename(MM,  cast( right(participationdate, 2) + '/01/' + left(participationdate, 4) as datetime)) + ' ' + convert(varchar(4), datepart(yyyy,  cast( right(participationdate, 2) + '/01/' + left(participationdate, 4) as datetime))) as ParticipationDate, " & _
                  "participationdate as ParticipationYearMonth, " & _
                  "SerialNo, " & _
                  "convert(varchar(10), PaidDate, 101) as PaidDate, " & _
                  "coalesce(PaidAmt, 0.0) as PaidAmt, " & _
                  "ObligationAmt, " & _
                  "convert(varchar(10), FoodInstrumentSet.Lastusedate, 101) as LastUsedDate, " & _
                  "case when (FoodInstrument.VoidedDate is not null) then 'Voided'      " & _
                  "when (FoodInstrument.ReportedLostDate is not null) then 'Lost'      " & _
                  "when (FoodInstrument.ReportedStolenDate is not null) then 'Stolen'      " & _
                  "when (dateadd(dd, @ExpirationPeriodInDays + 1, LastUseDate) < getdate()) then 'Expired'      " & _
                  "else 'Still Valid' " & _
                  "end as Status,  " & _
                  "case when (FoodInstrument.VoidedDate is not null) then 12      " & _
                  "when (FoodInstrument.ReportedLostDate is not null) then 13      " & _
                  "when (FoodInstrument.ReportedStolenDate is not null) then 14      " & _
                  "when (dateadd(dd, @ExpirationPeriodInDays + 1, LastUseDate) < getdate()) then 17      " & _
                  "else 11 " & _
                  "end as StatusID,  " & _
                  "convert(varchar(10), IssuedDate, 101) as IssuedDate, " & _
                  "convert(varchar(10), VoidedDate, 101) as VoidedDate, " & _
                  "convert(varchar(10), dateadd(dd, @ExpirationPeriodInDays, LastUseDate), 101) as ExpirationDate " & _
                  "from FoodInstrument " & _
                  "join FoodInstrumentSet " & _
                  "on FoodInstrument.FoodInstrumentSetID = FoodInstrumentSet.FoodInstrumentSetID  " & _
                  "Where paiddate is null and participationdate = '" & showParticipationYearMonth & "'  " & _
                  "order by 2, 3"


            ' Get the data set
            Dim result As DataSet = DBHelper.ExecuteDataSet(sql)
            ' This uses the same table name as the report method, so both results can be consumed
            ' the same way.
            result.Tables(0).TableName = "OneTo1Reconciliation"
            Return result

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

#End Region

#Region "AverageParticipantsPerFormulaType"

    ''' <summary>
    ''' Fills a stored SQL template with a reporting level, a date range and twelve month/year
    ''' pairs, then runs it. The report level decides which agency and clinic filters stay in the
    ''' text and which grouping columns are replaced by fixed labels.
    ''' </summary>
    Public Function GetAverageParticipantsPerFormulaType(ByVal FirstMonth As Integer, _
                                                    ByVal FirstYear As Integer, _
                                                    ByVal SecondMonth As Integer, _
                                                    ByVal SecondYear As Integer, _
                                                    ByVal ThirdMonth As Integer, _
                                                    ByVal ThirdYear As Integer, _
                                                    ByVal FourthMonth As Integer, _
                                                    ByVal FourthYear As Integer, _
                                                    ByVal FifthMonth As Integer, _
                                                    ByVal FifthYear As Integer, _
                                                    ByVal SixthMonth As Integer, _
                                                    ByVal SixYear As Integer, _
                                                    ByVal SeventhMonth As Integer, _
                                                    ByVal SeventhYear As Integer, _
                                                    ByVal EighthMonth As Integer, _
                                                    ByVal EightthYear As Integer, _
                                                    ByVal NinethMonth As Integer, _
                                                    ByVal NinethYear As Integer, _
                                                    ByVal TenthMonth As Integer, _
                                                    ByVal TenthYear As Integer, _
                                                    ByVal EleventhMonth As Integer, _
                                                    ByVal EleventhYear As Integer, _
                                                    ByVal TwelvenMonth As Integer, _
                                                    ByVal TwelvenYear As Integer, _
                                                    ByVal StartDate As DateTime, _
                                                    ByVal EndDateofMonth As DateTime, _
                                                    ByVal numberOfMonths As Integer, _
                                                    ByVal rBy As Common.StateOfficeReportEnum, _
                                                    ByVal mClinicID As String, _
                                                    ByVal mAgencyID As String) As DataSet
        Dim aDataSet As DataSet = New DataSet
        Dim sql As String
        ' The month count is turned into a Double only so that its text form can be written into
        ' the SQL as a decimal literal further down.
        Dim numberOfMonthsDbl As Double = Double.Parse(numberOfMonths.ToString)


        Try

            ' The query text is loaded from a view, not built here. Every Replace below depends on
            ' the exact spelling, spacing and tab characters in that stored text, and a pattern
            ' that does not match is silently left in place.
            sql = CType(DBHelper.ExecuteScalar("select  SQLTEXT from  V_AVERAGEPARTICIPANTS_PERFORMULATYPE"), String)


            ' At state level, both the agency and clinic filters are removed. Clinic and agency
            ' columns become empty strings, and the agency name becomes 'State Total', so all rows
            ' fall into a single state-wide group.
            If rBy = Common.StateOfficeReportEnum.ByState Then
                sql = Trim(sql.Replace("AND" & vbTab & "FIS.AGENCYID='{AGENCYID}'", ""))
                sql = Trim(sql.Replace("AND " & vbTab & "FIS.SERVICESITEID='{CLINICID}'", ""))
                sql = Trim(sql.Replace(" SS.SERVICESITEID AS ClinicID", "'' AS ClinicID"))
                sql = Trim(sql.Replace("SS.SERVICESITENAME As ClinicName", "'' As ClinicName"))
                sql = Trim(sql.Replace("A.AGENCYID AS  AGENCYID", "'' As AGENCYID"))
                sql = Trim(sql.Replace("A.NAME As AGENCYNAME", "'State Total' As AGENCYNAME"))

            ElseIf rBy = Common.StateOfficeReportEnum.ByAgency Then

                ' At agency level, the agency filter is kept and filled with the escaped id. The
                ' clinic filter is removed, and the clinic columns become an empty id with the
                ' label 'Agency Total'.
                sql = sql.Replace("{AGENCYID}", EscapeSqlLiteral(mAgencyID))
                sql = Trim(sql.Replace("AND " & vbTab & "FIS.SERVICESITEID='{CLINICID}'", ""))
                sql = Trim(sql.Replace(" SS.SERVICESITEID AS ClinicID", "'' AS ClinicID"))
                sql = Trim(sql.Replace("SS.SERVICESITENAME As ClinicName", "'Agency Total' As ClinicName"))

            Else
                ' At clinic level, both filters stay in place and are filled with escaped ids. The
                ' template's own agency and clinic columns are left unchanged.
                sql = sql.Replace("{AGENCYID}", EscapeSqlLiteral(mAgencyID))
                sql = sql.Replace("{CLINICID}", EscapeSqlLiteral(mClinicID))

            End If
            ' The dates are inserted through implicit DateTime-to-String conversion, so their text
            ' follows the current culture's format. The template is expected to supply any quotes
            ' around them.
            sql = sql.Replace("{STARTDATE}", StartDate)
            sql = sql.Replace("{ENDDATE}", EndDateofMonth)

            ' Each month and year placeholder gets its integer value as plain text. The template
            ' is expected to spell the placeholders TWELVETH, NINETH and EIGHTH exactly as written
            ' here.
            sql = sql.Replace("{FIRSTMONTH}", FirstMonth)
            sql = sql.Replace("{FIRSTYEAR}", FirstYear)
            sql = sql.Replace("{SECONDMONTH}", SecondMonth)
            sql = sql.Replace("{SECONDYEAR}", SecondYear)

            sql = sql.Replace("{THIRDMONTH}", ThirdMonth)
            sql = sql.Replace("{THIRDYEAR}", ThirdYear)
            sql = sql.Replace("{FOURTHMONTH}", FourthMonth)
            sql = sql.Replace("{FOURTHYEAR}", FourthYear)

            sql = sql.Replace("{FIFTHMONTH}", FifthMonth)
            sql = sql.Replace("{FIFTHYEAR}", FifthYear)
            sql = sql.Replace("{SIXTHMONTH}", SixthMonth)
            sql = sql.Replace("{SIXTHYEAR}", SixYear)

            sql = sql.Replace("{SEVENTHMONTH}", SeventhMonth)
            sql = sql.Replace("{SEVENTHYEAR}", SeventhYear)
            sql = sql.Replace("{EIGHTHMONTH}", EighthMonth)
            sql = sql.Replace("{EIGHTHYEAR}", EightthYear)

            sql = sql.Replace("{NINETHMONTH}", NinethMonth)
            sql = sql.Replace("{NINETHYEAR}", NinethYear)
            sql = sql.Replace("{TENTHMONTH}", TenthMonth)
            sql = sql.Replace("{TENTHYEAR}", TenthYear)

            sql = sql.Replace("{ELEVENTHMONTH}", EleventhMonth)
            sql = sql.Replace("{ELEVENTHYEAR}", EleventhYear)
            sql = sql.Replace("{TWELVETHMONTH}", TwelvenMonth)
            sql = sql.Replace("{TWELVETHYEAR}", TwelvenYear)
            ' The quoted placeholder is replaced together with its quotes. A month count of 6, for
            ' example, becomes the unquoted literal 6.0, so the SQL receives a number with a
            ' decimal point instead of a string.
            sql = sql.Replace("'{numberOfMonths}'", numberOfMonthsDbl.ToString & ".0")

            ' The data set is returned as produced, without renaming any table.
            aDataSet = DBHelper.ExecuteDataSet(sql)
            Return aDataSet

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

#End Region

#Region " Food Instrument Signatures"
    ''' <summary>
    ''' Looks for an e-signature already captured today for any member of the participant's
    ''' household. If there is one, it is returned; otherwise a new, unsaved FoodInstrumentSignature
    ''' is returned for the caller to fill.
    ''' </summary>
    Public Function CheckForCurrentHouseholdSignature(ByVal stateWicId As String) As FoodInstrumentSignature
        Try
            ' pass back the current signautre or get a new one
            Dim results As DataSet
            Dim fieView As DataView

            Dim fieCollection As FoodInstrumentSignatures
            Dim fieSQL As StringBuilder
            Dim fie As FoodInstrumentSignature
            Dim idx As Integer

            fieCollection = New FoodInstrumentSignatures

            fieSQL = New StringBuilder
            ' TOP 1 together with the descending esign id order means at most one row comes back:
            ' the newest signature attached to a food instrument.
            fieSQL.Append("select top 1 fie.* " & vbCrLf)
            fieSQL.Append("from HOUSEHOLD hh " & vbCrLf)
            fieSQL.Append("join MEMBER m on hh.HOUSEHOLDID = m.HOUSEHOLDID " & vbCrLf)
            fieSQL.Append("join FOODINSTRUMENTSET fis on m.STATEWICID = fis.STATEWICID " & vbCrLf)  'Issue 90
            fieSQL.Append("join FOODINSTRUMENT fi on fis.FOODINSTRUMENTSETID = fi.FOODINSTRUMENTSETID " & vbCrLf)
            fieSQL.Append("join FOODINSTRUMENTESIGN fie on fi.FOODINSTRUMENTESIGNID = fie.FOODINSTRUMENTESIGNID " & vbCrLf)
            ' The subquery has to yield a single household id. If the member id matches more than
            ' one MEMBER row, SQL Server raises an error, and the exception reaches the caller.
            fieSQL.Append("where hh.HOUSEHOLDID = (select HOUSEHOLDID from MEMBER where STATEWICID = '" & EscapeSqlLiteral(stateWicId) & "') " & vbCrLf)
            ' Both sides are converted with style 101 (mm/dd/yyyy), so only the calendar day of
            ' the set's creation is compared with today's date, and the time of day is ignored.
            fieSQL.Append("and convert(varchar,fis.CREATEDTTM,101) = convert(varchar,GETDATE(),101) " & vbCrLf)
            fieSQL.Append("order by fie.FOODINSTRUMENTESIGNID desc " & vbCrLf)

            results = DBHelper.ExecuteDataSet(fieSQL.ToString)
            fieView = New DataView(results.Tables(0))

            ' Because of TOP 1 the loop runs at most once, and Item(0) is that single row.
            If fieView.Count > 0 Then
                ' yes, we have a record to retrieve
                For idx = 0 To fieView.Count - 1
                    ' Each column is cast directly. A database null in any of these columns cannot
                    ' be cast and causes an exception instead of an empty field.
                    fie = New FoodInstrumentSignature
                    fie.FoodInstrumentSignatureId = CType(fieView(idx)("FOODINSTRUMENTESIGNID"), Integer)
                    fie.SignedDttm = CType(fieView(idx)("SIGNEDDTTM"), Date)
                    fie.SignatureData = CType(fieView(idx)("CSIGNATURE"), String)
                    fie.CreateUserId = CType(fieView(idx)("CREATEUSERID"), String)
                    fie.CreateDate = CType(fieView(idx)("CREATEDTTM"), Date)
                    fie.ModifyUserId = CType(fieView(idx)("MODIFYUSERID"), String)
                    fie.ModifyDate = CType(fieView(idx)("MODIFYDTTM"), Date)

                    fieCollection.Add(fie)
                Next

                Return fieCollection.Item(0)

            Else
                ' no, we have to make a new one
                Dim myFie As FoodInstrumentSignature

                ' The returned object has not been loaded from or saved to the database. Callers
                ' can tell it is new by its unset fields.
                myFie = New FoodInstrumentSignature

                Return myFie

            End If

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

#End Region

#Region " TFS38192 - Convert to stored procedure "
    ''' <summary>Returns a dataset including the vendor id and
    ''' various food price multipliers to use to estimate food
    ''' costs being paid vendors by formula type.</summary>
    ''' <param name="pStateCodes">(Optional) Specifies a comma
    ''' separated list of state codes to use to return specific
    ''' records.</param>
    ''' <param name="pUsePriceSurveyByDistributionItem">(Optional)
    ''' Specifies a value to indicate records should be returned based
    ''' on price survey by distribution Item.</param>
    ''' <param name="pUsePriceSurveyByUPC">(Optional) Specifies a value
    ''' to indicate records should be returned based on  the record UPC
    ''' code.</param>
    ''' <param name="pUseSingleTableView">(Optional) Specifies a value
    ''' to indicate the data in the child table should be returned as
    ''' part of the same row.</param>
    ''' <returns>DataSet containing the vendor identifiers and various
    ''' food price multipliers to be used to estimate food costs
    ''' being paid vendors by formula type.</returns>
    Public Function GetMultipliers(Optional ByVal pStateCodes As String = Nothing, _
                                   Optional ByVal pUsePriceSurveyByDistributionItem As Object = Nothing, _
                                   Optional ByVal pUsePriceSurveyByUPC As Object = Nothing, _
                                   Optional ByVal pUseSingleTableView As Object = Nothing) As DataSet
        ' First create the command object.
        Dim command As SqlClient.SqlCommand = Nothing
        Dim results As DataSet = Nothing

        Try
            ' Only the procedure name is set here. The connection is supplied when the command is
            ' executed below.
            command = New SqlClient.SqlCommand("dbo.uspVendorFoodPriceGetMultipliers")
            command.CommandType = CommandType.StoredProcedure

            ' If the state codes were passed in, then store them
            ' as they are only used in the schema version after
            ' price up conversion.
            If ((Not pStateCodes Is Nothing) AndAlso (pStateCodes.Length > 0)) Then
                ' A Nothing or empty list of state codes adds no parameter at all, so the stored
                ' procedure falls back to its own default instead of receiving an empty string.
                command.Parameters.Add("@pStateCodes", SqlDbType.VarChar).Value = pStateCodes
            End If

            ' If the user specified if he wanted to use price
            ' survey information by distribution item, then do
            ' the following.
            If ((Not pUsePriceSurveyByDistributionItem Is Nothing) AndAlso (TypeOf pUsePriceSurveyByDistributionItem Is Boolean)) Then
                ' A value that is Nothing or not a Boolean is ignored. For a Boolean, True is -1
                ' in VB, so True And 1 gives 1 and False And 1 gives 0. That turns the flag into
                ' the 0 or 1 expected by a bit parameter.
                command.Parameters.Add("@pUsePriceSurveyByDistributionItem", SqlDbType.Bit).Value = CByte(pUsePriceSurveyByDistributionItem And 1)
            End If

            ' If the user specified if he wanted to use price
            ' survey information by UPC code, then do
            ' the following.
            If ((Not pUsePriceSurveyByUPC Is Nothing) AndAlso (TypeOf pUsePriceSurveyByUPC Is Boolean)) Then
                command.Parameters.Add("@pUsePriceSurveyByUPC", SqlDbType.Bit).Value = CByte(pUsePriceSurveyByUPC And 1)
            End If

            ' If the user specified if he wanted to use a
            ' single table view of the data, then store
            ' the value.
            If ((Not pUseSingleTableView Is Nothing) AndAlso (TypeOf pUseSingleTableView Is Boolean)) Then
                command.Parameters.Add("@pUseSingleTableView", SqlDbType.Bit).Value = CByte(pUseSingleTableView And 1)
            End If

            ' Now get the data.
            results = WIC.Common.DBUtil.TransformDataSet(Common.DBUtil.ExecuteDataSet(command, DBHelper.DatabaseConnection), 0, True)
            Return results

        Catch ex As Exception
            Throw ex

        Finally
            If Not DBHelper.inTransaction Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If

            ' The command is disposed after the connection check, and only if it was created. If
            ' the constructor itself failed, there is nothing to dispose.
            If (Not command Is Nothing) Then
                command.Dispose()
                command = Nothing
            End If
        End Try
    End Function
#End Region
End Class
