Imports System.Net.Mail
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.DataAccess.SQLServer
Imports System.Data.SqlTypes
Imports System.Data.SqlClient
Imports WIC.Common

Partial Public Class ParticipantManager
    Inherits BusinessManagerBase

#Region " Fields "


#End Region

#Region "Constants"
#End Region

    ' get list of state and agency programs
    Public Function GetProgramOrganizations(ByVal programLevel As String) As ProgramOrganizations
        Try
            Dim statePrograms As New ProgramOrganizations
            Dim agencyPrograms As New ProgramOrganizations
            Dim clinicPrograms As New ProgramOrganizations
            Dim allPrograms As New ProgramOrganizations
            ' Each mapping returns one level. The level code is stamped afterwards because the
            ' search does not set it.
            DBHelper.Search(Mapping.StateProgramOrganizationMapping.GetMappings, statePrograms)
            For Each statePrgm As ProgramOrganization In statePrograms
                statePrgm.ProgramLevel = State
            Next

            ' filter, only select agency level programs
            DBHelper.Search(Mapping.AgencyProgramOrganizationMapping.GetMappings, agencyPrograms)
            For Each agyPrgm As ProgramOrganization In agencyPrograms
                agyPrgm.ProgramLevel = "A"
            Next

            ' filter, only select clinic level programs
            DBHelper.Search(Mapping.ClinicProgramOrganizationMapping.GetMappings, clinicPrograms)
            For Each clnPrgm As ProgramOrganization In clinicPrograms
                clnPrgm.ProgramLevel = "C"
            Next
            ' Combine the lists  
            allPrograms.AddRange(statePrograms)
            allPrograms.AddRange(agencyPrograms)
            allPrograms.AddRange(clinicPrograms)

            Return allPrograms
        Catch
            Throw
        Finally
            ' The connection is closed only when no transaction is open, so a caller's transaction
            ' keeps its connection across this call.
            If DBHelper.inTransaction = False Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function

    Public Function GetAgencyProgramLocations(ByVal programId As String) As AgencyProgramLocations
        Dim filters As New Filters
        Dim programLocations As New AgencyProgramLocations
        Try
            filters.Add(New Filter("AgencyProgramId", OperatorType.Equal, programId), ComparerType.And_)
            DBHelper.Search(Mapping.AgencyProgramLocationMapping.GetMappings, programLocations, filters)
            Return programLocations
        Catch
            Throw
        Finally
            If DBHelper.inTransaction = False Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function

    Public Function GetClinicProgramLocations(ByVal programId As String) As ClinicProgramLocations
        Dim filters As New Filters
        Dim programLocations As New ClinicProgramLocations
        Try
            filters.Add(New Filter("ClinicProgramId", OperatorType.Equal, programId), ComparerType.And_)
            DBHelper.Search(Mapping.ClinicProgramLocationMapping.GetMappings, programLocations, filters)
            Return programLocations
        Catch
            Throw
        Finally
            If DBHelper.inTransaction = False Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function

  
    ''' <summary>
    ''' Returns a list of local agencies that are in the midst of certifying and do not have all of their clinics updated
    '''     with Certifying Organization Codes (2017).  This method is intended to be run in WIC.Local.
    ''' </summary>
    ''' <param name="databaseServer"></param>
    ''' <param name="databaseName"></param>
    ''' <param name="userId"></param>
    ''' <param name="password"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function CheckForMissingLADCodes(ByVal databaseServer As String, _
                                  ByVal databaseName As String, _
                                  ByVal userId As String, _
                                  ByVal password As String) As DataTable

        ' This stays an empty table when the procedure returns anything other than exactly one
        ' result set. It becomes Nothing when the connection check fails or an error is rethrown.
        ' The USDA connection is closed and the helper cleared when this method ends, so the
        ' next call builds a fresh helper from its own arguments.
        Dim table As New DataTable

        ' check for connectivity to USDA database
        Dim msg As String = ""
        Try
            Try
                ' The pool option is added to the server argument, so it reaches the helper as
                ' part of that value.
                msg = CheckUSDADatabase(databaseServer & "; Min Pool Size=20", _
                                        databaseName, _
                                        userId, _
                                        password)

                ' it worked!
            Catch ex As Exception
                ' failed to connect with specified credentials, show the error
                MsgBox(ex.Message)
                ' Connection errors are shown and swallowed here. Whether the call goes on depends
                ' only on whether mUSDADbHelper was set.
                MsgBox(ex.StackTrace)

            End Try

            ' did we connect to the database?
            If mUSDADbHelper Is Nothing Then
                ' no, treat this as an error
                Throw New Exception("Could not connect to the database")
            Else

                ' was there any problem connecting to USDA database?
                If (msg.Length = 0) And _
                    (mUSDADbHelper.State = ConnectionState.Open) Then

                    ' get our start year for program year searches
                    Dim startYear As Integer = DateTime.Today.Year
                    If startYear Mod 2 = 1 Then startYear = startYear - 1
                    ' The program year is the current even year followed by "04". For example, in
                    ' 2025 it becomes 2024 and then "202404"; in 2026 it is "202604".
                    Dim programYear As String = startYear.ToString + "04"

                    ' build the stored procedure call
                    Dim callString As String = "EXEC dbo.uspGetMissingPC20XXAgencies '" + programYear + "'"

                    ' execute the command, request a data table as the result
                    Dim ds As DataSet = mUSDADbHelper.ExecuteDataSet(callString)

                    ' if the result was successful, set our table variable named copy the result 
                    If ds.Tables.Count = 1 Then

                        ' Only a single result set is accepted. Zero or several leave the empty
                        ' table in place rather than Nothing.
                        table = ds.Tables(0)

                    End If

                Else
                    ' yes, return Nothing
                    table = Nothing

                End If

            End If

        Catch ex As Exception
            ' something went wrong, clear the result and rethrow
            table = Nothing
            Throw

        Finally

            If mUSDADbHelper IsNot Nothing AndAlso mUSDADbHelper.DatabaseConnection.State = ConnectionState.Open Then
                mUSDADbHelper.DatabaseConnection.Close()
            End If
            mUSDADbHelper = Nothing

        End Try

        ' return our result (possibly Nothing)
        Return table

    End Function


    ''' <summary>
    ''' Returns our list of state use captions.
    ''' </summary>
    ''' <param name="databaseServer"></param>
    ''' <param name="databaseName"></param>
    ''' <param name="userId"></param>
    ''' <param name="password"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function GetUSDAData(ByVal databaseServer As String, _
                                  ByVal databaseName As String, _
                                  ByVal userId As String, _
                                  ByVal password As String) As DataTable

        Dim table As New DataTable

        Try

            Dim msg As String = ""

            ' check for connectivity to USDA database
            Try
                msg = CheckUSDADatabase(databaseServer & "; Min Pool Size=20", _
                                        databaseName, _
                                        userId, _
                                        password)

                ' did we connect to the database?
                If mUSDADbHelper Is Nothing Then

                    ' This is thrown inside the inner Try, so the inner Catch clears the table and
                    ' rethrows. The Finally below still runs.
                    Throw New Exception("Could not connect to the database")

                End If

                ' was there any problem connecting to USDA database?
                If (msg.Length = 0) And _
                    (mUSDADbHelper.State = ConnectionState.Open) Then

                    ' get our start year for program year searches
                    Dim startYear As Integer = DateTime.Today.Year
                    If startYear Mod 2 = 1 Then startYear = startYear - 1
                    ' This is the same even-year rule as in CheckForMissingLADCodes, so 2025 gives
                    ' "202404". Keep the two methods in step so both procedures query the same
                    ' program year.
                    Dim programYear As String = startYear.ToString + "04"

                    ' build the stored procedure call
                    Dim callString As String = "EXEC dbo.uspGetUSDAData '" + programYear + "'"

                    ' execute the command, request a data table as the result
                    Dim ds As DataSet = mUSDADbHelper.ExecuteDataSet(callString)

                    ' if the result was successful, set our table variable named copy the result 
                    If ds.Tables.Count = 1 Then

                        ' Only a single result set is accepted. Otherwise the caller gets the
                        ' empty table created at the start.
                        table = ds.Tables(0)

                    End If

                Else

                    ' yes, return Nothing
                    table = Nothing

                End If

            Catch ex As Exception

                ' something went wrong, clear the result and rethrow
                table = Nothing
                Throw

            End Try


        Finally

            ' The connection is closed and the helper dropped on every path, including errors. The
            ' next USDA call then builds a fresh helper from its own arguments.
            If mUSDADbHelper IsNot Nothing AndAlso mUSDADbHelper.DatabaseConnection.State = ConnectionState.Open Then
                mUSDADbHelper.DatabaseConnection.Close()
            End If
            ' This is what lets CheckUSDADatabase create a new helper on the next call.
            mUSDADbHelper = Nothing

        End Try

        ' return the table
        Return table

    End Function

    Public Function CheckUSDADatabase(ByVal databaseServer As String, _
                                      ByVal databaseName As String, _
                                      ByVal userId As String, _
                                      ByVal password As String) As String

        Try

            ' create our new connection
            If mUSDADbHelper Is Nothing Then
                ' The helper is built only when none exists. If one already exists, these
                ' arguments are not used.
                mUSDADbHelper = New SQLServerHelper(databaseServer, _
                                                    System.Threading.Thread.CurrentPrincipal.Identity.Name, _
                                                    databaseName, _
                                                    userId, _
                                                    password)
                ' The timeout is set only when the helper is created, so a reused helper keeps
                ' whatever value it has.
                mUSDADbHelper.ExecutionTimeOut = 900
            End If

            ' result message is always blank, either this succeeds or throws
            Return String.Empty

        Catch ex As System.Reflection.TargetInvocationException

            ' something went wrong, re-throw the exception so caller can catch and
            ' determine what the problem is.
            Throw

        Catch ex As System.Data.SqlClient.SqlException

            ' something went wrong, re-throw the exception so caller can catch and
            ' determine what the problem is.
            Throw

        Catch ex As Exception

            ' fatal exception
            Throw

        End Try

    End Function

    Public Function IsOrganizationInUse(ByVal organizationId As Integer) As Boolean

        Dim filters As New Filters
        Dim referalContactItems As New ReferralContactItems
        Dim returnValue As Boolean = False
        Try
            filters.Add(New Filter("OrganizationId", OperatorType.Equal, organizationId), ComparerType.And_)
            DBHelper.Search(Mapping.ReferralContactItemMapping.GetMappings, referalContactItems, filters)
            ' Any referral contact item that points at the organization counts as in use, so the
            ' result is True even for a single row.
            If referalContactItems.Count > 0 Then
                returnValue = True
                Return returnValue
            Else
                Return returnValue
            End If
        Catch
            Throw
        Finally
            If DBHelper.inTransaction = False Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then DBHelper.DatabaseConnection.Close()
            End If
        End Try

    End Function


    Public Function IsMedicalClinicInUse(ByVal MedicalClinicID As Integer) As Boolean
        Dim strSQL As String

        Dim iCount As Integer = 0
        Try

            ' A clinic is in use when at least one MEMBER row references it. A count of zero means
            ' it may be deleted.
            strSQL = "SELECT COUNT(STATEWICID) FROM MEMBER WHERE MEDICALCLINICID = " & MedicalClinicID

            iCount = CType(DBHelper.ExecuteScalar(strSQL), Integer)
            Return (iCount > 0)  'If the number of lead or follow up is > 0 -> Delete is Not allowed

        Catch
            Throw
        Finally
            If DBHelper.inTransaction = False Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then DBHelper.DatabaseConnection.Close()
            End If
        End Try

    End Function

    Public Function IsMedicalProviderInUse(ByVal MedicalProviderID As Integer) As Boolean
        Dim strSQL As String

        Dim iCount As Integer = 0
        Try

            ' This is the same rule as for clinics: at least one MEMBER row with this provider
            ' means in use.
            strSQL = "SELECT COUNT(STATEWICID) FROM MEMBER WHERE MEDICALPROVIDERID = " & MedicalProviderID

            iCount = CType(DBHelper.ExecuteScalar(strSQL), Integer)
            Return (iCount > 0)  'If the number of lead or follow up is > 0 -> Delete is Not allowed

        Catch
            Throw
        Finally
            If DBHelper.inTransaction = False Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then DBHelper.DatabaseConnection.Close()
            End If
        End Try

    End Function

#Region "Local Use Caption"
    Public Function DoesLocalUseCaptionHaveAnswersRecorded(ByVal localUseCaption As LocalUseCaption) As Boolean
        Dim sqlParmCaptionID As SqlParameter
        Dim nRecs As Integer
        Dim cmdText As String = ""
        Try
            'Note -- make sure the parameter lengths match those of the stored procedure
            Using sqlCmd As New SqlCommand("uspDoesLocalUseCaptionHaveAnswersRecorded", CType(DBHelper.DatabaseConnection, SqlConnection))
                sqlCmd.CommandType = CommandType.StoredProcedure

                'Parameter 1: Local Use Caption
                sqlParmCaptionID = New SqlParameter("@CaptionID", SqlDbType.Decimal)
                With sqlParmCaptionID
                    .Precision = LeadThreholdValue
                    .Scale = 0
                    .Value = localUseCaption.CaptionId
                End With
                sqlCmd.Parameters.Add(sqlParmCaptionID)

                cmdText = DBUtil.BuildSQLLogStringFromCmd(sqlCmd)
                nRecs = 0
                ' Any count above zero means answers are recorded and the caption must not be
                ' deleted.
                nRecs = CType(sqlCmd.ExecuteScalar, Integer)
                cmdText = cmdText & " nRecs: " & nRecs

                Return (nRecs > 0)  'If the number of lead or follow up is > 0 -> Delete is Not allowed
            End Using
        Catch
            Throw
        Finally
            If DBHelper.inTransaction = False Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then DBHelper.DatabaseConnection.Close()
            End If
        End Try

    End Function

#End Region

    Public Sub DeleteLocalUseCaption(ByVal localUseCaption As LocalUseCaption)
        Dim strSQL As String


        Try

            ' Gets rid of the child records
            Dim delLocalUseCaption As New LocalUseCaption

            ' Any memberothinfo row whose six local caption slots hold this id is deleted as a
            ' whole row. That includes whatever the row holds in its other slots.
            strSQL = "delete from memberothinfo where (localCaptionId1 = '" & localUseCaption.CaptionId & _
                                                    "') or (localCaptionId2 = '" & localUseCaption.CaptionId & _
                                                    "') or (localCaptionId3 = '" & localUseCaption.CaptionId & _
                                                    "') or (localCaptionId4 = '" & localUseCaption.CaptionId & _
                                                    "') or (localCaptionId5 = '" & localUseCaption.CaptionId & _
                                                    "') or (localCaptionId6 = '" & localUseCaption.CaptionId & "')"
            ' Call this function to delete the local use code
            DBHelper.ExecuteNonQuery(strSQL)
            ' DeleteLocalUseCodes runs and commits its own transaction and closes the connection.
            ' If a later step fails, the rows and codes already removed stay removed.
            DeleteLocalUseCodes(localUseCaption.CaptionId)

            ' Only the key is copied. Load then fills the rest from the database before Delete
            ' runs.
            delLocalUseCaption.CaptionId = localUseCaption.CaptionId

            DBHelper.Load(delLocalUseCaption)

            ' The caption is deleted last, after its memberothinfo rows and its codes.
            DBHelper.Delete(delLocalUseCaption)
        Catch
            Throw
        Finally
            If DBHelper.inTransaction = False Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Sub

    Public Function DeleteConfirmStateUseCaption(ByVal stateUseCaption As StateUseCaption) As Boolean

        Dim strSQL As String = ""

        Try

            ' Three counts are summed into one scalar: memberothinfo slots, codes under this
            ' caption, and caption history. Any total above zero returns True, which means delete
            ' is not allowed.
            strSQL = "SELECT ( "
            ' First count the number of lead use fields
            strSQL = strSQL + "Select count(*) from memberothinfo where (StateCaptionId1 = '" & stateUseCaption.CaptionId & _
                                                    "') or (stateCaptionId2 = '" & stateUseCaption.CaptionId & _
                                                    "') or (stateCaptionId3 = '" & stateUseCaption.CaptionId & _
                                                    "') or (stateCaptionId4 = '" & stateUseCaption.CaptionId & _
                                                    "') or (stateCaptionId5 = '" & stateUseCaption.CaptionId & _
                                                    "') or (stateCaptionId6 = '" & stateUseCaption.CaptionId & "')"
            strSQL = strSQL + " ) + ( "
            ' if the caption is used as a controlling caption in another use code, don't let it be deleted.
            strSQL = strSQL + " SELECT COUNT(*) FROM StateUseCode WHERE CaptionID = " & stateUseCaption.CaptionId & " "
            strSQL = strSQL + " ) + ( "
            ' Count any history records for this caption
            strSQL = strSQL + " SELECT COUNT(*) FROM StateUseCaptionHistory WHERE CaptionID = " & stateUseCaption.CaptionId & " "
            strSQL = strSQL + " )"

            ' If there is at least one lead or follow up, return true, delete is not allowed
            If DBHelper.ExecuteScalar(strSQL) > 0 Then
                Return True
            Else
                Return False
            End If

        Catch
            Throw
        Finally
            If DBHelper.inTransaction = False Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then DBHelper.DatabaseConnection.Close()
            End If
        End Try

    End Function

    Public Function DeleteConfirmStateUseCode(ByVal stateUseCode As StateUseCode) As Boolean

        Dim strSQL As String = ""

        Try

            ' Two counts are summed: memberothinfo value slots and code history. Unlike the
            ' caption check, no other table is consulted.
            strSQL = "SELECT ( "
            ' First count the number of lead use fields
            strSQL = strSQL + "Select count(*) from memberothinfo where (StateValueId1 = '" & stateUseCode.ValueId & _
                                                    "') or (stateValueId2 = '" & stateUseCode.ValueId & _
                                                    "') or (stateValueId3 = '" & stateUseCode.ValueId & _
                                                    "') or (stateValueId4 = '" & stateUseCode.ValueId & _
                                                    "') or (stateValueId5 = '" & stateUseCode.ValueId & _
                                                    "') or (stateValueId6 = '" & stateUseCode.ValueId & "')"
            strSQL = strSQL + " ) + ( "
            ' Count any history records for this value
            strSQL = strSQL + " SELECT COUNT(*) FROM StateUseCodeHistory WHERE ValueID = " & stateUseCode.ValueId & " "
            strSQL = strSQL + " )"

            ' If there is at least one lead or follow up, return true, delete is not allowed
            If DBHelper.ExecuteScalar(strSQL) > 0 Then
                Return True
            Else
                Return False
            End If

        Catch
            Throw
        Finally
            If DBHelper.inTransaction = False Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then DBHelper.DatabaseConnection.Close()
            End If
        End Try

    End Function

    Public Function DeleteConfirmLocalUseCaption(ByVal LocalUseCaption As LocalUseCaption) As Boolean

        Dim strSQL As String = ""

        Try
            ' This mirrors DeleteConfirmStateUseCaption for the local tables. The sum of
            ' memberothinfo slots, codes under this caption and caption history decides the
            ' result.
            strSQL = "SELECT ( "
            ' First count the number of lead use fields
            strSQL = strSQL + "Select count(*) from memberothinfo where (LocalCaptionId1 = '" & LocalUseCaption.CaptionId & _
                                                    "') or (LocalCaptionId2 = '" & LocalUseCaption.CaptionId & _
                                                    "') or (LocalCaptionId3 = '" & LocalUseCaption.CaptionId & _
                                                    "') or (LocalCaptionId4 = '" & LocalUseCaption.CaptionId & _
                                                    "') or (LocalCaptionId5 = '" & LocalUseCaption.CaptionId & _
                                                    "') or (LocalCaptionId6 = '" & LocalUseCaption.CaptionId & "')"
            strSQL = strSQL + " ) + ( "
            ' if the caption is used as a controlling caption in another use code, don't let it be deleted.
            strSQL = strSQL + " SELECT COUNT(*) FROM LocalUseCode WHERE CaptionID = " & LocalUseCaption.CaptionId & " "
            strSQL = strSQL + " ) + ( "
            ' Count any history records for this caption
            strSQL = strSQL + " SELECT COUNT(*) FROM LocalUseCaptionHistory WHERE CaptionID = " & LocalUseCaption.CaptionId & " "
            strSQL = strSQL + " )"

            ' If there is at least one lead or follow up, return true, delete is not allowed
            If DBHelper.ExecuteScalar(strSQL) > 0 Then
                Return True
            Else
                Return False
            End If

        Catch
            Throw
        Finally
            If DBHelper.inTransaction = False Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then DBHelper.DatabaseConnection.Close()
            End If
        End Try

    End Function

    Public Function DeleteConfirmLocalUseCode(ByVal LocalUseCode As LocalUseCode) As Boolean

        Dim strSQL As String = ""

        Try
            ' The memberothinfo value slots and code history are summed. True means the code must
            ' not be deleted.
            strSQL = "SELECT ( "
            ' First count the number of lead use fields
            strSQL = strSQL + "Select count(*) from memberothinfo where (LocalValueId1 = '" & LocalUseCode.ValueId & _
                                                    "') or (LocalValueId2 = '" & LocalUseCode.ValueId & _
                                                    "') or (LocalValueId3 = '" & LocalUseCode.ValueId & _
                                                    "') or (LocalValueId4 = '" & LocalUseCode.ValueId & _
                                                    "') or (LocalValueId5 = '" & LocalUseCode.ValueId & _
                                                    "') or (LocalValueId6 = '" & LocalUseCode.ValueId & "')"
            strSQL = strSQL + " ) + ( "
            ' Count any history records for this value
            strSQL = strSQL + " SELECT COUNT(*) FROM LocalUseCodeHistory WHERE ValueID = " & LocalUseCode.ValueId & " "
            strSQL = strSQL + " )"

            ' If there is at least one lead or follow up, return true, delete is not allowed
            If DBHelper.ExecuteScalar(strSQL) > 0 Then
                Return True
            Else
                Return False
            End If

        Catch
            Throw
        Finally
            If DBHelper.inTransaction = False Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then DBHelper.DatabaseConnection.Close()
            End If
        End Try

    End Function

    Public Sub DeleteLocalUseCodes(ByVal localUseCaptionId As Integer)
        Try
            ' Every code under the caption is deleted in one transaction, so either all of them go
            ' or none do.
            DBHelper.BeginTrans()

            Dim filters As New Filters
            Dim useCode As LocalUseCode
            Dim localUseCodes As New LocalUseCodes

            ' When no codes exist under the caption, the loop does nothing and an empty
            ' transaction is committed.
            filters.Add(New Filter("CaptionId", OperatorType.Equal, localUseCaptionId), ComparerType.And_)
            DBHelper.Search(Mapping.LocalUseCodeMapping.GetMappings, localUseCodes, filters)

            For i As Integer = 0 To localUseCodes.Count - 1
                useCode = New LocalUseCode
                ' A fresh object carrying only the key is loaded, then deleted.
                useCode.ValueId = localUseCodes(i).ValueId
                DBHelper.Load(useCode)

                DBHelper.Delete(useCode)
            Next
            DBHelper.CommitTrans()
        Catch ex As Exception
            ' A failure on any code rolls back every delete in this call before the error is
            ' rethrown.
            DBHelper.RollbackTrans()
            Throw
        Finally
            ' This closes the connection unconditionally, unlike the other methods, which close
            ' only outside a transaction.
            If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Sub

    Public Sub DeleteLocalUseCode(ByVal localUseCode As LocalUseCode)
        Dim strSQL As String

        Try

            Dim delLocalUseCode As New LocalUseCode

            ' Any memberothinfo row holding this value in one of its six local value slots is
            ' deleted as a whole row.
            strSQL = "delete from memberothinfo where (localValueId1 = '" & localUseCode.ValueId & _
                                                    "') or (localValueId2 = '" & localUseCode.ValueId & _
                                                    "') or (localValueId3 = '" & localUseCode.ValueId & _
                                                    "') or (localValueId4 = '" & localUseCode.ValueId & _
                                                    "') or (localValueId5 = '" & localUseCode.ValueId & _
                                                    "') or (localValueId6 = '" & localUseCode.ValueId & "')"


            ' Call this function to delete the local use code
            DBHelper.ExecuteNonQuery(strSQL)

            ' Only the key is copied. Load fills the object from the database before Delete runs.
            delLocalUseCode.ValueId = localUseCode.ValueId

            DBHelper.Load(delLocalUseCode)

            ' The code is deleted after the memberothinfo rows that reference it.
            DBHelper.Delete(delLocalUseCode)

        Catch
            Throw
        Finally
            If DBHelper.inTransaction = False Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Sub

End Class
