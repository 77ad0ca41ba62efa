' Writes electronic signature records to dbo.EBTCardSignature and reads a stored signature back,
' building the SQL from templates whose {Name} placeholders are replaced by quote-doubled values.
' Saving assigns the next SignatureID and returns the table's highest SignatureID as text. Reading
' matches on StateWicID, on PAN with spaces removed, and on the creation day. Both methods close
' the shared DBHelper connection afterward unless a transaction is open.
Imports WIC.Common
Imports System.Text
Imports WIC.Common.DBHelper
Imports WIC.Utilities
Imports WIC.Utilities.Mapping


Public Class EBTCardSignature
    Inherits BusinessManagerBase

    ''' <summary>
    ''' Doubles each single quote so a value can sit inside a quoted SQL literal. Nothing is
    ''' returned unchanged.
    ''' </summary>
    Private Shared Function SqlText(ByVal value As String) As String
        If value Is Nothing Then Return value
        Return value.Replace("'", "''")
    End Function

    ''' <summary>
    ''' The new key is the current maximum plus one, or 1 for an empty table through isnull, read
    ''' with UPDLOCK and HOLDLOCK hints on the table. The trailing SELECT returns the highest
    ''' SignatureID after the insert, and the method returns that value as text. The user columns
    ''' use DBHelper.User, or "BATCHUSER" when it is blank.
    ''' </summary>
    Public Function SaveEBTCardSignature(ByVal agencyID As String, ByVal clinicID As String, ByVal stateWicID As String, ByVal firstName As String, _
                                            ByVal lastName As String, ByVal proxyID As String, ByVal PAN As String, ByVal signature As String) As String
        Dim mSQL As New StringBuilder
        Dim rowcount As String = String.Empty

        Try
            Dim mDBUser As String = DBHelper.User
            If mDBUser.Trim.Length = 0 Then mDBUser = "BATCHUSER"

            mSQL.Append("INSERT INTO dbo.EBTCardSignature(SignatureID, " & vbCrLf)
            mSQL.Append(vbTab & vbTab & vbTab & "AgencyID,ServiceSiteID,StateWicID,ProxyID,PAN,ESignature,FirstName, LastName, " & vbCrLf)
            mSQL.Append(vbTab & vbTab & vbTab & "CreateUserID,CreateDate,ModifyUserID,ModifyDate) " & vbCrLf)
            mSQL.Append("     VALUES " & vbCrLf)
            mSQL.Append("           ((select isnull(MAX(signatureID),0) + 1 from dbo.ebtcardsignature WITH (UPDLOCK, HOLDLOCK)), " & vbCrLf)
            mSQL.Append("            '{AgencyID}','{ClinicID}','{StateWicID}','{ProxyID}','{PAN}','{Signature}','{FirstName}','{LastName}', " & vbCrLf)
            mSQL.Append("            '{UserID}',GetDate(),'{UserID}',GetDate()) " & vbCrLf)
            mSQL.Append("Select MAX(signatureID) from dbo.ebtcardsignature ")

            ' StringBuilder.Replace substitutes every occurrence, so the single {UserID} call
            ' below fills both {UserID} placeholders.
            mSQL.Replace("{AgencyID}", SqlText(agencyID))
            mSQL.Replace("{ClinicID}", SqlText(clinicID))
            mSQL.Replace("{StateWicID}", SqlText(stateWicID))
            mSQL.Replace("{FirstName}", SqlText(firstName))
            mSQL.Replace("{LastName}", SqlText(lastName))
            mSQL.Replace("{ProxyID}", SqlText(proxyID))
            mSQL.Replace("{PAN}", SqlText(PAN))
            mSQL.Replace("{Signature}", SqlText(signature))
            mSQL.Replace("{UserID}", SqlText(mDBUser))

            rowcount = CStr(DBHelper.ExecuteScalar(mSQL.ToString))

            Return rowcount
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try

    End Function

    ''' <summary>
    ''' createDate must be mm/dd/yyyy text to match CONVERT style 101 of CreateDate. PAN may carry
    ''' spaces, as the grouped card numbers built for card history rows do, because they are removed
    ''' before matching; a Nothing PAN throws there. The scalar result is returned as text.
    ''' </summary>
    Public Function GetEBTCardSignature(ByVal stateWicID As String, ByVal PAN As String, ByVal createDate As String) As String
        Dim mSQL As New StringBuilder
        Dim rowcount As String = String.Empty

        Try
            mSQL.Append("SELECT ESignature " & vbCrLf)
            mSQL.Append("FROM dbo.EBTCardSignature " & vbCrLf)
            mSQL.Append("WHERE StateWicID = '{StateWicID}' " & vbCrLf)
            mSQL.Append("  AND PAN = '{PAN}' " & vbCrLf)
            mSQL.Append("  AND CONVERT(varchar(10), CreateDate, 101) = '{CreateDate}' " & vbCrLf)

            mSQL.Replace("{StateWicID}", SqlText(stateWicID))
            mSQL.Replace("{PAN}", SqlText(PAN.Replace(" ", "")))
            mSQL.Replace("{CreateDate}", SqlText(createDate))

            rowcount = CStr(DBHelper.ExecuteScalar(mSQL.ToString))

            Return rowcount
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try

    End Function
End Class
