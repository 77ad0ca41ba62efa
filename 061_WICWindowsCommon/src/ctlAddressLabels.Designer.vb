<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class ctlAddressLabels
    Inherits WIC.Windows.Common.BaseUserControl

    'UserControl overrides dispose to clean up the component list.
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

    Public WithEvents grpAddressLabels As System.Windows.Forms.GroupBox
    Public WithEvents chkGenerateLabelsFirst As System.Windows.Forms.CheckBox
    Public WithEvents lblAddressLabelPrinter As System.Windows.Forms.Label
    Public WithEvents cboLabelPrinters As System.Windows.Forms.ComboBox
    Public WithEvents lblLabelType As System.Windows.Forms.Label
    Public WithEvents cboLabelType As System.Windows.Forms.ComboBox
    Public WithEvents lblStartingLabelPosition As System.Windows.Forms.Label
    Public WithEvents txtStartingLabelPosition As System.Windows.Forms.TextBox
    Public WithEvents chkPauseAfterGeneratingLabels As System.Windows.Forms.CheckBox

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.grpAddressLabels = New System.Windows.Forms.GroupBox
        Me.chkGenerateLabelsFirst = New System.Windows.Forms.CheckBox
        Me.lblAddressLabelPrinter = New System.Windows.Forms.Label
        Me.cboLabelPrinters = New System.Windows.Forms.ComboBox
        Me.lblLabelType = New System.Windows.Forms.Label
        Me.cboLabelType = New System.Windows.Forms.ComboBox
        Me.lblStartingLabelPosition = New System.Windows.Forms.Label
        Me.txtStartingLabelPosition = New System.Windows.Forms.TextBox
        Me.chkPauseAfterGeneratingLabels = New System.Windows.Forms.CheckBox
        Me.grpAddressLabels.SuspendLayout()
        Me.SuspendLayout()
        '
        'grpAddressLabels
        '
        Me.grpAddressLabels.Controls.Add(Me.chkGenerateLabelsFirst)
        Me.grpAddressLabels.Controls.Add(Me.lblAddressLabelPrinter)
        Me.grpAddressLabels.Controls.Add(Me.cboLabelPrinters)
        Me.grpAddressLabels.Controls.Add(Me.lblLabelType)
        Me.grpAddressLabels.Controls.Add(Me.cboLabelType)
        Me.grpAddressLabels.Controls.Add(Me.lblStartingLabelPosition)
        Me.grpAddressLabels.Controls.Add(Me.txtStartingLabelPosition)
        Me.grpAddressLabels.Controls.Add(Me.chkPauseAfterGeneratingLabels)
        Me.grpAddressLabels.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grpAddressLabels.Location = New System.Drawing.Point(0, 0)
        Me.grpAddressLabels.Name = "grpAddressLabels"
        Me.grpAddressLabels.Size = New System.Drawing.Size(400, 184)
        Me.grpAddressLabels.TabIndex = 0
        Me.grpAddressLabels.TabStop = False
        Me.grpAddressLabels.Text = "Address Labels"
        '
        'chkGenerateLabelsFirst
        '
        Me.chkGenerateLabelsFirst.Location = New System.Drawing.Point(16, 20)
        Me.chkGenerateLabelsFirst.Name = "chkGenerateLabelsFirst"
        Me.chkGenerateLabelsFirst.Size = New System.Drawing.Size(200, 24)
        Me.chkGenerateLabelsFirst.TabIndex = 0
        Me.chkGenerateLabelsFirst.Text = "Generate Labels First"
        '
        'lblAddressLabelPrinter
        '
        Me.lblAddressLabelPrinter.Enabled = False
        Me.lblAddressLabelPrinter.Location = New System.Drawing.Point(8, 52)
        Me.lblAddressLabelPrinter.Name = "lblAddressLabelPrinter"
        Me.lblAddressLabelPrinter.Size = New System.Drawing.Size(136, 21)
        Me.lblAddressLabelPrinter.TabIndex = 1
        Me.lblAddressLabelPrinter.Text = "Address Label Printer"
        Me.lblAddressLabelPrinter.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboLabelPrinters
        '
        Me.cboLabelPrinters.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboLabelPrinters.Enabled = False
        Me.cboLabelPrinters.Location = New System.Drawing.Point(152, 52)
        Me.cboLabelPrinters.Name = "cboLabelPrinters"
        Me.cboLabelPrinters.Size = New System.Drawing.Size(232, 21)
        Me.cboLabelPrinters.TabIndex = 2
        Me.cboLabelPrinters.Tag = "Address Label Printer"
        '
        'lblLabelType
        '
        Me.lblLabelType.Enabled = False
        Me.lblLabelType.Location = New System.Drawing.Point(8, 84)
        Me.lblLabelType.Name = "lblLabelType"
        Me.lblLabelType.Size = New System.Drawing.Size(136, 21)
        Me.lblLabelType.TabIndex = 3
        Me.lblLabelType.Text = "Label Type"
        Me.lblLabelType.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboLabelType
        '
        Me.cboLabelType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboLabelType.Enabled = False
        Me.cboLabelType.Location = New System.Drawing.Point(152, 84)
        Me.cboLabelType.Name = "cboLabelType"
        Me.cboLabelType.Size = New System.Drawing.Size(232, 21)
        Me.cboLabelType.TabIndex = 4
        Me.cboLabelType.Tag = "Label Type"
        '
        'lblStartingLabelPosition
        '
        Me.lblStartingLabelPosition.Enabled = False
        Me.lblStartingLabelPosition.Location = New System.Drawing.Point(8, 116)
        Me.lblStartingLabelPosition.Name = "lblStartingLabelPosition"
        Me.lblStartingLabelPosition.Size = New System.Drawing.Size(136, 21)
        Me.lblStartingLabelPosition.TabIndex = 5
        Me.lblStartingLabelPosition.Text = "Starting Label Position"
        Me.lblStartingLabelPosition.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtStartingLabelPosition
        '
        Me.txtStartingLabelPosition.Enabled = False
        Me.txtStartingLabelPosition.Location = New System.Drawing.Point(152, 116)
        Me.txtStartingLabelPosition.MaxLength = 3
        Me.txtStartingLabelPosition.Name = "txtStartingLabelPosition"
        Me.txtStartingLabelPosition.Size = New System.Drawing.Size(48, 20)
        Me.txtStartingLabelPosition.TabIndex = 6
        Me.txtStartingLabelPosition.Tag = "Starting Label Position"
        '
        'chkPauseAfterGeneratingLabels
        '
        Me.chkPauseAfterGeneratingLabels.Enabled = False
        Me.chkPauseAfterGeneratingLabels.Location = New System.Drawing.Point(16, 148)
        Me.chkPauseAfterGeneratingLabels.Name = "chkPauseAfterGeneratingLabels"
        Me.chkPauseAfterGeneratingLabels.Size = New System.Drawing.Size(240, 24)
        Me.chkPauseAfterGeneratingLabels.TabIndex = 7
        Me.chkPauseAfterGeneratingLabels.Text = "Pause After Generating Labels"
        '
        'ctlAddressLabels
        '
        Me.Controls.Add(Me.grpAddressLabels)
        Me.Name = "ctlAddressLabels"
        Me.Size = New System.Drawing.Size(400, 184)
        Me.grpAddressLabels.ResumeLayout(False)
        Me.grpAddressLabels.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
