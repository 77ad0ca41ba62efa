' Prints a rebate invoice and its cover letter for one supplier and accounting period, or reprints
' them when built with the reprint flag. On load the period combo is filled from the financial
' service. OK runs Verify, which throws a FormVerificationException if a required input is
' missing, and then ShowReport. ShowReport checks for an invoice already in that period, asks for
' confirmation, sends the infant counts and mail reference to the service, then fetches and prints
' both reports. Callers set SupplierId and InvoiceId before OK is pressed, because ShowReport
' passes both fields to the service.
#Region " Namespaces "


#End Region

Option Explicit On

Public Class frmPrintRebateInvoice
    Inherits DRALENIA.BPDS.Windows.Forms.Form

#Region " Variables "

    ''' <summary>
    ''' Holds the chosen period as year then month, e.g. combo text with month at characters 0-1 and
    ''' year at 3-6 becomes the four year digits followed by the two month digits. It is set by
    ''' ShowReport before its confirmation checks.
    ''' </summary>
    Private mSelectedAccountingPeriod As String
    ''' <summary>
    ''' Reset to 0 at the start of each ShowReport. It keeps the service's invoice ID only in
    ''' adjustment mode and is passed to UpdateNumberBreastfed.
    ''' </summary>
    Private mPreviousInvoiceID As Integer
    Private mInvoiceId As Integer
    Private mSupplierId As Integer

#End Region

#Region " Constructors "

    Public Sub New()
        MyBase.New()
        '//
        '// Required for Windows Form Designer support.
        '//
        InitializeComponent()
        '//
        '// Add any initialization after the InitializeComponent() call
        '//
    End Sub

    ''' <summary>
    ''' The adjustment checkbox is shown only for a first print. A reprint hides it, so the user
    ''' cannot toggle it.
    ''' </summary>
    Public Sub New(ByVal isreprint As Boolean)
        'This call is for the common form for print and reprint invoice
        MyBase.New()
        '//
        '// Required for Windows Form Designer support.
        '//
        InitializeComponent()


        If isreprint = False Then
            Me.Text = "Print Rebate Invoice"
            chkAdjustment.Visible = True
        Else
            Me.Text = "Reprint Rebate Invoice"
            chkAdjustment.Visible = False
        End If

    End Sub

#End Region

#Region " Properties and Methods"
#Region "Properties"
    Public ReadOnly Property SelectedAccountingPeriod() As String
        Get
            Return mSelectedAccountingPeriod
        End Get
    End Property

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

#End Region

#Region "Methods"


    Private Sub LoadAccountingPeriods()
        Dim translator As New DRALENIA.BPDS.DataAccess.Translator

        Try
            Dim sortedAccountingPeriods As String = String.Empty
            Dim accountingPeriods() As String
            Dim counter As Integer

            ' The service returns XML, which the translator turns into one comma-separated string
            ' of periods. Blank entries left by stray commas are skipped below.
            translator.fromXML(WIC.ServiceAgents.ServiceInstance.FinancialServices().GetSortedAccountingPeriods("D"), sortedAccountingPeriods)
            accountingPeriods = sortedAccountingPeriods.Split(New Char() {","c})
            If accountingPeriods.Length > 0 Then
                For counter = 0 To accountingPeriods.Length - 1
                    If accountingPeriods(counter).Trim <> String.Empty Then
                        ' A six-character entry is padded to "0" plus the entry, giving a
                        ' two-digit month. ShowReport relies on this, because it reads the month
                        ' at 0-1 and the year at 3-6.
                        If accountingPeriods(counter).Trim.Length < 7 Then
                            cboAccountingPeriod.Items.Add("0" + accountingPeriods(counter).Trim)
                        Else
                            cboAccountingPeriod.Items.Add(accountingPeriods(counter).Trim)
                        End If
                    End If
                Next
            End If
        Catch ex As Exception
            Throw ex
        Finally
            translator = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Collects one error Rule per missing input and raises them together from Finally. The caller
    ''' therefore gets a single exception listing every problem. Later Focus calls override earlier
    ''' ones, so the last empty text box ends up focused. The period combo is checked but never
    ''' focused.
    ''' </summary>
    Private Sub Verify()
        Dim rules As New DRALENIA.BPDS.Rules
        Dim resourceMgr As New WIC.Common.ResourceManager
        Try
            ClearHalo()
            If cboAccountingPeriod.SelectedIndex = -1 Then
                rules.Add(New DRALENIA.BPDS.Rule(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, resourceMgr.GetString(10041D).Replace("{Control Label}", lblAccountingPeriod.Text), String.Empty, cboAccountingPeriod.Tag))
            End If
            If txtNumberOfBreastFedInfants.Text.Trim = String.Empty Then
                rules.Add(New DRALENIA.BPDS.Rule(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, resourceMgr.GetString(10032D).Replace("{Control Label}", lblNumberOfBreastFedInfants.Text), String.Empty, txtNumberOfBreastFedInfants.Tag))
                Call txtNumberOfBreastFedInfants.Focus()
            End If
            If txtNumberOfNonBreastFedInfants.Text.Trim = String.Empty Then
                rules.Add(New DRALENIA.BPDS.Rule(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, resourceMgr.GetString(10032D).Replace("{Control Label}", lblNumberOfNonBrestFedInfants.Text), String.Empty, txtNumberOfNonBreastFedInfants.Tag))
                Call txtNumberOfNonBreastFedInfants.Focus()
            End If
            If txtExpressMailReference.Text.Trim = String.Empty Then
                rules.Add(New DRALENIA.BPDS.Rule(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, resourceMgr.GetString(10032D).Replace("{Control Label}", lblExpressMailReference.Text), String.Empty, txtExpressMailReference.Tag))
                Call txtExpressMailReference.Focus()
            End If
        Catch ex As Exception
            ' An unexpected error becomes a rule as well, so it reaches btnOK_Click through the
            ' same verification exception.
            rules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, ex.Message, String.Empty, String.Empty)
        Finally
            If rules.Count > 0 Then
                Throw New DRALENIA.BPDS.FormVerificationException(rules)
            End If
            resourceMgr = Nothing
        End Try
    End Sub

    Private Sub ShowReport()
        Dim resourceMgr As New WIC.Common.ResourceManager
        Dim authManager As New WIC.[Shared].Security.AuthenticationManager
        Dim translator As DRALENIA.BPDS.DataAccess.Translator
        Const invokedFrom As Integer = 0 'Client = 0 , NONE =-1, Vendor =1
        Dim invoiceID As Long = 0
        Dim reportData As WIC.Reporting.ReportData
        Dim ReportDataCoverLetter As WIC.Reporting.ReportData
        Dim rebateInvoiceCoverLetterReport As WIC.FinancialManagement.RebateInvoiceLetterReportDefinition
        Dim rebateInvoiceReport As WIC.FinancialManagement.RebateInvoiceReportDefinition
        Dim reportHeading As String
        Dim CheckVendor As Boolean = False
        Dim selectedPeriodYear As Integer
        Dim selectedPeriodMonth As Integer
        Dim isNew As String

        Me.Cursor = Cursors.WaitCursor

        Try
            mPreviousInvoiceID = 0

            ' CInt throws if the combo text is not in the padded form. The Catch below then
            ' handles it, and nothing is sent to the service.
            selectedPeriodYear = CInt(Me.cboAccountingPeriod.Text.Substring(3, 4))
            selectedPeriodMonth = CInt(Me.cboAccountingPeriod.Text.Substring(0, 2))
            WIC.ServiceAgents.ServiceInstance.FinancialServices().CheckForPreviousInvoiceThisPeriod(Me.mSupplierId, invoiceID, selectedPeriodMonth, selectedPeriodYear)

            mSelectedAccountingPeriod = Me.cboAccountingPeriod.Text.Substring(3, 4) & Me.cboAccountingPeriod.Text.Substring(0, 2)


            ' Compares the stored year-month string with one rebuilt from the parsed integers,
            ' with the month padded back to two digits. On a match without adjustment, message
            ' 10488 is shown and printing stops. On a match with adjustment, the invoice ID from
            ' the service is kept.
            If mSelectedAccountingPeriod.Equals(selectedPeriodYear & selectedPeriodMonth.ToString.PadLeft(2, "0"c)) Then
                ' means invoice already exist for the selected accounting period.
                If chkAdjustment.Checked = False Then
                    MsgBox(resourceMgr.GetString(10488D), MsgBoxStyle.Exclamation)
                    Exit Sub
                Else
                    mPreviousInvoiceID = CInt(invoiceID)
                End If
            End If
            ' Adjustment mode is allowed only when that comparison matched; otherwise message
            ' 10487 is shown and the sub exits.
            If chkAdjustment.Checked = True And Not mSelectedAccountingPeriod.Equals(selectedPeriodYear & selectedPeriodMonth.ToString.PadLeft(2, "0"c)) Then
                MsgBox(resourceMgr.GetString(10487D), MsgBoxStyle.Exclamation)
                Exit Sub
            End If

            If chkAdjustment.Checked Then
                ' The adjustment prompt shows the previous invoice ID in place of the label token.
                ' No is the default button, so Enter declines.
                If MsgBox(resourceMgr.GetString(10493D).Replace("{Control Label}", mPreviousInvoiceID), MsgBoxStyle.YesNo Or MsgBoxStyle.Question Or MsgBoxStyle.DefaultButton2, Me.Text) = MsgBoxResult.Yes Then
                    CheckVendor = True
                End If
            Else
                CheckVendor = True
            End If

            If CheckVendor Then
                ' Every path must pass this second confirmation. Declining either prompt leaves
                ' DialogResult unset, so the dialog stays open.
                If MsgBox(resourceMgr.GetString(10486D), MsgBoxStyle.YesNo Or MsgBoxStyle.Question Or MsgBoxStyle.DefaultButton2, Me.Text) = MsgBoxResult.Yes Then
                    If chkAdjustment.Checked = False Then
                        ' A normal print always sends 0 as the previous invoice ID, whatever the
                        ' checks above stored.
                        mPreviousInvoiceID = 0
                    End If

                    translator = New DRALENIA.BPDS.DataAccess.Translator

                    ' Verify only checks that the counts are not empty. Non-numeric text throws at
                    ' CInt here, before the update is sent. The update call is made before either
                    ' report is fetched, so a failure while fetching or printing comes after it.
                    WIC.ServiceAgents.ServiceInstance.FinancialServices().UpdateNumberBreastfed(Me.mSupplierId, mPreviousInvoiceID, CInt(Me.txtNumberOfBreastFedInfants.Text.ToString), CInt(Me.txtNumberOfNonBreastFedInfants.Text.ToString), Me.txtExpressMailReference.Text.Trim, Me.mSelectedAccountingPeriod, authManager.CurrentUser.UserId.Trim, Me.chkAdjustment.Checked, Me.mInvoiceId)
                    reportHeading = WIC.LocalCache.BusinessRules.GetReportHeading

                    translator = New DRALENIA.BPDS.DataAccess.Translator
                    isNew = String.Empty

                    reportData = New WIC.Reporting.ReportData
                    ' The invoice and the cover letter are requested with the same period, counts,
                    ' reference and heading. An empty isNew string is passed for both.
                    translator.fromXML(WIC.ServiceAgents.ServiceInstance.FinancialServices().GetRebateInvoiceReportData(CType(invokedFrom, WIC.Common.InvokedFromTypeEnum), Me.mInvoiceId, Me.SelectedAccountingPeriod, CInt(Me.txtNumberOfBreastFedInfants.Text.ToString), CInt(Me.txtNumberOfNonBreastFedInfants.Text.ToString), Me.txtExpressMailReference.Text.Trim, reportHeading, isNew), CType(reportData, Object))

                    translator = New DRALENIA.BPDS.DataAccess.Translator

                    ReportDataCoverLetter = New WIC.Reporting.ReportData
                    translator.fromXML(WIC.ServiceAgents.ServiceInstance.FinancialServices().GetPrintCoverLetterReportData(CType(invokedFrom, WIC.Common.InvokedFromTypeEnum), Me.mInvoiceId, Me.SelectedAccountingPeriod, CInt(Me.txtNumberOfBreastFedInfants.Text.ToString), CInt(Me.txtNumberOfNonBreastFedInfants.Text.ToString), Me.txtExpressMailReference.Text.Trim, reportHeading, isNew), CType(ReportDataCoverLetter, Object))

                    rebateInvoiceReport = New WIC.FinancialManagement.RebateInvoiceReportDefinition(reportData.GetReportData, reportData.GetReportParameters)
                    rebateInvoiceCoverLetterReport = New WIC.FinancialManagement.RebateInvoiceLetterReportDefinition(ReportDataCoverLetter.GetReportData, ReportDataCoverLetter.GetReportParameters)
                    ' The invoice goes to the report printer in landscape and the letter goes to
                    ' the letter printer in portrait, one copy each without duplex.
                    WIC.Windows.Reporting.ReportManager.SendReportToPrinter(rebateInvoiceReport, WIC.[Shared].Settings.PrinterType.Report, 1, WIC.Reporting.PaperOrientation.Landscape, WIC.Reporting.DuplexSetting.None)
                    WIC.Windows.Reporting.ReportManager.SendReportToPrinter(rebateInvoiceCoverLetterReport, WIC.[Shared].Settings.PrinterType.Letter, 1, WIC.Reporting.PaperOrientation.Portrait, WIC.Reporting.DuplexSetting.None)

                    ' Set only after both reports were sent, which signals success to a caller
                    ' showing this form modally.
                    Me.DialogResult = DialogResult.OK
                End If
            End If

        Catch ex As Exception
            ' ShowReport handles its own errors here, so btnOK_Click's Catch only sees the
            ' exception thrown by Verify.
            MyBase.HandleException(ex, Text)
        Finally
            resourceMgr = Nothing
            translator = Nothing
            authManager = Nothing
            Me.Cursor = Cursors.Default
        End Try
    End Sub

#End Region
#End Region

    Private Sub frmPrintRebateInvoice_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Cursor = Cursors.WaitCursor
        ' The help file path is the application base directory joined with the Financial
        ' Management help path.
        Me.HelpProvider1.HelpNamespace = System.AppDomain.CurrentDomain.BaseDirectory & WIC.Common.HelpIntegration.GetHelpPath(WIC.Common.HelpIntegration.MainExecutableEnum.FinancialManagement, WIC.Common.HelpIntegration.MainExecutableModeEnum.Normal)
        Try
            Call LoadAccountingPeriods()
        Catch ex As Exception
            Call MyBase.HandleException(ex, Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub


    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            ' Verify throws when input is missing, which skips ShowReport and goes to the Catch
            ' below.
            Call Verify()
            ShowReport()
        Catch ex As Exception
            Call MyBase.HandleException(ex, Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Try
            Me.Dispose()
        Catch ex As Exception
            Call MyBase.HandleException(ex, Text)
        End Try
    End Sub

    Private Sub txtExpressMailReference_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtExpressMailReference.KeyPress
        Try
            ' Setting Handled discards any key whose character code IsFilePathValid rejects. The
            ' reference text box therefore only accepts characters that function allows.
            e.Handled = Not WIC.Common.Utilities.IsFilePathValid(AscW(e.KeyChar))
        Catch ex As Exception
            Call MyBase.HandleException(ex, Text)
        End Try
    End Sub

End Class
