<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmManagerReferenceDictionaryItems
    Inherits DRALENIA.BPDS.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents lblNameVal As System.Windows.Forms.Label
    Friend WithEvents lblNametxt As System.Windows.Forms.Label

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents mnuMain As System.Windows.Forms.MainMenu
    Friend WithEvents btnAddDictionaryListItem As System.Windows.Forms.Button
    Friend WithEvents btnEditDictionaryListItem As System.Windows.Forms.Button
    Friend WithEvents btnDeleteDictionaryListItem As System.Windows.Forms.Button
    Friend WithEvents lblCategory As System.Windows.Forms.Label
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents grpCategoryValues As System.Windows.Forms.GroupBox
    Friend WithEvents cboCategory As System.Windows.Forms.ComboBox
    Friend WithEvents dgReferenceDictionary As WIC.Windows.Common.DataGrid
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmManagerReferenceDictionaryItems))
        Me.lblNameVal = New System.Windows.Forms.Label
        Me.lblNametxt = New System.Windows.Forms.Label
        Me.mnuMain = New System.Windows.Forms.MainMenu
        Me.btnAddDictionaryListItem = New System.Windows.Forms.Button
        Me.btnEditDictionaryListItem = New System.Windows.Forms.Button
        Me.btnDeleteDictionaryListItem = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.grpCategoryValues = New System.Windows.Forms.GroupBox
        Me.dgReferenceDictionary = New WIC.Windows.Common.DataGrid
        Me.cboCategory = New System.Windows.Forms.ComboBox
        Me.lblCategory = New System.Windows.Forms.Label
        Me.btnOK = New System.Windows.Forms.Button
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.grpCategoryValues.SuspendLayout()
        CType(Me.dgReferenceDictionary, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblNameVal
        '
        Me.lblNameVal.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.lblNameVal.Location = New System.Drawing.Point(22, -43)
        Me.lblNameVal.Name = "lblNameVal"
        Me.lblNameVal.Size = New System.Drawing.Size(112, 43)
        Me.lblNameVal.TabIndex = 24
        Me.lblNameVal.Text = "Main Office"
        Me.lblNameVal.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblNametxt
        '
        Me.lblNametxt.Location = New System.Drawing.Point(-46, -43)
        Me.lblNametxt.Name = "lblNametxt"
        Me.lblNametxt.Size = New System.Drawing.Size(60, 43)
        Me.lblNametxt.TabIndex = 23
        Me.lblNametxt.Text = "Name"
        Me.lblNametxt.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnAddDictionaryListItem
        '
        Me.btnAddDictionaryListItem.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnAddDictionaryListItem.Location = New System.Drawing.Point(92, 264)
        Me.btnAddDictionaryListItem.Name = "btnAddDictionaryListItem"
        Me.btnAddDictionaryListItem.TabIndex = 3
        Me.btnAddDictionaryListItem.Text = "&Add..."
        '
        'btnEditDictionaryListItem
        '
        Me.btnEditDictionaryListItem.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnEditDictionaryListItem.Location = New System.Drawing.Point(172, 264)
        Me.btnEditDictionaryListItem.Name = "btnEditDictionaryListItem"
        Me.btnEditDictionaryListItem.TabIndex = 4
        Me.btnEditDictionaryListItem.Text = "&Edit..."
        '
        'btnDeleteDictionaryListItem
        '
        Me.btnDeleteDictionaryListItem.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnDeleteDictionaryListItem.Location = New System.Drawing.Point(252, 264)
        Me.btnDeleteDictionaryListItem.Name = "btnDeleteDictionaryListItem"
        Me.btnDeleteDictionaryListItem.TabIndex = 5
        Me.btnDeleteDictionaryListItem.Text = "&Delete"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(416, 264)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.TabIndex = 7
        Me.btnCancel.Text = "Cancel"
        '
        'grpCategoryValues
        '
        Me.grpCategoryValues.Controls.Add(Me.dgReferenceDictionary)
        Me.grpCategoryValues.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpCategoryValues.Location = New System.Drawing.Point(4, 40)
        Me.grpCategoryValues.Name = "grpCategoryValues"
        Me.grpCategoryValues.Size = New System.Drawing.Size(492, 208)
        Me.grpCategoryValues.TabIndex = 2
        Me.grpCategoryValues.TabStop = False
        Me.grpCategoryValues.Text = "Values"
        '
        'dgReferenceDictionary
        '
        Me.dgReferenceDictionary.CaptionVisible = False
        Me.dgReferenceDictionary.DataMember = ""
        Me.dgReferenceDictionary.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.dgReferenceDictionary.Location = New System.Drawing.Point(8, 20)
        Me.dgReferenceDictionary.Mode = WIC.Windows.Common.SelectionMode.SelectOne
        Me.dgReferenceDictionary.Name = "dgReferenceDictionary"
        Me.dgReferenceDictionary.Size = New System.Drawing.Size(476, 180)
        Me.dgReferenceDictionary.TabIndex = 0
        '
        'cboCategory
        '
        Me.cboCategory.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCategory.Location = New System.Drawing.Point(64, 12)
        Me.cboCategory.Name = "cboCategory"
        Me.cboCategory.Size = New System.Drawing.Size(260, 21)
        Me.cboCategory.TabIndex = 1
        '
        'lblCategory
        '
        Me.lblCategory.Location = New System.Drawing.Point(8, 12)
        Me.lblCategory.Name = "lblCategory"
        Me.lblCategory.Size = New System.Drawing.Size(52, 21)
        Me.lblCategory.TabIndex = 0
        Me.lblCategory.Text = "Category"
        Me.lblCategory.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnOK
        '
        Me.btnOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.Location = New System.Drawing.Point(336, 264)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.TabIndex = 6
        Me.btnOK.Text = "OK"
        '
        'frmManagerReferenceDictionaryItems
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(500, 292)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.cboCategory)
        Me.Controls.Add(Me.lblCategory)
        Me.Controls.Add(Me.grpCategoryValues)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnDeleteDictionaryListItem)
        Me.Controls.Add(Me.btnEditDictionaryListItem)
        Me.Controls.Add(Me.lblNameVal)
        Me.Controls.Add(Me.lblNametxt)
        Me.Controls.Add(Me.btnAddDictionaryListItem)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.HelpProvider1.SetHelpKeyword(Me, "RefUtil\Reference_Dictionary_SCREEN.htm")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Menu = Me.mnuMain
        Me.MinimizeBox = False
        Me.Name = "frmManagerReferenceDictionaryItems"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = FormTitle
        Me.grpCategoryValues.ResumeLayout(False)
        CType(Me.dgReferenceDictionary, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
