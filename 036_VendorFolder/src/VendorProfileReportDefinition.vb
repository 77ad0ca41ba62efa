Imports WIC.Vendor
Imports WIC.Reporting
Imports System.IO
Imports WIC.Common


''' <summary>
''' Builds the vendor profile report from one profile item plus four sub reports: event log,
''' redemption history, owner names and vendor notes.
''' </summary>
Public Class VendorProfileReportDefinition
    Inherits WIC.Reporting.TTXReportDefinition

    ''' <summary>
    ''' The path is resolved once per AppDomain, relative to the executable's folder: one level up,
    ''' then into Reports. Moving the executable or the Reports folder breaks this lookup.
    ''' </summary>
    Private Shared ReadOnly ReportName As String = AppDomain.CurrentDomain.BaseDirectory() & "..\Reports\rptVendorProfile.rpt"

    'Load report Path, parameters, subreports & mapping into structure
    Public Sub New(ByVal vendorProfileListItem As WIC.Vendor.VendorProfileListItem, _
                   ByVal eventFALogItems As WIC.Vendor.EventFALogListItems, _
                   ByVal vendorProfileRedemptions As WIC.Vendor.VendorProfileRedemptionListItems, _
                   ByVal vendorOwners As WIC.Vendor.VendorOwnerListItems, _
                   ByVal vendorNotes As WIC.Vendor.VendorNotes, _
                   ByVal reportParameters As WIC.Reporting.IReportParameter())

        Me.Name = "Vendor Profile Report"
        Me.ReportPath = ReportName
        Me.Parameters = reportParameters
        ' The main data is a single profile item, not a list. Its type name must match the second
        ' argument in VendorProfileReportMapping.
        Me.Data = vendorProfileListItem
        Me.TTXTableMapping = New VendorProfileReportMapping

        ' The collection is created here so that the four Add calls below have something to add
        ' to.
        Me.SubReportDefinitions = New WIC.Reporting.SubReportDefinitions

        'Create an instance of the SubReportDefinition class 
        'and set it's properties with the sub report info
        Dim eventFAlogSubReportDefinition As New WIC.Reporting.SubReportDefinition
        ' The sub report name and the mapping's table name are separate strings. Here they differ
        ' ("Event_Log" and "EventLog"), so renaming one does not rename the other.
        eventFAlogSubReportDefinition.SubReportName = "Event_Log"
        eventFAlogSubReportDefinition.Data = eventFALogItems
        eventFAlogSubReportDefinition.TTXTableMapping = New EventFALogReportMapping()

        Me.SubReportDefinitions.Add(eventFAlogSubReportDefinition)

        'Create an instance of the SubReportDefinition class 
        'and set its properties with the sub report info
        'for Redemption History sub report.
        Dim redemptionSubReportDefinition As New WIC.Reporting.SubReportDefinition
        redemptionSubReportDefinition.SubReportName = "RedemptionHistory"
        redemptionSubReportDefinition.Data = vendorProfileRedemptions
        redemptionSubReportDefinition.TTXTableMapping = New VendorProfileRedemptionReportMapping()

        Me.SubReportDefinitions.Add(redemptionSubReportDefinition)

        'Create an instance of the SubReportDefinition class 
        'and set its properties with the sub report info
        'for Owner Name sub report.
        Dim vendorOwnerSubReportDefinition As New WIC.Reporting.SubReportDefinition
        vendorOwnerSubReportDefinition.SubReportName = "OwnerName"
        vendorOwnerSubReportDefinition.Data = vendorOwners
        vendorOwnerSubReportDefinition.TTXTableMapping = New VendorOwnerReportMapping()

        Me.SubReportDefinitions.Add(vendorOwnerSubReportDefinition)

        'Create an instance of the SubReportDefinition class 
        'and set its properties with the sub report info
        'for Vendor Note sub report.
        Dim vendorNoteSubReportDefinition As New WIC.Reporting.SubReportDefinition
        vendorNoteSubReportDefinition.SubReportName = "VendorNote"
        vendorNoteSubReportDefinition.Data = vendorNotes
        vendorNoteSubReportDefinition.TTXTableMapping = New VendorNotesReportMapping()

        Me.SubReportDefinitions.Add(vendorNoteSubReportDefinition)

    End Sub
End Class
