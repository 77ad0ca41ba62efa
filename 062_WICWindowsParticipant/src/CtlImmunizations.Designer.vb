Partial Class CtlImmunizations
    Inherits ctlParticipantControlBase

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
    Friend WithEvents pnlImmunizationRecord As System.Windows.Forms.Panel
    Friend WithEvents lblDoneOnSite As System.Windows.Forms.Label
    Friend WithEvents dgImmunization As System.Windows.Forms.DataGrid
    Friend WithEvents lblStatus As System.Windows.Forms.Label
    Friend WithEvents cboImmunizationStatus As System.Windows.Forms.ComboBox
    Friend WithEvents pnlButtons As System.Windows.Forms.Panel
    Friend WithEvents btnDelImmRecord As System.Windows.Forms.Button
    Friend WithEvents btnEditImmRecord As System.Windows.Forms.Button
    Friend WithEvents btnAddImmRecord As System.Windows.Forms.Button
    Friend WithEvents btnAddAppt As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents pnlPrint As System.Windows.Forms.Panel
    Friend WithEvents btnPrintImm As System.Windows.Forms.Button
    Public WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents pnlPFButtons As System.Windows.Forms.Panel
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.pnlImmunizationRecord = New System.Windows.Forms.Panel()
        Me.lblDoneOnSite = New System.Windows.Forms.Label()
        Me.dgImmunization = New System.Windows.Forms.DataGrid()
        Me.cboImmunizationStatus = New System.Windows.Forms.ComboBox()
        Me.lblStatus = New System.Windows.Forms.Label()
        Me.pnlButtons = New System.Windows.Forms.Panel()
        Me.pnlPFButtons = New System.Windows.Forms.Panel()
        Me.btnAddAppt = New System.Windows.Forms.Button()
        Me.pnlPrint = New System.Windows.Forms.Panel()
        Me.btnPrintImm = New System.Windows.Forms.Button()
        Me.btnAddImmRecord = New System.Windows.Forms.Button()
        Me.btnEditImmRecord = New System.Windows.Forms.Button()
        Me.btnDelImmRecord = New System.Windows.Forms.Button()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        Me.pnlImmunizationRecord.SuspendLayout()
        CType(Me.dgImmunization, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlButtons.SuspendLayout()
        Me.pnlPFButtons.SuspendLayout()
        Me.pnlPrint.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlImmunizationRecord
        '
        Me.pnlImmunizationRecord.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlImmunizationRecord.Controls.Add(Me.lblDoneOnSite)
        Me.pnlImmunizationRecord.Controls.Add(Me.dgImmunization)
        Me.pnlImmunizationRecord.Location = New System.Drawing.Point(8, 44)
        Me.pnlImmunizationRecord.Name = "pnlImmunizationRecord"
        Me.pnlImmunizationRecord.Size = New System.Drawing.Size(736, 328)
        Me.pnlImmunizationRecord.TabIndex = 1
        '
        'lblDoneOnSite
        '
        Me.lblDoneOnSite.Location = New System.Drawing.Point(624, 8)
        Me.lblDoneOnSite.Name = "lblDoneOnSite"
        Me.lblDoneOnSite.Size = New System.Drawing.Size(100, 23)
        Me.lblDoneOnSite.TabIndex = 2
        Me.lblDoneOnSite.Text = "* Done On-site"
        Me.lblDoneOnSite.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'dgImmunization
        '
        Me.dgImmunization.AllowNavigation = False
        Me.dgImmunization.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                Or System.Windows.Forms.AnchorStyles.Left) _
                Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.dgImmunization.BackgroundColor = System.Drawing.SystemColors.Window
        Me.dgImmunization.CaptionVisible = False
        Me.dgImmunization.DataMember = ""
        Me.dgImmunization.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.dgImmunization.Location = New System.Drawing.Point(4, 36)
        Me.dgImmunization.Name = "dgImmunization"
        Me.dgImmunization.ReadOnly = True
        Me.dgImmunization.RowHeadersVisible = False
        Me.dgImmunization.Size = New System.Drawing.Size(724, 284)
        Me.dgImmunization.TabIndex = 2
        '
        'cboImmunizationStatus
        '
        Me.cboImmunizationStatus.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboImmunizationStatus.Location = New System.Drawing.Point(492, 12)
        Me.cboImmunizationStatus.Name = "cboImmunizationStatus"
        Me.cboImmunizationStatus.Size = New System.Drawing.Size(248, 21)
        Me.cboImmunizationStatus.TabIndex = 0
        '
        'lblStatus
        '
        Me.lblStatus.Location = New System.Drawing.Point(376, 12)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(112, 23)
        Me.lblStatus.TabIndex = 0
        Me.lblStatus.Tag = "ImmunizationStatus"
        Me.lblStatus.Text = "Immunization Status"
        Me.lblStatus.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'pnlButtons
        '
        Me.pnlButtons.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlButtons.Controls.Add(Me.pnlPFButtons)
        Me.pnlButtons.Controls.Add(Me.btnClose)
        Me.pnlButtons.Location = New System.Drawing.Point(231, 377)
        Me.pnlButtons.Name = "pnlButtons"
        Me.pnlButtons.Size = New System.Drawing.Size(515, 47)
        Me.pnlButtons.TabIndex = 3
        '
        'pnlPFButtons
        '
        Me.pnlPFButtons.Controls.Add(Me.btnAddAppt)
        Me.pnlPFButtons.Controls.Add(Me.pnlPrint)
        Me.pnlPFButtons.Controls.Add(Me.btnAddImmRecord)
        Me.pnlPFButtons.Controls.Add(Me.btnEditImmRecord)
        Me.pnlPFButtons.Controls.Add(Me.btnDelImmRecord)
        Me.pnlPFButtons.Location = New System.Drawing.Point(3, 6)
        Me.pnlPFButtons.Name = "pnlPFButtons"
        Me.pnlPFButtons.Size = New System.Drawing.Size(429, 36)
        Me.pnlPFButtons.TabIndex = 4
        '
        'btnAddAppt
        '
        Me.btnAddAppt.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnAddAppt.Location = New System.Drawing.Point(1, 8)
        Me.btnAddAppt.Name = "btnAddAppt"
        Me.btnAddAppt.Size = New System.Drawing.Size(100, 23)
        Me.btnAddAppt.TabIndex = 5
        Me.btnAddAppt.Text = "Add Appoi&ntment"
        '
        'pnlPrint
        '
        Me.pnlPrint.Controls.Add(Me.btnPrintImm)
        Me.pnlPrint.Location = New System.Drawing.Point(106, 5)
        Me.pnlPrint.Name = "pnlPrint"
        Me.pnlPrint.Size = New System.Drawing.Size(80, 28)
        Me.pnlPrint.TabIndex = 6
        '
        'btnPrintImm
        '
        Me.btnPrintImm.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnPrintImm.Location = New System.Drawing.Point(3, 3)
        Me.btnPrintImm.Name = "btnPrintImm"
        Me.btnPrintImm.Size = New System.Drawing.Size(75, 23)
        Me.btnPrintImm.TabIndex = 7
        Me.btnPrintImm.Text = "P&rint"
        '
        'btnAddImmRecord
        '
        Me.btnAddImmRecord.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnAddImmRecord.Location = New System.Drawing.Point(191, 8)
        Me.btnAddImmRecord.Name = "btnAddImmRecord"
        Me.btnAddImmRecord.Size = New System.Drawing.Size(75, 23)
        Me.btnAddImmRecord.TabIndex = 8
        Me.btnAddImmRecord.Text = "&Add..."
        '
        'btnEditImmRecord
        '
        Me.btnEditImmRecord.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnEditImmRecord.Location = New System.Drawing.Point(271, 8)
        Me.btnEditImmRecord.Name = "btnEditImmRecord"
        Me.btnEditImmRecord.Size = New System.Drawing.Size(75, 23)
        Me.btnEditImmRecord.TabIndex = 9
        Me.btnEditImmRecord.Text = "&Edit..."
        '
        'btnDelImmRecord
        '
        Me.btnDelImmRecord.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnDelImmRecord.Location = New System.Drawing.Point(351, 8)
        Me.btnDelImmRecord.Name = "btnDelImmRecord"
        Me.btnDelImmRecord.Size = New System.Drawing.Size(75, 23)
        Me.btnDelImmRecord.TabIndex = 10
        Me.btnDelImmRecord.Text = "&Delete"
        '
        'btnClose
        '
        Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnClose.Location = New System.Drawing.Point(437, 13)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(75, 23)
        Me.btnClose.TabIndex = 11
        Me.btnClose.Text = "Close"
        '
        'CtlImmunizations
        '
        Me.Controls.Add(Me.pnlButtons)
        Me.Controls.Add(Me.pnlImmunizationRecord)
        Me.Controls.Add(Me.cboImmunizationStatus)
        Me.Controls.Add(Me.lblStatus)
        Me.HelpProvider1.SetHelpKeyword(Me, "Common\Immunizations_SCREEN.htm")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.Name = "CtlImmunizations"
        Me.Padding = New System.Windows.Forms.Padding(0, 0, 1, 0)
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.Size = New System.Drawing.Size(748, 432)
        Me.pnlImmunizationRecord.ResumeLayout(False)
        CType(Me.dgImmunization, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlButtons.ResumeLayout(False)
        Me.pnlPFButtons.ResumeLayout(False)
        Me.pnlPrint.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
