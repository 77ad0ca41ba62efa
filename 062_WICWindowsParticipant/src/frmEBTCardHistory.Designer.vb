<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEBTCardHistory
    Inherits DRALENIA.BPDS.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents lblHHID As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents lblCardHolder As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    Public WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents btnViewSignature As System.Windows.Forms.Button
    Friend WithEvents gbCardHistory As System.Windows.Forms.GroupBox
    Friend WithEvents dgvCardHistory As System.Windows.Forms.DataGridView
    Friend WithEvents colDate As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colCardNumber As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colStatus As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colPrimary As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents btnClose As System.Windows.Forms.Button
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.lblHHID = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.lblCardHolder = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.btnClose = New System.Windows.Forms.Button
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.btnViewSignature = New System.Windows.Forms.Button
        Me.gbCardHistory = New System.Windows.Forms.GroupBox
        Me.dgvCardHistory = New System.Windows.Forms.DataGridView
        Me.colPrimary = New System.Windows.Forms.DataGridViewCheckBoxColumn
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colDate = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colCardNumber = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colStatus = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.gbCardHistory.SuspendLayout()
        CType(Me.dgvCardHistory, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblHHID
        '
        Me.lblHHID.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHHID.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblHHID.Location = New System.Drawing.Point(115, 9)
        Me.lblHHID.Name = "lblHHID"
        Me.lblHHID.Size = New System.Drawing.Size(174, 23)
        Me.lblHHID.TabIndex = 5
        Me.lblHHID.Text = "EBT Household ID"
        Me.lblHHID.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(4, 9)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(103, 23)
        Me.Label6.TabIndex = 4
        Me.Label6.Text = "Household ID"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblCardHolder
        '
        Me.lblCardHolder.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCardHolder.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblCardHolder.Location = New System.Drawing.Point(115, 36)
        Me.lblCardHolder.Name = "lblCardHolder"
        Me.lblCardHolder.Size = New System.Drawing.Size(304, 23)
        Me.lblCardHolder.TabIndex = 7
        Me.lblCardHolder.Text = "EBT Cardholder"
        Me.lblCardHolder.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(4, 36)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(103, 23)
        Me.Label8.TabIndex = 6
        Me.Label8.Text = "Primary Cardholder"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnClose
        '
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnClose.Location = New System.Drawing.Point(328, 272)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(75, 23)
        Me.btnClose.TabIndex = 9
        Me.btnClose.Text = "Close"
        '
        'btnViewSignature
        '
        Me.btnViewSignature.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnViewSignature.Location = New System.Drawing.Point(225, 272)
        Me.btnViewSignature.Name = "btnViewSignature"
        Me.btnViewSignature.Size = New System.Drawing.Size(94, 23)
        Me.btnViewSignature.TabIndex = 11
        Me.btnViewSignature.Text = "&View Signature"
        '
        'gbCardHistory
        '
        Me.gbCardHistory.Controls.Add(Me.dgvCardHistory)
        Me.gbCardHistory.Location = New System.Drawing.Point(9, 67)
        Me.gbCardHistory.Name = "gbCardHistory"
        Me.gbCardHistory.Size = New System.Drawing.Size(410, 196)
        Me.gbCardHistory.TabIndex = 12
        Me.gbCardHistory.TabStop = False
        Me.gbCardHistory.Text = "Card History"
        '
        'dgvCardHistory
        '
        Me.dgvCardHistory.AllowUserToAddRows = False
        Me.dgvCardHistory.AllowUserToDeleteRows = False
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvCardHistory.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.dgvCardHistory.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvCardHistory.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colDate, Me.colCardNumber, Me.colStatus, Me.colPrimary})
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvCardHistory.DefaultCellStyle = DataGridViewCellStyle2
        Me.dgvCardHistory.Location = New System.Drawing.Point(10, 19)
        Me.dgvCardHistory.Name = "dgvCardHistory"
        Me.dgvCardHistory.ReadOnly = True
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvCardHistory.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.dgvCardHistory.RowHeadersVisible = False
        Me.dgvCardHistory.Size = New System.Drawing.Size(390, 168)
        Me.dgvCardHistory.TabIndex = 10
        '
        'colPrimary
        '
        Me.colPrimary.DataPropertyName = "PrimaryAltIndicator"
        Me.colPrimary.FalseValue = "False"
        Me.colPrimary.HeaderText = "Primary?"
        Me.colPrimary.Name = "colPrimary"
        Me.colPrimary.ReadOnly = True
        Me.colPrimary.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.colPrimary.TrueValue = "True"
        Me.colPrimary.Width = 60
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.DataPropertyName = "CardActionChangeDate"
        Me.DataGridViewTextBoxColumn1.HeaderText = "Date"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.Width = 80
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.DataPropertyName = "CardNumber"
        Me.DataGridViewTextBoxColumn2.HeaderText = "Card Number"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.Width = 125
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.DataPropertyName = "CardStatus"
        Me.DataGridViewTextBoxColumn3.HeaderText = "Status"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        '
        'colDate
        '
        Me.colDate.DataPropertyName = "CardActionChangeDate"
        Me.colDate.HeaderText = "Date"
        Me.colDate.Name = "colDate"
        Me.colDate.ReadOnly = True
        Me.colDate.Width = 80
        '
        'colCardNumber
        '
        Me.colCardNumber.DataPropertyName = "CardNumber"
        Me.colCardNumber.HeaderText = "Card Number"
        Me.colCardNumber.Name = "colCardNumber"
        Me.colCardNumber.ReadOnly = True
        Me.colCardNumber.Width = 125
        '
        'colStatus
        '
        Me.colStatus.DataPropertyName = "CardStatus"
        Me.colStatus.HeaderText = "Status"
        Me.colStatus.Name = "colStatus"
        Me.colStatus.ReadOnly = True
        '
        'frmEBTCardHistory
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(428, 305)
        Me.Controls.Add(Me.gbCardHistory)
        Me.Controls.Add(Me.btnViewSignature)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.lblCardHolder)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.lblHHID)
        Me.Controls.Add(Me.Label6)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmEBTCardHistory"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "ETB Card History"
        Me.gbCardHistory.ResumeLayout(False)
        CType(Me.dgvCardHistory, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
