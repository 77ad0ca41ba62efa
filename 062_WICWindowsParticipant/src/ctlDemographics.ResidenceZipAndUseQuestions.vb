' Residence ZIP lookup, dictionary-backed combo loading, clinic transfer, and the six local-use
' and six state-use question slots of the demographics control live here, all working off the
' shared mParticipant record and the form's controls. PopulateResidenceZIP turns the chosen county
' and city into a ZIP code, either directly or through a picker dialog, and honours the
' mUpdatingZIP and mUpdatingCounty flags so it does nothing while either is set. LoadLocalUse and
' LoadStateUse bind answer lists to combos found by name; SetStateUse then selects saved answers
' in the state-use combos that LoadStateUse bound. Most methods report errors through the parent
' form's HandleException, so ParentForm must be a DRALENIA.BPDS Form; PopulateResidenceZIP instead
' passes errors to its caller.
#Region " Option Statements "

Option Explicit On
Option Strict On

#End Region

#Region " Imports "

Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.Windows.Forms
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinMaskedEdit
Imports WIC.Common
Imports WIC.Common.Enums
Imports WIC.LocalCache
Imports WIC.LocalCache.Dictionary
Imports WIC.Participant
Imports WIC.Participant.Mapping
Imports WIC.Windows.Common
Imports WIC.Utilities
Imports WIC.Utilities.Mapping
Imports DRALENIA.BPDS

#End Region

Partial Public Class ctlDemographics
    Inherits ctlParticipantControlBase


#Region " Member Variables "

#End Region

