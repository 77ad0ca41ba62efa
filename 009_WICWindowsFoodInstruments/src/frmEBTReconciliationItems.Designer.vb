Partial Class frmEBTReconciliationItems
    Inherits DRALENIA.BPDS.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblSerialNumber As System.Windows.Forms.Label
    Friend WithEvents lblParticipationDate As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents btnRejectsOnly As System.Windows.Forms.Button
    Friend WithEvents btnShowAll As System.Windows.Forms.Button
    Friend WithEvents dgItems As WIC.Windows.Common.DataGrid
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label
        Me.lblSerialNumber = New System.Windows.Forms.Label
        Me.lblParticipationDate = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.dgItems = New WIC.Windows.Common.DataGrid
        Me.btnClose = New System.Windows.Forms.Button
        Me.btnRejectsOnly = New System.Windows.Forms.Button
        Me.btnShowAll = New System.Windows.Forms.Button
        CType(Me.dgItems, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(48, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Serial Number"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblSerialNumber
        '
        Me.lblSerialNumber.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblSerialNumber.Location = New System.Drawing.Point(160, 8)
        Me.lblSerialNumber.Name = "lblSerialNumber"
        Me.lblSerialNumber.TabIndex = 1
        Me.lblSerialNumber.Text = "Serial Number"
        Me.lblSerialNumber.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblParticipationDate
        '
        Me.lblParticipationDate.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblParticipationDate.Location = New System.Drawing.Point(392, 8)
        Me.lblParticipationDate.Name = "lblParticipationDate"
        Me.lblParticipationDate.TabIndex = 3
        Me.lblParticipationDate.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(280, 8)
        Me.Label3.Name = "Label3"
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Participation Date"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'dgItems
        '
        Me.dgItems.AllowNavigation = False
        Me.dgItems.BackgroundColor = System.Drawing.SystemColors.Window
        Me.dgItems.CaptionVisible = False
        Me.dgItems.DataMember = ""
        Me.dgItems.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.dgItems.Location = New System.Drawing.Point(8, 40)
        Me.dgItems.Mode = WIC.Windows.Common.SelectionMode.RowSelect
        Me.dgItems.Name = "dgItems"
        Me.dgItems.RowHeadersVisible = False
        Me.dgItems.Size = New System.Drawing.Size(688, 368)
        Me.dgItems.TabIndex = 4
        '
        'btnClose
        '
        Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnClose.Location = New System.Drawing.Point(608, 424)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.TabIndex = 5
        Me.btnClose.Text = "Close"
        '
        'btnRejectsOnly
        '
        Me.btnRejectsOnly.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnRejectsOnly.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnRejectsOnly.Location = New System.Drawing.Point(496, 424)
        Me.btnRejectsOnly.Name = "btnRejectsOnly"
        Me.btnRejectsOnly.Size = New System.Drawing.Size(104, 23)
        Me.btnRejectsOnly.TabIndex = 6
        Me.btnRejectsOnly.Text = "Show Rejects Only"
        '
        'btnShowAll
        '
        Me.btnShowAll.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnShowAll.Location = New System.Drawing.Point(416, 424)
        Me.btnShowAll.Name = "btnShowAll"
        Me.btnShowAll.TabIndex = 7
        Me.btnShowAll.Text = "Show All"
        '
        'frmEBTReconciliationItems
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(704, 454)
        Me.Controls.Add(Me.btnShowAll)
        Me.Controls.Add(Me.btnRejectsOnly)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.dgItems)
        Me.Controls.Add(Me.lblParticipationDate)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.lblSerialNumber)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmEBTReconciliationItems"
        Me.Text = "EBT Food Instrument Item - Reconciliation Transactions"
        CType(Me.dgItems, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
