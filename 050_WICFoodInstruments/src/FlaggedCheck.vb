' Loads flagged-check report rows for a date range from the database into a dsFlaggedCheck
' dataset. Callers set FromDate and ToDate, through the constructor or the properties, then call
' LoadData, which runs a stored procedure and fills the dataset's dtFlaggedChecks table.
' ReportName gives the report file path relative to the application's base directory.
Imports System.Data.SqlClient
Imports WIC.Common
Imports Microsoft.VisualBasic.DateAndTime

Public Class FlaggedCheck
    Inherits BusinessManagerBase

#Region " Class Level Declarations "
    ''' <summary>
    ''' Resolved from the application's base directory, one folder up, then into Reports.
    ''' </summary>
    Public Shadows ReadOnly ReportName As String = AppDomain.CurrentDomain.BaseDirectory & "..\Reports\FlaggedChecks.rpt"

    Private mReconcileRecords As dsFlaggedCheck
#End Region

#Region " Public Properties "
    Public Property ReconciliationDataset() As dsFlaggedCheck
        Get
            Return mReconcileRecords
        End Get
        Set(ByVal Value As dsFlaggedCheck)
            mReconcileRecords = Value
        End Set
    End Property
#End Region

#Region " Private Properties "
    ''' <summary>
    ''' Both dates default to the time the object is created, until the constructor or a caller sets
    ''' them.
    ''' </summary>
    Private mFromDate As DateTime = Now
    Public Property FromDate() As DateTime
        Get
            Return mFromDate
        End Get
        Set(Value As DateTime)
            mFromDate = Value
        End Set
    End Property

    Private mToDate As DateTime = Now
    Public Property ToDate() As DateTime
        Get
            Return mToDate
        End Get
        Set(Value As DateTime)
            mToDate = Value
        End Set
    End Property

#End Region

#Region " Constructor "
    Public Sub New()
        MyBase.new()
        mReconcileRecords = New dsFlaggedCheck
    End Sub

    Public Sub New(ByVal FromDate As DateTime, ToDate As DateTime)
        MyBase.new()
        Me.FromDate = FromDate
        Me.ToDate = ToDate
        mReconcileRecords = New dsFlaggedCheck
    End Sub
#End Region

#Region " Public Methods "

    ''' <summary>
    ''' Both dates go to the stored procedure as SQL Date, so any time of day is dropped. Rows are
    ''' added to the existing table, which is not cleared between calls.
    ''' </summary>
    Public Function LoadData() As dsFlaggedCheck
        Dim Adapter As New SqlDataAdapter
        Dim Cmd As SqlCommand

        Try
            Cmd = New SqlCommand("uspFlaggedChecksReportData", DBHelper.DatabaseConnection)
            Cmd.Parameters.Add("@FromDate", SqlDbType.Date).Value = FromDate
            Cmd.Parameters.Add("@ToDate", SqlDbType.Date).Value = ToDate
            Cmd.CommandType = CommandType.StoredProcedure
            With Adapter
                .SelectCommand = Cmd
                .Fill(mReconcileRecords.dtFlaggedChecks)
            End With

        Catch ex As Exception
            Throw ex
        Finally
            ' The shared connection is closed whenever it is found open here, even if it was
            ' already open before LoadData was called.
            If Not DBHelper.DatabaseConnection Is Nothing _
                    AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
        Return mReconcileRecords
    End Function

#End Region

End Class
