' Dialog that adds immunization doses to a participant or edits one existing dose. The caller sets
' Participant and SelectedIndex, then calls Initialize, which binds the vaccine list to the combo
' and, in edit mode, fills the controls from that dose and locks the vaccine. Next and Done both
' run UpdateImmunization, which copies the controls onto a dose item, verifies it, saves it
' through the participant service agent and puts the returned item into the participant's
' collection. Broken rules live in one shared list: while it is non-empty, a verification
' exception is raised and the form refuses to close.
Imports System.ComponentModel
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.Base
Imports DRALENIA.BPDS.Security
Imports DRALENIA.BPDS.Windows.Forms
Imports WIC.Common
Imports WIC.Participant
Imports WIC.LocalCache
Imports WIC.Windows.Common
Imports WIC.Windows.Participant.ControlHaloHelper

Partial Public Class frmImmunization

    Inherits DRALENIA.BPDS.Windows.Forms.Form

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
    End Sub

#Region "Constants"
    ' Error strings
    Private Const DoseProvider As String = "WIC_HIST"

    ' Title strings
    Private Const AddImmunizationCaption As String = "Add Immunization(s)"
    Private Const EditImmunizationCaption As String = "Edit Immunization"
    Private Const OkButtonCaption As String = "OK"


#End Region

