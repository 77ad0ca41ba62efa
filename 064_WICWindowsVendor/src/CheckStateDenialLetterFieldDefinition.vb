' Builds the field mappings for a letter with up to five denial reasons, five returned checks and
' five PrintedFDTU values. The base constructor stores the data collection and adds the common
' fields. Three numbered groups of five are then appended, and each field is paired with an
' identical second name.
Imports WIC.MailMerge

Public Class CheckStateDenialLetterFieldDefinition

    Inherits CommonMailMergeFieldDefinition

    #Region "Constructors"

    ''' <summary>
    ''' The base constructor takes the data to merge and adds the common fields first. A template
    ''' that refers to a sixth slot in any run has no mapping here.
    ''' </summary>
    Public Sub New(ByVal Data As DRALENIA.BPDS.BusinessObjectCollection)
        MyBase.New(Data)

        Me.FieldMappings.Add(New MailMergeFieldMapping("DenialReason1", "DenialReason1"))
        Me.FieldMappings.Add(New MailMergeFieldMapping("DenialReason2", "DenialReason2"))
        Me.FieldMappings.Add(New MailMergeFieldMapping("DenialReason3", "DenialReason3"))
        Me.FieldMappings.Add(New MailMergeFieldMapping("DenialReason4", "DenialReason4"))
        Me.FieldMappings.Add(New MailMergeFieldMapping("DenialReason5", "DenialReason5"))
        ' Like the denial reasons, each returned check pairs identical names. A field whose two
        ' names must differ needs two different arguments, as the common Userid mapping shows.
        Me.FieldMappings.Add(New MailMergeFieldMapping("ReturnedCheck1", "ReturnedCheck1"))
        Me.FieldMappings.Add(New MailMergeFieldMapping("ReturnedCheck2", "ReturnedCheck2"))
        Me.FieldMappings.Add(New MailMergeFieldMapping("ReturnedCheck3", "ReturnedCheck3"))
        Me.FieldMappings.Add(New MailMergeFieldMapping("ReturnedCheck4", "ReturnedCheck4"))
        Me.FieldMappings.Add(New MailMergeFieldMapping("ReturnedCheck5", "ReturnedCheck5"))
        ' The PrintedFDTU group closes the list, so this constructor adds fifteen mappings on top
        ' of the common ones.
        Me.FieldMappings.Add(New MailMergeFieldMapping("PrintedFDTU1", "PrintedFDTU1"))
        Me.FieldMappings.Add(New MailMergeFieldMapping("PrintedFDTU2", "PrintedFDTU2"))
        Me.FieldMappings.Add(New MailMergeFieldMapping("PrintedFDTU3", "PrintedFDTU3"))
        Me.FieldMappings.Add(New MailMergeFieldMapping("PrintedFDTU4", "PrintedFDTU4"))
        Me.FieldMappings.Add(New MailMergeFieldMapping("PrintedFDTU5", "PrintedFDTU5"))

    End Sub

    #End Region

End Class
