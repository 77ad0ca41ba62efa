<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmFundsList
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
    Friend WithEvents grpFinancialAccountsList As System.Windows.Forms.GroupBox
    Friend WithEvents btnAdd As System.Windows.Forms.Button
    Friend WithEvents btnEdit As System.Windows.Forms.Button
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents btnDetails As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents dgFundsList As WIC.Windows.Common.DataGrid
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmFundsList))
        Me.grpFinancialAccountsList = New System.Windows.Forms.GroupBox
        Me.btnDetails = New System.Windows.Forms.Button
        Me.btnDelete = New System.Windows.Forms.Button
        Me.btnEdit = New System.Windows.Forms.Button
        Me.btnAdd = New System.Windows.Forms.Button
        Me.dgFundsList = New WIC.Windows.Common.DataGrid
        Me.btnClose = New System.Windows.Forms.Button
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.grpFinancialAccountsList.SuspendLayout()
        CType(Me.dgFundsList, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'grpFinancialAccountsList
        '
        Me.grpFinancialAccountsList.Controls.Add(Me.btnDetails)
        Me.grpFinancialAccountsList.Controls.Add(Me.btnDelete)
        Me.grpFinancialAccountsList.Controls.Add(Me.btnEdit)
        Me.grpFinancialAccountsList.Controls.Add(Me.btnAdd)
        Me.grpFinancialAccountsList.Controls.Add(Me.dgFundsList)
        Me.grpFinancialAccountsList.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpFinancialAccountsList.Location = New System.Drawing.Point(8, 12)
        Me.grpFinancialAccountsList.Name = "grpFinancialAccountsList"
        Me.grpFinancialAccountsList.Size = New System.Drawing.Size(728, 432)
        Me.grpFinancialAccountsList.TabIndex = 0
        Me.grpFinancialAccountsList.TabStop = False
        '
        'btnDetails
        '
        Me.btnDetails.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnDetails.Location = New System.Drawing.Point(644, 400)
        Me.btnDetails.Name = "btnDetails"
        Me.btnDetails.TabIndex = 4
        Me.btnDetails.Text = "De&tails"
        '
        'btnDelete
        '
        Me.btnDelete.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnDelete.Location = New System.Drawing.Point(563, 400)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.TabIndex = 3
        Me.btnDelete.Text = "&Delete"
        '
        'btnEdit
        '
        Me.btnEdit.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnEdit.Location = New System.Drawing.Point(482, 400)
        Me.btnEdit.Name = "btnEdit"
        Me.btnEdit.TabIndex = 2
        Me.btnEdit.Text = "&Edit"
        '
        'btnAdd
        '
        Me.btnAdd.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnAdd.Location = New System.Drawing.Point(402, 400)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.TabIndex = 1
        Me.btnAdd.Text = "&Add"
        '
        'dgFundsList
        '
        Me.dgFundsList.AllowNavigation = False
        Me.dgFundsList.AllowSorting = False
        Me.dgFundsList.BackgroundColor = System.Drawing.SystemColors.Window
        Me.dgFundsList.CaptionVisible = False
        Me.dgFundsList.DataMember = ""
        Me.dgFundsList.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.dgFundsList.Location = New System.Drawing.Point(7, 16)
        Me.dgFundsList.Mode = WIC.Windows.Common.SelectionMode.SingleSelect
        Me.dgFundsList.Name = "dgFundsList"
        Me.dgFundsList.ReadOnly = True
        Me.dgFundsList.RowHeadersVisible = False
        Me.dgFundsList.Size = New System.Drawing.Size(712, 376)
        Me.dgFundsList.TabIndex = 0
        '
        'btnClose
        '
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnClose.Location = New System.Drawing.Point(661, 460)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.TabIndex = 1
        Me.btnClose.Text = "Close"
        '
        'frmFundsList
        '
        Me.AcceptButton = Me.btnClose
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(742, 489)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.grpFinancialAccountsList)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.HelpProvider1.SetHelpKeyword(Me, "FinMgt\Funds_List_SCREEN.htm")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmFundsList"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Funds List"
        Me.grpFinancialAccountsList.ResumeLayout(False)
        CType(Me.dgFundsList, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
