<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPeerCounselorReferral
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

    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents lstReferralReasons As System.Windows.Forms.ListBox
    Friend WithEvents uccReferralDate As Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
    Friend WithEvents lblReferralDate As System.Windows.Forms.Label
    Friend WithEvents grpReasons As WIC.Windows.Common.GroupBox
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim CalendarDateButton1 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPeerCounselorReferral))
        Me.uccReferralDate = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
        Me.grpReasons = New WIC.Windows.Common.GroupBox(Me.components)
        Me.lstReferralReasons = New System.Windows.Forms.ListBox
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnOK = New System.Windows.Forms.Button
        Me.lblReferralDate = New System.Windows.Forms.Label
        CType(Me.uccReferralDate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpReasons.SuspendLayout()
        Me.SuspendLayout()
        '
        'uccReferralDate
        '
        Me.uccReferralDate.BackColor = System.Drawing.SystemColors.Window
        Me.uccReferralDate.DateButtons.Add(CalendarDateButton1)
        Me.uccReferralDate.Format = "MM/dd/yyyy"
        Me.uccReferralDate.Location = New System.Drawing.Point(84, 7)
        Me.uccReferralDate.Name = "uccReferralDate"
        Me.uccReferralDate.NonAutoSizeHeight = 24
        Me.uccReferralDate.NullDateLabel = ""
        Me.uccReferralDate.Size = New System.Drawing.Size(98, 21)
        Me.uccReferralDate.TabIndex = 10
        Me.uccReferralDate.Tag = "ReferralDate"
        Me.uccReferralDate.Value = resources.GetObject("uccReferralDate.Value")
        '
        'grpReasons
        '
        Me.grpReasons.Controls.Add(Me.lstReferralReasons)
        Me.grpReasons.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpReasons.Location = New System.Drawing.Point(12, 34)
        Me.grpReasons.Name = "grpReasons"
        Me.grpReasons.Size = New System.Drawing.Size(337, 274)
        Me.grpReasons.TabIndex = 15
        Me.grpReasons.TabStop = False
        Me.grpReasons.Text = "Reason for Referral"
        '
        'lstReferralReasons
        '
        Me.lstReferralReasons.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lstReferralReasons.Location = New System.Drawing.Point(7, 16)
        Me.lstReferralReasons.Name = "lstReferralReasons"
        Me.lstReferralReasons.SelectionMode = System.Windows.Forms.SelectionMode.MultiSimple
        Me.lstReferralReasons.Size = New System.Drawing.Size(323, 251)
        Me.lstReferralReasons.TabIndex = 2
        Me.lstReferralReasons.Tag = "TopicsDiscussed"
        '
        'btnCancel
        '
        Me.btnCancel.CausesValidation = False
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(274, 314)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 14
        Me.btnCancel.Text = "Cancel"
        '
        'btnOK
        '
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.Location = New System.Drawing.Point(186, 314)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 13
        Me.btnOK.Text = "OK"
        '
        'lblReferralDate
        '
        Me.lblReferralDate.Location = New System.Drawing.Point(9, 7)
        Me.lblReferralDate.Name = "lblReferralDate"
        Me.lblReferralDate.Size = New System.Drawing.Size(71, 21)
        Me.lblReferralDate.TabIndex = 9
        Me.lblReferralDate.Text = "Referral Date"
        Me.lblReferralDate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'frmPeerCounselorReferral
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(361, 348)
        Me.Controls.Add(Me.uccReferralDate)
        Me.Controls.Add(Me.grpReasons)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.lblReferralDate)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmPeerCounselorReferral"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Add Breastfeeding Peer Counselor Referrals"
        CType(Me.uccReferralDate, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpReasons.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
