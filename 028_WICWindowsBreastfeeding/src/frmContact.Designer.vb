Partial Public Class frmContact
    Inherits DRALENIA.BPDS.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents lblContactDate As System.Windows.Forms.Label
    Friend WithEvents uccContactDate As Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
    Friend WithEvents chkReferral As System.Windows.Forms.CheckBox
    Friend WithEvents rbWIC As System.Windows.Forms.RadioButton
    Friend WithEvents rbOther As System.Windows.Forms.RadioButton
    Friend WithEvents btnAdd As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents cboWIC As System.Windows.Forms.ComboBox
    Friend WithEvents cboOther As System.Windows.Forms.ComboBox
    Friend WithEvents lstTopics As System.Windows.Forms.ListBox
    Friend WithEvents cboContactType As System.Windows.Forms.ComboBox
    Friend WithEvents lblContactType As System.Windows.Forms.Label
    Friend WithEvents lblTopics As System.Windows.Forms.Label
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DateButton2 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmContact))
        Me.lblContactDate = New System.Windows.Forms.Label()
        Me.uccContactDate = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo()
        Me.chkReferral = New System.Windows.Forms.CheckBox()
        Me.rbWIC = New System.Windows.Forms.RadioButton()
        Me.rbOther = New System.Windows.Forms.RadioButton()
        Me.cboWIC = New System.Windows.Forms.ComboBox()
        Me.cboOther = New System.Windows.Forms.ComboBox()
        Me.btnAdd = New System.Windows.Forms.Button()
        Me.lstTopics = New System.Windows.Forms.ListBox()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.lblTopics = New System.Windows.Forms.Label()
        Me.cboContactType = New System.Windows.Forms.ComboBox()
        Me.lblContactType = New System.Windows.Forms.Label()
        CType(Me.uccContactDate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblContactDate
        '
        Me.lblContactDate.Location = New System.Drawing.Point(16, 16)
        Me.lblContactDate.Name = "lblContactDate"
        Me.lblContactDate.Size = New System.Drawing.Size(104, 24)
        Me.lblContactDate.TabIndex = 0
        Me.lblContactDate.Text = "Contact Date"
        '
        'uccContactDate
        '
        Me.uccContactDate.BackColor = System.Drawing.SystemColors.Window
        Me.uccContactDate.DateButtons.Add(DateButton2)
        Me.uccContactDate.Location = New System.Drawing.Point(120, 16)
        Me.uccContactDate.Name = "uccContactDate"
        Me.uccContactDate.NonAutoSizeHeight = 24
        Me.uccContactDate.Size = New System.Drawing.Size(88, 21)
        Me.uccContactDate.TabIndex = 1
        Me.uccContactDate.Tag = "uccContactDate"
        Me.uccContactDate.Value = CType(resources.GetObject("uccContactDate.Value"), Object)
        '
        'chkReferral
        '
        Me.chkReferral.Enabled = False
        Me.chkReferral.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkReferral.Location = New System.Drawing.Point(232, 16)
        Me.chkReferral.Name = "chkReferral"
        Me.chkReferral.Size = New System.Drawing.Size(72, 24)
        Me.chkReferral.TabIndex = 2
        Me.chkReferral.Tag = "chkReferral"
        Me.chkReferral.Text = "Is Referral"
        '
        'rbWIC
        '
        Me.rbWIC.Checked = True
        Me.rbWIC.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.rbWIC.Location = New System.Drawing.Point(16, 48)
        Me.rbWIC.Name = "rbWIC"
        Me.rbWIC.Size = New System.Drawing.Size(96, 24)
        Me.rbWIC.TabIndex = 3
        Me.rbWIC.TabStop = True
        Me.rbWIC.Text = "WIC Staff"
        '
        'rbOther
        '
        Me.rbOther.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.rbOther.Location = New System.Drawing.Point(16, 80)
        Me.rbOther.Name = "rbOther"
        Me.rbOther.Size = New System.Drawing.Size(96, 24)
        Me.rbOther.TabIndex = 5
        Me.rbOther.Text = "Other"
        '
        'cboWIC
        '
        Me.cboWIC.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboWIC.Location = New System.Drawing.Point(120, 48)
        Me.cboWIC.Name = "cboWIC"
        Me.cboWIC.Size = New System.Drawing.Size(192, 21)
        Me.cboWIC.TabIndex = 4
        Me.cboWIC.Tag = "cboWIC"
        '
        'cboOther
        '
        Me.cboOther.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboOther.Location = New System.Drawing.Point(120, 80)
        Me.cboOther.Name = "cboOther"
        Me.cboOther.Size = New System.Drawing.Size(192, 21)
        Me.cboOther.TabIndex = 6
        Me.cboOther.Tag = "cboOther"
        '
        'btnAdd
        '
        Me.btnAdd.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnAdd.Location = New System.Drawing.Point(320, 80)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(24, 24)
        Me.btnAdd.TabIndex = 7
        Me.btnAdd.Text = "..."
        '
        'lstTopics
        '
        Me.lstTopics.Location = New System.Drawing.Point(16, 184)
        Me.lstTopics.Name = "lstTopics"
        Me.lstTopics.SelectionMode = System.Windows.Forms.SelectionMode.MultiSimple
        Me.lstTopics.Size = New System.Drawing.Size(320, 95)
        Me.lstTopics.TabIndex = 22
        Me.lstTopics.Tag = "lstTopics"
        '
        'btnOK
        '
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.Location = New System.Drawing.Point(200, 296)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(64, 24)
        Me.btnOK.TabIndex = 31
        Me.btnOK.Text = "OK"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(280, 296)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(56, 24)
        Me.btnCancel.TabIndex = 32
        Me.btnCancel.Text = "Cancel"
        '
        'lblTopics
        '
        Me.lblTopics.Location = New System.Drawing.Point(16, 160)
        Me.lblTopics.Name = "lblTopics"
        Me.lblTopics.Size = New System.Drawing.Size(144, 16)
        Me.lblTopics.TabIndex = 21
        Me.lblTopics.Text = "Discussion Topics"
        '
        'cboContactType
        '
        Me.cboContactType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboContactType.Location = New System.Drawing.Point(120, 124)
        Me.cboContactType.Name = "cboContactType"
        Me.cboContactType.Size = New System.Drawing.Size(192, 21)
        Me.cboContactType.TabIndex = 12
        Me.cboContactType.Tag = "cboContactType"
        '
        'lblContactType
        '
        Me.lblContactType.Location = New System.Drawing.Point(6, 127)
        Me.lblContactType.Name = "lblContactType"
        Me.lblContactType.Size = New System.Drawing.Size(98, 24)
        Me.lblContactType.TabIndex = 11
        Me.lblContactType.Text = "Contact Type"
        Me.lblContactType.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'frmContact
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(352, 340)
        Me.Controls.Add(Me.lblContactType)
        Me.Controls.Add(Me.cboContactType)
        Me.Controls.Add(Me.lblTopics)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.lstTopics)
        Me.Controls.Add(Me.btnAdd)
        Me.Controls.Add(Me.cboOther)
        Me.Controls.Add(Me.cboWIC)
        Me.Controls.Add(Me.rbOther)
        Me.Controls.Add(Me.rbWIC)
        Me.Controls.Add(Me.chkReferral)
        Me.Controls.Add(Me.uccContactDate)
        Me.Controls.Add(Me.lblContactDate)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmContact"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frmContactHistory"
        CType(Me.uccContactDate, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

#End Region

End Class
