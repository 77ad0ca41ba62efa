Imports WIC.Windows.Common

Partial Class frmProbation
    Inherits WIC.Windows.Vendor.frmDialogBase

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents lblStartDate As System.Windows.Forms.Label
    Friend WithEvents lblEndDate As System.Windows.Forms.Label
    Friend WithEvents lblStartDateDisplay As System.Windows.Forms.Label
    Friend WithEvents grpReasons As WIC.Windows.Common.GroupBox
    Friend WithEvents btnOk As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents lstProbationReasons As System.Windows.Forms.ListBox
    Friend WithEvents uccEndDate As WIC.Windows.Common.CalendarControl
    Private WithEvents DataGrid1 As New frmProbation.MyDataGrid
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim DateButton1 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton
        Me.lblStartDate = New System.Windows.Forms.Label
        Me.lblEndDate = New System.Windows.Forms.Label
        Me.lblStartDateDisplay = New System.Windows.Forms.Label
        Me.uccEndDate = New WIC.Windows.Common.CalendarControl
        Me.grpReasons = New WIC.Windows.Common.GroupBox(Me.components)
        Me.lstProbationReasons = New System.Windows.Forms.ListBox
        Me.btnOk = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnClose = New System.Windows.Forms.Button
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        CType(Me.uccEndDate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpReasons.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblStartDate
        '
        Me.lblStartDate.Location = New System.Drawing.Point(48, 8)
        Me.lblStartDate.Name = "lblStartDate"
        Me.lblStartDate.Size = New System.Drawing.Size(96, 24)
        Me.lblStartDate.TabIndex = 0
        Me.lblStartDate.Text = "Start Date"
        Me.lblStartDate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblEndDate
        '
        Me.lblEndDate.Location = New System.Drawing.Point(48, 40)
        Me.lblEndDate.Name = "lblEndDate"
        Me.lblEndDate.Size = New System.Drawing.Size(96, 24)
        Me.lblEndDate.TabIndex = 1
        Me.lblEndDate.Text = "End Date"
        Me.lblEndDate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblStartDateDisplay
        '
        Me.lblStartDateDisplay.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblStartDateDisplay.Location = New System.Drawing.Point(160, 8)
        Me.lblStartDateDisplay.Name = "lblStartDateDisplay"
        Me.lblStartDateDisplay.Size = New System.Drawing.Size(96, 24)
        Me.lblStartDateDisplay.TabIndex = 2
        Me.lblStartDateDisplay.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'uccEndDate
        '
        Me.uccEndDate.BackColor = System.Drawing.SystemColors.Window
        Me.uccEndDate.DateButtons.Add(DateButton1)
        Me.uccEndDate.ForeColor = System.Drawing.SystemColors.WindowText
        Me.uccEndDate.Location = New System.Drawing.Point(152, 40)
        Me.uccEndDate.Name = "uccEndDate"
        Me.uccEndDate.NonAutoSizeHeight = 23
        Me.uccEndDate.NullDateLabel = ""
        Me.uccEndDate.Size = New System.Drawing.Size(88, 21)
        Me.uccEndDate.TabIndex = 0
        Me.uccEndDate.Tag = "uccEndDate"
        '
        'grpReasons
        '
        Me.grpReasons.Controls.Add(Me.lstProbationReasons)
        Me.grpReasons.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpReasons.Location = New System.Drawing.Point(8, 72)
        Me.grpReasons.Name = "grpReasons"
        Me.grpReasons.Size = New System.Drawing.Size(336, 168)
        Me.grpReasons.TabIndex = 1
        Me.grpReasons.TabStop = False
        Me.grpReasons.Text = "Probation Reason(s)"
        '
        'lstProbationReasons
        '
        Me.lstProbationReasons.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lstProbationReasons.Location = New System.Drawing.Point(3, 16)
        Me.lstProbationReasons.Name = "lstProbationReasons"
        Me.lstProbationReasons.SelectionMode = System.Windows.Forms.SelectionMode.MultiSimple
        Me.lstProbationReasons.Size = New System.Drawing.Size(330, 147)
        Me.lstProbationReasons.TabIndex = 0
        Me.lstProbationReasons.Tag = "lstProbationReasons"
        '
        'btnOk
        '
        Me.btnOk.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOk.Location = New System.Drawing.Point(192, 248)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.Size = New System.Drawing.Size(72, 24)
        Me.btnOk.TabIndex = 2
        Me.btnOk.Text = "OK"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(272, 248)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(72, 24)
        Me.btnCancel.TabIndex = 6
        Me.btnCancel.Text = "Cancel"
        '
        'btnClose
        '
        Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnClose.Location = New System.Drawing.Point(272, 248)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(72, 24)
        Me.btnClose.TabIndex = 3
        Me.btnClose.Text = "Close"
        '
        'frmProbation
        '
        Me.AcceptButton = Me.btnOk
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(354, 280)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOk)
        Me.Controls.Add(Me.grpReasons)
        Me.Controls.Add(Me.uccEndDate)
        Me.Controls.Add(Me.lblStartDateDisplay)
        Me.Controls.Add(Me.lblEndDate)
        Me.Controls.Add(Me.lblStartDate)
        Me.Controls.Add(Me.btnClose)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmProbation"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "frmProbation"
        CType(Me.uccEndDate, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpReasons.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
