<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRoles
#Region " Windows Form Designer generated code "

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents btnOK As WIC.Windows.Common.ButtonControl
    Friend WithEvents btnCancel As WIC.Windows.Common.ButtonControl
    Friend WithEvents lblMessage As WIC.Windows.Common.ValueLabelControl
    Friend WithEvents lstRoles As System.Windows.Forms.ListBox
    Friend WithEvents grpRoles As WIC.Windows.Common.GroupBoxControl
    Friend WithEvents btnView As WIC.Windows.Common.ButtonControl
    Friend WithEvents btnEdit As WIC.Windows.Common.ButtonControl
    Friend WithEvents btnAdd As WIC.Windows.Common.ButtonControl
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer. 
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.btnOK = New WIC.Windows.Common.ButtonControl
        Me.btnCancel = New WIC.Windows.Common.ButtonControl
        Me.lblMessage = New WIC.Windows.Common.ValueLabelControl
        Me.lstRoles = New System.Windows.Forms.ListBox
        Me.grpRoles = New WIC.Windows.Common.GroupBoxControl
        Me.btnView = New WIC.Windows.Common.ButtonControl
        Me.btnEdit = New WIC.Windows.Common.ButtonControl
        Me.btnAdd = New WIC.Windows.Common.ButtonControl
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.grpRoles.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnOK
        '
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.ForeColor = System.Drawing.SystemColors.WindowText
        Me.btnOK.Image = Nothing
        Me.btnOK.ImageAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnOK.Location = New System.Drawing.Point(133, 300)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 1
        Me.btnOK.Tag = "OKButton"
        Me.btnOK.Text = "OK"
        Me.btnOK.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.ForeColor = System.Drawing.SystemColors.WindowText
        Me.btnCancel.Image = Nothing
        Me.btnCancel.ImageAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnCancel.Location = New System.Drawing.Point(217, 300)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 2
        Me.btnCancel.Tag = "CancelButton"
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblMessage
        '
        Me.lblMessage.FlatStyle = System.Windows.Forms.FlatStyle.Standard
        Me.lblMessage.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblMessage.Location = New System.Drawing.Point(16, 7)
        Me.lblMessage.Name = "lblMessage"
        Me.lblMessage.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMessage.Size = New System.Drawing.Size(268, 36)
        Me.lblMessage.TabIndex = 3
        Me.lblMessage.Tag = "labeltag"
        Me.lblMessage.Text = "Select one or more items in the list. When you are finished selecting press the O" & _
            "K button."
        Me.lblMessage.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lstRoles
        '
        Me.lstRoles.Location = New System.Drawing.Point(20, 68)
        Me.lstRoles.Name = "lstRoles"
        Me.lstRoles.SelectionMode = System.Windows.Forms.SelectionMode.MultiSimple
        Me.lstRoles.Size = New System.Drawing.Size(264, 186)
        Me.lstRoles.TabIndex = 0
        Me.lstRoles.Tag = "Roles"
        '
        'grpRoles
        '
        Me.grpRoles.Controls.Add(Me.btnView)
        Me.grpRoles.Controls.Add(Me.btnEdit)
        Me.grpRoles.Controls.Add(Me.btnAdd)
        Me.grpRoles.FlatStyle = System.Windows.Forms.FlatStyle.Standard
        Me.grpRoles.ForeColor = System.Drawing.SystemColors.WindowText
        Me.grpRoles.Location = New System.Drawing.Point(12, 48)
        Me.grpRoles.Name = "grpRoles"
        Me.grpRoles.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.grpRoles.Size = New System.Drawing.Size(280, 243)
        Me.grpRoles.TabIndex = 0
        Me.grpRoles.TabStop = False
        Me.grpRoles.Tag = "Rolesgrp"
        Me.grpRoles.Text = "Role(s)"
        '
        'btnView
        '
        Me.btnView.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnView.ForeColor = System.Drawing.SystemColors.WindowText
        Me.btnView.Image = Nothing
        Me.btnView.ImageAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnView.Location = New System.Drawing.Point(31, 212)
        Me.btnView.Name = "btnView"
        Me.btnView.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnView.Size = New System.Drawing.Size(75, 23)
        Me.btnView.TabIndex = 1
        Me.btnView.Tag = "Viewbutton"
        Me.btnView.Text = "De&tails"
        Me.btnView.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnEdit
        '
        Me.btnEdit.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnEdit.ForeColor = System.Drawing.SystemColors.WindowText
        Me.btnEdit.Image = Nothing
        Me.btnEdit.ImageAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnEdit.Location = New System.Drawing.Point(198, 212)
        Me.btnEdit.Name = "btnEdit"
        Me.btnEdit.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnEdit.Size = New System.Drawing.Size(75, 23)
        Me.btnEdit.TabIndex = 3
        Me.btnEdit.Tag = "Editbutton"
        Me.btnEdit.Text = "&Edit..."
        Me.btnEdit.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnAdd
        '
        Me.btnAdd.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnAdd.ForeColor = System.Drawing.SystemColors.WindowText
        Me.btnAdd.Image = Nothing
        Me.btnAdd.ImageAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnAdd.Location = New System.Drawing.Point(114, 212)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnAdd.Size = New System.Drawing.Size(75, 23)
        Me.btnAdd.TabIndex = 2
        Me.btnAdd.Tag = "Addbutton"
        Me.btnAdd.Text = "&Add..."
        Me.btnAdd.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'frmRoles
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(300, 332)
        Me.Controls.Add(Me.lstRoles)
        Me.Controls.Add(Me.lblMessage)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.grpRoles)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HaloColor = System.Drawing.Color.FromArgb(CType(Byte.MaxValue, Byte), CType(128, Byte), CType(0, Byte))
        Me.HelpProvider1.SetHelpKeyword(Me, "WICMgmt\Select_Roles_SCREEN.htm")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmRoles"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.grpRoles.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
