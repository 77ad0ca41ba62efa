' Loads income eligibility rows from the database into a typed dataset that the caller supplies.
' The constructor stores that dataset, and LoadIncomeEligibility fills its IncomeEligibility table
' through a stored procedure. The Dataset property gives the same object back, so the caller's
' instance is the one that gets filled.
Imports WIC.Common
Imports System
Imports System.Data
Imports System.Data.SqlClient


Public Class IncomeEligibility
    Inherits WIC.Common.BusinessManagerBase

#Region "Class Member Declarations"
    Private mDS As dsIncomeEligibility
#End Region

#Region "Public Properties"

    Public Property Dataset() As dsIncomeEligibility
        Get
            Return mDS
        End Get
        Set(ByVal Value As dsIncomeEligibility)
            mDS = Value
        End Set
    End Property

#End Region

#Region "Constructors"

    Public Sub New(ByVal IncomeEligibilityDataset As dsIncomeEligibility)
        MyBase.New()
        ' This must be non-null, since LoadIncomeEligibility reads mDS.IncomeEligibility without
        ' checking.
        mDS = IncomeEligibilityDataset
    End Sub
#End Region

#Region " Database Related Methods "

    Public Function LoadIncomeEligibility(ByVal ClinicID As String, ByVal AgencyID As String, ByVal WICStatus As String, ByVal ReportBy As Integer, ByVal RaceEthnictity As String, ByVal IncomeProof As String) As dsIncomeEligibility

        Dim sqlCmd As SqlCommand
        Dim sqlDA As New SqlDataAdapter
        Try
            sqlCmd = New SqlCommand("uspIncomeEligibility_Select", DBHelper.DatabaseConnection)
            ' The declared sizes cap the inputs: longer values are truncated to 1 or 3 characters
            ' when sent.
            sqlCmd.Parameters.Add("@WICSTATUS", SqlDbType.VarChar, 1).Value = WICStatus
            sqlCmd.Parameters.Add("@INCOMEPROOF", SqlDbType.VarChar, 1).Value = IncomeProof
            sqlCmd.Parameters.Add("@RACEETHNICITY", SqlDbType.VarChar, 3).Value = RaceEthnictity
            sqlCmd.Parameters.Add("@REPORTBY", SqlDbType.Int).Value = ReportBy
            sqlCmd.Parameters.Add("@CLINICID", SqlDbType.VarChar, 3).Value = ClinicID
            sqlCmd.Parameters.Add("@AGENCYID", SqlDbType.VarChar, 3).Value = AgencyID

            sqlCmd.CommandType = CommandType.StoredProcedure
            ' Allows the procedure up to 600 seconds, or ten minutes, instead of the 30-second
            ' SqlCommand default.
            sqlCmd.CommandTimeout = 600
            sqlDA.SelectCommand = sqlCmd

            ' Fill opens the shared connection if it is closed. It does not clear the table before
            ' adding the returned rows.
            sqlDA.Fill(mDS.IncomeEligibility)

            Return mDS

        Catch ex As Exception
            Throw ex
        Finally
            ' Closes the shared connection if it was left open, whether the fill succeeded or
            ' threw.
            If Not DBHelper.DatabaseConnection Is Nothing Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If
        End Try
    End Function
#End Region

End Class
