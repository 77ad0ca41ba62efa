<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctlReportColumnSelect
    Inherits System.Windows.Forms.UserControl

    'UserControl1 overrides dispose to clean up the component list.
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
        Me.components = New System.ComponentModel.Container()
        Me.lstFieldName = New System.Windows.Forms.ListBox()
        Me.lblMessage1 = New System.Windows.Forms.Label()
        Me.lblLine = New System.Windows.Forms.Label()
        Me.lblHeading = New System.Windows.Forms.Label()
        Me.grpTableField = New System.Windows.Forms.GroupBox()
        Me.cboTableName = New System.Windows.Forms.ComboBox()
        Me.picTwo = New System.Windows.Forms.PictureBox()
        Me.grpColumnHeadingWidth = New System.Windows.Forms.GroupBox()
        Me.picThree = New System.Windows.Forms.PictureBox()
        Me.txtColumnHeading = New System.Windows.Forms.TextBox()
        Me.lblColumnHeading = New System.Windows.Forms.Label()
        Me.txtColumnWidth = New System.Windows.Forms.TextBox()
        Me.lblColumnWidth = New System.Windows.Forms.Label()
        Me.lblFieldSize = New System.Windows.Forms.Label()
        Me.lblFieldSizeVal = New System.Windows.Forms.Label()
        Me.btnAddColumnToReport = New System.Windows.Forms.Button()
        Me.btnClearLastColumn = New System.Windows.Forms.Button()
        Me.btnClearAllColumn = New System.Windows.Forms.Button()
        Me.grpPageHeading = New System.Windows.Forms.GroupBox()
        Me.lvSelectedColumns = New System.Windows.Forms.ListView()
        Me.picOne = New System.Windows.Forms.PictureBox()
        Me.txtHeading = New System.Windows.Forms.TextBox()
        Me.txtSubHeading1 = New System.Windows.Forms.TextBox()
        Me.txtSubHeading2 = New System.Windows.Forms.TextBox()
        Me.picTip = New System.Windows.Forms.PictureBox()
        Me.ttMessage = New System.Windows.Forms.ToolTip(Me.components)
        Me.grpTableField.SuspendLayout()
        Me.grpColumnHeadingWidth.SuspendLayout()
        Me.grpPageHeading.SuspendLayout()
        Me.SuspendLayout()
        '
        'lstFieldName
        '
        Me.lstFieldName.Location = New System.Drawing.Point(12, 48)
        Me.lstFieldName.Name = "lstFieldName"
        Me.lstFieldName.Size = New System.Drawing.Size(196, 134)
        Me.lstFieldName.TabIndex = 1
        '
        'lblMessage1
        '
        Me.lblMessage1.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMessage1.ForeColor = System.Drawing.Color.DarkSlateBlue
        Me.lblMessage1.Location = New System.Drawing.Point(44, 32)
        Me.lblMessage1.Name = "lblMessage1"
        Me.lblMessage1.Size = New System.Drawing.Size(420, 28)
        Me.lblMessage1.TabIndex = 18
        Me.lblMessage1.Text = "Select the columns that will appear on the report. Tip! You may truncate or expan" & _
            "d the column width by changing the default value."
        '
        'lblLine
        '
        Me.lblLine.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblLine.Location = New System.Drawing.Point(8, 408)
        Me.lblLine.Name = "lblLine"
        Me.lblLine.Size = New System.Drawing.Size(456, 2)
        Me.lblLine.TabIndex = 0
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
        Me.lblHeading.Text = "R E P O R T   C O L U M N   S E L E C T I O N"
        Me.lblHeading.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'grpTableField
        '
        Me.grpTableField.Controls.Add(Me.cboTableName)
        Me.grpTableField.Controls.Add(Me.lstFieldName)
        Me.grpTableField.Controls.Add(Me.picTwo)
        Me.grpTableField.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpTableField.Location = New System.Drawing.Point(12, 208)
        Me.grpTableField.Name = "grpTableField"
        Me.grpTableField.Size = New System.Drawing.Size(216, 192)
        Me.grpTableField.TabIndex = 1
        Me.grpTableField.TabStop = False
        Me.grpTableField.Text = "         Select Field from Table"
        '
        'cboTableName
        '
        Me.cboTableName.AccessibleName = ""
        Me.cboTableName.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTableName.Items.AddRange(New Object() {"VENDOR"})
        Me.cboTableName.Location = New System.Drawing.Point(12, 20)
        Me.cboTableName.Name = "cboTableName"
        Me.cboTableName.Size = New System.Drawing.Size(196, 21)
        Me.cboTableName.TabIndex = 0
        '
        'picTwo
        '
        Me.picTwo.Location = New System.Drawing.Point(12, 0)
        Me.picTwo.Name = "picTwo"
        Me.picTwo.Size = New System.Drawing.Size(20, 16)
        Me.picTwo.TabIndex = 23
        Me.picTwo.TabStop = False
        '
        'grpColumnHeadingWidth
        '
        Me.grpColumnHeadingWidth.Controls.Add(Me.picThree)
        Me.grpColumnHeadingWidth.Controls.Add(Me.txtColumnHeading)
        Me.grpColumnHeadingWidth.Controls.Add(Me.lblColumnHeading)
        Me.grpColumnHeadingWidth.Controls.Add(Me.txtColumnWidth)
        Me.grpColumnHeadingWidth.Controls.Add(Me.lblColumnWidth)
        Me.grpColumnHeadingWidth.Controls.Add(Me.lblFieldSize)
        Me.grpColumnHeadingWidth.Controls.Add(Me.lblFieldSizeVal)
        Me.grpColumnHeadingWidth.Controls.Add(Me.btnAddColumnToReport)
        Me.grpColumnHeadingWidth.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpColumnHeadingWidth.Location = New System.Drawing.Point(236, 208)
        Me.grpColumnHeadingWidth.Name = "grpColumnHeadingWidth"
        Me.grpColumnHeadingWidth.Size = New System.Drawing.Size(228, 156)
        Me.grpColumnHeadingWidth.TabIndex = 2
        Me.grpColumnHeadingWidth.TabStop = False
        Me.grpColumnHeadingWidth.Text = "        Enter Column Headings and Width"
        '
        'picThree
        '
        Me.picThree.Location = New System.Drawing.Point(8, 0)
        Me.picThree.Name = "picThree"
        Me.picThree.Size = New System.Drawing.Size(20, 16)
        Me.picThree.TabIndex = 13
        Me.picThree.TabStop = False
        '
        'txtColumnHeading
        '
        Me.txtColumnHeading.Location = New System.Drawing.Point(64, 28)
        Me.txtColumnHeading.Name = "txtColumnHeading"
        Me.txtColumnHeading.Size = New System.Drawing.Size(132, 20)
        Me.txtColumnHeading.TabIndex = 0
        Me.txtColumnHeading.Tag = "ColumnHeading"
        Me.txtColumnHeading.Text = ""
        '
        'lblColumnHeading
        '
        Me.lblColumnHeading.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.lblColumnHeading.Location = New System.Drawing.Point(8, 28)
        Me.lblColumnHeading.Name = "lblColumnHeading"
        Me.lblColumnHeading.Size = New System.Drawing.Size(52, 23)
        Me.lblColumnHeading.TabIndex = 0
        Me.lblColumnHeading.Text = "Heading: "
        Me.lblColumnHeading.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtColumnWidth
        '
        Me.txtColumnWidth.Location = New System.Drawing.Point(64, 60)
        Me.txtColumnWidth.Name = "txtColumnWidth"
        Me.txtColumnWidth.Size = New System.Drawing.Size(36, 20)
        Me.txtColumnWidth.TabIndex = 1
        Me.txtColumnWidth.Tag = "ColumnWidth"
        Me.txtColumnWidth.Text = ""
        Me.txtColumnWidth.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblColumnWidth
        '
        Me.lblColumnWidth.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.lblColumnWidth.Location = New System.Drawing.Point(24, 60)
        Me.lblColumnWidth.Name = "lblColumnWidth"
        Me.lblColumnWidth.Size = New System.Drawing.Size(36, 23)
        Me.lblColumnWidth.TabIndex = 0
        Me.lblColumnWidth.Text = "Width: "
        Me.lblColumnWidth.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblFieldSize
        '
        Me.lblFieldSize.BackColor = System.Drawing.SystemColors.Control
        Me.lblFieldSize.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblFieldSize.Location = New System.Drawing.Point(104, 60)
        Me.lblFieldSize.Name = "lblFieldSize"
        Me.lblFieldSize.Size = New System.Drawing.Size(76, 23)
        Me.lblFieldSize.TabIndex = 0
        Me.lblFieldSize.Text = "DB Field Size: "
        Me.lblFieldSize.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblFieldSizeVal
        '
        Me.lblFieldSizeVal.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblFieldSizeVal.Location = New System.Drawing.Point(180, 60)
        Me.lblFieldSizeVal.Name = "lblFieldSizeVal"
        Me.lblFieldSizeVal.Size = New System.Drawing.Size(44, 21)
        Me.lblFieldSizeVal.TabIndex = 0
        Me.lblFieldSizeVal.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnAddColumnToReport
        '
        Me.btnAddColumnToReport.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnAddColumnToReport.Location = New System.Drawing.Point(12, 100)
        Me.btnAddColumnToReport.Name = "btnAddColumnToReport"
        Me.btnAddColumnToReport.Size = New System.Drawing.Size(196, 44)
        Me.btnAddColumnToReport.TabIndex = 2
        Me.btnAddColumnToReport.Text = "AD&D Column to Report"
        Me.btnAddColumnToReport.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'btnClearLastColumn
        '
        Me.btnClearLastColumn.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnClearLastColumn.Location = New System.Drawing.Point(356, 377)
        Me.btnClearLastColumn.Name = "btnClearLastColumn"
        Me.btnClearLastColumn.Size = New System.Drawing.Size(108, 23)
        Me.btnClearLastColumn.TabIndex = 4
        Me.btnClearLastColumn.Text = "Clear &Last Column"
        '
        'btnClearAllColumn
        '
        Me.btnClearAllColumn.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnClearAllColumn.Location = New System.Drawing.Point(236, 377)
        Me.btnClearAllColumn.Name = "btnClearAllColumn"
        Me.btnClearAllColumn.Size = New System.Drawing.Size(108, 23)
        Me.btnClearAllColumn.TabIndex = 3
        Me.btnClearAllColumn.Text = "Clear &All Column"
        '
        'grpPageHeading
        '
        Me.grpPageHeading.Controls.Add(Me.lvSelectedColumns)
        Me.grpPageHeading.Controls.Add(Me.picOne)
        Me.grpPageHeading.Controls.Add(Me.txtHeading)
        Me.grpPageHeading.Controls.Add(Me.txtSubHeading1)
        Me.grpPageHeading.Controls.Add(Me.txtSubHeading2)
        Me.grpPageHeading.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpPageHeading.Location = New System.Drawing.Point(8, 64)
        Me.grpPageHeading.Name = "grpPageHeading"
        Me.grpPageHeading.Size = New System.Drawing.Size(456, 136)
        Me.grpPageHeading.TabIndex = 0
        Me.grpPageHeading.TabStop = False
        Me.grpPageHeading.Text = "         Enter Page Headings"
        '
        'lvSelectedColumns
        '
        Me.lvSelectedColumns.BackColor = System.Drawing.Color.DarkSlateBlue
        Me.lvSelectedColumns.ForeColor = System.Drawing.Color.Lime
        Me.lvSelectedColumns.Location = New System.Drawing.Point(4, 96)
        Me.lvSelectedColumns.Name = "lvSelectedColumns"
        Me.lvSelectedColumns.Size = New System.Drawing.Size(440, 36)
        Me.lvSelectedColumns.TabIndex = 1
        '
        'picOne
        '
        Me.picOne.Location = New System.Drawing.Point(12, 0)
        Me.picOne.Name = "picOne"
        Me.picOne.Size = New System.Drawing.Size(20, 16)
        Me.picOne.TabIndex = 6
        Me.picOne.TabStop = False
        '
        'txtHeading
        '
        Me.txtHeading.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtHeading.Font = New System.Drawing.Font("Courier New", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHeading.Location = New System.Drawing.Point(8, 20)
        Me.txtHeading.MaxLength = 80
        Me.txtHeading.Name = "txtHeading"
        Me.txtHeading.Size = New System.Drawing.Size(436, 17)
        Me.txtHeading.TabIndex = 1
        Me.txtHeading.Text = ""
        Me.txtHeading.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtSubHeading1
        '
        Me.txtSubHeading1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtSubHeading1.Font = New System.Drawing.Font("Courier New", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSubHeading1.Location = New System.Drawing.Point(8, 44)
        Me.txtSubHeading1.MaxLength = 80
        Me.txtSubHeading1.Name = "txtSubHeading1"
        Me.txtSubHeading1.Size = New System.Drawing.Size(436, 17)
        Me.txtSubHeading1.TabIndex = 2
        Me.txtSubHeading1.Text = ""
        Me.txtSubHeading1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtSubHeading2
        '
        Me.txtSubHeading2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtSubHeading2.Font = New System.Drawing.Font("Courier New", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSubHeading2.Location = New System.Drawing.Point(8, 68)
        Me.txtSubHeading2.MaxLength = 80
        Me.txtSubHeading2.Name = "txtSubHeading2"
        Me.txtSubHeading2.Size = New System.Drawing.Size(436, 17)
        Me.txtSubHeading2.TabIndex = 3
        Me.txtSubHeading2.Text = ""
        Me.txtSubHeading2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'picTip
        '
        Me.picTip.Location = New System.Drawing.Point(16, 32)
        Me.picTip.Name = "picTip"
        Me.picTip.Size = New System.Drawing.Size(24, 28)
        Me.picTip.TabIndex = 22
        Me.picTip.TabStop = False
        '
        'ctlReportColumnSelect
        '
        Me.Controls.Add(Me.picTip)
        Me.Controls.Add(Me.grpPageHeading)
        Me.Controls.Add(Me.btnClearLastColumn)
        Me.Controls.Add(Me.btnClearAllColumn)
        Me.Controls.Add(Me.grpColumnHeadingWidth)
        Me.Controls.Add(Me.grpTableField)
        Me.Controls.Add(Me.lblHeading)
        Me.Controls.Add(Me.lblLine)
        Me.Controls.Add(Me.lblMessage1)
        Me.Name = "ctlReportColumnSelect"
        Me.Size = New System.Drawing.Size(488, 424)
        Me.grpTableField.ResumeLayout(False)
        Me.grpColumnHeadingWidth.ResumeLayout(False)
        Me.grpPageHeading.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents lblMessage1 As System.Windows.Forms.Label
    Friend WithEvents lblLine As System.Windows.Forms.Label
    Friend WithEvents lblHeading As System.Windows.Forms.Label
    Friend WithEvents lstFieldName As System.Windows.Forms.ListBox
    Friend WithEvents grpTableField As System.Windows.Forms.GroupBox
    Friend WithEvents cboTableName As System.Windows.Forms.ComboBox
    Friend WithEvents grpPageHeading As System.Windows.Forms.GroupBox
    Friend WithEvents grpColumnHeadingWidth As System.Windows.Forms.GroupBox
    Friend WithEvents lblFieldSizeVal As System.Windows.Forms.Label
    Friend WithEvents txtColumnWidth As System.Windows.Forms.TextBox
    Friend WithEvents lblColumnWidth As System.Windows.Forms.Label
    Friend WithEvents txtColumnHeading As System.Windows.Forms.TextBox
    Friend WithEvents lblColumnHeading As System.Windows.Forms.Label
    Friend WithEvents btnClearLastColumn As System.Windows.Forms.Button
    Friend WithEvents btnClearAllColumn As System.Windows.Forms.Button
    Friend WithEvents btnAddColumnToReport As System.Windows.Forms.Button
    Friend WithEvents lblFieldSize As System.Windows.Forms.Label
    Friend WithEvents picTwo As System.Windows.Forms.PictureBox
    Friend WithEvents picThree As System.Windows.Forms.PictureBox
    Friend WithEvents picOne As System.Windows.Forms.PictureBox
    Friend WithEvents picTip As System.Windows.Forms.PictureBox
    Friend WithEvents ttMessage As System.Windows.Forms.ToolTip
    Friend WithEvents lvSelectedColumns As System.Windows.Forms.ListView
    Public WithEvents txtSubHeading2 As System.Windows.Forms.TextBox
    Public WithEvents txtSubHeading1 As System.Windows.Forms.TextBox
    Public WithEvents txtHeading As System.Windows.Forms.TextBox

End Class
