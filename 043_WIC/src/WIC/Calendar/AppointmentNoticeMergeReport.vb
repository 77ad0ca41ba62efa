' Produces appointment notices for a collection of appointment list items, either as mail-merged
' printed documents or as plain-text emails. The constructor stores the data and, only for an
' exact AppointmentListItems collection, registers the template-to-property field mappings.
' PrintLetter picks one of eight Word templates from the postcard, Spanish and appointment-type
' settings and hands this object to the merge engine. SendEmails instead fills placeholders in one
' of two text templates for each appointment, sends through the shared EMailSendor, and returns a
' list describing failed sends.
Option Strict On
Option Explicit On
Imports WIC.Common
Imports WIC.MailMerge
Imports System.IO
Imports System.Text

Namespace WIC.Calendar
    Public Class AppointmentNoticeMergeReport
        Inherits MailMergeReportDefinition
        ''' <summary>
        ''' QueuedNotice and Missed are aliases with the same values as ScheduledAppointment (2) and
        ''' MissedAppointment (1), so a check against MissedAppointment also matches Missed; every
        ''' other value, including 0 for an unset type, selects the non-missed templates.
        ''' </summary>
        Enum AppointmentNoticeMergeType
            MissedAppointment = 1
            ScheduledAppointment = 2
            QueuedNotice = ScheduledAppointment
            Missed = MissedAppointment
        End Enum

        ''' <summary>
        ''' PrintLetter overwrites this on every call before handing it to the engine, so the
        ''' initial value is not what gets printed.
        ''' </summary>
        Private TemplateFileName As String = "MAN001.doc"
        Private mIsPostcard As Boolean = False
        Private mIsSpanish As Boolean = False
        Private mType As AppointmentNoticeMergeType
        Private mSMTPServer As String

        ''' <summary>
        ''' Compared with each appointment's LanguagePreferred in SendEmails; only an exact match
        ''' with Spanish changes which text template is used.
        ''' </summary>
        Const Spanish As String = "A"
        Const English As String = "3"

        ''' <summary>
        ''' Field mappings are added only when the runtime type is exactly AppointmentListItems; a
        ''' subclass or any other collection is stored without mappings. SendEmails casts DataSource
        ''' to AppointmentListItems, so it also needs that type.
        ''' </summary>
        Public Sub New(ByVal Data As DRALENIA.BPDS.BusinessObjectCollection)
            DataSource = Data
            If (Data.GetType Is GetType(AppointmentListItems)) Then
                AddFieldMappings()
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

        Public Property AppointmentType() As AppointmentNoticeMergeType
            Get
                Return mType
            End Get
            Set(ByVal Value As AppointmentNoticeMergeType)
                mType = Value
            End Set
        End Property

        Public Property SMTPServer() As String
            Get
                Return mSMTPServer
            End Get
            Set(ByVal Value As String)
                mSMTPServer = Value
            End Set
        End Property

        ''' <summary>
        ''' Maps merge field names (left) to item property names (right). Both address-line fields
        ''' map to the same single address property, for the member and for the clinic alike, so
        ''' both template lines receive the same value.
        ''' </summary>
        Private Sub AddFieldMappings()
            FieldMappings.Add(New MailMergeFieldMapping("FirstName", "FirstName"))
            FieldMappings.Add(New MailMergeFieldMapping("LastName", "LastName"))
            FieldMappings.Add(New MailMergeFieldMapping("AddressLine1", "MemberAddress"))
            FieldMappings.Add(New MailMergeFieldMapping("AddressLine2", "MemberAddress"))
            FieldMappings.Add(New MailMergeFieldMapping("City", "MemberCity"))
            FieldMappings.Add(New MailMergeFieldMapping("ST", "MemberState"))
            FieldMappings.Add(New MailMergeFieldMapping("ZipCode", "MemberZip"))
            FieldMappings.Add(New MailMergeFieldMapping("LetterDate", "LetterDateStr"))
            FieldMappings.Add(New MailMergeFieldMapping("StateWicId", "StateWicId"))
            FieldMappings.Add(New MailMergeFieldMapping("AppointmentDate", "AppointmentDateStr"))
            FieldMappings.Add(New MailMergeFieldMapping("AppointmentTime", "AppointmentTime"))
            FieldMappings.Add(New MailMergeFieldMapping("AppointmentDescription", "TypeDescription"))
            FieldMappings.Add(New MailMergeFieldMapping("ClinicName", "ClinicName"))
            FieldMappings.Add(New MailMergeFieldMapping("ClinicAddressLine1", "AgencyAddress"))
            FieldMappings.Add(New MailMergeFieldMapping("ClinicAddressLine2", "AgencyAddress"))
            FieldMappings.Add(New MailMergeFieldMapping("ClinicCity", "AgencyCity"))
            FieldMappings.Add(New MailMergeFieldMapping("ClinicST", "AgencyState"))
            FieldMappings.Add(New MailMergeFieldMapping("ClinicZipCode", "AgencyZip"))
            FieldMappings.Add(New MailMergeFieldMapping("ClinicTelephone", "Telephone"))
        End Sub

        Public Sub PrintLetter(ByVal PrinterName As String, ByVal TrayNumber As Integer, ByVal StartUpPath As String)
            Dim objMailMerge As New MailMergeEngine
            Dim objSettings As SessionSettings = SessionSettings.Load

            objMailMerge.PrinterName = PrinterName
            objMailMerge.PrinterTrayID = TrayNumber

            objMailMerge.SaveOuptut = False
            objMailMerge.OutputPath = Utilities.GetDocumentsPath()
            ' We need to go above the bin directoy
            objMailMerge.TemplatePath = StartUpPath & "\..\Templates\"
            objMailMerge.OutputFilenameProperty = "OutputFileName"
            objMailMerge.DocumentFilenameProperty = "TemplateFileName"

            ' The template number encodes format and language: 001 English letter, 002 English
            ' postcard, 003 Spanish letter, 004 Spanish postcard. The MAN prefix is used for
            ' missed appointments and AN for everything else; for example, a Spanish postcard for
            ' a scheduled appointment gives AN004.doc.
            If (mIsPostcard And mIsSpanish) Then
                If mType = AppointmentNoticeMergeType.MissedAppointment Then
                    TemplateFileName = "MAN004.doc"
                Else
                    TemplateFileName = "AN004.doc"
                End If
            ElseIf (Not mIsPostcard And mIsSpanish) Then
                If mType = AppointmentNoticeMergeType.MissedAppointment Then
                    TemplateFileName = "MAN003.doc"
                Else
                    TemplateFileName = "AN003.doc"
                End If
            ElseIf (mIsPostcard And Not mIsSpanish) Then
                If mType = AppointmentNoticeMergeType.MissedAppointment Then
                    TemplateFileName = "MAN002.doc"
                Else
                    TemplateFileName = "AN002.doc"
                End If
            ElseIf mType = AppointmentNoticeMergeType.MissedAppointment Then
                TemplateFileName = "MAN001.doc"
            Else
                TemplateFileName = "AN001.doc"
            End If

            objMailMerge.DocumentFilename = TemplateFileName

            ' The engine receives this object itself, which carries the data source and any field
            ' mappings added in the constructor.
            objMailMerge.CreateReport(Me)
            objMailMerge = Nothing
        End Sub

        Public Function SendEmails(ByVal StartUpPath As String) As ArrayList
            Dim objStr As StreamReader
            Dim sbMail As New StringBuilder
            Dim sbSpanish As New StringBuilder
            Dim sbTemplate As New StringBuilder
            Dim ErrorList As New ArrayList
            Dim AppointmentList As AppointmentListItems
            Dim Appointment As AppointmentListItem
            Dim sTime As String
            Dim TimeValue As Integer
            Dim TemplateDirectory As String
            Dim Value As String

            Try
                TemplateDirectory = StartUpPath & "\..\Templates\"
                ' AN006 is decoded as UTF-7, while AN005 below uses the StreamReader default
                ' (UTF-8 with byte-order-mark detection). Each file must be saved in the matching
                ' encoding for accented text to come through intact.
                objStr = New StreamReader(TemplateDirectory & "AN006.txt", System.Text.Encoding.UTF7)
                sbTemplate.Append(objStr.ReadToEnd)
                objStr.Close()
                objStr = Nothing

                objStr = New StreamReader(TemplateDirectory & "AN005.txt")
                sbSpanish.Append(objStr.ReadToEnd)
                objStr.Close()
                objStr = Nothing

                AppointmentList = CType(Me.DataSource, AppointmentListItems)
                EMailSendor.ExchangeServerName = mSMTPServer
                For Each Appointment In AppointmentList
                    sbMail = New StringBuilder
                    ' A preference equal to the Spanish constant gets the AN006 text; every other
                    ' value, including the English constant, gets the AN005 text.
                    If Appointment.LanguagePreferred = Spanish Then
                        sbMail.Append(sbTemplate.ToString)
                    Else
                        sbMail.Append(sbSpanish.ToString)
                    End If

                    ' StringBuilder.Replace is case-sensitive, so placeholders in the text files
                    ' must match these spellings exactly, for example {ClinicZIPCode} and
                    ' {StateWicID}. Any placeholder not replaced here stays in the mail as literal
                    ' text.
                    sbMail.Replace("{ClinicName}", Appointment.ClinicName)
                    sbMail.Replace("{ClinicAddressLine1}", Appointment.AgencyAddress)
                    sbMail.Replace("{ClinicCity}", Appointment.AgencyCity)
                    sbMail.Replace("{ClinicST}", Appointment.AgencyState)
                    sbMail.Replace("{ClinicZIPCode}", Appointment.AgencyZip)
                    sbMail.Replace("{ClinicTelephone}", Utilities.FormatPhone(Appointment.Telephone))
                    sbMail.Replace("{FirstName}", Appointment.FirstName)
                    sbMail.Replace("{LastName}", Appointment.LastName)
                    sbMail.Replace("{StateWicID}", Appointment.StateWicId)
                    sbMail.Replace("{AddressLine1}", Appointment.MemberAddress)
                    sbMail.Replace("{City}", Appointment.MemberCity)
                    sbMail.Replace("{ST}", Appointment.MemberState)
                    sbMail.Replace("{AppointmentDescription}", Appointment.TypeDescription)

                    sTime = Appointment.AppointmentTime.Trim

                    ' AppointmentTime is read as a 24-hour HHMM or HMM string. With four
                    ' characters, 1430 becomes 2:30 PM, 1200 becomes 12:00 PM and 0930 becomes
                    ' 9:30 AM. Three characters are always treated as morning, so 930 becomes
                    ' 09:30 AM. Any other length is inserted as given, and non-digit hours make
                    ' Convert.ToInt32 throw, which ends the whole run.
                    If (sTime.Length = 4) Then
                        TimeValue = Convert.ToInt32(sTime.Substring(0, 2))

                        If (TimeValue >= 12) Then
                            If (TimeValue > 12) Then
                                TimeValue = TimeValue - 12
                            End If
                            sTime = TimeValue.ToString & ":" & sTime.Substring(2, 2) & " PM"
                        Else
                            sTime = TimeValue.ToString & ":" & sTime.Substring(2, 2) & " AM"
                        End If
                    ElseIf (sTime.Length = 3) Then
                        sTime = "0" & sTime.Substring(0, 1) & ":" & sTime.Substring(1, 2) & " AM"
                    End If

                    sbMail.Replace("{AppointmentTime}", sTime)

                    ' A ZIP code longer than five characters gets a hyphen after the fifth, so
                    ' 123456789 becomes 12345-6789; shorter values pass through unchanged.
                    Value = Appointment.MemberZip
                    If (Value.Length > 5) Then
                        Value = Value.Substring(0, 5) & "-" & Value.Substring(5)
                    End If

                    sbMail.Replace("{ZIPCode}", Value)
                    ' The letter date is the current date on the sending machine, and the
                    ' appointment date adds the weekday; both month and day names follow the
                    ' current culture.
                    sbMail.Replace("{LetterDate}", Date.Now.ToString("MMMM dd, yyyy"))
                    sbMail.Replace("{AppointmentDate}", Appointment.AppointmentDate.ToString("dddd, MMMM dd, yyyy"))

                    ' An appointment whose clinic has no email address is skipped entirely: it is
                    ' neither sent nor reported.
                    If Appointment.ClinicEmail = "" Then
                        'No Clinic Email Address
                        'Ignore Sending Don't Add to the Error List
                    Else
                        ' EMailSendor is used through shared members. The server name set before
                        ' the loop applies to every send, and Success is read right after this
                        ' call to judge it.
                        EMailSendor.SendMail(Appointment.ClinicEmail, _
                                               Appointment.MemberEmail, _
                                               "", _
                                               "", _
                                               "Appointment Reminder", _
                                               sbMail.ToString, _
                                               EMailPriorityTypeEnum.High, _
                                               "")

                        ' A failed send adds the addresses that fail validation. If both
                        ' addresses are valid, the member entry is added.
                        If Not EMailSendor.Success Then
                            If Not Utilities.IsEmailAddressValid(Appointment.ClinicEmail) Then
                                ErrorList.Add(Appointment.ClinicEmail & ",Clinic")
                            End If
                            ' A failed send with an invalid clinic address and a valid member
                            ' address reports only the clinic; one with both addresses invalid
                            ' reports both. Each entry is comma-separated: the address, then
                            ' either Clinic or the StateWicId.
                            If Not Utilities.IsEmailAddressValid(Appointment.MemberEmail) OrElse Utilities.IsEmailAddressValid(Appointment.ClinicEmail) Then
                                ErrorList.Add(Appointment.MemberEmail & "," & Appointment.StateWicId)
                            End If
                        End If
                    End If
                Next
                ' An empty list means every attempted send succeeded or was skipped for lacking a
                ' clinic address.
                Return ErrorList
            Catch ex As Exception
                ' Any exception, such as a missing template file or a bad time, aborts the
                ' remaining appointments, and the entries gathered so far are not returned.
                Throw (ex)
            Finally
                objStr = Nothing
                sbMail = Nothing
                sbSpanish = Nothing
                sbTemplate = Nothing
            End Try

        End Function
    End Class
End Namespace
