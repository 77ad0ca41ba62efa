<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmGenerateEstablishVendorPeerGroups
    Inherits DRALENIA.BPDS.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents btnOK As System.Windows.Forms.Button

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    Friend WithEvents btnCancel As System.Windows.Forms.Button

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.grpFoodInstrumentTypeSelection = New System.Windows.Forms.GroupBox
        Me.nudYear = New System.Windows.Forms.NumericUpDown
        Me.Label1 = New System.Windows.Forms.Label
        Me.cboMonth = New System.Windows.Forms.ComboBox
        Me.lblMonth = New System.Windows.Forms.Label
        Me.txtFIType = New System.Windows.Forms.TextBox
        Me.rdoFIType = New System.Windows.Forms.RadioButton
        Me.txtFISerialNo = New System.Windows.Forms.TextBox
        Me.rdoFISerialNo = New System.Windows.Forms.RadioButton
        Me.CtlReportDestination = New WIC.Windows.Common.ctlReportDestination
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.grpFoodInstrumentTypeSelection.SuspendLayout()
        CType(Me.nudYear, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnOK
        '
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.Location = New System.Drawing.Point(328, 218)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 2
        Me.btnOK.Text = "OK"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(416, 218)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 3
        Me.btnCancel.Text = "Cancel"
        '
        'grpFoodInstrumentTypeSelection
        '
        Me.grpFoodInstrumentTypeSelection.Controls.Add(Me.nudYear)
        Me.grpFoodInstrumentTypeSelection.Controls.Add(Me.Label1)
        Me.grpFoodInstrumentTypeSelection.Controls.Add(Me.cboMonth)
        Me.grpFoodInstrumentTypeSelection.Controls.Add(Me.lblMonth)
        Me.grpFoodInstrumentTypeSelection.Controls.Add(Me.txtFIType)
        Me.grpFoodInstrumentTypeSelection.Controls.Add(Me.rdoFIType)
        Me.grpFoodInstrumentTypeSelection.Controls.Add(Me.txtFISerialNo)
        Me.grpFoodInstrumentTypeSelection.Controls.Add(Me.rdoFISerialNo)
        Me.grpFoodInstrumentTypeSelection.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpFoodInstrumentTypeSelection.Location = New System.Drawing.Point(15, 16)
        Me.grpFoodInstrumentTypeSelection.Name = "grpFoodInstrumentTypeSelection"
        Me.grpFoodInstrumentTypeSelection.Size = New System.Drawing.Size(480, 96)
        Me.grpFoodInstrumentTypeSelection.TabIndex = 0
        Me.grpFoodInstrumentTypeSelection.TabStop = False
        Me.grpFoodInstrumentTypeSelection.Text = "Food Instrument Type Selection"
        '
        'nudYear
        '
        Me.nudYear.Location = New System.Drawing.Point(412, 57)
        Me.nudYear.Maximum = New Decimal(New Integer() {3500, 0, 0, 0})
        Me.nudYear.Minimum = New Decimal(New Integer() {1900, 0, 0, 0})
        Me.nudYear.Name = "nudYear"
        Me.nudYear.Size = New System.Drawing.Size(56, 20)
        Me.nudYear.TabIndex = 8
        Me.nudYear.Value = New Decimal(New Integer() {2012, 0, 0, 0})
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(377, 56)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(32, 23)
        Me.Label1.TabIndex = 6
        Me.Label1.Text = "Year"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cboMonth
        '
        Me.cboMonth.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboMonth.Location = New System.Drawing.Point(250, 57)
        Me.cboMonth.Name = "cboMonth"
        Me.cboMonth.Size = New System.Drawing.Size(121, 21)
        Me.cboMonth.TabIndex = 5
        Me.cboMonth.Tag = "Month"
        '
        'lblMonth
        '
        Me.lblMonth.Location = New System.Drawing.Point(210, 56)
        Me.lblMonth.Name = "lblMonth"
        Me.lblMonth.Size = New System.Drawing.Size(40, 23)
        Me.lblMonth.TabIndex = 4
        Me.lblMonth.Text = "Month"
        Me.lblMonth.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtFIType
        '
        Me.txtFIType.Location = New System.Drawing.Point(106, 57)
        Me.txtFIType.MaxLength = 10
        Me.txtFIType.Name = "txtFIType"
        Me.txtFIType.Size = New System.Drawing.Size(96, 20)
        Me.txtFIType.TabIndex = 4
        Me.txtFIType.Tag = "FIType"
        '
        'rdoFIType
        '
        Me.rdoFIType.Location = New System.Drawing.Point(16, 53)
        Me.rdoFIType.Name = "rdoFIType"
        Me.rdoFIType.Size = New System.Drawing.Size(80, 24)
        Me.rdoFIType.TabIndex = 3
        Me.rdoFIType.Text = "FI Type"
        '
        'txtFISerialNo
        '
        Me.txtFISerialNo.Location = New System.Drawing.Point(106, 24)
        Me.txtFISerialNo.MaxLength = 10
        Me.txtFISerialNo.Name = "txtFISerialNo"
        Me.txtFISerialNo.Size = New System.Drawing.Size(96, 20)
        Me.txtFISerialNo.TabIndex = 2
        Me.txtFISerialNo.Tag = "SerialNo"
        '
        'rdoFISerialNo
        '
        Me.rdoFISerialNo.Checked = True
        Me.rdoFISerialNo.Location = New System.Drawing.Point(16, 24)
        Me.rdoFISerialNo.Name = "rdoFISerialNo"
        Me.rdoFISerialNo.Size = New System.Drawing.Size(88, 16)
        Me.rdoFISerialNo.TabIndex = 1
        Me.rdoFISerialNo.TabStop = True
        Me.rdoFISerialNo.Text = "FI Serial No."
        '
        'CtlReportDestination
        '
        Me.CtlReportDestination.Location = New System.Drawing.Point(16, 136)
        Me.CtlReportDestination.Name = "CtlReportDestination"
        Me.CtlReportDestination.OutputDestination = WIC.Reporting.OutputDestination.Printer
        Me.CtlReportDestination.Size = New System.Drawing.Size(480, 64)
        Me.CtlReportDestination.TabIndex = 1
        '
        'frmGenerateEstablishVendorPeerGroups
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(506, 256)
        Me.Controls.Add(Me.CtlReportDestination)
        Me.Controls.Add(Me.grpFoodInstrumentTypeSelection)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmGenerateEstablishVendorPeerGroups"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frmGenerateEstablishVendorPeerGroups"
        Me.grpFoodInstrumentTypeSelection.ResumeLayout(False)
        Me.grpFoodInstrumentTypeSelection.PerformLayout()
        CType(Me.nudYear, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents grpFoodInstrumentTypeSelection As System.Windows.Forms.GroupBox
    Friend WithEvents rdoFISerialNo As System.Windows.Forms.RadioButton
    Friend WithEvents txtFISerialNo As System.Windows.Forms.TextBox
    Friend WithEvents rdoFIType As System.Windows.Forms.RadioButton
    Friend WithEvents txtFIType As System.Windows.Forms.TextBox
    Friend WithEvents lblMonth As System.Windows.Forms.Label
    Friend WithEvents cboMonth As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents nudYear As System.Windows.Forms.NumericUpDown
    Friend WithEvents CtlReportDestination As WIC.Windows.Common.ctlReportDestination
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
End Class
