' Runs the month-end administration screen for the MONTHEND job: on load it fetches the job status
' and process-control dates and shows them, and Apply runs the action picked by radio button
' (schedule, unschedule, view log or purge log) once Verify finds no broken rules. Scheduling
' flows from AddToSchedule to VerifyAndUpdateSchedule to VerifyBankReconFile. The database clock
' and the status pick a restart, a rerun or the next month end, a checklist must be accepted, and
' a written reconciliation report must balance before the job is saved as scheduled. Status fields
' are filled first and read by later steps, and most decisions are logged.
Imports WIC.BatchProcess
Imports WIC.Common
Imports WIC.LocalCache
Imports WIC.Security
Imports WIC.ServiceAgents
Imports WIC.Utilities
Imports WIC.Windows.Common

Imports System.IO
Imports System.Xml.XPath
Imports DRALENIA.BPDS.DataAccess
Imports System.Xml



''' <summary>
''' Exceptions from the work methods that Load and Apply call propagate up to those two handlers,
''' which pass them to HandleException with the form title.
''' </summary>
Public Class frmEOMAdministration
    Inherits DRALENIA.BPDS.Windows.Forms.Form

  Private Const FormTitle As String = "WIC End of Month Administration"
  Private Const LogTitle As String = "End of Month Bank Reconciliation"

  Private Const LogDateFrom As String = "Log Date Range From"
  Private Const LogDateTo As String = "Log Date Range To"

  Private Const YesText As String = "Yes"
  Private Const NoText As String = "No"

  Private Const StatusText As String = "Status"
  Private Const LastStatusText As String = "Last Status"

  ''' <summary>
  ''' Job key passed to the batch status, scheduling, log-message and purge calls, so the status,
  ''' schedule entry and log entries all refer to the same job.
  ''' </summary>
  Private Const EOMProcessID As String = "MONTHEND"

  Private Const AcknowledgeRestart As String = "RESTART"

  ''' <summary>
  ''' Written to the job log when the reconciliation report does not balance; VerifyBankReconFile
  ''' writes its own copy of this wording into the report file itself.
  ''' </summary>
  Private Const MsgBankReconcile As String = "The sum of the Control Balance does not equal zero. The schedule request is cancelled." & ControlChars.CrLf & _
    "The errors must be corrected before you can schedule Month End processing."

  ''' <summary>
  ''' AppSettings key naming the root folder for month-end reports; VerifyBankReconFile appends a
  ''' separator if needed and creates the folder and a year-month subfolder on demand.
  ''' </summary>
  Private Const MonthEndReportFolderKey As String = "MEReportsFolder"
  ''' <summary>
  ''' Report file name inside the year-month subfolder; an existing file of this name is deleted and
  ''' rewritten on every scheduling attempt that gets past the checklist.
  ''' </summary>
  Private Const BankReconFileName As String = "BankReconciliationReport.txt"


  ''' <summary>
  ''' [CurrentMonthDateText] is replaced with the current month end as MM/yyyy, e.g. month 3 becomes
  ''' 03 followed by a slash and the four-digit year; shown by AddToSchedule and again by
  ''' VerifyAndUpdateSchedule when isRerun is True.
  ''' </summary>
  Private Const RerunText As String = "The system indicates that [CurrentMonthDateText] month end processing has already been completed." & ControlChars.CrLf & _
    "If you continue, all previous month end files will be deleted and then recreated." & ControlChars.CrLf & ControlChars.CrLf & _
    "Press Yes to schedule a rerun of Month End, Press No to end this process."

  ''' <summary>
  ''' AddToSchedule replaces [ProcessName] with the failed process name, [MonthEndLastRunDate] with
  ''' the MM/yyyy current month end and every [NewLine] with CR LF before showing it in a Yes/No
  ''' box.
  ''' </summary>
  Private Const RequiredProcessFailedMesssage As String = "The required process [ProcessName] for [MonthEndLastRunDate] did not finish successfully." & _
      "[NewLine]" & "[NewLine]Month end must be restarted to allow completion of required processes." & _
      "[NewLine]" & "[NewLine]Press Yes if technical support has approved a restart for Month End." & _
      "[NewLine]" & "[NewLine]Press No If you have not received approval for a restart. Please contact Technical Support for assistance."

  ''' <summary>
  ''' Same placeholders as the required-process message plus [CurrentMonthEndDate], which gets the
  ''' same MM/yyyy text; [ProcessName] occurs three times and String.Replace fills all of them. The
  ''' three buttons map to the restart, rerun and cancel branches in AddToSchedule.
  ''' </summary>
  Private Const OptionalProcessFailedMesssage As String = "The optional report process [ProcessName] for [MonthEndLastRunDate] did not finish successfully." & _
          "[NewLine]" & "[NewLine]It is highly recommended that you view the log before proceeding." & _
          "[NewLine]" & "[NewLine]Press Cancel if you want to view the log." & _
          "[NewLine]" & "[NewLine]Press Yes if you want to restart [ProcessName]. Any optional processes that run after [ProcessName] will also be restarted regardless of completion status." & _
          "[NewLine]" & "[NewLine]Press No if you want to terminate the restart and continue to schedule a complete rerun of month end for [CurrentMonthEndDate]"

  'Log messages.
  Private Const LogRequiredRestartCancel As String = "Restart detected for a required process. User cancelled the restart. Month End current status is : Mandatory Restart.  Advised to contact technical support."
  ''' <summary>
  ''' Each text here is logged by AddToSchedule in the branch it describes: optional failure
  ''' answered No, optional failure answered Cancel, rerun accepted, rerun declined; the
  ''' rerun-declined text is also logged when the second rerun prompt in VerifyAndUpdateSchedule is
  ''' answered No.
  ''' </summary>
  Private Const LogOptionalRestartRerun As String = "Restart detected for an optional process.  User ignored the restart and indicated to continue with the rerun of the current month end."
  Private Const LogOptionalRestartCancel As String = "Restart detected for an optional process. User cancelled the restart. Month end current status is: Optional Restart."
  Private Const LogRerun As String = "Rerun detected. User specified to continue with the schedule of a Month End rerun."

  Private Const LogRerunCancel As String = "Rerun detected. User cancelled the rerun. Month end current status: Completed."

  ''' <summary>
  ''' Only builds the designer controls; status is loaded later by the Load handler.
  ''' </summary>
  Public Sub New()
    MyBase.New()
    InitializeComponent()
  End Sub

