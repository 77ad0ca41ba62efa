' Defines the mail-merge field lists for the vendor letters and state reports. Each class fills
' its FieldMappings collection in its constructor, pairing two names in each
' MailMergeFieldMapping. One class derives from MailMergeReportDefinition and registers its whole
' list itself. Every other class derives from CommonMailMergeFieldDefinition: it passes the
' BusinessObjectCollection to the base constructor first, then appends only the fields its own
' letter needs. Several of these lists repeat the same vendor address group (VZipCode,
' VAddressLine1, VAddressLine2, VCity, VState), and in most pairs both names match.
Imports Wic.Reporting
Imports WIC.MailMerge
Imports DRALENIA.BPDS

''' <summary>
''' Builds its complete field list itself instead of adding to a common base set, and it can be
''' created with or without data.
''' </summary>
Public Class VendorLetterReportDefinition
    Inherits MailMergeReportDefinition

    ''' <summary>
    ''' The mappings are registered, but no DataSource is assigned here.
    ''' </summary>
    Public Sub New()
        AddFieldMappings()
    End Sub

    ''' <summary>
    ''' Assigns the data before registering the mappings, so the result is the same mapping list as
    ''' the parameterless constructor plus a data source.
    ''' </summary>
    Public Sub New(ByVal Data As BusinessObjectCollection)
        Me.DataSource = Data
        ' RUN-TIME INITIALIZIATION CODE
        AddFieldMappings()
    End Sub

    ''' <summary>
    ''' Private and called once from each constructor, so each instance receives these thirteen
    ''' mappings once and in this fixed order.
    ''' </summary>
    Private Sub AddFieldMappings()
        FieldMappings.Add(New MailMergeFieldMapping("Salutation", "Salutation"))
        FieldMappings.Add(New MailMergeFieldMapping("FirstName", "FirstName"))
        FieldMappings.Add(New MailMergeFieldMapping("LastName", "LastName"))
        FieldMappings.Add(New MailMergeFieldMapping("AddressLine1", "AddressLine1"))
        FieldMappings.Add(New MailMergeFieldMapping("AddressLine2", "AddressLine2"))
        FieldMappings.Add(New MailMergeFieldMapping("Vendor", "Vendor"))
        FieldMappings.Add(New MailMergeFieldMapping("CurrentDate", "CurrentDate"))
        FieldMappings.Add(New MailMergeFieldMapping("City", "City"))
        FieldMappings.Add(New MailMergeFieldMapping("ST", "ST"))
        FieldMappings.Add(New MailMergeFieldMapping("ZipCode", "ZipCode"))
        FieldMappings.Add(New MailMergeFieldMapping("User", "User"))
        FieldMappings.Add(New MailMergeFieldMapping("Title", "Title"))
        ' Unlike the entries above, the two names differ here: "Date" is paired with
        ' "CurrentDate", the same second name as the CurrentDate entry, so both mappings point at
        ' that one value.
        FieldMappings.Add(New MailMergeFieldMapping("Date", "CurrentDate"))
    End Sub

End Class

''' <summary>
''' Stamp letter fields: the base set plus stamp identifiers, the previous stamp, a replacement
''' count and a field named CurrentDatePlus21, whose value comes from the data rather than from this
''' class.
''' </summary>
Public Class VendorStampLetterFieldDefinition
    Inherits CommonMailMergeFieldDefinition

    Public Sub New(ByVal Data As BusinessObjectCollection)

        ' The base constructor runs first, so the mappings below are appended after whatever
        ' mappings it registers.
        MyBase.New(Data)

        'Add in any additional needed field mappings not added in the base class. 
        'These may be different depending on the letter type.
        FieldMappings.Add(New MailMergeFieldMapping("StampEffectiveDate", "StampEffectiveDate"))
        FieldMappings.Add(New MailMergeFieldMapping("StampID", "StampID"))
        FieldMappings.Add(New MailMergeFieldMapping("PreviousStampID", "PreviousStampID"))
        FieldMappings.Add(New MailMergeFieldMapping("NumberofReplacements", "NumberofReplacements"))
        FieldMappings.Add(New MailMergeFieldMapping("CurrentDatePlus21", "CurrentDatePlus21"))
    End Sub
End Class

''' <summary>
''' New-stamp letters carry the vendor address group in place of the previous-stamp,
''' replacement-count and CurrentDatePlus21 fields used by the stamp letter above.
''' </summary>
Public Class VendorNewStampLetterFieldDefinition
    Inherits CommonMailMergeFieldDefinition

    Public Sub New(ByVal Data As BusinessObjectCollection)

        MyBase.New(Data)

        'Add in any additional needed field mappings not added in the base class. 
        'These may be different depending on the letter type.
        FieldMappings.Add(New MailMergeFieldMapping("StampEffectiveDate", "StampEffectiveDate"))
        FieldMappings.Add(New MailMergeFieldMapping("StampID", "StampID"))
        FieldMappings.Add(New MailMergeFieldMapping("VZipCode", "VZipCode"))
        FieldMappings.Add(New MailMergeFieldMapping("VAddressLine1", "VAddressLine1"))
        FieldMappings.Add(New MailMergeFieldMapping("VAddressLine2", "VAddressLine2"))
        FieldMappings.Add(New MailMergeFieldMapping("VCity", "VCity"))
        ' The names differ here: VState is paired with VStateCode, and every class below that
        ' lists the vendor address group uses the same pairing.
        FieldMappings.Add(New MailMergeFieldMapping("VState", "VStateCode"))
    End Sub
