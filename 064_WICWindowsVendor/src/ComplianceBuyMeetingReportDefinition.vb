' Builds the mappings for the compliance buy meeting report: vendor address, first use date, check
' count and amount, meeting date and time, then ten check blocks. Each block maps
' ComplianceBuyCheckNumberN and five violation slots, Violation1CheckN to Violation5CheckN, and
' pairs identical names. The base constructor stores the data and adds the seventeen common
' mappings first. This constructor then adds 9 + 10 × 6 = 69 more.
Imports WIC.MailMerge

Public Class ComplianceBuyMeetingReportDefinition

    Inherits CommonMailMergeFieldDefinition

    #Region "Constructors..."

    Public Sub New(ByVal Data As DRALENIA.BPDS.BusinessObjectCollection)
        MyBase.New(Data)
        ' The V-prefixed address names differ from the common AddressLine1, AddressLine2 and City
        ' mappings, so a template can hold both the common address and the vendor address.
        Me.FieldMappings.Add(New MailMergeFieldMapping("VAddressLine1", "VAddressLine1"))
        Me.FieldMappings.Add(New MailMergeFieldMapping("VAddressLine2", "VAddressLine2"))
        Me.FieldMappings.Add(New MailMergeFieldMapping("VCity", "VCity"))
        ' VState is one of two mappings here whose names differ; it is paired with VStateCode.
        Me.FieldMappings.Add(New MailMergeFieldMapping("VState", "VStateCode"))
        ' These three fields and MeetingDate carry the same names as in the compliance buy meeting
        ' letter definition.
        Me.FieldMappings.Add(New MailMergeFieldMapping("FirstDateOfUse", "FirstDateOfUse"))
        Me.FieldMappings.Add(New MailMergeFieldMapping("NumberOfChecksWithViolations", "NumberOfChecksWithViolations"))
        Me.FieldMappings.Add(New MailMergeFieldMapping("AmountOfChecks", "AmountOfChecks"))
        Me.FieldMappings.Add(New MailMergeFieldMapping("MeetingDate", "MeetingDate"))
        ' The letter definition pairs MeetingTime with itself, but this report pairs it with
        ' MeetingTimeFormatted.
        Me.FieldMappings.Add(New MailMergeFieldMapping("MeetingTime", "MeetingTimeFormatted"))
        ' This is the first check block: the check number, then five violation slots. The digit
        ' after Violation counts the slot and the digit after Check names the block, so
        ' Violation3Check1 is the third slot of check 1.
        Me.FieldMappings.Add(New MailMergeFieldMapping("ComplianceBuyCheckNumber1", "ComplianceBuyCheckNumber1"))
        Me.FieldMappings.Add(New MailMergeFieldMapping("Violation1Check1", "Violation1Check1"))
        Me.FieldMappings.Add(New MailMergeFieldMapping("Violation2Check1", "Violation2Check1"))
        Me.FieldMappings.Add(New MailMergeFieldMapping("Violation3Check1", "Violation3Check1"))
        Me.FieldMappings.Add(New MailMergeFieldMapping("Violation4Check1", "Violation4Check1"))
        Me.FieldMappings.Add(New MailMergeFieldMapping("Violation5Check1", "Violation5Check1"))

        ' The second block repeats the six-mapping pattern; Violation4Check2 is the fourth slot of
        ' check 2.
        Me.FieldMappings.Add(New MailMergeFieldMapping("ComplianceBuyCheckNumber2", "ComplianceBuyCheckNumber2"))
        Me.FieldMappings.Add(New MailMergeFieldMapping("Violation1Check2", "Violation1Check2"))
        Me.FieldMappings.Add(New MailMergeFieldMapping("Violation2Check2", "Violation2Check2"))
        Me.FieldMappings.Add(New MailMergeFieldMapping("Violation3Check2", "Violation3Check2"))
        Me.FieldMappings.Add(New MailMergeFieldMapping("Violation4Check2", "Violation4Check2"))
        Me.FieldMappings.Add(New MailMergeFieldMapping("Violation5Check2", "Violation5Check2"))

        ' All ten blocks are added unconditionally, so data holding fewer checks still has
        ' mappings for the unused ones.
        Me.FieldMappings.Add(New MailMergeFieldMapping("ComplianceBuyCheckNumber3", "ComplianceBuyCheckNumber3"))
        Me.FieldMappings.Add(New MailMergeFieldMapping("Violation1Check3", "Violation1Check3"))
        Me.FieldMappings.Add(New MailMergeFieldMapping("Violation2Check3", "Violation2Check3"))
        Me.FieldMappings.Add(New MailMergeFieldMapping("Violation3Check3", "Violation3Check3"))
        Me.FieldMappings.Add(New MailMergeFieldMapping("Violation4Check3", "Violation4Check3"))
        Me.FieldMappings.Add(New MailMergeFieldMapping("Violation5Check3", "Violation5Check3"))

        ' Block four is the last one the letter definition also covers. The letter uses
        ' ComplicanceBuyCheckNumber names and only three violation slots per check.
        Me.FieldMappings.Add(New MailMergeFieldMapping("ComplianceBuyCheckNumber4", "ComplianceBuyCheckNumber4"))
        Me.FieldMappings.Add(New MailMergeFieldMapping("Violation1Check4", "Violation1Check4"))
        Me.FieldMappings.Add(New MailMergeFieldMapping("Violation2Check4", "Violation2Check4"))
        Me.FieldMappings.Add(New MailMergeFieldMapping("Violation3Check4", "Violation3Check4"))
        Me.FieldMappings.Add(New MailMergeFieldMapping("Violation4Check4", "Violation4Check4"))
        Me.FieldMappings.Add(New MailMergeFieldMapping("Violation5Check4", "Violation5Check4"))

        ' From block five on, only this definition maps these fields; Violation5Check5 is the
        ' fifth slot of check 5.
        Me.FieldMappings.Add(New MailMergeFieldMapping("ComplianceBuyCheckNumber5", "ComplianceBuyCheckNumber5"))
        Me.FieldMappings.Add(New MailMergeFieldMapping("Violation1Check5", "Violation1Check5"))
        Me.FieldMappings.Add(New MailMergeFieldMapping("Violation2Check5", "Violation2Check5"))
        Me.FieldMappings.Add(New MailMergeFieldMapping("Violation3Check5", "Violation3Check5"))
        Me.FieldMappings.Add(New MailMergeFieldMapping("Violation4Check5", "Violation4Check5"))
        Me.FieldMappings.Add(New MailMergeFieldMapping("Violation5Check5", "Violation5Check5"))

        ' Counting within this constructor, block k starts at mapping 9 + 6 × (k − 1) + 1, so
        ' block six begins at the fortieth mapping added here.
        Me.FieldMappings.Add(New MailMergeFieldMapping("ComplianceBuyCheckNumber6", "ComplianceBuyCheckNumber6"))
        Me.FieldMappings.Add(New MailMergeFieldMapping("Violation1Check6", "Violation1Check6"))
        Me.FieldMappings.Add(New MailMergeFieldMapping("Violation2Check6", "Violation2Check6"))
        Me.FieldMappings.Add(New MailMergeFieldMapping("Violation3Check6", "Violation3Check6"))
        Me.FieldMappings.Add(New MailMergeFieldMapping("Violation4Check6", "Violation4Check6"))
        Me.FieldMappings.Add(New MailMergeFieldMapping("Violation5Check6", "Violation5Check6"))

        Me.FieldMappings.Add(New MailMergeFieldMapping("ComplianceBuyCheckNumber7", "ComplianceBuyCheckNumber7"))
        Me.FieldMappings.Add(New MailMergeFieldMapping("Violation1Check7", "Violation1Check7"))
        Me.FieldMappings.Add(New MailMergeFieldMapping("Violation2Check7", "Violation2Check7"))
        Me.FieldMappings.Add(New MailMergeFieldMapping("Violation3Check7", "Violation3Check7"))
        Me.FieldMappings.Add(New MailMergeFieldMapping("Violation4Check7", "Violation4Check7"))
        Me.FieldMappings.Add(New MailMergeFieldMapping("Violation5Check7", "Violation5Check7"))

        Me.FieldMappings.Add(New MailMergeFieldMapping("ComplianceBuyCheckNumber8", "ComplianceBuyCheckNumber8"))
        Me.FieldMappings.Add(New MailMergeFieldMapping("Violation1Check8", "Violation1Check8"))
        Me.FieldMappings.Add(New MailMergeFieldMapping("Violation2Check8", "Violation2Check8"))
        Me.FieldMappings.Add(New MailMergeFieldMapping("Violation3Check8", "Violation3Check8"))
        Me.FieldMappings.Add(New MailMergeFieldMapping("Violation4Check8", "Violation4Check8"))
        Me.FieldMappings.Add(New MailMergeFieldMapping("Violation5Check8", "Violation5Check8"))

        ' Block nine begins at mapping 9 + 48 + 1 = 58 of this constructor's additions.
        Me.FieldMappings.Add(New MailMergeFieldMapping("ComplianceBuyCheckNumber9", "ComplianceBuyCheckNumber9"))
        Me.FieldMappings.Add(New MailMergeFieldMapping("Violation1Check9", "Violation1Check9"))
        Me.FieldMappings.Add(New MailMergeFieldMapping("Violation2Check9", "Violation2Check9"))
        Me.FieldMappings.Add(New MailMergeFieldMapping("Violation3Check9", "Violation3Check9"))
        Me.FieldMappings.Add(New MailMergeFieldMapping("Violation4Check9", "Violation4Check9"))
        Me.FieldMappings.Add(New MailMergeFieldMapping("Violation5Check9", "Violation5Check9"))

        ' The tenth block ends the list, so a template field for an eleventh check, such as
        ' ComplianceBuyCheckNumber11, gets no mapping.
        Me.FieldMappings.Add(New MailMergeFieldMapping("ComplianceBuyCheckNumber10", "ComplianceBuyCheckNumber10"))
        Me.FieldMappings.Add(New MailMergeFieldMapping("Violation1Check10", "Violation1Check10"))
        Me.FieldMappings.Add(New MailMergeFieldMapping("Violation2Check10", "Violation2Check10"))
        Me.FieldMappings.Add(New MailMergeFieldMapping("Violation3Check10", "Violation3Check10"))
        Me.FieldMappings.Add(New MailMergeFieldMapping("Violation4Check10", "Violation4Check10"))
        ' This Add is the 69th mapping made by this constructor.
        Me.FieldMappings.Add(New MailMergeFieldMapping("Violation5Check10", "Violation5Check10"))

    End Sub

    #End Region


End Class
