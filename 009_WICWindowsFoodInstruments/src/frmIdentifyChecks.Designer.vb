Partial Public Class frmIdentifyChecks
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
    Friend WithEvents dgChecks As WIC.Windows.Common.DataGrid
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents dgCheckItems As WIC.Windows.Common.DataGrid
    Friend WithEvents gbReprintReason As System.Windows.Forms.GroupBox
    Friend WithEvents rdoLost As System.Windows.Forms.RadioButton
    Friend WithEvents rdoStolen As System.Windows.Forms.RadioButton
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents btnApplyFilter As System.Windows.Forms.Button
    Friend WithEvents rbtnFMStock As System.Windows.Forms.RadioButton
    Friend WithEvents rbtnWICStock As System.Windows.Forms.RadioButton

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.dgChecks = New WIC.Windows.Common.DataGrid
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.dgCheckItems = New WIC.Windows.Common.DataGrid
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.gbReprintReason = New System.Windows.Forms.GroupBox
        Me.rdoStolen = New System.Windows.Forms.RadioButton
        Me.rdoLost = New System.Windows.Forms.RadioButton
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.btnApplyFilter = New System.Windows.Forms.Button
        Me.rbtnFMStock = New System.Windows.Forms.RadioButton
        Me.rbtnWICStock = New System.Windows.Forms.RadioButton
        CType(Me.dgChecks, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.dgCheckItems, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbReprintReason.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.SuspendLayout()
        '
        'dgChecks
        '
        Me.dgChecks.AllowNavigation = False
        Me.dgChecks.BackgroundColor = System.Drawing.SystemColors.Window
        Me.dgChecks.CaptionVisible = False
        Me.dgChecks.DataMember = ""
        Me.dgChecks.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.dgChecks.Location = New System.Drawing.Point(8, 24)
        Me.dgChecks.Mode = WIC.Windows.Common.SelectionMode.SingleSelect
        Me.dgChecks.Name = "dgChecks"
        Me.dgChecks.Size = New System.Drawing.Size(712, 200)
        Me.dgChecks.TabIndex = 0
        Me.dgChecks.Tag = "Benefits"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.dgChecks)
        Me.GroupBox1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox1.Location = New System.Drawing.Point(16, 102)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(728, 232)
        Me.GroupBox1.TabIndex = 9
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Select Benefits"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.dgCheckItems)
        Me.GroupBox2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox2.Location = New System.Drawing.Point(24, 352)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(520, 176)
        Me.GroupBox2.TabIndex = 10
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Food Items on Currently Selected Benefit"
        '
        'dgCheckItems
        '
        Me.dgCheckItems.BackgroundColor = System.Drawing.SystemColors.Window
        Me.dgCheckItems.CaptionVisible = False
        Me.dgCheckItems.DataMember = ""
        Me.dgCheckItems.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.dgCheckItems.Location = New System.Drawing.Point(8, 24)
        Me.dgCheckItems.Mode = WIC.Windows.Common.SelectionMode.SingleSelect
        Me.dgCheckItems.Name = "dgCheckItems"
        Me.dgCheckItems.ReadOnly = True
        Me.dgCheckItems.RowHeadersVisible = False
        Me.dgCheckItems.Size = New System.Drawing.Size(496, 144)
        Me.dgCheckItems.TabIndex = 1
        '
        'btnOK
        '
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.Location = New System.Drawing.Point(576, 504)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 4
        Me.btnOK.Text = "OK"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(664, 504)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 5
        Me.btnCancel.Text = "Cancel"
        '
        'gbReprintReason
        '
        Me.gbReprintReason.Controls.Add(Me.rdoStolen)
        Me.gbReprintReason.Controls.Add(Me.rdoLost)
        Me.gbReprintReason.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.gbReprintReason.Location = New System.Drawing.Point(568, 424)
        Me.gbReprintReason.Name = "gbReprintReason"
        Me.gbReprintReason.Size = New System.Drawing.Size(176, 56)
        Me.gbReprintReason.TabIndex = 11
        Me.gbReprintReason.TabStop = False
        Me.gbReprintReason.Tag = "ReprintReason"
        Me.gbReprintReason.Text = "Reprint Reason"
        '
        'rdoStolen
        '
        Me.rdoStolen.Location = New System.Drawing.Point(80, 24)
        Me.rdoStolen.Name = "rdoStolen"
        Me.rdoStolen.Size = New System.Drawing.Size(64, 24)
        Me.rdoStolen.TabIndex = 3
        Me.rdoStolen.Text = "Stolen"
        '
        'rdoLost
        '
        Me.rdoLost.Location = New System.Drawing.Point(16, 24)
        Me.rdoLost.Name = "rdoLost"
        Me.rdoLost.Size = New System.Drawing.Size(56, 24)
        Me.rdoLost.TabIndex = 2
        Me.rdoLost.Text = "Lost"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.btnApplyFilter)
        Me.GroupBox3.Controls.Add(Me.rbtnFMStock)
        Me.GroupBox3.Controls.Add(Me.rbtnWICStock)
        Me.GroupBox3.Location = New System.Drawing.Point(16, 24)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(728, 56)
        Me.GroupBox3.TabIndex = 19
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Benefit Stock Type"
        '
        'btnApplyFilter
        '
        Me.btnApplyFilter.Enabled = False
        Me.btnApplyFilter.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnApplyFilter.Location = New System.Drawing.Point(288, 19)
        Me.btnApplyFilter.Name = "btnApplyFilter"
        Me.btnApplyFilter.Size = New System.Drawing.Size(75, 23)
        Me.btnApplyFilter.TabIndex = 5
        Me.btnApplyFilter.Text = "Apply Filter"
        '
        'rbtnFMStock
        '
        Me.rbtnFMStock.Enabled = False
        Me.rbtnFMStock.Location = New System.Drawing.Point(120, 22)
        Me.rbtnFMStock.Name = "rbtnFMStock"
        Me.rbtnFMStock.Size = New System.Drawing.Size(120, 16)
        Me.rbtnFMStock.TabIndex = 1
        Me.rbtnFMStock.Text = "Farmers Market"
        '
        'rbtnWICStock
        '
        Me.rbtnWICStock.Checked = True
        Me.rbtnWICStock.Location = New System.Drawing.Point(32, 22)
        Me.rbtnWICStock.Name = "rbtnWICStock"
        Me.rbtnWICStock.Size = New System.Drawing.Size(72, 16)
        Me.rbtnWICStock.TabIndex = 0
        Me.rbtnWICStock.TabStop = True
        Me.rbtnWICStock.Text = "WIC"
        '
        'frmIdentifyChecks
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(754, 544)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.gbReprintReason)
        Me.Controls.Add(Me.GroupBox3)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.HelpProvider1.SetHelpKeyword(Me, "")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmIdentifyChecks"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frmIdentifyChecks"
        CType(Me.dgChecks, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        CType(Me.dgCheckItems, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbReprintReason.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
