<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPeerGroupAssessmentOptions
    Inherits DRALENIA.BPDS.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.grpWeights = New WIC.Windows.Common.GroupBox(Me.components)
        Me.chkAbove50Percent = New System.Windows.Forms.CheckBox
        Me.txtAbove50Percent = New System.Windows.Forms.TextBox
        Me.chkScanners = New System.Windows.Forms.CheckBox
        Me.txtScanners = New System.Windows.Forms.TextBox
        Me.chkStoreType = New System.Windows.Forms.CheckBox
        Me.chkGeographicArea = New System.Windows.Forms.CheckBox
        Me.txtStoreType = New System.Windows.Forms.TextBox
        Me.chkSquareFootage = New System.Windows.Forms.CheckBox
        Me.txtSquareFootage = New System.Windows.Forms.TextBox
        Me.chkCashRegisters = New System.Windows.Forms.CheckBox
        Me.txtGeographicArea = New System.Windows.Forms.TextBox
        Me.txtCashRegisters = New System.Windows.Forms.TextBox
        Me.chkWICSales = New System.Windows.Forms.CheckBox
        Me.txtWicSales = New System.Windows.Forms.TextBox
        Me.chkSalesVolume = New System.Windows.Forms.CheckBox
        Me.txtSalesVolume = New System.Windows.Forms.TextBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.grpVariables = New WIC.Windows.Common.GroupBox(Me.components)
        Me.txtWicSalesMax = New System.Windows.Forms.TextBox
        Me.txtWicSalesMin = New System.Windows.Forms.TextBox
        Me.txtSalesVolumeMax = New System.Windows.Forms.TextBox
        Me.txtSalesVolumeMin = New System.Windows.Forms.TextBox
        Me.cboGeographicArea = New System.Windows.Forms.ComboBox
        Me.grpAbove50Percent = New System.Windows.Forms.GroupBox
        Me.radAbove50PercentNo = New System.Windows.Forms.RadioButton
        Me.radAbove50PercentYes = New System.Windows.Forms.RadioButton
        Me.grpScanners = New System.Windows.Forms.GroupBox
        Me.radScannerNo = New System.Windows.Forms.RadioButton
        Me.radScannerYes = New System.Windows.Forms.RadioButton
        Me.txtSquareFootageMax = New System.Windows.Forms.TextBox
        Me.txtSquareFootageMin = New System.Windows.Forms.TextBox
        Me.txtCashRegistersMax = New System.Windows.Forms.TextBox
        Me.txtCashRegistersMin = New System.Windows.Forms.TextBox
        Me.lblGeographicAreaAvg = New System.Windows.Forms.Label
        Me.lblAbove50PercentAvg = New System.Windows.Forms.Label
        Me.lblScannersAvg = New System.Windows.Forms.Label
        Me.lblStoreTypeAvg = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.lblSquareFootageAvg = New System.Windows.Forms.Label
        Me.lblRegisterCountAvg = New System.Windows.Forms.Label
        Me.lblWICSalesAvg = New System.Windows.Forms.Label
        Me.lblSalesVolumeAvg = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.cboStoreType = New System.Windows.Forms.ComboBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.lblPeerGroup = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.lblVendorCount = New System.Windows.Forms.Label
        Me.btnClose = New System.Windows.Forms.Button
        Me.btnSave = New System.Windows.Forms.Button
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.grpWeights.SuspendLayout()
        Me.grpVariables.SuspendLayout()
        Me.grpAbove50Percent.SuspendLayout()
        Me.grpScanners.SuspendLayout()
        Me.SuspendLayout()
        '
        'grpWeights
        '
        Me.grpWeights.Controls.Add(Me.chkAbove50Percent)
        Me.grpWeights.Controls.Add(Me.txtAbove50Percent)
        Me.grpWeights.Controls.Add(Me.chkScanners)
        Me.grpWeights.Controls.Add(Me.txtScanners)
        Me.grpWeights.Controls.Add(Me.chkStoreType)
        Me.grpWeights.Controls.Add(Me.chkGeographicArea)
        Me.grpWeights.Controls.Add(Me.txtStoreType)
        Me.grpWeights.Controls.Add(Me.chkSquareFootage)
        Me.grpWeights.Controls.Add(Me.txtSquareFootage)
        Me.grpWeights.Controls.Add(Me.chkCashRegisters)
        Me.grpWeights.Controls.Add(Me.txtGeographicArea)
        Me.grpWeights.Controls.Add(Me.txtCashRegisters)
        Me.grpWeights.Controls.Add(Me.chkWICSales)
        Me.grpWeights.Controls.Add(Me.txtWicSales)
        Me.grpWeights.Controls.Add(Me.chkSalesVolume)
        Me.grpWeights.Controls.Add(Me.txtSalesVolume)
        Me.grpWeights.Controls.Add(Me.Label17)
        Me.grpWeights.Controls.Add(Me.Label16)
        Me.grpWeights.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpWeights.Location = New System.Drawing.Point(12, 31)
        Me.grpWeights.Name = "grpWeights"
        Me.grpWeights.Size = New System.Drawing.Size(227, 313)
        Me.grpWeights.TabIndex = 3
        Me.grpWeights.TabStop = False
        Me.grpWeights.Text = "Options for determining Peer Groups"
        '
        'chkAbove50Percent
        '
        Me.chkAbove50Percent.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkAbove50Percent.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkAbove50Percent.Location = New System.Drawing.Point(14, 276)
        Me.chkAbove50Percent.Name = "chkAbove50Percent"
        Me.chkAbove50Percent.Size = New System.Drawing.Size(159, 16)
        Me.chkAbove50Percent.TabIndex = 16
        Me.chkAbove50Percent.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtAbove50Percent
        '
        Me.txtAbove50Percent.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtAbove50Percent.Enabled = False
        Me.txtAbove50Percent.Location = New System.Drawing.Point(181, 274)
        Me.txtAbove50Percent.MaxLength = 1
        Me.txtAbove50Percent.Name = "txtAbove50Percent"
        Me.txtAbove50Percent.Size = New System.Drawing.Size(26, 22)
        Me.txtAbove50Percent.TabIndex = 18
        Me.txtAbove50Percent.Tag = ""
        Me.txtAbove50Percent.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'chkScanners
        '
        Me.chkScanners.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkScanners.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkScanners.Location = New System.Drawing.Point(14, 233)
        Me.chkScanners.Name = "chkScanners"
        Me.chkScanners.Size = New System.Drawing.Size(159, 16)
        Me.chkScanners.TabIndex = 14
        Me.chkScanners.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtScanners
        '
        Me.txtScanners.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtScanners.Enabled = False
        Me.txtScanners.Location = New System.Drawing.Point(181, 231)
        Me.txtScanners.MaxLength = 1
        Me.txtScanners.Name = "txtScanners"
        Me.txtScanners.Size = New System.Drawing.Size(26, 22)
        Me.txtScanners.TabIndex = 15
        Me.txtScanners.Tag = ""
        Me.txtScanners.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'chkStoreType
        '
        Me.chkStoreType.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkStoreType.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkStoreType.Location = New System.Drawing.Point(14, 197)
        Me.chkStoreType.Name = "chkStoreType"
        Me.chkStoreType.Size = New System.Drawing.Size(159, 16)
        Me.chkStoreType.TabIndex = 12
        Me.chkStoreType.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'chkGeographicArea
        '
        Me.chkGeographicArea.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkGeographicArea.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkGeographicArea.Location = New System.Drawing.Point(14, 168)
        Me.chkGeographicArea.Name = "chkGeographicArea"
        Me.chkGeographicArea.Size = New System.Drawing.Size(159, 16)
        Me.chkGeographicArea.TabIndex = 10
        Me.chkGeographicArea.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtStoreType
        '
        Me.txtStoreType.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtStoreType.Enabled = False
        Me.txtStoreType.Location = New System.Drawing.Point(181, 195)
        Me.txtStoreType.MaxLength = 1
        Me.txtStoreType.Name = "txtStoreType"
        Me.txtStoreType.Size = New System.Drawing.Size(26, 22)
        Me.txtStoreType.TabIndex = 13
        Me.txtStoreType.Tag = ""
        Me.txtStoreType.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'chkSquareFootage
        '
        Me.chkSquareFootage.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkSquareFootage.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkSquareFootage.Location = New System.Drawing.Point(14, 113)
        Me.chkSquareFootage.Name = "chkSquareFootage"
        Me.chkSquareFootage.Size = New System.Drawing.Size(159, 16)
        Me.chkSquareFootage.TabIndex = 8
        Me.chkSquareFootage.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtSquareFootage
        '
        Me.txtSquareFootage.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtSquareFootage.Enabled = False
        Me.txtSquareFootage.Location = New System.Drawing.Point(181, 111)
        Me.txtSquareFootage.MaxLength = 1
        Me.txtSquareFootage.Name = "txtSquareFootage"
        Me.txtSquareFootage.Size = New System.Drawing.Size(26, 22)
        Me.txtSquareFootage.TabIndex = 9
        Me.txtSquareFootage.Tag = ""
        Me.txtSquareFootage.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'chkCashRegisters
        '
        Me.chkCashRegisters.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkCashRegisters.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkCashRegisters.Location = New System.Drawing.Point(14, 90)
        Me.chkCashRegisters.Name = "chkCashRegisters"
        Me.chkCashRegisters.Size = New System.Drawing.Size(159, 16)
        Me.chkCashRegisters.TabIndex = 6
        Me.chkCashRegisters.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtGeographicArea
        '
        Me.txtGeographicArea.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtGeographicArea.Enabled = False
        Me.txtGeographicArea.Location = New System.Drawing.Point(181, 166)
        Me.txtGeographicArea.MaxLength = 1
        Me.txtGeographicArea.Name = "txtGeographicArea"
        Me.txtGeographicArea.Size = New System.Drawing.Size(26, 22)
        Me.txtGeographicArea.TabIndex = 11
        Me.txtGeographicArea.Tag = ""
        Me.txtGeographicArea.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtCashRegisters
        '
        Me.txtCashRegisters.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCashRegisters.Enabled = False
        Me.txtCashRegisters.Location = New System.Drawing.Point(181, 88)
        Me.txtCashRegisters.MaxLength = 1
        Me.txtCashRegisters.Name = "txtCashRegisters"
        Me.txtCashRegisters.Size = New System.Drawing.Size(26, 22)
        Me.txtCashRegisters.TabIndex = 7
        Me.txtCashRegisters.Tag = ""
        Me.txtCashRegisters.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'chkWICSales
        '
        Me.chkWICSales.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkWICSales.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkWICSales.Location = New System.Drawing.Point(14, 67)
        Me.chkWICSales.Name = "chkWICSales"
        Me.chkWICSales.Size = New System.Drawing.Size(159, 16)
        Me.chkWICSales.TabIndex = 4
        Me.chkWICSales.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtWicSales
        '
        Me.txtWicSales.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtWicSales.Enabled = False
        Me.txtWicSales.Location = New System.Drawing.Point(181, 65)
        Me.txtWicSales.MaxLength = 1
        Me.txtWicSales.Name = "txtWicSales"
        Me.txtWicSales.Size = New System.Drawing.Size(26, 22)
        Me.txtWicSales.TabIndex = 5
        Me.txtWicSales.Tag = ""
        Me.txtWicSales.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'chkSalesVolume
        '
        Me.chkSalesVolume.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkSalesVolume.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkSalesVolume.Location = New System.Drawing.Point(14, 44)
        Me.chkSalesVolume.Name = "chkSalesVolume"
        Me.chkSalesVolume.Size = New System.Drawing.Size(159, 16)
        Me.chkSalesVolume.TabIndex = 2
        Me.chkSalesVolume.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtSalesVolume
        '
        Me.txtSalesVolume.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtSalesVolume.Enabled = False
        Me.txtSalesVolume.Location = New System.Drawing.Point(181, 42)
        Me.txtSalesVolume.MaxLength = 1
        Me.txtSalesVolume.Name = "txtSalesVolume"
        Me.txtSalesVolume.Size = New System.Drawing.Size(26, 22)
        Me.txtSalesVolume.TabIndex = 3
        Me.txtSalesVolume.Tag = ""
        Me.txtSalesVolume.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label17
        '
        Me.Label17.Location = New System.Drawing.Point(178, 16)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(40, 23)
        Me.Label17.TabIndex = 1
        Me.Label17.Text = "Priority"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label16
        '
        Me.Label16.Location = New System.Drawing.Point(136, 16)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(42, 23)
        Me.Label16.TabIndex = 0
        Me.Label16.Text = "Include"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'grpVariables
        '
        Me.grpVariables.Controls.Add(Me.txtWicSalesMax)
        Me.grpVariables.Controls.Add(Me.txtWicSalesMin)
        Me.grpVariables.Controls.Add(Me.txtSalesVolumeMax)
        Me.grpVariables.Controls.Add(Me.txtSalesVolumeMin)
        Me.grpVariables.Controls.Add(Me.cboGeographicArea)
        Me.grpVariables.Controls.Add(Me.grpAbove50Percent)
        Me.grpVariables.Controls.Add(Me.grpScanners)
        Me.grpVariables.Controls.Add(Me.txtSquareFootageMax)
        Me.grpVariables.Controls.Add(Me.txtSquareFootageMin)
        Me.grpVariables.Controls.Add(Me.txtCashRegistersMax)
        Me.grpVariables.Controls.Add(Me.txtCashRegistersMin)
        Me.grpVariables.Controls.Add(Me.lblGeographicAreaAvg)
        Me.grpVariables.Controls.Add(Me.lblAbove50PercentAvg)
        Me.grpVariables.Controls.Add(Me.lblScannersAvg)
        Me.grpVariables.Controls.Add(Me.lblStoreTypeAvg)
        Me.grpVariables.Controls.Add(Me.Label12)
        Me.grpVariables.Controls.Add(Me.lblSquareFootageAvg)
        Me.grpVariables.Controls.Add(Me.lblRegisterCountAvg)
        Me.grpVariables.Controls.Add(Me.lblWICSalesAvg)
        Me.grpVariables.Controls.Add(Me.lblSalesVolumeAvg)
        Me.grpVariables.Controls.Add(Me.Label6)
        Me.grpVariables.Controls.Add(Me.Label5)
        Me.grpVariables.Controls.Add(Me.Label4)
        Me.grpVariables.Controls.Add(Me.cboStoreType)
        Me.grpVariables.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpVariables.Location = New System.Drawing.Point(245, 31)
        Me.grpVariables.Name = "grpVariables"
        Me.grpVariables.Size = New System.Drawing.Size(376, 313)
        Me.grpVariables.TabIndex = 4
        Me.grpVariables.TabStop = False
        Me.grpVariables.Text = "Selection Variables"
        '
        'txtWicSalesMax
        '
        Me.txtWicSalesMax.Location = New System.Drawing.Point(90, 65)
        Me.txtWicSalesMax.MaxLength = 9
        Me.txtWicSalesMax.Name = "txtWicSalesMax"
        Me.txtWicSalesMax.Size = New System.Drawing.Size(75, 22)
        Me.txtWicSalesMax.TabIndex = 6
        Me.txtWicSalesMax.Text = "$"
        Me.txtWicSalesMax.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtWicSalesMin
        '
        Me.txtWicSalesMin.Location = New System.Drawing.Point(9, 65)
        Me.txtWicSalesMin.MaxLength = 9
        Me.txtWicSalesMin.Name = "txtWicSalesMin"
        Me.txtWicSalesMin.Size = New System.Drawing.Size(75, 22)
        Me.txtWicSalesMin.TabIndex = 5
        Me.txtWicSalesMin.Text = "$"
        Me.txtWicSalesMin.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtSalesVolumeMax
        '
        Me.txtSalesVolumeMax.Location = New System.Drawing.Point(90, 42)
        Me.txtSalesVolumeMax.MaxLength = 9
        Me.txtSalesVolumeMax.Name = "txtSalesVolumeMax"
        Me.txtSalesVolumeMax.Size = New System.Drawing.Size(75, 22)
        Me.txtSalesVolumeMax.TabIndex = 4
        Me.txtSalesVolumeMax.Text = "$"
        Me.txtSalesVolumeMax.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtSalesVolumeMin
        '
        Me.txtSalesVolumeMin.Location = New System.Drawing.Point(9, 42)
        Me.txtSalesVolumeMin.MaxLength = 9
        Me.txtSalesVolumeMin.Name = "txtSalesVolumeMin"
        Me.txtSalesVolumeMin.Size = New System.Drawing.Size(75, 22)
        Me.txtSalesVolumeMin.TabIndex = 3
        Me.txtSalesVolumeMin.Text = "$"
        Me.txtSalesVolumeMin.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'cboGeographicArea
        '
        Me.cboGeographicArea.DisplayMember = "Name"
        Me.cboGeographicArea.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboGeographicArea.Location = New System.Drawing.Point(9, 166)
        Me.cboGeographicArea.Name = "cboGeographicArea"
        Me.cboGeographicArea.Size = New System.Drawing.Size(176, 24)
        Me.cboGeographicArea.TabIndex = 12
        Me.cboGeographicArea.Tag = ""
        Me.cboGeographicArea.ValueMember = "AreaID"
        '
        'grpAbove50Percent
        '
        Me.grpAbove50Percent.Controls.Add(Me.radAbove50PercentNo)
        Me.grpAbove50Percent.Controls.Add(Me.radAbove50PercentYes)
        Me.grpAbove50Percent.Location = New System.Drawing.Point(9, 259)
        Me.grpAbove50Percent.Name = "grpAbove50Percent"
        Me.grpAbove50Percent.Size = New System.Drawing.Size(117, 43)
        Me.grpAbove50Percent.TabIndex = 15
        Me.grpAbove50Percent.TabStop = False
        '
        'radAbove50PercentNo
        '
        Me.radAbove50PercentNo.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.radAbove50PercentNo.Location = New System.Drawing.Point(63, 13)
        Me.radAbove50PercentNo.Name = "radAbove50PercentNo"
        Me.radAbove50PercentNo.Size = New System.Drawing.Size(48, 24)
        Me.radAbove50PercentNo.TabIndex = 1
        Me.radAbove50PercentNo.Text = "No"
        '
        'radAbove50PercentYes
        '
        Me.radAbove50PercentYes.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.radAbove50PercentYes.Location = New System.Drawing.Point(6, 13)
        Me.radAbove50PercentYes.Name = "radAbove50PercentYes"
        Me.radAbove50PercentYes.Size = New System.Drawing.Size(48, 24)
        Me.radAbove50PercentYes.TabIndex = 0
        Me.radAbove50PercentYes.Text = "Yes"
        '
        'grpScanners
        '
        Me.grpScanners.Controls.Add(Me.radScannerNo)
        Me.grpScanners.Controls.Add(Me.radScannerYes)
        Me.grpScanners.Location = New System.Drawing.Point(9, 216)
        Me.grpScanners.Name = "grpScanners"
        Me.grpScanners.Size = New System.Drawing.Size(117, 43)
        Me.grpScanners.TabIndex = 14
        Me.grpScanners.TabStop = False
        '
        'radScannerNo
        '
        Me.radScannerNo.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.radScannerNo.Location = New System.Drawing.Point(63, 13)
        Me.radScannerNo.Name = "radScannerNo"
        Me.radScannerNo.Size = New System.Drawing.Size(48, 24)
        Me.radScannerNo.TabIndex = 1
        Me.radScannerNo.Text = "No"
        '
        'radScannerYes
        '
        Me.radScannerYes.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.radScannerYes.Location = New System.Drawing.Point(6, 13)
        Me.radScannerYes.Name = "radScannerYes"
        Me.radScannerYes.Size = New System.Drawing.Size(48, 24)
        Me.radScannerYes.TabIndex = 0
        Me.radScannerYes.Text = "Yes"
        '
        'txtSquareFootageMax
        '
        Me.txtSquareFootageMax.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtSquareFootageMax.Location = New System.Drawing.Point(90, 111)
        Me.txtSquareFootageMax.MaxLength = 9
        Me.txtSquareFootageMax.Name = "txtSquareFootageMax"
        Me.txtSquareFootageMax.Size = New System.Drawing.Size(75, 22)
        Me.txtSquareFootageMax.TabIndex = 10
        Me.txtSquareFootageMax.Tag = ""
        Me.txtSquareFootageMax.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtSquareFootageMin
        '
        Me.txtSquareFootageMin.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtSquareFootageMin.Location = New System.Drawing.Point(9, 111)
        Me.txtSquareFootageMin.MaxLength = 9
        Me.txtSquareFootageMin.Name = "txtSquareFootageMin"
        Me.txtSquareFootageMin.Size = New System.Drawing.Size(75, 22)
        Me.txtSquareFootageMin.TabIndex = 9
        Me.txtSquareFootageMin.Tag = ""
        Me.txtSquareFootageMin.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtCashRegistersMax
        '
        Me.txtCashRegistersMax.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCashRegistersMax.Location = New System.Drawing.Point(90, 88)
        Me.txtCashRegistersMax.MaxLength = 5
        Me.txtCashRegistersMax.Name = "txtCashRegistersMax"
        Me.txtCashRegistersMax.Size = New System.Drawing.Size(75, 22)
        Me.txtCashRegistersMax.TabIndex = 8
        Me.txtCashRegistersMax.Tag = ""
        Me.txtCashRegistersMax.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtCashRegistersMin
        '
        Me.txtCashRegistersMin.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCashRegistersMin.Location = New System.Drawing.Point(9, 88)
        Me.txtCashRegistersMin.MaxLength = 5
        Me.txtCashRegistersMin.Name = "txtCashRegistersMin"
        Me.txtCashRegistersMin.Size = New System.Drawing.Size(75, 22)
        Me.txtCashRegistersMin.TabIndex = 7
        Me.txtCashRegistersMin.Tag = ""
        Me.txtCashRegistersMin.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblGeographicAreaAvg
        '
        Me.lblGeographicAreaAvg.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblGeographicAreaAvg.Location = New System.Drawing.Point(209, 163)
        Me.lblGeographicAreaAvg.Name = "lblGeographicAreaAvg"
        Me.lblGeographicAreaAvg.Size = New System.Drawing.Size(161, 23)
        Me.lblGeographicAreaAvg.TabIndex = 36
        Me.lblGeographicAreaAvg.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblAbove50PercentAvg
        '
        Me.lblAbove50PercentAvg.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblAbove50PercentAvg.Location = New System.Drawing.Point(206, 272)
        Me.lblAbove50PercentAvg.Name = "lblAbove50PercentAvg"
        Me.lblAbove50PercentAvg.Size = New System.Drawing.Size(164, 23)
        Me.lblAbove50PercentAvg.TabIndex = 44
        Me.lblAbove50PercentAvg.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblScannersAvg
        '
        Me.lblScannersAvg.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblScannersAvg.Location = New System.Drawing.Point(206, 229)
        Me.lblScannersAvg.Name = "lblScannersAvg"
        Me.lblScannersAvg.Size = New System.Drawing.Size(164, 23)
        Me.lblScannersAvg.TabIndex = 43
        Me.lblScannersAvg.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblStoreTypeAvg
        '
        Me.lblStoreTypeAvg.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblStoreTypeAvg.Location = New System.Drawing.Point(206, 193)
        Me.lblStoreTypeAvg.Name = "lblStoreTypeAvg"
        Me.lblStoreTypeAvg.Size = New System.Drawing.Size(164, 23)
        Me.lblStoreTypeAvg.TabIndex = 42
        Me.lblStoreTypeAvg.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(230, 140)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(140, 23)
        Me.Label12.TabIndex = 11
        Me.Label12.Text = "Mode in Peer Group"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblSquareFootageAvg
        '
        Me.lblSquareFootageAvg.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblSquareFootageAvg.Location = New System.Drawing.Point(278, 109)
        Me.lblSquareFootageAvg.Name = "lblSquareFootageAvg"
        Me.lblSquareFootageAvg.Size = New System.Drawing.Size(95, 23)
        Me.lblSquareFootageAvg.TabIndex = 40
        Me.lblSquareFootageAvg.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblRegisterCountAvg
        '
        Me.lblRegisterCountAvg.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblRegisterCountAvg.Location = New System.Drawing.Point(278, 86)
        Me.lblRegisterCountAvg.Name = "lblRegisterCountAvg"
        Me.lblRegisterCountAvg.Size = New System.Drawing.Size(95, 23)
        Me.lblRegisterCountAvg.TabIndex = 39
        Me.lblRegisterCountAvg.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblWICSalesAvg
        '
        Me.lblWICSalesAvg.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblWICSalesAvg.Location = New System.Drawing.Point(278, 63)
        Me.lblWICSalesAvg.Name = "lblWICSalesAvg"
        Me.lblWICSalesAvg.Size = New System.Drawing.Size(95, 23)
        Me.lblWICSalesAvg.TabIndex = 38
        Me.lblWICSalesAvg.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblSalesVolumeAvg
        '
        Me.lblSalesVolumeAvg.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblSalesVolumeAvg.Location = New System.Drawing.Point(278, 40)
        Me.lblSalesVolumeAvg.Name = "lblSalesVolumeAvg"
        Me.lblSalesVolumeAvg.Size = New System.Drawing.Size(95, 23)
        Me.lblSalesVolumeAvg.TabIndex = 37
        Me.lblSalesVolumeAvg.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(259, 16)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(111, 23)
        Me.Label6.TabIndex = 0
        Me.Label6.Text = "Avg in Peer Group"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(90, 16)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(75, 23)
        Me.Label5.TabIndex = 2
        Me.Label5.Text = "Max Range"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(6, 16)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(75, 23)
        Me.Label4.TabIndex = 1
        Me.Label4.Text = "Min Range"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cboStoreType
        '
        Me.cboStoreType.DisplayMember = "Description"
        Me.cboStoreType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboStoreType.Location = New System.Drawing.Point(9, 195)
        Me.cboStoreType.Name = "cboStoreType"
        Me.cboStoreType.Size = New System.Drawing.Size(176, 24)
        Me.cboStoreType.TabIndex = 13
        Me.cboStoreType.Tag = ""
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(23, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(68, 23)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Peer Group"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblPeerGroup
        '
        Me.lblPeerGroup.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblPeerGroup.Location = New System.Drawing.Point(97, 0)
        Me.lblPeerGroup.Name = "lblPeerGroup"
        Me.lblPeerGroup.Size = New System.Drawing.Size(351, 23)
        Me.lblPeerGroup.TabIndex = 5
        Me.lblPeerGroup.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(454, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(78, 23)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Vendor Count"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblVendorCount
        '
        Me.lblVendorCount.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblVendorCount.Location = New System.Drawing.Point(538, 0)
        Me.lblVendorCount.Name = "lblVendorCount"
        Me.lblVendorCount.Size = New System.Drawing.Size(83, 23)
        Me.lblVendorCount.TabIndex = 2
        Me.lblVendorCount.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnClose
        '
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnClose.Location = New System.Drawing.Point(529, 370)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(92, 23)
        Me.btnClose.TabIndex = 316
        Me.btnClose.Text = "Close"
        '
        'btnSave
        '
        Me.btnSave.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnSave.Location = New System.Drawing.Point(431, 370)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(92, 23)
        Me.btnSave.TabIndex = 5
        Me.btnSave.Text = "&Save"
        '
        'frmPeerGroupAssessmentOptions
        '
        Me.AcceptButton = Me.btnSave
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(633, 405)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.lblVendorCount)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.lblPeerGroup)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.grpVariables)
        Me.Controls.Add(Me.grpWeights)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.HelpProvider1.SetHelpKeyword(Me, "Vendor\Peer_Group_Pricing_SCREEN.htm")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmPeerGroupAssessmentOptions"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Assessment Options"
        Me.grpWeights.ResumeLayout(False)
        Me.grpWeights.PerformLayout()
        Me.grpVariables.ResumeLayout(False)
        Me.grpVariables.PerformLayout()
        Me.grpAbove50Percent.ResumeLayout(False)
        Me.grpScanners.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents grpWeights As WIC.Windows.Common.GroupBox
    Friend WithEvents grpVariables As WIC.Windows.Common.GroupBox
    Friend WithEvents txtGeographicArea As System.Windows.Forms.TextBox
    Friend WithEvents chkGeographicArea As System.Windows.Forms.CheckBox
    Friend WithEvents cboStoreType As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblPeerGroup As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lblVendorCount As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents lblRegisterCountAvg As System.Windows.Forms.Label
    Friend WithEvents lblWICSalesAvg As System.Windows.Forms.Label
    Friend WithEvents lblSalesVolumeAvg As System.Windows.Forms.Label
    Friend WithEvents lblGeographicAreaAvg As System.Windows.Forms.Label
    Friend WithEvents txtSquareFootageMax As System.Windows.Forms.TextBox
    Friend WithEvents txtSquareFootageMin As System.Windows.Forms.TextBox
    Friend WithEvents txtCashRegistersMax As System.Windows.Forms.TextBox
    Friend WithEvents txtCashRegistersMin As System.Windows.Forms.TextBox
    Friend WithEvents lblAbove50PercentAvg As System.Windows.Forms.Label
    Friend WithEvents lblScannersAvg As System.Windows.Forms.Label
    Friend WithEvents lblStoreTypeAvg As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents lblSquareFootageAvg As System.Windows.Forms.Label
    Friend WithEvents grpScanners As System.Windows.Forms.GroupBox
    Friend WithEvents radScannerNo As System.Windows.Forms.RadioButton
    Friend WithEvents radScannerYes As System.Windows.Forms.RadioButton
    Friend WithEvents grpAbove50Percent As System.Windows.Forms.GroupBox
    Friend WithEvents radAbove50PercentNo As System.Windows.Forms.RadioButton
    Friend WithEvents radAbove50PercentYes As System.Windows.Forms.RadioButton
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents chkStoreType As System.Windows.Forms.CheckBox
    Friend WithEvents txtStoreType As System.Windows.Forms.TextBox
    Friend WithEvents chkSquareFootage As System.Windows.Forms.CheckBox
    Friend WithEvents txtSquareFootage As System.Windows.Forms.TextBox
    Friend WithEvents chkCashRegisters As System.Windows.Forms.CheckBox
    Friend WithEvents txtCashRegisters As System.Windows.Forms.TextBox
    Friend WithEvents chkWICSales As System.Windows.Forms.CheckBox
    Friend WithEvents txtWicSales As System.Windows.Forms.TextBox
    Friend WithEvents chkSalesVolume As System.Windows.Forms.CheckBox
    Friend WithEvents txtSalesVolume As System.Windows.Forms.TextBox
    Friend WithEvents chkAbove50Percent As System.Windows.Forms.CheckBox
    Friend WithEvents txtAbove50Percent As System.Windows.Forms.TextBox
    Friend WithEvents chkScanners As System.Windows.Forms.CheckBox
    Friend WithEvents txtScanners As System.Windows.Forms.TextBox
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents cboGeographicArea As System.Windows.Forms.ComboBox
    Friend WithEvents txtWicSalesMin As System.Windows.Forms.TextBox
    Friend WithEvents txtSalesVolumeMax As System.Windows.Forms.TextBox
    Friend WithEvents txtWicSalesMax As System.Windows.Forms.TextBox
    Friend WithEvents txtSalesVolumeMin As System.Windows.Forms.TextBox
End Class
