' Runs a stored procedure that returns food distribution rows for an optional date range, agency
' and service site, and fills the DIRFoodDistributed table of the typed dataset given to the
' constructor. When a summary is requested, the rows are grouped in memory at a level set by which
' filters were supplied. Otherwise each row is copied across, with DBNull turned into empty text
' or zero. The connection and any open transaction come from DBHelper. On any error the
' transaction is rolled back and the exception rethrown, and the connection is closed on both
' success and failure.
Imports WIC.Common
Imports Wic.security
Imports System.data
Imports System.Data.SqlClient


Public Class DIRFoodDistributionManager
    Inherits BusinessManagerBase

    ''' <summary>
    ''' Each path is built per instance from the base directory plus a relative part and is not
    ''' normalized: a base of C:\App\bin\ gives
    ''' C:\App\bin\..\Reports\rptDIRFoodDistributionDetail.rpt, which resolves to C:\App\Reports.
    ''' </summary>
    Public ReadOnly DIRFoodDistributionDetailReportName As String = System.AppDomain.CurrentDomain.BaseDirectory & "..\Reports\rptDIRFoodDistributionDetail.rpt"
    Public ReadOnly DIRFoodDistributionSummaryReportName As String = System.AppDomain.CurrentDomain.BaseDirectory & "..\Reports\rptDIRFoodDistributionSummary.rpt"

#Region " Public Properties "

    ''' <summary>
    ''' Shared by the constructor, the DataSet property and LoadDIRFoodDistributed, which adds rows
    ''' into it in place. If it is Nothing, the first row creation during a load throws, and that
    ''' error goes through the rollback-and-rethrow path.
    ''' </summary>
    Private ds As dsDIRFoodDistributed
    Public Property DataSet() As dsDIRFoodDistributed
        Get
            Return ds
        End Get
        Set(ByVal Value As dsDIRFoodDistributed)
            ds = Value
        End Set
    End Property

#End Region

#Region " Constructors of the Class "

    ''' <summary>
    ''' Keeps the caller's dataset reference, so the caller sees the loaded rows in its own object
    ''' without a copy being returned.
    ''' </summary>
    Sub New(ByVal DIRFoodDistributedDataSet As dsDIRFoodDistributed)
        ds = DIRFoodDistributedDataSet
    End Sub
#End Region

