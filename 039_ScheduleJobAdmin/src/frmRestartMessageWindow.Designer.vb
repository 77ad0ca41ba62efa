<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRestartMessageWindow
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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmRestartMessageWindow))
        Me.pnlRequiredProcess = New System.Windows.Forms.Panel
        Me.lblRequired6 = New System.Windows.Forms.Label
        Me.lblRequired5 = New System.Windows.Forms.Label
        Me.lblRequired4 = New System.Windows.Forms.Label
        Me.lblRequired3 = New System.Windows.Forms.Label
        Me.lblRequiedYrMonth = New System.Windows.Forms.Label
        Me.lblRequied2 = New System.Windows.Forms.Label
        Me.lblRequiredProcess = New System.Windows.Forms.Label
        Me.picRequired = New System.Windows.Forms.PictureBox
        Me.lblRequied1 = New System.Windows.Forms.Label
        Me.pnlOptionalProcess = New System.Windows.Forms.Panel
        Me.lblOptionalYrMonthEnd = New System.Windows.Forms.Label
        Me.lblOptional9 = New System.Windows.Forms.Label
        Me.lblOptional8 = New System.Windows.Forms.Label
        Me.lblOptionalProcess2 = New System.Windows.Forms.Label
        Me.lblOptional7 = New System.Windows.Forms.Label
        Me.lblOptionalProcess1 = New System.Windows.Forms.Label
        Me.lblOptional6 = New System.Windows.Forms.Label
        Me.lblOptional5 = New System.Windows.Forms.Label
        Me.lblOptional4 = New System.Windows.Forms.Label
        Me.lblOptional3 = New System.Windows.Forms.Label
        Me.lblOptionalYrMonth = New System.Windows.Forms.Label
        Me.lblOptional2 = New System.Windows.Forms.Label
        Me.lblOptionalProcess = New System.Windows.Forms.Label
        Me.picOptional = New System.Windows.Forms.PictureBox
        Me.lblOptional1 = New System.Windows.Forms.Label
        Me.pnlButtons = New System.Windows.Forms.Panel
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnNo = New System.Windows.Forms.Button
        Me.btnYes = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.pnlRequiredProcess.SuspendLayout()
        Me.pnlOptionalProcess.SuspendLayout()
        Me.pnlButtons.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlRequiredProcess
        '
        Me.pnlRequiredProcess.Controls.Add(Me.lblRequired6)
        Me.pnlRequiredProcess.Controls.Add(Me.lblRequired5)
        Me.pnlRequiredProcess.Controls.Add(Me.lblRequired4)
        Me.pnlRequiredProcess.Controls.Add(Me.lblRequired3)
        Me.pnlRequiredProcess.Controls.Add(Me.lblRequiedYrMonth)
        Me.pnlRequiredProcess.Controls.Add(Me.lblRequied2)
        Me.pnlRequiredProcess.Controls.Add(Me.lblRequiredProcess)
        Me.pnlRequiredProcess.Controls.Add(Me.picRequired)
        Me.pnlRequiredProcess.Controls.Add(Me.lblRequied1)
        Me.pnlRequiredProcess.Controls.Add(Me.Label1)
        Me.pnlRequiredProcess.Controls.Add(Me.Label2)
        Me.pnlRequiredProcess.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlRequiredProcess.Location = New System.Drawing.Point(0, 0)
        Me.pnlRequiredProcess.Name = "pnlRequiredProcess"
        Me.pnlRequiredProcess.Size = New System.Drawing.Size(712, 144)
        Me.pnlRequiredProcess.TabIndex = 0
        Me.pnlRequiredProcess.Visible = False
        '
        'lblRequired6
        '
        Me.lblRequired6.Location = New System.Drawing.Point(88, 104)
        Me.lblRequired6.Name = "lblRequired6"
        Me.lblRequired6.Size = New System.Drawing.Size(552, 16)
        Me.lblRequired6.TabIndex = 7
        Me.lblRequired6.Text = "Press No if you have not received approval for a restart. Please contact Technica" & _
            "l Support for assistance."
        '
        'lblRequired5
        '
        Me.lblRequired5.Location = New System.Drawing.Point(88, 80)
        Me.lblRequired5.Name = "lblRequired5"
        Me.lblRequired5.Size = New System.Drawing.Size(368, 16)
        Me.lblRequired5.TabIndex = 6
        Me.lblRequired5.Text = "Press Yes if technical support has approved a restart for Month End."
        '
        'lblRequired4
        '
        Me.lblRequired4.Location = New System.Drawing.Point(88, 56)
        Me.lblRequired4.Name = "lblRequired4"
        Me.lblRequired4.Size = New System.Drawing.Size(368, 16)
        Me.lblRequired4.TabIndex = 5
        Me.lblRequired4.Text = "Month end must be restarted to allow completion of required processes."
        '
        'lblRequired3
        '
        Me.lblRequired3.Location = New System.Drawing.Point(432, 32)
        Me.lblRequired3.Name = "lblRequired3"
        Me.lblRequired3.Size = New System.Drawing.Size(136, 16)
        Me.lblRequired3.TabIndex = 4
        Me.lblRequired3.Text = "did not finish successfully."
        '
        'lblRequiedYrMonth
        '
        Me.lblRequiedYrMonth.Location = New System.Drawing.Point(352, 32)
        Me.lblRequiedYrMonth.Name = "lblRequiedYrMonth"
        Me.lblRequiedYrMonth.Size = New System.Drawing.Size(72, 16)
        Me.lblRequiedYrMonth.TabIndex = 3
        '
        'lblRequied2
        '
        Me.lblRequied2.Location = New System.Drawing.Point(320, 32)
        Me.lblRequied2.Name = "lblRequied2"
        Me.lblRequied2.Size = New System.Drawing.Size(24, 16)
        Me.lblRequied2.TabIndex = 2
        Me.lblRequied2.Text = "for"
        '
        'lblRequiredProcess
        '
        Me.lblRequiredProcess.Location = New System.Drawing.Point(208, 32)
        Me.lblRequiredProcess.Name = "lblRequiredProcess"
        Me.lblRequiredProcess.Size = New System.Drawing.Size(96, 16)
        Me.lblRequiredProcess.TabIndex = 1
        '
        'picRequired
        '
        Me.picRequired.Image = CType(resources.GetObject("picRequired.Image"), System.Drawing.Image)
        Me.picRequired.Location = New System.Drawing.Point(24, 24)
        Me.picRequired.Name = "picRequired"
        Me.picRequired.Size = New System.Drawing.Size(32, 32)
        Me.picRequired.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picRequired.TabIndex = 1
        Me.picRequired.TabStop = False
        '
        'lblRequied1
        '
        Me.lblRequied1.Location = New System.Drawing.Point(88, 32)
        Me.lblRequied1.Name = "lblRequied1"
        Me.lblRequied1.Size = New System.Drawing.Size(112, 16)
        Me.lblRequied1.TabIndex = 0
        Me.lblRequied1.Text = "The requied process "
        '
        'pnlOptionalProcess
        '
        Me.pnlOptionalProcess.Controls.Add(Me.lblOptionalYrMonthEnd)
        Me.pnlOptionalProcess.Controls.Add(Me.lblOptional9)
        Me.pnlOptionalProcess.Controls.Add(Me.lblOptional8)
        Me.pnlOptionalProcess.Controls.Add(Me.lblOptionalProcess2)
        Me.pnlOptionalProcess.Controls.Add(Me.lblOptional7)
        Me.pnlOptionalProcess.Controls.Add(Me.lblOptionalProcess1)
        Me.pnlOptionalProcess.Controls.Add(Me.lblOptional6)
        Me.pnlOptionalProcess.Controls.Add(Me.lblOptional5)
        Me.pnlOptionalProcess.Controls.Add(Me.lblOptional4)
        Me.pnlOptionalProcess.Controls.Add(Me.lblOptional3)
        Me.pnlOptionalProcess.Controls.Add(Me.lblOptionalYrMonth)
        Me.pnlOptionalProcess.Controls.Add(Me.lblOptional2)
        Me.pnlOptionalProcess.Controls.Add(Me.lblOptionalProcess)
        Me.pnlOptionalProcess.Controls.Add(Me.picOptional)
        Me.pnlOptionalProcess.Controls.Add(Me.lblOptional1)
        Me.pnlOptionalProcess.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlOptionalProcess.Location = New System.Drawing.Point(0, 144)
        Me.pnlOptionalProcess.Name = "pnlOptionalProcess"
        Me.pnlOptionalProcess.Size = New System.Drawing.Size(712, 184)
        Me.pnlOptionalProcess.TabIndex = 1
        Me.pnlOptionalProcess.Visible = False
        '
        'lblOptionalYrMonthEnd
        '
        Me.lblOptionalYrMonthEnd.Location = New System.Drawing.Point(614, 153)
        Me.lblOptionalYrMonthEnd.Name = "lblOptionalYrMonthEnd"
        Me.lblOptionalYrMonthEnd.Size = New System.Drawing.Size(72, 16)
        Me.lblOptionalYrMonthEnd.TabIndex = 13
        '
        'lblOptional9
        '
        Me.lblOptional9.Location = New System.Drawing.Point(88, 155)
        Me.lblOptional9.Name = "lblOptional9"
        Me.lblOptional9.Size = New System.Drawing.Size(528, 16)
        Me.lblOptional9.TabIndex = 12
        Me.lblOptional9.Text = "Press No if you want to terminate the restart and continue to schedule a complete" & _
            " rerun of month end for "
        '
        'lblOptional8
        '
        Me.lblOptional8.Location = New System.Drawing.Point(296, 128)
        Me.lblOptional8.Name = "lblOptional8"
        Me.lblOptional8.Size = New System.Drawing.Size(320, 16)
        Me.lblOptional8.TabIndex = 11
        Me.lblOptional8.Text = "will also be restarted regardless of completion status."
        '
        'lblOptionalProcess2
        '
        Me.lblOptionalProcess2.Location = New System.Drawing.Point(88, 128)
        Me.lblOptionalProcess2.Name = "lblOptionalProcess2"
        Me.lblOptionalProcess2.Size = New System.Drawing.Size(192, 16)
        Me.lblOptionalProcess2.TabIndex = 10
        '
        'lblOptional7
        '
        Me.lblOptional7.Location = New System.Drawing.Point(461, 101)
        Me.lblOptional7.Name = "lblOptional7"
        Me.lblOptional7.Size = New System.Drawing.Size(203, 16)
        Me.lblOptional7.TabIndex = 9
        Me.lblOptional7.Text = "Any optional processed that run after "
        '
        'lblOptionalProcess1
        '
        Me.lblOptionalProcess1.Location = New System.Drawing.Point(248, 102)
        Me.lblOptionalProcess1.Name = "lblOptionalProcess1"
        Me.lblOptionalProcess1.Size = New System.Drawing.Size(192, 16)
        Me.lblOptionalProcess1.TabIndex = 8
        '
        'lblOptional6
        '
        Me.lblOptional6.Location = New System.Drawing.Point(88, 102)
        Me.lblOptional6.Name = "lblOptional6"
        Me.lblOptional6.Size = New System.Drawing.Size(160, 16)
        Me.lblOptional6.TabIndex = 7
        Me.lblOptional6.Text = "Press Yes if you want to restart"
        '
        'lblOptional5
        '
        Me.lblOptional5.Location = New System.Drawing.Point(88, 80)
        Me.lblOptional5.Name = "lblOptional5"
        Me.lblOptional5.Size = New System.Drawing.Size(368, 16)
        Me.lblOptional5.TabIndex = 6
        Me.lblOptional5.Text = "Press Cancel if you want to view the log."
        '
        'lblOptional4
        '
        Me.lblOptional4.Location = New System.Drawing.Point(88, 56)
        Me.lblOptional4.Name = "lblOptional4"
        Me.lblOptional4.Size = New System.Drawing.Size(368, 16)
        Me.lblOptional4.TabIndex = 5
        Me.lblOptional4.Text = "It is highly recommended that you view the log before preceeding."
        '
        'lblOptional3
        '
        Me.lblOptional3.Location = New System.Drawing.Point(536, 32)
        Me.lblOptional3.Name = "lblOptional3"
        Me.lblOptional3.Size = New System.Drawing.Size(136, 16)
        Me.lblOptional3.TabIndex = 4
        Me.lblOptional3.Text = "did not finish successfully."
        '
        'lblOptionalYrMonth
        '
        Me.lblOptionalYrMonth.Location = New System.Drawing.Point(456, 32)
        Me.lblOptionalYrMonth.Name = "lblOptionalYrMonth"
        Me.lblOptionalYrMonth.Size = New System.Drawing.Size(72, 16)
        Me.lblOptionalYrMonth.TabIndex = 3
        '
        'lblOptional2
        '
        Me.lblOptional2.Location = New System.Drawing.Point(432, 32)
        Me.lblOptional2.Name = "lblOptional2"
        Me.lblOptional2.Size = New System.Drawing.Size(24, 16)
        Me.lblOptional2.TabIndex = 2
        Me.lblOptional2.Text = "for"
        '
        'lblOptionalProcess
        '
        Me.lblOptionalProcess.Location = New System.Drawing.Point(232, 32)
        Me.lblOptionalProcess.Name = "lblOptionalProcess"
        Me.lblOptionalProcess.Size = New System.Drawing.Size(192, 16)
        Me.lblOptionalProcess.TabIndex = 1
        '
        'picOptional
        '
        Me.picOptional.Image = CType(resources.GetObject("picOptional.Image"), System.Drawing.Image)
        Me.picOptional.Location = New System.Drawing.Point(24, 16)
        Me.picOptional.Name = "picOptional"
        Me.picOptional.Size = New System.Drawing.Size(32, 32)
        Me.picOptional.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picOptional.TabIndex = 2
        Me.picOptional.TabStop = False
        '
        'lblOptional1
        '
        Me.lblOptional1.Location = New System.Drawing.Point(88, 32)
        Me.lblOptional1.Name = "lblOptional1"
        Me.lblOptional1.Size = New System.Drawing.Size(144, 16)
        Me.lblOptional1.TabIndex = 0
        Me.lblOptional1.Text = "The optional report process"
        '
        'pnlButtons
        '
        Me.pnlButtons.Controls.Add(Me.btnCancel)
        Me.pnlButtons.Controls.Add(Me.btnNo)
        Me.pnlButtons.Controls.Add(Me.btnYes)
        Me.pnlButtons.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlButtons.Location = New System.Drawing.Point(0, 352)
        Me.pnlButtons.Name = "pnlButtons"
        Me.pnlButtons.Size = New System.Drawing.Size(712, 48)
        Me.pnlButtons.TabIndex = 2
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(408, 16)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(88, 24)
        Me.btnCancel.TabIndex = 2
        Me.btnCancel.Text = "Cancel"
        '
        'btnNo
        '
        Me.btnNo.Location = New System.Drawing.Point(312, 16)
        Me.btnNo.Name = "btnNo"
        Me.btnNo.Size = New System.Drawing.Size(88, 24)
        Me.btnNo.TabIndex = 1
        Me.btnNo.Text = "No"
        '
        'btnYes
        '
        Me.btnYes.Location = New System.Drawing.Point(216, 16)
        Me.btnYes.Name = "btnYes"
        Me.btnYes.Size = New System.Drawing.Size(88, 24)
        Me.btnYes.TabIndex = 0
        Me.btnYes.Text = "Yes"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(440, 32)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(136, 16)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "did not finish successfully."
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(352, 32)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(72, 16)
        Me.Label2.TabIndex = 3
        '
        'frmRestartMessageWindow
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(712, 400)
        Me.Controls.Add(Me.pnlButtons)
        Me.Controls.Add(Me.pnlOptionalProcess)
        Me.Controls.Add(Me.pnlRequiredProcess)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmRestartMessageWindow"
        Me.Text = "Scheduled Job Administration"
        Me.pnlRequiredProcess.ResumeLayout(False)
        Me.pnlOptionalProcess.ResumeLayout(False)
        Me.pnlButtons.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pnlRequiredProcess As System.Windows.Forms.Panel
    Friend WithEvents pnlOptionalProcess As System.Windows.Forms.Panel
    Friend WithEvents lblRequied1 As System.Windows.Forms.Label
    Friend WithEvents lblOptional1 As System.Windows.Forms.Label
    Friend WithEvents picRequired As System.Windows.Forms.PictureBox
    Friend WithEvents picOptional As System.Windows.Forms.PictureBox
    Friend WithEvents lblRequiredProcess As System.Windows.Forms.Label
    Friend WithEvents lblRequied2 As System.Windows.Forms.Label
    Friend WithEvents lblRequiedYrMonth As System.Windows.Forms.Label
    Friend WithEvents lblRequired3 As System.Windows.Forms.Label
    Friend WithEvents lblRequired4 As System.Windows.Forms.Label
    Friend WithEvents lblRequired5 As System.Windows.Forms.Label
    Friend WithEvents lblRequired6 As System.Windows.Forms.Label
    Friend WithEvents lblOptionalProcess As System.Windows.Forms.Label
    Friend WithEvents lblOptional2 As System.Windows.Forms.Label
    Friend WithEvents lblOptionalYrMonth As System.Windows.Forms.Label
    Friend WithEvents lblOptional3 As System.Windows.Forms.Label
    Friend WithEvents lblOptional4 As System.Windows.Forms.Label
    Friend WithEvents lblOptional5 As System.Windows.Forms.Label
    Friend WithEvents lblOptional6 As System.Windows.Forms.Label
    Friend WithEvents lblOptionalProcess1 As System.Windows.Forms.Label
    Friend WithEvents lblOptional7 As System.Windows.Forms.Label
    Friend WithEvents lblOptionalProcess2 As System.Windows.Forms.Label
    Friend WithEvents lblOptional8 As System.Windows.Forms.Label
    Friend WithEvents lblOptional9 As System.Windows.Forms.Label
    Friend WithEvents lblOptionalYrMonthEnd As System.Windows.Forms.Label
    Friend WithEvents pnlButtons As System.Windows.Forms.Panel
    Friend WithEvents btnYes As System.Windows.Forms.Button
    Friend WithEvents btnNo As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
End Class
