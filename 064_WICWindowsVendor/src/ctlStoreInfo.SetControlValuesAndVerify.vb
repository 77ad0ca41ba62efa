' Loads a vendor's weekly store hours into fourteen masked-edit controls and checks the Store
' Information page before the wizard moves on. OnSetControlValues binds the controls and sets
' their visibility. It then converts each stored open and close time into a DateTime, or DBNull
' when blank, and locks the hour controls while a vendor is being added. Verify rebuilds the
' shared mBrokenRules collection from the current control contents, using FieldParameterManager to
' decide which fields are required. It throws FormVerificationException whenever at least one rule
' was broken.
Imports WIC.Common.ResourceManager
Imports WIC.Windows.Common.FieldParameterManager
Imports WIC.Windows.Common
Imports DRALENIA.BPDS
Imports Infragistics.Win.UltraWinMaskedEdit

Partial Public Class ctlStoreInfo
    Inherits AppWizUserControlBase

    ''' <summary>
    ''' Hours are filled only after BindControls and ViewControls(True) have run, and the
    ''' Adding-mode lock is applied last, once every hour control already holds its value.
    ''' </summary>
    Protected Overrides Sub OnSetControlValues()
        ' Bind controls to data
        BindControls()

        ' Set visibility and status controls
        ViewControls(True)

        ' Store Hours
        With mVendorInfo.StoreHours
            ' Sunday
            If .SundayOpen.Trim <> String.Empty Then
                ' The stored time has no separator, so Insert(2, ":") places a colon after the
                ' second character: "0830" becomes "08:30", which DateTime.Parse reads as 8:30 on
                ' today's date. A value shorter than two characters makes Insert throw, text that
                ' does not parse makes DateTime.Parse throw, and this method catches neither;
                ' leading spaces are not trimmed before the insert, so they shift the colon.
                umeSunOpen.Value = DateTime.Parse(.SundayOpen.Insert(2, ":"))
            Else
                ' A blank stored time becomes DBNull.Value, and that is the empty value the
                ' controls hold when Verify later passes them to ValidateStoreHours.
                umeSunOpen.Value = DBNull.Value
            End If
            If .SundayClose.Trim <> String.Empty Then
                ' Close times use the same two-character split as open times, and each of the
                ' fourteen values is converted on its own, so one blank day does not affect the
                ' others.
                umeSunClosed.Value = DateTime.Parse(.SundayClose.Insert(2, ":"))
            Else
                umeSunClosed.Value = DBNull.Value
            End If

            ' Monday
            If .MondayOpen.Trim <> String.Empty Then
                umeMonOpen.Value = DateTime.Parse(.MondayOpen.Insert(2, ":"))
            Else
                umeMonOpen.Value = DBNull.Value
            End If
            If .MondayClose.Trim <> String.Empty Then
                umeMonClosed.Value = DateTime.Parse(.MondayClose.Insert(2, ":"))
            Else
                umeMonClosed.Value = DBNull.Value
            End If

            ' Tuesday
            If .TuesdayOpen.Trim <> String.Empty Then
                umeTuesOpen.Value = DateTime.Parse(.TuesdayOpen.Insert(2, ":"))
            Else
                umeTuesOpen.Value = DBNull.Value
            End If
            If .TuesdayClose.Trim <> String.Empty Then
                umeTuesClosed.Value = DateTime.Parse(.TuesdayClose.Insert(2, ":"))
            Else
                umeTuesClosed.Value = DBNull.Value
            End If

            ' Wednesday
            If .WednesdayOpen.Trim <> String.Empty Then
                umeWedOpen.Value = DateTime.Parse(.WednesdayOpen.Insert(2, ":"))
            Else
                umeWedOpen.Value = DBNull.Value
            End If
            If .WednesdayClose.Trim <> String.Empty Then
                umeWedClosed.Value = DateTime.Parse(.WednesdayClose.Insert(2, ":"))
            Else
                umeWedClosed.Value = DBNull.Value
            End If

            ' Thursday
            If .ThursdayOpen.Trim <> String.Empty Then
                umeThursOpen.Value = DateTime.Parse(.ThursdayOpen.Insert(2, ":"))
            Else
                umeThursOpen.Value = DBNull.Value
            End If
            If .ThursdayClose.Trim <> String.Empty Then
                umeThursClosed.Value = DateTime.Parse(.ThursdayClose.Insert(2, ":"))
            Else
                umeThursClosed.Value = DBNull.Value

            End If

            ' Friday
            If .FridayOpen.Trim <> String.Empty Then
                umeFriOpen.Value = DateTime.Parse(.FridayOpen.Insert(2, ":"))
            Else
                umeFriOpen.Value = DBNull.Value
            End If
            If .FridayClose.Trim <> String.Empty Then
                umeFriClosed.Value = DateTime.Parse(.FridayClose.Insert(2, ":"))
            Else
                umeFriClosed.Value = DBNull.Value
            End If

            ' Saturday
            If .SaturdayOpen.Trim <> String.Empty Then
                umeSatOpen.Value = DateTime.Parse(.SaturdayOpen.Insert(2, ":"))
            Else
                umeSatOpen.Value = DBNull.Value
            End If
            If .SaturdayClose.Trim <> String.Empty Then
                umeSatClosed.Value = DateTime.Parse(.SaturdayClose.Insert(2, ":"))
            Else
                umeSatClosed.Value = DBNull.Value
            End If
        End With

        ' The hour controls still show the loaded values in Adding mode but cannot be edited; no
        ' call in this file passes True to re-enable them.
        If mWizardMode = FormModeTypeEnum.Adding Then
            EnableStoreHoursControls(False)
        End If

    End Sub

    ''' <summary>
    ''' Applies the same Enabled state to all fourteen open and close controls, Sunday through
    ''' Saturday.
    ''' </summary>
    Private Sub EnableStoreHoursControls(ByVal Enable As Boolean)
        umeSunOpen.Enabled = Enable
        umeSunClosed.Enabled = Enable
        umeMonOpen.Enabled = Enable
        umeMonClosed.Enabled = Enable
        umeTuesOpen.Enabled = Enable
        umeTuesClosed.Enabled = Enable
        umeWedOpen.Enabled = Enable
        umeWedClosed.Enabled = Enable
        umeThursOpen.Enabled = Enable
        umeThursClosed.Enabled = Enable
        umeFriOpen.Enabled = Enable
        umeFriClosed.Enabled = Enable
        umeSatOpen.Enabled = Enable
        umeSatClosed.Enabled = Enable
    End Sub

    ''' <summary>
    ''' Assigns Nothing rather than the DBNull.Value used in OnSetControlValues, so a control
    ''' emptied here holds a different empty value from one loaded blank.
    ''' </summary>
    Private Sub ClearStoreHoursControls()
        'Set store hours controls to null. 
        umeSunOpen.Value = Nothing
        umeSunClosed.Value = Nothing
        umeMonOpen.Value = Nothing
        umeMonClosed.Value = Nothing
        umeTuesOpen.Value = Nothing
        umeTuesClosed.Value = Nothing
        umeWedOpen.Value = Nothing
        umeWedClosed.Value = Nothing
        umeThursOpen.Value = Nothing
        umeThursClosed.Value = Nothing
        umeFriOpen.Value = Nothing
        umeFriClosed.Value = Nothing
        umeSatOpen.Value = Nothing
        umeSatClosed.Value = Nothing
    End Sub

