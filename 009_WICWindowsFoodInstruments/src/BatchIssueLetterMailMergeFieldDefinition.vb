Imports WIC.MailMerge
Imports DRALENIA.BPDS

''' <summary>
''' This class holds the definition of the mail-merge fields for the Batch Issue Letter
''' </summary>
''' <remarks>
''' All maintenance of the mail-merge fields for the Batch Issue Letter report is implemented here. 
''' The "Batch Issue Letter" report is implemented in the Windows.Foodinstruments.Benefits class
''' </remarks>
Public Class BatchIssueLetterMailMergeFieldDefinition
    Inherits MailMerge.MailMergeReportDefinition

#Region "Constructor"
    ''' <summary>
    ''' Instantiates an object of class BatchIssueLetterMailMergeFieldDefinition and 
    ''' populates the definition of the fields with the mail-merge fields and their values
    ''' </summary>
    Public Sub New()
        ' Only the field mappings are registered here; DataSource is left unassigned by this
        ' constructor.
        AddFieldMappings()
    End Sub

    ''' <summary>
    ''' Instantiates an object of class BatchIssueLetterMailMergeFieldDefinition and 
    ''' populates the definition of the fields with the mail-merge fields and their values
    ''' </summary>
    Public Sub New(ByVal Data As BusinessObjectCollection)
        Me.DataSource = Data
        AddFieldMappings()
    End Sub
#End Region

#Region "Methods"
    ''' <summary>
    ''' Add the Table mappings of the Crystal Report with the WIC table field names in XSD
    ''' </summary>
    ''' <remarks>
    ''' Add the Table mappings of the Crystal Report with the WIC table field names in XSD
    ''' </remarks>
    Private Sub AddFieldMappings()
        ' Both names in every mapping are identical, so renaming a field on either side means this
        ' list must change to match.
        Me.FieldMappings.Add(New MailMergeFieldMapping("BatchIssueID", "BatchIssueID"))
        Me.FieldMappings.Add(New MailMergeFieldMapping("ClinicName", "ClinicName"))
        Me.FieldMappings.Add(New MailMergeFieldMapping("ClinicMailingAddress", "ClinicMailingAddress"))
        Me.FieldMappings.Add(New MailMergeFieldMapping("HouseholdMailingAddress", "HouseholdMailingAddress"))
        Me.FieldMappings.Add(New MailMergeFieldMapping("AuthRepName", "AuthRepName"))
        Me.FieldMappings.Add(New MailMergeFieldMapping("AltRep1Name", "AltRep1Name"))
        Me.FieldMappings.Add(New MailMergeFieldMapping("AltRep2Name", "AltRep2Name"))
        Me.FieldMappings.Add(New MailMergeFieldMapping("BenefitSerialNumbers", "BenefitSerialNumbers"))
        Me.FieldMappings.Add(New MailMergeFieldMapping("AgencyName", "AgencyName"))
        Me.FieldMappings.Add(New MailMergeFieldMapping("IssueDate", "IssueDate"))
    End Sub
#End Region
End Class
