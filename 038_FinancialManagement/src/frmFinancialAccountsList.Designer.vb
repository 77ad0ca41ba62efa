Partial Class frmFinancialAccountsList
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
    Friend WithEvents grpFinancialAccountsList As System.Windows.Forms.GroupBox
    Friend WithEvents dgFinancialAccountsList As WIC.Windows.Common.DataGrid
    Friend WithEvents btnAdd As System.Windows.Forms.Button
    Friend WithEvents btnEdit As System.Windows.Forms.Button
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents btnDetails As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.grpFinancialAccountsList = New System.Windows.Forms.GroupBox
        Me.btnDetails = New System.Windows.Forms.Button
        Me.btnDelete = New System.Windows.Forms.Button
        Me.btnEdit = New System.Windows.Forms.Button
        Me.btnAdd = New System.Windows.Forms.Button
        Me.dgFinancialAccountsList = New WIC.Windows.Common.DataGrid
        Me.btnClose = New System.Windows.Forms.Button
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.grpFinancialAccountsList.SuspendLayout()
        CType(Me.dgFinancialAccountsList, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'grpFinancialAccountsList
        '
        Me.grpFinancialAccountsList.Controls.Add(Me.btnDetails)
        Me.grpFinancialAccountsList.Controls.Add(Me.btnDelete)
        Me.grpFinancialAccountsList.Controls.Add(Me.btnEdit)
        Me.grpFinancialAccountsList.Controls.Add(Me.btnAdd)
        Me.grpFinancialAccountsList.Controls.Add(Me.dgFinancialAccountsList)
        Me.grpFinancialAccountsList.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpFinancialAccountsList.Location = New System.Drawing.Point(8, 12)
        Me.grpFinancialAccountsList.Name = "grpFinancialAccountsList"
        Me.grpFinancialAccountsList.Size = New System.Drawing.Size(672, 432)
        Me.grpFinancialAccountsList.TabIndex = 0
        Me.grpFinancialAccountsList.TabStop = False
        '
        'btnDetails
        '
        Me.btnDetails.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnDetails.Location = New System.Drawing.Point(589, 400)
        Me.btnDetails.Name = "btnDetails"
        Me.btnDetails.TabIndex = 5
        Me.btnDetails.Text = "De&tails"
        '
        'btnDelete
        '
        Me.btnDelete.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnDelete.Location = New System.Drawing.Point(502, 400)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.TabIndex = 4
        Me.btnDelete.Text = "&Delete"
        '
        'btnEdit
        '
        Me.btnEdit.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnEdit.Location = New System.Drawing.Point(414, 400)
        Me.btnEdit.Name = "btnEdit"
        Me.btnEdit.TabIndex = 3
        Me.btnEdit.Text = "&Edit"
        '
        'btnAdd
        '
        Me.btnAdd.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnAdd.Location = New System.Drawing.Point(328, 400)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.TabIndex = 2
        Me.btnAdd.Text = "&Add"
        '
        'dgFinancialAccountsList
        '
        Me.dgFinancialAccountsList.AllowNavigation = False
        Me.dgFinancialAccountsList.AllowSorting = False
        Me.dgFinancialAccountsList.BackgroundColor = System.Drawing.Color.White
        Me.dgFinancialAccountsList.CaptionVisible = False
        Me.dgFinancialAccountsList.DataMember = ""
        Me.dgFinancialAccountsList.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.dgFinancialAccountsList.Location = New System.Drawing.Point(8, 16)
        Me.dgFinancialAccountsList.Mode = CType(0, WIC.Windows.Common.SelectionMode)
        Me.dgFinancialAccountsList.Name = "dgFinancialAccountsList"
        Me.dgFinancialAccountsList.ReadOnly = True
        Me.dgFinancialAccountsList.RowHeadersVisible = False
        Me.dgFinancialAccountsList.Size = New System.Drawing.Size(656, 376)
        Me.dgFinancialAccountsList.TabIndex = 1
        Me.dgFinancialAccountsList.Tag = "AccountsList"
        '
        'btnClose
        '
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnClose.Location = New System.Drawing.Point(604, 460)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.TabIndex = 6
        Me.btnClose.Text = "Close"
        '
        'frmFinancialAccountsList
        '
        Me.AcceptButton = Me.btnClose
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(688, 489)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.grpFinancialAccountsList)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.HelpProvider1.SetHelpKeyword(Me, "FinMgt\Financial_Accounts_List_SCREEN.htm")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmFinancialAccountsList"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = frmFinancialAccountsList.Title
        Me.grpFinancialAccountsList.ResumeLayout(False)
        CType(Me.dgFinancialAccountsList, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
