' Edits one financial account's code, name and fund links through a checked list of funds.
' Initialize loads all funds sorted by name into clbFunds, so list item i is mFunds(i). Outside
' Add mode it also loads the account's stored links and ticks the matching funds. On OK,
' btnOK_Click validates the input and builds or updates the account, then brings the links in line
' with the ticks. It sends both as XML in one SaveFinancialAccount call and reads the returned
' account back into SelectedFinancialAccount.
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess
Imports WIC.Common
Imports WIC.FinancialManagement
Imports WIC.Windows.Common

''' <summary>
''' Add, view or edit dialog for one financial account and the funds it belongs to. The caller sets
''' FormMode, and SelectedFinancialAccount for View and Edit, before showing it. It closes with
''' DialogResult.OK only after the financial service has saved the account with its fund links.
''' </summary>
Public Class frmFinancialAccount

#Region " Declarations "
    ''' <summary>
    ''' Used as the base of the caption, with "Add " or "Edit " put in front according to FormMode.
    ''' </summary>
    Private Const Title As String = "Financial Account"
    ''' <summary>
    ''' Replaces the Cancel button text in View mode, where OK is hidden.
    ''' </summary>
    Private Const CloseCaption As String = "Close"

    ''' <summary>
    ''' Outside Add mode the caller supplies it, while btnOK_Click creates it in Add mode. After a
    ''' save it holds the account translated from the service's reply.
    ''' </summary>
    Private mSelectedFinancialAccount As FinancialAccount
    ''' <summary>
    ''' Read by Initialize during Load, so it must be set before the dialog is shown.
    ''' </summary>
    Private mFormMode As FormModeTypeEnum
    Private mResourceManager As ResourceManager
    ''' <summary>
    ''' Sorted by FundName before clbFunds is filled, which keeps list index and collection index
    ''' equal for the tick loops.
    ''' </summary>
    Private mFunds As Funds
    ''' <summary>
    ''' The fund links stored for the account when the dialog opened; empty in Add mode.
    ''' </summary>
    Private mFundFinancialAccounts As FundFinancialAccounts
#End Region

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

#Region " Properties "
    Public Property SelectedFinancialAccount() As FinancialAccount
        Get
            Return mSelectedFinancialAccount
        End Get
        Set(ByVal Value As FinancialAccount)
            mSelectedFinancialAccount = Value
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
    Private Sub Initialize()
        Dim translator As New Translator
        Dim index As Integer

        mResourceManager = New ResourceManager
        Me.Icon = mResourceManager.GetIcon(4126D)

        mFunds = New Funds
        translator.fromXML(WIC.ServiceAgents.ServiceInstance.FinancialServices().GetAllFunds, mFunds)
        ' Must run before the list is filled, or the list order and mFunds order would differ.
        mFunds.Sort("FundName", SortDirection.Ascending)
        For index = 0 To mFunds.Count - 1
            clbFunds.Items.Add(mFunds(index).FundName)
        Next

        ' Created in every mode, so in Add mode IndexOfFundLink finds nothing and every ticked
        ' fund becomes a new link.
        mFundFinancialAccounts = New FundFinancialAccounts
        Select Case mFormMode
            Case FormModeTypeEnum.Add
                Me.Text = "Add " & Title
                txtFinancialAccountCode.Text = String.Empty
                txtFinancialAccountName.Text = String.Empty

            Case Else
                ' Covers Edit and View, where the code becomes read-only because it identifies the
                ' account whose links are fetched and saved.
                Me.Text = IIf(mFormMode = FormModeTypeEnum.Edit, "Edit " & Title, Title)
                With mSelectedFinancialAccount
                    txtFinancialAccountCode.Text = CStr(.FinancialAccountCode)
                    txtFinancialAccountCode.ReadOnly = True
                    txtFinancialAccountCode.TabStop = False
                    txtFinancialAccountName.Text = .FinancialAccountName

                    translator = New Translator
                    ' Fetches only the links stored for this account's code.
                    translator.fromXML(WIC.ServiceAgents.ServiceInstance.FinancialServices().GetFundFinancialAccounts(.FinancialAccountCode), mFundFinancialAccounts)
                End With

                ' Ticks each fund the account is already linked to.
                For index = 0 To mFunds.Count - 1
                    clbFunds.SetItemChecked(index, IndexOfFundLink(mFunds(index).FundId) >= 0)
                Next

                ' View mode leaves nothing editable and no way to save.
                If mFormMode = FormModeTypeEnum.View Then
                    txtFinancialAccountName.ReadOnly = True
                    clbFunds.Enabled = False
                    btnOK.Visible = False
                    btnCancel.Text = CloseCaption
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Searches the links one by one by FundId and returns the first match, or -1 when there is
    ''' none.
    ''' </summary>
    Private Function IndexOfFundLink(ByVal fundId As Integer) As Integer
        Dim index As Integer

        For index = 0 To mFundFinancialAccounts.Count - 1
            If mFundFinancialAccounts(index).FundId = fundId Then
                Return index
            End If
        Next
        Return -1
    End Function

    ''' <summary>
    ''' Code (a whole number) and name are required; every failure is raised together.
    ''' </summary>
    Private Sub Verify()
        ' A failure inside the checks is also collected as a rule, so every problem surfaces as
        ' one FormVerificationException thrown from Finally.
        Dim rules As New Rules

        Try
            ClearHalo()

            If txtFinancialAccountCode.Text.Trim.Length = 0 Then
                rules.Add(Rule.LevelTypeEnum.Error, mResourceManager.GetString(10032D).Replace("{Control Label}", lblFinancialAccountCode.Text), "", CStr(txtFinancialAccountCode.Tag))
            ElseIf Not IsNumeric(txtFinancialAccountCode.Text.Trim) OrElse txtFinancialAccountCode.Text.Trim.IndexOfAny(New Char() {"."c, ","c, "-"c}) >= 0 Then
                rules.Add(Rule.LevelTypeEnum.Error, mResourceManager.GetString(10043D).Replace("{Control Label}", lblFinancialAccountCode.Text), "", CStr(txtFinancialAccountCode.Tag))
            End If
            If txtFinancialAccountName.Text.Trim.Length = 0 Then
                rules.Add(Rule.LevelTypeEnum.Error, mResourceManager.GetString(10032D).Replace("{Control Label}", lblFinancialAccountName.Text), "", CStr(txtFinancialAccountName.Tag))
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
    Private Sub frmFinancialAccount_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Cursor = Cursors.WaitCursor

        HelpProvider1.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory & HelpIntegration.GetHelpPath(HelpIntegration.MainExecutableEnum.FinancialManagement, HelpIntegration.MainExecutableModeEnum.Normal)

        Try
            Initialize()
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Try
            ' Closes the dialog without sending anything to the service.
            Me.Dispose()
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' Links for newly ticked funds are added and links for cleared funds are deleted; the account
    ''' and its links are saved together.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Dim translator As New Translator
        Dim accountXml As String = String.Empty
        Dim fundLinksXml As String = String.Empty
        Dim fundLink As FundFinancialAccount
        Dim linkIndex As Integer
        Dim index As Integer

        Me.Cursor = Cursors.WaitCursor
        Try
            ' Verify throws before anything is changed, so the dialog stays open with the input
            ' intact.
            Verify()

            ' Only Add takes the code from the text box; in Edit the loaded code is kept.
            If mFormMode = FormModeTypeEnum.Add Then
                mSelectedFinancialAccount = New FinancialAccount
                mSelectedFinancialAccount.FinancialAccountCode = CInt(txtFinancialAccountCode.Text.Trim)
            End If
            mSelectedFinancialAccount.FinancialAccountName = txtFinancialAccountName.Text.Trim
            ' The account's own Verify runs after the name is set, and a failure reaches
            ' HandleException without saving.
            mSelectedFinancialAccount.Verify()

            ' Compares each tick with the stored links. For example, with links to funds A and B,
            ' ticking B and C and clearing A deletes A's link, adds C and keeps B.
            For index = 0 To mFunds.Count - 1
                ' Looked up again on each pass, so the index is never left stale by an earlier Add
                ' or Delete.
                linkIndex = IndexOfFundLink(mFunds(index).FundId)
                If clbFunds.GetItemChecked(index) Then
                    If linkIndex < 0 Then
                        fundLink = New FundFinancialAccount
                        fundLink.FundId = mFunds(index).FundId
                        fundLink.FinancialAccountCode = mSelectedFinancialAccount.FinancialAccountCode
                        mFundFinancialAccounts.Add(fundLink)
                    End If
                ElseIf linkIndex >= 0 Then
                    mFundFinancialAccounts.Delete(linkIndex)
                End If
            Next

            translator.toXML(mSelectedFinancialAccount, accountXml)
            translator = New Translator
            translator.toXML(mFundFinancialAccounts, fundLinksXml)

            ' One call saves the account and its links together, and the returned XML replaces the
            ' account so the caller sees the saved version.
            accountXml = WIC.ServiceAgents.ServiceInstance.FinancialServices().SaveFinancialAccount(accountXml, fundLinksXml)
            translator = New Translator
            translator.fromXML(accountXml, mSelectedFinancialAccount)

            ' Setting DialogResult closes the modal dialog; an exception skips this line and keeps
            ' the dialog open.
            Me.DialogResult = DialogResult.OK
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            translator = Nothing
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub txtFinancialAccountCode_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFinancialAccountCode.KeyPress
        ' Drops each typed character that IsNumericCharacter rejects. Pasted text bypasses
        ' KeyPress, so Verify still checks the code.
        e.Handled = Not WIC.Common.Utilities.IsNumericCharacter(AscW(e.KeyChar))
    End Sub

    Private Sub frmFinancialAccount_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        ' Drops the references to the resource manager and the fund list when the dialog closes.
        mResourceManager = Nothing
        mFunds = Nothing
    End Sub
#End Region

End Class
