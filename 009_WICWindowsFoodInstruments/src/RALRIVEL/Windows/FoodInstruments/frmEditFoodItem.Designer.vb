Imports WIC.Windows.FoodInstruments
Namespace Global.WIC.Windows.FoodInstruments
Partial Class frmEditFoodItem
#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    Friend WithEvents lblSpecialStart As System.Windows.Forms.Label
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents grpSpecialPrescription As WIC.Windows.Common.GroupBox
    Friend WithEvents lblItemQuantity As System.Windows.Forms.Label
    Friend WithEvents lblSpecialEndDate As System.Windows.Forms.Label
    Friend WithEvents lblSpecialStartDate As System.Windows.Forms.Label
    Protected WithEvents uccStartDate As Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
    Protected WithEvents uccEndDate As Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
    Friend WithEvents lblItemDescriptionVal As System.Windows.Forms.Label
    Friend WithEvents nupQuantity As System.Windows.Forms.NumericUpDown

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
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DateButton2 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmEditFoodItem))
        Dim DateButton1 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton()
        Me.lblSpecialStart = New System.Windows.Forms.Label()
        Me.lblItemQuantity = New System.Windows.Forms.Label()
        Me.lblItemDescriptionVal = New System.Windows.Forms.Label()
        Me.lblSpecialEndDate = New System.Windows.Forms.Label()
        Me.lblSpecialStartDate = New System.Windows.Forms.Label()
        Me.grpSpecialPrescription = New WIC.Windows.Common.GroupBox(Me.components)
        Me.uccEndDate = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo()
        Me.uccStartDate = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo()
        Me.nupQuantity = New System.Windows.Forms.NumericUpDown()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.grpSpecialPrescription.SuspendLayout()
        CType(Me.uccEndDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uccStartDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nupQuantity, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblSpecialStart
        '
        Me.lblSpecialStart.Location = New System.Drawing.Point(8, 21)
        Me.lblSpecialStart.Name = "lblSpecialStart"
        Me.lblSpecialStart.Size = New System.Drawing.Size(88, 16)
        Me.lblSpecialStart.TabIndex = 0
        Me.lblSpecialStart.Text = "Item Description"
        Me.lblSpecialStart.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblItemQuantity
        '
        Me.lblItemQuantity.Location = New System.Drawing.Point(8, 62)
        Me.lblItemQuantity.Name = "lblItemQuantity"
        Me.lblItemQuantity.Size = New System.Drawing.Size(88, 16)
        Me.lblItemQuantity.TabIndex = 2
        Me.lblItemQuantity.Text = "Quantity of Item"
        Me.lblItemQuantity.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblItemDescriptionVal
        '
        Me.lblItemDescriptionVal.ForeColor = System.Drawing.SystemColors.InactiveBorder
        Me.lblItemDescriptionVal.Location = New System.Drawing.Point(104, 12)
        Me.lblItemDescriptionVal.Name = "lblItemDescriptionVal"
        Me.lblItemDescriptionVal.Size = New System.Drawing.Size(300, 28)
        Me.lblItemDescriptionVal.TabIndex = 1
        Me.lblItemDescriptionVal.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblSpecialEndDate
        '
        Me.lblSpecialEndDate.Location = New System.Drawing.Point(16, 60)
        Me.lblSpecialEndDate.Name = "lblSpecialEndDate"
        Me.lblSpecialEndDate.Size = New System.Drawing.Size(56, 16)
        Me.lblSpecialEndDate.TabIndex = 2
        Me.lblSpecialEndDate.Text = "End Date"
        Me.lblSpecialEndDate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblSpecialStartDate
        '
        Me.lblSpecialStartDate.Location = New System.Drawing.Point(16, 28)
        Me.lblSpecialStartDate.Name = "lblSpecialStartDate"
        Me.lblSpecialStartDate.Size = New System.Drawing.Size(56, 14)
        Me.lblSpecialStartDate.TabIndex = 0
        Me.lblSpecialStartDate.Text = "Start Date"
        Me.lblSpecialStartDate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'grpSpecialPrescription
        '
        Me.grpSpecialPrescription.Controls.Add(Me.uccEndDate)
        Me.grpSpecialPrescription.Controls.Add(Me.uccStartDate)
        Me.grpSpecialPrescription.Controls.Add(Me.lblSpecialEndDate)
        Me.grpSpecialPrescription.Controls.Add(Me.lblSpecialStartDate)
        Me.grpSpecialPrescription.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpSpecialPrescription.Location = New System.Drawing.Point(217, 61)
        Me.grpSpecialPrescription.Name = "grpSpecialPrescription"
        Me.grpSpecialPrescription.Size = New System.Drawing.Size(176, 88)
        Me.grpSpecialPrescription.TabIndex = 4
        Me.grpSpecialPrescription.TabStop = False
        Me.grpSpecialPrescription.Text = "Special Prescription"
        '
        'uccEndDate
        '
        DateButton2.Caption = "Today"
        Me.uccEndDate.DateButtons.Add(DateButton2)
        Me.uccEndDate.Location = New System.Drawing.Point(76, 57)
        Me.uccEndDate.Name = "uccEndDate"
        Me.uccEndDate.NonAutoSizeHeight = 24
        Me.uccEndDate.NullDateLabel = ""
        Me.uccEndDate.Size = New System.Drawing.Size(88, 21)
        Me.uccEndDate.TabIndex = 12
        Me.uccEndDate.Tag = "EndDate"
        Me.uccEndDate.Value = resources.GetObject("uccEndDate.Value")
        '
        'uccStartDate
        '
        DateButton1.Caption = "Today"
        Me.uccStartDate.DateButtons.Add(DateButton1)
        Me.uccStartDate.Location = New System.Drawing.Point(76, 24)
        Me.uccStartDate.Name = "uccStartDate"
        Me.uccStartDate.NonAutoSizeHeight = 24
        Me.uccStartDate.NullDateLabel = ""
        Me.uccStartDate.Size = New System.Drawing.Size(88, 21)
        Me.uccStartDate.TabIndex = 11
        Me.uccStartDate.Tag = "StartDate"
        Me.uccStartDate.Value = resources.GetObject("uccStartDate.Value")
        '
        'nupQuantity
        '
        Me.nupQuantity.Location = New System.Drawing.Point(104, 62)
        Me.nupQuantity.Maximum = New Decimal(New Integer() {36, 0, 0, 0})
        Me.nupQuantity.Name = "nupQuantity"
        Me.nupQuantity.Size = New System.Drawing.Size(52, 20)
        Me.nupQuantity.TabIndex = 3
        Me.nupQuantity.Tag = "Quantity"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(316, 168)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.TabIndex = 6
        Me.btnCancel.Text = "Cancel"
        '
        'btnOK
        '
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.Location = New System.Drawing.Point(228, 168)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.TabIndex = 5
        Me.btnOK.Text = "OK"
        '
        'frmEditFoodItem
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(410, 197)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.nupQuantity)
        Me.Controls.Add(Me.grpSpecialPrescription)
        Me.Controls.Add(Me.lblItemDescriptionVal)
        Me.Controls.Add(Me.lblItemQuantity)
        Me.Controls.Add(Me.lblSpecialStart)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmEditFoodItem"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Edit Food Item"
        Me.grpSpecialPrescription.ResumeLayout(False)
        CType(Me.uccEndDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uccStartDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nupQuantity, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
End Namespace
