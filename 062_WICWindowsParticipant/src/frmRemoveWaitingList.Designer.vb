Partial Public Class frmRemoveWaitingList
    Inherits DRALENIA.BPDS.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    Friend WithEvents lblInformation1 As System.Windows.Forms.Label
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents lblReasonRemoved As System.Windows.Forms.Label
    Friend WithEvents grpInformation As System.Windows.Forms.GroupBox
    Friend WithEvents cboReasonRemoved As System.Windows.Forms.ComboBox
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.lblInformation1 = New System.Windows.Forms.Label
        Me.lblReasonRemoved = New System.Windows.Forms.Label
        Me.cboReasonRemoved = New System.Windows.Forms.ComboBox
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.grpInformation = New System.Windows.Forms.GroupBox
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.grpInformation.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblInformation1
        '
        Me.lblInformation1.Location = New System.Drawing.Point(22, 20)
        Me.lblInformation1.Name = "lblInformation1"
        Me.lblInformation1.Size = New System.Drawing.Size(308, 23)
        Me.lblInformation1.TabIndex = 0
        Me.lblInformation1.Text = "The selected applicant will be removed from the Waiting List."
        Me.lblInformation1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblReasonRemoved
        '
        Me.lblReasonRemoved.Location = New System.Drawing.Point(38, 72)
        Me.lblReasonRemoved.Name = "lblReasonRemoved"
        Me.lblReasonRemoved.Size = New System.Drawing.Size(96, 23)
        Me.lblReasonRemoved.TabIndex = 1
        Me.lblReasonRemoved.Text = "Reason Removed"
        Me.lblReasonRemoved.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboReasonRemoved
        '
        Me.cboReasonRemoved.Location = New System.Drawing.Point(138, 72)
        Me.cboReasonRemoved.Name = "cboReasonRemoved"
        Me.cboReasonRemoved.Size = New System.Drawing.Size(192, 21)
        Me.cboReasonRemoved.TabIndex = 2
        Me.cboReasonRemoved.Tag = "Reson Removed"
        '
        'btnOK
        '
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.Location = New System.Drawing.Point(204, 108)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.TabIndex = 3
        Me.btnOK.Text = "OK"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(284, 108)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.TabIndex = 4
        Me.btnCancel.Text = "Cancel"
        '
        'grpInformation
        '
        Me.grpInformation.Controls.Add(Me.lblInformation1)
        Me.grpInformation.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpInformation.Location = New System.Drawing.Point(8, 4)
        Me.grpInformation.Name = "grpInformation"
        Me.grpInformation.Size = New System.Drawing.Size(352, 56)
        Me.grpInformation.TabIndex = 5
        Me.grpInformation.TabStop = False
        '
        'frmRemoveWaitingList
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(368, 138)
        Me.Controls.Add(Me.grpInformation)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.cboReasonRemoved)
        Me.Controls.Add(Me.lblReasonRemoved)
        Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.HelpProvider1.SetHelpKeyword(Me, "Clinic/Remove_Applicant_from_Waiting_List_SCREEN.htm")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmRemoveWaitingList"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Remove Applicant from Waiting List"
        Me.grpInformation.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
