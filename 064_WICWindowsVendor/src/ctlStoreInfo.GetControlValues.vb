' Copies the store-information entries on this wizard page into the vendor record in mVendorInfo:
' store profile, sales figures, tax and bank identifiers, kosher code and weekly opening hours.
' OnGetControlValues does the work only when the wizard is in add mode; in any other mode the
' record is left as it was. Most fields are written only when the control's value differs from
' what the record already holds, so setters for unchanged fields are not called. A BrokenRules
' property exposes a rules collection and is kept out of designer serialization.
Imports DRALENIA.BPDS.Windows
Imports WIC.Vendor
Imports WIC.Security
Imports WIC.fi
Imports WIC.Windows.Common
Imports WIC.Windows.Common.modExtensions
Imports Infragistics.Win.UltraWinMaskedEdit

Partial Public Class ctlStoreInfo
    Inherits AppWizUserControlBase

#Region "Private Variables"

#End Region

#Region "Public Properties"
    ''' <summary>
    ''' Hidden from designer serialization so the forms designer does not write a BrokenRules value
    ''' into the generated initialization code.
    ''' </summary>
    <System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public Property BrokenRules() As DRALENIA.BPDS.Rules
        Get
            Return mBrokenRules
        End Get
        Set(ByVal value As DRALENIA.BPDS.Rules)
            mBrokenRules = value
        End Set
    End Property
#End Region

