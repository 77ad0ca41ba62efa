<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMidCertificationAssessmentDetails
    Inherits WIC.Windows.Common.BaseForm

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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.tlpLayout = New WIC.Windows.Common.TableLayoutPanelControl()
        Me.lblStateWicID = New WIC.Windows.Common.LabelControl()
        Me.lblDueDate = New WIC.Windows.Common.LabelControl()
        Me.lblStartDate = New WIC.Windows.Common.LabelControl()
        Me.lblWicStatus = New WIC.Windows.Common.LabelControl()
        Me.lblCompletedDate = New WIC.Windows.Common.LabelControl()
        Me.lblStateWicIDData = New WIC.Windows.Common.ValueLabelControl()
        Me.lblDueDateData = New WIC.Windows.Common.ValueLabelControl()
        Me.lblStartDateData = New WIC.Windows.Common.ValueLabelControl()
        Me.lblWicStatusData = New WIC.Windows.Common.ValueLabelControl()
        Me.lblCompletedDateData = New WIC.Windows.Common.ValueLabelControl()
        Me.lblStaffMember = New WIC.Windows.Common.LabelControl()
        Me.btnClose = New WIC.Windows.Common.ButtonControl()
        Me.lblStaffMemberData = New WIC.Windows.Common.ValueLabelControl()
        Me.tlpLayout.SuspendLayout()
        Me.SuspendLayout()
        '
        'tlpLayout
        '
        Me.tlpLayout.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tlpLayout.ColumnCount = 4
        Me.tlpLayout.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 121.0!))
        Me.tlpLayout.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 189.0!))
        Me.tlpLayout.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 92.0!))
        Me.tlpLayout.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 136.0!))
        Me.tlpLayout.Controls.Add(Me.lblStateWicID, 0, 0)
        Me.tlpLayout.Controls.Add(Me.lblDueDate, 0, 1)
        Me.tlpLayout.Controls.Add(Me.lblStartDate, 0, 2)
        Me.tlpLayout.Controls.Add(Me.lblWicStatus, 0, 3)
        Me.tlpLayout.Controls.Add(Me.lblCompletedDate, 2, 2)
        Me.tlpLayout.Controls.Add(Me.lblStateWicIDData, 1, 0)
        Me.tlpLayout.Controls.Add(Me.lblDueDateData, 1, 1)
        Me.tlpLayout.Controls.Add(Me.lblStartDateData, 1, 2)
        Me.tlpLayout.Controls.Add(Me.lblWicStatusData, 1, 3)
        Me.tlpLayout.Controls.Add(Me.lblCompletedDateData, 3, 2)
        Me.tlpLayout.Location = New System.Drawing.Point(3, 2)
        Me.tlpLayout.Name = "tlpLayout"
        Me.tlpLayout.RowCount = 4
        Me.tlpLayout.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 23.0!))
        Me.tlpLayout.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 23.0!))
        Me.tlpLayout.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 23.0!))
        Me.tlpLayout.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 23.0!))
        Me.tlpLayout.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tlpLayout.Size = New System.Drawing.Size(485, 92)
        Me.tlpLayout.TabIndex = 0
        '
        'lblStateWicID
        '
        Me.lblStateWicID.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblStateWicID.Location = New System.Drawing.Point(3, 0)
        Me.lblStateWicID.Name = "lblStateWicID"
        Me.lblStateWicID.Size = New System.Drawing.Size(115, 23)
        Me.lblStateWicID.TabIndex = 0
        Me.lblStateWicID.Text = "State WIC ID"
        Me.lblStateWicID.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblDueDate
        '
        Me.lblDueDate.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblDueDate.Location = New System.Drawing.Point(3, 23)
        Me.lblDueDate.Name = "lblDueDate"
        Me.lblDueDate.Size = New System.Drawing.Size(115, 23)
        Me.lblDueDate.TabIndex = 1
        Me.lblDueDate.Text = "Due Date"
        Me.lblDueDate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblStartDate
        '
        Me.lblStartDate.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblStartDate.Location = New System.Drawing.Point(3, 46)
        Me.lblStartDate.Name = "lblStartDate"
        Me.lblStartDate.Size = New System.Drawing.Size(115, 23)
        Me.lblStartDate.TabIndex = 2
        Me.lblStartDate.Text = "Start Date"
        Me.lblStartDate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblWicStatus
        '
        Me.lblWicStatus.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblWicStatus.Location = New System.Drawing.Point(3, 69)
        Me.lblWicStatus.Name = "lblWicStatus"
        Me.lblWicStatus.Size = New System.Drawing.Size(115, 23)
        Me.lblWicStatus.TabIndex = 3
        Me.lblWicStatus.Text = "WIC Category"
        Me.lblWicStatus.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblCompletedDate
        '
        Me.lblCompletedDate.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblCompletedDate.Location = New System.Drawing.Point(313, 46)
        Me.lblCompletedDate.Name = "lblCompletedDate"
        Me.lblCompletedDate.Size = New System.Drawing.Size(86, 23)
        Me.lblCompletedDate.TabIndex = 5
        Me.lblCompletedDate.Text = "Completed Date"
        Me.lblCompletedDate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblStateWicIDData
        '
        Me.lblStateWicIDData.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblStateWicIDData.Location = New System.Drawing.Point(124, 0)
        Me.lblStateWicIDData.Name = "lblStateWicIDData"
        Me.lblStateWicIDData.Size = New System.Drawing.Size(183, 23)
        Me.lblStateWicIDData.TabIndex = 6
        Me.lblStateWicIDData.Text = "XXXXXXXX"
        Me.lblStateWicIDData.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblDueDateData
        '
        Me.lblDueDateData.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblDueDateData.Location = New System.Drawing.Point(124, 23)
        Me.lblDueDateData.Name = "lblDueDateData"
        Me.lblDueDateData.Size = New System.Drawing.Size(183, 23)
        Me.lblDueDateData.TabIndex = 7
        Me.lblDueDateData.Text = "00/00/0000"
        Me.lblDueDateData.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblStartDateData
        '
        Me.lblStartDateData.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblStartDateData.Location = New System.Drawing.Point(124, 46)
        Me.lblStartDateData.Name = "lblStartDateData"
        Me.lblStartDateData.Size = New System.Drawing.Size(183, 23)
        Me.lblStartDateData.TabIndex = 8
        Me.lblStartDateData.Text = "00/00/0000"
        Me.lblStartDateData.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblWicStatusData
        '
        Me.lblWicStatusData.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblWicStatusData.Location = New System.Drawing.Point(124, 69)
        Me.lblWicStatusData.Name = "lblWicStatusData"
        Me.lblWicStatusData.Size = New System.Drawing.Size(183, 23)
        Me.lblWicStatusData.TabIndex = 9
        Me.lblWicStatusData.Text = "XXXXXXXXXXXXXXXXXXXX"
        Me.lblWicStatusData.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblCompletedDateData
        '
        Me.lblCompletedDateData.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblCompletedDateData.Location = New System.Drawing.Point(405, 46)
        Me.lblCompletedDateData.Name = "lblCompletedDateData"
        Me.lblCompletedDateData.Size = New System.Drawing.Size(130, 23)
        Me.lblCompletedDateData.TabIndex = 10
        Me.lblCompletedDateData.Text = "00/00/0000"
        Me.lblCompletedDateData.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblStaffMember
        '
        Me.lblStaffMember.Location = New System.Drawing.Point(9, 99)
        Me.lblStaffMember.Name = "lblStaffMember"
        Me.lblStaffMember.Size = New System.Drawing.Size(112, 34)
        Me.lblStaffMember.TabIndex = 4
        Me.lblStaffMember.Text = "Staff Member Name"
        Me.lblStaffMember.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.Location = New System.Drawing.Point(413, 138)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(75, 24)
        Me.btnClose.TabIndex = 6
        Me.btnClose.Text = "Close"
        '
        'lblStaffMemberData
        '
        Me.lblStaffMemberData.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblStaffMemberData.Location = New System.Drawing.Point(127, 99)
        Me.lblStaffMemberData.Name = "lblStaffMemberData"
        Me.lblStaffMemberData.Size = New System.Drawing.Size(361, 34)
        Me.lblStaffMemberData.TabIndex = 7
        Me.lblStaffMemberData.Text = "Staff Member Name"
        '
        'frmMidCertificationAssessmentDetails
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(496, 171)
        Me.Controls.Add(Me.lblStaffMemberData)
        Me.Controls.Add(Me.tlpLayout)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.lblStaffMember)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "frmMidCertificationAssessmentDetails"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.Text = "frmMidCertificationAssessmentDetails"
        Me.tlpLayout.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents tlpLayout As WIC.Windows.Common.TableLayoutPanelControl
    Friend WithEvents lblStateWicID As WIC.Windows.Common.LabelControl
    Friend WithEvents lblDueDate As WIC.Windows.Common.LabelControl
    Friend WithEvents lblStartDate As WIC.Windows.Common.LabelControl
    Friend WithEvents lblWicStatus As WIC.Windows.Common.LabelControl
    Friend WithEvents lblStaffMember As WIC.Windows.Common.LabelControl
    Friend WithEvents lblCompletedDate As WIC.Windows.Common.LabelControl
    Friend WithEvents btnClose As WIC.Windows.Common.ButtonControl
    Friend WithEvents lblStateWicIDData As WIC.Windows.Common.ValueLabelControl
    Friend WithEvents lblDueDateData As WIC.Windows.Common.ValueLabelControl
    Friend WithEvents lblStartDateData As WIC.Windows.Common.ValueLabelControl
    Friend WithEvents lblWicStatusData As WIC.Windows.Common.ValueLabelControl
    Friend WithEvents lblCompletedDateData As WIC.Windows.Common.ValueLabelControl
    Friend WithEvents lblStaffMemberData As WIC.Windows.Common.ValueLabelControl
End Class
