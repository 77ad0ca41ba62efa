<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmReportDialogWithYearOnly
    Inherits WIC.Windows.Common.frmReportDialogWithDestination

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

    Public WithEvents grpYear As System.Windows.Forms.GroupBox
    Public WithEvents lblYear As System.Windows.Forms.Label
    Public WithEvents nudYear As System.Windows.Forms.NumericUpDown

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.grpYear = New System.Windows.Forms.GroupBox
        Me.lblYear = New System.Windows.Forms.Label
        Me.nudYear = New System.Windows.Forms.NumericUpDown
        Me.grpYear.SuspendLayout()
        CType(Me.nudYear, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'grpYear
        '
        Me.grpYear.Controls.Add(Me.lblYear)
        Me.grpYear.Controls.Add(Me.nudYear)
        Me.grpYear.Dock = System.Windows.Forms.DockStyle.Top
        Me.grpYear.Location = New System.Drawing.Point(0, 0)
        Me.grpYear.Name = "grpYear"
        Me.grpYear.Size = New System.Drawing.Size(408, 48)
        Me.grpYear.TabIndex = 1
        Me.grpYear.TabStop = False
        '
        'lblYear
        '
        Me.lblYear.Location = New System.Drawing.Point(8, 16)
        Me.lblYear.Name = "lblYear"
        Me.lblYear.Size = New System.Drawing.Size(72, 21)
        Me.lblYear.TabIndex = 0
        Me.lblYear.Text = "Year"
        Me.lblYear.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'nudYear
        '
        Me.nudYear.Location = New System.Drawing.Point(88, 16)
        Me.nudYear.Maximum = New Decimal(New Integer() {9999, 0, 0, 0})
        Me.nudYear.Minimum = New Decimal(New Integer() {1900, 0, 0, 0})
        Me.nudYear.Name = "nudYear"
        Me.nudYear.Size = New System.Drawing.Size(64, 20)
        Me.nudYear.TabIndex = 1
        Me.nudYear.Value = New Decimal(New Integer() {1900, 0, 0, 0})
        '
        'frmReportDialogWithYearOnly
        '
        Me.ClientSize = New System.Drawing.Size(408, 256)
        Me.Controls.Add(Me.grpYear)
        Me.Name = "frmReportDialogWithYearOnly"
        Me.ShowNoticeType = False
        Me.Controls.SetChildIndex(Me.grpYear, 0)
        Me.grpYear.ResumeLayout(False)
        CType(Me.nudYear, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
