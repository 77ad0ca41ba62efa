' Reuses the add-income form to edit an existing IncomeItem. On load it marks the form as edit
' mode, tags the child controls and fills the frequency-specific fields from IncomeItem. Any
' unknown frequency code is reported through HandleException. Each recalculation rebuilds the
' private working item from the controls and shows its FrequencyAmount. On OK the recalculated
' item, with the chosen proof of income, replaces IncomeItem only if Verify passes. Cancel leaves
' IncomeItem untouched.
Imports WIC.Utilities
Imports WIC.Shared.Security
Imports WIC.Participant
Imports WIC.LocalCache

Public Class frmEditIncomeLineItem
    Inherits frmAddIncomeLineItem

    ''' <summary>
    ''' Working item filled from the controls by CalculateTotalAmountPerMonth; it becomes IncomeItem
    ''' only after a successful OK.
    ''' </summary>
    Private myIncomeItem As New IncomeItem

    Private Const Dollar As String = "$"
    Private Const FormatedAmount As String = "0000.00"

    ''' <summary>
    ''' Uses frequency codes "0" to "5", the same codes CalculateTotalAmountPerMonth puts in the
    ''' radio button tags. For each code, the matching radio's click handler is detached while the
    ''' radio and its fields are set, then reattached.
    ''' </summary>
    Private Sub OnFormLoad()

        With IncomeItem
            Select Case .FrequencyCode
                Case "0" 'Hourly
                    RemoveHandler radHourly.Click, AddressOf radHourly_CheckedChanged
                    radHourly.Checked = True
                    txtHoursPerWeek.Text = .HoursPerWeek.ToString
                    txtAmountPerHour.Text = CType(.Amount, String)
                    txtNumberOfWeeksHourly.Text = .Duration.ToString
                    txtHoursPerWeek.Focus()
                    AddHandler radHourly.Click, AddressOf radHourly_CheckedChanged
                Case "1"  'Weekly
                    RemoveHandler radWeekly.Click, AddressOf radWeekly_Click
                    radWeekly.Checked = True
                    txtNumberOfWeeksWeekly.Text = .Duration.ToString
                    txtAmountPerWeek.Text = CType(.Amount, String)
                    txtNumberOfWeeksWeekly.Focus()
                    AddHandler radWeekly.Click, AddressOf radWeekly_Click
                Case "2"  'Monthly
                    RemoveHandler radMonthly.Click, AddressOf radMonthly_Click
                    txtNumberOfMonths.Text = .Duration.ToString
                    txtAmountPerMonth.Text = CType(.Amount, String)
                    radMonthly.Checked = True
                    txtNumberOfMonths.Focus()
                    AddHandler radMonthly.Click, AddressOf radMonthly_Click
                Case "3"  'Biweekly
                    RemoveHandler radBiweekly.Click, AddressOf radBiweekly_Click
                    txtNumberOfPeriods.Text = .Duration.ToString
                    txtAmountPerPeriod.Text = CType(.Amount, String)
                    radBiweekly.Checked = True
                    txtNumberOfPeriods.Focus()
                    AddHandler radBiweekly.Click, AddressOf radBiweekly_Click
                Case "4"  'Semimonthly
                    RemoveHandler radsemimonthly.Click, AddressOf radsemimonthly_Click
                    txtNumberOfPeriods.Text = .Duration.ToString
                    txtAmountPerPeriod.Text = CType(.Amount, String)
                    radsemimonthly.Checked = True
                    txtNumberOfPeriods.Focus()
                    AddHandler radsemimonthly.Click, AddressOf radsemimonthly_Click
                ' Yearly income has no duration field, so only the amount is loaded.
                Case "5"  'Yearly
                    RemoveHandler radYearly.Click, AddressOf radYearly_Click
                    txtAmountPerYear.Text = CType(.Amount, String)
                    radYearly.Checked = True
                    txtAmountPerYear.Focus()
                    AddHandler radYearly.Click, AddressOf radYearly_Click
                ' Reached from the load handler's Try, so an unknown code is shown through
                ' HandleException and the remaining fields stay unloaded.
                Case Else
                    Throw New Exception("Invalid frequency")
            End Select

            ' Runs after the fields are filled so the total label reflects the loaded values.
            CalculateTotalAmountPerMonth()

            PopulateProofOfIncome()
            If Not .ProofOfIncome Is Nothing Then
                cboProofOfIncome.SelectedValue = .ProofOfIncome
            End If
            SetControl()
        End With

    End Sub


    ''' <summary>
    ''' The tags are reset on every call so each radio carries its frequency code. The amount is
    ''' taken only when numeric. The duration is skipped when empty or a lone ".", which would fail
    ''' the Integer conversion. Hours per week falls back to 0. For example, FrequencyAmount 1234.5
    ''' displays as "$1,234.50".
    ''' </summary>
    Protected Overrides Sub CalculateTotalAmountPerMonth()
        radHourly.Tag = "0" 'Hourly
        radWeekly.Tag = "1" 'Weekly
        radMonthly.Tag = "2" 'Monthly
        radBiweekly.Tag = "3" 'Biweekly
        radsemimonthly.Tag = "4" 'Semimonthly
        radYearly.Tag = "5" 'Yearly
        Try
            With myIncomeItem
                .FrequencyCode = GetFrequencyCode()
                If Not .FrequencyCode Is Nothing Then
                    If IsNumeric(GetLineItemAmount(.FrequencyCode)) = True Then
                        .Amount = CType(GetLineItemAmount(.FrequencyCode), Decimal)
                    End If
                    If GetDuration(.FrequencyCode) <> String.Empty AndAlso GetDuration(.FrequencyCode) <> "." Then
                        .Duration = CType(GetDuration(.FrequencyCode), Integer)
                    End If
                End If
                '---need this data for calculation----
                If IsNumeric(txtHoursPerWeek.Text.Trim) = True Then
                    .HoursPerWeek = CType(txtHoursPerWeek.Text.Trim, Integer)
                Else
                    .HoursPerWeek = 0
                End If
                '--------------------------------------
                lblTotalAmountPerMonthVal.Text = .FrequencyAmount.ToString("$#,##0.00")
            End With
        Catch ex As Exception
            MyBase.HandleException(ex, Me.Text)
        End Try
    End Sub

    Protected Overrides Sub frmAddIncomeLineItem_Load(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Cursor = Cursors.WaitCursor
        Try
            mFormMode = Common.FormModeTypeEnum.EditMode
            Me.Text = Me.InitialEditWindowTitle
            For Each c As Control In Me.Controls
                TagChildControls(c)
            Next
            OnFormLoad()
            ' GetIncomeViewFrequency 12 means per month and 1 per year; any other value is
            ' labelled per week.
            If BusinessRules.GetIncomeViewFrequency = 12 Then ' monthly
                lblTotalAmtPerMonthText.Text = "Total Amount per Month"
            ElseIf BusinessRules.GetIncomeViewFrequency = 1 Then ' yearly
                lblTotalAmtPerMonthText.Text = "Total Amount per Year"
            Else ' weekly
                lblTotalAmtPerMonthText.Text = "Total Amount per Week"
            End If
        Catch ex As Exception
            MyBase.HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' The total is recomputed first so myIncomeItem matches the controls at the moment OK is
    ''' pressed.
    ''' </summary>
    Protected Overrides Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Cursor = Cursors.WaitCursor
        Dim originalItem As IncomeItem = IncomeItem
        Dim originalProofOfIncome As String = IncomeItem.ProofOfIncome
        Try
            Me.CalculateTotalAmountPerMonth()
            If cboProofOfIncome.SelectedValue IsNot Nothing Then
                ' Set on IncomeItem before Verify; the original value is restored if Verify throws.
                IncomeItem.ProofOfIncome = cboProofOfIncome.SelectedValue.ToString()
                myIncomeItem.ProofOfIncome = cboProofOfIncome.SelectedValue.ToString()
            End If
            MyBase.Verify()
            IncomeItem = myIncomeItem
            Me.DialogResult = DialogResult.OK
        Catch ex As Exception
            ' Runs for any exception, not only from Verify. The form then stays open because
            ' DialogResult is never set.
            originalItem.ProofOfIncome = originalProofOfIncome
            MyBase.HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Discards myIncomeItem; IncomeItem keeps the values it had when the form opened.
    ''' </summary>
    Protected Overrides Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.DialogResult = DialogResult.Cancel
    End Sub

End Class
