Namespace WIC.AgencyOutreach

Partial Public Class frmPrintAgencyListing
    Inherits DRALENIA.BPDS.Windows.Forms.Form

#Region "Windows Form Designer generated code"

    Public Sub New()
        MyBase.New()

        InitializeComponent()

    End Sub

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    Friend WithEvents imglstSystemOutputs As ImageList
    Friend WithEvents lblCounty As Label
    Friend WithEvents btnCancel As Button
    Friend WithEvents btnOK As Button
    Friend WithEvents cboCounty As ComboBox
    Friend WithEvents lblZip As Label
    Friend WithEvents umeZip As Windows.Common.UltraMaskedEditControl

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmPrintAgencyListing))
        Me.lblCounty = New System.Windows.Forms.Label
        Me.btnCancel = New System.Windows.Forms.Button
        Me.imglstSystemOutputs = New System.Windows.Forms.ImageList(Me.components)
        Me.btnOK = New System.Windows.Forms.Button
        Me.cboCounty = New System.Windows.Forms.ComboBox
        Me.lblZip = New System.Windows.Forms.Label
        Me.umeZip = New Windows.Common.UltraMaskedEditControl
        Me.SuspendLayout()
        '
        'lblCounty
        '
        Me.lblCounty.Location = New System.Drawing.Point(8, 12)
        Me.lblCounty.Name = "lblCounty"
        Me.lblCounty.Size = New System.Drawing.Size(56, 21)
        Me.lblCounty.TabIndex = 0
        Me.lblCounty.Text = "County"
        Me.lblCounty.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(204, 76)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(80, 23)
        Me.btnCancel.TabIndex = 4
        Me.btnCancel.Text = "Cancel"
        '
        'imglstSystemOutputs
        '
        Me.imglstSystemOutputs.ImageSize = New System.Drawing.Size(16, 16)
        Me.imglstSystemOutputs.TransparentColor = System.Drawing.Color.Transparent
        '
        'btnOK
        '
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.Location = New System.Drawing.Point(118, 76)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(80, 23)
        Me.btnOK.TabIndex = 3
        Me.btnOK.Text = "OK"
        '
        'cboCounty
        '
        Me.cboCounty.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCounty.Location = New System.Drawing.Point(68, 12)
        Me.cboCounty.Name = "cboCounty"
        Me.cboCounty.Size = New System.Drawing.Size(216, 21)
        Me.cboCounty.TabIndex = 1
        Me.cboCounty.Tag = "County"
        '
        'lblZip
        '
        Me.lblZip.Location = New System.Drawing.Point(6, 36)
        Me.lblZip.Name = "lblZip"
        Me.lblZip.Size = New System.Drawing.Size(56, 21)
        Me.lblZip.TabIndex = 0
        Me.lblZip.Text = "ZIP"
        Me.lblZip.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'umeZip
        '
        Me.umeZip.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.Uppercase
        Me.umeZip.InputMask = "#####"
        Me.umeZip.Location = New System.Drawing.Point(68, 38)
        Me.umeZip.Name = "umeZip"
        Me.umeZip.PromptChar = CType(" ", Char)
        Me.umeZip.Size = New System.Drawing.Size(72, 20)
        Me.umeZip.TabIndex = 2
        Me.umeZip.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.umeZip.Tag = "Zip"
        '
        'frmPrintAgencyListing
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(290, 107)
        Me.Controls.Add(Me.umeZip)
        Me.Controls.Add(Me.lblZip)
        Me.Controls.Add(Me.cboCounty)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.lblCounty)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmPrintAgencyListing"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = WindowTitle
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
End Namespace
