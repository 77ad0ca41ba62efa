' Runs the stored procedure uspCheckRdmpAnalysisByVendor for one date and loads its rows into a
' typed dataset that the object keeps for its lifetime. The constructor creates that dataset,
' Dataset exposes it or replaces it, and each query clears the table before refilling it.
Imports WIC.Vendor.Mapping
Imports DRALENIA.BPDS.Base
Imports DRALENIA.BPDS.DataAccess
Imports WIC.Utilities
Imports System.ComponentModel.DataAnnotations
Imports System.Data.SqlClient

''' <summary>
'''     Description of Vendor's Food Instrument Analysis.
''' </summary>
Public Class VoucherRdmpAnalysisByVendor
    Inherits WIC.Common.BusinessManagerBase
#Region "Data Members"

    Private mDs As dsVendorRdmpAnalysisByVendor

#End Region

#Region "Public Properties"

    Public Property Dataset() As dsVendorRdmpAnalysisByVendor
        Get
            Return mDs
        End Get
        Set(ByVal value As dsVendorRdmpAnalysisByVendor)
            mDs = value
        End Set
    End Property

#End Region

#Region "Constructor"

    Public Sub New()
        mDs = New dsVendorRdmpAnalysisByVendor
    End Sub

#End Region

#Region "Data Selection"

    Public Function GetVoucherRdmpAnalysisByVendor(ByVal CurrentMonthDate As Date) As dsVendorRdmpAnalysisByVendor
        Dim da As New SqlDataAdapter
        Try

            Dim cmd As New SqlCommand("uspCheckRdmpAnalysisByVendor", DBHelper.DatabaseConnection)
            cmd.Parameters.Add("@DATE", SqlDbType.Date).Value = CurrentMonthDate
            cmd.CommandType = CommandType.StoredProcedure
            ' CommandTimeout counts seconds, so the query may run for 1000 seconds, about 16.7
            ' minutes, before it fails.
            cmd.CommandTimeout = 1000
            With da
                .SelectCommand = cmd
                ' Fill adds to, or merges with, rows already present, so clearing first keeps rows
                ' from an earlier date out; if Dataset was set to Nothing, this line throws.
                mDs.VoucherRdmpAnalysisByVendor.Clear()
                .Fill(mDs.VoucherRdmpAnalysisByVendor)
            End With
            ' Returns the same dataset that Dataset holds, not a copy.
            Return mDs
        Catch Ex As Exception
            Throw Ex
        Finally
            ' Closes the shared connection if it is still open, whether the fill succeeded or
            ' failed.
            If DBHelper.DatabaseConnection IsNot Nothing Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If
        End Try

    End Function

#End Region

End Class
