Imports WIC.Participant
Imports WIC.Windows.Common

''' <summary>
''' The participant's heights and weights and bloodwork, each on its own tab, newest first. Add
''' and Edit open the height and weight window or the bloodwork window of the tab shown; after an
''' add or edit DoneWithEditOrAdd is raised so the host saves the participant.
''' </summary>
Public Class ctlHtWtBlood
    Inherits ctlParticipantControlBase

    Public Const HeightWeightTabText As String = "Height/Weight"
    Public Const BloodTabText As String = "Blood"

    Private mAllowUpdates As Boolean = True
    Private mEnabled As Boolean = True

    ''' <summary>Raised with the text of the tab chosen ("Height/Weight" or "Blood").</summary>
    Public Event TabSelected(ByVal tabname As String)

    ''' <summary>Raised after a measurement or bloodwork was added or edited.</summary>
    Public Event DoneWithEditOrAdd()

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

#Region " Properties "

    ''' <summary>
    ''' When False, measurements and bloodwork can be looked at only.
    ''' </summary>
    Public Property AllowUpdates() As Boolean
        Get
            Return mAllowUpdates
        End Get
        Set(ByVal value As Boolean)
            mAllowUpdates = value
            SetButtons()
        End Set
    End Property

    Public ReadOnly Property HeightWeightGrid() As DataGridView
        Get
            Return dgvHeightWeight
        End Get
    End Property

    Public ReadOnly Property AddButton() As Button
        Get
            Return btnAdd
        End Get
    End Property

    Public ReadOnly Property EditButton() As Button
        Get
            Return btnEdit
        End Get
    End Property

    ''' <summary>
    ''' The text of the tab shown: "Height/Weight" or "Blood".
    ''' </summary>
    Public ReadOnly Property SelectedTabText() As String
        Get
            Return tabHtWtBlood.SelectedTab.Text
        End Get
    End Property

#End Region

#Region " Methods "

    ''' <summary>
    ''' Shows the growth grid button of the height and weight tab.
    ''' </summary>
    Public Sub AllowGrowthGridButton()
        btnGrowthGrid.Visible = True
        btnGrowthGrid.Enabled = True
    End Sub

    Public Overrides Sub EnableControls(ByVal enable As Boolean)
        MyBase.EnableControls(enable)
        mEnabled = enable
        SetButtons()
    End Sub

    Protected Overrides Sub OnSetControlValues()
        MyBase.OnSetControlValues()
        LoadMeasurements()
        LoadBloodwork()
        SetButtons()
    End Sub

    Private Sub SetButtons()
        btnAdd.Enabled = mAllowUpdates AndAlso mEnabled
        btnEdit.Enabled = mAllowUpdates AndAlso mEnabled
    End Sub

    ''' <summary>
    ''' The heights and weights, newest first: date, length or height (inches and eighths) and
    ''' weight (pounds and ounces).
    ''' </summary>
    Private Sub LoadMeasurements()
        dgvHeightWeight.Rows.Clear()
        If mParticipant Is Nothing OrElse mParticipant.AnthropContacts Is Nothing Then Return
        Dim contacts As New List(Of AnthropContact)
        For Each contact As AnthropContact In mParticipant.AnthropContacts
            contacts.Add(contact)
        Next
        contacts.Sort(Function(a, b) b.MeasurementDate.CompareTo(a.MeasurementDate))
        For Each contact As AnthropContact In contacts
            Dim index As Integer = dgvHeightWeight.Rows.Add(contact.MeasurementDate.ToString("MM/dd/yyyy"), _
                contact.LengthInches & " " & contact.LengthEighths & "/8 in", _
                contact.WeightPounds & " lb " & contact.WeightOunces & " oz")
            dgvHeightWeight.Rows(index).Tag = contact
        Next
    End Sub

    ''' <summary>
    ''' The bloodwork results, newest first: date, hemoglobin and hematocrit.
    ''' </summary>
    Private Sub LoadBloodwork()
        dgvBlood.Rows.Clear()
        If mParticipant Is Nothing OrElse mParticipant.BloodworkItems Is Nothing Then Return
        Dim results As New List(Of Bloodwork)
        For Each result As Bloodwork In mParticipant.BloodworkItems
            results.Add(result)
        Next
        results.Sort(Function(a, b) b.ResultDate.CompareTo(a.ResultDate))
        For Each result As Bloodwork In results
            Dim index As Integer = dgvBlood.Rows.Add(result.ResultDate.ToString("MM/dd/yyyy"), result.Hemoglobin, result.Hematocrit)
            dgvBlood.Rows(index).Tag = result
        Next
    End Sub

    ''' <summary>
    ''' Opens the window of the tab shown, to add or to edit; after OK the participant it worked on
    ''' is shown and DoneWithEditOrAdd is raised.
    ''' </summary>
    Private Sub ShowMeasurementWindow(ByVal add As Boolean)
        ' Edit works on the entry selected; with none (an empty list) there is nothing to edit.
        If Not add AndAlso If(SelectedTabText = BloodTabText, dgvBlood, dgvHeightWeight).SelectedRows.Count = 0 Then Return
        If SelectedTabText = BloodTabText Then
            Using bloodworkForm As frmAddBloodwork = If(add, New frmAddBloodwork, New frmEditBloodwork With {.RowIndex = mParticipant.BloodworkItems.IndexOf(dgvBlood.SelectedRows(0).Tag)})
                bloodworkForm.Participant = mParticipant
                bloodworkForm.IsViewOnly = IsViewOnly
                If bloodworkForm.ShowDialog() <> DialogResult.OK Then Return
                mParticipant = bloodworkForm.Participant
            End Using
        Else
            Using heightWeightForm As frmAddHeightWeight = If(add, New frmAddHeightWeight, New frmEditHeightWeight With {.RowIndex = mParticipant.AnthropContacts.IndexOf(dgvHeightWeight.SelectedRows(0).Tag)})
                heightWeightForm.FormMode = If(add, FormModeTypeEnum.fmtAdd, FormModeTypeEnum.fmtEdit)
                heightWeightForm.Participant = mParticipant
                heightWeightForm.IsViewOnly = IsViewOnly
                If heightWeightForm.ShowDialog() <> DialogResult.OK Then Return
                mParticipant = heightWeightForm.Participant
            End Using
        End If
        LoadMeasurements()
        LoadBloodwork()
        RaiseEvent DoneWithEditOrAdd()
    End Sub

#End Region

#Region " Events "

    Private Sub tabHtWtBlood_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tabHtWtBlood.SelectedIndexChanged
        RaiseEvent TabSelected(SelectedTabText)
    End Sub

    Private Sub btnAdd_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        Try
            ShowMeasurementWindow(True)
        Catch ex As Exception
            CType(Me.ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, Me.ParentForm.Text)
        End Try
    End Sub

    Private Sub btnEdit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        Try
            ShowMeasurementWindow(False)
        Catch ex As Exception
            CType(Me.ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, Me.ParentForm.Text)
        End Try
    End Sub

    Private Sub btnGrowthGrid_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnGrowthGrid.Click
        Try
            Using growthGrid As New frmGrowthGrid
                growthGrid.Participant = mParticipant
                growthGrid.ShowDialog()
            End Using
        Catch ex As Exception
            CType(Me.ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, Me.ParentForm.Text)
        End Try
    End Sub

#End Region

End Class
