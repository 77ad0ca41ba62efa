' Lists household members by name in a dialog. A caller fills the list through
' LoadHouseholdMembers and reads the outcome from DialogResult, which OK sets while Cancel simply
' closes.
Partial Public Class frmScanAssignToMembers

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    Public Sub LoadHouseholdMembers(ByVal mHouseholdMemberItems As WIC.Participant.HouseHoldMemberItems)
        Dim household As WIC.Participant.HouseHoldMemberItem
        Try
            With lstvwHouseholdMembers
                ' Clear removes the list view's columns as well as its items, so each load starts
                ' from an empty control.
                .Clear()
                For Each household In mHouseholdMemberItems
                    .Items.Add(household.Name)
                Next
            End With
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try

    End Sub

    Private Sub frmScanAssignToMembers_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        HelpProvider1.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory & "..\help\Clinic.chm"
    End Sub

    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub


    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Try
            Me.DialogResult = DialogResult.OK

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
        End Try
    End Sub

End Class
