Option Strict On
Option Explicit On 

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSelectCounselor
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents cboWICStaff As System.Windows.Forms.ComboBox
    Friend WithEvents btnOk As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents radWicStaff As System.Windows.Forms.RadioButton
    Friend WithEvents radOthers As System.Windows.Forms.RadioButton
    Friend WithEvents cboOtherStaff As System.Windows.Forms.ComboBox
    Friend WithEvents btnAddCounselor As System.Windows.Forms.Button
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.radWicStaff = New System.Windows.Forms.RadioButton()
        Me.radOthers = New System.Windows.Forms.RadioButton()
        Me.cboWICStaff = New System.Windows.Forms.ComboBox()
        Me.cboOtherStaff = New System.Windows.Forms.ComboBox()
        Me.btnOk = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnAddCounselor = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'radWicStaff
        '
        Me.radWicStaff.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.radWicStaff.Location = New System.Drawing.Point(24, 24)
        Me.radWicStaff.Name = "radWicStaff"
        Me.radWicStaff.Size = New System.Drawing.Size(80, 24)
        Me.radWicStaff.TabIndex = 0
        Me.radWicStaff.Text = "WIC Staff"
        '
        'radOthers
        '
        Me.radOthers.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.radOthers.Location = New System.Drawing.Point(24, 64)
        Me.radOthers.Name = "radOthers"
        Me.radOthers.Size = New System.Drawing.Size(80, 24)
        Me.radOthers.TabIndex = 1
        Me.radOthers.Text = "Other"
        '
        'cboWICStaff
        '
        Me.cboWICStaff.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboWICStaff.Location = New System.Drawing.Point(104, 24)
        Me.cboWICStaff.Name = "cboWICStaff"
        Me.cboWICStaff.Size = New System.Drawing.Size(296, 21)
        Me.cboWICStaff.TabIndex = 2
        Me.cboWICStaff.Tag = "WICStaff"
        '
        'cboOtherStaff
        '
        Me.cboOtherStaff.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboOtherStaff.Location = New System.Drawing.Point(104, 64)
        Me.cboOtherStaff.Name = "cboOtherStaff"
        Me.cboOtherStaff.Size = New System.Drawing.Size(264, 21)
        Me.cboOtherStaff.TabIndex = 3
        Me.cboOtherStaff.Tag = "OtherStaff"
        '
        'btnOk
        '
        Me.btnOk.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOk.Location = New System.Drawing.Point(235, 104)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.TabIndex = 4
        Me.btnOk.Text = "OK"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(323, 104)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.TabIndex = 5
        Me.btnCancel.Text = "Cancel"
        '
        'btnAddCounselor
        '
        Me.btnAddCounselor.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnAddCounselor.Location = New System.Drawing.Point(373, 64)
        Me.btnAddCounselor.Name = "btnAddCounselor"
        Me.btnAddCounselor.Size = New System.Drawing.Size(24, 23)
        Me.btnAddCounselor.TabIndex = 6
        Me.btnAddCounselor.Text = "..."
        '
        'frmSelectCounselor
        '
        Me.AcceptButton = Me.btnOk
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(408, 142)
        Me.Controls.Add(Me.btnAddCounselor)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOk)
        Me.Controls.Add(Me.cboOtherStaff)
        Me.Controls.Add(Me.cboWICStaff)
        Me.Controls.Add(Me.radOthers)
        Me.Controls.Add(Me.radWicStaff)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSelectCounselor"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.ResumeLayout(False)

    End Sub

End Class
