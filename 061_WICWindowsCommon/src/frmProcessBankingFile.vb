' Lets the user pick a site and a payment file date, then asks the batch process service agent to
' process the bank file for them. Loading sets up help and fills the site combo box. The OK button
' first runs the validation, which throws when a field is missing. It then passes the choices and
' the current staff member's name to the service, shows the returned message and closes the form
' on success.
Imports System.Security.Principal
Imports WIC.Common
Imports WIC.Shared.Security

Public Class frmProcessBankingFile
    Inherits DRALENIA.BPDS.Windows.Forms.Form
#Region "Constructor"
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call.
        Icon = ResourceManager.Icons(ResourceManager.IconResourceLocatorTypeEnum.EditMenu)
    End Sub
#End Region

#Region "Form Level methods"
#Region "Form Events"
    Private Sub frmProcessBankingFile_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        HelpProvider1.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory + HelpIntegration.GetHelpPath(HelpIntegration.MainExecutableEnum.WIC, HelpIntegration.MainExecutableModeEnum.Administration)
        HelpProvider1.SetHelpKeyword(Me, "99400")
        ' Pressing help opens topic 99400 by its topic ID in the help file under the application's
        ' base directory.
        Me.HelpProvider1.SetHelpNavigator(Me, HelpNavigator.TopicId)

        LoadSiteList()
    End Sub
    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Try
            ' When a rule is broken this throws, so the service is never called and the Catch
            ' reports the broken rules instead.
            VerifyOKToProcess()

            Dim response As MsgBoxStyle
            Dim selectedSite As String = cboSiteName.SelectedItem.ToString
            ' The validation guarantees the value is not DBNull before this conversion.
            Dim selectedPayFileDate As Date = CDate(uccPaymentFileDate.Value)
            Dim msg As String = _
                ServiceAgents.Instance.BatchProcessServicesAgent.BankFileProcess(selectedSite, selectedPayFileDate, response, ApplicationManager.CurrentStaffMember.Identity.Name)

            MsgBox(msg, response, Me.Text)
            ' The form closes only when the style has the Information bit (64), so a Critical (16)
            ' result keeps the form open for another try.
            If (response And MsgBoxStyle.Information) > 0 Then
                Me.Close()
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub
#End Region

#Region "Form Methods"
    Private Sub LoadSiteList()
        Try
            Dim lstSiteList As List(Of String) = ServiceAgents.Instance.BatchProcessServicesAgent.GetSiteList
            cboSiteName.Items.Clear()
            For Each sSiteName As String In lstSiteList
                cboSiteName.Items.Add(sSiteName)
            Next
            ' Default the site selection
            Select Case lstSiteList.Count
                Case 0
                    ' In the event of no sites, do not let the user pick one (they didn't pick zero)
                    cboSiteName.Enabled = False
                Case 1
                    ' In the event of only one site, do not let the user pick it
                    cboSiteName.Enabled = False
                    cboSiteName.SelectedIndex = 0
                    cboSiteName.SelectedIndex = 0

                Case Else
                    ' otherwise let the pick the site
            End Select
        Catch ex As Exception
            ' A failure caused by a missing configuration file is wrapped in a clearer message,
            ' and the original is kept as the inner exception.
            If Not ex.InnerException Is Nothing AndAlso ex.InnerException.Data.Contains("ConfigFileName") Then
                ex = New Exception(ResourceManager.EditStrings(ResourceManager.EditErrorMessagesTypeEnum.FileImportExportConfigNotFound), ex)
            End If

            HandleException(ex, Me.Text)
            ' The form closes when the site list cannot be loaded.
            Me.Close()
        End Try
    End Sub
#End Region

#Region "Validation"
    Private Function VerifyOKToProcess() As Boolean
        Try
            ClearHalo()
            ' Clearing first keeps rules from an earlier click out of this check.
            mRulesBroken.Clear()

            '-- Site Name must be entered
            If cboSiteName.SelectedItem Is Nothing OrElse cboSiteName.SelectedItem.ToString = "" Then
                AddRuleForEditing(ResourceManager.EditErrorMessagesTypeEnum.FieldRequired, cboSiteName, , , lblSite.Text)
            End If
            '-- Payment File Date must be entered
            If IsDBNull(uccPaymentFileDate.Value) Then
                AddRuleForEditing(ResourceManager.EditErrorMessagesTypeEnum.FieldRequired, uccPaymentFileDate, , , lblPayFileDate.Text)
            End If
        Catch ex As Exception
            ' An unexpected error during the checks becomes a warning rule, so it is still
            ' reported through the verification exception below.
            mRulesBroken.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Warning, ex.Message)
        Finally
            ' This runs after both the checks and the Catch, so any broken rule is thrown,
            ' whatever its source.
            If mRulesBroken.Count > 0 Then
                Throw CType(New DRALENIA.BPDS.FormVerificationException(mRulesBroken), DRALENIA.BPDS.FormVerificationException)
            End If
        End Try
    End Function
#End Region
#End Region
End Class
