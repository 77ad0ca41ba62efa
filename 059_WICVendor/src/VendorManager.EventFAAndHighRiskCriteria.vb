' Reads and writes vendor monitoring data: vendor events with their follow-up activities,
' high-risk criteria and their manual vendor sets, closing follow-up activity pairs, and the
' geographic area mode. It also runs stored procedures that return high-risk and tip investigation
' results as DataSets. Every method goes through the shared DBHelper, either through its
' mapping-based Search, Load and Save or through a SqlCommand on DBHelper.DatabaseConnection. Many
' finally blocks close that shared connection; the event and area-mode methods close it only when
' DBHelper is not in a transaction, so calls made inside a caller's transaction keep the
' connection open. GetEventFALog builds on GetVendorEvents to flatten each event tree into display
' rows, and all methods rethrow exceptions to the caller.
Option Explicit On

Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports Wic.Common
Imports Wic.Common.Utilities
Imports Wic.Vendor.Mapping
Imports DRALENIA.BPDS.DataAccess
Imports Utilities = Wic.Common.Utilities

Partial Public Class VendorManager
    Inherits BusinessManagerBase

#Region "Event-FA"

    ''' <summary>
    ''' Flattens the vendor's events in the date range into one list in tree order. Each event row
    ''' is followed by its follow-up activity rows, and each follow-up row is followed by rows for
    ''' that activity's own child activities.
    ''' </summary>
    Private Function GetEventFALog(ByVal vendorId As String, ByVal startDate As DateTime, ByVal endDate As DateTime) As EventFALogListItems

        Dim vEvents As New VendorEvents
        Dim eventFAlogItem As EventFALogListItem
        Dim eventFALogItems As EventFALogListItems
        Dim FAIndex As Integer

        Try
            vEvents = GetVendorEvents(vendorId, startDate, endDate)
            eventFALogItems = New EventFALogListItems
            For Each evt As VendorEvent In vEvents

                eventFAlogItem = New EventFALogListItem
                With evt
                    eventFAlogItem.EventId = .EventId
                    eventFAlogItem.EventStartDate = .StartDate
                    eventFAlogItem.EventSanctionPoints = .SanctionPoints
                    ' The type code is turned into display text through the dcEventType dictionary
                    ' category; follow-up and child types below are looked up in the same
                    ' category.
                    eventFAlogItem.EventType = Wic.LocalCache.Dictionary.GetListItemDescription(LocalCache.Dictionary.DictionaryCategoryEnum.dcEventType, .Type.ToString, False)

                    eventFALogItems.Add(eventFAlogItem)
                    ' An event with no follow-up activities adds only its own row.
                    If .FollowupActivities.Count > 0 Then
                        For FAIndex = 0 To .FollowupActivities.Count - 1
                            eventFAlogItem = New EventFALogListItem
                            ' The With target is the current follow-up activity, so the inner For
                            ' Each walks that activity's children, not the event's list.
                            With .FollowupActivities.Item(FAIndex)
                                eventFAlogItem.FollowupId = .FollowUpActivityId
                                eventFAlogItem.FollowupStartDate = .StartDate
                                eventFAlogItem.FollowupSanctionPoints = .SanctionPoints
                                eventFAlogItem.FollowupType = Wic.LocalCache.Dictionary.GetListItemDescription(LocalCache.Dictionary.DictionaryCategoryEnum.dcEventType, .Type.ToString, False)
                                eventFALogItems.Add(eventFAlogItem)
                                For Each childFA As FollowupActivity In .FollowupActivities
                                    eventFAlogItem = New EventFALogListItem
                                    With childFA
                                        eventFAlogItem.ParentFAId = evt.FollowupActivities(FAIndex).FollowUpActivityId
                                        eventFAlogItem.ChildFAId = .FollowUpActivityId
                                        eventFAlogItem.ChildFAStartDate = .StartDate
                                        eventFAlogItem.ChildFASanctionPoints = .SanctionPoints
                                        eventFAlogItem.ChildFAType = Wic.LocalCache.Dictionary.GetListItemDescription(LocalCache.Dictionary.DictionaryCategoryEnum.dcEventType, .Type.ToString, False)
                                        ' The indent is the parent's position in the event's
                                        ' follow-up list. Children of the first follow-up get 0,
                                        ' and children of the third get 2.
                                        eventFAlogItem.NumberToIndent = FAIndex
                                    End With
                                    eventFALogItems.Add(eventFAlogItem)
                                Next
                            End With
                        Next
                    End If
                End With
            Next
            Return eventFALogItems

        Catch ex As Exception
            'Responsibility of Higher layer to handle this exception
            Throw ex
        Finally
            vEvents = Nothing
            ' Inside a transaction the connection is left open so later commands in the same
            ' transaction can keep using it.
            If DBHelper.inTransaction = False AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try

    End Function

    ''' <summary>
    ''' Returns the events of one vendor whose StartDate falls on a day from startDate to endDate,
    ''' with the three filters combined by And.
    ''' </summary>
    Private Function GetVendorEvents(ByVal vendorId As String, ByVal startDate As DateTime, ByVal endDate As DateTime) As VendorEvents

        Dim filters As New Filters
        Dim vEvents As New VendorEvents
        Try
            filters.Add(New Filter("VendorId", OperatorType.Equal, vendorId), ComparerType.And)
            ' DATEADD(dd, DATEDIFF(dd, 0, StartDate), 0) cuts StartDate down to midnight. An event
            ' at 3:00 PM on the end day therefore still passes the LessThanOrEqual test when
            ' endDate is a midnight value.
            filters.Add(New Filter("DATEADD(dd, DATEDIFF(dd, 0, StartDate), 0)", OperatorType.GreaterThanOrEqual, startDate), ComparerType.And)
            filters.Add(New Filter("DATEADD(dd, DATEDIFF(dd, 0, StartDate), 0)", OperatorType.LessThanOrEqual, endDate), ComparerType.And)
            DBHelper.Search(VendorEventMapping.GetMappings, vEvents, filters)
            Return vEvents
        Catch ex As Exception
            'Responsibility of Higher layer to handle this exception
            Throw ex
        Finally
            filters = Nothing
            If DBHelper.inTransaction = False AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try


    End Function

    ''' <summary>
    ''' Only the key is set before DBHelper.Load, which fills the rest of the object from the row
    ''' with that EventId.
    ''' </summary>
    Public Function GetVendorEvent(ByVal EventId As Integer) As VendorEvent

        Dim filters As New Filters
        Dim vEvent As New VendorEvent
        Try
            vEvent.EventId = EventId
            DBHelper.Load(DirectCast(vEvent, DRALENIA.BPDS.BusinessObject))
            Return vEvent
        Catch ex As Exception
            'Responsibility of Higher layer to handle this exception
            Throw ex
        Finally
            filters = Nothing
            If DBHelper.inTransaction = False AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try

    End Function

    ''' <summary>
    ''' Gives the first day of the month after the current one. Because the year is taken from the
    ''' shifted date, a call in month 12 yields day 1 of month 1 in the following year.
    ''' </summary>
    Private Function DetermineEffectiveDateOfOver50Prices() As Date
        Dim futureDate As Date
        futureDate = Now.AddMonths(1)
        Return New DateTime(futureDate.Year, (Now.AddMonths(1)).Month, 1)

    End Function

    ''' <summary>
    ''' ExecuteScalar needs DBHelper.DatabaseConnection to be open already. The first column of the
    ''' first row is read as an integer and cast to the enum.
    ''' </summary>
    Public Function GetVendorGeographicAreaMode() As Common.Utilities.VendorGeographicAreaMode

        Dim cmd As SqlCommand = Nothing

        Try

            cmd = New SqlCommand("uspVendorGeographicalAreaMode_SELECT", DBHelper.DatabaseConnection)
            cmd.CommandType = CommandType.StoredProcedure

            ' When the procedure returns no row, ExecuteScalar gives Nothing and CType turns it
            ' into 0.
            Dim areaMode As Integer = CType(cmd.ExecuteScalar, Integer)
            Return CType(areaMode, Common.Utilities.VendorGeographicAreaMode)


        Catch ex As Exception
            Throw ex
        Finally
            If DBHelper.inTransaction = False AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If

            If Not cmd Is Nothing Then
                cmd.Dispose()
            End If
        End Try
    End Function

    ''' <summary>
    ''' Sends the mode as its integer value and returns whatever integer the procedure yields,
    ''' converted back to the enum.
    ''' </summary>
    Public Function SaveVendorGeographicAreaMode(ByVal areaMode As Common.Utilities.VendorGeographicAreaMode) As Common.Utilities.VendorGeographicAreaMode

        Dim cmd As SqlCommand = Nothing

        Try

            cmd = New SqlCommand("uspVendorGeographicalAreaMode_UPDATE", DBHelper.DatabaseConnection)
            cmd.CommandType = CommandType.StoredProcedure
            cmd.Parameters.Add("@AREAMODE", SqlDbType.Int, 6).Value = areaMode

            Dim retVal As Integer = CType(cmd.ExecuteScalar, Integer)
            Return CType(retVal, Common.Utilities.VendorGeographicAreaMode)

        Catch ex As Exception
            Throw ex
        Finally
            If DBHelper.inTransaction = False AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If

            If Not cmd Is Nothing Then
                cmd.Dispose()
            End If
        End Try
    End Function

    ''' <summary>
    ''' Loads every high-risk criteria row with no filter. An empty result comes back as Nothing,
    ''' not an empty collection, so callers must check for Nothing.
    ''' </summary>
    Public Function GetHighRiskCriterias() As HighRiskCriterias

        Dim HighRiskCriterias As New HighRiskCriterias

        Try
            DBHelper.Search(HighRiskCriteriaMapping.GetMappings, HighRiskCriterias)

            If HighRiskCriterias.Count > 0 Then
                Return HighRiskCriterias
            Else
                Return Nothing
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' Like GetHighRiskCriterias, it returns Nothing instead of an empty collection.
    ''' </summary>
    Public Function GetClosingFollowupActivity() As ClosingFollowupActivitys
        Dim ClosingFollowupActivitySet As New ClosingFollowupActivitys
        Try
            DBHelper.Search(ClosingFollowupActivityMapping.GetMappings, ClosingFollowupActivitySet)
            If ClosingFollowupActivitySet.Count > 0 Then
                Return ClosingFollowupActivitySet
            Else
                Return Nothing
            End If
        Catch ex As Exception
            Throw (ex)
        End Try
    End Function

    ''' <summary>
    ''' Replaces the whole ClosingFollowupActivity table with the rows of the first table in
    ''' dsActivities, inside one transaction. Column 0 is the opening type, column 1 is the Type
    ''' value and column 2 is the closing type.
    ''' </summary>
    Public Sub SaveClosingFollowupActivity(ByVal dsActivities As DataSet)
        Try
            DBHelper.BeginTrans()
            Dim dtActivities As New DataTable
            Dim row As DataRow

            dtActivities = dsActivities.Tables(0)

            ' An empty table leaves the existing rows untouched, because the DELETE runs only when
            ' there are rows to insert.
            If dtActivities.Rows.Count > 0 Then
                DBHelper.ExecuteNonQuery("DELETE FROM ClosingFollowupActivity")
                For Each row In dtActivities.Rows
                    ' A DBNull closing type is written as SQL NULL. A row (5, 2, DBNull) becomes
                    ' VALUES (5, NULL, 2, user, GETDATE()).
                    If row.Item(2) Is System.DBNull.Value Then
                        ' Each value passes through ToSqlInteger, so only integer text enters the
                        ' statement. Single quotes in the user name are doubled to keep the string
                        ' literal intact.
                        DBHelper.ExecuteNonQuery("INSERT INTO ClosingFollowupActivity(OpeningTypeID,ClosingTypeID,Type,CREATEUSERID,CREATEDTTM) VALUES ( " & ToSqlInteger(row.Item(0)) & ", NULL, " & ToSqlInteger(row.Item(1)) & ", '" & Replace(DBHelper.User, "'", "''") & "' , GETDATE())")
                    Else
                        DBHelper.ExecuteNonQuery("INSERT INTO ClosingFollowupActivity(OpeningTypeID,ClosingTypeID,Type,CREATEUSERID,CREATEDTTM) VALUES ( " & ToSqlInteger(row.Item(0)) & ", " & ToSqlInteger(row.Item(2)) & ", " & ToSqlInteger(row.Item(1)) & ", '" & Replace(DBHelper.User, "'", "''") & "' , GETDATE())")
                    End If
                Next
            End If

            DBHelper.CommitTrans()
        Catch ex As Exception
            ' Any failure, including a value that will not convert, rolls back the delete and the
            ' inserts together.
            DBHelper.RollbackTrans()
            Throw (ex)
        Finally
            ' The connection is closed here without checking the transaction flag, and the
            ' caller's DataSet is disposed, so callers must not reuse it after the call.
            If (Not DBHelper.DatabaseConnection Is Nothing AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open) Then DBHelper.DatabaseConnection.Close()
            dsActivities.Dispose()
        End Try


    End Sub

    ''' <summary>
    ''' Converts with the invariant culture, so the text never has group separators. "42" becomes
    ''' "42", and a Double 3.7 rounds to "4". A DBNull value or non-numeric text throws instead.
    ''' </summary>
    Private Shared Function ToSqlInteger(ByVal value As Object) As String
        Return Convert.ToInt64(value, Globalization.CultureInfo.InvariantCulture).ToString(Globalization.CultureInfo.InvariantCulture)
    End Function

    ''' <summary>
    ''' The comma-separated criteria IDs are split into an array for the In filter, so "3,7" gives
    ''' {"3", "7"}. Spaces around items are kept, and a Nothing argument throws.
    ''' </summary>
    Public Function GetHighRiskCriteriaVendorManualSets(ByVal sManualCrits As String) As HighRiskCriteriaVendorManualSets

        Dim hrvManualSets As New HighRiskCriteriaVendorManualSets

        Try
            Dim filters As New Filters
            filters.Add(New Filter("HighRiskCriteriaID", OperatorType.In, sManualCrits.Split(CType(",", Char))), ComparerType.And)

            DBHelper.Search(HighRiskCriteriaVendorManualSetMapping.GetMappings, hrvManualSets, filters)

            ' Returns Nothing when no manual set matches.
            If hrvManualSets.Count > 0 Then
                Return hrvManualSets
            Else
                Return Nothing
            End If
        Catch ex As Exception
            Throw (ex)
        End Try
    End Function

    Public Function SaveHighRiskCriteriaVendorManualSets(ByVal HighRiskCriteriaVendorManualSets As HighRiskCriteriaVendorManualSets) As HighRiskCriteriaVendorManualSets

        Try
            ' Every existing manual set row is deleted before the given collection is saved, so
            ' the collection must hold the complete new set. The method returns Nothing on
            ' success.
            DBHelper.ExecuteNonQuery("Delete from HighRiskCriteriaVendorManualSet")
            DBHelper.Save(HighRiskCriteriaVendorManualSets)
        Catch ex As Exception
            Throw (ex)
        Finally
        End Try
        Return Nothing

    End Function

    ''' <summary>
    ''' Persists the criteria collection through DBHelper.Save and returns Nothing on success.
    ''' </summary>
    Public Function SaveHighRiskCriterias(ByVal HighRiskCriterias As HighRiskCriterias) As HighRiskCriterias

        Try
            DBHelper.Save(HighRiskCriterias)
        Catch ex As Exception
            Throw (ex)
        Finally
        End Try
        Return Nothing

    End Function

    ''' <summary>
    ''' Fills the typed Results table with the saved high-risk results for one fiscal year, passed
    ''' as four characters.
    ''' </summary>
    Public Function GetSavedHighRiskValues(ByVal fiscalYear As String) As dsVendorHighRiskResults
        Dim results As New dsVendorHighRiskResults
        Dim adaptor As New SqlDataAdapter
        Dim command As SqlCommand = Nothing
        Dim sqlStatement As String

        Try


            sqlStatement = "dbo.uspGetSavedVendorHRFY"
            command = New SqlCommand(sqlStatement, DBHelper.DatabaseConnection)
            command.CommandType = CommandType.StoredProcedure

            command.Parameters.Add("@FiscalYear", SqlDbType.Char, 4).Value = fiscalYear

            ' SqlDataAdapter.Fill opens a closed connection itself and restores its state
            ' afterward. The finally close therefore matters only when the connection was already
            ' open.
            With adaptor
                .SelectCommand = command
                .Fill(results.Results)
            End With

            Return results

        Catch ex As Exception
            Throw (ex)
        Finally
            If (Not DBHelper.DatabaseConnection Is Nothing AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open) Then DBHelper.DatabaseConnection.Close()
            If Not command Is Nothing Then command.Dispose()
            adaptor.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' Computes risk factors for the date range. The Date parameters drop any time of day from
    ''' startDate and endDate.
    ''' </summary>
    Public Function GetHighRiskValues(ByVal startDate As DateTime, ByVal endDate As DateTime, ByVal tests As String) As dsVendorHighRiskResults
        Dim results As New dsVendorHighRiskResults
        Dim adaptor As New SqlDataAdapter
        Dim command As SqlCommand = Nothing
        Dim sqlStatement As String

        Try
            sqlStatement = "sp_Vendor_GetRiskFactors"
            command = New SqlCommand(sqlStatement, DBHelper.DatabaseConnection)
            command.CommandType = CommandType.StoredProcedure
            ' The timeout is 720 seconds (12 minutes) to allow a long-running calculation.
            command.CommandTimeout = 720

            command.Parameters.Add("@StartDate", SqlDbType.Date).Value = startDate
            command.Parameters.Add("@EndDate", SqlDbType.Date).Value = endDate
            ' @Tests is sent only when it is non-blank, so the procedure's own default applies
            ' otherwise. A Nothing tests argument throws on Trim.
            If tests.Trim <> "" Then command.Parameters.Add("@Tests", SqlDbType.VarChar).Value = tests

            With adaptor
                .SelectCommand = command
                .Fill(results.Results)
            End With

            Return results

        Catch ex As Exception
            Throw (ex)
        Finally
            If (Not DBHelper.DatabaseConnection Is Nothing AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open) Then DBHelper.DatabaseConnection.Close()
            If Not command Is Nothing Then command.Dispose()
            adaptor.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' Returns the fiscal years that have saved high-risk results, in whatever tables the procedure
    ''' produces.
    ''' </summary>
    Public Function GetHighRiskFiscalYears() As DataSet
        Dim results As New DataSet
        Dim adaptor As New SqlDataAdapter
        Dim command As SqlCommand = Nothing
        Dim sqlStatement As String

        Try

            sqlStatement = "uspGetSavedVendorHRFYs"
            command = New SqlCommand(sqlStatement, DBHelper.DatabaseConnection)
            command.CommandType = CommandType.StoredProcedure

            With adaptor
                .SelectCommand = command
                .Fill(results)
            End With

            Return results

        Catch ex As Exception
            Throw (ex)
        Finally
            If (Not DBHelper.DatabaseConnection Is Nothing AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open) Then DBHelper.DatabaseConnection.Close()
            If Not command Is Nothing Then command.Dispose()
            adaptor.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' Returns the tip investigation data for one vendor and fiscal year, along with the date
    ''' bounds of that fiscal year.
    ''' </summary>
    Public Function GetTipVendorInvestigation(ByVal vendorID As String, ByVal fiscalYear As String) As System.Data.DataSet
        Dim result As New DataSet()
        Dim adaptor As New SqlDataAdapter()
        Dim cmd As SqlCommand = Nothing
        Dim sCmdStr As String

        Try
            ' The fiscal year is named for the year in which it ends. With start month 10 and
            ' fiscalYear "N", the start is day 1 of month 10 in year N-1. Non-numeric text throws
            ' FormatException.
            Dim fiscalYearStart As Date = New Date(Convert.ToInt32(fiscalYear) - 1, LocalCache.BusinessRules.GetFederalFiscalYearStartMonth, 1)
            ' The end is the day before the next year's start, which is the last day of month 9 in
            ' year N for that example.
            Dim fiscalYearEnd As Date = fiscalYearStart.AddYears(1).AddDays(-1)
            sCmdStr = "uspGetTipVendorInvestigation"
            cmd = New SqlCommand(sCmdStr, DBHelper.DatabaseConnection)
            cmd.CommandType = CommandType.StoredProcedure
            cmd.Parameters.Add("@VendorID", SqlDbType.VarChar).Value = vendorID
            cmd.Parameters.Add("@FiscalYear", SqlDbType.Char, 4).Value = fiscalYear
            cmd.Parameters.Add("@FiscalYearStart", SqlDbType.Date).Value = fiscalYearStart
            cmd.Parameters.Add("@FiscalYearEnd", SqlDbType.Date).Value = fiscalYearEnd

            With adaptor
                .SelectCommand = cmd
                ' Each result set the procedure returns becomes its own table in the untyped
                ' DataSet.
                .Fill(result)
            End With
            Return result

        Catch ex As Exception
            Throw (ex)
        Finally
            If (Not DBHelper.DatabaseConnection Is Nothing AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open) Then DBHelper.DatabaseConnection.Close()
            If Not cmd Is Nothing Then cmd.Dispose()
            adaptor.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' Returns the high-risk criteria recorded for one fiscal year.
    ''' </summary>
    Public Function GetHighRiskFiscalYearCriteria(ByVal fiscalYear As String) As DataSet
        Dim results As New DataSet
        Dim adaptor As New SqlDataAdapter
        Dim command As SqlCommand = Nothing
        Dim sqlStatement As String

        Try

            sqlStatement = "uspGetHighRiskFiscalYearCriteria"
            command = New SqlCommand(sqlStatement, DBHelper.DatabaseConnection)
            command.CommandType = CommandType.StoredProcedure

            command.Parameters.Add("@FiscalYear", SqlDbType.Char, 4).Value = fiscalYear

            With adaptor
                .SelectCommand = command
                .Fill(results)
            End With

            Return results

        Catch ex As Exception
            Throw (ex)
        Finally
            If (Not DBHelper.DatabaseConnection Is Nothing AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open) Then DBHelper.DatabaseConnection.Close()
            If Not command Is Nothing Then command.Dispose()
            adaptor.Dispose()
        End Try
    End Function


    ''' <summary>
    ''' Returns the tip analysis criteria for one fiscal year, passed as four characters like the
    ''' other fiscal-year queries.
    ''' </summary>
    Public Function GetTipAnalysisCriteria(ByVal fiscalYear As String) As DataSet
        Dim results As New DataSet
        Dim adaptor As New SqlDataAdapter
        Dim command As SqlCommand = Nothing
        Dim sqlStatement As String

        Try

            sqlStatement = "uspGetTipAnalysisCriteria"
            command = New SqlCommand(sqlStatement, DBHelper.DatabaseConnection)
            command.CommandType = CommandType.StoredProcedure

            command.Parameters.Add("@FiscalYear", SqlDbType.Char, 4).Value = fiscalYear

            With adaptor
                .SelectCommand = command
                .Fill(results)
            End With

            Return results

        Catch ex As Exception
            Throw (ex)
        Finally
            If (Not DBHelper.DatabaseConnection Is Nothing AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open) Then DBHelper.DatabaseConnection.Close()
            If Not command Is Nothing Then command.Dispose()
            adaptor.Dispose()
        End Try
    End Function

#End Region

End Class
