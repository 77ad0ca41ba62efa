' This user control edits the participant part of a compliance buy: participant name, date of
' birth, WIC category and authorized representative name. The ComplianceBuy property is the only
' way data goes in or out. Setting it copies the object's fields into the controls, and reading it
' copies the controls back into that same object before returning it. The category combo can only
' show a stored category once LoadWicCategories has bound its list. Verify gathers every failed
' check into one rule list and throws it, and the category change handler enables or clears the
' representative boxes.
Imports WIC.Common
Imports WIC.Participant
Imports WIC.LocalCache
Imports WIC.Vendor

Public Class ctlParticipantInfo

#Region " Private Variable "
  ''' <summary>
  ''' Shared by the getter and setter. The getter writes the screen values into whatever object the
  ''' caller last set.
  ''' </summary>
  Private mComplianceBuy As WIC.Vendor.ComplianceBuy
#End Region

#Region " Constructor "
  Public Sub New()
    'This call is required by the Windows Form Designer.
    InitializeComponent()

  End Sub
#End Region

#Region " Public Properties "
  Public Property ComplianceBuy() As WIC.Vendor.ComplianceBuy
    Get
      ' When nothing has been set, an empty object is created, so reading the property first still
      ' returns the screen values.
      If mComplianceBuy Is Nothing Then
        mComplianceBuy = New WIC.Vendor.ComplianceBuy
      End If

      ' populate the object's property with the control  
      Call GetControlValues()

      Return mComplianceBuy
    End Get
    Set(ByVal oValue As WIC.Vendor.ComplianceBuy)
      mComplianceBuy = oValue
      Call SetControlValues()
    End Set
  End Property
#End Region

