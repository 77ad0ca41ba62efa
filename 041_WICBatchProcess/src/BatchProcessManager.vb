Imports System.Xml

Imports DRALENIA.BPDS.DataAccess
Imports Wic.Vendor
Imports WIC.Calendar
Imports WIC.Common
Imports WIC.FoodInstruments
Imports WIC.LocalCache
Imports WIC.Participant
Imports WIC.Utilities
Imports Ralrivel.PrineTix
Imports System.IO
Imports WIC.Common.Utilities

''' <summary>
''' DBHelper supplies the connection, the current transaction and the user id that the methods below
''' write into ModifyUserId and CreateUserId columns. Verify near the end overrides a member of
''' BusinessManagerBase.
''' </summary>
Public Class BatchProcessManager
    Inherits WIC.Common.BusinessManagerBase

#Region "Private Variables and Constants"
    ''' <summary>
    ''' A reusable SQL buffer held as instance state. TerminateMemberAndCert,
    ''' CheckInactiveParticipants and ResetOnPremisesTimes set Length to 0 before appending, so no
    ''' text from the previous statement carries into the next one.
    ''' </summary>
    Private mSQLUpdateMemberText As New System.Text.StringBuilder
    ''' <summary>
    ''' Buffer for the CertContact update in TerminateMemberAndCert. It is cleared for a row before
    ''' that row's certification id is tested, so a row without a certification leaves the buffer
    ''' empty instead of holding the previous row's statement.
    ''' </summary>
    Private mSQLUpdateCertText As New System.Text.StringBuilder
    ''' <summary>
    ''' Note type code written to reminder health notes. It starts at 1 and is replaced by
    ''' GetSystemNoteTypeSujectValues when the reference dictionary holds exactly one matching
    ''' entry. A later call that finds zero or several matches keeps whatever value is already here,
    ''' because the value lives on the instance.
    ''' </summary>
    Private mSysNoteTypeVal As Short = 1 'Set to default to System note Type value also
    ''' <summary>
    ''' Subject id for reminder notes. It stays Nothing until GetSystemNoteTypeSujectValues finds
    ''' exactly one matching subject. While it is Nothing, SendAppointmentReminderEmails saves notes
    ''' without a subject and without setting IsSystemNote.
    ''' </summary>
    Private mSysNoteSubjectVal As String = Nothing 'No need for a default value, as "NULL is also acceptable
    ''' <summary>
    ''' Termination reason codes handed to TerminateMemberAndCert, which writes the chosen one into
    ''' CertContact.CERTTERMREASON as a quoted literal. The Check methods that call
    ''' TerminateMemberAndCert each pick one. The two RF503 checks share
    ''' TERMREASON_PresumptiveNoHWorBW.
    ''' </summary>
    Private Const TERMREASON_Categorically_Ineligible As String = "0"
    Private Const TERMREASON_Failed_to_pickup As String = "6"
    Private Const TERMREASON_Delayed_BloodWork As String = "7"
    Private Const TERMREASON_Certification_expired As String = "C"
    Private Const TERMREASON_Does_not_meet_residency_requirements As String = "D"
    Private Const TERMREASON_NoProofOfID As String = "E"
    Private Const TERMREASON_NOProofOFIncome As String = "G"
    Private Const TERMREASON_PresumptiveNoHWorBW As String = "H"
    ''' <summary>
    ''' Assigned to MonthEndRestart.AcknowledgeRestart in SaveScheduledJobControl.
    ''' UpdateMonthEndRestart writes the literal 'RESTART' in its own SQL, so editing this constant
    ''' alone does not change what gets stored.
    ''' </summary>
    Private Const AcknowledgeRestart As String = "RESTART"
    ''' <summary>
    ''' Application area code stamped on the health notes created for reminder emails.
    ''' </summary>
    Private Const AppointmentApplicationAreaCode As String = "15"
    ''' <summary>
    ''' Description matched within the NOTETYPE category by GetSystemNoteTypeSujectValues to find
    ''' the note type code.
    ''' </summary>
    Private Const SysGenNotesType As String = "System Note"
    ''' <summary>
    ''' Description matched within the NOTESUBJECT category to find the subject id. The text of each
    ''' note is built separately in SendAppointmentReminderEmails.
    ''' </summary>
    Private Const SysGenNotesText As String = "Appointment Reminder Sent via Email"
    Private Const NotesSubjectCategory As String = "NOTESUBJECT"
    Private Const NotesTypeCategory As String = "NOTETYPE"
#End Region

#Region "SQL Text Helpers"
    ''' <summary>
    ''' Doubles single quotes so a value can sit inside a quoted T-SQL literal. For example, it's
    ''' becomes it''s, and the statement still reads one string. Nothing passes through as Nothing,
    ''' which VB's &amp; operator then joins as an empty string, giving ''.
    ''' </summary>
    Private Shared Function EscapeSqlText(ByVal value As String) As String
        If value Is Nothing Then
            Return Nothing
        End If
        Return value.Replace("'", "''")
    End Function
#End Region

#Region "Site Methods"

    ''' <summary>
    ''' Reads the list of site names from the site process configuration. The parameterless
    ''' SiteProcessConfig is used here, while GetImportManager passes a site name to load one site's
    ''' settings.
    ''' </summary>
    Public Function GetSiteList() As System.Collections.Generic.List(Of String)
        Dim Config As New SiteProcessConfig()
        Return Config.GetListOfSites()
    End Function

    ''' <summary>
    ''' Imports one day's bank paid file for a site and reports the outcome as text for a message
    ''' box. The Try covers the whole body, so a failure comes back as the returned message with
    ''' Style set to Exclamation rather than as an exception; success sets Style to Information. The
    ''' steps run in order: find the file, parse it, refuse a day already posted, load it into the
    ''' database, move it, then record who ran the import.
    ''' </summary>
    Public Function BankFileProcess(ByVal stateOrItoSite As String, ByVal fileDate As Date, ByRef Style As MsgBoxStyle, ByVal UserID As String) As String
        Try
            Dim bankFile As FileInfo
            Dim fileDateText As String = fileDate.ToStringCVS()
            Dim files As System.IO.FileInfo()
            Dim aImportManager As ImportManager = GetImportManager(stateOrItoSite)
            ' Lists files in the site's inbound folder for the requested date. When several come
            ' back, the first entry in the array is imported and the rest stay where they are.
            files = aImportManager.ListSrceDirectoryFiles(fileDate)
            ' When no file is found, the message is returned without touching Style, so the caller
            ' keeps the value it passed in.
            If files.Length = 0 Then
                Return String.Format("No bank payment file found for {0}.", fileDateText)
            End If

            ' Parses the whole file (FilePortion.All) with the bank paid-file detail layout. The
            ' returned FileInfo is what the duplicate check, the database load and the move below
            ' work with.
            bankFile = aImportManager.ProcessFile(files(0).FullName, New WIC.FoodInstruments.BankingPaidFileDetail(), WIC.Common.Utilities.FilePortion.All)
            ' Refuses to post a day twice. The check runs before any database write, so a
            ' duplicate file changes nothing, and the thrown message reaches the caller through
            ' the Catch below.
            If aImportManager.DoesMovedFileExistsForThisDay(bankFile) Then
                Throw New Exception(String.Format("The bank payment file dated for {0} has already been posted.", fileDateText))
            End If

            Dim onDemandProcess As WIC.Common.OnDemandBankPaidFileProcess
            Dim bankingFileProcessor As New ProcessBankingFile(mDBHelper)
            ' A False result becomes an exception before Move runs. A file that failed to load
            ' therefore stays in the inbound folder and can be retried.
            If Not bankingFileProcessor.ProcessBankFileInfo(bankFile) Then
                Throw New Exception(String.Format("Bank payment file {0} import failed.", fileDateText))
            End If

            ' Moves the file once its contents are saved. DoesMovedFileExistsForThisDay is the
            ' check that later stops the same day from being posted again.
            aImportManager.Move(bankFile)

            ' Audit row for the on-demand run, stamped with the local clock rather than the
            ' database time used elsewhere in this class.
            onDemandProcess = New WIC.Common.OnDemandBankPaidFileProcess
            onDemandProcess.AccessDateTime = Now
            onDemandProcess.AccessUserID = UserID
            ' The audit row is saved after the move. A failure here is reported as an error even
            ' though the file is already posted and moved.
            DBHelper.Save(onDemandProcess)

            Style = MsgBoxStyle.Information
            Return String.Format("Import of bank file {0} complete.", fileDateText)
        Catch ex As Exception
            Style = MsgBoxStyle.Exclamation
            Return ex.Message
        End Try
    End Function

    ''' <summary>
    ''' Builds the ImportManager for a site from its configuration and its communication request
    ''' row. When the site cannot be loaded, the error says whether the configuration file itself is
    ''' absent or the file exists but lacks that site.
    ''' </summary>
    Private Function GetImportManager(ByVal stateOrItoSite As String) As ImportManager
        Dim commRequest As CommRequestInfo
        Dim fileDefinition As BankingPaidFileDefinition
        Dim siteConfig As New SiteProcessConfig(stateOrItoSite)

        ' IsSiteLoaded being False has two causes, which are told apart by the shared IsFileFound
        ' flag on SiteProcessConfig.
        If Not siteConfig.IsSiteLoaded Then
            If Not SiteProcessConfig.IsFileFound Then
                Throw New Exception("Configuration file " & SiteProcessConfig.ConfigFileName & " not found.")
            End If
            Throw New Exception("Site '" & stateOrItoSite & "' not found in configuration file.")
        End If

        ' ProcessId and BankingSystemName from the site configuration key the CommRequest lookup.
        ' That lookup supplies the inbound folder, the post folder and the receive file mask.
        commRequest = GetCommRequestInfo(siteConfig.ProcessId, siteConfig.BankingSystemName)
        ' Takes the last four characters of the receive mask as the extension. A mask ending in
        ' .txt gives ".txt", while a four-character mask such as *.gz comes back whole as "*.gz".
        Dim fileExtension As String = Right(commRequest.ReceiveFileMask, 4)
        ' The file layout is built for the state banking code read from business rules.
        fileDefinition = New BankingPaidFileDefinition(BusinessRules.GetBankingStateCode())

        Return New ImportManager(commRequest.InBoundFolder, commRequest.InBoundPostFolder, fileExtension, fileDefinition)
    End Function

#End Region

#Region "GetEmailContent"
    ''' <summary>
    ''' Loads the email content row for a process and system. The two key properties are set first,
    ''' then Load is asked to fill the object.
    ''' </summary>
    Public Function GetEmailContent(ByVal processName As String, ByVal systemName As String) As WIC.Common.EmailContent
        Try
            Dim mEmailContent As New WIC.Common.EmailContent
            mEmailContent.ProcessName = processName
            mEmailContent.SystemName = systemName
            Me.DBHelper.Load(mEmailContent)
            Return mEmailContent
        Catch ex As Exception
            WIC.Common.Utilities.Rethrow(ex)
        Finally
            ' This closing pattern recurs throughout the class. The connection is closed when
            ' DBHelper has no open transaction, and left open inside one so that an enclosing
            ' caller can still commit or roll back on it.
            If Me.DBHelper.inTransaction = False Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    Me.DBHelper.DatabaseConnection.Close()
                End If
            End If
        End Try
    End Function
#End Region

#Region "Get list of E-mail Recipients"
    ''' <summary>
    ''' Searches recipients with both filters joined by AND, so a row must match the process name
    ''' and the system name.
    ''' </summary>
    Public Function GetEmailRecipients(ByVal processName As String, ByVal systemName As String) As WIC.Common.EmailRecipients
        Try
            Dim aFilters As New Filters
            Dim memails As New WIC.Common.EmailRecipients

            aFilters.Add(New Filter("ProcessName", OperatorType.Equal, processName), ComparerType.AND_)
            aFilters.Add(New Filter("SystemName", OperatorType.Equal, systemName), ComparerType.AND_)
            DBHelper.Search(WIC.Common.Mapping.EmailRecipientMapping.GetMappings, memails, aFilters)
            aFilters = Nothing
            Return memails
        Catch ex As Exception
            WIC.Common.Utilities.Rethrow(ex)
        Finally
            If Me.DBHelper.inTransaction = False Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    Me.DBHelper.DatabaseConnection.Close()
                End If
            End If
        End Try
    End Function
#End Region

#Region "GetCommRequestInfo"
    ''' <summary>
    ''' Loads the communication request for a process and system. The processId argument is stored
    ''' in the ProcessName property, and GetImportManager calls this method with the site's
    ''' ProcessId.
    ''' </summary>
    Public Function GetCommRequestInfo(ByVal processId As String, ByVal systemName As String) As CommRequestInfo
        Try
            Dim mCommRequestInfo As New CommRequestInfo
            mCommRequestInfo.ProcessName = processId
            mCommRequestInfo.SystemName = systemName
            Me.DBHelper.Load(mCommRequestInfo)
            Return mCommRequestInfo
        Catch ex As Exception
            WIC.Common.Utilities.Rethrow(ex)
        Finally
            If Me.DBHelper.inTransaction = False Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    Me.DBHelper.DatabaseConnection.Close()
                End If
            End If
        End Try
    End Function
#End Region

#Region "GetNextSequenceNumber"
    ''' <summary>
    ''' Hands out the next number for a key. It loads the counter, adds one in memory, saves it and
    ''' returns the saved value, so a stored 41 becomes 42 and 42 is returned. UpdateStatusHistory
    ''' separately resets the SeqNumbers row for key StatusHistory to its highest id.
    ''' </summary>
    Public Function GetNextSequenceNumber(ByVal keyCode As String) As Integer
        Try
            Dim mSequenceNumber As New SequenceNumber
            mSequenceNumber.KeyCode = keyCode
            Me.DBHelper.Load(mSequenceNumber)
            mSequenceNumber.LastNumberUsed = mSequenceNumber.LastNumberUsed + 1
            DBHelper.Save(mSequenceNumber)
            Return mSequenceNumber.LastNumberUsed
        Catch ex As Exception
            WIC.Common.Utilities.Rethrow(ex)
        Finally
            If Me.DBHelper.inTransaction = False Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    Me.DBHelper.DatabaseConnection.Close()
                End If
            End If
        End Try
    End Function
#End Region

#Region "ReSetSequenceNumber"
    ''' <summary>
    ''' Sets a key's counter back to 0 and returns 0, so the next GetNextSequenceNumber call for
    ''' that key yields 1.
    ''' </summary>
    Public Function ResetSequenceNumber(ByVal keyCode As String) As Integer
        Try
            Dim mSequenceNumber As New SequenceNumber
            mSequenceNumber.KeyCode = keyCode
            Me.DBHelper.Load(mSequenceNumber)
            mSequenceNumber.LastNumberUsed = 0 ' Reset sequencenumber for roll date.
            DBHelper.Save(mSequenceNumber)
            Return mSequenceNumber.LastNumberUsed
        Catch ex As Exception
            WIC.Common.Utilities.Rethrow(ex)
        Finally
            If Me.DBHelper.inTransaction = False Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    Me.DBHelper.DatabaseConnection.Close()
                End If
            End If
        End Try
    End Function
#End Region

#Region "SaveScheduledJobControl"
    ''' <summary>
    ''' Records whether a process is scheduled and, when EOMRestart is True, also flags the
    ''' month-end job to restart. A process with no stored row gets one whose ProcessName copies the
    ''' process id; an existing row keeps its name.
    ''' </summary>
    Public Sub SaveScheduledJobControl(ByVal processId As String, ByVal hasScheduled As Boolean, ByVal EOMRestart As Boolean)
        Dim aScheduledJobControl As New ScheduledJobControl
        Dim aMonthEndRestart As MonthEndRestart
        Try
            aScheduledJobControl.ProcessId = processId
            Me.DBHelper.Load(aScheduledJobControl)
            aScheduledJobControl.HasScheduled = hasScheduled
            ' IsNew after Load means no stored row matched the process id.
            If aScheduledJobControl.IsNew Then
                aScheduledJobControl.ProcessName = aScheduledJobControl.ProcessId
            End If
            DBHelper.Save(aScheduledJobControl)

            ' The restart request goes through UpdateMonthEndRestart with IsRestart True. That
            ' path reads none of this object's other values and updates the MonthEndRestart table
            ' without a WHERE clause.
            If EOMRestart Then
                aMonthEndRestart = New MonthEndRestart
                aMonthEndRestart.AcknowledgeRestart = AcknowledgeRestart
                UpdateMonthEndRestart(aMonthEndRestart, True)
            End If
        Catch ex As Exception
            WIC.Common.Utilities.Rethrow(ex)
        Finally
            If Me.DBHelper.inTransaction = False Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    Me.DBHelper.DatabaseConnection.Close()
                End If
            End If
        End Try

    End Sub
#End Region

#Region "UpdateMonthEndRestart"

    ''' <summary>
    ''' Writes the month-end restart state. Neither statement has a WHERE clause, so both change
    ''' every row of MONTHENDRESTART. SaveMonthEndRestart keeps that table to a single row by
    ''' deleting before it saves. With IsRestart True the monthEndRestart argument is not read.
    ''' </summary>
    Public Sub UpdateMonthEndRestart(ByVal monthEndRestart As MonthEndRestart, ByVal IsRestart As Boolean)

        Dim sql As String
        Try
            'If request to set EOM job to run on next EOM Batch job execution,
            'then only update the acknowledgeRestart.

            If IsRestart Then
                ' Restart request: sets the acknowledgement to RESTART and stamps both the
                ' initiating and the modifying user and time.
                sql = "UPDATE dbo.MONTHENDRESTART " & vbCrLf
                sql &= "SET ACKNOWLEDGERESTART = 'RESTART'" & vbCrLf

                sql &= ", INITIATEUSERID = '" & DBHelper.User & "'" & vbCrLf
                ' GetCurrentDBDateTime runs a query per call, so the initiate and modify times
                ' come from two separate reads and can differ slightly. Outside a transaction,
                ' each of those calls also closes the connection in its own Finally.
                sql &= ", INITIATEDTTM = '" & GetCurrentDBDateTime() & "'" & vbCrLf
                sql &= ", MODIFYUSERID  = '" & DBHelper.User & "'" & vbCrLf
                sql &= ", MODIFYDTTM = '" & GetCurrentDBDateTime() & "'" & vbCrLf


                ' ExecuteScalar runs the UPDATE, and its return value is ignored.
                DBHelper.ExecuteScalar(sql.ToString)

            Else
                ' Clear path: removes the acknowledgement, sets REQUIREDPROCESS to N, and records
                ' the process name and the CCYYMM month passed in, both escaped for quotes.
                sql = "UPDATE dbo.MONTHENDRESTART " & vbCrLf
                sql &= "SET ACKNOWLEDGERESTART = NULL," & vbCrLf

                sql &= "PROCESSNAME = '" & EscapeSqlText(monthEndRestart.ProcessName) & "'," & vbCrLf

                sql &= "REQUIREDPROCESS = 'N'," & vbCrLf

                sql &= "PROCESSMONTHENDCCYYMM = '" & EscapeSqlText(monthEndRestart.ProcessMonthEndCCYYMM) & "'," & vbCrLf
                sql &= "MODIFYUSERID  = '" & DBHelper.User & "'," & vbCrLf
                sql &= "MODIFYDTTM = '" & GetCurrentDBDateTime() & "'" & vbCrLf


                DBHelper.ExecuteScalar(sql.ToString)
            End If


        Catch ex As Exception
            WIC.Common.Utilities.Rethrow(ex)
        Finally
            If Me.DBHelper.inTransaction = False Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    Me.DBHelper.DatabaseConnection.Close()
                End If
            End If
        End Try
    End Sub

#End Region

#Region "GetBatchProcessStatus"
    ''' <summary>
    ''' Summarises a process's latest run. HasScheduled comes from ScheduledJobControl, and the
    ''' status rows come from ScheduledJobStatus at the newest STARTDTTM. HasCompleted is set True
    ''' in both branches. When several rows share that start time, HasErrors and LastTranDate end up
    ''' reflecting the last row read.
    ''' </summary>
    Public Function GetBatchProcessStatus(ByVal processId As String) As BatchProcessStatus
        Dim scheduledJobStatusDataSet As System.Data.DataSet = New System.Data.DataSet
        Dim aBatchProcessStatus As New BatchProcessStatus()
        Try
            If Me.HasProcessScheduled(processId) Then
                aBatchProcessStatus.HasScheduled = True
            Else
                aBatchProcessStatus.HasScheduled = False
            End If

            ' The single Replace call below substitutes both {ProcessId} markers, the one in the
            ' outer filter and the one in the MAX subquery. The newest start time is therefore
            ' taken for this process alone.
            Dim SQL As String = "SELECT * FROM ScheduledJobStatus " & _
                                "WHERE ProcessId='{ProcessId}' AND " & _
                                "STARTDTTM=(Select Max(StartDTTM) FROM ScheduledJobStatus " & _
                                "WHERE ProcessId='{ProcessId}')"

            SQL = SQL.Replace("{ProcessId}", EscapeSqlText(processId))
            scheduledJobStatusDataSet = Me.DBHelper.ExecuteDataSet(SQL)
            ' No status rows is reported as completed without errors. This is also the state right
            ' after DeleteScheduledJobStatus.
            If scheduledJobStatusDataSet.Tables(0).Rows.Count = 0 Then
                aBatchProcessStatus.HasCompleted = True
                aBatchProcessStatus.HasErrors = False
            Else
                aBatchProcessStatus.HasCompleted = True

                Dim row As DataRow
                Dim itr As IEnumerator
                Dim nextitem As Object
                itr = scheduledJobStatusDataSet.Tables(0).Rows.GetEnumerator
                While (itr.MoveNext())
                    row = itr.Current
                    nextitem = row.Item("STATUSCD")
                    ' A STATUSCD of "0" counts as success. Any other value marks an error and
                    ' pulls in the restart details.
                    If nextitem.ToString() = "0" Then
                        aBatchProcessStatus.HasErrors = False
                    Else
                        Dim monthEndRestartInfoList As MonthEndRestartItems
                        'This is to check if status code is 9 or 30
                        aBatchProcessStatus.HasErrors = True

                        monthEndRestartInfoList = New MonthEndRestartItems()
                        ' The restart details come from the first MonthEndRestart row, which
                        ' SaveMonthEndRestart keeps as the only row. An empty table leaves
                        ' IsRequiredProcess and FailedProcessName unset.
                        Me.DBHelper.Search(WIC.BatchProcess.Mapping.MonthEndRestartMapping.GetMappings, monthEndRestartInfoList)

                        If monthEndRestartInfoList.Count > 0 Then
                            aBatchProcessStatus.IsRequiredProcess = monthEndRestartInfoList.Item(0).RequiredProcess
                            aBatchProcessStatus.FailedProcessName = monthEndRestartInfoList.Item(0).ProcessName
                        End If

                    End If

                    ' Column index 1 of SELECT * depends on the table's column order. IsDate
                    ' guards against a null or non-date value in that position.
                    If IsDate(row.Item(1)) Then
                        aBatchProcessStatus.LastTranDate = row.Item(1)
                    End If
                End While

            End If

            Return aBatchProcessStatus
        Catch ex As Exception
            WIC.Common.Utilities.Rethrow(ex)
        Finally
            If Me.DBHelper.inTransaction = False Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    Me.DBHelper.DatabaseConnection.Close()
                End If
            End If
            scheduledJobStatusDataSet = Nothing

        End Try

    End Function


