Partial Class frmCertificationWicCategory
    Inherits DRALENIA.BPDS.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents grpWicCategory As System.Windows.Forms.GroupBox
    Friend WithEvents rdoPregnant As System.Windows.Forms.RadioButton
    Friend WithEvents rdoBreastfeeding As System.Windows.Forms.RadioButton
    Friend WithEvents rdoNonBreastfeeding As System.Windows.Forms.RadioButton
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.grpWicCategory = New System.Windows.Forms.GroupBox
        Me.rdoPregnant = New System.Windows.Forms.RadioButton
        Me.rdoBreastfeeding = New System.Windows.Forms.RadioButton
        Me.rdoNonBreastfeeding = New System.Windows.Forms.RadioButton
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.grpWicCategory.SuspendLayout()
        Me.SuspendLayout()
        '
        'grpWicCategory
        '
        Me.grpWicCategory.Controls.Add(Me.rdoPregnant)
        Me.grpWicCategory.Controls.Add(Me.rdoBreastfeeding)
        Me.grpWicCategory.Controls.Add(Me.rdoNonBreastfeeding)
        Me.grpWicCategory.Location = New System.Drawing.Point(8, 8)
        Me.grpWicCategory.Name = "grpWicCategory"
        Me.grpWicCategory.Size = New System.Drawing.Size(240, 96)
        Me.grpWicCategory.TabIndex = 0
        Me.grpWicCategory.TabStop = False
        Me.grpWicCategory.Text = "WIC Category"
        '
        'rdoPregnant
        '
        Me.rdoPregnant.Location = New System.Drawing.Point(16, 20)
        Me.rdoPregnant.Name = "rdoPregnant"
        Me.rdoPregnant.Size = New System.Drawing.Size(200, 20)
        Me.rdoPregnant.TabIndex = 1
        Me.rdoPregnant.Text = "Pregnant"
        '
        'rdoBreastfeeding
        '
        Me.rdoBreastfeeding.Location = New System.Drawing.Point(16, 44)
        Me.rdoBreastfeeding.Name = "rdoBreastfeeding"
        Me.rdoBreastfeeding.Size = New System.Drawing.Size(200, 20)
        Me.rdoBreastfeeding.TabIndex = 2
        Me.rdoBreastfeeding.Text = "Breastfeeding"
        '
        'rdoNonBreastfeeding
        '
        Me.rdoNonBreastfeeding.Location = New System.Drawing.Point(16, 68)
        Me.rdoNonBreastfeeding.Name = "rdoNonBreastfeeding"
        Me.rdoNonBreastfeeding.Size = New System.Drawing.Size(200, 20)
        Me.rdoNonBreastfeeding.TabIndex = 3
        Me.rdoNonBreastfeeding.Text = "Non-Breastfeeding"
        '
        'btnOK
        '
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.Location = New System.Drawing.Point(92, 112)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.TabIndex = 4
        Me.btnOK.Text = "OK"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(172, 112)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.TabIndex = 5
        Me.btnCancel.Text = "Cancel"
        '
        'frmCertificationWicCategory
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(256, 144)
        Me.Controls.Add(Me.grpWicCategory)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnCancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmCertificationWicCategory"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "WIC Category"
        Me.grpWicCategory.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
