Partial Public Class ctlReportDestinationWithExcel
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Public WithEvents rdoSaveAsPDF As System.Windows.Forms.RadioButton
    Public WithEvents rdoSendToPrinter As System.Windows.Forms.RadioButton
    Public WithEvents rdoDisplayOnScreen As System.Windows.Forms.RadioButton
    Public WithEvents grpReportDestination As System.Windows.Forms.GroupBox
    Public WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Public WithEvents rdoSaveasExcel As System.Windows.Forms.RadioButton
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.grpReportDestination = New System.Windows.Forms.GroupBox
        Me.rdoSaveasExcel = New System.Windows.Forms.RadioButton
        Me.rdoSaveAsPDF = New System.Windows.Forms.RadioButton
        Me.rdoSendToPrinter = New System.Windows.Forms.RadioButton
        Me.rdoDisplayOnScreen = New System.Windows.Forms.RadioButton
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel
        Me.grpReportDestination.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'grpReportDestination
        '
        Me.grpReportDestination.Controls.Add(Me.TableLayoutPanel1)
        Me.grpReportDestination.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grpReportDestination.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpReportDestination.Location = New System.Drawing.Point(0, 0)
        Me.grpReportDestination.Name = "grpReportDestination"
        Me.grpReportDestination.Size = New System.Drawing.Size(420, 92)
        Me.grpReportDestination.TabIndex = 7
        Me.grpReportDestination.TabStop = False
        Me.grpReportDestination.Text = "Report Destination"
        '
        'rdoSaveasExcel
        '
        Me.rdoSaveasExcel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.rdoSaveasExcel.Location = New System.Drawing.Point(237, 39)
        Me.rdoSaveasExcel.Margin = New System.Windows.Forms.Padding(30, 3, 3, 3)
        Me.rdoSaveasExcel.Name = "rdoSaveasExcel"
        Me.rdoSaveasExcel.Size = New System.Drawing.Size(128, 24)
        Me.rdoSaveasExcel.TabIndex = 3
        Me.rdoSaveasExcel.Text = "Save as Spreadsheet"
        '
        'rdoSaveAsPDF
        '
        Me.rdoSaveAsPDF.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.rdoSaveAsPDF.Location = New System.Drawing.Point(237, 3)
        Me.rdoSaveAsPDF.Margin = New System.Windows.Forms.Padding(30, 3, 3, 3)
        Me.rdoSaveAsPDF.Name = "rdoSaveAsPDF"
        Me.rdoSaveAsPDF.Size = New System.Drawing.Size(96, 24)
        Me.rdoSaveAsPDF.TabIndex = 2
        Me.rdoSaveAsPDF.Text = "Save as PDF"
        '
        'rdoSendToPrinter
        '
        Me.rdoSendToPrinter.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.rdoSendToPrinter.Location = New System.Drawing.Point(30, 39)
        Me.rdoSendToPrinter.Margin = New System.Windows.Forms.Padding(30, 3, 3, 3)
        Me.rdoSendToPrinter.Name = "rdoSendToPrinter"
        Me.rdoSendToPrinter.Size = New System.Drawing.Size(120, 24)
        Me.rdoSendToPrinter.TabIndex = 1
        Me.rdoSendToPrinter.Text = "Send to Printer"
        '
        'rdoDisplayOnScreen
        '
        Me.rdoDisplayOnScreen.Checked = True
        Me.rdoDisplayOnScreen.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.rdoDisplayOnScreen.Location = New System.Drawing.Point(30, 3)
        Me.rdoDisplayOnScreen.Margin = New System.Windows.Forms.Padding(30, 3, 3, 3)
        Me.rdoDisplayOnScreen.Name = "rdoDisplayOnScreen"
        Me.rdoDisplayOnScreen.Size = New System.Drawing.Size(120, 24)
        Me.rdoDisplayOnScreen.TabIndex = 0
        Me.rdoDisplayOnScreen.TabStop = True
        Me.rdoDisplayOnScreen.Text = "Display on Screen"
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.rdoSaveAsPDF, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.rdoSendToPrinter, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.rdoSaveasExcel, 1, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.rdoDisplayOnScreen, 0, 0)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(3, 16)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 2
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(414, 73)
        Me.TableLayoutPanel1.TabIndex = 4
        '
        'ctlReportDestinationWithExcel
        '
        Me.Controls.Add(Me.grpReportDestination)
        Me.Name = "ctlReportDestinationWithExcel"
        Me.Size = New System.Drawing.Size(420, 92)
        Me.grpReportDestination.ResumeLayout(False)
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
