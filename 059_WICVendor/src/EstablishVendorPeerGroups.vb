' Builds the monthly peer-group report for one food instrument type. GetReportData settles the
' date range, then packs three things into one ReportData: the rows from GetDataset, the
' parameters from GetReportParameters and the report file name. GetDataset runs a single UNION
' query. For each peer group it yields a header row (average paid cost, recorded average price,
' standard deviation), followed by one row per vendor in that group with the vendor's own average
' paid cost and store details. FIType, StartDate and EndDate are shared state read by every step.
' A scheduled run overwrites both dates with the current reporting month, while other callers must
' set all three before calling GetReportData.
Imports WIC.Utilities
Imports System.Text

Public Class EstablishVendorPeerGroups
    Inherits VendorReportingBase

#Region "Local Constants"

    ''' <summary>
    ''' Report file assigned to ReportData.ReportName as the last step of GetReportData.
    ''' </summary>
    Private Const EstablishVendorPeerGroupsReportName As String = "EstablishVendorPeerGroups.rpt"

    ''' <summary>
    ''' Parameter names sent with the data; each is paired with its value in GetReportParameters, so
    ''' renaming one here changes the name the report receives.
    ''' </summary>
    Private Const RptParamHeading As String = "RPTHEADING"
    Private Const RptParamUserName As String = "USERNAME"
    Private Const RptParamSubHeading As String = "RPTSUBHEADING"
    Private Const RptParamFIType As String = "FoodInstrumentTypeID"
    Private Const RptParamRptName As String = "RptName"

#End Region

#Region " Properties "

    ''' <summary>
    ''' Food instrument type id kept as text; GetDataset converts it with CLng, so it must hold a
    ''' whole number or building the query throws.
    ''' </summary>
    Private msFIType As String = String.Empty
    Private msReportMonth As String = String.Empty
    Private msReportYear As String = String.Empty
    ''' <summary>
    ''' Range bounds kept as text: CDate parses StartDate for the price month and the subheading,
    ''' and both bounds are pasted into the SQL between quotes after any single quote is doubled.
    ''' </summary>
    Private msStartDate As String = String.Empty
    Private msEndDate As String = String.Empty

    Public Property FIType() As String
        Get
            Return msFIType
        End Get
        Set(ByVal Value As String)
            msFIType = Value
        End Set
    End Property

    Public Property StartDate() As String
        Get
            Return msStartDate
        End Get
        Set(ByVal Value As String)
            msStartDate = Value
        End Set
    End Property

    Public Property EndDate() As String
        Get
            Return msEndDate
        End Get
        Set(ByVal Value As String)
            msEndDate = Value
        End Set
    End Property

#End Region

#Region " Methods "

    ''' <summary>
    ''' Returns the finished report package; on scheduler runs it first replaces StartDate and
    ''' EndDate, so any values the caller set are ignored in that case. Any exception is rethrown to
    ''' the caller after the connection handling in Finally.
    ''' </summary>
    Public Function GetReportData() As Reporting.ReportData
        Dim rptData As New Reporting.ReportData
        Dim sysMgr As New WIC.Utilities.SystemManager
        Dim processCtrl As New ProcessControl
        Try

            ' Read on every call, though its month-end date is used only on scheduler runs.
            processCtrl = sysMgr.GetProcessControlInformation

            ' set EndDate equal to the current month end date from the process control table
            If InvokedFrom = WIC.Common.InvokedFromTypeEnum.Scheduler Then
                msEndDate = processCtrl.CurrentMonthEndDate
                ' StartDate is derived from the month-end date through GetMonthStartDate, so it
                ' has to be set after EndDate.
                msStartDate = Common.Utilities.GetMonthStartDate(Convert.ToDateTime(msEndDate))
            End If

            'set the report data
            rptData.SetReportData(GetDataset)

            'set Report Parameters
            rptData.SetReportParameters(GetReportParameters)

            'finally set rpt file to be used by this object
            rptData.ReportName = EstablishVendorPeerGroupsReportName
        Catch ex As Exception
            Throw ex
        Finally
            sysMgr = Nothing
            ' The shared connection is closed only outside a transaction, so a caller's open
            ' transaction keeps its connection; GetDataset does the same, and the State check
            ' turns this second close into a no-op.
            If DBHelper.inTransaction = False Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then DBHelper.DatabaseConnection.Close()
            End If
        End Try
        Return rptData

    End Function

    ''' <summary>
    ''' Builds the five name/value pairs sent with the data; the heading and user name come from
    ''' inherited fields, and the subheading reads StartDate, so that must already hold a date.
    ''' </summary>
    Private Function GetReportParameters() As Reporting.IReportParameter()
        Dim rptParam As New Reporting.ReportParameter
        Dim RptParams As Reporting.ReportParameter()
        Try
            ' Allocates a five-slot array of rptParam's runtime type; the ReportParameter array is
            ' returned as IReportParameter() through array covariance.
            RptParams = CType(Array.CreateInstance(rptParam.GetType(), 5), Reporting.ReportParameter())
            RptParams(0) = New Reporting.ReportParameter
            RptParams(0).Name = RptParamHeading
            RptParams(0).Value = mReportHeading
            RptParams(1) = New Reporting.ReportParameter
            RptParams(1).Name = RptParamUserName
            RptParams(1).Value = mStaffMember
            RptParams(2) = New Reporting.ReportParameter
            RptParams(2).Name = RptParamSubHeading
            ' Subheading names StartDate's month, e.g. a start date in month 7 gives "Month of
            ' July " followed by the four-digit year.
            RptParams(2).Value = "Month of " & GetMonthAndYear()
            RptParams(3) = New Reporting.ReportParameter
            RptParams(3).Name = RptParamFIType
            RptParams(3).Value = msFIType
            RptParams(4) = New Reporting.ReportParameter
            RptParams(4).Name = RptParamRptName
            RptParams(4).Value = "Establish Vendor Peer Groups"
        Catch ex As Exception
            Throw (ex)
        End Try

        Return RptParams
    End Function

    ''' <summary>
    ''' Runs one query and copies its rows into a hand-built table, returning a DataSet that holds
    ''' only that table. All cost figures come from food instruments whose PAIDDATE falls inside
    ''' StartDate to EndDate, both ends included by BETWEEN.
    ''' </summary>
    Private Function GetDataset() As DataSet
        Dim ds As New DataSet
        Dim dt As New DataTable
        Dim col As DataColumn
        Try
            Dim dsData As DataSet
            Dim sbSQLCmd As StringBuilder
            sbSQLCmd = New StringBuilder
            sbSQLCmd.Length = 0
            sbSQLCmd.Append(" SELECT")
            sbSQLCmd.Append(ControlChars.NewLine)

            ' First half of the UNION gives one header row per peer group. SORTCD '1' puts it
            ' ahead of that group's vendor rows, and the vendor-only columns are filled with zero
            ' or blank so both halves return the same thirteen columns.
            sbSQLCmd.Append("      PGFITPH.PEERGROUP AS PEERGROUP,")
            sbSQLCmd.Append(ControlChars.NewLine)
            sbSQLCmd.Append("      '1' AS SORTCD,")
            sbSQLCmd.Append(ControlChars.NewLine)
            sbSQLCmd.Append("      PG.DESCRIPTION,")
            sbSQLCmd.Append(ControlChars.NewLine)
            sbSQLCmd.Append("      AvgCost = PG2.PGAVGCOST,")
            sbSQLCmd.Append(ControlChars.NewLine)
            sbSQLCmd.Append("      PGFITPH.AVGPRICE,")
            sbSQLCmd.Append(ControlChars.NewLine)
            sbSQLCmd.Append("      StdDeviation = PG.STANDARDDEVIATION,")
            sbSQLCmd.Append(ControlChars.NewLine)
            sbSQLCmd.Append("      0 AS VENDORID,")
            sbSQLCmd.Append(ControlChars.NewLine)
            sbSQLCmd.Append("      '' AS TRADENAME,")
            sbSQLCmd.Append(ControlChars.NewLine)
            sbSQLCmd.Append("      0 AS SQUAREFOOTAGE,")
            sbSQLCmd.Append(ControlChars.NewLine)
            sbSQLCmd.Append("      0 AS CHECKOUTREGISTERS,")
            sbSQLCmd.Append(ControlChars.NewLine)
            sbSQLCmd.Append("      0 AS ANNUALWICFOODSALES,")
            sbSQLCmd.Append(ControlChars.NewLine)
            sbSQLCmd.Append("      0 AS VENDORAVGCOST,")
            sbSQLCmd.Append(ControlChars.NewLine)
            sbSQLCmd.Append("      '' AS ABOVE50PCT")
            sbSQLCmd.Append(ControlChars.NewLine)

            ' Get Peer Group information first, then Vendor Information
            sbSQLCmd.Append(" from PEERGROUPFOODINSTTYPEPRICEHIST PGFITPH")
            sbSQLCmd.Append(ControlChars.NewLine)
            ' The trailing comma cross-joins the PG2 subquery below; the PG2 conditions in the
            ' WHERE clause tie it back to each peer group and type.
            sbSQLCmd.Append("      JOIN PEERGROUP PG on pg.PEERGROUP = PGFITPH.PEERGROUP,")
            sbSQLCmd.Append(ControlChars.NewLine)

            ' Pull Peer Group Average Cost for specified date range
            sbSQLCmd.Append("      (select fi2.FOODINSTRUMENTTYPE, fi2.PEERGROUP,")
            sbSQLCmd.Append(ControlChars.NewLine)
            ' Average of every paid amount for one type and peer group inside the range; a peer
            ' group with no paid instruments in the range has no PG2 row and so gets no header
            ' row.
            sbSQLCmd.Append("             AVG(fi2.PAIDAMT) as PGAVGCOST")
            sbSQLCmd.Append(ControlChars.NewLine)
            sbSQLCmd.Append("      from foodinstrument fi2")
            sbSQLCmd.Append(ControlChars.NewLine)
            ' Doubling single quotes keeps the date text inside its SQL string literal.
            sbSQLCmd.Append("      where fi2.PAIDDATE between '" & Replace(msStartDate, "'", "''") & "' and '" & Replace(msEndDate, "'", "''") & "'")
            sbSQLCmd.Append(ControlChars.NewLine)
            sbSQLCmd.Append("      group by fi2.FOODINSTRUMENTTYPE, fi2.PEERGROUP")
            sbSQLCmd.Append(ControlChars.NewLine)

            sbSQLCmd.Append("      ) PG2")
            sbSQLCmd.Append(ControlChars.NewLine)


            ' CLng both checks that FIType is numeric and lets it go into the SQL unquoted.
            sbSQLCmd.Append(" where PGFITPH.FOODINSTRUMENTTYPE = " & CLng(msFIType).ToString())
            sbSQLCmd.Append(ControlChars.NewLine)
            ' Price history is matched on the four-digit year followed by the two-digit month of
            ' StartDate, e.g. month 3 is padded to '03'. Only StartDate's month is used here, even
            ' when EndDate falls in a later month.
            sbSQLCmd.Append("   and PGFITPH.pricecym = '" & CDate(msStartDate).Year.ToString() & CDate(msStartDate).Month.ToString().PadLeft(2, "0"c) & "'")
            sbSQLCmd.Append(ControlChars.NewLine)

            sbSQLCmd.Append("   and PG2.FOODINSTRUMENTTYPE = PGFITPH.FOODINSTRUMENTTYPE")
            sbSQLCmd.Append(ControlChars.NewLine)
            sbSQLCmd.Append("   and PG2.PEERGROUP = PGFITPH.PEERGROUP")
            sbSQLCmd.Append(ControlChars.NewLine)
            ' UNION rather than UNION ALL, so identical rows from either half appear only once.
            sbSQLCmd.Append(" UNION")
            sbSQLCmd.Append(ControlChars.NewLine)

            ' Now Get Vendor information for the Peer Groups
            sbSQLCmd.Append(" select")
            sbSQLCmd.Append(ControlChars.NewLine)

            ' Second half gives one row per vendor, with SORTCD '2' and the peer-group columns
            ' zeroed; the unaliased ISNULL columns take their names from the first SELECT, which
            ' the copy loop below relies on.
            sbSQLCmd.Append("        PG.PEERGROUP AS PEERGROUP,")
            sbSQLCmd.Append(ControlChars.NewLine)
            sbSQLCmd.Append("        '2' AS SORTCD,")
            sbSQLCmd.Append(ControlChars.NewLine)
            sbSQLCmd.Append("        '' AS DESCRIPTION,")
            sbSQLCmd.Append(ControlChars.NewLine)
            sbSQLCmd.Append("        AvgCost = 0,")
            sbSQLCmd.Append(ControlChars.NewLine)
            sbSQLCmd.Append("        0 AS AVGPRICE,")
            sbSQLCmd.Append(ControlChars.NewLine)
            sbSQLCmd.Append("        StdDeviation = 0,")
            sbSQLCmd.Append(ControlChars.NewLine)
            sbSQLCmd.Append("        FI.VENDORID,")
            sbSQLCmd.Append(ControlChars.NewLine)
            sbSQLCmd.Append("        V.TRADENAME,")
            sbSQLCmd.Append(ControlChars.NewLine)
            sbSQLCmd.Append("        ISNULL(V.SQUAREFOOTAGE,0),")
            sbSQLCmd.Append(ControlChars.NewLine)
            sbSQLCmd.Append("        ISNULL(V.CHECKOUTREGISTERS,0),")
            sbSQLCmd.Append(ControlChars.NewLine)
            sbSQLCmd.Append("        ISNULL(V.ANNUALWICFOODSALES,0),")
            sbSQLCmd.Append(ControlChars.NewLine)
            sbSQLCmd.Append("        ISNULL(FI.VENDORAVGCOST,0),")
            sbSQLCmd.Append(ControlChars.NewLine)
            ' Marks vendors whose WIC food sales exceed half their annual food sales, e.g. 60,000
            ' against 100,000 is above 50,000 and gives '*'; if either figure is null the mark is
            ' a blank.
            sbSQLCmd.Append("        CASE WHEN V.ANNUALFOODSALES IS NOT NULL")
            sbSQLCmd.Append(ControlChars.NewLine)
            sbSQLCmd.Append("              AND V.ANNUALWICFOODSALES IS NOT NULL AND V.ANNUALWICFOODSALES > V.ANNUALFOODSALES * 0.5")
            sbSQLCmd.Append(ControlChars.NewLine)
            sbSQLCmd.Append("             THEN '*'")
            sbSQLCmd.Append(ControlChars.NewLine)
            sbSQLCmd.Append("             ELSE ' ' END AS ABOVE50PCT")
            sbSQLCmd.Append(ControlChars.NewLine)

            ' Get Vendor's Average Cost of the specified FI during the specified Date Range
            sbSQLCmd.Append(" from (select fi2.FOODINSTRUMENTTYPE, fi2.VENDORID,")
            sbSQLCmd.Append(ControlChars.NewLine)
            ' Per-vendor average paid amount per type in the range. A vendor with no paid
            ' instrument in the range never reaches the report, and one whose PEERGROUP matches no
            ' peer group is dropped by the join.
            sbSQLCmd.Append("              AVG(fi2.PAIDAMT) as VENDORAVGCOST")
            sbSQLCmd.Append(ControlChars.NewLine)
            sbSQLCmd.Append("       from foodinstrument fi2")
            sbSQLCmd.Append(ControlChars.NewLine)
            sbSQLCmd.Append("       where fi2.PAIDDATE between '" & Replace(msStartDate, "'", "''") & "' and '" & Replace(msEndDate, "'", "''") & "'")
            sbSQLCmd.Append(ControlChars.NewLine)
            sbSQLCmd.Append("       group by fi2.FOODINSTRUMENTTYPE, fi2.VENDORID")
            sbSQLCmd.Append(ControlChars.NewLine)
            sbSQLCmd.Append("      ) FI")
            sbSQLCmd.Append(ControlChars.NewLine)
            sbSQLCmd.Append("      JOIN VENDOR V on v.VENDORID = FI.VENDORID")
            sbSQLCmd.Append(ControlChars.NewLine)
            sbSQLCmd.Append("      JOIN PEERGROUP PG on pg.PEERGROUP = v.PEERGROUP")
            sbSQLCmd.Append(ControlChars.NewLine)
            sbSQLCmd.Append(" where FI.FOODINSTRUMENTTYPE = " & CLng(msFIType).ToString())
            sbSQLCmd.Append(ControlChars.NewLine)
            ' Groups rows by peer group and puts the '1' header before its '2' vendor rows, then
            ' orders vendors by trade name and id.
            sbSQLCmd.Append(" order by Peergroup, sortcd, Tradename, VendorID")

            dsData = DBHelper.ExecuteDataSet(sbSQLCmd.ToString)


            ' The output table is defined here with fixed types and lengths instead of reusing the
            ' query result's schema.
            dt.TableName = "EstablishVendorPeerGroups_ttx"

            col = New System.Data.DataColumn()
            col.ColumnName = "PeerGroup"
            col.DataType = GetType(String)
            col.MaxLength = 2
            dt.Columns.Add(col)
            col = New System.Data.DataColumn()
            col.ColumnName = "SortCd"
            col.DataType = GetType(String)
            col.MaxLength = 1
            dt.Columns.Add(col)
            col = New System.Data.DataColumn()
            col.ColumnName = "Description"
            col.DataType = GetType(String)
            col.MaxLength = 50
            dt.Columns.Add(col)
            col = New System.Data.DataColumn()
            col.ColumnName = "AvgCost"
            col.DataType = GetType(Integer)
            dt.Columns.Add(col)
            col = New System.Data.DataColumn()
            col.ColumnName = "AvgPrice"
            col.DataType = GetType(Integer)
            dt.Columns.Add(col)
            col = New System.Data.DataColumn()
            col.ColumnName = "StdDeviation"
            col.DataType = GetType(Integer)
            dt.Columns.Add(col)
            col = New System.Data.DataColumn()
            col.ColumnName = "VendorID"
            col.DataType = GetType(String)
            col.MaxLength = 6
            dt.Columns.Add(col)
            col = New System.Data.DataColumn()
            col.ColumnName = "Tradename"
            col.DataType = GetType(String)
            col.MaxLength = 50
            dt.Columns.Add(col)
            ' Both constant column names come from the base class; they must resolve to the
            ' query's SQUAREFOOTAGE and CHECKOUTREGISTERS aliases, since the copy loop reads each
            ' source value under the target column's name.
            dt.Columns.Add(TableVendorSquareFootage, GetType(Long))

            col = New System.Data.DataColumn()
            col.ColumnName = TableVendorCheckoutRegisters
            col.DataType = GetType(Integer)
            dt.Columns.Add(col)
            dt.Columns.Add("AnnualWICFoodSales", GetType(Long))

            col = New System.Data.DataColumn()
            col.ColumnName = "VendorAvgCost"
            col.DataType = GetType(Integer)
            dt.Columns.Add(col)
            col = New System.Data.DataColumn()
            col.ColumnName = "Above50Pct"
            col.DataType = GetType(String)
            col.MaxLength = 1
            dt.Columns.Add(col)
            Dim row As DataRow
            Dim rowReader As DataRow
            Dim i As Integer

            ' Copies each result row field by field, looking the source column up by the target
            ' column's name. DataColumnCollection lookups fall back to case-insensitive matching,
            ' which lets "PeerGroup" find PEERGROUP. The index runs over the source column count,
            ' so both tables must keep the same thirteen columns in step.
            For Each rowReader In dsData.Tables(0).Rows
                row = dt.NewRow
                For i = 0 To dsData.Tables(0).Columns.Count - 1
                    row(dt.Columns(i).ColumnName) = rowReader(dt.Columns(i).ColumnName)
                Next
                dt.Rows.Add(row)

            Next

            ds.Tables.Add(dt)
        Catch ex As Exception
            Throw ex
        Finally
            ' Same transaction-aware close as in GetReportData, done before the table is returned.
            If DBHelper.inTransaction = False Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then DBHelper.DatabaseConnection.Close()
            End If
        End Try
        Return ds
    End Function

    ''' <summary>
    ''' Turns StartDate's month into its English name followed by the year, for the report
    ''' subheading.
    ''' </summary>
    Private Function GetMonthAndYear() As String
        Select Case CDate(msStartDate).Month
            Case 1
                Return "January " & CDate(msStartDate).Year.ToString
            Case 2
                Return "February " & CDate(msStartDate).Year.ToString
            Case 3
                Return "March " & CDate(msStartDate).Year.ToString
            Case 4
                Return "April " & CDate(msStartDate).Year.ToString
            Case 5
                Return "May " & CDate(msStartDate).Year.ToString
            Case 6
                Return "June " & CDate(msStartDate).Year.ToString
            Case 7
                Return "July " & CDate(msStartDate).Year.ToString
            Case 8
                Return "August " & CDate(msStartDate).Year.ToString
            Case 9
                Return "September " & CDate(msStartDate).Year.ToString
            Case 10
                Return "October " & CDate(msStartDate).Year.ToString
            Case 11
                Return "November " & CDate(msStartDate).Year.ToString
            Case 12
                Return "December " & CDate(msStartDate).Year.ToString
        End Select
        ' Reached only if no case matched, which a parsed date's month of 1 to 12 rules out.
        Return Nothing
    End Function

#End Region
End Class
