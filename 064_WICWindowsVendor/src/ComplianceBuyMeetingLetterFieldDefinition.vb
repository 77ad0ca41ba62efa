' Builds the mappings for a compliance buy meeting letter: first use date, check count and amount,
' four check numbers with three violation slots each, and the meeting date and time.
Imports WIC.MailMerge

Public Class ComplianceBuyMeetingLetterFieldDefinition

    Inherits CommonMailMergeFieldDefinition

#Region "Constructors..."

    Public Sub New(ByVal Data As DRALENIA.BPDS.BusinessObjectCollection)

        ' No MyBase.New call is written, so Visual Basic first runs the parameterless base
        ' constructor. That constructor adds the common mappings without data, and DataSource is
        ' assigned here afterwards.
        Me.DataSource = Data
        Me.FieldMappings.Add(New MailMergeFieldMapping("FirstDateOfUse", "FirstDateOfUse"))
        Me.FieldMappings.Add(New MailMergeFieldMapping("NumberOfChecksWithViolations", "NumberOfChecksWithViolations"))
        Me.FieldMappings.Add(New MailMergeFieldMapping("AmountOfChecks", "AmountOfChecks"))
        ' The ComplicanceBuyCheckNumber names are used as they stand in both arguments. The
        ' violations for check N follow as Violation1CheckN to Violation3CheckN.
        Me.FieldMappings.Add(New MailMergeFieldMapping("ComplicanceBuyCheckNumber1", "ComplicanceBuyCheckNumber1"))
        Me.FieldMappings.Add(New MailMergeFieldMapping("ComplicanceBuyCheckNumber2", "ComplicanceBuyCheckNumber2"))
        Me.FieldMappings.Add(New MailMergeFieldMapping("ComplicanceBuyCheckNumber3", "ComplicanceBuyCheckNumber3"))
        Me.FieldMappings.Add(New MailMergeFieldMapping("ComplicanceBuyCheckNumber4", "ComplicanceBuyCheckNumber4"))
        Me.FieldMappings.Add(New MailMergeFieldMapping("Violation1Check1", "Violation1Check1"))
        Me.FieldMappings.Add(New MailMergeFieldMapping("Violation2Check1", "Violation2Check1"))
        Me.FieldMappings.Add(New MailMergeFieldMapping("Violation3Check1", "Violation3Check1"))
        Me.FieldMappings.Add(New MailMergeFieldMapping("Violation1Check2", "Violation1Check2"))
        Me.FieldMappings.Add(New MailMergeFieldMapping("Violation2Check2", "Violation2Check2"))
        Me.FieldMappings.Add(New MailMergeFieldMapping("Violation3Check2", "Violation3Check2"))
        Me.FieldMappings.Add(New MailMergeFieldMapping("Violation1Check3", "Violation1Check3"))
        Me.FieldMappings.Add(New MailMergeFieldMapping("Violation2Check3", "Violation2Check3"))
        Me.FieldMappings.Add(New MailMergeFieldMapping("Violation3Check3", "Violation3Check3"))
        Me.FieldMappings.Add(New MailMergeFieldMapping("Violation1Check4", "Violation1Check4"))
        Me.FieldMappings.Add(New MailMergeFieldMapping("Violation2Check4", "Violation2Check4"))
        Me.FieldMappings.Add(New MailMergeFieldMapping("Violation3Check4", "Violation3Check4"))
        ' Here MeetingTime is paired with itself, while the meeting report definition pairs it
        ' with MeetingTimeFormatted.
        Me.FieldMappings.Add(New MailMergeFieldMapping("MeetingDate", "MeetingDate"))
        Me.FieldMappings.Add(New MailMergeFieldMapping("MeetingTime", "MeetingTime"))
    End Sub

#End Region

End Class