#Region "Class Members"

    Private mParticipant As WIC.Participant.Participant
    Private mImmunizationDoseItem As WIC.Participant.ImmunizationDoseItem
    Private mVaccines As Vaccines
    ''' <summary>
    ''' -1 means add mode. Any other value is the position, in the participant's
    ''' ImmunizationDoseItems, of the dose being edited, and InitializeControls and
    ''' UpdateImmunization both read it.
    ''' </summary>
    Private mSelectedIndex As Integer = -1
    ''' <summary>
    ''' Shared by Verify, UpdateImmunization, the Closing handler and Cancel. A non-empty list both
    ''' raises FormVerificationException and blocks closing.
    ''' </summary>
    Private mBrokenRules As New Rules

#End Region

#Region "Class Properties"

    Public Property Participant() As WIC.Participant.Participant
        Get
            Return mParticipant
        End Get
        Set(ByVal Value As WIC.Participant.Participant)
            mParticipant = Value
        End Set
    End Property

    Public Property SelectedIndex() As Integer
        Get
            Return mSelectedIndex
        End Get
        Set(ByVal Value As Integer)
            mSelectedIndex = Value
        End Set
    End Property

#End Region

#Region "Class Methods"

    ''' <summary>
    ''' Must run after Participant and SelectedIndex are set, because InitializeControls reads both.
    ''' The vaccine list is loaded first so that setting the combo text in edit mode can match a
    ''' bound item.
    ''' </summary>
    Public Sub Initialize()
        Try
            LoadVaccine()
            InitializeControls()
        Catch exc As Exception
            Throw exc
        End Try
    End Sub

    Private Sub LoadVaccine()
        Try
            Dim lookup As New LocalReferenceData
            mVaccines = New Vaccines
            lookup.GetData(LocalReferenceData.TableEnum.Vaccine, _
                  WIC.Participant.Mapping.VaccineMapping.GetMappings(), mVaccines, Nothing, False)
            lookup = Nothing

            With cboVaccine
                ' A fresh BindingContext gives the combo its own position over mVaccines, so its
                ' selection is not shared with other controls bound to the same list. ValueMember
                ' makes SelectedValue the series id, while the visible text is the vaccine id.
                .BindingContext = New BindingContext
                .ValueMember = "SeriesId"
                .DisplayMember = "VaccineId"
                .DataSource = mVaccines
            End With

            ' Starts with no vaccine chosen, so an add begins blank.
            cboVaccine.SelectedIndex = -1
        Catch exc As Exception
            Throw exc
        End Try
    End Sub

    Private Sub Verify()
        Dim mResourceMgr As ResourceManager
        Try
            mResourceMgr = New ResourceManager
            ' Rules from an earlier attempt are dropped so that only this attempt's problems are
            ' reported.
            mBrokenRules.Clear() 'Reset Broken Rules
            ClearHalo()
            mImmunizationDoseItem.Verify()

            If mImmunizationDoseItem.BrokenRules.Count > 0 Then
                Dim rule As New Rule
                For Each rule In mImmunizationDoseItem.BrokenRules
                    mBrokenRules.Add(rule)
                Next
            End If

            ' Example: a received date one day before the member's date of birth adds a warning
            ' tied to ReceivedDate. An empty date skips this check.
            If uccReceivedDate.Value IsNot DBNull.Value Then
                ' received date cannot be before participant DOB
                If uccReceivedDate.Value < mParticipant.Member.DateOfBirth Then
                    mBrokenRules.Add(Rule.LevelTypeEnum.Warning, _
                                     mResourceMgr.GetString(10104), _
                                     "", "ReceivedDate")
                End If
            End If

        Catch exc As Exception
            ' Any failure during checking becomes a warning instead of escaping, so the finally
            ' block still reports it through FormVerificationException.
            mBrokenRules.Add(Rule.LevelTypeEnum.Warning, exc.Message, "", "")
        Finally
            If mBrokenRules.Count > 0 Then
                Throw New FormVerificationException(mBrokenRules)
            End If
            mResourceMgr = Nothing
        End Try
    End Sub

    Private Sub InitializeControls()
        Dim mResourceMgr As ResourceManager
        Try
            mResourceMgr = New ResourceManager
            Me.Icon = mResourceMgr.GetIcon(4003)
            If mSelectedIndex = -1 Then
                Me.Text = AddImmunizationCaption
            Else
                'Change screen for edit
                Me.Text = EditImmunizationCaption
                btnNext.Visible = False
                btnDone.Text = OkButtonCaption

                ' Setting the text selects the matching vaccine in the bound list, and that
                ' selection later supplies SelectedValue as the series id when saving.
                cboVaccine.Text = mParticipant.ImmunizationDoseItems.Item(mSelectedIndex).VaccineId
                uccReceivedDate.Value = mParticipant.ImmunizationDoseItems.Item(mSelectedIndex).ReceivedDate
                chkOnSite.Checked = mParticipant.ImmunizationDoseItems.Item(mSelectedIndex).IsReceivedOnsite

                ' do not allow vaccine editing
                cboVaccine.Enabled = False
            End If
        Catch exc As Exception
            Throw exc
        Finally
            mResourceMgr = Nothing
        End Try
    End Sub

    Private Sub UpdateImmunization()
        Dim mResourceMgr As New ResourceManager
        Dim editedItem As ImmunizationDoseItem = Nothing
        Dim originalReceivedDate As Date
        Dim originalVaccineId As String = Nothing
        Dim originalSeriesId As String = Nothing
        Dim originalIsReceivedOnsite As Boolean
        Dim originalDoseProvider As String = Nothing
        Try
            If SelectedIndex <> -1 Then
                'retrieve the item from the collection
                mImmunizationDoseItem = mParticipant.ImmunizationDoseItems.Item(SelectedIndex)
                ' Remember the stored values so a rejected or unsaved edit can be undone.
                editedItem = mImmunizationDoseItem
                originalReceivedDate = editedItem.ReceivedDate
                originalVaccineId = editedItem.VaccineId
                originalSeriesId = editedItem.SeriesId
                originalIsReceivedOnsite = editedItem.IsReceivedOnsite
                originalDoseProvider = editedItem.DoseProvider
            Else
                ' In add mode each call starts from a new item, so pressing Next again builds a
                ' separate dose.
                mImmunizationDoseItem = New ImmunizationDoseItem
            End If

            If uccReceivedDate.Value IsNot DBNull.Value Then
                mImmunizationDoseItem.ReceivedDate = CType(uccReceivedDate.Value, Date)
            Else
                mImmunizationDoseItem.ReceivedDate = Nothing
            End If

            If cboVaccine.Text.Trim = "" Then
                mImmunizationDoseItem.VaccineId = ""
                mImmunizationDoseItem.SeriesId = ""
            Else
                mImmunizationDoseItem.VaccineId = cboVaccine.Text
                mImmunizationDoseItem.SeriesId = CType(cboVaccine.SelectedValue, String)
            End If

            mImmunizationDoseItem.IsReceivedOnsite = chkOnSite.Checked
            mImmunizationDoseItem.DoseProvider = DoseProvider

            mImmunizationDoseItem.StateWicId = mParticipant.StateWicId

            ' Verify throws when any rule is broken, so nothing below it runs and nothing is saved
            ' for an invalid entry.
            Verify()

            ' Contains decides new versus existing. A new item gets the next series and vaccine
            ' dose numbers before saving. mVaccines.Item at the combo's index is the vaccine
            ' behind the chosen entry, because the combo is bound to that same list.
            If (mParticipant.ImmunizationDoseItems.Contains(mImmunizationDoseItem) = False) Then
                mImmunizationDoseItem.SeriesDose = mParticipant.ImmunizationDoseItems.GetNextSeriesDose(CType(cboVaccine.SelectedValue, String))
                mImmunizationDoseItem.VaccineDose = mParticipant.ImmunizationDoseItems.GetNextVaccineDose(mVaccines.Item(cboVaccine.SelectedIndex))

                ' The item returned by the service replaces the local one, and only that returned
                ' item is added to the collection.
                mImmunizationDoseItem = ServiceAgents.Instance.ParticipantServicesAgent().SaveImmunizationDose(mImmunizationDoseItem)

                ' Verify the insertions before updating the local cache
                mParticipant.ImmunizationDoseItems.AddItem(mImmunizationDoseItem)

            Else
                'Only allow one editting session per form opening
                If mSelectedIndex <> -1 Then
                    ' In edit mode the saved result overwrites the same position in the
                    ' collection.
                    mImmunizationDoseItem = ServiceAgents.Instance.ParticipantServicesAgent().SaveImmunizationDose(mImmunizationDoseItem)
                    mParticipant.ImmunizationDoseItems.Item(SelectedIndex) = mImmunizationDoseItem
                Else
                    ' An item that is already present while in add mode is not saved. This warning
                    ' is raised as a verification exception by the finally block.
                    mBrokenRules.Add(Rule.LevelTypeEnum.Warning, mResourceMgr.GetString(10105), "", "")

                End If
            End If

        Catch exc As Exception
            ' Only in edit mode: the captured values are written back onto the edited item, so a
            ' failed verify or save leaves it as it was.
            If editedItem IsNot Nothing Then
                editedItem.ReceivedDate = originalReceivedDate
                editedItem.VaccineId = originalVaccineId
                editedItem.SeriesId = originalSeriesId
                editedItem.IsReceivedOnsite = originalIsReceivedOnsite
                editedItem.DoseProvider = originalDoseProvider
            End If
            Throw exc

        Finally
            ' When rules are present, this throw replaces whatever exception the catch rethrew, so
            ' callers see FormVerificationException.
            If mBrokenRules.Count > 0 Then
                Throw New FormVerificationException(mBrokenRules)
            End If
        End Try
    End Sub


