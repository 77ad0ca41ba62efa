<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEditHeightWeight
    Inherits WIC.Windows.Participant.frmAddHeightWeight

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  Do not modify it
    'using the code editor.
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmEditHeightWeight))
        Me.grpMeasurementPosition.SuspendLayout()
        CType(Me.uccMeasurementDate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'HelpProvider1
        '
        Me.HelpProvider1.HelpNamespace = "C:\Program Files (x86)\Microsoft Visual Studio 9.0\Common7\IDE\..\help\Clinic.chm"
        '
        'frmEditHeightWeight
        '
        Me.ClientSize = New System.Drawing.Size(504, 325)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.HelpProvider1.SetHelpKeyword(Me, "6200")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.TopicId)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmEditHeightWeight"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.grpMeasurementPosition.ResumeLayout(False)
        CType(Me.uccMeasurementDate, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
