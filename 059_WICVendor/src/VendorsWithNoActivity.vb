' Builds the data for a report listing vendors in status '3' or '7' that have no food instrument
' paid within a given date range. GetReportData builds a SQL query from the column-name constants
' and runs it through the inherited DBHelper. It passes the result to GetDataset, which copies it
' into a fixed-schema table, and then adds four report parameters. Both methods write into the
' shared mReportData field, so each call on an instance overwrites and returns the same ReportData
' object.
Imports DRALENIA.BPDS.Base
Imports WIC.Reporting
Imports WIC.Common


Public Class VendorsWithNoActivity
	Inherits VendorReportingBase

	Const REPORT_NAME As String = "InactiveVendors.rpt"
	Const QRY_INACTIVE_VENDORS As String = "qryInactiveVendors"
	Private miDestOption As Integer
	Private miDestPath As String
	Private msPrinter As String
	Private msBeginDate As String
	Private msEndDate As String
	''' <summary>
	''' One ReportData per instance. GetDataset sets its ReportName, and GetReportData fills in its
	''' data and parameters and then returns this same object.
	''' </summary>
	Private mReportData As ReportData = New ReportData


#Region " Definition "
	' Variables to store Table Name
	Public Const gsTABLE_VENDOR_VENDORID As String = "VendorID"
	''' <summary>
	''' These strings are inserted directly into the SQL and also name the columns of the output
	''' table, so each one must match a real column name.
	''' </summary>
	Public Const gsTABLE_VENDOR_TRADENAME As String = "TradeName"
	Public Const gsTABLE_VENDOR_CURRENTSTATUS As String = "CurrentStatus"
	Public Const gsTABLE_FOODINSTRUMENTSET As String = "FoodInstrumentSet"
	Public Const gsTABLE_FOODINSTRUMENT_PAIDDATE As String = "PaidDate"
	Public Const gsTABLE_FOODINSTRUMENT_VENDORID As String = "VendorID"
	Public Const gsTABLE_VENDOR_PHYSICALADDRESS1 As String = "PhysicalAddress1"
	Public Const gsTABLE_VENDOR_PHYSICALADDRESS2 As String = "PhysicalAddress2"
	Public Const gsTABLE_VENDOR_PHYSICAL_CITY As String = "PhysicalCity"
	Public Const gsTABLE_VENDOR_PHYSICAL_STATE As String = "PhysicalStateCd"
	Public Const gsTABLE_VENDOR_PHYSICAL_ZIPCODE As String = "PhysicalZipCode"
#End Region

