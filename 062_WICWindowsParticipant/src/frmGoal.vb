' A dialog for adding or editing one goal-setting contact for a participant. The caller sets
' Participant and, to edit, SelectedContact (plus Mode and IsViewOnly), then calls Initialize to
' fill the goal and result lists and the controls. OK builds a fresh GoalContact, and SaveGoal
' copies the control values into it. SaveGoal then runs Verify, which collects broken rules and
' throws them as one exception. Only after that does it save through the service agent and update
' cert history. The contact date captured when SelectedContact is set is written into the original
' keys, so an edited date still finds the stored record.
Imports System
Imports System.Collections.Generic
Imports System.Text
Imports System.Windows.Forms
Imports WIC.Common
Imports WIC.LocalCache
Imports WIC.ServiceAgents


Public Class frmGoal
    Inherits DRALENIA.BPDS.Windows.Forms.Form

    Enum ModeEnum
        etAdd
        etEdit
    End Enum

#Region "Member Variables"

    Private mParticipant As WIC.Participant.Participant
    Private mSelectedContact As WIC.Participant.GoalContact
    Private mBrokenRules As DRALENIA.BPDS.Rules
    ''' <summary>
    ''' Starts as an unsaved contact; in edit mode InitializeControls replaces it with
    ''' SelectedContact, and btnOK_Click swaps in a new object on each attempt.
    ''' </summary>
    Private mGoalContact As WIC.Participant.GoalContact = New WIC.Participant.GoalContact
    Private mGoalContacts As WIC.Participant.GoalContacts = New WIC.Participant.GoalContacts
    Private mUtilities As WIC.Common.Utilities
    Private mResourceManager As WIC.Common.ResourceManager = New WIC.Common.ResourceManager
    Private mIsViewOnly As Boolean
    Private mMode As ModeEnum = ModeEnum.etAdd
    ''' <summary>
    ''' Contact date the record had when selected; in add mode it stays at the default Date value.
    ''' </summary>
    Private mOriginalDate As Date

    Private Const AddGoalSettingCaption As String = "Add Goal Setting Contact"
    Private Const EditGoalSettingCaption As String = "Edit Goal Setting Contact"

    ''' <summary>
    ''' Compared against the character code of a pressed key in frmGoal_KeyPress.
    ''' </summary>
    Private Const EnterKey As String = "13"

#End Region

#Region "Properties"
    ''' <summary>
    ''' Independent of SelectedContact: the caption and duplicate-date check follow SelectedContact,
    ''' while create stamps and cert start date follow Mode.
    ''' </summary>
    Public Property Mode() As ModeEnum
        Get
            Return mMode
        End Get
        Set(ByVal Value As ModeEnum)
            mMode = Value
        End Set
    End Property

    Public Property Participant() As WIC.Participant.Participant
        Get
            Return mParticipant
        End Get
        Set(ByVal Value As WIC.Participant.Participant)
            mParticipant = Value
        End Set
    End Property

    Public Property SelectedContact() As WIC.Participant.GoalContact
        Get
            Return mSelectedContact
        End Get
        Set(ByVal Value As WIC.Participant.GoalContact)
            mSelectedContact = Value
            ' Captured here, before any editing, because SaveGoal needs the pre-edit date for the
            ' original keys.
            If (Not mSelectedContact Is Nothing) Then mOriginalDate = mSelectedContact.ContactDate
        End Set
    End Property

    Public Property IsViewOnly() As Boolean
        Get
            Return mIsViewOnly
        End Get
        Set(ByVal Value As Boolean)
            mIsViewOnly = Value
        End Set
    End Property

#End Region

