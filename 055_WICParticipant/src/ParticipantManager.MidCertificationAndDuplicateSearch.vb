' Database access for participant work in three areas: the prescription expiration report, the
' mid-certification assessment records (read, create, update, delete and recreate), and
' duplicate-participant lookups. Every method runs its SQL through the shared DBHelper connection,
' and a command joins DBHelper's open transaction whenever one exists. The two write methods open
' and commit their own transaction only when no transaction is open. Several methods build on
' others here: DeleteMidCertificationAssessmentRecord goes through
' UpdateMidCertificationAssessment, RecreateMidCertificationAssessmentRecord goes through
' CreateMidCertificationRecord, and the cert-history lookup hands its ID and type to
' GetCertHistoryControl. Report and duplicate results are renamed after typed dataset classes so
' that callers and Merge can find the tables by those names.
Imports WIC.CaseloadMgmt
Imports System.Data.SqlClient
Imports DraleniaException = DRALENIA.BPDS.DataAccess.DraleniaException
Imports System.Data.SqlTypes

Partial Public Class ParticipantManager
    Inherits WIC.Common.BusinessManagerBase

#Region "Medical Prescriptions Rx Expiration Report - 2.26.17091.1834"

    ''' <summary>
    ''' Returns the Medical Prescriptions Rx Expiration Report data in dataset.
    ''' </summary>
    ''' <param name="pStartDate">Start Date.</param>
    ''' <param name="pEndDate">End Date.</param>
    ''' <param name="pGranteeIDs">Grantee List separated by commas.</param>
    ''' <param name="pAgencyIDs">Agency list separated by commas.</param>
    ''' <param name="pServiceSiteIDs">Service Site list separated by commas.</param>
    ''' <param name="pReturnSpecialFormulaItems">Filter flag to specify only Special Formula Items should be returned.</param>
    ''' <param name="pReturnFoodItems">Filter flag to specify only Food Items should be returned.</param>
    ''' <param name="pExcelOutput">Flag to specify, Excel output which will return all demographic columns in a single value.</param>
    ''' <returns>The Medical Prescriptions Rx Expiration data dataset.</returns>
    ''' <remarks></remarks>
    Public Function GetMedicalPrescriptionsRxExpirationReportData( _
        Optional ByVal pStartDate As Date = Nothing, _
        Optional ByVal pEndDate As Date = Nothing, _
        Optional ByVal pGranteeIDs As String = Nothing, _
        Optional ByVal pAgencyIDs As String = Nothing, _
        Optional ByVal pServiceSiteIDs As String = Nothing, _
        Optional ByVal pReturnSpecialFormulaItems As Boolean = False, _
        Optional ByVal pReturnFoodItems As Boolean = False, _
        Optional ByVal pExcelOutput As Boolean = False) As DataSet

        ' The procedure gets a 300-second timeout because the report can scan a wide date range
        ' across many grantees, agencies and sites.
        Try
            Using cmd As New SqlCommand("[dbo].[uspReportGetMedicalPrescriptionsRxExpiration]")
                cmd.CommandType = CommandType.StoredProcedure
                cmd.CommandTimeout = 300

                ' Optional dates default to Nothing, which for Date is Date.MinValue, so a
                ' parameter is sent only when the caller gave a real date. An omitted argument
                ' leaves the parameter out of the call entirely.
                If pStartDate > Date.MinValue Then
                    cmd.Parameters.Add("@pStartDate", SqlDbType.DateTime).Value = pStartDate
                End If

                If pEndDate > Date.MinValue Then
                    cmd.Parameters.Add("@pEndDate", SqlDbType.DateTime).Value = pEndDate
                End If

                ' An empty or Nothing ID list is treated the same as not filtering, and the
                ' parameter is not added at all.
                If Not String.IsNullOrEmpty(pGranteeIDs) Then
                    cmd.Parameters.Add("@pGranteeIDs", SqlDbType.VarChar).Value = pGranteeIDs
                End If

                If Not String.IsNullOrEmpty(pAgencyIDs) Then
                    cmd.Parameters.Add("@pAgencyIDs", SqlDbType.VarChar).Value = pAgencyIDs
                End If

                If Not String.IsNullOrEmpty(pServiceSiteIDs) Then
                    cmd.Parameters.Add("@pServiceSiteIDs", SqlDbType.VarChar).Value = pServiceSiteIDs
                End If

                ' In VB, True converts to -1, so True And 1 gives 1 and False And 1 gives 0. CByte
                ' therefore always sends 0 or 1 to the bit parameter.
                cmd.Parameters.Add("@pReturnSpecialFormulaItems", SqlDbType.Bit).Value = CByte(pReturnSpecialFormulaItems And 1)
                cmd.Parameters.Add("@pReturnFoodItems", SqlDbType.Bit).Value = CByte(pReturnFoodItems And 1)
                cmd.Parameters.Add("@pExcelOutput", SqlDbType.Bit).Value = CByte(pExcelOutput And 1)

                Dim ds As DataSet = Nothing
                ' The two branches run the same query. The only difference is that inside a
                ' caller's transaction the command must carry that transaction, or the query would
                ' not see the caller's uncommitted work.
                If DBHelper.inTransaction Then
                    cmd.Transaction = DBHelper.Transaction
                    ds = DBUtil.ExecuteDataSet(cmd, DBHelper.DatabaseConnection)
                Else
                    ds = DBUtil.ExecuteDataSet(cmd, DBHelper.DatabaseConnection)
                End If

                'Here lets name the Dataset and Data Table to the name that we expect.
                If (Not ds Is Nothing) Then
                    ds.DataSetName = GetType(MedicalPrescriptionListItems).Name
                    If (ds.Tables.Count > 0) Then
                        ds.Tables(0).TableName = GetType(MedicalPrescriptionListItem).Name
                    End If
                End If

                Return ds

            End Using

        Catch ex As Exception
            ' Any failure rolls back through DBUtil and is rethrown with its original stack, and
            ' the Finally block closes the helper on both success and failure.
            DBUtil.Rollback(DBHelper)
            Throw
        Finally
            DBUtil.Close(DBHelper)
        End Try

    End Function

#End Region

#Region "MidCertification Assessment - 2.22.15066.0935"


    ''' <summary>
    ''' Get the CertHistoryAccessID for a given WicId
    ''' </summary>
    ''' <returns>certID</returns>
    ''' <remarks></remarks>

    Public Function GetParticipantCertHistoryControl(ByVal StateWicId As String) As WIC.Participant.CertHistoryControl
        ' If the lookup returns no row, the method returns the empty CertHistoryControl
        ' constructed here, not Nothing.
        Dim certHistoryAccessID As System.Int32
        Dim certHistoryType As String
        Dim ds As System.Data.DataSet = New System.Data.DataSet()
        Dim certHistoryControl As CertHistoryControl = New CertHistoryControl
        Try
            ' This is a text command that EXECs the procedure, so CommandType stays at its default
            ' of Text and @StateWicId is bound by name in the statement.
            Dim strSql As String = "EXEC dbo.uspGetCurrentCertHistoryCertIDandType @StateWicId"

            Using cmd As New SqlCommand(strSql)
                ' If() turns a Nothing ID into an empty string. A parameter whose Value is Nothing
                ' counts as not supplied in ADO.NET and would make the EXEC fail.
                cmd.Parameters.Add("@StateWicId", SqlDbType.VarChar).Value = If(StateWicId, String.Empty)
                If DBHelper.inTransaction Then
                    cmd.Transaction = DBHelper.Transaction
                End If
                ds = DBUtil.ExecuteDataSet(cmd, DBHelper.DatabaseConnection)
            End Using

            ' Only the first row is used. The access ID and type it holds are passed on to
            ' GetCertHistoryControl, which builds the object that is returned.
            If Not ds Is Nothing AndAlso ds.Tables.Count > 0 AndAlso ds.Tables(0).Rows.Count > 0 Then
                certHistoryAccessID = Convert.ToInt32(ds.Tables(0).Rows(0).Item("CertHistoryAccessID"))
                certHistoryType = Convert.ToString(ds.Tables(0).Rows(0).Item("CertHistoryType"))

                certHistoryControl = Me.GetCertHistoryControl(certHistoryAccessID, certHistoryType)
            End If
        Catch ex As Exception
            Throw ex
        Finally
            ' The connection is closed only when no transaction is open, so a caller's transaction
            ' keeps its connection open for later steps.
            If DBHelper.inTransaction = False Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If
        End Try

        Return certHistoryControl

    End Function

    ''' <summary>
    ''' Creates MidCert due record.
    ''' </summary>
    ''' <returns>nothing</returns>
    ''' <remarks>nothing</remarks>
    Public Sub CreateMidCertificationRecord(ByVal certID As Integer, ByVal mcaDueInMonths As Integer, ByVal userID As String, _
                                            ByVal timeStamp As String, ByVal machineID As String, ByVal agencyID As String, ByVal serviceSiteID As String, Optional ByVal infantRecert30Days As Boolean = False)
        Dim cmd As SqlClient.SqlCommand = Nothing
        Dim nextMidCertificationID As Integer
        Dim nextCertHistoryID As Integer

        Dim numberOfCertStepsToBeAdded As Integer = 0
        nextCertHistoryID = 0
        nextMidCertificationID = 0

        '
        ' get next certificationID,CertStepID
        '
        nextMidCertificationID = Me.GetNextMidCertificationID(userID, machineID, 1)

        ' The step count returned here tells GetNextCertHistoryID how many cert-history IDs to
        ' reserve for the steps the procedure adds. The first reserved ID is sent as
        ' @next_cert_history_id.
        numberOfCertStepsToBeAdded = GetNumberOfCertStepsToBeAdded()
        nextCertHistoryID = Me.GetNextCertHistoryID(userID, machineID, numberOfCertStepsToBeAdded)

        Try
            cmd = New SqlClient.SqlCommand("dbo.uspCreateMidCertificationRecord")
            cmd.CommandType = CommandType.StoredProcedure

            ' The procedure creates the assessment due mcaDueInMonths after the certification
            ' identified by certID. The pre-reserved IDs go with it, so the procedure does not
            ' allocate IDs itself.
            cmd.Parameters.Add("@cert_id", SqlDbType.Int).Value = certID
            cmd.Parameters.Add("@mca_due_in_months", SqlDbType.Int).Value = mcaDueInMonths
            cmd.Parameters.Add("@machine_id", SqlDbType.VarChar, 100).Value = machineID
            cmd.Parameters.Add("@user_id", SqlDbType.VarChar, 20).Value = userID
            ' The timestamp sent is the current server time as a string, taken when the command is
            ' built.
            cmd.Parameters.Add("@timestamp", SqlDbType.VarChar, 50).Value = Date.Now.ToString
            cmd.Parameters.Add("@next_mid_certification_id", SqlDbType.Int, 8).Value = nextMidCertificationID
            cmd.Parameters.Add("@next_cert_history_id", SqlDbType.Int, 8).Value = nextCertHistoryID
            cmd.Parameters.Add("@agency_id", SqlDbType.VarChar, 3).Value = agencyID
            cmd.Parameters.Add("@service_site_id", SqlDbType.VarChar, 3).Value = serviceSiteID
            cmd.Parameters.Add("@infant_30_days", SqlDbType.Bit, 1).Value = infantRecert30Days

            ' Inside a caller's transaction, the insert joins it and the commit is left to the
            ' caller. Otherwise the method opens a transaction just for this write and commits it
            ' right after, so the record is not left half-written.
            If DBHelper.inTransaction Then
                cmd.Transaction = DBHelper.Transaction
                DBUtil.ExecuteNonQuery(cmd, DBHelper.DatabaseConnection)
            Else
                cmd.Transaction = DBHelper.BeginTrans()
                DBUtil.ExecuteNonQuery(cmd, DBHelper.DatabaseConnection)
                DBHelper.CommitTrans()
            End If

        Catch ex As Exception
            DBUtil.Rollback(DBHelper)
            Throw
        Finally
            DBUtil.Close(DBHelper)
            ' The command is not in a Using block, so it is disposed here after the helper is
            ' closed. It may be Nothing if the constructor itself failed.
            If (cmd Is Nothing = False) Then
                cmd.Dispose()
            End If
        End Try

    End Sub


    ''' <summary>
    ''' Gets list of Mid Cert Assessment due / Overdue / Completed Participant information.
    ''' </summary>
    ''' <param name="pStartDate">Start Date.</param>
    ''' <param name="pEndDate">End Date.</param>
    ''' <param name="pGranteeIDs">Grantee List separated by commas.</param>
    ''' <param name="pAgencyIDs">Agency list separated by commas.</param>
    ''' <param name="pServiceSiteIDs">Service Site list separated by commas.</param>
    ''' <param name="pWicStatusIDs">WIC Status List.</param>
    ''' <param name="pFilterMode">Mode Filter indicates 0=Show All Due Midcerts(complete and due), 1= Show Only Dues Midcerts, 2 = Show Only Completed Midcerts, 3 = Show Month Missed Mid Certs.</param>
    ''' <returns>The Participant Information for the Mid Cert Assessments In Specified required Dates.</returns>
    ''' <remarks></remarks>
    Public Function GetMidCertAssessmentReportData( _
        Optional ByVal pStartDate As Date = Nothing, _
        Optional ByVal pEndDate As Date = Nothing, _
        Optional ByVal pGranteeIDs As String = Nothing, _
        Optional ByVal pAgencyIDs As String = Nothing, _
        Optional ByVal pServiceSiteIDs As String = Nothing, _
        Optional ByVal pWicStatusIDs As String = Nothing, Optional ByVal pFilterMode As Integer = 0) As DataSet

        Try
            Using cmd As New SqlCommand("[dbo].[uspReportGetMidCertAssessmentData]")
                cmd.CommandType = CommandType.StoredProcedure
                ' This report also uses a 300-second timeout, for the same wide-range scans as the
                ' prescription report.
                cmd.CommandTimeout = 300

                ' As in the prescription report, date and list filters are added only when they
                ' carry a value, so the default call sends none of them.
                If pStartDate > Date.MinValue Then
                    cmd.Parameters.Add("@pStartDate", SqlDbType.DateTime).Value = pStartDate
                End If

                If pEndDate > Date.MinValue Then
                    cmd.Parameters.Add("@pEndDate", SqlDbType.DateTime).Value = pEndDate
                End If

                If Not String.IsNullOrEmpty(pGranteeIDs) Then
                    cmd.Parameters.Add("@pGranteeIDs", SqlDbType.VarChar).Value = pGranteeIDs
                End If

                If Not String.IsNullOrEmpty(pAgencyIDs) Then
                    cmd.Parameters.Add("@pAgencyIDs", SqlDbType.VarChar).Value = pAgencyIDs
                End If

                If Not String.IsNullOrEmpty(pServiceSiteIDs) Then
                    cmd.Parameters.Add("@pServiceSiteIDs", SqlDbType.VarChar).Value = pServiceSiteIDs
                End If

                If Not String.IsNullOrEmpty(pWicStatusIDs) Then
                    cmd.Parameters.Add("@pWicStatusIDs", SqlDbType.VarChar).Value = pWicStatusIDs
                End If

                ' Each mode sends only the flags it needs, and unsent flags are left to the
                ' procedure. For example, mode 2 sends only @pReturnCompletedMidCerts. Mode 0 and
                ' any value outside 1 to 3, such as 7, fall to Case Else and send all three flags.
                Select Case pFilterMode
                    Case 1
                        cmd.Parameters.Add("@pReturnDueMidCerts", SqlDbType.Bit).Value = 1
                    Case 2
                        cmd.Parameters.Add("@pReturnCompletedMidCerts", SqlDbType.Bit).Value = 1
                    Case 3
                        cmd.Parameters.Add("@pReturnMissedMidCerts", SqlDbType.Bit).Value = 1
                    Case Else
                        cmd.Parameters.Add("@pReturnDueMidCerts", SqlDbType.Bit).Value = 1
                        cmd.Parameters.Add("@pReturnCompletedMidCerts", SqlDbType.Bit).Value = 1
                        cmd.Parameters.Add("@pReturnMissedMidCerts", SqlDbType.Bit).Value = 1
                End Select

                Dim ds As DataSet = Nothing
                If DBHelper.inTransaction Then
                    cmd.Transaction = DBHelper.Transaction
                    ds = DBUtil.ExecuteDataSet(cmd, DBHelper.DatabaseConnection)
                Else
                    ds = DBUtil.ExecuteDataSet(cmd, DBHelper.DatabaseConnection)
                End If

                'Here lets name the Dataset and Data Table to the name that we expect.
                If (Not ds Is Nothing) Then
                    ' The dataset is renamed after MidCertAssessmentReportListItems and its first
                    ' table after MidCertAssessmentReportListItem, so consumers can address them
                    ' by type name.
                    ds.DataSetName = GetType(MidCertAssessmentReportListItems).Name
                    If (ds.Tables.Count > 0) Then
                        ds.Tables(0).TableName = GetType(MidCertAssessmentReportListItem).Name
                    End If
                End If

                Return ds

            End Using

        Catch ex As Exception
            ' Same cleanup as the other report: roll back, rethrow, and close in Finally whatever
            ' the outcome.
            DBUtil.Rollback(DBHelper)
            Throw
        Finally
            DBUtil.Close(DBHelper)
        End Try

    End Function



    ''' <summary>
    ''' Gets the mid certification assessment records which are not completed(start date is blank).
    ''' Need either the state wic id or the midcertificationid
    ''' </summary>
    ''' <param name="StateWicId"></param>
    ''' <param name="MidCertificationId"></param>
    ''' <returns>mid certification assessment dataset</returns>
    ''' <remarks>this can be used to show the incomplete mid certifications for display in search. This should
    ''' be used for CreateMidCert = false or LegacyCert = true </remarks>
    Public Function GetMidCertificationAssessment(Optional ByVal StateWicId As String = Nothing, Optional ByVal MidCertificationId As Integer = 0) As MidCertificationAssessment
        ' ma starts as an empty assessment, so a search that finds no row returns an object with
        ' default values, not Nothing.
        Dim dsMidCertAssessment As DataSet = New DataSet()
        Dim ma As MidCertificationAssessment = New MidCertificationAssessment()
        Try
            Using cmd As New SqlCommand("uspGetMidCertAssessment")
                cmd.CommandType = CommandType.StoredProcedure
                ' Either key may be left out. Only the ones with a value (a non-empty ID, or an ID
                ' above zero) are sent. With both left out, the procedure is called with no
                ' parameters.
                If Not String.IsNullOrEmpty(StateWicId) Then
                    cmd.Parameters.Add("@state_wic_id", SqlDbType.VarChar).Value = StateWicId
                End If
                If MidCertificationId > 0 Then
                    cmd.Parameters.Add("@mid_certification_id", SqlDbType.Int).Value = MidCertificationId
                End If
                If DBHelper.inTransaction Then
                    cmd.Transaction = DBHelper.Transaction
                    dsMidCertAssessment = DBUtil.ExecuteDataSet(cmd, DBHelper.DatabaseConnection)
                Else
                    dsMidCertAssessment = DBUtil.ExecuteDataSet(cmd, DBHelper.DatabaseConnection)
                End If
            End Using

            ' Only the first row is read. MidCertificationID and CertificationID are converted
            ' without a DBNull check, so the row must carry both. Every other column is copied
            ' only when it is not DBNull and otherwise keeps the default from the new object.
            If Not dsMidCertAssessment Is Nothing AndAlso dsMidCertAssessment.Tables.Count > 0 AndAlso dsMidCertAssessment.Tables(0).Rows.Count > 0 Then
                ma.MidCertificationId = Convert.ToInt32(dsMidCertAssessment.Tables(0).Rows(0).Item("MidCertificationID"))
                ma.CertificationId = Convert.ToInt32(dsMidCertAssessment.Tables(0).Rows(0).Item("CertificationID"))
                If Not IsDBNull(dsMidCertAssessment.Tables(0).Rows(0).Item("DueDate")) Then
                    ma.DueDate = Convert.ToDateTime(dsMidCertAssessment.Tables(0).Rows(0).Item("DueDate"))
                End If
                If Not IsDBNull(dsMidCertAssessment.Tables(0).Rows(0).Item("StartUserID")) Then
                    ma.StartUserID = Convert.ToString(dsMidCertAssessment.Tables(0).Rows(0).Item("StartUserID"))
                End If
                If Not IsDBNull(dsMidCertAssessment.Tables(0).Rows(0).Item("StartDate")) Then
                    ma.StartDate = Convert.ToDateTime(dsMidCertAssessment.Tables(0).Rows(0).Item("StartDate"))
                End If
                If Not IsDBNull(dsMidCertAssessment.Tables(0).Rows(0).Item("CompletedUserID")) Then
                    ma.CompletedUserID = Convert.ToString(dsMidCertAssessment.Tables(0).Rows(0).Item("CompletedUserID"))
                End If
                If Not IsDBNull(dsMidCertAssessment.Tables(0).Rows(0).Item("CompletedDate")) Then
                    ma.CompletedDate = Convert.ToDateTime(dsMidCertAssessment.Tables(0).Rows(0).Item("CompletedDate"))
                End If
                If Not IsDBNull(dsMidCertAssessment.Tables(0).Rows(0).Item("CreateUserID")) Then
                    ma.CreateUserId = Convert.ToString(dsMidCertAssessment.Tables(0).Rows(0).Item("CreateUserID"))
                End If
                If Not IsDBNull(dsMidCertAssessment.Tables(0).Rows(0).Item("CreateDTTM")) Then
                    ma.CreateDate = Convert.ToDateTime(dsMidCertAssessment.Tables(0).Rows(0).Item("CreateDTTM"))
                End If
                If Not IsDBNull(dsMidCertAssessment.Tables(0).Rows(0).Item("ModifyUserID")) Then
                    ma.ModifyUserId = Convert.ToString(dsMidCertAssessment.Tables(0).Rows(0).Item("ModifyUserID"))
                End If
                If Not IsDBNull(dsMidCertAssessment.Tables(0).Rows(0).Item("ModifyDTTM")) Then
                    ma.ModifyDate = Convert.ToDateTime(dsMidCertAssessment.Tables(0).Rows(0).Item("ModifyDTTM"))
                End If
                If Not IsDBNull(dsMidCertAssessment.Tables(0).Rows(0).Item("WicStatus")) Then
                    ma.WicStatus = CStr(dsMidCertAssessment.Tables(0).Rows(0).Item("WicStatus"))
                End If
                If Not IsDBNull(dsMidCertAssessment.Tables(0).Rows(0).Item("CompletedUserName")) Then
                    ma.CompletedUserName = CStr(dsMidCertAssessment.Tables(0).Rows(0).Item("CompletedUserName"))
                End If
            End If


        Catch ex As Exception
            Throw
        Finally
            ' As in the cert-history lookup, the connection is closed only outside a transaction,
            ' which leaves an enclosing transaction usable.
            If DBHelper.inTransaction = False Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If
        End Try


        Return ma


    End Function

    ''' <summary>
    ''' Gets dataset of household members who have mid cert assessments with due dates within planning period
    ''' </summary>
    ''' <param name="StateWicId"></param>
    ''' <returns>DataSet</returns>
    ''' <remarks></remarks>
    Public Function GetGetHouseholdMembersWithMidCertDueDateWithinPeriod(ByVal StateWicId As String) As DataSet
        Dim ds As DataSet = New DataSet
        Try
            ' This is a text EXEC with a named parameter. A Nothing ID becomes an empty string
            ' below so the parameter always has a value.
            Dim strSql As String = "exec dbo.uspGetHouseholdMembersWithMidCertDueDateWithinPeriod @StateWicId"
            Using cmd As New SqlCommand(strSql)
                cmd.Parameters.Add("@StateWicId", SqlDbType.VarChar).Value = If(StateWicId, String.Empty)
                If DBHelper.inTransaction Then
                    cmd.Transaction = DBHelper.Transaction
                End If
                ' The dataset from the procedure is returned as is, with no renaming. If the call
                ' fails, the exception is rethrown and the method returns nothing.
                ds = DBUtil.ExecuteDataSet(cmd, DBHelper.DatabaseConnection)
            End Using
        Catch ex As Exception
            Throw
        Finally
            If DBHelper.inTransaction = False Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If
        End Try
        Return ds
    End Function

    ''' <summary>
    ''' Sends one update for a single assessment, with UpdateMode choosing the kind of update; the
    ''' delete path passes the Delete mode. It uses the same transaction rule as
    ''' CreateMidCertificationRecord: it joins an open transaction or wraps the call in its own
    ''' commit. The Timestamp argument is not used, and the current time is sent instead.
    ''' </summary>
    Public Sub UpdateMidCertificationAssessment(ByVal MidCertificationID As Integer,
                                                  ByVal UpdateMode As String,
                                                  ByVal UserID As String,
                                                  ByVal Timestamp As String,
                                                  ByVal AgencyID As String,
                                                  ByVal ServiceSiteID As String)

        Dim cmd As SqlClient.SqlCommand = Nothing

        Try

            cmd = New SqlClient.SqlCommand("dbo.uspUpdateMidCertificationAssessment")
            cmd.CommandType = CommandType.StoredProcedure

            cmd.Parameters.Add("@mid_certification_id", SqlDbType.Int).Value = MidCertificationID
            ' UpdateMode is bound as a Char parameter with no size given, so the value is sized
            ' from what the caller passes.
            cmd.Parameters.Add("@update_mode", SqlDbType.Char).Value = UpdateMode
            cmd.Parameters.Add("@user_id", SqlDbType.VarChar, 20).Value = UserID
            cmd.Parameters.Add("@timestamp", SqlDbType.VarChar, 50).Value = Date.Now.ToString
            cmd.Parameters.Add("@agency_id", SqlDbType.VarChar, 3).Value = AgencyID
            cmd.Parameters.Add("@service_site_id", SqlDbType.VarChar, 3).Value = ServiceSiteID

            ' Inside a caller's transaction, this method does not commit. Outside one, begin,
            ' execute and commit happen together, so a failure is rolled back in the Catch block.
            If DBHelper.inTransaction Then
                cmd.Transaction = DBHelper.Transaction
                DBUtil.ExecuteNonQuery(cmd, DBHelper.DatabaseConnection)
            Else
                cmd.Transaction = DBHelper.BeginTrans()
                DBUtil.ExecuteNonQuery(cmd, DBHelper.DatabaseConnection)
                DBHelper.CommitTrans()
            End If

        Catch ex As Exception
            DBUtil.Rollback(DBHelper)
            Throw
        Finally
            DBUtil.Close(DBHelper)
            If (cmd Is Nothing = False) Then
                cmd.Dispose()
            End If
        End Try

    End Sub

    ''' <summary>
    ''' Removes a participant's assessment only when all four conditions hold: it has an ID, that ID
    ''' is non-zero, its delete flag is set, and its StartDate is still unset, meaning the
    ''' assessment was never started. Otherwise the method returns without touching the database.
    ''' </summary>
    Public Sub DeleteMidCertificationAssessmentRecord(ByRef Participant As Participant)
        Try
            ' A participant with no assessment object is skipped before any property access that
            ' would otherwise fail.
            If Participant.MidCertificationAssessment Is Nothing Then
                Exit Sub
            End If
            If Participant.MidCertificationAssessment.MidCertificationId <> Nothing AndAlso
                    Participant.MidCertificationAssessment.MidCertificationId <> 0 AndAlso
                    Participant.MidCertificationAssessment.DeleteMidCertificationAssessmentRecord = True AndAlso
                    Participant.MidCertificationAssessment.StartDate = Nothing Then

                ' The delete runs as an update in Delete mode, recorded as user "WebService" with
                ' empty agency and service site.
                UpdateMidCertificationAssessment(Participant.MidCertificationAssessment.MidCertificationId,
                    Common.Enums.MidCertificationUpdateMode.Delete,
                    "WebService",
                    Date.Now.ToString,
                    "",
                    "")
            End If
        Catch ex As Exception
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Creates a new assessment, due 6 months into the current certification, when the participant
    ''' asks for one, has a Child or BreastFeeding certification, and that certification spans more
    ''' than 6 calendar months.
    ''' </summary>
    Public Sub RecreateMidCertificationAssessmentRecord(ByRef Participant As Participant)

        Dim defaultMcaDuaInMonths As Integer = 6

        Try

            ' AndAlso checks that Certification is not Nothing before its status and dates are
            ' read. DateDiff counts month boundaries crossed. For example, Jan 15 to Dec 31 gives
            ' 11, which is more than 6, so a record is created. Jan 1 to Jul 31 gives 6, which is
            ' not more than 6, so nothing is created.
            If Participant.RecreateMidCertificationAssessmentRecord = True AndAlso
                    Not Participant.Certification Is Nothing AndAlso
                    (Participant.Certification.WicStatusCode = Common.Enums.WicStatusCode.Child Or Participant.Certification.WicStatusCode = Common.Enums.WicStatusCode.BreastFeeding) AndAlso
                    DateDiff(DateInterval.Month, Participant.Certification.EffectiveDate, Participant.Certification.EndDate) > defaultMcaDuaInMonths Then

                ' The participant's ClinicId is passed as the service site, and the infant 30-day
                ' flag is always False on this path.
                Me.CreateMidCertificationRecord(Participant.Certification.CertificationId, defaultMcaDuaInMonths, Participant.UserID, Participant.UserTimestamp, Participant.MachineID, Participant.Member.AgencyId, Participant.Member.ClinicId, False)

            End If

        Catch ex As Exception
            Throw
        End Try

    End Sub