#Region " Code for GettingDataSet"

	Const msREPORT_NAME As String = "Vendors With No Activity Report."

	Public Sub New()
		MyBase.New()
	End Sub
	Public Function GetReportData(ByVal sBeginDate As String, ByVal sEndDate As String, ByVal userName As String) As ReportData
		Dim sValidationString As String = String.Empty
		Dim param As ReportParameter = New ReportParameter()
		Dim dsParameters() As ReportParameter
		Dim dsInactive As DataSet = New DataSet
		Dim ovDs As DataSet = New DataSet

		Try
			sValidationString += "SELECT "
			sValidationString += "V." + gsTABLE_VENDOR_VENDORID
			sValidationString += ", V." + gsTABLE_VENDOR_TRADENAME
			sValidationString += ", V." + gsTABLE_VENDOR_PHYSICALADDRESS1
			sValidationString += ", V." + gsTABLE_VENDOR_PHYSICALADDRESS2
			sValidationString += ", V." + gsTABLE_VENDOR_PHYSICAL_CITY
			sValidationString += ", V." + gsTABLE_VENDOR_PHYSICAL_STATE
			sValidationString += ", V." + gsTABLE_VENDOR_PHYSICAL_ZIPCODE
			sValidationString += " FROM " + DBQualifier + "v_Vendor V"
			sValidationString += " WHERE "
			' Only vendors whose CurrentStatus is '3' or '7' are considered, and the status is
			' compared as text.
			sValidationString += "V." + gsTABLE_VENDOR_CURRENTSTATUS + " IN ('3','7')"
			' NOT EXISTS keeps a vendor only when no FoodInstrument row for that vendor has a
			' PaidDate in the range. A vendor with even one instrument paid on any day from begin
			' to end is left out.
			sValidationString += " AND NOT EXISTS "
			sValidationString += "    (SELECT DISTINCT"
			sValidationString += "     FI." + gsTABLE_FOODINSTRUMENT_VENDORID
			sValidationString += "     FROM FoodInstrument FI"
			sValidationString += "     WHERE FI." + gsTABLE_FOODINSTRUMENT_PAIDDATE
			' BETWEEN includes both end dates. Each date string has its single quotes doubled so
			' it stays inside the SQL literal, and the database interprets its format.
			sValidationString += " BETWEEN '" & Replace(sBeginDate, "'", "''") & "' AND '" & Replace(sEndDate, "'", "''") & "'"
			sValidationString += "     AND FI." + gsTABLE_FOODINSTRUMENT_VENDORID + " IS NOT NULL"
			sValidationString += "     AND FI." + gsTABLE_FOODINSTRUMENT_VENDORID + " = V." + gsTABLE_VENDOR_VENDORID + ")"
			sValidationString += " ORDER BY V." + gsTABLE_VENDOR_VENDORID
			' The first table of the returned DataSet holds the seven selected columns in SELECT
			' order, and GetDataset depends on that.
			dsInactive = DBHelper.ExecuteDataSet(sValidationString)
			mReportData.SetReportData(GetDataset(dsInactive))

			' ReDim with upper bound 3 gives four slots, indexes 0 through 3, one for each
			' parameter below.
			ReDim dsParameters(3)
			dsParameters(0) = New ReportParameter
			dsParameters(0).Name = "RptHeading"
			dsParameters(0).Value = mReportHeading

			dsParameters(1) = New ReportParameter
			dsParameters(1).Name = "BeginDate"
			' The dates are passed to the report as the raw strings received, without the quote
			' doubling used in the SQL.
			dsParameters(1).Value = sBeginDate

			dsParameters(2) = New ReportParameter
			dsParameters(2).Name = "EndDate"
			dsParameters(2).Value = sEndDate

			dsParameters(3) = New ReportParameter
			dsParameters(3).Name = "USERNAME"
			dsParameters(3).Value = userName

			mReportData.SetReportParameters(dsParameters)

			GetReportData = mReportData

		Catch exp As Exception
			Throw exp
		Finally
			' Runs on both success and failure. The connection is closed only outside a
			' transaction, so a caller's open transaction keeps its connection.
			If (Not DBHelper.inTransaction AndAlso _
					DBHelper.DatabaseConnection.State = ConnectionState.Open) Then
				DBHelper.DatabaseConnection.Close()
			End If
		End Try
	End Function

	Private Function GetDataset(ByVal ReoprtDataSet As DataSet) As DataSet

		Dim dsResult As DataSet = New DataSet()
		Dim dtInactiveVendor As DataTable = New DataTable
		Dim dcColumn As DataColumn
		Dim row As DataRow
		Dim drSource As DataRow
		Dim count As Integer

		Try
			With ReoprtDataSet
				.Tables(0).TableName = "InactiveVendors_ttx"
			End With

			mReportData.ReportName = msREPORT_NAME
			With dtInactiveVendor
				.TableName = "InactiveVendors_ttx"
				dcColumn = New DataColumn
				dcColumn.ColumnName = gsTABLE_VENDOR_VENDORID
				dcColumn.DataType = GetType(String)
				' MaxLength limits each copied value. A value that is longer makes the row
				' assignment throw ArgumentException; for example, a seven-character VendorID
				' exceeds the limit of 6.
				dcColumn.MaxLength = 6
				.Columns.Add(dcColumn)
				dcColumn = New DataColumn
				dcColumn.ColumnName = gsTABLE_VENDOR_TRADENAME
				dcColumn.DataType = GetType(String)
				dcColumn.MaxLength = 50
				.Columns.Add(dcColumn)
				dcColumn = New DataColumn
				dcColumn.ColumnName = gsTABLE_VENDOR_PHYSICALADDRESS1
				dcColumn.DataType = GetType(String)
				dcColumn.MaxLength = 50
				.Columns.Add(dcColumn)
				dcColumn = New DataColumn
				dcColumn.ColumnName = gsTABLE_VENDOR_PHYSICALADDRESS2
				dcColumn.DataType = GetType(String)
				dcColumn.MaxLength = 50
				.Columns.Add(dcColumn)
				dcColumn = New DataColumn
				dcColumn.ColumnName = gsTABLE_VENDOR_PHYSICAL_CITY
				dcColumn.DataType = GetType(String)
				dcColumn.MaxLength = 30
				.Columns.Add(dcColumn)
				dcColumn = New DataColumn
				dcColumn.ColumnName = gsTABLE_VENDOR_PHYSICAL_STATE
				dcColumn.DataType = GetType(String)
				dcColumn.MaxLength = 2
				.Columns.Add(dcColumn)
				dcColumn = New DataColumn
				dcColumn.ColumnName = gsTABLE_VENDOR_PHYSICAL_ZIPCODE
				dcColumn.DataType = GetType(String)
				dcColumn.MaxLength = 9
				.Columns.Add(dcColumn)

				For Each drSource In ReoprtDataSet.Tables(0).Rows
					row = .NewRow
					' The loop counts the source columns but indexes the destination table, so
					' both must have the same seven columns. If a column is added to the SELECT
					' without a matching column here, an IndexOutOfRangeException is raised.
					For count = 0 To ReoprtDataSet.Tables(0).Columns.Count - 1
						' Values are matched by column name, so a DBNull in the source, such as an
						' empty second address line, is copied as DBNull.
						row(.Columns(count).ColumnName) = drSource(.Columns(count).ColumnName)
					Next
					.Rows.Add(row)
				Next
			End With

			dsResult.Tables.Add(dtInactiveVendor)

		Catch ex As Exception
			Throw ex
		End Try

		' The result holds one table, InactiveVendors_ttx. If no vendors qualify, the table is
		' empty but still has all seven columns.
		Return dsResult
	End Function

#End Region

End Class