#Region " Class Variables and Properties "

  ''' <summary>
  ''' Last status of the MONTHEND job, filled by GetStatusInformation; HasErrors, IsRequiredProcess
  ''' and FailedProcessName drive the restart or rerun choice in AddToSchedule, and HasScheduled
  ''' gates RemoveFromSchedule.
  ''' </summary>
  Private mBatchProcessStatus As New BatchProcessStatus

  ''' <summary>
  ''' Process-control record from the system service; its CurrentMonthEndDate and NextMonthEndDate
  ''' are compared with the database time to pick which month end to schedule.
  ''' </summary>
  Private mProcessControl As New ProcessControl

  ''' <summary>
  ''' Rules gathered by Verify, DateValidation and CheckProcessConflict; cleared at the start of
  ''' each Apply and thrown as a FormVerificationException when not empty.
  ''' </summary>
  Private mBrokenRules As New DRALENIA.BPDS.Rules

  ''' <summary>
  ''' Source of the numbered message texts used by validation and the purge confirmation.
  ''' </summary>
  Private mResourceManager As New ResourceManager

  'Flag for whether rerun or restart is needed.
  Private EOMRestart As Boolean
  Private EOMRerun As Boolean
#End Region

#Region " Class Methods "

'Gathers control data from the EOM Field Settings and populates
'controls with the values.
  Private Sub SetControlValues()
      ' Order matters: status must be fetched before it is shown, and ChangeAccessibility runs
      ' last so the enabled inputs match the selected action. Also called after scheduling and
      ' unscheduling to reload and redraw the labels.
      GetStatusInformation()
      ShowStatusInformation()
      ChangeAccessibility()
  End Sub

'Gets EOMl Status, Batch Statuas, Process Control values
Private Sub GetStatusInformation()
      Dim xml As String
      Dim tr As New Translator

      ' Both service replies are XML that the Translator deserializes into the two fields; any
      ' failure is rethrown, so during Load it reaches HandleException and ShowStatusInformation
      ' is never reached.
      Try
          xml = ServicesInstance.BatchProcessService.GetBatchProcessStatus(EOMProcessID)
          tr.fromXML(xml, mBatchProcessStatus)

          xml = ServicesInstance.SystemServices.GetProcessControlInfo
          tr.fromXML(xml, mProcessControl)

      Catch ex As Exception
          Throw ex
      Finally
          tr = Nothing
      End Try
  End Sub
''' <summary>
''' Only the scheduled label is coloured, green for Yes and red for No. LastTranDate equal to
''' #12:00:00 AM#, the DateTime default, is treated as no transaction date and shows the plain Last
''' Status caption instead of a short date followed by Status. Verify and btnApply later read
''' lblScheduledValue text as the scheduled flag.
''' </summary>
Private Sub ShowStatusInformation()
  If CObj(mBatchProcessStatus) Is Nothing Then Return

  Me.lblScheduledValue.Text = If(mBatchProcessStatus.HasScheduled, YesText, NoText)
  lblScheduledValue.ForeColor = If(mBatchProcessStatus.HasScheduled, Color.Green, Color.Red)

  Me.lblCompletedValue.Text = If(mBatchProcessStatus.HasCompleted, YesText, NoText)
  Me.lblErrorsValue.Text = If(mBatchProcessStatus.HasErrors, YesText, NoText)

  If Not mBatchProcessStatus.LastTranDate = #12:00:00 AM# Then
    lblStatusValue.Text = mBatchProcessStatus.LastTranDate.ToShortDateString & Space(1) & StatusText
  Else
    lblStatusValue.Text = LastStatusText
  End If
