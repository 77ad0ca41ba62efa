' WicServicesStandIn: a plain stand-in of the central web services server for this project's runs and tests.
' Operations.BatchProcessService: the operations of BatchProcessService that no manager serves, written from their
' caller (007 frmEBTManagementUtil, Y4): the EBT connection settings (052 QUALATIAConnectionInfo over EBTCONNECTIONINFO
' and COMMREQUEST), the next number of an EBT batch file (052 QUALATIABatchFileSequenceNumber over
' EBTBATCHTRANSACTIONLOG), and the EBT processor's data files and its batch file recovery, which this machine cannot reach: those
' operations answer that the processor is not available. The conflict check of the scheduling windows (039 J1-J3)
' reads its answer as the Translator's XML even when no conflicting process runs. The bank payment file import of the
' bank exceptions window (061 frmProcessBankingFile, Fm5) answers its message and message box style; the batch file logs,
' end-of-day logs and Return File Service logs of the EBT window are read from the central database, the last purged
' there (022 EBTManageUtil).

Imports Ralrivel.PrineTix

Namespace Global.WicServicesStandIn.Operations

    Public Class BatchProcessService
        Inherits WIC.Common.BusinessManagerBase

        Private Const ProcessorUnavailable As String = "The EBT processor is not available: its files cannot be read."

        ''' <summary>The processes running that conflict with the one given (041 BatchProcessManager), as XML text.</summary>
        Public Function IsAnyConflictFound(ByVal ProcessId As String) As String
            Dim xml As String = Nothing
            Call New DRALENIA.BPDS.DataAccess.Translator().WriteXMLResponse(CObj(New WIC.BatchProcess.BatchProcessManager().IsAnyConflictFound(ProcessId)), xml)
            Return xml
        End Function

        ''' <summary>Imports the site's bank payment file of the day given (041 BatchProcessManager); the message and its box
        ''' style as the agent reads them (046 MessageBoxData, the style as its number).</summary>
        Public Function BankFileProcess(ByVal stateOrItoSite As String, ByVal fileDate As Date, ByVal UserID As String) As String
            Dim style As MsgBoxStyle = MsgBoxStyle.Exclamation
            Dim answer As New WIC.Common.MessageBoxData()
            answer.Prompt = New WIC.BatchProcess.BatchProcessManager().BankFileProcess(stateOrItoSite, fileDate, style, UserID)
            answer.Style = CInt(style).ToString()
            Dim xml As String = Nothing
            Call New DRALENIA.BPDS.DataAccess.Translator().WriteXMLResponse(CObj(answer), xml)
            Return xml
        End Function

        ''' <summary>The logs of a batch file type begun in the dates given (EBTBATCHTRANSACTIONLOG, which 052
        ''' QUALATIABatchFileSequenceNumber writes) as the window's dsEBTManageUtil reads them, the outcome as its number.</summary>
        Public Function GetBatchTransactionData(ByVal batchFileName As String, ByVal startDate As Date, ByVal endDate As Date) As String
            Return ReadLog("SELECT UNIQUEMESSAGEID AS sequencenbr, USERID AS UserID, TRANSACTIONBEGINDATE AS TransBeginDt, TRANSACTIONENDDATE AS TransEndDt, OUTCOMETYPEID AS Outcome " &
                "FROM EBTBATCHTRANSACTIONLOG WHERE BATCHTRANSACTIONTYPE = @key AND TRANSACTIONBEGINDATE >= @start AND TRANSACTIONBEGINDATE < @end ORDER BY TRANSACTIONBEGINDATE", "BatchTransLog", batchFileName, startDate, endDate)
        End Function

        ''' <summary>The end-of-day run's log messages in the dates given (SCHEDULEDJOBLOG, which 041 BatchProcessManager
        ''' writes under "WICEOD", the end-of-day process id the code names) as the window's EBTEODLogData reads them.</summary>
        Public Function GetEBTEODLogData(ByVal startDate As Date, ByVal endDate As Date) As String
            Return ReadLog(ScheduledJobLog, "EBTEODLogData", "WICEOD", startDate, endDate)
        End Function

        Private Const ScheduledJobLog As String = "SELECT LOGID AS LogID, PROCESSID AS ProcessID, LOGDTTM AS LogDttm, LOGTEXT AS LogText " &
            "FROM SCHEDULEDJOBLOG WHERE PROCESSID = @key AND LOGDTTM >= @start AND LOGDTTM < @end ORDER BY LOGDTTM"

        ''' <summary>The QUALATIA Return File Service's log messages in the dates given (SCHEDULEDJOBLOG under
        ''' "QUALATIAReturnFileService", the id 022 EBTManageUtil purges), read as the end-of-day log is.</summary>
        Public Function GetQUALATIAReturnFileServiceData(ByVal startDate As Date, ByVal endDate As Date) As String
            Return ReadLog(ScheduledJobLog, "EBTEODLogData", "QUALATIAReturnFileService", startDate, endDate)
        End Function

        Public Function PurgeEBTReturnFileServiceLog(ByVal startDate As Date, ByVal endDate As Date) As String
            Call New WIC.Utilities.EBTManageUtil().PurgeQUALATIAReturnFileServiceLog(startDate, endDate)
            Return String.Empty
        End Function

        Private Function ReadLog(ByVal sql As String, ByVal table As String, ByVal key As String, ByVal startDate As Date, ByVal endDate As Date) As String
            Dim data As New WIC.Utilities.dsEBTManageUtil()
            Try
                Using command As New SqlClient.SqlCommand(sql, CType(DBHelper.DatabaseConnection, SqlClient.SqlConnection)), adapter As New SqlClient.SqlDataAdapter(command)
                    command.Parameters.AddWithValue("@key", key)
                    command.Parameters.AddWithValue("@start", startDate.Date)
                    command.Parameters.AddWithValue("@end", endDate.Date.AddDays(1))
                    adapter.Fill(data.Tables(table))
                End Using
            Finally
                DBHelper.DatabaseConnection.Close()
            End Try
            Return data.GetXml()
        End Function

        Public Function GetEBTConnectionInfo() As DataSet
            Dim info As New QUALATIAConnectionInfo(New dsQUALATIAConnectionInfo())
            info.LoadConnectionInfo()
            Return info.DataSet
        End Function

        Public Function SaveEBTConnectionInfo(ByVal connectionInfoXmlData As String) As String
            Dim data As New dsQUALATIAConnectionInfo()
            data.ReadXml(New StringReader(connectionInfoXmlData))
            Call New QUALATIAConnectionInfo(data).SaveEBTConnectionInfo()
            Return String.Empty
        End Function

        Public Function GetNxtSeqNum(ByVal batchTransType As String) As String
            Return New QUALATIABatchFileSequenceNumber().GetNextSequenceNumber(batchTransType).ToString()
        End Function

        Public Function ResetSequenceNumber(ByVal batchTransType As String, ByVal newSeqNum As Long) As String
            Call New QUALATIABatchFileSequenceNumber().ResetSequenceNumber(batchTransType, newSeqNum)
            Return String.Empty
        End Function

        Public Function GetRedemptionData(ByVal ebtDataFileDate As Date) As String
            Throw New InvalidOperationException(ProcessorUnavailable)
        End Function

        Public Function GetExpiredBenefitsData(ByVal ebtDataFileDate As Date) As String
            Throw New InvalidOperationException(ProcessorUnavailable)
        End Function

        Public Function GetVendorActivityData(ByVal ebtDataFileDate As Date) As String
            Throw New InvalidOperationException(ProcessorUnavailable)
        End Function

        Public Function GetWICActivityData(ByVal ebtDataFileDate As Date) As String
            Throw New InvalidOperationException(ProcessorUnavailable)
        End Function

        Public Function RecoverBatchFile(ByVal batchTransType As String, ByVal fileDate As Date) As String
            Throw New InvalidOperationException(ProcessorUnavailable)
        End Function

    End Class

End Namespace