#End Region

#Region "Form Event Handlers"

    Private Sub btnNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNext.Click
        Me.Cursor = Cursors.WaitCursor

        Try
            ' If saving fails, the exception is handled below, and neither the dialog result nor
            ' the controls are changed.
            UpdateImmunization()


            ' set dialog result to OK in order to pass the flow of the calling form
            Me.DialogResult = DialogResult.OK

            '<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<
            '     Clear out initial values
            '>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>
            uccReceivedDate.Value = DBNull.Value
            ' The vaccine selection is kept. Only the date and the on-site box are reset for the
            ' next entry.
            chkOnSite.Checked = False

        Catch exc As Exception
            HandleException(exc, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    Private Sub btnDone_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDone.Click
        Me.Cursor = Cursors.WaitCursor

        Try
            UpdateImmunization()
            ' Abort, unlike the OK that Next sets, lets the caller tell that the entry was
            ' finished with Done.
            Me.DialogResult = DialogResult.Abort

        Catch exc As Exception
            HandleException(exc, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub frmImmunization_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        Try
            'Close the document only there are no current error messages
            If mBrokenRules.Count > 0 Then
                ' Keeps the form open after a failed verify so the user can correct the entry.
                e.Cancel = True
            End If

        Catch exc As Exception
            HandleException(exc, Me.Text)
        End Try
    End Sub

    Private Sub uccReceivedDate_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles uccReceivedDate.KeyDown
        ' While the date is empty, a plain Up or Down key is swallowed so it does not act on the
        ' control.
        If uccReceivedDate.Value Is DBNull.Value AndAlso (e.KeyData = System.Windows.Forms.Keys.Up Or e.KeyData = System.Windows.Forms.Keys.Down) Then
            e.Handled = True
        End If
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click

        Try
            ' Clearing the rules first stops the Closing handler from cancelling the close.
            mBrokenRules.Clear()
            Me.DialogResult = DialogResult.Cancel

        Catch exc As Exception
            HandleException(exc, Me.Text)
        End Try
    End Sub

#End Region

End Class