End Class

''' <summary>
''' Adds only one field, SystemTrainingFY, to the base set.
''' </summary>
Public Class VendorTrainingLetterFieldDefinition
    Inherits CommonMailMergeFieldDefinition

    Public Sub New(ByVal Data As BusinessObjectCollection)

        MyBase.New(Data)

        FieldMappings.Add(New MailMergeFieldMapping("SystemTrainingFY", "SystemTrainingFY"))

    End Sub

End Class


''' <summary>
''' Special training letters add a scheduled date and a training type along with the vendor address
''' group.
''' </summary>
Public Class SpecialTrainingLetterFieldDefinition
    Inherits CommonMailMergeFieldDefinition

    Public Sub New(ByVal Data As BusinessObjectCollection)

        MyBase.New(Data)

        'Add in any additional needed field mappings not added in the base class. 
        'These may be different depending on the letter type.
        FieldMappings.Add(New MailMergeFieldMapping("ScheduledDate", "ScheduledDate"))
        FieldMappings.Add(New MailMergeFieldMapping("SpecialTrainingType", "SpecialTrainingType"))
        FieldMappings.Add(New MailMergeFieldMapping("VZipCode", "VZipCode"))
        FieldMappings.Add(New MailMergeFieldMapping("VAddressLine1", "VAddressLine1"))
        FieldMappings.Add(New MailMergeFieldMapping("VAddressLine2", "VAddressLine2"))
        FieldMappings.Add(New MailMergeFieldMapping("VCity", "VCity"))
        FieldMappings.Add(New MailMergeFieldMapping("VState", "VStateCode"))
    End Sub
End Class

''' <summary>
''' Approval report fields are five numbered ReturnedCheck slots and five numbered PrintedFDTU
''' slots, each a separate flat field rather than a list, so through these mappings a template can
''' show at most five of each.
''' </summary>
Public Class StateApproveReportDefinition
    Inherits CommonMailMergeFieldDefinition

    Public Sub New(ByVal Data As BusinessObjectCollection)

        MyBase.New(Data)
        Me.FieldMappings.Add(New MailMergeFieldMapping("ReturnedCheck1", "ReturnedCheck1"))
        Me.FieldMappings.Add(New MailMergeFieldMapping("ReturnedCheck2", "ReturnedCheck2"))
        Me.FieldMappings.Add(New MailMergeFieldMapping("ReturnedCheck3", "ReturnedCheck3"))
        Me.FieldMappings.Add(New MailMergeFieldMapping("ReturnedCheck4", "ReturnedCheck4"))
        Me.FieldMappings.Add(New MailMergeFieldMapping("ReturnedCheck5", "ReturnedCheck5"))
        Me.FieldMappings.Add(New MailMergeFieldMapping("PrintedFDTU1", "PrintedFDTU1"))
        Me.FieldMappings.Add(New MailMergeFieldMapping("PrintedFDTU2", "PrintedFDTU2"))
        Me.FieldMappings.Add(New MailMergeFieldMapping("PrintedFDTU3", "PrintedFDTU3"))
        Me.FieldMappings.Add(New MailMergeFieldMapping("PrintedFDTU4", "PrintedFDTU4"))
        Me.FieldMappings.Add(New MailMergeFieldMapping("PrintedFDTU5", "PrintedFDTU5"))
    End Sub
End Class

''' <summary>
''' Registers the same ten numbered slots as StateApproveReportDefinition, in the same order, then
''' appends five DeniedReason slots, so any change to the shared slots has to be made in both
''' classes.
''' </summary>
Public Class StateDenialReportDefinition
    Inherits CommonMailMergeFieldDefinition

    Public Sub New(ByVal Data As BusinessObjectCollection)

        MyBase.New(Data)
        Me.FieldMappings.Add(New MailMergeFieldMapping("ReturnedCheck1", "ReturnedCheck1"))
        Me.FieldMappings.Add(New MailMergeFieldMapping("ReturnedCheck2", "ReturnedCheck2"))
        Me.FieldMappings.Add(New MailMergeFieldMapping("ReturnedCheck3", "ReturnedCheck3"))
        Me.FieldMappings.Add(New MailMergeFieldMapping("ReturnedCheck4", "ReturnedCheck4"))
        Me.FieldMappings.Add(New MailMergeFieldMapping("ReturnedCheck5", "ReturnedCheck5"))
        Me.FieldMappings.Add(New MailMergeFieldMapping("PrintedFDTU1", "PrintedFDTU1"))
        Me.FieldMappings.Add(New MailMergeFieldMapping("PrintedFDTU2", "PrintedFDTU2"))
        Me.FieldMappings.Add(New MailMergeFieldMapping("PrintedFDTU3", "PrintedFDTU3"))
        Me.FieldMappings.Add(New MailMergeFieldMapping("PrintedFDTU4", "PrintedFDTU4"))
        Me.FieldMappings.Add(New MailMergeFieldMapping("PrintedFDTU5", "PrintedFDTU5"))
        Me.FieldMappings.Add(New MailMergeFieldMapping("DeniedReason1", "DeniedReason1"))
        Me.FieldMappings.Add(New MailMergeFieldMapping("DeniedReason2", "DeniedReason2"))
        Me.FieldMappings.Add(New MailMergeFieldMapping("DeniedReason3", "DeniedReason3"))
        Me.FieldMappings.Add(New MailMergeFieldMapping("DeniedReason4", "DeniedReason4"))
        Me.FieldMappings.Add(New MailMergeFieldMapping("DeniedReason5", "DeniedReason5"))
    End Sub
End Class

''' <summary>
''' Adds VCity alone, not the rest of the vendor address group that other letters register.
''' </summary>
Public Class InterimApplicationReportDefinition
    Inherits CommonMailMergeFieldDefinition

    Public Sub New(ByVal Data As BusinessObjectCollection)

        MyBase.New(Data)
        Me.FieldMappings.Add(New MailMergeFieldMapping("VCity", "VCity"))

    End Sub
