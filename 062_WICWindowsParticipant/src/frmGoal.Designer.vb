<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmGoal
    Inherits DRALENIA.BPDS.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents cboGoal As System.Windows.Forms.ComboBox
    Friend WithEvents cboResult As System.Windows.Forms.ComboBox
    Friend WithEvents lblResult As System.Windows.Forms.Label
    Friend WithEvents lblGoal As System.Windows.Forms.Label
    Friend WithEvents lblContactDate As System.Windows.Forms.Label
    Friend WithEvents uccContactDate As WIC.Windows.Common.HaloSafe.UltraCalendarCombo

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DateButton1 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmGoal))
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnOK = New System.Windows.Forms.Button
        Me.lblResult = New System.Windows.Forms.Label
        Me.lblGoal = New System.Windows.Forms.Label
        Me.lblContactDate = New System.Windows.Forms.Label
        Me.cboGoal = New System.Windows.Forms.ComboBox
        Me.cboResult = New System.Windows.Forms.ComboBox
        Me.uccContactDate = New WIC.Windows.Common.HaloSafe.UltraCalendarCombo
        CType(Me.uccContactDate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(303, 95)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(80, 23)
        Me.btnCancel.TabIndex = 4
        Me.btnCancel.Text = "Cancel"
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.Location = New System.Drawing.Point(215, 95)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(80, 23)
        Me.btnOK.TabIndex = 3
        Me.btnOK.Text = "OK"
        '
        'lblResult
        '
        Me.lblResult.Location = New System.Drawing.Point(9, 66)
        Me.lblResult.Name = "lblResult"
        Me.lblResult.Size = New System.Drawing.Size(74, 21)
        Me.lblResult.TabIndex = 4
        Me.lblResult.Text = "Result"
        Me.lblResult.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblGoal
        '
        Me.lblGoal.Location = New System.Drawing.Point(9, 36)
        Me.lblGoal.Name = "lblGoal"
        Me.lblGoal.Size = New System.Drawing.Size(74, 21)
        Me.lblGoal.TabIndex = 2
        Me.lblGoal.Text = "Goal"
        Me.lblGoal.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblContactDate
        '
        Me.lblContactDate.Location = New System.Drawing.Point(9, 9)
        Me.lblContactDate.Name = "lblContactDate"
        Me.lblContactDate.Size = New System.Drawing.Size(74, 21)
        Me.lblContactDate.TabIndex = 0
        Me.lblContactDate.Text = "Contact Date"
        Me.lblContactDate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboGoal
        '
        Me.cboGoal.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboGoal.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboGoal.Location = New System.Drawing.Point(89, 36)
        Me.cboGoal.Name = "cboGoal"
        Me.cboGoal.Size = New System.Drawing.Size(293, 21)
        Me.cboGoal.TabIndex = 1
        Me.cboGoal.Tag = "Goal"
        '
        'cboResult
        '
        Me.cboResult.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboResult.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboResult.Location = New System.Drawing.Point(89, 66)
        Me.cboResult.Name = "cboResult"
        Me.cboResult.Size = New System.Drawing.Size(293, 21)
        Me.cboResult.TabIndex = 2
        Me.cboResult.Tag = "Result"
        '
        'uccContactDate
        '
        Me.uccContactDate.BackColor = System.Drawing.SystemColors.Window
        Me.uccContactDate.DateButtons.Add(DateButton1)
        Me.uccContactDate.Format = "MM/dd/yyyy"
        Me.uccContactDate.Location = New System.Drawing.Point(89, 9)
        Me.uccContactDate.Name = "uccContactDate"
        Me.uccContactDate.NonAutoSizeHeight = 24
        Me.uccContactDate.NullDateLabel = ""
        Me.uccContactDate.Size = New System.Drawing.Size(92, 21)
        Me.uccContactDate.TabIndex = 0
        Me.uccContactDate.Tag = "ContactDate"
        Me.uccContactDate.Value = CType(resources.GetObject("uccContactDate.Value"), System.Object)
        '
        'frmGoal
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(394, 127)
        Me.Controls.Add(Me.uccContactDate)
        Me.Controls.Add(Me.cboResult)
        Me.Controls.Add(Me.cboGoal)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.lblResult)
        Me.Controls.Add(Me.lblGoal)
        Me.Controls.Add(Me.lblContactDate)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmGoal"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Add Goal Setting Contact"
        CType(Me.uccContactDate, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
