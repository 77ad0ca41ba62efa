Partial Class frmFoodInstrumentDisposition
    Inherits DRALENIA.BPDS.Windows.Forms.Form

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer
    Friend WithEvents grpFoodInstruments As System.Windows.Forms.GroupBox
    Friend WithEvents dgFoodInstruments As Common.DataGrid
    Friend WithEvents btnSearch As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents btnViewDetail As System.Windows.Forms.Button
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmFoodInstrumentDisposition))
        Me.grpFoodInstruments = New System.Windows.Forms.GroupBox()
        Me.dgFoodInstruments = New Common.DataGrid()
        Me.btnSearch = New System.Windows.Forms.Button()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.btnViewDetail = New System.Windows.Forms.Button()
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        Me.grpFoodInstruments.SuspendLayout()
        CType(Me.dgFoodInstruments, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'grpFoodInstruments
        '
        Me.grpFoodInstruments.Controls.Add(Me.dgFoodInstruments)
        Me.grpFoodInstruments.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpFoodInstruments.Location = New System.Drawing.Point(8, 12)
        Me.grpFoodInstruments.Name = "grpFoodInstruments"
        Me.grpFoodInstruments.Size = New System.Drawing.Size(492, 344)
        Me.grpFoodInstruments.TabIndex = 0
        Me.grpFoodInstruments.TabStop = False
        Me.grpFoodInstruments.Text = "Food Instruments"
        '
        'dgFoodInstruments
        '
        Me.dgFoodInstruments.AllowNavigation = False
        Me.dgFoodInstruments.BackgroundColor = System.Drawing.SystemColors.Window
        Me.dgFoodInstruments.CaptionVisible = False
        Me.dgFoodInstruments.DataMember = ""
        Me.dgFoodInstruments.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgFoodInstruments.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.dgFoodInstruments.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.dgFoodInstruments.Location = New System.Drawing.Point(3, 16)
        Me.dgFoodInstruments.Mode = Common.SelectionMode.RowSelect
        Me.dgFoodInstruments.Name = "dgFoodInstruments"
        Me.dgFoodInstruments.ReadOnly = True
        Me.dgFoodInstruments.RowHeadersVisible = False
        Me.dgFoodInstruments.Size = New System.Drawing.Size(486, 325)
        Me.dgFoodInstruments.TabIndex = 1
        '
        'btnSearch
        '
        Me.btnSearch.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnSearch.Location = New System.Drawing.Point(236, 368)
        Me.btnSearch.Name = "btnSearch"
        Me.btnSearch.Size = New System.Drawing.Size(90, 23)
        Me.btnSearch.TabIndex = 2
        Me.btnSearch.Text = "&Search..."
        '
        'btnClose
        '
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnClose.Location = New System.Drawing.Point(428, 368)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(72, 23)
        Me.btnClose.TabIndex = 4
        Me.btnClose.Text = "Close"
        '
        'btnViewDetail
        '
        Me.btnViewDetail.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnViewDetail.Location = New System.Drawing.Point(332, 368)
        Me.btnViewDetail.Name = "btnViewDetail"
        Me.btnViewDetail.Size = New System.Drawing.Size(90, 23)
        Me.btnViewDetail.TabIndex = 3
        Me.btnViewDetail.Text = "&View Details..."
        '
        'frmFoodInstrumentDisposition
        '
        Me.AcceptButton = Me.btnSearch
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(506, 399)
        Me.Controls.Add(Me.btnSearch)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnViewDetail)
        Me.Controls.Add(Me.grpFoodInstruments)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.HelpProvider1.SetHelpKeyword(Me, "Common\Food_Instrument_Disposition_SCREEN.htm")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmFoodInstrumentDisposition"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Food Instrument Disposition"
        Me.grpFoodInstruments.ResumeLayout(False)
        CType(Me.dgFoodInstruments, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