End Class

''' <summary>
''' Adds the termination and contract end dates plus the vendor address group, and the termination
''' entry pairs two different names, TerminationDate and DateOfTermination.
''' </summary>
Public Class FoodStampNotificationFieldDefinition
    Inherits CommonMailMergeFieldDefinition

    Public Sub New(ByVal Data As BusinessObjectCollection)

        MyBase.New(Data)

        'Add in any additional needed field mappings not added in the base class. 
        'These may be different depending on the letter type.
        Me.FieldMappings.Add(New MailMergeFieldMapping("TerminationDate", "DateOfTermination"))
        Me.FieldMappings.Add(New MailMergeFieldMapping("ContractEndDate", "ContractEndDate"))
        Me.FieldMappings.Add(New MailMergeFieldMapping("VZipCode", "VZipCode"))
        Me.FieldMappings.Add(New MailMergeFieldMapping("VAddressLine1", "VAddressLine1"))
        Me.FieldMappings.Add(New MailMergeFieldMapping("VAddressLine2", "VAddressLine2"))
        Me.FieldMappings.Add(New MailMergeFieldMapping("VCity", "VCity"))
        Me.FieldMappings.Add(New MailMergeFieldMapping("VState", "VStateCode"))

    End Sub
End Class

''' <summary>
''' Onsite visit letter fields are the visit date, the visiting staff member and the vendor address
''' group.
''' </summary>
Public Class OnsiteLetterFieldDefinition
    Inherits CommonMailMergeFieldDefinition

    Public Sub New(ByVal Data As BusinessObjectCollection)

        MyBase.New(Data)

        FieldMappings.Add(New MailMergeFieldMapping("MonitoringVisitDate", "MonitoringVisitDate"))
        FieldMappings.Add(New MailMergeFieldMapping("VisitingStaffMember", "VisitingStaffMember"))
        FieldMappings.Add(New MailMergeFieldMapping("VZipCode", "VZipCode"))
        FieldMappings.Add(New MailMergeFieldMapping("VAddressLine1", "VAddressLine1"))
        FieldMappings.Add(New MailMergeFieldMapping("VAddressLine2", "VAddressLine2"))
        FieldMappings.Add(New MailMergeFieldMapping("VCity", "VCity"))
        FieldMappings.Add(New MailMergeFieldMapping("VState", "VStateCode"))

    End Sub

End Class

''' <summary>
''' Shares MonitoringVisitDate and the vendor address group with the onsite letter but not
''' VisitingStaffMember, and adds the sanction list, the total points, the points for this visit and
''' the contract end date.
''' </summary>
Public Class OnsiteWarningLetterFieldDefinition
    Inherits CommonMailMergeFieldDefinition

    Public Sub New(ByVal Data As BusinessObjectCollection)

        MyBase.New(Data)

        FieldMappings.Add(New MailMergeFieldMapping("SanctionList", "SanctionList"))
        FieldMappings.Add(New MailMergeFieldMapping("TotalSanctionPoints", "TotalSanctionPoints"))
        FieldMappings.Add(New MailMergeFieldMapping("PointsAssessedforVisit", "PointsAssessedforVisit"))
        FieldMappings.Add(New MailMergeFieldMapping("MonitoringVisitDate", "MonitoringVisitDate"))
        FieldMappings.Add(New MailMergeFieldMapping("ContractEndDate", "ContractEndDate"))
        FieldMappings.Add(New MailMergeFieldMapping("VZipCode", "VZipCode"))
        FieldMappings.Add(New MailMergeFieldMapping("VAddressLine1", "VAddressLine1"))
        FieldMappings.Add(New MailMergeFieldMapping("VAddressLine2", "VAddressLine2"))
        FieldMappings.Add(New MailMergeFieldMapping("VCity", "VCity"))
        FieldMappings.Add(New MailMergeFieldMapping("VState", "VStateCode"))


    End Sub

End Class
