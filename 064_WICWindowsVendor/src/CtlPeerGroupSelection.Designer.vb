<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctlPeerGroupSelection
    Inherits AppWizUserControlBase

    'UserControl overrides dispose to clean up the component list.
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
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.lblGeographicArea = New System.Windows.Forms.Label
        Me.lblSales = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.lblWICSales = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.lblRegisters = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.lblSquareFeet = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.lblStoreType = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.lblScanners = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.lblAbove50Percent = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.lblSuggestedPeerGroup = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.cboPeerGroups = New System.Windows.Forms.ComboBox
        Me.Label21 = New System.Windows.Forms.Label
        Me.lblVendorCount = New System.Windows.Forms.Label
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(23, 24)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(160, 23)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Peer Group Determination"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(114, 168)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(146, 23)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Geographic Area"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblGeographicArea
        '
        Me.lblGeographicArea.Location = New System.Drawing.Point(266, 168)
        Me.lblGeographicArea.Name = "lblGeographicArea"
        Me.lblGeographicArea.Size = New System.Drawing.Size(178, 23)
        Me.lblGeographicArea.TabIndex = 2
        Me.lblGeographicArea.Text = "N/A"
        Me.lblGeographicArea.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblSales
        '
        Me.lblSales.Location = New System.Drawing.Point(266, 76)
        Me.lblSales.Name = "lblSales"
        Me.lblSales.Size = New System.Drawing.Size(178, 23)
        Me.lblSales.TabIndex = 4
        Me.lblSales.Text = "N/A"
        Me.lblSales.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(114, 76)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(146, 23)
        Me.Label5.TabIndex = 3
        Me.Label5.Text = "Sales Volume"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblWICSales
        '
        Me.lblWICSales.Location = New System.Drawing.Point(266, 99)
        Me.lblWICSales.Name = "lblWICSales"
        Me.lblWICSales.Size = New System.Drawing.Size(178, 23)
        Me.lblWICSales.TabIndex = 6
        Me.lblWICSales.Text = "N/A"
        Me.lblWICSales.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(114, 99)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(146, 23)
        Me.Label7.TabIndex = 5
        Me.Label7.Text = "WIC Sales"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblRegisters
        '
        Me.lblRegisters.Location = New System.Drawing.Point(266, 122)
        Me.lblRegisters.Name = "lblRegisters"
        Me.lblRegisters.Size = New System.Drawing.Size(178, 23)
        Me.lblRegisters.TabIndex = 8
        Me.lblRegisters.Text = "N/A"
        Me.lblRegisters.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(114, 122)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(146, 23)
        Me.Label9.TabIndex = 7
        Me.Label9.Text = "Number of Cash Registers"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblSquareFeet
        '
        Me.lblSquareFeet.Location = New System.Drawing.Point(266, 145)
        Me.lblSquareFeet.Name = "lblSquareFeet"
        Me.lblSquareFeet.Size = New System.Drawing.Size(178, 23)
        Me.lblSquareFeet.TabIndex = 10
        Me.lblSquareFeet.Text = "N/A"
        Me.lblSquareFeet.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(114, 145)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(146, 23)
        Me.Label11.TabIndex = 9
        Me.Label11.Text = "Square Footage"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblStoreType
        '
        Me.lblStoreType.Location = New System.Drawing.Point(266, 191)
        Me.lblStoreType.Name = "lblStoreType"
        Me.lblStoreType.Size = New System.Drawing.Size(178, 23)
        Me.lblStoreType.TabIndex = 12
        Me.lblStoreType.Text = "N/A"
        Me.lblStoreType.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(114, 191)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(146, 23)
        Me.Label13.TabIndex = 11
        Me.Label13.Text = "Store Type"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblScanners
        '
        Me.lblScanners.Location = New System.Drawing.Point(266, 214)
        Me.lblScanners.Name = "lblScanners"
        Me.lblScanners.Size = New System.Drawing.Size(178, 23)
        Me.lblScanners.TabIndex = 14
        Me.lblScanners.Text = "N/A"
        Me.lblScanners.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label15
        '
        Me.Label15.Location = New System.Drawing.Point(114, 214)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(146, 23)
        Me.Label15.TabIndex = 13
        Me.Label15.Text = "Scanners"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblAbove50Percent
        '
        Me.lblAbove50Percent.Location = New System.Drawing.Point(266, 237)
        Me.lblAbove50Percent.Name = "lblAbove50Percent"
        Me.lblAbove50Percent.Size = New System.Drawing.Size(178, 23)
        Me.lblAbove50Percent.TabIndex = 16
        Me.lblAbove50Percent.Text = "N/A"
        Me.lblAbove50Percent.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label17
        '
        Me.Label17.Location = New System.Drawing.Point(114, 237)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(146, 23)
        Me.Label17.TabIndex = 15
        Me.Label17.Text = "Above 50%"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblSuggestedPeerGroup
        '
        Me.lblSuggestedPeerGroup.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSuggestedPeerGroup.Location = New System.Drawing.Point(266, 270)
        Me.lblSuggestedPeerGroup.Name = "lblSuggestedPeerGroup"
        Me.lblSuggestedPeerGroup.Size = New System.Drawing.Size(178, 23)
        Me.lblSuggestedPeerGroup.TabIndex = 18
        Me.lblSuggestedPeerGroup.Text = "N/A"
        Me.lblSuggestedPeerGroup.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label19
        '
        Me.Label19.Location = New System.Drawing.Point(114, 270)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(146, 23)
        Me.Label19.TabIndex = 17
        Me.Label19.Text = "Suggested Peer Group"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label20
        '
        Me.Label20.Location = New System.Drawing.Point(114, 293)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(146, 23)
        Me.Label20.TabIndex = 19
        Me.Label20.Text = "Peer Group"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboPeerGroups
        '
        Me.cboPeerGroups.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboPeerGroups.FormattingEnabled = True
        Me.cboPeerGroups.Location = New System.Drawing.Point(267, 297)
        Me.cboPeerGroups.Name = "cboPeerGroups"
        Me.cboPeerGroups.Size = New System.Drawing.Size(233, 21)
        Me.cboPeerGroups.TabIndex = 20
        '
        'Label21
        '
        Me.Label21.Location = New System.Drawing.Point(506, 293)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(47, 23)
        Me.Label21.TabIndex = 21
        Me.Label21.Text = "Count"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblVendorCount
        '
        Me.lblVendorCount.Location = New System.Drawing.Point(542, 293)
        Me.lblVendorCount.Name = "lblVendorCount"
        Me.lblVendorCount.Size = New System.Drawing.Size(112, 23)
        Me.lblVendorCount.TabIndex = 22
        Me.lblVendorCount.Text = "--"
        Me.lblVendorCount.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ctlPeerGroupSelection
        '
        Me.Controls.Add(Me.lblVendorCount)
        Me.Controls.Add(Me.Label21)
        Me.Controls.Add(Me.cboPeerGroups)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.lblSuggestedPeerGroup)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.lblAbove50Percent)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.lblScanners)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.lblStoreType)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.lblSquareFeet)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.lblRegisters)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.lblWICSales)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.lblSales)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.lblGeographicArea)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Name = "ctlPeerGroupSelection"
        Me.Size = New System.Drawing.Size(700, 544)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lblGeographicArea As System.Windows.Forms.Label
    Friend WithEvents lblSales As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents lblWICSales As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents lblRegisters As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents lblSquareFeet As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents lblStoreType As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents lblScanners As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents lblAbove50Percent As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents lblSuggestedPeerGroup As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents cboPeerGroups As System.Windows.Forms.ComboBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents lblVendorCount As System.Windows.Forms.Label
    Public WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider

End Class
