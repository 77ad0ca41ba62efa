<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctlReportDestination
    Inherits System.Windows.Forms.UserControl

    'UserControl1 overrides dispose to clean up the component list.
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

    Public WithEvents rdoSaveAsPDF As System.Windows.Forms.RadioButton
    Public WithEvents rdoSendToPrinter As System.Windows.Forms.RadioButton
    Public WithEvents rdoDisplayOnScreen As System.Windows.Forms.RadioButton
    Public WithEvents grpReportDestination As GroupBox
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.grpReportDestination = New GroupBox(Me.components)
        Me.rdoSaveAsPDF = New System.Windows.Forms.RadioButton
        Me.rdoSendToPrinter = New System.Windows.Forms.RadioButton
        Me.rdoDisplayOnScreen = New System.Windows.Forms.RadioButton
        Me.grpReportDestination.SuspendLayout()
        Me.SuspendLayout()
        '
        'grpReportDestination
        '
        Me.grpReportDestination.Controls.Add(Me.rdoSaveAsPDF)
        Me.grpReportDestination.Controls.Add(Me.rdoSendToPrinter)
        Me.grpReportDestination.Controls.Add(Me.rdoDisplayOnScreen)
        Me.grpReportDestination.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grpReportDestination.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpReportDestination.Location = New System.Drawing.Point(0, 0)
        Me.grpReportDestination.Name = "grpReportDestination"
        Me.grpReportDestination.Size = New System.Drawing.Size(404, 60)
        Me.grpReportDestination.TabIndex = 7
        Me.grpReportDestination.TabStop = False
        Me.grpReportDestination.Text = "Report Destination"
        '
        'rdoSaveAsPDF
        '
        Me.rdoSaveAsPDF.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.rdoSaveAsPDF.Location = New System.Drawing.Point(264, 21)
        Me.rdoSaveAsPDF.Name = "rdoSaveAsPDF"
        Me.rdoSaveAsPDF.Size = New System.Drawing.Size(96, 24)
        Me.rdoSaveAsPDF.TabIndex = 2
        Me.rdoSaveAsPDF.Text = "Save as PDF"
        '
        'rdoSendToPrinter
        '
        Me.rdoSendToPrinter.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.rdoSendToPrinter.Location = New System.Drawing.Point(144, 21)
        Me.rdoSendToPrinter.Name = "rdoSendToPrinter"
        Me.rdoSendToPrinter.Size = New System.Drawing.Size(120, 24)
        Me.rdoSendToPrinter.TabIndex = 1
        Me.rdoSendToPrinter.Text = "Send to Printer"
        '
        'rdoDisplayOnScreen
        '
        Me.rdoDisplayOnScreen.Checked = True
        Me.rdoDisplayOnScreen.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.rdoDisplayOnScreen.Location = New System.Drawing.Point(16, 21)
        Me.rdoDisplayOnScreen.Name = "rdoDisplayOnScreen"
        Me.rdoDisplayOnScreen.Size = New System.Drawing.Size(120, 24)
        Me.rdoDisplayOnScreen.TabIndex = 0
        Me.rdoDisplayOnScreen.TabStop = True
        Me.rdoDisplayOnScreen.Text = "Display on Screen"
        '
        'ctlReportDestination
        '
        Me.Controls.Add(Me.grpReportDestination)
        Me.Name = "ctlReportDestination"
        Me.Size = New System.Drawing.Size(404, 60)
        Me.grpReportDestination.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