End Sub
''' <summary>
''' Runs on load and on every radio change; a switch raises CheckedChanged on both the old and new
''' button, so it usually runs twice per click. It always clears the date range first, so dates
''' typed before switching actions are lost. The paid-total box is enabled only for scheduling when
''' the business rules allow bank reconciliation, and that enabled state decides whether Verify
''' checks it.
''' </summary>
Private Sub ChangeAccessibility()
  CtlDateRange.ClearDateValues()

  If radAddToSchedule.Checked = True _
    AndAlso BusinessRules.CanIncludeBankReconciliation = True Then
    txtWICPaidTotal.Enabled = True
    txtWICPaidTotal.Focus()
  Else
    txtWICPaidTotal.Enabled = False
  End If

  If (radViewLog.Checked = True) Or (radPurgeLog.Checked = True) Then
    grpLogDateRange.Enabled = True
    CtlDateRange.Focus()
  Else
    grpLogDateRange.Enabled = False
  End If
End Sub

''' <summary>
''' Required-process failures always offer a restart of the current month end. Otherwise the
''' database time, not the local clock, is compared with NextMonthEndDate. Before that date, an
''' optional failure offers restart (Yes), full rerun (No) or cancel, and an error-free status means
''' the current month already completed, so a rerun must be confirmed. On or after it, the next
''' month end is scheduled without a prompt. Every outcome is logged, and an exception logs a
''' generic error before being rethrown.
''' </summary>
Private Sub AddToSchedule()
  Dim xml As String
  Dim tr As New Translator
  Dim localSysDateTime As DateTime
  Dim Result As System.Windows.Forms.DialogResult
  Try
    xml = ServicesInstance.BatchProcessService.GetCurrentDBDateTime()
    Dim xDoc As New XmlDocument
    xDoc.LoadXml(xml)
    ' The reply's document element must be named dateTime; its text is converted to DateTime
    ' implicitly, so an unparsable value throws and ends in the catch below.
    localSysDateTime = xDoc.Item("dateTime").InnerText
    mSysDateTime = localSysDateTime

    'Set the message text (CurrentMonthDateText) that needs to be 
    'displayed
    mCurrentMonthDateText = mProcessControl.CurrentMonthEndDate.Month.ToString.PadLeft(2, "0"c) & "/" & mProcessControl.CurrentMonthEndDate.Year.ToString

    'Check the status of the current month end.
    'If there are errors during the current month end processes and current month end was not completed.
    If mBatchProcessStatus.HasErrors Then
      'If the processes has any required process that failed. Display Required process failed message.
      If mBatchProcessStatus.IsRequiredProcess Then
        'Prompt user to acknowledge restart. 
        'If the user presses yes, set restart to be true.
        mMsgText = RequiredProcessFailedMesssage
        ' The date placeholder receives the current month end text, the same value used everywhere
        ' else in this method.
        mMsgText = mMsgText.Replace("[ProcessName]", mBatchProcessStatus.FailedProcessName)
        mMsgText = mMsgText.Replace("[MonthEndLastRunDate]", mCurrentMonthDateText)
        mMsgText = mMsgText.Replace("[NewLine]", ControlChars.CrLf)

        ' Yes leads to a restart of the current month end with the restart flag True; any other
        ' answer only logs that the restart was declined.
        Result = MessageBox.Show(mMsgText, Me.text, MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button3)
        If Result = Windows.Forms.DialogResult.Yes Then
          ServicesInstance.BatchProcessService.SaveBatchProcessLogMessage("Required Process - Restart detected. User specified to continue with the schedule of a Month End restart.", EOMProcessID)
          VerifyAndUpdateSchedule(True, mProcessControl.CurrentMonthEndDate, False)
        Else
          ServicesInstance.BatchProcessService.SaveBatchProcessLogMessage(LogRequiredRestartCancel, EOMProcessID)
        End If

      Else
        'The process that failed is a optional report process.
        'If the system date time is < next month end, it is a restart since user is trying to complete EOM processing before the current month end processing ends.
        If mSysDateTime < mProcessControl.NextMonthEndDate Then

          'Show Optional Restart message : Yes, if restart of current month end is to be done, No if rerun of current month end is to be done - 
          mMsgText = OptionalProcessFailedMesssage
          mMsgText = mMsgText.Replace("[ProcessName]", mBatchProcessStatus.FailedProcessName)
          mMsgText = mMsgText.Replace("[MonthEndLastRunDate]", mCurrentMonthDateText)
          mMsgText = mMsgText.Replace("[CurrentMonthEndDate]", mCurrentMonthDateText)
          mMsgText = mMsgText.Replace("[NewLine]", ControlChars.CrLf)

          ' Yes restarts the current month end. No schedules a full rerun with isRerun True, which
          ' makes VerifyAndUpdateSchedule ask for rerun confirmation once more after the
          ' checklist. Cancel, or closing the box, only logs and stops.
          Result = MessageBox.Show(mMsgText, Me.text, MessageBoxButtons.YesNoCancel, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button3)

          If Result = Windows.Forms.DialogResult.Yes Then
            'Restart current month end.
            ServicesInstance.BatchProcessService.SaveBatchProcessLogMessage("Optional Reports - Restart detected. User specified to continue with the schedule of a Month End restart.", EOMProcessID)
            VerifyAndUpdateSchedule(True, mProcessControl.CurrentMonthEndDate, False)
          ElseIf Result = Windows.Forms.DialogResult.No Then  'Ignore restart of optional process status  
            'and rerun the entire processes.
            ServicesInstance.BatchProcessService.SaveBatchProcessLogMessage(LogOptionalRestartRerun, EOMProcessID)
            VerifyAndUpdateSchedule(False, mProcessControl.CurrentMonthEndDate, True)
          Else
            ServicesInstance.BatchProcessService.SaveBatchProcessLogMessage(LogOptionalRestartCancel, EOMProcessID)
          End If
        Else 'Schedule next month end.
          ' The database time has reached the next month end, so the next month end is scheduled
          ' as a normal run with no prompt.
          VerifyAndUpdateSchedule(False, mProcessControl.NextMonthEndDate, False)
        End If
      End If
    Else
      ' No errors and still before the next month end means the current month already completed,
      ' so scheduling again is a rerun that must be confirmed in a box showing the MM/yyyy of the
      ' current month end.
      If mSysDateTime < mProcessControl.NextMonthEndDate Then 'rerun current month end
        'Show Rerun Message :  Yes if rerun is to be continued.
        mMsgText = RerunText
        mMsgText = mMsgText.Replace("[CurrentMonthDateText]", mCurrentMonthDateText)
        Result = MessageBox.Show(mMsgText.ToString, Me.text, MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button3)
        If Result = Windows.Forms.DialogResult.Yes Then
          ServicesInstance.BatchProcessService.SaveBatchProcessLogMessage(LogRerun, EOMProcessID)
          ' Scheduled with restart False and isRerun False, so no second confirmation follows the
          ' checklist.
          VerifyAndUpdateSchedule(False, mProcessControl.CurrentMonthEndDate, False)
        Else
          ServicesInstance.BatchProcessService.SaveBatchProcessLogMessage(LogRerunCancel, EOMProcessID)
        End If
      Else 'Schedule next month end.
        VerifyAndUpdateSchedule(False, mProcessControl.NextMonthEndDate, False)
      End If
    End If
  Catch ex As Exception
    ' Logs a generic failure for the job before rethrowing, so the log records the attempt even
    ' though the Apply handler only shows the exception.
    ServicesInstance.BatchProcessService.SaveBatchProcessLogMessage("There was an error while scheduling Month End.", EOMProcessID)
    Throw ex
  Finally
  End Try
End Sub

''' <summary>
''' Shared tail of every scheduling branch. The checklist dialog for the MM/yyyy run date must
''' return OK; then the entered paid total is saved, the reconciliation status for the same run date
''' is fetched and the report is written. Only a balanced report leads to SaveScheduledJobControl
''' with the given restart flag; otherwise the report is shown in frmBankReconcile and the imbalance
''' is logged. isRerun adds one more rerun confirmation just before saving. The checklist form is
''' disposed on every path.
''' </summary>
Private Sub VerifyAndUpdateSchedule(ByVal restart As Boolean, ByVal Rundate As DateTime, ByVal isRerun As Boolean)
  Dim EOMCheckList As frmEOMCheckList
  Dim cancelText As String

  cancelText = "Check list was displayed and the user pressed cancelled. The schedule of a Month End is cancelled."
  Dim RunDateText As String
  RunDateText = Rundate.Month.ToString.PadLeft(2, "0"c) & "/" & Rundate.Year.ToString

  EOMCheckList = New frmEOMCheckList

  Try

    EOMCheckList.RunDate = RunDateText

    If EOMCheckList.ShowDialog = Windows.Forms.DialogResult.OK Then
      ' The total is saved before the reconciliation status for this run date is requested.
      SaveBankReconciliationTotal(Rundate)
      Dim bankReconciliationStatus As New BankReconciliationStatus
      Dim tr As New Translator
      Dim xml As String

      xml = ServicesInstance.BatchProcessService.GetBankReconciliationStatus(Rundate)
      tr.fromXML(xml, bankReconciliationStatus)

      ' Returns False when the control balance is non-zero; it also sets mFileName, which the else
      ' branch below hands to frmBankReconcile.
      If VerifyBankReconFile(bankReconciliationStatus, Rundate) = True Then
        If isRerun Then
          mMsgText = RerunText
          mMsgText = mMsgText.Replace("[CurrentMonthDateText]", mCurrentMonthDateText)
          ' Uses mCurrentMonthDateText set by AddToSchedule, so the message text depends on
          ' AddToSchedule having run first.
          If MessageBox.Show(mMsgText.ToString, Me.text, MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button3) = Windows.Forms.DialogResult.Yes Then
            'schedule month end with robot restart
            ServicesInstance.BatchProcessService.SaveScheduledJobControl(EOMProcessID, True, restart)
            ' The flag is set locally, then SetControlValues fetches status from the service again
            ' and redraws the labels.
            mBatchProcessStatus.HasScheduled = True
            SetControlValues()
            ServicesInstance.BatchProcessService.SaveBatchProcessLogMessage("Month End has been scheduled.", EOMProcessID)
          Else
            ServicesInstance.BatchProcessService.SaveBatchProcessLogMessage(LogRerunCancel, EOMProcessID)
          End If
        Else
          'schedule month end with robot restart
          ServicesInstance.BatchProcessService.SaveScheduledJobControl(EOMProcessID, True, restart)
          mBatchProcessStatus.HasScheduled = True
          SetControlValues()
          ServicesInstance.BatchProcessService.SaveBatchProcessLogMessage("Month End has been scheduled.", EOMProcessID)

        End If
      Else
        ' mFileName points at the report just written and closed by VerifyBankReconFile, so the
        ' form can show the lines behind the imbalance.
        Dim resultForm As New frmBankReconcile
        resultForm.FileName = mFileName
        resultForm.ShowDialog()
        resultForm.Dispose()
        ServicesInstance.BatchProcessService.SaveBatchProcessLogMessage(MsgBankReconcile, EOMProcessID)
      End If
    Else
      ' Cancelling or closing the checklist schedules nothing and leaves the paid total unsaved.
      ServicesInstance.BatchProcessService.SaveBatchProcessLogMessage(cancelText, EOMProcessID)
    End If
  Catch ex As Exception
    Throw ex
  Finally
    EOMCheckList.Dispose()
  End Try
End Sub

'Reads the Bank Reconciliation Total file content and the Daily Bank totals table from the database
'Writes the daily bank totals and the total bank totals in a more readable format
Private mFileName As String
''' <summary>
''' Scratch text for the message boxes built in AddToSchedule and VerifyAndUpdateSchedule.
''' </summary>
Private mMsgText As String
''' <summary>
''' Current month end as MM/yyyy, set at the start of AddToSchedule and read later by
''' VerifyAndUpdateSchedule.
''' </summary>
Private mCurrentMonthDateText As String
''' <summary>
''' Database time captured by AddToSchedule for comparison with NextMonthEndDate.
''' </summary>
Private mSysDateTime As Date

''' <summary>
''' Writes the reconciliation report and returns whether it balances. The first three FoodInstrument
''' entries are read by position as FI/FIS paid, exception paid and the reconciliation total;
''' missing entries stay zero. The control balance is FI plus exceptions minus total, rounded to 2
''' places: 1000.50 + 20.25 - 1020.75 gives 0 and passes, while a total of 1020.00 gives 0.75 and
''' fails. The writer is closed in Finally whenever it was opened, so the caller can read the file.
''' </summary>
Private Function VerifyBankReconFile(ByVal bankReconciliationStatus As BankReconciliationStatus, ByVal rundate As Date) As Boolean
  Dim stream As StreamWriter = Nothing
  Dim RunDateText As String
  Dim FIPaid As Decimal
  Dim FISPaid As Decimal
  Dim TotalPaid As Decimal
  Dim ValueText As String
  Dim Text As String
  Dim valid As Boolean

  'defines the folder structure for reporting
  Dim folderName As String
  Dim yearMonthFildername As String
  Dim folderPath As String
  Dim PaidDateText As String
  Dim PaidDate As Date
  Dim BankFileTotal As Double
  Dim InstrumentPaid As Double
  Dim ExceptionPaid As Double

  Try

    RunDateText = rundate.Month.ToString.PadLeft(2, "0"c) & "/" & rundate.Year.ToString

    'Get month end folder path from config file. Make sure the last character is \.
    folderName = System.Configuration.ConfigurationManager.AppSettings(MonthEndReportFolderKey)
    ' A trailing separator lets the year-month folder name be appended directly.
    If Not folderName.EndsWith(System.IO.Path.DirectorySeparatorChar) Then
      folderName &= System.IO.Path.DirectorySeparatorChar.ToString
    End If

    If Not System.IO.Directory.Exists(folderName) Then
      System.IO.Directory.CreateDirectory(folderName)
    End If

    'Make sure the year+month folder exists.
    yearMonthFildername = WIC.Common.Utilities.GetYearMonth(rundate)
    folderPath = folderName & yearMonthFildername
    If Not System.IO.Directory.Exists(folderPath) Then
      System.IO.Directory.CreateDirectory(folderPath)
    End If

    ' Deleting first means the file holds only the latest attempt for that month.
    mFileName = folderPath & "\" & BankReconFileName
    If (System.IO.File.Exists(mFileName)) Then
      System.IO.File.Delete(mFileName)
    End If

    'Open the file for writing
    stream = System.IO.File.CreateText(mFileName)

    ' Entries are used by position; e.g. with only two entries TotalPaid stays 0 and the balance
    ' equals FI plus exceptions, so it passes only if those two sum to 0.
    If bankReconciliationStatus.FoodInstrument.Count >= 1 Then
      FIPaid = bankReconciliationStatus.FoodInstrument.Item(0).AmountPaid
    End If

    If bankReconciliationStatus.FoodInstrument.Count >= 2 Then
      FISPaid = bankReconciliationStatus.FoodInstrument.Item(1).AmountPaid
    End If

    If bankReconciliationStatus.FoodInstrument.Count >= 3 Then
      TotalPaid = bankReconciliationStatus.FoodInstrument.Item(2).AmountPaid
    End If

    stream.WriteLine("Validate Month Totals from Bank Files Received")
    stream.WriteLine(ControlChars.CrLf & "Month End Run Date: " & RunDateText)
    stream.WriteLine(ControlChars.CrLf & ControlChars.CrLf & Space(34) & "  WIC Program")
    stream.WriteLine(ControlChars.CrLf & Space(33) & "    Total Paid")
    stream.WriteLine(Space(33) & "    ----------")

    ValueText = FIPaid
    ' Right-aligns each amount in a 14-character column: a 7-character value such as 1020.75 gets
    ' 7 leading spaces, while text of 14 or more characters is written as is.
    Text = ControlChars.CrLf & "Sum FI/FIS Paid              " & Space(4) & IIf(Len(ValueText) <= 13, Space(14 - Len(ValueText)) & ValueText, ValueText)
    stream.WriteLine(Text)

    ValueText = FISPaid
    Text = "Sum Bank Exception Paid      " & Space(4) & IIf(Len(ValueText) <= 13, Space(14 - Len(ValueText)) & ValueText, ValueText)
    stream.WriteLine(Text)
    Text = "----------------" & Space(17) & "    ----------"
    stream.WriteLine(Text)

    ValueText = FIPaid + FISPaid
    Text = "= Calculate Sum Totals       " & Space(4) & IIf(Len(ValueText) <= 13, Space(14 - Len(ValueText)) & ValueText, ValueText)
    stream.WriteLine(Text)

    ValueText = TotalPaid
    Text = "Sum Bank Reconciliation Total" & Space(4) & IIf(Len(ValueText) <= 13, Space(14 - Len(ValueText)) & ValueText, ValueText)
    stream.WriteLine(Text)

    Text = "----------------" & Space(17) & "    ----------"
    stream.WriteLine(Text)

    ' The rounded Decimal is stored as text; CDec below converts it back for the zero test, so 0
    ' and 0.00 both count as balanced.
    ValueText = Math.Round(FIPaid + FISPaid - TotalPaid, 2)
    Text = "= Control Balance            " & Space(4) & IIf(Len(ValueText) <= 13, Space(14 - Len(ValueText)) & ValueText, ValueText)
    stream.WriteLine(Text)

    valid = True
    ' A non-zero balance marks the report invalid, but writing continues so the daily breakdown is
    ' still in the file.
    If CDec(ValueText) <> 0 Then
      Text = ControlChars.CrLf & ControlChars.CrLf & _
      "The sum of the Control Balance does not equal zero.  The schedule request is cancelled." & _
      ControlChars.CrLf & "The errors must be corrected before you can schedule Month End processing."
      stream.WriteLine(Text)
      valid = False
    End If


    'Load the Daily Data into a xml document so that it can be traversed using the XPathNavigator mechanism
    stream.WriteLine(ControlChars.CrLf & ControlChars.CrLf & "Daily Posted Bank Payments")
    stream.WriteLine(ControlChars.CrLf & _
                     "Date".PadRight(12, " "c) & _
                     "Food Instruments".PadLeft(20, " "c) & _
                     "Exceptions".PadLeft(20, " "c) & _
                     "Bank File Total".PadLeft(20, " "c))


    Dim doc As XPath.XPathDocument
    ' DailyTotals is an XML string; every Table element at any depth becomes one report row.
    doc = New XPath.XPathDocument(New IO.StringReader(bankReconciliationStatus.DailyTotals))
    Dim nav As XPathNavigator
    nav = doc.CreateNavigator()

    For Each node As XPathNavigator In CType(nav.Evaluate("//Table"), XPathNodeIterator)
      PaidDateText = node.Evaluate("string(PaidDate)")
      ' Date.Parse uses the current culture and throws on an empty or unparsable PaidDate, which
      ' aborts the report and the scheduling attempt.
      PaidDate = Date.Parse(PaidDateText)

      ' XPath number() yields NaN for a missing or non-numeric element instead of throwing.
      InstrumentPaid = node.Evaluate("number(InstrumentsPaid)")
      ExceptionPaid = node.Evaluate("number(ExceptionsPaid)")
      BankFileTotal = node.Evaluate("number(TotalPaid)")

      ' Each row is a 12-wide date, then three 20-wide right-aligned amounts with thousands
      ' separators and two decimals, matching the heading written above.
      stream.WriteLine( _
       PaidDate.ToString("MM/dd/yyyy").PadRight(12, " "c) & _
       InstrumentPaid.ToString("#,0.00").PadLeft(20, " "c) & _
       ExceptionPaid.ToString("#,0.00").PadLeft(20, " "c) & _
       BankFileTotal.ToString("#,0.00").PadLeft(20, " "c))
    Next
    Return valid
  Catch ex As Exception
    Throw ex
  Finally
    If Not stream Is Nothing Then
      stream.Close()
    End If
  End Try
