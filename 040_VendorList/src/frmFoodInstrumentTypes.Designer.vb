Partial Class frmFoodInstrumentTypes
    Inherits DRALENIA.BPDS.Windows.Forms.Form

#Region "Windows Controls"
    Friend WithEvents grpFoodInstrumentTypes As System.Windows.Forms.GroupBox
    Friend WithEvents btnSearch As System.Windows.Forms.Button
    Friend WithEvents btnPrevious As System.Windows.Forms.Button
    Friend WithEvents btnNext As System.Windows.Forms.Button
    Friend WithEvents btnEdit As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents tvFoodInstrumentTypes As System.Windows.Forms.TreeView
    Friend WithEvents btnClear As System.Windows.Forms.Button
#End Region

#Region " Windows Form Designer generated code "

    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim TreeNode1 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("1 - DOZEN LARGE EGGS :301")
        Dim TreeNode2 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("2 - 46 OZ CONTAINERS JUICE OR 12-OZ CONCENTRATE JUICE :401")
        Dim TreeNode3 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("4 - 1/2 GALLON LACTAID :529")
        Dim TreeNode4 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("1 - LB BAGS DRY BEANS/PEAS :603")
        Dim TreeNode5 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("06813 (Child)", New System.Windows.Forms.TreeNode() {TreeNode1, TreeNode2, TreeNode3, TreeNode4})
        Dim TreeNode6 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode(TreeNodeTitle, New System.Windows.Forms.TreeNode() {TreeNode5})
        Me.grpFoodInstrumentTypes = New System.Windows.Forms.GroupBox
        Me.btnClear = New System.Windows.Forms.Button
        Me.tvFoodInstrumentTypes = New System.Windows.Forms.TreeView
        Me.btnSearch = New System.Windows.Forms.Button
        Me.btnEdit = New System.Windows.Forms.Button
        Me.btnNext = New System.Windows.Forms.Button
        Me.btnPrevious = New System.Windows.Forms.Button
        Me.btnClose = New System.Windows.Forms.Button
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.grpFoodInstrumentTypes.SuspendLayout()
        Me.SuspendLayout()
        '
        'grpFoodInstrumentTypes
        '
        Me.grpFoodInstrumentTypes.Controls.Add(Me.btnClear)
        Me.grpFoodInstrumentTypes.Controls.Add(Me.tvFoodInstrumentTypes)
        Me.grpFoodInstrumentTypes.Controls.Add(Me.btnSearch)
        Me.grpFoodInstrumentTypes.Controls.Add(Me.btnEdit)
        Me.grpFoodInstrumentTypes.Controls.Add(Me.btnNext)
        Me.grpFoodInstrumentTypes.Controls.Add(Me.btnPrevious)
        Me.grpFoodInstrumentTypes.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpFoodInstrumentTypes.Location = New System.Drawing.Point(8, 4)
        Me.grpFoodInstrumentTypes.Name = "grpFoodInstrumentTypes"
        Me.grpFoodInstrumentTypes.Size = New System.Drawing.Size(600, 348)
        Me.grpFoodInstrumentTypes.TabIndex = 0
        Me.grpFoodInstrumentTypes.TabStop = False
        Me.grpFoodInstrumentTypes.Text = TreeNodeTitle
        '
        'btnClear
        '
        Me.btnClear.Enabled = False
        Me.btnClear.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnClear.Location = New System.Drawing.Point(95, 312)
        Me.btnClear.Name = "btnClear"
        Me.btnClear.Size = New System.Drawing.Size(75, 23)
        Me.btnClear.TabIndex = 2
        Me.btnClear.Text = "&Clear..."
        '
        'tvFoodInstrumentTypes
        '
        Me.tvFoodInstrumentTypes.HideSelection = False
        Me.tvFoodInstrumentTypes.Location = New System.Drawing.Point(15, 19)
        Me.tvFoodInstrumentTypes.Name = "tvFoodInstrumentTypes"
        TreeNode1.Name = ""
        TreeNode1.Text = "1 - DOZEN LARGE EGGS :301"
        TreeNode2.Name = ""
        TreeNode2.Text = "2 - 46 OZ CONTAINERS JUICE OR 12-OZ CONCENTRATE JUICE :401"
        TreeNode3.Name = ""
        TreeNode3.Text = "4 - 1/2 GALLON LACTAID :529"
        TreeNode4.Name = ""
        TreeNode4.Text = "1 - LB BAGS DRY BEANS/PEAS :603"
        TreeNode5.Name = ""
        TreeNode5.Text = "06813 (Child)"
        TreeNode6.Name = ""
        TreeNode6.Text = TreeNodeTitle
        Me.tvFoodInstrumentTypes.Nodes.AddRange(New System.Windows.Forms.TreeNode() {TreeNode6})
        Me.tvFoodInstrumentTypes.Size = New System.Drawing.Size(571, 287)
        Me.tvFoodInstrumentTypes.TabIndex = 0
        '
        'btnSearch
        '
        Me.btnSearch.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnSearch.Location = New System.Drawing.Point(15, 312)
        Me.btnSearch.Name = "btnSearch"
        Me.btnSearch.Size = New System.Drawing.Size(75, 23)
        Me.btnSearch.TabIndex = 1
        Me.btnSearch.Text = "&Search..."
        '
        'btnEdit
        '
        Me.btnEdit.Enabled = False
        Me.btnEdit.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnEdit.Location = New System.Drawing.Point(511, 312)
        Me.btnEdit.Name = "btnEdit"
        Me.btnEdit.Size = New System.Drawing.Size(75, 23)
        Me.btnEdit.TabIndex = 5
        Me.btnEdit.Text = "&Edit..."
        '
        'btnNext
        '
        Me.btnNext.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnNext.Location = New System.Drawing.Point(255, 312)
        Me.btnNext.Name = "btnNext"
        Me.btnNext.Size = New System.Drawing.Size(75, 23)
        Me.btnNext.TabIndex = 4
        Me.btnNext.Text = "&Next>"
        '
        'btnPrevious
        '
        Me.btnPrevious.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnPrevious.Location = New System.Drawing.Point(175, 312)
        Me.btnPrevious.Name = "btnPrevious"
        Me.btnPrevious.Size = New System.Drawing.Size(75, 23)
        Me.btnPrevious.TabIndex = 3
        Me.btnPrevious.Text = "<&Previous"
        '
        'btnClose
        '
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnClose.Location = New System.Drawing.Point(532, 364)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(75, 23)
        Me.btnClose.TabIndex = 1
        Me.btnClose.Text = "Close"
        '
        'frmFoodInstrumentTypes
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(616, 394)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.grpFoodInstrumentTypes)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.HelpProvider1.SetHelpKeyword(Me, "Vendor\Food_Instrument_Types_SCREEN.htm")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmFoodInstrumentTypes"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = Title
        Me.grpFoodInstrumentTypes.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
