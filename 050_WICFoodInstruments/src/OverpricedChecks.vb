' Fetches the rows for an overpriced-checks report by running the stored procedure
' uspOverpricedChecksReportData over a date range and filling the dtOverpricedChecks table of a
' dsOverpricedChecks dataset. FromDate and ToDate must be set before LoadData runs, either through
' the two-date constructor or through the properties. The parameterless constructor leaves both
' dates at the moment of construction. LoadData returns the same dataset instance that
' OverpricedChecksDataset exposes.
Imports System.Data
Imports System.Data.SqlClient

Public Class OverpricedChecks
    Inherits Common.BusinessManagerBase

    Public ReadOnly ReportName As String = System.AppDomain.CurrentDomain.BaseDirectory + "..\Reports\OverpricedChecks.rpt"
    Private mOverpricedChecksRecords As dsOverpricedChecks
    Private mFromDate As Date = Now
    Private mToDate As Date = Now

#Region "  Public Properties  "

    Public Property OverpricedChecksDataset() As dsOverpricedChecks
        Get
            Return mOverpricedChecksRecords
        End Get
        Set(ByVal Value As dsOverpricedChecks)
            mOverpricedChecksRecords = Value
        End Set
    End Property
    Public Property FromDate() As Date
        Get
            Return mFromDate
        End Get
        Set(ByVal Value As Date)
            mFromDate = Value
        End Set
    End Property
    Public Property ToDate() As Date
        Get
            Return mToDate
        End Get
        Set(ByVal Value As Date)
            mToDate = Value
        End Set
    End Property
#End Region

#Region "  Constructors  "

    Public Sub New()
        mOverpricedChecksRecords = New dsOverpricedChecks()
    End Sub


    Public Sub New(ByVal FromDate As Date, ByVal ToDate As Date)
        Me.FromDate = FromDate
        Me.ToDate = ToDate
        mOverpricedChecksRecords = New dsOverpricedChecks()
    End Sub
#End Region

#Region "  Public Methods  "
    'Description:   Loads the Data set that is used as data source for the crystal report.
    'Parameters:    N/A
    Public Function LoadData() As dsOverpricedChecks

        Dim command As SqlCommand
        Dim adapter As New SqlDataAdapter
        Try
            command = New SqlCommand("uspOverpricedChecksReportData", DBHelper.DatabaseConnection)
            ' SqlDbType.Date sends only the calendar date, so any time of day in FromDate or
            ' ToDate is dropped before the procedure sees it.
            command.Parameters.Add("@FromDate", SqlDbType.Date).Value = FromDate
            command.Parameters.Add("@ToDate", SqlDbType.Date).Value = ToDate
            command.CommandType = CommandType.StoredProcedure
            With adapter
                .SelectCommand = command
                ' Fill opens the connection itself if it is closed, and adds rows to whatever the
                ' table already holds without clearing it first.
                .Fill(mOverpricedChecksRecords.dtOverpricedChecks)
            End With

        Catch ex As Exception
            Throw ex
        Finally
            ' Closing here runs on both success and failure, and only when DBHelper has a
            ' connection that is still open.
            If DBHelper.DatabaseConnection IsNot Nothing Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If
        End Try

        Return mOverpricedChecksRecords
    End Function
#End Region


End Class
