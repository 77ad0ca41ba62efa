Partial Public Class frmImmunization

    'Form overrides dispose to clean up the component list.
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

    Friend WithEvents chkOnSite As System.Windows.Forms.CheckBox
    Friend WithEvents btnNext As System.Windows.Forms.Button
    Friend WithEvents btnDone As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents lblVaccineID As System.Windows.Forms.Label
    Friend WithEvents lblDate As System.Windows.Forms.Label
    Friend WithEvents cboVaccine As System.Windows.Forms.ComboBox
    Friend WithEvents uccReceivedDate As WIC.Windows.Common.CalendarControl

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim DateButton1 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton
        Me.lblVaccineID = New System.Windows.Forms.Label
        Me.lblDate = New System.Windows.Forms.Label
        Me.cboVaccine = New System.Windows.Forms.ComboBox
        Me.chkOnSite = New System.Windows.Forms.CheckBox
        Me.btnNext = New System.Windows.Forms.Button
        Me.btnDone = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.uccReceivedDate = New WIC.Windows.Common.CalendarControl
        CType(Me.uccReceivedDate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblVaccineID
        '
        Me.lblVaccineID.Location = New System.Drawing.Point(8, 8)
        Me.lblVaccineID.Name = "lblVaccineID"
        Me.lblVaccineID.Size = New System.Drawing.Size(72, 16)
        Me.lblVaccineID.TabIndex = 0
        Me.lblVaccineID.Text = "Vaccine ID"
        Me.lblVaccineID.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblDate
        '
        Me.lblDate.Location = New System.Drawing.Point(8, 40)
        Me.lblDate.Name = "lblDate"
        Me.lblDate.Size = New System.Drawing.Size(72, 16)
        Me.lblDate.TabIndex = 2
        Me.lblDate.Text = "Date"
        Me.lblDate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboVaccine
        '
        Me.cboVaccine.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboVaccine.Location = New System.Drawing.Point(80, 8)
        Me.cboVaccine.Name = "cboVaccine"
        Me.cboVaccine.Size = New System.Drawing.Size(200, 21)
        Me.cboVaccine.TabIndex = 1
        Me.cboVaccine.Tag = "Vaccine"
        '
        'chkOnSite
        '
        Me.chkOnSite.Location = New System.Drawing.Point(80, 72)
        Me.chkOnSite.Name = "chkOnSite"
        Me.chkOnSite.TabIndex = 4
        Me.chkOnSite.Tag = "OnSite"
        Me.chkOnSite.Text = "On-site"
        '
        'btnNext
        '
        Me.btnNext.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnNext.Location = New System.Drawing.Point(288, 8)
        Me.btnNext.Name = "btnNext"
        Me.btnNext.TabIndex = 5
        Me.btnNext.Text = "&Next"
        '
        'btnDone
        '
        Me.btnDone.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnDone.Location = New System.Drawing.Point(288, 40)
        Me.btnDone.Name = "btnDone"
        Me.btnDone.TabIndex = 6
        Me.btnDone.Text = "&Done"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(288, 72)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.TabIndex = 7
        Me.btnCancel.Text = "Cancel"
        '
        'uccReceivedDate
        '
        Me.uccReceivedDate.BackColor = System.Drawing.SystemColors.Window
        Me.uccReceivedDate.DateButtons.Add(DateButton1)
        Me.uccReceivedDate.Location = New System.Drawing.Point(80, 40)
        Me.uccReceivedDate.Name = "uccReceivedDate"
        Me.uccReceivedDate.NonAutoSizeHeight = 23
        Me.uccReceivedDate.NullDateLabel = ""
        Me.uccReceivedDate.Size = New System.Drawing.Size(96, 21)
        Me.uccReceivedDate.TabIndex = 3
        Me.uccReceivedDate.Tag = "ReceivedDate"
        '
        'frmImmunization
        '
        Me.AcceptButton = Me.btnNext
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(368, 109)
        Me.Controls.Add(Me.uccReceivedDate)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnDone)
        Me.Controls.Add(Me.btnNext)
        Me.Controls.Add(Me.chkOnSite)
        Me.Controls.Add(Me.cboVaccine)
        Me.Controls.Add(Me.lblDate)
        Me.Controls.Add(Me.lblVaccineID)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmImmunization"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        CType(Me.uccReceivedDate, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
