Option Explicit On
Option Strict Off

Imports WIC.Windows.Vendor
Namespace Global.WIC.Windows.Vendor

    Partial Public Class ctlContractApproval
        Inherits AppWizUserControlBase


#Region " Windows Form Designer generated code "

        Private components As System.ComponentModel.IContainer
        Friend WithEvents grpVendorContract As WIC.Windows.Common.GroupBox
        Friend WithEvents lblStartDate As System.Windows.Forms.Label
        Friend WithEvents lblFiscalYear As System.Windows.Forms.Label
        Friend WithEvents umeFiscalYear As WIC.Windows.Common.UltraMaskedEditControl
        Friend WithEvents nudFiscalYear As System.Windows.Forms.NumericUpDown
        Friend WithEvents uccStartDate As Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
        Friend WithEvents lblEndDate As System.Windows.Forms.Label
        Friend WithEvents uccEndDate As Infragistics.Win.UltraWinSchedule.UltraCalendarCombo

        <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
            Me.components = New System.ComponentModel.Container
            Dim DateButton4 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton
            Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(ctlContractApproval))
            Dim DateButton5 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton
            Me.lblFiscalYear = New System.Windows.Forms.Label
            Me.umeFiscalYear = New WIC.Windows.Common.UltraMaskedEditControl
            Me.nudFiscalYear = New System.Windows.Forms.NumericUpDown
            Me.grpVendorContract = New WIC.Windows.Common.GroupBox(Me.components)
            Me.uccEndDate = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
            Me.lblEndDate = New System.Windows.Forms.Label
            Me.uccStartDate = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
            Me.lblStartDate = New System.Windows.Forms.Label
            CType(Me.nudFiscalYear, System.ComponentModel.ISupportInitialize).BeginInit()
            Me.grpVendorContract.SuspendLayout()
            CType(Me.uccEndDate, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.uccStartDate, System.ComponentModel.ISupportInitialize).BeginInit()
            Me.SuspendLayout()
            '
            'lblFiscalYear
            '
            Me.lblFiscalYear.Location = New System.Drawing.Point(216, 115)
            Me.lblFiscalYear.Name = "lblFiscalYear"
            Me.lblFiscalYear.Size = New System.Drawing.Size(104, 16)
            Me.lblFiscalYear.TabIndex = 0
            Me.lblFiscalYear.Text = "Federal Fiscal Year"
            '
            'umeFiscalYear
            '
            Me.umeFiscalYear.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.Integer
            Me.umeFiscalYear.InputMask = "9999"
            Me.umeFiscalYear.Location = New System.Drawing.Point(320, 112)
            Me.umeFiscalYear.Name = "umeFiscalYear"
            Me.umeFiscalYear.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
            Me.umeFiscalYear.Size = New System.Drawing.Size(64, 20)
            Me.umeFiscalYear.TabIndex = 1
            Me.umeFiscalYear.Tag = "FiscalYear"
            '
            'nudFiscalYear
            '
            Me.nudFiscalYear.Location = New System.Drawing.Point(384, 112)
            Me.nudFiscalYear.Maximum = New Decimal(New Integer() {3000, 0, 0, 0})
            Me.nudFiscalYear.Minimum = New Decimal(New Integer() {1990, 0, 0, 0})
            Me.nudFiscalYear.Name = "nudFiscalYear"
            Me.nudFiscalYear.Size = New System.Drawing.Size(20, 20)
            Me.nudFiscalYear.TabIndex = 1
            Me.nudFiscalYear.Value = New Decimal(New Integer() {1990, 0, 0, 0})
            '
            'grpVendorContract
            '
            Me.grpVendorContract.Controls.Add(Me.uccEndDate)
            Me.grpVendorContract.Controls.Add(Me.lblEndDate)
            Me.grpVendorContract.Controls.Add(Me.uccStartDate)
            Me.grpVendorContract.Controls.Add(Me.lblStartDate)
            Me.grpVendorContract.FlatStyle = System.Windows.Forms.FlatStyle.System
            Me.grpVendorContract.Location = New System.Drawing.Point(168, 144)
            Me.grpVendorContract.Name = "grpVendorContract"
            Me.grpVendorContract.Size = New System.Drawing.Size(352, 64)
            Me.grpVendorContract.TabIndex = 2
            Me.grpVendorContract.TabStop = False
            Me.grpVendorContract.Text = "Vendor Contract"
            '
            'uccEndDate
            '
            Me.uccEndDate.BackColor = System.Drawing.SystemColors.Window
            Me.uccEndDate.DateButtons.Add(DateButton4)
            Me.uccEndDate.Format = "MM/dd/yyyy"
            Me.uccEndDate.Location = New System.Drawing.Point(243, 24)
            Me.uccEndDate.Name = "uccEndDate"
            Me.uccEndDate.NonAutoSizeHeight = 24
            Me.uccEndDate.NullDateLabel = ""
            Me.uccEndDate.Size = New System.Drawing.Size(84, 21)
            Me.uccEndDate.TabIndex = 3
            Me.uccEndDate.Tag = "EndDate"
            Me.uccEndDate.Value = CType(resources.GetObject("uccEndDate.Value"), Object)
            '
            'lblEndDate
            '
            Me.lblEndDate.Location = New System.Drawing.Point(185, 27)
            Me.lblEndDate.Name = "lblEndDate"
            Me.lblEndDate.Size = New System.Drawing.Size(52, 14)
            Me.lblEndDate.TabIndex = 5
            Me.lblEndDate.Text = "End Date"
            '
            'uccStartDate
            '
            Me.uccStartDate.BackColor = System.Drawing.SystemColors.Window
            Me.uccStartDate.DateButtons.Add(DateButton5)
            Me.uccStartDate.Format = "MM/dd/yyyy"
            Me.uccStartDate.Location = New System.Drawing.Point(83, 24)
            Me.uccStartDate.Name = "uccStartDate"
            Me.uccStartDate.NonAutoSizeHeight = 24
            Me.uccStartDate.NullDateLabel = ""
            Me.uccStartDate.Size = New System.Drawing.Size(84, 21)
            Me.uccStartDate.TabIndex = 2
            Me.uccStartDate.Tag = "StartDate"
            Me.uccStartDate.Value = CType(resources.GetObject("uccStartDate.Value"), Object)
            '
            'lblStartDate
            '
            Me.lblStartDate.Location = New System.Drawing.Point(24, 27)
            Me.lblStartDate.Name = "lblStartDate"
            Me.lblStartDate.Size = New System.Drawing.Size(56, 14)
            Me.lblStartDate.TabIndex = 3
            Me.lblStartDate.Text = "Start Date"
            '
            'ctlContractApproval
            '
            Me.Controls.Add(Me.grpVendorContract)
            Me.Controls.Add(Me.umeFiscalYear)
            Me.Controls.Add(Me.nudFiscalYear)
            Me.Controls.Add(Me.lblFiscalYear)
            Me.Name = "ctlContractApproval"
            Me.Size = New System.Drawing.Size(728, 352)
            CType(Me.nudFiscalYear, System.ComponentModel.ISupportInitialize).EndInit()
            Me.grpVendorContract.ResumeLayout(False)
            CType(Me.uccEndDate, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.uccStartDate, System.ComponentModel.ISupportInitialize).EndInit()
            Me.ResumeLayout(False)

        End Sub


#End Region


#Region " Dispose "

        Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
            If disposing Then
                If Not (components Is Nothing) Then
                    components.Dispose()
                End If
            End If
            MyBase.Dispose(disposing)
        End Sub

#End Region

    End Class

End Namespace
