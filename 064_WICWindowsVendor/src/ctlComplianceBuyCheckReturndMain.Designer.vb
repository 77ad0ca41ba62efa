<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctlComplianceBuyCheckReturndMain
    Inherits AppWizUserControlBase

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
        Me.grpSelectBenefit = New System.Windows.Forms.GroupBox()
        Me.dgvbenefits = New System.Windows.Forms.DataGridView()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtComments = New System.Windows.Forms.TextBox()
        Me.grpSelectBenefit.SuspendLayout()
        CType(Me.dgvbenefits, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'grpSelectBenefit
        '
        Me.grpSelectBenefit.Controls.Add(Me.dgvbenefits)
        Me.grpSelectBenefit.Location = New System.Drawing.Point(19, 5)
        Me.grpSelectBenefit.Name = "grpSelectBenefit"
        Me.grpSelectBenefit.Size = New System.Drawing.Size(524, 229)
        Me.grpSelectBenefit.TabIndex = 54
        Me.grpSelectBenefit.TabStop = False
        Me.grpSelectBenefit.Text = "Select Benefit"
        '
        'dgvbenefits
        '
        Me.dgvbenefits.BackgroundColor = System.Drawing.SystemColors.Window
        Me.dgvbenefits.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvbenefits.Location = New System.Drawing.Point(6, 19)
        Me.dgvbenefits.Name = "dgvbenefits"
        Me.dgvbenefits.Size = New System.Drawing.Size(512, 204)
        Me.dgvbenefits.TabIndex = 51
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(20, 247)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(56, 13)
        Me.Label3.TabIndex = 53
        Me.Label3.Text = "Comments"
        '
        'txtComments
        '
        Me.txtComments.Location = New System.Drawing.Point(19, 263)
        Me.txtComments.MaxLength = 4000
        Me.txtComments.Multiline = True
        Me.txtComments.Name = "txtComments"
        Me.txtComments.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtComments.Size = New System.Drawing.Size(524, 133)
        Me.txtComments.TabIndex = 52
        '
        'ctlComplianceBuyCheckReturndMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.grpSelectBenefit)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtComments)
        Me.Name = "ctlComplianceBuyCheckReturndMain"
        Me.Size = New System.Drawing.Size(562, 416)
        Me.grpSelectBenefit.ResumeLayout(False)
        CType(Me.dgvbenefits, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents grpSelectBenefit As System.Windows.Forms.GroupBox
    Friend WithEvents dgvbenefits As System.Windows.Forms.DataGridView
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtComments As System.Windows.Forms.TextBox

End Class
