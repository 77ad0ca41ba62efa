' Adds two reporting queries to the case load manager. GetSummaryStatsBreastfeedingItems reads a
' SQL template stored in the database and fills in its date and year-month markers for one
' calendar month. It then runs the query and copies each result row into a typed breastfeeding
' list item. LoadNutritionalRiskFactorAtCertByCat calls a stored procedure with agency, status,
' year, month and grouping values and returns the raw data set, renamed to match a typed data set.
' Both methods use the manager's shared DBHelper connection and close it at the end; the first
' closes it only when no transaction is open.
Imports WIC.Common
Imports DRALENIA.BPDS.DataAccess
Imports System.Data.SqlClient

Partial Public Class CaseLoadManager
    Inherits WIC.Common.BusinessManagerBase

#Region "Summary Statistics Breastfeeding"
    ''' <summary>
    ''' Returns one list item per row of the statistics query, so an empty result gives an empty
    ''' collection. Any failure goes back to the caller after the connection cleanup in Finally has
    ''' run.
    ''' </summary>
    Public Function GetSummaryStatsBreastfeedingItems(ByVal Month As Integer _
                          , ByVal Year As Integer) As SummaryStatisticsBreastfeedingListItems

        Dim ssbli As New SummaryStatisticsBreastfeedingListItems
        Dim objssbli As New SummaryStatisticsBreastfeedingListItem

        Dim BeginningMonthStartDate As Date
        Dim EndingMonthStartDate As Date
        Dim EndingMonthEndDate As Date
        Dim YearMonth As String
        Dim sbDBValue As String
        Dim objRow As DataRowView
        Dim dsTmp As New DataSet

        Dim bf As Filters

        Try

            ' DateSerial rolls an out-of-range month into the next year, so Month 12 gives the
            ' first of month 1 of Year + 1, and subtracting a day below then lands on the last day
            ' of month 12.
            EndingMonthStartDate = DateSerial(Year, Month + 1, 1)

            BeginningMonthStartDate = DateSerial(Year, Month, 1)

            ' This is the last day of the requested month; for example, Month 2 gives the 28th or
            ' 29th, depending on the year.
            EndingMonthEndDate = EndingMonthStartDate.AddDays(-1)

            ' Month is zero-padded to two digits before the join, so Month 3 of year Y becomes Y03
            ' and Month 12 becomes Y12. The integer result is stored back as text through implicit
            ' conversion.
            YearMonth = CInt(Year.ToString & Month.ToString.PadLeft(2, "0"))

            ' The query text lives in a database view, not in code. It must contain the [BEGINDT],
            ' [ENDDT] and [YEARMON] markers, or the replacements below change nothing.
            sbDBValue = DBHelper.ExecuteScalar("SELECT SQLText from V_BREASTFEEDING_STATISTICS")

            ' The dates go in by plain text replacement, so they reach the SQL in whatever format
            ' Visual Basic's implicit Date-to-String conversion produces for the current culture.
            sbDBValue = sbDBValue.Replace("[BEGINDT]", BeginningMonthStartDate)
            sbDBValue = sbDBValue.Replace("[ENDDT]", EndingMonthEndDate)
            sbDBValue = sbDBValue.Replace("[YEARMON]", YearMonth)

            ' Only the first table of the result is read below, so the template must return the
            ' statistics as its first result set.
            dsTmp = DBHelper.ExecuteDataSet(sbDBValue)

            For Each objRow In dsTmp.Tables(0).DefaultView

                ' A fresh item is made for each row; if the item created at declaration were
                ' reused, every list entry would point to the same object.
                objssbli = New SummaryStatisticsBreastfeedingListItem

                With objssbli
                    ' Column names must match these strings exactly; a missing column raises an
                    ' exception that propagates out of the method.
                    .AgencyId = objRow.Item("AGENCYID")
                    .AgencyDesc = objRow.Item("AGENCYNAME")
                    .Age3rdMonthEverBFYes = objRow.Item("AGE3RDMONTHEVERBFYES")
                    .Age3rdMonthEverBFNo = objRow.Item("AGE3RDMONTHEVERBFNO")
                    .Age3rdMonthEverBFUn = objRow.Item("AGE3RDMONTHEVERBFUN")
                    .Age3rdMonthEverBFInComp = objRow.Item("AGE3RDMONTHEVERBFINCOMP")
                    .Age3rdMonthMom3MonPartEverBFYes = objRow.Item("AGE3RDMONTHMOM3MONPARTEVERBFYES")
                    .Age3rdMonthMom3MonPartEverBFNo = objRow.Item("AGE3RDMONTHMOM3MONPARTEVERBFNO")
                    .Age3rdMonthMom3MonPartEverBFUn = objRow.Item("AGE3RDMONTHMOM3MONPARTEVERBFUN")
                    .Age3rdMonthMom3MonPartEverBFInComp = objRow.Item("AGE3RDMONTHMOM3MONPARTEVERBFINCOMP")
                    .Age3rdMonthEverBFCurBFYes = objRow.Item("AGE3RDMONTHEVERBFCURBFYES")
                    .Age3rdMonthEverBFCurBFNo = objRow.Item("AGE3RDMONTHEVERBFCURBFNO")
                    .Age3rdMonthEverBFCurBFUn = objRow.Item("AGE3RDMONTHEVERBFCURBFUN")
                    .Age3rdMonthEverBFCurBFInComp = objRow.Item("AGE3RDMONTHEVERBFCURBFINCOMP")
                    .Age3rdMonthMom3MonPartEverBFCurBFYes = objRow.Item("AGE3RDMONTHMOM3MONPARTEVERBFCURBFYES")
                    .Age3rdMonthMom3MonPartEverBFCurBFNo = objRow.Item("AGE3RDMONTHMOM3MONPARTEVERBFCURBFNO")
                    .Age3rdMonthMom3MonPartEverBFCurBFUn = objRow.Item("AGE3RDMONTHMOM3MONPARTEVERBFCURBFUN")
                    .Age3rdMonthMom3MonPartEverBFCurBFInComp = objRow.Item("AGE3RDMONTHMOM3MONPARTEVERBFCURBFINCOMP")
                    .Age1YearEverBFCurBFYes = objRow.Item("AGE1YEAREVERBFCURBFYES")
                    .Age1YearEverBFCurBFNo = objRow.Item("AGE1YEAREVERBFCURBFNO")
                    .Age1YearEverBFCurBFUn = objRow.Item("AGE1YEAREVERBFCURBFUN")
                    .Age1YearEverBFCurBFInComp = objRow.Item("AGE1YEAREVERBFCURBFINCOMP")
                    .Age1YearMom3MonPartEverBFCurBFYes = objRow.Item("AGE1YEARMOM3MONPARTEVERBFCURBFYES")
                    .Age1YearMom3MonPartEverBFCurBFNo = objRow.Item("AGE1YEARMOM3MONPARTEVERBFCURBFNO")
                    .Age1YearMom3MonPartEverBFCurBFUn = objRow.Item("AGE1YEARMOM3MONPARTEVERBFCURBFUN")
                    .Age1YearMom3MonPartEverBFCurBFInComp = objRow.Item("AGE1YEARMOM3MONPARTEVERBFCURBFINCOMP")
                    .Age24MonthsEverBFYes = objRow.Item("AGE24MONTHSEVERBFYES")
                    .Age24MonthsEverBFNo = objRow.Item("AGE24MONTHSEVERBFNO")
                    .Age24MonthsEverBFUn = objRow.Item("AGE24MONTHSEVERBFUN")
                    .Age24MonthsEverBFInComp = objRow.Item("AGE24MONTHSEVERBFINCOMP")
                    .Age24MonthsMom3MonPartEverBFYes = objRow.Item("AGE24MONTHSMOM3MONPARTEVERBFYES")
                    .Age24MonthsMom3MonPartEverBFNo = objRow.Item("AGE24MONTHSMOM3MONPARTEVERBFNO")
                    .Age24MonthsMom3MonPartEverBFUn = objRow.Item("AGE24MONTHSMOM3MONPARTEVERBFUN")
                    .Age24MonthsMom3MonPartEverBFInComp = objRow.Item("AGE24MONTHSMOM3MONPARTEVERBFINCOMP")
                    .Age1Day = objRow.Item("AGE1DAY")
                    .Age1DayMom3MonPart = objRow.Item("AGE1DAYMOM3MONPART")
                    .Age2To3Days = objRow.Item("AGE2TO3DAYS")
                    .Age2To3DaysMom3MonPart = objRow.Item("AGE2TO3DAYSMOM3MONPART")
                    .Age4To7Days = objRow.Item("AGE4TO7DAYS")
                    .Age4To7DaysMom3MonPart = objRow.Item("AGE4TO7DAYSMOM3MONPART")
                    .Age2Weeks = objRow.Item("AGE2WEEKS")
                    .Age2WeeksMom3MonPart = objRow.Item("AGE2WEEKSMOM3MONPART")
                    .Age3Weeks = objRow.Item("AGE3WEEKS")
                    .Age3WeeksMom3MonPart = objRow.Item("AGE3WEEKSMOM3MONPART")
                    .Age4To8Weeks = objRow.Item("AGE4TO8WEEKS")
                    .Age4To8WeeksMom3MonPart = objRow.Item("AGE4TO8WEEKSMOM3MONPART")
                    .Age3Months = objRow.Item("AGE3MONTHS")
                    .Age3MonthsMom3MonPart = objRow.Item("AGE3MONTHSMOM3MONPART")
                    .Age3MonthsStillBF = objRow.Item("AGE3MONTHSSTILLBF")
                    .Age3MonthsStillBFMom3MonPart = objRow.Item("AGE3MONTHSSTILLBFMOM3MONPART")
                    .Incomplete = objRow.Item("INCOMPLETE")
                    .IncompleteMom3MonPart = objRow.Item("INCOMPLETEMOM3MONPART")

                End With
                ssbli.Add(objssbli)
            Next
            dsTmp = Nothing

        Catch Ex As Exception
            Throw Ex
        Finally
            bf = Nothing
            ' When the caller has a transaction open, the connection is left open so later
            ' commands in the same transaction can still use it.
            If Not DBHelper.inTransaction Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If
        End Try

        Return ssbli
    End Function
#End Region

    ''' <summary>
    ''' Returns the stored procedure's result as an untyped DataSet whose names copy those of
    ''' dsNutritionalRiskFactorAtCertByCat, so code written against the typed set's names can find
    ''' the table. AgencyId and wicStatus are passed through as strings, and endMonth is sent as the
    ''' month parameter.
    ''' </summary>
    Public Function LoadNutritionalRiskFactorAtCertByCat(ByVal AgencyId As String, ByVal year As Integer, ByVal startMonth As Integer, ByVal endMonth As Integer, ByVal reportBy As Integer, ByVal wicStatus As String) As DataSet
        Try
            Using cmd = New SqlCommand("dbo.uspReportGetNutritionalRiskFactorsAtCertificationByCategory")
                cmd.CommandType = CommandType.StoredProcedure

                WIC.Common.modSqlCommand.AddParameter(cmd, "@pAgencyIds", AgencyId)
                WIC.Common.modSqlCommand.AddParameter(cmd, "@pWicStatusIDs", wicStatus)
                WIC.Common.modSqlCommand.AddParameter(cmd, "@pYear", year)
                WIC.Common.modSqlCommand.AddParameter(cmd, "@pMonth", endMonth)
                WIC.Common.modSqlCommand.AddParameter(cmd, "@pReportBy", reportBy)
                ' The typed data set is created only so its data set name and first table name can
                ' be read; it is disposed when the block ends.
                Using ds = New dsNutritionalRiskFactorAtCertByCat()
                    Dim dsPbc As DataSet = WIC.Common.modSqlCommand.ExecuteDataSet(cmd, DBHelper)
                    dsPbc.DataSetName = ds.DataSetName
                    ' Only the first table is renamed; any further tables the procedure returns
                    ' keep the names ExecuteDataSet gave them.
                    dsPbc.Tables(0).TableName = ds.Tables(0).TableName
                    Return dsPbc
                End Using

            End Using
        Catch ex As Exception
            ' On failure, any open transaction on the shared helper is rolled back before the
            ' exception is rethrown, and Finally then closes the connection.
            modSqlCommand.Rollback(DBHelper)
            WIC.Common.Utilities.Rethrow(ex)
        Finally
            modSqlCommand.Close(DBHelper)
        End Try

        Return Nothing
    End Function

End Class
