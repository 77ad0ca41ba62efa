' Runs a modal dialog for adding, viewing or editing one natural account. The caller sets
' FormMode, and for View or Edit also SelectedNaturalAccount, before the form loads. Load then
' runs Initialize, which fills the account-type list and either clears or populates the controls,
' locking them in View mode. On OK, Verify collects every input problem into one rule set and
' throws it. Otherwise the control values are copied onto the account, which is serialized to XML,
' saved through the financial service and refreshed from the service's reply.
Imports WIC
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.Windows.Forms
Imports WIC.ServiceAgents
Imports WIC.FinancialManagement
Imports WIC.Windows.Common
Imports wic.windows.common.helpintegration
Imports WIC.common

Public Class frmNaturalAccount

    Inherits Form

#Region "  Windows Form Designer generated code  "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

#End Region

#Region " Declarations "
    Private Const Title As String = "Natural Account"
    Private Const CloseCaption As String = "Close"

    ''' <summary>
    ''' These two codes map the Debit and Credit radio buttons to NormalAccountBalanceCode. When
    ''' loading, any value other than "D" selects Credit.
    ''' </summary>
    Private Const DebitCode As String = "D"
    Private Const CreditCode As String = "C"
    ''' <summary>
    ''' Lower bound for codes entered in Add mode: "99999" is rejected and "100000" is accepted.
    ''' </summary>
    Private Const MinNaturalAccountCodeValue As Integer = 100000


    'just like labels, we will choose here the name of the receiving object and the data
    'type of the object we will send to this form, and the name we give to the received
    'object for use throughout our form class
    Private mSelectedNaturalAccount As NaturalAccount
    ''' <summary>
    ''' Decides in Initialize whether controls are cleared, populated or locked. In Verify and btnOK
    ''' it decides whether the code is checked for duplicates and whether a new account is built.
    ''' </summary>
    Private mFormMode As FormModeTypeEnum
    Private mResourceManager As ResourceManager

#End Region

#Region "Properties"

    ''' <summary>
    ''' In View or Edit this must be set before Load, because Initialize reads it straight away.
    ''' After a successful OK it holds the account as returned by the save service.
    ''' </summary>
    Public Property SelectedNaturalAccount() As NaturalAccount
        Get
            Return mSelectedNaturalAccount
        End Get

        Set(ByVal Value As NaturalAccount)
            mSelectedNaturalAccount = Value
        End Set

    End Property


    ''' <summary>
    ''' Must be set before the form loads, since Initialize and LoadAccountTypes both branch on it.
    ''' </summary>
    Public Property FormMode() As FormModeTypeEnum
        Get
            Return mFormMode
        End Get

        Set(ByVal Value As FormModeTypeEnum)
            mFormMode = Value
        End Set

    End Property

#End Region

