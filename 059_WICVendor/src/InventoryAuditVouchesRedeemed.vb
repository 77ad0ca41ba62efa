' Fills the caller's dsInventoryAuditVouchesRedeemed dataset from a stored procedure for one
' vendor between a start and an end date. The dataset from the constructor or the Dataset property
' is the one filled and returned, so it must be set before loading.
Imports System.Data.SqlClient

Public Class InventoryAuditVouchesRedeemed
    Inherits WIC.Common.BusinessManagerBase

#Region " Class Member Declarations "
    Private mDS As dsInventoryAuditVouchesRedeemed

    Public Property Dataset() As dsInventoryAuditVouchesRedeemed
        Get
            Return mDS
        End Get
        Set(ByVal Value As dsInventoryAuditVouchesRedeemed)
            mDS = Value
        End Set
    End Property

#End Region

    Public Sub New(ByVal InventoryAuditVouchesRedeemedDataset As dsInventoryAuditVouchesRedeemed)
        mDS = InventoryAuditVouchesRedeemedDataset
    End Sub

    ''' <summary>
    ''' Both dates go to the procedure unchanged as DateTime values, including any time part. Rows
    ''' are appended to mDS.InventoryAuditVouchesRedeemed, so repeated calls without clearing it can
    ''' repeat rows.
    ''' </summary>
    Public Function LoadInventoryAuditVouchesRedeemed(ByVal vendorID As String, ByVal StartDate As Date, ByVal EndDate As Date) As dsInventoryAuditVouchesRedeemed

        Dim aCmd As SqlCommand
        Dim aDataAdapter As SqlDataAdapter
        Dim aDataset As New dsInventoryAuditVouchesRedeemed

        aDataAdapter = New SqlDataAdapter

        Try
            aCmd = New SqlCommand("uspInventoryAuditVouchesRedeemed_Select", DBHelper.DatabaseConnection)
            aCmd.Parameters.Add("@VendorID", SqlDbType.NVarChar).Value = vendorID
            aCmd.Parameters.Add("@StartDate", SqlDbType.DateTime).Value = StartDate
            aCmd.Parameters.Add("@EndDate", SqlDbType.DateTime).Value = EndDate
            aCmd.CommandType = CommandType.StoredProcedure
            With aDataAdapter
                .SelectCommand = aCmd
                .Fill(mDS.InventoryAuditVouchesRedeemed)
            End With

            Return mDS
        Catch ex As Exception
            Throw ex
        Finally
            ' Runs after success or failure and closes the shared connection only when it is still
            ' open.
            If Not DBHelper.DatabaseConnection Is Nothing AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function

End Class
