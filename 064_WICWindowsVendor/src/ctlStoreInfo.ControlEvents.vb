' Drives the store-information page of the vendor wizard: it loads the store-type list, copies the
' current vendor record into the page's controls, filters keystrokes, and keeps the sales
' percentage labels and totals in step with the amounts typed. BindControls has to run before
' ViewControls, because ViewControls picks the store type by SelectedValue, which only matches
' once the combo is bound. ViewControls calls FoodAmts_Validating and NonFoodAmts_Validating
' directly, so the percentages and totals are worked out again from the loaded amounts. The time
' boxes share one KeyPress handler that adds AM or PM. Some of them also have a Validating handler
' that defaults a bare time to AM. ValidateStoreHours adds hard rules to a caller's BPDS.Rules
' when a day's open and close times don't pair up.
Imports System.ComponentModel
Imports DRALENIA
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.Windows
Imports CVDC = WIC.Windows.Common
Imports CVEX = WIC.Windows.Vendor.Extensions
Imports CVFO = WIC.Windows.Common.modExtensions
Imports WIC.Windows.Common.modExtensions
Imports WIC.Windows.Vendor.Extensions
Imports WIC.Windows.Common
Imports WIC.Common
Imports WIC.LocalCache
Imports WIC.ServiceAgents
Imports WIC.Security
Imports WIC.Vendor
Imports WIC.Windows.Common.modCommon

Imports Infragistics.Win.UltraWinMaskedEdit

Partial Public Class ctlStoreInfo
    Inherits AppWizUserControlBase

