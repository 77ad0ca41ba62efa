Imports System.Linq
Imports WIC.Participant
Imports WIC.FoodInstruments
Imports WIC.FinancialManagement
Imports WIC.LocalCache
Imports WIC.ServiceAgents
Imports WIC.Shared.Security
Imports WIC.Utilities
Imports System.Text
Imports WIC.Reporting
Imports WIC.FoodInstruments.ListUtilities
Imports WIC.DirectDistribution
Imports WIC.Charting
Imports System.Collections.Generic
Imports WIC.Windows.Common
Imports DRALENIA.BPDS.Windows.Forms
Imports WIC.Common
Imports DRALENIA.BPDS.DataAccess
Imports Infragistics.Win

Partial Public Class frmAddInfantInfo
  Inherits DRALENIA.BPDS.Windows.Forms.Form

#Region " Methods "


#Region " Helper Methods "


#Region " Public Interface "
  ''' <summary>
  ''' Description: Adds the selected Infant
  ''' </summary>
  ''' <remarks></remarks>
  Private Sub AddInfant()
    ' Copies the form's controls into the Infant object, assigns an infant number on Add,
    ' replaces this infant's stop reasons and, on Add, copies the feeding and birth measures to
    ' the linked child. Values are read even from disabled controls. Only the stop reason list
    ' checks Enabled.
    Try
      Dim ApplMgr As New ApplicationManager()

      Dim InfantBO As WIC.Participant.PostPartumInfant = Infant
      Debug.WriteLine("Infant.StateWicId:" & InfantBO.StateWicId)
      If (chkInfantOnWIC.Checked = True) Then
        ' The State WIC ID comes from the linked participant label and is kept only while the
        ' infant is marked as on WIC. Otherwise it is blanked.
        InfantBO.StateWicId = lblStateWICIDVal.Text
      Else
        InfantBO.StateWicId = ""
      End If

      ' Blank means 0. Non-blank text goes through CInt, so text that cannot convert raises an
      ' exception, which reaches the caller after earlier fields were already written to the
      ' object.
      If (Me.umeBirthWeightLbs.Text.Trim <> String.Empty) Then
        InfantBO.WeightPounds = CInt(Me.umeBirthWeightLbs.Text)
      Else
        InfantBO.WeightPounds = 0
      End If

      If (Me.umeBirthWeightOzs.Text.Trim <> String.Empty) Then
        InfantBO.WeightOunces = CInt(Me.umeBirthWeightOzs.Text)
      Else
        InfantBO.WeightOunces = 0
      End If
      If (Me.umeBirthHeightIn.Text.Trim <> String.Empty) Then
        InfantBO.LengthInches = CInt(Me.umeBirthHeightIn.Text)
      Else
        InfantBO.LengthInches = 0
      End If

      If Me.umeBirthHeight8ths.Text.Trim <> String.Empty Then
        InfantBO.LengthEighths = CInt(Me.umeBirthHeight8ths.Text)
      Else
        InfantBO.LengthEighths = 0
      End If

      ' If none of the three buttons is checked, HasEverBeenBreastfed keeps whatever value the
      ' object already had.
      If (Me.radEverBreastFedYes.Checked = True) Then
        InfantBO.HasEverBeenBreastfed = "Y"
      End If

      If (Me.radEverBreastFedNo.Checked = True) Then
        InfantBO.HasEverBeenBreastfed = "N"
      End If

      If (Me.radEverBreastFedUnknown.Checked = True) Then
        InfantBO.HasEverBeenBreastfed = "U"
      End If

      If chkBreastfeedingNow.Checked = True Then
        InfantBO.IsCurrentlyBreastfed = True
      Else
        InfantBO.IsCurrentlyBreastfed = False
      End If

      ' An empty date control holds DBNull. Date.MinValue is stored as the "no date" value, and
      ' the child copy below carries it over unchanged.
      If Me.uccBreastfeedingVerifiedDate.Value IsNot DBNull.Value Then
        InfantBO.BreastfeedingVerifiedDate = CDate(Me.uccBreastfeedingVerifiedDate.Value)
      Else
        InfantBO.BreastfeedingVerifiedDate = Date.MinValue
      End If

      If Me.cboBreastfeedAmount.SelectedIndex <> -1 Then
        InfantBO.AmountBreastfeedingCode = CStr(Me.cboBreastfeedAmount.SelectedValue)
      Else
        InfantBO.AmountBreastfeedingCode = ""
      End If

      If Me.uccBreastfeedingEndDate.Value IsNot DBNull.Value Then
        InfantBO.BreastfeedingEndDate = CDate(Me.uccBreastfeedingEndDate.Value)
      Else
        InfantBO.BreastfeedingEndDate = Date.MinValue
      End If

      If Me.uccBreastfeedingBeganDate.Value IsNot DBNull.Value Then
        InfantBO.BreastfeedingBeganDate = CDate(Me.uccBreastfeedingBeganDate.Value)
      Else
        InfantBO.BreastfeedingBeganDate = Date.MinValue
      End If


      If Me.uccDateOfSupplementalFeeding.Value IsNot DBNull.Value Then
        InfantBO.SupplementalFeedBeganDate = CDate(Me.uccDateOfSupplementalFeeding.Value)
      Else
        InfantBO.SupplementalFeedBeganDate = Date.MinValue
      End If

      If Me.cboGender.SelectedIndex <> -1 Then
        InfantBO.GenderCode = CStr(Me.cboGender.SelectedValue)
      Else
        InfantBO.GenderCode = ""
      End If

      If Me.cboInfantStatusAtBirth.SelectedIndex <> -1 Then
        InfantBO.StatusPostPartumVisitCode = CStr(cboInfantStatusAtBirth.SelectedValue)
      Else
        ' The other codes become an empty string when nothing is selected, but an unselected
        ' status is stored as Nothing.
        InfantBO.StatusPostPartumVisitCode = Nothing
      End If


      InfantBO.ModifyUserId = DirectCast(ApplicationManager.CurrentStaffMember, System.Security.Principal.IPrincipal).Identity.Name
      InfantBO.ModifyDate = Now

      InfantBO.PostPartumId = mParticipant.Postpartum.PostpartumId

      If (chkInfantInFosterCare.Checked = True) Then
        InfantBO.IsInfantInFosterCare = True
      Else
        InfantBO.IsInfantInFosterCare = False
      End If

      ' Only set this if operation type is ADD
      If mOperationType = "Add" Then
        'IFM-358 Weigth
        If Not mParticipant.PostPartumInfants Is Nothing AndAlso mParticipant.PostPartumInfants.Count > 0 Then
          ' The number must be set before the stop reason filter below, which matches on
          ' InfantNumber. After a descending sort the first entry has the highest number, so the
          ' new infant gets highest + 1. With infants 1 and 3 the new one is 4, and gaps are not
          ' reused.
          mParticipant.PostPartumInfants.Sort("InfantNumber", SortDirection.Descending)
          Infant.InfantNumber = mParticipant.PostPartumInfants(0).InfantNumber + 1
        Else
          Infant.InfantNumber = 1
        End If

      Else
        ' On edit, the entry at mSelectedInfantId is replaced with this infant object.
        mParticipant.PostPartumInfants(mSelectedInfantId) = Infant
      End If


      Dim PreviousStopedBreastfeedingReason As PostpartumInfantBfStopReasons = New PostpartumInfantBfStopReasons()
      Dim BreastfeedingStopReason As PostpartumInfantBfStopReason

      'Deleting the rows from the collection
      ' for removeed items

      Dim searchFilters As Filters = New Filters()
      ' Stop reasons are replaced wholesale. Every existing reason for this postpartum record
      ' and infant number is removed, then the current list selection is added back.
      searchFilters.Add(New Filter("PostPartumId", OperatorType.Equal, Infant.PostPartumId), ComparerType.And_)
      searchFilters.Add(New Filter("InfantNumber", OperatorType.Equal, Infant.InfantNumber))

      If Not mParticipant.PostpartumInfantBfStopReasons Is Nothing Then
        PreviousStopedBreastfeedingReason = CType(mParticipant.PostpartumInfantBfStopReasons.Search(searchFilters), PostpartumInfantBfStopReasons)
        For Each _reason As PostpartumInfantBfStopReason In PreviousStopedBreastfeedingReason

          ' Deletion goes to the service immediately. New reasons below are only added to the
          ' in-memory collection.
          ServiceAgents.Instance.ParticipantServicesAgent.DeletePostpartumInfantBfStopReason(_reason)
          mParticipant.PostpartumInfantBfStopReasons.Remove(_reason)
        Next

      End If

      searchFilters = Nothing

      ' A disabled list, such as while the infant is currently breastfed, adds nothing, so the
      ' infant is left with no stop reasons after the deletion above.
      If lstBreastfeedReasonStopped.Enabled = True And lstBreastfeedReasonStopped.SelectedIndex <> -1 Then
        If mParticipant.PostpartumInfantBfStopReasons Is Nothing Then
          mParticipant.PostpartumInfantBfStopReasons = New PostpartumInfantBfStopReasons()
        End If

        For Each item As Object In Me.lstBreastfeedReasonStopped.SelectedItems

          BreastfeedingStopReason = New PostpartumInfantBfStopReason()

          With BreastfeedingStopReason
            .PostpartumId = Me.mParticipant.Postpartum.PostpartumId
            ' The reason code stored is the list item's ExternalID.
            .StoppedBreastfeedingReasonCode = CType(item, DictionaryListItem).ExternalID
            .InfantNumber = Me.Infant.InfantNumber
          End With

          Me.mParticipant.PostpartumInfantBfStopReasons.Add(BreastfeedingStopReason)

        Next

      End If


      If mOperationType = "Add" Then
        ' The infant is added to the collection only after its number is assigned above.
        mParticipant.PostPartumInfants.Add(Me.Infant)
        ' If a child exists, copy the infant information to the child.
        If Not IsNothing(mParticipant.Child) Then
          mParticipant.Child.AmountBreastfeedingCode = Me.Infant.AmountBreastfeedingCode
          mParticipant.Child.BfVerifiedDate = Me.Infant.BreastfeedingVerifiedDate
          mParticipant.Child.BreastfeedingBeganDate = Me.Infant.BreastfeedingBeganDate
          mParticipant.Child.BreastfeedingEndDate = Me.Infant.BreastfeedingEndDate
          mParticipant.Child.HasEverBreastfed = Me.Infant.HasEverBeenBreastfed
          mParticipant.Child.IsCurrentlyBreastfed = Me.Infant.IsCurrentlyBreastfed
          ' The child keeps measurements as strings, so a blank measurement arrives as "0"
          ' rather than empty.
          mParticipant.Child.LengthEighths = CStr(Me.Infant.LengthEighths)
          mParticipant.Child.LengthInches = CStr(Me.Infant.LengthInches)
          mParticipant.Child.SupplementalFeedingBeganDate = Me.Infant.SupplementalFeedBeganDate
          mParticipant.Child.WeightOunces = CStr(Me.Infant.WeightOunces)
          mParticipant.Child.WeightPounds = CStr(Me.Infant.WeightPounds)
        End If


      End If


    Catch ex As Exception
      Throw ex
    End Try
  End Sub
