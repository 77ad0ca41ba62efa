' Records and releases household locks, creates the follow-up woman or child records when a
' participant is set up, and builds and reads the per-certification step history. A lock row is
' opened by CreateHouseholdLock with UnlockedDttm NULL and closed by UnlockHousehold;
' GetLockedHouseholds returns the rows that are still open for an agency. Every method works
' through the shared DBHelper connection and transaction, and most join a caller's transaction
' when one is active. CreateCertStepsInCertHistory seeds the step rows,
' UpdateCertStepInCertHistory acknowledges them one at a time, and GetCertHistoryControl turns the
' rows from GetCertSteps into one flag per step. GetMedicalPrescriptionsReportData runs a report
' procedure and renames its result.
Option Strict Off
Option Explicit On

Imports System.Data
Imports System.Data.SqlClient
Imports System.Text
Imports WIC.Common
Imports DRALENIA.BPDS.DataAccess

Partial Public Class ParticipantManager
    Inherits WIC.Common.BusinessManagerBase

#Region "Private Member"
#End Region

#Region "Household Lock"

    ''' <summary>
    ''' Inserts one open lock row. LockedDttm is taken from the server clock, and UnlockedDttm and
    ''' BenefitsIssuedDttm start as NULL, so the row counts as open until UnlockHousehold stamps it.
    ''' Each text argument has its single quotes doubled before it goes into the statement.
    ''' </summary>
    Public Function CreateHouseholdLock(ByVal householdId As String,
                                     ByVal stateWicId As String,
                                     ByVal userId As String,
                                     ByVal machineId As String,
                                     Optional ByVal BatchIssueID As Integer = 0) As HouseholdLockEnum

        Dim sql As StringBuilder

        Try
            sql = New StringBuilder

            ' LockedBy takes the userId argument, while the Create/Modify audit columns take
            ' DBHelper.User, so the two can hold different users.
            sql.Append("INSERT INTO HouseholdLock (HouseholdId, StateWicId, LockedBy, MachineId, LockedDttm, UnlockedDttm, " & vbCrLf)
            sql.Append("                           BenefitsIssuedDttm, CreateUserid, CreateDttm, ModifyUserid, ModifyDttm,BatchIssueID)" & vbCrLf)
            sql.Append("Values ('" & Replace(householdId, "'", "''") & "', '" & Replace(stateWicId, "'", "''") & "', '" & Replace(userId, "'", "''") & "', '" & Replace(machineId, "'", "''") & "', " & vbCrLf)
            sql.Append("getDate(), NULL, NULL, '" & DBHelper.User & "', getDate(), '" & DBHelper.User & "', getDate(), ")

            ' BatchIssueID defaults to 0, which is stored as NULL; any other value is written as a
            ' number literal, for example 42 becomes "42 )".
            If BatchIssueID = 0 Then
                sql.Append("NULL )" & vbCrLf)
            Else
                sql.Append(BatchIssueID.ToString & ")" & vbCrLf)
            End If
            DBHelper.ExecuteNonQuery(sql.ToString)

        Catch ex As Exception
            Throw ex

        Finally
            ' The connection is closed only when no transaction is in progress, so a caller's open
            ' transaction keeps its connection for the statements that follow.
            If DBHelper.inTransaction = False AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If

        End Try

    End Function

    ''' <summary>
    ''' Closes every open lock row for the household in a single UPDATE, so several open rows for
    ''' the same household are all closed together. The method returns True once the statement runs,
    ''' including when it matches no rows. Failures are rethrown instead of returning False.
    ''' </summary>
    Public Function UnlockHousehold(ByVal householdId As String, ByVal benefitsIssued As Boolean) As Boolean

        Dim sql As StringBuilder

        Try
            sql = New StringBuilder

            sql.Append("UPDATE HouseholdLock " & vbCrLf)
            sql.Append("SET UnlockedDttm = getDate() " & vbCrLf)

            ' When benefitsIssued is True, the same statement also stamps BenefitsIssuedDttm with
            ' the same server time, so both columns change together.
            If benefitsIssued = True Then
                sql.Append(", BenefitsIssuedDttm = getDate() " & vbCrLf)
            End If

            sql.Append("WHERE HouseholdId = '" & Replace(householdId, "'", "''") & "' " & vbCrLf)
            ' Limiting the update to open rows leaves the timestamps of locks that were already
            ' released unchanged.
            sql.Append("  AND UnlockedDttm IS NULL" & vbCrLf)

            DBHelper.ExecuteNonQuery(sql.ToString)
            Return True

        Catch ex As Exception
            Throw ex

        Finally
            If DBHelper.inTransaction = False AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If

        End Try

    End Function

    ''' <summary>
    ''' Returns every column of the open lock rows whose StateWicId belongs to a member of the given
    ''' agency. The agency comes from the member on the lock row, through Member.AgencyId.
    ''' </summary>
    Public Function GetLockedHouseholds(ByVal agencyId As String) As DataSet

        Dim sql As StringBuilder,
            ds As DataSet = New DataSet

        Try

            sql = New StringBuilder

            sql.Append("SELECT hhl.* FROM HouseholdLock hhl " & vbCrLf)
            sql.Append("JOIN Member m ON hhl.StateWicId = m.StateWicId  " & vbCrLf)
            sql.Append("JOIN Agency a ON m.AgencyId = a.AgencyId " & vbCrLf)
            sql.Append("WHERE a.AgencyId = '" & Replace(agencyId, "'", "''") & "' " & vbCrLf)
            sql.Append("AND hhl.UnlockedDttm IS NULL" & vbCrLf)

            ds = DBHelper.ExecuteDataSet(sql.ToString)

            Return ds

        Catch ex As Exception
            Throw ex

        Finally
            If DBHelper.inTransaction = False AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If

        End Try

    End Function

    Public Sub CreateChildOrWoman(ByVal wicStatus As String, ByVal stateWicid As String, ByVal dateofbirth As Date, ByVal gender As String, ByVal authrepfirstname As String, ByVal authreplastname As String)
        Dim pregCountForHousehold As Integer
        Dim certCountForParticipant As Integer
        Dim householdRecord As Household = New Household
        Dim memberRecord As Member = New Member
        Dim certID As String = String.Empty
        Dim womanRecord As Woman
        Dim s As String = String.Empty
        Dim sqlComm As SqlCommand = Nothing
        Dim sqlDS As DataSet = Nothing
        pregCountForHousehold = 0
        certCountForParticipant = 0

        sqlComm = New SqlCommand("dbo.uspCreateChildOrWoman")
        sqlComm.CommandType = CommandType.StoredProcedure

        Try

            DBHelper.BeginTrans()

            ' The member supplies the HouseholdId that the code 1 call needs. The household
            ' supplies the SmokingEnvironmentCode that is copied onto the later records.
            memberRecord = GetMember(stateWicid)
            householdRecord = GetHousehold(memberRecord.HouseholdId)

            sqlComm.Parameters.Add("@pStateWicId", SqlDbType.VarChar, 8).Value = stateWicid
            ' Code 2 returns three result sets: the household's pregnancy count in table 0, a
            ' certification ID in table 1, and the participant's certification count in table 2.
            ' Each value is read from the first column of the first row.
            sqlComm.Parameters.Add("@pCode", SqlDbType.Int).Value = 2
            ' The same command object is reused for every call, so the current transaction is
            ' attached again before each execution.
            If DBHelper.inTransaction Then
                sqlComm.Transaction = DBHelper.Transaction
            End If

            sqlDS = DBUtil.ExecuteDataSet(sqlComm, DBHelper.DatabaseConnection)

            If sqlDS.Tables(0) IsNot Nothing Then
                If sqlDS.Tables(0).Rows(0) IsNot Nothing Then
                    pregCountForHousehold = CType(sqlDS.Tables(0).Rows(0).Item(0), Integer)
                End If
            End If

            If sqlDS.Tables(1) IsNot Nothing Then
                If sqlDS.Tables(1).Rows(0) IsNot Nothing Then
                    certID = CType(sqlDS.Tables(1).Rows(0).Item(0), String)
                End If
            End If

            If sqlDS.Tables(2) IsNot Nothing Then
                If sqlDS.Tables(2).Rows(0) IsNot Nothing Then
                    certCountForParticipant = CType(sqlDS.Tables(2).Rows(0).Item(0), Integer)
                End If
            End If

            ' Clearing the parameters stops the previous call's parameters from being sent along
            ' with the next call's.
            sqlComm.Parameters.Clear()

            sqlComm.Parameters.Add("@pStateWicId", SqlDbType.VarChar, 8).Value = stateWicid
            sqlComm.Parameters.Add("@pWicStatus", SqlDbType.Char).Value = wicStatus
            sqlComm.Parameters.Add("@pDateOfBirth", SqlDbType.DateTime).Value = dateofbirth
            sqlComm.Parameters.Add("@pGender", SqlDbType.Char).Value = gender
            sqlComm.Parameters.Add("@pHouseholdId", SqlDbType.VarChar, 8).Value = memberRecord.HouseholdId
            sqlComm.Parameters.Add("@pAuthRepFirstName", SqlDbType.VarChar, 20).Value = authrepfirstname
            sqlComm.Parameters.Add("@pAuthRepLastName", SqlDbType.VarChar, 25).Value = authreplastname
            sqlComm.Parameters.Add("@pCode", SqlDbType.Int).Value = 1

            If DBHelper.inTransaction Then
                sqlComm.Transaction = DBHelper.Transaction
            End If

            DBUtil.ExecuteNonQuery(sqlComm, DBHelper.DatabaseConnection)

            ' Infants and children take the first branch and the three women's statuses take the
            ' second. Any other status gets only the code 1 call.
            If wicStatus = Enums.WicStatusCode.Infant Or wicStatus = Enums.WicStatusCode.Child Then

                ' The code 3 call, which carries the household smoking code, runs only when the
                ' household has no pregnancy count, for example a count of 0.
                If pregCountForHousehold <= 0 Then
                    sqlComm.Parameters.Clear()

                    sqlComm.Parameters.Add("@pStateWicId", SqlDbType.VarChar, 8).Value = stateWicid
                    sqlComm.Parameters.Add("@pSmokingEnvironmentCode", SqlDbType.Char).Value = householdRecord.SmokingEnvironmentCode
                    sqlComm.Parameters.Add("@pCode", SqlDbType.Int).Value = 3

                    If DBHelper.inTransaction Then
                        sqlComm.Transaction = DBHelper.Transaction
                    End If

                    DBUtil.ExecuteNonQuery(sqlComm, DBHelper.DatabaseConnection)

                End If

                ' The code 4 call runs only when the participant already has at least one
                ' certification. It passes the certification ID read from table 1, which is held
                ' as a string, into a Decimal parameter.
                If certCountForParticipant > 0 Then
                    sqlComm.Parameters.Clear()

                    sqlComm.Parameters.Add("@pStateWicId", SqlDbType.VarChar, 8).Value = stateWicid
                    sqlComm.Parameters.Add("@pCertificationId", SqlDbType.Decimal).Value = certID
                    sqlComm.Parameters.Add("@pCode", SqlDbType.Int).Value = 4

                    If DBHelper.inTransaction Then
                        sqlComm.Transaction = DBHelper.Transaction
                    End If

                    DBUtil.ExecuteNonQuery(sqlComm, DBHelper.DatabaseConnection)
                End If
            ElseIf wicStatus = Enums.WicStatusCode.BreastFeeding Or wicStatus = Enums.WicStatusCode.NonBreastFeeding Or wicStatus = Enums.WicStatusCode.Pregnant Then

                ' A Woman record keyed by StateWicId is loaded and saved only when the participant
                ' has no certifications yet.
                If certCountForParticipant <= 0 Then
                    womanRecord = New Woman

                    womanRecord.StateWicId = stateWicid
                    DBHelper.Load(womanRecord)
                    DBHelper.Save(womanRecord)
                    womanRecord = Nothing
                End If

                ' A pregnant participant gets one Pregnancy record stamped with the current time.
                ' Breastfeeding and non-breastfeeding participants get a Pregnancy record and also
                ' a Postpartum record. Each record carries the household smoking code.
                If wicStatus = Enums.WicStatusCode.Pregnant Then

                    Dim preg As Pregnancy = New Pregnancy
                    preg.StateWicId = stateWicid
                    preg.PregRecordedDate = Now

                    preg.HouseholdSmokingCode = householdRecord.SmokingEnvironmentCode

                    DBHelper.Load(preg)
                    DBHelper.Save(preg)
                    preg = Nothing
                Else

                    Dim preg As Pregnancy = New Pregnancy
                    preg.StateWicId = stateWicid
                    preg.PregRecordedDate = Now

                    preg.HouseholdSmokingCode = householdRecord.SmokingEnvironmentCode

                    DBHelper.Load(preg)
                    DBHelper.Save(preg)
                    preg = Nothing

                    Dim postpartumRecord As Postpartum = New Postpartum
                    postpartumRecord.StateWicId = stateWicid

                    postpartumRecord.HouseholdSmokingCode = householdRecord.SmokingEnvironmentCode

                    DBHelper.Load(postpartumRecord)
                    DBHelper.Save(postpartumRecord)
                    postpartumRecord = Nothing
                End If

                ' The code 6 call runs only when the household's pregnancy count read earlier is
                ' above zero.
                If pregCountForHousehold > 0 Then
                    sqlComm.Parameters.Clear()

                    sqlComm.Parameters.Add("@pStateWicId", SqlDbType.VarChar, 8).Value = stateWicid
                    sqlComm.Parameters.Add("@pCode", SqlDbType.Int).Value = 6

                    If DBHelper.inTransaction Then
                        sqlComm.Transaction = DBHelper.Transaction
                    End If

                    DBUtil.ExecuteNonQuery(sqlComm, DBHelper.DatabaseConnection)
                End If


            End If

            ' The commit comes only after every call and save has succeeded, so the participant's
            ' records are written all together or not at all.
            DBHelper.CommitTrans()

        Catch ex As Exception
            DBUtil.Rollback(DBHelper)
            Throw ex
        Finally
            DBUtil.Close(DBHelper)
            If sqlComm IsNot Nothing Then sqlComm.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Looks up the mother's StateWicId through uspGetMotherOfChild and loads her with
    ''' GetParticipant. When the lookup yields Nothing or an empty string, a new blank Participant
    ''' is returned rather than Nothing, so callers always receive an object.
    ''' </summary>
    Private Function GetMotherOfChild(ByVal ChildsStateWICID As String) As Participant

        Dim objMother As New Participant
        Try
            Dim momStateWICID As String = ""
            Using comm As SqlCommand = New SqlCommand("dbo.uspGetMotherOfChild")
                comm.CommandType = CommandType.StoredProcedure
                comm.Parameters.Add("@pStateWicId", SqlDbType.VarChar).Value = ChildsStateWICID
                If DBHelper.inTransaction Then
                    comm.Transaction = DBHelper.Transaction
                End If

                momStateWICID = CStr(DBUtil.ExecuteScalar(comm, DBHelper.DatabaseConnection))
            End Using
            If momStateWICID <> "" Then
                objMother = GetParticipant(momStateWICID)
            End If

        Catch ex As Exception
            DBUtil.Rollback(DBHelper)
            Throw
        Finally
            DBUtil.Close(DBHelper)
        End Try

        Return objMother

    End Function

    ''' <summary>
    ''' Sets ExternalID and the modify audit fields on the Member row for one StateWicId. A
    ''' StateWicId that matches no row changes nothing and raises no error. There is no Catch block,
    ''' so exceptions reach the caller unchanged, and the Finally block closes the connection only
    ''' outside a transaction.
    ''' </summary>
    Public Sub SaveExternalID(ByVal StateWicID As String, ByVal ExternalID As String, ByVal UserID As String)

        Dim SqlCommand As String

        Try

            SqlCommand = "UPDATE MEMBER" & vbCrLf &
                         "SET    EXTERNALID = '" & Replace(ExternalID, "'", "''") & "'," & vbCrLf &
                         "       MODIFYUSERID = '" & Replace(UserID, "'", "''") & "', " & vbCrLf &
                         "       MODIFYDTTM = GETDATE()" & vbCrLf &
                         "WHERE  STATEWICID = '" & Replace(StateWicID, "'", "''") & "'"

            DBHelper.ExecuteNonQuery(SqlCommand)

        Finally
            If DBHelper.inTransaction = False AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try

    End Sub

    'THIS FUNCTION IS TO RETRIEVE THE E-SIGN INFO
    Public Function GetSignature(ByVal householdid As String, ByVal userId As String) As StaffESignature
        ' Finds a signature made today by userId for a certification of any member of the
        ' household. Converting both dates with style 101 compares only the calendar day and
        ' ignores the time. A positive ID loads that signature by CertificationID and returns it.
        ' Anything else, including 0, returns Nothing.
        Dim objSignatureData As StaffESignature
        Dim certificationid As Integer
        Try
            certificationid = 0
            objSignatureData = New StaffESignature
            certificationid = DBHelper.ExecuteScalar("select certificationid from certstaffesign where certificationid in " & _
                                                           " (select certificationid from member where householdid='" & Replace(householdid, "'", "''") & _
                                                           "') and convert(varchar(10),CREATEDDTTM,101)=convert(varchar(10),getdate(),101) and USERID ='" & Replace(userId, "'", "''") & "'")
            If certificationid > 0 Then
                objSignatureData.CertificationID = certificationid
                DBHelper.Load(objSignatureData)
                CopyObjectAsNew(objSignatureData)
                Return objSignatureData
            Else
                Return Nothing
            End If

        Catch ex As Exception
            Throw ex
        End Try

    End Function

    ''' <summary>
    ''' Counts the steps and reserves a block of cert-history IDs before entering Try. The first
    ''' reserved ID is passed to uspCreateStepsInCertHistory. EBTEnabled is sent as "Y" or "N".
    ''' </summary>
    Public Sub CreateCertStepsInCertHistory(ByVal CertID As Integer, ByVal CertType As String, ByVal EBTEnabled As Boolean, ByVal UserID As String, ByVal Timestamp As String, ByVal MachineID As String)
        Dim command As SqlClient.SqlCommand = Nothing
        Dim NumberOfCertSteps As Integer = 0
        Dim NextCertHistoryID As Integer = 0
        ' These two calls sit outside Try, so an exception from either reaches the caller without
        ' the Rollback and Close in the handlers below.
        NumberOfCertSteps = GetNumberOfCertStepsToBeAdded()
        NextCertHistoryID = GetNextCertHistoryID(UserID, MachineID, NumberOfCertSteps)
        Try
            command = New SqlClient.SqlCommand("dbo.uspCreateStepsInCertHistory")
            command.CommandType = CommandType.StoredProcedure
            command.Parameters.Add("@cert_id", SqlDbType.Int).Value = CertID
            command.Parameters.Add("@certification_type", SqlDbType.Char, 1).Value = CertType
            If EBTEnabled Then
                command.Parameters.Add("@ebt_enabled", SqlDbType.Char, 1).Value = "Y"
            Else
                command.Parameters.Add("@ebt_enabled", SqlDbType.Char, 1).Value = "N"
            End If
            command.Parameters.Add("@machine_id", SqlDbType.VarChar, 100).Value = MachineID
            command.Parameters.Add("@user_id", SqlDbType.VarChar, 20).Value = UserID
            command.Parameters.Add("@timestamp", SqlDbType.VarChar, 50).Value = Timestamp
            command.Parameters.Add("@next_cert_history_id", SqlDbType.Int, 8).Value = NextCertHistoryID

            ' Inside a caller's transaction the insert joins that transaction and leaves the
            ' commit to the caller. Otherwise it opens its own transaction and commits straight
            ' after the single call.
            If DBHelper.inTransaction Then
                command.Transaction = DBHelper.Transaction
                DBUtil.ExecuteNonQuery(command, DBHelper.DatabaseConnection)
            Else
                command.Transaction = DBHelper.BeginTrans()
                DBUtil.ExecuteNonQuery(command, DBHelper.DatabaseConnection)
                DBHelper.CommitTrans()
            End If
        Catch ex As Exception
            DBUtil.Rollback(DBHelper)
            Throw
        Finally
            DBUtil.Close(DBHelper)
            If command IsNot Nothing Then command.Dispose()

        End Try
    End Sub
    ''' <summary>
    ''' Sets the acknowledgement flag of one step, identified by certification ID, certification
    ''' type and step ID, and records the modifying user, timestamp and machine. It uses the same
    ''' pattern as above: it joins a caller's transaction when one exists and otherwise commits its
    ''' own.
    ''' </summary>
    Public Sub UpdateCertStepInCertHistory(ByVal CertID As Integer, ByVal CertType As String, ByVal CertStepID As String, ByVal CertStepAcknowledged As String, ByVal UserID As String, ByVal Timestamp As String, ByVal MachineID As String)
        Dim command As SqlClient.SqlCommand = Nothing
        Try
            command = New SqlClient.SqlCommand("dbo.uspUpdateStepInCertHistory")
            command.CommandType = CommandType.StoredProcedure
            command.Parameters.Add("@cert_id", SqlDbType.Int).Value = CertID
            command.Parameters.Add("@cert_step_id", SqlDbType.VarChar, 10).Value = CertStepID
            command.Parameters.Add("@certification_type", SqlDbType.Char, 1).Value = CertType
            command.Parameters.Add("@step_acknowledged", SqlDbType.Char, 1).Value = CertStepAcknowledged
            command.Parameters.Add("@modify_user_id", SqlDbType.VarChar, 20).Value = UserID
            command.Parameters.Add("@timestamp", SqlDbType.VarChar, 50).Value = Timestamp
            command.Parameters.Add("@machine_id", SqlDbType.VarChar, 1000).Value = MachineID

            If DBHelper.inTransaction Then
                command.Transaction = DBHelper.Transaction
                DBUtil.ExecuteNonQuery(command, DBHelper.DatabaseConnection)
            Else
                command.Transaction = DBHelper.BeginTrans()
                DBUtil.ExecuteNonQuery(command, DBHelper.DatabaseConnection)
                DBHelper.CommitTrans()
            End If
        Catch ex As Exception
            DBUtil.Rollback(DBHelper)
            Throw
        Finally
            DBUtil.Close(DBHelper)
            If command IsNot Nothing Then command.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Chooses the filter column from CertType: Certification filters on CertificationID and
    ''' MidCertificationAssessment filters on MidCertificationID. Any other value throws before a
    ''' query is sent. Matching rows are filled into stepList through the CertStep mapping.
    ''' </summary>
    Public Function GetCertSteps(ByVal CertID As Integer, ByVal CertType As String) As CertSteps
        Dim stepList As CertSteps = New CertSteps
        Dim certStepsFilters As Filters = New Filters
        Try

            If CertType = Enums.CGSMode.Certification Then
                certStepsFilters.Add(New Filter("CertificationID", OperatorType.Equal, CertID), DRALENIA.BPDS.DataAccess.ComparerType.And_)

            ElseIf CertType = Enums.CGSMode.MidCertificationAssessment Then
                certStepsFilters.Add(New Filter("MidCertificationID", OperatorType.Equal, CertID), DRALENIA.BPDS.DataAccess.ComparerType.And_)
            Else
                Throw New Exception("Unknown value of CertType parameter: " & CertType & " Operation cancelled.")
            End If

            DBHelper.Search(Mapping.CertStepMapping.GetMappings(), stepList, certStepsFilters)

        Catch ex As Exception
            Throw
        Finally
            certStepsFilters = Nothing
            If DBHelper.inTransaction = False AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
        Return stepList
    End Function

    ''' <summary>
    ''' Turns the step rows into one Boolean per step on a CertHistoryControl. Only "Y" counts as
    ''' acknowledged, so "N", a blank or any other value gives False. GetCertSteps is called before
    ''' Try, so an unknown CertType raises its exception from there.
    ''' </summary>
    Public Function GetCertHistoryControl(ByVal CertID As Integer, ByVal CertType As String) As CertHistoryControl
        Dim stepList As CertSteps = New CertSteps
        Dim currentStep As CertStep
        Dim historyControl As CertHistoryControl = New CertHistoryControl
        Dim stepAck As Boolean
        stepList = GetCertSteps(CertID, CertType)
        Try
            For Each currentStep In stepList
                If currentStep.StepAcknowledged = "Y" Then
                    stepAck = True
                Else
                    stepAck = False
                End If
                ' Step IDs that match no case are ignored. If the same step ID appears twice, the
                ' row read last sets the flag.
                Select Case currentStep.CertStepId
                    Case Enums.CertStepType.Demographics
                        historyControl.IsDemographicsEntered = stepAck
                    Case Enums.CertStepType.IncomeContact
                        historyControl.IsIncomeContactEntered = stepAck
                    Case Enums.CertStepType.HealthInfo
                        historyControl.IsHealthInfoEntered = stepAck
                    Case Enums.CertStepType.HeightWeight
                        historyControl.IsHeightWeightEntered = stepAck
                    Case Enums.CertStepType.BloodWork
                        historyControl.IsBloodWorkEntered = stepAck
                    Case Enums.CertStepType.Immunization
                        historyControl.IsImmunizationEntered = stepAck
                    Case Enums.CertStepType.NutritionAssessment
                        historyControl.IsNutritionAssessmentEntered = stepAck
                    Case Enums.CertStepType.RiskFactors
                        historyControl.IsRiskFactorsEntered = stepAck
                    Case Enums.CertStepType.ReferralsOtherPrograms
                        historyControl.IsReferralsOtherProgramsEntered = stepAck
                    Case Enums.CertStepType.NutritionEducation
                        historyControl.IsNutritionEducationEntered = stepAck
                    Case Enums.CertStepType.FoodPrescription
                        historyControl.IsFoodPrescriptionEntered = stepAck
                    Case Enums.CertStepType.SOAPNotes
                        historyControl.IsSOAPNotesEntered = stepAck
                    Case Enums.CertStepType.EBTHouseholdDemographics
                        historyControl.IsEBTHouseholdDemographicsEntered = stepAck
                    Case Enums.CertStepType.CPAFollowUp
                        historyControl.IsCPAFollowUpEntered = stepAck
                    Case Enums.CertStepType.IssueChecks
                        historyControl.IsIssueChecksEntered = stepAck
                    Case Else
                        'nothing to do
                End Select
            Next

            ' The certification ID goes into CertificationId or MidCertificationId depending on
            ' the mode, so the other property is left unset.
            If CertType = Enums.CGSMode.Certification Then
                historyControl.CertificationId = CertID
            ElseIf CertType = Enums.CGSMode.MidCertificationAssessment Then
                historyControl.MidCertificationId = CertID
            Else
                Throw New Exception("Unknown value of CertType parameter: " & CertType & " Operation cancelled.")
            End If
            historyControl.CertHistoryType = CertType
            ' the block below to handle the HEIGHT_WEIGHT_BLOOD common step
            If historyControl.IsHeightWeightEntered And historyControl.IsBloodWorkEntered Then
                ' For example, HeightWeight "Y" with BloodWork "Y" gives True, while HeightWeight
                ' "Y" with BloodWork "N" gives False.
                historyControl.IsHeightWeightBloodEntered = True
            Else
                historyControl.IsHeightWeightBloodEntered = False
            End If
            Return historyControl
        Catch ex As Exception
            Throw ex
        End Try
    End Function


#End Region

    ''' <summary>
    ''' Each optional text filter is sent only when it is non-empty, so an omitted filter leaves the
    ''' procedure's own parameter default in effect. The two Boolean switches are always sent. On
    ''' success the DataSet and its first table are renamed after the MedicalPrescriptionListItems
    ''' and MedicalPrescriptionListItem types.
    ''' </summary>
    Public Function GetMedicalPrescriptionsReportData(Optional pYear As String = Nothing,
                                                 Optional pMonth As String = Nothing,
                                                 Optional pGranteeIDs As String = Nothing,
                                                 Optional pAgencyIDs As String = Nothing,
                                                 Optional pServiceSiteIDs As String = Nothing,
                                                 Optional pReturnSpecialFormulaItems As Boolean = False,
                                                 Optional pReturnFoodItems As Boolean = False) As DataSet
        Dim ds As DataSet
        Try
            Using comm As SqlCommand = New SqlCommand("[dbo].[uspReportGetMedicalPrescriptions]")
                comm.CommandType = CommandType.StoredProcedure
                ' The timeout is 300 seconds, which gives the report procedure five minutes before
                ' the command is cancelled.
                comm.CommandTimeout = 300
                If Not String.IsNullOrEmpty(pYear) Then
                    comm.Parameters.Add("@pYear", SqlDbType.VarChar).Value = pYear
                End If
                If Not String.IsNullOrEmpty(pMonth) Then
                    comm.Parameters.Add("@pMonth", SqlDbType.VarChar).Value = pMonth
                End If
                If Not String.IsNullOrEmpty(pGranteeIDs) Then
                    comm.Parameters.Add("@pGranteeIDs", SqlDbType.VarChar).Value = pGranteeIDs
                End If

                If Not String.IsNullOrEmpty(pAgencyIDs) Then
                    comm.Parameters.Add("@pAgencyIDs", SqlDbType.VarChar).Value = pAgencyIDs
                End If

                If Not String.IsNullOrEmpty(pServiceSiteIDs) Then
                    comm.Parameters.Add("@pServiceSiteIDs", SqlDbType.VarChar).Value = pServiceSiteIDs
                End If
                ' In VB, True is -1, so True And 1 gives 1 and False And 1 gives 0. That turns
                ' each flag into the 1 or 0 that the Bit parameter expects.
                comm.Parameters.Add("@pReturnSpecialFormulaItems", SqlDbType.Bit).Value = CByte(pReturnSpecialFormulaItems And 1)
                comm.Parameters.Add("@pReturnFoodItems", SqlDbType.Bit).Value = CByte(pReturnFoodItems And 1)
                ds = Nothing
                ' Both branches run the same query; the only difference is that the active
                ' transaction is attached when one exists.
                If DBHelper.inTransaction Then
                    comm.Transaction = DBHelper.Transaction
                    ds = DBUtil.ExecuteDataSet(comm, DBHelper.DatabaseConnection)
                Else
                    ds = DBUtil.ExecuteDataSet(comm, DBHelper.DatabaseConnection)
                End If
                If ds IsNot Nothing Then
                    ds.DataSetName = GetType(CaseloadMgmt.MedicalPrescriptionListItems).Name
                    If ds.Tables.Count > 0 Then
                        ds.Tables(0).TableName = GetType(CaseloadMgmt.MedicalPrescriptionListItem).Name
                    End If
                End If
                Return ds
            End Using
        Catch ex As Exception
            DBUtil.Rollback(DBHelper)
            Throw
        Finally
            DBUtil.Close(DBHelper)
        End Try
    End Function

End Class
