<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCheckLayoutConfiguration
    Inherits DRALENIA.BPDS.Windows.Forms.Form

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
        Me.components = New System.ComponentModel.Container
        Me.lblChecksPerPage = New System.Windows.Forms.Label
        Me.txtChecksPerPage = New System.Windows.Forms.TextBox
        Me.lblCheckHeight = New System.Windows.Forms.Label
        Me.txtCheckHeight = New System.Windows.Forms.TextBox
        Me.lblCheckItemOffset = New System.Windows.Forms.Label
        Me.txtCheckItemOffset = New System.Windows.Forms.TextBox
        Me.chkUseThisLayout = New System.Windows.Forms.CheckBox
        Me.dgvLayoutDetails = New System.Windows.Forms.DataGridView
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        CType(Me.dgvLayoutDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblChecksPerPage
        '
        Me.lblChecksPerPage.AutoSize = True
        Me.lblChecksPerPage.Location = New System.Drawing.Point(12, 15)
        Me.lblChecksPerPage.Name = "lblChecksPerPage"
        Me.lblChecksPerPage.TabIndex = 0
        Me.lblChecksPerPage.Text = "Checks per Page:"
        '
        'txtChecksPerPage
        '
        Me.txtChecksPerPage.MaxLength = 2
        Me.txtChecksPerPage.Location = New System.Drawing.Point(130, 12)
        Me.txtChecksPerPage.Name = "txtChecksPerPage"
        Me.txtChecksPerPage.Size = New System.Drawing.Size(50, 20)
        Me.txtChecksPerPage.TabIndex = 1
        '
        'lblCheckHeight
        '
        Me.lblCheckHeight.AutoSize = True
        Me.lblCheckHeight.Location = New System.Drawing.Point(200, 15)
        Me.lblCheckHeight.Name = "lblCheckHeight"
        Me.lblCheckHeight.TabIndex = 2
        Me.lblCheckHeight.Text = "Check Height:"
        '
        'txtCheckHeight
        '
        Me.txtCheckHeight.MaxLength = 5
        Me.txtCheckHeight.Location = New System.Drawing.Point(290, 12)
        Me.txtCheckHeight.Name = "txtCheckHeight"
        Me.txtCheckHeight.Size = New System.Drawing.Size(60, 20)
        Me.txtCheckHeight.TabIndex = 3
        '
        'lblCheckItemOffset
        '
        Me.lblCheckItemOffset.AutoSize = True
        Me.lblCheckItemOffset.Location = New System.Drawing.Point(370, 15)
        Me.lblCheckItemOffset.Name = "lblCheckItemOffset"
        Me.lblCheckItemOffset.TabIndex = 4
        Me.lblCheckItemOffset.Text = "Check Item Offset:"
        '
        'txtCheckItemOffset
        '
        Me.txtCheckItemOffset.MaxLength = 5
        Me.txtCheckItemOffset.Location = New System.Drawing.Point(480, 12)
        Me.txtCheckItemOffset.Name = "txtCheckItemOffset"
        Me.txtCheckItemOffset.Size = New System.Drawing.Size(60, 20)
        Me.txtCheckItemOffset.TabIndex = 5
        '
        'chkUseThisLayout
        '
        Me.chkUseThisLayout.AutoSize = True
        Me.chkUseThisLayout.Location = New System.Drawing.Point(130, 42)
        Me.chkUseThisLayout.Name = "chkUseThisLayout"
        Me.chkUseThisLayout.TabIndex = 6
        Me.chkUseThisLayout.Text = "Use this check layout when printing checks"
        '
        'dgvLayoutDetails
        '
        Me.dgvLayoutDetails.AllowUserToAddRows = False
        Me.dgvLayoutDetails.AllowUserToDeleteRows = False
        Me.dgvLayoutDetails.RowHeadersVisible = False
        Me.dgvLayoutDetails.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvLayoutDetails.Location = New System.Drawing.Point(12, 70)
        Me.dgvLayoutDetails.Name = "dgvLayoutDetails"
        Me.dgvLayoutDetails.Size = New System.Drawing.Size(640, 300)
        Me.dgvLayoutDetails.TabIndex = 7
        '
        'btnOK
        '
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.Location = New System.Drawing.Point(486, 382)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(80, 23)
        Me.btnOK.TabIndex = 8
        Me.btnOK.Text = "OK"
        '
        'btnCancel
        '
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(572, 382)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(80, 23)
        Me.btnCancel.TabIndex = 9
        Me.btnCancel.Text = "Cancel"
        '
        'frmCheckLayoutConfiguration
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(664, 415)
        Me.Controls.Add(Me.lblChecksPerPage)
        Me.Controls.Add(Me.txtChecksPerPage)
        Me.Controls.Add(Me.lblCheckHeight)
        Me.Controls.Add(Me.txtCheckHeight)
        Me.Controls.Add(Me.lblCheckItemOffset)
        Me.Controls.Add(Me.txtCheckItemOffset)
        Me.Controls.Add(Me.chkUseThisLayout)
        Me.Controls.Add(Me.dgvLayoutDetails)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnCancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HelpProvider1.SetHelpKeyword(Me, "RefUtil\Check_Layout_Configuration_SCREEN.htm")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmCheckLayoutConfiguration"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Check Layout Configuration"
        CType(Me.dgvLayoutDetails, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblChecksPerPage As System.Windows.Forms.Label
    Friend WithEvents txtChecksPerPage As System.Windows.Forms.TextBox
    Friend WithEvents lblCheckHeight As System.Windows.Forms.Label
    Friend WithEvents txtCheckHeight As System.Windows.Forms.TextBox
    Friend WithEvents lblCheckItemOffset As System.Windows.Forms.Label
    Friend WithEvents txtCheckItemOffset As System.Windows.Forms.TextBox
    Friend WithEvents chkUseThisLayout As System.Windows.Forms.CheckBox
    Friend WithEvents dgvLayoutDetails As System.Windows.Forms.DataGridView
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
End Class