#Region " Private Methods "

    ''' <summary>
    ''' Runs the lookup only when both county and city combos have a value and neither update flag
    ''' is set. It reads the CountyCityByZip reference table filtered on both values, then branches
    ''' on the match count: one match is written straight into the ZIP box, several open a picker
    ''' unless the current ZIP already matches one, and none clears the ZIP and warns the user.
    ''' </summary>
    Private Sub PopulateResidenceZIP()
        Dim citycodes As New CountyCityByZipItems
        Dim localrefdata As New LocalReferenceData
        Dim criteria As New Filters

        ' Any failure is passed on to the caller rather than reported here, and the Finally drops
        ' the lookup list on every path.
        Try

            ' Passed the gauntlet...
            If Convert.ToString(cboResidenceCounty.SelectedValue) <> "" And _
                Convert.ToString(cboResidenceCity.SelectedValue) <> "" And _
                Not mUpdatingZIP And _
                Not mUpdatingCounty Then

                ' Set the filter to only get ZIP codes for the county and city.
                criteria.Add(New DRALENIA.BPDS.DataAccess.Filter("CountyCd", DRALENIA.BPDS.DataAccess.OperatorType.EqualTo, cboResidenceCounty.SelectedValue.ToString), DRALENIA.BPDS.DataAccess.ComparerType.And)
                ' Both filters are joined with And, so a row must match the county code and the
                ' municipality ID together.
                criteria.Add(New DRALENIA.BPDS.DataAccess.Filter("LocalMunicipalityID", DRALENIA.BPDS.DataAccess.OperatorType.EqualTo, cboResidenceCity.SelectedValue.ToString), DRALENIA.BPDS.DataAccess.ComparerType.And)

                ' Get the ZIP codes.
                localrefdata.GetData(LocalCache.LocalReferenceData.TableEnum.CountyCityByZip, _
                    CountyCityByZipMapping.GetMappings, _
                    citycodes, _
                    criteria, _
                    False)

                ' A missing list is treated the same as an empty one: the ZIP is cleared and the
                ' help-desk warning is shown.
                If Not citycodes Is Nothing Then

                    ' With a single match the ZIP is replaced only when the raw text is empty or
                    ' at least five characters whose first five differ. Raw "123456789" against
                    ' match "12345" is left alone; raw "543210000" becomes "123450000"; raw "1234"
                    ' is shorter than five and is left unchanged.
                    If citycodes.Count = 1 Then

                        ' Just one ZIP code for the county/city? - punch it in.
                        If umeResidenceZip.GetText(MaskMode.Raw) = "" Or _
                           (umeResidenceZip.GetText(MaskMode.Raw).Length >= 5 AndAlso _
                           umeResidenceZip.GetText(MaskMode.Raw).Substring(0, 5) <> citycodes(0).ZipCode) Then

                            ' Four zeros are appended so the ZIP+4 mask is filled, e.g. "12345"
                            ' becomes "123450000".
                            umeResidenceZip.Text = citycodes(0).ZipCode & "0000"

                        End If

                    ElseIf citycodes.Count > 1 Then

                        ' Multiple ZIP codes.
                        Dim validzip As Boolean
                        ' zipcodes is a pipe-delimited list of the distinct candidate codes, and i
                        ' counts how many were added, which bounds the picker selection below.
                        Dim zipcodes As String
                        Dim i As Integer
                        Dim county As CountyCityByZip
                        Dim zipdialog As frmListPicker

                        ' validzip starts True and is set False only when the entered ZIP already
                        ' starts with one of the city's codes; True means the picker must be
                        ' shown.
                        validzip = True
                        ' Sorting first puts the picker list in ascending ZIP order, and each
                        ' picker index then matches the position of that code in the split list.
                        citycodes.Sort("ZipCode", DRALENIA.BPDS.DataAccess.SortDirection.Ascending)
                        zipcodes = ""
                        i = 0

                        ' The loop stops at the first code that matches the entered ZIP, leaving
                        ' zipcodes partly built; that is harmless because the picker is not shown
                        ' in that case.
                        For Each county In citycodes

                            ' Is the current ZIP code is in the city's ZIP code list?
                            If umeResidenceZip.Text.Length >= 5 AndAlso umeResidenceZip.Text.Substring(0, 5) = county.ZipCode Then

                                ' Yes.
                                validzip = False
                                Exit For

                            Else

                                ' Codes already in the list are skipped, so sorted rows 11111,
                                ' 11111, 22222 give "|11111|22222" with i = 2.
                                If zipcodes.IndexOf(county.ZipCode) = -1 Then

                                    ' No ZIP code is entered, or an invalid ZIP code is entered, so add
                                    ' the current ZIP code to the list.
                                    zipcodes &= "|" & county.ZipCode
                                    i += 1

                                End If

                            End If

                        Next

                        ' The leading pipe is removed, e.g. "|11111|22222" becomes "11111|22222";
                        ' an empty list is left as it is.
                        If zipcodes.Length > 1 Then

                            ' Trim off the first "|".
                            zipcodes = zipcodes.Substring(1)

                        End If

                        If validzip Then

                            ' Get a subset of the ZIP codes.
                            zipdialog = New frmListPicker( _
                                cboResidenceCity.Text & " spans multiple ZIP codes." & ControlChars.NewLine & _
                                "Please select a ZIP code from the list and click OK" & ControlChars.NewLine & _
                                "or click Cancel and select a different city.", _
                                zipcodes, _
                                "ZIP Codes", _
                                "Demographics", _
                                Me.ParentForm.Icon)

                            ' Only OK applies a choice; Cancel or closing the dialog takes the
                            ' branch that leaves the ZIP unset.
                            If zipdialog.ShowDialog() = System.Windows.Forms.DialogResult.OK Then

                                ' SelectedItem is an index into the split list and is accepted
                                ' only in the range 0 to i - 1. With "11111|22222" and index 1,
                                ' the ZIP becomes "222220000"; any other index sends focus back to
                                ' the city combo.
                                If zipdialog.SelectedItem >= 0 And zipdialog.SelectedItem < i Then

                                    umeResidenceZip.Text = zipcodes.Split("|"c)(zipdialog.SelectedItem) & "0000"

                                Else

                                    cboResidenceCity.Focus()

                                End If

                            Else

                                ' Don't load the ZIP code.
                                mUpdatingZIP = True
                                ' mUpdatingZIP is held True while the city and ZIP controls are
                                ' enabled and focus moves, so any re-entry of this method during
                                ' these calls skips both the lookup and the clearing branch.
                                EnableCity(True, True)
                                EnableZIP(True, True)
                                cboResidenceCity.Focus()
                                mUpdatingZIP = False

                            End If

                            ' The dialog is disposed whichever button closed it.
                            zipdialog.Dispose()

                        End If

                    Else

                        ' No ZIP codes for the county/city. Clear the ZIP code and display a warning.
                        umeResidenceZip.Text = ""
                        ' The city exists in the combos but has no ZIP rows, so the ZIP is cleared
                        ' rather than left showing a value from an earlier city.
                        MsgBox("The ZIP code for this city must be added to the database. Please contact the help desk.", MsgBoxStyle.Exclamation, "Demographics")

                    End If

                Else

                    ' No ZIP codes for the county/city. Clear the ZIP code and display a warning.
                    umeResidenceZip.Text = ""
                    MsgBox("The ZIP code for this city must be added to the database. Please contact the help desk.", MsgBoxStyle.Exclamation, "Demographics")

                End If

            Else

                ' This branch is also reached when both combos are filled but an update flag is
                ' set; the flag check here keeps the ZIP untouched in that case too.
                If Not mUpdatingZIP And Not mUpdatingCounty Then

                    ' At least one combo is empty. Clear the ZIP code if it isn't already.
                    umeResidenceZip.Text = ""

                End If

            End If

        Catch ex As Exception

            Throw ex

        Finally

            citycodes = Nothing

        End Try

    End Sub

    ''' <summary>
    ''' The household's learned-of-WIC code is passed as the value to preselect. When the household
    ''' is missing, the combo is still loaded with nothing preselected; when there is no
    ''' participant, nothing is loaded.
    ''' </summary>
    Private Sub LoadHowHeardWic()

        Dim code As Object = Nothing

        Try

            If Not mParticipant Is Nothing Then

                If Not mParticipant.Household Is Nothing Then

                    code = mParticipant.Household.LearnedOfWicCode

                End If

                ucboHowHeardWic.Load(DictionaryCategoryEnum.FoodInstrumentLearnedOfWicBy, False, True, code)

            End If

        Catch ex As Exception

            ' The cast fails unless the parent form is a DRALENIA.BPDS Form, so this control
            ' depends on being hosted in one.
            CType(Me.ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, Me.ParentForm.Text)

        Finally

            If Not code Is Nothing Then
                code = Nothing
            End If

        End Try

    End Sub

    ''' <summary>
    ''' This uses the same pattern as LoadHowHeardWic, but takes the member's disability code and
    ''' passes a different pair of flags to Load. With no participant the combo is not loaded at
    ''' all; with no member it is loaded with nothing preselected.
    ''' </summary>
    Private Sub LoadDisability()

        Dim code As Object = Nothing

        If Not mParticipant Is Nothing Then

            Try

                If Not mParticipant.Member Is Nothing Then
                    code = mParticipant.Member.DisabilityCode
                End If

                ucboDisability.Load(DictionaryCategoryEnum.ParticipantHasDisability, True, False, code)

            Catch ex As Exception

                CType(Me.ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, Me.ParentForm.Text)

            Finally

                If (Not code Is Nothing) Then
                    code = Nothing
                End If

            End Try

        End If

    End Sub

    ''' <summary>
    ''' When the business rule says to hide the Medicaid ID, both its label and text box are hidden.
    ''' Otherwise the box's maximum length comes from the description of the "MED" item in the
    ''' FunctionTypes dictionary, which must parse as an integer; a non-numeric description throws
    ''' and is reported.
    ''' </summary>
    Private Sub HideMedicaidID()

        Try
            If BusinessRules.GetHideMedicaidID Then
                Me.lblMedicaidID.Visible = False
                Me.txtMedicaidID.Visible = False
            Else
                txtMedicaidID.MaxLength = Integer.Parse(LocalCache.Dictionary.GetListItemDescription(DictionaryCategoryEnum.FunctionTypes, "MED", False))
            End If
        Catch ex As Exception
            CType(Me.ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, Me.Text)
        End Try


    End Sub

    ''' <summary>
    ''' The member's insurance type code, if there is a member, becomes the preselected value in the
    ''' insurance type combo.
    ''' </summary>
    Private Sub LoadInsuranceType()

        Dim code As Object = Nothing

        If Not mParticipant Is Nothing Then

            Try

                If Not mParticipant.Member Is Nothing Then
                    code = mParticipant.Member.InsuranceTypeCode
                End If

                ucboInsuranceType.Load(DictionaryCategoryEnum.InsuranceTypeOfPolicyHeld, True, False, code)

            Catch ex As Exception

                CType(Me.ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, Me.ParentForm.Text)

            Finally

                If (Not code Is Nothing) Then
                    code = Nothing
                End If

            End Try

        End If

    End Sub

    ''' <summary>
    ''' The member's medical home type code preselects the value in the medical home type combo; the
    ''' combo is skipped when there is no participant.
    ''' </summary>
    Private Sub LoadTypeofMedicalHome()

        Dim code As Object = Nothing

        If Not mParticipant Is Nothing Then

            Try

                If Not mParticipant.Member Is Nothing Then
                    code = mParticipant.Member.MedicalHomeTypeCode
                End If

                ucboMedicalHomeType.Load(DictionaryCategoryEnum.TypeOfMedicalHome, False, False, code)

            Catch ex As Exception

                CType(Me.ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, Me.ParentForm.Text)

            Finally

                If Not code Is Nothing Then
                    code = Nothing
                End If

            End Try

        End If

    End Sub

    ''' <summary>
    ''' Every medical home row is loaded without a filter, sorted by name, and bound with
    ''' MedicalHomeId as the value. SelectedIndex -1 leaves nothing chosen, so a saved value has to
    ''' be selected separately.
    ''' </summary>
    Private Sub LoadMedicalHomes()

        Dim homes As New MedicalHomes

        Try

            Dim locref As LocalReferenceData

            Try

                locref = New LocalReferenceData
                locref.GetData(LocalReferenceData.TableEnum.MedicalHome, MedicalHomeMapping.GetMappings, homes, Nothing, False)
                locref = Nothing

                ' A fresh BindingContext gives this combo its own currency position, so its
                ' selection is not tied to other controls bound to the same list.
                Me.cboMedicalHome.BindingContext = New BindingContext
                With cboMedicalHome

                    homes.Sort("Name", DRALENIA.BPDS.DataAccess.SortDirection.Ascending)
                    .DataSource = homes
                    .ValueMember = "MedicalHomeId"
                    .DisplayMember = "Name"
                    .SelectedIndex = -1

                End With

            Catch ex As Exception
                CType(Me.ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, Me.ParentForm.Text)
            End Try

        Finally
            homes = Nothing
        End Try

    End Sub

    ''' <summary>
    ''' The agency hardship list is bound only when the dictionary returns items, sorted by
    ''' SortValue and with nothing selected. An empty result leaves the list box's existing data
    ''' source in place.
    ''' </summary>
    Private Sub LoadHardship()

        Dim items As New DictionaryListItems

        Try

            Try

                items = GetList(DictionaryCategoryEnum.AgencyHouseholdHardship, False, False)
                lstHardship.BindingContext = New BindingContext

                If items.Count > 0 Then

                    items.Sort("SortValue", DRALENIA.BPDS.DataAccess.SortDirection.Ascending)

                    With lstHardship
                        .DataSource = items
                        .ValueMember = ExtIDCol
                        .DisplayMember = DescCol
                        .SelectedIndex = -1
                    End With

                End If

            Catch ex As Exception
                CType(Me.ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, Me.ParentForm.Text)
            End Try

        Finally
            items = Nothing
        End Try

    End Sub

    ''' <summary>
    ''' Maiden names should only be enabled for pregnant, breastfeeding, and non-breastfeeding women.
    ''' </summary>
    Private Sub SetMaiden()

        Try

            ' With no WIC status selected, the maiden name fields are left as they are.
            If cboWICStatus.SelectedIndex > -1 Then

                If CStr(cboWICStatus.SelectedValue) = WicStatusCode.Pregnant _
                    Or CStr(cboWICStatus.SelectedValue) = WicStatusCode.BreastFeeding _
                    Or CStr(cboWICStatus.SelectedValue) = WicStatusCode.NonBreastFeeding Then

                    ' A pregnant, breastfeeding, or non-breastfeeding women.
                    If Not IsViewOnly Then
                        ' Enable the maiden name fields.
                        Me.txtMaidenFirst.Enabled = True
                        Me.txtMaidenLast.Enabled = True
                        Me.txtMotherMI.Enabled = True
                    End If
                Else

                    ' Not a pregnant, breastfeeding, or non-breastfeeding women.

                    Me.txtMaidenFirst.Enabled = False
                    Me.txtMaidenLast.Enabled = False
                    Me.txtMotherMI.Enabled = False

                End If

            End If

        Catch ex As Exception
            CType(Me.ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, Me.ParentForm.Text)
        End Try

    End Sub

    ''' <summary>
    ''' The user is asked to confirm the transfer, with No as the default button. On No, the clinic
    ''' combo is set back to the member's current clinic. After an exception, the function falls
    ''' through and returns the Boolean default, False.
    ''' </summary>
    Private Function ShowParticipantTransferConfirmationDialog() As Boolean
        Dim answer As Boolean = False
        Dim resourceManager As WIC.Common.ResourceManager = New WIC.Common.ResourceManager()

        Try
            ' The prompt text is read from the resource manager by its numeric ID.
            If MsgBox(resourceManager.GetString(10016), MsgBoxStyle.YesNo Or MsgBoxStyle.Question Or MsgBoxStyle.DefaultButton2, Me.ParentForm.Text) = MsgBoxResult.Yes Then
                answer = True
            Else
                cboClinicAssigned.SelectedValue = mParticipant.Member.ClinicId
                answer = False
            End If
            Return answer

        Catch ex As Exception
            CType(Me.ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, Me.ParentForm.Text)
        Finally
            resourceManager = Nothing
        End Try
    End Function


    ''' <summary>
    ''' The service transfer runs first, and the member's ClinicId is updated only after it returns.
    ''' A failed call is reported and leaves the local clinic unchanged.
    ''' </summary>
    Private Sub TransferParticipant()

        Try
            ServiceAgents.Instance.ParticipantServicesAgent.XferParticipant(mParticipant.StateWicId, mParticipant.Member.AgencyId, CStr(cboClinicAssigned.SelectedValue))
            mParticipant.Member.ClinicId = CStr(cboClinicAssigned.SelectedValue)
        Catch ex As Exception
            CType(Me.ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, Me.ParentForm.Text)
        End Try
    End Sub

    ''' <summary>
    ''' Fills the six local-use question slots. Captions are filtered to the member's agency, WIC
    ''' status and positions 1 to 6; each caption's label shows its text and its combo shows its
    ''' in-use answers. Slots with no caption are labelled "Currently Unused" and disabled.
    ''' </summary>
    Private Sub LoadLocalUse()
        Dim i As Integer
        Dim filter As Filters
        Dim refdata As LocalReferenceData
        Dim answers As LocalUseCodes
        Dim captions As LocalUseCaptions
        Dim answer As LocalUseCode
        Dim caption As LocalUseCaption
        Dim filledcombos As List(Of Integer)

        Try

            ' Both tables are read in full, and the answers are later split per caption in memory.
            refdata = New LocalReferenceData

            ' Load the entire container of local use codes.
            answers = New LocalUseCodes
            refdata.GetData(LocalCache.LocalReferenceData.TableEnum.LocalUseCodes, _
                LocalUseCodeMapping.GetMappings, _
                answers, _
                Nothing, _
                False)

            ' Load the entire container of local use caption.
            captions = New LocalUseCaptions
            refdata.GetData(LocalCache.LocalReferenceData.TableEnum.LocalUseCaptions, _
                LocalUseCaptionMapping.GetMappings, _
                captions, _
                Nothing, _
                False)

            ' Filter to the correct set for this agency and wic status.
            filter = New Filters
            ' mParticipant and its Member must be set here; otherwise the exception is reported
            ' and no slot is updated.
            filter.Add(New DRALENIA.BPDS.DataAccess.Filter("AgencyId", DRALENIA.BPDS.DataAccess.OperatorType.EqualTo, mParticipant.Member.AgencyId), DRALENIA.BPDS.DataAccess.ComparerType.And)
            filter.Add(New DRALENIA.BPDS.DataAccess.Filter("WicStatus", DRALENIA.BPDS.DataAccess.OperatorType.EqualTo, mParticipant.Member.WicStatusCode), DRALENIA.BPDS.DataAccess.ComparerType.And)

            ' Don't load anything that is not 1-6.
            filter.Add(New DRALENIA.BPDS.DataAccess.Filter("Ordinalposition", DRALENIA.BPDS.DataAccess.OperatorType.GreaterThanEqualTo, 1), DRALENIA.BPDS.DataAccess.ComparerType.And)
            filter.Add(New DRALENIA.BPDS.DataAccess.Filter("Ordinalposition", DRALENIA.BPDS.DataAccess.OperatorType.LessThanEqualTo, 6), DRALENIA.BPDS.DataAccess.ComparerType.And)
            captions = CType(captions.Search(filter), LocalUseCaptions)

            ' Sorting is skipped for zero or one item, where order cannot change.
            If captions.Count > 1 Then
                captions.Sort("Ordinalposition", DRALENIA.BPDS.DataAccess.SortDirection.Ascending)
            End If

            ' Answers are sorted before the per-caption split, so each combo's list keeps
            ' SortValue order.
            If answers.Count > 1 Then
                answers.Sort("SortValue", DRALENIA.BPDS.DataAccess.SortDirection.Ascending)
            End If

            ' filledcombos records each position a caption occupies, so the clearing loop below
            ' knows which slots are unused.
            filledcombos = New List(Of Integer)

            ' Load the questions. Clear the others.
            For Each caption In captions

                ' Remember which questions are filled in.
                filledcombos.Add(caption.Ordinalposition)

                ' Each combo gets its own list holding only in-use answers whose CaptionId matches
                ' this caption.
                Dim answerList As New LocalUseCodes
                For Each answer In answers
                    If answer.CaptionId = caption.CaptionId AndAlso answer.IsInUse Then
                        answerList.Add(answer)
                    End If
                Next

                ' Controls are found by name from the ordinal, e.g. position 3 uses
                ' lblLocalUseQuestion3 and cboLocalUseAnswer3. A missing control is skipped rather
                ' than raising an error.
                Dim lblLocalUseAnswer As Label = CType(Me.GetControlByName("lblLocalUseQuestion" & caption.Ordinalposition.ToString), Label)
                Dim cboLocalUseAnswer As ComboBox = CType(Me.GetControlByName("cboLocalUseAnswer" & caption.Ordinalposition.ToString), ComboBox)
                If Not lblLocalUseAnswer Is Nothing Then
                    ' The caption object is stored in the label's Tag, so other code can tell
                    ' which caption a slot holds; unused slots get Nothing instead.
                    lblLocalUseAnswer.Tag = caption
                    lblLocalUseAnswer.Text = caption.DisplayDescription
                End If

                If Not cboLocalUseAnswer Is Nothing Then
                    WIC.Common.Utilities.ClearComboBox(cboLocalUseAnswer)
                    ' The combo is cleared and given a new BindingContext before its DataSource is
                    ' assigned, so it binds only to this caption's answers.
                    cboLocalUseAnswer.BindingContext = New BindingContext
                    cboLocalUseAnswer.DataSource = answerList
                    cboLocalUseAnswer.DisplayMember = DescCol
                    cboLocalUseAnswer.ValueMember = "ValueId"
                End If

            Next

            ' Clear any they are not filling in.
            For i = 1 To 6
                If Not filledcombos.Contains(i) Then
                    Dim lblLocalUseAnswer As Label = CType(Me.GetControlByName("lblLocalUseQuestion" & i.ToString), Label)
                    Dim cboLocalUseAnswer As ComboBox = CType(Me.GetControlByName("cboLocalUseAnswer" & i.ToString), ComboBox)
                    If Not lblLocalUseAnswer Is Nothing Then
                        lblLocalUseAnswer.Text = "Currently Unused"
                        lblLocalUseAnswer.Tag = Nothing
                    End If
                    If Not cboLocalUseAnswer Is Nothing Then
                        WIC.Common.Utilities.ClearComboBox(cboLocalUseAnswer)
                        cboLocalUseAnswer.Enabled = False
                    End If
                End If
            Next

        Catch ex As Exception
            CType(Me.ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, Me.ParentForm.Text)
        End Try
    End Sub

    ''' <summary>
    ''' Fills the six state-use question slots the same way as LoadLocalUse. Here captions are
    ''' filtered only to positions 1 to 6, with no agency or WIC status filter, so it does not
    ''' depend on mParticipant.
    ''' </summary>
    Private Sub LoadStateUse()

        Dim i As Integer
        Dim filter As Filters
        Dim refdata As LocalReferenceData
        Dim answers As StateUseCodes
        Dim captions As StateUseCaptions
        Dim answer As StateUseCode
        Dim caption As StateUseCaption
        Dim filledcombos As List(Of Integer)

        Try

            refdata = New LocalReferenceData

            ' Load the entire container of state use codes.
            answers = New StateUseCodes
            refdata.GetData(LocalCache.LocalReferenceData.TableEnum.StateUseCodes, _
                StateUseCodeMapping.GetMappings, _
                answers, _
                Nothing, _
                False)

            ' Load the entire container of state use caption.
            captions = New StateUseCaptions
            refdata.GetData(LocalCache.LocalReferenceData.TableEnum.StateUseCaptions, _
                StateUseCaptionMapping.GetMappings, _
                captions, _
                Nothing, _
                False)

            ' Don't load anything that is not 1-6.
            filter = New Filters
            filter.Add(New DRALENIA.BPDS.DataAccess.Filter("Ordinalposition", DRALENIA.BPDS.DataAccess.OperatorType.GreaterThanEqualTo, 1), DRALENIA.BPDS.DataAccess.ComparerType.And)
            filter.Add(New DRALENIA.BPDS.DataAccess.Filter("Ordinalposition", DRALENIA.BPDS.DataAccess.OperatorType.LessThanEqualTo, 6), DRALENIA.BPDS.DataAccess.ComparerType.And)
            ' Search returns the subset of captions that matches the filter, and it replaces the
            ' full caption list.
            captions = CType(captions.Search(filter), StateUseCaptions)

            If captions.Count > 1 Then
                captions.Sort("Ordinalposition", DRALENIA.BPDS.DataAccess.SortDirection.Ascending)
            End If

            If answers.Count > 1 Then
                answers.Sort("SortValue", DRALENIA.BPDS.DataAccess.SortDirection.Ascending)
            End If

            filledcombos = New List(Of Integer)

            ' Load the questions. Clear the others.
            For Each caption In captions

                ' Remember which questions are filled in.
                filledcombos.Add(caption.Ordinalposition)

                Dim answerList As New StateUseCodes
                For Each answer In answers
                    If answer.CaptionId = caption.CaptionId AndAlso answer.IsInUse Then
                        answerList.Add(answer)
                    End If
                Next

                ' Slot controls are located by the ordinal in their names, and the caption is
                ' stored in the label's Tag.
                Dim lblStateUseQuestion As Label = CType(Me.GetControlByName("lblStateUseQuestion" & caption.Ordinalposition.ToString), Label)
                Dim cboStateUseAnswer As ComboBox = CType(Me.GetControlByName("cboStateUseAnswer" & caption.Ordinalposition.ToString), ComboBox)
                If Not lblStateUseQuestion Is Nothing Then
                    lblStateUseQuestion.Tag = caption
                    lblStateUseQuestion.Text = caption.DisplayDescription
                End If

                If Not cboStateUseAnswer Is Nothing Then
                    WIC.Common.Utilities.ClearComboBox(cboStateUseAnswer)
                    cboStateUseAnswer.BindingContext = New BindingContext
                    cboStateUseAnswer.DataSource = answerList
                    cboStateUseAnswer.DisplayMember = DescCol
                    cboStateUseAnswer.ValueMember = "ValueId"
                End If

            Next

            ' Clear any they are not filling in.
            For i = 1 To 6
                If Not filledcombos.Contains(i) Then
                    Dim lblStateUseAnswer As Label = CType(Me.GetControlByName("lblStateUseQuestion" & i.ToString), Label)
                    Dim cboStateUseAnswer As ComboBox = CType(Me.GetControlByName("cboStateUseAnswer" & i.ToString), ComboBox)
                    If Not lblStateUseAnswer Is Nothing Then
                        lblStateUseAnswer.Text = "Currently Unused"
                        lblStateUseAnswer.Tag = Nothing
                    End If
                    If Not cboStateUseAnswer Is Nothing Then
                        WIC.Common.Utilities.ClearComboBox(cboStateUseAnswer)
                        cboStateUseAnswer.Enabled = False
                    End If
                End If
            Next

        Catch ex As Exception
            CType(Me.ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, Me.ParentForm.Text)
        End Try

    End Sub

    ''' <summary>
    ''' Selects the saved state-use answers in combos 1 to 6 from the member's other-info record.
    ''' This relies on LoadStateUse having bound those combos. With no participant or no other-info
    ''' record, each combo is given 0.
    ''' </summary>
    Private Sub SetStateUse()
        Try
            If Not mParticipant Is Nothing AndAlso Not mParticipant.MemberOtherInfo Is Nothing Then
                WIC.Common.Utilities.SetComboBoxValue(cboStateUseAnswer1, mParticipant.MemberOtherInfo.StateValueIdOne)
                WIC.Common.Utilities.SetComboBoxValue(cboStateUseAnswer2, mParticipant.MemberOtherInfo.StateValueIdTwo)
                WIC.Common.Utilities.SetComboBoxValue(cboStateUseAnswer3, mParticipant.MemberOtherInfo.StateValueIdThree)
                WIC.Common.Utilities.SetComboBoxValue(cboStateUseAnswer4, mParticipant.MemberOtherInfo.StateValueIdFour)
                WIC.Common.Utilities.SetComboBoxValue(cboStateUseAnswer5, mParticipant.MemberOtherInfo.StateValueIdFive)
                WIC.Common.Utilities.SetComboBoxValue(cboStateUseAnswer6, mParticipant.MemberOtherInfo.StateValueIdSix)
            Else
                WIC.Common.Utilities.SetComboBoxValue(cboStateUseAnswer1, 0)
                WIC.Common.Utilities.SetComboBoxValue(cboStateUseAnswer2, 0)
                WIC.Common.Utilities.SetComboBoxValue(cboStateUseAnswer3, 0)
                WIC.Common.Utilities.SetComboBoxValue(cboStateUseAnswer4, 0)
                WIC.Common.Utilities.SetComboBoxValue(cboStateUseAnswer5, 0)
                WIC.Common.Utilities.SetComboBoxValue(cboStateUseAnswer6, 0)
            End If

        Catch ex As Exception
            CType(Me.ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, Me.ParentForm.Text)
        End Try
    End Sub

#End Region

End Class
