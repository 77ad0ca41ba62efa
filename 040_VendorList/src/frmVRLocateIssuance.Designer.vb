<System.Diagnostics.CodeAnalysis.SuppressMessage("Microsoft.Naming", "CA1726")> _
Partial Class frmVRLocateIssuance
    Inherits DRALENIA.BPDS.Windows.Forms.Form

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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtStateWicId As System.Windows.Forms.TextBox
    Friend WithEvents cboStart As Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
    Friend WithEvents cboEnd As Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
    Friend WithEvents cbBatchedVouchers As System.Windows.Forms.CheckBox
    Friend WithEvents btnSearch As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOk As System.Windows.Forms.Button
    Friend WithEvents dgResults As WIC.Windows.Common.DataGrid

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim DateButton1 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton
        Dim DateButton2 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.cbBatchedVouchers = New System.Windows.Forms.CheckBox
        Me.cboEnd = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
        Me.cboStart = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
        Me.txtStateWicId = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.btnSearch = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnOk = New System.Windows.Forms.Button
        Me.dgResults = New WIC.Windows.Common.DataGrid
        Me.GroupBox1.SuspendLayout()
        CType(Me.cboEnd, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboStart, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgResults, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.cbBatchedVouchers)
        Me.GroupBox1.Controls.Add(Me.cboEnd)
        Me.GroupBox1.Controls.Add(Me.cboStart)
        Me.GroupBox1.Controls.Add(Me.txtStateWicId)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Location = New System.Drawing.Point(24, 24)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(384, 112)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Search Criteria"
        '
        'cbBatchedVouchers
        '
        Me.cbBatchedVouchers.Location = New System.Drawing.Point(8, 80)
        Me.cbBatchedVouchers.Name = "cbBatchedVouchers"
        Me.cbBatchedVouchers.Size = New System.Drawing.Size(360, 24)
        Me.cbBatchedVouchers.TabIndex = 6
        Me.cbBatchedVouchers.Text = "Include issuance data for vouchers already associated with a batch"
        '
        'cboEnd
        '
        DateButton1.Caption = "Today"
        Me.cboEnd.DateButtons.Add(DateButton1)
        Me.cboEnd.Location = New System.Drawing.Point(240, 48)
        Me.cboEnd.Name = "cboEnd"
        Me.cboEnd.NonAutoSizeHeight = 23
        Me.cboEnd.Size = New System.Drawing.Size(96, 21)
        Me.cboEnd.TabIndex = 5
        '
        'cboStart
        '
        DateButton2.Caption = "Today"
        Me.cboStart.DateButtons.Add(DateButton2)
        Me.cboStart.Location = New System.Drawing.Point(104, 48)
        Me.cboStart.Name = "cboStart"
        Me.cboStart.NonAutoSizeHeight = 23
        Me.cboStart.Size = New System.Drawing.Size(96, 21)
        Me.cboStart.TabIndex = 4
        '
        'txtStateWicId
        '
        Me.txtStateWicId.Location = New System.Drawing.Point(104, 24)
        Me.txtStateWicId.MaxLength = 8
        Me.txtStateWicId.Name = "txtStateWicId"
        Me.txtStateWicId.TabIndex = 3
        Me.txtStateWicId.Text = ""
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(208, 48)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(23, 16)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "and"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(8, 48)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(85, 16)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Issued Between"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(23, 24)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(70, 16)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "State WIC ID"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnSearch
        '
        Me.btnSearch.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnSearch.Location = New System.Drawing.Point(424, 32)
        Me.btnSearch.Name = "btnSearch"
        Me.btnSearch.TabIndex = 1
        Me.btnSearch.Text = "Search"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(424, 96)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.TabIndex = 2
        Me.btnCancel.Text = "Cancel"
        '
        'btnOk
        '
        Me.btnOk.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnOk.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOk.Location = New System.Drawing.Point(424, 64)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.TabIndex = 3
        Me.btnOk.Text = "OK"
        '
        'dgResults
        '
        Me.dgResults.BackgroundColor = System.Drawing.SystemColors.Window
        Me.dgResults.CaptionVisible = False
        Me.dgResults.DataMember = ""
        Me.dgResults.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.dgResults.Location = New System.Drawing.Point(24, 152)
        Me.dgResults.Name = "dgResults"
        Me.dgResults.Size = New System.Drawing.Size(480, 336)
        Me.dgResults.TabIndex = 4
        '
        'frmVRLocateIssuance
        '
        Me.AcceptButton = Me.btnOk
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(530, 504)
        Me.Controls.Add(Me.dgResults)
        Me.Controls.Add(Me.btnOk)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnSearch)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmVRLocateIssuance"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Locate Issuance Data"
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.cboEnd, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboStart, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgResults, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
