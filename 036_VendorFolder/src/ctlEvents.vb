' Declares the fields of a vendor event-log user control: its buttons, date-range selector,
' labels, tab pages, tree views, seven ctlEventsTab sub-controls and a help provider, plus vendor
' state and message constants. Dispose releases the designer component container before handing
' off to the base class.
Imports VendorServiceAgent
Imports VendorAlerts
Imports System.ServiceModel
Imports RALRIVEL.Base
Imports RALRIVEL.Vendor
Imports RALRIVEL.Shared
Imports RALRIVEL.Security
Imports RALRIVEL.Common
Imports RALRIVEL.Reporting
Imports RALRIVEL.LocalCache
Imports RALRIVEL.Windows.Common
Imports RALRIVEL.Windows.Reporting
Imports RALRIVEL.Windows.Vendor
Imports vendorFramework

Partial Public Class ctlEvents
    Inherits WIC.Windows.Vendor.ctlTabBase

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Components are released only when disposing is True and the container was created; on
        ' the finalizer path (disposing False) managed objects are left alone.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base class is disposed in every case, and only after the component container.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses attach event handlers to these fields, and assigning a new
    ''' control to a field moves those handlers to it.
    ''' </summary>
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents btnDetails As System.Windows.Forms.Button
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents btnAddActivity As System.Windows.Forms.Button
    Friend WithEvents btnAddEvent As System.Windows.Forms.Button
    Friend WithEvents cboContractDateRange As System.Windows.Forms.ComboBox
    Friend WithEvents lblContractDateRange As System.Windows.Forms.Label
    Friend WithEvents tabEventLog As System.Windows.Forms.TabControl
    Friend WithEvents tbAll As System.Windows.Forms.TabPage
    Friend WithEvents tbMonitoring As System.Windows.Forms.TabPage
    Friend WithEvents tbTraining As System.Windows.Forms.TabPage
    Friend WithEvents tbSanctions As System.Windows.Forms.TabPage
    Friend WithEvents tbCommunications As System.Windows.Forms.TabPage
    Friend WithEvents tbComplianceInv As System.Windows.Forms.TabPage
    Friend WithEvents tbClaims As System.Windows.Forms.TabPage
    Friend WithEvents tbOtherActivities As System.Windows.Forms.TabPage
    Friend WithEvents tvEventLog As WIC.Windows.Vendor.WicTreeView
    Friend WithEvents CtlEventsTabOther As ctlEventsTab
    Friend WithEvents CtlEventsTabMonitoring As ctlEventsTab
    Friend WithEvents CtlEventsTabTraining As ctlEventsTab
    Friend WithEvents CtlEventsTabSanctions As ctlEventsTab
    Friend WithEvents CtlEventsTabComm As ctlEventsTab
    Friend WithEvents CtlEventsTabCompliance As ctlEventsTab
    Friend WithEvents CtlEventsTabClaims As ctlEventsTab
    Friend WithEvents tbApplication As System.Windows.Forms.TabPage
    Friend WithEvents tvApplicationLog As System.Windows.Forms.TreeView
    Friend WithEvents btnEdit As System.Windows.Forms.Button
    Friend WithEvents btnReassign As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblTotalSactionPoints As System.Windows.Forms.Label
    ''' <summary>
    ''' Unlike the Friend control fields, this one is Public, so code outside the assembly can reach
    ''' it.
    ''' </summary>
    Public WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider

#Region "Member variables declaration"
    Private mVendorInfo As VendorInfo
    Private mVendorTreeLoader As VendorTreeLoader
    ''' <summary>
    ''' Dim at class level makes this field Private.
    ''' </summary>
    Dim mCurrentGridRow As DataGridViewRow
    Private Const SENDVENDORAPPLICATIONLETTERTITLE As String = "Send Vendor Application Letter"
    Private Const PENDINGDISQUALIFIEDSTATUS As String = "Disqualified"
    Private Const VIOLATION_ALERT_TYPE As Short = 3
    ''' <summary>
    ''' This is a String.Format pattern: formatting it with "event" gives "The details are not
    ''' available for the selected event."
    ''' </summary>
    Private Const UnavailableHistory As String = "The details are not available for the selected {0}."

#End Region

End Class
