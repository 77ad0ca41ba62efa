Partial Class ctlReportSelect
    Inherits System.Windows.Forms.UserControl

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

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

    Friend WithEvents lstReportName As System.Windows.Forms.ListBox
    Friend WithEvents lblMessage2 As System.Windows.Forms.Label
    Friend WithEvents lblMessage1 As System.Windows.Forms.Label
    Friend WithEvents lblLine As System.Windows.Forms.Label
    Friend WithEvents lblHeading As System.Windows.Forms.Label
    Friend WithEvents picReportGenerator As System.Windows.Forms.PictureBox

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(ctlReportSelect))
        Me.lstReportName = New System.Windows.Forms.ListBox
        Me.lblMessage2 = New System.Windows.Forms.Label
        Me.lblMessage1 = New System.Windows.Forms.Label
        Me.lblLine = New System.Windows.Forms.Label
        Me.lblHeading = New System.Windows.Forms.Label
        Me.picReportGenerator = New System.Windows.Forms.PictureBox
        Me.SuspendLayout()
        '
        'lstReportName
        '
        Me.lstReportName.Location = New System.Drawing.Point(176, 72)
        Me.lstReportName.Name = "lstReportName"
        Me.lstReportName.Size = New System.Drawing.Size(284, 316)
        Me.lstReportName.TabIndex = 1
        '
        'lblMessage2
        '
        Me.lblMessage2.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMessage2.ForeColor = System.Drawing.Color.DarkSlateBlue
        Me.lblMessage2.Location = New System.Drawing.Point(16, 300)
        Me.lblMessage2.Name = "lblMessage2"
        Me.lblMessage2.Size = New System.Drawing.Size(144, 80)
        Me.lblMessage2.TabIndex = 17
        Me.lblMessage2.Text = "The Report Generator will assist you in    creating a custom report   for outpu" & _
        "t to a printer, spreadsheet, or HTML document."
        '
        'lblMessage1
        '
        Me.lblMessage1.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMessage1.ForeColor = System.Drawing.Color.DarkSlateBlue
        Me.lblMessage1.Location = New System.Drawing.Point(176, 32)
        Me.lblMessage1.Name = "lblMessage1"
        Me.lblMessage1.Size = New System.Drawing.Size(288, 28)
        Me.lblMessage1.TabIndex = 18
        Me.lblMessage1.Text = "Select a previously defined report or select [New] to define a new report."
        '
        'lblLine
        '
        Me.lblLine.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblLine.Location = New System.Drawing.Point(8, 402)
        Me.lblLine.Name = "lblLine"
        Me.lblLine.Size = New System.Drawing.Size(456, 2)
        Me.lblLine.TabIndex = 19
        '
        'lblHeading
        '
        Me.lblHeading.BackColor = System.Drawing.Color.DarkSlateBlue
        Me.lblHeading.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHeading.ForeColor = System.Drawing.Color.Lime
        Me.lblHeading.Location = New System.Drawing.Point(8, 12)
        Me.lblHeading.Name = "lblHeading"
        Me.lblHeading.Size = New System.Drawing.Size(456, 14)
        Me.lblHeading.TabIndex = 20
        Me.lblHeading.Text = "R E P O R T   S E L E C T I O N"
        Me.lblHeading.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'picReportGenerator
        '
        Me.picReportGenerator.Image = CType(resources.GetObject("picReportGenerator.Image"), System.Drawing.Image)
        Me.picReportGenerator.Location = New System.Drawing.Point(16, 52)
        Me.picReportGenerator.Name = "picReportGenerator"
        Me.picReportGenerator.Size = New System.Drawing.Size(128, 224)
        Me.picReportGenerator.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picReportGenerator.TabIndex = 21
        Me.picReportGenerator.TabStop = False
        '
        'ctlReportSelect
        '
        Me.Controls.Add(Me.picReportGenerator)
        Me.Controls.Add(Me.lblHeading)
        Me.Controls.Add(Me.lblLine)
        Me.Controls.Add(Me.lblMessage1)
        Me.Controls.Add(Me.lblMessage2)
        Me.Controls.Add(Me.lstReportName)
        Me.Name = "ctlReportSelect"
        Me.Size = New System.Drawing.Size(488, 424)
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
