' Builds a mail-merge definition for an official notification from one of three kinds of
' participant lists, prints it as a letter or postcard, and creates a health note recording that
' the notice was given. The constructor picks a field-mapping set from the collection's exact
' runtime type: termination, certification due, or pending termination for any other type.
' IsPostcard and IsSpanish are read only in PrintLetter, where together they select one of four
' templates. GetHealthNote first looks up the system note type and subject in local reference
' data, so the codes on the note depend on that lookup.
Imports WIC.Common
Imports WIC.MailMerge
Imports WIC.LocalCache
Imports WIC.Utilities
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS

Public Class OfficalNotificationMergeReport
    Inherits MailMerge.MailMergeReportDefinition

    Private TemplateFileName As String
    Private mIsPostcard As Boolean
    Private mIsSpanish As Boolean
    ''' <summary>
    ''' These four constants are the category and description values searched for in the reference
    ''' dictionary when the note codes are resolved.
    ''' </summary>
    Const SysGenNotesType As String = "System Note"
    Const SysGenNotesText As String = "Official Notification Printed"
    Const NotesSubjectCategory As String = "NOTESUBJECT"
    Const NotesTypeCategory As String = "NOTETYPE"
    ''' <summary>
    ''' The type code falls back to 1 when the lookup does not find exactly one matching type entry.
    ''' </summary>
    Private mSysNoteTypeVal As Int16 = 1
    ''' <summary>
    ''' This stays Nothing until a lookup finds exactly one subject; while it is Nothing,
    ''' GetHealthNote leaves the note's subject and system-note flag unset.
    ''' </summary>
    Private mSysNoteSubjectVal As String = Nothing

    Public Sub New(ByVal Data As BusinessObjectCollection)
        'Set data source
        DataSource = Data
        TemplateFileName = "ON001.doc"
        mIsPostcard = False
        mIsSpanish = False

        'Setup field mappings
        If Data.GetType Is GetType(TerminationNoticeListItems) Then
            AddTerminationFieldMappings()
        ElseIf Data.GetType Is GetType(CertificationDueDetailListItems) Then
            AddCertificationDueFieldMappings()
        Else
            ' Any collection that is neither of the two checked types gets the pending-termination
            ' mappings. A Nothing collection throws at the first GetType call.
            AddPendingTerminationFieldMappings()
        End If
    End Sub

    Public Property IsPostcard() As Boolean
        Get
            Return mIsPostcard
        End Get
        Set(ByVal Value As Boolean)
            mIsPostcard = Value
        End Set
    End Property


    Public Property IsSpanish() As Boolean
        Get
            Return mIsSpanish
        End Get
        Set(ByVal Value As Boolean)
            mIsSpanish = Value
        End Set
    End Property

    ''' <summary>
    ''' Pending-termination items supply the participant address through Address, City, State and
    ''' Zip, and the date through a property without a time part.
    ''' </summary>
    Private Sub AddPendingTerminationFieldMappings()

        Me.FieldMappings.Add(New MailMergeFieldMapping("FirstName", "FirstName"))
        Me.FieldMappings.Add(New MailMergeFieldMapping("LastName", "LastName"))
        Me.FieldMappings.Add(New MailMergeFieldMapping("AddressLine1", "Address"))
        Me.FieldMappings.Add(New MailMergeFieldMapping("AddressLine2", "Address"))
        Me.FieldMappings.Add(New MailMergeFieldMapping("LetterDate", "LetterDate"))
        Me.FieldMappings.Add(New MailMergeFieldMapping("City", "City"))
        Me.FieldMappings.Add(New MailMergeFieldMapping("ST", "State"))
        Me.FieldMappings.Add(New MailMergeFieldMapping("ZipCode", "Zip"))
        Me.FieldMappings.Add(New MailMergeFieldMapping("StateWicId", "StateWicId"))
        Me.FieldMappings.Add(New MailMergeFieldMapping("IneligibleDate", "PendingTerminationDateWithoutTime"))
        Me.FieldMappings.Add(New MailMergeFieldMapping("Reason", "PendingTerminationReason"))
        Me.FieldMappings.Add(New MailMergeFieldMapping("ClinicName", "AgencyName"))
        Me.FieldMappings.Add(New MailMergeFieldMapping("ClinicAddressLine1", "AgencyAddress"))
        Me.FieldMappings.Add(New MailMergeFieldMapping("ClinicAddressLine2", "AgencyAddress"))
        Me.FieldMappings.Add(New MailMergeFieldMapping("ClinicCity", "AgencyCity"))
        Me.FieldMappings.Add(New MailMergeFieldMapping("ClinicST", "AgencyState"))
        Me.FieldMappings.Add(New MailMergeFieldMapping("ClinicZipCode", "AgencyZip"))
        Me.FieldMappings.Add(New MailMergeFieldMapping("ClinicTelephone", "AgencyTelephone"))

    End Sub

    ''' <summary>
    ''' Termination items use the mailing address properties, and the clinic telephone slot takes
    ''' the fair hearing officer's number.
    ''' </summary>
    Private Sub AddTerminationFieldMappings()

        Me.FieldMappings.Add(New MailMergeFieldMapping("FirstName", "FirstName"))
        Me.FieldMappings.Add(New MailMergeFieldMapping("LastName", "LastName"))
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
        Me.FieldMappings.Add(New MailMergeFieldMapping("ClinicTelephone", "FairHearingOfficerTelephone"))

    End Sub

    ''' <summary>
    ''' For certification-due items, the IneligibleDate slot shows the current certification end
    ''' date, and the clinic name comes from ClinicName rather than AgencyName.
    ''' </summary>
    Private Sub AddCertificationDueFieldMappings()

        Me.FieldMappings.Add(New MailMergeFieldMapping("FirstName", "FirstName"))
        Me.FieldMappings.Add(New MailMergeFieldMapping("LastName", "LastName"))
        Me.FieldMappings.Add(New MailMergeFieldMapping("AddressLine1", "Address"))
        Me.FieldMappings.Add(New MailMergeFieldMapping("AddressLine2", "Address"))
        Me.FieldMappings.Add(New MailMergeFieldMapping("LetterDate", "LetterDate"))
        Me.FieldMappings.Add(New MailMergeFieldMapping("City", "City"))
        Me.FieldMappings.Add(New MailMergeFieldMapping("ST", "State"))
        Me.FieldMappings.Add(New MailMergeFieldMapping("ZipCode", "Zip"))
        Me.FieldMappings.Add(New MailMergeFieldMapping("StateWicId", "StateWicId"))
        Me.FieldMappings.Add(New MailMergeFieldMapping("IneligibleDate", "CurrentCertEndDate"))
        Me.FieldMappings.Add(New MailMergeFieldMapping("Reason", "PendingTerminationReason"))
        Me.FieldMappings.Add(New MailMergeFieldMapping("ClinicName", "ClinicName"))
        Me.FieldMappings.Add(New MailMergeFieldMapping("ClinicAddressLine1", "AgencyAddress"))
        Me.FieldMappings.Add(New MailMergeFieldMapping("ClinicAddressLine2", "AgencyAddress"))
        Me.FieldMappings.Add(New MailMergeFieldMapping("ClinicCity", "AgencyCity"))
        Me.FieldMappings.Add(New MailMergeFieldMapping("ClinicST", "AgencyState"))
        Me.FieldMappings.Add(New MailMergeFieldMapping("ClinicZipCode", "AgencyZip"))
        Me.FieldMappings.Add(New MailMergeFieldMapping("ClinicTelephone", "AgencyTelephone"))

    End Sub


    Public Sub PrintLetter(ByVal PrinterName As String, ByVal TrayNumber As Int32, ByVal StartUpPath As String)

        Dim mm As New MailMerge.MailMergeEngine()
        Dim sdata As SessionSettings = SessionSettings.Load()

        mm.PrinterName = PrinterName
        mm.PrinterTrayID = TrayNumber
        mm.SaveOuptut = False
        mm.OutputPath = Common.Utilities.GetDocumentsPath()
        mm.TemplatePath = StartUpPath + "\..\Templates\"
        mm.OutputFilenameProperty = "OutputFileName"
        mm.DocumentFilenameProperty = "TemplateFileName"


        ' The two flags map to four templates: postcard in Spanish ON004, letter in Spanish ON003,
        ' postcard in English ON002, and letter in English ON001.
        If mIsPostcard And mIsSpanish Then
            TemplateFileName = "ON004.doc"
        ElseIf mIsPostcard = False And mIsSpanish Then
            TemplateFileName = "ON003.doc"
        ElseIf mIsPostcard And mIsSpanish = False Then
            TemplateFileName = "ON002.doc"
        ElseIf mIsPostcard = False And mIsSpanish = False Then
            TemplateFileName = "ON001.doc"
        Else
            TemplateFileName = "ON001.doc"
        End If
        mm.DocumentFilename = TemplateFileName


        'Create the report
        mm.CreateReport(Me)

        mm = Nothing

    End Sub


    ''' <summary>
    ''' Returns a new note that has not been saved. For user "clerk1" the text reads "Official
    ''' Notification given " followed by today's date as MM/dd/yyyy and " by clerk1".
    ''' </summary>
    Public Function GetHealthNote(ByVal GivenWicID As String, ByVal GivenUser As String) As HealthNote
        Dim mHealthNote As New HealthNote()
        ' This must run before the fields are read. Because the fields live on the instance, a
        ' later lookup that finds no single match leaves the values from an earlier call in place.
        GetSystemNoteTypeSujectValues()
        mHealthNote.Text = "Official Notification given " + Today().ToString("MM/dd/yyyy") + " by " + GivenUser
        ' The Int16 is widened and then turned into text, so a type value of 7 becomes "7".
        mHealthNote.TypeCode = CStr(CInt(mSysNoteTypeVal))
        If mSysNoteSubjectVal IsNot Nothing Then
            mHealthNote.NoteSubjectID = mSysNoteSubjectVal
            mHealthNote.IsSystemNote = True
        End If
        mHealthNote.ApplicationAreaCode = CStr(1)
        mHealthNote.IsProtected = False
        mHealthNote.UpdateRecordCode = "N"
        mHealthNote.CreateUserId = GivenUser
        ' CreateDate holds the full current time, while the note text carries only the date.
        mHealthNote.CreateDate = Now
        mHealthNote.StateWicId = GivenWicID
        Return mHealthNote
    End Function

    ''' <summary>
    ''' Loads the whole reference dictionary into refItems, then runs two separate in-memory
    ''' searches on it: one for the note type and one for the note subject.
    ''' </summary>
    Private Sub GetSystemNoteTypeSujectValues()
        Dim refData As New LocalReferenceData()
        Dim refItems, refTypeItems, refSubjectItems As New ReferenceDictionaryItems
        Dim filters As New Filters


        Try
            refData.GetData(LocalReferenceData.TableEnum.ReferenceDictionary, _
                            Utilities.Mapping.ReferenceDictionaryItemMapping.GetMappings(), _
                            refItems, Nothing, False)

            filters.Add(New Filter("CATEGORY", OperatorType.Equal, NotesTypeCategory), ComparerType.And)
            filters.Add(New Filter("DESCRIPTION", OperatorType.Equal, SysGenNotesType), ComparerType.And)
            refTypeItems = CType(refItems.Search(filters), ReferenceDictionaryItems)

            filters = Nothing
            ' A fresh Filters object keeps the type criteria out of the subject search; otherwise
            ' both CATEGORY conditions would be ANDed into the same search.
            filters = New Filters
            filters.Add(New Filter("CATEGORY", OperatorType.Equal, NotesSubjectCategory), ComparerType.And)
            filters.Add(New Filter("DESCRIPTION", OperatorType.Equal, SysGenNotesText), ComparerType.And)
            refSubjectItems = CType(refItems.Search(filters), ReferenceDictionaryItems)

            ' Exactly one match is required, so zero or several matches keep the previous values.
            ' ExternalId must convert to Int16; "7" gives 7, while text or an out-of-range number
            ' throws and reaches the catch below.
            If refTypeItems.Count > 0 AndAlso refTypeItems.Count = 1 Then mSysNoteTypeVal = CShort(refTypeItems.Item(0).ExternalId)
            If refSubjectItems.Count > 0 AndAlso refSubjectItems.Count = 1 Then mSysNoteSubjectVal = refSubjectItems.Item(0).ExternalId

        Catch ex As Exception
            Throw ex
        Finally
            refData = Nothing
            refItems = Nothing
            refTypeItems = Nothing
            refSubjectItems = Nothing
            filters = Nothing
        End Try
    End Sub

End Class
