Imports DRALENIA.BPDS.DataAccess
Imports Wic.Windows.Common
Imports DRALENIA.BPDS.Windows
Imports WIC
Imports Wic.Security
Imports System.ComponentModel
Imports Wic.Windows.FoodInstruments

Partial Public Class ctlHealthInformation
    Inherits ctlParticipantControlBase

#Region "Cigarette and Alcohol Usage"
    ''' <summary>
    ''' Leaving either cigarette field recomputes the rating, so editing one count after the
    ''' other keeps cboSmokingChange current.
    ''' </summary>
    Private Sub umeCigarettesPerDayCurrent_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles umeCigarettesPerDayCurrent.Leave
        ' In Windows Forms, Leave fires before Validating. So this rating reads the text
        ' before the Validating handler trims it.
        CigarettesPerDayChange()
    End Sub

    ''' <summary>
    ''' Mirrors the current-count handler, so the rating updates whichever of the two fields is
    ''' edited last.
    ''' </summary>
    Private Sub umeCigsPerDay3MonthsPPreg_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles umeCigsPerDay3MonthsPPreg.Leave
        CigarettesPerDayChange()
    End Sub

    ''' <summary>
    ''' Rates the change in cigarettes per day, from three months before pregnancy to now, for
    ''' the prenatal fields. It runs whenever either of the two fields loses focus, so the order
    ''' in which they are filled does not matter. It returns without changes until both fields
    ''' hold text.
    ''' </summary>
    Private Sub CigarettesPerDayChange()

        Try
            ' Both fields must be non-empty, but they are not trimmed here. Text made only of
            ' spaces passes this test and then fails the conversion, which the catch reports.
            If umeCigarettesPerDayCurrent.Text <> String.Empty AndAlso umeCigsPerDay3MonthsPPreg.Text <> String.Empty Then
                Dim current As Integer
                ' The prior count is converted before the current one. If either conversion
                ' throws, SelectedValue is not touched.
                Dim threeMonthsPP As Integer = CType(umeCigsPerDay3MonthsPPreg.Text, Integer)
                current = CType(umeCigarettesPerDayCurrent.Text, Integer)
                ' The argument order is prior usage first, then current usage. Swapping them
                ' would rate the change in the opposite direction.
                Me.cboSmokingChange.SelectedValue = GetSmokingChangeValue(threeMonthsPP, current)
            End If
        Catch ex As Exception
            ' ParentForm is assumed to be a DRALENIA.BPDS.Windows.Forms.Form. If the control
            ' is hosted elsewhere, this cast throws from inside the catch and the exception
            ' escapes the handler.
            CType(ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, ParentForm.Text)
        End Try
    End Sub

    ''' <summary>
    ''' Leaving either postpartum cigarette field recomputes cboSmokingChangePP.
    ''' </summary>
    Private Sub umeCurrentCigarettesPerDayPP_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles umeCurrentCigarettesPerDayPP.Leave
        CigarettesPerDayChangePP()
    End Sub

    ''' <summary>
    ''' Mirrors the current postpartum handler, so the rating updates whichever field is edited
    ''' last.
    ''' </summary>
    Private Sub umeCigaretteUsagePerDay3MonthsPriorToPregnancyPP_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles umeCigaretteUsagePerDay3MonthsPriorToPregnancyPP.Leave
        CigarettesPerDayChangePP()
    End Sub

    ''' <summary>
    ''' Postpartum counterpart of CigarettesPerDayChange. It uses the postpartum fields and sets
    ''' cboSmokingChangePP.
    ''' </summary>
    Private Sub CigarettesPerDayChangePP()

        Try
            ' This version trims for the emptiness test but converts the untrimmed text. A
            ' field holding only spaces is therefore skipped rather than reported.
            If umeCurrentCigarettesPerDayPP.Text.Trim() <> String.Empty AndAlso umeCigaretteUsagePerDay3MonthsPriorToPregnancyPP.Text.Trim() <> String.Empty Then
                Dim current As Integer
                Dim threeMonthsPP As Integer = CType(umeCigaretteUsagePerDay3MonthsPriorToPregnancyPP.Text, Integer)
                current = CType(umeCurrentCigarettesPerDayPP.Text, Integer)
                Me.cboSmokingChangePP.SelectedValue = GetSmokingChangeValue(threeMonthsPP, current)
            End If
        Catch ex As Exception
            CType(ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, ParentForm.Text)
        End Try
    End Sub
#End Region

#Region "Pregnancy Information"
    ''' <summary>
    ''' Derives the expected delivery date and the age at conception from the last menstrual
    ''' period date when the field loses focus.
    ''' </summary>
    Private Sub uccLMPStartDate_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles uccLMPStartDate.Leave
        ' DBNull is tested first, and AndAlso stops there. This keeps DBNull from being
        ' compared with DateTime.MinValue, which would raise a cast error. MinValue is treated
        ' as no date entered.
        If Not uccLMPStartDate.Value Is DBNull.Value AndAlso Not uccLMPStartDate.Value = DateTime.MinValue AndAlso IsDate(uccLMPStartDate.Value) Then
            ' 280 days is 40 weeks after the first day of the last period. CStr turns the date
            ' into a string in the current culture's date format before it is assigned.
            uccExpectedDeliveryDate.Value = CStr(CType(uccLMPStartDate.Value, Date).AddDays(280))
            CalculateAgeAtConception()
        Else
            ' Only the age at conception is cleared on an empty or invalid date. The expected
            ' delivery date keeps its previous value.
            lblAgeAtConceptionValue.Text = String.Empty
        End If
    End Sub

    ''' <summary>
    ''' Derives the postpartum expected delivery date from the postpartum last menstrual period
    ''' date.
    ''' </summary>
    Private Sub uccLMPStartDatePostpartum_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles uccLMPStartDatePostpartum.Leave
        If Not uccLMPStartDatePostpartum.Value Is DBNull.Value AndAlso Not uccLMPStartDatePostpartum.Value = DateTime.MinValue AndAlso IsDate(uccLMPStartDatePostpartum.Value) Then
            ' This postpartum version derives only the delivery date. It clears nothing when
            ' the date is empty or invalid, and it does not compute the age at conception.
            uccExpectedDeliveryPostpartum.Value = CStr(CType(uccLMPStartDatePostpartum.Value, Date).AddDays(280))
        End If
    End Sub

    ''' <summary>
    ''' Pads a partial prenatal care start date when the field loses focus.
    ''' </summary>
    Private Sub umeDatePrenatalCareBegan_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles umeDatePrenatalCareBegan.Leave
        ' Only a trimmed length of exactly 6 is padded, and every other length is left as
        ' typed. The untrimmed text is what gets passed to PadMonthWithZeros.
        If umeDatePrenatalCareBegan.Text.Trim.Length = 6 Then
            umeDatePrenatalCareBegan.Text = PadMonthWithZeros(umeDatePrenatalCareBegan.Text)
        End If
    End Sub

    ''' <summary>
    ''' Pads a partial date for when the last pregnancy ended.
    ''' </summary>
    Private Sub umeLastPregnancyEnded_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles umeLastPregnancyEnded.Leave
        ' Lengths 0, 1 and 7 are left alone, and every other trimmed length is padded. This
        ' rule differs from the prenatal care date, which pads only at length 6.
        If umeLastPregnancyEnded.Text.Trim.Length > 1 AndAlso umeLastPregnancyEnded.Text.Trim.Length <> 7 Then
            umeLastPregnancyEnded.Text = PadMonthWithZeros(umeLastPregnancyEnded.Text)
        End If
    End Sub
    ''' <summary>
    ''' Handles when the focus is given to the date prenatal care began and highlights the entire date. 
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub umeDatePrenatalCareBegan_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles umeDatePrenatalCareBegan.Click
        Try
            umeDatePrenatalCareBegan.SelectAll()
        Catch ex As Exception
            CType(ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, ParentForm.Text)
        End Try
    End Sub
    ''' <summary>
    ''' Handles when the focus is given to the pre-pregnancy weight and highlights the entire value. 
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub umePrePregnancyWeight_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles umePrePregnancyWeight.Click
        Try
            umePrePregnancyWeight.SelectAll()
        Catch ex As Exception
            CType(ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, ParentForm.Text)
        End Try
    End Sub
    ''' <summary>
    ''' Handles when the focus is leaving the pre-pregnancy weight and removes any whitespace 
    ''' found before or after the value. 
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub umePrePregnancyWeight_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles umePrePregnancyWeight.Validating
        Try
            ' e.Cancel is never set, so trimming never holds focus in the field. The same
            ' holds for every Validating handler on this tab.
            umePrePregnancyWeight.Text = umePrePregnancyWeight.Text.Trim
        Catch ex As Exception
            CType(ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, ParentForm.Text)
        End Try
    End Sub
    ''' <summary>
    ''' Handles when the focus is given to the number of pregnancies and highlights the entire value. 
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub umeNumberOfPregnancies_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles umeNumberOfPregnancies.Click
        Try
            umeNumberOfPregnancies.SelectAll()
        Catch ex As Exception
            CType(ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, ParentForm.Text)
        End Try
    End Sub
    ''' <summary>
    ''' Handles when the focus is leaving the number of pregnancies and removes any whitespace 
    ''' found before or after the value. 
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub umeNumberOfPregnancies_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles umeNumberOfPregnancies.Validating
        Try
            umeNumberOfPregnancies.Text = umeNumberOfPregnancies.Text.Trim
        Catch ex As Exception
            CType(ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, ParentForm.Text)
        End Try
    End Sub
    ''' <summary>
    ''' Handles when the focus is given to the number of live births and highlights the entire value. 
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub umeNumberOfLiveBirths_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles umeNumberOfLiveBirths.Click
        Try
            umeNumberOfLiveBirths.SelectAll()
        Catch ex As Exception
            CType(ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, ParentForm.Text)
        End Try
    End Sub
    ''' <summary>
    ''' Handles when the focus is leaving the number of live births and removes any whitespace 
    ''' found before or after the value. 
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub umeNumberOfLiveBirths_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles umeNumberOfLiveBirths.Validating
        Try
            umeNumberOfLiveBirths.Text = umeNumberOfLiveBirths.Text.Trim
        Catch ex As Exception
            CType(ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, ParentForm.Text)
        End Try
    End Sub
    ''' <summary>
    ''' Handles when the focus is given to the number of WIC pregnancies and highlights the entire value. 
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub umeNumberOfWicPregnancies_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles umeNumberOfWicPregnancies.Click
        Try
            umeNumberOfWicPregnancies.SelectAll()
        Catch ex As Exception
            CType(ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, ParentForm.Text)
        End Try
    End Sub
    ''' <summary>
    ''' Handles when the focus is leaving the number of WIC pregnancies and removes any whitespace 
    ''' found before or after the value. 
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub umeNumberOfWicPregnancies_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles umeNumberOfWicPregnancies.Validating
        Try
            umeNumberOfWicPregnancies.Text = umeNumberOfWicPregnancies.Text.Trim
        Catch ex As Exception
            CType(ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, ParentForm.Text)
        End Try
    End Sub
    ''' <summary>
    ''' Handles when the focus is given to the number of previous pregnancies over 20 weeks 
    ''' and highlights the entire value. 
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub umeNumOfPrevPreg20OrMoreWeeks_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles umeNumOfPrevPreg20OrMoreWeeks.Click
        Try
            umeNumOfPrevPreg20OrMoreWeeks.SelectAll()
        Catch ex As Exception
            CType(ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, ParentForm.Text)
        End Try
    End Sub
    ''' <summary>
    ''' Handles when the focus is leaving the number of previous pregnancies over 20 weeks 
    ''' and removes any whitespace found before or after the value. 
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub umeNumOfPrevPreg20OrMoreWeeks_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles umeNumOfPrevPreg20OrMoreWeeks.Validating
        Try
            umeNumOfPrevPreg20OrMoreWeeks.Text = umeNumOfPrevPreg20OrMoreWeeks.Text.Trim
        Catch ex As Exception
            CType(ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, ParentForm.Text)
        End Try
    End Sub
    ''' <summary>
    ''' Handles when the focus is given to the last pregnancy ended and highlights the entire value. 
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub umeLastPregnancyEnded_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles umeLastPregnancyEnded.Click
        Try
            umeLastPregnancyEnded.SelectAll()
        Catch ex As Exception
            CType(ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, ParentForm.Text)
        End Try
    End Sub

#End Region
#Region "Cigarette and Alcohol Usage"
    ''' <summary>
    ''' Selects the whole value on a mouse click, as the other Click handlers here do. Focus
    ''' reached with the keyboard does not pass through these handlers.
    ''' </summary>
    Private Sub umeAlcDrinksPerWeek3Months_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles umeAlcDrinksPerWeek3Months.Click
        Try
            umeAlcDrinksPerWeek3Months.SelectAll()
        Catch ex As Exception
            CType(ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, ParentForm.Text)
        End Try
    End Sub
    ''' <summary>
    ''' Handles when the focus is leaving the number of alcohol drinks per week three months 
    ''' prior to pregnancy and removes any whitespace found before or after the value. 
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub umeAlcDrinksPerWeek3Months_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles umeAlcDrinksPerWeek3Months.Validating
        Try
            umeAlcDrinksPerWeek3Months.Text = umeAlcDrinksPerWeek3Months.Text.Trim
        Catch ex As Exception
            CType(ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, ParentForm.Text)
        End Try
    End Sub
    ''' <summary>
    ''' Handles when the focus is given to the number of cigarettes per day three months 
    ''' prior to pregnancy and highlights the entire value. 
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub umeCigsPerDay3MonthsPPreg_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles umeCigsPerDay3MonthsPPreg.Click
        Try
            umeCigsPerDay3MonthsPPreg.SelectAll()
        Catch ex As Exception
            CType(ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, ParentForm.Text)
        End Try
    End Sub
    ''' <summary>
    ''' Handles when the focus is leaving the number of cigarettes per day three months 
    ''' prior to pregnancy and removes any whitespace found before or after the value. 
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub umeCigsPerDay3MonthsPPreg_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles umeCigsPerDay3MonthsPPreg.Validating
        Try
            umeCigsPerDay3MonthsPPreg.Text = umeCigsPerDay3MonthsPPreg.Text.Trim
        Catch ex As Exception
            CType(ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, ParentForm.Text)
        End Try
    End Sub
    ''' <summary>
    ''' Handles when the focus is given to the number of current cigarettes per day and highlights 
    ''' the entire value. 
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub umeCigarettesPerDayCurrent_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles umeCigarettesPerDayCurrent.Click
        Try
            umeCigarettesPerDayCurrent.SelectAll()
        Catch ex As Exception
            CType(ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, ParentForm.Text)
        End Try
    End Sub
    ''' <summary>
    ''' Handles when the focus is leaving the number of current cigarettes per day and removes 
    ''' any whitespace found before or after the value. 
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub umeCigarettesPerDayCurrent_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles umeCigarettesPerDayCurrent.Validating
        Try
            umeCigarettesPerDayCurrent.Text = umeCigarettesPerDayCurrent.Text.Trim
        Catch ex As Exception
            CType(ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, ParentForm.Text)
        End Try
    End Sub
    ''' <summary>
    ''' Handles when the focus is given to the number of current alcohol drinks per week and highlights 
    ''' the entire value. 
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub umeAlcDrinksPerWeekCurrent_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles umeAlcDrinksPerWeekCurrent.Click
        Try
            umeAlcDrinksPerWeekCurrent.SelectAll()
        Catch ex As Exception
            CType(ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, ParentForm.Text)
        End Try
    End Sub
    ''' <summary>
    ''' Handles when the focus is leaving the number of current alcohol drinks per week and removes any
    ''' whitespace found before or after the value.  
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub umeAlcDrinksPerWeekCurrent_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles umeAlcDrinksPerWeekCurrent.Validating
        Try
            umeAlcDrinksPerWeekCurrent.Text = umeAlcDrinksPerWeekCurrent.Text.Trim
        Catch ex As Exception
            CType(ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, ParentForm.Text)
        End Try
    End Sub

    ''' <summary>
    ''' Handles when the focus is given to the weight gained and highlights the entire value. 
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub umeWeightGained_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles umeWeightGained.Click
        Try
            umeWeightGained.SelectAll()
        Catch ex As Exception
            CType(ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, ParentForm.Text)
        End Try
    End Sub
    ''' <summary>
    ''' Handles when the focus is leaving the weight gained and removes any whitespace 
    ''' found before or after the value. 
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub umeWeightGained_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles umeWeightGained.Validating
        Try
            ' The trim must come first so that the empty test and the integer conversion below
            ' see the trimmed text.
            umeWeightGained.Text = umeWeightGained.Text.Trim

            ' Certification is tested before PregnancyId, so PregnancyId is read only when a
            ' certification exists. If any condition fails, umeWeightAtDelivery keeps whatever
            ' it already held. Because this runs after the trim, a gain of only spaces counts
            ' as empty.
            If Not mParticipant.Certification Is Nothing AndAlso umeWeightGained.Text <> String.Empty AndAlso mParticipant.Certification.PregnancyId <> 0 AndAlso mParticipant.Pregnancy.PrePregnancyWeight <> "" Then
                ' Weight at delivery is the stored pre-pregnancy weight plus the gain. For
                ' example, 150 plus 25 gives 175, which is then formatted with
                ' Valid3DigitFormat. The base comes from mParticipant.Pregnancy, not from the
                ' umePrePregnancyWeight box on this tab. Val reads only the leading numeric
                ' part of that string and gives 0 when there is none. The gain goes through
                ' CType, so non-numeric text throws and is reported by the catch below.
                umeWeightAtDelivery.Text = Format(Val(mParticipant.Pregnancy.PrePregnancyWeight) + CType(umeWeightGained.Text, Integer), Valid3DigitFormat)
            End If
        Catch ex As Exception
            CType(ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, ParentForm.Text)
        End Try
    End Sub
    ''' <summary>
    ''' Handles when the focus is given to the weight at delivery and highlights the 
    ''' entire value. 
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub umeWeightAtDelivery_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles umeWeightAtDelivery.Click
        Try
            umeWeightAtDelivery.SelectAll()
        Catch ex As Exception
            CType(ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, ParentForm.Text)
        End Try
    End Sub
    ''' <summary>
    ''' Handles when the focus is given to the prenatal care began value and highlights 
    ''' the entire date. 
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub umeDatePrenatalCareBeganPP_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles umeDatePrenatalCareBeganPP.Click
        Try
            umeDatePrenatalCareBeganPP.SelectAll()
        Catch ex As Exception
            CType(ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, ParentForm.Text)
        End Try
    End Sub
    ''' <summary>
    ''' Handles when the focus is given to the cigarette usage value and highlights the 
    ''' entire date. 
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub umeCigaretteUsagePerDay3MonthsPriorToPregnancyPP_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles umeCigaretteUsagePerDay3MonthsPriorToPregnancyPP.Click
        Try
            umeCigaretteUsagePerDay3MonthsPriorToPregnancyPP.SelectAll()
        Catch ex As Exception
            CType(ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, ParentForm.Text)
        End Try
    End Sub
    ''' <summary>
    ''' Handles when the focus is leaving the cigarette usage value and removes any 
    ''' whitespace found before or after the value. 
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub umeCigaretteUsagePerDay3MonthsPriorToPregnancyPP_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles umeCigaretteUsagePerDay3MonthsPriorToPregnancyPP.Validating
        Try
            umeCigaretteUsagePerDay3MonthsPriorToPregnancyPP.Text = umeCigaretteUsagePerDay3MonthsPriorToPregnancyPP.Text.Trim
        Catch ex As Exception
            CType(ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, ParentForm.Text)
        End Try
    End Sub
    ''' <summary>
    ''' Handles when the focus is given to the current cigarette usage value and highlights 
    ''' the entire value. 
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub umeCurrentCigarettesPerDayPP_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles umeCurrentCigarettesPerDayPP.Click
        Try
            umeCurrentCigarettesPerDayPP.SelectAll()
        Catch ex As Exception
            CType(ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, ParentForm.Text)
        End Try
    End Sub
    ''' <summary>
    ''' Handles when the focus is leaving the current cigarette usage and removes any 
    ''' whitespace found before or after the value. 
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub umeCurrentCigarettesPerDayPP_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles umeCurrentCigarettesPerDayPP.Validating
        Try
            umeCurrentCigarettesPerDayPP.Text = umeCurrentCigarettesPerDayPP.Text.Trim
        Catch ex As Exception
            CType(ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, ParentForm.Text)
        End Try
    End Sub
    ''' <summary>
    ''' Handles when the focus is given to the three months postpartum drinks per week value 
    ''' and highlights the entire value. 
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub umeAlcDrinksPerWeek3MonthsPP_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles umeAlcDrinksPerWeek3MonthsPP.Click
        Try
            umeAlcDrinksPerWeek3MonthsPP.SelectAll()
        Catch ex As Exception
            CType(ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, ParentForm.Text)
        End Try
    End Sub
    ''' <summary>
    ''' Handles when the focus is leaving the three months postpartum drinks per week value 
    ''' and removes any whitespace found before or after the value. 
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub umeAlcDrinksPerWeek3MonthsPP_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles umeAlcDrinksPerWeek3MonthsPP.Validating
        Try
            umeAlcDrinksPerWeek3MonthsPP.Text = umeAlcDrinksPerWeek3MonthsPP.Text.Trim
        Catch ex As Exception
            CType(ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, ParentForm.Text)
        End Try
    End Sub
    ''' <summary>
    ''' Handles when the focus is given to the current drinks per week value 
    ''' and highlights the entire value. 
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub umeAlcDrinksPerWeekCurrentPP_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles umeAlcDrinksPerWeekCurrentPP.Click
        Try
            umeAlcDrinksPerWeekCurrentPP.SelectAll()
        Catch ex As Exception
            CType(ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, ParentForm.Text)
        End Try
    End Sub
    ''' <summary>
    ''' Handles when the focus is leaving the current drinks per week value 
    ''' and removes any whitespace found before or after the value. 
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub umeAlcDrinksPerWeekCurrentPP_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles umeAlcDrinksPerWeekCurrentPP.Validating
        Try
            umeAlcDrinksPerWeekCurrentPP.Text = umeAlcDrinksPerWeekCurrentPP.Text.Trim
        Catch ex As Exception
            CType(ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, ParentForm.Text)
        End Try
    End Sub

#End Region

End Class