#Region " IAppWizControl Implementation "

    ''' <summary>
    ''' Pulls the control values into mVendorInfo.Vendor and mVendorInfo.StoreHours in one pass,
    ''' field by field.
    ''' </summary>
    Protected Overrides Sub OnGetControlValues()
        Try
            ' Only add mode copies anything; in every other mode the method returns without
            ' touching the record.
            If (mWizardMode = FormModeTypeEnum.Add_Mode) Then

                If Not mVendorInfo.Vendor.HasElectronicScanners = chkScanners.Checked Then mVendorInfo.Vendor.HasElectronicScanners = chkScanners.Checked

                ' Set the value only if there is a selected value from the dropdown
                If (cboStoreType.SelectedIndex <> -1) Then
                    ' A SelectedIndex of -1 means nothing is picked, and that case is skipped
                    ' above, so an empty dropdown keeps whatever StoreTypeId the record already
                    ' had.
                    If (mVendorInfo.Vendor.StoreTypeId <> CInt(cboStoreType.SelectedValue)) Then
                        mVendorInfo.Vendor.StoreTypeId = CInt(cboStoreType.SelectedValue)
                    End If
                End If

                If Not mVendorInfo.Vendor.HasElectronicBenefitTransfer = chkEBT.Checked Then mVendorInfo.Vendor.HasElectronicBenefitTransfer = chkEBT.Checked
                If Not mVendorInfo.Vendor.IsWicFoodRecognizer = chkScanForWICItems.Checked Then mVendorInfo.Vendor.IsWicFoodRecognizer = chkScanForWICItems.Checked

                ' The raw mask text, without literals or prompt characters, decides between two
                ' outcomes. Digits present means the control value is converted with CInt; blank
                ' text resets the count to 0, e.g. clearing the box turns a stored 2500 into 0.
                If umeSquare.GetText(MaskMode.Raw).Length > 0 Then
                    If Not mVendorInfo.Vendor.SquareFootage = umeSquare.Value Then
                        mVendorInfo.Vendor.SquareFootage = CInt(umeSquare.Value)
                    End If
                ElseIf umeSquare.GetText(MaskMode.Raw) = String.Empty Then
                    If mVendorInfo.Vendor.SquareFootage <> 0 Then
                        mVendorInfo.Vendor.SquareFootage = 0
                    End If
                End If

                If umeCash.GetText(MaskMode.Raw).Length > 0 Then
                    If Not mVendorInfo.Vendor.CheckoutRegisters = umeCash.Value Then
                        mVendorInfo.Vendor.CheckoutRegisters = CInt(umeCash.Value)
                    End If
                ElseIf umeCash.GetText(MaskMode.Raw) = String.Empty Then
                    If mVendorInfo.Vendor.CheckoutRegisters <> 0 Then
                        mVendorInfo.Vendor.CheckoutRegisters = 0
                    End If
                End If

                ' Unlike the two counts above, this test uses the trimmed Value rather than the
                ' raw mask text to decide whether a cashier count was entered.
                If umeCashier.Value.ToString.Trim <> String.Empty Then
                    If Not mVendorInfo.Vendor.CashiersCount = umeCashier.Value Then
                        mVendorInfo.Vendor.CashiersCount = CInt(umeCashier.Value)
                    End If
                ElseIf umeCashier.GetText(MaskMode.Raw) = String.Empty Then
                    If mVendorInfo.Vendor.CashiersCount <> 0 Then
                        mVendorInfo.Vendor.CashiersCount = 0
                    End If
                End If

                ' The seven sales amounts are read through GetValueAsCVSDecimal, both for the
                ' comparison and for the assignment.
                If Not mVendorInfo.Vendor.AnnualGrossSalesAmount = umeAnnualSales.GetValueAsCVSDecimal() Then mVendorInfo.Vendor.AnnualGrossSalesAmount = umeAnnualSales.GetValueAsCVSDecimal()
                If Not mVendorInfo.Vendor.AnnualSNAPFoodSales = umeSnapSalesNew.GetValueAsCVSDecimal() Then mVendorInfo.Vendor.AnnualSNAPFoodSales = umeSnapSalesNew.GetValueAsCVSDecimal()
                If Not mVendorInfo.Vendor.AnnualWicFoodSales = umeFood.GetValueAsCVSDecimal() Then mVendorInfo.Vendor.AnnualWicFoodSales = umeFood.GetValueAsCVSDecimal()
                If Not mVendorInfo.Vendor.AnnualNonWicFoodSales = umeNonFood.GetValueAsCVSDecimal() Then mVendorInfo.Vendor.AnnualNonWicFoodSales = umeNonFood.GetValueAsCVSDecimal()
                If Not mVendorInfo.Vendor.AnnualAlcoholSales = umeAlcohol.GetValueAsCVSDecimal() Then mVendorInfo.Vendor.AnnualAlcoholSales = umeAlcohol.GetValueAsCVSDecimal()
                If Not mVendorInfo.Vendor.AnnualTobaccoSales = umeTobacco.GetValueAsCVSDecimal() Then mVendorInfo.Vendor.AnnualTobaccoSales = umeTobacco.GetValueAsCVSDecimal()
                If Not mVendorInfo.Vendor.AnnualOtherNonWicSales = umeOtherNon.GetValueAsCVSDecimal() Then mVendorInfo.Vendor.AnnualOtherNonWicSales = umeOtherNon.GetValueAsCVSDecimal()

                If Not mVendorInfo.Vendor.StateSalesTaxNumber = txtStateSalesTaxNumber.Text Then mVendorInfo.Vendor.StateSalesTaxNumber = txtStateSalesTaxNumber.Text
                ' The stored number has its dashes stripped before comparing it with the raw mask
                ' digits. For example, a stored "12-3456789" matches a raw "123456789", so nothing
                ' is written; any real change is stored as digits only, without dashes.
                If Not mVendorInfo.Vendor.FederalTaxNumber.Replace("-", "") = txtFederalIDNumber.GetText(MaskMode.Raw) Then mVendorInfo.Vendor.FederalTaxNumber = txtFederalIDNumber.GetText(MaskMode.Raw)
                If Not mVendorInfo.Vendor.HealthId = txtHealthID.Text Then mVendorInfo.Vendor.HealthId = txtHealthID.Text
                If Not mVendorInfo.Vendor.IsApplicationPending = chkPending.Checked Then mVendorInfo.Vendor.IsApplicationPending = chkPending.Checked
                ' A cleared date picker reports DBNull. That case always assigns Nothing to
                ' AuthorizationDate, with no prior comparison, unlike the other fields.
                If Not uccAuthorizationDate.Value Is DBNull.Value Then
                    If Not mVendorInfo.Vendor.AuthorizationDate = CType(uccAuthorizationDate.Value, Date) Then mVendorInfo.Vendor.AuthorizationDate = CType(uccAuthorizationDate.Value, Date)
                Else
                    mVendorInfo.Vendor.AuthorizationDate = Nothing
                End If
                If Not mVendorInfo.Vendor.FoodStampAuthNumber = txtFoodStampNumber.Text Then mVendorInfo.Vendor.FoodStampAuthNumber = txtFoodStampNumber.Text
                ' The stored bank name is upper-cased before the comparison, so a stored "First
                ' Bank" against a typed "FIRST BANK" counts as unchanged and is not rewritten.
                If Not UCase(mVendorInfo.Vendor.BankName) = txtBankName.Text Then mVendorInfo.Vendor.BankName = txtBankName.Text
                If Not mVendorInfo.Vendor.BankTransitNumber = txtBankTransitNumber.Text Then mVendorInfo.Vendor.BankTransitNumber = txtBankTransitNumber.Text
                If Not mVendorInfo.Vendor.AccountNumber = txtAccountNumber.Text Then mVendorInfo.Vendor.AccountNumber = txtAccountNumber.Text
                ' The comparison uses the displayed text, which includes mask literals, while the
                ' value stored is the raw text without them.
                If Not mVendorInfo.Vendor.BankTelephone = umeBankTelephoneNumber.Text Then mVendorInfo.Vendor.BankTelephone = umeBankTelephoneNumber.GetText(MaskMode.Raw)
                If Not mVendorInfo.Vendor.BankEmailAddress = txtBankEmailAddress.Text Then mVendorInfo.Vendor.BankEmailAddress = txtBankEmailAddress.Text
                ' Each radio button maps to a single-letter code: S for some kosher food, P for
                ' primarily, N for no. If no radio is checked, KosherFoodCode is left unchanged.
                If radKosherYesSome.Checked AndAlso Not mVendorInfo.Vendor.KosherFoodCode = "S" Then
                    mVendorInfo.Vendor.KosherFoodCode = "S"
                ElseIf radKosherYesPrimarily.Checked AndAlso Not mVendorInfo.Vendor.KosherFoodCode = "P" Then
                    mVendorInfo.Vendor.KosherFoodCode = "P"
                ElseIf radKosherNo.Checked AndAlso Not mVendorInfo.Vendor.KosherFoodCode = "N" Then
                    mVendorInfo.Vendor.KosherFoodCode = "N"
                End If
                If Not mVendorInfo.Vendor.IsOpenRequiredHours = chkOpen8H6DPerWeek.Checked Then mVendorInfo.Vendor.IsOpenRequiredHours = chkOpen8H6DPerWeek.Checked
                ' DayOpen is a scratch variable reused for every open and close time in the block
                ' below, not only opening times.
                Dim DayOpen As String
                With mVendorInfo.StoreHours
                    If Not IsDBNull(umeSunOpen.Value) Then
                        ' Each time is parsed with Date.Parse and reformatted as 24-hour "HHmm"
                        ' text. For example, "6:30 PM" becomes "1830" and "7:05 AM" becomes
                        ' "0705".
                        DayOpen = Date.Parse(CStr(umeSunOpen.Value)).ToString("HHmm")
                        If Not .SundayOpen = DayOpen Then .SundayOpen = DayOpen
                    ElseIf Not .SundayOpen = Nothing Then
                        .SundayOpen = String.Empty
                    End If
                    If Not IsDBNull(umeSunClosed.Value) Then
                        DayOpen = Date.Parse(CStr(umeSunClosed.Value)).ToString("HHmm")
                        If Not .SundayClose = DayOpen Then .SundayClose = DayOpen
                    ElseIf Not .SundayClose = Nothing Then
                        .SundayClose = String.Empty
                    End If
                    ' The remaining days repeat the Sunday pattern exactly: parse to "HHmm" when a
                    ' value is present, otherwise blank out a previously stored time.
                    If Not IsDBNull(umeMonOpen.Value) Then
                        DayOpen = Date.Parse(CStr(umeMonOpen.Value)).ToString("HHmm")
                        If Not .MondayOpen = DayOpen Then .MondayOpen = DayOpen
                    ElseIf Not .MondayOpen = Nothing Then
                        .MondayOpen = String.Empty
                    End If
                    If Not IsDBNull(umeMonClosed.Value) Then
                        DayOpen = Date.Parse(CStr(umeMonClosed.Value)).ToString("HHmm")
                        If Not .MondayClose = DayOpen Then .MondayClose = DayOpen
                    ElseIf Not .MondayClose = Nothing Then
                        .MondayClose = String.Empty
                    End If
                    If Not IsDBNull(umeTuesOpen.Value) Then
                        DayOpen = Date.Parse(CStr(umeTuesOpen.Value)).ToString("HHmm")
                        If Not .TuesdayOpen = DayOpen Then .TuesdayOpen = DayOpen
                    ElseIf Not .TuesdayOpen = Nothing Then
                        .TuesdayOpen = String.Empty
                    End If
                    If Not IsDBNull(umeTuesClosed.Value) Then
                        DayOpen = Date.Parse(CStr(umeTuesClosed.Value)).ToString("HHmm")
                        If Not .TuesdayClose = DayOpen Then .TuesdayClose = DayOpen
                    ElseIf Not .TuesdayClose = Nothing Then
                        .TuesdayClose = String.Empty
                    End If
                    If Not IsDBNull(umeWedOpen.Value) Then
                        DayOpen = Date.Parse(CStr(umeWedOpen.Value)).ToString("HHmm")
                        If Not .WednesdayOpen = DayOpen Then .WednesdayOpen = DayOpen
                    ElseIf Not .WednesdayOpen = Nothing Then
                        .WednesdayOpen = String.Empty
                    End If
                    If Not IsDBNull(umeWedClosed.Value) Then
                        DayOpen = Date.Parse(CStr(umeWedClosed.Value)).ToString("HHmm")
                        If Not .WednesdayClose = DayOpen Then .WednesdayClose = DayOpen
                    ElseIf Not .WednesdayClose = Nothing Then
                        .WednesdayClose = String.Empty
                    End If
                    If Not IsDBNull(umeThursOpen.Value) Then
                        DayOpen = Date.Parse(CStr(umeThursOpen.Value)).ToString("HHmm")
                        If Not .ThursdayOpen = DayOpen Then .ThursdayOpen = DayOpen
                    ElseIf Not .ThursdayOpen = Nothing Then
                        .ThursdayOpen = String.Empty
                    End If
                    If Not IsDBNull(umeThursClosed.Value) Then
                        DayOpen = Date.Parse(CStr(umeThursClosed.Value)).ToString("HHmm")
                        If Not .ThursdayClose = DayOpen Then .ThursdayClose = DayOpen
                    ElseIf Not .ThursdayClose = Nothing Then
                        .ThursdayClose = String.Empty
                    End If
                    If Not IsDBNull(umeFriOpen.Value) Then
                        DayOpen = Date.Parse(CStr(umeFriOpen.Value)).ToString("HHmm")
                        If Not .FridayOpen = DayOpen Then .FridayOpen = DayOpen
                    ElseIf Not .FridayOpen = Nothing Then
                        .FridayOpen = String.Empty
                    End If
                    If Not IsDBNull(umeFriClosed.Value) Then
                        DayOpen = Date.Parse(CStr(umeFriClosed.Value)).ToString("HHmm")
                        If Not .FridayClose = DayOpen Then .FridayClose = DayOpen
                    ElseIf Not .FridayClose = Nothing Then
                        .FridayClose = String.Empty
                    End If
                    ' Saturday is the last pair; every day has separate open and close fields,
                    ' handled in the same way.
                    If Not IsDBNull(umeSatOpen.Value) Then
                        DayOpen = Date.Parse(CStr(umeSatOpen.Value)).ToString("HHmm")
                        If Not .SaturdayOpen = DayOpen Then .SaturdayOpen = DayOpen
                    ElseIf Not .SaturdayOpen = Nothing Then
                        .SaturdayOpen = String.Empty
                    End If
                    If Not IsDBNull(umeSatClosed.Value) Then
                        DayOpen = Date.Parse(CStr(umeSatClosed.Value)).ToString("HHmm")
                        If Not .SaturdayClose = DayOpen Then .SaturdayClose = DayOpen
                    ElseIf Not .SaturdayClose = Nothing Then
                        .SaturdayClose = String.Empty
                    End If
                End With
            End If

        Catch ex As Exception
            ' The exception is rethrown with its original stack trace, so the caller sees the
            ' failure exactly as it happened, including a FormatException from Date.Parse or an
            ' overflow from CInt.
            Throw
        End Try

    End Sub

#End Region

End Class