#Region " Public Methods "


    ''' <summary>
    ''' Dates arrive as text and are parsed with CDate, so an unparsable string throws and is
    ''' rethrown after rollback. IncludeSummary picks in-memory grouping over the row-by-row copy,
    ''' and IncludeDetail is only passed on to the procedure.
    ''' </summary>
    Public Sub LoadDIRFoodDistributed(ByVal fromDate As String, _
                                 ByVal toDate As String, _
                                 ByVal agencyId As String, _
                                 ByVal serviceSiteId As String, _
                                 ByVal IncludeDetail As Boolean, _
                                 ByVal IncludeSummary As Boolean)


        Try

            ' Initialize
            If Not DataSet Is Nothing AndAlso DataSet.Tables.Count > 0 Then
                ' Rows are only ever added below, so without this clear a second load would pile
                ' its rows onto the first. Only the first table is cleared, which assumes it is
                ' the one filled later. AcceptChanges then leaves it with no pending changes.
                DataSet.Tables(0).Rows.Clear()
                DataSet.Tables(0).AcceptChanges()
            End If
            Using cmd As New System.Data.SqlClient.SqlCommand("dbo.uspReportGetFoodCenterUPCData")
                cmd.CommandType = Data.CommandType.StoredProcedure
                ' An empty or Nothing filter adds no parameter at all, so the procedure is called
                ' without it rather than with a null value.
                If Not String.IsNullOrEmpty(fromDate) Then
                    cmd.Parameters.Add("@pStartDate", System.Data.SqlDbType.DateTime).Value = CDate(fromDate)
                End If
                If Not String.IsNullOrEmpty(toDate) Then
                    cmd.Parameters.Add("@pEndDate", System.Data.SqlDbType.DateTime).Value = CDate(toDate)
                End If
                If Not String.IsNullOrEmpty(agencyId) Then
                    cmd.Parameters.Add("@pAgencyIds", System.Data.SqlDbType.VarChar).Value = agencyId
                End If
                If Not String.IsNullOrEmpty(serviceSiteId) Then
                    cmd.Parameters.Add("@pServiceSiteIDs", System.Data.SqlDbType.VarChar).Value = serviceSiteId
                End If
                ' In VB, True converts to -1, so True And 1 gives 1 and False And 1 gives 0; CByte
                ' then yields the bit value 1 or 0.
                cmd.Parameters.Add("@pIncludeDetail", System.Data.SqlDbType.Bit).Value = CByte(IncludeDetail And 1)
                cmd.Parameters.Add("@pIncludeSummary", System.Data.SqlDbType.Bit).Value = CByte(IncludeSummary And 1)
                ' SqlCommand refuses to run on a connection that has a pending local transaction
                ' unless that transaction is set on the command, so this enlists the command
                ' whenever one is open.
                If DBHelper.inTransaction Then
                    cmd.Transaction = DBHelper.Transaction
                End If

                ' All needed values are copied into the typed table inside this block, before the
                ' returned table is disposed.
                Using dt As DataTable = WIC.Common.DBUtil.ExecuteDataTable(cmd, DBHelper.DatabaseConnection)

                    Dim dtRet As DataTable = dt
                    ' The grouping level follows the filters. With no agency and no site, rows
                    ' group by category and item. With an agency only, they also group by agency.
                    ' With any site, with or without an agency, they group by agency, site,
                    ' category and item.
                    If IncludeSummary Then
                        ' generate summary data based on cases
                        Dim sumRows
                        If String.IsNullOrEmpty(agencyId) AndAlso _
                        String.IsNullOrEmpty(serviceSiteId) Then
                            ' Rows with the same category and item are merged, so quantities of 3
                            ' and 2 become one row of 5. A null RedeemedQty counts as 0, as in
                            ' the detail branch. sumRows has no declared type,
                            ' so its members are resolved at run time and a renamed Select field
                            ' fails only when the loop runs.
                            sumRows = (From row In dtRet _
                                Group By BaseFoodCategoryDescription = row.Field(Of String)("BaseFoodCategoryDescription"), _
                                         ItemDescription = row.Field(Of String)("ItemDescription") _
                                        Into g = Group _
                                        Order By BaseFoodCategoryDescription, ItemDescription _
                                        Select BaseFoodCategoryDescription, _
                                               ItemDescription, _
                                               RedeemedQty = g.Sum(Function(r) r.Field(Of Decimal?)("RedeemedQty").GetValueOrDefault()))
                            For Each row In sumRows
                                Dim dr As dsDIRFoodDistributed.DIRFoodDistributedRow = DataSet.DIRFoodDistributed.NewDIRFoodDistributedRow
                                dr.BaseFoodCategoryDescription = row.BaseFoodCategoryDescription
                                dr.ItemDescription = row.ItemDescription
                                dr.RedeemedQty = row.RedeemedQty
                                DataSet.DIRFoodDistributed.AddDIRFoodDistributedRow(dr)
                            Next
                        ElseIf Not String.IsNullOrEmpty(agencyId) AndAlso _
                            String.IsNullOrEmpty(serviceSiteId) Then
                            ' Two agencies with the same item stay as separate rows. AgencyName is
                            ' not part of the key, so Max picks one name per group, the highest as
                            ' a string if the rows differ.
                            sumRows = (From row In dtRet _
                                Group By AgencyID1 = row.Field(Of String)("AgencyID"), _
                                         BaseFoodCategoryDescription = row.Field(Of String)("BaseFoodCategoryDescription"), _
                                         ItemDescription = row.Field(Of String)("ItemDescription") _
                                        Into g = Group _
                                        Order By AgencyID1, BaseFoodCategoryDescription, ItemDescription _
                                        Select AgencyID1, _
                                               BaseFoodCategoryDescription, _
                                               ItemDescription, _
                                               RedeemedQty = g.Sum(Function(r) r.Field(Of Decimal?)("RedeemedQty").GetValueOrDefault()), _
                                               AgencyName = g.Max(Function(r) r.Field(Of String)("AgencyName")))
                            For Each row In sumRows
                                Dim dr As dsDIRFoodDistributed.DIRFoodDistributedRow = DataSet.DIRFoodDistributed.NewDIRFoodDistributedRow
                                ' Summary rows leave the UPC fields unassigned, and this branch
                                ' leaves the service site fields unassigned too.
                                dr.AgencyId = row.AgencyID1
                                dr.AgencyName = row.AgencyName
                                dr.BaseFoodCategoryDescription = row.BaseFoodCategoryDescription
                                dr.ItemDescription = row.ItemDescription
                                dr.RedeemedQty = row.RedeemedQty
                                DataSet.DIRFoodDistributed.AddDIRFoodDistributedRow(dr)
                            Next
                        Else
                            ' This Else also catches a service site given without an agency, which
                            ' still groups by both AgencyID and ServiceSiteId.
                            sumRows = (From row In dtRet _
                                Group By AgencyID1 = row.Field(Of String)("AgencyID"), _
                                         ServiceSiteId1 = row.Field(Of String)("ServiceSiteId"), _
                                         BaseFoodCategoryDescription = row.Field(Of String)("BaseFoodCategoryDescription"), _
                                         ItemDescription = row.Field(Of String)("ItemDescription") _
                                        Into g = Group _
                                        Order By AgencyID1, ServiceSiteId1, BaseFoodCategoryDescription, ItemDescription _
                                        Select AgencyID1, _
                                               ServiceSiteId1, _
                                               BaseFoodCategoryDescription, _
                                               ItemDescription, _
                                               RedeemedQty = g.Sum(Function(r) r.Field(Of Decimal?)("RedeemedQty").GetValueOrDefault()), _
                                               AgencyName = g.Max(Function(r) r.Field(Of String)("AgencyName")), _
                                               ServiceSiteName = g.Max(Function(r) r.Field(Of String)("ServiceSiteName")))
                            For Each row In sumRows
                                Dim dr As dsDIRFoodDistributed.DIRFoodDistributedRow = DataSet.DIRFoodDistributed.NewDIRFoodDistributedRow
                                dr.AgencyId = row.AgencyID1
                                dr.AgencyName = row.AgencyName
                                dr.ServiceSiteId = row.ServiceSiteId1
                                dr.ServiceSiteName = row.ServiceSiteName
                                dr.BaseFoodCategoryDescription = row.BaseFoodCategoryDescription
                                dr.ItemDescription = row.ItemDescription
                                dr.RedeemedQty = row.RedeemedQty
                                DataSet.DIRFoodDistributed.AddDIRFoodDistributedRow(dr)
                            Next
                        End If
                    Else
                        ' Columns are read by name, so a column missing from the procedure's
                        ' result throws here. VB's & operator treats DBNull as empty text, so a
                        ' null text column becomes an empty string instead of failing.
                        For Each row As DataRow In (dt.Rows)
                            Dim dr As dsDIRFoodDistributed.DIRFoodDistributedRow = DataSet.DIRFoodDistributed.NewDIRFoodDistributedRow

                            dr.ItemDescription = String.Empty & row.Item("ItemDescription")
                            dr.UPCDescription = String.Empty & row.Item("UPCDescription")
                            dr.UPCCD = String.Empty & row.Item("UPCCD")
                            ' A null quantity becomes 0. Any other value is converted late-bound
                            ' to the column's type, so a value that cannot be converted throws.
                            dr.RedeemedQty = If(TypeOf row.Item("RedeemedQty") Is System.DBNull, 0, row.Item("RedeemedQty"))
                            dr.AgencyId = String.Empty & row.Item("AgencyId")
                            dr.AgencyName = String.Empty & row.Item("AgencyName")
                            dr.ServiceSiteId = String.Empty & row.Item("ServiceSiteId")
                            dr.ServiceSiteName = String.Empty & row.Item("ServiceSiteName")
                            dr.BaseFoodCategoryDescription = String.Empty & row.Item("BaseFoodCategoryDescription")

                            DataSet.DIRFoodDistributed.AddDIRFoodDistributedRow(dr)
                        Next
                    End If
                    ' Marks every added row as Unchanged, so the table reports no pending inserts
                    ' after loading.
                    DataSet.DIRFoodDistributed.AcceptChanges()
                End Using
            End Using

        Catch ex As Exception
            ' Runs for failures anywhere in the Try, including date parsing and row copying,
            ' before the exception is passed on.
            DBUtil.Rollback(DBHelper)
            Common.Utilities.Rethrow(ex)
        Finally
            ' Runs after both success and failure, so each call ends with DBUtil.Close on
            ' DBHelper.
            DBUtil.Close(DBHelper)
        End Try

    End Sub

#End Region

#Region " Member Variables "

    Private mResourceManager As ResourceManager = New ResourceManager


#End Region
End Class
