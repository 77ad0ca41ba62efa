' Fills the caller's dsInventoryAuditNetCalculation dataset from a stored procedure for one vendor
' and date range. The dataset passed to the constructor, or later set through Dataset, is the one
' filled and returned, so it must be set before the load is called.
Imports System.Data.SqlClient

Public Class InventoryAuditNetCalculation
    Inherits WIC.Common.BusinessManagerBase

#Region " Class Member Declarations "
    Private mDS As dsInventoryAuditNetCalculation

    Public Property Dataset() As dsInventoryAuditNetCalculation
        Get
            Return mDS
        End Get
        Set(ByVal Value As dsInventoryAuditNetCalculation)
            mDS = Value
        End Set
    End Property

#End Region

    Public Sub New(ByVal InventoryAuditNetCalculationDataset As dsInventoryAuditNetCalculation)
        mDS = InventoryAuditNetCalculationDataset
    End Sub

    ''' <summary>
    ''' Rows are appended to mDS.InventoryAuditNetCalculation, so a second call without clearing the
    ''' table adds rows again unless the table has a primary key to merge on.
    ''' </summary>
    Public Function LoadInventoryAuditNetCalculation(ByVal vendorID As String, ByVal FirstDate As Date, ByVal LastDate As Date) As dsInventoryAuditNetCalculation

        Dim aCmd As SqlCommand
        Dim aDataAdapter As SqlDataAdapter
        Dim aDataset As New dsInventoryAuditNetCalculation

        aDataAdapter = New SqlDataAdapter

        Try
            aCmd = New SqlCommand("uspInventoryAuditNetCalculation_Select", DBHelper.DatabaseConnection)
            aCmd.Parameters.Add("@VendorID", SqlDbType.NVarChar).Value = vendorID
            aCmd.Parameters.Add("@FirstDate", SqlDbType.DateTime).Value = FirstDate
            aCmd.Parameters.Add("@LastDate", SqlDbType.DateTime).Value = LastDate
            aCmd.CommandType = CommandType.StoredProcedure
            With aDataAdapter
                .SelectCommand = aCmd
                .Fill(mDS.InventoryAuditNetCalculation)
            End With

            Return mDS
        Catch ex As Exception
            Throw ex
        Finally
            ' Closes the shared connection if it is still open, whether the load succeeded or
            ' threw.
            If Not DBHelper.DatabaseConnection Is Nothing AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function

End Class
