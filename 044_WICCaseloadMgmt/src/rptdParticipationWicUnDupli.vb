' Loads unduplicated WIC participation rows for a fiscal-year-to-date range into a dataset the
' caller supplies. The range runs from month 10 of the fiscal year's starting calendar year up to
' the report month, with both ends passed as six-digit year-month keys. Reported decides which of
' two stored procedures supplies the rows. Both procedures fill the same table over
' DBHelper.DatabaseConnection, which is closed in Finally.
Imports System.Data.SqlClient

Public Class rptdParticipationWicUnDupli
    Inherits WIC.Common.BusinessManagerBase

    Private mDS As dsrptdParticipationWicUnDupli

    ''' <summary>
    ''' The fiscal year starts in this month, so a report month below it belongs to a fiscal year
    ''' that began in the previous calendar year.
    ''' </summary>
    Private Const FiscalYearChangeMonth As Integer = 10

    Public Property Dataset() As dsrptdParticipationWicUnDupli
        Get
            Return mDS
        End Get
        Set(ByVal Value As dsrptdParticipationWicUnDupli)
            mDS = Value
        End Set
    End Property

    Public Sub New(ByVal rptdParticipationWicUnDupliDataset As dsrptdParticipationWicUnDupli)
        MyBase.New()

        ' The caller's dataset is stored rather than copied, so rows filled later appear in the
        ' caller's own object.
        mDS = rptdParticipationWicUnDupliDataset
    End Sub

    Public Function LoadRptdParticipationWicUnDuplicated(ByVal ReportMonth As Integer, ByVal ReportYear As Integer, ByVal Reported As Boolean) As dsrptdParticipationWicUnDupli
        Dim cmdSelect As SqlCommand
        Dim cmdSelectRedeem As SqlCommand
        Dim da As New SqlDataAdapter
        Dim daRedeem As New SqlDataAdapter
        Dim FromCYM As Integer  'Key for report starting month.
        Dim ToCYM As String     'Key for report ending month.

        Try

            ' Report month 3 of 2024: 3 is below 10, so the range starts in month 10 of the
            ' previous year.
            If ReportMonth < FiscalYearChangeMonth Then 'If report month is in last segment of fiscal year.

                ' Strings are joined and then implicitly converted to Integer: 2023 and 10 give
                ' "202310", stored as 202310.
                FromCYM = (ReportYear - 1).ToString + FiscalYearChangeMonth.ToString

            Else

                ' Report month 11 of 2023 gives 202310, the current year's month 10.
                FromCYM = ReportYear.ToString + FiscalYearChangeMonth.ToString

            End If

            ' The end key is built arithmetically: 2024*100 + 3 = 202403, so single-digit months
            ' still produce six digits.
            ToCYM = (ReportYear * 100 + ReportMonth).ToString

            ' True runs the Rptd procedure; False runs the Redeem procedure with the same two
            ' parameters.
            If Reported = True Then
                ' Make SqlCommand with SP
                cmdSelect = New SqlCommand("uspRptdParticipationWicUnduplicated_Select", DBHelper.DatabaseConnection)

                ' FromCYM is an Integer passed into a VarChar(6) parameter, so the provider sends
                ' 202310 as the text "202310".
                cmdSelect.Parameters.Add("@FROMCYM", SqlDbType.VarChar, 6).Value = FromCYM
                cmdSelect.Parameters.Add("@TOCYM", SqlDbType.VarChar, 6).Value = ToCYM

                cmdSelect.CommandType = CommandType.StoredProcedure

                ' Make Data Adapter
                With da
                    .SelectCommand = cmdSelect
                    ' Rows are added to the dataset passed to the constructor, on top of any rows
                    ' it already holds.
                    .Fill(mDS.rptdParticipationWicUnDupli)
                End With

                Return mDS
            Else

                ' Make SqlCommand with SP
                cmdSelectRedeem = New SqlCommand("uspRedeemParticipationWicUnduplicated_Select", DBHelper.DatabaseConnection)

                cmdSelectRedeem.Parameters.Add("@FROMCYM", SqlDbType.VarChar, 6).Value = FromCYM
                cmdSelectRedeem.Parameters.Add("@TOCYM", SqlDbType.VarChar, 6).Value = ToCYM

                cmdSelectRedeem.CommandType = CommandType.StoredProcedure

                ' Make Data Adapter
                With daRedeem
                    .SelectCommand = cmdSelectRedeem
                    ' This branch fills the same rptdParticipationWicUnDupli table as the Reported
                    ' branch, so callers read either result the same way.
                    .Fill(mDS.rptdParticipationWicUnDupli)
                End With

                Return mDS
            End If

        Catch ex As Exception
            Throw ex
        Finally
            ' Closes the shared connection only if it is still open, whichever branch ran and
            ' whether or not it threw.
            If DBHelper.DatabaseConnection IsNot Nothing AndAlso _
               DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try

    End Function

End Class
