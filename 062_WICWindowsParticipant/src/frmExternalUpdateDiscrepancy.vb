''' <summary>
''' Dialog that shows where the Spirit and Common values of a VelvirexUpdateData record differ in
''' date of birth or gender, and returns the user's choice through DialogResult. The record must be
''' passed to the second constructor before the form loads, because Load calls Initialize, which
''' reads mUpdateData. Initialize puts the first difference it finds in the first row of value
''' labels, and uses the second row only when both values differ. Accept, Reject and Cancel set OK,
''' No and Cancel, then dispose the form.
''' </summary>
Public Class frmExternalUpdateDiscrepancy
    Inherits DRALENIA.BPDS.Windows.Forms.Form

    Private mUpdateData As WIC.Participant.VelvirexUpdateData

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    Public Sub New(ByVal UpdateData As WIC.Participant.VelvirexUpdateData)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        mUpdateData = UpdateData
        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Public Sub Initialize()
        ' Clear the second row so it stays blank when only one value differs.
        lbl2ndExisting.Text = ""
        lbl2ndReplacement.Text = ""
        lbl2ndData.Text = ""
        lblExternalIDLabel.Text = "Participant " & WIC.LocalCache.BusinessRules.GetExternalIDName()
        lblStateWicIdData.Text = mUpdateData.StateWicID
        lblDCN.Text = mUpdateData.ExternalID
        lblParticipantNameData.Text = mUpdateData.SpiritFirstName & " " & mUpdateData.SpiritLastName
        ' Holds the number of filled rows plus one, so it becomes 2 once the date row is used and
        ' a gender difference then goes to the second row.
        Dim label As Integer = 1
        ' Compares short date strings, so two values on the same date with different times of day
        ' do not count as a discrepancy.
        If mUpdateData.SpiritDOB.ToShortDateString <> mUpdateData.CommonDOB.ToShortDateString Then
            lblExistingValueData.Text = mUpdateData.SpiritDOB.ToString("MM/dd/yyyy")
            lblReplacementValueData.Text = mUpdateData.CommonDOB.ToString("MM/dd/yyyy")
            lblDataInQuestionData.Text = "Date of Birth"
            label += 1
        End If

        If mUpdateData.SpiritGender <> mUpdateData.CommonGender Then
            If label = 1 Then
                lblExistingValueData.Text = mUpdateData.SpiritGender
                lblReplacementValueData.Text = mUpdateData.CommonGender
                lblDataInQuestionData.Text = "Gender"
            Else
                lbl2ndExisting.Text = mUpdateData.SpiritGender
                lbl2ndReplacement.Text = mUpdateData.CommonGender
                lbl2ndData.Text = "Gender"
            End If

        End If

    End Sub

    Private Sub frmResolveSingleValueConflicts_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim common As New WIC.Common.ResourceManager
        Me.Icon = common.GetIcon(4001D)

        Initialize()

    End Sub
    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Dispose()
    End Sub

    Private Sub btnAccept_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAccept.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Dispose()
    End Sub


    Private Sub btnReject_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReject.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.No
        Me.Dispose()
    End Sub
End Class
