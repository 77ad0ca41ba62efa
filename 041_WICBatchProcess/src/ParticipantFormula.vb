' Rebuilds the PARTICIPANTFORMULA reporting table for the month-end run. StartProcess takes one
' process number and reads the close, prior and current month-end dates from the process control
' information. It deletes table rows from the close month onward, then calls InsertRecords once
' per month in that order. InsertRecords copies formula items from issued food instruments for one
' participation month, computing issued formulation units, and stamps each row with the process
' number, user and time. Each month's insert runs in its own transaction, while the delete runs
' before and outside them.
Imports DRALENIA.BPDS.DataAccess
Imports WIC.Common
Public Class ParticipantFormula
    Inherits EOMReportingBase

#Region "Declarations"
    ''' <summary>
    ''' Set once at the start of StartProcess, so all three monthly inserts of one run share the
    ''' same PROCESSNBR.
    ''' </summary>
    Private mProcessNbr As Long
#End Region

#Region "Public Subs"
    Public Sub StartProcess()
        Dim vBusinessManager As String
        Dim vPriorMonth As String
        Dim vCurrentMonth As String
        Dim vThisMonth As String
        Dim vProcessingMonth As String = String.Empty
        Dim vSys As WIC.Utilities.SystemManager
        Dim vProcessControl As New WIC.Utilities.ProcessControl
        Dim aDate As Date

        Dim i As Integer

        Try
            mProcessNbr = GetProcessNbr()

            ' Determine the month to process for
            vSys = New WIC.Utilities.SystemManager
            vProcessControl = vSys.GetProcessControlInformation
            vSys = Nothing

            With vProcessControl
                aDate = .CloseMonthEndDate
                vThisMonth = aDate.ToString(DateFormat)

                aDate = .CurrentMonthEndDate
                vCurrentMonth = aDate.ToString(DateFormat)

                aDate = .PriorMonthEndDate
                vPriorMonth = aDate.ToString(DateFormat)

                'check main table for existing records -
                'if they exist - remove them for the current month
                vBusinessManager = "Delete From " & Qualifier & "PARTICIPANTFORMULA " & _
                    "WHERE PARTICIPATIONCYM >= " & vProcessControl.CloseMonthEndDateYYYYMM & vbCrLf
                DBHelper.ExecuteNonQuery(vBusinessManager)
            End With

            ' Loads the close month first, then the prior month, then the current month; each pass
            ' commits separately, so a failure in a later month leaves earlier months' rows
            ' committed.
            For i = 1 To 3
                Select Case i
                    Case 1
                        vProcessingMonth = vThisMonth

                    Case 2
                        vProcessingMonth = vPriorMonth

                    Case 3
                        vProcessingMonth = vCurrentMonth
                End Select

                'Insert Records for this month
                InsertRecords(vProcessingMonth)
            Next
        Catch vEx As Exception
            Throw


        Finally
            vProcessControl = Nothing
            ' Closes the connection only when no transaction is open, matching the cleanup in the
            ' base class helpers.
            If DBHelper.inTransaction = False Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If
        End Try
    End Sub


#End Region

