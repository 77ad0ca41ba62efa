' Builds the peer-group price list for the Over50VendorPrice report. GetReportData settles the
' month bounds, the heading and the parameters, then calls GetDataset. GetDataset reads prices in
' effect from the month start onward and labels each price with the items its food instrument type
' contains. The month start must be set before GetDataset runs, since its query filters on it.
Imports System.Data

Imports CDS = DRALENIA.BPDS.DataAccess
Imports WIC.Common
Imports WIC.Reporting
Imports WIC.LocalCache

Public Class Over50VendorPrice
    Inherits VendorReportingBase
    Private SelectedCCYYMM As String
    Private Printer As String
    Private ReportDestination As Integer
    Private ReportLocation As String
    Private mReportName As String
    Private mReportData As New ReportData
    Private mTempTable As String
    Const ReportName As String = "Over50VendorPrice.rpt"

    Public Function GetReportData() As ReportData

        Try
            ' Build the report data and pass it back in the report data object
            ' Add the parameters that are needed in code
            ' GetDataset will get the data, create the data table and any other objects
            ' needed for the report
            If (mInvokedFrom = 1) Then
                ' When mInvokedFrom is 1 the period is the current month: the end comes from today
                ' and the start is derived from that end. Otherwise BuildDates supplies both
                ' bounds.
                mMonthEndDate = WIC.Common.Utilities.GetMonthEndDate(Today())
                mMonthStartDate = WIC.Common.Utilities.GetMonthStartDate(Convert.ToDateTime(mMonthEndDate))
            Else
                BuildDates()
            End If
            ReportHeading = BusinessRules.GetReportHeading()
            mReportData.SetReportParameters(CreateReportParameters)

            mReportData.SetReportData(GetDataset)

            Return mReportData
        Catch ex As System.Exception
            Throw ex
        End Try

    End Function
    Private Function CreateReportParameters() As ReportParameter()
        Dim RptParam As New ReportParameter
        Dim params(2) As ReportParameter

        ' params(0) is the Report Heading
        params(0) = New ReportParameter
        params(0).Name = "RPTHEADING"
        params(0).Value = mReportHeading

        ' params(1) is for a Fiscal Year
        params(1) = New ReportParameter
        params(1).Name = "FiscalPeriod"
        params(1).Value = mSelectedYearMonth

        ' params(2) is the user name
        params(2) = New ReportParameter
        params(2).Name = "USERNAME"
        params(2).Value = mStaffMember

        Return params
    End Function
    Private Function GetDataset() As DataSet
        Try

            Dim sCmd As String
            ' The empty NameOfFoodInstrument column is selected so each price row has a field to
            ' fill with its item list; only prices effective on or after the month start are read.
            sCmd = "Select FoodInstrumentType, PeerGroup, Price, '' as NameOfFoodInstrument from PEERGROUPFOODINSTTYPEPRICE " & _
                   " Where EffectivePriceDate >= '" & mMonthStartDate.ToShortDateString & "'"

            Dim dsPeerGroup As DataSet = DBHelper.ExecuteDataSet(sCmd)
            If dsPeerGroup.Tables.Count > 0 Then
                dsPeerGroup.Tables(0).TableName = "Over50VendorPrice_ttx"
            End If

            ' Ordering by type and then by item ID sets the order in which items appear in each
            ' label.
            sCmd = "Select FoodInstrumentType, fiTypeItem.DISTRIBUTIONITEMID, Quantity, [Description] from FoodInstrumentTypeItem fiTypeItem join FoodDistributionItem DistItem on fiTypeItem.DISTRIBUTIONITEMID = DistItem.DISTRIBUTIONITEMID order by FoodInstrumentType, fiTypeItem.DISTRIBUTIONITEMID"
            Dim dsDistributionItem As DataSet = DBHelper.ExecuteDataSet(sCmd)
            If dsDistributionItem.Tables.Count > 0 Then
                If (dsPeerGroup.Tables.Count > 0 AndAlso dsPeerGroup.Tables(0).Rows.Count > 0) And dsDistributionItem.Tables.Count > 0 Then
                    Dim dvDistributionItem As DataView = New DataView(dsDistributionItem.Tables(0))
                    Dim i As Integer
                    For Each dr As DataRow In dsPeerGroup.Tables(0).Rows
                        i = 0
                        dr.Item("NameOfFoodInstrument") = ""
                        ' The type value is placed unquoted, so the filter compares it as a number
                        ' and each price row sees only its own type's items.
                        dvDistributionItem.RowFilter = "FoodInstrumentType = " & dr.Item("FoodInstrumentType")
                        While i < dvDistributionItem.Count
                            ' Items are appended as quantity, space and description, each followed
                            ' by ", ": items (2, Milk) and (1, Cereal) give "2 Milk, 1 Cereal, ".
                            ' The trailing two characters are cut below.
                            dr.Item("NameOfFoodInstrument") &= dvDistributionItem.Item(i).Item("Quantity") & " " & dvDistributionItem.Item(i).Item("Description") & ", "
                            i += 1
                        End While
                        ' With no matching items the label stays empty and the cut is skipped, so
                        ' Substring never gets a negative length.
                        If i <> 0 Then
                            dr.Item("NameOfFoodInstrument") = CStr(dr.Item("NameOfFoodInstrument")).Substring(0, CStr(dr.Item("NameOfFoodInstrument")).Length - 2)
                        End If
                    Next
                End If
            End If

            Dim dsResult As New DataSet
            Dim dtInsert As DataTable = New DataTable
            Dim dcInsert As DataColumn
            Dim drNewData As DataRow
            dtInsert.TableName = "Over50VendorPrice"

            dcInsert = New DataColumn
            dcInsert.ColumnName() = "NameOfFoodInstrument"
            dcInsert.DataType = GetType(String)
            ' A label longer than 2000 characters is rejected when it is assigned to this column.
            dcInsert.MaxLength = 2000
            dtInsert.Columns.Add(dcInsert)

            dcInsert = New DataColumn
            dcInsert.ColumnName() = "Price"
            dcInsert.DataType = GetType(Decimal)
            dtInsert.Columns.Add(dcInsert)

            dcInsert = New DataColumn
            dcInsert.ColumnName() = "FoodInstrumentType"
            ' FoodInstrumentType and PeerGroup are converted to Int32 as each row is copied in
            ' below.
            dcInsert.DataType = GetType(Int32)
            dtInsert.Columns.Add(dcInsert)

            dcInsert = New DataColumn
            dcInsert.ColumnName() = "PeerGroup"
            dcInsert.DataType = GetType(Int32)
            dtInsert.Columns.Add(dcInsert)

            ' Each price row becomes one output row; only this typed table is returned, not the
            ' queried DataSet.
            For Each drPeerGroup As DataRow In dsPeerGroup.Tables(0).Rows
                drNewData = dtInsert.NewRow
                drNewData.Item("NameOfFoodInstrument") = drPeerGroup.Item("NameOfFoodInstrument")
                drNewData.Item("Price") = drPeerGroup.Item("Price")
                drNewData.Item("FoodInstrumentType") = drPeerGroup.Item("FoodInstrumentType")
                drNewData.Item("PeerGroup") = drPeerGroup.Item("PeerGroup")
                dtInsert.Rows.Add(drNewData)
            Next

            dsResult.Tables.Add(dtInsert)

            Return dsResult
        Catch ex As System.Exception
            Throw ex
        Finally
            If (Not DBHelper.inTransaction) Then
                If (DBHelper.DatabaseConnection.State = ConnectionState.Open) Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If
        End Try

    End Function
End Class