#Region " Private Methods "

  Private Sub GetControlValues()
    Try
      With mComplianceBuy

        .AuthrepFirstName = txtAuthRepFirstName.Text.Trim
        .AuthRepLastName = txtAuthRepLastName.Text.Trim
        .AuthRepMiddleInitial = txtAuthRepMI.Text.Trim
        ' The date control holds DBNull when it is empty. The object stores Date.MinValue for that
        ' case, and SetControlValues turns it back into DBNull.
        .DateOfBirth = IIf(uccDateofBirth.Value Is DBNull.Value, Date.MinValue, uccDateofBirth.Value)
        .FirstName = txtParticipantFirstName.Text.Trim
        .LastName = txtParticipantLastName.Text.Trim
        ' The participant ID is a label the user cannot edit, so it comes back exactly as it was
        ' set.
        .StateWicId = lblParticipantIDVal.Text.Trim
        ' With no category picked, for example after LoadWicCategories sets SelectedIndex to -1,
        ' SelectedValue is Nothing and an empty string is stored.
        .WicStatusCode = IIf(cboWicStatus.SelectedValue Is Nothing, String.Empty, cboWicStatus.SelectedValue)


      End With

    Catch ex As Exception
      Throw ex

    End Try
  End Sub

  ''' <summary>
  ''' This is the reverse of GetControlValues. mComplianceBuy must not be Nothing here, because
  ''' every line reads a member of it.
  ''' </summary>
  Private Sub SetControlValues()
    Try
      With mComplianceBuy
        lblParticipantIDVal.Text = .StateWicId
        txtParticipantFirstName.Text = .FirstName
        txtParticipantLastName.Text = .LastName
        uccDateofBirth.Value = IIf(.DateOfBirth = Date.MinValue, DBNull.Value, .DateOfBirth)
        ' Setting SelectedValue raises SelectedIndexChanged, which blanks the representative boxes
        ' for categories other than Infant and Child. The names are therefore written after the
        ' category, so the handler cannot erase them.
        cboWicStatus.SelectedValue = .WicStatusCode
        txtAuthRepFirstName.Text = .AuthrepFirstName
        txtAuthRepMI.Text = .AuthRepMiddleInitial
        txtAuthRepLastName.Text = .AuthRepLastName
      End With

    Catch ex As Exception
      Throw ex

    End Try
  End Sub

  Public Sub LoadWicCategories()
    Dim mRef As New LocalReferenceData
    Dim oWicStatuses As WicStatuses = Nothing

    Try
      ' Setting DataSource and SelectedIndex raises SelectedIndexChanged while the list is only
      ' partly bound, so the handler is detached here. Finally attaches it again even if loading
      ' fails.
      RemoveHandler cboWicStatus.SelectedIndexChanged, AddressOf cboWicStatus_SelectedIndexChanged

      oWicStatuses = New WicStatuses

      mRef.GetData(LocalReferenceData.TableEnum.WicStatus, Mapping.WicStatusMapping.GetMappings, oWicStatuses, Nothing, False)

      With cboWicStatus
        ' A new BindingContext gives the combo its own currency manager, so its position is not
        ' tied to other controls bound to the same list.
        .BindingContext = New BindingContext
        .DataSource = oWicStatuses
        .ValueMember = "WicStatusCode"
        .DisplayMember = "Description"
        ' No category is preselected, so Verify reports the category as required until the user
        ' picks one.
        .SelectedIndex = -1
      End With

    Catch ex As Exception
      Throw ex

    Finally
      mRef = Nothing
      AddHandler cboWicStatus.SelectedIndexChanged, AddressOf cboWicStatus_SelectedIndexChanged

    End Try

  End Sub

  ''' <summary>
  ''' Every check runs and adds to oRules instead of stopping at the first failure. Finally throws a
  ''' single FormVerificationException carrying all of them when any exist, so returning normally
  ''' means every check passed.
  ''' </summary>
  Public Sub Verify()
    Dim oRules As New DRALENIA.BPDS.Rules
    Dim oMember As WIC.Participant.Member
    Dim oAgeCategory As New AgeCategory

    Try
      ' Earlier error markers are cleared first. The parent form must be a DRALENIA.BPDS form, or
      ' this cast throws.
      CType(Me.ParentForm, DRALENIA.BPDS.Windows.Forms.Form).ClearHalo()

      ' validate First Name
      If txtParticipantFirstName.Text.Trim.Equals(String.Empty) Then
        oRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, ResourceManager.EditStrings(ResourceManager.EditErrorMessagesTypeEnum.IsRequired).Replace("{Control Label}", "Participant First Name"), "", txtParticipantFirstName.Tag)

      End If

      If txtParticipantLastName.Text.Trim.Equals(String.Empty) Then
        oRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, ResourceManager.EditStrings(ResourceManager.EditErrorMessagesTypeEnum.IsRequired).Replace("{Control Label}", "Participant Last Name"), "", txtParticipantLastName.Tag)
      End If

      ' validate WIC Category
      If cboWicStatus.SelectedValue Is Nothing Then
        oRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, ResourceManager.EditStrings(ResourceManager.EditErrorMessagesTypeEnum.ValidatedComboBoxIsRequired).Replace("{Control Label}", "WIC Category"), "", cboWicStatus.Tag)
      End If

      ' validate DOB
      If IsDBNull(uccDateofBirth.Value) Then
        oRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, ResourceManager.EditStrings(ResourceManager.EditErrorMessagesTypeEnum.IsRequired).Replace("{Control Label}", lblDateOfBirth.Text), "", uccDateofBirth.Tag)

      ElseIf uccDateofBirth.Value > Today() Then
        oRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, ResourceManager.EditStrings(ResourceManager.EditErrorMessagesTypeEnum.IsFutureDate), "", uccDateofBirth.Tag)
      End If

      ' The age-to-category check only runs when a category is picked and the birth date is
      ' present and not in the future. This keeps it from adding errors on top of those reported
      ' above.
      If (Not cboWicStatus.SelectedValue Is Nothing) AndAlso (Not IsDBNull(uccDateofBirth.Value)) AndAlso uccDateofBirth.Value <= Today() Then
        oMember = New WIC.Participant.Member
        With oMember
          .DateOfBirth = uccDateofBirth.Value
          .WicStatusCode = cboWicStatus.SelectedValue

          ' Every category other than Infant and Child gets gender "F" before IsValidWicStatus
          ' judges the member.
          If .WicStatusCode <> WIC.Common.Enums.WicStatusCode.Infant And _
               .WicStatusCode <> WIC.Common.Enums.WicStatusCode.Child Then
            .GenderCode = "F"
          End If
        End With

        If Not oMember.IsValidWicStatus Then
          oRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, ResourceManager.EditStrings(ResourceManager.EditErrorMessagesTypeEnum.PpntWICCtgryNoMatchInAge), "", cboWicStatus.Tag)

        Else

          ' For categories other than Infant and Child, an age category is also looked up from the
          ' category and birth date. An empty AgeCategoryId means no match, and the error names
          ' the birth date.
          If oMember.WicStatusCode <> WIC.Common.Enums.WicStatusCode.Infant And _
               oMember.WicStatusCode <> WIC.Common.Enums.WicStatusCode.Child AndAlso _
               cboWicStatus.SelectedIndex <> -1 Then

            oAgeCategory = WIC.Participant.ParticipantUtils.GetAgeCategory(cboWicStatus.SelectedValue, oMember.DateOfBirth)

            If oAgeCategory.AgeCategoryId.Length = 0 Then
              oRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, "WIC Category is not valid for client's date of birth (" & _
                                  oMember.DateOfBirth.ToShortDateString & ")", "", cboWicStatus.Tag)
            Else
              oAgeCategory = Nothing
            End If

          End If
        End If

        oMember = Nothing

        ' validate AuthRepName
        If cboWicStatus.SelectedValue = WIC.Common.Enums.WicStatusCode.Infant Or _
         cboWicStatus.SelectedValue = WIC.Common.Enums.WicStatusCode.Child Then

          If txtAuthRepFirstName.Text.Trim.Equals(String.Empty) Then
            oRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, ResourceManager.EditStrings(ResourceManager.EditErrorMessagesTypeEnum.IsRequired).Replace("{Control Label}", "Authorized Representative First Name"), "", txtAuthRepFirstName.Tag)
          End If

          If txtAuthRepLastName.Text.Trim.Equals(String.Empty) Then
            oRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, ResourceManager.EditStrings(ResourceManager.EditErrorMessagesTypeEnum.IsRequired).Replace("{Control Label}", "Authorized Representative Last Name"), "", txtAuthRepLastName.Tag)
          End If
        End If
      End If

    Catch ex As Exception
      ' An unexpected exception becomes one more error entry with an empty tag. The Finally block
      ' then reports it together with the other errors.
      oRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, ex.Message, "", "")

    Finally
      If oRules.Count > 0 Then
        Throw New DRALENIA.BPDS.FormVerificationException(oRules)
      End If
    End Try
  End Sub

#End Region

#Region " Control Events "
  ''' <summary>
  ''' Setting Handled to True drops the typed key, so only characters that IsNameValid accepts reach
  ''' the box. The name handlers below follow the same pattern.
  ''' </summary>
  Private Sub txtParticipantFirstName_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtParticipantFirstName.KeyPress
    e.Handled = Not WIC.Common.Utilities.IsNameValid(AscW(e.KeyChar))
  End Sub

  Private Sub txtParticipantLastName_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtParticipantLastName.KeyPress
    e.Handled = Not WIC.Common.Utilities.IsNameValid(Asc(e.KeyChar))
  End Sub

  Private Sub txtAuthRepFirstName_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAuthRepFirstName.KeyPress
    e.Handled = Not WIC.Common.Utilities.IsNameValid(Asc(e.KeyChar))
  End Sub

  Private Sub txtAuthRepLastName_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAuthRepLastName.KeyPress
    e.Handled = Not WIC.Common.Utilities.IsNameValid(Asc(e.KeyChar))
  End Sub

  Private Sub txtAuthRepMI_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAuthRepMI.KeyPress
    ' The middle initial accepts only characters that IsAlphaCharacter allows.
    e.Handled = Not WIC.Common.Utilities.IsAlphaCharacter(Asc(e.KeyChar))
  End Sub

  Private Sub cboWicStatus_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboWicStatus.SelectedIndexChanged

    Try

      ' Infant and Child enable the representative boxes. Any other category disables and empties
      ' them, so GetControlValues then stores empty representative names.
      If cboWicStatus.SelectedValue = WIC.Common.Enums.WicStatusCode.Infant Or _
       cboWicStatus.SelectedValue = WIC.Common.Enums.WicStatusCode.Child Then
        txtAuthRepFirstName.Enabled = True
        txtAuthRepMI.Enabled = True
        txtAuthRepLastName.Enabled = True
      Else
        txtAuthRepFirstName.Enabled = False
        txtAuthRepFirstName.Text = Nothing

        txtAuthRepMI.Enabled = False
        txtAuthRepMI.Text = Nothing

        txtAuthRepLastName.Enabled = False
        txtAuthRepLastName.Text = Nothing
      End If

    Catch ex As Exception
      ' Errors here are passed to the parent form's HandleException along with its title and are
      ' not rethrown. The cast requires the parent form to be a DRALENIA.BPDS form.
      CType(Me.ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, Me.ParentForm.Text)
    End Try
  End Sub

#End Region

End Class
