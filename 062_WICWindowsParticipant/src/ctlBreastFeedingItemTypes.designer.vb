Partial Class ctlBreastFeedingItemTypes
    Inherits System.Windows.Forms.UserControl

    'UserControl1 overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Protected WithEvents lstBreastFeedingItemTypes As System.Windows.Forms.ListBox
    Public WithEvents grpServiceSite As System.Windows.Forms.GroupBox
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.grpServiceSite = New System.Windows.Forms.GroupBox
        Me.lstBreastFeedingItemTypes = New System.Windows.Forms.ListBox
        Me.grpServiceSite.SuspendLayout()
        Me.SuspendLayout()
        '
        'grpServiceSite
        '
        Me.grpServiceSite.Controls.Add(Me.lstBreastFeedingItemTypes)
        Me.grpServiceSite.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpServiceSite.Location = New System.Drawing.Point(8, 8)
        Me.grpServiceSite.Name = "grpServiceSite"
        Me.grpServiceSite.Size = New System.Drawing.Size(388, 176)
        Me.grpServiceSite.TabIndex = 1
        Me.grpServiceSite.TabStop = False
        Me.grpServiceSite.Text = "Breastpumps Type(s)"
        '
        'lstBreastFeedingItemTypes
        '
        Me.lstBreastFeedingItemTypes.Location = New System.Drawing.Point(8, 20)
        Me.lstBreastFeedingItemTypes.Name = "lstBreastFeedingItemTypes"
        Me.lstBreastFeedingItemTypes.SelectionMode = System.Windows.Forms.SelectionMode.MultiSimple
        Me.lstBreastFeedingItemTypes.Size = New System.Drawing.Size(372, 147)
        Me.lstBreastFeedingItemTypes.TabIndex = 0
        Me.lstBreastFeedingItemTypes.Tag = "Clinic(s)"
        '
        'ctlBreastFeedingItemTypes
        '
        Me.Controls.Add(Me.grpServiceSite)
        Me.Name = "ctlBreastFeedingItemTypes"
        Me.Size = New System.Drawing.Size(400, 192)
        Me.grpServiceSite.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
