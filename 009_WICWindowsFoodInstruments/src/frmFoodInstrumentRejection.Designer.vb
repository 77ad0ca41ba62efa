Option Strict Off
Option Explicit On 
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmFoodInstrumentRejection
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

    Friend WithEvents dgRejectReasons As WIC.Windows.Common.DataGrid
    Friend WithEvents grpReasons As System.Windows.Forms.GroupBox
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents lblSerialNumber As System.Windows.Forms.Label
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents lblSerialNumberText As System.Windows.Forms.Label
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmFoodInstrumentRejection))
        Me.grpReasons = New System.Windows.Forms.GroupBox
        Me.dgRejectReasons = New WIC.Windows.Common.DataGrid
        Me.btnClose = New System.Windows.Forms.Button
        Me.lblSerialNumber = New System.Windows.Forms.Label
        Me.lblSerialNumberText = New System.Windows.Forms.Label
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.grpReasons.SuspendLayout()
        CType(Me.dgRejectReasons, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'grpReasons
        '
        Me.grpReasons.Controls.Add(Me.dgRejectReasons)
        Me.grpReasons.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpReasons.Location = New System.Drawing.Point(8, 36)
        Me.grpReasons.Name = "grpReasons"
        Me.grpReasons.Size = New System.Drawing.Size(400, 132)
        Me.grpReasons.TabIndex = 1
        Me.grpReasons.TabStop = False
        Me.grpReasons.Text = "Reject Reasons"
        '
        'dgRejectReasons
        '
        Me.dgRejectReasons.AllowNavigation = False
        Me.dgRejectReasons.BackgroundColor = System.Drawing.SystemColors.Window
        Me.dgRejectReasons.CaptionVisible = False
        Me.dgRejectReasons.DataMember = ""
        Me.dgRejectReasons.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgRejectReasons.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.dgRejectReasons.Location = New System.Drawing.Point(3, 16)
        Me.dgRejectReasons.Mode = WIC.Windows.Common.SelectionMode.FullRowSelect
        Me.dgRejectReasons.Name = "dgRejectReasons"
        Me.dgRejectReasons.ReadOnly = True
        Me.dgRejectReasons.RowHeadersVisible = False
        Me.dgRejectReasons.Size = New System.Drawing.Size(394, 113)
        Me.dgRejectReasons.TabIndex = 2
        '
        'btnClose
        '
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnClose.Location = New System.Drawing.Point(335, 184)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(72, 23)
        Me.btnClose.TabIndex = 3
        Me.btnClose.Text = "Close"
        '
        'lblSerialNumber
        '
        Me.lblSerialNumber.Location = New System.Drawing.Point(16, 12)
        Me.lblSerialNumber.Name = "lblSerialNumber"
        Me.lblSerialNumber.Size = New System.Drawing.Size(93, 20)
        Me.lblSerialNumber.TabIndex = 0
        Me.lblSerialNumber.Text = "Benefit Number"
        '
        'lblSerialNumberText
        '
        Me.lblSerialNumberText.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblSerialNumberText.Location = New System.Drawing.Point(115, 12)
        Me.lblSerialNumberText.Name = "lblSerialNumberText"
        Me.lblSerialNumberText.Size = New System.Drawing.Size(72, 20)
        Me.lblSerialNumberText.TabIndex = 0
        Me.lblSerialNumberText.Text = "00655825"
        '
        'frmFoodInstrumentRejection
        '
        Me.AcceptButton = Me.btnClose
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(414, 215)
        Me.Controls.Add(Me.lblSerialNumberText)
        Me.Controls.Add(Me.lblSerialNumber)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.grpReasons)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmFoodInstrumentRejection"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Food Instrument Reject Information"
        Me.grpReasons.ResumeLayout(False)
        CType(Me.dgRejectReasons, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