#End Region

#Region "Participant Duplicate Methods"


    ''' <summary>
    ''' Loads every row of the duplicate-participant configuration, ordered by its sort order, into
    ''' the typed configuration dataset.
    ''' </summary>
    Public Function GetDuplicatePartCriteria() As dsDuplicateParticipantConfiguration

        Dim ds As DataSet
        Try
            Dim sql As String = "Select * from DuplicateParticipantConfiguration order by sortorder"
            Using cmd As New SqlCommand(sql)
                If DBHelper.inTransaction Then
                    cmd.Transaction = DBHelper.Transaction
                End If
                ds = DBUtil.ExecuteDataSet(cmd, DBHelper.DatabaseConnection)
                ' The table is renamed to dtDuplicateParticipantConfiguration before the merge.
                ' Merge matches tables by name, so without the rename the rows would not land in
                ' the typed dataset's table of that name.
                If Not ds Is Nothing Then
                    ds.DataSetName = GetType(dsDuplicateParticipantConfiguration).Name
                    If ds.Tables.Count > 0 Then
                        ds.Tables(0).TableName = "dtDuplicateParticipantConfiguration"
                    End If
                End If
                Dim dsDPC As WIC.Participant.dsDuplicateParticipantConfiguration
                dsDPC = New WIC.Participant.dsDuplicateParticipantConfiguration
                dsDPC.Merge(ds)

                Return dsDPC
            End Using

        Catch ex As Exception
            ' Roll back, rethrow, and close in Finally, as with the other read methods that use
            ' DBUtil cleanup.
            DBUtil.Rollback(DBHelper)
            Throw
        Finally
            DBUtil.Close(DBHelper)
        End Try

    End Function


    ''' <summary>
    ''' Duplicate detection for a given set of state WIC IDs is handed to
    ''' DuplicateParticipantFinder4. The finder receives this manager together with the ID string,
    ''' and its Dupes are read only after RunCalculationsForGivenIDs has run.
    ''' </summary>
    Public Overloads Function GetPotentialDuplicateParticipantsByStateWicIDs(ByVal StatewicIDs As String) As DuplicateParticipants
        Dim df As DuplicateParticipantFinder4
        df = New DuplicateParticipantFinder4(Me, StatewicIDs)
        df.RunCalculationsForGivenIDs()
        Return df.Dupes

    End Function

    ''' <summary>
    ''' Runs the potential-duplicate procedure for a count and an optional agency, and returns the
    ''' result merged into the typed duplicate dataset.
    ''' </summary>
    Public Overloads Function GetPotentialDuplicateParticipants(ByVal AgencyID As String, ByVal Count As Integer) As dsuspGetPotentialDupliateParticipants
        Try

            Using cmd As New SqlCommand("uspGetPotentialDupliateParticipants", DBHelper.DatabaseConnection)

                cmd.CommandType = CommandType.StoredProcedure
                ' Count is bound as a 20-character Char parameter, so the integer is sent as text.
                cmd.Parameters.Add("@Count", SqlDbType.Char, 20, "Count").Value = Count
                ' VB string comparison treats Nothing as equal to "", so both an empty and a
                ' Nothing agency ID leave @AgencyID out of the call.
                If AgencyID <> "" Then
                    cmd.Parameters.Add("@AgencyID", SqlDbType.Char, 20, "AgencyID").Value = AgencyID
                End If

                If DBHelper.inTransaction Then
                    cmd.Transaction = DBHelper.Transaction
                End If

                Dim ds As DataSet
                ds = DBUtil.ExecuteDataSet(cmd, DBHelper.DatabaseConnection)
                ' The first table is named uspGetPotentialDupliateParticipants so that Merge
                ' places its rows in the typed dataset's table of the same name.
                If Not ds Is Nothing Then
                    ds.DataSetName = GetType(dsuspGetPotentialDupliateParticipants).Name
                    If ds.Tables.Count > 0 Then
                        ds.Tables(0).TableName = "uspGetPotentialDupliateParticipants"
                    End If
                End If
                Dim dsDP As WIC.Participant.dsuspGetPotentialDupliateParticipants
                dsDP = New WIC.Participant.dsuspGetPotentialDupliateParticipants
                dsDP.Merge(ds)

                Return dsDP
            End Using

        Catch ex As Exception
            DBUtil.Rollback(DBHelper)
            Throw
        Finally
            DBUtil.Close(DBHelper)
        End Try
    End Function

    ''' <summary>
    ''' Looks up stored duplicate rows by key and returns them in the same typed dataset as the
    ''' procedure-based overload, so callers can treat both results the same way.
    ''' </summary>
    Public Overloads Function GetPotentialDuplicateParticipants(ByVal Key As String) As dsuspGetPotentialDupliateParticipants
        Try
            Dim sSQL As String
            sSQL = "select * from [DuplicateParticipants] where DuplicateParticipantid = @DuplicateParticipantid"
            Using cmd As New SqlCommand(sSQL)

                ' The key is sent as a parameter, not pasted into the SQL text.
                cmd.Parameters.Add("@DuplicateParticipantid", SqlDbType.Char, OnePoundInOunces, "DuplicateParticipantid").Value = Key

                If DBHelper.inTransaction Then
                    cmd.Transaction = DBHelper.Transaction
                End If

                Dim ds As DataSet
                ds = DBUtil.ExecuteDataSet(cmd, DBHelper.DatabaseConnection)
                ' The table takes the same name as in the procedure overload, so Merge fills the
                ' same typed table whichever overload produced the rows.
                If Not ds Is Nothing Then
                    ds.DataSetName = GetType(dsuspGetPotentialDupliateParticipants).Name
                    If ds.Tables.Count > 0 Then
                        ds.Tables(0).TableName = "uspGetPotentialDupliateParticipants"
                    End If
                End If
                Dim dsDP As WIC.Participant.dsuspGetPotentialDupliateParticipants
                dsDP = New WIC.Participant.dsuspGetPotentialDupliateParticipants
                dsDP.Merge(ds)
                Return dsDP

            End Using

        Catch ex As Exception
            ' Failures roll back and rethrow, and the helper is closed in Finally on every path.
            DBUtil.Rollback(DBHelper)
            Throw
        Finally
            DBUtil.Close(DBHelper)
        End Try
    End Function


#End Region

End Class
