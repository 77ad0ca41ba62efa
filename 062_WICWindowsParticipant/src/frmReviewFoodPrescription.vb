' Shows one participant's food prescription in a dialog, editable in clinic mode, with a button
' that closes it.
Imports DRALENIA.BPDS.Windows
Imports WIC.Windows.Common

Public Class frmReviewFoodPrescription

    Public Sub New(ByVal formIcon As Icon, ByVal formText As String, ByVal participant As WIC.Participant.Participant)
        MyBase.New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.Icon = CType(formIcon?.Clone(), Icon)
        Me.Text = formText

        Dim fpc As New ctlFoodPrescription
        fpc.Name = "fpControl"
        fpc.Participant = participant
        fpc.ApplicationMode = ApplicationMode.amClinic
        fpc.Dock = DockStyle.Fill
        fpc.IsComplianceBuy = False
        fpc.IsEnabled = True
        fpc.IsViewOnly = False
        fpc.Location = New System.Drawing.Point(0, 0)
        fpc.Mode = ctlParticipantControlBase.ModeEnum.ParticipantFolder
        fpc.ShowPreviousPrescriptions = False
        ' Dock Fill keeps the control sized to the panel, so this initial size only matches the
        ' panel before layout runs.
        fpc.Size = Me.pnlFoodPrescription.Size
        Me.pnlFoodPrescription.Controls.Add(fpc)
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Try
            Me.Close()
        Catch ex As Exception
            ' Any error raised while closing goes to the shared handler under this dialog's title.
            HandleException(ex, "Review Food Prescription")
        End Try
    End Sub
End Class
