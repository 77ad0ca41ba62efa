Imports WIC.Windows.Common

Partial Class frmStaffingAssignments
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
    Friend WithEvents grpStaffingAssignments As WIC.Windows.Common.GroupBoxControl
    Friend WithEvents btnAdd As WIC.Windows.Common.ButtonControl
    Friend WithEvents dgRoles As WIC.Windows.Common.DataGrid
    Friend WithEvents btnEdit As WIC.Windows.Common.ButtonControl
    Friend WithEvents btnDelete As WIC.Windows.Common.ButtonControl
    Friend WithEvents lblMessage As WIC.Windows.Common.ValueLabelControl
    Friend WithEvents cboLocation As WIC.Windows.Common.ComboBoxControl
    Friend WithEvents lblLocation As WIC.Windows.Common.LabelControl
    Friend WithEvents btnOK As WIC.Windows.Common.ButtonControl
    Friend WithEvents btnCancel As WIC.Windows.Common.ButtonControl
    Friend WithEvents btnView As WIC.Windows.Common.ButtonControl
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.grpStaffingAssignments = New WIC.Windows.Common.GroupBoxControl()
        Me.btnView = New WIC.Windows.Common.ButtonControl()
        Me.btnAdd = New WIC.Windows.Common.ButtonControl()
        Me.dgRoles = New WIC.Windows.Common.DataGrid()
        Me.btnEdit = New WIC.Windows.Common.ButtonControl()
        Me.btnDelete = New WIC.Windows.Common.ButtonControl()
        Me.lblMessage = New WIC.Windows.Common.ValueLabelControl()
        Me.cboLocation = New WIC.Windows.Common.ComboBoxControl()
        Me.lblLocation = New WIC.Windows.Common.LabelControl()
        Me.btnOK = New WIC.Windows.Common.ButtonControl()
        Me.btnCancel = New WIC.Windows.Common.ButtonControl()
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        Me.grpStaffingAssignments.SuspendLayout()
        CType(Me.dgRoles, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'grpStaffingAssignments
        '
        Me.grpStaffingAssignments.Controls.Add(Me.btnView)
        Me.grpStaffingAssignments.Controls.Add(Me.btnAdd)
        Me.grpStaffingAssignments.Controls.Add(Me.dgRoles)
        Me.grpStaffingAssignments.Controls.Add(Me.btnEdit)
        Me.grpStaffingAssignments.Controls.Add(Me.btnDelete)
        Me.grpStaffingAssignments.Location = New System.Drawing.Point(10, 106)
        Me.grpStaffingAssignments.Name = "grpStaffingAssignments"
        Me.grpStaffingAssignments.Size = New System.Drawing.Size(494, 199)
        Me.grpStaffingAssignments.TabIndex = 1
        Me.grpStaffingAssignments.TabStop = False
        Me.grpStaffingAssignments.Tag = "Rolesgrp"
        Me.grpStaffingAssignments.Text = "Role(s)"
        '
        'btnView
        '
        Me.btnView.Location = New System.Drawing.Point(107, 162)
        Me.btnView.Name = "btnView"
        Me.btnView.Size = New System.Drawing.Size(90, 26)
        Me.btnView.TabIndex = 1
        Me.btnView.Text = "De&tails"
        '
        'btnAdd
        '
        Me.btnAdd.Location = New System.Drawing.Point(203, 162)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(90, 26)
        Me.btnAdd.TabIndex = 2
        Me.btnAdd.Text = "&Add..."
        '
        'dgRoles
        '
        Me.dgRoles.BackgroundColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.dgRoles.CaptionVisible = False
        Me.dgRoles.DataMember = ""
        Me.dgRoles.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.dgRoles.Location = New System.Drawing.Point(10, 23)
        Me.dgRoles.Mode = WIC.Windows.Common.SelectionMode.FullRowSelect
        Me.dgRoles.Name = "dgRoles"
        Me.dgRoles.Size = New System.Drawing.Size(475, 134)
        Me.dgRoles.TabIndex = 0
        Me.dgRoles.Tag = "Roles"
        '
        'btnEdit
        '
        Me.btnEdit.Location = New System.Drawing.Point(299, 162)
        Me.btnEdit.Name = "btnEdit"
        Me.btnEdit.Size = New System.Drawing.Size(90, 26)
        Me.btnEdit.TabIndex = 3
        Me.btnEdit.Text = "&Edit..."
        '
        'btnDelete
        '
        Me.btnDelete.Location = New System.Drawing.Point(395, 162)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(90, 26)
        Me.btnDelete.TabIndex = 4
        Me.btnDelete.Text = "&Delete"
        '
        'lblMessage
        '
        Me.lblMessage.Location = New System.Drawing.Point(14, 9)
        Me.lblMessage.Name = "lblMessage"
        Me.lblMessage.Size = New System.Drawing.Size(490, 51)
        Me.lblMessage.TabIndex = 0
        Me.lblMessage.Text = "Select the location at which the user is a staff member. After selecting the loca" & _
            "tion, specify the role(s) the user can assume while working as a staff member of" & _
            " that location."
        '
        'cboLocation
        '
        Me.cboLocation.Location = New System.Drawing.Point(86, 69)
        Me.cboLocation.Name = "cboLocation"
        Me.cboLocation.Size = New System.Drawing.Size(418, 24)
        Me.cboLocation.TabIndex = 0
        Me.cboLocation.Tag = "Location"
        '
        'lblLocation
        '
        Me.lblLocation.Location = New System.Drawing.Point(14, 69)
        Me.lblLocation.Name = "lblLocation"
        Me.lblLocation.Size = New System.Drawing.Size(68, 23)
        Me.lblLocation.TabIndex = 0
        Me.lblLocation.Text = "Location"
        Me.lblLocation.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(314, 314)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(90, 26)
        Me.btnOK.TabIndex = 2
        Me.btnOK.Text = "OK"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(415, 314)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(90, 26)
        Me.btnCancel.TabIndex = 3
        Me.btnCancel.Text = "Cancel"
        '
        'frmStaffingAssignments
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 15)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(519, 357)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.lblLocation)
        Me.Controls.Add(Me.cboLocation)
        Me.Controls.Add(Me.lblMessage)
        Me.Controls.Add(Me.grpStaffingAssignments)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.HelpProvider1.SetHelpKeyword(Me, "WICMgmt\Staffing_Assignment_SCREEN.htm")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmStaffingAssignments"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.grpStaffingAssignments.ResumeLayout(False)
        CType(Me.dgRoles, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
