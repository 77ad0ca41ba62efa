Partial Class frmNaturalAccountsList
    Inherits DRALENIA.BPDS.Windows.Forms.Form

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer
    Friend WithEvents grpNaturalAccountsList As System.Windows.Forms.GroupBox
    Friend WithEvents btnDetails As System.Windows.Forms.Button
    Friend WithEvents btnEdit As System.Windows.Forms.Button
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents btnAdd As System.Windows.Forms.Button
    Friend WithEvents dgNaturalAccountList As WIC.Windows.Common.DataGrid
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmNaturalAccountsList))
        Me.grpNaturalAccountsList = New System.Windows.Forms.GroupBox
        Me.btnDetails = New System.Windows.Forms.Button
        Me.btnEdit = New System.Windows.Forms.Button
        Me.btnDelete = New System.Windows.Forms.Button
        Me.btnAdd = New System.Windows.Forms.Button
        Me.dgNaturalAccountList = New WIC.Windows.Common.DataGrid
        Me.btnClose = New System.Windows.Forms.Button
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.grpNaturalAccountsList.SuspendLayout()
        CType(Me.dgNaturalAccountList, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'grpNaturalAccountsList
        '
        Me.grpNaturalAccountsList.Controls.Add(Me.btnDetails)
        Me.grpNaturalAccountsList.Controls.Add(Me.btnEdit)
        Me.grpNaturalAccountsList.Controls.Add(Me.btnDelete)
        Me.grpNaturalAccountsList.Controls.Add(Me.btnAdd)
        Me.grpNaturalAccountsList.Controls.Add(Me.dgNaturalAccountList)
        Me.grpNaturalAccountsList.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpNaturalAccountsList.Location = New System.Drawing.Point(8, 12)
        Me.grpNaturalAccountsList.Name = "grpNaturalAccountsList"
        Me.grpNaturalAccountsList.Size = New System.Drawing.Size(728, 480)
        Me.grpNaturalAccountsList.TabIndex = 0
        Me.grpNaturalAccountsList.TabStop = False
        '
        'btnDetails
        '
        Me.btnDetails.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnDetails.Location = New System.Drawing.Point(644, 448)
        Me.btnDetails.Name = "btnDetails"
        Me.btnDetails.TabIndex = 5
        Me.btnDetails.Text = "De&tails"
        '
        'btnEdit
        '
        Me.btnEdit.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnEdit.Location = New System.Drawing.Point(470, 448)
        Me.btnEdit.Name = "btnEdit"
        Me.btnEdit.TabIndex = 3
        Me.btnEdit.Text = "&Edit"
        '
        'btnDelete
        '
        Me.btnDelete.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnDelete.Location = New System.Drawing.Point(556, 448)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.TabIndex = 4
        Me.btnDelete.Text = "&Delete"
        '
        'btnAdd
        '
        Me.btnAdd.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnAdd.Location = New System.Drawing.Point(382, 448)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.TabIndex = 2
        Me.btnAdd.Text = "&Add"
        '
        'dgNaturalAccountList
        '
        Me.dgNaturalAccountList.AllowNavigation = False
        Me.dgNaturalAccountList.AllowSorting = False
        Me.dgNaturalAccountList.BackgroundColor = System.Drawing.Color.White
        Me.dgNaturalAccountList.CaptionVisible = False
        Me.dgNaturalAccountList.DataMember = ""
        Me.dgNaturalAccountList.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.dgNaturalAccountList.Location = New System.Drawing.Point(8, 16)
        Me.dgNaturalAccountList.Mode = WIC.Windows.Common.SelectionMode.FullRowSelect
        Me.dgNaturalAccountList.Name = "dgNaturalAccountList"
        Me.dgNaturalAccountList.ReadOnly = True
        Me.dgNaturalAccountList.RowHeadersVisible = False
        Me.dgNaturalAccountList.Size = New System.Drawing.Size(712, 424)
        Me.dgNaturalAccountList.TabIndex = 1
        Me.dgNaturalAccountList.Tag = "NaturalAccountsList"
        '
        'btnClose
        '
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnClose.Location = New System.Drawing.Point(661, 508)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.TabIndex = 6
        Me.btnClose.Text = "Close"
        '
        'frmNaturalAccountsList
        '
        Me.AcceptButton = Me.btnClose
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(742, 537)
        Me.Controls.Add(Me.grpNaturalAccountsList)
        Me.Controls.Add(Me.btnClose)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.HelpProvider1.SetHelpKeyword(Me, "FinMgt\Natural_Accounts_List_SCREEN.htm")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmNaturalAccountsList"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Natural Accounts List"
        Me.grpNaturalAccountsList.ResumeLayout(False)
        CType(Me.dgNaturalAccountList, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