#Region "Private Methods"

    ''' <summary>
    ''' The account types are loaded before the account's values are applied, so that assigning
    ''' SelectedValue can match an entry in the bound list. A mode other than Add, View or Edit
    ''' leaves the controls untouched.
    ''' </summary>
    Private Sub Initialize()

        Try
            mResourceManager = New ResourceManager
            Me.Icon = mResourceManager.GetIcon(4126D)

            Me.Text = Title

            'Add the Account types
            Me.LoadAccountTypes()

            Select Case mFormMode
                Case FormModeTypeEnum.Add
                    ' we're adding a new Natural Account - clear the form control values
                    txtNaturalAccountCode.Text = System.String.Empty
                    txtNaturalAccountName.Text = System.String.Empty
                Case FormModeTypeEnum.View, FormModeTypeEnum.Edit
                    ' we're viewing or editing, thus populate the form with the object data
                    With mSelectedNaturalAccount
                        ' populate the form
                        txtNaturalAccountCode.Text = .NaturalAccountCode
                        ' The code identifies the account, so in View and Edit it is shown but can
                        ' be neither changed nor tabbed into.
                        txtNaturalAccountCode.TabStop = False
                        txtNaturalAccountName.Text = .NaturalAccountName
                        txtNaturalAccountCode.ReadOnly = True
                        cboAccountType.SelectedValue = .FinancialAccountTypeCode
                        If .NormalAccountBalanceCode = DebitCode Then
                            radDebit.Checked = True
                        Else
                            radCredit.Checked = True
                        End If
                        chkMandatoryAccount.Checked = .IsMandatoryAccount
                        chkAgencyRequired.Checked = .IsAgencyRequired
                    End With

                    ' View adds a full lock on top of the Edit setup. OK is hidden and Cancel is
                    ' relabelled, so the only way out is closing.
                    If mFormMode = FormModeTypeEnum.View Then
                        ' we're viewing - disable all form controls so that no changes can be made
                        txtNaturalAccountName.ReadOnly = True
                        cboAccountType.Enabled = False
                        grpNormalBalance.Enabled = False
                        chkMandatoryAccount.Enabled = False
                        chkAgencyRequired.Enabled = False
                        btnOK.Visible = False
                        btnCancel.Text = CloseCaption
                    End If
            End Select

        Catch ex As Exception

            Throw ex
        End Try

    End Sub

    ''' <summary>
    ''' If the dictionary returns no items, the combo stays unbound and empty, so Verify will report
    ''' Account Type as missing.
    ''' </summary>
    Private Sub LoadAccountTypes()

        Dim lstAccountTypes As LocalCache.DictionaryListItems
        Try
            'get list of values
            lstAccountTypes = LocalCache.Dictionary.GetList(LocalCache.Dictionary.DictionaryCategoryEnum.FinancialAccountType, False, False)

            'Populate the combo box
            With cboAccountType
                If lstAccountTypes.Count > 0 Then
                    lstAccountTypes.Sort("Description", SortDirection.Ascending)
                    ' Giving the combo its own BindingContext keeps its current position
                    ' independent of any other control bound through the form's context.
                    .BindingContext = New BindingContext
                    .ValueMember = "ExternalID"
                    .DisplayMember = "Description"
                    .DataSource = lstAccountTypes
                    ' In Add mode nothing is preselected, which leaves the combo text empty until
                    ' the user chooses. In other modes index 0 is only a placeholder that
                    ' Initialize replaces with the account's own type.
                    .SelectedIndex = IIf(FormMode = FormModeTypeEnum.Add, _
                                          -1, 0)
                End If


            End With

        Catch ex As Exception

            Throw ex
        Finally
            lstAccountTypes = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Every failing check adds a rule instead of stopping, so the user sees all problems at once.
    ''' The Finally block throws FormVerificationException whenever at least one rule was added. An
    ''' unexpected exception, such as a code too large for CInt, is turned into a rule in the Catch,
    ''' so it also reaches the caller as a verification failure. The isAdd parameter is not read;
    ''' the mode comes from mFormMode.
    ''' </summary>
    Private Sub Verify(Optional ByVal isAdd As Boolean = False)
        Dim oRules As New DRALENIA.BPDS.Rules
        Dim oTranslator As Translator = New Translator
        Dim lstNaturalAccounts As NaturalAccounts
        Dim oNaturalAccount As NaturalAccount

        Try
            'clear any existing error halos
            ClearHalo()


            With oRules

                ' first validations are to ensure that the user entered the required fields
                If txtNaturalAccountCode.Text.Trim.Equals(System.String.Empty) Then
                    .Add(Rule.LevelTypeEnum.ErrorMessage, mResourceManager.GetString(10032D) _
                            .Replace("{Control Label}", "Natural Account Code"), _
                            String.Empty, CType(txtNaturalAccountCode.Tag, String))
                ElseIf mFormMode = FormModeTypeEnum.Add Then
                    '/Check if the account code already exists.
                    ' get list of Natural Accounts
                    lstNaturalAccounts = New NaturalAccounts
                    oTranslator.fromXML(ServiceInstance.FinancialServices.GetAllNaturalAccounts, lstNaturalAccounts)
                    'Check the returned list
                    If lstNaturalAccounts.Count > 0 Then
                        For Each oNaturalAccount In lstNaturalAccounts
                            If oNaturalAccount.NaturalAccountCode = CInt(txtNaturalAccountCode.Text.Trim) Then
                                .Add(Rule.LevelTypeEnum.ErrorMessage, mResourceManager.GetString(10373D), String.Empty, _
                                        CType(txtNaturalAccountCode.Tag, String))
                                Exit For
                            End If
                        Next
                    End If

                    If Val(txtNaturalAccountCode.Text) < MinNaturalAccountCodeValue Then
                        .Add(Rule.LevelTypeEnum.ErrorMessage, mResourceManager.GetString(10374D) _
                             .Replace("{control}", "Natural Account Code"), _
                             String.Empty, CType(txtNaturalAccountCode.Tag, String))
                    End If
                End If
                If txtNaturalAccountName.Text.Trim.Equals(System.String.Empty) Then
                    .Add(Rule.LevelTypeEnum.ErrorMessage, mResourceManager.GetString(10032D) _
                          .Replace("{Control Label}", "Natural Account Name"), _
                          String.Empty, CType(txtNaturalAccountName.Tag, String))
                End If
                ' Checks the displayed text rather than SelectedValue, so an empty text caused by
                ' SelectedIndex -1 counts as no selection.
                If cboAccountType.Text.Equals(System.String.Empty) Then
                    .Add(Rule.LevelTypeEnum.ErrorMessage, mResourceManager.GetString(10122D) _
                         .Replace("{Control Label}", "Account Type"), _
                         String.Empty, CType(cboAccountType.Tag, String))
                End If
                If Not radDebit.Checked And Not radCredit.Checked Then
                    .Add(Rule.LevelTypeEnum.ErrorMessage, mResourceManager.GetString(10122D) _
                         .Replace("{Control Label}", "Normal Balance"), _
                         String.Empty, CType(grpNormalBalance.Tag, String))
                End If
            End With

        Catch ex As Exception
            'add any error to the error provider
            oRules.Add(Rule.LevelTypeEnum.ErrorMessage, ex.Message, String.Empty, String.Empty)
            Exit Sub

        Finally
            oTranslator = Nothing
            'check rules for existing error(s)
            If oRules.Count > 0 Then
                Throw New FormVerificationException(oRules)
            End If
        End Try

    End Sub

