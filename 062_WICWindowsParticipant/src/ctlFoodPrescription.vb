Imports WIC.FoodInstruments
Imports WIC.Windows.FoodInstruments

''' <summary>
''' The participant's food prescriptions: their effective dates and items, newest first. Add opens
''' the food prescription window on a new prescription; when the participant has none yet (or for
''' a compliance buy) it starts from the default prescription of the participant's category
''' (DefaultPrescripton). Edit opens the selected one.
''' </summary>
Public Class ctlFoodPrescription
    Inherits ctlParticipantControlBase

    Private Const AddPrescriptionTitle As String = "Add Food Prescription"

    Private mShowPreviousPrescriptions As Boolean = True
    Private mIsComplianceBuy As Boolean
    Private mFirstDateToUse As Date = Date.Today
    Private mDefaults As DefaultPrescripton

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

#Region " Properties "

    ''' <summary>
    ''' When False only the prescription in effect and later ones are listed.
    ''' </summary>
    Public Property ShowPreviousPrescriptions() As Boolean
        Get
            Return mShowPreviousPrescriptions
        End Get
        Set(ByVal value As Boolean)
            mShowPreviousPrescriptions = value
            LoadPrescriptions()
        End Set
    End Property

    ''' <summary>
    ''' A compliance buy's prescription: the default package of the category, kept on the
    ''' participant and not saved here.
    ''' </summary>
    Public Property IsComplianceBuy() As Boolean
        Get
            Return mIsComplianceBuy
        End Get
        Set(ByVal value As Boolean)
            mIsComplianceBuy = value
        End Set
    End Property

    ''' <summary>
    ''' The date a new prescription takes effect from.
    ''' </summary>
    Public Property FirstDateToUse() As Date
        Get
            Return mFirstDateToUse
        End Get
        Set(ByVal value As Date)
            mFirstDateToUse = value
        End Set
    End Property

    ''' <summary>
    ''' The Add button, the accept button of a window showing this control.
    ''' </summary>
    Public ReadOnly Property AddButton() As Button
        Get
            Return btnAdd
        End Get
    End Property

#End Region

#Region " Methods "

    Protected Overrides Sub OnSetControlValues()
        MyBase.OnSetControlValues()
        LoadPrescriptions()
    End Sub

    Public Overrides Sub EnableControls(ByVal enable As Boolean)
        MyBase.EnableControls(enable)
        btnAdd.Enabled = enable AndAlso Not IsViewOnly
        btnEdit.Enabled = enable AndAlso Not IsViewOnly AndAlso dgvPrescriptions.SelectedRows.Count > 0
    End Sub

    ''' <summary>
    ''' Lists the participant's prescriptions, newest first; without previous prescriptions only
    ''' the one in effect today and later ones.
    ''' </summary>
    Private Sub LoadPrescriptions()
        dgvPrescriptions.Rows.Clear()
        If mParticipant Is Nothing OrElse mParticipant.FoodPrescriptions Is Nothing Then Return

        Dim prescriptions As New List(Of FoodPrescription)
        For Each prescription As FoodPrescription In mParticipant.FoodPrescriptions
            prescriptions.Add(prescription)
        Next
        prescriptions.Sort(Function(a, b) b.PrescriptionDate.CompareTo(a.PrescriptionDate))

        Dim inEffectShown As Boolean = False
        For Each prescription As FoodPrescription In prescriptions
            If Not mShowPreviousPrescriptions AndAlso prescription.PrescriptionDate <= Date.Today Then
                ' The newest one on or before today is the one in effect; older ones are previous.
                If inEffectShown Then Continue For
                inEffectShown = True
            End If
            Dim itemCount As Integer = 0
            If prescription.FoodPrescriptionItems IsNot Nothing Then itemCount = prescription.FoodPrescriptionItems.Count
            Dim index As Integer = dgvPrescriptions.Rows.Add(prescription.PrescriptionDate.ToString("MM/dd/yyyy"), itemCount)
            dgvPrescriptions.Rows(index).Tag = prescription
        Next
        btnEdit.Enabled = IsEnabled AndAlso Not IsViewOnly AndAlso dgvPrescriptions.Rows.Count > 0
    End Sub

    ''' <summary>
    ''' The prescription a new one starts from: the default of the participant's category when the
    ''' participant has none yet or for a compliance buy; an empty one otherwise. Nothing when the
    ''' user cancels choosing the default.
    ''' </summary>
    Private Function NewPrescription() As FoodPrescription
        mDefaults = Nothing
        If mIsComplianceBuy OrElse mParticipant.FoodPrescriptions Is Nothing OrElse mParticipant.FoodPrescriptions.Count = 0 Then
            Dim defaults As New DefaultPrescripton(mParticipant, mFirstDateToUse, AddPrescriptionTitle, mIsComplianceBuy, Mode = ModeEnum.CertGuidedScript)
            If defaults.DialogCanceled Then Return Nothing
            mDefaults = defaults
            Dim prescription As FoodPrescription = defaults.GetPrescriptionForThisDate(mFirstDateToUse)
            If prescription Is Nothing AndAlso defaults.FoodPrescriptions.Count > 0 Then prescription = defaults.FoodPrescriptions(0)
            If prescription IsNot Nothing Then Return prescription
        End If
        Dim empty As New FoodPrescription
        empty.PrescriptionDate = mFirstDateToUse
        Return empty
    End Function

    ''' <summary>
    ''' Shows the food prescription window on a prescription; after OK a compliance buy keeps it on
    ''' the participant, otherwise the participant's prescriptions are read again as saved.
    ''' </summary>
    Private Sub ShowPrescription(ByVal prescription As FoodPrescription, ByVal addMode As Boolean)
        Using prescriptionForm As New frmFoodPrescription2(Mode = ModeEnum.CertGuidedScript, mParticipant, prescription, addMode, mIsComplianceBuy)
            If prescriptionForm.ShowDialog() = DialogResult.OK AndAlso prescriptionForm.FoodPrescription IsNot Nothing Then
                If mIsComplianceBuy Then
                    mParticipant.FoodPrescriptions = New FoodPrescriptions
                    mParticipant.FoodPrescriptions.Add(prescriptionForm.FoodPrescription)
                Else
                    ' The later prescriptions the default made in a certification (an infant's next age
                    ' categories, a child's next birthday) are saved with the one the window saved.
                    If addMode AndAlso mDefaults IsNot Nothing Then
                        For Each later As FoodPrescription In mDefaults.FoodPrescriptions
                            If later IsNot prescription AndAlso later.FoodPrescriptionItems.Count > 0 Then WIC.ServiceAgents.Instance.FoodInstrumentServiceAgent().SaveFoodPrescription(later)
                        Next
                    End If
                    mParticipant.FoodPrescriptions = WIC.ServiceAgents.Instance.FoodInstrumentServiceAgent().GetFoodPrescriptions(mParticipant.StateWicId, Date.Today, mParticipant.Member.DateOfBirth)
                End If
                LoadPrescriptions()
                OnRefreshParent()
            End If
        End Using
    End Sub

#End Region

#Region " Events "

    Private Sub btnAdd_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        Cursor = Cursors.WaitCursor
        Try
            Dim prescription As FoodPrescription = NewPrescription()
            If prescription IsNot Nothing Then
                ShowPrescription(prescription, True)
            End If
        Catch ex As Exception
            CType(Me.ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, Me.ParentForm.Text)
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub btnEdit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        Cursor = Cursors.WaitCursor
        Try
            If dgvPrescriptions.SelectedRows.Count > 0 Then
                ShowPrescription(CType(dgvPrescriptions.SelectedRows(0).Tag, FoodPrescription), False)
            End If
        Catch ex As Exception
            CType(Me.ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, Me.ParentForm.Text)
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

#End Region

End Class