End Function

'Remove EOM Process from Schedule
Private Sub RemoveFromSchedule()
  ' Acts only when the loaded status says the job is scheduled; otherwise this action does
  ' nothing. Passes False for both scheduling flags.
  If mBatchProcessStatus.HasScheduled Then
    ServicesInstance.BatchProcessService.SaveScheduledJobControl(EOMProcessID, False, False)
    mBatchProcessStatus.HasScheduled = False

    SetControlValues()
  End If
End Sub

''' <summary>
''' Fetches the job's log messages for the date range Verify has already checked, formats them and
''' shows them in a modal viewer that is disposed afterwards.
''' </summary>
Private Sub ViewLog()
  Dim xml As String
  Dim formToDisplay As New frmViewLog
  Dim logMessages As New BatchProcessLogMessages
  Dim tr As New Translator

  Try
    xml = ServicesInstance.BatchProcessService.GetBatchProcessLogMessages(EOMProcessID, CtlDateRange.StartDate, CtlDateRange.EndDate)
    tr.fromXML(xml, logMessages)

    formToDisplay.TextToDisplay = logMessages.GetFormattedLogMessage().ToString
    formToDisplay.CallingModule = CallingModuleTypeEnum.AdminReportsViewLog
    formToDisplay.ShowDialog()
  Catch ex As Exception
    Throw ex
  Finally
    formToDisplay.Dispose()
    formToDisplay = Nothing
    tr = Nothing
    logMessages = Nothing
  End Try
