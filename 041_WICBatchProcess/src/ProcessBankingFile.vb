' Reconciles a bank paid file against stored food instruments. ProcessBankFileInfo checks the
' header, then for each detail record adds it to running totals and either marks the matching
' instrument paid, saves a rejection, or writes a bank exception row when a check fails. For files
' whose header state code is "MN" it then compares the totals with the trailer and inserts a
' payment summary, and it ends by emailing a count of the exceptions created.
' ReapplyBankExceptions sends stored exceptions back through the same detail path, writes no new
' exception rows, and deletes each exception that now succeeds. mBankingFile and mBankExceptions
' are filled during a run and read later by the exception rows and the email text.
Imports WIC.Common
Imports WIC.FoodInstruments
Imports DRALENIA.BPDS.DataAccess
Imports System.Data.SqlClient
Imports WIC.Common.Enums
Imports WIC.LocalCache

Public Class ProcessBankingFile
    Private Const DefaultLogFilename As String = "LogFile.txt"

    ''' <summary>
    ''' Issued code written onto an instrument when UpdateFI marks it paid.
    ''' </summary>
    Private Const PAID_CODE As String = "P"
    Private Const REJECT_CODE As String = "R"

    ''' <summary>
    ''' RAA is the header id checked in ReadAndValidatePaidFileHeaderRecordOK, and RA9 is the
    ''' trailer id checked in ValidatePaidFileTrailerRecord.
    ''' </summary>
    Private Const RAA_RECORD As String = "RAA"
    Private Const RBA_RECORD As String = "RBA"
    Private Const RCA_RECORD As String = "RCA"
    Private Const RA9_RECORD As String = "RA9"

Private Const ERRDESC_ERRORS As String = "Paid File was processed but errors were encountered - "
Private Const ERRDESC_NOERRORS As String = "Paid File was processed without errors - "
Private Const ERRDESC_CONNECTING As String = "Error connecting to Database."
Private Const ERRDESC_PROCESSINGFILE As String = "Processing Banking Paid file - "
Private Const ERRDESC_NOPAIDFILE As String = "Error no Bank Paid file found to process."
Private Const ERRDESC_STRINGTOSTRUC As String = "Error could not convert Paid record string. Record = "
Private Const ERRDESC_FIUPDATE As String = "Error updating FoodInstrument. Input record = "
Private Const ERRDESC_FIADD As String = "Error inserting FoodInstrument. Input record = "
Private Const ERRDESC_FISETADD As String = "Error inserting FoodInstrumentSet. Input record = "
Private Const ERRDESC_FIREJECTADD As String = "Error inserting FoodInstrumentRejection. Input record = "
Private Const ERRDESC_FIREJECTREAD As String = "Error retrieving FoodInstrumentRejection. Input record = "
Private Const ERRDESC_FIALREADYPAID As String = "A Food Instrument indicated as already being paid has been updated with new paid data. Input record = "
Private Const ERRDESC_ADDBANKEXCEPTION As String = "Error inserting Bank Exception row. Error = "
Private Const ERRDESC_GETSYSTEMINFO As String = "Error reading SystemInformation table."
Private Const ERRDESC_GETPROCESSCONTROL As String = "Error reading the ProcessControl table."
Private Const ERRDESC_BADMACHINEID As String = "To Machine ID does not match System Information Machine ID."
Private Const ERRDESC_NOFILENAMEMATCH As String = "File Name in Header Record does not match Paid File name - "
Private Const ERRDESC_NOPROGRAMCODEMATCH As String = "Program Code in Total Record does not match Header Record program code."
Private Const ERRDESC_BADREPORTPERIOD As String = "Report Period in Total Record is invalid - "
Private Const ERRDESC_NOPRESENTMENTAMTMATCH As String = "Presentment Amount from Trailer Record does not match calculated Presentment Amount - "
Private Const ERRDESC_NOPAIDAMTMATCH As String = "Paid Amount from Trailer Record does not match calculated Paid Amount - "
Private Const ERRDESC_NOPAIDCNTMATCH As String = "Paid Count from Trailer Record does not match the count of Paid Records processed - "
Private Const ERRDESC_NOREJECTEDAMTMATCH As String = "Rejected Amount from Trailer Record does not match calculated Rejected Amount - "
Private Const ERRDESC_NOREJECTEDCNTMATCH As String = "Rejected Count from Trailer Record does not match the count of Rejected Records processed - "
Private Const ERRDESC_NODETAILRECMATCH As String = "Detail Record count from Trailer Record does not match the count of Detail Records processed - "
Private Const ERRDESC_NOTOTALRECMATCH As String = "Total Record count from Trailer Record does not match the count of Total Records processed - "
Private Const ERRDESC_NOHEADERREC As String = "No Header Record 'RAA' found in Paid File - "
Private Const ERRDESC_NOTOTALREC As String = "No Total Record 'RCA' found in Paid File - "
Private Const ERRDESC_NOTRAILERREC As String = "No Trailer Record 'RA9' found in Paid File - "
Private Const ERRDESC_BANKRECONADD As String = "Error inserting BankReconcilationTotal record."
Private Const ERRDESC_INVALIDPROGRAMCODE As String = "Program Code in Paid Record does not match the Header Record program code."
Private Const ERRDESC_NOBANKEXCEPTIONS As String = "No Bank Exceptions where found to reapply."


    ' mDBHelper is not ReadOnly
Private mDBHelper As DRALENIA.BPDS.DataAccess.DBHelper
''' <summary>
''' Id under which UpdateLog saves each message through the batch process manager; it is not set by
''' the one-argument constructor.
''' </summary>
Private mProcessId As String
''' <summary>
''' When this is Nothing, as with the one-argument constructor, UpdateLog and EmailResults return at
''' once, so that instance neither logs nor emails.
''' </summary>
Private mLogHandler As Common.LogHandler
Private mBatchProcessManager As BatchProcessManager
    ''' <summary>
    ''' Every exception row written by WriteBankExceptionRecord is added here and EmailText counts
    ''' them by reason. Nothing clears the list, so it covers all files processed by this instance.
    ''' </summary>
    Private mBankExceptions As New System.Collections.Generic.List(Of BankException)

#Region "INSERT FOR JIRA 490"
    ''' <summary>
    ''' Passed down the detail path. PaidFile lets failures write bank exception rows;
    ''' BankExceptions (a reapply run) skips them, so a stored exception is not written a second
    ''' time.
    ''' </summary>
    Private Enum ProcessingType
        PaidFile = 0
        BankExceptions = 1
    End Enum
