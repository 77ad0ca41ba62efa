<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmBankReconcile
    Inherits DRALENIA.BPDS.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents txtReconFile As System.Windows.Forms.RichTextBox
    Friend WithEvents pnlTableLayout As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents pnlButton As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents btnClose As System.Windows.Forms.Button

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.txtReconFile = New System.Windows.Forms.RichTextBox
        Me.btnClose = New System.Windows.Forms.Button
        Me.pnlTableLayout = New System.Windows.Forms.TableLayoutPanel
        Me.pnlButton = New System.Windows.Forms.FlowLayoutPanel
        Me.pnlTableLayout.SuspendLayout()
        Me.pnlButton.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtReconFile
        '
        Me.txtReconFile.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtReconFile.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtReconFile.Location = New System.Drawing.Point(3, 3)
        Me.txtReconFile.Name = "txtReconFile"
        Me.txtReconFile.Size = New System.Drawing.Size(738, 420)
        Me.txtReconFile.TabIndex = 0
        Me.txtReconFile.Text = ""
        Me.txtReconFile.WordWrap = False
        '
        'btnClose
        '
        Me.btnClose.Location = New System.Drawing.Point(660, 3)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(75, 23)
        Me.btnClose.TabIndex = 1
        Me.btnClose.Text = "Close"
        '
        'pnlTableLayout
        '
        Me.pnlTableLayout.ColumnCount = 1
        Me.pnlTableLayout.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.pnlTableLayout.Controls.Add(Me.pnlButton, 0, 1)
        Me.pnlTableLayout.Controls.Add(Me.txtReconFile, 0, 0)
        Me.pnlTableLayout.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlTableLayout.Location = New System.Drawing.Point(0, 0)
        Me.pnlTableLayout.Name = "pnlTableLayout"
        Me.pnlTableLayout.RowCount = 2
        Me.pnlTableLayout.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.pnlTableLayout.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 40.0!))
        Me.pnlTableLayout.Size = New System.Drawing.Size(744, 466)
        Me.pnlTableLayout.TabIndex = 2
        '
        'pnlButton
        '
        Me.pnlButton.Controls.Add(Me.btnClose)
        Me.pnlButton.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlButton.FlowDirection = System.Windows.Forms.FlowDirection.RightToLeft
        Me.pnlButton.Location = New System.Drawing.Point(3, 429)
        Me.pnlButton.Name = "pnlButton"
        Me.pnlButton.Size = New System.Drawing.Size(738, 34)
        Me.pnlButton.TabIndex = 0
        '
        'frmBankReconcile
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(744, 466)
        Me.Controls.Add(Me.pnlTableLayout)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmBankReconcile"
        Me.Text = "Bank Reconciliation Report"
        Me.pnlTableLayout.ResumeLayout(False)
        Me.pnlButton.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
