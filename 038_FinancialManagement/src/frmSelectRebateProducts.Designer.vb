Imports System.Resources

Partial Class frmSelectRebateProducts
	Inherits DRALENIA.BPDS.Windows.Forms.Form

	'Form overrides dispose to clean up the component list.
	Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
		If disposing AndAlso components IsNot Nothing Then
			components.Dispose()
		End If
		MyBase.Dispose(disposing)
	End Sub

	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer

	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> _
	Private Sub InitializeComponent()
		Dim resources As ResourceManager = New ResourceManager(GetType(frmSelectRebateProducts))
		Me.grpSelectRebateProducts = New System.Windows.Forms.GroupBox()
		Me.dgSelectRebateProducts = New WIC.Windows.Common.DataGrid()
		Me.btnSelect = New System.Windows.Forms.Button()
		Me.btnDeselect = New System.Windows.Forms.Button()
		Me.btnClose = New System.Windows.Forms.Button()
		Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
		Me.grpSelectRebateProducts.SuspendLayout()
		CType(Me.dgSelectRebateProducts, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		'
		'grpSelectRebateProducts
		'
		Me.grpSelectRebateProducts.Controls.Add(Me.dgSelectRebateProducts)
		Me.grpSelectRebateProducts.Location = New System.Drawing.Point(8, 12)
		Me.grpSelectRebateProducts.Name = "grpSelectRebateProducts"
		Me.grpSelectRebateProducts.Size = New System.Drawing.Size(588, 456)
		Me.grpSelectRebateProducts.TabIndex = 0
		Me.grpSelectRebateProducts.TabStop = False
		'
		'dgSelectRebateProducts
		'
		Me.dgSelectRebateProducts.AllowNavigation = false
		Me.dgSelectRebateProducts.AllowSorting = false
		Me.dgSelectRebateProducts.BackgroundColor = System.Drawing.SystemColors.Window
		Me.dgSelectRebateProducts.CaptionVisible = false
		Me.dgSelectRebateProducts.DataMember = ""
		Me.dgSelectRebateProducts.HeaderForeColor = System.Drawing.SystemColors.ControlText
		Me.dgSelectRebateProducts.Location = New System.Drawing.Point(10, 16)
		Me.dgSelectRebateProducts.Mode = WIC.Windows.Common.SelectionMode.MultiSelect
		Me.dgSelectRebateProducts.Name = "dgSelectRebateProducts"
		Me.dgSelectRebateProducts.ReadOnly = true
		Me.dgSelectRebateProducts.RowHeadersVisible = false
		Me.dgSelectRebateProducts.Size = New System.Drawing.Size(568, 432)
		Me.dgSelectRebateProducts.TabIndex = 0
		'
		'btnSelect
		'
		Me.btnSelect.FlatStyle = System.Windows.Forms.FlatStyle.System
		Me.btnSelect.Location = New System.Drawing.Point(358, 484)
		Me.btnSelect.Name = "btnSelect"
		Me.btnSelect.TabIndex = 1
		Me.btnSelect.Text = "S&elect"
		'
		'btnDeselect
		'
		Me.btnDeselect.FlatStyle = System.Windows.Forms.FlatStyle.System
		Me.btnDeselect.Location = New System.Drawing.Point(440, 484)
		Me.btnDeselect.Name = "btnDeselect"
		Me.btnDeselect.TabIndex = 2
		Me.btnDeselect.Text = "&Deselect"
		'
		'btnClose
		'
		Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
		Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.System
		Me.btnClose.Location = New System.Drawing.Point(522, 484)
		Me.btnClose.Name = "btnClose"
		Me.btnClose.TabIndex = 3
		Me.btnClose.Text = "Close"
		'
		'frmSelectRebateProducts
		'
		Me.AcceptButton = Me.btnClose
		Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
		Me.CancelButton = Me.btnClose
		Me.ClientSize = New System.Drawing.Size(604, 513)
		Me.Controls.Add(Me.btnClose)
		Me.Controls.Add(Me.btnDeselect)
		Me.Controls.Add(Me.btnSelect)
		Me.Controls.Add(Me.grpSelectRebateProducts)
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
		Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
		Me.HelpProvider1.SetHelpKeyword(Me, "FinMgt\Select_Rebate_Products_SCREEN.htm")
		Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.MaximizeBox = false
		Me.MinimizeBox = false
		Me.Name = "frmSelectRebateProducts"
		Me.HelpProvider1.SetShowHelp(Me, true)
		Me.ShowInTaskbar = false
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
		Me.Text = "Select Rebate Products"
		Me.grpSelectRebateProducts.ResumeLayout(false)
		CType(Me.dgSelectRebateProducts, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(false)

	End Sub
	Friend WithEvents grpSelectRebateProducts As System.Windows.Forms.GroupBox
	Friend WithEvents dgSelectRebateProducts As WIC.Windows.Common.DataGrid
	Friend WithEvents btnSelect As System.Windows.Forms.Button
	Friend WithEvents btnDeselect As System.Windows.Forms.Button
	Friend WithEvents btnClose As System.Windows.Forms.Button
	Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
End Class