#End Region

    ''' <summary>
    ''' Running sums built by AddToTotals from every detail record, including records that later
    ''' fail, and compared with the trailer in ValidatePaidFileTrailerRecord.
    ''' </summary>
    Private Class Totals
        Public TotalPaidAmount As Decimal = 0D
        Public TotalPaidCount As Integer = 0
        Public TotalRejectedAmount As Decimal = 0D
        Public TotalRejectedCount As Integer = 0
        Public TotalPresentmentAmount As Decimal = 0D
    End Class

    ''' <summary>
    ''' Physical name of the file being processed. ProcessBankFileInfo sets it before the header
    ''' check because that check compares the header file name with it. It is also stamped on
    ''' exception rows and named in the email. ReapplyBankExceptions does not set it.
    ''' </summary>
    Private mBankingFile As String


    ''' <summary>
    ''' Builds its own BatchProcessManager that shares the helper. With no log handler or process
    ''' id, logging and the result email stay off.
    ''' </summary>
    Public Sub New(ByRef dBHelper As DRALENIA.BPDS.DataAccess.DBHelper)
        MyBase.New()

        mDBHelper = dBHelper
        mBatchProcessManager = New BatchProcessManager()
        mBatchProcessManager.DBHelper = mDBHelper

    End Sub

    ''' <summary>
    ''' Uses the caller's log handler and batch process manager, so UpdateLog writes to both and
    ''' EmailResults can send.
    ''' </summary>
    Public Sub New(ByRef dBHelper As DRALENIA.BPDS.DataAccess.DBHelper, ByVal processId As String,
                   ByRef logHandler As Common.LogHandler, ByRef batchProcessManager As BatchProcessManager)
        MyBase.New()

        mDBHelper = dBHelper
        mProcessId = processId
        mLogHandler = logHandler
        mBatchProcessManager = batchProcessManager

    End Sub

    ''' <summary>
    ''' The Static local caches the business rule after its first read. The value decides how
    ''' AddToTotals and GetPresentmentAmountFromTotals build the presentment total.
    ''' </summary>
    Private ReadOnly Property UseCscFormat() As Boolean
        Get
            Static bRet As Boolean?

            If bRet Is Nothing Then
                ' Get from Business Rules
                bRet = BusinessRules.IsEODBankUsesCSCFileFormat()
            End If

            Return bRet
        End Get
    End Property


    ''' <summary>
    ''' -1 marks the value as not yet loaded. After the first read the stored rule value is reused;
    ''' AddToTotals uses it to trim stamp numbers.
    ''' </summary>
    Private ReadOnly Property StampLength() As Integer
        Get
            Static sl As Integer = -1

            If sl < 0 Then
                sl = BusinessRules.GetStampLength
            End If

            Return sl
        End Get
    End Property

    Private ReadOnly Property DBHelper() As DRALENIA.BPDS.DataAccess.DBHelper
        Get
            ' Only a Closed state triggers Open, so a connection closed elsewhere between calls is
            ' reopened on the next use.
            If mDBHelper.DatabaseConnection.State = ConnectionState.Closed Then
                mDBHelper.DatabaseConnection.Open()
            End If
            Return mDBHelper
        End Get
    End Property

    ''' <summary>
    ''' Cached like UseCscFormat. When False, a payment against a voided instrument becomes a
    ''' Paid_HasBeenVoided exception instead of being posted.
    ''' </summary>
    Private ReadOnly Property AllowPostsToVoids() As Boolean
        Get
            Static bRet As Boolean?

            If bRet Is Nothing Then
                ' Get from Business Rules
                bRet = BusinessRules.BankEx_AllowPostToVoidedFI()
            End If

            Return bRet
        End Get
    End Property

    ''' <summary>
    ''' Rebuilds a detail record from each stored exception, mapping REJECTIONDATE and REJECTIONCODE
    ''' back to ExpirationDate and IssuedCode, the reverse of WriteBankExceptionRecord.
    ''' </summary>
    Public Sub ReapplyBankExceptions(ByVal mCloseDate As Date)
        Dim exceptionItem As BankException
        Dim exceptionList As New BankExceptions()

        exceptionList = mBatchProcessManager.GetReapplyList(mCloseDate)
        ' With nothing to reapply, the method only logs this and returns.
        If exceptionList.Count <= 0 Then
            UpdateLog(ERRDESC_NOBANKEXCEPTIONS)
            Return
        End If

        Dim count As Integer
        Dim paidDetail As BankingPaidFileDetail
        For Each exceptionItem In exceptionList
            ' LOGID is saved before processing and written back before the delete, so the delete
            ' targets the row the exception was read from.
            count = exceptionItem.LOGID
            paidDetail = New BankingPaidFileDetail
            paidDetail.SerialNo = exceptionItem.SERIALNO
            paidDetail.IsPaid = exceptionItem.IsPaidIndicator
            paidDetail.PaidAmount = exceptionItem.PAIDAMT
            paidDetail.PaidDate = exceptionItem.PAIDDATE
            paidDetail.ExpirationDate = exceptionItem.REJECTIONDATE
            paidDetail.IssuedCode = exceptionItem.REJECTIONCODE
            paidDetail.PresentmentAmount = exceptionItem.PRESENTMENTAMT
            paidDetail.ProgramCode = exceptionItem.PROGRAMCODE
            paidDetail.StampNumber = exceptionItem.STAMPNUMBER
            If Len(paidDetail.PaidAmount) = 0 Then paidDetail.PaidAmount = 0

            ' Only exceptions that now process successfully are deleted. A failing one stays in
            ' the table for a later run, because the BankExceptions type stops a duplicate row
            ' from being written.
            If ProcessPaidFileDetailRecord(paidDetail, ProcessingType.BankExceptions) Then
                exceptionItem.LOGID = count
                DBHelper.Delete(exceptionItem)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Returns False only when the header check fails. A trailer mismatch is only logged and the
    ''' result is still True. A machine id mismatch throws out of this method.
    ''' </summary>
    Public Function ProcessBankFileInfo(ByRef bankFileInfo As FileInfo) As Boolean
        Dim Totals As New Totals()

        UpdateLog("Processing " & bankFileInfo.PhysicalFileName)

        mBankingFile = bankFileInfo.PhysicalFileName

        ' A bad header stops the run before any detail record is applied and before any email is
        ' sent.
        If Not ReadAndValidatePaidFileHeaderRecordOK(bankFileInfo.HeaderRecord) Then
            Return False
        End If

        ' AddToTotals runs first because it zeroes an empty paid amount and trims the stamp number
        ' to StampLength, and ProcessPaidFileDetailRecord then uses that trimmed stamp for the
        ' vendor lookup.
        For Each fiDetailRecord As BankingPaidFileDetail In bankFileInfo.DetailRecords
            AddToTotals(Totals, fiDetailRecord)
            ProcessPaidFileDetailRecord(fiDetailRecord, ProcessingType.PaidFile)
        Next

        ' Only "MN" files get trailer reconciliation, and the summary row is inserted only when
        ' every trailer check passes.
        If bankFileInfo.HeaderRecord.StateCode = "MN" Then

            If ValidatePaidFileTrailerRecord(bankFileInfo, Totals) Then
                InsertBankPaymentFileSummary(bankFileInfo)
            End If

        End If

        EmailResults()

        Return True
    End Function

    ''' <summary>
    ''' Send failures are caught and logged with up to two levels of inner exception, so a mail
    ''' problem does not fail the file run.
    ''' </summary>
    Private Sub EmailResults()
        If mLogHandler Is Nothing Then Return

        Try
            Dim mailer As New WIC.Utilities.Emailer(Enums.NotificationProcessTypes.BatchProcessing)
            mailer.Subject = "Bank Exceptions"

            mailer.Body = EmailText()

            mailer.Send()
        Catch ex As System.Exception
            UpdateLog(ex.Message)
            If (ex.InnerException IsNot Nothing) Then
                UpdateLog(ex.InnerException.Message)
                If (ex.InnerException.InnerException IsNot Nothing) Then
                    UpdateLog(ex.InnerException.InnerException.Message)
                End If
            End If
        End Try

    End Sub


    ''' <summary>
    ''' Example: exceptions with ERRORMSGID "5", "5" and "7" give counts {5: 2, 7: 1}. One
    ''' tab-indented line per reason follows, in the dictionary's SortValue order, and only for
    ''' reasons whose ExternalID has a count.
    ''' </summary>
    Private Function EmailText() As String

        Dim count As Integer = mBankExceptions.Count
        Dim body As String = ""

        If count = 0 Then
            body += String.Format("No bank exception records were created while processing bank file {0}.", mBankingFile) & vbCrLf
        Else

            body += String.Format("{0} bank exception records were created while processing bank file {1}.  ", count, mBankingFile)
            body += "Exceptions may be accessed using the Bank Exceptions menu option in either the Financial or Vendor application." & vbCrLf & vbCrLf & vbCrLf

        End If

        ' Key is the numeric reason id and value is how many exceptions carried it.
        Dim cnt As New Dictionary(Of Integer, Integer)

        For Each item In mBankExceptions
            If Not cnt.ContainsKey(CInt(item.ERRORMSGID)) Then
                cnt.Add(CInt(item.ERRORMSGID), 1)
            Else
                cnt(CInt(item.ERRORMSGID)) += 1
            End If
        Next

        Dim listitems As New DictionaryListItems
        listitems = Dictionary.GetList(Dictionary.DictionaryCategoryEnum.FoodInstrumentBankExceptionReason, True, False)
        listitems.Sort("SortValue", SortDirection.Ascending)

        For Each item As DictionaryListItem In listitems
            Dim value As Integer = CInt(item.ExternalID)

            If cnt.ContainsKey(value) Then
                ' "###0" prints the count with no padding and at least one digit, so 0 shows as
                ' "0" and 12 as "12".
                body += vbTab & cnt(value).ToString("###0") & vbTab & item.Description & vbCrLf
            End If
        Next

        Return body

    End Function


    ''' <summary>
    ''' Uses the trailer's own values, which for "MN" files already matched the computed totals.
    ''' Counts are formatted "#0" and totals "#0.00", so a PaidCount of 12 and PaidTotal of 345.5
    ''' become "12, 345.50", and the date is quoted as a short date string.
    ''' </summary>
    Private Sub InsertBankPaymentFileSummary(ByRef bankFileInfo As FileInfo)
        '[uspInsertBankPaymentFileSummary] @BankPeriodDate datetime,@PaidCount int, @PaidTotal decimal, @RejectedCount int, @RejectedTotal decimal

        Dim sqlCmd As String

        'record based on day that the file was put up on the financial site.
        sqlCmd = "EXEC uspInsertBankPaymentFileSummary '" & bankFileInfo.TrailerRecord.PaidDate.ToShortDateString &
                 "', " & bankFileInfo.TrailerRecord.PaidCount.ToString("#0") &
                 ", " & bankFileInfo.TrailerRecord.PaidTotal.ToString("#0.00") &
                 ", " & bankFileInfo.TrailerRecord.RejectedCount.ToString("#0") &
                 ", " & bankFileInfo.TrailerRecord.RejectedTotal.ToString("#0.00")

        DBHelper.ExecuteNonQuery(sqlCmd)

    End Sub

    ''' <summary>
    ''' Under the CSC format, TotalPresentmentAmount already holds paid amounts for paid records
    ''' plus presentment amounts for rejected ones. Otherwise it holds every record's presentment
    ''' amount, and the paid total is added here. Example: a paid record (paid 10, presentment 12)
    ''' and a rejected one (presentment 5) give 15 under CSC and 17 + 10 = 27 otherwise.
    ''' </summary>
    Private Function GetPresentmentAmountFromTotals(ByVal Totals As Totals) As Decimal
        If UseCscFormat Then
            Return Totals.TotalPresentmentAmount
        End If

        Return Totals.TotalPresentmentAmount + Totals.TotalPaidAmount
    End Function


    ''' <summary>
    ''' Paid records add their PaidAmount to the paid totals, and rejected records add their
    ''' PresentmentAmount to the rejected totals. The record itself is also changed, so later steps
    ''' see the normalised values.
    ''' </summary>
    Private Sub AddToTotals(ByRef Totals As Totals, ByRef FiDetailRecord As BankingPaidFileDetail)
        ' Convert the paid amount to a decimal.
        If Len(FiDetailRecord.PaidAmount) = 0 Then FiDetailRecord.PaidAmount = 0

        ' Keeps the rightmost StampLength characters. With a length of 6, "00123456" becomes
        ' "123456"; a shorter value is left whole.
        FiDetailRecord.StampNumber = Right(FiDetailRecord.StampNumber, StampLength)

        If FiDetailRecord.IsPaid Then
            Totals.TotalPaidAmount = Totals.TotalPaidAmount + FiDetailRecord.PaidAmount
            Totals.TotalPaidCount += 1
            If UseCscFormat Then
                Totals.TotalPresentmentAmount = Totals.TotalPresentmentAmount + FiDetailRecord.PaidAmount
            End If
        Else
            Totals.TotalRejectedAmount = Totals.TotalRejectedAmount + FiDetailRecord.PresentmentAmount
            Totals.TotalRejectedCount += 1
            If UseCscFormat Then
                Totals.TotalPresentmentAmount = Totals.TotalPresentmentAmount + FiDetailRecord.PresentmentAmount
            End If
        End If

        ' Outside the CSC format, every record adds its presentment amount whether paid or
        ' rejected.
        If Not UseCscFormat Then
            Totals.TotalPresentmentAmount = Totals.TotalPresentmentAmount + FiDetailRecord.PresentmentAmount
        End If
    End Sub

    ''' <summary>
    ''' Each message goes both to the log handler and to the batch process log under mProcessId.
    ''' </summary>
    Private Sub UpdateLog(ByVal logMessage As String)
        If mLogHandler Is Nothing Then Exit Sub

        mLogHandler.WriteLog(logMessage)
        mBatchProcessManager.SaveBatchProcessLogMessage(logMessage, mProcessId)
    End Sub

    ''' <summary>
    ''' Checks, in order, the RAA record id, a case-insensitive match of the header file name with
    ''' mBankingFile, and the destination machine id. The first two failures are logged and return
    ''' False; the machine mismatch throws.
    ''' </summary>
    Private Function ReadAndValidatePaidFileHeaderRecordOK(ByVal header As HeaderRecord) As Boolean

        ' GetBusinessDate is not called, so that GetSystemInformation calculates the current date to process the banking file
        Dim sysInfo As SystemInfo = mBatchProcessManager.GetSystemInformation

        If header.RecordId = RAA_RECORD Then
            If UCase(header.FileName) = UCase(mBankingFile) Then
                ' When no system information is returned, the machine id check is skipped and the
                ' header passes.
                If Not sysInfo Is Nothing Then
                    If header.ToMachineId <> sysInfo.MachineId Then
                        Throw New ApplicationException(ERRDESC_BADMACHINEID)
                    End If
                End If
            Else
                UpdateLog(ERRDESC_NOFILENAMEMATCH & header.FileName & " / " & mBankingFile)
                Return False
            End If

        Else
            UpdateLog(ERRDESC_NOHEADERREC & mBankingFile)
            Return False
        End If ' header.RecordId='RAA'

        Return True

    End Function

    Private Function UpdateFI(ByVal FI As WIC.FoodInstruments.FoodInstrument, ByVal fiDetailRecord As BankingPaidFileDetail,
                              ByVal pt As ProcessingType) As Boolean

        ' Computed before the paid amount is overwritten. Val treats an empty or non-numeric
        ' amount as 0, so only a nonzero earlier amount counts as already paid.
        Dim alreadyPaid As Boolean = Val(FI.PaidAmount) <> 0

        ' So we have a paid food instrument so update the food inst table.
        FI.StampNumber = fiDetailRecord.StampNumber
        FI.PaidDate = fiDetailRecord.PaidDate
        FI.PaidAmount = CStr(fiDetailRecord.PaidAmount)
        ' Need to set this
        If FI.PresentmentAmount = 0 Then
            FI.PresentmentAmount = fiDetailRecord.PaidAmount
        End If
        FI.IssuedCode = PAID_CODE
        FI.IsReconciled = True
        FI.ModifyUserId = DBHelper.User

        ' ValidateCheckFoodInstPaid sets this only for voided instruments, so other instruments
        ' keep their stored bank file name.
        If fiDetailRecord.BankFileName <> "" Then
            FI.BankFileName = fiDetailRecord.BankFileName
        End If
        DBHelper.Save(FI)

        ' ValidateCheckFoodInstPaid already rejects instruments with a paid date, so this logs the
        ' case of a nonzero paid amount with no paid date. The update has already been saved.
        If alreadyPaid Then
            'Food instrument that was already paid
            UpdateLog(ERRDESC_FIALREADYPAID & fiDetailRecord.SerialNo & "," & fiDetailRecord.PaidDate)
        End If

        Return True
    End Function

    ''' <summary>
    ''' Checks run in order: the record's own bank error code, the instrument lookup, the stamp and
    ''' vendor, then either paid validation and update or a rejection save. Returns True only when
    ''' an instrument was updated or a new rejection saved, which is what lets ReapplyBankExceptions
    ''' delete an exception.
    ''' </summary>
    Private Function ProcessPaidFileDetailRecord(ByVal fiDetailRecord As BankingPaidFileDetail,
                                                 ByVal pt As ProcessingType) As Boolean

        Dim consignmentMachineID As String

        ' If the paid amount is not numeric which is some horrid non numeric value then
        ' we generate a bank reconciliation exception.

        Dim iBankError As Integer = fiDetailRecord.GetBankErrorCode()

        ' Only paid records become bank exception rows. Rejected records with an error are just
        ' logged.
        If iBankError <> BankExceptionReason.None Then
            If (fiDetailRecord.IsPaid) Then
                WriteBankExceptionRecord(iBankError, fiDetailRecord, pt)
            End If

            UpdateLog("This record was not processed for reason:" & iBankError & " Benefit Details --> SerialNo :" &
                      fiDetailRecord.SerialNo)
            Return False
        End If

        Dim fiFromDB As FoodInstrument = GetFoodInstrument(fiDetailRecord.SerialNo,
                                                           fiDetailRecord.ProgramCode)

        ' The consignment machine id is looked up only so it can be stored on the
        ' PaidWithoutIssuance exception row.
        If fiFromDB Is Nothing Then
            ' the code below is just a way of getting who currently has this food instrument checked out.
            ' it is only here for the error message.
            consignmentMachineID = GetMachineIdFoodInstCheckedOutBy(fiDetailRecord.SerialNo)

            If fiDetailRecord.IsPaid Then
                WriteBankExceptionRecord(BankExceptionReason.PaidWithoutIssuance, fiDetailRecord, pt, consignmentMachineID)
            Else

                UpdateLog("This record was not processed for reason: Could not load Food Instrument. Benefit Details --> SerialNo :" &
                          fiDetailRecord.SerialNo)
            End If

            Return False
        Else
            If Not IsStampNumOK(fiFromDB, fiDetailRecord, pt) Then
                Return False
            Else

                If fiDetailRecord.IsPaid Then
                    If ValidateCheckFoodInstPaid(fiFromDB, fiDetailRecord, pt) Then  ' rekeyed for  #1352
                        Return UpdateFI(fiFromDB, fiDetailRecord, pt)
                    Else
                        Return False
                    End If
                Else
                    Return SaveRejection(fiFromDB, fiDetailRecord, pt)
                End If
            End If
        End If

    End Function

    ''' <summary>
    ''' On success, the stamp's vendor id and that vendor's peer group are copied onto the
    ''' instrument object, for the later save. Rejected records are lenient: an unknown stamp is
    ''' blanked and accepted, and an unknown vendor is accepted without setting the vendor.
    ''' </summary>
    Private Function IsStampNumOK(ByRef FIFromDB As WIC.FoodInstruments.FoodInstrument,
                                  ByRef fiDetailRecord As BankingPaidFileDetail, ByVal pt As ProcessingType) As Boolean

        Dim searchFilters As New Filters
        Dim stampList As WIC.Vendor.VendorStamps

        searchFilters.Add(New Filter("StampNumber", OperatorType.Equal, fiDetailRecord.StampNumber), ComparerType.And)

        stampList = New WIC.Vendor.VendorStamps
        DBHelper.Search(WIC.Vendor.Mapping.VendorStampMapping.GetMappings(), stampList, searchFilters)

        Dim venders As New WIC.Vendor.Vendors_App
        If stampList.Count = 0 Then
            If (fiDetailRecord.IsPaid) Then
                WriteBankExceptionRecord(BankExceptionReason.InvStampNum, fiDetailRecord, pt)
                Return False
            Else
                fiDetailRecord.StampNumber = "" ' need to allow for rejected food instruments
                Return True
            End If
        End If

        searchFilters = New Filters
        ' If several stamps match, the first one returned decides the vendor.
        searchFilters.Add(New Filter("VendorId", OperatorType.Equal, stampList(0).VendorId), ComparerType.And)

        DBHelper.Search(WIC.Vendor.Mapping.VendorMapping.GetMappings(), venders, searchFilters)
        If venders.Count = 0 Then
            If (fiDetailRecord.IsPaid) Then
                WriteBankExceptionRecord(BankExceptionReason.InvVendorID, fiDetailRecord, pt)
                Return False
            Else
                Return True
            End If
        End If

        FIFromDB.VendorId = stampList(0).VendorId
        FIFromDB.PeerGroupCode = venders(0).PeerGroupCode

        Return True
    End Function

    Private Function GetMachineIdFoodInstCheckedOutBy(ByVal SerialNo As String) As String

        Dim foodInstrumentConsignment As String
        ' Val then CInt turns a non-numeric serial into 0 and drops any fractional part before the
        ' range lookup.
        Dim serialNum = CInt(Val(SerialNo))
        Dim sql As String

        sql =
            "SELECT MACHINEID from dbo.FOODINSTRUMENTSERIALCONSIGNMENT  where {0} between STARTINGID  AND ENDINGID "
        sql += " AND machineid <> 'WebService'"

        ' Returns the machine of the first consignment range containing the serial, ignoring the
        ' 'WebService' machine, or "" when no range matches.
        Using dr As SqlDataReader = DBHelper.ExecuteReader(String.Format(sql, serialNum))

            If dr.Read Then
                foodInstrumentConsignment = CStr(dr(0))
            Else
                Return ""    ' return the empty string to indicate not found
            End If
        End Using

        Return foodInstrumentConsignment
    End Function

    Private Function GetFoodInstrument(ByVal SerialNum As String, ByVal ProgramCode As String) _
    As FoodInstrument

        Dim foodInsts As New WIC.FoodInstruments.FoodInstruments
        Dim searchFilters As New Filters

        searchFilters.Add(New Filter("PROGRAMCODE", OperatorType.Equal, ProgramCode), ComparerType.And)
        ' Only Check and DirectShipment instruments are matched, so a serial of any other delivery
        ' type is treated as not found and becomes a PaidWithoutIssuance exception when paid.
        searchFilters.Add(New Filter("DELIVERYSYSTEMTYPE", OperatorType.In, New String() {Enums.DeliverySystemType.Check, Enums.DeliverySystemType.DirectShipment}), ComparerType.And) ' defect 1844
        searchFilters.Add(New Filter("SERIALNO", OperatorType.Equal, SerialNum), ComparerType.And)
        DBHelper.Search(WIC.FoodInstruments.Mapping.FoodInstrumentMapping.GetMappings, foodInsts, searchFilters)

        If foodInsts.Count > 0 Then Return foodInsts(0)

        Return Nothing

    End Function

    ''' <summary>
    ''' Looks for a rejection with the same instrument, date and code, and returns the first match
    ''' or Nothing. SaveRejection uses it to avoid saving the same rejection twice.
    ''' </summary>
    Private Function GetFoodInstrumentRejection(ByVal FoodinstrumentId As Integer,
                                                ByVal ExpirationDate As Date, ByVal IssuedCode As String) _
    As FoodInstrumentRejection

        Dim foodInstRejects As New FoodInstrumentRejections
        Dim searchFilters As New Filters

        searchFilters.Add(New Filter("FoodInstrumentID", OperatorType.Equal, FoodinstrumentId), ComparerType.And)
        searchFilters.Add(New Filter("RejectionDate", OperatorType.Equal, ExpirationDate), ComparerType.And)
        searchFilters.Add(New Filter("RejectionCode", OperatorType.Equal, IssuedCode), ComparerType.And)

        DBHelper.Search(WIC.FoodInstruments.Mapping.FoodInstrumentRejectionMapping.GetMappings(), foodInstRejects, searchFilters)

        If foodInstRejects.Count > 0 Then Return foodInstRejects(0)

        Return Nothing

    End Function

    Private Function SaveRejection(ByVal FI As FoodInstrument, ByVal fiDetailRecord As BankingPaidFileDetail,
                                   ByVal pt As ProcessingType) As Boolean

        ' The instrument is marked rejected only while it has no presentment amount and no paid
        ' date, so a later rejection does not overwrite a paid or already-presented instrument.
        If (FI.PresentmentAmount = 0) And (FI.PaidDate = Date.MinValue) Then
            FI.SerialNo = fiDetailRecord.SerialNo
            FI.ModifyUserId = DBHelper.User
            FI.IsRejected = True
            FI.PresentmentAmount = CDec(fiDetailRecord.PresentmentAmount)
            FI.IsReconciled = False
            FI.StampNumber = fiDetailRecord.StampNumber
            DBHelper.Save(FI)
        End If

        Dim fiRejection As FoodInstrumentRejection = _
            GetFoodInstrumentRejection(FI.FoodinstrumentId, fiDetailRecord.ExpirationDate, fiDetailRecord.IssuedCode)
        ' A duplicate rejection returns False, so it counts as not processed.
        If Not fiRejection Is Nothing Then Return False

        fiRejection = New FoodInstrumentRejection()

        fiRejection.FoodInstrumentID = FI.FoodinstrumentId
        fiRejection.RejectionDate = fiDetailRecord.ExpirationDate ' from bank
        fiRejection.RejectionCode = fiDetailRecord.IssuedCode

        DBHelper.Save(fiRejection)
        Return True
    End Function

    ' only create a record if not just reapplying exceptions
    Private Sub WriteBankExceptionRecord(ByVal exceptionCode As Integer, ByVal FidetailRecord As BankingPaidFileDetail,
                                         ByVal ProType As ProcessingType, Optional ByVal ConsignmentMachineID As String = "")
        ' The BankFileName field of the BankException table associates
        ' each bank exception to a given bank file.

        If ProType = ProcessingType.BankExceptions Then 'table lock for addition
            Return
        End If

        ' The row keeps every field ReapplyBankExceptions needs to rebuild the detail record. The
        ' record's ExpirationDate and IssuedCode are stored as REJECTIONDATE and REJECTIONCODE.
        Dim exceptionRow As New BankException()

        exceptionRow.IsPaidIndicator = FidetailRecord.IsPaid
        exceptionRow.ERRORMSGID = CStr(exceptionCode) ' stored as string because some codes are letters
        exceptionRow.SERIALNO = FidetailRecord.SerialNo
        exceptionRow.PROGRAMCODE = FidetailRecord.ProgramCode
        exceptionRow.ModifyDate = Today ' defect 1459
        exceptionRow.MODIFYUSERID = DBHelper.User
        exceptionRow.IsReApplyIndicator = GetReapplyIndicatorFromErrorMessageId(exceptionRow.ERRORMSGID)
        exceptionRow.PRESENTMENTAMT = FidetailRecord.PresentmentAmount
        exceptionRow.ConsignmentMachineId = ConsignmentMachineID
        exceptionRow.BankFileName = mBankingFile
        exceptionRow.PAIDDATE = FidetailRecord.PaidDate
        exceptionRow.PAIDAMT = FidetailRecord.PaidAmount
        exceptionRow.STAMPNUMBER = FidetailRecord.StampNumber
        exceptionRow.REJECTIONDATE = FidetailRecord.ExpirationDate
        exceptionRow.REJECTIONCODE = FidetailRecord.IssuedCode
        ' The row is added to the email list before the save, so it is counted even if it is the
        ' save that fails.
        mBankExceptions.Add(exceptionRow)

        DBHelper.Save(exceptionRow)
    End Sub

    Private Function GetReapplyIndicatorFromErrorMessageId(ByVal ErrorMessageId As String) As Boolean

        ' Compares the stored id with each reason's ToString. Only the InvVendorID, InvStampNum
        ' and PaidWithoutIssuance reasons give True; any other id gives False.
        Select Case ErrorMessageId
            Case BankExceptionReason.InvVendorID.ToString,
                 BankExceptionReason.InvStampNum.ToString,
                 BankExceptionReason.PaidWithoutIssuance.ToString

                Return True
        End Select

        Return False
    End Function

    ''' <summary>
    ''' The checks run in order and the first failure decides the single exception reason written:
    ''' program code, then void, then already paid, then direct shipment.
    ''' </summary>
    Private Function ValidateCheckFoodInstPaid(ByVal FIFromDB As FoodInstrument, ByVal fiDetailRecord As BankingPaidFileDetail, ByVal pt As ProcessingType) As Boolean

        If fiDetailRecord.ProgramCode <> FIFromDB.ProgramCode Then
            WriteBankExceptionRecord(BankExceptionReason.WicPaymentForSrFarMkt, fiDetailRecord, pt,
                                     "")
            Return False
        End If

        ' A voided instrument passes only when posts to voids are allowed. In that case the
        ' current file name is put on the record so UpdateFI stores it on the instrument.
        If FIFromDB.VoidedDate <> Date.MinValue Then
            If AllowPostsToVoids = False Then
                WriteBankExceptionRecord(BankExceptionReason.Paid_HasBeenVoided, fiDetailRecord, pt,
                                         "")
                Return False
            End If
            fiDetailRecord.BankFileName = mBankingFile
        End If

        ' Any recorded paid date means a second payment, which is turned into an exception rather
        ' than applied.
        If FIFromDB.PaidDate <> Date.MinValue Then
            WriteBankExceptionRecord(BankExceptionReason.FoodInstAlreadyPaid, fiDetailRecord, pt, "")
            Return False
        End If

        ' bug 1347
        ' check to see if the food instrument is direct shipment.
        If FIFromDB.DeliverySystemType = Enums.DeliverySystemType.DirectShipment Then
            WriteBankExceptionRecord(BankExceptionReason.DirectShippedFoodInst, fiDetailRecord, pt,
                                     "")
            Return False
        End If

        Return True

    End Function

    ''' <summary>
    ''' Stops at the first mismatch and logs it with the trailer value and the computed value. The
    ''' detail count and paid total are always checked; the paid count, rejected amount, rejected
    ''' count and presentment amount are checked only for "MN" headers.
    ''' </summary>
    Private Function ValidatePaidFileTrailerRecord(ByRef importfileInfo As FileInfo, ByVal Totals As Totals) As Boolean

        Dim trailerRecord As FileTrailer = importfileInfo.TrailerRecord
        Dim ErrorMessage As String = ""

        ' Check for a valid trailer record.
        If trailerRecord.RecordId <> RA9_RECORD Then
            UpdateLog(ERRDESC_NOTRAILERREC)
            Return False
        End If

        ' Check the detail record count.
        If trailerRecord.DetailRecCount <> importfileInfo.DetailRecords.Count Then
            ErrorMessage = ERRDESC_NODETAILRECMATCH & trailerRecord.DetailRecCount & " / " &
                           importfileInfo.DetailRecords.Count
            UpdateLog(ErrorMessage)
            Return False
        End If

        If trailerRecord.PaidTotal <> Totals.TotalPaidAmount Then
            ErrorMessage = ERRDESC_NOPAIDAMTMATCH & trailerRecord.PaidTotal & " / " & Totals.TotalPaidAmount
            UpdateLog(ErrorMessage)
            Return False
        End If

        If importfileInfo.HeaderRecord.StateCode = "MN" Then

            If trailerRecord.PaidCount <> Totals.TotalPaidCount Then
                ErrorMessage = ERRDESC_NOPAIDCNTMATCH & trailerRecord.PaidCount & " / " & Totals.TotalPaidCount
                UpdateLog(ErrorMessage)
                Return False
            End If

            If trailerRecord.RejectedTotal <> Totals.TotalRejectedAmount Then
                ErrorMessage = ERRDESC_NOREJECTEDAMTMATCH & trailerRecord.RejectedTotal & " / " &
                               Totals.TotalRejectedAmount
                UpdateLog(ErrorMessage)
                Return False
            End If

            If trailerRecord.RejectedCount <> Totals.TotalRejectedCount Then
                ErrorMessage = ERRDESC_NOREJECTEDCNTMATCH & trailerRecord.RejectedCount & " / " & Totals.TotalRejectedCount
                UpdateLog(ErrorMessage)
                Return False
            End If

            ' The compared value comes from GetPresentmentAmountFromTotals, so it depends on the
            ' CSC format setting.
            If trailerRecord.PresentmentTotal <> GetPresentmentAmountFromTotals(Totals) Then
                ErrorMessage = "Presentment amount of " & trailerRecord.PresentmentTotal &
                               " from the trailer record does not match the presentment amount " &
                               Totals.TotalPresentmentAmount & " from the detail records."
                UpdateLog(ErrorMessage)

                Return False
            End If

        End If

        Return True

    End Function

End Class