#Region "Private Subs"

    Private Sub InsertRecords(ByVal participationDate As String)
        'load participant formula for the passed month
        Dim sqlstmt As String = String.Empty
        Try
            ' Begins a transaction so that a failed insert is rolled back in the Catch block,
            ' leaving no partial rows for this month.
            DBHelper.BeginTrans()

            sqlstmt &= "INSERT INTO " & Qualifier & "PARTICIPANTFORMULA (PARTICIPATIONCYM, STATEWICID, PROGRAMCODE, DELIVERYSYSTEMTYPE, SERIALNO, FOODINSTRUMENTID, AGENCYID, SERVICESITEID, WICSTATUS, ISSUEDDATE, PAIDDATE, VOIDEDDATE, REPORTEDSTOLENDATE, REPORTEDLOSTDATE, DISTRIBUTIONITEMID, FOODPRESCRIPTIONITEM, ITEMQUANTITY, FORMULATYPE, FORMULATIONBASE, FORMULATIONFORMAT, ISSUEDFORMULATIONUNITS, PROCESSNBR, CREATEUSERID, CREATEDTTM) " & vbCrLf
            sqlstmt &= "(" & vbCrLf
            sqlstmt &= "SELECT" & vbCrLf
            sqlstmt &= "FIS.PARTICIPATIONDATE," & vbCrLf
            sqlstmt &= "FIS.STATEWICID," & vbCrLf
            sqlstmt &= "FI.PROGRAMCODE," & vbCrLf
            sqlstmt &= "FI.DELIVERYSYSTEMTYPE," & vbCrLf
            sqlstmt &= "FI.SERIALNO," & vbCrLf
            sqlstmt &= "FI.FOODINSTRUMENTID," & vbCrLf
            sqlstmt &= "FIS.AGENCYID," & vbCrLf
            sqlstmt &= "FIS.SERVICESITEID," & vbCrLf
            sqlstmt &= "FIS.WICSTATUS," & vbCrLf
            sqlstmt &= "FIS.ISSUEDDATE," & vbCrLf
            sqlstmt &= "FI.PAIDDATE," & vbCrLf
            sqlstmt &= "FI.VOIDEDDATE," & vbCrLf
            sqlstmt &= "FI.REPORTEDSTOLENDATE," & vbCrLf
            sqlstmt &= "FI.REPORTEDLOSTDATE," & vbCrLf
            sqlstmt &= "FIC.DISTRIBUTIONITEMID," & vbCrLf
            sqlstmt &= "FIC.FOODITEMID," & vbCrLf
            sqlstmt &= "FIC.ITEMQUANTITY," & vbCrLf
            sqlstmt &= "FIF.FORMULATYPE," & vbCrLf
            sqlstmt &= "FIF.FORMULATIONBASE," & vbCrLf
            sqlstmt &= "FIF.FORMULATIONFORMAT," & vbCrLf
            ' Units per container times pack size (1 when not a pack) times item quantity; for
            ' example, 13 units, a pack of 6 and quantity 2 give 156, while the same item not
            ' packed gives 26.
            sqlstmt &= "(FRX.CONTAINERFORMULATIONUNITS * CASE WHEN (FRX.ISPACK = 'Y') THEN FRX.NUMBERINPACK ELSE 1 END) * FIC.ITEMQUANTITY  AS ISSUEDFORMULATIONUNITS," & vbCrLf
            sqlstmt &= mProcessNbr & ", " & vbCrLf
            ' Single quotes in the user id are doubled so the id stays one SQL string literal.
            sqlstmt &= "'" & Replace(mUserId, "'", "''") & "'," & vbCrLf
            sqlstmt &= "GetDate()" & vbCrLf
            sqlstmt &= "FROM" & vbCrLf
            sqlstmt &= "FOODINSTRUMENT FI" & vbCrLf
            sqlstmt &= "INNER JOIN" & vbCrLf
            sqlstmt &= "FOODINSTRUMENTSET FIS ON FI.FOODINSTRUMENTSETID = FIS.FOODINSTRUMENTSETID" & vbCrLf
            sqlstmt &= "INNER JOIN" & vbCrLf
            sqlstmt &= "FOODINSTRUMENTITEM FIC ON FIC.FOODINSTRUMENTID = FI.FOODINSTRUMENTID" & vbCrLf
            sqlstmt &= "INNER JOIN" & vbCrLf
            sqlstmt &= "FOODITEM FRX ON FRX.FOODITEMID = FIC.FOODITEMID" & vbCrLf
            sqlstmt &= "INNER JOIN" & vbCrLf
            sqlstmt &= "FOODITEMFORMULA FIF ON FIF.FOODITEMID = FRX.FOODITEMID" & vbCrLf
            sqlstmt &= "INNER JOIN FORMULAPACKAGE FP ON FP.FORMULATIONFORMAT = FIF.FORMULATIONFORMAT" & vbCrLf
            sqlstmt &= "WHERE" & vbCrLf
            ' Turns the passed date into a yyyyMM string with the month padded to two digits, so
            ' month 3 becomes 03 after the year; the date string must be parseable by CDate in the
            ' current culture.
            sqlstmt &= "FIS.PARTICIPATIONDATE = '" & Year(CDate(participationDate)) & Month(CDate(participationDate)).ToString.PadLeft(2, CChar("0")) & "'" & vbCrLf
            sqlstmt &= "AND FRX.BaseFoodCategoryID = 'A' -- Formula (not meat etc) " & vbCrLf
            sqlstmt &= "AND FIC.ItemQuantity < 1000      -- Otherwise, the SQL can throw an overflow error " & vbCrLf
            sqlstmt &= "AND FIS.StateWICID IS NOT NULL " & vbCrLf
            sqlstmt &= "AND FIS.Priority IS NOT NULL " & vbCrLf
            sqlstmt &= "AND FIS.WICStatus IS NOT NULL " & vbCrLf
            sqlstmt &= ")" & vbCrLf
            DBHelper.ExecuteNonQuery(sqlstmt)
            DBHelper.CommitTrans()
        Catch ex As Exception
            DBHelper.RollbackTrans()
            Common.Utilities.Rethrow(ex)

        Finally
            If DBHelper.inTransaction = False Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If
        End Try
    End Sub


#End Region

End Class