#End Region

#Region " Private Helper Methods"

  ''' <summary>
  ''' Deletes the link to the selected mother.
  ''' </summary>
  ''' <remarks></remarks>
  Private Sub DeletePreviousLink()
    Try

      ' Clears the mother's name on the linked member and saves the member only if it is new or
      ' changed. It then unlinks by blanking the infant's State WIC ID.
      If Not mSelectedInfant.Member Is Nothing And Not Infant Is Nothing Then
        ' Reset the mothers information
        With mSelectedInfant.Member
          .MotherFirstName = String.Empty
          .MotherLastName = String.Empty
          .MotherMiddleInitial = String.Empty
        End With
        ' The member returned by the save replaces the local one.
        If mSelectedInfant.Member.IsNew() = True Or mSelectedInfant.Member.PropertyValuesHaveChanged = True Then
          ' Persist the mother information back into the database.
          ' Please note, this call will update the service agents internal
          ' data with the current participants information.
          mSelectedInfant.Member = ServiceAgents.Instance.ParticipantServicesAgent.SaveMember(mSelectedInfant.Member)
        End If

        Me.Infant.StateWicId = ""
      End If
    Catch ex As Exception
      Throw ex
    End Try
  End Sub

  ''' <summary>
  ''' Determines if the participants certification is valid
  ''' based on the current date.
  ''' </summary>
  ''' <returns>Returns a True if the certification dates are within
  ''' the current days date. Otherwise, false is returned.</returns>
  ''' <remarks></remarks>
  Private Function IsValidCertification() As Boolean
    Try
      ' Assume that this certification dates ARE NOT VALID (Not Within 
      ' Current Date).
      Dim bIsValid As Boolean = False

      ' Valid only when a certification exists, has no termination reason or date, and today
      ' falls within StartDate to EndDate, with both ends inclusive.
      If Not mParticipant.Certification Is Nothing Then
        If mParticipant.Certification.TerminationReasonCode.Trim.Length = 0 And _
            mParticipant.Certification.TerminationDate = Nothing Then
          ' Base the range condition on the STATUS END DATE which is
          ' a calculated date stored in the STATUSENDDATE table column.
          If Date.Today >= mParticipant.Certification.StartDate And _
            Date.Today <= mParticipant.Certification.EndDate Then
            bIsValid = True
          End If
        End If
      End If
      ' The following statements return the bIsValid that has been set above.
      Return bIsValid
    Catch ex As Exception
      Throw ex
    End Try
  End Function

  Private Function LoadFoodItem(ByVal foodItemId As Integer) As WIC.FoodInstruments.FoodItem

    Try
      Dim localCache As New LocalReferenceData()
      Dim AllFoodItems As New FoodItems()
      Dim filteredFoods As New FoodItems()

      Dim searchFilters As New Filters()
      searchFilters.Add(New Filter("FoodItemId", OperatorType.Equal, foodItemId))

      ' Loads every food item from the local reference cache and filters in memory. The first
      ' match is returned, or Nothing when the id is not found.
      localCache.GetData(LocalReferenceData.TableEnum.FoodItems, Mapping.FoodItemMapping.GetMappings(), DirectCast(AllFoodItems, DRALENIA.BPDS.BusinessObjectCollection), Nothing, False)

      ' Search for only the record specified by foodItemId
      filteredFoods = CType(AllFoodItems.Search(searchFilters), FoodItems)

      If filteredFoods.Count > 0 Then
        Return filteredFoods(0)
      Else
        Return Nothing
      End If

    Catch ex As Exception
      Throw ex
    End Try

  End Function

  Private Function HasOtherSiblingsBreastfeeding() As Boolean
    If Not Me.Participant.PostPartumInfants Is Nothing Then

      For Each sibling As WIC.Participant.PostPartumInfant In Me.Participant.PostPartumInfants
        ' Returns True as soon as any infant in the collection has amount code "1". An empty or
        ' missing collection gives False.
        If sibling.AmountBreastfeedingCode = "1" Then
          Return True
        End If

      Next
    End If

    Return False
  End Function

  ''' <summary>
  ''' Checks if a selected food prescription has any
  ''' inactive food items.
  ''' </summary>
  ''' <returns>Returns a True if a selected food prescription has any
  ''' inactive food items, a False otherwise.</returns>
  ''' <remarks></remarks>
  Private Function HasInactiveFoodItems(ByVal SelectedFoodPrescription As WIC.FoodInstruments.FoodPrescription) As Boolean
    Dim _foodItem As New WIC.FoodInstruments.FoodItem
    Dim bResult As Boolean = False
    Dim intFoodPrescriptionItemsCount As Integer
    Dim SelectedFoodPrescriptionItems As New WIC.FoodInstruments.FoodItems
    Dim _foodPrescriptionItem As New WIC.FoodInstruments.FoodPrescriptionItem

    Try

      ' Indexes are appended as strings in ascending order, which RemoveInactiveFoodItems relies
      ' on. The list is not cleared here, so indexes from earlier calls remain.
      For intFoodPrescriptionItemsCount = 0 To CType(SelectedFoodPrescription.FoodPrescriptionItems, System.Collections.ArrayList).Count - 1
        _foodPrescriptionItem = SelectedFoodPrescription.FoodPrescriptionItems(intFoodPrescriptionItemsCount)
        _foodItem = GetFoodItem(_foodPrescriptionItem.FoodItemId)
        If _foodItem.IsActive = False Then
          bResult = True
          mInactiveFoodItemsIndexes.Add(CStr(intFoodPrescriptionItemsCount))
        End If
      Next

      Return bResult

    Catch ex As Exception
      Throw ex
    End Try

  End Function

  ''' <summary>
  ''' Removes any inactive food prescriptions from a selected food prescription.
  ''' </summary>
  ''' <param name="SelectedFoodPrescription"></param>
  ''' <param name="RemovedIndexes">Represents the indexes to be excluded. Such indexes
  ''' are those of the inactive food prescriptions.</param>
  ''' <returns>The selected food prescription with inactive food prescriptions removed.</returns>
  ''' <remarks></remarks>
  Private Function RemoveInactiveFoodItems(ByVal SelectedFoodPrescription As WIC.FoodInstruments.FoodPrescription, ByVal RemovedIndexes As System.Collections.ArrayList) As WIC.FoodInstruments.FoodPrescription

    Try
      Dim intCount As Integer
      ' Removing from the highest index down keeps the lower indexes valid. With indexes 1 and 3
      ' in a five-item list, going upward would remove the original items 1 and 4 instead. The
      ' prescription passed in is changed in place and the same object is returned.
      For intCount = RemovedIndexes.Count - 1 To 0 Step -1
        CType(SelectedFoodPrescription.FoodPrescriptionItems, System.Collections.ArrayList).RemoveAt(CInt(RemovedIndexes.Item(intCount)))
      Next

      Return SelectedFoodPrescription
    Catch ex As Exception
      Throw ex
    End Try

  End Function

  Private Function GetFoodItem(ByVal foodItemId As Integer) As WIC.FoodInstruments.FoodItem

    Try
      Dim ObjectTranslator As New Translator()
      Dim AllFoodItems As New FoodItems()
      Dim filteredFoods As New FoodItems()

      Dim searchFilters As New Filters()
      searchFilters.Add(New Filter("FoodItemId", OperatorType.Equal, foodItemId))

      ' Each call fetches the full food item list from the service and filters it in memory.
      ' Returns Nothing when the id is not found.
      AllFoodItems = ServiceAgents.Instance.FoodInstrumentServiceAgent.GetAllFoodItems()

      ' Search for only the record specified by foodItemId
      filteredFoods = CType(AllFoodItems.Search(searchFilters), FoodItems)

      If filteredFoods.Count > 0 Then
        Return filteredFoods(0)
      Else
        Return Nothing
      End If

    Catch ex As Exception
      Throw ex
    End Try

  End Function

  ''' <summary>
  ''' Allows tab stops for only checked radio buttons
  ''' </summary>
  ''' <remarks></remarks>
  Private Sub SetEnabledFlags()

    Try

      ' Only allow tab stops for checked radiobuttons.
      Me.radEverBreastFedYes.TabStop = CBool(Me.radEverBreastFedYes.Checked)
      Me.radEverBreastFedNo.TabStop = CBool(Me.radEverBreastFedNo.Checked)
      Me.radEverBreastFedUnknown.TabStop = CBool(Me.radEverBreastFedUnknown.Checked)

      ' Now, reset tab stop on the "yes" radio button
      ' if no radio buttons are checked. This is necessary
      ' to avoid a situation where none of the radio buttons
      ' will have the tab stop. In other words, to always have
      ' some tab stops defined.
      If radEverBreastFedYes.Checked = False AndAlso _
        radEverBreastFedNo.Checked = False AndAlso _
        radEverBreastFedUnknown.Checked = False Then
          radEverBreastFedYes.TabStop = True
      End If

      If chkInfantOnWIC.Checked = True Then
        btnLinkedParticipant.Enabled = True
      Else
        btnLinkedParticipant.Enabled = False
      End If

      ' Only allow enabling/disabling of foster care if the infant status 
      ' is one of Healthy term or pre-term with STR abnormality.
      If Me.cboInfantStatusAtBirth.SelectedValue = "0" _
        Or Me.cboInfantStatusAtBirth.SelectedValue = "9" Then
        Me.chkInfantInFosterCare.Enabled = True
      Else
        Me.chkInfantInFosterCare.Enabled = False
        Me.chkInfantInFosterCare.Checked = False
      End If

      ' These statuses disable the birth and feeding fields without clearing their values, and
      ' AddInfant still reads them. Only the on-WIC flag is forced off.
      If Not cboInfantStatusAtBirth.SelectedValue Is Nothing AndAlso (Me.cboInfantStatusAtBirth.SelectedValue.ToString() = "1" Or Me.cboInfantStatusAtBirth.SelectedValue.ToString() = "8") Then

        Me.chkInfantOnWIC.Checked = False
        Me.chkInfantOnWIC.Enabled = False
        btnLinkedParticipant.Enabled = False

        Me.cboGender.Enabled = False
        Me.umeBirthWeightLbs.Enabled = False
        Me.umeBirthWeightOzs.Enabled = False
        Me.umeBirthHeightIn.Enabled = False
        Me.umeBirthHeight8ths.Enabled = False
        Me.grpEverBreastFed.Enabled = False
        Me.chkBreastfeedingNow.Enabled = False
        Me.uccBreastfeedingVerifiedDate.Enabled = False
        Me.cboBreastfeedAmount.Enabled = False
        Me.uccBreastfeedingBeganDate.Enabled = False
        Me.uccBreastfeedingEndDate.Enabled = False
        Me.lstBreastfeedReasonStopped.Enabled = False
        Me.uccDateOfSupplementalFeeding.Enabled = False
        Me.uccDateSolidsIntroduced.Enabled = False
      Else
        Me.chkInfantOnWIC.Enabled = True
        Me.grpBirthInfo.Enabled = True
        Me.cboGender.Enabled = True
        Me.umeBirthWeightLbs.Enabled = True
        Me.umeBirthWeightOzs.Enabled = True
        Me.umeBirthHeightIn.Enabled = True
        Me.umeBirthHeight8ths.Enabled = True

        'IFM-358 Defect
        If chkInfantOnWIC.Checked Then
          ' The solids date is cleared whenever the infant is not on WIC.
          Me.uccDateSolidsIntroduced.Enabled = True
        Else
          Me.uccDateSolidsIntroduced.Value = DBNull.Value
          Me.uccDateSolidsIntroduced.Enabled = False
        End If
        Me.grpEverBreastFed.Enabled = True

        'If the infant is breastfeeding and fully breastfeeding
        '   then don't require supplemental date and disable.
        If Me.chkBreastfeedingNow.Checked = True AndAlso _
           Me.cboBreastfeedAmount.Text = FullyBreastfeeding Then
          ' Compares the displayed text with FullyBreastfeeding. When it matches, the
          ' supplemental date is cleared before being disabled.
          Me.uccDateOfSupplementalFeeding.Value = DBNull.Value
          Me.uccDateOfSupplementalFeeding.Enabled = False
        Else
          Me.uccDateOfSupplementalFeeding.Enabled = True
        End If

        If Me.radEverBreastFedYes.Checked = True Then


          'If NBF Category, then ChkBfing Now controls are disabled
          If mParticipant.Certification.WicStatusCode = Enums.WicStatusCode.NonBreastFeeding Then
            Me.chkBreastfeedingNow.Enabled = False
            Me.chkBreastfeedingNow.Checked = False
          Else

            ' DateDiff counts calendar day boundaries. An infant born 364 days ago can still be
            ' marked as breastfeeding now, but one born 365 days ago cannot.
            If (DateAndTime.DateDiff(DateInterval.Day, GetDateOfBirth(), Date.Today) < 365) Then
              Me.chkBreastfeedingNow.Enabled = True
            Else
              Me.chkBreastfeedingNow.Enabled = False
              Me.chkBreastfeedingNow.Checked = False
            End If
          End If

          Me.lstBreastfeedReasonStopped.Enabled = True
          Me.uccBreastfeedingVerifiedDate.Enabled = True
          Me.uccBreastfeedingBeganDate.Enabled = True

          If Me.chkBreastfeedingNow.Checked Then
            Me.cboBreastfeedAmount.Enabled = True

            ' While the infant is currently breastfed, stop reasons and the end date are
            ' cleared, so AddInfant stores no reasons and Date.MinValue for the end date.
            Me.lstBreastfeedReasonStopped.Enabled = False
            Me.lstBreastfeedReasonStopped.SelectedIndex = -1

            Me.uccBreastfeedingEndDate.Value = DBNull.Value
            Me.uccBreastfeedingEndDate.Enabled = False
          Else

            If mParticipant.Certification.WicStatusCode = Enums.WicStatusCode.NonBreastFeeding Then
              ' Index 3 is selected only when the list has more than three items. Otherwise the
              ' selection is cleared.
              If cboBreastfeedAmount.Items.Count > 3 Then
                Me.cboBreastfeedAmount.SelectedIndex = 3
              Else
                Me.cboBreastfeedAmount.SelectedIndex = -1
              End If
              Me.cboBreastfeedAmount.Enabled = False
            End If
            Me.lstBreastfeedReasonStopped.Enabled = True
            Me.uccBreastfeedingEndDate.Enabled = True
          End If
        Else
          Me.chkBreastfeedingNow.Enabled = False
          Me.chkBreastfeedingNow.Checked = False

          If cboBreastfeedAmount.Items.Count > 3 Then
            Me.cboBreastfeedAmount.SelectedIndex = 3
          Else
            Me.cboBreastfeedAmount.SelectedIndex = -1
          End If

          Me.cboBreastfeedAmount.Enabled = False

          ' ClearSelected drops every selected reason in the multi-select list.
          Me.lstBreastfeedReasonStopped.ClearSelected()
          Me.lstBreastfeedReasonStopped.SelectedIndex = -1
          Me.lstBreastfeedReasonStopped.Enabled = False


          Me.uccBreastfeedingVerifiedDate.Enabled = False
          Me.uccBreastfeedingVerifiedDate.Value = Nothing

          Me.uccBreastfeedingBeganDate.Value = DBNull.Value
          Me.uccBreastfeedingBeganDate.Enabled = False

          Me.uccBreastfeedingEndDate.Value = DBNull.Value
          Me.uccBreastfeedingEndDate.Enabled = False
        End If
      End If

    Catch ex As Exception
      ' Errors are reported here instead of rethrown, so controls changed before the failure
      ' stay changed.
      HandleException(ex, Me.Text)
    End Try

  End Sub

  '3735 Remove validation for Food Prescription permission when VOC status
  ' Cert Requirements state that for VOC Status, this validation should be removed
  '   but should remain in place when adding other VOC items.
  ' It was determined that since the validation does not occur at save time for a
  ' VOC certifiaction (rules manager), then the validation should probably be
  ' removed when adding VOC foods as well.
  Private Function HasFoodPrescriptionPermissions() As Boolean
    Dim resourceMgr As New ResourceManager()

    ' Broken rules are cleared on every call, so only this check's result remains.
    mBrokenRules.Clear()


    ' **** The following check is necessary because the food tab should be 
    ' disabled for a portable user however currently it is not.
    If Not ApplicationManager.CurrentStaffMember.HasPermission(Security.AccessLevelTypeEnum.WRITE, Security.FeatureTypeEnum.MaintainInfantFoods) AndAlso _
        Not ApplicationManager.CurrentStaffMember.HasPermission(Security.AccessLevelTypeEnum.READWRITE, Security.FeatureTypeEnum.MaintainInfantFoods) Then
      ' Either WRITE or READWRITE on MaintainInfantFoods passes. Otherwise an Information-level
      ' rule tagged with cboBreastfeedAmount.Tag is recorded.
      mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Information, resourceMgr.GetString(10715D), "", CStr(cboBreastfeedAmount.Tag))
      Return False
    End If

    Return True
  End Function

  ''' <summary>
  ''' Returns the date of birth. The date of birth is based on
  ''' the participant that has been selected from the search 
  ''' grid screen. Otherwise, it is based on the information 
  ''' entered into the "Enter Infant Details" screen.
  ''' </summary>
  ''' <returns>A date representing the date of birth.</returns>
  ''' <remarks></remarks>
  Private Function GetDateOfBirth() As Date
    ' A linked member's date of birth takes precedence over the delivery date entered on this
    ' form.
    If Not mSelectedInfant.Member Is Nothing Then
      ' Use an existing participant
      Return mSelectedInfant.Member.DateOfBirth
    Else
      ' Use a new participant with infant information
      Return ActualDeliveryDate
    End If
  End Function

  ''' <summary>
  ''' Used to identify if a field is required or not based on the Feature and WicStatus
  ''' </summary>
  ''' <param name="feature"></param>
  ''' <param name="WicStatus"></param>
  ''' <returns>A boolean to determine if the field is required or not</returns>
  Private Function IsRequired(ByVal feature As String, ByVal WicStatus As String, ByVal IsVocCertification As Boolean) As Boolean
    Try
      Dim filters As New Filters()
      ' Matches on WIC category, feature and certification type, which is "V" for VOC and "C"
      ' otherwise. Only the first match counts, and its Required flag is compared with "Y"
      ' regardless of case.
      filters.Add(New Filter("WicCategory", OperatorType.Equal, WicStatus))
      filters.Add(New Filter("feature", OperatorType.Equal, feature))
      If IsVocCertification Then
        filters.Add(New Filter("CertificationType", OperatorType.Equal, "V"))
      Else
        filters.Add(New Filter("CertificationType", OperatorType.Equal, "C"))
      End If
      Dim searchResults As RequiredFields = CType(Me.mRequiredFields.Search(filters), RequiredFields)

      ' With no match, or after an exception reported through this form, the function ends
      ' without a Return and yields False.
      If Not searchResults Is Nothing AndAlso searchResults.Count > 0 Then

        If searchResults(0).Required.ToUpper() = "Y" Then
          Return True
        Else
          Return False
        End If
      End If

    Catch ex As Exception
      HandleException(ex, Me.Text)
    End Try
  End Function

#End Region

#End Region

#End Region

End Class
