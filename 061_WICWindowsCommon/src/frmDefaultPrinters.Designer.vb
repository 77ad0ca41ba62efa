Partial Class frmDefaultPrinters
    Inherits DRALENIA.BPDS.Windows.Forms.Form

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOk As System.Windows.Forms.Button
    Friend WithEvents lblPaperSource As System.Windows.Forms.Label
    Friend WithEvents lblPrinter As System.Windows.Forms.Label
    Friend WithEvents lblMessage As WIC.Windows.Common.ValueLabelControl
    Friend WithEvents cboChecks As System.Windows.Forms.ComboBox
    Friend WithEvents lblChecks As WIC.Windows.Common.LabelControl
    Friend WithEvents lblDocuments As WIC.Windows.Common.LabelControl
    Friend WithEvents lblReports As WIC.Windows.Common.LabelControl
    Friend WithEvents cboChecksSource As System.Windows.Forms.ComboBox
    Friend WithEvents cboDocuments As System.Windows.Forms.ComboBox
    Friend WithEvents cboDocumentPaperSource As System.Windows.Forms.ComboBox
    Friend WithEvents cboReport As System.Windows.Forms.ComboBox
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents cboReportPaperSource As System.Windows.Forms.ComboBox

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.cboReport = New System.Windows.Forms.ComboBox
        Me.cboDocumentPaperSource = New System.Windows.Forms.ComboBox
        Me.cboReportPaperSource = New System.Windows.Forms.ComboBox
        Me.cboChecksSource = New System.Windows.Forms.ComboBox
        Me.lblPaperSource = New System.Windows.Forms.Label
        Me.lblPrinter = New System.Windows.Forms.Label
        Me.cboDocuments = New System.Windows.Forms.ComboBox
        Me.cboChecks = New System.Windows.Forms.ComboBox
        Me.btnOk = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.lblReports = New WIC.Windows.Common.LabelControl
        Me.lblDocuments = New WIC.Windows.Common.LabelControl
        Me.lblChecks = New WIC.Windows.Common.LabelControl
        Me.lblMessage = New WIC.Windows.Common.ValueLabelControl
        Me.SuspendLayout()
        '
        'cboReport
        '
        Me.cboReport.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboReport.Location = New System.Drawing.Point(106, 160)
        Me.cboReport.Name = "cboReport"
        Me.cboReport.Size = New System.Drawing.Size(240, 21)
        Me.cboReport.TabIndex = 5
        '
        'cboDocumentPaperSource
        '
        Me.cboDocumentPaperSource.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDocumentPaperSource.Location = New System.Drawing.Point(362, 128)
        Me.cboDocumentPaperSource.Name = "cboDocumentPaperSource"
        Me.cboDocumentPaperSource.Size = New System.Drawing.Size(152, 21)
        Me.cboDocumentPaperSource.TabIndex = 4
        Me.cboDocumentPaperSource.Tag = "DocumentPaperSource"
        '
        'cboReportPaperSource
        '
        Me.cboReportPaperSource.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboReportPaperSource.Location = New System.Drawing.Point(362, 159)
        Me.cboReportPaperSource.Name = "cboReportPaperSource"
        Me.cboReportPaperSource.Size = New System.Drawing.Size(152, 21)
        Me.cboReportPaperSource.TabIndex = 6
        Me.cboReportPaperSource.Tag = "ReportPaperSource"
        '
        'cboChecksSource
        '
        Me.cboChecksSource.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboChecksSource.Location = New System.Drawing.Point(362, 96)
        Me.cboChecksSource.Name = "cboChecksSource"
        Me.cboChecksSource.Size = New System.Drawing.Size(152, 21)
        Me.cboChecksSource.TabIndex = 2
        Me.cboChecksSource.Tag = "CheckPaperSource"
        '
        'lblPaperSource
        '
        Me.lblPaperSource.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblPaperSource.Location = New System.Drawing.Point(360, 69)
        Me.lblPaperSource.Name = "lblPaperSource"
        Me.lblPaperSource.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPaperSource.Size = New System.Drawing.Size(100, 20)
        Me.lblPaperSource.TabIndex = 27
        Me.lblPaperSource.Text = "Paper Source"
        Me.lblPaperSource.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblPrinter
        '
        Me.lblPrinter.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblPrinter.Location = New System.Drawing.Point(105, 70)
        Me.lblPrinter.Name = "lblPrinter"
        Me.lblPrinter.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPrinter.Size = New System.Drawing.Size(100, 20)
        Me.lblPrinter.TabIndex = 26
        Me.lblPrinter.Text = "Printer"
        Me.lblPrinter.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cboDocuments
        '
        Me.cboDocuments.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDocuments.Location = New System.Drawing.Point(106, 128)
        Me.cboDocuments.Name = "cboDocuments"
        Me.cboDocuments.Size = New System.Drawing.Size(240, 21)
        Me.cboDocuments.TabIndex = 3
        '
        'cboChecks
        '
        Me.cboChecks.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboChecks.Location = New System.Drawing.Point(106, 96)
        Me.cboChecks.Name = "cboChecks"
        Me.cboChecks.Size = New System.Drawing.Size(240, 21)
        Me.cboChecks.TabIndex = 1
        '
        'btnOk
        '
        Me.btnOk.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOk.Location = New System.Drawing.Point(317, 200)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.Size = New System.Drawing.Size(75, 23)
        Me.btnOk.TabIndex = 7
        Me.btnOk.Text = "OK"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(406, 199)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 8
        Me.btnCancel.Text = "Cancel"
        '
        'lblReports
        '
        Me.lblReports.FlatStyle = System.Windows.Forms.FlatStyle.Standard
        Me.lblReports.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblReports.Location = New System.Drawing.Point(19, 163)
        Me.lblReports.Name = "lblReports"
        Me.lblReports.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblReports.Size = New System.Drawing.Size(80, 20)
        Me.lblReports.TabIndex = 38
        Me.lblReports.Text = "Reports"
        Me.lblReports.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblDocuments
        '
        Me.lblDocuments.FlatStyle = System.Windows.Forms.FlatStyle.Standard
        Me.lblDocuments.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblDocuments.Location = New System.Drawing.Point(19, 130)
        Me.lblDocuments.Name = "lblDocuments"
        Me.lblDocuments.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblDocuments.Size = New System.Drawing.Size(80, 20)
        Me.lblDocuments.TabIndex = 37
        Me.lblDocuments.Text = "Documents"
        Me.lblDocuments.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblChecks
        '
        Me.lblChecks.FlatStyle = System.Windows.Forms.FlatStyle.Standard
        Me.lblChecks.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblChecks.Location = New System.Drawing.Point(19, 98)
        Me.lblChecks.Name = "lblChecks"
        Me.lblChecks.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblChecks.Size = New System.Drawing.Size(80, 20)
        Me.lblChecks.TabIndex = 36
        Me.lblChecks.Text = "Benefits"
        Me.lblChecks.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblMessage
        '
        Me.lblMessage.FlatStyle = System.Windows.Forms.FlatStyle.Standard
        Me.lblMessage.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMessage.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblMessage.Location = New System.Drawing.Point(12, 13)
        Me.lblMessage.Name = "lblMessage"
        Me.lblMessage.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMessage.Size = New System.Drawing.Size(469, 40)
        Me.lblMessage.TabIndex = 35
        Me.lblMessage.Text = "Select the appropriate printer and paper source for each of the document types li" & _
            "sted below."
        Me.lblMessage.TextAlign = System.Drawing.ContentAlignment.TopLeft
        '
        'frmDefaultPrinters
        '
        Me.AcceptButton = Me.btnOk
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(530, 246)
        Me.Controls.Add(Me.lblReports)
        Me.Controls.Add(Me.lblDocuments)
        Me.Controls.Add(Me.lblChecks)
        Me.Controls.Add(Me.lblMessage)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOk)
        Me.Controls.Add(Me.cboReport)
        Me.Controls.Add(Me.cboDocumentPaperSource)
        Me.Controls.Add(Me.cboReportPaperSource)
        Me.Controls.Add(Me.cboChecksSource)
        Me.Controls.Add(Me.lblPaperSource)
        Me.Controls.Add(Me.lblPrinter)
        Me.Controls.Add(Me.cboDocuments)
        Me.Controls.Add(Me.cboChecks)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmDefaultPrinters"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frmDefaultPrinters"
        Me.ResumeLayout(False)

    End Sub

End Class
