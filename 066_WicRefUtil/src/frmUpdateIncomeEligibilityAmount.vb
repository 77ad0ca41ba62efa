' A Windows Forms dialog that adds or edits one income eligibility record, holding a fiscal year,
' a household size and annual, monthly and weekly amounts. The caller may set
' IncomeEligibilityAmount before showing the form, and Load treats a non-null record as an edit
' and fills the controls from it. OK runs Verify, copies the control values into the record,
' serializes it to XML with Translator and sends it to SaveIncomeEligibilityAmount. The response
' is read back into the same record, and any broken rules from the form or the service are raised
' as FormVerificationException and passed to HandleException.
Imports DRALENIA.BPDS.DataAccess
Imports Wic.Common.Framework.MessageLookup
Imports DRALENIA.BPDS.Constants
Imports WIC.ServiceAgents


Public Class frmUpdateIncomeEligibilityAmount
    ''' <summary>
    ''' The record being edited, or null when adding; btnOK_Click creates it when null and then
    ''' overwrites it with the service response.
    ''' </summary>
    Private mIncomeEligibilityAmount As WIC.Participant.IncomeEligibilityAmount
    Private mFormMode As WIC.Windows.Common.FormModeTypeEnum
    Private mResourceManager As WIC.Common.ResourceManager = New WIC.Common.ResourceManager
    Private mbrokenRules As DRALENIA.BPDS.Rules = New DRALENIA.BPDS.Rules
    Private Const WindowTitleForAdd As String = "Add Income Eligibility Amount"
    Private Const WindowTitleForEdit As String = "Edit Income Eligibility Amount"
    Public Property FormMode() As WIC.Windows.Common.FormModeTypeEnum
        Get
            Return mFormMode
        End Get
        Set(ByVal Value As WIC.Windows.Common.FormModeTypeEnum)
            mFormMode = Value
        End Set
    End Property

    Public Property IncomeEligibilityAmount() As WIC.Participant.IncomeEligibilityAmount
        Get
            Return mIncomeEligibilityAmount
        End Get
        Set(ByVal Value As WIC.Participant.IncomeEligibilityAmount)
            mIncomeEligibilityAmount = Value
        End Set
    End Property

    ''' <summary>
    ''' Called only from Load when the record is not null. Year and household size are locked only
    ''' when FormMode is Edit, while the window title depends only on whether the record exists.
    ''' </summary>
    Private Sub InititializeControls()
        If FormMode = WIC.Windows.Common.FormModeTypeEnum.Edit Then
            umeYear.Enabled = False
            umeHouseholdSize.Enabled = False
        End If
        umeYear.Text = mIncomeEligibilityAmount.FiscalYear
        umeHouseholdSize.Text = mIncomeEligibilityAmount.HouseholdSize
        uneAnnual.Text = mIncomeEligibilityAmount.AnnualAmount
        uneMonthly.Text = mIncomeEligibilityAmount.MonthlyAmount
        uneWeekly.Text = mIncomeEligibilityAmount.WeeklyAmount

    End Sub

    ''' <summary>
    ''' Adds one Fail rule for each empty required field, then throws once with all of them, so
    ''' every missing field is reported together and btnOK_Click skips the save. Year is read in Raw
    ''' mask mode, so mask literals alone count as empty.
    ''' </summary>
    Private Sub Verify()
        mbrokenRules.Clear()

        'validate Year
        If umeYear.GetText(Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw).Trim.Length = 0 Then
            mbrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Fail, mResourceManager.GetString(10032D).Replace("{Control Label}", lblFiscalYear.Text), "", umeYear.Tag)
        End If
        'validate household size
        If umeHouseholdSize.Text.Trim.Length = 0 Then
            mbrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Fail, mResourceManager.GetString(10032D).Replace("{Control Label}", lblHouseholdSize.Text), "", umeHouseholdSize.Tag)
        End If

        ' The amount fields are compared with "" untrimmed, unlike the year and household size
        ' checks above.
        If uneAnnual.Text = "" Then
            mbrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Fail, mResourceManager.GetString(10032D).Replace("{Control Label}", lblAnnualAmount.Text), "", uneAnnual.Tag)
        End If
        If uneMonthly.Text = "" Then
            mbrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Fail, mResourceManager.GetString(10032D).Replace("{Control Label}", lblMonthly.Text), "", uneMonthly.Tag)
        End If
        If uneWeekly.Text = "" Then
            mbrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Fail, mResourceManager.GetString(10032D).Replace("{Control Label}", lblWeeklyAmount.Text), "", uneWeekly.Tag)
        End If

        If mbrokenRules.Count > 0 Then
            Throw New DRALENIA.BPDS.FormVerificationException(mbrokenRules)
        End If

    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()

    End Sub

    Private Sub frmUpdateFacility_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Icon = mResourceManager.GetIcon(4127D)
        ' The help file path is built from the application's base directory, one folder up.
        HelpProvider1.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory & "..\help\RefUtil.chm"
        HelpProvider1.SetHelpKeyword(Me, "/RefUtil/Income_Eligibility_Amounts_SCREEN.htm")
        If Not mIncomeEligibilityAmount Is Nothing Then
            Me.Text = WindowTitleForEdit
            InititializeControls()
        Else
            Me.Text = WindowTitleForAdd
        End If
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Dim objectXML As String = String.Empty
        Dim responseXML As String
        Dim translator As New Translator
        Try
            Verify()
            If mIncomeEligibilityAmount Is Nothing Then
                mIncomeEligibilityAmount = New WIC.Participant.IncomeEligibilityAmount
            End If
            mIncomeEligibilityAmount.FiscalYear = umeYear.Text
            mIncomeEligibilityAmount.HouseholdSize = umeHouseholdSize.Text
            mIncomeEligibilityAmount.AnnualAmount = uneAnnual.Value
            mIncomeEligibilityAmount.MonthlyAmount = uneMonthly.Value
            mIncomeEligibilityAmount.WeeklyAmount = uneWeekly.Value

            translator.toXML(mIncomeEligibilityAmount, objectXML)

            responseXML = ServiceInstance.ParticipantServices().SaveIncomeEligibilityAmount(objectXML)

            ' Deserializes into the same object, so values and broken rules from the response
            ' replace the local ones.
            translator.fromXML(responseXML, CType(mIncomeEligibilityAmount, DRALENIA.BPDS.BusinessObject))
            If mIncomeEligibilityAmount.BrokenRules.Count > 0 Then
                Throw New DRALENIA.BPDS.FormVerificationException(mIncomeEligibilityAmount.BrokenRules)
            End If
            ' Setting DialogResult closes a modally shown dialog; when an exception is caught it
            ' stays open for correction.
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Catch ex As Exception
            ' Exception text containing "PK_" after its first character is replaced by resource
            ' message 10375D naming the record type; other exceptions are shown as they are.
            If ex.ToString.IndexOf("PK_") > 0 Then
                HandleException(New Exception(mResourceManager.GetString(10375D).Replace("{Control Label}", "Income Eligibility Amount")), Me.Text)
            Else
                HandleException(ex, Me.Text)
            End If
        End Try

    End Sub

    ''' <summary>
    ''' Fills Monthly only while it is empty. For example, an annual amount of 30000 gives 2500,
    ''' while an annual amount of 5 rounds to 0 through CInt and sets nothing.
    ''' </summary>
    Private Sub uneAnnual_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles uneAnnual.Validating
        If uneMonthly.Text = "" Then
            If uneAnnual.Text <> "" Then
                If CInt(uneAnnual.Value / 12) > 0 Then
                    uneMonthly.Value = CInt(uneAnnual.Value / 12)
                End If
            End If
        End If
    End Sub


    ''' <summary>
    ''' When Weekly is empty and Monthly has text, Weekly is set from the annual amount divided by
    ''' 52. For example, 26000 gives 500.
    ''' </summary>
    Private Sub uneMonthly_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles uneMonthly.Validating
        If uneWeekly.Text = "" Then
            If uneMonthly.Text <> "" Then
                If CInt(uneAnnual.Value / 52) > 0 Then
                    uneWeekly.Value = CInt(uneAnnual.Value / 52)
                End If
            End If
        End If
    End Sub

End Class
