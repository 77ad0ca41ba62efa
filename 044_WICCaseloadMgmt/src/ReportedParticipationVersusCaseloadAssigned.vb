Imports WIC.Common
Imports System.Data
Imports System.Data.SqlClient
Imports Wic.LocalCache

''' <summary>
''' Provides methods for adding, loading, and setting a CaseloadAssigned count to State's Reported Participation
''' </summary>
Public Class ReportedParticipationVersusCaseloadAssigned
    Inherits BusinessManagerBase
    Private mDS As dsRptdParticipationVersusCaseloadAssigned

#Region " Public Properties "

    ''' <summary>
    ''' Returns the class dataset
    ''' </summary>
    ''' <remarks>The method is created to allow the presentation layer
    ''' to pass the class dataset to a presenter so that methods in the
    ''' presenter can update the data in the class before sending the 
    ''' required data structure back to the class for use there.</remarks>
    ''' 
    Public Property Dataset() As dsRptdParticipationVersusCaseloadAssigned
        Get
            Return mDS
        End Get
        Set(ByVal Value As dsRptdParticipationVersusCaseloadAssigned)
            mDS = Value
        End Set
    End Property

#End Region

#Region " Constructors "

    ''' <summary>
    ''' Creates a new ReportedParticipationVersusCaseloadAssigned.
    ''' </summary>
    Public Sub New(ByVal RptdParticipationVersusCaseloadAssignedDataset As dsRptdParticipationVersusCaseloadAssigned)
        ' The dataset is held by reference, so the loader fills the caller's own instance and does
        ' not work on a copy.
        mDS = RptdParticipationVersusCaseloadAssignedDataset
    End Sub

#End Region

    'This routine will remove the duplicate rows from the DataTable.
    'I need to use this trick because I dont have a view of distinct rows and need to show Distinct Rows
    Public Function RemoveDuplicateRows(ByVal dTable As DataTable, ByVal colName As String, ByVal colName2 As String) As DataTable

        Dim hTable As New Hashtable()
        Dim duplicateList As New ArrayList()

        'Add list of all the unique item value to hashtable, which stores combination of key, value pair.
        'And add duplicate item value in arraylist.
        For Each drow As DataRow In dTable.Rows
            ' The key joins the two column values with a bar, so AGENCYID "01" and ClinicId "05"
            ' give "01|05". The first row with a key stays and later rows with it go. A column
            ' name not in the table makes the row indexer throw.
            If hTable.Contains(drow(colName) & "|" & drow(colName2)) Then
                duplicateList.Add(drow)
            Else
                hTable.Add(drow(colName) & "|" & drow(colName2), String.Empty)
            End If
        Next

        'Removing a list of duplicate items from datatable.
        For Each dRow As DataRow In duplicateList
            ' Rows are removed only after the loop, because changing dTable.Rows inside a For Each
            ' over it would throw.
            dTable.Rows.Remove(dRow)
        Next

        ' This is the same table passed in, already changed in place.
        Return dTable
    End Function


    Public Function LoadRptdParticipationVersusCaseloadAssigned(ByVal month As Integer, ByVal year As Integer) As dsRptdParticipationVersusCaseloadAssigned

        Dim da As New SqlDataAdapter
        Dim cmd As SqlClient.SqlCommand
        ' The year and month form one number, so year 2015 and month 9 give 201509. Only a
        ' four-digit year and a month from 1 to 12 give the six-character string the parameter
        ' declares.
        Dim reportCYM As Integer = year * 100 + month
        Dim strReportCYM As String
        strReportCYM = reportCYM.ToString()

        cmd = New SqlClient.SqlCommand("uspRptdParticipationVersusCaseloadAssigned_Select", DBHelper.DatabaseConnection)
        cmd.Parameters.Add("@ReportCYM", SqlDbType.VarChar, 6).Value = strReportCYM
        If (BusinessRules.GetCaseloadServiceSite() = True) Then
            cmd.Parameters.Add("@ByClinic", SqlDbType.VarChar, 6).Value = "Y"
        Else
            cmd.Parameters.Add("@ByClinic", SqlDbType.VarChar, 6).Value = "N"
        End If

        cmd.CommandType = CommandType.StoredProcedure

        With da
            .SelectCommand = cmd
            ' Each Fill runs the stored procedure again with the same parameters. mDS must be set,
            ' or these lines throw NullReferenceException.
            .Fill(mDS.RptdParticipationVersusCaseloadAssigned)
            .Fill(mDS.RptdSummary)  ' This is for Headings and Totals in the report

        End With

        ' Only RptdSummary is de-duplicated, while the detail table keeps every row. The return
        ' value is not needed because the table changes in place.
        RemoveDuplicateRows(mDS.RptdSummary, "AGENCYID", "ClinicId")

        ' This marks every remaining row Unchanged, so the returned dataset carries no pending
        ' changes.
        mDS.AcceptChanges()
        Return mDS

    End Function


End Class
