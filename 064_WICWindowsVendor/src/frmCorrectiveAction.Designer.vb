<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCorrectiveAction
    Inherits WIC.Windows.Vendor.frmDialogBase

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim CalendarCombo1 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton
        Me.uccActionDate = New WIC.Windows.Common.CalendarControl
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnOK = New System.Windows.Forms.Button
        Me.lblDate = New System.Windows.Forms.Label
        Me.lblCA = New System.Windows.Forms.Label
        Me.cboAction = New System.Windows.Forms.ComboBox
        CType(Me.uccActionDate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'uccActionDate
        '
        Me.uccActionDate.BackColor = System.Drawing.SystemColors.Window
        Me.uccActionDate.DateButtons.Add(CalendarCombo1)
        Me.uccActionDate.Format = "MM/dd/yyyy"
        Me.uccActionDate.Location = New System.Drawing.Point(113, 20)
        Me.uccActionDate.Name = "uccActionDate"
        Me.uccActionDate.NonAutoSizeHeight = 23
        Me.uccActionDate.NullDateLabel = ""
        Me.uccActionDate.Size = New System.Drawing.Size(92, 21)
        Me.uccActionDate.TabIndex = 1
        Me.uccActionDate.Tag = "ActionDate"
        Me.uccActionDate.Value = Nothing
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(197, 98)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 5
        Me.btnCancel.Text = "Cancel"
        '
        'btnOK
        '
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.Location = New System.Drawing.Point(116, 98)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 4
        Me.btnOK.Text = "OK"
        '
        'lblDate
        '
        Me.lblDate.Location = New System.Drawing.Point(53, 20)
        Me.lblDate.Name = "lblDate"
        Me.lblDate.Size = New System.Drawing.Size(54, 23)
        Me.lblDate.TabIndex = 0
        Me.lblDate.Text = "Date"
        Me.lblDate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblCA
        '
        Me.lblCA.Location = New System.Drawing.Point(6, 59)
        Me.lblCA.Name = "lblCA"
        Me.lblCA.Size = New System.Drawing.Size(101, 23)
        Me.lblCA.TabIndex = 2
        Me.lblCA.Text = "Corrective Action"
        Me.lblCA.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboAction
        '
        Me.cboAction.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAction.Location = New System.Drawing.Point(113, 59)
        Me.cboAction.Name = "cboAction"
        Me.cboAction.Size = New System.Drawing.Size(148, 21)
        Me.cboAction.TabIndex = 3
        Me.cboAction.Tag = "Action"
        '
        'frmCorrectiveAction
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(284, 133)
        Me.Controls.Add(Me.cboAction)
        Me.Controls.Add(Me.lblCA)
        Me.Controls.Add(Me.uccActionDate)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.lblDate)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmCorrectiveAction"
        Me.Text = "Corrective Action"
        CType(Me.uccActionDate, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents uccActionDate As WIC.Windows.Common.CalendarControl
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents lblDate As System.Windows.Forms.Label
    Friend WithEvents lblCA As System.Windows.Forms.Label
    Friend WithEvents cboAction As System.Windows.Forms.ComboBox
End Class