#End Region

#Region "GetReApplyList"
    ''' <summary>
    ''' Returns the bank exceptions flagged for re-application (REAPPLYIND equal to Y).
    ''' DeleteAppliedExceptions removes the rows carrying the same Y flag in ReApplyIndicator, so
    ''' reading the list has to come before that delete.
    ''' </summary>
    Public Function GetReapplyList(ByVal MonthCloseDate As Date) As BankExceptions
        Dim aFilters As New Filters


        Dim aBankExceptions As New BankExceptions()
        Try

            aFilters.Add(New Filter("REAPPLYIND", OperatorType.Equal, "Y"), ComparerType.AND_)
            DBHelper.Search(WIC.FoodInstruments.Mapping.BANKEXCEPTIONMapping.GetMappings(), aBankExceptions, aFilters)
            Return aBankExceptions
        Catch ex As Exception
            WIC.Common.Utilities.Rethrow(ex)
        Finally
            If Me.DBHelper.inTransaction = False Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    Me.DBHelper.DatabaseConnection.Close()
                End If
            End If
            aFilters = Nothing
        End Try
    End Function

#End Region

#Region "DeleteAppliedExceptions"
    ''' <summary>
    ''' Deletes the bank exception rows whose ReApplyIndicator is Y, which is the set GetReapplyList
    ''' returns. Running this first would leave that list empty.
    ''' </summary>
    Public Sub DeleteAppliedExceptions()


        Try

            DBHelper.ExecuteNonQuery("Delete from BANKEXCEPTIONS where ReApplyIndicator='Y'")

        Catch ex As Exception
            WIC.Common.Utilities.Rethrow(ex)
        Finally
            If Me.DBHelper.inTransaction = False Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    Me.DBHelper.DatabaseConnection.Close()
                End If
            End If

        End Try
    End Sub

#End Region

#Region "Delete Scheduled Job Status Records"

    ''' <summary>
    ''' Removes every ScheduledJobStatus row, since there is no filter. Afterwards
    ''' GetBatchProcessStatus finds no rows and reports processes as completed without errors.
    ''' </summary>
    Public Sub DeleteScheduledJobStatus()


        Try

            DBHelper.ExecuteNonQuery("Delete from SCHEDULEDJOBSTATUS")

        Catch ex As Exception
            WIC.Common.Utilities.Rethrow(ex)
        Finally
            If Me.DBHelper.inTransaction = False Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    Me.DBHelper.DatabaseConnection.Close()
                End If
            End If

        End Try
    End Sub
#End Region

#Region "GetBankReconciliationStatus"

    ''' <summary>
    ''' Gathers a month's bank reconciliation figures. These are paid food-instrument sums by
    ''' program code, bank exception sums by program code, the stored reconciliation totals for the
    ''' month, and an XML table of daily totals. Each query limits program codes to 0, 1 and 2. The
    ''' date range comes from GetMonthStartDate and GetMonthEndDate of the month-end date passed in.
    ''' </summary>
    Public Function GetBankReconciliationStatus(ByVal monthEndDate As Date) As BankReconciliationStatus
        Dim aBankReconcilationItemDataSet As System.Data.DataSet = New System.Data.DataSet
        Dim aBankReconciliationStatus As New BankReconciliationStatus()
        Try

            Dim SQL As String = "SELECT ProgramCode,SUM(ISNULL(PaidAmt, 0.00)) AS PaidAmount " & _
                "FROM FoodInstrument WHERE PaidDate  BETWEEN '{MSD}' AND " & _
                "'{MED}' AND ProgramCode IN ('0','1','2') GROUP BY ProgramCode ORDER BY ProgramCode "

            ' The month bounds are substituted as quoted text, and BETWEEN includes both ends.
            SQL = SQL.Replace("{MSD}", WIC.Common.Utilities.GetMonthStartDate(monthEndDate))
            SQL = SQL.Replace("{MED}", WIC.Common.Utilities.GetMonthEndDate(monthEndDate))

            aBankReconcilationItemDataSet = Me.DBHelper.ExecuteDataSet(SQL)

            Dim aDataRow As DataRow
            Dim itr1 As IEnumerator
            Dim nextitem1 As Object
            Dim aBankReconcilationItem As BankReconciliationItem
            'First Look for all paid FIs
            itr1 = aBankReconcilationItemDataSet.Tables(0).Rows.GetEnumerator
            ' Adds one item per program code that has paid rows. A code with no payments in the
            ' month adds no item, so the list can hold fewer than three entries.
            While (itr1.MoveNext())
                aDataRow = itr1.Current
                aBankReconcilationItem = New BankReconciliationItem
                aBankReconcilationItem.ProgramCode = aDataRow.Item(0)
                aBankReconcilationItem.AmountPaid = aDataRow.Item(1)
                aBankReconciliationStatus.FoodInstrument.Add(aBankReconcilationItem)

                aBankReconcilationItem = Nothing
            End While
            SQL = "SELECT ProgramCode, " &
                "SUM(PAIDAMT) AS PaidAmount " &
                "FROM BankExceptions WHERE " &
                " PAIDDATE BETWEEN '{MSD}' AND '{MED}' AND ProgramCode " &
                "IN ('0','1','2') GROUP BY PROGRAMCODE " &
                "ORDER BY PROGRAMCODE"

            SQL = SQL.Replace("{MSD}", WIC.Common.Utilities.GetMonthStartDate(monthEndDate))
            SQL = SQL.Replace("{MED}", WIC.Common.Utilities.GetMonthEndDate(monthEndDate))

            aBankReconcilationItemDataSet = Me.DBHelper.ExecuteDataSet(SQL)
            ' When the month has no bank exceptions, a single program-0 item with amount 0 is
            ' added, so BankException is never empty for callers.
            If aBankReconcilationItemDataSet.Tables(0).Rows.Count > 0 Then

                Dim itr2 As IEnumerator
                Dim nextitem2 As Object
                itr2 = aBankReconcilationItemDataSet.Tables(0).Rows.GetEnumerator
                While (itr2.MoveNext())
                    aDataRow = itr2.Current
                    aBankReconcilationItem = New BankReconciliationItem
                    aBankReconcilationItem.ProgramCode = aDataRow.Item(0)
                    aBankReconcilationItem.AmountPaid = aDataRow.Item(1)
                    aBankReconciliationStatus.BankException.Add(aBankReconcilationItem)

                    aBankReconcilationItem = Nothing
                End While

            Else
                aBankReconcilationItem = New BankReconciliationItem
                aBankReconcilationItem.ProgramCode = "0"
                aBankReconcilationItem.AmountPaid = 0
                aBankReconciliationStatus.BankException.Add(aBankReconcilationItem)

                aBankReconcilationItem = Nothing
            End If

            ' Reads the totals stored by SaveBankReconciliationTotal for the month, keyed by
            ' REPORTINGPERIOD in year-month form.
            SQL = "SELECT ProgramCode, " &
                  "SUM(PAIDTOTAL) AS PaidTotal FROM  " &
                  "BankReconcilationTotal WHERE REPORTINGPERIOD = '{YMEDMMED}' AND PROGRAMCODE " &
                  "IN ('0','1','2') GROUP BY PROGRAMCODE " &
                  "ORDER BY PROGRAMCODE"

            ' The key is the four-digit year followed by a two-digit month, so a March month end
            ' gives the year then 03.
            Dim monthEnd_YearAndMonth As String = monthEndDate.Year.ToString() & monthEndDate.Month.ToString().PadLeft(2, "0"c)
            SQL = SQL.Replace("{YMEDMMED}", monthEnd_YearAndMonth)

            aBankReconcilationItemDataSet = Me.DBHelper.ExecuteDataSet(SQL)
            Dim itr3 As IEnumerator
            Dim nextitem3 As Object
            itr3 = aBankReconcilationItemDataSet.Tables(0).Rows.GetEnumerator
            While (itr3.MoveNext())
                aDataRow = itr3.Current
                aBankReconcilationItem = New BankReconciliationItem
                aBankReconcilationItem.ProgramCode = aDataRow.Item(0)
                aBankReconcilationItem.AmountPaid = aDataRow.Item(1)
                aBankReconciliationStatus.Totals.Add(aBankReconcilationItem)
                aBankReconcilationItem = Nothing
            End While

            'Daily totals during the month specified by monthEndDate.
            ' A recursive query lists each date of the month, joined with the
            ' instrument and exception totals grouped by payment date.
            Dim monthlyReportSql As New System.Text.StringBuilder
            monthlyReportSql.Append("declare @firstOfThisMonth as datetime;")
            ' The "s" format (yyyy-MM-ddTHH:mm:ss) is read the same way by SQL Server under any
            ' language setting. dateadd(MONTH, datediff(MONTH, 0, x), 0) then drops to midnight on
            ' the first of that month, so a date on the 17th at 14:30 becomes the 1st at 00:00.
            Dim firstOfThisMonth As String = monthEndDate.ToString("s")
            monthlyReportSql.Append(String.Format(
                "set @firstOfThisMonth = dateadd(MONTH, datediff(MONTH, 0, '{0}'), 0);", firstOfThisMonth))
            monthlyReportSql.Append("declare @firstOfNextMonth as datetime;")
            ' Exclusive upper bound: midnight on the first of the next month.
            monthlyReportSql.Append("set @firstOfNextMonth = DATEADD(MONTH, 1, @firstOfThisMonth);")
            ' Recursive CTE that yields one row per calendar day, from the first of the month to
            ' the day before the next month. That is 28 to 31 rows, inside SQL Server's default
            ' recursion limit of 100.
            monthlyReportSql.Append("with dateList as (")
            monthlyReportSql.Append("select @firstOfThisMonth as dateValue ")
            monthlyReportSql.Append("union all ")
            monthlyReportSql.Append("select dateValue + 1 from dateList where dateValue + 1 < @firstOfNextMonth),")
            ' Instrument and exception sums are grouped by PAIDDATE over the whole table, and the
            ' joins to dateList below keep the days of this month. The join compares PAIDDATE with
            ' midnight values, so it lines up with paid dates stored without a time part.
            monthlyReportSql.Append("inst as (")
            monthlyReportSql.Append("select PAIDDATE as paidDtm, SUM(PAIDAMT) as instPaid ")
            monthlyReportSql.Append("from FOODINSTRUMENT ")
            monthlyReportSql.Append("where PROGRAMCODE in ('0','1','2')")
            monthlyReportSql.Append("group by PAIDDATE),")
            monthlyReportSql.Append("exception as (")
            monthlyReportSql.Append("select PAIDDATE as paidDtm, SUM(PAIDAMT) as excPaid ")
            monthlyReportSql.Append("from BANKEXCEPTIONS ")
            monthlyReportSql.Append("where PROGRAMCODE in ('0','1','2')")
            monthlyReportSql.Append("group by PAIDDATE),")
            ' Left joins keep days without payments, and ISNULL turns their missing sums into 0.
            ' Each day of the month therefore appears with a TotalPaid.
            monthlyReportSql.Append("report as (")
            monthlyReportSql.Append("select dateValue as PaidDate, isnull(instPaid,0) as InstrumentsPaid,ISNULL(excPaid,0) as ExceptionsPaid ")
            monthlyReportSql.Append("from dateList ")
            monthlyReportSql.Append("left join inst on inst.paidDtm = dateList.dateValue ")
            monthlyReportSql.Append("left join exception on exception.paidDtm = dateList.dateValue)")
            monthlyReportSql.Append("select *, InstrumentsPaid + ExceptionsPaid as TotalPaid from report")
            Dim monthlyReportDataSet As DataSet = Me.DBHelper.ExecuteDataSet(monthlyReportSql.ToString())
            ' XmlDataDocument wraps the DataSet so its rows can be read as XML. DailyTotals
            ' receives the outer XML of the root element, with one child element per day row.
            Dim monthlyReportDataDoc As New XmlDataDocument(monthlyReportDataSet)
            aBankReconciliationStatus.DailyTotals = monthlyReportDataDoc.DocumentElement.OuterXml

            Return aBankReconciliationStatus
        Catch ex As Exception
            WIC.Common.Utilities.Rethrow(ex)
        Finally
            If Me.DBHelper.inTransaction = False Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    Me.DBHelper.DatabaseConnection.Close()
                End If
            End If
            aBankReconcilationItemDataSet = Nothing

        End Try

    End Function

#End Region

#Region "SaveBankReconciliationTotal"
    ''' <summary>
    ''' Stores the month's reconciliation total and returns what the table then holds. An UPDATE is
    ''' issued when the month already has rows for codes 0, 1 or 2; otherwise an INSERT with
    ''' create-user fields is issued. The amount is always written under program code 0.
    ''' </summary>
    Public Function SaveBankReconciliationTotal(ByVal monthEndDate As Date, ByVal amountPaid As Decimal) As BankReconciliationItem
        Dim bankReconItemSet As DataSet = New DataSet
        Dim bankReconTotal As New BankReconciliationItem


        Try
            Dim SQL As String

            ' Check if BankReconcilationTotal table record already exist?
            SQL = "SELECT REPORTINGPERIOD, PROGRAMCODE, SUM(PAIDTOTAL) AS PaidTotal FROM  " & _
                  "BankReconcilationTotal WHERE REPORTINGPERIOD = '{YMEDMMED}' AND PROGRAMCODE " & _
                  "IN ('0','1','2') GROUP BY REPORTINGPERIOD, PROGRAMCODE " & _
                  "ORDER BY PROGRAMCODE"

            ' Uses the same year-month key as GetBankReconciliationStatus, so the two methods read
            ' and write the same reporting period.
            Dim monthEnd_YearAndMonth As String = monthEndDate.Year.ToString() & monthEndDate.Month.ToString().PadLeft(2, "0"c)
            SQL = SQL.Replace("{YMEDMMED}", monthEnd_YearAndMonth)

            bankReconItemSet = Me.DBHelper.ExecuteDataSet(SQL)
            Dim existingRecordCount As Integer
            existingRecordCount = bankReconItemSet.Tables(0).Rows.Count()
            bankReconItemSet = Nothing
            If existingRecordCount > 0 Then
                'Update a BankReconcilationTotal record
                SQL = "UPDATE BANKRECONCILATIONTOTAL " & vbCrLf
                SQL &= "    SET PAIDTOTAL  = '{PAIDTOTAL}'," & vbCrLf
                SQL &= "        MODIFYUSERID  = '{USERID}', " & vbCrLf
                SQL &= "        MODIFYDTTM = '{DATE}'" & vbCrLf
                SQL &= "  WHERE REPORTINGPERIOD = '{YMEDMMED}'" & vbCrLf
                SQL &= "    AND PROGRAMCODE = '{PGCODE}'" & vbCrLf


            Else
                'Insert a BankReconcilationTotal record
                SQL = "INSERT INTO BANKRECONCILATIONTOTAL " & vbCrLf
                SQL &= "      ( REPORTINGPERIOD " & vbCrLf
                SQL &= "      , PROGRAMCODE " & vbCrLf
                SQL &= "      , PAIDTOTAL " & vbCrLf
                SQL &= "      , CREATEUSERID " & vbCrLf
                SQL &= "      , CREATEDTTM ) " & vbCrLf
                SQL &= "VALUES( '{YMEDMMED}'" & vbCrLf
                SQL &= "      , '{PGCODE}'" & vbCrLf
                SQL &= "      , '{PAIDTOTAL}'" & vbCrLf
                SQL &= "      , '{USERID}'" & vbCrLf
                SQL &= "      , '{DATE}' ) " & vbCrLf


            End If

            ' The shared placeholders serve either statement. The UPDATE has no create fields and
            ' the INSERT has no modify fields, so each Replace only touches markers its text
            ' contains.
            SQL = SQL.Replace("{YMEDMMED}", monthEnd_YearAndMonth)
            SQL = SQL.Replace("{PGCODE}", "0")
            SQL = SQL.Replace("{PAIDTOTAL}", amountPaid)
            ' The user comes from the thread's current principal rather than DBHelper.User, and
            ' the time from the local clock. Other methods here stamp DBHelper.User and the
            ' database time instead.
            SQL = SQL.Replace("{USERID}", System.Threading.Thread.CurrentPrincipal.Identity.Name)
            SQL = SQL.Replace("{DATE}", Now)

            ' ExecuteDataSet carries out the UPDATE or INSERT, and the returned set is discarded.
            bankReconItemSet = DBHelper.ExecuteDataSet(SQL)

            bankReconItemSet = Nothing
            SQL = Nothing

            SQL = "SELECT REPORTINGPERIOD, PROGRAMCODE, SUM(PAIDTOTAL) AS PaidTotal FROM  " &
                  "BankReconcilationTotal WHERE REPORTINGPERIOD = '{YMEDMMED}' AND PROGRAMCODE " &
                  "IN ('0','1','2') GROUP BY REPORTINGPERIOD, PROGRAMCODE " &
                  "ORDER BY PROGRAMCODE"


            SQL = SQL.Replace("{YMEDMMED}", monthEnd_YearAndMonth)
            bankReconItemSet = DBHelper.ExecuteDataSet(SQL)
            ' Reads back the month's rows ordered by program code. The loop overwrites the single
            ' result item, so it ends holding the last row. ProgramCode holds the PROGRAMCODE
            ' column, because its second assignment wins, and AmountPaid holds the summed
            ' PAIDTOTAL. When no row comes back, the item is returned as newly constructed.
            If bankReconItemSet.Tables(0).Rows.Count > 0 Then
                Dim aDataRow As DataRow
                Dim itr As IEnumerator
                Dim nextitem As Object
                itr = bankReconItemSet.Tables(0).Rows.GetEnumerator
                While (itr.MoveNext())
                    aDataRow = itr.Current
                    bankReconTotal.ProgramCode = aDataRow.Item(0)
                    bankReconTotal.ProgramCode = aDataRow.Item(1)
                    bankReconTotal.AmountPaid = aDataRow.Item(2)
                End While
            End If

            Return bankReconTotal

        Catch ex As Exception
            WIC.Common.Utilities.Rethrow(ex)
        Finally
            If Me.DBHelper.inTransaction = False Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    Me.DBHelper.DatabaseConnection.Close()
                End If
            End If

        End Try
    End Function
#End Region

#Region "PurgeBatchProcessLogMessages"

    ''' <summary>
    ''' Deletes log messages in a date range. It first fetches them with GetBatchProcessLogMessages
    ''' using the same filters, then deletes them one object at a time. An empty processId purges
    ''' the range for every process.
    ''' </summary>
    Public Sub PurgeBatchProcessLogMessages(ByVal processId As String, ByVal fromDate As Date, ByVal toDate As Date)
        Dim aBatchProcessLogMessages As New BatchProcessLogMessages()
        Dim aBatchProcessLogMessage As BatchProcessLogMessage
        Try
            aBatchProcessLogMessages = GetBatchProcessLogMessages(processId, fromDate, toDate)

            For Each aBatchProcessLogMessage In aBatchProcessLogMessages
                Me.DBHelper.Delete(aBatchProcessLogMessage)
            Next

        Catch ex As Exception
            WIC.Common.Utilities.Rethrow(ex)
        Finally
            If Me.DBHelper.inTransaction = False Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    Me.DBHelper.DatabaseConnection.Close()
                End If
            End If

        End Try
    End Sub

#End Region

#Region "GetBatchProcessLogMessages"

    ''' <summary>
    ''' Finds log messages in a date range, inclusive of both days. An empty or Nothing processId
    ''' skips the process filter, because VB string comparison treats Nothing as equal to "".
    ''' </summary>
    Public Function GetBatchProcessLogMessages(ByVal processId As String, ByVal fromDate As Date, ByVal toDate As Date) As BatchProcessLogMessages
        Dim aBatchProcessLogMessages As New BatchProcessLogMessages
        Dim afilters As New Filters
        Try
            If processId <> String.Empty Then
                afilters.Add(New Filter("ProcessId", OperatorType.Equal, processId), ComparerType.AND_)
            End If

            afilters.Add(New Filter("LogDateTime", OperatorType.GreaterEqualTo, fromDate), ComparerType.AND_)

            ' Moving the upper bound to the next day and using LessThan keeps the whole of toDate.
            ' For example, day 1 to day 5 becomes LogDateTime from day 1 at 00:00 up to but not
            ' including day 6 at 00:00, when toDate carries no time part.
            toDate = toDate.AddDays(1)
            afilters.Add(New Filter("LogDateTime", OperatorType.LessThan, toDate), ComparerType.AND_)

            Me.DBHelper.Search(WIC.BatchProcess.Mapping.BatchProcessLogMessageMapping.GetMappings(), aBatchProcessLogMessages, afilters)

            Return aBatchProcessLogMessages
        Catch ex As Exception
            WIC.Common.Utilities.Rethrow(ex)
        Finally
            If Me.DBHelper.inTransaction = False Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    Me.DBHelper.DatabaseConnection.Close()
                End If
            End If
            afilters = Nothing
        End Try

    End Function

#End Region

#Region "GetLastBackupDate"
    ''' <summary>
    ''' Returns the newest LogDateTime among WICEOD log messages. The filter is on process id alone,
    ''' so any WICEOD message counts, not only backup entries. When there are none, the function
    ''' ends without a Return and gives Date's default value, Date.MinValue.
    ''' </summary>
    Public Function GetLastBackupDate() As Date
        Dim aBatchProcessLogMessages As New BatchProcessLogMessages
        Dim afilters As New Filters
        Try

            afilters.Add(New Filter("ProcessId", OperatorType.Equal, "WICEOD"), ComparerType.AND_)

            Me.DBHelper.Search(WIC.BatchProcess.Mapping.BatchProcessLogMessageMapping.GetMappings(), aBatchProcessLogMessages, afilters)
            If aBatchProcessLogMessages.Count > 0 Then
                ' Sorting descending puts the latest entry at index 0.
                aBatchProcessLogMessages.Sort("LogDateTime", SortDirection.Descending)
                Return aBatchProcessLogMessages.Item(0).LogDateTime
            End If
        Catch ex As Exception
            WIC.Common.Utilities.Rethrow(ex)
        Finally
            If Me.DBHelper.inTransaction = False Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    Me.DBHelper.DatabaseConnection.Close()
                End If
            End If
            afilters = Nothing
        End Try


    End Function
#End Region

#Region "DeleteCurrentlyExecutingInfo"
    ''' <summary>
    ''' Loads the CurrentlyExecuting row for the process and deletes it, which clears the marker
    ''' that IsProcessAlreadyRunning looks for. UpdateProcessStatus does the same when IsCompleted
    ''' is True, but checks IsNew before deleting.
    ''' </summary>
    Public Sub DeleteCurrentlyExecutingInfo(ByVal batchProcessId As String)
        Dim aCurrentlyExecuting As New CurrentlyExecuting
        Try

            aCurrentlyExecuting.ProcessId = batchProcessId
            Me.DBHelper.Load(aCurrentlyExecuting)
            Me.DBHelper.Delete(aCurrentlyExecuting)

        Catch ex As Exception
            WIC.Common.Utilities.Rethrow(ex)
        Finally
            If Me.DBHelper.inTransaction = False Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    Me.DBHelper.DatabaseConnection.Close()
                End If
            End If
            aCurrentlyExecuting = Nothing
        End Try
    End Sub

#End Region

#Region "GetCurrentlyExecuting"

    ''' <summary>
    ''' Returns the CurrentlyExecuting rows with no filter passed to Search.
    ''' </summary>
    Public Function GetCurrentlyExecuting() As CurrentlyExecutingItems
        Dim aCurrentlyExecutingItems As New CurrentlyExecutingItems

        Try
            Me.DBHelper.Search(WIC.BatchProcess.Mapping.CurrentlyExecutingMapping.GetMappings, aCurrentlyExecutingItems)

            Return aCurrentlyExecutingItems

        Catch ex As Exception
            WIC.Common.Utilities.Rethrow(ex)
        Finally
            If Me.DBHelper.inTransaction = False Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    Me.DBHelper.DatabaseConnection.Close()
                End If
            End If

        End Try

    End Function

