' Reads and stores proxy dates of birth, both in the in-memory dsEBTProxy dataset and in the
' dbo.EbtProxyData table. GetProxyDOB and GetProxyDOBHHChange look up rows already loaded into the
' dataset, while LoadProxyDOB and SaveProxyDOB query and upsert the table through DBHelper. The
' table keeps the proxy sequence in its ProxyID column. Both database methods close the DBHelper
' connection when they finish, unless a transaction is active.
Imports Wic.Common
Imports System.Text
Imports System.Globalization

Public Class EBTProxy
    Inherits BusinessManagerBase
    Private ds As dsEBTProxy
    Private mUserID As String

    Public Property DataSet() As dsEBTProxy
        Get
            Return ds
        End Get
        Set(ByVal Value As dsEBTProxy)
            ds = Value
        End Set
    End Property

    Public Sub New(ByVal ebtProxyDataset As dsEBTProxy)
        ds = ebtProxyDataset
    End Sub

    ''' <summary>
    ''' Uses the typed table's primary-key Find on StateWicID and ProxySeqNumber. When no row
    ''' matches, the function ends without a Return and yields the default DateTime, 1 January 0001.
    ''' </summary>
    Public Function GetProxyDOB(ByVal stateWicID As String, _
                                    ByVal proxySeqNbr As String) As DateTime

        Dim dataRow As dsEBTProxy.EBTProxyDataRow = ds.EBTProxyData.FindByStateWicIDProxySeqNumber(stateWicID, proxySeqNbr)
        If Not (dataRow Is Nothing) Then
            Return dataRow.DOB
        End If
    End Function

    Public Function GetProxyDOBHHChange(ByVal proxySeqNbr As String, ByVal householdId As String) As DateTime

        ' Filters on HouseholdId and ProxySeqNumber as text. When several rows match only the
        ' first is used, and no match gives the default DateTime, as in GetProxyDOB.
        Dim dataRows() As dsEBTProxy.EBTProxyDataRow = ds.EBTProxyData.Select("HouseholdId = '" & householdId & "' and ProxySeqNumber  = '" & proxySeqNbr & "'")
        If dataRows IsNot Nothing AndAlso dataRows.Count > 0 Then
            Dim dataRow As dsEBTProxy.EBTProxyDataRow = dataRows(0)
            If Not (dataRow Is Nothing) Then
                Return dataRow.DOB
            End If
        End If
    End Function

    Public Function LoadProxyDOB(ByVal stateWidId As String, _
                                 ByVal sequenceNumber As String) As String
        Dim dob As String
        Dim sql As New StringBuilder
        Try
            sql.Append("select DOB  " & vbCrLf)
            sql.Append("from dbo.EbtProxyData  " & vbCrLf)
            ' Quotes are doubled so that a value such as O'Neil stays inside the literal as
            ' 'O''Neil'.
            sql.Append("where StateWicID  = '" & Replace(stateWidId, "'", "''") & "' " & vbCrLf)
            sql.Append("and ProxyID  = '" & Replace(sequenceNumber, "'", "''") & "'" & vbCrLf)

            ' The scalar comes back as a String, unlike the DateTime that the dataset lookups
            ' return.
            dob = DBHelper.ExecuteScalar(sql.ToString())
            Return dob
        Finally
            ' Runs even when the query throws, and leaves the connection open while a transaction
            ' is active.
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function

    ''' <summary>
    ''' Upserts one row keyed by StateWicID and ProxyID in a single batch, so the existence check
    ''' and the write reach the server together.
    ''' </summary>
    Public Sub SaveProxyDOB(ByVal stateWicID As String, _
                            ByVal proxySeqNumber As String, _
                            ByVal dob As DateTime, _
                            ByVal householdId As String)
        Dim sql As New StringBuilder
        Try
            Dim currentUser As String = DBHelper.User
            If currentUser.Trim.Length = 0 Then
                currentUser = "BATCHUSER"
            End If

            ' StringBuilder.Replace below fills every occurrence of a placeholder: {StateWicID},
            ' {ProxySeqNumber} and {UserID} each appear three times across the check, update and
            ' insert.
            sql.Append("if exists(select * from dbo.EbtProxyData where StateWicID = '{StateWicID}' and ProxyID = '{ProxySeqNumber}') " & vbCrLf)
            ' An update changes only DOB, HouseholdId and the modify columns, and leaves Phone and
            ' the create columns as they were.
            sql.Append(vbTab & "update dbo.EbtProxyData  " & vbCrLf)
            sql.Append(vbTab & "set DOB = CONVERT(datetime,'{DOB}'), " & vbCrLf)
            sql.Append(vbTab & vbTab & "HouseholdId = '{householdId}', " & vbCrLf)
            sql.Append(vbTab & vbTab & "ModifyUserID = '{UserID}', " & vbCrLf)
            sql.Append(vbTab & vbTab & "ModifyDate = GETDATE() " & vbCrLf)
            sql.Append(vbTab & "where StateWicID = '{StateWicID}'  " & vbCrLf)
            sql.Append(vbTab & "and ProxyID = '{ProxySeqNumber}' " & vbCrLf)
            sql.Append("else " & vbCrLf)
            ' A new row starts with an empty Phone and the same user and time in both the create
            ' and modify columns.
            sql.Append(vbTab & "insert into dbo.EbtProxyData(StateWicID,ProxyID,DOB,Phone,CreateUserID,CreateDate,ModifyUserID,ModifyDate,HouseholdId) " & vbCrLf)
            sql.Append(vbTab & "values('{StateWicID}','{ProxySeqNumber}',CONVERT(datetime,'{DOB}'),'','{UserID}',GETDATE(),'{UserID}',GETDATE(),'{householdId}') " & vbCrLf)
            sql.Replace("{StateWicID}", Replace(stateWicID, "'", "''"))
            sql.Replace("{ProxySeqNumber}", Replace(proxySeqNumber, "'", "''"))
            ' The date goes in as yyyyMMdd, independent of culture, and the time part is
            ' dropped. For example, 7 March 1985 10:30 becomes '19850307', which SQL Server
            ' reads the same under any date format.
            sql.Replace("{DOB}", dob.ToString("yyyyMMdd", CultureInfo.InvariantCulture))
            sql.Replace("{UserID}", Replace(currentUser, "'", "''"))
            sql.Replace("{householdId}", Replace(householdId, "'", "''"))

            DBHelper.ExecuteNonQuery(sql.ToString())

        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Sub
End Class
