' Fills the caller's dsInventoryAuditVisitSummary dataset from a stored procedure for one vendor
' and one inventory audit ID. The dataset given to the constructor or the Dataset property is the
' one filled and returned, so it must not be Nothing when the load runs.
Imports System.Data.SqlClient

Public Class InventoryAuditVisitSummary
    Inherits WIC.Common.BusinessManagerBase

#Region " Class Member Declarations "
    Private mDS As dsInventoryAuditVisitSummary

    Public Property Dataset() As dsInventoryAuditVisitSummary
        Get
            Return mDS
        End Get
        Set(ByVal Value As dsInventoryAuditVisitSummary)
            mDS = Value
        End Set
    End Property

#End Region

    Public Sub New(ByVal InventoryAuditVisitSummaryDataset As dsInventoryAuditVisitSummary)
        mDS = InventoryAuditVisitSummaryDataset
    End Sub

    ''' <summary>
    ''' Results are added to any rows already in mDS.InventoryAuditVisitSummary; clear that table
    ''' first if a fresh result is wanted.
    ''' </summary>
    Public Function LoadInventoryAuditVisitSummary(ByVal vendorID As String, ByVal InvAuditID As Integer) As dsInventoryAuditVisitSummary

        Dim aCmd As SqlCommand
        Dim aDataAdapter As SqlDataAdapter
        Dim aDataset As New dsInventoryAuditVisitSummary

        aDataAdapter = New SqlDataAdapter

        Try
            aCmd = New SqlCommand("uspInventoryAuditVisitSummary_Select", DBHelper.DatabaseConnection)
            aCmd.Parameters.Add("@VendorID", SqlDbType.NVarChar).Value = vendorID
            aCmd.Parameters.Add("@InvAuditID", SqlDbType.Int).Value = InvAuditID
            aCmd.CommandType = CommandType.StoredProcedure
            With aDataAdapter
                .SelectCommand = aCmd
                .Fill(mDS.InventoryAuditVisitSummary)
            End With

            Return mDS
        Catch ex As Exception
            Throw ex
        Finally
            ' Closes the shared connection when it is still open, on both success and failure.
            If Not DBHelper.DatabaseConnection Is Nothing AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function

End Class
