' Loads a caseload-assigned comparison report into a typed dataset supplied at construction, using
' either the enrollment or the participation stored procedures.
' LoadCaseloadAssignedComparisonEnroll builds fiscal-year start and report stop periods in CCYYMM
' form and reads the clinic flag from BusinessRules.GetCaseloadServiceSite. It then fills two
' tables: CaseloadAssignedCompEnroll from one procedure, and CaseloadAssignedCompEnrollState from
' a second procedure whose name carries a STATE prefix. Both procedures run on
' DBHelper.DatabaseConnection, which the method closes on exit if it is still open.
Imports System.Data.Common
Imports System.Data.SqlClient
Imports WIC.Common
Imports WIC.LocalCache


Public Class CaseloadAssignedCompEnroll
    Inherits BusinessManagerBase

    ''' <summary>
    ''' This dataset is shared with the caller. The constructor stores the reference it is given,
    ''' and the load method fills and returns that same instance.
    ''' </summary>
    Private mDS As dsCaseloadAssignedComparisonEnroll

    Public Property Dataset() As dsCaseloadAssignedComparisonEnroll
        Get
            Return mDS
        End Get
        Set(ByVal Value As dsCaseloadAssignedComparisonEnroll)
            mDS = Value
        End Set
    End Property

    Public Sub New(ByVal CaseloadAssignedComparisonEnrollDataset As dsCaseloadAssignedComparisonEnroll)
        mDS = CaseloadAssignedComparisonEnrollDataset
    End Sub

    Public Function LoadCaseloadAssignedComparisonEnroll(ByVal month As Integer, ByVal year As Integer, ByVal closeOutMonthCCYYMM As String, ByVal isEnrollment As Boolean) As dsCaseloadAssignedComparisonEnroll
        Dim cmd As SqlCommand
        Dim da As New SqlDataAdapter
        Dim startCertificationDate As String
        Dim stopCertificationDate As String

        Dim cmdState As SqlCommand
        Dim daState As New SqlDataAdapter
        Try
            ' The fiscal year starts in October. For months 10 to 12 the start is October of the
            ' given year; for earlier months it is October of the year before. With month 3 the
            ' start is (year-1)*100+10; with month 11 it is year*100+10.
            If month >= 10 Then
                startCertificationDate = ((year * 100) + 10).ToString()
            Else
                startCertificationDate = (((year - 1) * 100) + 10).ToString()
            End If
            ' Multiplying the year by 100 and adding the month zero-pads single-digit months
            ' without formatting. Month 3 yields the year followed by 03, six characters for a
            ' four-digit year.
            stopCertificationDate = ((year * 100) + month).ToString


            If isEnrollment Then
                cmd = New SqlCommand("uspCaseloadAssignedComparisonEnrollment_Select", DBHelper.DatabaseConnection)
                cmd.Parameters.Add("@FiscalYearStartCYM", SqlDbType.VarChar, 6).Value = startCertificationDate
                cmd.Parameters.Add("@ReportStopCYM", SqlDbType.VarChar, 6).Value = stopCertificationDate


                ' The rule is read again for each command. Every command in the branch gets "Y"
                ' when it returns True and "N" otherwise.
                If BusinessRules.GetCaseloadServiceSite = True Then
                    cmd.Parameters.Add("@ByClinic", SqlDbType.VarChar, 6).Value = "Y"
                Else
                    cmd.Parameters.Add("@ByClinic", SqlDbType.VarChar, 6).Value = "N"
                End If


                cmd.CommandType = CommandType.StoredProcedure
                ' Fill opens the connection if it is closed and closes it again if it opened it.
                ' Rows are added to what the passed-in table already holds, so a reused dataset
                ' keeps earlier rows unless the caller clears them.
                With da
                    .SelectCommand = cmd
                    .Fill(mDS.CaseloadAssignedCompEnroll)
                End With

                ' The second procedure fills the separate CaseloadAssignedCompEnrollState table
                ' with the same period and clinic values, so both tables cover one period.
                cmdState = New SqlCommand("uspSTATECaseloadAssignedComparisonEnrollment_Select", DBHelper.DatabaseConnection)

                cmdState.Parameters.Add("@FiscalYearStartCYM", SqlDbType.VarChar, 6).Value = startCertificationDate
                cmdState.Parameters.Add("@ReportStopCYM", SqlDbType.VarChar, 6).Value = stopCertificationDate


                If BusinessRules.GetCaseloadServiceSite = True Then
                    cmdState.Parameters.Add("@ByClinic", SqlDbType.VarChar, 1).Value = "Y"
                Else
                    cmdState.Parameters.Add("@ByClinic", SqlDbType.VarChar, 1).Value = "N"
                End If


                cmdState.CommandType = CommandType.StoredProcedure

                With daState
                    .SelectCommand = cmdState
                    .Fill(mDS.CaseloadAssignedCompEnrollState)
                End With

            Else

                ' The participation branch mirrors the enrollment branch, with different procedure
                ' names and the same parameters and target tables.
                cmd = New SqlCommand("uspCaseloadAssignedComparisonParticipation_Select", DBHelper.DatabaseConnection)
                cmd.Parameters.Add("@FiscalYearStartCYM", SqlDbType.VarChar, 6).Value = startCertificationDate
                cmd.Parameters.Add("@ReportStopCYM", SqlDbType.VarChar, 6).Value = stopCertificationDate

                If BusinessRules.GetCaseloadServiceSite = True Then
                    cmd.Parameters.Add("@ByClinic", SqlDbType.VarChar, 6).Value = "Y"
                Else
                    cmd.Parameters.Add("@ByClinic", SqlDbType.VarChar, 6).Value = "N"
                End If

                cmd.CommandType = CommandType.StoredProcedure
                With da
                    .SelectCommand = cmd
                    .Fill(mDS.CaseloadAssignedCompEnroll)
                End With

                cmdState = New SqlCommand("uspStateCaseloadAssignedComparisonParticipation_Select", DBHelper.DatabaseConnection)
                cmdState.Parameters.Add("@FiscalYearStartCYM", SqlDbType.VarChar, 6).Value = startCertificationDate
                cmdState.Parameters.Add("@ReportStopCYM", SqlDbType.VarChar, 6).Value = stopCertificationDate

                If BusinessRules.GetCaseloadServiceSite = True Then
                    cmdState.Parameters.Add("@ByClinic", SqlDbType.VarChar, 1).Value = "Y"
                Else
                    cmdState.Parameters.Add("@ByClinic", SqlDbType.VarChar, 1).Value = "N"
                End If

                cmdState.CommandType = CommandType.StoredProcedure
                With daState
                    .SelectCommand = cmdState
                    .Fill(mDS.CaseloadAssignedCompEnrollState)
                End With


            End If


            ' The returned object is mDS itself, not a copy.
            Return mDS

        Catch ex As Exception
            Throw ex
        Finally
            ' Fill leaves the connection open if it was already open before the call. This closes
            ' it on both success and failure, and skips the close when the connection is Nothing.
            If Not DBHelper.DatabaseConnection Is Nothing Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If
        End Try
    End Function


End Class
