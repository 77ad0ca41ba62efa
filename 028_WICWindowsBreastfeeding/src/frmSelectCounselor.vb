' Lets the user pick a breastfeeding counselor from one of two combo boxes, switched by radio
' buttons: counselors whose UserId is not empty and counselors whose UserId is empty. On load, the
' counselor list comes from the breastfeeding service agent, each entry's display name is built,
' and both combos are bound to search results with a blank entry appended. OK runs Verify, which
' throws if the enabled combo has no selection, then stores the chosen id and sets the OK dialog
' result. The add button opens frmCounselor, appends the new counselor and rebinds the other-staff
' combo with it selected.
Imports WIC.Common
Imports WIC.Breastfeeding
Imports WIC.ServiceAgents
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess

Public Class frmSelectCounselor
    Inherits DRALENIA.BPDS.Windows.Forms.Form

#Region "Properties"

    Public Property CounselorName() As String
        Get
            ' The text of whichever combo is enabled is returned, so the result follows the
            ' checked radio button.
            If cboWICStaff.Enabled Then
                Return cboWICStaff.Text
            Else
                Return cboOtherStaff.Text
            End If
        End Get
        Set(ByVal Value As String)
            mName = Value
        End Set
    End Property
    Public Property BFCounselorId() As Integer
        Get
            Return mBFCounselorId
        End Get
        Set(ByVal Value As Integer)
            mBFCounselorId = Value
        End Set
    End Property
#End Region

#Region "Member variables"

    Private mBFCounselorId As Integer
    Private mName As String
    Private mBFCounselors As BFCounselors
    Private mResourceManager As New ResourceManager
    Private mBrokenRules As New Rules
    Private Const FormTitle As String = "Select Breastfeeding Counselor"

#End Region

#Region "Methods"

    Private Sub Initialize()
        Me.Text = FormTitle
        ' A missing result becomes an empty collection so the Search calls below still have an
        ' object to filter.
        mBFCounselors = ServiceAgents.Instance.BreastfeedingServicesAgent.GetBFCounselors
        If mBFCounselors Is Nothing Then
            mBFCounselors = New BFCounselors
        End If
        Dim counselor As BFCounselor
        If Not mBFCounselors Is Nothing Then
            Dim enumerator As IEnumerator
            enumerator = mBFCounselors.GetEnumerator
            Do While enumerator.MoveNext()
                counselor = enumerator.Current
                ' For example "Ann", "B", "Lee" gives "Ann B Lee"; an empty middle initial leaves
                ' two spaces between the names.
                counselor.CounselorName = counselor.FirstName & " " & counselor.MI & " " & counselor.LastName
            Loop
        End If
        LoadWicStaffMembers()
        LoadOtherStaffMembers()
        ' If this changes the check state, radWicStaff_CheckedChanged runs and enables only the
        ' WIC combo.
        radWicStaff.Checked = True
        btnAddCounselor.Enabled = False

    End Sub

    Private Sub LoadWicStaffMembers()
        'Populate the combo box with the list of Wic Members
        Dim searchFilters As New Filters
        ' Keeps only counselors whose UserId is not the empty string; LoadOtherStaffMembers uses
        ' the opposite filter, so each counselor lands in exactly one combo.
        searchFilters.Add(New Filter("UserId", OperatorType.NotEqualTo, String.Empty), ComparerType.And)
        Dim wicStaff As New BFCounselor
        Dim wicStaffMembers As BFCounselors
        wicStaffMembers = mBFCounselors.Search(searchFilters)
        searchFilters = Nothing
        wicStaff.BFCounselorId = 0
        wicStaff.CounselorName = ""
        ' A blank entry with id 0 is appended, so choosing it makes btnOk_Click store 0.
        wicStaffMembers.Add(wicStaff)
        With cboWICStaff
            ' A fresh BindingContext gives this combo its own currency manager, so the two combos
            ' do not share a selected position.
            .BindingContext = New BindingContext
            .DataSource = wicStaffMembers
            .DisplayMember = "CounselorName"
            .ValueMember = "BFCounselorId"
            ' Starts with no selection, so Verify rejects OK until the user picks an entry.
            .SelectedIndex = -1
        End With
        wicStaff = Nothing
    End Sub

    Private Sub LoadOtherStaffMembers()
        'Populate the combo box with the list of Other Staff Members
        Dim searchFilters As New Filters
        searchFilters.Add(New Filter("UserId", OperatorType.EqualTo, String.Empty), ComparerType.And)
        Dim otherStaff As New BFCounselor
        Dim otherStaffMembers As BFCounselors
        otherStaffMembers = mBFCounselors.Search(searchFilters)
        searchFilters = Nothing
        otherStaff.BFCounselorId = 0
        otherStaff.CounselorName = ""
        ' The blank entry with id 0 is appended here too.
        otherStaffMembers.Add(otherStaff)
        otherStaff = Nothing
        With cboOtherStaff
            .BindingContext = New BindingContext
            .DataSource = otherStaffMembers
            .DisplayMember = "CounselorName"
            .ValueMember = "BFCounselorId"
        End With
    End Sub

    Private Sub Verify()
        mBrokenRules.Clear()
        ClearHalo()

        ' Only the enabled combo is checked; the rule is tied to the combo through its Tag.
        If cboWICStaff.Enabled And cboWICStaff.SelectedIndex = -1 Then
            mBrokenRules.Add(New Rule(Rule.LevelTypeEnum.Error, "A selection is required in either the WIC Staff or the Other.", "", CStr(cboWICStaff.Tag)))
        End If

        If cboOtherStaff.Enabled And cboOtherStaff.SelectedIndex = -1 Then
            mBrokenRules.Add(New Rule(Rule.LevelTypeEnum.Error, "A selection is required in either the WIC Staff or the Other.", "", CStr(cboOtherStaff.Tag)))
        End If
        If mBrokenRules.Count > 0 Then
            ' btnOk_Click catches this, so DialogResult is not set and the dialog stays open.
            Throw New FormVerificationException(mBrokenRules)
        End If
    End Sub

