Partial Class frmEducationContact
    Inherits DRALENIA.BPDS.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents cboType As System.Windows.Forms.ComboBox
    Friend WithEvents grpTopics As WIC.Windows.Common.GroupBox
    Friend WithEvents lblContactDate As System.Windows.Forms.Label
    Friend WithEvents lblType As System.Windows.Forms.Label
    Friend WithEvents uccContactDate As Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
    Friend WithEvents grpTopicResponse As WIC.Windows.Common.GroupBox
    Friend WithEvents rdoTopics As System.Windows.Forms.RadioButton
    Friend WithEvents rdoClientRefused As System.Windows.Forms.RadioButton
    Friend WithEvents rdoNoShow As System.Windows.Forms.RadioButton
    Friend WithEvents tlpStates As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents lstTopicDiscussed As System.Windows.Forms.ListBox

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DateButton1 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmEducationContact))
        Me.lblContactDate = New System.Windows.Forms.Label()
        Me.lblType = New System.Windows.Forms.Label()
        Me.cboType = New System.Windows.Forms.ComboBox()
        Me.lstTopicDiscussed = New System.Windows.Forms.ListBox()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.grpTopics = New WIC.Windows.Common.GroupBox(Me.components)
        Me.uccContactDate = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo()
        Me.grpTopicResponse = New WIC.Windows.Common.GroupBox(Me.components)
        Me.tlpStates = New System.Windows.Forms.TableLayoutPanel()
        Me.rdoTopics = New System.Windows.Forms.RadioButton()
        Me.rdoClientRefused = New System.Windows.Forms.RadioButton()
        Me.rdoNoShow = New System.Windows.Forms.RadioButton()
        Me.grpTopics.SuspendLayout()
        CType(Me.uccContactDate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpTopicResponse.SuspendLayout()
        Me.tlpStates.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblContactDate
        '
        Me.lblContactDate.Location = New System.Drawing.Point(4, 12)
        Me.lblContactDate.Name = "lblContactDate"
        Me.lblContactDate.Size = New System.Drawing.Size(75, 23)
        Me.lblContactDate.TabIndex = 0
        Me.lblContactDate.Text = "Contact Date"
        Me.lblContactDate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblType
        '
        Me.lblType.Location = New System.Drawing.Point(7, 41)
        Me.lblType.Name = "lblType"
        Me.lblType.Size = New System.Drawing.Size(72, 23)
        Me.lblType.TabIndex = 2
        Me.lblType.Text = "Type"
        Me.lblType.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboType
        '
        Me.cboType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboType.Location = New System.Drawing.Point(85, 43)
        Me.cboType.Name = "cboType"
        Me.cboType.Size = New System.Drawing.Size(259, 21)
        Me.cboType.TabIndex = 3
        Me.cboType.Tag = "ContactType"
        '
        'lstTopicDiscussed
        '
        Me.lstTopicDiscussed.Location = New System.Drawing.Point(6, 17)
        Me.lstTopicDiscussed.Name = "lstTopicDiscussed"
        Me.lstTopicDiscussed.SelectionMode = System.Windows.Forms.SelectionMode.MultiSimple
        Me.lstTopicDiscussed.Size = New System.Drawing.Size(389, 212)
        Me.lstTopicDiscussed.TabIndex = 0
        Me.lstTopicDiscussed.Tag = "Topics Discussed"
        '
        'btnOK
        '
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.Location = New System.Drawing.Point(248, 374)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 6
        Me.btnOK.Text = "OK"
        '
        'btnCancel
        '
        Me.btnCancel.CausesValidation = False
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(336, 374)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 7
        Me.btnCancel.Text = "Cancel"
        '
        'grpTopics
        '
        Me.grpTopics.Controls.Add(Me.lstTopicDiscussed)
        Me.grpTopics.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpTopics.Location = New System.Drawing.Point(8, 123)
        Me.grpTopics.Name = "grpTopics"
        Me.grpTopics.Size = New System.Drawing.Size(402, 240)
        Me.grpTopics.TabIndex = 5
        Me.grpTopics.TabStop = False
        Me.grpTopics.Text = "Topic(s) Discussed"
        '
        'uccContactDate
        '
        Me.uccContactDate.BackColor = System.Drawing.SystemColors.Window
        Me.uccContactDate.DateButtons.Add(DateButton1)
        Me.uccContactDate.Format = "MM/dd/yyyy"
        Me.uccContactDate.Location = New System.Drawing.Point(85, 14)
        Me.uccContactDate.Name = "uccContactDate"
        Me.uccContactDate.NonAutoSizeHeight = 24
        Me.uccContactDate.NullDateLabel = ""
        Me.uccContactDate.Size = New System.Drawing.Size(88, 21)
        Me.uccContactDate.TabIndex = 1
        Me.uccContactDate.Tag = "ContactDate"
        Me.uccContactDate.Value = CType(resources.GetObject("uccContactDate.Value"), Object)
        '
        'grpTopicResponse
        '
        Me.grpTopicResponse.Controls.Add(Me.tlpStates)
        Me.grpTopicResponse.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpTopicResponse.Location = New System.Drawing.Point(8, 70)
        Me.grpTopicResponse.Name = "grpTopicResponse"
        Me.grpTopicResponse.Size = New System.Drawing.Size(402, 47)
        Me.grpTopicResponse.TabIndex = 5
        Me.grpTopicResponse.TabStop = False
        Me.grpTopicResponse.Tag = "grpTopicResponse"
        Me.grpTopicResponse.Text = "Topic Response"
        '
        'tlpStates
        '
        Me.tlpStates.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tlpStates.ColumnCount = 5
        Me.tlpStates.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tlpStates.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 87.0!))
        Me.tlpStates.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 124.0!))
        Me.tlpStates.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 83.0!))
        Me.tlpStates.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tlpStates.Controls.Add(Me.rdoTopics, 1, 0)
        Me.tlpStates.Controls.Add(Me.rdoClientRefused, 2, 0)
        Me.tlpStates.Controls.Add(Me.rdoNoShow, 3, 0)
        Me.tlpStates.Location = New System.Drawing.Point(6, 16)
        Me.tlpStates.Margin = New System.Windows.Forms.Padding(0)
        Me.tlpStates.Name = "tlpStates"
        Me.tlpStates.RowCount = 1
        Me.tlpStates.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 27.0!))
        Me.tlpStates.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 27.0!))
        Me.tlpStates.Size = New System.Drawing.Size(389, 27)
        Me.tlpStates.TabIndex = 0
        '
        'rdoTopics
        '
        Me.rdoTopics.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.rdoTopics.AutoSize = True
        Me.rdoTopics.Location = New System.Drawing.Point(50, 5)
        Me.rdoTopics.Name = "rdoTopics"
        Me.rdoTopics.Size = New System.Drawing.Size(63, 17)
        Me.rdoTopics.TabIndex = 0
        Me.rdoTopics.TabStop = True
        Me.rdoTopics.Tag = "rdoTopics"
        Me.rdoTopics.Text = "Topic(s)"
        Me.rdoTopics.UseVisualStyleBackColor = True
        '
        'rdoClientRefused
        '
        Me.rdoClientRefused.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.rdoClientRefused.AutoSize = True
        Me.rdoClientRefused.Location = New System.Drawing.Point(137, 5)
        Me.rdoClientRefused.Name = "rdoClientRefused"
        Me.rdoClientRefused.Size = New System.Drawing.Size(94, 17)
        Me.rdoClientRefused.TabIndex = 1
        Me.rdoClientRefused.TabStop = True
        Me.rdoClientRefused.Tag = "rdoClientRefused"
        Me.rdoClientRefused.Text = "Client Refused"
        Me.rdoClientRefused.UseVisualStyleBackColor = True
        '
        'rdoNoShow
        '
        Me.rdoNoShow.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.rdoNoShow.AutoSize = True
        Me.rdoNoShow.Location = New System.Drawing.Point(261, 5)
        Me.rdoNoShow.Name = "rdoNoShow"
        Me.rdoNoShow.Size = New System.Drawing.Size(69, 17)
        Me.rdoNoShow.TabIndex = 2
        Me.rdoNoShow.TabStop = True
        Me.rdoNoShow.Tag = "rdoNoShow"
        Me.rdoNoShow.Text = "No Show"
        Me.rdoNoShow.UseVisualStyleBackColor = True
        '
        'frmEducationContact
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(419, 403)
        Me.Controls.Add(Me.grpTopicResponse)
        Me.Controls.Add(Me.uccContactDate)
        Me.Controls.Add(Me.grpTopics)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.cboType)
        Me.Controls.Add(Me.lblType)
        Me.Controls.Add(Me.lblContactDate)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmEducationContact"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Add Individual Nutrition Education Contact"
        Me.grpTopics.ResumeLayout(False)
        CType(Me.uccContactDate, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpTopicResponse.ResumeLayout(False)
        Me.tlpStates.ResumeLayout(False)
        Me.tlpStates.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