End Sub

''' <summary>
''' Deletes the job's log messages in the checked date range, then confirms with resource message
''' 20042; no prompt is shown before the purge.
''' </summary>
Private Sub PurgeLog()
  ServicesInstance.BatchProcessService.PurgeBatchProcessLogMessages(EOMProcessID, CtlDateRange.StartDate, CtlDateRange.EndDate)
  MessageBox.Show(mResourceManager.GetString(20042), Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button1)
End Sub

''' <summary>
''' Adds one rule per problem instead of stopping at the first. Each date must be set and not after
''' today; a start date of today passes, because only dates later than Date.Today fail. The order
''' check runs only when both dates are set, e.g. a start after the end adds message 10012 against
''' From.
''' </summary>
Private Sub DateValidation()
  Try
    'The start date must be a valid, past date
    If CtlDateRange.StartDate = #12:00:00 AM# Then   'Date must be entered
      mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Invalid, _
                                mResourceManager.GetString(10032).Replace("{Control Label}", LogDateFrom), _
                                "", "From")
    ElseIf CtlDateRange.StartDate > Date.Today Then   'Date cannot be a future date
      mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Invalid, _
                                mResourceManager.GetString(10005), _
                                "", "From")
    End If

    'The end date must be a valid, past date
    If CtlDateRange.EndDate = #12:00:00 AM# Then   'Date must be entered
      mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Invalid, _
                                mResourceManager.GetString(10032).Replace("{Control Label}", LogDateTo), _
                                "", "To")
    ElseIf CtlDateRange.EndDate > Date.Today Then   'Date cannot be a future date
      mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Invalid, _
                                mResourceManager.GetString(10005), _
                                "", "To")
    End If

    'Make sure the beginning date is less than or equal to the ending date
    If (CtlDateRange.StartDate <> #12:00:00 AM#) And (CtlDateRange.EndDate <> #12:00:00 AM#) Then
      If CtlDateRange.StartDate > CtlDateRange.EndDate Then
        mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Invalid, _
                                mResourceManager.GetString(10012), _
                                "", "From")
      End If
    End If

  Catch ex As Exception
    Throw ex
  End Try
