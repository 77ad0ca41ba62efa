<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctlEventsTab
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.dgEventsActivities = New System.Windows.Forms.DataGridView
        CType(Me.dgEventsActivities, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'dgEventsActivities
        '
        Me.dgEventsActivities.AllowUserToAddRows = False
        Me.dgEventsActivities.AllowUserToDeleteRows = False
        Me.dgEventsActivities.AllowUserToResizeRows = False
        Me.dgEventsActivities.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.dgEventsActivities.BackgroundColor = System.Drawing.SystemColors.Window
        Me.dgEventsActivities.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgEventsActivities.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgEventsActivities.DefaultCellStyle = DataGridViewCellStyle1
        Me.dgEventsActivities.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgEventsActivities.Location = New System.Drawing.Point(0, 0)
        Me.dgEventsActivities.MultiSelect = False
        Me.dgEventsActivities.Name = "dgEventsActivities"
        Me.dgEventsActivities.ReadOnly = True
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.ActiveCaption
        Me.dgEventsActivities.RowsDefaultCellStyle = DataGridViewCellStyle2
        Me.dgEventsActivities.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgEventsActivities.ShowCellErrors = False
        Me.dgEventsActivities.ShowCellToolTips = False
        Me.dgEventsActivities.ShowEditingIcon = False
        Me.dgEventsActivities.ShowRowErrors = False
        Me.dgEventsActivities.Size = New System.Drawing.Size(597, 386)
        Me.dgEventsActivities.TabIndex = 0
        '
        'ctlEventsTab
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.dgEventsActivities)
        Me.Name = "ctlEventsTab"
        Me.Size = New System.Drawing.Size(597, 386)
        CType(Me.dgEventsActivities, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents dgEventsActivities As System.Windows.Forms.DataGridView

End Class
