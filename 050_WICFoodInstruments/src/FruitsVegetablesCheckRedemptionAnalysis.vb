' Loads monthly fruits-and-vegetables check redemption figures from stored procedures into a typed
' dataset held by the instance. LoadFruitsVegetablesCheckRedemptionAnalysis turns a month and year
' into a first-day and last-day range, using GetLastDayofMonth for the end. It then runs either
' the vendor procedure three times or the peer-group procedure twice, with a different @Flag each
' run and each run filling its own table of mDS. Every command shares DBHelper.DatabaseConnection,
' which the Finally block closes if it is still open. The same dataset is returned and also stays
' reachable through Dataset.
Imports System.Data.SqlClient

Public Class FruitsVegetablesCheckRedemptionAnalysis
    Inherits WIC.Common.BusinessManagerBase

    ''' <summary>
    ''' Created in the constructor and filled in place by each load. Replacing it through Dataset
    ''' makes later loads write into the new dataset instead.
    ''' </summary>
    Private mDS As dsFruitsVegetablesCheckRedemptionAnalysis
    Public Property Dataset() As dsFruitsVegetablesCheckRedemptionAnalysis
        Get
            Return mDS
        End Get
        Set(ByVal value As dsFruitsVegetablesCheckRedemptionAnalysis)
            mDS = value
        End Set
    End Property

    Public Sub New()
        mDS = New dsFruitsVegetablesCheckRedemptionAnalysis()
    End Sub


    ''' <summary>
    ''' Returns the last day of the month that contains the given date. It moves one month ahead,
    ''' builds the first of that month as an M/1/YYYY string from its month and year, and steps back
    ''' one day. For a date in month 12, one month ahead is month 1 of the next year, and that
    ''' month's first day minus one day gives the 31st of month 12. Only the month and year of the
    ''' argument affect the result.
    ''' </summary>
    Public Function GetLastDayofMonth(ByVal EndMonthStartingDate As Date) As Date
        Dim LastDayOfMonth As Date
        Dim FirstDayOfMonth As Date
        Dim strMonth As Integer
        Dim strYear As Integer

        strMonth = Microsoft.VisualBasic.DateAndTime.DatePart(Microsoft.VisualBasic.DateInterval.Month, Microsoft.VisualBasic.DateAndTime.DateAdd(Microsoft.VisualBasic.DateInterval.Month, 1, EndMonthStartingDate))
        strYear = Microsoft.VisualBasic.DateAndTime.DatePart(Microsoft.VisualBasic.DateInterval.Year, Microsoft.VisualBasic.DateAndTime.DateAdd(Microsoft.VisualBasic.DateInterval.Month, 1, EndMonthStartingDate))
        FirstDayOfMonth = Microsoft.VisualBasic.DateAndTime.DateValue(strMonth.ToString & "/1/" & strYear.ToString)
        LastDayOfMonth = Microsoft.VisualBasic.DateAndTime.DateAdd(Microsoft.VisualBasic.DateInterval.Day, -1, FirstDayOfMonth)

        Return LastDayOfMonth
    End Function

    ''' <summary>
    ''' ByVendor picks which procedure runs and which tables are filled, and month and year become a
    ''' date range covering that whole month. Fill adds to whatever rows the target tables already
    ''' hold, and nothing here clears them first.
    ''' </summary>
    Public Function LoadFruitsVegetablesCheckRedemptionAnalysis(ByVal ByVendor As Boolean, ByVal month As Integer, ByVal year As Integer) As dsFruitsVegetablesCheckRedemptionAnalysis
        Dim oAdapterUS As New SqlDataAdapter()
        Dim oAdapterVendorState As New SqlDataAdapter()
        Dim oAdapterVendorCounty As New SqlDataAdapter()
        Dim ocmdLoadVendorUS As SqlCommand
        Dim ocmdLoadVendorState As SqlCommand
        Dim ocmdLoadVendorCounty As SqlCommand
        Dim oAdapterPeerGroupUS As New SqlDataAdapter()
        Dim oAdapterPeerGroupState As New SqlDataAdapter()
        Dim ocmdLoadPeerGroupUS As SqlCommand
        Dim ocmdLoadPeerGroupState As SqlCommand

        Try
            ' If CDate cannot convert the built string, the exception reaches the caller once the
            ' Finally block has run.
            Dim FirstOfMonth As Date = CDate(month.ToString & "/01/" & year.ToString)
            ' The end date is derived from the same first-of-month value, so both bounds fall in
            ' one month.
            Dim LastOfMonth As Date = GetLastDayofMonth(CDate(month.ToString & "/01/" & year.ToString))

            If ByVendor = True Then


                ' Vendor path. The same procedure runs three times with identical dates, and only
                ' @Flag differs: 1, 2 and 3 go with the Vendor, VendorState and VendorCounty
                ' tables in turn.
                ocmdLoadVendorUS = New SqlCommand("uspFruitsVegetablesCheckRedemptionAnalysisVendor", DBHelper.DatabaseConnection)
                ocmdLoadVendorUS.Parameters.Add("@FirstOfMonth", SqlDbType.Date).Value = FirstOfMonth
                ocmdLoadVendorUS.Parameters.Add("@LastOfMonth", SqlDbType.Date).Value = LastOfMonth
                ocmdLoadVendorUS.Parameters.Add("@Flag", SqlDbType.Int).Value = 1
                ocmdLoadVendorUS.CommandType = CommandType.StoredProcedure

                With oAdapterUS
                    .SelectCommand = ocmdLoadVendorUS
                    ' If the connection is closed, SqlDataAdapter.Fill opens it and closes it
                    ' again afterwards, so each run leaves the shared connection as it found it.
                    .Fill(mDS.FruitsVegetablesCheckRedemptionAnalysisVendor)
                End With


                ocmdLoadVendorState = New SqlCommand("uspFruitsVegetablesCheckRedemptionAnalysisVendor", DBHelper.DatabaseConnection)
                ocmdLoadVendorState.Parameters.Add("@FirstOfMonth", SqlDbType.Date).Value = FirstOfMonth
                ocmdLoadVendorState.Parameters.Add("@LastOfMonth", SqlDbType.Date).Value = LastOfMonth
                ocmdLoadVendorState.Parameters.Add("@Flag", SqlDbType.Int).Value = 2
                ocmdLoadVendorState.CommandType = CommandType.StoredProcedure

                With oAdapterVendorState
                    .SelectCommand = ocmdLoadVendorState
                    .Fill(mDS.FruitsVegetablesCheckRedemptionAnalysisVendorState)
                End With

                ocmdLoadVendorCounty = New SqlCommand("uspFruitsVegetablesCheckRedemptionAnalysisVendor", DBHelper.DatabaseConnection)
                ocmdLoadVendorCounty.Parameters.Add("@FirstOfMonth", SqlDbType.Date).Value = FirstOfMonth
                ocmdLoadVendorCounty.Parameters.Add("@LastOfMonth", SqlDbType.Date).Value = LastOfMonth
                ocmdLoadVendorCounty.Parameters.Add("@Flag", SqlDbType.Int).Value = 3
                ocmdLoadVendorCounty.CommandType = CommandType.StoredProcedure

                With oAdapterVendorCounty
                    .SelectCommand = ocmdLoadVendorCounty
                    .Fill(mDS.FruitsVegetablesCheckRedemptionAnalysisVendorCounty)
                End With

            Else
                ' Peer-group path. Two runs of the peer-group procedure, differing only in @Flag 1
                ' and 2, fill the PeerGroup and PeerGroupState tables. The vendor tables are left
                ' untouched.
                ocmdLoadPeerGroupUS = New SqlCommand("uspFruitsVegetablesCheckRedemptionAnalysisPeerGroup", DBHelper.DatabaseConnection)
                ocmdLoadPeerGroupUS.Parameters.Add("@FirstOfMonth", SqlDbType.Date).Value = FirstOfMonth
                ocmdLoadPeerGroupUS.Parameters.Add("@LastOfMonth", SqlDbType.Date).Value = LastOfMonth
                ocmdLoadPeerGroupUS.Parameters.Add("@Flag", SqlDbType.Int).Value = 1
                ocmdLoadPeerGroupUS.CommandType = CommandType.StoredProcedure

                With oAdapterPeerGroupUS
                    .SelectCommand = ocmdLoadPeerGroupUS
                    .Fill(mDS.FruitsVegetablesCheckRedemptionAnalysisPeerGroup)
                End With

                ocmdLoadPeerGroupState = New SqlCommand("uspFruitsVegetablesCheckRedemptionAnalysisPeerGroup", DBHelper.DatabaseConnection)
                ocmdLoadPeerGroupState.Parameters.Add("@FirstOfMonth", SqlDbType.Date).Value = FirstOfMonth
                ocmdLoadPeerGroupState.Parameters.Add("@LastOfMonth", SqlDbType.Date).Value = LastOfMonth
                ocmdLoadPeerGroupState.Parameters.Add("@Flag", SqlDbType.Int).Value = 2
                ocmdLoadPeerGroupState.CommandType = CommandType.StoredProcedure

                With oAdapterPeerGroupState
                    .SelectCommand = ocmdLoadPeerGroupState
                    .Fill(mDS.FruitsVegetablesCheckRedemptionAnalysisPeerGroupState)
                End With

            End If

        Catch oExp As Exception
            Throw oExp
        Finally
            ' The connection is shared through DBHelper, so it is closed here only when something
            ' left it open, whether the load succeeded or threw.
            If (DBHelper.DatabaseConnection IsNot Nothing AndAlso
               DBHelper.DatabaseConnection.State = ConnectionState.Open) Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
        ' The returned dataset is the same instance held in mDS, not a copy.
        Return mDS
    End Function

End Class