#End Region

#Region "Save BatchProcessLogMessage"
    ''' <summary>
    ''' Appends a log line for a process. The id is the current MAX(LogId) plus one, or 1 when the
    ''' table is empty and MAX returns NULL, so a highest id of 120 gives 121. The timestamp comes
    ''' from the database clock. The driver methods call this between steps, and outside a
    ''' transaction each call closes the connection again.
    ''' </summary>
    Public Sub SaveBatchProcessLogMessage(ByVal logMessage As String, ByVal processId As String)
        Dim aBatchProcessLogMessage As New BatchProcessLogMessage
        Dim logId As Object
        Try
            logId = DBHelper.ExecuteScalar("SELECT Max(LogId) FROM ScheduledJobLog")
            If IsDBNull(logId) Then
                logId = 1
            Else
                logId = Convert.ToInt64(logId) + 1
            End If

            aBatchProcessLogMessage.LogId = logId
            aBatchProcessLogMessage.LogMessage = logMessage
            aBatchProcessLogMessage.ProcessId = processId
            aBatchProcessLogMessage.LogDateTime = GetCurrentDBDateTime()
            DBHelper.Save(aBatchProcessLogMessage)

        Catch ex As Exception
            WIC.Common.Utilities.Rethrow(ex)
        Finally
            If Me.DBHelper.inTransaction = False Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    Me.DBHelper.DatabaseConnection.Close()
                End If
            End If
            aBatchProcessLogMessage = Nothing
        End Try

    End Sub
#End Region

#Region "Save Exception Log"
    ''' <summary>
    ''' Saves an exception log through SystemManager and returns its result. The inner Catch
    ''' rethrows to the outer one, which turns the failure into a return value of 0. A caller
    ''' logging an error therefore gets no second exception from here.
    ''' </summary>
    Public Function SaveExceptionLog(ByVal ExLog As WIC.Common.ExceptionLog) As Integer
        Dim rtnValue As Integer = 0

        Try
            Try
                Dim SysMgr As New WIC.Utilities.SystemManager

                rtnValue = SysMgr.SaveExceptionLog(ExLog)

                SysMgr = Nothing

            Catch ex As Exception
                Throw
            End Try
        Catch ex As Exception
            rtnValue = 0
        End Try

        Return rtnValue
    End Function
#End Region

#Region "Save ScheduledJobStatus"

    ''' <summary>
    ''' Writes one job status row. The caller supplies the start time and status code, the end time
    ''' comes from the database clock, and the integer code is stored as text. GetBatchProcessStatus
    ''' later reads the row with the newest start time and treats "0" as success.
    ''' </summary>
    Public Sub SaveScheduledJobStatus(ByVal processId As String, ByVal startDateTime As DateTime, ByVal statusCode As Integer)
        Dim aScheduledJobStatus As New ScheduledJobStatus

        Try
            aScheduledJobStatus.ProcessId = processId
            aScheduledJobStatus.StartDateTime = startDateTime
            aScheduledJobStatus.EndDateTime = GetCurrentDBDateTime()
            aScheduledJobStatus.StatusCode = statusCode.ToString
            DBHelper.Save(aScheduledJobStatus)

        Catch ex As Exception
            WIC.Common.Utilities.Rethrow(ex)
        Finally
            If Me.DBHelper.inTransaction = False Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    Me.DBHelper.DatabaseConnection.Close()
                End If
            End If
        End Try

    End Sub

#End Region

#Region "Save Communication Request"


    ''' <summary>
    ''' Records a bank file name in LogFileName on the CommRequest row for a process and system,
    ''' with all three values escaped for quotes. ExecuteDataSet runs the UPDATE, and its result is
    ''' not read.
    ''' </summary>
    Public Sub SaveCommRequest(ByVal processName As String, ByVal systemName As String, ByVal bankFileName As String)
        Dim aCommRequestDataSet As System.Data.DataSet = New System.Data.DataSet

        Try


            Dim SQL As String = "Update CommRequest Set LogFileName = '" & EscapeSqlText(bankFileName) & "' "
            SQL += "Where ProcessName = '" & EscapeSqlText(processName) & "' "
            SQL += "  and SystemName = '" & EscapeSqlText(systemName) & "'"
            aCommRequestDataSet = Me.DBHelper.ExecuteDataSet(SQL)

        Catch ex As Exception
            WIC.Common.Utilities.Rethrow(ex)
        Finally
            If Me.DBHelper.inTransaction = False Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    Me.DBHelper.DatabaseConnection.Close()
                End If
            End If
        End Try

    End Sub

#End Region

#Region " Has Batch Process Scheduled "

    ''' <summary>
    ''' Loads the ScheduledJobControl row for the process and returns its HasScheduled flag, the
    ''' value SaveScheduledJobControl writes.
    ''' </summary>
    Public Function HasProcessScheduled(ProcessId As String) As Boolean
        Dim isScheduled As Boolean = False
        Dim aScheduledJobControl As ScheduledJobControl

        Try

            aScheduledJobControl = New ScheduledJobControl
            aScheduledJobControl.ProcessId = ProcessId
            Me.DBHelper.Load(aScheduledJobControl)
            isScheduled = aScheduledJobControl.HasScheduled
            Return isScheduled
        Catch ex As Exception
            WIC.Common.Utilities.Rethrow(ex)
        Finally
            If Me.DBHelper.inTransaction = False Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    Me.DBHelper.DatabaseConnection.Close()
                End If
            End If

        End Try
    End Function

#End Region

#Region "Is Any conflict Found"

    ''' <summary>
    ''' Returns the ids of running processes that ConflictControl pairs with MONTHEND, checking both
    ''' columns of each pair, or an empty string when none are running. Ids are joined with no
    ''' separator, so running processes A1 and B2 give "A1B2".
    ''' </summary>
    Public Function IsAnyConflictFound(ProcessId As String) As String
        Dim queryText As String
        Dim DS As System.Data.DataSet = New System.Data.DataSet
        Dim i As Integer
        Try
            queryText = "SELECT ProcessId FROM CurrentlyExecuting WHERE ProcessId IN (SELECT ProcessId2 FROM ConflictControl WHERE ProcessId1='MONTHEND' UNION SELECT ProcessId1 FROM ConflictControl WHERE ProcessId2='MONTHEND')"

            DS = Me.DBHelper.ExecuteDataSet(queryText)

            If DS.Tables(0).Rows.Count > 0 Then
                Dim CPId As String = String.Empty
                For i = 0 To DS.Tables(0).Rows.Count - 1
                    CPId = CPId + DS.Tables(0).Rows(i).Item(0).ToString
                Next
                Return CPId
            End If
            Return String.Empty
        Catch ex As Exception
            WIC.Common.Utilities.Rethrow(ex)
        Finally
            If Me.DBHelper.inTransaction = False Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    Me.DBHelper.DatabaseConnection.Close()
                End If
            End If
        End Try

    End Function

#End Region

#Region "UpdateStatusHistory"

    ''' <summary>
    ''' Adds a StatusHistory row for a vendor's status change. The id is MAX(STATUSHISTORYID) plus
    ''' one, or 1 for an empty table. ProcessPendingDisqualification and
    ''' ProcessReInstateVendorAndStamp call this inside their own transactions, so the Finally below
    ''' leaves their connection open.
    ''' </summary>
    Public Sub UpdateStatusHistory(ByVal VendorId As String, ByVal Status As String)

        Dim sql As New System.Text.StringBuilder
        Dim statusHistoryID As Int64
        Dim maxStatusHistoryID As Object
        Try

            maxStatusHistoryID = DBHelper.ExecuteScalar("SELECT MAX(STATUSHISTORYID) FROM StatusHistory")

            If (IsDBNull(maxStatusHistoryID)) Then
                statusHistoryID = 1
            Else
                statusHistoryID = CLng(maxStatusHistoryID) + 1
            End If

            sql.Append("INSERT INTO StatusHistory ")
            sql.Append(" (StatusHistoryId, VendorId, Status, DateOfChange, UpdateRecord, ")
            sql.Append("  CreateUserId, CreateDtTm, ModifyUserId, ModifyDtTm) ")
            ' DateOfChange and CreateDtTm get today's local date formatted MM/dd/yyyy with no time
            ' part. UpdateRecord is set to U, and the modify fields are set to NULL.
            sql.Append("Values (" & statusHistoryID & ", '" & EscapeSqlText(VendorId) & "', '" & EscapeSqlText(Status) & "', '" & System.DateTime.Now.ToString("MM/dd/yyyy") & "', ")
            sql.Append("        'U', '" & DBHelper.User & "', '" & System.DateTime.Now.ToString("MM/dd/yyyy") & "', NULL, NULL)")

            DBHelper.ExecuteNonQuery(sql.ToString())
            ' Brings the SeqNumbers counter for StatusHistory up to the highest id, so ids handed
            ' out from that counter continue after the row just inserted.
            DBHelper.ExecuteNonQuery("UPDATE SeqNumbers SET LASTNUMBERUSED = (Select MAX(STATUSHISTORYID) FROM StatusHistory) WHERE KeyCode = 'StatusHistory'")

        Catch ex As Exception
            WIC.Common.Utilities.Rethrow(ex)
        Finally
            If Me.DBHelper.inTransaction = False Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    Me.DBHelper.DatabaseConnection.Close()
                End If
            End If
            sql = Nothing
        End Try

    End Sub

#End Region

