Option Strict Off
Option Explicit On 
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>  _
Partial Class frmFoodInstrumentItems
   Inherits DRALENIA.BPDS.Windows.Forms.Form

'Form overrides dispose to clean up the component list.
<System.Diagnostics.DebuggerNonUserCode()>  _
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

Friend WithEvents lblSerialNumber As System.Windows.Forms.Label
Friend WithEvents lblSerialNumberText As System.Windows.Forms.Label
Friend WithEvents grpFoodItems As System.Windows.Forms.GroupBox
   Friend WithEvents dgFoodItems As WIC.Windows.Common.DataGrid
Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
Friend WithEvents btnClose As System.Windows.Forms.Button
'NOTE: The following procedure is required by the Windows Form Designer
'It can be modified using the Windows Form Designer.  
'Do not modify it using the code editor.
<System.Diagnostics.DebuggerStepThrough()>  _
Private Sub InitializeComponent()
       Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmFoodInstrumentItems))
       Me.grpFoodItems = New System.Windows.Forms.GroupBox
       Me.dgFoodItems = New WIC.Windows.Common.DataGrid
       Me.btnClose = New System.Windows.Forms.Button
       Me.lblSerialNumber = New System.Windows.Forms.Label
       Me.lblSerialNumberText = New System.Windows.Forms.Label
       Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
       Me.grpFoodItems.SuspendLayout()
       CType(Me.dgFoodItems, System.ComponentModel.ISupportInitialize).BeginInit()
       Me.SuspendLayout()
       '
       'grpFoodItems
       '
       Me.grpFoodItems.Controls.Add(Me.dgFoodItems)
       Me.grpFoodItems.FlatStyle = System.Windows.Forms.FlatStyle.System
       Me.grpFoodItems.Location = New System.Drawing.Point(8, 36)
       Me.grpFoodItems.Name = "grpFoodItems"
       Me.grpFoodItems.Size = New System.Drawing.Size(416, 132)
       Me.grpFoodItems.TabIndex = 1
       Me.grpFoodItems.TabStop = False
       Me.grpFoodItems.Text = "Food Items"
       '
       'dgFoodItems
       '
       Me.dgFoodItems.AllowNavigation = False
       Me.dgFoodItems.BackgroundColor = System.Drawing.SystemColors.Window
       Me.dgFoodItems.CaptionVisible = False
       Me.dgFoodItems.DataMember = ""
       Me.dgFoodItems.Dock = System.Windows.Forms.DockStyle.Fill
       Me.dgFoodItems.HeaderForeColor = System.Drawing.SystemColors.ControlText
       Me.dgFoodItems.Location = New System.Drawing.Point(3, 16)
       Me.dgFoodItems.Mode = WIC.Windows.Common.SelectionMode.FullRowSelect
       Me.dgFoodItems.Name = "dgFoodItems"
       Me.dgFoodItems.ReadOnly = True
       Me.dgFoodItems.RowHeadersVisible = False
       Me.dgFoodItems.Size = New System.Drawing.Size(410, 113)
       Me.dgFoodItems.TabIndex = 2
       '
       'btnClose
       '
       Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
       Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.System
       Me.btnClose.Location = New System.Drawing.Point(352, 186)
       Me.btnClose.Name = "btnClose"
       Me.btnClose.Size = New System.Drawing.Size(72, 23)
       Me.btnClose.TabIndex = 3
       Me.btnClose.Text = "Close"
       '
       'lblSerialNumber
       '
       Me.lblSerialNumber.Location = New System.Drawing.Point(12, 10)
       Me.lblSerialNumber.Name = "lblSerialNumber"
       Me.lblSerialNumber.Size = New System.Drawing.Size(85, 20)
       Me.lblSerialNumber.TabIndex = 0
       Me.lblSerialNumber.Text = "Benefit Number"
       Me.lblSerialNumber.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
       '
       'lblSerialNumberText
       '
       Me.lblSerialNumberText.ForeColor = System.Drawing.SystemColors.Highlight
       Me.lblSerialNumberText.Location = New System.Drawing.Point(103, 11)
       Me.lblSerialNumberText.Name = "lblSerialNumberText"
       Me.lblSerialNumberText.Size = New System.Drawing.Size(72, 20)
       Me.lblSerialNumberText.TabIndex = 0
       Me.lblSerialNumberText.Text = "00655823"
       Me.lblSerialNumberText.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
       '
       'frmFoodInstrumentItems
       '
       Me.AcceptButton = Me.btnClose
       Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
       Me.CancelButton = Me.btnClose
       Me.ClientSize = New System.Drawing.Size(430, 219)
       Me.Controls.Add(Me.lblSerialNumberText)
       Me.Controls.Add(Me.lblSerialNumber)
       Me.Controls.Add(Me.btnClose)
       Me.Controls.Add(Me.grpFoodItems)
       Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
       Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
       Me.MaximizeBox = False
       Me.MinimizeBox = False
       Me.Name = "frmFoodInstrumentItems"
       Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
       Me.Text = "Food Instrument Items"
       Me.grpFoodItems.ResumeLayout(False)
       CType(Me.dgFoodItems, System.ComponentModel.ISupportInitialize).EndInit()
       Me.ResumeLayout(False)

   End Sub

End Class
