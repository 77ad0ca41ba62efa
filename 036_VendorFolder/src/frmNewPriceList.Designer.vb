Option Strict Off
Option Explicit On 

Partial Public Class frmNewPriceList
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

    Friend WithEvents lblPriceListDate As System.Windows.Forms.Label
    Friend WithEvents lblStaffMember As System.Windows.Forms.Label
    Friend WithEvents chkUsePreviousPrices As System.Windows.Forms.CheckBox
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents cboStaffMembers As System.Windows.Forms.ComboBox
    Friend WithEvents uccPricelistDate As Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim DateButton1 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmNewPriceList))
        Me.lblPriceListDate = New System.Windows.Forms.Label()
        Me.lblStaffMember = New System.Windows.Forms.Label()
        Me.cboStaffMembers = New System.Windows.Forms.ComboBox()
        Me.chkUsePreviousPrices = New System.Windows.Forms.CheckBox()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.uccPricelistDate = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo()
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        CType(Me.uccPricelistDate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblPriceListDate
        '
        Me.lblPriceListDate.Location = New System.Drawing.Point(15, 12)
        Me.lblPriceListDate.Name = "lblPriceListDate"
        Me.lblPriceListDate.Size = New System.Drawing.Size(80, 23)
        Me.lblPriceListDate.TabIndex = 0
        Me.lblPriceListDate.Tag = "PriceList"
        Me.lblPriceListDate.Text = "Price List Date"
        Me.lblPriceListDate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblStaffMember
        '
        Me.lblStaffMember.Location = New System.Drawing.Point(15, 40)
        Me.lblStaffMember.Name = "lblStaffMember"
        Me.lblStaffMember.Size = New System.Drawing.Size(80, 23)
        Me.lblStaffMember.TabIndex = 0
        Me.lblStaffMember.Tag = "Staff"
        Me.lblStaffMember.Text = "Staff Member"
        Me.lblStaffMember.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboStaffMembers
        '
        Me.cboStaffMembers.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboStaffMembers.Location = New System.Drawing.Point(100, 40)
        Me.cboStaffMembers.Name = "cboStaffMembers"
        Me.cboStaffMembers.Size = New System.Drawing.Size(128, 21)
        Me.cboStaffMembers.TabIndex = 2
        Me.cboStaffMembers.Tag = "StaffMember"
        '
        'chkUsePreviousPrices
        '
        Me.chkUsePreviousPrices.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkUsePreviousPrices.Location = New System.Drawing.Point(100, 68)
        Me.chkUsePreviousPrices.Name = "chkUsePreviousPrices"
        Me.chkUsePreviousPrices.Size = New System.Drawing.Size(128, 24)
        Me.chkUsePreviousPrices.TabIndex = 3
        Me.chkUsePreviousPrices.Tag = "Previous"
        Me.chkUsePreviousPrices.Text = "Use Previous Prices"
        '
        'btnOK
        '
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.Location = New System.Drawing.Point(88, 104)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.TabIndex = 4
        Me.btnOK.Text = "OK"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(168, 104)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.TabIndex = 5
        Me.btnCancel.Text = "Cancel"
        '
        'uccPricelistDate
        '
        DateButton1.Caption = "Today"
        Me.uccPricelistDate.DateButtons.Add(DateButton1)
        Me.uccPricelistDate.Location = New System.Drawing.Point(100, 12)
        Me.uccPricelistDate.Name = "uccPricelistDate"
        Me.uccPricelistDate.NonAutoSizeHeight = 23
        Me.uccPricelistDate.NullDateLabel = ""
        Me.uccPricelistDate.Size = New System.Drawing.Size(84, 21)
        Me.uccPricelistDate.TabIndex = 1
        Me.uccPricelistDate.Tag = "PriceListDate"
        Me.uccPricelistDate.Value = resources.GetObject("uccPricelistDate.Value")
        '
        'frmNewPriceList
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(252, 134)
        Me.Controls.Add(Me.uccPricelistDate)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.chkUsePreviousPrices)
        Me.Controls.Add(Me.cboStaffMembers)
        Me.Controls.Add(Me.lblStaffMember)
        Me.Controls.Add(Me.lblPriceListDate)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.HelpProvider1.SetHelpKeyword(Me, "Vendor\New_Price_List_SCREEN.htm")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmNewPriceList"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "New Price List"
        CType(Me.uccPricelistDate, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
