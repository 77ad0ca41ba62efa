Partial Class frmSetDefaultFoodItem
    Inherits DRALENIA.BPDS.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents lblWicAgeCategory As System.Windows.Forms.Label
    Friend WithEvents lblWicAgeCategoryValue As System.Windows.Forms.Label
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Protected WithEvents uccDefaultDate As Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
    Friend WithEvents lblEffectiveData As System.Windows.Forms.Label

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DateButton1 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmSetDefaultFoodItem))
        Me.lblWicAgeCategory = New System.Windows.Forms.Label
        Me.lblWicAgeCategoryValue = New System.Windows.Forms.Label
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnOK = New System.Windows.Forms.Button
        Me.uccDefaultDate = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
        Me.lblEffectiveData = New System.Windows.Forms.Label
        CType(Me.uccDefaultDate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblWicAgeCategory
        '
        Me.lblWicAgeCategory.Location = New System.Drawing.Point(41, 24)
        Me.lblWicAgeCategory.Name = "lblWicAgeCategory"
        Me.lblWicAgeCategory.Size = New System.Drawing.Size(56, 20)
        Me.lblWicAgeCategory.TabIndex = 1
        Me.lblWicAgeCategory.Text = "Category"
        Me.lblWicAgeCategory.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblWicAgeCategoryValue
        '
        Me.lblWicAgeCategoryValue.Location = New System.Drawing.Point(105, 24)
        Me.lblWicAgeCategoryValue.Name = "lblWicAgeCategoryValue"
        Me.lblWicAgeCategoryValue.Size = New System.Drawing.Size(252, 20)
        Me.lblWicAgeCategoryValue.TabIndex = 2
        Me.lblWicAgeCategoryValue.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(280, 88)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.TabIndex = 8
        Me.btnCancel.Text = "Cancel"
        '
        'btnOK
        '
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.Location = New System.Drawing.Point(196, 88)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.TabIndex = 9
        Me.btnOK.Text = "OK"
        '
        'uccDefaultDate
        '
        Me.uccDefaultDate.BackColor = System.Drawing.SystemColors.Window
        Me.uccDefaultDate.CausesValidation = False
        Me.uccDefaultDate.DateButtons.Add(DateButton1)
        Me.uccDefaultDate.Location = New System.Drawing.Point(105, 56)
        Me.uccDefaultDate.Name = "uccDefaultDate"
        Me.uccDefaultDate.NonAutoSizeHeight = 24
        Me.uccDefaultDate.NullDateLabel = ""
        Me.uccDefaultDate.Size = New System.Drawing.Size(88, 21)
        Me.uccDefaultDate.TabIndex = 25
        Me.uccDefaultDate.Tag = "EffectiveDate"
        Me.uccDefaultDate.Value = resources.GetObject("uccDefaultDate.Value")
        '
        'lblEffectiveData
        '
        Me.lblEffectiveData.Location = New System.Drawing.Point(9, 54)
        Me.lblEffectiveData.Name = "lblEffectiveData"
        Me.lblEffectiveData.Size = New System.Drawing.Size(88, 20)
        Me.lblEffectiveData.TabIndex = 26
        Me.lblEffectiveData.Text = "Effective from"
        Me.lblEffectiveData.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'frmSetDefaultFoodItem
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(362, 120)
        Me.Controls.Add(Me.lblEffectiveData)
        Me.Controls.Add(Me.uccDefaultDate)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.lblWicAgeCategoryValue)
        Me.Controls.Add(Me.lblWicAgeCategory)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSetDefaultFoodItem"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Set As Default Food Item for Category"
        CType(Me.uccDefaultDate, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
