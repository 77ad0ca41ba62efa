' Runs a dialog that records one income line item from a pay amount entered at one of six pay
' frequencies. The radio buttons choose the frequency. SetControl enables that frequency's fields,
' ClearIncomeItems blanks the other fields, and SetDefaultValues fills the duration boxes
' according to the income view frequency from BusinessRules. Almost every edit ends in
' CalculateTotalAmountPerMonth, which copies the active fields into the shared IncomeItem and
' shows its computed FrequencyAmount as the total. On OK the item is recalculated, the proof of
' income is copied over, and Verify collects every broken rule before throwing once, so the dialog
' only closes when nothing failed.
Imports DRALENIA
Imports WIC.Windows.Common
Imports DRALENIA.BPDS.Windows
Imports DRALENIA.BPDS.Windows.Forms
Imports WIC.Common
Imports WIC.Participant
Imports WIC.LocalCache
Imports WIC.LocalCache.BusinessRules

Public Class frmAddIncomeLineItem
  Inherits DRALENIA.BPDS.Windows.Forms.Form

#Region " Windows Form Designer generated code "

  Public Sub New()
    MyBase.New()

    'This call is required by the Windows Form Designer.
    InitializeComponent()

    'Add any initialization after the InitializeComponent() call
  End Sub

#End Region

#Region "Constants"
  Protected Const CurrencyValue As String = "{0:$######}"
  Private Const CurrencyValueWithZero As String = "{0:$0}"
  Private Const InitialWindowTitle As String = "Add Income Line Item"
  Protected Const InitialEditWindowTitle As String = "Edit Income Line Item"
  ''' <summary>
  ''' Limits are kept as strings because they are written straight into text boxes and read back
  ''' with CInt when a ratio is needed.
  ''' </summary>
  Private Const MaximumNumberOfWeeksYearly As String = "52"
  Private Const MaximumNumberOfMonths As String = "12"
  Private Const MinimumNumberOfMonths As String = "1"
  Private Const MaximumNumberOfPeriodsBiWeekly As String = "26"
  Private Const MaximumNumberOfPeriodsSemiMonthly As String = "24"
  Private Const MinimumNumberOfPeriods As String = "1"
  Private Const MaximumNumberOfWeeksMonthly As String = "4"
  Private Const NumberOfPeriodsAtOtherFrequency As String = "2"
  ''' <summary>
  ''' Frequency codes are stored in the radio buttons' Tag and passed to IncomeItem.FrequencyCode;
  ''' they are strings holding the same numbers as pfePayFrequenciesEnumType, so "5" matches the
  ''' implicit Yearly = 5.
  ''' </summary>
  Protected Const HourlyFrequency As String = "0"
  Protected Const WeeklyFrequency As String = "1"
  Protected Const MonthlyFrequency As String = "2"
  Protected Const BiweeklyFrequency As String = "3"
  Protected Const SemiMonthlyFrequency As String = "4"
  Protected Const YearlyFrequency As String = "5"
  Private Const Affidavit As String = "Affidavit"
  Private Const SelfDeclared As String = "Self Declaration"
  Private Const IncomeAmount As String = "IncomeAmount"
#End Region


#Region "Enumerations"
  ''' <summary>
  ''' Yearly has no explicit value and follows Semimonthly, so it is 5, matching YearlyFrequency.
  ''' </summary>
  Private Enum pfePayFrequenciesEnumType
    Hourly = 0
    Weekly = 1
    Monthly = 2
    Biweekly = 3
    Semimonthly = 4
    Yearly
  End Enum
#End Region


#Region "Member Variables"

  ''' <summary>
  ''' Set to AddMode on Load; the field is Protected so derived forms can read or change the mode.
  ''' </summary>
  Protected mFormMode As FormModeTypeEnum
  Private mPayFrequency As Integer
  ''' <summary>
  ''' One collection is reused across Verify calls; Verify clears it first so rules from an earlier
  ''' OK press never linger.
  ''' </summary>
  Private mBrokenRules As New DRALENIA.BPDS.Rules
  Private mResourceManager As WIC.Common.ResourceManager
  Private mIncomeItem As IncomeItem
  ''' <summary>
  ''' Typed as Object, so members such as CurrentIncomeContact are resolved late at run time.
  ''' </summary>
  Private mIncomeCalculator As Object
  Private mProofOfIncomeListItems As DictionaryListItems
  ''' <summary>
  ''' True only while SetDefaultValues runs, so the TextChanged recalculation it triggers by filling
  ''' boxes is suppressed until every default is in place.
  ''' </summary>
  Private mSetDefaultMode As Boolean = False
#End Region


#Region "Constants"
  ''' <summary>
  ''' Decimal duration values written into the disabled duration boxes when the income view
  ''' frequency is 12.
  ''' </summary>
  Private Const NumberOfMonthsHourlyWeekly As Decimal = 4.33D
  Private Const NumberOfMonthsMonthly As Decimal = 1D
  Private Const NumberOfMonthsBiWeekly As Decimal = 2.15D
  Private Const NumberOfMonthsSemiMonthly As Decimal = 2D
  Private Const NumberOfMonthsYearly As Decimal = 12D
  Private Const NumberOfWksHourly As Decimal = 1D
  Private Const NumberOfWksWeekly As Decimal = 1D
#End Region