#Region "Methods"

    ''' <summary>
    ''' Must run after Participant (and SelectedContact, if editing) are set, since all three steps
    ''' read them; InitializeControls must come last so its SelectedValue assignments find the lists
    ''' already bound.
    ''' </summary>
    Public Sub Initialize()
        Try
            LoadGoal()
            LoadGoalResult()
            InitializeControls()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Private Sub LoadGoal()
        Dim CodeTable As DictionaryListItems
        ' Infant and Child statuses get their own goal lists; every other status falls to the
        ' mother list.
        If Me.Participant.Member.WicStatusCode = WIC.Common.Enums.WicStatusCode.Infant Then
            CodeTable = Dictionary.GetList(Dictionary.DictionaryCategoryEnum.Infant_Goal, False, False)
        ElseIf Me.Participant.Member.WicStatusCode = WIC.Common.Enums.WicStatusCode.Child Then
            CodeTable = Dictionary.GetList(Dictionary.DictionaryCategoryEnum.Child_Goal, False, False)
        Else
            CodeTable = Dictionary.GetList(Dictionary.DictionaryCategoryEnum.Mother_Goal, False, False)
        End If

        CodeTable.Sort("Description", DRALENIA.BPDS.DataAccess.SortDirection.Ascending)

        With cboGoal
            ' A separate BindingContext keeps this combo's current position from being shared with
            ' other controls bound to the form's context.
            .BindingContext = New BindingContext()
            .DataSource = CodeTable
            .ValueMember = "ExternalID"
            .DisplayMember = "Description"
            ' Starts with nothing selected; SaveGoal leaves GoalCode untouched while the index is
            ' -1.
            .SelectedIndex = -1
        End With
        CodeTable = Nothing
    End Sub

    Private Sub LoadGoalResult()
        Dim ListItem As New DictionaryListItem
        Dim CodeTable As DictionaryListItems

        CodeTable = Dictionary.GetList(Dictionary.DictionaryCategoryEnum.GoalResult, False, False)
        CodeTable = Dictionary.GetList(Dictionary.DictionaryCategoryEnum.GoalResult, True, False)
        ' A blank entry lets the user leave the result empty or clear it.
        ListItem.ExternalID = ""
        ListItem.Description = ""
        CodeTable.Add(ListItem)

        CodeTable.Sort("Description", DRALENIA.BPDS.DataAccess.SortDirection.Ascending)

        With cboResult
            .BindingContext = New BindingContext()
            .DataSource = CodeTable
            .ValueMember = "ExternalID"
            .DisplayMember = "Description"
            .SelectedIndex = -1
        End With
        CodeTable = Nothing
        ListItem = Nothing
    End Sub

    Private Sub InitializeControls()
        Try
            Me.Icon = mResourceManager.GetIcon(CInt(IconResources.ParticipantLargeIcon))

            mGoalContacts = Me.Participant.GoalContacts
            ' Sorted newest first by contact date.
            mGoalContacts.Sort("ContactDate", DRALENIA.BPDS.DataAccess.SortDirection.Descending)

            If (Not mSelectedContact Is Nothing) Then
                Me.Text = EditGoalSettingCaption
                mGoalContact = mSelectedContact
                uccContactDate.Value = mGoalContact.ContactDate
                cboGoal.SelectedValue = mGoalContact.GoalCode
                cboResult.SelectedValue = mGoalContact.GoalResultCode
                ' An existing contact's date can only be changed on the day it was created; this
                ' flag also switches the date rules in Verify on or off.
                uccContactDate.Enabled = (WIC.Common.Utilities.FloorOfDate(mGoalContact.CreateDate) = Today)
                ' The goal of an existing contact cannot be changed.
                cboGoal.Enabled = False
            Else
                Me.Text = AddGoalSettingCaption
                uccContactDate.Text = Today
                uccContactDate.Enabled = True
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Private Sub Verify()
        Dim BrokenRule As DRALENIA.BPDS.Rule
        Try
            ' Rules from earlier attempts are dropped so each OK press reports only current
            ' problems.
            mBrokenRules.Clear()          ' initialize the broken rules collection
            ClearHalo()

            ' Call the object's OnVerify function.
            mGoalContact.OnVerify(uccContactDate.Enabled)

            If mGoalContact.BrokenRules.Count > 0 Then  ' iterate thru the object's collection of rules
                BrokenRule = New DRALENIA.BPDS.Rule
                For Each BrokenRule In mGoalContact.BrokenRules
                    mBrokenRules.Add(BrokenRule)
                Next
            End If

            ' The date checks run only when the date is non-null and editable and a member exists;
            ' only then is the CDate cast reached, because AndAlso binds looser than And.
            If Not uccContactDate.Value Is DBNull.Value And uccContactDate.Enabled And Not Me.Participant.Member Is Nothing AndAlso CDate(uccContactDate.Value) < Me.Participant.Member.DateOfBirth Then
                mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, _
                "The date entered must be equal to or greater than the participant's date of birth.", _
                "", _
                "ContactDate")
            End If

            If Not uccContactDate.Value Is DBNull.Value And uccContactDate.Enabled And Not Me.Participant.Member Is Nothing AndAlso CDate(uccContactDate.Value) < Me.Participant.Member.ApplicationDate Then
                mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, _
                "The date entered must be equal to or greater than the participant's application date.", _
                "", _
                "ContactDate")
            End If

            If Not uccContactDate.Value Is DBNull.Value And uccContactDate.Enabled And Not Me.Participant.Member Is Nothing AndAlso CDate(uccContactDate.Value) < Me.Participant.Member.CertStartDate Then
                mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, _
                "The date entered must be equal to or greater than the participant's certification start date.", _
                "", _
                "ContactDate")
            End If

            ' Add mode only: the new date must be later than every existing contact. E.g. with a
            ' contact on 03/05/2024, entering 03/05/2024 fails and the message shows 03/05/2024.
            ' The loop stops at the first conflict, so at most one such rule is added.
            If Not uccContactDate.Value Is DBNull.Value And mSelectedContact Is Nothing And uccContactDate.Enabled Then
                For Each c As WIC.Participant.GoalContact In mParticipant.GoalContacts
                    If CDate(uccContactDate.Value) <= c.ContactDate Then
                        mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, _
                         mResourceManager.GetString(CInt(StaffParticipantSaveErrors.EducationDateOlder)).Replace("{date of most previous goal setting record}", Format(c.ContactDate, "MM/dd/yyyy")), _
                         "", _
                        "ContactDate")
                        Exit For
                    End If
                Next
            End If

        Catch ex As Exception
            ' Unexpected errors become a rule, so the caller still receives a single verification
            ' exception.
            mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, ex.Message, "", "")
        Finally
            ' Throwing from Finally makes any broken rule, including a converted exception, abort
            ' SaveGoal before anything is saved.
            If mBrokenRules.Count > 0 Then
                Throw New DRALENIA.BPDS.FormVerificationException(mBrokenRules)
            End If
        End Try
    End Sub

    Private Sub SaveGoal()

        Me.Cursor = Cursors.WaitCursor
        Dim errorMessage As String = ""

        Try

            ' All fields are copied onto the contact before Verify, because OnVerify checks the
            ' object and not the controls.
            mGoalContact.StateWicId = mParticipant.StateWicId

            If Not uccContactDate.Value Is DBNull.Value Then mGoalContact.ContactDate = CDate(uccContactDate.Value)
            If cboGoal.SelectedIndex <> -1 Then mGoalContact.GoalCode = CStr(cboGoal.SelectedValue)
            If cboResult.SelectedIndex <> -1 Then mGoalContact.GoalResultCode = CStr(cboResult.SelectedValue)

            If Not IsViewOnly AndAlso Mode = ModeEnum.etAdd AndAlso Not mParticipant.Certification Is Nothing Then
                mGoalContact.CertStartDate = mParticipant.Certification.StartDate
            End If

            If Not mParticipant.Member Is Nothing Then
                mGoalContact.WicStatus = mParticipant.Member.WicStatusCode
            End If

            Verify()

            ' The date is set to the selected record's date so the keys copied next identify the
            ' stored row; it is then set back to the entered date before saving.
            mGoalContact.ContactDate = mOriginalDate

            If Mode = ModeEnum.etAdd Then
                mGoalContact.CreateDate = DateTime.Now
                mGoalContact.CreateUserId = WIC.Common.Utilities.GetModifyUserID()
            End If

            mGoalContact.ModifyUser = WIC.Common.Utilities.GetModifyUserID()

            modDBHelper.CopyCurrentKeysToOriginalKeys(mGoalContact)

            mGoalContact.ContactDate = CDate(uccContactDate.Value)

            ' The service's returned contact replaces the local one, so later steps and the list
            ' hold the saved version.
            mGoalContact = ServiceAgents.Instance.ParticipantServicesAgent.SaveGoal(mGoalContact)

            ' The staff task is recorded only when the participant has no cert history type.
            If mParticipant.CertHistoryControl.CertHistoryType Is Nothing Then
                ServiceAgents.Instance.SystemServicesAgent.RecordStaffTask(CStr(WIC.Utilities.StaffTask.NutritionEducationRecorded), 1)
            End If

            Dim c As CertHistoryManager = New CertHistoryManager
            c.UpdateCertHistory(Me.Participant, WIC.Common.Enums.CertStepType.NutritionEducation, WIC.Participant.CertificationStepTypeEnum.NutritionEducationStart, True)

            ' Only new contacts are appended; an edited contact is swapped into the sorted list by
            ' btnOK_Click.
            If mSelectedContact Is Nothing Then
                Me.Participant.GoalContacts.Add(mGoalContact)
            End If

            ' Setting DialogResult to OK closes a modally shown dialog and tells the caller the
            ' save succeeded.
            Me.DialogResult = DialogResult.OK


        Catch se As SqlClient.SqlException
            ' Only SQL errors are mapped to messages here; other exceptions, including
            ' verification failures, pass up to btnOK_Click.
            Select Case CType(se.Number, SqlExceptionNumberEnum)
                Case SqlExceptionNumberEnum.ApplicationDefinedException
                    ' Database-defined errors reuse the goal-date message text, filled with the
                    ' server message.
                    Dim errorString As String = ResourceManager.GetString(CInt(StaffParticipantSaveErrors.EducationDateOlder), New [String]() {se.Message})
                    RaiseBusinessException(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, errorString, "", CType(uccContactDate.Tag, String))
                Case SqlExceptionNumberEnum.UniqueIndex
                    ' A unique-index violation is reported as a duplicate of the contact date
                    ' field, named by its label.
                    Dim errorString As String = ResourceManager.GetString(CInt(GeneralErrors.ItemAlreadyExists), New [String]() {lblContactDate.Text})
                    RaiseBusinessException(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, errorString, "", CType(uccContactDate.Tag, String))
                Case Else
                    WIC.Common.Utilities.Rethrow(se)
            End Select
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

#End Region


    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Me.Cursor = Cursors.WaitCursor
        mBrokenRules = New DRALENIA.BPDS.Rules
        ' Holds the contact as it was before this attempt, so a failed save can restore it.
        Dim orgGoalContant As WIC.Participant.GoalContact = Nothing

        Try
            orgGoalContant = Me.mGoalContact
            ' Each attempt saves into a new object, so a failed save does not leave half-applied
            ' values in the contact the caller or list holds.
            Me.mGoalContact = New WIC.Participant.GoalContact()

            ' Creation details are carried over because SaveGoal sets them only in add mode.
            Me.mGoalContact.CreateDate = orgGoalContant.CreateDate
            Me.mGoalContact.CreateUserId = orgGoalContant.CreateUserId
            Me.mGoalContact.CertStartDate = orgGoalContant.CertStartDate

            SaveGoal()

            ' IndexOf gives -1 when the original is not in the list, as for a new contact, so
            ' nothing is replaced then.
            Dim foundIdx As Integer = Me.mGoalContacts.IndexOf(orgGoalContant)
            If (0 <= foundIdx AndAlso foundIdx < Me.mGoalContacts.Count) Then
                Me.mGoalContacts(foundIdx) = Me.mGoalContact
            End If
        Catch ex As Exception
            If Not orgGoalContant Is Nothing Then
                ' Restores the pre-attempt contact so the user can fix the input and press OK
                ' again.
                Me.mGoalContact = orgGoalContant
            End If
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' Closes the form without saving; DialogResult is left unset.
        Me.Dispose()
    End Sub

    Private Sub frmGoal_Closing1(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        Try
            ' Drops references to the contact, its list and the rules when the form closes.
            mBrokenRules = Nothing
            mGoalContact = Nothing
            mGoalContacts = Nothing
            mUtilities = Nothing
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    Private Sub frmGoal_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        ' Pressing Enter (character code 13) anywhere on the form acts like the OK button.
        If Asc(e.KeyChar) = EnterKey Then btnOK_Click(sender, e)
    End Sub
End Class