End Sub
''' <summary>
''' Gathers every broken rule for the selected action and throws a FormVerificationException from
''' Finally when any exist, which stops btnApply before the action runs. Exceptions raised by the
''' checks, such as a failed conflict lookup, become rules themselves. The paid total is checked
''' only when its box is enabled.
''' </summary>
Private Sub Verify()
  Try
    mBrokenRules.Clear()
    ClearHalo()

    If radAddToSchedule.Checked = True Then
      If (Not IsNumeric(txtWICPaidTotal.Text)) And (txtWICPaidTotal.Enabled = True) Then
        mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Invalid, _
                         mResourceManager.GetString(10032).Replace("{Control Label}", lblWICPaidTotal.Text), _
                         "", txtWICPaidTotal.Tag)
      End If

      ' Reads the displayed label, so the conflict check runs only when ShowStatusInformation last
      ' wrote NoText.
      If Me.lblScheduledValue.Text.Trim = NoText Then
        CheckProcessConflict()
      End If
    End If

    If radViewLog.Checked = True Then
      DateValidation()
    End If

    If radPurgeLog.Checked = True Then
      DateValidation()
    End If
  Catch ex As Exception
    mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Invalid, ex.Message, "", "")
  Finally
    If mBrokenRules.Count > 0 Then
      Throw New DRALENIA.BPDS.FormVerificationException(mBrokenRules)
    End If
  End Try
