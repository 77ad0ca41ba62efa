<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmIssuance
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
    Friend WithEvents lblDateItemsIssued As System.Windows.Forms.Label
    Friend WithEvents dgIssuanceHistory As WIC.Windows.Common.DataGrid
    Friend WithEvents btnAddItem As System.Windows.Forms.Button
    Friend WithEvents btnEditItem As System.Windows.Forms.Button
    Friend WithEvents btnDeleteItem As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Public WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Protected WithEvents uccIssuedDate As Infragistics.Win.UltraWinSchedule.UltraCalendarCombo

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DateButton1 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmIssuance))
        Me.lblDateItemsIssued = New System.Windows.Forms.Label
        Me.uccIssuedDate = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
        Me.dgIssuanceHistory = New WIC.Windows.Common.DataGrid
        Me.btnAddItem = New System.Windows.Forms.Button
        Me.btnEditItem = New System.Windows.Forms.Button
        Me.btnDeleteItem = New System.Windows.Forms.Button
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        CType(Me.uccIssuedDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgIssuanceHistory, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblDateItemsIssued
        '
        Me.lblDateItemsIssued.Location = New System.Drawing.Point(0, 24)
        Me.lblDateItemsIssued.Name = "lblDateItemsIssued"
        Me.lblDateItemsIssued.Size = New System.Drawing.Size(136, 23)
        Me.lblDateItemsIssued.TabIndex = 0
        Me.lblDateItemsIssued.Text = "Date Items were Issued"
        Me.lblDateItemsIssued.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'uccIssuedDate
        '
        Me.uccIssuedDate.BackColor = System.Drawing.SystemColors.Window
        Me.uccIssuedDate.DateButtons.Add(DateButton1)
        Me.uccIssuedDate.Location = New System.Drawing.Point(144, 26)
        Me.uccIssuedDate.Name = "uccIssuedDate"
        Me.uccIssuedDate.NonAutoSizeHeight = 24
        Me.uccIssuedDate.NullDateLabel = ""
        Me.uccIssuedDate.Size = New System.Drawing.Size(88, 21)
        Me.uccIssuedDate.TabIndex = 1
        Me.uccIssuedDate.Tag = "IssuedDate"
        Me.uccIssuedDate.Value = CType(resources.GetObject("uccIssuedDate.Value"), Object)
        '
        'dgIssuanceHistory
        '
        Me.dgIssuanceHistory.BackgroundColor = System.Drawing.SystemColors.Window
        Me.dgIssuanceHistory.CaptionVisible = False
        Me.dgIssuanceHistory.DataMember = ""
        Me.dgIssuanceHistory.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.dgIssuanceHistory.Location = New System.Drawing.Point(16, 56)
        Me.dgIssuanceHistory.Mode = WIC.Windows.Common.SelectionMode.FullRowSelect
        Me.dgIssuanceHistory.Name = "dgIssuanceHistory"
        Me.dgIssuanceHistory.RowHeadersVisible = False
        Me.dgIssuanceHistory.Size = New System.Drawing.Size(584, 240)
        Me.dgIssuanceHistory.TabIndex = 8
        Me.dgIssuanceHistory.Tag = "IssuedItems"
        '
        'btnAddItem
        '
        Me.btnAddItem.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnAddItem.Location = New System.Drawing.Point(16, 312)
        Me.btnAddItem.Name = "btnAddItem"
        Me.btnAddItem.Size = New System.Drawing.Size(75, 23)
        Me.btnAddItem.TabIndex = 9
        Me.btnAddItem.Text = "&Add"
        '
        'btnEditItem
        '
        Me.btnEditItem.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnEditItem.Location = New System.Drawing.Point(104, 312)
        Me.btnEditItem.Name = "btnEditItem"
        Me.btnEditItem.Size = New System.Drawing.Size(75, 23)
        Me.btnEditItem.TabIndex = 10
        Me.btnEditItem.Text = "&Edit"
        '
        'btnDeleteItem
        '
        Me.btnDeleteItem.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnDeleteItem.Location = New System.Drawing.Point(192, 312)
        Me.btnDeleteItem.Name = "btnDeleteItem"
        Me.btnDeleteItem.Size = New System.Drawing.Size(75, 23)
        Me.btnDeleteItem.TabIndex = 11
        Me.btnDeleteItem.Text = "&Delete"
        '
        'btnOK
        '
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.Location = New System.Drawing.Point(445, 312)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 12
        Me.btnOK.Text = "OK"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(525, 312)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 13
        Me.btnCancel.Text = "Cancel"
        '
        'frmIssuance
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(616, 358)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnDeleteItem)
        Me.Controls.Add(Me.btnEditItem)
        Me.Controls.Add(Me.btnAddItem)
        Me.Controls.Add(Me.dgIssuanceHistory)
        Me.Controls.Add(Me.uccIssuedDate)
        Me.Controls.Add(Me.lblDateItemsIssued)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.HelpProvider1.SetHelpKeyword(Me, "Clinic\Issue_Breastfeeding_Items_SCREEN.htm")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmIssuance"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        CType(Me.uccIssuedDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgIssuanceHistory, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
