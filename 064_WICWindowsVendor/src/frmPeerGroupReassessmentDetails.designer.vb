<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPeerGroupReassessmentDetails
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
        Me.Label25 = New System.Windows.Forms.Label
        Me.Label24 = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.lblAbove50Percent = New System.Windows.Forms.Label
        Me.lblScanners = New System.Windows.Forms.Label
        Me.lblStoreType = New System.Windows.Forms.Label
        Me.lblSquareFeet = New System.Windows.Forms.Label
        Me.lblRegisters = New System.Windows.Forms.Label
        Me.lblWICSales = New System.Windows.Forms.Label
        Me.lblSales = New System.Windows.Forms.Label
        Me.lblGeographicArea = New System.Windows.Forms.Label
        Me.lblSuggestedPeerGroup = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.btnClose = New System.Windows.Forms.Button
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.SuspendLayout()
        '
        'Label25
        '
        Me.Label25.Location = New System.Drawing.Point(12, 226)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(157, 23)
        Me.Label25.TabIndex = 66
        Me.Label25.Text = "Above 50%"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label24
        '
        Me.Label24.Location = New System.Drawing.Point(12, 195)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(157, 23)
        Me.Label24.TabIndex = 65
        Me.Label24.Text = "Scanners"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label23
        '
        Me.Label23.Location = New System.Drawing.Point(12, 164)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(157, 23)
        Me.Label23.TabIndex = 64
        Me.Label23.Text = "Store Type"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label22
        '
        Me.Label22.Location = New System.Drawing.Point(12, 102)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(157, 23)
        Me.Label22.TabIndex = 63
        Me.Label22.Text = "Square Footage"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label21
        '
        Me.Label21.Location = New System.Drawing.Point(12, 71)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(157, 23)
        Me.Label21.TabIndex = 62
        Me.Label21.Text = "Number of Cash Registers"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label20
        '
        Me.Label20.Location = New System.Drawing.Point(12, 40)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(157, 23)
        Me.Label20.TabIndex = 61
        Me.Label20.Text = "WIC Sales"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label19
        '
        Me.Label19.Location = New System.Drawing.Point(12, 9)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(157, 23)
        Me.Label19.TabIndex = 60
        Me.Label19.Text = "Sales Volume"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label18
        '
        Me.Label18.Location = New System.Drawing.Point(12, 133)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(157, 23)
        Me.Label18.TabIndex = 59
        Me.Label18.Text = "Geographic Area"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblAbove50Percent
        '
        Me.lblAbove50Percent.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblAbove50Percent.Location = New System.Drawing.Point(175, 226)
        Me.lblAbove50Percent.Name = "lblAbove50Percent"
        Me.lblAbove50Percent.Size = New System.Drawing.Size(165, 23)
        Me.lblAbove50Percent.TabIndex = 74
        Me.lblAbove50Percent.Text = "N/A"
        Me.lblAbove50Percent.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblScanners
        '
        Me.lblScanners.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblScanners.Location = New System.Drawing.Point(175, 195)
        Me.lblScanners.Name = "lblScanners"
        Me.lblScanners.Size = New System.Drawing.Size(165, 23)
        Me.lblScanners.TabIndex = 73
        Me.lblScanners.Text = "N/A"
        Me.lblScanners.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblStoreType
        '
        Me.lblStoreType.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblStoreType.Location = New System.Drawing.Point(175, 164)
        Me.lblStoreType.Name = "lblStoreType"
        Me.lblStoreType.Size = New System.Drawing.Size(165, 23)
        Me.lblStoreType.TabIndex = 72
        Me.lblStoreType.Text = "N/A"
        Me.lblStoreType.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblSquareFeet
        '
        Me.lblSquareFeet.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblSquareFeet.Location = New System.Drawing.Point(175, 102)
        Me.lblSquareFeet.Name = "lblSquareFeet"
        Me.lblSquareFeet.Size = New System.Drawing.Size(165, 23)
        Me.lblSquareFeet.TabIndex = 71
        Me.lblSquareFeet.Text = "N/A"
        Me.lblSquareFeet.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblRegisters
        '
        Me.lblRegisters.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblRegisters.Location = New System.Drawing.Point(175, 71)
        Me.lblRegisters.Name = "lblRegisters"
        Me.lblRegisters.Size = New System.Drawing.Size(165, 23)
        Me.lblRegisters.TabIndex = 70
        Me.lblRegisters.Text = "N/A"
        Me.lblRegisters.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblWICSales
        '
        Me.lblWICSales.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblWICSales.Location = New System.Drawing.Point(175, 40)
        Me.lblWICSales.Name = "lblWICSales"
        Me.lblWICSales.Size = New System.Drawing.Size(165, 23)
        Me.lblWICSales.TabIndex = 69
        Me.lblWICSales.Text = "N/A"
        Me.lblWICSales.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblSales
        '
        Me.lblSales.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblSales.Location = New System.Drawing.Point(175, 9)
        Me.lblSales.Name = "lblSales"
        Me.lblSales.Size = New System.Drawing.Size(165, 23)
        Me.lblSales.TabIndex = 68
        Me.lblSales.Text = "N/A"
        Me.lblSales.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblGeographicArea
        '
        Me.lblGeographicArea.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblGeographicArea.Location = New System.Drawing.Point(175, 133)
        Me.lblGeographicArea.Name = "lblGeographicArea"
        Me.lblGeographicArea.Size = New System.Drawing.Size(165, 23)
        Me.lblGeographicArea.TabIndex = 67
        Me.lblGeographicArea.Text = "N/A"
        Me.lblGeographicArea.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblSuggestedPeerGroup
        '
        Me.lblSuggestedPeerGroup.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblSuggestedPeerGroup.Location = New System.Drawing.Point(175, 291)
        Me.lblSuggestedPeerGroup.Name = "lblSuggestedPeerGroup"
        Me.lblSuggestedPeerGroup.Size = New System.Drawing.Size(165, 23)
        Me.lblSuggestedPeerGroup.TabIndex = 77
        Me.lblSuggestedPeerGroup.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(12, 291)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(157, 23)
        Me.Label11.TabIndex = 76
        Me.Label11.Text = "Suggested Peer Group"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnClose
        '
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.Location = New System.Drawing.Point(292, 325)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(75, 23)
        Me.btnClose.TabIndex = 78
        Me.btnClose.Text = "Close"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'frmPeerGroupReassessmentDetails
        '
        Me.AcceptButton = Me.btnClose
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(379, 360)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.lblSuggestedPeerGroup)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.lblAbove50Percent)
        Me.Controls.Add(Me.lblScanners)
        Me.Controls.Add(Me.lblStoreType)
        Me.Controls.Add(Me.lblSquareFeet)
        Me.Controls.Add(Me.lblRegisters)
        Me.Controls.Add(Me.lblWICSales)
        Me.Controls.Add(Me.lblSales)
        Me.Controls.Add(Me.lblGeographicArea)
        Me.Controls.Add(Me.Label25)
        Me.Controls.Add(Me.Label24)
        Me.Controls.Add(Me.Label23)
        Me.Controls.Add(Me.Label22)
        Me.Controls.Add(Me.Label21)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.Label18)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmPeerGroupReassessmentDetails"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Peer Group Determination"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents lblAbove50Percent As System.Windows.Forms.Label
    Friend WithEvents lblScanners As System.Windows.Forms.Label
    Friend WithEvents lblStoreType As System.Windows.Forms.Label
    Friend WithEvents lblSquareFeet As System.Windows.Forms.Label
    Friend WithEvents lblRegisters As System.Windows.Forms.Label
    Friend WithEvents lblWICSales As System.Windows.Forms.Label
    Friend WithEvents lblSales As System.Windows.Forms.Label
    Friend WithEvents lblGeographicArea As System.Windows.Forms.Label
    Friend WithEvents lblSuggestedPeerGroup As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Public WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
End Class
