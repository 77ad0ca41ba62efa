''' <summary>
''' Dialog that collects the inputs for a statement: a federal fiscal year, a through accounting
''' period, a certifying officer name and a telephone number. The caller reads these back through
''' read-only properties once the user confirms. On load, the form limits the fiscal year to the
''' current and prior fiscal year and lists the periods in fiscal order from October to September.
''' Pressing OK runs Verify, which checks the entries against each other, the system clock and
''' process control data from the system services. DialogResult becomes OK only when Verify returns
''' without throwing.
''' </summary>
Public Class frmGenerateFNS798Statement
    Inherits DRALENIA.BPDS.Windows.Forms.Form

    ''' <summary>
    ''' Supplies the message text for the required-field and telephone-length rules; each message's
    ''' label placeholder is replaced with the matching control's label.
    ''' </summary>
    Private mResourceManager As New WIC.Common.ResourceManager

    Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
    End Sub

    ''' <summary>
    ''' Same as the default constructor, but also sets the window title to the given caption.
    ''' </summary>
    Sub New(ByVal caption As String)
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        Me.Text = caption
    End Sub

#Region " Public Properties "

    Public ReadOnly Property FiscalYear() As Integer
        Get
            ' Parses the up-down control's text as a 16-bit integer, so an empty or non-numeric
            ' text throws here rather than returning zero.
            Return Convert.ToInt16(Me.nudFederalFiscalYear.Text)
        End Get
    End Property

    Public ReadOnly Property ThroughAccoutingPeriod() As Integer
        Get
            ' Builds a YYYYMM number for the chosen month. October to December belong to the
            ' calendar year before the fiscal year, so fiscal year 2024 with period 10 gives
            ' 202310, while period 3 gives 202403. This makes the result comparable with the
            ' YYYYMM values in Verify.
            If Convert.ToInt16(Me.cboThroughAccountingPeriod.SelectedValue) >= 10 Then
                Return (Convert.ToInt16(Me.nudFederalFiscalYear.Text) - 1).ToString & Convert.ToString(Me.cboThroughAccountingPeriod.SelectedValue).PadLeft(2, "0"c)
            Else
                Return Convert.ToInt16(Me.nudFederalFiscalYear.Text).ToString & Convert.ToString(Me.cboThroughAccountingPeriod.SelectedValue).PadLeft(2, "0"c)
            End If
        End Get
    End Property

    Public ReadOnly Property CertifyingOfficer() As String
        Get
            Return Me.txtNameOfOfficer.Text
        End Get
    End Property

    Public ReadOnly Property Telephone() As String
        Get
            ' Raw mode returns only the typed characters without the mask literals, so a complete
            ' number reads as ten digits.
            Return Me.umeTelephone.GetText(Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw).Trim
        End Get
    End Property

#End Region

#Region " Event Handlers "

    Private Sub frmGenerateFNS798Statement_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' The fiscal year range must be set before the user can pick a period; both lists feed
            ' the ThroughAccoutingPeriod calculation.
            LoadFiscalYears()
            LoadAccountingPeriods()
            Me.HelpProvider1.HelpNamespace = WIC.Common.HelpIntegration.GetHelpPath(WIC.Common.HelpIntegration.MainExecutableEnum.FinMgt, WIC.Common.HelpIntegration.MainExecutableModeEnum.Standard)
        Catch ex As Exception
            Me.HandleException(ex, Me.Text)
        End Try
    End Sub

    Private Sub txtNameOfOfficer_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNameOfOfficer.KeyPress
        Try
            ' Swallows any keystroke that the shared utilities do not class as numeric, alphabetic
            ' or special, so only those characters reach the officer name box.
            e.Handled = Not (WIC.Common.Utilities.IsNumericCharacter(AscW(e.KeyChar)) Or _
                             WIC.Common.Utilities.IsAlphaCharacter(AscW(e.KeyChar)) Or _
                             WIC.Common.Utilities.IsSpecialCharacters(AscW(e.KeyChar)))
        Catch ex As Exception
            Me.HandleException(ex, Me.Text)
        End Try
    End Sub

    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Me.Cursor = Cursors.WaitCursor

        Try
            ' Verify throws when any rule fails, which skips the next line and leaves DialogResult
            ' unset; the failures go to HandleException instead.
            Me.Verify()
            Me.DialogResult = DialogResult.OK
        Catch ex As Exception
            Me.HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = DialogResult.Cancel
    End Sub