#End Region

#Region "Event handling code"

    Private Sub frmSelectCounselor_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Initialize()
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    Private Sub radOthers_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radOthers.CheckedChanged
        Try
            ' Clearing the WIC selection before disabling it keeps Verify and btnOk_Click focused
            ' on the other combo alone.
            cboWICStaff.SelectedIndex = -1
            cboWICStaff.Enabled = False
            cboOtherStaff.Enabled = True
            ' New counselors may be added only while the other-staff list is active.
            btnAddCounselor.Enabled = True
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    Private Sub radWicStaff_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles radWicStaff.CheckedChanged
        Try
            cboOtherStaff.SelectedIndex = -1
            cboOtherStaff.Enabled = False
            cboWICStaff.Enabled = True
            btnAddCounselor.Enabled = False
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        Try
            Verify()
            ' Normally one combo is enabled; if both were, the WIC id would win because it is
            ' assigned last.
            If cboOtherStaff.Enabled Then
                BFCounselorId = CType(cboOtherStaff.SelectedValue, Integer)
            End If
            If cboWICStaff.Enabled Then
                BFCounselorId = CType(cboWICStaff.SelectedValue, Integer)
            End If
            Me.DialogResult = DialogResult.OK
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    Private Sub btnAddCounselor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddCounselor.Click
        Try
            Using frmOtherStaff As New frmCounselor
            If frmOtherStaff.ShowDialog = DialogResult.OK Then
                ' The new counselor goes into the master list, so it stays there if the list is
                ' rebuilt again.
                mBFCounselors.Add(frmOtherStaff.BFCounselor)
                ' The data source is detached first so the combo can be rebound to a new search
                ' result.
                cboOtherStaff.DataSource = Nothing
                If Not mBFCounselors Is Nothing Then
                    Dim enumerator As IEnumerator
                    enumerator = mBFCounselors.GetEnumerator
                    Dim counselor As BFCounselor
                    ' Every display name is rebuilt because the added counselor has no
                    ' CounselorName of its own yet.
                    Do While enumerator.MoveNext()
                        counselor = enumerator.Current
                        counselor.CounselorName = counselor.FirstName & " " & counselor.MI & " " & counselor.LastName
                    Loop
                End If
                LoadOtherStaffMembers()
                ' Selects the added counselor by its id in the rebuilt list.
                cboOtherStaff.SelectedValue = frmOtherStaff.BFCounselor.BFCounselorId
                frmOtherStaff.Dispose()
            End If
            End Using
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

#End Region

End Class
