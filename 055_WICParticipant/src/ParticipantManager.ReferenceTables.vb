Imports System.Data.SqlClient
Imports DRALENIA.BPDS.DataAccess
Imports WIC.Common

Partial Public Class ParticipantManager
    Inherits WIC.Common.BusinessManagerBase

#Region "Organization agencies and state use codes"

    ''' <summary>
    ''' The agencies an organization serves (ORGANIZATIONAGENCY rows of the organization).
    ''' </summary>
    Public Function GetOrganizationAgencies(ByVal organizationId As Integer) As OrganizationAgencies
        Dim organizationAgencies As New OrganizationAgencies
        Dim criteria As New Filters
        Try
            criteria.Add(New Filter("OrganizationId", OperatorType.Equals, organizationId))
            DBHelper.Search(Mapping.OrganizationAgencyMapping.GetMappings, organizationAgencies, criteria)
            Return organizationAgencies
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function

    ''' <summary>
    ''' Deletes the state use codes of one caption (STATEUSECODE rows with that CAPTIONID), in the caller's
    ''' transaction when one is open.
    ''' </summary>
    Private Sub DeleteStateUseCodes(ByVal captionId As Integer)
        Using cmd As New SqlCommand("DELETE FROM StateUseCode WHERE CaptionId = @CaptionId")
            cmd.Parameters.Add("@CaptionId", SqlDbType.Int).Value = captionId
            modSqlCommand.ExecuteNonQuery(cmd, DBHelper)
        End Using
    End Sub

#End Region

#Region "EBT transaction history"

    ''' <summary>
    ''' A transaction history row whose issuance details (issuer, benefit dates, participant) can be looked up:
    ''' one that carries an issuance number.
    ''' </summary>
    Private Shared Function CanGetDetails(ByVal row As dsEBTTransactionHistory.TransactionHistoryRow) As Boolean
        Return Not row.IsIssuanceNumberNull AndAlso row.IssuanceNumber.Trim.Length > 0
    End Function

#End Region

End Class