#Region "Validate Form Objects"
    ''' <summary>
    ''' Starts from an empty mBrokenRules and adds one entry per failed check. Most entries use
    ''' resource 10032 with "{Control Label}" replaced by the field's label, plus the control's Tag.
    ''' The method returns normally only when no rule was added; otherwise it throws from the
    ''' Finally block.
    ''' </summary>
    Public Overrides Sub Verify()
        ' Create new instance of the ResourceManager object
        Dim rm As WIC.Common.ResourceManager = New WIC.Common.ResourceManager
        ' The Try/Finally pairing means a thrown exception is turned into a rule by Catch and
        ' still ends in FormVerificationException rather than escaping as the original exception.
        Try
            ' Each emptiness check is paired with IsFieldRequired(section, key), so a blank field
            ' is an error only when that key marks it as required.
            Dim fieldParamManager As New FieldParameterManager
            'Clear broken rules collection
            mBrokenRules.Clear()

            ' SelectedIndex <= 0 treats the first list entry the same as no selection (-1).
            If cboStoreType.SelectedIndex <= 0 AndAlso _
              fieldParamManager.IsFieldRequired("Store Information", "RequireStoreType") Then

                ' AndAlso means IsFieldRequired is consulted only when the combo is actually
                ' unset.
                mBrokenRules.Add(Rule.LevelTypeEnum.Error, rm.GetString(10032).Replace("{Control Label}", lblStoreType.Text), String.Empty, cboStoreType.Tag)
            End If

            'Type coersion is discouraged in this implementation. Updating the corresponding adjustments.
            If umeSquare.GetText(MaskMode.Raw).Trim() = String.Empty AndAlso fieldParamManager.IsFieldRequired("Store Information", "RequireSquareFootage") Then

                ' The conditions in this group read text in MaskMode.Raw, which leaves out the
                ' mask's literal and prompt characters, so an untouched mask counts as blank.
                mBrokenRules.Add(Rule.LevelTypeEnum.Error, rm.GetString(10032).Replace("{Control Label}", lblSquareFootage.Text), String.Empty, umeSquare.Tag)
            End If

            'Type coersion is discouraged in this implementation. Updating the corresponding adjustments.
            If umeCash.GetText(MaskMode.Raw).Trim() = String.Empty AndAlso fieldParamManager.IsFieldRequired("Store Information", "RequireCashRegisters") Then

                ' Unlike its neighbours, this rule uses umeCash.Tag, not a label's Text, for both
                ' the "{Control Label}" replacement and the control argument.
                mBrokenRules.Add(Rule.LevelTypeEnum.Error, rm.GetString(10032).Replace("{Control Label}", umeCash.Tag), String.Empty, umeCash.Tag)
            End If

            'Type coersion is discouraged in this implementation. Updating the corresponding adjustments.
            If umeCashier.GetText(MaskMode.Raw).Trim() = String.Empty AndAlso fieldParamManager.IsFieldRequired("Store Information", "RequireCashiers") Then

                mBrokenRules.Add(Rule.LevelTypeEnum.Error, rm.GetString(10032).Replace("{Control Label}", umeCashier.Tag), String.Empty, umeCashier.Tag)
            End If

            ' GetValueAsCVSDecimal returns text, and an empty result counts as a missing amount.
            If umeAnnualSales.GetValueAsCVSDecimal = String.Empty AndAlso fieldParamManager.IsFieldRequired("Store Information", "RequireAnnualSales") Then

                mBrokenRules.Add(Rule.LevelTypeEnum.Error, rm.GetString(10032).Replace("{Control Label}", lblTotal.Text), String.Empty, umeAnnualSales.Tag)
            End If

            If umeSnapSalesNew.GetValueAsCVSDecimal = String.Empty AndAlso fieldParamManager.IsFieldRequired("Store Information", "RequireSnapSales") Then

                ' The message takes its label from Label12's text.
                mBrokenRules.Add(Rule.LevelTypeEnum.Error, rm.GetString(10032).Replace("{Control Label}", Label12.Text), String.Empty, umeSnapSalesNew.Tag)
            End If

            'food sales is changed to mandatory WIC Food sales - Not it's down to not mandatory by CR 7428
            If umeFood.GetValueAsCVSDecimal() = "" AndAlso fieldParamManager.IsFieldRequired("Store Information", "RequireWicSales") Then

                ' The key checked here is RequireWicSales, so whether this amount is mandatory is
                ' decided by configuration, not by this code.
                mBrokenRules.Add(Rule.LevelTypeEnum.Error, rm.GetString(10032).Replace("{Control Label}", Me.lblFood.Text), String.Empty, umeFood.Tag)
            End If

            If umeNonFood.GetValueAsCVSDecimal = String.Empty AndAlso fieldParamManager.IsFieldRequired("Store Information", "RequireOtherFoodSales") Then

                mBrokenRules.Add(Rule.LevelTypeEnum.Error, rm.GetString(10032).Replace("{Control Label}", lblOtherFood.Text), String.Empty, umeNonFood.Tag)
            End If

            If umeAlcohol.GetValueAsCVSDecimal = String.Empty AndAlso fieldParamManager.IsFieldRequired("Store Information", "RequireAlcoholSales") Then

                mBrokenRules.Add(Rule.LevelTypeEnum.Error, rm.GetString(10032).Replace("{Control Label}", lblAlcohol.Text), String.Empty, umeAlcohol.Tag)
            End If

            If umeTobacco.GetValueAsCVSDecimal = String.Empty AndAlso fieldParamManager.IsFieldRequired("Store Information", "RequireTobaccoSales") Then

                mBrokenRules.Add(Rule.LevelTypeEnum.Error, rm.GetString(10032).Replace("{Control Label}", lblTobacco.Text), String.Empty, umeTobacco.Tag)
            End If

            If umeOtherNon.GetValueAsCVSDecimal = String.Empty AndAlso fieldParamManager.IsFieldRequired("Store Information", "RequireOtherNonFoodSales") Then

                mBrokenRules.Add(Rule.LevelTypeEnum.Error, rm.GetString(10032).Replace("{Control Label}", lblOtherNon.Text), String.Empty, umeOtherNon.Tag)
            End If

            'PWC-22 - Don't make it necessory unless checkdox - default unchecked
            'chkPending, should be unchecked to be requiredField
            If chkPending.Checked = False Then

                ' Test if the current item is required and if its got an acceptable value
                If uccAuthorizationDate.Value Is DBNull.Value AndAlso fieldParamManager.IsFieldRequired("Store Information", "RequireSnapAuthorizationDate") Then
                    ' The date counts as missing only when its Value is DBNull.Value, because the
                    ' test uses Is DBNull.Value; a Nothing value would not trigger this rule.
                    mBrokenRules.Add(Rule.LevelTypeEnum.Error, rm.GetString(10032).Replace("{Control Label}", lblAuthorizationDate.Text), String.Empty, uccAuthorizationDate.Tag)
                End If

                If txtFoodStampNumber.Text.Trim = String.Empty AndAlso fieldParamManager.IsFieldRequired("Store Information", "RequireSnapStampNumber") Then
                    ' Both SNAP checks are skipped entirely while chkPending is checked, whatever
                    ' the configuration says.
                    mBrokenRules.Add(Rule.LevelTypeEnum.Error, rm.GetString(10032).Replace("{Control Label}", lblFoodStampNumber.Text), String.Empty, txtFoodStampNumber.Tag)
                End If


            End If

            ' Bank Pages are displayed only for non College vendors - 12403
            If mVendorInfo.Vendor.StoreTypeId <> 11 Then

                ' When StoreTypeId is 11, every check in this block is skipped: the tax, federal
                ' ID, health ID, bank and email checks, including the length and format checks
                ' that ignore configuration.
                If txtStateSalesTaxNumber.Text.Trim = String.Empty AndAlso fieldParamManager.IsFieldRequired("Store Information", "RequireStateTaxNumber") Then
                    mBrokenRules.Add(Rule.LevelTypeEnum.Error, rm.GetString(10032).Replace("{Control Label}", lblStateSalesTaxNumber.Text), String.Empty, txtStateSalesTaxNumber.Tag)
                End If
                ' This key is read from the "Business Information" section, unlike the other keys
                ' on this page.
                If txtFederalIDNumber.GetText(MaskMode.Raw).Length = 0 AndAlso fieldParamManager.IsFieldRequired("Business Information", "RequireFederalIdNumber") Then
                    mBrokenRules.Add(Rule.LevelTypeEnum.Error, rm.GetString(10032).Replace("{Control Label}", lblFederalIDNumber.Text), String.Empty, txtFederalIDNumber.Tag)
                End If
                ' This applies whether or not the field is required. For example, 1 to 8 raw
                ' characters such as "12345" fail with resource 10202, while 0 or 9 characters
                ' pass. Replace is case-sensitive, so the lower-case "{control label}" must match
                ' the placeholder in that resource text.
                If txtFederalIDNumber.GetText(MaskMode.Raw).Length > 0 And txtFederalIDNumber.GetText(MaskMode.Raw).Length < 9 Then
                    mBrokenRules.Add(Rule.LevelTypeEnum.Error, rm.GetString(10202).Replace("{control label}", Me.lblFederalIDNumber.Text), String.Empty, txtFederalIDNumber.Tag)
                End If

                If txtHealthID.Text.Trim = String.Empty AndAlso fieldParamManager.IsFieldRequired("Store Information", "RequireHealthId") Then
                    mBrokenRules.Add(Rule.LevelTypeEnum.Error, rm.GetString(10032).Replace("{Control Label}", lblHealthID.Text), String.Empty, txtHealthID.Tag)
                End If

                If txtBankName.Text.Trim = String.Empty AndAlso fieldParamManager.IsFieldRequired("Store Information", "RequireBankName") Then
                    mBrokenRules.Add(Rule.LevelTypeEnum.Error, rm.GetString(10032).Replace("{Control Label}", lblBankName.Text), String.Empty, txtBankName.Tag)
                End If

                If txtBankTransitNumber.Text.Trim = String.Empty AndAlso fieldParamManager.IsFieldRequired("Store Information", "RequireBankTransitNumber") Then
                    mBrokenRules.Add(Rule.LevelTypeEnum.Error, rm.GetString(10032).Replace("{Control Label}", lblBankTransitNumber.Text), String.Empty, txtBankTransitNumber.Tag)
                End If

                If txtAccountNumber.Text.Trim = String.Empty AndAlso fieldParamManager.IsFieldRequired("Store Information", "RequireBankAccountNumber") Then
                    mBrokenRules.Add(Rule.LevelTypeEnum.Error, rm.GetString(10032).Replace("{Control Label}", lblAccountNumber.Text), String.Empty, txtAccountNumber.Tag)
                End If

                If umeBankTelephoneNumber.GetText(MaskMode.Raw).Trim().Length = 0 AndAlso fieldParamManager.IsFieldRequired("Store Information", "RequireBankPhoneNumber") Then
                    ' A blank bank phone is caught by the required check above; the partial-length
                    ' check below handles the non-blank case.
                    mBrokenRules.Add(Rule.LevelTypeEnum.Error, rm.GetString(10032).Replace("{Control Label}", lblBankTelephone.Text), String.Empty, umeBankTelephoneNumber.Tag)
                End If

                ' A raw phone of 1 to 9 characters, for example "555123" with 6, is rejected; 10
                ' or more characters pass.
                If umeBankTelephoneNumber.GetText(MaskMode.Raw).Trim.Length > 0 AndAlso umeBankTelephoneNumber.GetText(MaskMode.Raw).Trim.Length < 10 Then
                    mBrokenRules.Add(Rule.LevelTypeEnum.Error, rm.GetString(10202).Replace("{control label}", Me.lblBankTelephone.Text), String.Empty, umeBankTelephoneNumber.Tag)
                End If

                If txtBankEmailAddress.Text.Trim = String.Empty AndAlso fieldParamManager.IsFieldRequired("Store Information", "RequireBankEmailAddress") Then
                    ' The email requirement and the format check are independent, so a non-blank
                    ' address is format-checked even when not required.
                    mBrokenRules.Add(Rule.LevelTypeEnum.Error, rm.GetString(10032).Replace("{Control Label}", lblBankEmailAddress.Text), String.Empty, txtBankEmailAddress.Tag)
                End If

                'Validate the format of Email address
                If txtBankEmailAddress.Text.Trim.Length > 0 Then
                    ' The format message comes from ResourceManager.EditStrings, not GetString,
                    ' but uses the same "{Control Label}" placeholder.
                    If Not WIC.Common.Utilities.IsEmailAddressValid(txtBankEmailAddress.Text.Trim) Then
                        mBrokenRules.Add(Rule.LevelTypeEnum.Error, WIC.Common.ResourceManager.EditStrings(WIC.Common.ResourceManager.EditErrorMessagesTypeEnum.EnterValidEmailAddress).Replace("{Control Label}", lblBankEmailAddress.Text), String.Empty, txtBankEmailAddress.Tag)
                    End If

                End If


            End If

            'Additional check for CR 4326 R10K

            Dim diff As Double = Math.Abs(CDbl(GetSafeDecimalValue(umeTotalFood) + GetSafeDecimalValue(umeTotalNonFood)) - CDbl(GetSafeDecimalValue(umeAnnualSales)))

            'Added the check for difference more than 0.001 as there was some difference in the values after addition.
            If (diff > 0.001) Then

                ' The check compares the absolute difference between Total Food plus Total
                ' Non-food and Annual Sales against 0.001 as doubles. For example, 1000.00 +
                ' 500.00 against 1500.0005 gives 0.0005 and passes, while 1500.01 gives 0.01 and
                ' fails. This check runs regardless of any IsFieldRequired setting, and its
                ' message is a literal string rather than a resource.
                mBrokenRules.Add(Rule.LevelTypeEnum.Error, "The value entered for Annual Sales Total does not match the computed sum of Total Food and Total Non-food.", String.Empty, umeAnnualSales.Tag)
            End If

            ' Validate store hours
            ValidateStoreHours(umeSunOpen.Value, umeSunClosed.Value, "Sunday", mBrokenRules)
            ' These calls, like the Sunday one before them, pass each day's open and close values,
            ' the day name and the same mBrokenRules collection. Hour problems are therefore
            ' appended after the field rules in weekday order.
            ValidateStoreHours(umeMonOpen.Value, umeMonClosed.Value, "Monday", mBrokenRules)
            ValidateStoreHours(umeTuesOpen.Value, umeTuesClosed.Value, "Tuesday", mBrokenRules)
            ValidateStoreHours(umeWedOpen.Value, umeWedClosed.Value, "Wednesday", mBrokenRules)
            ValidateStoreHours(umeThursOpen.Value, umeThursClosed.Value, "Thursday", mBrokenRules)
            ValidateStoreHours(umeFriOpen.Value, umeFriClosed.Value, "Friday", mBrokenRules)
            ValidateStoreHours(umeSatOpen.Value, umeSatClosed.Value, "Saturday", mBrokenRules)

        Catch ex As Exception
            ' Rules added before the exception are kept, any checks after the failing line are
            ' skipped, and the exception's message becomes an error rule with an empty Tag.
            mBrokenRules.Add(Rule.LevelTypeEnum.Error, ex.Message, String.Empty, String.Empty)
        Finally
            ' Only the local reference is released; the rule messages it produced are already
            ' stored in mBrokenRules.
            rm = Nothing
            If mBrokenRules.Count > 0 Then
                ' The exception carries the whole collection, so callers learn of every failure
                ' from this one throw rather than from a return value.
                Throw New FormVerificationException(mBrokenRules)
            End If
        End Try

    End Sub


#End Region

End Class
