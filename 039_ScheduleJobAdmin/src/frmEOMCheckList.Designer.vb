Partial Public Class frmEOMCheckList
    Inherits DRALENIA.BPDS.Windows.Forms.Form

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

    Friend WithEvents grpVerificationMessageChecklist As WIC.Windows.Common.GroupBox
    Friend WithEvents lblEOMProcessText As System.Windows.Forms.Label
    Friend WithEvents lblEOMProcessValue As System.Windows.Forms.Label
    Friend WithEvents lblScheduleEndOfMonthText As System.Windows.Forms.Label
    Friend WithEvents lblScheduleEndOfMonthValue As System.Windows.Forms.Label
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents lblVerifyFilesBackedUpText As System.Windows.Forms.Label

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.grpVerificationMessageChecklist = New WIC.Windows.Common.GroupBox(Me.components)
        Me.lblScheduleEndOfMonthValue = New System.Windows.Forms.Label
        Me.lblScheduleEndOfMonthText = New System.Windows.Forms.Label
        Me.lblEOMProcessText = New System.Windows.Forms.Label
        Me.lblEOMProcessValue = New System.Windows.Forms.Label
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnOK = New System.Windows.Forms.Button
        Me.lblVerifyFilesBackedUpText = New System.Windows.Forms.Label
        Me.grpVerificationMessageChecklist.SuspendLayout()
        Me.SuspendLayout()
        '
        'grpVerificationMessageChecklist
        '
        Me.grpVerificationMessageChecklist.Controls.Add(Me.lblScheduleEndOfMonthValue)
        Me.grpVerificationMessageChecklist.Controls.Add(Me.lblScheduleEndOfMonthText)
        Me.grpVerificationMessageChecklist.Controls.Add(Me.lblVerifyFilesBackedUpText)
        Me.grpVerificationMessageChecklist.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpVerificationMessageChecklist.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpVerificationMessageChecklist.Location = New System.Drawing.Point(16, 42)
        Me.grpVerificationMessageChecklist.Name = "grpVerificationMessageChecklist"
        Me.grpVerificationMessageChecklist.Size = New System.Drawing.Size(560, 88)
        Me.grpVerificationMessageChecklist.TabIndex = 2
        Me.grpVerificationMessageChecklist.TabStop = False
        Me.grpVerificationMessageChecklist.Tag = ""
        Me.grpVerificationMessageChecklist.Text = "Please verify the following list of items before proceeding"
        '
        'lblScheduleEndOfMonthValue
        '
        Me.lblScheduleEndOfMonthValue.AutoSize = True
        Me.lblScheduleEndOfMonthValue.Location = New System.Drawing.Point(304, 56)
        Me.lblScheduleEndOfMonthValue.Name = "lblScheduleEndOfMonthValue"
        Me.lblScheduleEndOfMonthValue.Size = New System.Drawing.Size(0, 17)
        Me.lblScheduleEndOfMonthValue.TabIndex = 2
        '
        'lblScheduleEndOfMonthText
        '
        Me.lblScheduleEndOfMonthText.AutoSize = True
        Me.lblScheduleEndOfMonthText.Location = New System.Drawing.Point(24, 56)
        Me.lblScheduleEndOfMonthText.Name = "lblScheduleEndOfMonthText"
        Me.lblScheduleEndOfMonthText.Size = New System.Drawing.Size(281, 17)
        Me.lblScheduleEndOfMonthText.TabIndex = 1
        Me.lblScheduleEndOfMonthText.Text = "2. Schedule End of Month to process the month of "
        '
        'lblEOMProcessText
        '
        Me.lblEOMProcessText.AutoSize = True
        Me.lblEOMProcessText.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEOMProcessText.Location = New System.Drawing.Point(16, 16)
        Me.lblEOMProcessText.Name = "lblEOMProcessText"
        Me.lblEOMProcessText.Size = New System.Drawing.Size(162, 17)
        Me.lblEOMProcessText.TabIndex = 0
        Me.lblEOMProcessText.Text = "End of Month Process Date :"
        '
        'lblEOMProcessValue
        '
        Me.lblEOMProcessValue.AutoSize = True
        Me.lblEOMProcessValue.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEOMProcessValue.Location = New System.Drawing.Point(184, 16)
        Me.lblEOMProcessValue.Name = "lblEOMProcessValue"
        Me.lblEOMProcessValue.Size = New System.Drawing.Size(0, 17)
        Me.lblEOMProcessValue.TabIndex = 1
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(496, 136)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.TabIndex = 4
        Me.btnCancel.Text = "Cancel"
        '
        'btnOK
        '
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.Location = New System.Drawing.Point(408, 136)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(80, 23)
        Me.btnOK.TabIndex = 3
        Me.btnOK.Text = "OK"
        '
        'lblVerifyFilesBackedUpText
        '
        Me.lblVerifyFilesBackedUpText.AutoSize = True
        Me.lblVerifyFilesBackedUpText.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVerifyFilesBackedUpText.Location = New System.Drawing.Point(24, 32)
        Me.lblVerifyFilesBackedUpText.Name = "lblVerifyFilesBackedUpText"
        Me.lblVerifyFilesBackedUpText.Size = New System.Drawing.Size(239, 17)
        Me.lblVerifyFilesBackedUpText.TabIndex = 0
        Me.lblVerifyFilesBackedUpText.Text = "1. Verify that all files have been backed up."
        '
        'frmEOMCheckList
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(584, 168)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.lblEOMProcessValue)
        Me.Controls.Add(Me.lblEOMProcessText)
        Me.Controls.Add(Me.grpVerificationMessageChecklist)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmEOMCheckList"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "End of Month Checklist"
        Me.grpVerificationMessageChecklist.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
