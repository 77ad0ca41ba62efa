' Builds a mail-merge definition for a letter from a collection of termination notice items and
' prints it through the mail-merge engine. The constructor stores the collection as the data
' source and maps each template merge field to a property of the items. IsSpanish may be set at
' any time before PrintLetter, because the template file is chosen only when printing. Only a
' TerminationNoticeListItems collection is accepted; any other collection makes the constructor
' throw.
Imports WIC.Common
Imports WIC.MailMerge
Imports DRALENIA.BPDS

Public Class NotificationForMotherOfInfantReceivingMoreThanMaxAmountOfFormulaMergeReport
    Inherits MailMerge.MailMergeReportDefinition

    Dim TemplateFileName As String

    Private mIsSpanish As Boolean

    Public Sub New(ByVal Data As BusinessObjectCollection)

        'Set data source
        DataSource = Data
        TemplateFileName = "MTM001.doc"
        mIsSpanish = False


        'Setup field mappings
        If Data.GetType Is GetType(TerminationNoticeListItems) Then
            AddTerminationFieldMappings()
        Else
            Throw New System.Exception("Unknown Data in the NotificationForMotherOfInfantReceivingMoreThanMaxAmountOfFormula Merge Report")
        End If

    End Sub

    Public Property IsSpanish() As Boolean
        Get
            Return mIsSpanish
        End Get
        Set(ByVal Value As Boolean)
            mIsSpanish = Value
        End Set
    End Property

    Private Sub AddTerminationFieldMappings()

        Me.FieldMappings.Add(New MailMergeFieldMapping("FirstName", "FirstName"))
        Me.FieldMappings.Add(New MailMergeFieldMapping("LastName", "LastName"))
        ' Both address-line merge fields read the same MailAddress property, so the template
        ' receives the same value in each.
        Me.FieldMappings.Add(New MailMergeFieldMapping("AddressLine1", "MailAddress"))
        Me.FieldMappings.Add(New MailMergeFieldMapping("AddressLine2", "MailAddress"))
        Me.FieldMappings.Add(New MailMergeFieldMapping("LetterDate", "LetterDate"))
        Me.FieldMappings.Add(New MailMergeFieldMapping("City", "MailCity"))
        Me.FieldMappings.Add(New MailMergeFieldMapping("ST", "MailState"))
        Me.FieldMappings.Add(New MailMergeFieldMapping("ZipCode", "MailZip"))
        Me.FieldMappings.Add(New MailMergeFieldMapping("StateWicId", "StateWicId"))
        Me.FieldMappings.Add(New MailMergeFieldMapping("IneligibleDate", "TerminationDate"))
        Me.FieldMappings.Add(New MailMergeFieldMapping("Reason", "TerminationReason"))
        Me.FieldMappings.Add(New MailMergeFieldMapping("ClinicName", "AgencyName"))
        Me.FieldMappings.Add(New MailMergeFieldMapping("ClinicAddressLine1", "AgencyAddress"))
        Me.FieldMappings.Add(New MailMergeFieldMapping("ClinicAddressLine2", "AgencyAddress"))
        Me.FieldMappings.Add(New MailMergeFieldMapping("ClinicCity", "AgencyCity"))
        Me.FieldMappings.Add(New MailMergeFieldMapping("ClinicST", "AgencyState"))
        Me.FieldMappings.Add(New MailMergeFieldMapping("ClinicZipCode", "AgencyZipCode"))
        ' The clinic telephone slot is filled from the fair hearing officer's number, not from an
        ' agency telephone property.
        Me.FieldMappings.Add(New MailMergeFieldMapping("ClinicTelephone", "FairHearingOfficerTelephone"))

    End Sub

    Public Sub PrintLetter(ByVal PrinterName As String, ByVal TrayNumber As Int32, ByVal StartUpPath As String)

        Dim mm As New MailMerge.MailMergeEngine()
        Dim sdata As SessionSettings = SessionSettings.Load()

        mm.PrinterName = PrinterName
        mm.PrinterTrayID = TrayNumber
        mm.SaveOuptut = False
        mm.OutputPath = sdata.VendorDocumentsFolder
        ' The path is relative to the startup folder's parent, so "C:\App\bin" gives
        ' "C:\App\bin\..\Templates\", a Templates folder beside bin.
        mm.TemplatePath = StartUpPath + "\..\Templates\"
        mm.OutputFilenameProperty = "OutputFileName"
        mm.DocumentFilenameProperty = "TemplateFileName"


        ' The value assigned in the constructor is always replaced here, so the language flag read
        ' at print time decides the template.
        If mIsSpanish Then
            TemplateFileName = "MTM002.doc"
        Else
            TemplateFileName = "MTM001.doc"
        End If
        mm.DocumentFilename = TemplateFileName


        'Create the report
        mm.CreateReport(Me)

        mm = Nothing

    End Sub

End Class
