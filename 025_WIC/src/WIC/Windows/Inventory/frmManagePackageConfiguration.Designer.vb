Option Strict Off
Option Explicit On

Namespace WIC.Windows.Inventory
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmManagePackageConfiguration
#Region "Windows Form Designer generated code "
	Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
	'Form overrides dispose to clean up the component list.
	Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(Disposing)
	End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	Friend WithEvents btnAdd As System.Windows.Forms.Button
	Friend WithEvents btnEdit As System.Windows.Forms.Button
	Friend WithEvents btnDelete As System.Windows.Forms.Button
	Friend WithEvents btnClose As System.Windows.Forms.Button
	Friend WithEvents dgManagePackaging As WIC.Windows.Common.DataGrid
	Friend WithEvents lblProductText As System.Windows.Forms.Label
	Friend WithEvents lblProductValue As System.Windows.Forms.Label
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.dgManagePackaging = New WIC.Windows.Common.DataGrid
        Me.btnAdd = New System.Windows.Forms.Button
        Me.btnEdit = New System.Windows.Forms.Button
        Me.btnDelete = New System.Windows.Forms.Button
        Me.btnClose = New System.Windows.Forms.Button
        Me.lblProductText = New System.Windows.Forms.Label
        Me.lblProductValue = New System.Windows.Forms.Label
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        CType(Me.dgManagePackaging, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'dgManagePackaging
        '
        CType(Me.dgManagePackaging, System.Windows.Forms.DataGrid).BackgroundColor = System.Drawing.SystemColors.Window
        CType(Me.dgManagePackaging, System.Windows.Forms.DataGrid).CaptionVisible = False
        CType(Me.dgManagePackaging, System.Windows.Forms.DataGrid).DataMember = ""
        CType(Me.dgManagePackaging, System.Windows.Forms.DataGrid).HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.dgManagePackaging.Location = New System.Drawing.Point(8, 40)
        Me.dgManagePackaging.Mode = WIC.Windows.Common.SelectionMode.MultiRowSelect
        Me.dgManagePackaging.Name = "dgManagePackaging"
        Me.dgManagePackaging.Size = New System.Drawing.Size(528, 232)
        Me.dgManagePackaging.TabIndex = 0
        '
        'btnAdd
        '
        Me.btnAdd.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnAdd.Location = New System.Drawing.Point(16, 283)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.TabIndex = 1
        Me.btnAdd.Text = "&Add"
        '
        'btnEdit
        '
        Me.btnEdit.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnEdit.Location = New System.Drawing.Point(112, 283)
        Me.btnEdit.Name = "btnEdit"
        Me.btnEdit.TabIndex = 2
        Me.btnEdit.Text = "&Edit"
        '
        'btnDelete
        '
        Me.btnDelete.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnDelete.Location = New System.Drawing.Point(208, 283)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.TabIndex = 3
        Me.btnDelete.Text = "&Delete"
        '
        'btnClose
        '
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnClose.Location = New System.Drawing.Point(456, 283)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.TabIndex = 4
        Me.btnClose.Text = "Close"
        '
        'lblProductText
        '
        Me.lblProductText.Location = New System.Drawing.Point(6, 12)
        Me.lblProductText.Name = "lblProductText"
        Me.lblProductText.Size = New System.Drawing.Size(48, 16)
        Me.lblProductText.TabIndex = 5
        Me.lblProductText.Text = "Product"
        Me.lblProductText.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblProductValue
        '
        Me.lblProductValue.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblProductValue.Location = New System.Drawing.Point(65, 12)
        Me.lblProductValue.Name = "lblProductValue"
        Me.lblProductValue.Size = New System.Drawing.Size(464, 16)
        Me.lblProductValue.TabIndex = 6
        '
        'frmManagePackageConfiguration
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(552, 318)
        Me.Controls.Add(Me.lblProductValue)
        Me.Controls.Add(Me.lblProductText)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnDelete)
        Me.Controls.Add(Me.btnEdit)
        Me.Controls.Add(Me.btnAdd)
        Me.Controls.Add(Me.dgManagePackaging)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.HelpProvider1.SetHelpKeyword(Me, "SO\Manage_Packaging_Configurations_SCREEN.htm")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmManagePackageConfiguration"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Manage Packaging Configurations"
        CType(Me.dgManagePackaging, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
#End Region
End Class
End Namespace
