Partial Class frmFoodList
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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    Friend WithEvents btnCancel As System.Windows.Forms.Button
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
		Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
		Dim UltraGridBand1 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("", -1)
		Me.btnCancel = New System.Windows.Forms.Button
		Me.grpFoodPackage2 = New WIC.Windows.Common.GroupBox(Me.components)
		Me.dgFoodPackage = New Infragistics.Win.UltraWinGrid.UltraGrid
		Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
		Me.grpFoodPackage2.SuspendLayout()
		CType(Me.dgFoodPackage, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		'
		'btnCancel
		'
		Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
		Me.btnCancel.Location = New System.Drawing.Point(619, 422)
		Me.btnCancel.Name = "btnCancel"
		Me.btnCancel.Size = New System.Drawing.Size(72, 24)
		Me.btnCancel.TabIndex = 16
		Me.btnCancel.Text = "Close"
		'
		'grpFoodPackage2
		'
		Me.grpFoodPackage2.Controls.Add(Me.dgFoodPackage)
		Me.grpFoodPackage2.FlatStyle = System.Windows.Forms.FlatStyle.System
		Me.grpFoodPackage2.Location = New System.Drawing.Point(8, 12)
		Me.grpFoodPackage2.Name = "grpFoodPackage2"
		Me.grpFoodPackage2.Size = New System.Drawing.Size(683, 398)
		Me.grpFoodPackage2.TabIndex = 3
		Me.grpFoodPackage2.TabStop = False
		Me.grpFoodPackage2.Text = "Food Items"
		'
		'dgFoodPackage
		'
		Me.dgFoodPackage.Cursor = System.Windows.Forms.Cursors.Default
		Appearance2.BackColor = System.Drawing.Color.White
		Me.dgFoodPackage.DisplayLayout.Appearance = Appearance2
		UltraGridBand1.GroupHeadersVisible = False
		UltraGridBand1.Indentation = 0
		UltraGridBand1.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
		UltraGridBand1.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
		Me.dgFoodPackage.DisplayLayout.BandsSerializer.Add(UltraGridBand1)
		Me.dgFoodPackage.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.Inset
		Me.dgFoodPackage.DisplayLayout.MaxColScrollRegions = 1
		Me.dgFoodPackage.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
		Me.dgFoodPackage.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.dgFoodPackage.Location = New System.Drawing.Point(4, 19)
		Me.dgFoodPackage.Name = "dgFoodPackage"
		Me.dgFoodPackage.Size = New System.Drawing.Size(668, 368)
		Me.dgFoodPackage.TabIndex = 4
		Me.dgFoodPackage.Tag = "Ultra"
		Me.dgFoodPackage.UpdateMode = Infragistics.Win.UltraWinGrid.UpdateMode.OnCellChangeOrLostFocus
		Me.dgFoodPackage.UseFlatMode = Infragistics.Win.DefaultableBoolean.[False]
		'
		'frmFoodList
		'
		Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
		Me.CancelButton = Me.btnCancel
		Me.ClientSize = New System.Drawing.Size(698, 458)
		Me.Controls.Add(Me.grpFoodPackage2)
		Me.Controls.Add(Me.btnCancel)
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
		Me.HaloColor = System.Drawing.Color.Red
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "frmFoodList"
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.Text = "Food List"
		Me.grpFoodPackage2.ResumeLayout(False)
		CType(Me.dgFoodPackage, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)

	End Sub
    Friend WithEvents grpFoodPackage2 As WIC.Windows.Common.GroupBox
    Friend WithEvents dgFoodPackage As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider

End Class