#End Region

#Region "Private methods"

    Private Sub LoadFiscalYears()
        Try
            Dim fiscalYear As Integer = 0
            fiscalYear = WIC.Common.Utilities.GetCurrentFiscalYear
            ' If no current fiscal year is returned, the up-down keeps its designer range and
            ' text.
            If fiscalYear > 0 Then
                Me.nudFederalFiscalYear.Minimum = fiscalYear - 1
                Me.nudFederalFiscalYear.Maximum = fiscalYear
                Me.nudFederalFiscalYear.Text = fiscalYear.ToString
            End If
        Catch ex As Exception
            Me.HandleException(ex, Me.Text)
        End Try
    End Sub

    Private Sub LoadAccountingPeriods()
        Dim key As Integer
        Dim items As WIC.Common.KeyValuePairCollection
        Dim i As Integer
        Dim boundary As Integer

        items = New WIC.Common.KeyValuePairCollection

        ' Start with October.
        boundary = 10
        ' The first loop adds October to December and the second adds January to September. The
        ' keys are the month numbers as text, so the combo's SelectedValue is the calendar month,
        ' not the list position.
        i = boundary
        Do While i <= 12
            key = i
            items.Add(New WIC.Common.KeyValuePair(key.ToString, Microsoft.VisualBasic.MonthName(i)))
            i += 1
        Loop

        For i = 1 To boundary - 1
            key = i
            items.Add(New WIC.Common.KeyValuePair(key.ToString, Microsoft.VisualBasic.MonthName(i)))
        Next

        With Me.cboThroughAccountingPeriod
            ' A fresh BindingContext keeps this combo's current position independent of any other
            ' control bound to the same list.
            .BindingContext = New BindingContext
            .ValueMember = "Key"
            .DisplayMember = "Value"
            .DataSource = items
            ' Starts with no period selected, so Verify's required-field check forces the user to
            ' choose one.
            .SelectedIndex = -1
        End With

    End Sub

    Private Sub Verify()
        Dim rules As New DRALENIA.BPDS.Rules
        Try
            ' Clears markers from a previous attempt so that only the rules found in this pass are
            ' shown.
            Me.ClearHalo()
            If Me.nudFederalFiscalYear.Text.Trim = String.Empty Then
                rules.Add(New DRALENIA.BPDS.Rule(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, _
                                                              Me.mResourceManager.GetString(10041).Replace("{Control Label}", Me.lblFederalFiscalYear.Text), "", CType(Me.nudFederalFiscalYear.Tag, String)))
            End If
            If Me.cboThroughAccountingPeriod.SelectedIndex = -1 Then
                rules.Add(New DRALENIA.BPDS.Rule(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, _
                                                              Me.mResourceManager.GetString(10041).Replace("{Control Label}", Me.lblThroughAccountingPeriod.Text), "", CType(Me.cboThroughAccountingPeriod.Tag, String)))
            End If
            ' An empty telephone is allowed. A partly filled one needs at least ten raw
            ' characters.
            If Me.umeTelephone.GetText(Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw).Trim = String.Empty Then
            ElseIf Me.umeTelephone.GetText(Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw).Trim.Length < 10 Then
                rules.Add(New DRALENIA.BPDS.Rule(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, _
                                                              Me.mResourceManager.GetString(10202).Replace("{control label}", Me.lblTelephone.Text), "", CType(Me.umeTelephone.Tag, String)))
            End If

            Dim translator As New DRALENIA.BPDS.DataAccess.Translator
            Dim controlInfo As New WIC.Utilities.ProcessControl

            Dim certifiedAccountingPeriod As Integer

            ' Deserializes the process control record into controlInfo. Each later month-end check
            ' depends on its fields being filled.
            translator.fromXML(WIC.ServiceAgents.ServiceInstance.SystemServices.GetProcessControlInfo, CType(controlInfo, DRALENIA.BPDS.BusinessObject))
            Dim hasError As Boolean = False
            If controlInfo.CurrentMonthEndDateYYYYMM.Trim.Length = 0 Then
                hasError = True
            ElseIf controlInfo.FederalStartMMDD.Length = 0 Then

                hasError = True
            ElseIf controlInfo.FederalStopMMDD.Length = 0 Then

                hasError = True
            ElseIf controlInfo.CloseMonthEndDateYYYYMM.Length = 0 Then

                hasError = True
            ElseIf controlInfo.NextMonthEndDateYYYYMM.Length = 0 Then

                hasError = True
            End If

            If hasError Then
                rules.Add(New DRALENIA.BPDS.Rule(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, _
                                          "Error encountered retrieving process control content.  Please see the System Administrator.", _
                                          "", ""))
                ' Leaving here still runs the Finally block, so this single rule is thrown
                ' together with any field rules already collected.
                Exit Sub
            End If

            If Me.FiscalYear < 0 Then
                rules.Add(New DRALENIA.BPDS.Rule(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, _
                                         WIC.Common.ResourceManager.GetString(10603, Me.lblFederalFiscalYear.Text), _
                                         "", CType(Me.nudFederalFiscalYear.Tag, String)))
            Else
                ' Accepts only years within one of the current calendar year; in 2024 that means
                ' 2023 through 2025.
                If Me.FiscalYear < (Date.Now.Year - 1) Or Me.FiscalYear > (Date.Now.Year + 1) Then
                    rules.Add(New DRALENIA.BPDS.Rule(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, _
                                             WIC.Common.ResourceManager.GetString(10081, Me.lblFederalFiscalYear.Text), _
                                             "", CType(Me.nudFederalFiscalYear.Tag, String)))
                Else
                    If Len(Me.cboThroughAccountingPeriod.Text) > 0 Then
                        ' Today's year and month as YYYYMM; in May 2024 this is 202405. A through
                        ' period later than this is rejected.
                        certifiedAccountingPeriod = Convert.ToInt16(Date.Now.Year).ToString & Convert.ToString(Date.Now.Month).PadLeft(2, "0"c)
                        If Me.ThroughAccoutingPeriod > certifiedAccountingPeriod Then
                            rules.Add(New DRALENIA.BPDS.Rule(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, _
                                                           WIC.Common.ResourceManager.GetString(10612, Me.lblThroughAccountingPeriod.Text, "current month"), _
                                                           "", CType(Me.cboThroughAccountingPeriod.Tag, String)))
                        Else
                            Dim monthEndControlDate As Double
                            ' The month-end value is converted from its YYYYMM text so it can be
                            ' compared numerically with the requested period.
                            monthEndControlDate = controlInfo.CurrentMonthEndDateYYYYMM

                            ' Only check if the accounting period being requested is ahead of CurrentMonthEndDateYYYYMM.
                            If Me.ThroughAccoutingPeriod > monthEndControlDate Then
                                rules.Add(New DRALENIA.BPDS.Rule(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, _
                                                           "End of Month has not run for one or more accounting periods chosen for the fiscal year being reported.", _
                                                            "", CType(Me.cboThroughAccountingPeriod.Tag, String)))
                            End If
                        End If
                    End If
                End If
            End If
        Catch ex As Exception
            ' Any unexpected failure is turned into a rule, so callers always receive a
            ' FormVerificationException rather than the raw exception.
            rules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, ex.Message, "", "")
        Finally
            'Adding error back to throw exception
            If rules.Count > 0 Then
                ' Throws every collected rule at once, so the user sees all the problems from one
                ' press of OK.
                Throw New DRALENIA.BPDS.FormVerificationException(rules)
            End If
        End Try
    End Sub

#End Region

End Class
