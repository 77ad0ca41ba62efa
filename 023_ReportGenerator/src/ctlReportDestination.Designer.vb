<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctlReportDestination
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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

    Friend WithEvents lblMessage1 As System.Windows.Forms.Label
    Friend WithEvents lblHeading As System.Windows.Forms.Label
    Friend WithEvents grpReportOption As System.Windows.Forms.GroupBox
    Friend WithEvents cboSortOrder As System.Windows.Forms.ComboBox
    Friend WithEvents lblMessage3 As System.Windows.Forms.Label
    Friend WithEvents btnSendToPrinter As System.Windows.Forms.Button
    Friend WithEvents btnPrintPreview As System.Windows.Forms.Button
    Friend WithEvents btnCreateSpreadsheet As System.Windows.Forms.Button
    Friend WithEvents grpReportStatus As System.Windows.Forms.GroupBox
    Friend WithEvents btnCreateHTMLDocument As System.Windows.Forms.Button
    Friend WithEvents btnSaveReportDefinition As System.Windows.Forms.Button
    Friend WithEvents btnPageSetup As System.Windows.Forms.Button
    Friend WithEvents chkIncludePageNumbers As System.Windows.Forms.CheckBox
    Friend WithEvents chkEliminateDuplicateColumns As System.Windows.Forms.CheckBox
    Friend WithEvents chkEliminateDuplicateRows As System.Windows.Forms.CheckBox
    Friend WithEvents chkSkipLinesBetweenGroup As System.Windows.Forms.CheckBox
    Friend WithEvents lblSortOrder As System.Windows.Forms.Label
    Friend WithEvents lblFormatting As System.Windows.Forms.Label
    Friend WithEvents ofdSaveReport As System.Windows.Forms.OpenFileDialog
    Friend WithEvents picReportOption As System.Windows.Forms.PictureBox
    Friend WithEvents picIncludePageNumber As System.Windows.Forms.PictureBox
    Friend WithEvents picEliminateDuplicateColumns As System.Windows.Forms.PictureBox
    Friend WithEvents picEliminateDuplicatesRows As System.Windows.Forms.PictureBox
    Friend WithEvents picSkipLines As System.Windows.Forms.PictureBox
    Friend WithEvents picReportStatus As System.Windows.Forms.PictureBox
    Friend WithEvents btnSort As System.Windows.Forms.Button
    Friend WithEvents PageSetupDialog1 As System.Windows.Forms.PageSetupDialog
    Friend WithEvents PrintDocument1 As System.Drawing.Printing.PrintDocument
    Friend WithEvents PrintDialog1 As System.Windows.Forms.PrintDialog
    Friend WithEvents lblHeading1 As System.Windows.Forms.Label
    Friend WithEvents lblSubHeading1 As System.Windows.Forms.Label
    Friend WithEvents lblSubHeading2 As System.Windows.Forms.Label
    Friend WithEvents btnAbort As System.Windows.Forms.Button
    Friend WithEvents prgStatus As System.Windows.Forms.ProgressBar

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblMessage1 = New System.Windows.Forms.Label
        Me.lblHeading = New System.Windows.Forms.Label
        Me.grpReportOption = New System.Windows.Forms.GroupBox
        Me.btnSort = New System.Windows.Forms.Button
        Me.picReportOption = New System.Windows.Forms.PictureBox
        Me.picIncludePageNumber = New System.Windows.Forms.PictureBox
        Me.picEliminateDuplicateColumns = New System.Windows.Forms.PictureBox
        Me.picEliminateDuplicatesRows = New System.Windows.Forms.PictureBox
        Me.picSkipLines = New System.Windows.Forms.PictureBox
        Me.lblFormatting = New System.Windows.Forms.Label
        Me.lblSortOrder = New System.Windows.Forms.Label
        Me.chkIncludePageNumbers = New System.Windows.Forms.CheckBox
        Me.chkEliminateDuplicateColumns = New System.Windows.Forms.CheckBox
        Me.chkEliminateDuplicateRows = New System.Windows.Forms.CheckBox
        Me.chkSkipLinesBetweenGroup = New System.Windows.Forms.CheckBox
        Me.btnPageSetup = New System.Windows.Forms.Button
        Me.cboSortOrder = New System.Windows.Forms.ComboBox
        Me.btnSendToPrinter = New System.Windows.Forms.Button
        Me.btnPrintPreview = New System.Windows.Forms.Button
        Me.btnCreateSpreadsheet = New System.Windows.Forms.Button
        Me.grpReportStatus = New System.Windows.Forms.GroupBox
        Me.btnAbort = New System.Windows.Forms.Button
        Me.prgStatus = New System.Windows.Forms.ProgressBar
        Me.lblSubHeading2 = New System.Windows.Forms.Label
        Me.lblSubHeading1 = New System.Windows.Forms.Label
        Me.picReportStatus = New System.Windows.Forms.PictureBox
        Me.lblMessage3 = New System.Windows.Forms.Label
        Me.lblHeading1 = New System.Windows.Forms.Label
        Me.btnCreateHTMLDocument = New System.Windows.Forms.Button
        Me.btnSaveReportDefinition = New System.Windows.Forms.Button
        Me.ofdSaveReport = New System.Windows.Forms.OpenFileDialog
        Me.PageSetupDialog1 = New System.Windows.Forms.PageSetupDialog
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog
        Me.grpReportOption.SuspendLayout()
        Me.grpReportStatus.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblMessage1
        '
        Me.lblMessage1.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMessage1.ForeColor = System.Drawing.Color.DarkSlateBlue
        Me.lblMessage1.Location = New System.Drawing.Point(40, 24)
        Me.lblMessage1.Name = "lblMessage1"
        Me.lblMessage1.Size = New System.Drawing.Size(236, 16)
        Me.lblMessage1.TabIndex = 0
        Me.lblMessage1.Text = "Ready to Print:"
        Me.lblMessage1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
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
        Me.lblHeading.Text = "R E P O R T   D E S T I N A T I O N"
        Me.lblHeading.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'grpReportOption
        '
        Me.grpReportOption.Controls.Add(Me.btnSort)
        Me.grpReportOption.Controls.Add(Me.picReportOption)
        Me.grpReportOption.Controls.Add(Me.picIncludePageNumber)
        Me.grpReportOption.Controls.Add(Me.picEliminateDuplicateColumns)
        Me.grpReportOption.Controls.Add(Me.picEliminateDuplicatesRows)
        Me.grpReportOption.Controls.Add(Me.picSkipLines)
        Me.grpReportOption.Controls.Add(Me.lblFormatting)
        Me.grpReportOption.Controls.Add(Me.lblSortOrder)
        Me.grpReportOption.Controls.Add(Me.chkIncludePageNumbers)
        Me.grpReportOption.Controls.Add(Me.chkEliminateDuplicateColumns)
        Me.grpReportOption.Controls.Add(Me.chkEliminateDuplicateRows)
        Me.grpReportOption.Controls.Add(Me.chkSkipLinesBetweenGroup)
        Me.grpReportOption.Controls.Add(Me.btnPageSetup)
        Me.grpReportOption.Controls.Add(Me.cboSortOrder)
        Me.grpReportOption.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpReportOption.Location = New System.Drawing.Point(16, 32)
        Me.grpReportOption.Name = "grpReportOption"
        Me.grpReportOption.Size = New System.Drawing.Size(296, 216)
        Me.grpReportOption.TabIndex = 0
        Me.grpReportOption.TabStop = False
        Me.grpReportOption.Text = "        Report Options"
        '
        'btnSort
        '
        Me.btnSort.Location = New System.Drawing.Point(260, 48)
        Me.btnSort.Name = "btnSort"
        Me.btnSort.Size = New System.Drawing.Size(28, 21)
        Me.btnSort.TabIndex = 2
        '
        'picReportOption
        '
        Me.picReportOption.Location = New System.Drawing.Point(12, 4)
        Me.picReportOption.Name = "picReportOption"
        Me.picReportOption.Size = New System.Drawing.Size(16, 16)
        Me.picReportOption.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picReportOption.TabIndex = 14
        Me.picReportOption.TabStop = False
        '
        'picIncludePageNumber
        '
        Me.picIncludePageNumber.Location = New System.Drawing.Point(12, 192)
        Me.picIncludePageNumber.Name = "picIncludePageNumber"
        Me.picIncludePageNumber.Size = New System.Drawing.Size(15, 15)
        Me.picIncludePageNumber.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picIncludePageNumber.TabIndex = 13
        Me.picIncludePageNumber.TabStop = False
        '
        'picEliminateDuplicateColumns
        '
        Me.picEliminateDuplicateColumns.Location = New System.Drawing.Point(12, 164)
        Me.picEliminateDuplicateColumns.Name = "picEliminateDuplicateColumns"
        Me.picEliminateDuplicateColumns.Size = New System.Drawing.Size(15, 15)
        Me.picEliminateDuplicateColumns.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picEliminateDuplicateColumns.TabIndex = 12
        Me.picEliminateDuplicateColumns.TabStop = False
        '
        'picEliminateDuplicatesRows
        '
        Me.picEliminateDuplicatesRows.Location = New System.Drawing.Point(12, 136)
        Me.picEliminateDuplicatesRows.Name = "picEliminateDuplicatesRows"
        Me.picEliminateDuplicatesRows.Size = New System.Drawing.Size(15, 15)
        Me.picEliminateDuplicatesRows.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picEliminateDuplicatesRows.TabIndex = 11
        Me.picEliminateDuplicatesRows.TabStop = False
        '
        'picSkipLines
        '
        Me.picSkipLines.Location = New System.Drawing.Point(12, 104)
        Me.picSkipLines.Name = "picSkipLines"
        Me.picSkipLines.Size = New System.Drawing.Size(19, 19)
        Me.picSkipLines.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picSkipLines.TabIndex = 10
        Me.picSkipLines.TabStop = False
        '
        'lblFormatting
        '
        Me.lblFormatting.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFormatting.ForeColor = System.Drawing.Color.DarkSlateBlue
        Me.lblFormatting.Location = New System.Drawing.Point(12, 80)
        Me.lblFormatting.Name = "lblFormatting"
        Me.lblFormatting.Size = New System.Drawing.Size(72, 16)
        Me.lblFormatting.TabIndex = 0
        Me.lblFormatting.Text = "Formatting"
        Me.lblFormatting.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblSortOrder
        '
        Me.lblSortOrder.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSortOrder.ForeColor = System.Drawing.Color.DarkSlateBlue
        Me.lblSortOrder.Location = New System.Drawing.Point(12, 28)
        Me.lblSortOrder.Name = "lblSortOrder"
        Me.lblSortOrder.Size = New System.Drawing.Size(72, 16)
        Me.lblSortOrder.TabIndex = 0
        Me.lblSortOrder.Text = "Sort Order"
        Me.lblSortOrder.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chkIncludePageNumbers
        '
        Me.chkIncludePageNumbers.Checked = True
        Me.chkIncludePageNumbers.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkIncludePageNumbers.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkIncludePageNumbers.Location = New System.Drawing.Point(36, 188)
        Me.chkIncludePageNumbers.Name = "chkIncludePageNumbers"
        Me.chkIncludePageNumbers.Size = New System.Drawing.Size(164, 20)
        Me.chkIncludePageNumbers.TabIndex = 6
        Me.chkIncludePageNumbers.Text = "Include page numbers"
        '
        'chkEliminateDuplicateColumns
        '
        Me.chkEliminateDuplicateColumns.Checked = True
        Me.chkEliminateDuplicateColumns.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkEliminateDuplicateColumns.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkEliminateDuplicateColumns.Location = New System.Drawing.Point(36, 160)
        Me.chkEliminateDuplicateColumns.Name = "chkEliminateDuplicateColumns"
        Me.chkEliminateDuplicateColumns.Size = New System.Drawing.Size(164, 20)
        Me.chkEliminateDuplicateColumns.TabIndex = 5
        Me.chkEliminateDuplicateColumns.Text = "Eliminate duplicate columns"
        '
        'chkEliminateDuplicateRows
        '
        Me.chkEliminateDuplicateRows.Checked = True
        Me.chkEliminateDuplicateRows.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkEliminateDuplicateRows.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkEliminateDuplicateRows.Location = New System.Drawing.Point(36, 132)
        Me.chkEliminateDuplicateRows.Name = "chkEliminateDuplicateRows"
        Me.chkEliminateDuplicateRows.Size = New System.Drawing.Size(164, 20)
        Me.chkEliminateDuplicateRows.TabIndex = 4
        Me.chkEliminateDuplicateRows.Text = "Eliminate duplicate rows"
        '
        'chkSkipLinesBetweenGroup
        '
        Me.chkSkipLinesBetweenGroup.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkSkipLinesBetweenGroup.Location = New System.Drawing.Point(36, 104)
        Me.chkSkipLinesBetweenGroup.Name = "chkSkipLinesBetweenGroup"
        Me.chkSkipLinesBetweenGroup.Size = New System.Drawing.Size(164, 20)
        Me.chkSkipLinesBetweenGroup.TabIndex = 3
        Me.chkSkipLinesBetweenGroup.Text = "Skip Lines between groups"
        '
        'btnPageSetup
        '
        Me.btnPageSetup.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnPageSetup.Location = New System.Drawing.Point(212, 168)
        Me.btnPageSetup.Name = "btnPageSetup"
        Me.btnPageSetup.Size = New System.Drawing.Size(76, 40)
        Me.btnPageSetup.TabIndex = 7
        Me.btnPageSetup.Text = "Page Setup"
        Me.btnPageSetup.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'cboSortOrder
        '
        Me.cboSortOrder.AccessibleName = ""
        Me.cboSortOrder.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSortOrder.Location = New System.Drawing.Point(12, 48)
        Me.cboSortOrder.Name = "cboSortOrder"
        Me.cboSortOrder.Size = New System.Drawing.Size(240, 21)
        Me.cboSortOrder.TabIndex = 1
        '
        'btnSendToPrinter
        '
        Me.btnSendToPrinter.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnSendToPrinter.Location = New System.Drawing.Point(332, 114)
        Me.btnSendToPrinter.Name = "btnSendToPrinter"
        Me.btnSendToPrinter.Size = New System.Drawing.Size(136, 56)
        Me.btnSendToPrinter.TabIndex = 3
        Me.btnSendToPrinter.Text = "Send to Printer"
        Me.btnSendToPrinter.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'btnPrintPreview
        '
        Me.btnPrintPreview.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnPrintPreview.Location = New System.Drawing.Point(332, 40)
        Me.btnPrintPreview.Name = "btnPrintPreview"
        Me.btnPrintPreview.Size = New System.Drawing.Size(136, 56)
        Me.btnPrintPreview.TabIndex = 2
        Me.btnPrintPreview.Text = "Print Preview"
        Me.btnPrintPreview.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'btnCreateSpreadsheet
        '
        Me.btnCreateSpreadsheet.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnCreateSpreadsheet.Location = New System.Drawing.Point(332, 188)
        Me.btnCreateSpreadsheet.Name = "btnCreateSpreadsheet"
        Me.btnCreateSpreadsheet.Size = New System.Drawing.Size(136, 56)
        Me.btnCreateSpreadsheet.TabIndex = 4
        Me.btnCreateSpreadsheet.Text = "Create Spreadsheet"
        Me.btnCreateSpreadsheet.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'grpReportStatus
        '
        Me.grpReportStatus.Controls.Add(Me.btnAbort)
        Me.grpReportStatus.Controls.Add(Me.prgStatus)
        Me.grpReportStatus.Controls.Add(Me.lblSubHeading2)
        Me.grpReportStatus.Controls.Add(Me.lblSubHeading1)
        Me.grpReportStatus.Controls.Add(Me.picReportStatus)
        Me.grpReportStatus.Controls.Add(Me.lblMessage3)
        Me.grpReportStatus.Controls.Add(Me.lblHeading1)
        Me.grpReportStatus.Controls.Add(Me.lblMessage1)
        Me.grpReportStatus.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpReportStatus.Location = New System.Drawing.Point(12, 256)
        Me.grpReportStatus.Name = "grpReportStatus"
        Me.grpReportStatus.Size = New System.Drawing.Size(308, 176)
        Me.grpReportStatus.TabIndex = 1
        Me.grpReportStatus.TabStop = False
        Me.grpReportStatus.Text = "             Report Status"
        '
        'btnAbort
        '
        Me.btnAbort.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnAbort.Location = New System.Drawing.Point(208, 144)
        Me.btnAbort.Name = "btnAbort"
        Me.btnAbort.Size = New System.Drawing.Size(64, 23)
        Me.btnAbort.TabIndex = 1
        Me.btnAbort.Text = "Abort"
        '
        'prgStatus
        '
        Me.prgStatus.Location = New System.Drawing.Point(40, 144)
        Me.prgStatus.Name = "prgStatus"
        Me.prgStatus.Size = New System.Drawing.Size(160, 20)
        Me.prgStatus.TabIndex = 8
        '
        'lblSubHeading2
        '
        Me.lblSubHeading2.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSubHeading2.Location = New System.Drawing.Point(40, 92)
        Me.lblSubHeading2.Name = "lblSubHeading2"
        Me.lblSubHeading2.Size = New System.Drawing.Size(236, 16)
        Me.lblSubHeading2.TabIndex = 7
        Me.lblSubHeading2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblSubHeading1
        '
        Me.lblSubHeading1.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSubHeading1.Location = New System.Drawing.Point(40, 72)
        Me.lblSubHeading1.Name = "lblSubHeading1"
        Me.lblSubHeading1.Size = New System.Drawing.Size(236, 16)
        Me.lblSubHeading1.TabIndex = 6
        Me.lblSubHeading1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'picReportStatus
        '
        Me.picReportStatus.Location = New System.Drawing.Point(8, 0)
        Me.picReportStatus.Name = "picReportStatus"
        Me.picReportStatus.Size = New System.Drawing.Size(32, 32)
        Me.picReportStatus.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picReportStatus.TabIndex = 5
        Me.picReportStatus.TabStop = False
        '
        'lblMessage3
        '
        Me.lblMessage3.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMessage3.ForeColor = System.Drawing.Color.DarkSlateBlue
        Me.lblMessage3.Location = New System.Drawing.Point(40, 116)
        Me.lblMessage3.Name = "lblMessage3"
        Me.lblMessage3.Size = New System.Drawing.Size(236, 16)
        Me.lblMessage3.TabIndex = 0
        Me.lblMessage3.Text = "Please select a report destination..."
        Me.lblMessage3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblHeading1
        '
        Me.lblHeading1.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHeading1.Location = New System.Drawing.Point(40, 52)
        Me.lblHeading1.Name = "lblHeading1"
        Me.lblHeading1.Size = New System.Drawing.Size(236, 16)
        Me.lblHeading1.TabIndex = 0
        Me.lblHeading1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnCreateHTMLDocument
        '
        Me.btnCreateHTMLDocument.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnCreateHTMLDocument.Location = New System.Drawing.Point(332, 262)
        Me.btnCreateHTMLDocument.Name = "btnCreateHTMLDocument"
        Me.btnCreateHTMLDocument.Size = New System.Drawing.Size(136, 56)
        Me.btnCreateHTMLDocument.TabIndex = 5
        Me.btnCreateHTMLDocument.Text = "Create HTML Document"
        Me.btnCreateHTMLDocument.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'btnSaveReportDefinition
        '
        Me.btnSaveReportDefinition.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnSaveReportDefinition.Location = New System.Drawing.Point(332, 336)
        Me.btnSaveReportDefinition.Name = "btnSaveReportDefinition"
        Me.btnSaveReportDefinition.Size = New System.Drawing.Size(136, 56)
        Me.btnSaveReportDefinition.TabIndex = 6
        Me.btnSaveReportDefinition.Text = "Save Report Definition"
        Me.btnSaveReportDefinition.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'ctlReportDestination
        '
        Me.Controls.Add(Me.grpReportStatus)
        Me.Controls.Add(Me.btnCreateSpreadsheet)
        Me.Controls.Add(Me.btnSendToPrinter)
        Me.Controls.Add(Me.btnPrintPreview)
        Me.Controls.Add(Me.grpReportOption)
        Me.Controls.Add(Me.lblHeading)
        Me.Controls.Add(Me.btnSaveReportDefinition)
        Me.Controls.Add(Me.btnCreateHTMLDocument)
        Me.Name = "ctlReportDestination"
        Me.Size = New System.Drawing.Size(488, 452)
        Me.grpReportOption.ResumeLayout(False)
        Me.grpReportStatus.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
