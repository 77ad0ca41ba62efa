Imports WIC.Common
Imports WIC.Shared.Security
Imports WIC.Utilities
Imports WIC.LocalCache

''' <summary>
''' Edits the bloodwork entry at RowIndex in Participant.BloodworkItems.
''' </summary>
Public Class frmEditBloodwork
    Inherits frmAddBloodwork

    Private Const FORM_TITLE As String = "Edit Blood Measurement"

    ''' <summary>
    ''' RowIndex must be a valid index into BloodworkItems before the form loads, because it is used
    ''' on load and again on save.
    ''' </summary>
    Private mRowIndex As Integer

    Public Sub New()
        InitializeComponent()
    End Sub

    ' this is the row number that was clicked on
    Public Property RowIndex() As Integer
        Get
            Return mRowIndex
        End Get
        Set(ByVal Value As Integer)
            mRowIndex = Value
        End Set
    End Property

    Protected Overrides Sub OnFormLoad()

        ' The result date is fixed once recorded and cannot change in edit mode.
        uccMeasurementDate.Enabled = False
        Me.Text = FORM_TITLE

        'add the bloodwork header from the array to the add form
        If Not (Me.Participant.BloodworkItems Is Nothing) Then
            mBloodwork = Me.Participant.BloodworkItems.Item(RowIndex)
            mBloodworkForEdit = New WIC.Participant.Bloodwork
            mBloodworkForEdit = Me.Participant.BloodworkItems.Item(RowIndex)
        End If

        ' The delay checkbox appears only when the agency rule allows delayed bloodwork.
        chkDelayedBloodwork.Visible = _
            BusinessRules.GetAllowDelayBloodwork()

        If chkDelayedBloodwork.Visible = True Then
            chkDelayedBloodwork.Checked = mBloodwork.IsDelayed()

            ' Enable if it is today, or if it is the current certification period
            If (mBloodwork.IsDelayed() AndAlso _
                    mBloodwork.ResultDate = Date.Today) OrElse _
                (mBloodwork.IsDelayed() AndAlso _
                CertificationInProcess AndAlso _
                mBloodwork.CertStartDate = Participant.Certification.StartDate) Then

                chkDelayedBloodwork.Enabled = True
            Else
                ' An entry not already delayed keeps the box disabled, so editing cannot newly
                ' mark it delayed.
                chkDelayedBloodwork.Enabled = False
            End If
        End If

        If Not (mBloodwork Is Nothing) Then
            ' Date.MinValue means no result date was stored, so the date control keeps its
            ' default.
            If mBloodwork.ResultDate <> Date.MinValue Then
                uccMeasurementDate.Value = mBloodwork.ResultDate
            End If

            CalculateAge()
            'for print and save
            mBloodwork.AgeAtMeasurement = lblAgeValue.Text

            ' Zero counts as not recorded and leaves the field blank. "00.0" pads values, so 9.5
            ' shows as "09.5".
            If mBloodwork.Hemoglobin <> 0 Then
                umeHemoglobin.Text = Format(mBloodwork.Hemoglobin, "00.0")
            End If

            If mBloodwork.Hematocrit <> 0 Then
                umeHematocrit.Text = Format(mBloodwork.Hematocrit, "00.0")
            End If
            If IsNumeric(mBloodwork.Lead) AndAlso mBloodwork.Lead <> 0 Then
                umeLead.Text = mBloodwork.Lead.ToString()
            End If

            If IsNumeric(mBloodwork.Ep) AndAlso mBloodwork.Ep <> 0 Then
                umeEP.Text = mBloodwork.Ep.ToString()
            End If

            If mBloodwork.ExceptionReasonCode <> String.Empty Then
                cboNotCollectedReason.SelectedValue = mBloodwork.ExceptionReasonCode
            End If

        End If
    End Sub

    Protected Overrides Sub OnOkButtonClick()

        Try

            'set the bloodwork object from the controls on the form
            GetControlsForEdit()
            ' Becomes False only when the required note window is cancelled, and then nothing is
            ' saved.
            Dim saveValid As Boolean = True

            ' If agency rule to require note is set and the     exception reason for bloodwork was selected and coded
            '    in the  rules requiring note
            If BusinessRules.RequiresBWNote Then
                ' A health note is required before saving when the entry is delayed or its
                ' exception reason demands one.
                If mBloodworkForEdit.IsDelayed OrElse mBloodworkForEdit.DoesBWExcpReasonReqNote Then
                    'Open note window before saving 
                    Dim fNote As New Common.frmCreateHealthNote
                    With fNote
                        .StateWicId = mBloodworkForEdit.StateWicId
                        .CurrentApplicationAreaCode = "3"
                        .NoteType = "1"

                        'If they cancel don't save
                        If .ShowDialog() <> DialogResult.OK Then
                            saveValid = False
                        End If
                        .Dispose()
                    End With
                End If
            End If
            If saveValid Then
                'get values from controls back to the data structure
                Me.GetControlValues()

                'save data to database through transaction object
                mBloodwork = ServiceAgents.Instance.ParticipantServicesAgent.SaveBloodwork(mBloodwork)
                ' The list entry is replaced with the returned object so the cached list matches
                ' what was saved.
                Participant.BloodworkItems.Item(RowIndex) = mBloodwork

                If Me.Participant.CertHistoryControl.CertHistoryType Is Nothing Then ' if from certhistory window, this task was already added there
                    ServiceAgents.Instance.SystemServicesAgent.RecordStaffTask(StaffTask.Blood, 1)
                End If


                'update cert history object with certification step information and save
                Dim historyManager As New CertHistoryManager

                With historyManager
                    ' Runs after the save so history reflects the stored bloodwork.
                    .UpdateCertHistory(Me.Participant, Enums.CertStepType.BloodWork, WIC.Participant.CertificationStepTypeEnum.Bloodwork, True)
                End With

                Me.DialogResult = DialogResult.OK
            Else
                ' A cancelled note closes the form as Cancel, leaving the entry and history
                ' untouched.
                Me.DialogResult = DialogResult.Cancel
            End If
        Catch ex As Exception
            MyBase.HandleException(ex, Me.Text)
        End Try
    End Sub

End Class
