<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMaterialContact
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents cboWICStatus As System.Windows.Forms.ComboBox
    Friend WithEvents grpMaterials As Wic.Windows.Common.GroupBox
    Friend WithEvents lblMaterialDate As System.Windows.Forms.Label
    Friend WithEvents lblType As System.Windows.Forms.Label
    Friend WithEvents uccMaterialDate As Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
    Friend WithEvents lstMaterialItems As System.Windows.Forms.ListBox
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim DateButtonClass1 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMaterialContact))
        Me.lblMaterialDate = New System.Windows.Forms.Label
        Me.lblType = New System.Windows.Forms.Label
        Me.cboWICStatus = New System.Windows.Forms.ComboBox
        Me.lstMaterialItems = New System.Windows.Forms.ListBox
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.grpMaterials = New Wic.Windows.Common.GroupBox(Me.components)
        Me.uccMaterialDate = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
        Me.grpMaterials.SuspendLayout()
        CType(Me.uccMaterialDate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblMaterialDate
        '
        Me.lblMaterialDate.Location = New System.Drawing.Point(-1, 10)
        Me.lblMaterialDate.Name = "lblMaterialDate"
        Me.lblMaterialDate.Size = New System.Drawing.Size(84, 21)
        Me.lblMaterialDate.TabIndex = 0
        Me.lblMaterialDate.Text = "Material Date"
        Me.lblMaterialDate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblType
        '
        Me.lblType.Location = New System.Drawing.Point(2, 38)
        Me.lblType.Name = "lblType"
        Me.lblType.Size = New System.Drawing.Size(81, 21)
        Me.lblType.TabIndex = 2
        Me.lblType.Text = "WIC Category"
        Me.lblType.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboWICStatus
        '
        Me.cboWICStatus.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboWICStatus.Location = New System.Drawing.Point(89, 38)
        Me.cboWICStatus.Name = "cboWICStatus"
        Me.cboWICStatus.Size = New System.Drawing.Size(176, 21)
        Me.cboWICStatus.TabIndex = 1
        Me.cboWICStatus.Tag = "WICCategory"
        '
        'lstMaterialItems
        '
        Me.lstMaterialItems.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lstMaterialItems.Location = New System.Drawing.Point(8, 16)
        Me.lstMaterialItems.Name = "lstMaterialItems"
        Me.lstMaterialItems.SelectionMode = System.Windows.Forms.SelectionMode.MultiSimple
        Me.lstMaterialItems.Size = New System.Drawing.Size(325, 264)
        Me.lstMaterialItems.TabIndex = 2
        Me.lstMaterialItems.Tag = "Materials"
        '
        'btnOK
        '
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.Location = New System.Drawing.Point(190, 362)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 3
        Me.btnOK.Text = "OK"
        '
        'btnCancel
        '
        Me.btnCancel.CausesValidation = False
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(275, 362)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(76, 23)
        Me.btnCancel.TabIndex = 4
        Me.btnCancel.Text = "Cancel"
        '
        'grpMaterials
        '
        Me.grpMaterials.Controls.Add(Me.lstMaterialItems)
        Me.grpMaterials.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpMaterials.Location = New System.Drawing.Point(12, 65)
        Me.grpMaterials.Name = "grpMaterials"
        Me.grpMaterials.Size = New System.Drawing.Size(339, 289)
        Me.grpMaterials.TabIndex = 8
        Me.grpMaterials.TabStop = False
        Me.grpMaterials.Text = "Materials"
        '
        'uccMaterialDate
        '
        Me.uccMaterialDate.BackColor = System.Drawing.SystemColors.Window
        Me.uccMaterialDate.DateButtons.Add(DateButtonClass1)
        Me.uccMaterialDate.Format = "MM/dd/yyyy"
        Me.uccMaterialDate.Location = New System.Drawing.Point(89, 10)
        Me.uccMaterialDate.Name = "uccMaterialDate"
        Me.uccMaterialDate.NonAutoSizeHeight = 24
        Me.uccMaterialDate.NullDateLabel = ""
        Me.uccMaterialDate.Size = New System.Drawing.Size(88, 21)
        Me.uccMaterialDate.TabIndex = 0
        Me.uccMaterialDate.Tag = "MaterialDate"
        Me.uccMaterialDate.Value = resources.GetObject("uccMaterialDate.Value")
        '
        'frmMaterialContact
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(363, 397)
        Me.Controls.Add(Me.uccMaterialDate)
        Me.Controls.Add(Me.grpMaterials)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.cboWICStatus)
        Me.Controls.Add(Me.lblType)
        Me.Controls.Add(Me.lblMaterialDate)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmMaterialContact"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Materials Given"
        Me.grpMaterials.ResumeLayout(False)
        CType(Me.uccMaterialDate, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
