Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess
Imports WIC.Common
Imports WIC.FinancialManagement
Imports WIC.LocalCache
Imports WIC.Windows.Common

''' <summary>
''' Add, edit or view dialog for one rebate supplier account transaction. The caller sets
''' RebateAccountTransaction and FormMode before each ShowDialog; one instance is reused, so the
''' controls are refilled every time the dialog is shown. In Add and Edit it closes with
''' DialogResult.OK only after the financial service has saved the transaction, and the caller's
''' object then holds the saved values.
''' </summary>
Public Class frmRebateAccountTransaction

#Region " Declarations "
    Private Const Title As String = "Rebate Account Transaction"
    Private Const CloseCaption As String = "Close"
    Private Const CancelCaption As String = "Cancel"

    Private mRebateAccountTransaction As RebateAccountTransaction
    Private mFormMode As FormModeTypeEnum
    Private mResourceManager As ResourceManager
#End Region

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

#Region " Properties "
    Public Property RebateAccountTransaction() As RebateAccountTransaction
        Get
            Return mRebateAccountTransaction
        End Get
        Set(ByVal Value As RebateAccountTransaction)
            mRebateAccountTransaction = Value
        End Set
    End Property

    Public Property FormMode() As FormModeTypeEnum
        Get
            Return mFormMode
        End Get
        Set(ByVal Value As FormModeTypeEnum)
            mFormMode = Value
        End Set
    End Property
#End Region

#Region " Private Methods "
    Private Sub LoadTransactionTypes()
        Dim transactionTypes As DictionaryListItems

        transactionTypes = Dictionary.GetList(Dictionary.DictionaryCategoryEnum.Rebate_Account_Transaction_Code, False, False)
        transactionTypes.Sort("Description", SortDirection.Ascending)
        With cboTransactionType
            .BindingContext = New BindingContext
            .ValueMember = "ExternalID"
            .DisplayMember = "Description"
            .DataSource = transactionTypes
        End With
    End Sub

    ''' <summary>
    ''' Fills the controls from the transaction and enables them for the mode. A new transaction
    ''' (no date yet) starts on today's date with no type selected.
    ''' </summary>
    Private Sub DisplayTransaction()
        Dim isReadOnly As Boolean = (mFormMode = FormModeTypeEnum.View)

        ClearHalo()
        With mRebateAccountTransaction
            If .TransactionDate = Date.MinValue Then
                dtpTransactionDate.Value = Today
            Else
                dtpTransactionDate.Value = .TransactionDate
            End If
            If .TransactionTypeCode Is Nothing OrElse .TransactionTypeCode.Trim.Length = 0 Then
                cboTransactionType.SelectedIndex = -1
            Else
                cboTransactionType.SelectedValue = .TransactionTypeCode
            End If
            If mFormMode = FormModeTypeEnum.Add Then
                txtAmount.Text = String.Empty
            Else
                txtAmount.Text = .TransactionAmount.ToString("0.00")
            End If
            txtReference.Text = .TransactionReference
            txtRemarks.Text = .Remarks
            lblInvoiceIdValue.Text = IIf(.InvoiceId > 0, CStr(.InvoiceId), String.Empty)
        End With

        dtpTransactionDate.Enabled = Not isReadOnly
        cboTransactionType.Enabled = Not isReadOnly
        txtAmount.ReadOnly = isReadOnly
        txtReference.ReadOnly = isReadOnly
        txtRemarks.ReadOnly = isReadOnly
        btnOK.Visible = Not isReadOnly
        btnCancel.Text = IIf(isReadOnly, CloseCaption, CancelCaption)
        Select Case mFormMode
            Case FormModeTypeEnum.Add
                Me.Text = "Add " & Title
            Case FormModeTypeEnum.Edit
                Me.Text = "Edit " & Title
            Case Else
                Me.Text = Title
        End Select
    End Sub

    ''' <summary>
    ''' Date, type and a non-zero amount are required. All failures are raised together as one
    ''' FormVerificationException.
    ''' </summary>
    Private Sub Verify()
        Dim rules As New Rules

        Try
            ClearHalo()

            If cboTransactionType.SelectedIndex = -1 Then
                rules.Add(Rule.LevelTypeEnum.Error, mResourceManager.GetString(10041).Replace("{Control Label}", lblTransactionType.Text), "", CStr(cboTransactionType.Tag))
            End If
            If txtAmount.Text.Trim.Length = 0 Then
                rules.Add(Rule.LevelTypeEnum.Error, mResourceManager.GetString(10032).Replace("{Control Label}", lblAmount.Text), "", CStr(txtAmount.Tag))
            ElseIf Not IsNumeric(txtAmount.Text.Trim) OrElse CDec(txtAmount.Text.Trim) = 0 Then
                rules.Add(Rule.LevelTypeEnum.Error, mResourceManager.GetString(10043).Replace("{Control Label}", lblAmount.Text), "", CStr(txtAmount.Tag))
            End If

        Catch ex As Exception
            rules.Add(Rule.LevelTypeEnum.Error, ex.Message, "", "")
        Finally
            If rules.Count > 0 Then
                Throw New FormVerificationException(rules)
            End If
        End Try
    End Sub
#End Region

#Region " Event Handlers "
    Private Sub frmRebateAccountTransaction_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Cursor = Cursors.WaitCursor

        HelpProvider1.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory & HelpIntegration.GetHelpPath(HelpIntegration.MainExecutableEnum.FinancialManagement, HelpIntegration.MainExecutableModeEnum.Normal)

        Try
            mResourceManager = New ResourceManager
            Me.Icon = mResourceManager.GetIcon(4126)
            LoadTransactionTypes()
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Load runs only for the first showing of the reused dialog, so the controls are filled each
    ''' time the dialog becomes visible.
    ''' </summary>
    Private Sub frmRebateAccountTransaction_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.VisibleChanged
        Try
            If Me.Visible AndAlso Not mRebateAccountTransaction Is Nothing Then
                DisplayTransaction()
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Dim translator As New Translator
        Dim xmlString As String = String.Empty

        Me.Cursor = Cursors.WaitCursor
        Try
            Verify()

            With mRebateAccountTransaction
                .TransactionDate = dtpTransactionDate.Value.Date
                .TransactionTypeCode = CStr(cboTransactionType.SelectedValue)
                .TransactionAmount = CDec(txtAmount.Text.Trim)
                .TransactionReference = txtReference.Text.Trim
                .Remarks = txtRemarks.Text.Trim
                .Verify()
            End With

            translator.toXML(mRebateAccountTransaction, xmlString)
            xmlString = WIC.ServiceAgents.ServiceInstance.FinancialServices().SaveRebateAccountTransaction(xmlString)
            translator = New Translator
            translator.fromXML(xmlString, mRebateAccountTransaction)

            Me.DialogResult = DialogResult.OK
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            translator = Nothing
            Me.Cursor = Cursors.Default
        End Try
    End Sub
#End Region

End Class
