<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmUnlockLockedHousehold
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
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.dgLockedHouseholds = New System.Windows.Forms.DataGridView
        Me.HouseholdLockId = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.HouseholdId = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.StateWicId = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.LockedBy = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.MachineId = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.LockedDttm = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.UnlockedDttm = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.BenefitsIssuedDttm = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.CreateUserID = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.CreateDttm = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ModifyUserID = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ModifyDttm = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.btnUnlock = New System.Windows.Forms.Button
        Me.btnClose = New System.Windows.Forms.Button
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.GroupBox1.SuspendLayout()
        CType(Me.dgLockedHouseholds, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.dgLockedHouseholds)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(610, 224)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Locked Households"
        '
        'dgLockedHouseholds
        '
        Me.dgLockedHouseholds.AllowUserToAddRows = False
        Me.dgLockedHouseholds.AllowUserToDeleteRows = False
        Me.dgLockedHouseholds.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgLockedHouseholds.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.HouseholdLockId, Me.HouseholdId, Me.StateWicId, Me.LockedBy, Me.MachineId, Me.LockedDttm, Me.UnlockedDttm, Me.BenefitsIssuedDttm, Me.CreateUserID, Me.CreateDttm, Me.ModifyUserID, Me.ModifyDttm})
        Me.dgLockedHouseholds.Location = New System.Drawing.Point(7, 19)
        Me.dgLockedHouseholds.MultiSelect = False
        Me.dgLockedHouseholds.Name = "dgLockedHouseholds"
        Me.dgLockedHouseholds.RowHeadersVisible = False
        Me.dgLockedHouseholds.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgLockedHouseholds.Size = New System.Drawing.Size(595, 199)
        Me.dgLockedHouseholds.TabIndex = 0
        '
        'HouseholdLockId
        '
        Me.HouseholdLockId.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.HouseholdLockId.DataPropertyName = "HouseholdLockId"
        Me.HouseholdLockId.HeaderText = "HouseholdLockId"
        Me.HouseholdLockId.Name = "HouseholdLockId"
        Me.HouseholdLockId.ReadOnly = True
        Me.HouseholdLockId.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.HouseholdLockId.Visible = False
        '
        'HouseholdId
        '
        Me.HouseholdId.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.HouseholdId.DataPropertyName = "HouseholdID"
        Me.HouseholdId.HeaderText = "Household ID"
        Me.HouseholdId.Name = "HouseholdId"
        Me.HouseholdId.ReadOnly = True
        Me.HouseholdId.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.HouseholdId.Width = 78
        '
        'StateWicId
        '
        Me.StateWicId.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.StateWicId.DataPropertyName = "StateWicId"
        Me.StateWicId.HeaderText = "State WIC ID"
        Me.StateWicId.Name = "StateWicId"
        Me.StateWicId.ReadOnly = True
        Me.StateWicId.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.StateWicId.Width = 76
        '
        'LockedBy
        '
        Me.LockedBy.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.LockedBy.DataPropertyName = "LockedBy"
        Me.LockedBy.HeaderText = "Locked By"
        Me.LockedBy.Name = "LockedBy"
        Me.LockedBy.ReadOnly = True
        Me.LockedBy.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.LockedBy.Width = 64
        '
        'MachineId
        '
        Me.MachineId.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.MachineId.DataPropertyName = "MachineId"
        Me.MachineId.HeaderText = "Machine ID"
        Me.MachineId.Name = "MachineId"
        Me.MachineId.ReadOnly = True
        Me.MachineId.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.MachineId.Width = 68
        '
        'LockedDttm
        '
        Me.LockedDttm.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.LockedDttm.DataPropertyName = "LockedDttm"
        Me.LockedDttm.HeaderText = "Locked Date"
        Me.LockedDttm.Name = "LockedDttm"
        Me.LockedDttm.ReadOnly = True
        Me.LockedDttm.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.LockedDttm.Width = 75
        '
        'UnlockedDttm
        '
        Me.UnlockedDttm.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.UnlockedDttm.DataPropertyName = "UnlockedDttm"
        Me.UnlockedDttm.HeaderText = "UnlockedDttm"
        Me.UnlockedDttm.Name = "UnlockedDttm"
        Me.UnlockedDttm.ReadOnly = True
        Me.UnlockedDttm.Visible = False
        '
        'BenefitsIssuedDttm
        '
        Me.BenefitsIssuedDttm.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.BenefitsIssuedDttm.DataPropertyName = "BenefitsIssuedDttm"
        Me.BenefitsIssuedDttm.HeaderText = "BenefitsIssuedDttm"
        Me.BenefitsIssuedDttm.Name = "BenefitsIssuedDttm"
        Me.BenefitsIssuedDttm.ReadOnly = True
        Me.BenefitsIssuedDttm.Visible = False
        '
        'CreateUserID
        '
        Me.CreateUserID.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.CreateUserID.DataPropertyName = "CreateUserID"
        Me.CreateUserID.HeaderText = "CreateUserid"
        Me.CreateUserID.Name = "CreateUserID"
        Me.CreateUserID.ReadOnly = True
        Me.CreateUserID.Visible = False
        '
        'CreateDttm
        '
        Me.CreateDttm.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.CreateDttm.DataPropertyName = "CreateDttm"
        Me.CreateDttm.HeaderText = "CreateDttm"
        Me.CreateDttm.Name = "CreateDttm"
        Me.CreateDttm.ReadOnly = True
        Me.CreateDttm.Visible = False
        '
        'ModifyUserID
        '
        Me.ModifyUserID.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ModifyUserID.DataPropertyName = "ModifyUserID"
        Me.ModifyUserID.HeaderText = "ModifyUserid"
        Me.ModifyUserID.Name = "ModifyUserID"
        Me.ModifyUserID.ReadOnly = True
        Me.ModifyUserID.Visible = False
        '
        'ModifyDttm
        '
        Me.ModifyDttm.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ModifyDttm.DataPropertyName = "ModifyDttm"
        Me.ModifyDttm.HeaderText = "ModifyDate"
        Me.ModifyDttm.Name = "ModifyDttm"
        Me.ModifyDttm.ReadOnly = True
        Me.ModifyDttm.Visible = False
        '
        'btnUnlock
        '
        Me.btnUnlock.Location = New System.Drawing.Point(438, 252)
        Me.btnUnlock.Name = "btnUnlock"
        Me.btnUnlock.Size = New System.Drawing.Size(75, 23)
        Me.btnUnlock.TabIndex = 1
        Me.btnUnlock.Text = "&Unlock"
        Me.btnUnlock.UseVisualStyleBackColor = True
        '
        'btnClose
        '
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.Location = New System.Drawing.Point(543, 252)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(75, 23)
        Me.btnClose.TabIndex = 2
        Me.btnClose.Text = "Close"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'frmUnlockLockedHousehold
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(634, 288)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnUnlock)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.HelpProvider1.SetHelpKeyword(Me, "Common\Unlock_Locked_Household__SCREEN.htm")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmUnlockLockedHousehold"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Unlock Locked Household"
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.dgLockedHouseholds, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents dgLockedHouseholds As System.Windows.Forms.DataGridView
    Friend WithEvents btnUnlock As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents HouseholdLockId As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents HouseholdId As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents StateWicId As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents LockedBy As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MachineId As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents LockedDttm As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents UnlockedDttm As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BenefitsIssuedDttm As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CreateUserID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CreateDttm As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ModifyUserID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ModifyDttm As System.Windows.Forms.DataGridViewTextBoxColumn
    Public WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
End Class
