Partial Class ctlReportFilter
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso Not (components Is Nothing) Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.lstFieldName = New System.Windows.Forms.ListBox
        Me.lblMessage1 = New System.Windows.Forms.Label
        Me.lblLine = New System.Windows.Forms.Label
        Me.lblHeading = New System.Windows.Forms.Label
        Me.grpTableField = New System.Windows.Forms.GroupBox
        Me.PicOne = New System.Windows.Forms.PictureBox
        Me.cboTableName = New System.Windows.Forms.ComboBox
        Me.grpOperator = New System.Windows.Forms.GroupBox
        Me.cboOperator = New System.Windows.Forms.ComboBox
        Me.grpValue = New System.Windows.Forms.GroupBox
        Me.umeValue1 = New WIC.Windows.Common.UltraMaskedEditControl
        Me.PicThree = New System.Windows.Forms.PictureBox
        Me.btnOr = New System.Windows.Forms.Button
        Me.btnAnd = New System.Windows.Forms.Button
        Me.btnAddCondition = New System.Windows.Forms.Button
        Me.grpFilter = New System.Windows.Forms.GroupBox
        Me.btnClear = New System.Windows.Forms.Button
        Me.btnTest = New System.Windows.Forms.Button
        Me.txtFilter = New System.Windows.Forms.TextBox
        Me.picTip = New System.Windows.Forms.PictureBox
        Me.PicTwo = New System.Windows.Forms.PictureBox
        Me.grpBetween = New System.Windows.Forms.GroupBox
        Me.umeValue2 = New WIC.Windows.Common.UltraMaskedEditControl
        Me.ttInfo = New System.Windows.Forms.ToolTip(Me.components)
        Me.grpTableField.SuspendLayout()
        Me.grpOperator.SuspendLayout()
        Me.grpValue.SuspendLayout()
        Me.grpFilter.SuspendLayout()
        Me.grpBetween.SuspendLayout()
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
        Me.lblMessage1.Location = New System.Drawing.Point(44, 36)
        Me.lblMessage1.Name = "lblMessage1"
        Me.lblMessage1.Size = New System.Drawing.Size(420, 44)
        Me.lblMessage1.TabIndex = 18
        Me.lblMessage1.Text = "Tip! You can limit the data displayed on your report by setting a filter. Follow " & _
            "the steps below to construct a new filter, test it, then click Next to apply it. " & _
            "If no filter exists, all data will be reported."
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
        Me.lblHeading.Text = "R E P O R T   F I L T E R"
        Me.lblHeading.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'grpTableField
        '
        Me.grpTableField.Controls.Add(Me.PicOne)
        Me.grpTableField.Controls.Add(Me.cboTableName)
        Me.grpTableField.Controls.Add(Me.lstFieldName)
        Me.grpTableField.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpTableField.Location = New System.Drawing.Point(12, 92)
        Me.grpTableField.Name = "grpTableField"
        Me.grpTableField.Size = New System.Drawing.Size(216, 192)
        Me.grpTableField.TabIndex = 0
        Me.grpTableField.TabStop = False
        Me.grpTableField.Text = "        Select Field from Table"
        '
        'PicOne
        '
        Me.PicOne.Location = New System.Drawing.Point(8, 0)
        Me.PicOne.Name = "PicOne"
        Me.PicOne.Size = New System.Drawing.Size(20, 16)
        Me.PicOne.TabIndex = 4
        Me.PicOne.TabStop = False
        '
        'cboTableName
        '
        Me.cboTableName.AccessibleName = ""
        Me.cboTableName.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTableName.Location = New System.Drawing.Point(12, 20)
        Me.cboTableName.Name = "cboTableName"
        Me.cboTableName.Size = New System.Drawing.Size(196, 21)
        Me.cboTableName.TabIndex = 0
        '
        'grpOperator
        '
        Me.grpOperator.Controls.Add(Me.cboOperator)
        Me.grpOperator.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpOperator.Location = New System.Drawing.Point(248, 92)
        Me.grpOperator.Name = "grpOperator"
        Me.grpOperator.Size = New System.Drawing.Size(216, 52)
        Me.grpOperator.TabIndex = 1
        Me.grpOperator.TabStop = False
        Me.grpOperator.Text = "        Select Operator"
        '
        'cboOperator
        '
        Me.cboOperator.AccessibleName = ""
        Me.cboOperator.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboOperator.Location = New System.Drawing.Point(12, 20)
        Me.cboOperator.Name = "cboOperator"
        Me.cboOperator.Size = New System.Drawing.Size(196, 21)
        Me.cboOperator.TabIndex = 0
        '
        'grpValue
        '
        Me.grpValue.Controls.Add(Me.umeValue1)
        Me.grpValue.Controls.Add(Me.PicThree)
        Me.grpValue.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpValue.Location = New System.Drawing.Point(248, 148)
        Me.grpValue.Name = "grpValue"
        Me.grpValue.Size = New System.Drawing.Size(216, 52)
        Me.grpValue.TabIndex = 2
        Me.grpValue.TabStop = False
        Me.grpValue.Text = "        Enter Value"
        '
        'umeValue1
        '
        Me.umeValue1.EditAs = CType(1, Infragistics.Win.UltraWinMaskedEdit.EditAsType)
        Me.umeValue1.Location = New System.Drawing.Point(12, 20)
        Me.umeValue1.Name = "umeValue1"
        Me.umeValue1.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.umeValue1.Size = New System.Drawing.Size(192, 20)
        Me.umeValue1.TabIndex = 0
        Me.umeValue1.Tag = "Value1"
        '
        'PicThree
        '
        Me.PicThree.Location = New System.Drawing.Point(8, 0)
        Me.PicThree.Name = "PicThree"
        Me.PicThree.Size = New System.Drawing.Size(20, 16)
        Me.PicThree.TabIndex = 8
        Me.PicThree.TabStop = False
        '
        'btnOr
        '
        Me.btnOr.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOr.Location = New System.Drawing.Point(304, 252)
        Me.btnOr.Name = "btnOr"
        Me.btnOr.Size = New System.Drawing.Size(56, 40)
        Me.btnOr.TabIndex = 5
        Me.btnOr.Text = "&OR"
        '
        'btnAnd
        '
        Me.btnAnd.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnAnd.Location = New System.Drawing.Point(236, 252)
        Me.btnAnd.Name = "btnAnd"
        Me.btnAnd.Size = New System.Drawing.Size(56, 40)
        Me.btnAnd.TabIndex = 4
        Me.btnAnd.Text = "&AND"
        '
        'btnAddCondition
        '
        Me.btnAddCondition.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnAddCondition.Location = New System.Drawing.Point(372, 252)
        Me.btnAddCondition.Name = "btnAddCondition"
        Me.btnAddCondition.Size = New System.Drawing.Size(96, 40)
        Me.btnAddCondition.TabIndex = 6
        Me.btnAddCondition.Text = "AD&D Condition"
        Me.btnAddCondition.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'grpFilter
        '
        Me.grpFilter.Controls.Add(Me.btnClear)
        Me.grpFilter.Controls.Add(Me.btnTest)
        Me.grpFilter.Controls.Add(Me.txtFilter)
        Me.grpFilter.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpFilter.Location = New System.Drawing.Point(12, 292)
        Me.grpFilter.Name = "grpFilter"
        Me.grpFilter.Size = New System.Drawing.Size(452, 108)
        Me.grpFilter.TabIndex = 7
        Me.grpFilter.TabStop = False
        Me.grpFilter.Text = "Proposed Filter"
        '
        'btnClear
        '
        Me.btnClear.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnClear.Location = New System.Drawing.Point(368, 72)
        Me.btnClear.Name = "btnClear"
        Me.btnClear.TabIndex = 2
        Me.btnClear.Text = "Clea&r"
        '
        'btnTest
        '
        Me.btnTest.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnTest.Location = New System.Drawing.Point(368, 24)
        Me.btnTest.Name = "btnTest"
        Me.btnTest.Size = New System.Drawing.Size(75, 40)
        Me.btnTest.TabIndex = 1
        Me.btnTest.Text = "&Test"
        Me.btnTest.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'txtFilter
        '
        Me.txtFilter.Location = New System.Drawing.Point(12, 20)
        Me.txtFilter.Multiline = True
        Me.txtFilter.Name = "txtFilter"
        Me.txtFilter.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtFilter.Size = New System.Drawing.Size(348, 80)
        Me.txtFilter.TabIndex = 0
        Me.txtFilter.Text = ""
        '
        'picTip
        '
        Me.picTip.Location = New System.Drawing.Point(16, 36)
        Me.picTip.Name = "picTip"
        Me.picTip.Size = New System.Drawing.Size(24, 28)
        Me.picTip.TabIndex = 21
        Me.picTip.TabStop = False
        '
        'PicTwo
        '
        Me.PicTwo.Location = New System.Drawing.Point(256, 88)
        Me.PicTwo.Name = "PicTwo"
        Me.PicTwo.Size = New System.Drawing.Size(20, 16)
        Me.PicTwo.TabIndex = 22
        Me.PicTwo.TabStop = False
        '
        'grpBetween
        '
        Me.grpBetween.Controls.Add(Me.umeValue2)
        Me.grpBetween.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpBetween.Location = New System.Drawing.Point(248, 201)
        Me.grpBetween.Name = "grpBetween"
        Me.grpBetween.Size = New System.Drawing.Size(216, 47)
        Me.grpBetween.TabIndex = 3
        Me.grpBetween.TabStop = False
        Me.grpBetween.Text = "        And"
        '
        'umeValue2
        '
        Me.umeValue2.EditAs = CType(1, Infragistics.Win.UltraWinMaskedEdit.EditAsType)
        Me.umeValue2.Location = New System.Drawing.Point(12, 17)
        Me.umeValue2.Name = "umeValue2"
        Me.umeValue2.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.umeValue2.Size = New System.Drawing.Size(192, 20)
        Me.umeValue2.TabIndex = 0
        Me.umeValue2.Tag = "Value2"
        '
        'ctlReportFilter
        '
        Me.Controls.Add(Me.grpBetween)
        Me.Controls.Add(Me.PicTwo)
        Me.Controls.Add(Me.picTip)
        Me.Controls.Add(Me.grpFilter)
        Me.Controls.Add(Me.btnAddCondition)
        Me.Controls.Add(Me.btnOr)
        Me.Controls.Add(Me.btnAnd)
        Me.Controls.Add(Me.grpValue)
        Me.Controls.Add(Me.grpOperator)
        Me.Controls.Add(Me.grpTableField)
        Me.Controls.Add(Me.lblHeading)
        Me.Controls.Add(Me.lblLine)
        Me.Controls.Add(Me.lblMessage1)
        Me.Name = "ctlReportFilter"
        Me.Size = New System.Drawing.Size(482, 420)
        Me.grpTableField.ResumeLayout(False)
        Me.grpOperator.ResumeLayout(False)
        Me.grpValue.ResumeLayout(False)
        Me.grpFilter.ResumeLayout(False)
        Me.grpBetween.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblMessage1 As System.Windows.Forms.Label
    Friend WithEvents lblLine As System.Windows.Forms.Label
    Friend WithEvents lblHeading As System.Windows.Forms.Label
    Friend WithEvents lstFieldName As System.Windows.Forms.ListBox
    Friend WithEvents grpTableField As System.Windows.Forms.GroupBox
    Friend WithEvents cboTableName As System.Windows.Forms.ComboBox
    Friend WithEvents grpOperator As System.Windows.Forms.GroupBox
    Friend WithEvents cboOperator As System.Windows.Forms.ComboBox
    Friend WithEvents grpValue As System.Windows.Forms.GroupBox
    Friend WithEvents btnOr As System.Windows.Forms.Button
    Friend WithEvents btnAnd As System.Windows.Forms.Button
    Friend WithEvents btnAddCondition As System.Windows.Forms.Button
    Friend WithEvents grpFilter As System.Windows.Forms.GroupBox
    Friend WithEvents txtFilter As System.Windows.Forms.TextBox
    Friend WithEvents btnTest As System.Windows.Forms.Button
    Friend WithEvents btnClear As System.Windows.Forms.Button
    Friend WithEvents picTip As System.Windows.Forms.PictureBox
    Friend WithEvents PicOne As System.Windows.Forms.PictureBox
    Friend WithEvents PicThree As System.Windows.Forms.PictureBox
    Friend WithEvents PicTwo As System.Windows.Forms.PictureBox
    Friend WithEvents umeValue1 As WIC.Windows.Common.UltraMaskedEditControl
    Friend WithEvents grpBetween As System.Windows.Forms.GroupBox
    Friend WithEvents ttInfo As System.Windows.Forms.ToolTip
    Friend WithEvents umeValue2 As WIC.Windows.Common.UltraMaskedEditControl

End Class
