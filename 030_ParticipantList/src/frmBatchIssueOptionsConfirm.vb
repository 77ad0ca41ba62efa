''' <summary>
''' Shows how many participants checks will be printed for, using the count given to the constructor
''' and read when the form loads.
''' </summary>
Public Class frmBatchIssueOptionsConfirm
    Private mMemberCount As Integer

    Public Sub New(ByVal MemberCount As Integer)
        InitializeComponent()
        mMemberCount = MemberCount
    End Sub

    Private Sub frmBatchIssueOptionsConfirm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Only a count of exactly one gets singular wording; zero and every other value use the
        ' plural format.
        If (mMemberCount = 1) Then
            lblMessage.Text = "Checks will be printed for 1 Participant."
        Else
            lblMessage.Text = String.Format("Checks will be printed for {0} Participants.", mMemberCount)
        End If
    End Sub
End Class
