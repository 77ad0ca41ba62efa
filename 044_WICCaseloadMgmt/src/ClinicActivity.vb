' Loads the clinic activity report for the fiscal year to date. LoadClinicActivity turns a report
' month and year into a fiscal-year start in month 10 and a report stop, each in both YYYYMM text
' and date form. It runs a clinic-level stored procedure and a state-level one with the same four
' values, filling two tables of the data set given to the constructor. GetLastDayofMonth supplies
' the stop date.
Imports WIC.Common
Imports WIC.Common.DB
Public Class ClinicActivity
	Inherits WIC.Common.BusinessManagerBase

#Region "Variables"
	Private mDS As dsClinicActivity
#End Region

#Region "Properties"
	Public Property Dataset() As dsClinicActivity
		Get
			Return mDS
		End Get
		Set(ByVal Value As dsClinicActivity)
			mDS = Value
		End Set
	End Property
#End Region

#Region "New"
	Public Sub New(ByVal ClinicActivityDataset As dsClinicActivity)
		mDS = ClinicActivityDataset
	End Sub
#End Region

#Region "Function"
	''' <summary>
	''' Finds the last day of the month containing the given date: it moves one month ahead, takes
	''' the first of that month and steps back a day. For example, any date in month 2 gives the 1st
	''' of month 3 minus one day. The string is built in month/day/year order for DateValue.
	''' </summary>
	Public Function GetLastDayofMonth(ByVal EndMonthStartingDate As Date) As Date
		Dim tmpMonth As Integer = DatePart(DateInterval.Month, DateAdd(DateInterval.Month, 1, EndMonthStartingDate))
		Dim tmpYear As Integer = DatePart(DateInterval.Year, DateAdd(DateInterval.Month, 1, EndMonthStartingDate))
		Return DateAdd(DateInterval.Day, -1, DateValue(tmpMonth.ToString & "/1/" & tmpYear.ToString))
	End Function

	Public Function LoadClinicActivity(ByVal month As Integer, ByVal year As Integer) As dsClinicActivity

		Dim dsReportData As New dsClinicActivity
		Dim adapter As New Data.SqlClient.SqlDataAdapter

		Dim FiscalYearStartCYM As String
		Dim ReportStopCYM As String
		Dim FiscalYearStartDATE As Date
		Dim ReportStopDATE As Date

		Dim dsStateReportData As New dsClinicActivity
		Dim adapterState As New Data.SqlClient.SqlDataAdapter

		' The fiscal year begins in month 10, so month 11 of year Y starts at Y10 while month 3 of
		' year Y starts at (Y - 1)10.
		If month >= 10 Then
			FiscalYearStartCYM = CStr(year * 100 + 10)
		Else
			FiscalYearStartCYM = CStr((year - 1) * 100 + 10)
		End If

		ReportStopCYM = CStr(year * 100 + month)
		FiscalYearStartDATE = Date.Parse(Mid(FiscalYearStartCYM, 5, 2).ToString & "/01/" & Left(FiscalYearStartCYM, 4).ToString)
		' The stop date is the last day of the report month, so the range covers that whole month.
		ReportStopDATE = GetLastDayofMonth(Date.Parse(Mid(ReportStopCYM, 5, 2).ToString & "/01/" & Left(ReportStopCYM, 4).ToString))

		Try


			Dim SQLCom As New Data.SqlClient.SqlCommand("uspClinicActivity_Select", DBHelper.DatabaseConnection)
			SQLCom.CommandTimeout = 120
			SQLCom.Parameters.Add("@FiscalYearStartCYM", Data.SqlDbType.VarChar, 6).Value = FiscalYearStartCYM
			SQLCom.Parameters.Add("@ReportStopCYM", Data.SqlDbType.VarChar, 6).Value = ReportStopCYM
			SQLCom.Parameters.Add("@FiscalYearStartDATE", Data.SqlDbType.Date).Value = FiscalYearStartDATE
			SQLCom.Parameters.Add("@ReportStopDATE", Data.SqlDbType.Date).Value = ReportStopDATE
			SQLCom.CommandType = CommandType.StoredProcedure

			With adapter
				.SelectCommand = SQLCom
				' Rows are appended to the data set held in mDS, so it must be set through the
				' constructor or the property first. Fill opens the shared connection itself if it
				' is closed.
				.Fill(mDS.ClinicActivity)
			End With

			Dim SQLComState As New Data.SqlClient.SqlCommand("uspClinicActivitySTATE_Select", DBHelper.DatabaseConnection)
			SQLComState.CommandTimeout = 120
			SQLComState.Parameters.Add("@FiscalYearStartCYM", Data.SqlDbType.VarChar, 6).Value = FiscalYearStartCYM
			SQLComState.Parameters.Add("@ReportStopCYM", Data.SqlDbType.VarChar, 6).Value = ReportStopCYM
			SQLComState.Parameters.Add("@FiscalYearStartDATE", Data.SqlDbType.Date).Value = FiscalYearStartDATE
			SQLComState.Parameters.Add("@ReportStopDATE", Data.SqlDbType.Date).Value = ReportStopDATE
			SQLComState.CommandType = CommandType.StoredProcedure

			With adapterState
				.SelectCommand = SQLComState
				.Fill(mDS.StateClinicActivity)
			End With


			Return mDS
		Catch ex As System.Exception
			Throw
		Finally
			If DBHelper.DatabaseConnection IsNot Nothing Then
				If DBHelper.DatabaseConnection.State = ConnectionState.Open Then DBHelper.DatabaseConnection.Close()
			End If

		End Try


	End Function
#End Region


End Class
