' Presents a dialog where the user picks an active fund and an accounting period for the fund
' budget spreadsheet, and the caller reads the choice back through the read-only properties. On
' load it fills both combo boxes from the financial service: funds are filtered to class code "A"
' and sorted by name, and periods are padded to a fixed width. OK runs Verify, which throws a
' FormVerificationException listing each empty selection, and sets DialogResult to OK only when
' nothing is missing. Cancel disposes the form without setting a result.
Imports WIC.Common.ResourceManager
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.Windows.Forms
Imports ReportingUtilities = DRALENIA.BPDS.Reporting
Imports DRALENIA.BPDS.Reporting
Imports WIC.WindowsReporting
Imports DRALENIA.BPDS

Public Class frmGenerateFundBudget
#Region "Constants"
    Private Const Title As String = "Generate Fund Budget Spreadsheet"
#End Region
#Region "Class Level Variables"
    Private mResourceManager As WIC.Common.ResourceManager
    Private mAccountingPeriod As String
    Private mFundID As Integer
    Private mFundName As String
#End Region
    Public Sub New()
        InitializeComponent()
    End Sub
#Region "Class Specific Properties"
    Public ReadOnly Property AccountingPeriod() As String
        Get
            ' Removing "/" from a padded seven-character entry leaves six characters, with the
            ' month in positions 0–1 and the year in 2–5. These are reordered year-first, so this
            ' relies on the padding done in LoadAccountingPeriods, or Substring would fail.
            mAccountingPeriod = IIf(cboAccountingPeriod.SelectedIndex >= 0, cboAccountingPeriod.Text.Replace("/", String.Empty).Trim, String.Empty)
            If mAccountingPeriod <> String.Empty Then
                mAccountingPeriod = mAccountingPeriod.Substring(2, 4) + mAccountingPeriod.Substring(0, 2)
            End If
            Return mAccountingPeriod
        End Get
    End Property
    Public ReadOnly Property FundID() As Integer
        Get
            ' SelectedValue holds the bound FundId, and 0 stands for no selection.
            mFundID = IIf(cboFund.SelectedIndex >= 0, CType(cboFund.SelectedValue, Integer), 0)
            Return mFundID
        End Get
    End Property
    Public ReadOnly Property FundName() As String
        Get
            mFundName = IIf(cboFund.SelectedIndex >= 0, cboFund.Text.Trim, String.Empty)
            Return mFundName
        End Get
    End Property
#End Region
#Region "Private Methods"
    Private Sub LoadFunds()
        Dim objTranslator As New Translator
        Dim objFunds As WIC.FinancialManagement.Funds
        Dim objAgencies As WIC.Utilities.Agencies
        Dim objFilters As Filters

        Try
            objFunds = New WIC.FinancialManagement.Funds
            objAgencies = New WIC.Utilities.Agencies
            ' The Translator deserializes the service's XML result into the empty Funds
            ' collection.
            objTranslator.fromXML(WIC.ServiceAgents.ServiceInstance.FinancialServices.GetAllFunds, objFunds)
            If objFunds.Count > 0 Then
                objFilters = New Filters
                ' Only funds whose FundClassCode equals "A" are offered.
                objFilters.Add(New Filter("FundClassCode", OperatorType.Equal, "A"), ComparerType.And)

                ' Now get the fund specific data
                objFunds = objFunds.Search(objFilters)

                ' Sort the collection
                objFunds.Sort("FundName", SortDirection.Ascending)

                'Bind the fund list to the combo box
                With Me.cboFund
                    ' A fresh BindingContext keeps this combo's current position from being shared
                    ' with other controls bound to the same collection.
                    .BindingContext = New BindingContext()
                    .DataSource = objFunds
                    .ValueMember = "FundId"
                    .DisplayMember = "FundName"
                    ' No fund is preselected, so the user must choose one before Verify will pass.
                    .SelectedIndex = -1
                End With
            End If

        Catch exc As Exception
            Throw exc
        End Try

    End Sub
    Private Sub LoadAccountingPeriods()
        Dim objTranslator As New Translator
        Dim arrStr() As String
        Dim strAccountingPeriods As String
        Dim intIndex As Integer

        Try
            Me.cboAccountingPeriod.Items.Clear()
            strAccountingPeriods = String.Empty
            ' The service returns a single comma-separated string, which is deserialized into
            ' strAccountingPeriods.
            objTranslator.fromXML(WIC.ServiceAgents.ServiceInstance.FinancialServices.GetSortedAccountingPeriods("D"), strAccountingPeriods)
            arrStr = strAccountingPeriods.Split(",")
            If arrStr.Length > 0 Then
                For intIndex = 0 To arrStr.Length - 1
                    If arrStr(intIndex).Trim <> String.Empty Then
                        ' Blank entries from trailing commas are skipped, and left-padding with
                        ' zeros gives every period the seven-character layout that
                        ' AccountingPeriod expects.
                        cboAccountingPeriod.Items.Add(arrStr(intIndex).Trim.PadLeft(7, "0"))
                    End If
                Next
            End If

        Catch exc As Exception
            Throw exc
        Finally
            objTranslator = Nothing
        End Try
    End Sub
    ''' <summary>
    ''' Collects a rule for each empty combo, using resource message 10122 with the control's label
    ''' substituted and the control's Tag attached. The Finally block throws all rules together,
    ''' including any unexpected error message, so the caller sees one exception.
    ''' </summary>
    Private Sub Verify()
        Dim objRules As New Rules

        Try

            ClearHalo()

            If Me.cboFund.Text.Equals(String.Empty) Then
                objRules.Add(Rule.LevelTypeEnum.Error, mResourceManager.GetString(10122D).Replace("{Control Label}", lblFund.Text), "", CStr(cboFund.Tag))
            End If

            If Me.cboAccountingPeriod.Text.Equals(String.Empty) Then
                objRules.Add(Rule.LevelTypeEnum.Error, mResourceManager.GetString(10122D).Replace("{Control Label}", lblAccountingPeriod.Text), "", CStr(cboAccountingPeriod.Tag))
            End If
        Catch exc As Exception
            objRules.Add(Rule.LevelTypeEnum.Error, exc.Message, "", "")
        Finally
            If objRules.Count > 0 Then
                Throw New FormVerificationException(objRules)
            End If
        End Try
    End Sub
#End Region
#Region "Form Specific Event Code"
    Private Sub frmGenerateFundBudget_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Cursor = Cursors.WaitCursor

        HelpProvider1.HelpNamespace = WIC.Common.HelpIntegration.GetHelpPath(WIC.Common.HelpIntegration.MainExecutableEnum.FinancialManagement, WIC.Common.HelpIntegration.MainExecutableModeEnum.Internal)

        Try
            Me.Text = Title
            mResourceManager = New WIC.Common.ResourceManager
            Me.Icon = mResourceManager.GetIcon(4126D)

            LoadFunds()
            LoadAccountingPeriods()

        Catch exc As Exception
            ' Load failures are reported, but the form still opens with whatever lists were
            ' filled.
            HandleException(exc, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub
    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Me.Cursor = Cursors.WaitCursor
        Try

            Verify()
            ' Reached only when Verify does not throw, and setting the result closes the modal
            ' dialog.
            Me.DialogResult = DialogResult.OK

        Catch exc As Exception
            HandleException(exc, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub
    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Cursor = Cursors.WaitCursor
        Try

            ' The form is disposed rather than given a Cancel result, so the caller's DialogResult
            ' stays whatever it was before.
            Me.Dispose()

        Catch exc As Exception
            HandleException(exc, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub
#End Region
End Class
