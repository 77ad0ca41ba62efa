Option Strict On
Option Explicit On 
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmFineCollected
    Inherits frmDialogBase

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents lblDateFineReceived As System.Windows.Forms.Label
    Friend WithEvents lblFineCollected As System.Windows.Forms.Label
    Friend WithEvents uccFineReceivedDate As Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
    Friend WithEvents umeFineCollected As WIC.Windows.Common.UltraNumericEditorControl
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DateButton1 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmFineCollected))
        Me.lblDateFineReceived = New System.Windows.Forms.Label
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnOK = New System.Windows.Forms.Button
        Me.lblFineCollected = New System.Windows.Forms.Label
        Me.uccFineReceivedDate = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
        Me.umeFineCollected = New WIC.Windows.Common.UltraNumericEditorControl
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        CType(Me.uccFineReceivedDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.umeFineCollected, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblDateFineReceived
        '
        Me.lblDateFineReceived.Location = New System.Drawing.Point(8, 7)
        Me.lblDateFineReceived.Name = "lblDateFineReceived"
        Me.lblDateFineReceived.Size = New System.Drawing.Size(104, 23)
        Me.lblDateFineReceived.TabIndex = 0
        Me.lblDateFineReceived.Text = "Date Fine Received"
        Me.lblDateFineReceived.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(140, 68)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.TabIndex = 4
        Me.btnCancel.Text = "Cancel"
        '
        'btnOK
        '
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.Location = New System.Drawing.Point(60, 68)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.TabIndex = 3
        Me.btnOK.Text = "OK"
        '
        'lblFineCollected
        '
        Me.lblFineCollected.Location = New System.Drawing.Point(8, 35)
        Me.lblFineCollected.Name = "lblFineCollected"
        Me.lblFineCollected.Size = New System.Drawing.Size(104, 23)
        Me.lblFineCollected.TabIndex = 2
        Me.lblFineCollected.Text = "Fine Collected"
        Me.lblFineCollected.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'uccFineReceivedDate
        '
        DateButton1.Caption = "Today"
        Me.uccFineReceivedDate.DateButtons.Add(DateButton1)
        Me.uccFineReceivedDate.Location = New System.Drawing.Point(116, 8)
        Me.uccFineReceivedDate.Name = "uccFineReceivedDate"
        Me.uccFineReceivedDate.NonAutoSizeHeight = 23
        Me.uccFineReceivedDate.NullDateLabel = ""
        Me.uccFineReceivedDate.Size = New System.Drawing.Size(100, 21)
        Me.uccFineReceivedDate.TabIndex = 1
        Me.uccFineReceivedDate.Tag = "FineReceived"
        Me.uccFineReceivedDate.Value = CType(resources.GetObject("uccFineReceivedDate.Value"), Object)
        '
        'umeFineCollected
        '
        Me.umeFineCollected.Location = New System.Drawing.Point(116, 36)
        Me.umeFineCollected.MaskClipMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludePromptChars
        Me.umeFineCollected.MaskInput = "$nnnnn.nn"
        Me.umeFineCollected.Name = "umeFineCollected"
        Me.umeFineCollected.NumericType = Infragistics.Win.UltraWinEditors.NumericType.[Double]
        Me.umeFineCollected.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.umeFineCollected.Size = New System.Drawing.Size(96, 21)
        Me.umeFineCollected.TabIndex = 2
        Me.umeFineCollected.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.umeFineCollected.Tag = "FineCollected"
        '
        'frmFineCollected
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(224, 102)
        Me.Controls.Add(Me.umeFineCollected)
        Me.Controls.Add(Me.uccFineReceivedDate)
        Me.Controls.Add(Me.lblFineCollected)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.lblDateFineReceived)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.HelpProvider1.SetHelpKeyword(Me, "Vendor\Fines_Collected_SCREEN.htm")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmFineCollected"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = WindowTitle
        CType(Me.uccFineReceivedDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.umeFineCollected, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