#End Region

#Region "Event Handlers"

    Private Sub frmNaturalAccount_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.Cursor = Cursors.WaitCursor

        'Set Help File
        Me.HelpProvider1.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory & HelpIntegration.GetHelpPath(HelpIntegration.MainExecutableEnum.wic, HelpIntegration.MainExecutableModeEnum.Normal)


        Try
            Me.Initialize()
        Catch ex As Exception
            Me.HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    Private Sub frmNaturalAccount_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        mResourceManager = Nothing
    End Sub

    ''' <summary>
    ''' The form is disposed directly rather than given a DialogResult, so only a successful save in
    ''' btnOK reports OK.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Cursor = Cursors.WaitCursor

        Try
            Me.Dispose()
        Catch ex As Exception
            Me.HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Verify throws before any object is touched, so on invalid input the account is left
    ''' unchanged and the Catch finds no snapshot to restore.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Me.Cursor = Cursors.WaitCursor

        Dim oTranslator As New Translator
        Dim xml As String
        Dim originalXml As String = String.Empty

        Try
            'verify data entered
            Me.Verify()

            If mFormMode = FormModeTypeEnum.Add Then
                ' Only Add builds a new object. In Edit the caller's own instance is updated in
                ' place and then refreshed from the service reply, or restored if the save fails.
                mSelectedNaturalAccount = New NaturalAccount
                mSelectedNaturalAccount.NaturalAccountCode = CInt(txtNaturalAccountCode.Text)
            Else
                ' Snapshots the caller's account before it is overwritten. If the object's own
                ' Verify, serialization or the save fails, the Catch rebuilds the account from
                ' this XML.
                oTranslator.toXML(mSelectedNaturalAccount, originalXml)
            End If

            With mSelectedNaturalAccount
                ' assign the form data to the object
                .NaturalAccountName = txtNaturalAccountName.Text.Trim
                .FinancialAccountTypeCode = CType(cboAccountType.SelectedValue, String)
                .NormalAccountBalanceCode = IIf(radDebit.Checked, DebitCode, CreditCode)
                .IsMandatoryAccount = chkMandatoryAccount.Checked
                .IsAgencyRequired = chkAgencyRequired.Checked
            End With


            'Verify data
            mSelectedNaturalAccount.Verify()

            'translate object to xml
            xml = String.Empty
            oTranslator.toXML(mSelectedNaturalAccount, xml)

            'call service to save the changes
            oTranslator.fromXML(ServiceInstance.FinancialServices.SaveNaturalAccount(xml), mSelectedNaturalAccount)

            ' Setting DialogResult on a modal form closes it, and the caller receives OK only on
            ' this path.
            Me.DialogResult = DialogResult.OK

        Catch ex As Exception
            ' In Add mode originalXml stays empty, so the new object is kept as built. In Edit
            ' mode the caller's instance is restored before the error is shown.
            If Not originalXml Is Nothing AndAlso originalXml.Length > 0 Then
                oTranslator.fromXML(originalXml, mSelectedNaturalAccount)
            End If
            Me.HandleException(ex, Me.Text)
        Finally
            oTranslator = Nothing
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Keystrokes failing the numeric check are marked handled and never reach the box, which keeps
    ''' the later CInt and Val conversions working on digits.
    ''' </summary>
    Private Sub txtNaturalAccountCode_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNaturalAccountCode.KeyPress

        'allow numbers only
        e.Handled = Not Common.Utilities.IsNumericCharacter(Asc(e.KeyChar))

    End Sub

    ''' <summary>
    ''' Keystrokes failing the character check are marked handled and dropped from the name box.
    ''' </summary>
    Private Sub txtNaturalAccountName_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNaturalAccountName.KeyPress

        'validate address
        e.Handled = Not Common.Utilities.IsAddressValid(Asc(e.KeyChar))

    End Sub

#End Region

End Class
