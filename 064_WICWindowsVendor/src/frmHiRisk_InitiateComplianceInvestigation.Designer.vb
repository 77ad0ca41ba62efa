<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmHiRisk_InitiateComplianceInvestigation
    Inherits frmDialogBase

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents lblVendorName As System.Windows.Forms.Label
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents txtNotes As WIC.Windows.Common.TextBoxControl
    Friend WithEvents btnAnalysis As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblInitiatedDate As System.Windows.Forms.Label
    Friend WithEvents uccInitiatedDate As WIC.Windows.Common.CalendarControl
    Friend WithEvents lblHighRiskScore As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents pnlCrits As System.Windows.Forms.Panel
    Friend WithEvents grpHighRisk As System.Windows.Forms.GroupBox
    Friend WithEvents lblTo As System.Windows.Forms.Label
    Friend WithEvents lblFrom As System.Windows.Forms.Label
    Friend WithEvents uccEndDate As WIC.Windows.Common.CalendarControl
    Friend WithEvents uccStartDate As WIC.Windows.Common.CalendarControl
    Friend WithEvents lblVendorID As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents Label6 As System.Windows.Forms.Label

    'NOTE:  The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim DateButton5 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmHiRisk_InitiateComplianceInvestigation))
        Dim DateButton6 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton
        Dim DateButton7 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton
        Me.lblVendorName = New System.Windows.Forms.Label
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnOK = New System.Windows.Forms.Button
        Me.txtNotes = New WIC.Windows.Common.TextBoxControl
        Me.btnAnalysis = New System.Windows.Forms.Button
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.pnlCrits = New System.Windows.Forms.Panel
        Me.Label1 = New System.Windows.Forms.Label
        Me.lblInitiatedDate = New System.Windows.Forms.Label
        Me.uccInitiatedDate = New WIC.Windows.Common.CalendarControl
        Me.lblHighRiskScore = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.grpHighRisk = New System.Windows.Forms.GroupBox
        Me.lblTo = New System.Windows.Forms.Label
        Me.lblFrom = New System.Windows.Forms.Label
        Me.uccEndDate = New WIC.Windows.Common.CalendarControl
        Me.uccStartDate = New WIC.Windows.Common.CalendarControl
        Me.lblVendorID = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.Label6 = New System.Windows.Forms.Label
        Me.GroupBox1.SuspendLayout()
        CType(Me.uccInitiatedDate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpHighRisk.SuspendLayout()
        CType(Me.uccEndDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uccStartDate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblVendorName
        '
        Me.lblVendorName.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblVendorName.Location = New System.Drawing.Point(300, 9)
        Me.lblVendorName.Name = "lblVendorName"
        Me.lblVendorName.Size = New System.Drawing.Size(319, 20)
        Me.lblVendorName.TabIndex = 3
        Me.lblVendorName.Text = "Vendor Name"
        Me.lblVendorName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(548, 627)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 12
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.Location = New System.Drawing.Point(467, 627)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 11
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'txtNotes
        '
        Me.txtNotes.AcceptsReturn = True
        Me.txtNotes.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtNotes.BackColor = System.Drawing.SystemColors.Window
        Me.txtNotes.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtNotes.Location = New System.Drawing.Point(12, 548)
        Me.txtNotes.MaxLength = 1000
        Me.txtNotes.Multiline = True
        Me.txtNotes.Name = "txtNotes"
        Me.txtNotes.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtNotes.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtNotes.Size = New System.Drawing.Size(617, 73)
        Me.txtNotes.TabIndex = 10
        Me.txtNotes.Tag = ""
        Me.txtNotes.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.txtNotes.WordWrap = True
        '
        'btnAnalysis
        '
        Me.btnAnalysis.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnAnalysis.Location = New System.Drawing.Point(295, 36)
        Me.btnAnalysis.Name = "btnAnalysis"
        Me.btnAnalysis.Size = New System.Drawing.Size(100, 23)
        Me.btnAnalysis.TabIndex = 4
        Me.btnAnalysis.Text = "Run Analysis"
        Me.btnAnalysis.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.pnlCrits)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 141)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(617, 378)
        Me.GroupBox1.TabIndex = 9
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "High Risk Indicators"
        '
        'pnlCrits
        '
        Me.pnlCrits.AutoScroll = True
        Me.pnlCrits.Location = New System.Drawing.Point(3, 16)
        Me.pnlCrits.Name = "pnlCrits"
        Me.pnlCrits.Size = New System.Drawing.Size(607, 356)
        Me.pnlCrits.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(232, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(62, 20)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Vendor"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblInitiatedDate
        '
        Me.lblInitiatedDate.Location = New System.Drawing.Point(5, 33)
        Me.lblInitiatedDate.Name = "lblInitiatedDate"
        Me.lblInitiatedDate.Size = New System.Drawing.Size(81, 20)
        Me.lblInitiatedDate.TabIndex = 4
        Me.lblInitiatedDate.Text = "Date Initiated"
        Me.lblInitiatedDate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'uccInitiatedDate
        '
        Me.uccInitiatedDate.BackColor = System.Drawing.SystemColors.Window
        Me.uccInitiatedDate.DateButtons.Add(DateButton5)
        Me.uccInitiatedDate.ForeColor = System.Drawing.SystemColors.ControlText
        Me.uccInitiatedDate.Location = New System.Drawing.Point(95, 32)
        Me.uccInitiatedDate.MonthScrollChange = 1
        Me.uccInitiatedDate.Name = "uccInitiatedDate"
        Me.uccInitiatedDate.NonAutoSizeHeight = 23
        Me.uccInitiatedDate.NullDateLabel = ""
        Me.uccInitiatedDate.Size = New System.Drawing.Size(96, 21)
        Me.uccInitiatedDate.TabIndex = 5
        Me.uccInitiatedDate.Tag = ""
        Me.uccInitiatedDate.Value = resources.GetObject("uccInitiatedDate.Value")
        Me.uccInitiatedDate.YearScrollChange = 1
        '
        'lblHighRiskScore
        '
        Me.lblHighRiskScore.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblHighRiskScore.Location = New System.Drawing.Point(300, 33)
        Me.lblHighRiskScore.Name = "lblHighRiskScore"
        Me.lblHighRiskScore.Size = New System.Drawing.Size(92, 20)
        Me.lblHighRiskScore.TabIndex = 7
        Me.lblHighRiskScore.Text = "Vendor Score"
        Me.lblHighRiskScore.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(197, 33)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(97, 20)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "High Risk Score"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'grpHighRisk
        '
        Me.grpHighRisk.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpHighRisk.Controls.Add(Me.lblTo)
        Me.grpHighRisk.Controls.Add(Me.lblFrom)
        Me.grpHighRisk.Controls.Add(Me.uccEndDate)
        Me.grpHighRisk.Controls.Add(Me.uccStartDate)
        Me.grpHighRisk.Controls.Add(Me.btnAnalysis)
        Me.grpHighRisk.Location = New System.Drawing.Point(15, 61)
        Me.grpHighRisk.Name = "grpHighRisk"
        Me.grpHighRisk.Size = New System.Drawing.Size(415, 74)
        Me.grpHighRisk.TabIndex = 8
        Me.grpHighRisk.TabStop = False
        Me.grpHighRisk.Text = "High Risk Analysis"
        '
        'lblTo
        '
        Me.lblTo.Location = New System.Drawing.Point(36, 43)
        Me.lblTo.Name = "lblTo"
        Me.lblTo.Size = New System.Drawing.Size(38, 20)
        Me.lblTo.TabIndex = 2
        Me.lblTo.Text = "To"
        Me.lblTo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblFrom
        '
        Me.lblFrom.Location = New System.Drawing.Point(36, 20)
        Me.lblFrom.Name = "lblFrom"
        Me.lblFrom.Size = New System.Drawing.Size(38, 20)
        Me.lblFrom.TabIndex = 0
        Me.lblFrom.Text = "From"
        Me.lblFrom.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'uccEndDate
        '
        Me.uccEndDate.BackColor = System.Drawing.SystemColors.Window
        Me.uccEndDate.DateButtons.Add(DateButton6)
        Me.uccEndDate.ForeColor = System.Drawing.SystemColors.ControlText
        Me.uccEndDate.Location = New System.Drawing.Point(80, 42)
        Me.uccEndDate.MonthScrollChange = 1
        Me.uccEndDate.Name = "uccEndDate"
        Me.uccEndDate.NonAutoSizeHeight = 23
        Me.uccEndDate.NullDateLabel = ""
        Me.uccEndDate.Size = New System.Drawing.Size(96, 21)
        Me.uccEndDate.TabIndex = 3
        Me.uccEndDate.Tag = ""
        Me.uccEndDate.Value = resources.GetObject("uccEndDate.Value")
        Me.uccEndDate.YearScrollChange = 1
        '
        'uccStartDate
        '
        Me.uccStartDate.BackColor = System.Drawing.SystemColors.Window
        Me.uccStartDate.DateButtons.Add(DateButton7)
        Me.uccStartDate.ForeColor = System.Drawing.SystemColors.ControlText
        Me.uccStartDate.Location = New System.Drawing.Point(80, 19)
        Me.uccStartDate.MonthScrollChange = 1
        Me.uccStartDate.Name = "uccStartDate"
        Me.uccStartDate.NonAutoSizeHeight = 23
        Me.uccStartDate.NullDateLabel = ""
        Me.uccStartDate.Size = New System.Drawing.Size(96, 21)
        Me.uccStartDate.TabIndex = 1
        Me.uccStartDate.Tag = ""
        Me.uccStartDate.Value = resources.GetObject("uccStartDate.Value")
        Me.uccStartDate.YearScrollChange = 1
        '
        'lblVendorID
        '
        Me.lblVendorID.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblVendorID.Location = New System.Drawing.Point(92, 9)
        Me.lblVendorID.Name = "lblVendorID"
        Me.lblVendorID.Size = New System.Drawing.Size(99, 20)
        Me.lblVendorID.TabIndex = 1
        Me.lblVendorID.Text = "VendorID"
        Me.lblVendorID.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(8, 9)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(78, 20)
        Me.Label7.TabIndex = 0
        Me.Label7.Text = "Vendor ID"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(12, 529)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(56, 13)
        Me.Label6.TabIndex = 13
        Me.Label6.Text = "Comments"
        '
        'frmHiRisk_InitiateComplianceInvestigation
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(636, 662)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.lblVendorID)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.grpHighRisk)
        Me.Controls.Add(Me.lblHighRiskScore)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.uccInitiatedDate)
        Me.Controls.Add(Me.lblInitiatedDate)
        Me.Controls.Add(Me.lblVendorName)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.txtNotes)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Location = New System.Drawing.Point(0, 0)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmHiRisk_InitiateComplianceInvestigation"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Tag = ""
        Me.Text = "Initiate Compliance Investigation"
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.uccInitiatedDate, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpHighRisk.ResumeLayout(False)
        Me.grpHighRisk.PerformLayout()
        CType(Me.uccEndDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uccStartDate, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
