' Loads the vendor ranking of checks redeemed from a stored procedure into a typed dataset given
' to the constructor. The load method turns a year and month into one six-character key and passes
' it with a peer group id and an all-groups flag. It fills the dataset's table and closes the
' shared DBHelper connection whether the load succeeds or fails.
Imports WIC.Common
Imports System.Data.SqlClient

Public Class VendorRankingOfChecksRedeemed
    Inherits BusinessManagerBase

#Region " Property Declarations "

    Private mDS As dsVendorRankingOfChecksRedeemed
    Public Property DataSet() As dsVendorRankingOfChecksRedeemed
        Get
            Return mDS
        End Get
        Set(ByVal Value As dsVendorRankingOfChecksRedeemed)
            mDS = Value
        End Set
    End Property

#End Region

    Sub New(ByVal VendorRankingOfChecksRedeemedDataset As dsVendorRankingOfChecksRedeemed)
        ' The dataset is kept as given; the load method fills and returns this same instance.
        mDS = VendorRankingOfChecksRedeemedDataset
    End Sub
    Public Function LoadVendorRankingOfChecksRedeemed(ByVal peerGroupID As Integer, ByVal SelectedMonth As Integer, ByVal SelectedYear As Integer, ByVal allPeerGroup As Char) As dsVendorRankingOfChecksRedeemed
        Dim sqlAdapt As New SqlDataAdapter
        Try
            ' Year times 100 plus month puts the year first and a two-digit month last: a month of
            ' 3 adds 03 after the year's four digits.
            Dim redemptionMonthCYM As String = ((SelectedYear * 100) + SelectedMonth).ToString
            Dim sqlcmd As New SqlCommand("uspVendorRankingOfChecksRedeemed_Select", DBHelper.DatabaseConnection)
            sqlcmd.Parameters.Add("@PEERGROUPID", SqlDbType.Int).Value = peerGroupID
            ' Six characters fit a four-digit year followed by a two-digit month.
            sqlcmd.Parameters.Add("@REDEMPTIONMONTHCYM", SqlDbType.VarChar, 6).Value = redemptionMonthCYM
            sqlcmd.Parameters.Add("@ALLPEERGROUP", SqlDbType.Char, 1).Value = allPeerGroup
            sqlcmd.CommandType = CommandType.StoredProcedure

            With sqlAdapt
                .SelectCommand = sqlcmd
                ' Fill adds rows to the existing table, so repeated loads into the same dataset
                ' accumulate rows unless the table has a primary key.
                .Fill(mDS.VendorRankingOfChecksRedeemed)
            End With

            Return mDS

        Catch ex As Exception
            ' Throw without an argument rethrows the original exception with its stack trace,
            ' after the Finally block runs.
            Throw
        Finally
            ' Fill closes a connection only if it opened it; this also closes the shared
            ' connection when it was already open, and does so on failure too.
            If DBHelper.DatabaseConnection IsNot Nothing AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function

End Class
