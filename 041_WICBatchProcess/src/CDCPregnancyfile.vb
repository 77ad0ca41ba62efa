' Builds a quarterly CDC pregnancy extract for end-of-month reporting and marks the records that
' were reported. GetReportData reads the current month-end date from process control and keeps it
' in msCurrentMonthEnd. In quarter months it also runs the pregnancy stored procedure and names
' the output file. GetOutputFilename depends on that stored date, so GetReportData must run first.
' GetDataset reads TEMP_ME_CDC_PREGNANCY, and UpdateCDCReportDate stamps the Pregnancy and
' Postpartum rows that match it. The other database methods close the shared connection when they
' finish, unless a transaction is open.
Imports WIC.Utilities
Imports WIC.Utilities.SystemManager
Imports WIC.Utilities.ProcessControl
Imports WIC.Utilities.CDCReporting
Imports WIC.Common.Utilities


Public Class CDCPregnancyFile
    Inherits EOMReportingBase


    ' Private variable to hold the value for current month end
    Private msCurrentMonthEnd As String
    Private mCurrentStateCode As String

    Public Sub New(currentStateCode As String)
        mCurrentStateCode = currentStateCode
    End Sub

    Public Sub GetReportData(ByRef ReportName As String, ByRef ReportData As DataSet)


        Dim callingProc As String = "CDCPregnancyfile-GetReportData"
        Dim processControl As New ProcessControl


        Try
            Dim systemManager As New SystemManager
            processControl = systemManager.GetProcessControlInformation()
            systemManager = Nothing

            msCurrentMonthEnd = processControl.CurrentMonthEndDate

            processControl = Nothing

            ' Only month ends in February, May, August and November produce data; in any other
            ' month ReportData and ReportName are left exactly as the caller passed them.
            If DateAndTime.Month(CDate(msCurrentMonthEnd)) = 2 Or DateAndTime.Month(CDate(msCurrentMonthEnd)) = 5 Or DateAndTime.Month(CDate(msCurrentMonthEnd)) = 8 Or DateAndTime.Month(CDate(msCurrentMonthEnd)) = 11 Then
                ' Single quotes in the date are doubled so the value stays one SQL string literal.
                ReportData = DBHelper.ExecuteDataSet("uspGetCDCPNSSData '" & Replace(msCurrentMonthEnd, "'", "''") & "'")
                ReportName = GetOutputFilename()
            End If

        Catch ex As Exception
            Rethrow(ex)
        End Try

    End Sub

    Public Function UpdateCDCReportDate() As Integer

        Dim callingProc As String = "CDCPregnancyFile-UpdateCDCReportDate"
        Dim sSQL As String


        Try
            ' Both UPDATE statements go in one batch, so a single call stamps Pregnancy rows
            ' matched by PregnancyID and Postpartum rows matched by PostpartumID against the same
            ' temp table, using the same user and the server's current time.
            sSQL = "UPDATE  P" & vbCrLf
            sSQL += "SET     P.CDCReportedDT = GetDate()," & vbCrLf
            sSQL += "        P.ModifyDTTM    = GetDate()," & vbCrLf
            sSQL += "        P.ModifyUserid  = '" & Replace(mUserId, "'", "''") & "'" & vbCrLf
            sSQL += "FROM    Pregnancy             P" & vbCrLf
            sSQL += "JOIN    TEMP_ME_CDC_Pregnancy T ON P.PregnancyID = T.PregnancyID" & vbCrLf & vbCrLf

            sSQL += "UPDATE  P" & vbCrLf
            sSQL += "SET     P.CDCReportedDT = GetDate()," & vbCrLf
            sSQL += "        P.ModifyDTTM    = GetDate()," & vbCrLf
            sSQL += "        P.ModifyUserid  = '" & Replace(mUserId, "'", "''") & "'" & vbCrLf
            sSQL += "FROM    Postpartum            P" & vbCrLf
            sSQL += "JOIN    TEMP_ME_CDC_Pregnancy T ON P.PostpartumID = T.PostpartumID" & vbCrLf
            ' The caller gets the affected-row count that ExecuteNonQuery reports for the whole
            ' batch.
            Return DBHelper.ExecuteNonQuery(sSQL)

        Catch ex As Exception
            Rethrow(ex)

        Finally
            ' Close the database connection if it is open
            If Not DBHelper.inTransaction Then
                ' Inside a transaction the connection stays open so later statements in that
                ' transaction can still use it.
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If
        End Try
        Return False
    End Function
    ' This function returns a dataset with the relevant parameter
    Public Function GetDataset() As DataSet
        Dim callingProc As String = "CDCPregnancyFile-GetDataset"


        Dim rsDataset As New DataSet
        Dim strSQl As String
        Try

            ' Every column of the temp table is returned unchanged.
            strSQl = "SELECT * FROM dbo.TEMP_ME_CDC_PREGNANCY"
            rsDataset = DBHelper.ExecuteDataSet(strSQl)

            Return rsDataset
        Catch ex As Exception
            Rethrow(ex)
        Finally

            ' Close the database connection if it is open
            If Not DBHelper.inTransaction Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If
        End Try
    End Function
    'THis function returns file name based on Currrent Month and year
    Public Function GetOutputFilename() As String
        Dim outputName As String = String.Empty
        Dim strSQl As String = String.Empty
        Dim CDCSubstate As String = String.Empty
        Dim rsDataset As New DataSet

        Dim callingProc As String = "CDCPregnancyFile-GetOutPutFilename"
        Try
            ' The State/substate code that begins the file name comes from the reference
            ' dictionary.
            strSQl = "SELECT ExternalID" & vbCrLf & _
                   "FROM   dbo.ReferenceDictionary" & vbCrLf & _
                   "WHERE  Category = 'CDCSUBSTATE'"
            rsDataset = DBHelper.ExecuteDataSet(strSQl)

            'code to convert dataset value to text
            For Each dataRowView As DataRowView In rsDataset.Tables(0).DefaultView
                ' If several rows match, the last one read wins; if none match, the code stays
                ' empty and the name starts with "PNS".
                CDCSubstate = IsItNull(dataRowView.Item(0))
            Next
            'Filename contains State/subState code,Pregnant,Year and month
            'ssPNSYYMM
            'Where
            'ss - State / substate Code
            'PNS - Pregnancy file
            'YY -Year
            'mm -month of the Report Run
            outputName = CDCSubstate & "PNS" & Microsoft.VisualBasic.Right(CStr(DateAndTime.Year(CDate(msCurrentMonthEnd))), 2) & Month(CDate(msCurrentMonthEnd)).ToString("D2") & ".txt"

        Catch ex As Exception
            Rethrow(ex)
        End Try
        ' For example, with msCurrentMonthEnd in year 2031 and month 2, the name ends in
        ' "PNS3102.txt", because the year is cut to its last two digits and the month is padded to
        ' two.
        Return outputName

    End Function
End Class
