Partial Public Class frmFilterApptsByResource
    Inherits DRALENIA.BPDS.Windows.Forms.Form

#Region "Windows Form Designer generated code"

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'This call is required by the Windows Form Designer.
    Private components As System.ComponentModel.IContainer

    Friend WithEvents grpFilters As System.Windows.Forms.GroupBox
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents dgFilters As WIC.Windows.Common.DataGrid
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider

    ' NOTE: The following procedure is required by the Windows Form Designer
    ' It can be modified using the Windows Form Designer.  
    ' Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.grpFilters = New System.Windows.Forms.GroupBox
        Me.dgFilters = New WIC.Windows.Common.DataGrid
        Me.btnClose = New System.Windows.Forms.Button
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.grpFilters.SuspendLayout()
        CType(Me.dgFilters, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'grpFilters
        '
        Me.grpFilters.Controls.Add(Me.dgFilters)
        Me.grpFilters.Location = New System.Drawing.Point(8, 8)
        Me.grpFilters.Name = "grpFilters"
        Me.grpFilters.Size = New System.Drawing.Size(296, 264)
        Me.grpFilters.TabIndex = 0
        Me.grpFilters.TabStop = False
        '
        'dgFilters
        '
        Me.dgFilters.BackgroundColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.dgFilters.CaptionVisible = False
        Me.dgFilters.DataMember = ""
        Me.dgFilters.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.dgFilters.Location = New System.Drawing.Point(8, 16)
        Me.dgFilters.Mode = WIC.Windows.Common.SelectionMode.FullPopulation
        Me.dgFilters.Name = "dgFilters"
        Me.dgFilters.RowHeadersVisible = False
        Me.dgFilters.Size = New System.Drawing.Size(280, 240)
        Me.dgFilters.TabIndex = 0
        '
        'btnClose
        '
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnClose.Location = New System.Drawing.Point(224, 280)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.TabIndex = 1
        Me.btnClose.Text = "Close"
        '
        'frmFilterApptsByResource
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(314, 310)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.grpFilters)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HelpProvider1.SetHelpKeyword(Me, "AppAdmin\Filter_Appointments_by_Resource_SCREEN.htm")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmFilterApptsByResource"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Filter Appointments By Resource"
        Me.grpFilters.ResumeLayout(False)
        CType(Me.dgFilters, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
