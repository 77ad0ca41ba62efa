Imports WIC.Common
Imports WIC.Utilities
Imports WIC.ServiceAgents
Imports WIC.Shared.Security

''' <summary>
''' Edits the anthropometric contact at RowIndex in Participant.AnthropContacts.
''' </summary>
Public Class frmEditHeightWeight
    Inherits frmAddHeightWeight

    ''' <summary>
    ''' Must be a valid index before load, because it is used to read the entry and to replace it
    ''' after saving.
    ''' </summary>
    Private mRowIndex As Integer 'the row number that was clicked to go into edit mode on

    Private Const FormTitle As String = "Edit Height/Weight Measurement"

    Public Property RowIndex() As Integer
        Get
            Return mRowIndex
        End Get
        Set(ByVal Value As Integer)
            mRowIndex = Value
        End Set
    End Property

#Region "Private Methods"

    Private Sub Initialize()
        'tell the form it is in edit mode after its been loaded and initialized
        FormMode = Common.FormModeTypeEnum.EditMode

        Me.Text = FormTitle
    End Sub

    Protected Overrides Sub OnFormLoad()
        Try
            Initialize()    'Initialize global objects

            'Check if there is a contact from the contacts array list clicked, if so populate the form 
            If Not Participant.AnthropContacts Is Nothing Then
                ' Skipped when AnthropContacts is Nothing, which leaves the form blank.
                mAnthropContact = Participant.AnthropContacts.Item(RowIndex)
                'populate the form with data from cache
                uccMeasurementDate.Value = mAnthropContact.MeasurementDate
                umeInches.Text = CType(mAnthropContact.LengthInches, String)
                umePounds.Text = CType(mAnthropContact.WeightPounds, String)
                If mAnthropContact.WasRecumbent = True Then
                    radPositionRecumbent.Checked = True
                Else
                    radPositionStanding.Checked = True
                End If
                nupEighths.Text = CType(mAnthropContact.LengthEighths, String)
                nupOunces.Text = CType(mAnthropContact.WeightOunces, String)
                lblAgeValue.Text = mAnthropContact.AgeAtMeasurement
                lblAgeValue.Text = mAnthropContact.AgeAtMeasurement
                ' Runs after height, weight, eighths and ounces are filled, so BMI reflects the
                ' loaded values.
                CalculateBodyMassIndex()
                If Not mAnthropContact.IncorrectReasonCode Is Nothing Then
                    cboPossibleMeasurementIncorrectReason.SelectedValue = CType(mAnthropContact.IncorrectReasonCode, String)
                End If

                ' Trimmed so a padded stored code still matches the combo's value.
                cboMeasurementSource.SelectedValue = mAnthropContact.MeasurementSource.Trim
                chkDoNotPlot.Checked = mAnthropContact.DoNotPlot
            End If

        Catch ex As Exception
            MyBase.HandleException(ex, MyBase.Text)
        End Try
    End Sub

    Protected Overrides Sub OnOkButtonClick()
        Try
            Verify()
            ' Any broken rule stops here, before control values reach mAnthropContact or the save.
            If mBrokenRules.Count > 0 Then Throw New DRALENIA.BPDS.FormVerificationException(mBrokenRules)

            ' set the anthropex object from the controls on the form
            GetControlValues()

            'save data to database through ParticipantServicesAgent object
            mAnthropContact = ServiceAgents.Instance.ParticipantServicesAgent.SaveAnthropContact(mAnthropContact)
            ' The cached entry is replaced with the saved object returned by the service.
            Participant.AnthropContacts.Item(RowIndex) = mAnthropContact

            If Me.Participant.CertHistoryControl.CertHistoryType Is Nothing Then ' if from certhistory window, this task was already added there
                ServiceAgents.Instance.SystemServicesAgent.RecordStaffTask(StaffTask.HeightWeight, 1)
            End If

            'update cert history object with certification step information and save
            Dim historyManager As New CertHistoryManager

            With historyManager
                ' Runs only after a successful save. An exception above skips the history update.
                .UpdateCertHistory(Participant, Enums.CertStepType.HeightWeight, WIC.Participant.CertificationStepTypeEnum.HeightAndWeight, True)
            End With

            Me.DialogResult = DialogResult.OK
        Catch ex As Exception
            MyBase.HandleException(ex, Me.Text)
        End Try
    End Sub

#End Region

End Class
