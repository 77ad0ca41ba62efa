Imports System.Text
Imports WIC.Utilities
Imports WIC.Utilities.SystemManager
Imports WIC.Utilities.ProcessControl
Imports WIC.Utilities.CDCReporting
Imports WIC.Common.Utilities

''' <summary>
''' Builds the pediatric report data set and its file name, refreshes ME_CDC_CHILD_BACKUP with the
''' breastfeeding columns of every CHILD row, and stamps reported certification contacts.
''' </summary>
Public Class CDCPediatricfile
    Inherits EOMReportingBase

    'Declaring global variables

    Private mCurrentMonthEnd As String
    Private mReportCurQtrBegin As String


    ''' <summary>
    ''' ReportName and ReportData are ByRef outputs. The steps run in order: read process control,
    ''' run the stored procedure, build the name, then refresh and fill the backup table.
    ''' </summary>
    Public Sub GetReportData(ByRef ReportName As String, ByRef ReportData As DataSet)

        Dim callingProc As String = "CDCPediatricfile-GetReportData"
        Dim processControl As New ProcessControl
        Dim systemManager As SystemManager

        'Call stored procedure which pulls data for both main and supplemental file
        Try
            systemManager = New SystemManager
            processControl = systemManager.GetProcessControlInformation()
            systemManager = Nothing

            ' Month end feeds both the stored procedure and the file name. The quarter begin below
            ' subtracts 3 months; DateSerial rolls a month of 0 or less into the prior year, so a
            ' January 1 quarter start gives October 1 of the year before.
            mCurrentMonthEnd = processControl.CurrentMonthEndDate

            'For last quarter Start date, removes 3 months to start date
            mReportCurQtrBegin = Convert.ToDateTime(DateSerial(Year(processControl.CalendarCurrentQtrStartDate), _
                                                             Month(processControl.CalendarCurrentQtrStartDate) - 3, 1)).ToString(DateFormat)

            processControl = Nothing

            'check weather child backup table is created then only insert chil backup table
            CreateChildBackup("ME_CDC_CHILD_BACKUP")
            'executes stored procedure
            ReportData = DBHelper.ExecuteDataSet("uspGetCDCPedNSSData '" & Replace(mCurrentMonthEnd, "'", "''") & "'")
            ' GetOutputFilename reads mCurrentMonthEnd, so it must run after that field is set
            ' above.
            ReportName = GetOutputFilename()
            ' Dropping and recreating the table leaves it empty, so the insert that follows holds
            ' only this run's CHILD rows. The backup is taken after the stored procedure has run.
            DropTable("ME_CDC_CHILD_BACKUP")
            CreateChildBackup("ME_CDC_CHILD_BACKUP")

            'Insert info to backup table
            BackupChildData()

        Catch ex As Exception
            Rethrow(ex)
        End Try

    End Sub

    ''' <summary>
    ''' Copies every CHILD row with no filter. The connection is closed only outside a transaction,
    ''' so a caller's open transaction keeps its connection.
    ''' </summary>
    Private Sub BackupChildData()
        Dim callingProc As String = "CDCPediatricfile-BackupParticipantData"
        Dim sqlBldr As StringBuilder

        Try
            sqlBldr = New StringBuilder

            sqlBldr.Append("INSERT INTO dbo.ME_CDC_CHILD_BACKUP" & vbCrLf)
            sqlBldr.Append("SELECT StateWICID, CurrentlyBreastFed, EverBreastFed" & vbCrLf)
            sqlBldr.Append("FROM   dbo.CHILD")

            DBHelper.ExecuteNonQuery(sqlBldr.ToString)

            sqlBldr = Nothing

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
    End Sub

    ''' <summary>
    ''' Call after GetReportData, which sets mCurrentMonthEnd. The IS NULL test means contacts that
    ''' were already reported keep their first CDCReportedDt when this is rerun.
    ''' </summary>
    Public Sub UpdateCertContact()
        Dim sSQL As String = String.Empty
        Dim callingProc As String = "CDCPediatricfile-UpdateCertContact"

        Try

            sSQL += "UPDATE C" & vbCrLf
            sSQL += "SET    CDCReportedDt = GetDate()," & vbCrLf
            sSQL += "       ModifyDTTM    = GetDate()," & vbCrLf
            sSQL += "       ModifyUserID  = '" & Replace(mUserId, "'", "''") & "'" & vbCrLf
            sSQL += "FROM   dbo.CertContact AS C" & vbCrLf
            sSQL += "WHERE  C.CDCReportedDT     IS NULL             " & vbCrLf
            sSQL += "AND    C.CertStartDate     <= '" & Replace(mCurrentMonthEnd, "'", "''") & "'" & vbCrLf
            sSQL += "AND    C.CertEffectiveDate <= '" & Replace(mCurrentMonthEnd, "'", "''") & "'" & vbCrLf
            sSQL += "AND    EXISTS (" & vbCrLf
            sSQL += "               SELECT T.ParticipantID                                                  " & vbCrLf
            sSQL += "               FROM   dbo.TEMP_ME_CDC_PEDIATRIC T              " & vbCrLf
            sSQL += "               WHERE  dbo.LPad(LTRIM(RTRIM(t.participantid)), 8, '0') = C.StateWICID   " & vbCrLf
            sSQL += "               AND    T.CertStartDate                                 = C.CertStartDate" & vbCrLf
            sSQL += "               AND    T.RecordType                                    = 'S'            " & vbCrLf
            sSQL += "              )" & vbCrLf

            DBHelper.ExecuteNonQuery(sSQL)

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
    End Sub

    'This function returns file name based on Currrent Month and year
    Private Function GetOutputFilename() As String
        ' Builds ssPEDyymm.txt, e.g. a month end in month 3 of a year ending in 07 gives
        ' ssPED0703.txt.
        Dim callingProc As String = "CDCPediatricfile-GetOutPutFilename"
        Dim outputName As String = String.Empty
        Dim strSQl As String = String.Empty
        Dim CDCSubstate As String = String.Empty
        Dim rsDataset As New DataSet
        Try
            'Select  Query to Get State_Substate code to generate filename
            strSQl = "SELECT ExternalID" & vbCrLf & _
                   " FROM dbo.ReferenceDictionary" & vbCrLf & _
                   " WHERE Category = 'CDCSubState'"

            rsDataset = DBHelper.ExecuteDataSet(strSQl)
            'code to convert dataset value to text
            For Each dataRowView As DataRowView In rsDataset.Tables(0).DefaultView
                ' If several CDCSubState rows exist, the last one read wins. With no rows the name
                ' starts directly with PED.
                CDCSubstate = IsItNull(dataRowView.Item(0))
            Next

            ' Create the output filename.  The file format should be "ssPEDyymm.txt".
            'Where
            'ss - State / substate Code
            'PED - File Type (Pediatric file)
            'yy - two digit of year of the report run
            'mm - two digit of month of the report run 
            outputName = CDCSubstate & "PED" & Microsoft.VisualBasic.Right(CStr(DateAndTime.Year(CDate(mCurrentMonthEnd))), 2) & Month(CDate(mCurrentMonthEnd)).ToString("D2") & ".txt"

        Catch ex As Exception
            Rethrow(ex)
        End Try
        Return outputName

    End Function

End Class
