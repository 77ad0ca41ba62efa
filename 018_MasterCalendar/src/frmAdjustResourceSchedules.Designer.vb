Option Strict Off
Option Explicit On
Imports System
Imports System.ComponentModel
Imports System.Security.Principal
Imports Wic.Common
Imports Wic.Security
Imports Wic.LocalCache
Imports Wic.Reporting
Imports Wic.ServiceAgents
Imports Wic.Windows.Reporting
Imports Wic.Calendar
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.Reporting
Imports Wic.Utilities
Imports WIC.Shared
Imports System.Collections.Generic
Imports System.Security.Permissions

Partial Class frmAdjustResourceSchedules
  Inherits DRALENIA.BPDS.Windows.Forms.Form

#Region " Windows Form Designer generated code "

  Public Sub New()
    MyBase.New()

    'This call is required by the Windows Form Designer.
    InitializeComponent()

  End Sub

  'Form overrides dispose to clean up the component list.
  Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
    If disposing AndAlso components IsNot Nothing Then
      components.Dispose()
    End If
    MyBase.Dispose(disposing)
  End Sub

  Friend WithEvents lblServiceSiteValue As System.Windows.Forms.Label
  Friend WithEvents lblServiceSite As System.Windows.Forms.Label
  Friend WithEvents btnEdit As System.Windows.Forms.Button
  Friend WithEvents btnAdd As System.Windows.Forms.Button
  Friend WithEvents btnDelete As System.Windows.Forms.Button
  Friend WithEvents btnClose As System.Windows.Forms.Button
  Friend WithEvents cboResource As System.Windows.Forms.ComboBox
  Friend WithEvents lblResource As System.Windows.Forms.Label
  Friend WithEvents grpScheduledResources As System.Windows.Forms.GroupBox
  Friend WithEvents dgScheduledResources As WIC.Windows.Common.DataGrid
  Friend WithEvents grpResourcesSchedules As System.Windows.Forms.GroupBox
  Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider

  'Required by the Windows Form Designer
  Private components As System.ComponentModel.IContainer

  'NOTE: The following procedure is required by the Windows Form Designer
  'It can be modified using the Windows Form Designer.  
  'Do not modify it using the code editor.
  <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
    Me.lblServiceSiteValue = New System.Windows.Forms.Label()
    Me.lblServiceSite = New System.Windows.Forms.Label()
    Me.grpScheduledResources = New System.Windows.Forms.GroupBox()
    Me.dgScheduledResources = New WIC.Windows.Common.DataGrid()
    Me.btnEdit = New System.Windows.Forms.Button()
    Me.btnAdd = New System.Windows.Forms.Button()
    Me.btnDelete = New System.Windows.Forms.Button()
    Me.btnClose = New System.Windows.Forms.Button()
    Me.grpResourcesSchedules = New System.Windows.Forms.GroupBox()
    Me.cboResource = New System.Windows.Forms.ComboBox()
    Me.lblResource = New System.Windows.Forms.Label()
    Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
    Me.grpScheduledResources.SuspendLayout()
    CType(Me.dgScheduledResources, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.grpResourcesSchedules.SuspendLayout()
    Me.SuspendLayout()
    '
    'lblServiceSiteValue
    '
    Me.lblServiceSiteValue.ForeColor = System.Drawing.SystemColors.Highlight
    Me.lblServiceSiteValue.Location = New System.Drawing.Point(40, 20)
    Me.lblServiceSiteValue.Name = "lblServiceSiteValue"
    Me.lblServiceSiteValue.Size = New System.Drawing.Size(208, 23)
    Me.lblServiceSiteValue.TabIndex = 1
    Me.lblServiceSiteValue.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'lblServiceSite
    '
    Me.lblServiceSite.Location = New System.Drawing.Point(2, 21)
    Me.lblServiceSite.Name = "lblServiceSite"
    Me.lblServiceSite.Size = New System.Drawing.Size(32, 23)
    Me.lblServiceSite.TabIndex = 0
    Me.lblServiceSite.Text = "Clinic"
    Me.lblServiceSite.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    '
    'grpScheduledResources
    '
    Me.grpScheduledResources.Controls.Add(Me.dgScheduledResources)
    Me.grpScheduledResources.FlatStyle = System.Windows.Forms.FlatStyle.System
    Me.grpScheduledResources.Location = New System.Drawing.Point(8, 68)
    Me.grpScheduledResources.Name = "grpScheduledResources"
    Me.grpScheduledResources.Size = New System.Drawing.Size(440, 144)
    Me.grpScheduledResources.TabIndex = 1
    Me.grpScheduledResources.TabStop = False
    Me.grpScheduledResources.Text = "Defined Resource Schedules"
    '
    'dgScheduledResources
    '
    Me.dgScheduledResources.BackgroundColor = System.Drawing.SystemColors.Window
    Me.dgScheduledResources.CaptionVisible = False
    Me.dgScheduledResources.DataMember = ""
    Me.dgScheduledResources.HeaderForeColor = System.Drawing.SystemColors.ControlText
    Me.dgScheduledResources.Location = New System.Drawing.Point(8, 15)
    Me.dgScheduledResources.Name = "dgScheduledResources"
    Me.dgScheduledResources.ReadOnly = True
    Me.dgScheduledResources.Size = New System.Drawing.Size(424, 121)
    Me.dgScheduledResources.TabIndex = 0
    '
    'btnEdit
    '
    Me.btnEdit.FlatStyle = System.Windows.Forms.FlatStyle.System
    Me.btnEdit.Location = New System.Drawing.Point(204, 228)
    Me.btnEdit.Name = "btnEdit"
    Me.btnEdit.TabIndex = 3
    Me.btnEdit.Text = "&Edit..."
    '
    'btnAdd
    '
    Me.btnAdd.FlatStyle = System.Windows.Forms.FlatStyle.System
    Me.btnAdd.Location = New System.Drawing.Point(120, 228)
    Me.btnAdd.Name = "btnAdd"
    Me.btnAdd.TabIndex = 2
    Me.btnAdd.Text = "&Add..."
    '
    'btnDelete
    '
    Me.btnDelete.FlatStyle = System.Windows.Forms.FlatStyle.System
    Me.btnDelete.Location = New System.Drawing.Point(288, 228)
    Me.btnDelete.Name = "btnDelete"
    Me.btnDelete.TabIndex = 4
    Me.btnDelete.Text = "&Delete..."
    '
    'btnClose
    '
    Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
    Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.System
    Me.btnClose.Location = New System.Drawing.Point(372, 228)
    Me.btnClose.Name = "btnClose"
    Me.btnClose.TabIndex = 5
    Me.btnClose.Text = "Close"
    '
    'grpResourcesSchedules
    '
    Me.grpResourcesSchedules.Controls.Add(Me.cboResource)
    Me.grpResourcesSchedules.Controls.Add(Me.lblResource)
    Me.grpResourcesSchedules.Controls.Add(Me.lblServiceSiteValue)
    Me.grpResourcesSchedules.Controls.Add(Me.lblServiceSite)
    Me.grpResourcesSchedules.FlatStyle = System.Windows.Forms.FlatStyle.System
    Me.grpResourcesSchedules.Location = New System.Drawing.Point(8, 8)
    Me.grpResourcesSchedules.Name = "grpResourcesSchedules"
    Me.grpResourcesSchedules.Size = New System.Drawing.Size(440, 52)
    Me.grpResourcesSchedules.TabIndex = 0
    Me.grpResourcesSchedules.TabStop = False
    '
    'cboResource
    '
    Me.cboResource.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
    Me.cboResource.Location = New System.Drawing.Point(305, 20)
    Me.cboResource.Name = "cboResource"
    Me.cboResource.Size = New System.Drawing.Size(128, 21)
    Me.cboResource.TabIndex = 3
    '
    'lblResource
    '
    Me.lblResource.Location = New System.Drawing.Point(245, 20)
    Me.lblResource.Name = "lblResource"
    Me.lblResource.Size = New System.Drawing.Size(56, 23)
    Me.lblResource.TabIndex = 2
    Me.lblResource.Text = "Resource"
    Me.lblResource.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    '
    'frmAdjustResourceSchedules
    '
    Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
    Me.CancelButton = Me.btnClose
    Me.ClientSize = New System.Drawing.Size(458, 260)
    Me.Controls.Add(Me.grpResourcesSchedules)
    Me.Controls.Add(Me.grpScheduledResources)
    Me.Controls.Add(Me.btnEdit)
    Me.Controls.Add(Me.btnAdd)
    Me.Controls.Add(Me.btnDelete)
    Me.Controls.Add(Me.btnClose)
    Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
    Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
    Me.HelpProvider1.SetHelpKeyword(Me, "CAS\Adjust_Resource_Schedules_SCREEN.htm")
    Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
    Me.MaximizeBox = False
    Me.MinimizeBox = False
    Me.Name = "frmAdjustResourceSchedules"
    Me.HelpProvider1.SetShowHelp(Me, True)
    Me.ShowInTaskbar = False
    Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
    Me.grpScheduledResources.ResumeLayout(False)
    CType(Me.dgScheduledResources, System.ComponentModel.ISupportInitialize).EndInit()
    Me.grpResourcesSchedules.ResumeLayout(False)
    Me.ResumeLayout(False)

  End Sub

#End Region

End Class
