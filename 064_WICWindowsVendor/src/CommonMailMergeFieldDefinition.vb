' Defines the base set of mail merge mappings that the letter and report definitions here build
' on. Both constructors run the parent constructor first and then AddFieldMappings. The
' data-taking constructor stores the collection in DataSource between those two steps. Subclasses
' append their own mappings after this has run.
Imports WIC.MailMerge

Public Class CommonMailMergeFieldDefinition

    Inherits MailMergeReportDefinition

    #Region "Constructors..."

    ''' <summary>
    ''' Used without data, so DataSource is left as the parent constructor sets it. It is also the
    ''' constructor Visual Basic runs implicitly when a subclass constructor makes no MyBase.New
    ''' call.
    ''' </summary>
    Public Sub New()
        MyBase.new()
        AddFieldMappings()
    End Sub


    ''' <summary>
    ''' The collection is assigned before the common mappings are added, and after the parent
    ''' constructor has finished.
    ''' </summary>
    Public Sub New(ByVal Data As DRALENIA.BPDS.BusinessObjectCollection)
        MyBase.new()
        Me.DataSource = Data
        AddFieldMappings()
    End Sub

    #End Region

    #Region "Private functions..."

    'Adds field mappings common to all merge functions.
    Private Sub AddFieldMappings()
        Me.FieldMappings.Add(New MailMergeFieldMapping("Salutation", "Salutation"))
        Me.FieldMappings.Add(New MailMergeFieldMapping("FirstName", "FirstName"))
        Me.FieldMappings.Add(New MailMergeFieldMapping("LastName", "LastName"))
        Me.FieldMappings.Add(New MailMergeFieldMapping("AddressLine1", "AddressLine1"))
        Me.FieldMappings.Add(New MailMergeFieldMapping("AddressLine2", "AddressLine2"))
        Me.FieldMappings.Add(New MailMergeFieldMapping("Vendor", "Vendor"))
        Me.FieldMappings.Add(New MailMergeFieldMapping("LetterDate", "LetterDate"))
        Me.FieldMappings.Add(New MailMergeFieldMapping("City", "City"))
        Me.FieldMappings.Add(New MailMergeFieldMapping("ST", "ST"))
        Me.FieldMappings.Add(New MailMergeFieldMapping("ZipCode", "ZipCode"))
        ' This is one of two common mappings whose names differ: Userid is paired with User.
        Me.FieldMappings.Add(New MailMergeFieldMapping("Userid", "User"))
        Me.FieldMappings.Add(New MailMergeFieldMapping("Title", "Title"))
        ' Date reuses LetterDate, the same second name the LetterDate mapping uses, so two
        ' mappings share it.
        Me.FieldMappings.Add(New MailMergeFieldMapping("Date", "LetterDate"))
        Me.FieldMappings.Add(New MailMergeFieldMapping("Person", "Person"))
        Me.FieldMappings.Add(New MailMergeFieldMapping("WicContactEmail", "WicContactEmail"))
        Me.FieldMappings.Add(New MailMergeFieldMapping("FaxNumber", "FaxNumber"))
        Me.FieldMappings.Add(New MailMergeFieldMapping("VendorId", "VendorId"))
    End Sub

    #End Region

End Class
