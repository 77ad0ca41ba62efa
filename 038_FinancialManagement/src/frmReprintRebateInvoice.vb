' Reprints a rebate invoice together with its cover letter. On load, the form fills the invoice
' number from InvoiceId and, when the stored invoice record is found, fills the breastfed count,
' the non-breastfed count and the express mail reference. Pressing OK checks that all four fields
' are filled in. It then asks the financial service for invoice report data and letter report data
' using the same inputs, loads each XML result into a ReportData, and sends both reports to the
' report printer. InvoiceId must be set before the form is shown, because the Load handler reads
' it.
Imports WIC.FinancialManagement.RebateInvoice
Imports DRALENIA.BPDS.DataAccess
Imports WIC.Reporting
Imports WIC.FinancialManagement
Imports DRALENIA.BPDS
''' -----------------------------------------------------------------------------
''' Project	 : FinancialManagement   
''' Class	 : frmReprintRebateInvoice
''' 
''' -----------------------------------------------------------------------------
''' <summary>
''' This is the Print Rebate Invoice form
''' </summary>
''' <remarks>
''' </remarks>
''' -----------------------------------------------------------------------------
Partial Public Class frmReprintRebateInvoice
    Inherits DRALENIA.BPDS.Windows.Forms.Form

    ''' <summary>
    ''' Holds the invoice to reprint. The Load handler reads it both to show the invoice number and
    ''' to look up the stored record.
    ''' </summary>
    Private mInvoiceId As Integer
    Private mSupplierId As Integer

    Public Property InvoiceId() As Integer
        Get
            Return mInvoiceId
        End Get
        Set(ByVal Value As Integer)
            mInvoiceId = Value
        End Set
    End Property


    Public Property SupplierId() As Integer
        Get
            Return mSupplierId
        End Get
        Set(ByVal Value As Integer)
            mSupplierId = Value
        End Set
    End Property


    'If any validation fails, throw a FormVerificationException with all broken business rules.
    Private Sub Verify()
        ' Gathers every broken rule, so that one exception reports all the empty fields together
        ' instead of one per attempt.
        Dim oRules As New DRALENIA.BPDS.Rules()
        Dim oResMgr As New WIC.Common.ResourceManager

        Try

            ClearHalo()


            ' Trimming means a field holding only spaces counts as empty. Each failing check moves
            ' the focus, so the last empty field in this order keeps it; for example, if both the
            ' invoice number and the express mail reference are blank, focus ends on the express
            ' mail reference.
            If txtInvoiceNumber.Text.Trim = String.Empty Then
                ' The {Control Label} placeholder in the shared message is replaced with the
                ' field's label text, so each rule names its own field.
                oRules.Add(New Rule(Rule.LevelTypeEnum.Error, oResMgr.GetString(10032D).Replace("{Control Label}", lblInvoiceNumber.Text), "", txtInvoiceNumber.Tag))
                txtInvoiceNumber.Focus()
            End If

            If txtNumberOfBreastFedInfants.Text.Trim = String.Empty Then
                oRules.Add(New Rule(Rule.LevelTypeEnum.Error, oResMgr.GetString(10032D).Replace("{Control Label}", lblNumberOfBreastFedInfants.Text), "", txtNumberOfBreastFedInfants.Tag))
                txtNumberOfBreastFedInfants.Focus()
            End If


            If txtNumberOFNonBreastFedInfants.Text.Trim = String.Empty Then
                oRules.Add(New Rule(Rule.LevelTypeEnum.Error, oResMgr.GetString(10032D).Replace("{Control Label}", lblNumberOfNonBrestFedInfants.Text), "", txtNumberOFNonBreastFedInfants.Tag))
                txtNumberOFNonBreastFedInfants.Focus()
            End If

            If txtExpressMailReference.Text.Trim = String.Empty Then
                oRules.Add(New Rule(Rule.LevelTypeEnum.Error, oResMgr.GetString(10032D).Replace("{Control Label}", lblExpressMailReference.Text), "", txtExpressMailReference.Tag))
                txtExpressMailReference.Focus()
            End If


        Catch ex As Exception

            ' An unexpected error becomes an error rule, so it reaches the caller through the same
            ' FormVerificationException as the validation failures.
            oRules.Add(Rule.LevelTypeEnum.Error, ex.Message, "", "")

        Finally

            ' The throw sits in Finally, so it runs both after the checks and after a caught
            ' error. With no rules, the method simply returns.
            If oRules.Count > 0 Then
                Throw New DRALENIA.BPDS.FormVerificationException(oRules)
            End If

        End Try
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Me.Cursor = Cursors.WaitCursor

        Dim oReportData As New WIC.Reporting.ReportData
        Dim oDefinition As WIC.FinancialManagement.RebateInvoiceReportDefinition
        Dim oLetterReportData As New WIC.Reporting.ReportData
        Dim oLetterDefinition As WIC.FinancialManagement.RebateInvoiceLetterReportDefinition

        Try

            ' On any empty field, Verify throws and control jumps to the Catch, so nothing is
            ' fetched or printed.
            Verify()

            Dim ReportHeading As String = WIC.LocalCache.BusinessRules.GetReportHeading()

            Dim Translator As Translator = New Translator()
            Dim ErrMsg As String = String.Empty
            oReportData = New WIC.Reporting.ReportData

            ' CInt throws on text that is not a number, and the Catch below handles that. The
            ' service's XML is loaded into oReportData. The letter request below passes identical
            ' inputs, so the invoice and the letter carry the same figures.
            Translator.fromXML(WIC.ServiceAgents.ServiceInstance.FinancialServices.GetRebateInvoiceReportData(0, CInt(txtInvoiceNumber.Text.Trim), String.Empty, CInt(txtNumberOfBreastFedInfants.Text.ToString), CInt(txtNumberOFNonBreastFedInfants.Text.ToString), txtExpressMailReference.Text.Trim, ReportHeading, ErrMsg), oReportData)

            ' A fresh Translator and ReportData keep the letter data separate from the invoice
            ' data.
            Translator = New Translator
            oLetterReportData = New WIC.Reporting.ReportData
            Translator.fromXML(WIC.ServiceAgents.ServiceInstance.FinancialServices.GetPrintCoverLetterReportData(0, CInt(txtInvoiceNumber.Text.Trim), String.Empty, CInt(txtNumberOfBreastFedInfants.Text.ToString), CInt(txtNumberOFNonBreastFedInfants.Text.ToString), txtExpressMailReference.Text.Trim, ReportHeading, ErrMsg), oLetterReportData)


            oDefinition = New WIC.FinancialManagement.RebateInvoiceReportDefinition(oReportData.GetReportData, oReportData.GetReportParameters)
            oLetterDefinition = New WIC.FinancialManagement.RebateInvoiceLetterReportDefinition(oLetterReportData.GetReportData, oLetterReportData.GetReportParameters)
            ' The invoice prints before the letter, one portrait, single-sided copy each. If this
            ' call throws, the letter is not printed and DialogResult is left unset.
            WIC.Windows.Reporting.ReportManager.SendReportToPrinter(oDefinition, WIC.Shared.Settings.PrinterType.Report, 1, WIC.Reporting.PaperOrientation.Portrait, WIC.Reporting.DuplexSetting.Simplex)
            WIC.Windows.Reporting.ReportManager.SendReportToPrinter(oLetterDefinition, WIC.Shared.Settings.PrinterType.Report, 1, WIC.Reporting.PaperOrientation.Portrait, WIC.Reporting.DuplexSetting.Simplex)
            ' This is reached only after both print calls return, so OK tells the caller that both
            ' documents were sent.
            Me.DialogResult = DialogResult.OK

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try



    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Try
            ' Cancel disposes the form directly rather than setting a DialogResult.
            Me.Dispose()
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try


    End Sub

    Private Sub frmReprintRebateInvoice_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim oRebateInvoice As New WIC.FinancialManagement.DBRebateInvoice

        HelpProvider1.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory & WIC.Common.HelpIntegration.GetHelpPath(WIC.Common.HelpIntegration.MainExecutableEnum.WICWindows, WIC.Common.HelpIntegration.MainExecutableModeEnum.StandAlone)

        Try
            txtInvoiceNumber.Text = mInvoiceId
            oRebateInvoice.InvoiceID = mInvoiceId

            ' When no record is returned, the three detail fields keep their initial contents, and
            ' Verify rejects any that are blank.
            If oRebateInvoice.GetRec() Then
                txtNumberOfBreastFedInfants.Text = oRebateInvoice.NbrBreastfed
                txtNumberOFNonBreastFedInfants.Text = oRebateInvoice.NbrNonBreastfed
                txtExpressMailReference.Text = oRebateInvoice.ExpressMailRef
            End If

        Catch ex As Exception
            HandleException(ex, Me.Text)

        End Try


    End Sub

    Private Sub isNumeric(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNumberOFNonBreastFedInfants.KeyPress, txtNumberOfBreastFedInfants.KeyPress
        Try
            ' Setting Handled discards any key that IsNumericCharacter rejects, which limits
            ' typing in both infant-count boxes. Pasted text does not raise KeyPress, so this
            ' filter does not check it.
            e.Handled = Not WIC.Common.Utilities.IsNumericCharacter(AscW(e.KeyChar))
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try


    End Sub


    Private Sub txtExpressMailReference_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtExpressMailReference.KeyPress
        Try
            ' The express mail reference uses the same key filtering, with IsFilePathValid
            ' deciding which characters are accepted.
            e.Handled = Not WIC.Common.Utilities.IsFilePathValid(AscW(e.KeyChar))
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try


    End Sub
End Class
