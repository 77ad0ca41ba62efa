''' <summary>
''' Holds information regarding a BankReconciliation Report record retrieved from the database
''' uspGetBankReconciliationControlReportData
''' </summary>
''' <remarks></remarks>
Public Class BankReconciliation
    Inherits WIC.Common.BusinessManagerBase
    ''' <summary>
    ''' The path climbs one folder above the application base directory and then goes into the
    ''' Reports folder, so the report file has to sit beside the folder the program runs from.
    ''' </summary>
    Public ReadOnly ReportName As String = AppDomain.CurrentDomain.BaseDirectory & "..\Reports\BankReconciliationControl.rpt"
    Private mReconcileRecords As dsBankReconciliationControl
    ''' <summary>
    ''' Both dates default to the moment of construction, time of day included. The SqlDbType.Date
    ''' parameters in LoadData pass only the date part.
    ''' </summary>
    Private mFromDate As Date = Now
    Private mToDate As Date = Now
    Private mAsSummary As Boolean = False
    Public Property ReconciliationDataset() As dsBankReconciliationControl
        Get
            Return mReconcileRecords
        End Get
        Set(ByVal value As dsBankReconciliationControl)
            mReconcileRecords = value
        End Set
    End Property
    Public Property FromDate() As Date
        Get
            Return mFromDate
        End Get
        Set(ByVal value As Date)
            mFromDate = value
        End Set
    End Property
    Public Property ToDate() As Date
        Get
            Return mToDate
        End Get
        Set(ByVal value As Date)
            mToDate = value
        End Set
    End Property
    Public Property AsSummary() As Boolean
        Get
            Return mAsSummary
        End Get
        Set(ByVal value As Boolean)
            mAsSummary = value
        End Set
    End Property
    Public Sub New()
        mReconcileRecords = New dsBankReconciliationControl
    End Sub
    Public Sub New(ByVal FromDate As Date, ByVal ToDate As Date, ByVal AsSummary As Boolean)
        Me.FromDate = FromDate
        Me.ToDate = ToDate
        Me.AsSummary = AsSummary
        mReconcileRecords = New dsBankReconciliationControl
    End Sub
    ''' <summary>
    ''' Runs the stored procedure and fills the BankReconciliationControl table of the current
    ''' dataset, then returns that same dataset. Rows already in the table stay there, and fetched
    ''' rows are added to them, or merged where the table has a primary key, unless ClearData runs
    ''' first.
    ''' </summary>
    Public Function LoadData() As dsBankReconciliationControl
        Dim aCmd As SqlClient.SqlCommand
        Dim aDA As New SqlClient.SqlDataAdapter
        Try
            aCmd = New SqlClient.SqlCommand("uspGetBankReconciliationControlReportData", DBHelper.DatabaseConnection)
            aCmd.Parameters.Add("@FromDate", SqlDbType.Date).Value = FromDate
            aCmd.Parameters.Add("@ToDate", SqlDbType.Date).Value = ToDate
            ' The summary flag goes to the procedure as a single character: "Y" when AsSummary is
            ' true, otherwise "N".
            aCmd.Parameters.Add("@AsSummary", SqlDbType.Char, 1).Value = IIf(AsSummary, "Y", "N")

            aCmd.CommandType = CommandType.StoredProcedure
            With aDA
                .SelectCommand = aCmd
                .Fill(mReconcileRecords.BankReconciliationControl)
            End With
        Catch ex As Exception
            Throw ex
        Finally
            ' The shared DBHelper connection is closed here even if the caller had opened it
            ' before calling LoadData.
            If Not DBHelper.DatabaseConnection Is Nothing AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
        Return mReconcileRecords
    End Function
    Public Sub ClearData()
        ' Replaces the dataset rather than emptying it. A dataset returned by an earlier LoadData
        ' keeps its rows.
        mReconcileRecords = New dsBankReconciliationControl
    End Sub
End Class