#Region " Update Process Status "

    ''' <summary>
    ''' Marks a process as running or finished through CurrentlyExecuting. Finished (IsCompleted
    ''' True) deletes the row when one exists; running saves a row stamped with the database time.
    ''' IsProcessAlreadyRunning and IsAnyConflictFound read what this writes.
    ''' </summary>
    Public Sub UpdateProcessStatus(ProcessId As String, IsCompleted As Boolean)
        Dim aCurrentlyExecuting As CurrentlyExecuting
        Try

            aCurrentlyExecuting = New CurrentlyExecuting
            aCurrentlyExecuting.ProcessId = ProcessId
            'Find the Process record for the given Id
            'If not found, insert new record, if found update the record
            If IsCompleted = True Then
                Me.DBHelper.Load(aCurrentlyExecuting)
                ' IsNew after Load means no row existed, so there is nothing to delete.
                If aCurrentlyExecuting.IsNew = False Then
                    Me.DBHelper.Delete(aCurrentlyExecuting)
                End If
            Else
                aCurrentlyExecuting.ExecutionDateTime = GetCurrentDBDateTime()
                Me.DBHelper.Save(aCurrentlyExecuting)
            End If

        Catch ex As Exception
            WIC.Common.Utilities.Rethrow(ex)
        Finally
            If Me.DBHelper.inTransaction = False Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    Me.DBHelper.DatabaseConnection.Close()
                End If
            End If
        End Try
    End Sub

#End Region

#Region " Is Process already running "


    ''' <summary>
    ''' Returns True when at least one CurrentlyExecuting row has this process id, as written by
    ''' UpdateProcessStatus with IsCompleted False.
    ''' </summary>
    Public Function IsProcessAlreadyRunning(ProcessId As String) As Boolean
        Dim aCurrentlyExecutingItems As CurrentlyExecutingItems = New CurrentlyExecutingItems
        Dim aFilters As Filters = New Filters
        Try

            aFilters.Add(New Filter("ProcessId", OperatorType.Equal, ProcessId), ComparerType.AND_)

            Me.DBHelper.Search(WIC.BatchProcess.Mapping.CurrentlyExecutingMapping.GetMappings, aCurrentlyExecutingItems, aFilters)

            If aCurrentlyExecutingItems.Count > 0 Then
                Return True
            Else
                Return False
            End If

        Catch ex As Exception
            WIC.Common.Utilities.Rethrow(ex)
        Finally
            If Me.DBHelper.inTransaction = False Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    Me.DBHelper.DatabaseConnection.Close()
                End If
            End If
            aCurrentlyExecutingItems = Nothing
            aFilters = Nothing
        End Try
    End Function

#End Region

#Region "GetCurrentDBDateTime"

    ''' <summary>
    ''' Reads the system date and time from the V_EOD_SYSTEMDATETIME view. Using the view instead of
    ''' the local clock keeps stamps written from VB in line with the SQL statements here that
    ''' select from the same view.
    ''' </summary>
    Public Function GetCurrentDBDateTime() As DateTime

        Try
            Dim currentDateTime As DateTime = CDate(DBHelper.ExecuteScalar("SELECT SystemDTTM FROM V_EOD_SYSTEMDATETIME"))

            Return currentDateTime

        Catch ex As Exception
            WIC.Common.Utilities.Rethrow(ex)
        Finally
            If Me.DBHelper.inTransaction = False Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    Me.DBHelper.DatabaseConnection.Close()
                End If
            End If
        End Try

    End Function
#End Region

#Region "GetMonthEndRestartInfo"

    ''' <summary>
    ''' Returns the MonthEndRestart rows. Setting the local variable to Nothing in Finally does not
    ''' affect the caller, because the Return value is taken before Finally runs.
    ''' </summary>
    Public Function GetMonthEndRestartInfo() As MonthEndRestartItems
        Dim monthEndRestartInfoList As MonthEndRestartItems
        monthEndRestartInfoList = New MonthEndRestartItems()

        Try

            Me.DBHelper.Search(WIC.BatchProcess.Mapping.MonthEndRestartMapping.GetMappings, monthEndRestartInfoList)

            Return monthEndRestartInfoList

        Catch ex As Exception
            WIC.Common.Utilities.Rethrow(ex)
        Finally
            If Me.DBHelper.inTransaction = False Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    Me.DBHelper.DatabaseConnection.Close()
                End If
            End If
            monthEndRestartInfoList = Nothing

        End Try
    End Function

#End Region


#Region "RestoreProcessControlFromBackup"
    ''' <summary>
    ''' Replaces ProcessControl with the copy saved by BackupProcessControlInfo. The delete and the
    ''' insert share one transaction, so a failed insert rolls back the delete and the current row
    ''' stays. The INSERT names no target columns, so it depends on ProcessControl's column order
    ''' matching this SELECT list, which leaves out BACKUPTIMESTAMP.
    ''' </summary>
    Public Sub RestoreProcessControlFromBackup()
        Try
            Me.DBHelper.BeginTrans()
            Me.DBHelper.ExecuteNonQuery("DELETE FROM ProcessControl")
            Me.DBHelper.ExecuteNonQuery("INSERT INTO ProcessControl SELECT PROCESSCONTROLID, " &
                                        "NEXTMONTHENDDT, CURRENTMONTHENDDT, PRIORMONTHENDDT, " &
                                        "CLOSEMONTHENDDT, CALMONTHENDDT, CALCURQTRSTARTDT, CALCURQTRSTOPDT, " &
                                        "CALCURHALFYRSTARTDT, CALCURHALFYRSTOPDT, CALCURYRSTARTDT, " &
                                        "CALCURYRSTOPDT, FEDCURQTRSTARTDT, FEDCURQTRSTOPDT, " &
                                        "FEDCURHALFYRSTARTDT, FEDCURHALFYRSTOPDT, FEDCURYRSTARTDT, " &
                                        "FEDCURYRSTOPDT, STATECURQTRSTARTDT, STATECURQTRSTOPDT, " &
                                        "STATECURHALFYRSTARTDT, STATECURHALFYRSTOPDT, STATECURYRSTARTDT, " &
                                        "STATECURYRSTOPDT, FMRPTSTARTMM, FMRPTENDMM, FMISSSTARTMM, " &
                                        "FMISSENDMM, FMYR, FIARCHIVEDATE, CREATEUSERID, CREATEDTTM, " &
                                        "MODIFYUSERID, MODIFYDTTM " &
                                        "from ProcessControlBackup")

            Me.DBHelper.CommitTrans()
        Catch ex As Exception
            Me.DBHelper.RollbackTrans()
            WIC.Common.Utilities.Rethrow(ex)
        Finally
            If Me.DBHelper.inTransaction = False Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    Me.DBHelper.DatabaseConnection.Close()
                End If
            End If

        End Try
    End Sub
#End Region

#Region "BackupProcessControlInfo"

    ''' <summary>
    ''' Replaces the single backup copy with the current ProcessControl contents and adds the
    ''' database time as BACKUPTIMESTAMP. Clearing and copying run in one transaction, so a failure
    ''' keeps the previous backup.
    ''' </summary>
    Public Sub BackupProcessControlInfo()

        Try
            Me.DBHelper.BeginTrans()
            'Delete any existing data in ProcessControlBackup table
            Me.DBHelper.ExecuteNonQuery("DELETE FROM ProcessControlBackup")

            'Copy ProcessControl Info. to ProcessControlBackup Table
            Me.DBHelper.ExecuteNonQuery("INSERT INTO ProcessControlBackup " &
                                        "(PROCESSCONTROLID, " &
                                        "NEXTMONTHENDDT, CURRENTMONTHENDDT, PRIORMONTHENDDT, " &
                                        "CLOSEMONTHENDDT, CALMONTHENDDT, CALCURQTRSTARTDT, " &
                                        "CALCURQTRSTOPDT, CALCURHALFYRSTARTDT, CALCURHALFYRSTOPDT, " &
                                        "CALCURYRSTARTDT, CALCURYRSTOPDT, FEDCURQTRSTARTDT, " &
                                        "FEDCURQTRSTOPDT, FEDCURHALFYRSTARTDT, FEDCURHALFYRSTOPDT, " &
                                        "FEDCURYRSTARTDT, FEDCURYRSTOPDT, STATECURQTRSTARTDT, " &
                                        "STATECURQTRSTOPDT, STATECURHALFYRSTARTDT, STATECURHALFYRSTOPDT, " &
                                        "STATECURYRSTARTDT, STATECURYRSTOPDT, FMRPTSTARTMM, " &
                                        "FMRPTENDMM, FMISSSTARTMM, FMISSENDMM, FMYR, FIARCHIVEDATE, " &
                                        "CREATEUSERID, CREATEDTTM, MODIFYUSERID, MODIFYDTTM, BACKUPTIMESTAMP) " &
                                        "SELECT PROCESSCONTROLID, " &
                                        "NEXTMONTHENDDT, CURRENTMONTHENDDT, PRIORMONTHENDDT, " &
                                        "CLOSEMONTHENDDT, CALMONTHENDDT, CALCURQTRSTARTDT, " &
                                        "CALCURQTRSTOPDT, CALCURHALFYRSTARTDT, CALCURHALFYRSTOPDT, " &
                                        "CALCURYRSTARTDT, CALCURYRSTOPDT, FEDCURQTRSTARTDT, " &
                                        "FEDCURQTRSTOPDT, FEDCURHALFYRSTARTDT, FEDCURHALFYRSTOPDT, " &
                                        "FEDCURYRSTARTDT, FEDCURYRSTOPDT, STATECURQTRSTARTDT, " &
                                        "STATECURQTRSTOPDT, STATECURHALFYRSTARTDT, STATECURHALFYRSTOPDT, " &
                                        "STATECURYRSTARTDT, STATECURYRSTOPDT, FMRPTSTARTMM, " &
                                        "FMRPTENDMM, FMISSSTARTMM, FMISSENDMM, FMYR, FIARCHIVEDATE, " &
                                        "CREATEUSERID, CREATEDTTM, MODIFYUSERID, MODIFYDTTM, " &
                                        "(SELECT SystemDTTM FROM V_EOD_SYSTEMDATETIME) " &
                                        "from ProcessControl")

            Me.DBHelper.CommitTrans()
        Catch ex As Exception
            Me.DBHelper.RollbackTrans()
            WIC.Common.Utilities.Rethrow(ex)
        Finally
            If Me.DBHelper.inTransaction = False Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    Me.DBHelper.DatabaseConnection.Close()
                End If
            End If

        End Try

    End Sub
#End Region

#Region " Roll Dates"
    ''' <summary>
    ''' Advances the month-end dates in ProcessControl when the database time has passed
    ''' NextMonthEndDate; otherwise nothing is saved. One call moves forward by one month, so a gap
    ''' of several months needs several calls.
    ''' </summary>
    Public Sub RollDates()
        Dim currentMonthEndDate As Date
        Dim aProcessControl As New WIC.Utilities.ProcessControl
        Try


            ' The current time and the ProcessControl row are read before the transaction begins,
            ' through calls that manage their own connection. The date changes and the save then
            ' happen inside the transaction, and a failure rolls the save back.
            Dim currentDBDateTime As DateTime = GetCurrentDBDateTime()

            Dim aSystemManager As New WIC.Utilities.SystemManager
            aProcessControl = CType(aSystemManager.GetProcessControlInformation(), ProcessControl)

            Me.DBHelper.BeginTrans()

            'Next Month End Date >< Current date and time... 
            If currentDBDateTime > aProcessControl.NextMonthEndDate Then
                ' The old next month end becomes the anchor month M. From it, the current and
                ' calendar month ends become the last day of M, next becomes the last day of M+1,
                ' prior the last day of M-1, and close the last day of M-2. DateSerial rolls month
                ' numbers past 12 or below 1 into the adjacent year, and day 1 minus one day gives
                ' the previous month's last day.
                currentMonthEndDate = aProcessControl.NextMonthEndDate
                aProcessControl.CurrentMonthEndDate = DateSerial(Year(currentMonthEndDate), Month(currentMonthEndDate) + 1, 1).AddDays(-1)
                aProcessControl.NextMonthEndDate = DateSerial(Year(currentMonthEndDate), Month(currentMonthEndDate) + 2, 1).AddDays(-1)
                aProcessControl.PriorMonthEndDate = DateSerial(Year(currentMonthEndDate), Month(currentMonthEndDate), 1).AddDays(-1)
                aProcessControl.CloseMonthEndDate = DateSerial(Year(currentMonthEndDate), Month(currentMonthEndDate) - 1, 1).AddDays(-1)
                aProcessControl.CalendarMonthEndDate = DateSerial(Year(currentMonthEndDate), Month(currentMonthEndDate) + 1, 1).AddDays(-1)

                'Calander Dates... 
                If currentMonthEndDate > aProcessControl.CalendarCurrentQtrStopDate Then
                    ' A period restarts when the anchor passes its stop date. The start becomes
                    ' the first of M, and the stop becomes the last day of M+2 for a quarter, M+5
                    ' for a half year and M+11 for a year. For example, a quarter that stopped at
                    ' the end of month 3, with M equal to 4, becomes months 4 to 6. The same rule
                    ' runs separately for the calendar, federal and state periods.
                    aProcessControl.CalendarCurrentQtrStartDate = Convert.ToDateTime(Month(currentMonthEndDate) & "/01/" & Year(currentMonthEndDate))
                    aProcessControl.CalendarCurrentQtrStopDate = DateSerial(Year(currentMonthEndDate), Month(currentMonthEndDate) + 3, 1).AddDays(-1)
                End If
                If currentMonthEndDate > aProcessControl.CalendarCurrentHalfyearStopDate Then
                    aProcessControl.CalendarCurrentHalfYearStartDate = Convert.ToDateTime(Month(currentMonthEndDate) & "/01/" & Year(currentMonthEndDate))
                    aProcessControl.CalendarCurrentHalfyearStopDate = DateSerial(Year(currentMonthEndDate), Month(currentMonthEndDate) + 6, 1).AddDays(-1)
                End If
                If currentMonthEndDate > aProcessControl.CalendarCurrentYearStopDate Then
                    aProcessControl.CalendarCurrentYearStartDate = Convert.ToDateTime(Month(currentMonthEndDate) & "/01/" & Year(currentMonthEndDate))
                    aProcessControl.CalendarCurrentYearStopDate = DateSerial(Year(currentMonthEndDate), Month(currentMonthEndDate) + 12, 1).AddDays(-1)
                End If

                'Federal Current Dates 
                If currentMonthEndDate > aProcessControl.FederalCurrentQtrStopDate Then
                    aProcessControl.FederalCurrentQtrStartDate = Convert.ToDateTime(Month(currentMonthEndDate) & "/01/" & Year(currentMonthEndDate))
                    aProcessControl.FederalCurrentQtrStopDate = DateSerial(Year(currentMonthEndDate), Month(currentMonthEndDate) + 3, 1).AddDays(-1)
                End If
                If currentMonthEndDate > aProcessControl.FedCurrentHalfyearStopDate Then
                    aProcessControl.FederalCurrentHalfYearStartDate = Convert.ToDateTime(Month(currentMonthEndDate) & "/01/" & Year(currentMonthEndDate))
                    aProcessControl.FedCurrentHalfyearStopDate = DateSerial(Year(currentMonthEndDate), Month(currentMonthEndDate) + 6, 1).AddDays(-1)
                End If
                If currentMonthEndDate > aProcessControl.FederalCurrentYearStopDate Then
                    aProcessControl.FederalCurrentYearStartDate = Convert.ToDateTime(Month(currentMonthEndDate) & "/01/" & Year(currentMonthEndDate))
                    aProcessControl.FederalCurrentYearStopDate = DateSerial(Year(currentMonthEndDate), Month(currentMonthEndDate) + 12, 1).AddDays(-1)
                End If

                'State Current Dates 
                If currentMonthEndDate > aProcessControl.StateCurrentQtrStopDate Then
                    aProcessControl.StateCurrentQtrStartDate = Convert.ToDateTime(Month(currentMonthEndDate) & "/01/" & Year(currentMonthEndDate))
                    aProcessControl.StateCurrentQtrStopDate = DateSerial(Year(currentMonthEndDate), Month(currentMonthEndDate) + 3, 1).AddDays(-1)
                End If
                If currentMonthEndDate > aProcessControl.StateCurrentHalfYearStopDate Then
                    aProcessControl.StateCurrentHalfYearStartDate = Convert.ToDateTime(Month(currentMonthEndDate) & "/01/" & Year(currentMonthEndDate))
                    aProcessControl.StateCurrentHalfYearStopDate = DateSerial(Year(currentMonthEndDate), Month(currentMonthEndDate) + 6, 1).AddDays(-1)
                End If
                If currentMonthEndDate > aProcessControl.StateCurrentYearStopDate Then
                    aProcessControl.StateCurrentYearStartDate = Convert.ToDateTime(Month(currentMonthEndDate) & "/01/" & Year(currentMonthEndDate))
                    aProcessControl.StateCurrentYearStopDate = DateSerial(Year(currentMonthEndDate), Month(currentMonthEndDate) + 12, 1).AddDays(-1)

                End If

                ' Fixes the key to row 1 before saving the updated dates.
                aProcessControl.ProcessControlId = 1D
                Me.DBHelper.Save(aProcessControl)

            End If

            ' The commit runs whether or not dates changed; when nothing was due, the transaction
            ' holds no writes.
            Me.DBHelper.CommitTrans()

        Catch ex As Exception
            Me.DBHelper.RollbackTrans()
            WIC.Common.Utilities.Rethrow(ex)
        Finally
            If Me.DBHelper.inTransaction = False Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    Me.DBHelper.DatabaseConnection.Close()
                End If
            End If

        End Try
    End Sub

#End Region

#Region "Save MonthEndRestart"

    ''' <summary>
    ''' Keeps MonthEndRestart to one row by deleting every existing row, then saving this one with
    ''' the current user and database time as initiator. UpdateMonthEndRestart and
    ''' GetBatchProcessStatus rely on that single row. Without a caller's transaction, a failed Save
    ''' after the delete leaves the table empty.
    ''' </summary>
    Public Sub SaveMonthEndRestart(ByVal monthEndRestart As MonthEndRestart)

        Try

            'Delete all existing MonthEndRestart records...
            DBHelper.ExecuteDataSet("DELETE FROM MonthEndRestart")

            'We delete all existing MonthEndRestart records and insert the one that needs to get rerun next time.
            monthEndRestart.InitiateUserid = DBHelper.User
            monthEndRestart.InitiateDateTime = GetCurrentDBDateTime()


            Me.DBHelper.Save(monthEndRestart)

        Catch ex As Exception
            WIC.Common.Utilities.Rethrow(ex)
        Finally
            If Me.DBHelper.inTransaction = False Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    Me.DBHelper.DatabaseConnection.Close()
                End If
            End If

        End Try
    End Sub

#End Region

#Region "Verify"

    ''' <summary>
    ''' Overrides the base Verify with an empty body, so verification through this manager does
    ''' nothing.
    ''' </summary>
    Public Overrides Sub Verify()
        ' Nothing for now
    End Sub
#End Region

#Region "Process Sanction Points"

    ''' <summary>
    ''' Clears expired points, then reduces parent totals. Four UPDATEs set SanctionPoints to 0 on
    ''' the Event and FollowupActivity rows listed by the expired-violation and expired-sanction
    ''' views. The last statement runs after those resets and subtracts SanctionPointsToDeduct from
    ''' ParentSanctionPoints through the V_PROCESS_SACTION_POINTS view. No transaction is opened
    ''' here, so each statement stands on its own unless the caller began one.
    ''' </summary>
    Public Sub ProcessSanctionPoints()
        Try
            Dim aUserId As String = DBHelper.User
            Dim sql As String = ""

            sql = "UPDATE Event" & vbCrLf &
                  "SET    ModifyDTTM     = (SELECT SystemDTTM" & vbCrLf &
                  "                         FROM   V_EOD_SystemDateTime)," & vbCrLf &
                  "       ModifyUserId   = '" & aUserId & "'," & vbCrLf &
                  "       SanctionPoints = 0" & vbCrLf &
                  "FROM   Event                         E" & vbCrLf &
                  "JOIN   v_ExpiredEventViolationPoints P ON E.EventID = P.EventID"
            DBHelper.ExecuteNonQuery(sql)

            sql = "UPDATE FollowupActivity" & vbCrLf &
                  "SET    ModifyDTTM     = (SELECT SystemDTTM" & vbCrLf &
                  "                         FROM   V_EOD_SystemDateTime)," & vbCrLf &
                  "       ModifyUserId   = '" & aUserId & "'," & vbCrLf &
                  "       SanctionPoints = 0" & vbCrLf &
                  "FROM   FollowupActivity                         F" & vbCrLf &
                  "JOIN   v_ExpiredFollowUpActivityViolationPoints P ON F.FollowupActivityID = P.FollowupActivityID"
            DBHelper.ExecuteNonQuery(sql)

            sql = "UPDATE Event" & vbCrLf &
                  "SET    ModifyDTTM     = (SELECT SystemDTTM" & vbCrLf &
                  "                         FROM   V_EOD_SystemDateTime)," & vbCrLf &
                  "       ModifyUserId   = '" & aUserId & "'," & vbCrLf &
                  "       SanctionPoints = 0" & vbCrLf &
                  "FROM   Event                         E" & vbCrLf &
                  "JOIN   v_ExpiredEventSanctionPoints  P ON E.EventID = P.EventID"
            DBHelper.ExecuteNonQuery(sql)

            sql = "UPDATE FollowupActivity" & vbCrLf &
                  "SET    ModifyDTTM     = (SELECT SystemDTTM" & vbCrLf &
                  "                         FROM   V_EOD_SystemDateTime)," & vbCrLf &
                  "       ModifyUserId   = '" & aUserId & "'," & vbCrLf &
                  "       SanctionPoints = 0" & vbCrLf &
                  "FROM   FollowupActivity                         F" & vbCrLf &
                  "JOIN   v_ExpiredFollowupActivitySanctionPoints  P ON F.FollowupActivityID = P.FollowupActivityID"
            DBHelper.ExecuteNonQuery(sql)

            sql = "UPDATE V_PROCESS_SACTION_POINTS" & vbCrLf &
                  "SET    ModifyDTTM           = (SELECT SystemDTTM" & vbCrLf &
                  "                               FROM   V_EOD_SystemDateTime)," & vbCrLf &
                  "       ModifyUserId         = '" & aUserId & "'," & vbCrLf &
                  "       ParentSanctionPoints = ParentSanctionPoints - SanctionPointsToDeduct"
            DBHelper.ExecuteNonQuery(sql)
        Catch ex As Exception
            WIC.Common.Utilities.Rethrow(ex)
        Finally
            If Me.DBHelper.inTransaction = False Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    Me.DBHelper.DatabaseConnection.Close()
                End If
            End If
        End Try
    End Sub

#End Region

#Region "PurgeHouseholdWithNoMembers"

    ''' <summary>
    ''' Deletes ALERT rows for households that have no Member rows. The Household rows themselves
    ''' are not deleted here.
    ''' </summary>
    Public Sub PurgeHouseholdWithNoMembers()
        Try
            DBHelper.ExecuteNonQuery("DELETE FROM ALERT WHERE HouseholdId IN (SELECT HouseholdId FROM Household WHERE (SELECT Count(*) FROM Member WHERE HouseholdId=Household.HouseholdId)=0)")
        Catch ex As Exception
            WIC.Common.Utilities.Rethrow(ex)
        Finally
            If Me.DBHelper.inTransaction = False Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    Me.DBHelper.DatabaseConnection.Close()
                End If
            End If

        End Try

    End Sub

#End Region

#Region "PurgeEventLogs14DaysOld"

    ''' <summary>
    ''' Deletes the EVENTLOG rows listed by V_EOD_PURGE_OLDER_EVENTLOGS. The age cut-off is defined
    ''' in that view, not in this code, and the purges below follow the same view-driven pattern.
    ''' </summary>
    Public Sub PurgeEventLogs14DaysOld()
        Try
            DBHelper.ExecuteNonQuery("DELETE EVENTLOG WHERE EVENTLOGID IN (SELECT EVENTLOGID FROM V_EOD_PURGE_OLDER_EVENTLOGS)")
        Catch ex As Exception
            WIC.Common.Utilities.Rethrow(ex)
        Finally
            If Me.DBHelper.inTransaction = False Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    Me.DBHelper.DatabaseConnection.Close()
                End If
            End If

        End Try

    End Sub


#End Region

#Region "PurgeBusinessHours90DaysOld"
    ''' <summary>
    ''' Business hours are matched by BUSINESSDATE, so each row on a date listed by the view is
    ''' removed.
    ''' </summary>
    Public Sub PurgeBusinessHours90DaysOld()
        Try
            DBHelper.ExecuteNonQuery("DELETE BUSINESSHOUR WHERE BUSINESSDATE IN (SELECT BUSINESSDATE FROM V_EOD_PURGE_OLD_BUSINESSHOURS)")

        Catch ex As Exception
            WIC.Common.Utilities.Rethrow(ex)
        Finally
            If Me.DBHelper.inTransaction = False Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    Me.DBHelper.DatabaseConnection.Close()
                End If
            End If

        End Try

    End Sub
#End Region

#Region "PurgeAppointments3MonthsOld"
    Public Sub PurgeAppointments3MonthsOld()
        Try
            DBHelper.ExecuteNonQuery("DELETE APPOINTMENT WHERE APPOINTMENTID IN (SELECT APPOINTMENTID FROM V_EOD_PURGE_APPOINTMENT)")
        Catch ex As Exception
            WIC.Common.Utilities.Rethrow(ex)
        Finally
            If Me.DBHelper.inTransaction = False Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    Me.DBHelper.DatabaseConnection.Close()
                End If
            End If

        End Try

    End Sub

#End Region

#Region "DELETE ClassEnrollmentsGrpEdClasses7MonthsOld"
    ''' <summary>
    ''' Removes class enrollment rows by the EnrollmentID values the purge view lists.
    ''' </summary>
    Public Sub PurgeClassEnrollmentsGrpEdClasses7MonthsOld()
        Try
            DBHelper.ExecuteNonQuery("DELETE FROM ClassEnrollment WHERE EnrollmentID IN (SELECT EnrollmentId FROM dbo.V_EOD_PURGE_CLASS_ENROLLMENT)")

        Catch ex As Exception
            WIC.Common.Utilities.Rethrow(ex)
        Finally
            If Me.DBHelper.inTransaction = False Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    Me.DBHelper.DatabaseConnection.Close()
                End If
            End If

        End Try

    End Sub

#End Region
#Region "PurgeHolidays90DaysOld"
    ''' <summary>
    ''' Deletes through the V_EOD_PURGE_OLD_HOLIDAYS view itself, so the rows removed are those of
    ''' the base table the view exposes. The Catch is empty: a failure is swallowed, and the caller
    ''' continues as though the purge succeeded.
    ''' </summary>
    Public Sub PurgeHolidays90DaysOld()
        Try
            DBHelper.ExecuteNonQuery("DELETE FROM V_EOD_PURGE_OLD_HOLIDAYS")
        Catch ex As Exception

        Finally
            If Me.DBHelper.inTransaction = False Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    Me.DBHelper.DatabaseConnection.Close()
                End If
            End If

        End Try

    End Sub
#End Region

#Region "DoPurgeRecordsBeforeEOM"

    ''' <summary>
    ''' Runs the event log, business hour and appointment purges in that order, logging under WICEOD
    ''' after each one succeeds. An exception stops the remaining purges and is rethrown. Because
    ''' each log line follows its step, the last log entry names the last purge that finished.
    ''' </summary>
    Public Sub DoPurgeRecords()
        Try

            PurgeEventLogs14DaysOld()
            SaveBatchProcessLogMessage("---PurgeEventLogs14DaysOld completed.", "WICEOD")

            PurgeBusinessHours90DaysOld()
            SaveBatchProcessLogMessage("---PurgeBusinessHours90DaysOld completed.", "WICEOD")

            PurgeAppointments3MonthsOld()
            SaveBatchProcessLogMessage("---PurgeAppointments3MonthsOld completed.", "WICEOD")

        Catch ex As Exception
            WIC.Common.Utilities.Rethrow(ex)

        End Try
    End Sub
#End Region

#Region "GetSystemInformation"
    ''' <summary>
    ''' Returns the first SystemInfo row, or Nothing when the search finds no rows.
    ''' </summary>
    Public Function GetSystemInformation() As SystemInfo

        Dim SystemInformation As SystemInfo
        Dim SystemInformations As SystemInfos

        Try


            SystemInformations = New SystemInfos()

            Me.DBHelper.Search(WIC.BatchProcess.Mapping.SystemInfoMapping.GetMappings, SystemInformations)

            If SystemInformations Is Nothing OrElse SystemInformations.Count = 0 Then ' No rows found  
                SystemInformation = Nothing 'unable to locate any rows 
            Else
                SystemInformation = SystemInformations.Item(0)
            End If

            Return SystemInformation

        Catch ex As Exception
            WIC.Common.Utilities.Rethrow(ex)
        Finally
            If Me.DBHelper.inTransaction = False Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    Me.DBHelper.DatabaseConnection.Close()
                End If
            End If

        End Try

    End Function
#End Region

#Region "SaveSystemInformation"

    ''' <summary>
    ''' Saves system information as a single row. With no existing row, the object passed in is
    ''' saved. Otherwise its values are copied onto the row loaded by GetSystemInformation, and that
    ''' loaded object is saved, keeping its identity.
    ''' </summary>
    Public Sub SaveSystemInformation(ByVal SystemInformation As SystemInfo)
        Dim currentSysInfo As SystemInfo

        Try
            currentSysInfo = Me.GetSystemInformation()

            If currentSysInfo Is Nothing Then
                Me.DBHelper.Save(SystemInformation)
            Else
                currentSysInfo.CreateDate = SystemInformation.CreateDate
                currentSysInfo.CreateUser = SystemInformation.CreateUser
                currentSysInfo.MachineId = SystemInformation.MachineId
                currentSysInfo.ServiceSiteDBVersion = SystemInformation.ServiceSiteDBVersion
                currentSysInfo.SystemAdminVersion = SystemInformation.SystemAdminVersion
                currentSysInfo.QueueManagerVersion = SystemInformation.QueueManagerVersion
                currentSysInfo.ReferenceDBVersion = SystemInformation.ReferenceDBVersion
                currentSysInfo.StatewideDBVersion = SystemInformation.StatewideDBVersion
                currentSysInfo.ServiceSiteId = SystemInformation.ServiceSiteId
                currentSysInfo.VendorDBVersion = SystemInformation.VendorDBVersion
                currentSysInfo.EODLastRunDate = SystemInformation.EODLastRunDate
                currentSysInfo.ModifyUser = SystemInformation.ModifyUser
                currentSysInfo.ModifyDate = SystemInformation.ModifyDate

                Me.DBHelper.Save(currentSysInfo)
            End If
        Catch ex As Exception
            WIC.Common.Utilities.Rethrow(ex)
        Finally
            If Me.DBHelper.inTransaction = False Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    Me.DBHelper.DatabaseConnection.Close()
                End If
            End If

        End Try
    End Sub

#End Region

#Region "CheckMaximumChildWomanAge"

    ''' <summary>
    ''' Sets CategoricalIneligibilityDate to the database time on the rows selected by
    ''' V_CHILD_WOMAN_MAXAGE_ADJUSTMENT. DoAdjustments runs this before
    ''' CheckCategoricallyIneligibleParticipants, which terminates members whose date has arrived,
    ''' so those members are terminated in the same run.
    ''' </summary>
    Private Sub CheckMaximumChildWomanAge()

        Try
            Dim userId As String = DBHelper.User

            DBHelper.ExecuteNonQuery("UPDATE V_CHILD_WOMAN_MAXAGE_ADJUSTMENT SET CategoricalIneligibilityDate=(SELECT SystemDTTM FROM V_EOD_SYSTEMDATETIME), ModifyUserId ='" & userId & "', ModifyDTTM=(SELECT SystemDTTM FROM V_EOD_SYSTEMDATETIME)")

        Catch ex As Exception
            WIC.Common.Utilities.Rethrow(ex)
        Finally
            If Me.DBHelper.inTransaction = False Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    Me.DBHelper.DatabaseConnection.Close()
                End If
            End If

        End Try
    End Sub
#End Region

#Region "CheckCertLimitWithPendingIDProof"

    ''' <summary>
    ''' Terminates certifications still waiting on identification proof (IdentificationProof ZZ)
    ''' beyond the CERTLIMITWITHPENDINGIDPROOF day limit. It skips homeless members, those with
    ''' VOCDocument Y, and those already terminated. It runs as two passes, over status groups C/I
    ''' and P/B/N, with the same reason. Each pass commits on its own, so the first stays committed
    ''' if the second fails.
    ''' </summary>
    Private Sub CheckCertLimitWithPendingIDProof()

        Dim sqlText As New System.Text.StringBuilder


        Try
            sqlText.Append("SELECT StateWicId,CertificationId FROM V_ADJUST_PARTICIPANT WHERE (WicStatus='C' or  WicStatus= 'I') AND ")
            sqlText.Append("IdentificationProof = 'ZZ' AND ")
            ' The limit is read from StateBusinessRules inside the query, so changing that rule
            ' moves the cut-off with no code change.
            sqlText.Append("CertifiedDays > (SELECT Value FROM StateBusinessRules WHERE CategoryId='CERTLIMITWITHPENDINGIDPROOF') AND ")
            sqlText.Append("Terminated='N' AND (HOMELESS ='N' or Homeless is NULL) AND ")
            sqlText.Append("VOCDocument<>'Y'")

            TerminateMemberAndCert(sqlText.ToString(), TERMREASON_NoProofOfID)

            ' Clears the builder before the second query, which differs from the first only in its
            ' WicStatus list.
            sqlText.Length = 0
            sqlText.Append("SELECT StateWicId,CertificationId FROM V_ADJUST_PARTICIPANT WHERE (WicStatus='P' or WicStatus='B' or WicStatus='N') AND ")
            sqlText.Append("IdentificationProof = 'ZZ' AND ")
            sqlText.Append("CertifiedDays > (SELECT Value FROM StateBusinessRules WHERE CategoryId='CERTLIMITWITHPENDINGIDPROOF') AND ")
            sqlText.Append("Terminated='N' AND (HOMELESS ='N' or Homeless is NULL) AND ")
            sqlText.Append("VOCDocument<>'Y'")

            TerminateMemberAndCert(sqlText.ToString(), TERMREASON_NoProofOfID)

        Catch ex As Exception
            WIC.Common.Utilities.Rethrow(ex)
        End Try


    End Sub

#End Region

#Region "CheckCertLimitWithPendingResidencyProof"

    ''' <summary>
    ''' Terminates certifications whose ResidencyProof still holds the pending value from
    ''' PENDINGRESIDENCYPROOFVALUE after more certified days than
    ''' CERTLIMITWITHPENDINGRESIDENCYPROOF. It applies the same homeless, VOC and terminated
    ''' exclusions as the ID-proof check.
    ''' </summary>
    Private Sub CheckCertLimitWithPendingResidencyProof()

        Dim sqlText As New System.Text.StringBuilder

        Try
            sqlText.Append("SELECT StateWicId,CertificationId FROM V_ADJUST_PARTICIPANT ")
            sqlText.Append("WHERE ResidencyProof=(SELECT Value FROM StateBusinessRules WHERE CategoryId='PENDINGRESIDENCYPROOFVALUE') AND ")
            sqlText.Append("CertifiedDays > (SELECT Value FROM StateBusinessRules WHERE CategoryId='CERTLIMITWITHPENDINGRESIDENCYPROOF') AND ")
            sqlText.Append("Terminated='N' AND (HOMELESS ='N' or Homeless is NULL) AND ")
            sqlText.Append("VOCDocument<>'Y'")

            TerminateMemberAndCert(sqlText.ToString(), TERMREASON_Does_not_meet_residency_requirements)
        Catch ex As Exception
            WIC.Common.Utilities.Rethrow(ex)
        End Try


    End Sub

#End Region

#Region "CheckCertWithPendingIncomeProof"

    ''' <summary>
    ''' Terminates certifications with income proof pending past CERTLIMITWITHPENDINGINCOMEPROOF
    ''' days. Unlike the ID and residency checks, homeless members are not excluded here.
    ''' </summary>
    Private Sub CheckCertWithPendingIncomeProof()

        Dim sqlText As New System.Text.StringBuilder

        Try
            sqlText.Append("SELECT StateWicId,CertificationId FROM V_ADJUST_PARTICIPANT WHERE IncomePendingProof='Y' AND ")
            sqlText.Append("CertifiedDays > (SELECT Value FROM StateBusinessRules WHERE CategoryId='CERTLIMITWITHPENDINGINCOMEPROOF') AND ")
            sqlText.Append("Terminated='N' AND ")
            sqlText.Append("VOCDocument<>'Y'")

            TerminateMemberAndCert(sqlText.ToString(), TERMREASON_NOProofOFIncome)
        Catch ex As Exception
            WIC.Common.Utilities.Rethrow(ex)
        End Try


    End Sub

#End Region

#Region "CheckCategoricallyIneligibleParticipants"

    ''' <summary>
    ''' Terminates members whose Categoricalineligibilitydate is on or before the database time,
    ''' limited to service sites whose CheckedOut flag is N.
    ''' </summary>
    Private Sub CheckCategoricallyIneligibleParticipants()

        Dim sqlText As New System.Text.StringBuilder

        Try
            sqlText.Append("SELECT M.StateWicId, M.CertificationId ")
            sqlText.Append("FROM MEMBER M, SERVICESITE SS ")
            sqlText.Append("WHERE M.Categoricalineligibilitydate <= (SELECT SystemDTTM FROM V_EOD_SYSTEMDATETIME) ")
            sqlText.Append("AND M.Terminated='N' ")
            sqlText.Append("AND M.AgencyID = SS.AgencyID ")
            sqlText.Append("AND M.ServiceSiteId = SS.ServiceSiteId ")
            sqlText.Append("AND SS.CheckedOut = 'N'")

            TerminateMemberAndCert(sqlText.ToString(), TERMREASON_Categorically_Ineligible)
        Catch ex As Exception
            WIC.Common.Utilities.Rethrow(ex)
        End Try
    End Sub

#End Region

#Region "CheckCertLimitWithDelayedBloodWork"

    ''' <summary>
    ''' Terminates certifications marked with delayed blood work once certified days exceed
    ''' CERTLIMITWITHDELAYEDBLOODWORK, skipping VOCDocument Y.
    ''' </summary>
    Private Sub CheckCertLimitWithDelayedBloodWork()
        Dim sqlText As New System.Text.StringBuilder

        Try
            sqlText.Append("SELECT StateWicId,CertificationId FROM V_ADJUST_PARTICIPANT ")
            sqlText.Append("WHERE DelayedBloodWork='Y' AND Terminated='N' ")
            sqlText.Append("AND CertifiedDays>(SELECT Value FROM StateBusinessRules WHERE CategoryId='CERTLIMITWITHDELAYEDBLOODWORK') ")
            sqlText.Append("AND VOCDocument<>'Y'")
            TerminateMemberAndCert(sqlText.ToString(), TERMREASON_Delayed_BloodWork)
        Catch ex As Exception
            WIC.Common.Utilities.Rethrow(ex)
        End Try

    End Sub

#End Region

#Region "Check Failed To Pickup RF 105 or 106 with Food Instruments Unclaimed for Two Months"

    ''' <summary>
    ''' Terminates for failure to pick up benefits, in two passes. There is no Try here, so errors
    ''' from TerminateMemberAndCert, which has already rolled back, propagate straight to
    ''' DoAdjustments.
    ''' </summary>
    Private Sub CheckFailedToPickupFI()

        Dim sqlText As New System.Text.StringBuilder

        ' First pass. cc takes the earliest CertEffectiveDate per member, certification start and
        ' postpartum id. The deadline is two months after the later of that date and LASTCHECKLDTU
        ' (or after the effective date when LASTCHECKLDTU is null), checked against the server's
        ' GETDATE(). A last pickup on the 10th makes the member due on the 10th two months later.
        ' Excluded are I-status members whose own Child row has AMOUNTBREASTFEEDING 1, and B
        ' mothers that c2 pairs with a child coded 5. DISTINCT collapses duplicate join rows.
        sqlText.AppendLine("SELECT DISTINCT m.Statewicid, m.CertificationID ")
        sqlText.AppendLine("FROM Member m INNER JOIN ")
        sqlText.AppendLine("  (SELECT STATEWICID, CERTSTARTDATE, MIN(CERTEFFECTIVEDATE) CertEffectiveDate, POSTPARTUMID ")
        sqlText.AppendLine("    FROM CertContact GROUP BY STATEWICID, CERTSTARTDATE, POSTPARTUMID) cc ")
        sqlText.AppendLine("    ON m.StateWicId = cc.StateWicId AND m.CertStartDate = cc.CertStartDate ")
        sqlText.AppendLine("  LEFT JOIN Child c ON m.STATEWICID = c.STATEWICID ")
        sqlText.AppendLine("  LEFT JOIN Child c2 ON m.WICSTATUS = 'B' ")
        sqlText.AppendLine("    AND c2.AMOUNTBREASTFEEDING = '5' AND c2.MOTHERSTATEWICID = m.STATEWICID ")
        sqlText.AppendLine("    AND c2.STATEWICID in (SELECT ppi.STATEWICID FROM POSTPARTUMINFANT ppi WHERE ppi.POSTPARTUMID = cc.POSTPARTUMID) ")
        sqlText.AppendLine("WHERE  m.Terminated != 'Y' ")
        sqlText.AppendLine("  AND m.ValidCertification = 'Y' ")
        sqlText.AppendLine("  AND NOT cc.CERTEFFECTIVEDATE IS NULL ")
        sqlText.AppendLine("  AND NOT (m.WICSTATUS = 'I' AND c.AMOUNTBREASTFEEDING = '1') ")
        sqlText.AppendLine("  /* c2 records are only for mothers with a child BF > Max - they do not collect benefits but still participate */  ")
        sqlText.AppendLine("  AND (c2.STATEWICID IS NULL) ")
        sqlText.AppendLine("  AND CASE WHEN (m.LASTCHECKLDTU IS NULL) OR (cc.CertEffectiveDate > m.LASTCHECKLDTU) THEN ")
        sqlText.AppendLine("    DATEADD(MONTH, 2, cc.CertEffectiveDate) ELSE DATEADD(MONTH, 2, m.LastCheckLDtU) END <= GETDATE();")

        TerminateMemberAndCert(sqlText.ToString(), TERMREASON_Failed_to_pickup)

        sqlText.Length = 0
        ' Second pass. It selects B-status mothers with no pending certification who have a child
        ' coded 5 whose own member record is terminated, where the child's certification ended on
        ' or after the mother's effective date. The same two-month pickup deadline then applies.
        sqlText.AppendLine("SELECT DISTINCT m.Statewicid, m.CertificationID ")
        sqlText.AppendLine("FROM Member m  INNER JOIN  ")
        sqlText.AppendLine("  certcontact cc on m.CERTIFICATIONID=cc.CERTIFICATIONID and m.PENDINGCERTIFICATIONID is null  ")
        sqlText.AppendLine("    INNER JOIN Child c2 ON m.statewicid=c2.MOTHERSTATEWICID  ")
        sqlText.AppendLine("    AND c2.AMOUNTBREASTFEEDING = '5'  ")
        sqlText.AppendLine("  inner join member mc on mc.STATEWICID=c2.STATEWICID and mc.TERMINATED='Y' ")
        sqlText.AppendLine("  INNER JOIN CERTCONTACT CMC ON MC.CERTIFICATIONID=CMC.CERTIFICATIONID AND CMC.CERTTERMREASON IS NOT NULL  ")
        sqlText.AppendLine("    AND CMC.CERTENDDATE>=CC.CertEffectiveDate   ")
        sqlText.AppendLine("    WHERE  m.Terminated != 'Y' ")
        sqlText.AppendLine("AND m.ValidCertification = 'Y' ")
        sqlText.AppendLine("  AND NOT cc.CERTEFFECTIVEDATE IS NULL  ")
        sqlText.AppendLine("   AND (M.WICSTATUS ='B') ")
        sqlText.AppendLine(" AND c2.AMOUNTBREASTFEEDING = '5' ")
        sqlText.AppendLine("  /* c2 records are only for mothers with a child BF > Max - they do not collect benefits but still participate */  ")
        sqlText.AppendLine("  AND CASE WHEN (m.LASTCHECKLDTU IS NULL) OR (cc.CertEffectiveDate > m.LASTCHECKLDTU) THEN ")
        sqlText.AppendLine("  DATEADD(MONTH, 2, cc.CertEffectiveDate) ELSE DATEADD(MONTH, 2, m.LastCheckLDtU) END <= GETDATE() ")

        TerminateMemberAndCert(sqlText.ToString(), TERMREASON_Failed_to_pickup)
    End Sub

#End Region

#Region "Check Recertify Failure Rule"

    ''' <summary>
    ''' Terminates members more than 30 days past CERTIFICATIONDUEDATE who have no pending
    ''' certification. DATEDIFF(day, ...) counts midnights crossed, so a due date 31 days back
    ''' qualifies and one 30 days back does not. It uses GETDATE() and has no Try of its own.
    ''' </summary>
    Private Sub CheckRecertifyFailure()
        Dim sqlText As New System.Text.StringBuilder

        sqlText.AppendLine("select STATEWICID, CERTIFICATIONID ")
        sqlText.AppendLine("from MEMBER ")
        sqlText.AppendLine("where TERMINATED = 'N' and DATEDIFF(day, CERTIFICATIONDUEDATE, GETDATE()) > 30 and ")
        sqlText.AppendLine("PENDINGCERTIFICATIONID is null")

        TerminateMemberAndCert(sqlText.ToString(), TERMREASON_Certification_expired)

    End Sub

#End Region

#Region "CheckCertLimitWithRF503NoHW"

    ''' <summary>
    ''' Terminates certifications carrying risk factor 503 that have no AnthropContact row for the
    ''' WIC id, once the days since CertStartDate exceed CERTLIMITWITHRF503NOHW, at sites not
    ''' checked out. CertContact is left-joined so that a missing VOCDocument counts as not Y. With
    ''' no DISTINCT, a member with several CertContact rows can be listed more than once and is
    ''' updated again with the same values.
    ''' </summary>
    Private Sub CheckCertLimitWithRF503NoHW()

        Dim sqlText As New System.Text.StringBuilder

        Try
            sqlText.Append("SELECT M.StateWicId,M.CertificationID ")
            sqlText.Append("  FROM Member as M ")
            sqlText.Append("       JOIN RiskFactor RF ON M.CertificationId=RF.CertificationID AND RF.RiskFactorId='503' ")
            sqlText.Append("       LEFT OUTER JOIN CertContact CC ON M.CertificationId=CC.CertificationId ")
            sqlText.Append("       JOIN ServiceSite SS ON M.AgencyID = SS.AgencyID AND M.ServiceSiteId = SS.ServiceSiteId AND SS.CheckedOut = 'N' ")
            sqlText.Append("WHERE NOT EXISTS (SELECT * FROM AnthropContact AC WHERE AC.StateWicId=M.StateWicId) ")
            sqlText.Append("  AND DateDiff(Day, M.CertStartDate, (SELECT SystemDTTM from V_EOD_SYSTEMDATETIME)) > (SELECT Value FROM StateBusinessRules WHERE CategORyId='CERTLIMITWITHRF503NOHW') ")
            sqlText.Append("  AND (CC.VOCDocument IS NULL OR CC.VOCDocument <> 'Y') ")


            TerminateMemberAndCert(sqlText.ToString(), TERMREASON_PresumptiveNoHWorBW)
        Catch ex As Exception
            WIC.Common.Utilities.Rethrow(ex)
        End Try

    End Sub

#End Region

#Region "CheckCertLimitWithRF503NoBlood"

    ''' <summary>
    ''' Uses the same selection as the height and weight check, with the test switched to the
    ''' absence of BloodWork rows and the limit taken from CERTLIMITWITHRF503NOBLOOD. Both checks
    ''' use the same termination reason.
    ''' </summary>
    Private Sub CheckCertLimitWithRF503NoBlood()

        Dim sqlText As New System.Text.StringBuilder

        Try
            sqlText.Append("SELECT M.StateWicId,M.CertificationID ")
            sqlText.Append("  FROM Member as M ")
            sqlText.Append("       JOIN RiskFactor RF ON M.CertificationId=RF.CertificationID AND RF.RiskFactorId='503' ")
            sqlText.Append("       LEFT OUTER JOIN CertContact CC ON M.CertificationId=CC.CertificationId ")
            sqlText.Append("       JOIN ServiceSite SS ON M.AgencyID = SS.AgencyID AND M.ServiceSiteId = SS.ServiceSiteId AND SS.CheckedOut = 'N' ")
            sqlText.Append("WHERE NOT EXISTS (SELECT * FROM BloodWork BW WHERE BW.StateWicId=M.StateWicId) ")
            sqlText.Append("  AND DateDiff(Day, M.CertStartDate, (SELECT SystemDTTM from V_EOD_SYSTEMDATETIME))> (SELECT Value FROM StateBusinessRules WHERE CategoryId='CERTLIMITWITHRF503NOBLOOD') ")
            sqlText.Append("  AND (CC.VOCDocument IS NULL OR CC.VOCDocument <> 'Y') ")

            TerminateMemberAndCert(sqlText.ToString(), TERMREASON_PresumptiveNoHWorBW)
        Catch ex As Exception
            WIC.Common.Utilities.Rethrow(ex)
        End Try

    End Sub

#End Region

#Region "TerminateMemberAndCert"

    ''' <summary>
    ''' Terminates the members returned by a query and closes their certifications. The query must
    ''' return StatewicId and CERTIFICATIONID columns. The selection and the updates share one
    ''' transaction. For each row, Member is flagged terminated with ValidCertification N and
    ''' UpdateRecord Y, then its CertContact gets the term date and reason. A failure on any row
    ''' rolls back the whole call.
    ''' </summary>
    Private Sub TerminateMemberAndCert(ByVal SQLRetrivalText As String, ByVal termReason As String)
        Dim aDataSet As DataSet
        Dim aDataRowView As DataRowView

        Try
            Me.DBHelper.BeginTrans()

            aDataSet = Me.DBHelper.ExecuteDataSet(SQLRetrivalText.ToString)

            ' Rows are walked through the table's DefaultView, and both statements are rebuilt in
            ' the shared buffers for each row.
            For Each aDataRowView In aDataSet.Tables(0).DefaultView
                'Update record in Member
                mSQLUpdateMemberText.Length = 0
                mSQLUpdateMemberText.Append("UPDATE Member SET Terminated='Y',VALIDCERTIFICATION='N',UpdateRecord='Y', " &
                "ModifyUserId='" & Me.DBHelper.User & "', ModifyDttm= (SELECT SystemDTTM from V_EOD_SYSTEMDATETIME), ")
                ' Member is matched by WIC id as a quoted string, while the CertContact update
                ' below puts the certification id in unquoted, as a number.
                mSQLUpdateMemberText.Append("TerminatedDate=(SELECT SystemDTTM from V_EOD_SYSTEMDATETIME) WHERE statewicid ='" & aDataRowView.Item("StatewicId") & "'")
                Me.DBHelper.ExecuteScalar(mSQLUpdateMemberText.ToString)

                'Update record in CertContact Table
                mSQLUpdateCertText.Length = 0
                ' A row without a certification id still gets its Member terminated; only the
                ' CertContact update is skipped.
                If Not IsDBNull(aDataRowView.Item("CERTIFICATIONID")) Then
                    mSQLUpdateCertText.Append("UPDATE CertContact Set CERTTERMDATE=(SELECT SystemDTTM from V_EOD_SYSTEMDATETIME),")
                    mSQLUpdateCertText.Append("CERTTERMREASON='" & termReason & "',UpdateRecord= 'Y',")
                    mSQLUpdateCertText.Append("ModifyUserId='" & Me.DBHelper.User & "', ModifyDttm= (SELECT SystemDTTM from V_EOD_SYSTEMDATETIME) ")
                    mSQLUpdateCertText.Append("WHERE CertificationId=" & aDataRowView.Item("CERTIFICATIONID"))
                    Me.DBHelper.ExecuteScalar(mSQLUpdateCertText.ToString)
                End If
            Next
            Me.DBHelper.CommitTrans()

        Catch ex As Exception
            Me.DBHelper.RollbackTrans()
            WIC.Common.Utilities.Rethrow(ex)
        Finally
            If Me.DBHelper.inTransaction = False Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    Me.DBHelper.DatabaseConnection.Close()
                End If
            End If
        End Try
    End Sub

#End Region

#Region "CheckAndDeleteEmptyInitialContactRecords"

    ''' <summary>
    ''' Deletes InitialContact rows that never got a certification and were created more than 60
    ''' days before the database date. Both sides are cut to the date, so a row created at any hour
    ''' on the cut-off day is kept and only earlier days are removed.
    ''' </summary>
    Private Sub CheckAndDeleteEmptyInitialContactRecords()

        Try
            DBHelper.ExecuteNonQuery("Delete from InitialContact where CERTIFICATIONID IS NULL AND Convert( date,INITIALCONTACT.CreateDTTM)  <(SELECT Convert( date,dateadd(dd, -60, SystemDTTM)) from V_EOD_SYSTEMDATETIME)")
        Catch ex As Exception
            WIC.Common.Utilities.Rethrow(ex)
        Finally
            If Me.DBHelper.inTransaction = False Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    Me.DBHelper.DatabaseConnection.Close()
                End If
            End If

        End Try

    End Sub

#End Region

#Region "CheckIncompleteCertificationAttempt"

    ''' <summary>
    ''' For members listed by V_EOD_ADJUST_INCOMPCERTLIMIT, queues an ineligibility notice on Member
    ''' and marks the pending certification's CertContact ineligible with reason E. The two
    ''' statements are separate and have no transaction of their own.
    ''' </summary>
    Private Sub CheckIncompleteCertificationAttempt()
        Try
            DBHelper.ExecuteNonQuery("UPDATE Member SET QUEUEDINELIGIBILITYNOTICE='Y', QUEUEDINELIGIBILITYDATE=(SELECT SystemDTTM from V_EOD_SYSTEMDATETIME), ModifyUserId='" & DBHelper.User & "', ModifyDTTM=(SELECT SystemDTTM from V_EOD_SYSTEMDATETIME) WHERE StateWicId IN (SELECT StateWicId FROM V_EOD_ADJUST_INCOMPCERTLIMIT)")
            DBHelper.ExecuteNonQuery("UPDATE CertContact SET CERTINELIGIBLEDATE=(SELECT SystemDTTM from V_EOD_SYSTEMDATETIME), CERTINELIGIBLEREASON='E',ModifyUserId='" & DBHelper.User & "', ModifyDTTM=(SELECT SystemDTTM from V_EOD_SYSTEMDATETIME) WHERE CertificationId IN ( SELECT PendingCertificationId FROM V_EOD_ADJUST_INCOMPCERTLIMIT)")

        Catch ex As Exception
            WIC.Common.Utilities.Rethrow(ex)
        Finally
            If Me.DBHelper.inTransaction = False Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    Me.DBHelper.DatabaseConnection.Close()
                End If
            End If

        End Try
    End Sub

#End Region

#Region "CheckChildFirstBirthday"

    ''' <summary>
    ''' Moves children reaching their first birthday to status C and creates their follow-on
    ''' certification. The window covers birthdays up to six hours past the database time, so a run
    ''' at 18:00 or later catches a birthday at midnight that night. The ids are read first, then
    ''' the status update runs, then the loop loads each member, so the members are read after the
    ''' update.
    ''' </summary>
    Private Sub CheckChildFirstBirthday()
        Dim aParticipantManager As New WIC.Participant.ParticipantManager()
        Dim aFoodPrescription As WIC.FoodInstruments.FoodPrescription
        Dim Member As Member
        Dim aCertification As WIC.Participant.Certification
        Dim currentMember As Boolean

        Try
            Dim aDataSet As DataSet = Me.DBHelper.ExecuteDataSet("SELECT StateWicId FROM V_EOD_ADJUST_INFANTCHILD WHERE FirstBirthday <= (SELECT dateadd(hh, 6, SystemDTTM) from V_EOD_SYSTEMDATETIME)")
            Me.DBHelper.ExecuteNonQuery("UPDATE V_EOD_ADJUST_INFANTCHILD SET WicStatus='C' WHERE FirstBirthday <= (SELECT dateadd(hh, 6, SystemDTTM) from V_EOD_SYSTEMDATETIME)")
            For Each aDataRowView As DataRowView In aDataSet.Tables(0).DefaultView
                currentMember = True
                Member = New Member
                Member.StateWicId = aDataRowView.Item("StateWicId")
                Me.DBHelper.Load(Member)
                ' A new certification is created when the member has a valid certification due
                ' after the birth date and that certification has started by today's local date.
                If Member.HasValidCertification AndAlso Member.CertDueDate > Member.DateOfBirth Then
                    'Look for any current food prescriptions so that we can update the IsCurrent member value which will determine where
                    ' and how the new member record is created. 
                    aCertification = New WIC.Participant.Certification
                    aCertification.CertificationId = Member.CertificationId
                    Me.DBHelper.Load(aCertification)
                    ' Today is the local date, while the birthday window above uses the database
                    ' time.
                    If aCertification.StartDate <= Today Then
                        aFoodPrescription = New WIC.FoodInstruments.FoodPrescription()
                        aFoodPrescription.StateWicId = aDataRowView.Item("StateWicId")
                        aFoodPrescription.PrescriptionDate = Today
                        Me.DBHelper.Load(aFoodPrescription)

                        ' A prescription loaded for today with WicStatusCode C sets currentMember
                        ' to False for the call below; otherwise it stays True.
                        If aFoodPrescription.WicStatusCode = "C" Then
                            currentMember = False
                        End If

                        aParticipantManager.CreatePsuedoCertification(Member.CertificationId, Member.WicStatusCode, Member.StateWicId,
                                                                     Member.DateOfBirth, "", "", currentMember, False, True, -1)
                    End If

                    aCertification = Nothing
                End If
                Member = Nothing
            Next aDataRowView
        Catch ex As Exception
            WIC.Common.Utilities.Rethrow(ex)
        Finally
            If Me.DBHelper.inTransaction = False Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    Me.DBHelper.DatabaseConnection.Close()
                End If
            End If

        End Try
    End Sub

#End Region

#Region "Synchronize Certification Information"
    ''' <summary>
    ''' Copies CertStartDate from V_EOD_ADJUST_SYNCHRONIZE_CERTINFO onto the matching Member rows by
    ''' WIC id, stamping the database time and user. It is public and also runs as a step of
    ''' DoAdjustments.
    ''' </summary>
    Public Sub SynchronizeCertificationInfo()
        Try
            DBHelper.ExecuteNonQuery("UPDATE M SET M.CertStartDate=V.CertStartDate, M.ModifyDTTM=(SELECT SystemDTTM FROM V_EOD_SYSTEMDATETIME), M.ModifyUserId='" & DBHelper.User & "' FROM Member M, V_EOD_ADJUST_SYNCHRONIZE_CERTINFO V WHERE M.StateWicID=V.StateWicId")
        Catch ex As Exception
            WIC.Common.Utilities.Rethrow(ex)
        Finally
            If Me.DBHelper.inTransaction = False Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    Me.DBHelper.DatabaseConnection.Close()
                End If
            End If
        End Try

    End Sub
#End Region

#Region "CheckInactiveParticipants"
    ''' <summary>
    ''' Sets ValidCertification to N for members whose certification due date has passed by the
    ''' database time, at service sites not checked out. Rows already N are skipped, so their modify
    ''' stamps stay as they were.
    ''' </summary>
    Private Sub CheckInactiveParticipants()
        Try
            mSQLUpdateMemberText.Length = 0
            mSQLUpdateMemberText.Append("UPDATE Member ")
            mSQLUpdateMemberText.Append("   SET ValidCertification='N', ")
            mSQLUpdateMemberText.Append("       ModifyDTTM=(SELECT SystemDTTM FROM V_EOD_SYSTEMDATETIME), ")
            mSQLUpdateMemberText.Append("       ModifyUserId='" & DBHelper.User & "' ")
            mSQLUpdateMemberText.Append(" WHERE Member.CertificationDueDate Is Not NULL ")
            mSQLUpdateMemberText.Append("   AND Member.CertificationDueDate < (SELECT SystemDTTM from V_EOD_SYSTEMDATETIME) ")
            mSQLUpdateMemberText.Append("   AND Member.ValidCertification <> 'N' ")
            mSQLUpdateMemberText.Append("   AND Member.ServiceSiteId IN (SELECT SS.ServiceSiteId ")
            mSQLUpdateMemberText.Append("                                  FROM ServiceSite SS ")
            mSQLUpdateMemberText.Append("  	                               WHERE SS.CHECKEDOUT = 'N') ")
            DBHelper.ExecuteScalar(mSQLUpdateMemberText.ToString)
        Catch ex As Exception
            WIC.Common.Utilities.Rethrow(ex)
        Finally
            If Me.DBHelper.inTransaction = False Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    Me.DBHelper.DatabaseConnection.Close()
                End If
            End If
        End Try

    End Sub
#End Region

#Region "ResetOnPremisesTimes"
    ''' <summary>
    ''' Clears ONPREMISESDTTM for members at sites not checked out. The IS NOT NULL test keeps rows
    ''' that are already clear from being stamped again.
    ''' </summary>
    Private Sub ResetOnPremisesTimes()

        Try
            mSQLUpdateMemberText.Length = 0
            mSQLUpdateMemberText.Append("UPDATE Member ")
            mSQLUpdateMemberText.Append("   SET ONPREMISESDTTM = NULL, ")
            mSQLUpdateMemberText.Append("       ModifyDTTM=(SELECT SystemDTTM FROM V_EOD_SYSTEMDATETIME), ")
            mSQLUpdateMemberText.Append("       ModifyUserId='" & DBHelper.User & "' ")
            mSQLUpdateMemberText.Append(" WHERE Member.ServiceSiteId IN (SELECT SS.ServiceSiteId ")
            mSQLUpdateMemberText.Append("                                  FROM ServiceSite SS ")
            mSQLUpdateMemberText.Append("  	                               WHERE SS.CHECKEDOUT = 'N') ")
            mSQLUpdateMemberText.Append("   AND ONPREMISESDTTM IS NOT NULL ")
            DBHelper.ExecuteScalar(mSQLUpdateMemberText.ToString)

        Catch ex As Exception
            WIC.Common.Utilities.Rethrow(ex)
        Finally
            If Me.DBHelper.inTransaction = False Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    Me.DBHelper.DatabaseConnection.Close()
                End If
            End If

        End Try

    End Sub
#End Region

#Region "Set Food Instrument As Paid"
    ''' <summary>
    ''' Runs the uspSetFoodInstrumentAsPaid stored procedure. Inside a caller's transaction the
    ''' command joins that transaction and the caller commits. Otherwise it opens its own
    ''' transaction, commits on success, and rolls back and rethrows on failure. The Using block
    ''' disposes the command.
    ''' </summary>
    Public Sub SetFoodInstrumentAsPaid()
        Try

            Using sp As SqlClient.SqlCommand = New SqlClient.SqlCommand("dbo.uspSetFoodInstrumentAsPaid")
                sp.CommandType = CommandType.StoredProcedure
                If Me.DBHelper.inTransaction Then
                    sp.Transaction = Me.DBHelper.Transaction
                    DBUtil.ExecuteNonQuery(sp, Me.DBHelper.DatabaseConnection)
                Else
                    ' BeginTrans returns the new transaction, which is attached to the command
                    ' before it runs.
                    sp.Transaction = Me.DBHelper.BeginTrans
                    Try
                        DBUtil.ExecuteNonQuery(sp, Me.DBHelper.DatabaseConnection)
                        Me.DBHelper.CommitTrans()
                    Catch
                        Me.DBHelper.RollbackTrans()
                        Throw
                    End Try
                End If
            End Using
        Catch ex As Exception
            WIC.Common.Utilities.Rethrow(ex)
        Finally
            If Me.DBHelper.inTransaction = False Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    Me.DBHelper.DatabaseConnection.Close()
                End If
            End If

        End Try
    End Sub
#End Region

#Region "DoAdjustments"
    ''' <summary>
    ''' Runs the nightly participant and benefit adjustments in a fixed order, logging under WICEOD
    ''' after each step. Order matters here: the age check sets ineligibility dates before the
    ''' categorical check terminates on them. An exception stops the remaining steps and is
    ''' rethrown. Unless the caller opened a transaction, steps already finished stay committed.
    ''' </summary>
    Public Sub DoAdjustments()
        Try

            CheckMaximumChildWomanAge()
            SaveBatchProcessLogMessage("---CheckMaximumChildWomanAge completed.", "WICEOD")

            CheckCertLimitWithPendingIDProof()
            SaveBatchProcessLogMessage("---CheckCertLimitWithPendingIDProof completed.", "WICEOD")

            CheckCertLimitWithPendingResidencyProof()
            SaveBatchProcessLogMessage("---CheckCertLimitWithPendingResidencyProof completed.", "WICEOD")

            CheckCertWithPendingIncomeProof()
            SaveBatchProcessLogMessage("---CheckCertWithPendingIncomeProof completed.", "WICEOD")

            CheckCategoricallyIneligibleParticipants()
            SaveBatchProcessLogMessage("---CheckCategoricallyIneligibleParticipants completed.", "WICEOD")

            ' The recertify check writes no progress line, so the log goes straight from the
            ' categorical step to the pickup step.
            CheckRecertifyFailure()

            CheckFailedToPickupFI()
            SaveBatchProcessLogMessage("---CheckFailedToPickupFI completed.", "WICEOD")

            CheckCertLimitWithRF503NoHW()
            SaveBatchProcessLogMessage("---CheckCertLimitWithRF503NoHW completed.", "WICEOD")

            CheckCertLimitWithRF503NoBlood()
            SaveBatchProcessLogMessage("---CheckCertLimitWithRF503NoBlood completed.", "WICEOD")

            CheckIncompleteCertificationAttempt()
            SaveBatchProcessLogMessage("---CheckIncompleteCertificationAttempt completed.", "WICEOD")

            CheckChildFirstBirthday()
            SaveBatchProcessLogMessage("---CheckChildFirstBirthday completed.", "WICEOD")

            SynchronizeCertificationInfo()
            SaveBatchProcessLogMessage("---SynchronizeCertificationInfo completed.", "WICEOD")

            CheckInactiveParticipants()
            SaveBatchProcessLogMessage("---CheckInactiveParticipants completed.", "WICEOD")

            CheckAndDeleteEmptyInitialContactRecords()
            SaveBatchProcessLogMessage("---CheckAndDeleteEmptyInitialContacts completed.", "WICEOD")

            ResetOnPremisesTimes()
            SaveBatchProcessLogMessage("---ResetOnPremisesTimes completed.", "WICEOD")

            SetFoodInstrumentAsPaid()
            SaveBatchProcessLogMessage("---SetFoodInstrumentAsPaid completed.", "WICEOD")

        Catch ex As Exception
            WIC.Common.Utilities.Rethrow(ex)

        End Try
    End Sub
#End Region

#Region "Do Archive Records"

    ''' <summary>
    ''' Reassigns the members listed by V_EOD_ARCHIVE_INACTIVE_PARTICIPANTS to agency 88 and service
    ''' site 88 instead of deleting them. The view alone decides who qualifies.
    ''' </summary>
    Public Sub DoArchiveRecords()
        Dim sqlCommand As New System.Text.StringBuilder

        Try

            sqlCommand.Append("UPDATE Member ")
            sqlCommand.Append("SET AgencyId = 88, ")
            sqlCommand.Append("    ServiceSiteId = 88, ")
            sqlCommand.Append("    ModifyDTTM = (SELECT SystemDTTM FROM V_EOD_SYSTEMDATETIME), ")
            sqlCommand.Append("    ModifyUserId = '" & Me.DBHelper.User & "'  ")
            sqlCommand.Append("WHERE StateWicID IN ")
            sqlCommand.Append("      (SELECT StateWicId ")
            sqlCommand.Append("       FROM V_EOD_ARCHIVE_INACTIVE_PARTICIPANTS)")

            Me.DBHelper.ExecuteNonQuery(sqlCommand.ToString)


        Catch ex As Exception
            WIC.Common.Utilities.Rethrow(ex)
        Finally
            If Me.DBHelper.inTransaction = False Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    Me.DBHelper.DatabaseConnection.Close()
                End If
            End If
        End Try

    End Sub

#End Region

#Region " Pending Disqualification process "
    ''' <summary>
    ''' Applies pending vendor disqualifications in one transaction. The distinct vendor ids are
    ''' read before the Vendor update, and that saved list drives the status history rows at the
    ''' end. Vendors get CurrentStatus 5, a new reinstate date, a cleared pending date and
    ''' not-enrolled status. Their stamps then get the disqualification's termination date as the
    ''' deactivation date.
    ''' </summary>
    Public Sub ProcessPendingDisqualification()

        Dim sqlUpdateVendorText As New System.Text.StringBuilder
        Dim sqlUpdateVendorStampText As New System.Text.StringBuilder
        Dim aDataSet As DataSet
        Dim aDataRowView As DataRowView
        Dim stampNumber As String
        Dim deactEffectiveDate As String
        Dim VENDORID4STATUSHISTORY As String = String.Empty

        Try
            Me.DBHelper.BeginTrans()

            Dim vendorDataSet As DataSet = Me.DBHelper.ExecuteDataSet("SELECT DISTINCT VendorId FROM V_PROCESS_PENDING_DISQUALIFICATION")

            'Update Vendor record
            sqlUpdateVendorText.Append("UPDATE Vendor ")
            sqlUpdateVendorText.Append("SET Vendor.CurrentStatus=5, ")
            ' DAYSDISQUALIFIED comes from the pending-disqualification view. The reinstate date
            ' counts from the server clock, while LastStatusChangeDate uses the database view
            ' time.
            sqlUpdateVendorText.Append("    Vendor.ReInstateDate=DateAdd(DAY, D.DAYSDISQUALIFIED, GETDATE()), ")
            sqlUpdateVendorText.Append("	Vendor.PendingDisQualDate=Null,")
            sqlUpdateVendorText.Append("	Vendor.LastStatusChangeDate=(SELECT SystemDTTM FROM V_EOD_SYSTEMDATETIME),")
            ' A CurrentApplication of Y becomes an empty string, and other values are kept.
            sqlUpdateVendorText.Append("	Vendor.CurrentApplication=CASE WHEN Vendor.CurrentApplication='Y' THEN '' ELSE Vendor.CurrentApplication END,")
            sqlUpdateVendorText.Append("	Vendor.CurrentlyEnrolled='N',")
            sqlUpdateVendorText.Append("	Vendor.ModifyUserId='" & Me.DBHelper.User & "',")
            sqlUpdateVendorText.Append("	Vendor.ModifyDTTM=(SELECT SystemDTTM FROM V_EOD_SYSTEMDATETIME)")
            sqlUpdateVendorText.Append(" FROM Vendor AS Vendor ")
            sqlUpdateVendorText.Append(" JOIN V_PROCESS_PENDING_DISQUALIFICATION AS D ON Vendor.VendorID=D.VendorID")
            Me.DBHelper.ExecuteNonQuery(sqlUpdateVendorText.ToString())

            'Update Vendor Stamp
            aDataSet = Me.DBHelper.ExecuteDataSet("SELECT VS.VendorId, VS.StampNumber, D.TerminationDate FROM VendorStamp VS " &
                                                      "JOIN V_PROCESS_PENDING_DISQUALIFICATION AS D ON VS.VendorID=D.VendorID ")
            ' The stamp query joins the same view, and it runs after the Vendor update within this
            ' transaction.
            For Each aDataRowView In aDataSet.Tables(0).DefaultView
                VENDORID4STATUSHISTORY = CType(aDataRowView("VendorId"), String)
                ' StampNumber and TerminationDate are converted to String implicitly. A DBNull in
                ' either raises an error, which rolls back the whole disqualification run.
                stampNumber = aDataRowView("StampNumber")
                deactEffectiveDate = aDataRowView("TerminationDate")
                sqlUpdateVendorStampText.Length = 0
                sqlUpdateVendorStampText.Append("UPDATE VendorStamp ")
                sqlUpdateVendorStampText.Append("   SET DeactBankEffectiveDate = '" & EscapeSqlText(deactEffectiveDate) & "', ")
                sqlUpdateVendorStampText.Append("       ModifyDTTM=(SELECT SystemDTTM FROM V_EOD_SYSTEMDATETIME), ")
                sqlUpdateVendorStampText.Append("       ModifyUserId='" & Me.DBHelper.User & "' ")
                sqlUpdateVendorStampText.Append(" WHERE StampNumber = '" & EscapeSqlText(stampNumber) & "' ")
                Me.DBHelper.ExecuteScalar(sqlUpdateVendorStampText.ToString())

            Next aDataRowView

            ' Insert a record into the StatusHistory table to track the status change record
            For Each vendorRowView As DataRowView In vendorDataSet.Tables(0).DefaultView
                ' UpdateStatusHistory runs inside this transaction, and its Finally leaves the
                ' connection open while DBHelper still reports the transaction.
                UpdateStatusHistory(CType(vendorRowView("VendorId"), String), "5")
            Next vendorRowView

            Me.DBHelper.CommitTrans()
        Catch ex As Exception
            Me.DBHelper.RollbackTrans()
            WIC.Common.Utilities.Rethrow(ex)
        Finally
            If Me.DBHelper.inTransaction = False Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    Me.DBHelper.DatabaseConnection.Close()
                End If
            End If
            sqlUpdateVendorText = Nothing
        End Try
    End Sub

#End Region

#Region "Calculate 3 Month Rolling Average"

    ''' <summary>
    ''' Recalculates food-instrument prices from roughly the last 12 weeks of paid amounts in peer
    ''' groups not flagged over-50. For each peer group, instrument type and delivery system, the
    ''' price is the average plus a chosen number of standard deviations. For example, an average of
    ''' 4.00, a deviation of 0.50 and 2 deviations give 5.00. On the configured day it then sets the
    ''' over-50 peer groups' prices from cross-group averages.
    ''' </summary>
    Public Sub Calculate3MonthRollingAverage()


        Dim localBusinessRules As BusinessRules 'TFS 3750

        Dim amount As Double
        Dim peerGroup As Integer
        Dim foodInstrumentType As String

        localBusinessRules = New BusinessRules 'TFS 3750

        Try

            Dim userId As String = DBHelper.User

            ' DateDiff(Week, ...) counts week boundaries crossed, so <= 12 keeps payments within
            ' about twelve weeks. STDEV returns NULL for a group with one payment, and ISNULL
            ' turns that into 0; STDEVP returns 0 in that case.
            Dim SQL2 As String = "SELECT FoodInstrument.PeerGroup, FoodInstrumentType, DeliverySystemType, Avg(PaidAmt) as AvgPrice, " &
                            "isnull(STDEV(PaidAmt), 0) as UnBiasedStDeviation, STDEVP(PaidAmt) as BiasedStDeviation " &
                            "FROM FoodInstrument Join PeerGroup on FoodInstrument.PeerGroup = PeerGroup.PeerGroup " &
                            "WHERE IsOver50 = 'N' and DateDiff(Week,PaidDate,GetDate()) <= 12 AND " &
                            "PaidDate != GetDate() GROUP BY FoodInstrument.PeerGroup, FoodInstrumentType, DeliverySystemType"
            Dim aDataSet As DataSet = Me.DBHelper.ExecuteDataSet(SQL2)

            Dim variancemethod As Boolean
            ' Variance method B selects the population deviation (STDEVP); any other value uses
            ' the sample deviation (STDEV).
            If CStr(BusinessRules.EOD3MonthRollingAverageVarianceMethod()) = "B" Then
                variancemethod = True
            Else
                variancemethod = False
            End If


            Dim numStDevs As Integer
            ' Rule values 1 to 3 are taken as given; anything else falls back to 2 deviations.
            Select Case BusinessRules.EOD3MonthRollingAverageNbrStandardDeviations()
                Case "1"
                    numStDevs = 1
                Case "2"
                    numStDevs = 2
                Case "3"
                    numStDevs = 3
                Case Else
                    numStDevs = 2
            End Select

            For Each aDataRowView As DataRowView In aDataSet.Tables(0).DefaultView
                peerGroup = aDataRowView("PeerGroup")
                foodInstrumentType = aDataRowView("FoodInstrumentType")
                ' Delivery type E updates MaxPrice on the PeerGroupFoodItem rows reached through
                ' food instruments of this peer group and type. Other types update
                ' PEERGROUPFOODINSTTYPEPRICE instead.
                If aDataRowView("DeliverySystemType") = "E" Then

                    If variancemethod Then
                        amount = aDataRowView("AvgPrice") + (CDec(aDataRowView("BiasedStDeviation")) * numStDevs)
                    Else
                        amount = aDataRowView("AvgPrice") + (CDec(aDataRowView("UnBiasedStDeviation")) * numStDevs)
                    End If

                    ' The next 4 lines ensures that the AVGPRICE field is NOT updated with a erroneous calculation
                    'of ((Max + Min)/2). This is done to keep the strict definition of average

                    Using sp As SqlClient.SqlCommand = New SqlClient.SqlCommand("UPDATE P SET AveragePrice=AveragePrice,MaxPrice=" &
                        amount & ",ModifyUserId='" & userId &
                        "',ModifyDttm=(SELECT SystemDTTM from V_EOD_SYSTEMDATETIME) " &
                        "FROM Peergroupfooditem AS P JOIN FoodInstrumentItem AS FII ON " &
                        "(FII.DistributionItemId=P.DistributionItemId) " &
                        "JOIN FoodInstrument AS FI ON FI.FoodInstrumentId=FII.FoodInstrumentId " &
                        "WHERE P.PeerGroup=@PeerGroup AND FI.PeerGroup=@PeerGroup AND FI.FoodInstrumentType=@FoodInstrumentType")
                        ' The command is bound to DBHelper's current transaction. Peer group and
                        ' instrument type are passed as parameters, while the amount is written
                        ' into the statement text.
                        sp.Transaction = Me.DBHelper.Transaction
                        sp.Parameters.AddWithValue("@PeerGroup", peerGroup)
                        sp.Parameters.AddWithValue("@FoodInstrumentType", foodInstrumentType)
                        DBUtil.ExecuteNonQuery(sp, Me.DBHelper.DatabaseConnection)
                    End Using

                Else


                    If variancemethod Then
                        amount = aDataRowView("AvgPrice") + (CDec(aDataRowView("BiasedStDeviation")) * numStDevs)
                    Else
                        amount = aDataRowView("AvgPrice") + (CDec(aDataRowView("UnBiasedStDeviation")) * numStDevs)
                    End If

                    'TFS 3750
                    Dim ThreeMonthRollingAvgAmount As Double
                    ' The stored AvgPrice is the plain average and Price is the average plus
                    ' deviations; EffectivePriceDate is the local date.
                    ThreeMonthRollingAvgAmount = aDataRowView("AvgPrice")
                    Dim UpdateStatement As String = "UPDATE PEERGROUPFOODINSTTYPEPRICE " &
                                                    "SET AvgPrice = " & ThreeMonthRollingAvgAmount & ", " &
                                                    "Price = " & amount & ", " &
                                                    "EffectivePriceDate = '" & Now().ToShortDateString() & "', " &
                                                    "ModifyUserId = '" & userId & "', " &
                                                    "ModifyDttm = (SELECT SystemDTTM from V_EOD_SYSTEMDATETIME) " &
                                                    "WHERE PeerGroup = " & peerGroup & " " &
                                                    "and FoodInstrumentType = '" & foodInstrumentType & "' "
                    Me.DBHelper.ExecuteNonQuery(UpdateStatement)

                End If
            Next
            'end TFS 3750


            'Check if vendors are currently above 50 and calculate the price for only those vendors on the day specified by the localBusinessRules table.

            'We need to determine if the calcuation is to be done for Over50Vendors and the day of the month specified to run it. We need to make sure 
            ' that this process runs on the correct day of the month if changed in localBusinessRules table.
            If BusinessRules.GetUseCostContainmentOfOver50Vendors Then
                ' The over-50 step runs when the cost-containment rule is on and
                ' DoWeCalculateTheOver50VendorPricesToday accepts the configured day.
                Dim DayToUpdateOver50VendorPrices As Integer = BusinessRules.GetDayToCalculateOver50VendorPrices()
                If DoWeCalculateTheOver50VendorPricesToday(DayToUpdateOver50VendorPrices) Then

                    ' Looks like we need to calculate this locally
                    SQL2 = "SELECT FoodInstrumentType, DeliverySystemType, Avg(PaidAmt) as AvgPrice, Count(*) as " &
                           "CtOfFIs, isnull(STDEV(PaidAmt), 0) as UnBiasedStDeviation, STDEVP(PaidAmt) as " &
                           "BiasedStDeviation FROM FoodInstrument Join PeerGroup on FoodInstrument.PeerGroup = " &
                           "PeerGroup.PeerGroup WHERE IsOver50 = 'N' and DateDiff(Week,PaidDate,GetDate()) <= 12 " &
                           "AND PaidDate != GetDate() GROUP BY FoodInstrumentType, DeliverySystemType"
                    ' These averages are grouped by instrument type and delivery system across the
                    ' non-over-50 peer groups, without the peer group. They are applied as plain
                    ' averages, with no deviations added.
                    Dim avgTotalPrices As DataSet = DBHelper.ExecuteDataSet(SQL2)

                    'First get the peerGroups that indentify Over50 Vendors...
                    SQL2 = "Select PeerGroup from PeerGroup Where IsOver50 = 'Y'"
                    Dim CitList As New DataSet
                    CitList = Me.DBHelper.ExecuteDataSet(SQL2)

                    If CitList.Tables.Count > 0 Then
                        If CitList.Tables(0).Rows.Count > 0 Then
                            ' The effective date of these prices is the first of next month.
                            Dim EffectivePriceDate As Date = DetermineEffectiveDateOfOver50Prices()
                            ' Each over-50 peer group receives the same set of averages. For non-E
                            ' types, the effective date is the first of next month, from
                            ' DetermineEffectiveDateOfOver50Prices.
                            For Each row As DataRow In CitList.Tables(0).Rows
                                peerGroup = CInt(row("PeerGroup"))

                                'Update peer groups 55 and higher (which will need 0 andd 50 because of the way prices are determined for over 50 vendors
                                ' -- They are assigned to 0 or 50 and lower having their own peer group.)
                                ' This does not include peer group 51 as there are no food instruments assigned in the database for that value
                                For Each aRow As DataRow In avgTotalPrices.Tables(0).Rows
                                    foodInstrumentType = CStr(aRow("FoodInstrumentType"))
                                    ' For E types, this statement filters PeerGroupFoodItem by the
                                    ' over-50 peer group and by the food instrument's type. It
                                    ' omits the test on the food instrument's peer group that the
                                    ' first pass uses.
                                    If aRow("DeliverySystemType") = "E" Then
                                        amount = CDbl(aRow("AvgPrice"))
                                        ' The next 4 lines ensures that the AVGPRICE field is NOT updated with a erroneous calculation
                                        'of ((Max + Min)/2). This is done to keep the strict definition of average
                                        Using sp As SqlClient.SqlCommand = New SqlClient.SqlCommand(
                                            "UPDATE P SET AveragePrice=AveragePrice,MaxPrice=" &
                                            amount & ",ModifyUserId='" & userId &
                                            "',ModifyDttm=(SELECT SystemDTTM from V_EOD_SYSTEMDATETIME) " &
                                            "FROM Peergroupfooditem AS P JOIN FoodInstrumentItem AS FII ON " &
                                            "(FII.DistributionItemId=P.DistributionItemId) " &
                                            "JOIN FoodInstrument AS FI ON FI.FoodInstrumentId=FII.FoodInstrumentId " &
                                            "WHERE P.PeerGroup=@PeerGroup AND FI.FoodInstrumentType=@FoodInstrumentType")
                                            sp.Transaction = Me.DBHelper.Transaction
                                            sp.Parameters.AddWithValue("@PeerGroup", peerGroup)
                                            sp.Parameters.AddWithValue("@FoodInstrumentType", foodInstrumentType)
                                            DBUtil.ExecuteNonQuery(sp, Me.DBHelper.DatabaseConnection)
                                        End Using

                                    Else
                                        amount = CDbl(aRow("AvgPrice"))
                                        Dim UpdateStatement As String = "UPDATE PEERGROUPFOODINSTTYPEPRICE " &
                                                                        "SET AvgPrice = " & amount & ", " &
                                                                        "Price = " & amount & ", " &
                                                                        "EffectivePriceDate = '" &
                                                                        EffectivePriceDate.ToShortDateString() &
                                                                        "', " &
                                                                        "ModifyUserId = '" & userId & "', " &
                                                                        "ModifyDttm = (SELECT SystemDTTM from V_EOD_SYSTEMDATETIME) " &
                                                                        "WHERE PeerGroup = " & peerGroup & " " &
                                                                        "and FoodInstrumentType = '" &
                                                                        foodInstrumentType & "' "
                                        Me.DBHelper.ExecuteNonQuery(UpdateStatement)
                                    End If
                                Next aRow
                            Next row
                        End If
                    End If
                End If
            End If

        Catch ex As Exception
            WIC.Common.Utilities.Rethrow(ex)
        Finally
            If Me.DBHelper.inTransaction = False Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    Me.DBHelper.DatabaseConnection.Close()
                End If
            End If
        End Try

    End Sub

    'Only calculate for peer group 0 -- Over50 vendors
    Public Sub Calculate3MonthRollingAverageForOnlyOver50s()
        Dim amount As Double
        Dim avg As Double
        Dim peerGroup As Integer
        Dim foodInstrumentType As String
        Dim variancemethod As Boolean
        Dim SQLCount As New System.Text.StringBuilder
        Dim localBusinessRules As BusinessRules

        ' Performs the over-50 price step of Calculate3MonthRollingAverage by itself, under the
        ' same rule and day check, leaving the regular peer groups' prices untouched.
        localBusinessRules = New BusinessRules
        Dim numStDevs As Integer
        Dim UserId As String

        Try

            UserId = Me.DBHelper.User

            If CStr(BusinessRules.EOD3MonthRollingAverageVarianceMethod()) = "B" Then
                variancemethod = True
            Else
                variancemethod = False
            End If

            Select Case BusinessRules.EOD3MonthRollingAverageNbrStandardDeviations()
                Case "1"
                    numStDevs = 1
                Case "2"
                    numStDevs = 2
                Case "3"
                    numStDevs = 3
                Case Else
                    numStDevs = 2
            End Select

            'Check if vendors are currently above 50 and calculate the price for only those vendors on the day specified by the localBusinessRules table.

            'We need to determine if the calcuation is to be done for Over50Vendors and the day of the month specified to run it. We need to make sure 
            ' that this process runs on the correct day of the month if changed in localBusinessRules table.
            If BusinessRules.GetUseCostContainmentOfOver50Vendors Then
                Dim DayToUpdateOver50VendorPrices As Integer = BusinessRules.GetDayToCalculateOver50VendorPrices()
                If DoWeCalculateTheOver50VendorPricesToday(DayToUpdateOver50VendorPrices) Then

                    ' Looks like we need to calculate this locally
                    Dim SQL3 As String = "SELECT FoodInstrumentType, DeliverySystemType, Avg(PaidAmt) as AvgPrice, Count(*) as " &
                           "CtOfFIs, isnull(STDEV(PaidAmt), 0) as UnBiasedStDeviation, STDEVP(PaidAmt) as " &
                           "BiasedStDeviation FROM FoodInstrument Join PeerGroup on FoodInstrument.PeerGroup = " &
                           "PeerGroup.PeerGroup WHERE IsOver50 = 'N' and DateDiff(Week,PaidDate,GetDate()) <= 12 " &
                           "AND PaidDate != GetDate() GROUP BY FoodInstrumentType, DeliverySystemType"

                    Dim avgTotalPrices As DataSet = DBHelper.ExecuteDataSet(SQL3)

                    'First get the peerGroups that indentify Over50 Vendors...
                    SQL3 = "Select PeerGroup from PeerGroup Where IsOver50 = 'Y'"
                    Dim CitList As New DataSet
                    CitList = Me.DBHelper.ExecuteDataSet(SQL3)

                    If CitList.Tables.Count > 0 Then
                        If CitList.Tables(0).Rows.Count > 0 Then
                            ' The effective date of these prices is the first of next month.
                            Dim EffectivePriceDate As Date = DetermineEffectiveDateOfOver50Prices()
                            For Each row As DataRow In CitList.Tables(0).Rows
                                '' There is only one over 50 peerGroup
                                peerGroup = CInt(row("PeerGroup"))

                                'Update peer groups 55 and higher (which will need 0 andd 50 because of the way prices are determined for over 50 vendors
                                ' -- They are assigned to 0 or 50 and lower having their own peer group.)
                                ' This does not include peer group 51 as there are no food instruments assigned in the database for that value
                                For Each aRow As DataRow In avgTotalPrices.Tables(0).Rows
                                    foodInstrumentType = CStr(aRow("FoodInstrumentType"))
                                    If aRow("DeliverySystemType") = "E" Then
                                        amount = CDbl(aRow("AvgPrice"))
                                        ' The next 4 lines ensures that the AVGPRICE field is NOT updated with a erroneous calculation
                                        'of ((Max + Min)/2). This is done to keep the strict definition of average

                                        SQLCount.Length = 0
                                        SQLCount.Append("UPDATE P ")
                                        SQLCount.Append("SET AveragePrice = AveragePrice, ")
                                        SQLCount.Append("    MaxPrice     = " & amount & ", ")
                                        SQLCount.Append("    ModifyUserId = '" & UserId & "', ")
                                        SQLCount.Append("    ModifyDttm = (SELECT SystemDTTM FROM V_EOD_SYSTEMDATETIME) ")
                                        SQLCount.Append("FROM Peergroupfooditem  AS P ")
                                        SQLCount.Append("JOIN FoodInstrumentItem AS FII ON (FII.DistributionItemId = P.DistributionItemId) ")
                                        SQLCount.Append("JOIN FoodInstrument     AS FI  ON (FI.FoodInstrumentId    = FII.FoodInstrumentId) ")

                                        Me.DBHelper.ExecuteNonQuery(SQLCount.ToString())
                                    Else
                                        ' Non-E types get AvgPrice and Price both set to the plain
                                        ' cross-group average, effective from the first of next
                                        ' month.
                                        amount = CDbl(aRow("AvgPrice"))

                                        SQLCount.Length = 0
                                        SQLCount.Append("UPDATE PEERGROUPFOODINSTTYPEPRICE ")
                                        SQLCount.Append("SET AvgPrice           = " & amount & ", ")
                                        SQLCount.Append("    Price              = " & amount & ", ")
                                        SQLCount.Append("    EffectivePriceDate = '" & EffectivePriceDate.ToShortDateString() & "', ")
                                        SQLCount.Append("    ModifyUserId       = '" & UserId & "', ")
                                        SQLCount.Append("    ModifyDttm         = (SELECT SystemDTTM from V_EOD_SYSTEMDATETIME) ")
                                        SQLCount.Append("WHERE PeerGroup          = " & peerGroup & " ")
                                        SQLCount.Append("  AND FoodInstrumentType = '" & foodInstrumentType & "' ")

                                        Me.DBHelper.ExecuteNonQuery(SQLCount.ToString())
                                    End If
                                Next aRow
                            Next row
                        End If
                    End If
                End If
            End If

        Catch ex As Exception
            WIC.Common.Utilities.Rethrow(ex)
        Finally
            If Me.DBHelper.inTransaction = False Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    Me.DBHelper.DatabaseConnection.Close()
                End If
            End If
        End Try
    End Sub

    'The effective date of the Over50 prices is the first of the next month
    Private Function DetermineEffectiveDateOfOver50Prices() As Date
        ' Returns the first day of next month. The year and the month both come from
        ' Now.AddMonths(1), so a run in December gives the first of January of the following year.
        Dim EffectivePriceDate As Date = System.DateTime.Now.AddMonths(1)
        '' The effective date for next month
        EffectivePriceDate = New DateTime(EffectivePriceDate.Year, (DateTime.Now.AddMonths(1)).Month, 1)
        Return EffectivePriceDate
    End Function

    ''' <summary>
    ''' Decides whether this run should compute the over-50 prices for the configured day of the
    ''' month. The day is clamped to the month length, so 31 in a 30-day month becomes 30, and a
    ''' weekend day moves back to Friday. From 18:00 on the run compares tomorrow with that date,
    ''' and earlier runs compare today. Both an evening run the day before and an early-morning run
    ''' on the day therefore return True.
    ''' </summary>
    Public Function DoWeCalculateTheOver50VendorPricesToday(ByVal givenDayOfMonth As Integer) As Boolean
        'default to the value passed in...
        Dim DateOfDayToUpdateOver50VendorPrices = New DateTime(Now.Year, Now.Month, Math.Min(givenDayOfMonth, DateTime.DaysInMonth(Now.Year, Now.Month)))
        ' Sunday steps back two days to Friday, and the Saturday test below then no longer
        ' matches.
        If DateOfDayToUpdateOver50VendorPrices.DayOfWeek = DayOfWeek.Sunday Then
            'adjust to Friday if on the weekend
            DateOfDayToUpdateOver50VendorPrices = DateOfDayToUpdateOver50VendorPrices.AddDays(-2)
        End If
        If DateOfDayToUpdateOver50VendorPrices.DayOfWeek = DayOfWeek.Saturday Then
            'adjust to Friday if on the weekend
            DateOfDayToUpdateOver50VendorPrices = DateOfDayToUpdateOver50VendorPrices.AddDays(-1)
        End If
        'The method is gotten called at 7:15 p.m. or 1:15 a.m. depending on the time of the month
        If Now.Hour > 17 Then
            ' We just compare today with the day we are to calc + 1 and see if the method should run
            Return Today.AddDays(1).ToShortDateString() = DateOfDayToUpdateOver50VendorPrices.ToShortDateString
        Else
            Return Today.ToShortDateString = DateOfDayToUpdateOver50VendorPrices.ToShortDateString
        End If
    End Function

#End Region

#Region "ProcessPeerGroupFoodInstTypePriceHistory"
    ''' <summary>
    ''' Snapshots the current peer-group prices into the history table under this month's key, the
    ''' first six characters of CONVERT style 112 (yyyymmdd). Missing pairs are inserted and the
    ''' month's existing rows are refreshed, in one transaction, so rerunning within a month updates
    ''' the snapshot instead of adding duplicates. The INSERT names no target columns and relies on
    ''' the history table's column order.
    ''' </summary>
    Public Sub ProcessPeerGroupFoodInstTypePriceHistory()
        Dim sqlInsertText As New System.Text.StringBuilder
        Dim sqlUpdateText As New System.Text.StringBuilder

        Try
            Me.DBHelper.BeginTrans()
            sqlInsertText.Append("INSERT INTO PEERGROUPFOODINSTTYPEPRICEHIST ")
            sqlInsertText.Append("SELECT SUBSTRING(CONVERT(VARCHAR,GETDATE(), 112),1,6), ")
            sqlInsertText.Append("   P.FoodInstrumentType, P.PeerGroup, P.AvgPrice, P.Price, P.CreateUserId, P.CreateDtTm, P.ModifyuserId, P.ModifyDtTm  ")
            sqlInsertText.Append("  FROM PEERGROUPFOODINSTTYPEPRICE P ")
            sqlInsertText.Append(" WHERE NOT EXISTS (SELECT 1 ")
            sqlInsertText.Append("                     FROM PEERGROUPFOODINSTTYPEPRICEHIST H ")
            sqlInsertText.Append("                    WHERE H.PRICECYM = SUBSTRING(CONVERT(VARCHAR,GETDATE(), 112),1,6) ")
            sqlInsertText.Append("                      AND H.FOODINSTRUMENTTYPE = P.FOODINSTRUMENTTYPE ")
            sqlInsertText.Append("                      AND H.PEERGROUP = P.PEERGROUP )")

            Me.DBHelper.ExecuteNonQuery(sqlInsertText.ToString())

            sqlUpdateText.Append("UPDATE PEERGROUPFOODINSTTYPEPRICEHIST ")
            sqlUpdateText.Append("   SET FOODINSTRUMENTTYPE = P.FOODINSTRUMENTTYPE, ")
            sqlUpdateText.Append("       PEERGROUP = P.PEERGROUP, ")
            sqlUpdateText.Append("       PRICE = P.PRICE, ")
            sqlUpdateText.Append("       AVGPRICE = P.AVGPRICE, ")
            sqlUpdateText.Append("       CREATEUSERID = P.CREATEUSERID, ")
            sqlUpdateText.Append("       CREATEDTTM = P.CREATEDTTM, ")
            sqlUpdateText.Append("       MODIFYUSERID = P.MODIFYUSERID, ")
            sqlUpdateText.Append("       MODIFYDTTM = P.MODIFYDTTM ")
            sqlUpdateText.Append("  FROM PEERGROUPFOODINSTTYPEPRICE P, ")
            sqlUpdateText.Append("       PEERGROUPFOODINSTTYPEPRICEHIST H ")
            sqlUpdateText.Append(" WHERE H.PRICECYM = SUBSTRING(Convert(VARCHAR, GETDATE(), 112), 1, 6) ")
            sqlUpdateText.Append("   AND H.FOODINSTRUMENTTYPE = P.FOODINSTRUMENTTYPE ")
            sqlUpdateText.Append("   AND H.PEERGROUP = P.PEERGROUP ")

            Me.DBHelper.ExecuteNonQuery(sqlUpdateText.ToString())

            Me.DBHelper.CommitTrans()

        Catch ex As Exception
            Me.DBHelper.RollbackTrans()
            WIC.Common.Utilities.Rethrow(ex)
        Finally
            If Me.DBHelper.inTransaction = False Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    Me.DBHelper.DatabaseConnection.Close()
                End If
            End If
            sqlInsertText = Nothing
            sqlUpdateText = Nothing
        End Try
    End Sub
#End Region

#Region "ProcessReInstateVendorAndStamp"
    ''' <summary>
    ''' Reinstates vendors whose ReInstate row has come due by the database time and still has
    ''' UpdateRecord N. The work runs in one transaction, one ReInstate row at a time. Each vendor
    ''' gets status 3, loses its TermDisQualification rows and has its stamp deactivation dates
    ''' cleared. The ReInstate row is marked Y, and a status history row is added.
    ''' </summary>
    Public Sub ProcessReInstateVendorAndStamp()
        Dim sqlUpdateText As New System.Text.StringBuilder
        Dim aDataSet As DataSet
        Dim aDataRowView As DataRowView


        Try
            Me.DBHelper.BeginTrans()
            aDataSet = Me.DBHelper.ExecuteDataSet(" SELECT ReinstateID, VendorId, ReInstateDate, UpdateRecord " &
                                                 "FROM ReInstate WHERE Reinstate.ReinstateDate <= " &
                                                 "(SELECT SystemDTTM from V_EOD_SYSTEMDATETIME) and " &
                                                 "ReInstate.UpdateRecord='N'")
            For Each aDataRowView In aDataSet.Tables(0).DefaultView
                ' The vendor id is concatenated unquoted, so the value from the data row must be
                ' numeric.
                Me.DBHelper.ExecuteNonQuery("UPDATE Vendor SET CurrentStatus=3, ModifyDTTM=(SELECT SystemDTTM FROM V_EOD_SYSTEMDATETIME),ModifyUserId='" & Me.DBHelper.User & "' WHERE VendorId=" & aDataRowView.Item("VendorId"))
                Me.DBHelper.ExecuteNonQuery("DELETE FROM TermDisQualification WHERE VendorId=" & aDataRowView.Item("VendorId"))
                Me.DBHelper.ExecuteNonQuery("UPDATE VendorStamp SET DeactBankEffectiveDate = NULL, ModifyDTTM=(SELECT SystemDTTM FROM V_EOD_SYSTEMDATETIME),ModifyUserId='" & Me.DBHelper.User & "' WHERE VendorID=" & aDataRowView.Item("VendorId"))
                ' Marking UpdateRecord Y removes this row from the next run's selection, which
                ' requires UpdateRecord N.
                Me.DBHelper.ExecuteNonQuery("UPDATE ReInstate SET ReInstate.UpdateRecord='Y', ModifyDTTM=(SELECT SystemDTTM FROM V_EOD_SYSTEMDATETIME),ModifyUserId='" & Me.DBHelper.User & "' WHERE ReinstateID=" & aDataRowView.Item("ReinstateID"))

                ' Insert a record into the StatusHistory table to track the status change record
                UpdateStatusHistory(aDataRowView.Item("VendorId"), "3")
            Next
            Me.DBHelper.CommitTrans()

        Catch ex As Exception
            Me.DBHelper.RollbackTrans()
            WIC.Common.Utilities.Rethrow(ex)
        Finally
            If Me.DBHelper.inTransaction = False Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    Me.DBHelper.DatabaseConnection.Close()
                End If
            End If
            sqlUpdateText = Nothing
        End Try
    End Sub
#End Region

#Region "ResetUpdateRecordIndicator"
    ''' <summary>
    ''' Clears UPDATERECORD on the FOODINSTRUMENT and FOODINSTRUMENTSET rows matched by
    ''' V_EOD_BANKING_NEW_FI_ISSUANCE, by serial number and by set id respectively, in one
    ''' transaction. Nothing here checks the day of the month, so the caller decides when it runs.
    ''' </summary>
    Public Sub ResetUpdateRecordIndicator()
        Dim sqlUpdateFoodInstrument As New System.Text.StringBuilder
        Dim sqlUpdateFoodInstrumentSet As New System.Text.StringBuilder

        Try
            ' Reset the UPDATERECORD flag for FoodInstrumentsIssued on the first of the month
            Me.DBHelper.BeginTrans()

            ' Reset the UpdateRecord indicator for records in the FOODINSTRUMENT table
            sqlUpdateFoodInstrument.Append("UPDATE FOODINSTRUMENT ")
            sqlUpdateFoodInstrument.Append("   SET UPDATERECORD = NULL, ")
            sqlUpdateFoodInstrument.Append("       ModifyDTTM=(SELECT SystemDTTM FROM V_EOD_SYSTEMDATETIME), ")
            sqlUpdateFoodInstrument.Append("       ModifyUserId='" & Me.DBHelper.User & "' ")
            sqlUpdateFoodInstrument.Append("  FROM FOODINSTRUMENT FI ")
            sqlUpdateFoodInstrument.Append("  JOIN V_EOD_BANKING_NEW_FI_ISSUANCE VFI ON VFI.SERIALNO = FI.SERIALNO ")

            Me.DBHelper.ExecuteNonQuery(sqlUpdateFoodInstrument.ToString())

            ' Reset the UpdateRecord indicator for records in the FOODINSTRUMENTSET table
            sqlUpdateFoodInstrumentSet.Append("UPDATE FOODINSTRUMENTSET ")
            sqlUpdateFoodInstrumentSet.Append("   SET UPDATERECORD = NULL, ")
            sqlUpdateFoodInstrumentSet.Append("       ModifyDTTM=(SELECT SystemDTTM FROM V_EOD_SYSTEMDATETIME), ")
            sqlUpdateFoodInstrumentSet.Append("       ModifyUserId='" & Me.DBHelper.User & "' ")
            sqlUpdateFoodInstrumentSet.Append("  FROM FOODINSTRUMENTSET FIS ")
            sqlUpdateFoodInstrumentSet.Append("  JOIN V_EOD_BANKING_NEW_FI_ISSUANCE VFI ON VFI.FOODINSTRUMENTSETID = FIS.FOODINSTRUMENTSETID ")

            Me.DBHelper.ExecuteNonQuery(sqlUpdateFoodInstrumentSet.ToString())

            Me.DBHelper.CommitTrans()


        Catch ex As Exception
            Me.DBHelper.RollbackTrans()
            WIC.Common.Utilities.Rethrow(ex)
        Finally
            If Me.DBHelper.inTransaction = False Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    Me.DBHelper.DatabaseConnection.Close()
                End If
            End If
            sqlUpdateFoodInstrument = Nothing
            sqlUpdateFoodInstrumentSet = Nothing
        End Try
    End Sub
#End Region

#Region "SendAppointmentReminderEmails"

    ''' <summary>
    ''' Emails today's appointment reminders and returns a status report. The appointments are those
    ''' with AppointmentReminderDate equal to today's local date and with both member and clinic
    ''' emails present. SendEmails returns the addresses it rejected, and members whose email is in
    ''' that list are skipped. The remaining members are counted, get a health note when a clinic
    ''' email is present, and are listed in the report when detail logging is on.
    ''' </summary>
    Public Function SendAppointmentReminderEmails(ByVal SMTPServer As String, ByVal StartUpPath As String) As String
        Dim aAppointmentNoticeMergeReport As WIC.Calendar.AppointmentNoticeMergeReport
        Dim aAppointmentListItems As New WIC.Calendar.AppointmentListItems
        Dim reminderSent As Integer = 0
        Dim aFilters As New Filters
        Dim mailstatus As New System.Text.StringBuilder
        Dim aHealthNote As WIC.Participant.HealthNote
        Dim sysGenText As String
        reminderSent = 0

        Try
            ' Refreshes the note type and subject fields before any note is built.
            Call GetSystemNoteTypeSujectValues()
            Dim appointmentReminderDate As DateTime = DateTime.MinValue

            appointmentReminderDate = System.DateTime.Today
            ' The reminder date is matched by equality with today's date at midnight.
            aFilters.Add(New Filter("AppointmentReminderDate", OperatorType.Equal, appointmentReminderDate), ComparerType.AND_)
            aFilters.Add(New Filter("MemberEmail", OperatorType.IsNotNull), ComparerType.AND_)
            aFilters.Add(New Filter("ClinicEmail", OperatorType.IsNotNull), ComparerType.AND_)
            Me.DBHelper.Search(WIC.Calendar.Mapping.AppointmentListItemMapping.GetMappings, aAppointmentListItems, aFilters)

            Dim BadEMaillist As ArrayList = New ArrayList
            Dim EMaillist As ArrayList = New ArrayList
            aAppointmentNoticeMergeReport = New AppointmentNoticeMergeReport(aAppointmentListItems)
            aAppointmentNoticeMergeReport.SMTPServer = SMTPServer
            ' Each rejected entry holds an address and a comma, followed by either Clinic for a
            ' clinic address or the member's WIC id.
            BadEMaillist = aAppointmentNoticeMergeReport.SendEmails(StartUpPath)
            If Not BadEMaillist Is Nothing And BadEMaillist.Count > 0 Then
                For i As Integer = 0 To BadEMaillist.Count - 1
                    ' The text before the first comma is the address. An entry ending in ,Clinic
                    ' is reported as the clinic's; otherwise the text after the comma is printed
                    ' as the WIC ID.
                    Dim str As String = CStr(BadEMaillist(i).substring(0, BadEMaillist(i).indexof(",")))
                    Dim errorMsg As String
                    errorMsg = "The e-mail address " & str & " is invalid for "
                    If BadEMaillist(i).EndsWith(",Clinic") Then
                        mailstatus.Append(errorMsg & "the clinic." & vbCrLf)
                    Else
                        mailstatus.Append(errorMsg &
                                          "WIC ID " & BadEMaillist(i).substring(BadEMaillist(i).indexof(",") + 1) &
                                          vbCrLf)
                    End If
                    ' Clinic and member addresses both land in EMaillist, so a member whose email
                    ' equals a rejected clinic address is skipped below as well.
                    EMaillist.Add(str)
                Next
            End If

            ' {Count} is a marker that is replaced after the loop, once the number sent is known.
            mailstatus.Append("{Count} appointment reminder emails sent to SMTPServer " & SMTPServer &
                              vbCrLf)
            Dim aAppointmentListitem As WIC.Calendar.AppointmentListItem
            For Each aAppointmentListitem In aAppointmentListItems
                If Not EMaillist Is Nothing And Not EMaillist.Contains(aAppointmentListitem.MemberEmail) Then
                    '' System Generated Note only if the Clinic Email is present
                    If aAppointmentListitem.ClinicEmail <> "" Then
                        ' The note's values are assigned after Load, so the saved note carries
                        ' this reminder text, the area code, the SYSUPDATE creator and the N
                        ' update code whatever Load returned.
                        aHealthNote = New WIC.Participant.HealthNote(aAppointmentListitem.StateWicId)
                        DBHelper.Load(aHealthNote)

                        sysGenText = "Appointment Reminder Email for " & aAppointmentListitem.TypeDescription &
                                     " sent on " & DateTime.Now.ToShortDateString()
                        aHealthNote.Text = sysGenText
                        aHealthNote.ApplicationAreaCode = AppointmentApplicationAreaCode
                        aHealthNote.UpdateRecordCode = "N" 'This will be a new record 
                        aHealthNote.CreateUserId = "SYSUPDATE"
                        aHealthNote.CreateDate = Now()
                        aHealthNote.IsProtected = False ' No need for masking the system generated system comments
                        aHealthNote.TypeCode = CStr(mSysNoteTypeVal)
                        ' Without a subject id, the note is saved with no subject and with
                        ' IsSystemNote left unset.
                        If Not mSysNoteSubjectVal Is Nothing Then
                            aHealthNote.NoteSubjectID = mSysNoteSubjectVal
                            aHealthNote.IsSystemNote = True
                        End If
                        DBHelper.Save(aHealthNote)
                    End If

                    ' Write Log details if enabled
                    If (BusinessRules.IsAppointmentReminderLogDetailsEnabled()) Then
                        mailstatus.Append(vbLf & aAppointmentListitem.FirstName & " " & _
                        aAppointmentListitem.LastName & " " & _
                        aAppointmentListitem.MemberEmail & " " & _
                        aAppointmentListitem.TypeDescription & vbCrLf)
                    End If

                    ' A member is counted whether or not a note was saved, so the count equals the
                    ' appointments whose member email is not in the rejected list.
                    reminderSent = reminderSent + 1
                End If
            Next
            mailstatus.Replace("{Count}", reminderSent.ToString)
            Return mailstatus.ToString
        Catch ex As Exception
            WIC.Common.Utilities.Rethrow(ex)
        Finally
            If Me.DBHelper.inTransaction = False Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    Me.DBHelper.DatabaseConnection.Close()
                End If
            End If
            aAppointmentListItems = Nothing
            aFilters = Nothing
            aAppointmentNoticeMergeReport = Nothing
            aHealthNote = Nothing
            mailstatus = Nothing
        End Try
    End Function
#End Region

#Region "GetSystemNoteTypeSujectValues"
    ''' <summary>
    ''' Looks up the system note type and the reminder subject codes in the locally cached
    ''' ReferenceDictionary. The whole dictionary is loaded, then filtered in memory by category and
    ''' description. A lookup takes effect when exactly one item matches; zero or several matches
    ''' leave the field unchanged.
    ''' </summary>
    Private Sub GetSystemNoteTypeSujectValues()
        Dim localRefData As LocalReferenceData
        Dim refDictionaryItems As ReferenceDictionaryItems
        Dim SysGenNoteTypeValue As ReferenceDictionaryItems
        Dim SysGenNotesSubject As ReferenceDictionaryItems
        Dim localfilters As Filters

        localRefData = New LocalReferenceData()
        refDictionaryItems = New ReferenceDictionaryItems()
        SysGenNoteTypeValue = New ReferenceDictionaryItems()
        SysGenNotesSubject = New ReferenceDictionaryItems()
        localfilters = New Filters()
        Try
            localRefData.GetData(LocalReferenceData.TableEnum.ReferenceDictionary, WIC.Utilities.Mapping.ReferenceDictionaryItemMapping.GetMappings, refDictionaryItems, Nothing, False)
            localfilters.Add(New Filter("CATEGORY", OperatorType.Equal, NotesTypeCategory), ComparerType.AND_)
            localfilters.Add(New Filter("DESCRIPTION", OperatorType.Equal, SysGenNotesType), ComparerType.AND_)
            SysGenNoteTypeValue = refDictionaryItems.Search(localfilters)
            localfilters = Nothing
            localfilters = New Filters()
            localfilters.Add(New Filter("CATEGORY", OperatorType.Equal, NotesSubjectCategory), ComparerType.AND_)
            localfilters.Add(New Filter("DESCRIPTION", OperatorType.Equal, SysGenNotesText), ComparerType.AND_)
            SysGenNotesSubject = refDictionaryItems.Search(localfilters)
            If SysGenNoteTypeValue.Count > 0 AndAlso SysGenNoteTypeValue.Count = 1 Then
                ' ExternalId is converted to Short, so a non-numeric value throws and goes to
                ' Rethrow.
                mSysNoteTypeVal = CType(SysGenNoteTypeValue.Item(0).ExternalId, Short)
            End If

            If SysGenNotesSubject.Count > 0 AndAlso SysGenNotesSubject.Count = 1 Then
                mSysNoteSubjectVal = SysGenNotesSubject.Item(0).ExternalId
            End If
        Catch ex As Exception
            WIC.Common.Utilities.Rethrow(ex)
        Finally
            localRefData = Nothing
            refDictionaryItems = Nothing
            SysGenNoteTypeValue = Nothing
            SysGenNotesSubject = Nothing
            localfilters = Nothing
        End Try
    End Sub
#End Region

#Region "SendEbtBatchFiles"

    ''' <summary>
    ''' Sends three EBT batch files in order: category and subcategory, APL, then vendor. Each
    ''' result replaces transactionoutcome.DataSet. Error text from a failed send is appended to the
    ''' returned string with no separator, and a file's last-transmit date is updated when its send
    ''' had no errors. An empty return means none of the three reported errors.
    ''' </summary>
    Public Function SendEbtBatchFiles() As String
        Dim connectioninfo As QUALATIAConnectionInfo
        Dim transactionoutcome As QUALATIATransactionOutcome
        Dim qualatiaTransaction As QUALATIATransaction
        Dim errorMessage As String = String.Empty
        Dim mainErrorMessage As String

        transactionoutcome = New QUALATIATransactionOutcome(New dsQUALATIATransactionOutcome)
        qualatiaTransaction = New QUALATIATransaction()
        connectioninfo = New QUALATIAConnectionInfo(New dsQUALATIAConnectionInfo)
        Try
            'Load connection infomation from database.
            connectioninfo.LoadConnectionInfo()
            Dim catSubcatFile As New QUALATIACatSubcatFile(New dsQUALATIACatSubcatFile())
            catSubcatFile.LoadCatSubcatFile(True)
            transactionoutcome.DataSet = qualatiaTransaction.SendBatchFile(catSubcatFile.GetCatSubcatFileText, connectioninfo.CatSubcatTransactionType, catSubcatFile.UserID, connectioninfo.CatSubcatFileName, connectioninfo.FileSendPath, "", connectioninfo.FileArchivePath)
            If (transactionoutcome.HasErrors) Then
                errorMessage += transactionoutcome.ErrorText
            Else
                catSubcatFile.UpdateCatSubcatLastTransmitDate()
            End If

            Dim aplFile As New JPMAPLFile(New dsJPMAPLFile)
            aplFile.LoadAPLFile(True)
            transactionoutcome.DataSet = qualatiaTransaction.SendBatchFile(aplFile.GetAPLFileText(), connectioninfo.APLTransactionType, aplFile.UserID, connectioninfo.APLFileName, connectioninfo.FileSendPath, "", connectioninfo.FileArchivePath)
            If (transactionoutcome.HasErrors) Then
                errorMessage += transactionoutcome.ErrorText
            Else
                aplFile.UpdateAPLLastTransmitDate()
            End If

            ' The batch id is the local time formatted yyyyMMddHHmmss, fourteen digits down to the
            ' second. It tags the EBTVFE log lines for this vendor export.
            Dim batchId As String = Now.ToString("yyyyMMddHHmmss")
            SaveBatchProcessLogMessage("Started EBT Vendor Export File with BatchID: " + batchId, "EBTVFE")
            Try
                Dim vendorFile As New QUALATIAVendorFile(New dsQUALATIAVendorFile, batchId, True)
                transactionoutcome.DataSet = qualatiaTransaction.SendBatchFile(vendorFile.GetFileContents(), connectioninfo.AuthVendorTransactionType, vendorFile.UserID, connectioninfo.VendorFileName, connectioninfo.FileSendPath, "", connectioninfo.FileArchivePath)
            Catch fileEx As Exception
                ' An exception while building or sending the vendor file is logged as failed and
                ' rethrown. The outer Catch rethrows it again, so the error text gathered from the
                ' first two files is not returned.
                SaveBatchProcessLogMessage("Failed EBT Vendor Export File with BatchID: " + batchId, "EBTVFE")
                WIC.Common.Utilities.Rethrow(fileEx)
            End Try

            If (transactionoutcome.HasErrors) Then
                SaveBatchProcessLogMessage("Failed EBT Vendor Export File with BatchID: " + batchId, "EBTVFE")
                errorMessage += transactionoutcome.ErrorText
            Else
                SaveBatchProcessLogMessage("Completed EBT Vendor Export File with BatchID: " + batchId, "EBTVFE")
            End If

            mainErrorMessage = errorMessage

            Return mainErrorMessage
        Catch ex As Exception
            WIC.Common.Utilities.Rethrow(ex)
        Finally
            If Me.DBHelper.inTransaction = False Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    Me.DBHelper.DatabaseConnection.Close()
                End If
            End If

        End Try
    End Function

#End Region

#Region "ImportQUALATIABatchFiles"

    ''' <summary>
    ''' Imports three inbound EBT files: WIC activity, expired benefits and redeemed benefits. Each
    ''' file has its own Try, so a failure in one is recorded and the next still runs. Errors and
    ''' warnings come back as returned text. For expired benefits, the line item exceptions and the
    ''' no-records and missing-file warnings go to the batch log under processID instead.
    ''' </summary>
    Public Function ImportQUALATIABatchFiles(ByVal processID As String) As String
        ' Load configuration information.
        Dim errorText As New System.Text.StringBuilder
        Dim archiveFilePath As String = String.Empty
        Try
            Dim wicActivityFile As JPMWICActivityImport = New JPMWICActivityImport
            Dim authVendorFile As QUALATIAVendorActivityImport = New QUALATIAVendorActivityImport
            Dim expiredBenefitFile As QUALATIAExpiredBenefitsImport = New QUALATIAExpiredBenefitsImport
            Dim redeemedBenefitFile As QUALATIARedeemedBenefitsImport = New QUALATIARedeemedBenefitsImport
            Dim qualatiaTransaction As QUALATIATransaction = New QUALATIATransaction
            Dim config As QUALATIAConnectionInfo = New QUALATIAConnectionInfo(New dsQUALATIAConnectionInfo)
            Dim sourceDirectoy As String = String.Empty
            config.LoadConnectionInfo()
            sourceDirectoy = config.FileReceivePath

            ' A missing archive path stops the whole import before any file is touched.
            If String.IsNullOrEmpty(config.FileArchivePath) Then
                Throw New Exception("EBT File Archive Path has not been configured in EBT connection configuration.")
            End If
            'checking for the last character "\" in the configured archive path.
            'if not present then adding.
            If config.FileArchivePath.Last() <> "\" Then
                ' A trailing backslash is added when absent, so that a file name can be appended
                ' directly.
                archiveFilePath = config.FileArchivePath + "\"
            Else
                archiveFilePath = config.FileArchivePath
            End If
            'Process the WICActivityFile.
            Try
                wicActivityFile.ImportFilePath = qualatiaTransaction.GetBatchFile(config.WICActivityFileName, sourceDirectoy, #1/1/2001#)
                ' Each archive path is the configured folder plus the imported file's name.
                wicActivityFile.ArchiveFilePath = archiveFilePath & IO.Path.GetFileName(wicActivityFile.ImportFilePath)
                wicActivityFile.ImportFile()
                If (Not wicActivityFile.HasDetailRecords) Then
                    errorText.AppendLine("Warning: There were no records found in the specified WIC Activity file.")
                End If
            Catch fileEx As Exception
                errorText.AppendLine("WICActivityFile: " + fileEx.Message)
            End Try


            'Process the ExpiredBenefitFile. Also log the redeemed items to BATCHPROCESSLOGMESSAGE
            Try
                expiredBenefitFile.ImportFilePath = qualatiaTransaction.GetBatchFile(config.ExpiredBenefitsFileName, sourceDirectoy, #1/1/2001#)
                expiredBenefitFile.ArchiveFilePath = archiveFilePath & IO.Path.GetFileName(expiredBenefitFile.ImportFilePath)
                expiredBenefitFile.ImportFile()
                If (expiredBenefitFile.LineItemExceptions.Count > 0) Then
                    For index As Integer = 0 To expiredBenefitFile.LineItemExceptions.Count - 1
                        Me.SaveBatchProcessLogMessage(expiredBenefitFile.LineItemExceptions(index), processID)
                    Next
                Else
                    If (Not expiredBenefitFile.HasDetailRecords) Then
                        Me.SaveBatchProcessLogMessage("Warning: There were no records found in the specified Expired Benefit file.", processID)
                    End If
                End If
            Catch fileEx As Exception
                ' A missing file is recognised by the text "file doesn't exist" in the message, so
                ' this depends on the wording GetBatchFile uses. A match turns it into a logged
                ' warning rather than an error line.
                If fileEx.Message.Contains("file doesn't exist") Then
                    Me.SaveBatchProcessLogMessage("Warning: The specified Expired Benefit file does not exist.", processID)
                Else
                    errorText.AppendLine("ExpiredBenefitFile: " + fileEx.Message)
                End If

            End Try

            Try
                redeemedBenefitFile.ImportFilePath = qualatiaTransaction.GetBatchFile(config.RedeemedBenefitsFileName, sourceDirectoy, #1/1/2001#)
                redeemedBenefitFile.ArchiveFilePath = archiveFilePath & IO.Path.GetFileName(redeemedBenefitFile.ImportFilePath)
                redeemedBenefitFile.ImportFile()
                If (Not redeemedBenefitFile.HasDetailRecords) Then
                    errorText.AppendLine("Warning: There were no records found in the specified Redeemed Benefits file.")
                Else
                    ' Warnings from the redeemed file are appended as given, with no line break
                    ' added.
                    errorText.Append(redeemedBenefitFile.Warnings)
                End If
            Catch fileEx As Exception
                errorText.AppendLine("RedeemedBenefitFile: " + fileEx.Message)
            End Try
            Return errorText.ToString
        Catch ex As Exception
            WIC.Common.Utilities.Rethrow(ex)
        Finally
            If Me.DBHelper.inTransaction = False Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    Me.DBHelper.DatabaseConnection.Close()
                End If
            End If

        End Try
    End Function

#End Region

#Region "PerformEBTReconciliation"

    ''' <summary>
    ''' Reconciles one day of EBT activity and emails any discrepancies. The day runs from midnight
    ''' to one millisecond before the next midnight, EBTReconciliationDaysBack days before today.
    ''' With a setting of 3 it covers the day three days ago, and with no setting it covers
    ''' yesterday. The Catch covers the whole body, so failures come back as text. An empty string
    ''' means no error and no discrepancies.
    ''' </summary>
    Public Function PerformEBTReconciliation(ByVal SMTPServer As String, ByVal FromAddress As String) As String
        Dim reconciliationStatusInfo As New System.Text.StringBuilder
        Try
            Dim config As New QUALATIAConnectionInfo(New dsQUALATIAConnectionInfo)
            config.LoadConnectionInfo()
            Dim reconciliation As EBTReconciliation
            Dim startDate As DateTime
            Dim endDate As DateTime

            ' An empty setting selects yesterday. A non-numeric setting makes Convert.ToInt32
            ' throw, and the Catch turns that into the returned message.
            If config.EBTReconciliationDaysBack <> "" Then
                startDate = Date.Today.AddDays(-Convert.ToInt32(config.EBTReconciliationDaysBack))
                endDate = Date.Today.AddDays(-Convert.ToInt32(config.EBTReconciliationDaysBack) + 1).AddMilliseconds(-1)
            Else
                startDate = Date.Today.AddDays(-1)
                endDate = Date.Today.AddMilliseconds(-1)
            End If
            reconciliation = New EBTReconciliation(startDate, endDate, True)
            reconciliation.SMTPServer = SMTPServer
            reconciliation.FromAddress = FromAddress
            ' EmailDiscrepancies is called after the check whether or not discrepancies were
            ' found. The status line is added when Discrepancies has content.
            reconciliation.CheckForDiscrepancies()
            reconciliation.EmailDiscrepancies()
            If (reconciliation.Discrepancies.Length > 0) Then
                reconciliationStatusInfo.AppendLine("#Reconciliation process executed sucessfully, but discrepancies were found and an email sent.")
            End If

        Catch ex As Exception
            reconciliationStatusInfo.AppendLine("EBT Reconciliation: " + ex.Message)
        Finally
            If Me.DBHelper.inTransaction = False Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    Me.DBHelper.DatabaseConnection.Close()
                End If
            End If

        End Try
        Return reconciliationStatusInfo.ToString
    End Function

#End Region

#Region "PerformPeerGroupReassessment"

    ''' <summary>
    ''' Applies peer group changes whose effective date is before tomorrow's local date and that
    ''' have not yet been applied, then stamps AppliedDate with the server time. Both statements go
    ''' in one batch, with vendors updated first while AppliedDate is still NULL, so the same rows
    ''' satisfy both WHERE clauses. Returns True on success and False on any error, which is not
    ''' rethrown.
    ''' </summary>
    Public Function PerformPeerGroupReassessment() As Boolean
        Try
            Dim sql As New System.Text.StringBuilder
            sql.Append("Update Vendor Set PEERGROUP = pgc.PeerGroup, ModifyUserID = '" + Me.DBHelper.User + "', ModifyDTTM = GETDATE() ")
            sql.Append("from Vendor v Inner Join PeerGroupChange pgc on v.VendorID = pgc.VendorID ")
            ' The cut-off is tomorrow's local date converted with ToString and quoted, so changes
            ' dated today or earlier qualify.
            sql.Append("where (pgc.EffectiveDate < '" + Date.Today.AddDays(1).ToString + "') and (pgc.AppliedDate IS NULL); ")
            sql.Append("Update PeerGroupChange Set AppliedDate = GETDATE() ")
            sql.Append("where (EffectiveDate < '" + Date.Today.AddDays(1).ToString + "') and (AppliedDate IS NULL); ")
            Me.DBHelper.ExecuteNonQuery(sql.ToString)
            Return True
        Catch ex As Exception
            Return False
        Finally
            If Me.DBHelper.inTransaction = False Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    Me.DBHelper.DatabaseConnection.Close()
                End If
            End If
        End Try
    End Function

#End Region

#Region "PerformProbationUpdates"

    ''' <summary>
    ''' Moves vendors with CURRENTSTATUS 7 whose probation end date has passed by the database time
    ''' to status 3. Returns True on success and False on any error, which is not rethrown.
    ''' </summary>
    Public Function PerformProbationUpdates() As Boolean
        Try
            Dim sql As New System.Text.StringBuilder

            sql.Append("UPDATE VENDOR " & vbCrLf)
            sql.Append("   SET CURRENTSTATUS = '3', " & vbCrLf)
            sql.Append("       MODIFYUSERID = '" & Me.DBHelper.User & "', " & vbCrLf)
            sql.Append("       MODIFYDTTM = (SELECT VEOD.SystemDTTM FROM V_EOD_SYSTEMDATETIME VEOD) " & vbCrLf)
            sql.Append(" WHERE CURRENTSTATUS = '7' " & vbCrLf)
            sql.Append("   AND VENDORID IN (SELECT P.VENDORID " & vbCrLf)
            sql.Append("                      FROM PROBATION P " & vbCrLf)
            sql.Append("                     WHERE P.ENDDATE <= (SELECT SYSTEMDTTM FROM V_EOD_SYSTEMDATETIME) " & vbCrLf)
            sql.Append("                       AND P.ENDDATE IS NOT NULL)")


            Me.DBHelper.ExecuteNonQuery(sql.ToString)
            Return True
        Catch ex As Exception
            Return False
        Finally
            If Me.DBHelper.inTransaction = False Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    Me.DBHelper.DatabaseConnection.Close()
                End If
            End If
        End Try
    End Function

#End Region

End Class