#Region "Properties"
  ''' <summary>
  ''' The item that CalculateTotalAmountPerMonth fills and btnOK_Click completes; the caller must
  ''' assign it before any field changes, or every recalculation raises through HandleException.
  ''' </summary>
  Public Property IncomeItem() As IncomeItem
    Get
      Return mIncomeItem
    End Get
    Set(ByVal Value As IncomeItem)
      mIncomeItem = Value
    End Set
  End Property

  Public Property IncomeCalculator() As Object
    Get
      Return mIncomeCalculator
    End Get
    Set(ByVal Value As Object)
      mIncomeCalculator = value
    End Set
  End Property

  ''' <summary>
  ''' Returns the first numeric value found, checking hour, week, month, period and year in that
  ''' order. Because ClearIncomeItems blanks the boxes of inactive frequencies, this is normally the
  ''' active frequency's amount. Verify uses it to test for a zero amount.
  ''' </summary>
  Private ReadOnly Property AmountValue() As Double
    Get
      If IsNumeric(txtAmountPerHour.Text.Trim) Then
        Return CDbl((txtAmountPerHour.Text.Trim))
      ElseIf IsNumeric(txtAmountPerWeek.Text.Trim) Then
        Return CDbl((txtAmountPerWeek.Text.Trim))
      ElseIf IsNumeric(txtAmountPerMonth.Text.Trim) Then
        Return CDbl((txtAmountPerMonth.Text.Trim))
      ElseIf IsNumeric(txtAmountPerPeriod.Text.Trim) Then
        Return CDbl((txtAmountPerPeriod.Text.Trim))
      ElseIf IsNumeric(txtAmountPerYear.Text.Trim) Then
        Return CDbl((txtAmountPerYear.Text.Trim))
      End If
      ' Nothing converted to Double is 0, so a form with no numeric amount reads as zero here.
      Return Nothing
    End Get
  End Property

#End Region

  ''' <summary>
  ''' Blanks every amount box except the one for the checked frequency; the duration boxes are left
  ''' for SetDefaultValues to reset. Hourly keeps txtHoursPerWeek, while all other frequencies clear
  ''' it.
  ''' </summary>
  Private Sub ClearIncomeItems()
    If radHourly.Checked = True Then
      txtAmountPerWeek.Text = String.Empty
      txtAmountPerMonth.Text = String.Empty
      txtAmountPerPeriod.Text = String.Empty
      txtAmountPerYear.Text = String.Empty
    ElseIf radMonthly.Checked = True Then
      txtAmountPerHour.Text = String.Empty
      txtHoursPerWeek.Text = String.Empty
      txtAmountPerWeek.Text = String.Empty
      txtAmountPerPeriod.Text = String.Empty
      txtAmountPerYear.Text = String.Empty
    ElseIf radWeekly.Checked = True Then
      txtAmountPerHour.Text = String.Empty
      txtHoursPerWeek.Text = String.Empty
      txtAmountPerMonth.Text = String.Empty
      txtAmountPerPeriod.Text = String.Empty
      txtAmountPerYear.Text = String.Empty
    ElseIf (radBiweekly.Checked = True) Or (radsemimonthly.Checked = True) Then
      txtAmountPerHour.Text = String.Empty
      txtHoursPerWeek.Text = String.Empty
      txtAmountPerWeek.Text = String.Empty
      txtAmountPerMonth.Text = String.Empty
      txtAmountPerYear.Text = String.Empty
    ElseIf radYearly.Checked = True Then
      txtAmountPerHour.Text = String.Empty
      txtHoursPerWeek.Text = String.Empty
      txtAmountPerWeek.Text = String.Empty
      txtAmountPerMonth.Text = String.Empty
      txtAmountPerPeriod.Text = String.Empty
    End If
    ' The total label is always cleared; the next CalculateTotalAmountPerMonth refills it.
    lblTotalAmountPerMonthVal.Text = String.Empty
  End Sub

  ''' <summary>
  ''' Enables only the label and input pairs of the checked frequency. Verify skips disabled fields,
  ''' so this also decides which fields are validated.
  ''' </summary>
  Protected Sub SetControl()

    lblAmtPerHour.Enabled = radHourly.Checked
    txtAmountPerHour.Enabled = radHourly.Checked
    lblHoursPerWk.Enabled = radHourly.Checked
    txtHoursPerWeek.Enabled = radHourly.Checked
    lblNumOfWksHourly.Enabled = radHourly.Checked
    txtNumberOfWeeksHourly.Enabled = radHourly.Checked

    lblAmtPerWeek.Enabled = radWeekly.Checked
    lblNumOfWksWeekly.Enabled = radWeekly.Checked
    txtAmountPerWeek.Enabled = radWeekly.Checked
    txtNumberOfWeeksWeekly.Enabled = radWeekly.Checked

    lblAmtPerMth.Enabled = radMonthly.Checked
    lblNumOfMths.Enabled = radMonthly.Checked
    txtAmountPerMonth.Enabled = radMonthly.Checked
    txtNumberOfMonths.Enabled = radMonthly.Checked

    ' Bi-weekly and semi-monthly share the per-period amount and number-of-periods controls.
    If (radsemimonthly.Checked = True) Or (radBiweekly.Checked = True) Then
      lblAmtPerPeriod.Enabled = True
      lblNumOfPeriods.Enabled = True
      txtAmountPerPeriod.Enabled = True
      txtNumberOfPeriods.Enabled = True
    Else
      lblAmtPerPeriod.Enabled = False
      lblNumOfPeriods.Enabled = False
      txtAmountPerPeriod.Enabled = False
      txtNumberOfPeriods.Enabled = False
    End If

    lblAmtPerYear.Enabled = radYearly.Checked
    txtAmountPerYear.Enabled = radYearly.Checked
  End Sub

  ''' <summary>
  ''' Fills the duration boxes from the income view frequency, then assigns the frequency codes to
  ''' the radio Tags. The Tags must be set before any calculation runs, because GetFrequencyCode
  ''' calls Tag.ToString() on the checked radio button.
  ''' </summary>
  Protected Sub SetDefaultValues()
    ' Each Text assignment below raises TextChanged and so CalculateAmounts; this flag makes those
    ' calls return without touching IncomeItem.
    mSetDefaultMode = True

    ' Branch for a view of 1: durations default to a full year (52 weeks, 12 months, 26 or 24
    ' periods), stay editable only for the checked frequency, and the total is labelled per year.
    If BusinessRules.GetIncomeViewFrequency() = 1 Then
      txtNumberOfWeeksHourly.Enabled = radHourly.Checked
      txtNumberOfWeeksHourly.Text = MaximumNumberOfWeeksYearly
      txtNumberOfWeeksWeekly.Enabled = radWeekly.Checked
      txtNumberOfWeeksWeekly.Text = MaximumNumberOfWeeksYearly
      txtNumberOfMonths.Enabled = radMonthly.Checked
      txtNumberOfMonths.Text = MaximumNumberOfMonths
      lblTotalAmtPerMonthText.Text = "Total Amount per Year"

      If radBiweekly.Checked = True Then
        txtNumberOfPeriods.Enabled = True
        txtNumberOfPeriods.Text = MaximumNumberOfPeriodsBiWeekly
      ElseIf radsemimonthly.Checked = True Then
        txtNumberOfPeriods.Enabled = True
        txtNumberOfPeriods.Text = MaximumNumberOfPeriodsSemiMonthly
      End If

    ElseIf BusinessRules.GetIncomeViewFrequency() = 12 Then
      ' Branch for a view of 12: every duration box is disabled and gets a fixed Decimal, which
      ' Text receives as its string form, for example "4.33" for weeks and "2.15" for bi-weekly
      ' periods.
      txtNumberOfWeeksHourly.Enabled = False
      txtNumberOfWeeksHourly.Text = NumberOfMonthsHourlyWeekly
      txtNumberOfWeeksWeekly.Enabled = False
      txtNumberOfWeeksWeekly.Text = NumberOfMonthsHourlyWeekly
      txtNumberOfMonths.Enabled = False
      txtNumberOfMonths.Text = MinimumNumberOfMonths
      txtNumberOfPeriods.Enabled = False
      If radsemimonthly.Checked = True Then
        txtNumberOfPeriods.Text = NumberOfMonthsSemiMonthly
      Else
        txtNumberOfPeriods.Text = NumberOfMonthsBiWeekly
      End If

    Else
      ' Any other view gets 1 month and "2" periods. For a view of 52 the check below then
      ' overwrites these values.
      txtNumberOfMonths.Enabled = False
      txtNumberOfMonths.Text = MinimumNumberOfMonths
      txtNumberOfPeriods.Enabled = False
      txtNumberOfPeriods.Text = NumberOfPeriodsAtOtherFrequency

    End If

    ' This is a separate If, so it runs after the Else branch above. Weeks become 1 and months
    ' become 1 / 4 = 0.25. Periods become 26 / 52 = 0.5 for bi-weekly, otherwise 24 / 52 ≈ 0.4615,
    ' shown as "0.46".
    If BusinessRules.GetIncomeViewFrequency = 52 Then
      txtNumberOfWeeksHourly.Text = NumberOfWksHourly
      txtNumberOfWeeksWeekly.Text = NumberOfWksWeekly
      ' "/" between two Integers yields a Double in VB, so the quotient keeps its fraction before
      ' it is stored as Decimal.
      Dim numOfMonths As Decimal = CInt(MinimumNumberOfMonths) / CInt(MaximumNumberOfWeeksMonthly)
      txtNumberOfMonths.Text = Math.Round(numOfMonths, 2).ToString()
      If radBiweekly.Checked = True Then
        Dim numOfPeriodsBiWeekly As Decimal = CInt(MaximumNumberOfPeriodsBiWeekly) / CInt(MaximumNumberOfWeeksYearly)
        txtNumberOfPeriods.Text = Math.Round((numOfPeriodsBiWeekly), 2).ToString()
      Else
        ' Also used when neither bi-weekly nor semi-monthly is checked, leaving a semi-monthly
        ' ratio in the shared period box.
        Dim numOfPeriodsSemiMonthly As Decimal = CInt(MaximumNumberOfPeriodsSemiMonthly) / CInt(MaximumNumberOfWeeksYearly)
        txtNumberOfPeriods.Text = Math.Round((numOfPeriodsSemiMonthly), 2).ToString()
      End If
      lblTotalAmtPerMonthText.Text = "Total Amount per Week"
    End If

    radHourly.Tag = HourlyFrequency
    radWeekly.Tag = WeeklyFrequency
    radMonthly.Tag = MonthlyFrequency
    radBiweekly.Tag = BiweeklyFrequency
    radsemimonthly.Tag = SemiMonthlyFrequency
    radYearly.Tag = YearlyFrequency
    ' Turning the flag off last means the caller's next CalculateTotalAmountPerMonth sees all
    ' defaults at once.
    mSetDefaultMode = False
  End Sub

  ''' <summary>
  ''' Writes FrequencyCode, Amount, Duration and HoursPerWeek into IncomeItem and displays the
  ''' FrequencyAmount that IncomeItem computes from them. Any exception, including one from an
  ''' unknown code, is reported through HandleException and not rethrown.
  ''' </summary>
  Protected Overridable Sub CalculateTotalAmountPerMonth()
    Try
      ' Skipped while SetDefaultValues is filling boxes.
      If Not mSetDefaultMode Then
        With IncomeItem
          .FrequencyCode = GetFrequencyCode()
          ' Nothing here means no radio button is checked, so nothing is written and the label
          ' keeps its text.
          If Not .FrequencyCode Is Nothing Then
            'If we don't specify them in this order, code blows up.
            '  Results in odd rounding problems. (e.g $20 @ 6 hours would result in $5.99 or $120 @ 12 months results in 19.99 monthly)
            If IsNumeric(GetLineItemAmount(.FrequencyCode)) Then
              .Amount = CDec(GetLineItemAmount(.FrequencyCode))
            Else
              .Amount = 0
            End If

            ' An empty duration leaves the previous Duration on the item. Yearly always returns
            ' "1".
            If GetDuration(.FrequencyCode) <> String.Empty Then
              .Duration = CInt(GetDuration(.FrequencyCode))
            End If

            ' Hours are only entered for the hourly frequency; any other frequency has the box
            ' cleared, so the item gets 0.
            If IsNumeric(txtHoursPerWeek.Text.Trim) Then
              .HoursPerWeek = CInt(txtHoursPerWeek.Text.Trim)
            Else
              .HoursPerWeek = 0

            End If
            ' For example, a FrequencyAmount of 1234.5 is shown as "$1,234.50".
            lblTotalAmountPerMonthVal.Text = .FrequencyAmount.ToString("$#,##0.00")
          End If
        End With
      End If

    Catch ex As Exception
      HandleException(ex, Text)
    End Try
  End Sub

  ''' <summary>
  ''' Returns the Tag of the first checked radio button, which SetDefaultValues set to one of the
  ''' frequency code constants.
  ''' </summary>
  Protected Function GetFrequencyCode() As String
    If radHourly.Checked Then
      Return radHourly.Tag.ToString()
    ElseIf radWeekly.Checked Then
      Return radWeekly.Tag.ToString()
    ElseIf radMonthly.Checked Then
      Return radMonthly.Tag.ToString()
    ElseIf radBiweekly.Checked Then
      Return radBiweekly.Tag.ToString()
    ElseIf radsemimonthly.Checked Then
      Return radsemimonthly.Tag.ToString()
    ElseIf radYearly.Checked Then
      Return radYearly.Tag.ToString()
    Else
      Return Nothing
    End If
  End Function

  ''' <summary>
  ''' Returns the raw text of the duration box for the code. The caller tests it for emptiness and
  ''' converts it with CInt.
  ''' </summary>
  Protected Function GetDuration(ByVal frequencyCode As String) As String

    Select Case frequencyCode
      Case HourlyFrequency
        Return txtNumberOfWeeksHourly.Text.Trim()

      Case WeeklyFrequency
        Return txtNumberOfWeeksWeekly.Text.Trim()

      Case MonthlyFrequency
        Return txtNumberOfMonths.Text.Trim()

      ' Bi-weekly and semi-monthly read the same shared period-count box.
      Case BiweeklyFrequency
        Return txtNumberOfPeriods.Text.Trim()

      Case SemiMonthlyFrequency
        Return txtNumberOfPeriods.Text.Trim()

      Case YearlyFrequency
        ' Yearly has no duration box; the Integer 1 is returned as the string "1".
        Return 1

      Case Else
        Throw New Exception("Unknown Frequency")
    End Select

  End Function

  ''' <summary>
  ''' Maps a frequency code to the matching amount box's trimmed text. The caller checks IsNumeric
  ''' before converting, and an unknown code throws.
  ''' </summary>
  Protected Function GetLineItemAmount(ByVal frequencyCode As String) As String
    Select Case frequencyCode
      Case HourlyFrequency
        Return txtAmountPerHour.Text.Trim()

      Case WeeklyFrequency
        Return txtAmountPerWeek.Text.Trim()

      Case MonthlyFrequency
        Return txtAmountPerMonth.Text.Trim()

      Case BiweeklyFrequency
        Return txtAmountPerPeriod.Text.Trim()

      Case SemiMonthlyFrequency
        Return txtAmountPerPeriod.Text.Trim()

      Case YearlyFrequency
        Return txtAmountPerYear.Text.Trim()

      Case Else
        Throw New Exception("Invalid Amount")

    End Select
  End Function
  ''' <summary>
  ''' Checks every enabled field and the proof-of-income rules, adding one broken rule per failure
  ''' so the user sees all problems at once. If any rule was added it throws
  ''' FormVerificationException carrying the whole set. The last argument of each rule is the
  ''' control's Tag, which TagChildControls filled with the control's name.
  ''' </summary>
  Protected Sub Verify()
    Dim error1 As Boolean = False
    Dim contact As IncomeContact = New IncomeContact()
    Dim blnIsValid As Boolean = True
    Dim druleMessage As String = String.Empty
    Dim nameErrorMessage As String = String.Empty


    Try
      ' ClearHalo runs alongside the clear, so marks left by an earlier failed attempt are removed
      ' before rechecking.
      mBrokenRules.Clear()
      ClearHalo()

      mResourceManager = New WIC.Common.ResourceManager()
      nameErrorMessage = mResourceManager.GetString(10032D)

      'Validation ++++++++++++++++++++++++++++++++++++++++++
      '=================Amount Per Hour
      If Not IsNumeric(txtAmountPerHour.Text) And txtAmountPerHour.Enabled Then
        mBrokenRules.Add(BPDS.Rule.LevelTypeEnum.Error, mResourceManager.GetString(10032D).Replace("{Control Label}", lblAmtPerHour.Text), "", CStr(txtAmountPerHour.Tag))
        blnIsValid = False
      End If

      ' Empty gives the required-field message; a number of zero or less gives message 10193;
      ' above 52 gives the range message.
      If txtNumberOfWeeksHourly.Enabled Then
        If txtNumberOfWeeksHourly.Text.Trim = String.Empty Then
          mBrokenRules.Add(BPDS.Rule.LevelTypeEnum.Error, mResourceManager.GetString(10032D).Replace("{Control Label}", lblNumOfWksHourly.Text), "", CStr(txtNumberOfWeeksHourly.Tag))
          blnIsValid = False
        ElseIf IsNumeric(txtNumberOfWeeksHourly.Text.Trim) Then
          If CInt(txtNumberOfWeeksHourly.Text.Trim) <= 0 Then
            mBrokenRules.Add(BPDS.Rule.LevelTypeEnum.Error, mResourceManager.GetString(10193D), "", CStr(txtNumberOfWeeksHourly.Tag))
          ElseIf CInt(txtNumberOfWeeksHourly.Text.Trim) < 1 Or CInt(txtNumberOfWeeksHourly.Text.Trim) > 52 Then
            ' The same range rule, 1 to 52, is repeated below for the weekly number of weeks.
            druleMessage = "The Number of Weeks value must be between 1 and 52."
            mBrokenRules.Add(BPDS.Rule.LevelTypeEnum.Error, druleMessage, "", CStr(txtNumberOfWeeksHourly.Tag))
          End If
        End If
      End If
      '================Amount Per Week
      If Not IsNumeric(txtAmountPerWeek.Text) And txtAmountPerWeek.Enabled Then
        mBrokenRules.Add(BPDS.Rule.LevelTypeEnum.Error, mResourceManager.GetString(10032D).Replace("{Control Label}", lblAmtPerWeek.Text), "", CStr(txtAmountPerWeek.Tag))
        blnIsValid = False
      End If
      '================Hours per Week
      If txtHoursPerWeek.Enabled Then

        ' Hours per week is checked for emptiness and for being positive; it has no upper limit.
        If txtHoursPerWeek.Text.Trim = String.Empty Then
          mBrokenRules.Add(BPDS.Rule.LevelTypeEnum.Error, mResourceManager.GetString(10032D).Replace("{Control Label}", lblHoursPerWk.Text), "", CStr(txtHoursPerWeek.Tag))
        ElseIf IsNumeric(txtHoursPerWeek.Text.Trim) Then
          If CInt(txtHoursPerWeek.Text.Trim) <= 0 Then

            mBrokenRules.Add(BPDS.Rule.LevelTypeEnum.Error, mResourceManager.GetString(10193D), "", CStr(txtHoursPerWeek.Tag))
          End If
        End If

      End If
      '================Number of Weeks (Weekly)
      If txtNumberOfWeeksWeekly.Enabled Then
        If txtNumberOfWeeksWeekly.Text.Trim = String.Empty Then
          mBrokenRules.Add(BPDS.Rule.LevelTypeEnum.Error, mResourceManager.GetString(10032D).Replace("{Control Label}", lblNumOfWksWeekly.Text), "", CStr(txtNumberOfWeeksWeekly.Tag))
          blnIsValid = False
        ElseIf IsNumeric(txtNumberOfWeeksWeekly.Text.Trim) Then
          If CInt(txtNumberOfWeeksWeekly.Text.Trim) <= 0 Then
            mBrokenRules.Add(BPDS.Rule.LevelTypeEnum.Error, mResourceManager.GetString(10193D), "", CStr(txtNumberOfWeeksWeekly.Tag))
          ElseIf CInt(txtNumberOfWeeksWeekly.Text.Trim) < 1 Or CInt(txtNumberOfWeeksWeekly.Text.Trim) > 52 Then
            druleMessage = "The Number of Weeks value must be between 1 and 52."
            mBrokenRules.Add(BPDS.Rule.LevelTypeEnum.Error, druleMessage, "", CStr(txtNumberOfWeeksWeekly.Tag))
          End If
        End If
      End If
      '================Amount Per Month
      If Not IsNumeric(txtAmountPerMonth.Text) And txtAmountPerMonth.Enabled Then
        mBrokenRules.Add(BPDS.Rule.LevelTypeEnum.Error, mResourceManager.GetString(10032D).Replace("{Control Label}", lblAmtPerMth.Text), "", CStr(txtAmountPerMonth.Tag))
        blnIsValid = False
      End If
      '================ Number of Months
      If txtNumberOfMonths.Enabled Then
        If txtNumberOfMonths.Text.Trim = String.Empty Then
          mBrokenRules.Add(BPDS.Rule.LevelTypeEnum.Error, mResourceManager.GetString(10032D).Replace("{Control Label}", lblNumOfMths.Text), "", CStr(txtNumberOfMonths.Tag))
          blnIsValid = False
        ElseIf IsNumeric(txtNumberOfMonths.Text.Trim) Then
          If CInt(txtNumberOfMonths.Text.Trim) <= 0 Then
            mBrokenRules.Add(BPDS.Rule.LevelTypeEnum.Error, mResourceManager.GetString(10193D), "", CStr(txtNumberOfMonths.Tag))
          ElseIf CInt(txtNumberOfMonths.Text.Trim) < 1 Or CInt(txtNumberOfMonths.Text.Trim) > 12 Then
            druleMessage = "The Number of Months value must be between 1 and 12."
            mBrokenRules.Add(BPDS.Rule.LevelTypeEnum.Error, druleMessage, "", CStr(txtNumberOfMonths.Tag))
          End If
        End If
      End If

      '================ Amount per Period
      If Not IsNumeric(txtAmountPerPeriod.Text) And txtAmountPerPeriod.Enabled Then
        mBrokenRules.Add(BPDS.Rule.LevelTypeEnum.Error, mResourceManager.GetString(10032D).Replace("{Control Label}", lblAmtPerPeriod.Text), "", CStr(txtAmountPerPeriod.Tag))
        blnIsValid = False
      End If

      'NumberofPeriods
      If txtNumberOfPeriods.Enabled Then
        ' The range message is picked up front so the two branches below can share druleMessage:
        ' 1–26 for bi-weekly, 1–24 for semi-monthly.
        If radBiweekly.Checked Then
          druleMessage = "The Number of Periods must be between 1 and 26."
        ElseIf radsemimonthly.Checked Then
          druleMessage = "The Number of Periods must be between 1 and 24."
        End If

        If txtNumberOfPeriods.Text.Trim = String.Empty Then
          mBrokenRules.Add(BPDS.Rule.LevelTypeEnum.Error, mResourceManager.GetString(10032D).Replace("{Control Label}", lblNumOfPeriods.Text), "", CStr(txtNumberOfPeriods.Tag))
          blnIsValid = False
        ElseIf IsNumeric(txtNumberOfPeriods.Text.Trim) Then
          ' The upper limit depends on which frequency owns the shared period box.
          If radBiweekly.Checked = True Then
            If CInt(txtNumberOfPeriods.Text.Trim) <= 0 Then
              mBrokenRules.Add( _
              BPDS.Rule.LevelTypeEnum.Error, _
              mResourceManager.GetString(10193D), "", CStr(txtNumberOfPeriods.Tag))
            ElseIf CInt(txtNumberOfPeriods.Text.Trim) < 1 Or CInt(txtNumberOfPeriods.Text.Trim) > 26 Then
              mBrokenRules.Add( _
                    BPDS.Rule.LevelTypeEnum.Error, _
                    druleMessage, "", CStr(txtNumberOfPeriods.Tag))

            End If
          ElseIf radsemimonthly.Checked = True Then
            If CInt(txtNumberOfPeriods.Text.Trim) <= 0 Then
              mBrokenRules.Add( _
              BPDS.Rule.LevelTypeEnum.Error, _
              mResourceManager.GetString(10193D), "", CStr(txtNumberOfPeriods.Tag))
            ElseIf CInt(txtNumberOfPeriods.Text.Trim) < 1 Or CInt(txtNumberOfPeriods.Text.Trim) > 24 Then
              mBrokenRules.Add( _
                    BPDS.Rule.LevelTypeEnum.Error, _
                    druleMessage, "", CStr(txtNumberOfPeriods.Tag))

            End If
          End If

        End If
      End If

      'Amount per Year
      If Not IsNumeric(txtAmountPerYear.Text) And txtAmountPerYear.Enabled Then
        mBrokenRules.Add(BPDS.Rule.LevelTypeEnum.Error, mResourceManager.GetString(10032D).Replace("{Control Label}", lblAmtPerYear.Text), "", CStr(txtAmountPerYear.Tag))
        blnIsValid = False
      End If
      '=============================================

      If IncomeCalculator IsNot Nothing AndAlso Not (IncomeCalculator.CurrentIncomeContact.IsAdjunctivelyEligible Or _
                                                     IncomeCalculator.CurrentIncomeContact.IsPendingProof) Then
        ' Reached only when a calculator is attached and its current contact is neither
        ' adjunctively eligible nor pending proof; only then is a proof of income required. The
        ' blank entry added by PopulateProofOfIncome leaves Text empty.
        If CType(cboProofOfIncome.Text.Trim, String) = "" Then
          mBrokenRules.Add( _
                 BPDS.Rule.LevelTypeEnum.Error, _
                 mResourceManager.GetString(10041D).Replace("{Control Label}", lblProofofIncome.Text), "", CStr(cboProofOfIncome.Tag))

        Else
          ' A proof other than Affidavit or Self Declaration also requires a non-zero amount. For
          ' example, choosing another proof with every amount box empty gives AmountValue 0 and
          ' adds rule 10091.
          If Not (cboProofOfIncome.Text = Affidavit Or cboProofOfIncome.Text = SelfDeclared) Then

            ' This rule is keyed by the IncomeAmount constant rather than by a control Tag,
            ' because it is not tied to a single box.
            If AmountValue = 0 Then
              mBrokenRules.Add( _
                BPDS.Rule.LevelTypeEnum.Error, _
                mResourceManager.GetString(10091D), "", IncomeAmount)
            End If
          End If
        End If
      End If
    Catch ex As Exception
      ' An unexpected error becomes one more broken rule, so it still reaches the exception thrown
      ' below instead of escaping on its own.
      mBrokenRules.Add(BPDS.Rule.LevelTypeEnum.Error, ex.Message, "", "")
    Finally
      mResourceManager = Nothing
    End Try
    ' Throwing is how failure reaches btnOK_Click, which catches it before DialogResult is set, so
    ' the form stays open.
    If mBrokenRules.Count > 0 Then
      Throw New DRALENIA.BPDS.FormVerificationException(mBrokenRules)
    End If
  End Sub

  ''' <summary>
  ''' Walks the control tree depth first and gives every control without a Tag its own Name.
  ''' Controls already tagged are left alone.
  ''' </summary>
  Protected Sub TagChildControls(ByRef c As Control)
    Dim ctrl As Control

    If c.HasChildren Then
      For Each ctrl In c.Controls
        TagChildControls(ctrl)
      Next
    End If
    ' Only empty Tags are filled, so the radio buttons keep the frequency codes SetDefaultValues
    ' gave them before this runs on Load.
    If IsNothing(c.Tag) Then
      c.Tag = c.Name
    End If
  End Sub

  ''' <summary>
  ''' Starts in add mode with Monthly checked. The order matters: defaults and Tags come first, then
  ''' the radio choice, then defaults again for the now-checked frequency, and control tagging last.
  ''' </summary>
  Protected Overridable Sub frmAddIncomeLineItem_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
    Dim ctrl As Control
    Me.Cursor = Cursors.WaitCursor
    Try
      mFormMode = FormModeTypeEnum.AddMode

      Me.Text = InitialWindowTitle
      ' The first call assigns the radio Tags before checking radMonthly, so any calculation
      ' triggered from here on can read a frequency code.
      SetDefaultValues()
      ' Setting Checked in code does not raise radMonthly's Click handler, so SetControl and
      ' SetDefaultValues are called explicitly afterwards.
      radMonthly.Checked = True
      SetControl()
      ' Repeated because the view-1 defaults enable each duration box according to the radio
      ' button that is now checked.
      SetDefaultValues()
      PopulateProofOfIncome()
      ' Runs after SetDefaultValues so radio Tags hold frequency codes, not names.
      For Each ctrl In Me.Controls
        TagChildControls(ctrl)
      Next

    Catch ex As Exception
      HandleException(ex, Text)

    Finally
      Me.Cursor = Cursors.Default

    End Try
  End Sub

  ''' <summary>
  ''' Hourly reacts to CheckedChanged while the others react to Click, so this also runs when hourly
  ''' is unchecked. Each handler follows the same pattern: enable the frequency's fields, clear the
  ''' others, reset durations, then recalculate.
  ''' </summary>
  Protected Sub radHourly_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles radHourly.CheckedChanged
    SetControl()
    ClearIncomeItems()
    SetDefaultValues()
    mPayFrequency = pfePayFrequenciesEnumType.Hourly
    CalculateTotalAmountPerMonth()
  End Sub


  ''' <summary>
  ''' Monthly clears before SetControl; the result is the same because both only read the radio
  ''' states.
  ''' </summary>
  Protected Sub radMonthly_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles radMonthly.Click
    ClearIncomeItems()
    SetControl()
    SetDefaultValues()
    mPayFrequency = pfePayFrequenciesEnumType.Monthly
    CalculateTotalAmountPerMonth()
  End Sub

  Protected Sub radsemimonthly_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles radsemimonthly.Click
    mPayFrequency = pfePayFrequenciesEnumType.Semimonthly
    SetControl()
    ClearIncomeItems()
    SetDefaultValues()
    CalculateTotalAmountPerMonth()
  End Sub

  Protected Sub radWeekly_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles radWeekly.Click
    SetControl()
    ClearIncomeItems()
    SetDefaultValues()
    mPayFrequency = pfePayFrequenciesEnumType.Weekly
    CalculateTotalAmountPerMonth()
  End Sub

  Protected Sub radYearly_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles radYearly.Click
    SetControl()
    ClearIncomeItems()
    SetDefaultValues()
    mPayFrequency = pfePayFrequenciesEnumType.Yearly
    CalculateTotalAmountPerMonth()
  End Sub

  Protected Sub radBiweekly_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles radBiweekly.Click
    mPayFrequency = pfePayFrequenciesEnumType.Biweekly
    SetControl()
    ClearIncomeItems()
    SetDefaultValues()
    CalculateTotalAmountPerMonth()
  End Sub

  ''' <summary>
  ''' Recalculates first so IncomeItem reflects what is on screen, copies the proof of income, then
  ''' validates. A validation failure is reported and the dialog stays open.
  ''' </summary>
  Protected Overridable Sub btnOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOk.Click
    Me.Cursor = Cursors.WaitCursor

    Try
      CalculateTotalAmountPerMonth()

      ' SelectedValue is the ExternalID of the chosen entry, because PopulateProofOfIncome sets
      ' ValueMember to it. The value is copied before Verify, so it is set even when validation
      ' then fails.
      If cboProofOfIncome.SelectedValue IsNot Nothing Then
        IncomeItem.ProofOfIncome = cboProofOfIncome.SelectedValue.ToString()
      End If

      Verify()
      ' Setting DialogResult closes a modally shown form and reports OK to the caller.
      Me.DialogResult = System.Windows.Forms.DialogResult.OK

    Catch ex As Exception
      HandleException(ex, Text)
    End Try

    Me.Cursor = Cursors.Default

  End Sub

  Protected Overridable Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
    ' Disposing closes the form without writing anything further into IncomeItem.
    Me.Dispose()
  End Sub

  ''' <summary>
  ''' Hourly totals need both rate and hours, so this recalculates only when the rate box's raw
  ''' masked text is numeric.
  ''' </summary>
  Private Sub txtHoursPerWeek_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtHoursPerWeek.Validating
    If (IsNumeric(txtAmountPerHour.GetText(Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw))) Then
      CalculateTotalAmountPerMonth()
    End If
  End Sub

  ''' <summary>
  ''' Leaving a duration box recalculates the total even if TextChanged already did.
  ''' </summary>
  Private Sub txtNumberOfWeeksHourly_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtNumberOfWeeksHourly.Validating
    CalculateTotalAmountPerMonth()
  End Sub

  Private Sub txtNumberOfWeeksWeekly_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtNumberOfWeeksWeekly.Validating
    CalculateTotalAmountPerMonth()
  End Sub

  Private Sub txtNumberOfMonths_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtNumberOfMonths.Validating
    CalculateTotalAmountPerMonth()
  End Sub
  Private Sub txtNumberOfPeriods_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtNumberOfPeriods.Validating
    CalculateTotalAmountPerMonth()
  End Sub

  'Fills the proof of income list
  Protected Sub PopulateProofOfIncome()

    ' Loads the proof-of-income entries from the local cache and appends a blank entry. The combo
    ' is then bound with no initial selection, so the user must pick a value.
    Dim NoneListItem As DictionaryListItem = New DictionaryListItem
    mProofOfIncomeListItems = LocalCache.Dictionary.GetList(LocalCache.Dictionary.DictionaryCategoryEnum.IncomeProofCategory, False, False)
    ' Add master of income dictionary 'None' to the list
    NoneListItem.ExternalID = ""
    ' The blank entry has empty Description and ExternalID, so choosing it leaves Text empty and
    ' Verify treats proof as missing.
    NoneListItem.Description = ""
    mProofOfIncomeListItems.Add(NoneListItem)
    NoneListItem = Nothing

    ' A fresh BindingContext gives this combo its own currency position, so its selection is not
    ' shared with other controls bound to the same list.
    cboProofOfIncome.BindingContext = New BindingContext
    If mProofOfIncomeListItems.Count > 0 Then
      With cboProofOfIncome
        .DataSource = mProofOfIncomeListItems
        .ValueMember = "ExternalID"
        .DisplayMember = "Description"
      End With
      ' Binding a DataSource selects the first item by default; resetting to -1 leaves the combo
      ' empty.
      If cboProofOfIncome.SelectedIndex <> -1 Then
        cboProofOfIncome.SelectedIndex = -1
        cboProofOfIncome.SelectedIndex = -1
      End If
    End If
  End Sub

  ''' <summary>
  ''' When the box holds only "$." or nothing, there is nothing to calculate, and the caret is put
  ''' back after the leading "$".
  ''' </summary>
  Private Sub txtAmountPerMonth_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtAmountPerMonth.Validating
    If sender.text <> "$." And sender.text <> "" Then
      CalculateTotalAmountPerMonth()
    Else
      txtAmountPerMonth.SelectionStart = 1
    End If
  End Sub

  ''' <summary>
  ''' Position 1 is just after the "$" that the masked amount boxes show, so typing starts in the
  ''' digit area.
  ''' </summary>
  Private Sub txtAmountPerWeek_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtAmountPerWeek.MouseUp
    txtAmountPerWeek.SelectionStart = 1
  End Sub

  Private Sub txtAmountPerWeek_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtAmountPerWeek.Validating
    CalculateTotalAmountPerMonth()
  End Sub

  Private Sub txtAmountPerPeriod_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtAmountPerPeriod.MouseUp
    txtAmountPerPeriod.SelectionStart = 1
  End Sub
  Private Sub txtAmountPerPeriod_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtAmountPerPeriod.Validating
    CalculateTotalAmountPerMonth()
  End Sub

  Private Sub txtAmountPerYear_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtAmountPerYear.MouseUp
    txtAmountPerYear.SelectionStart = 1
  End Sub

  Private Sub txtAmountPerYear_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtAmountPerYear.Validating
    CalculateTotalAmountPerMonth()
  End Sub

  Private Sub txtAmountPerHour_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtAmountPerHour.MouseUp
    txtAmountPerHour.SelectionStart = 1
  End Sub

  Private Sub txtAmountPerHour_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtAmountPerHour.Validating
    If (IsNumeric(txtHoursPerWeek.GetText(Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw))) Then
      CalculateTotalAmountPerMonth()
    End If
  End Sub

  ''' <summary>
  ''' Clicking a filled amount box selects its whole value for overtyping. An empty one instead puts
  ''' the caret after "$" in all five amount boxes.
  ''' </summary>
  Private Sub TextboxSelectAll(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAmountPerYear.Click, txtAmountPerWeek.Click, txtAmountPerPeriod.Click, txtAmountPerMonth.Click, txtAmountPerHour.Click
    If sender.text <> "$." And sender.text <> "" Then
      sender.SelectAll()
    Else
      ' Resets every amount box, not just the sender, because only one of them is enabled at a
      ' time.
      txtAmountPerMonth.SelectionStart = 1
      txtAmountPerHour.SelectionStart = 1
      txtAmountPerPeriod.SelectionStart = 1
      txtAmountPerYear.SelectionStart = 1
      txtAmountPerWeek.SelectionStart = 1
    End If
  End Sub

  ''' <summary>
  ''' Same behaviour as TextboxSelectAll, applied when focus arrives by keyboard.
  ''' </summary>
  Private Sub TextboxGotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAmountPerYear.GotFocus, txtAmountPerWeek.GotFocus, txtAmountPerPeriod.GotFocus, txtAmountPerMonth.GotFocus, txtAmountPerHour.GotFocus
    If sender.text <> "$." And sender.text <> "" Then
      sender.SelectAll()
    Else
      txtAmountPerMonth.SelectionStart = 1
      txtAmountPerHour.SelectionStart = 1
      txtAmountPerPeriod.SelectionStart = 1
      txtAmountPerYear.SelectionStart = 1
      txtAmountPerWeek.SelectionStart = 1
    End If
  End Sub

  ''' <summary>
  ''' Only the empty case does anything: the caret is kept after "$" when the pointer enters the
  ''' box. The MouseMove, KeyUp and MouseLeave handlers below repeat this for each amount box.
  ''' </summary>
  Private Sub txtAmountPerMonth_MouseEnterElement(ByVal sender As Object, ByVal e As Infragistics.Win.UIElementEventArgs) Handles txtAmountPerMonth.MouseEnterElement
    If sender.text <> "$." And sender.text <> "" Then
    Else
      txtAmountPerMonth.SelectionStart = 1
    End If
  End Sub

  Private Sub txtAmountPerHour_MouseEnterElement(ByVal sender As Object, ByVal e As Infragistics.Win.UIElementEventArgs) Handles txtAmountPerHour.MouseEnterElement
    If sender.text <> "$." And sender.text <> "" Then
    Else
      txtAmountPerHour.SelectionStart = 1
    End If
  End Sub

  Private Sub txtAmountPerperiod_MouseEnterElement(ByVal sender As Object, ByVal e As Infragistics.Win.UIElementEventArgs) Handles txtAmountPerPeriod.MouseEnterElement
    If sender.text <> "$." And sender.text <> "" Then
    Else
      txtAmountPerPeriod.SelectionStart = 1
    End If
  End Sub

  Private Sub txtAmountPerweek_MouseEnterElement(ByVal sender As Object, ByVal e As Infragistics.Win.UIElementEventArgs) Handles txtAmountPerWeek.MouseEnterElement
    If sender.text <> "$." And sender.text <> "" Then
    Else
      txtAmountPerWeek.SelectionStart = 1
    End If
  End Sub

  Private Sub txtAmountPeryear_MouseEnterElement(ByVal sender As Object, ByVal e As Infragistics.Win.UIElementEventArgs) Handles txtAmountPerYear.MouseEnterElement
    If sender.text <> "$." And sender.text <> "" Then
    Else
      txtAmountPerYear.SelectionStart = 1
    End If
  End Sub

  Private Sub txtAmountPerMonth_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtAmountPerMonth.MouseMove
    If sender.text <> "$." And sender.text <> "" Then
    Else
      txtAmountPerMonth.SelectionStart = 1
    End If
  End Sub

  Private Sub txtAmountPerMonth_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtAmountPerMonth.KeyUp
    If sender.text <> "$." And sender.text <> "" Then
    Else
      txtAmountPerMonth.SelectionStart = 1
    End If
  End Sub

  Private Sub txtAmountPerMonth_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAmountPerMonth.MouseLeave
    If sender.text <> "$." And sender.text <> "" Then
    Else
      txtAmountPerMonth.SelectionStart = 1
    End If
  End Sub

  Private Sub txtAmountPerHour_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtAmountPerHour.MouseMove
    If sender.text <> "$." And sender.text <> "" Then
    Else
      txtAmountPerHour.SelectionStart = 1
    End If
  End Sub

  Private Sub txtAmountPerHour_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtAmountPerHour.KeyUp
    If sender.text <> "$." And sender.text <> "" Then
    Else
      txtAmountPerHour.SelectionStart = 1
    End If
  End Sub

  Private Sub txtAmountPerHour_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAmountPerHour.MouseLeave
    If sender.text <> "$." And sender.text <> "" Then
    Else
      txtAmountPerHour.SelectionStart = 1
    End If
  End Sub

  Private Sub txtAmountPerPeriod_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtAmountPerPeriod.MouseMove
    If sender.text <> "$." And sender.text <> "" Then
    Else
      txtAmountPerPeriod.SelectionStart = 1
    End If
  End Sub

  Private Sub txtAmountPerPeriod_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtAmountPerPeriod.KeyUp
    If sender.text <> "$." And sender.text <> "" Then
    Else
      txtAmountPerPeriod.SelectionStart = 1
    End If
  End Sub

  Private Sub txtAmountPerPeriod_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAmountPerPeriod.MouseLeave
    If sender.text <> "$." And sender.text <> "" Then
    Else
      txtAmountPerPeriod.SelectionStart = 1
    End If
  End Sub

  Private Sub txtAmountPerYear_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtAmountPerYear.MouseMove
    If sender.text <> "$." And sender.text <> "" Then
    Else
      txtAmountPerYear.SelectionStart = 1
    End If
  End Sub
  Private Sub txtAmountPerYear_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtAmountPerYear.KeyUp
    If sender.text <> "$." And sender.text <> "" Then
    Else
      txtAmountPerYear.SelectionStart = 1
    End If
  End Sub

  Private Sub txtAmountPerYear_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAmountPerYear.MouseLeave
    If sender.text <> "$." And sender.text <> "" Then
      ' Unlike the other MouseLeave handlers, the yearly one also selects the whole value when the
      ' box is filled.
      sender.SelectAll()
    Else
      txtAmountPerYear.SelectionStart = 1
    End If
  End Sub

  Private Sub txtAmountPerWeek_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtAmountPerWeek.MouseMove
    If sender.text <> "$." And sender.text <> "" Then
    Else
      txtAmountPerWeek.SelectionStart = 1
    End If
  End Sub

  Private Sub txtAmountPerWeek_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtAmountPerWeek.KeyUp
    If sender.text <> "$." And sender.text <> "" Then
    Else
      txtAmountPerWeek.SelectionStart = 1
    End If
  End Sub

  Private Sub txtAmountPerWeek_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAmountPerWeek.MouseLeave
    If sender.text <> "$." And sender.text <> "" Then
    Else
      txtAmountPerWeek.SelectionStart = 1
    End If
  End Sub

  ''' <summary>
  ''' Recalculates on every keystroke in any amount or duration box. This is why SetDefaultValues
  ''' suppresses the calculation while it fills boxes.
  ''' </summary>
  Private Sub CalculateAmounts(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAmountPerWeek.TextChanged, txtAmountPerYear.TextChanged, txtAmountPerPeriod.TextChanged, txtAmountPerMonth.TextChanged, txtAmountPerHour.TextChanged, txtNumberOfWeeksWeekly.TextChanged, txtNumberOfWeeksHourly.TextChanged, txtNumberOfPeriods.TextChanged, txtNumberOfMonths.TextChanged, txtHoursPerWeek.TextChanged
    CalculateTotalAmountPerMonth()
  End Sub

End Class
