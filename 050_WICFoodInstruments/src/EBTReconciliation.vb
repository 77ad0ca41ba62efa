' Reports the outcome of the end-of-day EBT reconciliation for a date range by email. A caller
' sets the dates and loads the dataset; the constructor can do the load by calling LoadData. The
' caller then calls CheckForDiscrepancies, which turns the ReconciliationErrors rows into text.
' Finally EmailDiscrepancies sends that text through the SMTP server and sender supplied by the
' write-only properties. Discrepancies is the state shared between those last two steps.
Imports System.Data.SqlClient
Imports System.Text
Imports WIC.Common

Partial Public Class EBTReconciliation
    Inherits BusinessManagerBase

#Region " class variables... exposed as public properties "
    Private mReconcileRecords As dsEBTReconciliation
    Private mStartDate As DateTime = Now
    Private mEndDate As DateTime = Now
    Private mDiscrepancies As String = ""
    Private mSMTP As String
    Private mSender As String
    ''' <summary>
    ''' These record counts are checked by CheckForDiscrepancies. A zero in either one stops the
    ''' check with a fixed message.
    ''' </summary>
    Private mQUALATIACount As Integer
    Private mSPIRITCount As Integer

#End Region

    Public ReadOnly ReportName As String

#Region " public properties "

    Public Property ReconciliationDataset() As dsEBTReconciliation
        Get
            Return mReconcileRecords
        End Get
        Set(ByVal value As dsEBTReconciliation)
            mReconcileRecords = value
        End Set
    End Property

    Public Property StartDate() As DateTime
        Get
            Return mStartDate
        End Get
        Set(ByVal Value As DateTime)
            mStartDate = Value
        End Set
    End Property

    Public Property EndDate() As DateTime
        Get
            Return mEndDate
        End Get
        Set(ByVal Value As DateTime)
            mEndDate = Value
        End Set
    End Property

    Public Property Discrepancies() As String
        Get
            Return mDiscrepancies
        End Get
        Set(ByVal Value As String)
            mDiscrepancies = Value
        End Set
    End Property

    Public WriteOnly Property SMTPServer() As String
        Set(ByVal value As String)
            mSMTP = value
        End Set
    End Property

    Public WriteOnly Property FromAddress() As String
        Set(ByVal value As String)
            mSender = value
        End Set
    End Property

#End Region

#Region " public methods "
    Public Sub New()
        ReportName = AppDomain.CurrentDomain.BaseDirectory & "..\Reports\EBTHouseholdReconciliation.rpt"
        Me.ReconciliationDataset = New dsEBTReconciliation
    End Sub

    Public Sub New(ByVal StartDate As DateTime, ByVal EndDate As DateTime, Optional ByVal PopulateDataset As Boolean = False)
        ReportName = AppDomain.CurrentDomain.BaseDirectory & "..\Reports\EBTHouseholdReconciliation.rpt"
        Me.ReconciliationDataset = New dsEBTReconciliation
        Me.StartDate = StartDate
        Me.EndDate = EndDate
        ' LoadData runs only on request, and only after the dates are assigned, so the load sees
        ' the caller's range.
        If PopulateDataset Then
            Call LoadData()
        End If
    End Sub

    Public Sub CheckForDiscrepancies()

        Dim errors As StringBuilder = New StringBuilder
        ' The counts are tested in order, mQUALATIACount first. If both are zero, only the first
        ' message is set and no error rows are listed.
        If (mQUALATIACount = 0) Then
            Me.Discrepancies = "No EBT records found."
            Return
        End If

        If (mSPIRITCount = 0) Then
            Me.Discrepancies = "No Spirit records found."
            Return
        End If

        For Each errorRow As dsEBTReconciliation.ReconciliationErrorsRow In mReconcileRecords.ReconciliationErrors.Rows
            ' Each error row becomes one line: the description followed directly by the household
            ' id with no separator, then "; Cat/Subcat: " with category/subcategory, then the
            ' transaction type.
            errors.AppendLine(errorRow.ErrorDesc & errorRow.HouseholdID & "; Cat/Subcat: " & errorRow.FoodCategoryCD & "/" & errorRow.FoodSubcategoryCD & "; Issuance/Void: " & errorRow.TransactionTypeID & ".")
        Next
        Me.Discrepancies = errors.ToString
    End Sub

    Public Sub EmailDiscrepancies()
        Dim loc_connected As Boolean = False
        Try
            Dim body As String = String.Empty
            Dim subject As String = String.Empty
            ' Any non-empty Discrepancies is mailed under the discrepancy subject, including the
            ' fixed no-records messages. Only an empty string produces the all-clear mail.
            If (Me.Discrepancies.Length > 0) Then
                body = "The following discrepancies were found during End of Day EBT Reconciliation: " & Chr(13) & Chr(10) & Chr(13) & Chr(10) & Me.Discrepancies
                subject = "EBT Reconciliation discrepancies"
            Else
                body = "The EBT reconciliation process found no discrepancies."
                subject = "EBT Reconciliation"
            End If
            ' The query joins every EMAIL registered for this process with commas, so two rows
            ' give "first,second". It returns an empty string when there are no rows.
            Dim cmd As SqlCommand = New SqlCommand("declare @to varchar(1024); select @to = isnull(@to + ',', '') + EMAIL from EBTNOTIFICATION where ProcessType = 'EBT Reconciliation'; select isnull(@to,'');", DBHelper.DatabaseConnection)
            ' The connection is opened only if it was closed. loc_connected records this, so only
            ' a connection this method opened gets closed here.
            If (Not (cmd.Connection.State = ConnectionState.Open)) Then
                cmd.Connection.Open()
                loc_connected = True
            End If
            Dim to_address As String = cmd.ExecuteScalar()
            If (loc_connected) Then
                cmd.Connection.Close()
            End If
            ' No mail is sent when no recipients are configured.
            If to_address.Length > 0 Then
                EMailSendor.ExchangeServerName = Me.mSMTP
                EMailSendor.SendMail(Me.mSender, to_address, "", "", subject, body, EMailPriorityTypeEnum.Normal, "")
            End If
        Catch ex As Exception
            Throw ex
        Finally
            ' If an exception occurs after this method opened the connection, the connection is
            ' closed here, unless a transaction is active.
            If (loc_connected) Then
                If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If
        End Try
    End Sub
#End Region

End Class
