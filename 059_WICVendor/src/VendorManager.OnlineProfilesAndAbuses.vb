' VendorManager reads and writes online vendor profiles, issues provisional "P" vendor IDs,
' records noted abuses as follow-up activities, and looks up abuse and monitor-area records. The
' profile reads build SQL text and copy the result into a typed dsOnlineProfile. The profile save
' builds one INSERT or UPDATE per changed row and encrypts the password and the three security
' answers. The other lookups and saves go through DBHelper.Search or DBHelper.Save with mapping
' and filter objects. Most methods share the single DBHelper connection and close it in a Finally
' block, usually only when DBHelper reports no open transaction, so a caller's transaction can
' span several calls.
Imports System.Text

Imports WIC.Common
Imports DRALENIA.BPDS.DataAccess
Imports WIC.Vendor.Mapping

Partial Public Class VendorManager
    Inherits BusinessManagerBase


    ''' <summary>
    ''' Pairs an integer priority with a decimal weight; the constructor only copies its two
    ''' arguments into the fields.
    ''' </summary>
    Private Structure MatchItem
        Dim Priority As Integer
        Dim Weight As Decimal
        Public Sub New(ByVal Priority As Integer, ByVal Weight As Decimal)
            Me.Priority = Priority
            Me.Weight = Weight
        End Sub
    End Structure


    ''' <summary>
    ''' Searches VendorLetterTypes for rows whose LetterTypeId equals the enum's GetHashCode() value
    ''' and returns the first row's LetterDescription. It returns String.Empty when nothing matches,
    ''' and it leaves the connection open or closed as DBHelper left it.
    ''' </summary>
    Private Function GetLetterTypeDescription(ByVal LetterType As VendorLetterTypeEnum) As String

        Dim types As New VendorLetterTypes
        Dim searchFilters As New Filters
        searchFilters.Add(New Filter("LetterTypeId", OperatorType.Equal, LetterType.GetHashCode()), ComparerType.[And])
        DBHelper.Search( _
            Mapping.VendorLetterTypeMapping.GetMappings(), _
            types, searchFilters)

        ' The Nothing check comes before Count, so a collection that Search left empty falls
        ' through to the empty-string result.
        If Not types Is Nothing AndAlso types.Count > 0 Then
            Return types(0).LetterDescription
        Else
            Return String.Empty
        End If

    End Function

    ''' <summary>
    ''' Returns all OnlineProfile rows for one VendorID as a typed dataset. The dataset is empty
    ''' rather than Nothing when the query yields no usable table.
    ''' </summary>
    Public Function GetOnlineProfiles(ByVal VendorID As String) As dsOnlineProfile
        Try
            Dim typedDs As New dsOnlineProfile
            Dim ResultDataSet As DataSet = Nothing
            Dim SyncDataset As DataSet = Nothing

            'get loggged in contractor info 
            Dim sbSql As New StringBuilder
            sbSql.Append("Select ONLINEPROFILEID, USERNAME, PASSWORD, VENDORID,")
            sbSql.Append(" OLDVENDORID, VENDORNAME, FIRSTNAME, LASTNAME,")
            sbSql.Append(" TELEPHONE, EMAIL, ACTIVE, LOCKED,")
            sbSql.Append(" EXPIRATIONDATE, SECURITYQUESTIONID1, SECURITYANSWER1, SECURITYQUESTIONID2,")
            sbSql.Append(" SECURITYANSWER2, SECURITYQUESTIONID3, SECURITYANSWER3, LASTLOGINATTEMPT from OnlineProfile")
            sbSql.Append(" where VendorID='")
            ' Each single quote is doubled so that a quote inside the ID stays part of the SQL
            ' string literal instead of ending it.
            sbSql.Append(Replace(VendorID, "'", "''"))
            sbSql.Append("'")
            'Connect and run the query
            ResultDataSet = DBHelper.ExecuteDataSet(sbSql.ToString)
            ' Only a result with exactly one table is used. The table is renamed to OnlineProfile
            ' so that SyncWithTypedDataSet and Merge match it, by name, to the typed table of the
            ' same name.
            If (Not ResultDataSet Is Nothing) AndAlso (ResultDataSet.Tables.Count = 1) Then
                ResultDataSet.Tables(0).TableName = "OnlineProfile"
                SyncDataset = DBUtil.SyncWithTypedDataSet(ResultDataSet, typedDs, Nothing)
                typedDs.Merge(SyncDataset)
            End If
            Return typedDs
        Catch ex As Exception
            Throw ex
        Finally
            ' if still connected close it we did not get a chance to process the result set
            If Not DBHelper.DatabaseConnection Is Nothing AndAlso _
            DBHelper.DatabaseConnection.State = Data.ConnectionState.Open Then
                ' Unlike the save and lookup methods further down, this close does not check
                ' DBHelper.inTransaction first.
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function
    ''' <summary>
    ''' Same query and column list as GetOnlineProfiles, but filtered on UserName, so both methods
    ''' return the same typed shape.
    ''' </summary>
    Public Function GetOnlineProfilesByUsername(ByVal userName As String) As dsOnlineProfile
        Try
            Dim typedDs As New dsOnlineProfile
            Dim ResultDataSet As DataSet = Nothing
            Dim SyncDataset As DataSet = Nothing

            'get logged in contractor info 
            Dim sbSql As New StringBuilder
            sbSql.Append("Select ONLINEPROFILEID, USERNAME, PASSWORD, VENDORID,")
            sbSql.Append(" OLDVENDORID, VENDORNAME, FIRSTNAME, LASTNAME,")
            sbSql.Append(" TELEPHONE, EMAIL, ACTIVE, LOCKED,")
            sbSql.Append(" EXPIRATIONDATE, SECURITYQUESTIONID1, SECURITYANSWER1, SECURITYQUESTIONID2,")
            sbSql.Append(" SECURITYANSWER2, SECURITYQUESTIONID3, SECURITYANSWER3, LASTLOGINATTEMPT from OnlineProfile")
            sbSql.Append(" where UserName='")
            sbSql.Append(Replace(userName, "'", "''"))
            sbSql.Append("'")
            'Connect and run the query
            ResultDataSet = DBHelper.ExecuteDataSet(sbSql.ToString)
            If (Not ResultDataSet Is Nothing) AndAlso (ResultDataSet.Tables.Count = 1) Then
                ResultDataSet.Tables(0).TableName = "OnlineProfile"
                SyncDataset = DBUtil.SyncWithTypedDataSet(ResultDataSet, typedDs, Nothing)
                typedDs.Merge(SyncDataset)
            End If
            Return typedDs
        Catch ex As Exception
            Throw ex
        Finally
            ' if still connected close it we did not get a chance to process the result set
            If Not DBHelper.DatabaseConnection Is Nothing AndAlso _
            DBHelper.DatabaseConnection.State = Data.ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function
    ''' <summary>
    ''' When GetChanges finds nothing, the method skips all work and returns the dataset untouched.
    ''' Otherwise an OnlineProfileID of 0 means insert, a positive ID means update, and a negative
    ''' ID produces no SQL. The same dataset is returned with new IDs written back and every row
    ''' accepted.
    ''' </summary>
    Public Function SaveOnlineProfiles(ByVal ds As dsOnlineProfile) As dsOnlineProfile
        If Not IsNothing(ds.OnlineProfile.GetChanges()) Then
            Try
                Dim insertSql As New StringBuilder
                Dim updateSql As New StringBuilder
                Dim strValue As String = ""
                Dim row As dsOnlineProfile.OnlineProfileRow
                If ds.OnlineProfile.Rows.Count > 0 Then
                    For Each row In ds.OnlineProfile.Rows
                        ' Unchanged rows are skipped, so only added or modified rows produce SQL.
                        If row.RowState = DataRowState.Unchanged Then Continue For
                        ' Both builders are reused for every row and truncated here so that one
                        ' row's SQL never leaks into the next row's statement.
                        insertSql.Length = 0
                        updateSql.Length = 0
                        Select Case row.OnlineProfileID
                            Case 0
                                'Insert
                                insertSql.AppendLine("declare @id int begin tran set @id = (select coalesce(max(OnlineProfileID), 0) + 1 From OnlineProfile with (updlock, holdlock)) ")
                                ' The batch computes the new ID as the current maximum plus one
                                ' inside its own transaction. It takes updlock and holdlock so
                                ' that concurrent inserts wait rather than read the same maximum.
                                ' For example, a maximum of 41 gives 42, and an empty table gives
                                ' 1 through coalesce.
                                insertSql.AppendLine("INSERT INTO OnlineProfile (OnlineProfileID,")
                                ' Despite its name, updateSql holds the VALUES list here while
                                ' insertSql holds the column list. Both get one entry per column
                                ' in the same loop order, and the two are concatenated at the end.
                                updateSql.AppendLine("VALUES (@id,")

                                For Each col As DataColumn In ds.OnlineProfile.Columns
                                    ' The ID column is left out of both lists because @id supplies
                                    ' it.
                                    If col.ColumnName <> ds.OnlineProfile.OnlineProfileIDColumn.ColumnName Then
                                        insertSql.Append(col.ColumnName + ",")
                                        ' Both DBNull and an empty string become SQL NULL, so an
                                        ' empty value is never stored as ''.
                                        If IsDBNull(row(col)) OrElse String.IsNullOrEmpty(row(col)) Then
                                            updateSql.Append("NULL,")
                                        Else
                                            'Remove quotes
                                            strValue = CStr(row(col)).Replace("'", "''")
                                            Select Case col.ColumnName
                                                Case ds.OnlineProfile.TelephoneColumn.ColumnName
                                                    'For dashes
                                                    updateSql.Append("'" + strValue.Replace("-", "") + "',")
                                                ' GetParts fills key and iv by reference. The
                                                ' provider then encrypts the value, which already
                                                ' has its quotes doubled, and the ciphertext is
                                                ' stored in place of the plain password.
                                                Case ds.OnlineProfile.PasswordColumn.ColumnName
                                                    Dim key As String = String.Empty
                                                    Dim iv As String = String.Empty
                                                    Dim provider As New DRALENIA.BPDS.Security.CryptographicProvider
                                                    Common.Utilities.GetParts(key, iv)
                                                    strValue = provider.Encrypt(strValue, key, iv)
                                                    updateSql.Append("'" + strValue + "',")
                                                ' The three security answers are encrypted exactly
                                                ' like the password, each with a fresh provider and
                                                ' freshly fetched key parts.
                                                Case ds.OnlineProfile.SecurityAnswer1Column.ColumnName
                                                    Dim key As String = String.Empty
                                                    Dim iv As String = String.Empty
                                                    Dim provider As New DRALENIA.BPDS.Security.CryptographicProvider
                                                    Common.Utilities.GetParts(key, iv)
                                                    strValue = provider.Encrypt(strValue, key, iv)
                                                    updateSql.Append("'" + strValue + "',")
                                                Case ds.OnlineProfile.SecurityAnswer2Column.ColumnName
                                                    Dim key As String = String.Empty
                                                    Dim iv As String = String.Empty
                                                    Dim provider As New DRALENIA.BPDS.Security.CryptographicProvider
                                                    Common.Utilities.GetParts(key, iv)
                                                    strValue = provider.Encrypt(strValue, key, iv)
                                                    updateSql.Append("'" + strValue + "',")
                                                Case ds.OnlineProfile.SecurityAnswer3Column.ColumnName
                                                    Dim key As String = String.Empty
                                                    Dim iv As String = String.Empty
                                                    Dim provider As New DRALENIA.BPDS.Security.CryptographicProvider
                                                    Common.Utilities.GetParts(key, iv)
                                                    strValue = provider.Encrypt(strValue, key, iv)
                                                    updateSql.Append("'" + strValue + "',")
                                                Case ds.OnlineProfile.VendorNameColumn.ColumnName
                                                    'Uppercase Business name
                                                    updateSql.Append("'" + strValue.ToUpper() + "',")
                                                Case Else
                                                    updateSql.Append("'" + strValue + "',")
                                            End Select
                                        End If
                                    End If
                                Next
                                ' The audit columns close both lists. Creator and modifier are
                                ' both DBHelper.User, and both times come from the server's
                                ' GETDATE().
                                insertSql.Append("CreateUserID, CreateDtTm, ModifyUserID, ModifyDtTm) ")
                                updateSql.Append("'" + DBHelper.User + "',GETDATE(),'" + DBHelper.User + "',GETDATE())")
                                ' Committing and then selecting @id makes the new ID the scalar
                                ' result of the whole batch.
                                updateSql.AppendLine(" commit tran select @id")
                                ' The generated ID is written back into the row, so the caller
                                ' sees it once the method returns.
                                row.OnlineProfileID = CInt(DBHelper.ExecuteScalar(insertSql.ToString() + updateSql.ToString()))
                            Case Is > 0
                                'Update
                                updateSql.AppendLine("UPDATE OnlineProfile SET ")
                                For Each col As DataColumn In ds.OnlineProfile.Columns
                                    If col.ColumnName <> ds.OnlineProfile.OnlineProfileIDColumn.ColumnName Then
                                        If IsDBNull(row(col)) OrElse String.IsNullOrEmpty(row(col)) Then
                                            updateSql.Append(col.ColumnName + " = NULL,")
                                        Else
                                            strValue = CStr(row(col)).Replace("'", "''") 'Remove quotes
                                            Select Case col.ColumnName
                                                Case ds.OnlineProfile.TelephoneColumn.ColumnName
                                                    ' The updates apply the same dash stripping,
                                                    ' encryption and upper-casing as the insert, so the
                                                    ' stored form is the same however the row was
                                                    ' written.
                                                    updateSql.Append(col.ColumnName + " = '" + strValue.Replace("-", "") + "',")
                                                Case ds.OnlineProfile.PasswordColumn.ColumnName
                                                    Dim key As String = String.Empty
                                                    Dim iv As String = String.Empty
                                                    Dim provider As New DRALENIA.BPDS.Security.CryptographicProvider
                                                    Common.Utilities.GetParts(key, iv)
                                                    strValue = provider.Encrypt(strValue, key, iv)
                                                    updateSql.Append(col.ColumnName + " = '" + strValue + "',")
                                                Case ds.OnlineProfile.SecurityAnswer1Column.ColumnName
                                                    Dim key As String = String.Empty
                                                    Dim iv As String = String.Empty
                                                    Dim provider As New DRALENIA.BPDS.Security.CryptographicProvider
                                                    Common.Utilities.GetParts(key, iv)
                                                    strValue = provider.Encrypt(strValue, key, iv)
                                                    updateSql.Append(col.ColumnName + " = '" + strValue + "',")
                                                Case ds.OnlineProfile.SecurityAnswer2Column.ColumnName
                                                    Dim key As String = String.Empty
                                                    Dim iv As String = String.Empty
                                                    Dim provider As New DRALENIA.BPDS.Security.CryptographicProvider
                                                    Common.Utilities.GetParts(key, iv)
                                                    strValue = provider.Encrypt(strValue, key, iv)
                                                    updateSql.Append(col.ColumnName + " = '" + strValue + "',")
                                                Case ds.OnlineProfile.SecurityAnswer3Column.ColumnName
                                                    Dim key As String = String.Empty
                                                    Dim iv As String = String.Empty
                                                    Dim provider As New DRALENIA.BPDS.Security.CryptographicProvider
                                                    Common.Utilities.GetParts(key, iv)
                                                    strValue = provider.Encrypt(strValue, key, iv)
                                                    updateSql.Append(col.ColumnName + " = '" + strValue + "',")
                                                Case ds.OnlineProfile.VendorNameColumn.ColumnName
                                                    'Uppercase Business name
                                                    updateSql.Append(col.ColumnName + " = '" + strValue.ToUpper() + "',")
                                                Case Else
                                                    updateSql.Append(col.ColumnName + " = '" + strValue + "',")
                                            End Select
                                        End If
                                    End If
                                Next
                                ' Each column clause above ends in a comma. This audit clause,
                                ' which has none, ends the SET list.
                                updateSql.AppendLine("ModifyUserID = '" + DBHelper.User + "',ModifyDtTm = GETDATE() ")
                                ' The key is taken from the row's first column rather than from
                                ' OnlineProfileID by name.
                                updateSql.AppendLine("WHERE ONLINEPROFILEID = '" & row(0) & "';")
                                DBHelper.ExecuteNonQuery(updateSql.ToString())
                            ' Rows with a negative ID issue no statement, yet AcceptChanges below
                            ' still marks them unchanged.
                            Case Is < 0
                                'Delete not supported
                        End Select
                    Next
                    ' This runs only after every row has been written. If a row fails, the row
                    ' states stay as they were, although inserted rows keep the IDs they were
                    ' already given.
                    ds.OnlineProfile.AcceptChanges()
                End If

            Catch ex As Exception
                Throw ex
            Finally
                ' The connection is left open while DBHelper reports a transaction, so a caller's
                ' transaction survives this call.
                If Not DBHelper.inTransaction AndAlso _
                DBHelper.DatabaseConnection.State = Data.ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End Try
        End If
        Return ds
    End Function

    ''' <summary>
    ''' Builds the next provisional vendor ID from the highest existing VendorID that starts with P.
    ''' The "P" is removed, the number is incremented and padded to five digits, so P00041 becomes
    ''' P00042. With no P IDs it returns P00001. Nothing is reserved here; the ID is only taken when
    ''' a row is inserted with it.
    ''' </summary>
    Public Function GetNextPVendorID() As String

        Dim PVendorID As String = ""
        Dim strSQL As String = "SELECT Max(VendorID) FROM Vendor WHERE VendorID LIKE 'P%'"

        Try
            ' Concatenating with String.Empty turns a null scalar result into an empty string,
            ' which the next check treats as "no P IDs yet".
            PVendorID = String.Empty & DBHelper.ExecuteScalar(strSQL)
            If String.IsNullOrEmpty(PVendorID) Then
                PVendorID = "P00001"
            Else
                PVendorID = "P" + Format((CInt(Replace(PVendorID, "P", "")) + 1), "00000")
            End If
        Catch ex As Exception
            Throw ex
        Finally
            If Not DBHelper.inTransaction AndAlso _
            DBHelper.DatabaseConnection.State = Data.ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
        Return PVendorID
    End Function

    ''' <summary>
    ''' Inserts a Vendor row with the given ID and trade name, the InProgressApplicant status and
    ''' audit columns set to DBHelper.User and GETDATE(). The ID is meant to come from
    ''' GetNextPVendorID.
    ''' </summary>
    Public Sub SavePVendor(ByVal VendorID As String, ByVal TradeName As String)
        Try
            Dim sbSql As New StringBuilder
            sbSql.AppendLine("INSERT INTO VENDOR (VENDORID, TRADENAME, CurrentStatus, CreateUserID, CreateDtTm, ModifyUserID, ModifyDtTm) ")
            sbSql.AppendLine("VALUES(")
            sbSql.Append("'" + Replace(VendorID, "'", "''") + "','" + Replace(TradeName, "'", "''") + "','" + VendorStatusEnum.InProgressApplicant + "',")
            sbSql.Append("'" + DBHelper.User + "',GETDATE(),'" + DBHelper.User + "',GETDATE())")
            DBHelper.ExecuteNonQuery(sbSql.ToString())
        Catch ex As Exception
            Throw ex
        Finally
            If Not DBHelper.inTransaction AndAlso _
            DBHelper.DatabaseConnection.State = Data.ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try

    End Sub

    ''' <summary>
    ''' Returns True when APPVENDOR has at least one row for this vendor and FOLLOWUPACTIVITYID. A
    ''' count of zero or a DBNull result gives False. The method has no Finally, so it leaves the
    ''' connection as it found it.
    ''' </summary>
    Function HasAppVendorRecord(ByVal VendorID As String, ByVal OccurenceID As Integer) As Boolean


        Dim cntValue As Object = DBHelper.ExecuteScalar("select COUNT(*) from APPVENDOR where VENDORID = '" & Replace(VendorID, "'", "''") & "' and FOLLOWUPACTIVITYID='" & OccurenceID & "'")
        If IsDBNull(cntValue) OrElse cntValue = 0 Then
            Return False
        Else
            Return True
        End If

    End Function

    ''' <summary>
    ''' For each abuse, saves an AbuseNoted follow-up activity with the given start date and the
    ''' abuse's vendor, then links it to parentId through SaveRelationship. The abuse gets the
    ''' activity's new ID as its AbuseId before it is saved. The order matters because that ID
    ''' exists only after SaveFollowupActivity returns. Activities come back in input order, and an
    ''' empty collection gives an empty list.
    ''' </summary>
    Public Function SaveAbusesNoted(ByVal startDate As DateTime, ByVal parentId As Integer, ByVal isEvent As Boolean, ByVal abuses As Abuses) As FollowupActivities
        Try
            Dim fullList As New FollowupActivities
            Dim currentAbuse As New Abuse
            For Each currentAbuse In abuses
                Dim activity As New FollowupActivity
                With activity
                    .Type = FollowupActivitiesTypeEnum.AbuseNoted
                    .StartDate = startDate
                    .VendorId = currentAbuse.VendorId
                End With
                activity = Me.SaveFollowupActivity(activity)
                Me.SaveRelationship(parentId, activity.FollowUpActivityId, isEvent)
                currentAbuse.AbuseId = activity.FollowUpActivityId
                DBHelper.Save(currentAbuse)
                fullList.Add(activity)
            Next
            Return fullList
        Catch ex As Exception
            ' RollbackTrans runs before the exception is rethrown, so whatever the open
            ' transaction already holds from earlier iterations goes with it.
            DBHelper.RollbackTrans()
            Throw ex
        Finally
            If Not DBHelper.inTransaction AndAlso _
            DBHelper.DatabaseConnection.State = Data.ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function

    ''' <summary>
    ''' The single-abuse form of SaveAbusesNoted, with the same save order. It returns the saved
    ''' activity, whose ID is also the abuse's AbuseId.
    ''' </summary>
    Public Function SaveAbuseNoted(ByVal startDate As DateTime, ByVal parentId As Integer, ByVal isEvent As Boolean, ByVal abuse As Abuse) As FollowupActivity
        Dim fullList As New FollowupActivity
        Try
            Dim activity As New FollowupActivity
            With activity
                .Type = FollowupActivitiesTypeEnum.AbuseNoted
                .StartDate = startDate
                .VendorId = abuse.VendorId
            End With
            activity = Me.SaveFollowupActivity(activity)
            Me.SaveRelationship(parentId, activity.FollowUpActivityId, isEvent)
            abuse.AbuseId = activity.FollowUpActivityId
            DBHelper.Save(abuse)
            fullList = activity
        Catch ex As Exception
            DBHelper.RollbackTrans()
            Throw ex
        Finally
            If Not DBHelper.inTransaction AndAlso _
            DBHelper.DatabaseConnection.State = Data.ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
        Return fullList
    End Function

    ''' <summary>
    ''' Returns the first Abuse whose AbuseId matches, or Nothing when there is none.
    ''' </summary>
    Public Function GetAbuse(ByVal abuseId As Integer) As Abuse
        Dim searchFilters As New DRALENIA.BPDS.DataAccess.Filters
        Dim abuseList As New Abuses
        Try
            searchFilters.Add(New Filter("AbuseId", OperatorType.Equal, abuseId), ComparerType.[And])
            DBHelper.Search(Mapping.AbuseMapping.GetMappings(), abuseList, searchFilters)
            If abuseList.Count > 0 Then
                Return abuseList(0)
            Else
                Return Nothing
            End If
        Catch ex As Exception
            Throw ex
        Finally
            searchFilters = Nothing
            If Not DBHelper.inTransaction AndAlso _
            DBHelper.DatabaseConnection.State = Data.ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function

    ''' <summary>
    ''' Returns the first MonitorArea whose MonitorAreaId matches, or Nothing when there is none.
    ''' </summary>
    Public Function GetMonitorArea(ByVal monitorAreaId As Integer) As MonitorArea
        Dim searchFilters As New DRALENIA.BPDS.DataAccess.Filters
        Dim areaList As New MonitorAreas
        Try
            searchFilters.Add(New Filter("MonitorAreaId", OperatorType.Equal, monitorAreaId), ComparerType.[And])
            DBHelper.Search(Mapping.MonitorAreaMapping.GetMappings(), areaList, searchFilters)
            If areaList.Count > 0 Then
                Return areaList(0)
            Else
                Return Nothing
            End If
        Catch ex As Exception
            Throw ex
        Finally
            searchFilters = Nothing
            If Not DBHelper.inTransaction AndAlso _
            DBHelper.DatabaseConnection.State = Data.ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function

    ''' <summary>
    ''' Fills an empty UserId with DBHelper.User before saving and returns the same object. A
    ''' Nothing UserId also counts as empty here, because VB compares Nothing equal to "".
    ''' </summary>
    Private Function SaveVendorEventWithUserIDFix(ByVal VE As VendorEvent) As VendorEvent
        If VE.UserId = "" Then
            VE.UserId = DBHelper.User
        End If
        DBHelper.Save(VE)
        Return VE
    End Function
    ''' <summary>
    ''' Same user defaulting as for vendor events, applied to a follow-up activity before
    ''' DBHelper.Save.
    ''' </summary>
    Private Function SaveFollowupActivityWithUserIDFix(ByVal FA As FollowupActivity) As FollowupActivity
        If FA.UserId = "" Then
            FA.UserId = DBHelper.User
        End If
        DBHelper.Save(FA)
        Return FA
    End Function
    ''' <summary>
    ''' Same user defaulting again, applied to an Occurence before DBHelper.Save.
    ''' </summary>
    Private Function SaveOccurenceWithUserIDFix(ByVal EorF As Occurence) As Occurence
        If EorF.UserId = "" Then
            EorF.UserId = DBHelper.User
        End If
        DBHelper.Save(EorF)
        Return EorF
    End Function

    ''' <summary>
    ''' Runs the uspVendorGetSanctionPointTotal stored procedure with the vendor-ID string and start
    ''' date, and converts its scalar result with CInt. On error it rolls back through modSqlCommand
    ''' and rethrows through Common.Utilities.Rethrow. The connection is closed through
    ''' modSqlCommand.Close on every path.
    ''' </summary>
    Public Function GetSanctionPointTotal(Optional ByVal pVendorIDs As String = Nothing, Optional ByVal pStartDate As DateTime = #12:00:00 PM#) As Integer
        Try
            Using cmd As New SqlClient.SqlCommand("dbo.uspVendorGetSanctionPointTotal")
                cmd.CommandType = CommandType.StoredProcedure


                modSqlCommand.AddParameter(cmd, "@pVendorIDs", pVendorIDs)
                modSqlCommand.AddParameter(cmd, "@pStartDate", pStartDate)

                Return CInt(modSqlCommand.ExecuteScalar(cmd, DBHelper))

            End Using
        Catch ex As Exception
            modSqlCommand.Rollback(DBHelper)
            Common.Utilities.Rethrow(ex)
        Finally
            modSqlCommand.Close(DBHelper)
        End Try

    End Function

    ''' <summary>
    ''' Assigns real IDs to new monitor areas, marked by a negative MonitorAreaId, and then saves
    ''' the whole collection in one transaction. Numbering continues from the highest existing ID,
    ''' so with a maximum of 7, two new areas get 8 and 9. Areas with zero or positive IDs keep
    ''' them.
    ''' </summary>
    Public Sub SaveMonitorAreas(ByVal MAs As MonitorAreas)
        Try
            ' CAST makes the maximum numeric, so "10" outranks "9" even if the column holds text.
            Dim sql As String = "select max(CAST( monitorAreaID as int)) as Max " & _
                                " from monitorarea"

            Dim maxAreaId As Integer = 0

            Using cmd As New SqlClient.SqlCommand(sql, DBHelper.DatabaseConnection)

                cmd.CommandType = CommandType.Text

                Using reader As SqlClient.SqlDataReader = cmd.ExecuteReader()

                    ' An empty table returns DBNull, which leaves maxAreaId at 0, so the first new
                    ' area gets 1.
                    If reader.Read() AndAlso Not reader.IsDBNull(0) Then
                        maxAreaId = reader(0)
                    End If

                End Using

            End Using

            ' The transaction starts only after the reader has been disposed, so the connection is
            ' free for the save. If the save fails, the areas keep the IDs assigned below even
            ' though the rows are rolled back.
            DBHelper.BeginTrans()

            For Each MA As MonitorArea In MAs
                If MA.MonitorAreaId < 0 Then
                    maxAreaId = maxAreaId + 1
                    MA.MonitorAreaId = maxAreaId
                End If

            Next

            DBHelper.Save(MAs)
            DBHelper.CommitTrans()

        Catch ex As Exception
            DBHelper.RollbackTrans()
            Throw ex
        Finally
            If Not DBHelper.inTransaction AndAlso _
            DBHelper.DatabaseConnection.State = Data.ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Sub
End Class
