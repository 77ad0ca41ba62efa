Imports DRALENIA.BPDS.Server.DataAccess.Updateable.UpdateableList
Imports DRALENIA.BPDS.DataAccess.Updateable

Partial Class frmEBTFoodInstrumentDisposition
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
    Friend WithEvents grpFoodInstruments As System.Windows.Forms.GroupBox
    Friend WithEvents dgFoodInstruments As WIC.Windows.Common.DataGrid
    Friend WithEvents btnSearch As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents btnViewDetail As System.Windows.Forms.Button
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmEBTFoodInstrumentDisposition))
        Me.grpFoodInstruments = New System.Windows.Forms.GroupBox
        Me.dgFoodInstruments = New WIC.Windows.Common.DataGrid
        Me.btnSearch = New System.Windows.Forms.Button
        Me.btnClose = New System.Windows.Forms.Button
        Me.btnViewDetail = New System.Windows.Forms.Button
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.grpFoodInstruments.SuspendLayout()
        CType(Me.dgFoodInstruments, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'grpFoodInstruments
        '
        Me.grpFoodInstruments.Controls.Add(Me.dgFoodInstruments)
        Me.grpFoodInstruments.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpFoodInstruments.Location = New System.Drawing.Point(10, 14)
        Me.grpFoodInstruments.Name = "grpFoodInstruments"
        Me.grpFoodInstruments.Size = New System.Drawing.Size(590, 397)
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
        Me.dgFoodInstruments.Location = New System.Drawing.Point(3, 18)
        Me.dgFoodInstruments.Mode = WIC.Windows.Common.SelectionMode.[Single]
        Me.dgFoodInstruments.Name = "dgFoodInstruments"
        Me.dgFoodInstruments.ReadOnly = True
        Me.dgFoodInstruments.RowHeadersVisible = False
        Me.dgFoodInstruments.Size = New System.Drawing.Size(584, 376)
        Me.dgFoodInstruments.TabIndex = 1
        '
        'btnSearch
        '
        Me.btnSearch.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnSearch.Location = New System.Drawing.Point(303, 425)
        Me.btnSearch.Name = "btnSearch"
        Me.btnSearch.Size = New System.Drawing.Size(86, 26)
        Me.btnSearch.TabIndex = 2
        Me.btnSearch.Text = "&Search..."
        '
        'btnClose
        '
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnClose.Location = New System.Drawing.Point(514, 425)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(86, 26)
        Me.btnClose.TabIndex = 4
        Me.btnClose.Text = "Close"
        '
        'btnViewDetail
        '
        Me.btnViewDetail.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnViewDetail.Location = New System.Drawing.Point(398, 425)
        Me.btnViewDetail.Name = "btnViewDetail"
        Me.btnViewDetail.Size = New System.Drawing.Size(110, 26)
        Me.btnViewDetail.TabIndex = 3
        Me.btnViewDetail.Text = "&View Details..."
        '
        'frmEBTFoodInstrumentDisposition
        '
        Me.AcceptButton = Me.btnSearch
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 15)
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(610, 461)
        Me.Controls.Add(Me.btnSearch)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnViewDetail)
        Me.Controls.Add(Me.grpFoodInstruments)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.HelpProvider1.SetHelpKeyword(Me, "Food_Instrument_Disposition_SCREEN.htm")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmEBTFoodInstrumentDisposition"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "EBT Food Instrument Disposition"
        Me.grpFoodInstruments.ResumeLayout(False)
        CType(Me.dgFoodInstruments, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider

End Class
