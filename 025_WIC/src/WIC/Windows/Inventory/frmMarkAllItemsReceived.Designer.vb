Option Strict On

Namespace WIC.Windows.Inventory

    Partial Class frmMarkAllItemsReceived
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
        Friend WithEvents btnOk As System.Windows.Forms.Button
        Friend WithEvents btnCancel As System.Windows.Forms.Button
        Friend WithEvents lblDateReceived As System.Windows.Forms.Label
        Friend WithEvents uccDateReceived As Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
        Friend WithEvents chkUseFoodFunds As System.Windows.Forms.CheckBox
        Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
        <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
            Dim DateButton1 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton
            Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmMarkAllItemsReceived))
            Me.btnOk = New System.Windows.Forms.Button
            Me.btnCancel = New System.Windows.Forms.Button
            Me.lblDateReceived = New System.Windows.Forms.Label
            Me.uccDateReceived = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
            Me.chkUseFoodFunds = New System.Windows.Forms.CheckBox
            Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
            CType(Me.uccDateReceived, System.ComponentModel.ISupportInitialize).BeginInit()
            Me.SuspendLayout()
            '
            'btnOk
            '
            Me.btnOk.FlatStyle = System.Windows.Forms.FlatStyle.System
            Me.btnOk.Location = New System.Drawing.Point(88, 88)
            Me.btnOk.Name = "btnOk"
            Me.btnOk.TabIndex = 1
            Me.btnOk.Text = "OK"
            '
            'btnCancel
            '
            Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
            Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
            Me.btnCancel.Location = New System.Drawing.Point(176, 88)
            Me.btnCancel.Name = "btnCancel"
            Me.btnCancel.TabIndex = 2
            Me.btnCancel.Text = "Cancel"
            '
            'lblDateReceived
            '
            Me.lblDateReceived.Location = New System.Drawing.Point(24, 24)
            Me.lblDateReceived.Name = "lblDateReceived"
            Me.lblDateReceived.Size = New System.Drawing.Size(80, 16)
            Me.lblDateReceived.TabIndex = 2
            Me.lblDateReceived.Text = "Date Received"
            Me.lblDateReceived.TextAlign = System.Drawing.ContentAlignment.BottomRight
            '
            'uccDateReceived
            '
            DateButton1.Caption = "Today"
            Me.uccDateReceived.DateButtons.Add(DateButton1)
            Me.uccDateReceived.Location = New System.Drawing.Point(120, 16)
            Me.uccDateReceived.Name = "uccDateReceived"
            Me.uccDateReceived.NonAutoSizeHeight = 23
            Me.uccDateReceived.NullDateLabel = ""
            Me.uccDateReceived.Size = New System.Drawing.Size(96, 21)
            Me.uccDateReceived.TabIndex = 0
            Me.uccDateReceived.Tag = "uccDateReceived"
            Me.uccDateReceived.Value = CType(resources.GetObject("uccDateReceived.Value"), Object)
            '
            'chkUseFoodFunds
            '
            Me.chkUseFoodFunds.FlatStyle = System.Windows.Forms.FlatStyle.System
            Me.chkUseFoodFunds.Location = New System.Drawing.Point(24, 48)
            Me.chkUseFoodFunds.Name = "chkUseFoodFunds"
            Me.chkUseFoodFunds.Size = New System.Drawing.Size(208, 24)
            Me.chkUseFoodFunds.TabIndex = 4
            Me.chkUseFoodFunds.Text = "All Items purchased with food funds "
            '
            'frmMarkAllItemsReceived
            '
            Me.AcceptButton = Me.btnOk
            Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
            Me.CancelButton = Me.btnCancel
            Me.ClientSize = New System.Drawing.Size(258, 128)
            Me.Controls.Add(Me.chkUseFoodFunds)
            Me.Controls.Add(Me.uccDateReceived)
            Me.Controls.Add(Me.lblDateReceived)
            Me.Controls.Add(Me.btnCancel)
            Me.Controls.Add(Me.btnOk)
            Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
            Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
            Me.HelpProvider1.SetHelpKeyword(Me, "SO\Mark_All_Items_Received_in_Full_SCREEN.htm")
            Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
            Me.KeyPreview = True
            Me.MaximizeBox = False
            Me.MinimizeBox = False
            Me.Name = "frmMarkAllItemsReceived"
            Me.HelpProvider1.SetShowHelp(Me, True)
            Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
            Me.Text = "Mark All Items Received in Full"
            CType(Me.uccDateReceived, System.ComponentModel.ISupportInitialize).EndInit()
            Me.ResumeLayout(False)

        End Sub

    End Class

End Namespace