End Sub

Private Sub CheckProcessConflict()
  Dim xml As String = String.Empty
  Dim tr As New Translator

  Try
    ' The reply is deserialized into a plain string; any non-blank text is inserted into message
    ' 10416 in place of {Control Label} and blocks the action.
    tr.fromXML(ServicesInstance.BatchProcessService.IsAnyConflictFound("WICEOD"), xml)

    If xml.Trim <> String.Empty Then
      mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Invalid, _
                       mResourceManager.GetString(10416).Replace("{Control Label}", xml), _
                       "", "ContactDate")
    End If
  Catch ex As Exception
    Throw ex
  End Try
  Return
End Sub

''' <summary>
''' Sends the paid total for the run date only when bank reconciliation is enabled, the same
''' condition that enables the text box. The trimmed text is converted to Decimal implicitly, so it
''' relies on Verify having accepted it as numeric.
''' </summary>
Private Sub SaveBankReconciliationTotal(ByVal rundate As Date)
  Dim item As New BankReconciliationItem
  Dim xml As String
  Dim tr As New Translator
  Dim WICPaidTotal As Decimal

  Try
    If BusinessRules.CanIncludeBankReconciliation = True Then
      WICPaidTotal = Me.txtWICPaidTotal.Text.Trim
      xml = ServicesInstance.BatchProcessService.SaveBankReconciliationTotal(rundate, WICPaidTotal)
      tr.fromXML(xml, item)
    End If
  Catch ex As Exception
    Throw ex
  Finally
    tr = Nothing
    item = Nothing
  End Try
End Sub

#End Region

#Region " Event handlers for form and server controls "

'Set Control Status
Private Sub frmEOMAdministration_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
  ' The wait cursor covers the status fetch, and Finally restores the default cursor even when
  ' loading fails. The help file path is relative to the application base directory.
  Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
  Dim resourceManager As New WIC.Common.ResourceManager

  Try
    Me.Icon = resourceManager.GetIcon(4030)
    Me.Text = FormTitle
    Me.HelpProvider1.HelpNamespace = System.AppDomain.CurrentDomain.BaseDirectory + "..\help\JobAdmn.chm"
    SetControlValues()
  Catch ex As Exception
    HandleException(ex, Me.text)
  Finally
    resourceManager = Nothing
    Me.Cursor = System.Windows.Forms.Cursors.Default
  End Try
End Sub


''' <summary>
''' All four radio handlers only recompute which inputs are enabled.
''' </summary>
Private Sub radAddToSchedule_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radAddToSchedule.CheckedChanged
  ChangeAccessibility()
