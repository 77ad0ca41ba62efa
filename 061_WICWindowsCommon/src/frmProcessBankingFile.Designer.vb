<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmProcessBankingFile
    Inherits DRALENIA.BPDS.Windows.Forms.Form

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
        Dim DateButton2 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmProcessBankingFile))
        Me.lblPayFileDate = New System.Windows.Forms.Label
        Me.btnClose = New System.Windows.Forms.Button
        Me.btnOK = New System.Windows.Forms.Button
        Me.lblSite = New System.Windows.Forms.Label
        Me.cboSiteName = New System.Windows.Forms.ComboBox
        Me.uccPaymentFileDate = New CalendarControl
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        CType(Me.uccPaymentFileDate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblPayFileDate
        '
        Me.lblPayFileDate.Location = New System.Drawing.Point(17, 67)
        Me.lblPayFileDate.Name = "lblPayFileDate"
        Me.lblPayFileDate.Size = New System.Drawing.Size(107, 13)
        Me.lblPayFileDate.TabIndex = 2
        Me.lblPayFileDate.Text = "Payment File Date"
        Me.lblPayFileDate.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnClose.Location = New System.Drawing.Point(355, 125)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(75, 23)
        Me.btnClose.TabIndex = 5
        Me.btnClose.Text = "Cancel"
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.Location = New System.Drawing.Point(262, 125)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 4
        Me.btnOK.Text = "OK"
        '
        'lblSite
        '
        Me.lblSite.Location = New System.Drawing.Point(84, 35)
        Me.lblSite.Name = "lblSite"
        Me.lblSite.Size = New System.Drawing.Size(39, 13)
        Me.lblSite.TabIndex = 0
        Me.lblSite.Text = "Site"
        Me.lblSite.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'cboSiteName
        '
        Me.cboSiteName.FormattingEnabled = True
        Me.cboSiteName.Location = New System.Drawing.Point(131, 31)
        Me.cboSiteName.Name = "cboSiteName"
        Me.cboSiteName.Size = New System.Drawing.Size(108, 21)
        Me.cboSiteName.TabIndex = 1
        Me.cboSiteName.Tag = "Site"
        '
        'uccPaymentFileDate
        '
        Me.uccPaymentFileDate.BackColor = System.Drawing.SystemColors.Window
        Me.uccPaymentFileDate.DateButtons.Add(DateButton2)
        Me.uccPaymentFileDate.ForeColor = System.Drawing.SystemColors.WindowText
        Me.uccPaymentFileDate.Location = New System.Drawing.Point(131, 63)
        Me.uccPaymentFileDate.Name = "uccPaymentFileDate"
        Me.uccPaymentFileDate.NonAutoSizeHeight = 23
        Me.uccPaymentFileDate.NullDateLabel = ""
        Me.uccPaymentFileDate.Size = New System.Drawing.Size(108, 21)
        Me.uccPaymentFileDate.TabIndex = 3
        Me.uccPaymentFileDate.Tag = "PaymentFileDate"
        Me.uccPaymentFileDate.Value = resources.GetObject("uccPaymentFileDate.Value")
        '
        'frmProcessBankingFile
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(450, 170)
        Me.Controls.Add(Me.cboSiteName)
        Me.Controls.Add(Me.lblSite)
        Me.Controls.Add(Me.uccPaymentFileDate)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.lblPayFileDate)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(456, 198)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(456, 198)
        Me.Name = "frmProcessBankingFile"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Process Banking File"
        CType(Me.uccPaymentFileDate, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblPayFileDate As System.Windows.Forms.Label
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents uccPaymentFileDate As CalendarControl
    Friend WithEvents lblSite As System.Windows.Forms.Label
    Friend WithEvents cboSiteName As System.Windows.Forms.ComboBox
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
End Class