#Region "Private Methods"

    ''' <summary>
    ''' Adds at most one hard rule for the day named in dow. If both times are DBNull, nothing is
    ''' added. If only one is set, the "both required" rule is added. If both are set and open is
    ''' later than close, the ordering rule is added.
    ''' </summary>
    Private Sub ValidateStoreHours(ByVal timeOpen As Object, ByVal timeClosed As Object, ByVal dow As String, ByVal brokenRules As BPDS.Rules)

        If Not IsDBNull(timeOpen) Then
            If Not IsDBNull(timeClosed) Then
                ' Reduces each value to a zero-padded 24-hour "HH:mm" string, so any date part is
                ' dropped and only the time of day is compared. For example, 9:30 PM becomes
                ' "21:30".
                timeOpen = Convert.ToDateTime(timeOpen).Hour.ToString.PadLeft(2, "0"c) & ":" & Convert.ToDateTime(timeOpen).Minute.ToString.PadLeft(2, "0"c)
                timeClosed = Convert.ToDateTime(timeClosed).Hour.ToString.PadLeft(2, "0"c) & ":" & Convert.ToDateTime(timeClosed).Minute.ToString.PadLeft(2, "0"c)

                ' CDate puts both strings on the same date, so this compares times of day only.
                ' Open "21:30" against close "17:00" breaks the rule. Equal times pass, because
                ' the test is a strict greater-than.
                If CDate(timeOpen) > CDate(timeClosed) Then
                    brokenRules.Add(BPDS.Rule.LevelTypeEnum.Hard, "The Open time must be earlier than the Close time.  Please change the time information or change the AM/PM selection for " & dow & ".", "", "")
                End If
            Else
                brokenRules.Add(BPDS.Rule.LevelTypeEnum.Hard, "An open and close time is required if either is entered.  Please correct your entry for " & dow & ".", "", "")
            End If
        Else
            ' Open is empty here, so a close time on its own is reported with the same message as
            ' an open time on its own.
            If Not IsDBNull(timeClosed) Then
                brokenRules.Add(BPDS.Rule.LevelTypeEnum.Hard, "An open and close time is required if either is entered.  Please correct your entry for " & dow & ".", "", "")
            End If
        End If

    End Sub

#End Region

#Region "Private Instance Methods"

    ''' <summary>
    ''' Sets the account number length limit and fills cboStoreType with the store types from local
    ''' reference data, plus one blank entry. Any exception is rethrown to the caller.
    ''' </summary>
    Private Sub BindControls()

        ' The maximum length comes from BusinessRules, so the text box enforces the same bank
        ' account length as the business layer.
        txtAccountNumber.MaxLength = BusinessRules.GetBankAccountNumLength()

        Dim storeTypeList As StoreTypes
        Dim emptyStoreType As StoreType

        storeTypeList = New StoreTypes
        emptyStoreType = New StoreType

        'Get Store Types
        Try
            ' GetData fills storeTypeList through the StoreType column mappings.
            With New LocalReferenceData
                .GetData(LocalReferenceData.TableEnum.StoreType, Mapping.StoreTypeMapping.GetMappings, storeTypeList, Nothing, False)
            End With

            'Stick a blank on the top just in case
            emptyStoreType.StoreTypeId = 0
            ' The blank entry has StoreTypeId 0, so a user can leave the store type unset.
            emptyStoreType.Description = ""
            storeTypeList.Insert(0, emptyStoreType)

            ' Sorting after the insert orders the blank entry with the others by Description, not
            ' by where it was inserted.
            storeTypeList.Sort("Description", BPDS.DataAccess.SortDirection.Ascending)

            'Bind the combo box
            If storeTypeList.Count > 0 Then
                With cboStoreType
                    ' A private BindingContext gives this combo its own currency manager. Without
                    ' it, changing the selection would move the position of any other control
                    ' bound to the same list.
                    .BindingContext = New BindingContext
                    .DataSource = storeTypeList
                    .ValueMember = "StoreTypeId"
                    .DisplayMember = "Description"
                End With
                ' Starts with nothing selected. ViewControls later chooses the vendor's store
                ' type.
                cboStoreType.SelectedIndex = -1
            End If

        Catch ex As Exception
            Throw ex
        Finally
            ' Only the local reference is cleared. The combo keeps the list alive through its
            ' DataSource.
            storeTypeList = Nothing
        End Try

    End Sub

    ''' <summary>
    ''' Copies mVendorInfo.Vendor into the page's controls and does nothing when mVendorInfo is
    ''' Nothing. Each group of fields maps directly onto one vendor property.
    ''' </summary>
    Private Sub ViewControls(ByVal flag As Boolean)

        If Not mVendorInfo Is Nothing Then

            'Store Type
            If IsNumeric(mVendorInfo.Vendor.StoreTypeId) Then
                ' The value is applied only when it is numeric, so a missing store type leaves the
                ' combo with no selection, as BindControls set it.
                cboStoreType.SelectedValue = mVendorInfo.Vendor.StoreTypeId
            End If

            'Vendor App Basic Info
            chkScanners.Checked = mVendorInfo.Vendor.HasElectronicScanners
            chkEBT.Checked = mVendorInfo.Vendor.HasElectronicBenefitTransfer
            chkScanForWICItems.Checked = mVendorInfo.Vendor.IsWicFoodRecognizer
            umeSquare.Text = CStr(mVendorInfo.Vendor.SquareFootage)
            umeCash.Text = CStr(mVendorInfo.Vendor.CheckoutRegisters)
            umeCashier.Text = CStr(mVendorInfo.Vendor.CashiersCount)

            'Sales Figures
            CVFO.SetValueFromSOLMETORDecimal(umeAnnualSales, mVendorInfo.Vendor.AnnualGrossSalesAmount)
            CVFO.SetValueFromSOLMETORDecimal(umeSnapSalesNew, mVendorInfo.Vendor.AnnualSNAPFoodSales)
            CVFO.SetValueFromSOLMETORDecimal(umeFood, mVendorInfo.Vendor.AnnualWicFoodSales)
            CVFO.SetValueFromSOLMETORDecimal(umeNonFood, mVendorInfo.Vendor.AnnualNonWicFoodSales)
            ' umeTotalFood and umeTotalNonFood are assigned here, but the two Validating calls
            ' below overwrite them with the sums of the amounts just loaded.
            umeTotalFood.Value = mVendorInfo.Vendor.AnnualTotalFoodValue
            CVFO.SetValueFromSOLMETORDecimal(umeAlcohol, mVendorInfo.Vendor.AnnualAlcoholSales)
            CVFO.SetValueFromSOLMETORDecimal(umeTobacco, mVendorInfo.Vendor.AnnualTobaccoSales)
            CVFO.SetValueFromSOLMETORDecimal(umeOtherNon, mVendorInfo.Vendor.AnnualOtherNonWicSales)
            umeTotalNonFood.Value = mVendorInfo.Vendor.AnnualTotalNonFoodValue
            ' These handlers are called directly, with Me as the sender, so the percentage labels
            ' reflect the loaded figures without waiting for the user to leave a field.
            FoodAmts_Validating(Me, New CancelEventArgs)
            NonFoodAmts_Validating(Me, New CancelEventArgs)

            'Vendor Taxes
            txtStateSalesTaxNumber.Text = mVendorInfo.Vendor.StateSalesTaxNumber
            txtFederalIDNumber.Text = mVendorInfo.Vendor.FederalTaxNumber
            txtHealthID.Text = mVendorInfo.Vendor.HealthId

            'WIC VENDOR AUTHORIZATION AND REDEMPTION
            chkPending.Checked = mVendorInfo.Vendor.IsApplicationPending
            ' #12:00:00 AM# is VB's default Date value. An authorization date equal to it counts
            ' as "no date", and the calendar is cleared with DBNull.
            If mVendorInfo.Vendor.AuthorizationDate = #12:00:00 AM# Then
                uccAuthorizationDate.Value = DBNull.Value
            Else
                uccAuthorizationDate.Value = mVendorInfo.Vendor.AuthorizationDate
            End If
            txtFoodStampNumber.Text = mVendorInfo.Vendor.FoodStampAuthNumber

            'Bank Information
            txtBankName.Text = mVendorInfo.Vendor.BankName
            txtBankTransitNumber.Text = mVendorInfo.Vendor.BankTransitNumber
            txtAccountNumber.Text = mVendorInfo.Vendor.AccountNumber
            umeBankTelephoneNumber.Text = mVendorInfo.Vendor.BankTelephone
            txtBankEmailAddress.Text = mVendorInfo.Vendor.BankEmailAddress
            ' The bank email box is made editable every time a record is shown.
            txtBankEmailAddress.ReadOnly = False

            'Store Hours
            chkOpen8H6DPerWeek.Checked = mVendorInfo.Vendor.IsOpenRequiredHours

            'Kosher Information
            If mVendorInfo.Vendor.KosherFoodCode = "S" Then
                ' Kosher codes map S to some, P to primarily and N to no. Any other code leaves
                ' all three radio buttons as they were.
                radKosherYesSome.Checked = True
            ElseIf mVendorInfo.Vendor.KosherFoodCode = "P" Then
                radKosherYesPrimarily.Checked = True
            ElseIf mVendorInfo.Vendor.KosherFoodCode = "N" Then
                radKosherNo.Checked = True
            End If

        End If

    End Sub
#End Region

#Region "Events"

    ''' <summary>
    ''' Shared by all fourteen open and close time boxes. Typing a or A replaces the text with its
    ''' trimmed form plus " AM", and p or P does the same with " PM". For example, "09:30" followed
    ''' by p becomes "09:30 PM". The sender is used late-bound, so any sender must expose a Text
    ''' property.
    ''' </summary>
    Private Sub KeyPressed(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles umeMonOpen.KeyPress, umeMonClosed.KeyPress, umeSunOpen.KeyPress, umeSunClosed.KeyPress, umeTuesOpen.KeyPress, umeTuesClosed.KeyPress, umeWedOpen.KeyPress, umeWedClosed.KeyPress, umeThursOpen.KeyPress, umeThursClosed.KeyPress, umeSatOpen.KeyPress, umeSatClosed.KeyPress, umeFriOpen.KeyPress, umeFriClosed.KeyPress
        If CStr(e.KeyChar) = "a" Or CStr(e.KeyChar) = "A" Then
            sender.text = sender.text.trim + " AM"
        ElseIf CStr(e.KeyChar) = "p" Or CStr(e.KeyChar) = "P" Then
            sender.text = sender.text.trim + " PM"
        End If

    End Sub


    ''' <summary>
    ''' Only applies in add mode. Unchecking the required-hours box re-enables the store hours
    ''' controls. Checking it does nothing here, and outside add mode neither change does anything.
    ''' </summary>
    Private Sub chkOpen8H6DPerWeek_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkOpen8H6DPerWeek.CheckedChanged
        If chkOpen8H6DPerWeek.Checked And mWizardMode = FormModeTypeEnum.AddMode Then
        ElseIf Not chkOpen8H6DPerWeek.Checked And mWizardMode = FormModeTypeEnum.AddMode Then
            EnableStoreHoursControls(True)
        End If 'chkOpen8H6DPerWeek.Checked

    End Sub
    ''' <summary>
    ''' Setting Handled to True swallows any character that IsNumericCharacter rejects, so only
    ''' those it accepts reach the box. The tax, account, health ID and food stamp boxes below use
    ''' the same filter.
    ''' </summary>
    Private Sub txtBankTransitNumber_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtBankTransitNumber.KeyPress
        e.Handled = Not (WIC.Common.Utilities.IsNumericCharacter(AscW(e.KeyChar)))
    End Sub

    ''' <summary>
    ''' This one has no Handles clause, so it filters keystrokes only where it is attached with
    ''' AddHandler.
    ''' </summary>
    Private Sub txtFederalIDNumber_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        e.Handled = Not (WIC.Common.Utilities.IsNumericCharacter(AscW(e.KeyChar)))
    End Sub

    Private Sub txtAccountNumber_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAccountNumber.KeyPress
        e.Handled = Not (WIC.Common.Utilities.IsNumericCharacter(AscW(e.KeyChar)))
    End Sub

    Private Sub txtHealthID_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtHealthID.KeyPress
        e.Handled = Not (WIC.Common.Utilities.IsNumericCharacter(AscW(e.KeyChar)))
    End Sub

    Private Sub txtStateSalesTaxNumber_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtStateSalesTaxNumber.KeyPress
        e.Handled = Not (WIC.Common.Utilities.IsNumericCharacter(AscW(e.KeyChar)))
    End Sub

    ''' <summary>
    ''' Scanning for WIC items depends on having scanners. Unchecking scanners disables that box and
    ''' clears it, so the two flags can't contradict each other.
    ''' </summary>
    Private Sub chkScanners_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkScanners.CheckedChanged
        If chkScanners.Checked = True Then
            chkScanForWICItems.Enabled = True
        Else
            chkScanForWICItems.Enabled = False
            If chkScanForWICItems.Checked Then
                chkScanForWICItems.Checked = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' While the application is pending, the authorization date and food stamp number are locked.
    ''' Unchecking pending unlocks them again.
    ''' </summary>
    Private Sub chkPending_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkPending.CheckedChanged
        If chkPending.Checked = True Then
            uccAuthorizationDate.Enabled = False
            txtFoodStampNumber.Enabled = False
        Else
            uccAuthorizationDate.Enabled = True
            txtFoodStampNumber.Enabled = True
        End If

    End Sub
    ''' <summary>
    ''' Recomputes the food percentages and the food total whenever a food amount or gross sales
    ''' loses focus. e.Cancel is never set, so focus always moves on.
    ''' </summary>
    Private Sub FoodAmts_Validating(ByVal sender As Object, ByVal e As CancelEventArgs) Handles umeFood.Validating, umeNonFood.Validating, umeSnapSalesNew.Validating, umeAnnualSales.Validating
        Me.Cursor = Cursors.WaitCursor
        Try
            ValidateFoodAmounts()
        Catch ex As Exception
            ' Failures go to the parent form's HandleException instead of escaping the Validating
            ' event. The cursor is then reset on the line after the Try.
            CType(Me.ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, Me.ParentForm.Text)
        End Try
        Me.Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' umeAnnualSales is listed in both handlers, so changing gross sales refreshes the food and
    ''' the non-food percentages together.
    ''' </summary>
    Private Sub NonFoodAmts_Validating(ByVal sender As Object, ByVal e As CancelEventArgs) Handles umeAlcohol.Validating, umeTobacco.Validating, umeOtherNon.Validating, umeAnnualSales.Validating
        Me.Cursor = Cursors.WaitCursor
        Try
            ValidateNonFoodAmounts()
        Catch ex As Exception
            CType(Me.ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, Me.ParentForm.Text)
        End Try
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Works each food amount out as a percentage of gross sales for its label, and sets the food
    ''' total to SNAP plus WIC plus non-WIC food. For example, gross 1,000,000 and SNAP 250,000 give
    ''' 25, shown as "25%".
    ''' </summary>
    Private Sub ValidateFoodAmounts()
        Dim totalFood, annualWICFoodSales, annualNonWICFoodSales, annualSnapSalesNew, annualGrossSales As Double
        Dim annualWICPercent, annualNonWICPercent, annualSnapPercent As Decimal
        annualGrossSales = CType(umeAnnualSales.GetSafeDecimalValue(), Double)
        ' Gross sales are capped at 59,999,999,999.94. The cap is written both to the control and
        ' to the local value, so the percentages below use the same capped figure that is shown.
        If annualGrossSales > 59999999999.94 Then
            umeAnnualSales.Value = 59999999999.94
            annualGrossSales = 59999999999.94
        End If
        annualSnapSalesNew = CType(umeSnapSalesNew.GetSafeDecimalValue(), Double)
        annualSnapPercent = PercentCalc(annualSnapSalesNew, annualGrossSales)
        lblAnnualSnapPercent.Text = PercentLabel(annualSnapPercent)
        annualWICFoodSales = CType(umeFood.GetSafeDecimalValue(), Double)
        annualWICPercent = PercentCalc(annualWICFoodSales, annualGrossSales)
        lblAnnualWICPercent.Text = PercentLabel(annualWICPercent)
        annualNonWICFoodSales = CType(umeNonFood.GetSafeDecimalValue(), Double)
        annualNonWICPercent = PercentCalc(annualNonWICFoodSales, annualGrossSales)
        lblAnnualNonWicPercent.Text = PercentLabel(annualNonWICPercent)
        ' The total is a plain sum of the three amounts and does not depend on gross sales. It
        ' updates even when gross is zero.
        totalFood = annualSnapSalesNew + annualWICFoodSales + annualNonWICFoodSales
        umeTotalFood.Value = totalFood
    End Sub

    ''' <summary>
    ''' The non-food counterpart of ValidateFoodAmounts. It works alcohol, tobacco and other non-WIC
    ''' sales out as percentages of the same capped gross figure.
    ''' </summary>
    Private Sub ValidateNonFoodAmounts()
        Dim totalNonFood, annualAlcoholSales, annualTobaccoSales, annualNonWICFoodSales, annualGrossSales As Double
        Dim annualAlcoholPercent, annualTobaccoPercent, annualNonWICPercent As Decimal
        annualGrossSales = CType(umeAnnualSales.GetSafeDecimalValue(), Double)
        If annualGrossSales > 59999999999.94 Then
            umeAnnualSales.Value = 59999999999.94
            annualGrossSales = 59999999999.94
        End If
        annualAlcoholSales = CType(umeAlcohol.GetSafeDecimalValue(), Double)
        annualAlcoholPercent = PercentCalc(annualAlcoholSales, annualGrossSales)
        lblAnuualAlcoholPercent.Text = PercentLabel(annualAlcoholPercent)
        annualTobaccoSales = CType(umeTobacco.GetSafeDecimalValue(), Double)
        annualTobaccoPercent = PercentCalc(annualTobaccoSales, annualGrossSales)
        lblAnuualTobaccoPercent.Text = PercentLabel(annualTobaccoPercent)
        annualNonWICFoodSales = CType(umeOtherNon.GetSafeDecimalValue(), Double)
        annualNonWICPercent = PercentCalc(annualNonWICFoodSales, annualGrossSales)
        lblAnuualOtherNonPercent.Text = PercentLabel(annualNonWICPercent)
        ' Here annualNonWICFoodSales holds the other non-WIC amount read from umeOtherNon, so the
        ' total is alcohol plus tobacco plus other non-WIC.
        totalNonFood = annualAlcoholSales + annualTobaccoSales + annualNonWICFoodSales
        umeTotalNonFood.Value = totalNonFood
    End Sub

    ''' <summary>
    ''' Returns Value as a percentage of gross sales, converted to Decimal for PercentLabel.
    ''' </summary>
    Private Function PercentCalc(ByVal Value As Double, ByVal AnnualGrossSalesValue As Double) As Decimal
        ' A zero gross returns 0. Without this, the Double division would give Infinity or NaN,
        ' and converting that to Decimal throws an OverflowException.
        If AnnualGrossSalesValue = 0 Then
            Return 0
        Else
            Return CType(Value / AnnualGrossSalesValue * 100, Decimal)
        End If
    End Function

    ''' <summary>
    ''' Formats a percentage to one decimal place with a trailing "%". Anything above 100 is shown
    ''' as "&gt;100%" instead of its value.
    ''' </summary>
    Private Function PercentLabel(ByVal value As Decimal) As String

        ' Only strictly greater than 100 is capped. Exactly 100 still shows as "100%". For
        ' example, 1,500,000 of a 1,000,000 gross gives 150, shown as ">100%".
        If value > CType(100, Decimal) Then
            Return ">100%"
        End If

        ' Math.Round on a Decimal uses banker's rounding, so a value exactly halfway between
        ' tenths goes to the even tenth.
        Return Math.Round(value, 1).ToString & "%"

    End Function

    ''' <summary>
    ''' The same digit filter as the other ID boxes, except that a failure in the check is reported
    ''' through the parent form and the keystroke is left as it is.
    ''' </summary>
    Private Sub txtFoodStampNumber_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFoodStampNumber.KeyPress
        Try
            e.Handled = Not (WIC.Common.Utilities.IsNumericCharacter(AscW(e.KeyChar)))
        Catch ex As Exception
            CType(Me.ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, Me.ParentForm.Text)
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' Runs when Monday's open time loses focus. A raw value that IsNumeric accepts gets AM filled
    ''' in, so a time typed without a meridiem defaults to morning.
    ''' </summary>
    Private Sub umeMonOpen_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles umeMonOpen.Validating
        Try
            If IsNumeric(umeMonOpen.GetText(MaskMode.Raw)) Then
                ' This test runs on the raw (mask-stripped) text, while the replacement below
                ' works on the displayed text.
                If umeMonOpen.GetText(MaskMode.Raw).IndexOf("AM") = -1 And umeMonOpen.GetText(MaskMode.Raw).IndexOf("PM") = -1 Then 'New, UI bug fix  
                    ' Every two-space run in the displayed text becomes "AM". The Sunday through
                    ' Thursday open and close handlers below repeat this same logic for their own
                    ' boxes.
                    umeMonOpen.Text = umeMonOpen.Text.Replace("  ", "AM")
                End If
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' The same AM default as Monday's open time, applied to Monday's close time.
    ''' </summary>
    Private Sub umeMonClosed_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles umeMonClosed.Validating
        Try
            If IsNumeric(umeMonClosed.GetText(MaskMode.Raw)) Then
                If umeMonClosed.GetText(MaskMode.Raw).IndexOf("AM") = -1 And umeMonClosed.GetText(MaskMode.Raw).IndexOf("PM") = -1 Then 'New, UI bug fix  
                    umeMonClosed.Text = umeMonClosed.Text.Replace("  ", "AM")
                End If
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Sub
    ''' <summary>
    ''' The same AM default, applied to Sunday's open time.
    ''' </summary>
    Private Sub umeSunOpen_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles umeSunOpen.Validating
        Try
            If IsNumeric(umeSunOpen.GetText(MaskMode.Raw)) Then
                If umeSunOpen.GetText(MaskMode.Raw).IndexOf("AM") = -1 And umeSunOpen.GetText(MaskMode.Raw).IndexOf("PM") = -1 Then 'New, UI bug fix  
                    umeSunOpen.Text = umeSunOpen.Text.Replace("  ", "AM")
                End If
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Private Sub umeSunClosed_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles umeSunClosed.Validating
        Try
            If IsNumeric(umeSunClosed.GetText(MaskMode.Raw)) Then
                If umeSunClosed.GetText(MaskMode.Raw).IndexOf("AM") = -1 And umeSunClosed.GetText(MaskMode.Raw).IndexOf("PM") = -1 Then 'New, UI bug fix  
                    umeSunClosed.Text = umeSunClosed.Text.Replace("  ", "AM")
                End If
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' The same AM default, applied to Tuesday's open time.
    ''' </summary>
    Private Sub umeTuesOpen_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles umeTuesOpen.Validating
        Try
            If IsNumeric(umeTuesOpen.GetText(MaskMode.Raw)) Then
                If umeTuesOpen.GetText(MaskMode.Raw).IndexOf("AM") = -1 And umeTuesOpen.GetText(MaskMode.Raw).IndexOf("PM") = -1 Then 'New, UI bug fix  
                    umeTuesOpen.Text = umeTuesOpen.Text.Replace("  ", "AM")
                End If
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Private Sub umeTuesClosed_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles umeTuesClosed.Validating
        Try
            If IsNumeric(umeTuesClosed.GetText(MaskMode.Raw)) Then
                If umeTuesClosed.GetText(MaskMode.Raw).IndexOf("AM") = -1 And umeTuesClosed.GetText(MaskMode.Raw).IndexOf("PM") = -1 Then 'New, UI bug fix  
                    umeTuesClosed.Text = umeTuesClosed.Text.Replace("  ", "AM")
                End If
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' The same AM default, applied to Wednesday's open time.
    ''' </summary>
    Private Sub umeWedOpen_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles umeWedOpen.Validating
        Try
            If IsNumeric(umeWedOpen.GetText(MaskMode.Raw)) Then
                If umeWedOpen.GetText(MaskMode.Raw).IndexOf("AM") = -1 And umeWedOpen.GetText(MaskMode.Raw).IndexOf("PM") = -1 Then 'New, UI bug fix  
                    umeWedOpen.Text = umeWedOpen.Text.Replace("  ", "AM")
                End If
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Private Sub umeWedClosed_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles umeWedClosed.Validating
        Try
            If IsNumeric(umeWedClosed.GetText(MaskMode.Raw)) Then
                If umeWedClosed.GetText(MaskMode.Raw).IndexOf("AM") = -1 And umeWedClosed.GetText(MaskMode.Raw).IndexOf("PM") = -1 Then 'New, UI bug fix  
                    umeWedClosed.Text = umeWedClosed.Text.Replace("  ", "AM")
                End If
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Private Sub umeThursOpen_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles umeThursOpen.Validating
        Try
            If IsNumeric(umeThursOpen.GetText(MaskMode.Raw)) Then
                If umeThursOpen.GetText(MaskMode.Raw).IndexOf("AM") = -1 And umeThursOpen.GetText(MaskMode.Raw).IndexOf("PM") = -1 Then 'New, UI bug fix  
                    umeThursOpen.Text = umeThursOpen.Text.Replace("  ", "AM")
                End If
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' The same AM default, applied to Thursday's close time. Exceptions here are rethrown, unlike
    ''' the sales handlers, which report them through the parent form.
    ''' </summary>
    Private Sub umeThursClosed_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles umeThursClosed.Validating
        Try
            If IsNumeric(umeThursClosed.GetText(MaskMode.Raw)) Then
                If umeThursClosed.GetText(MaskMode.Raw).IndexOf("AM") = -1 And umeThursClosed.GetText(MaskMode.Raw).IndexOf("PM") = -1 Then 'New, UI bug fix  
                    umeThursClosed.Text = umeThursClosed.Text.Replace("  ", "AM")
                End If
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Sub
#End Region

End Class
