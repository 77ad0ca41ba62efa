<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmTrainingAttended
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
    Friend WithEvents lblTrainingDate As System.Windows.Forms.Label
    Friend WithEvents cboTypeOfTraining As System.Windows.Forms.ComboBox
    Friend WithEvents lblTypeOfTraining As System.Windows.Forms.Label
    Friend WithEvents btnSearch As System.Windows.Forms.Button
    Friend WithEvents lblViolationIfTrainingNotAttended As System.Windows.Forms.Label
    Friend WithEvents cboViolationIfTrainingNotAttended As System.Windows.Forms.ComboBox
    Friend WithEvents btnCancel As System.Windows.Forms.Button

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents grpTrainingAttended As System.Windows.Forms.GroupBox
    Friend WithEvents grpSearch As System.Windows.Forms.GroupBox
    Protected WithEvents uccTrainingDate As WIC.Windows.Common.CalendarControl
    Friend WithEvents lvTraining As System.Windows.Forms.ListView
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DateButton1 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmTrainingAttended))
        Me.lblTrainingDate = New System.Windows.Forms.Label
        Me.cboTypeOfTraining = New System.Windows.Forms.ComboBox
        Me.lblTypeOfTraining = New System.Windows.Forms.Label
        Me.grpSearch = New System.Windows.Forms.GroupBox
        Me.uccTrainingDate = New WIC.Windows.Common.CalendarControl
        Me.btnSearch = New System.Windows.Forms.Button
        Me.lblViolationIfTrainingNotAttended = New System.Windows.Forms.Label
        Me.cboViolationIfTrainingNotAttended = New System.Windows.Forms.ComboBox
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnOK = New System.Windows.Forms.Button
        Me.grpTrainingAttended = New System.Windows.Forms.GroupBox
        Me.lvTraining = New System.Windows.Forms.ListView
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.grpSearch.SuspendLayout()
        CType(Me.uccTrainingDate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpTrainingAttended.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblTrainingDate
        '
        Me.lblTrainingDate.Location = New System.Drawing.Point(376, 20)
        Me.lblTrainingDate.Name = "lblTrainingDate"
        Me.lblTrainingDate.Size = New System.Drawing.Size(72, 23)
        Me.lblTrainingDate.TabIndex = 2
        Me.lblTrainingDate.Text = "Training Date"
        Me.lblTrainingDate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboTypeOfTraining
        '
        Me.cboTypeOfTraining.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTypeOfTraining.Location = New System.Drawing.Point(104, 20)
        Me.cboTypeOfTraining.Name = "cboTypeOfTraining"
        Me.cboTypeOfTraining.Size = New System.Drawing.Size(264, 21)
        Me.cboTypeOfTraining.TabIndex = 0
        Me.cboTypeOfTraining.Tag = "TrainingType"
        '
        'lblTypeOfTraining
        '
        Me.lblTypeOfTraining.Location = New System.Drawing.Point(12, 20)
        Me.lblTypeOfTraining.Name = "lblTypeOfTraining"
        Me.lblTypeOfTraining.Size = New System.Drawing.Size(88, 23)
        Me.lblTypeOfTraining.TabIndex = 0
        Me.lblTypeOfTraining.Text = "Type of Training"
        Me.lblTypeOfTraining.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'grpSearch
        '
        Me.grpSearch.Controls.Add(Me.uccTrainingDate)
        Me.grpSearch.Controls.Add(Me.btnSearch)
        Me.grpSearch.Controls.Add(Me.lblTrainingDate)
        Me.grpSearch.Controls.Add(Me.lblTypeOfTraining)
        Me.grpSearch.Controls.Add(Me.cboTypeOfTraining)
        Me.grpSearch.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpSearch.Location = New System.Drawing.Point(8, 4)
        Me.grpSearch.Name = "grpSearch"
        Me.grpSearch.Size = New System.Drawing.Size(604, 88)
        Me.grpSearch.TabIndex = 0
        Me.grpSearch.TabStop = False
        Me.grpSearch.Text = "Search Criteria"
        '
        'uccTrainingDate
        '
        DateButton1.Caption = "Today"
        Me.uccTrainingDate.DateButtons.Add(DateButton1)
        Me.uccTrainingDate.Location = New System.Drawing.Point(452, 20)
        Me.uccTrainingDate.Format = "MM/dd/yyyy"
        Me.uccTrainingDate.Name = "uccTrainingDate"
        Me.uccTrainingDate.NonAutoSizeHeight = 24
        Me.uccTrainingDate.NullDateLabel = ""
        Me.uccTrainingDate.Size = New System.Drawing.Size(88, 21)
        Me.uccTrainingDate.TabIndex = 1
        Me.uccTrainingDate.Tag = "TrainingDate"
        Me.uccTrainingDate.Value = resources.GetObject("uccTrainingDate.Value")
        '
        'btnSearch
        '
        Me.btnSearch.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnSearch.Location = New System.Drawing.Point(520, 52)
        Me.btnSearch.Name = "btnSearch"
        Me.btnSearch.TabIndex = 3
        Me.btnSearch.Text = "&Search"
        '
        'lblViolationIfTrainingNotAttended
        '
        Me.lblViolationIfTrainingNotAttended.Location = New System.Drawing.Point(30, 104)
        Me.lblViolationIfTrainingNotAttended.Name = "lblViolationIfTrainingNotAttended"
        Me.lblViolationIfTrainingNotAttended.Size = New System.Drawing.Size(172, 23)
        Me.lblViolationIfTrainingNotAttended.TabIndex = 1
        Me.lblViolationIfTrainingNotAttended.Text = "Violation if Training not Attended"
        Me.lblViolationIfTrainingNotAttended.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboViolationIfTrainingNotAttended
        '
        Me.cboViolationIfTrainingNotAttended.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboViolationIfTrainingNotAttended.Location = New System.Drawing.Point(220, 104)
        Me.cboViolationIfTrainingNotAttended.Name = "cboViolationIfTrainingNotAttended"
        Me.cboViolationIfTrainingNotAttended.Size = New System.Drawing.Size(320, 21)
        Me.cboViolationIfTrainingNotAttended.TabIndex = 2
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(534, 392)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.TabIndex = 6
        Me.btnCancel.Text = "Cancel"
        '
        'btnOK
        '
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.Location = New System.Drawing.Point(454, 392)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.TabIndex = 5
        Me.btnOK.Text = "OK"
        '
        'grpTrainingAttended
        '
        Me.grpTrainingAttended.Controls.Add(Me.lvTraining)
        Me.grpTrainingAttended.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpTrainingAttended.Location = New System.Drawing.Point(8, 132)
        Me.grpTrainingAttended.Name = "grpTrainingAttended"
        Me.grpTrainingAttended.Size = New System.Drawing.Size(604, 248)
        Me.grpTrainingAttended.TabIndex = 3
        Me.grpTrainingAttended.TabStop = False
        Me.grpTrainingAttended.Text = "Training Attended"
        '
        'lvTraining
        '
        Me.lvTraining.HideSelection = False
        Me.lvTraining.Location = New System.Drawing.Point(12, 16)
        Me.lvTraining.Name = "lvTraining"
        Me.lvTraining.Size = New System.Drawing.Size(580, 224)
        Me.lvTraining.TabIndex = 4
        Me.lvTraining.Tag = "Training"
        '
        'frmTrainingAttended
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(622, 432)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.grpTrainingAttended)
        Me.Controls.Add(Me.lblViolationIfTrainingNotAttended)
        Me.Controls.Add(Me.cboViolationIfTrainingNotAttended)
        Me.Controls.Add(Me.grpSearch)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.HelpProvider1.SetHelpKeyword(Me, "Vendor\Training_Attended_SCREEN.htm")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmTrainingAttended"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Training Attended"
        Me.grpSearch.ResumeLayout(False)
        CType(Me.uccTrainingDate, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpTrainingAttended.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