End Sub

Private Sub radRemovefromSchedule_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radRemovefromSchedule.CheckedChanged
  ChangeAccessibility()
End Sub

Private Sub radViewLog_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radViewLog.CheckedChanged
  ChangeAccessibility()
End Sub

Private Sub radPurgeLog_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radPurgeLog.CheckedChanged
  ChangeAccessibility()
End Sub


''' <summary>
''' The already-scheduled check comes first and, while the label reads Yes, blocks every action
''' except removal, including viewing or purging the log. Verify then throws if any rule is broken,
''' so no action runs on invalid input. The final Else runs PurgeLog whenever no other radio button
''' is checked.
''' </summary>
Private Sub btnApply_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnApply.Click
  Me.Cursor = System.Windows.Forms.Cursors.WaitCursor

  Try
    mBrokenRules.Clear()

    ' Compares the label text case-insensitively with YES, so it follows the last displayed
    ' status.
    If (Me.lblScheduledValue.Text.ToUpper = "YES") And (radRemovefromSchedule.Checked = False) Then
      mBrokenRules.Add(New DRALENIA.BPDS.Rule(DRALENIA.BPDS.Rule.LevelTypeEnum.Invalid, "The Month end process is already scheduled.", "", ""))
      Throw New DRALENIA.BPDS.FormVerificationException(mBrokenRules)
    End If

    Verify()

    If radAddToSchedule.Checked = True Then
      AddToSchedule()
    ElseIf radRemovefromSchedule.Checked = True Then
      RemoveFromSchedule()
    ElseIf radViewLog.Checked = True Then
      ViewLog()
    Else
      PurgeLog()
    End If
  Catch ex As Exception
    ' Verification failures and service errors alike end here and are shown through
    ' HandleException with the form title.
    HandleException(ex, Me.Text)
  Finally
    Me.Cursor = System.Windows.Forms.Cursors.Default
  End Try
End Sub

#End Region

End Class
