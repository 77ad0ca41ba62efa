' Builds the data and parameters for a high-cost food instrument report over a date range.
' GetReportData drives the steps in a fixed order. It first loads two numeric thresholds from the
' state business rules table. It then builds five named report parameters from StartDate and the
' inherited heading and staff fields. Finally it calls a stored procedure with the date range and
' copies its first result table into a fixed eleven-column table. StartDate and EndDate must hold
' parseable date strings before GetReportData is called, because both the parameters and the
' procedure call convert them.
Imports WIC.Common
Imports WIC.Utilities
Imports WIC.Reporting
Imports WIC.FoodInstruments
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Collections.Generic
Public Class HighCostFoodInstruments
    Inherits VendorReportingBase
    ''' <summary>
    ''' Parameter names that CreateReportParameters pairs with values; renaming one changes the name
    ''' handed to the report.
    ''' </summary>
    Private Const ReportHeadingParameter = "RPTHEADING"
    Private Const FedFiscalYearParameter = "FiscalPeriod"
    Private Const ReportSubHeadingParameter = "RPTSUBHEADING"
    Private Const ReportNameParameter = "RPTNAME"
    Private Const PeerGroup As String = "PeerGroup"
    Private Const PeerGroupDesc As String = "PeerGroupDesc"
    Private Const VendorId As String = "VendorId"
    Private Const TradeName As String = "TradeName"
    Private Const SerialNo As String = "SerialNo"
    Private Const FoodInstrumentType As String = "FoodInstrumentType"
    Private Const Price As String = "Price"
    Private Const AvgPrice As String = "AvgPrice"
    Private Const PaidAmt As String = "PaidAmt"
    Private Const AmtOverPeerGroupAvg As String = "AmtOverPeerGroupAvg"
    Private Const PercentAbovePeerGroupAverage As String = "PercentAbovePeerGroupAverage"
    Private Const DESCRIPTION = "DESCRIPTION"
    Private Const FiCount = "FiCount"
    Private Const PAIDDATE = "PAIDDATE"
    Private Const VALUE = "VALUE"
    Private Const STATEBUSINESSRULES = "STATEBUSINESSRULES"
    Private Const CATEGORYID = "CATEGORYID"

    ''' <summary>
    ''' Every GetReportData call on this object fills and returns this same instance rather than a
    ''' new one.
    ''' </summary>
    Private mReportData As New WIC.Reporting.ReportData()
    Private mStartDate As String = String.Empty
    Private mEndDate As String = String.Empty
    ''' <summary>
    ''' Thresholds set by GetStateBusinessRules; each holds the first cell of the first row returned
    ''' for its category.
    ''' </summary>
    Private mHiCostFI As Int32
    Private mMinFICount As Integer
    Private mReportName As String = "High Cost Food Instruments"
    ''' <summary>
    ''' Kept as text and parsed by CDate or Convert.ToDateTime under the current culture, so a value
    ''' that does not parse fails only when the report is built.
    ''' </summary>
    Public Property StartDate() As String
        Get
            Return mStartDate
        End Get
        Set(ByVal value As String)
            mStartDate = value
        End Set
    End Property
    Public Property EndDate() As String
        Get
            Return mEndDate
        End Get
        Set(ByVal value As String)
            mEndDate = value
        End Set
    End Property
    ''' <summary>
    ''' Returns report data object.
    ''' </summary>
    Public Function GetReportData() As ReportData
        Dim mSystemManager As New SystemManager
        Try
            ' The rules load first, then parameters, then data; a failure at any step is rethrown
            ' and no result is returned.
            GetStateBusinessRules()
            mReportData.SetReportParameters(CreateReportParameters())
            mReportData.SetReportData(GetDataset())
            Return mReportData
        Catch ex As Exception
            Throw ex
        End Try

    End Function

    ''' <summary>
    ''' Runs two single-value queries against the state business rules table, one per category, and
    ''' stores each first cell as an integer.
    ''' </summary>
    Private Sub GetStateBusinessRules()
        Dim Ds As New DataSet()
        Try
            Dim sqlGetStateBusinessRules As String
            sqlGetStateBusinessRules = "SELECT " + vbNewLine
            sqlGetStateBusinessRules += "SBR.VALUE AS HICostFI" & vbNewLine
            sqlGetStateBusinessRules += " FROM " + vbNewLine
            sqlGetStateBusinessRules += "STATEBUSINESSRULES SBR " + vbNewLine
            sqlGetStateBusinessRules += " WHERE " + vbNewLine
            sqlGetStateBusinessRules += " SBR.CATEGORYID ='VNDR_HICOST_FI_PERCENT_MAX_AMT'" & vbNewLine
            Ds = DBHelper.ExecuteDataSet(sqlGetStateBusinessRules)
            ' Takes row 0, column 0 of the first table; an empty result raises an index error and
            ' a non-numeric value raises a cast error, and both reach the caller.
            mHiCostFI = Ds.Tables(0).DefaultView.Item(0)(0)
            Ds = New DataSet()
            sqlGetStateBusinessRules = "SELECT " + vbNewLine
            sqlGetStateBusinessRules += "SBR.VALUE AS HICostFI" & vbNewLine
            sqlGetStateBusinessRules += " FROM " + vbNewLine
            sqlGetStateBusinessRules += "STATEBUSINESSRULES SBR " + vbNewLine
            sqlGetStateBusinessRules += " WHERE " + vbNewLine
            sqlGetStateBusinessRules += " SBR.CATEGORYID ='VNDR_HICOST_FI_MIN_NO_FI_PER_VNDR'" & vbNewLine
            Ds = DBHelper.ExecuteDataSet(sqlGetStateBusinessRules)
            mMinFICount = Ds.Tables(0).DefaultView.Item(0)(0)

        Catch ex As Exception
            Throw ex
        Finally
            ' Closes the shared connection only when no transaction is open, so a caller running
            ' this inside its own transaction keeps its connection.
            If (Not DBHelper.inTransaction) Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If
        End Try
    End Sub
    Private Sub UpdateVendorHighRisk(ByVal sTempTable As String)
        Try

            Dim sqlCmd As String
            Dim sUser As String = "MONTHEND"


            sqlCmd = "UPDATE V " & vbCrLf
            sqlCmd &= "SET HighAvg = 'Y'" & vbCrLf
            sqlCmd &= ",ModifyUserID ='" & sUser & "'" & vbCrLf
            sqlCmd &= ",MODIFYDTTM = GETDATE()" & vbCrLf
            sqlCmd &= " FROM " & vbCrLf
            sqlCmd &= DBQualifier & "VendorHighRisk V " & vbCrLf
            sqlCmd &= " WHERE EXISTS(" & vbCrLf
            sqlCmd &= "SELECT T.VendorId" & vbCrLf
            sqlCmd &= "FROM " & DBQualifier & sTempTable & " T " & vbCrLf
            sqlCmd &= "WHERE T.VendorId = V.VendorId" & vbCrLf
            sqlCmd &= "AND V.HighRiskMonth = '" & Year(StartDate) & CStr(Month(StartDate)).PadLeft(2, "0") & "')" & vbCrLf

            DBHelper.ExecuteNonQuery(sqlCmd)
        Catch ex As Exception
            Throw ex
        Finally
            If (Not DBHelper.inTransaction) Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If
        End Try
    End Sub
    ''' <summary>
    ''' Builds a fixed array of five name/value pairs in this order: heading, fiscal period, an
    ''' empty subheading, report name and the inherited staff member.
    ''' </summary>
    Private Function CreateReportParameters() As ReportParameter()
        Dim param As New ReportParameter
        Try
            Dim parameters() As ReportParameter = CType(Array.CreateInstance(param.GetType, 5), ReportParameter())
            parameters(0) = New ReportParameter()
            parameters(0).Name = ReportHeadingParameter
            parameters(0).Value = mReportHeading

            parameters(1) = New ReportParameter()
            parameters(1).Name = FedFiscalYearParameter
            ' The year followed by the month padded to two digits, giving six characters; a
            ' StartDate in month 3 gives the year then 03, and month 11 gives the year then 11.
            parameters(1).Value = Convert.ToDateTime(StartDate).Year.ToString() & Convert.ToDateTime(StartDate).Month.ToString.PadLeft(2, "0")


            parameters(2) = New ReportParameter()
            parameters(2).Name = ReportSubHeadingParameter
            parameters(2).Value = ""

            parameters(3) = New ReportParameter()
            parameters(3).Name = ReportNameParameter
            parameters(3).Value = mReportName

            parameters(4) = New ReportParameter()
            parameters(4).Name = "USERNAME"
            parameters(4).Value = mStaffMember

            Return parameters
        Catch ex As Exception
            Throw ex
        End Try

    End Function
    ''' <summary>
    ''' Calls the GetHighCostFoodInstrument procedure with the date range and copies chosen columns
    ''' of its first result table into a new table named HighCostFI_ttx, which is the only table in
    ''' the returned DataSet.
    ''' </summary>
    Private Function GetDataset() As DataSet
        Dim dr As DataRow
        Dim ds As DataSet
        Dim param As SqlParameter
        Dim params As List(Of SqlParameter)
        Dim col As DataColumn
        Dim rd As DataSet
        Dim dt As DataTable
        Try
            params = New List(Of SqlParameter)
            param = New SqlParameter("@startDate", SqlDbType.Date)
            param.Value = CDate(StartDate)
            params.Add(param)

            param = New SqlParameter("@expireDate", SqlDbType.Date)
            ' The upper bound sent is the day after EndDate; for an EndDate on the last day of a
            ' month the procedure receives the first day of the next month.
            param.Value = CDate(EndDate).AddDays(1)
            params.Add(param)

            ds = SystemManager.GetSprocDataSet("dbo.GetHighCostFoodInstrument", params.ToArray)


            rd = New DataSet()
            dt = New DataTable()
            dt.TableName = "HighCostFI_ttx"

            ' These column names and lengths decide what is copied: the procedure's result must
            ' contain a column of each name, and a string longer than the MaxLength set here is
            ' rejected when assigned to the row.
            col = New DataColumn()
            col.ColumnName = "PEERGROUP"
            col.DataType = GetType(String)
            col.MaxLength = 2
            dt.Columns.Add(col)


            col = New DataColumn()
            col.ColumnName = "PEERGROUPDESC"
            col.DataType = GetType(String)
            col.MaxLength = 50
            dt.Columns.Add(col)


            col = New DataColumn()
            col.ColumnName = "VENDORID"
            col.DataType = GetType(String)
            col.MaxLength = 6
            dt.Columns.Add(col)

            col = New DataColumn()
            col.ColumnName = "TRADENAME"
            col.DataType = GetType(String)
            col.MaxLength = 50
            dt.Columns.Add(col)

            col = New DataColumn()
            col.ColumnName = "SERIALNO"
            col.DataType = GetType(String)
            col.MaxLength = 8
            dt.Columns.Add(col)

            col = New DataColumn()
            col.ColumnName = "FOODINSTRUMENTTYPE"
            col.DataType = GetType(String)
            col.MaxLength = 5
            dt.Columns.Add(col)

            col = New DataColumn()
            col.ColumnName = "PRICE"
            col.DataType = GetType(Double)
            dt.Columns.Add(col)


            col = New DataColumn()
            col.ColumnName = "AVGPRICE"
            col.DataType = GetType(Double)
            dt.Columns.Add(col)


            col = New DataColumn()
            col.ColumnName = "PAIDAMT"
            col.DataType = GetType(Double)
            dt.Columns.Add(col)


            col = New DataColumn()
            col.ColumnName = "AMTOVERPEERGROUPAVG"
            col.DataType = GetType(Double)
            dt.Columns.Add(col)

            col = New DataColumn()
            col.ColumnName = "PERCENTABOVEPEERGROUPAVERAGE"
            col.DataType = GetType(Decimal)
            dt.Columns.Add(col)

            ' Copies by column name, so extra result columns are ignored and their order does not
            ' matter; a missing column or a value that cannot convert to the declared type throws
            ' and stops the whole report.
            For Each row As DataRow In ds.Tables(0).Rows
                dr = dt.NewRow()
                For indx As Int32 = 0 To dt.Columns.Count - 1
                    dr(dt.Columns(indx).ColumnName) = row(dt.Columns(indx).ColumnName)
                Next
                dt.Rows.Add(dr)
            Next
            rd.Tables.Add(dt)
            Return rd
        Catch ex As Exception
            Throw ex
        Finally
            If (Not DBHelper.inTransaction) Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If
        End Try
    End Function
End Class
