Partial Public Class frmCaptureSignature
    Inherits DRALENIA.BPDS.Windows.Forms.Form
#Region " Windows Form Designer generated code "

    Friend WithEvents lstItems As System.Windows.Forms.ListBox
    Friend WithEvents lblMessage1 As System.Windows.Forms.Label
    Friend WithEvents lblMessage2 As System.Windows.Forms.Label
    Friend WithEvents grpParticipantSignature As System.Windows.Forms.GroupBox
    Friend WithEvents btnCaptureSignature As System.Windows.Forms.Button
    Friend WithEvents btnSaveSignature As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnPrintRelease As System.Windows.Forms.Button
    Friend WithEvents picSignature As System.Windows.Forms.PictureBox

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
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.lblMessage1 = New System.Windows.Forms.Label
        Me.lstItems = New System.Windows.Forms.ListBox
        Me.lblMessage2 = New System.Windows.Forms.Label
        Me.grpParticipantSignature = New System.Windows.Forms.GroupBox
        Me.picSignature = New System.Windows.Forms.PictureBox
        Me.btnCaptureSignature = New System.Windows.Forms.Button
        Me.btnSaveSignature = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnPrintRelease = New System.Windows.Forms.Button
        Me.grpParticipantSignature.SuspendLayout()
        CType(Me.picSignature, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblMessage1
        '
        Me.lblMessage1.AutoSize = True
        Me.lblMessage1.Location = New System.Drawing.Point(8, 8)
        Me.lblMessage1.Name = "lblMessage1"
        Me.lblMessage1.Size = New System.Drawing.Size(301, 13)
        Me.lblMessage1.TabIndex = 0
        Me.lblMessage1.Text = "Please capture the Authorized Signature for the following items"
        '
        'lstItems
        '
        Me.lstItems.Location = New System.Drawing.Point(8, 32)
        Me.lstItems.Name = "lstItems"
        Me.lstItems.Size = New System.Drawing.Size(504, 95)
        Me.lstItems.TabIndex = 1
        '
        'lblMessage2
        '
        Me.lblMessage2.Location = New System.Drawing.Point(8, 136)
        Me.lblMessage2.Name = "lblMessage2"
        Me.lblMessage2.Size = New System.Drawing.Size(488, 32)
        Me.lblMessage2.TabIndex = 2
        Me.lblMessage2.Text = "This signature indicates that the participant will comply with the Liability Rele" & _
            "ase statement, and that they have been educated on the use, assembly, storage, an" & _
            "d cleansing of the breast pump."
        '
        'grpParticipantSignature
        '
        Me.grpParticipantSignature.Controls.Add(Me.picSignature)
        Me.grpParticipantSignature.Controls.Add(Me.btnCaptureSignature)
        Me.grpParticipantSignature.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpParticipantSignature.Location = New System.Drawing.Point(8, 168)
        Me.grpParticipantSignature.Name = "grpParticipantSignature"
        Me.grpParticipantSignature.Size = New System.Drawing.Size(504, 104)
        Me.grpParticipantSignature.TabIndex = 14
        Me.grpParticipantSignature.TabStop = False
        Me.grpParticipantSignature.Tag = "Signature"
        Me.grpParticipantSignature.Text = "Authorized Signature"
        '
        'picSignature
        '
        Me.picSignature.Location = New System.Drawing.Point(240, 32)
        Me.picSignature.Name = "picSignature"
        Me.picSignature.Size = New System.Drawing.Size(208, 48)
        Me.picSignature.TabIndex = 17
        Me.picSignature.TabStop = False
        '
        'btnCaptureSignature
        '
        Me.btnCaptureSignature.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCaptureSignature.Location = New System.Drawing.Point(24, 40)
        Me.btnCaptureSignature.Name = "btnCaptureSignature"
        Me.btnCaptureSignature.Size = New System.Drawing.Size(176, 23)
        Me.btnCaptureSignature.TabIndex = 16
        Me.btnCaptureSignature.Text = "&Capture Electronic Signature"
        '
        'btnSaveSignature
        '
        Me.btnSaveSignature.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnSaveSignature.Location = New System.Drawing.Point(280, 296)
        Me.btnSaveSignature.Name = "btnSaveSignature"
        Me.btnSaveSignature.Size = New System.Drawing.Size(116, 23)
        Me.btnSaveSignature.TabIndex = 15
        Me.btnSaveSignature.Text = "&Save Signature"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(416, 296)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(96, 23)
        Me.btnCancel.TabIndex = 16
        Me.btnCancel.Text = "Cancel"
        '
        'btnPrintRelease
        '
        Me.btnPrintRelease.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnPrintRelease.Location = New System.Drawing.Point(12, 296)
        Me.btnPrintRelease.Name = "btnPrintRelease"
        Me.btnPrintRelease.Size = New System.Drawing.Size(101, 23)
        Me.btnPrintRelease.TabIndex = 17
        Me.btnPrintRelease.Text = "&Print Release"
        '
        'frmCaptureSignature
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(522, 334)
        Me.Controls.Add(Me.btnPrintRelease)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnSaveSignature)
        Me.Controls.Add(Me.grpParticipantSignature)
        Me.Controls.Add(Me.lblMessage2)
        Me.Controls.Add(Me.lstItems)
        Me.Controls.Add(Me.lblMessage1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmCaptureSignature"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.grpParticipantSignature.ResumeLayout(False)
        CType(Me.picSignature, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

#End Region

End Class
