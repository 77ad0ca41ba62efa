' Builds custom mail-merge letters for vendors from a Word template the user picks. The caller
' supplies the MailMergeItems, each of which is delivered by e-mail, fax or print. On OK, the form
' checks the description, the template path and each delivery channel, and writes delivery details
' into the items. It then copies the template to a temporary DOCX and starts the background
' MailMergeDocumentGenerator. The generator's events drive the rest of the run: they check
' template fields, map an address block, fetch merge data by vendor and corporate-parent IDs,
' collect mailing-label rows, submit e-mail and fax jobs, and record letters sent. At the end they
' show a summary and delete the temporary file. PrintLabels, SubmittedItems and SavedIDs hold
' per-run state and are cleared at the start of every OK.
Imports System.Windows.Forms
Imports Wic.Vendor
Imports Wic.Utilities
Imports Wic.Common
Imports Wic.Shared.Settings
Imports Wic.Security
Imports Wic.Windows.Common
Imports System.Threading
Imports System.Collections.Generic
Imports System.Text.RegularExpressions
Imports WIC.MailMerge
Imports WIC.OpenXml

''' <summary>
''' Dialog whose caller must set MailMergeItems, and may set ParentOccurence, before showing it. It
''' closes with DialogResult.OK once processing completes, or with Cancel when the user backs out.
''' </summary>
Public Class frmVendorLetterGenerationCustom
    Inherits DRALENIA.BPDS.Windows.Forms.Form

#Region "  Class Member Declarations  "

    Private mSelectedVendorLetterId As Integer
    ''' <summary>
    ''' Read back through SelectedVendorLetterText; set to "Custom Mail Merge" each time OK starts a
    ''' run.
    ''' </summary>
    Private mSelectedVendorLetterText As String
    Private mDescription As String
    ''' <summary>
    ''' Supplied by the caller. Each item's Medium.ReceiptMode chooses e-mail, fax or print
    ''' delivery, and VerifyCustomMailMerge writes sender, server, printer and content details into
    ''' these same items.
    ''' </summary>
    Private mMailMergeItems As MailMergeItems
    ''' <summary>
    ''' Recipient rows gathered from AddedMailingRecipient for mailing labels. Cleared on each OK,
    ''' and again in BeforeProcessData when the user does not ask for labels.
    ''' </summary>
    Private mPrintLabels As VendorLetterItems
    ''' <summary>
    ''' Declared WithEvents so the Handles clauses below bind to whichever generator instance is
    ''' assigned here; the DocumentGenerator property creates it on first use.
    ''' </summary>
    Private WithEvents mDocumentGenerator As MailMergeDocumentGenerator
    Private mScheduleDate As Date
    Private mParentOccurence As Occurence
    ''' <summary>
    ''' Cleared at the start of each OK and again before data retrieval.
    ''' </summary>
    Private mSubmittedItems As MailMergeItems
    ''' <summary>
    ''' Vendor IDs already handled by SaveEvent in the current run, so each vendor gets at most one
    ''' letters-sent record per run.
    ''' </summary>
    Private mSavedIDs As List(Of String)

#End Region

#Region "Constructors"
    ''' <summary>
    ''' The icon is cloned so the form holds its own copy; a Nothing icon gives Nothing through the
    ''' ?. operator.
    ''' </summary>
    Public Sub New(ByVal Icon As System.Drawing.Icon, ByVal TitleText As String)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.Icon = CType(Icon?.Clone(), System.Drawing.Icon)
        Me.Text = TitleText

    End Sub
#End Region

#Region " Private Properties "

    Private ReadOnly Property CurrentStaffMember() As IStaffMember
        Get
            Return WIC.Shared.Security.ApplicationManager.CurrentStaffMember
        End Get
    End Property

#End Region

#Region " Public Properties "

    Public ReadOnly Property SelectedVendorLetterText() As String
        Get
            Return mSelectedVendorLetterText
        End Get
    End Property

    Public ReadOnly Property Description() As String
        Get
            Return mDescription
        End Get
    End Property

    ''' <summary>
    ''' Must be set before OK is pressed. VerifyCustomMailMerge enumerates it, and a Nothing
    ''' collection makes that enumeration fail; Verify turns the failure into a broken rule.
    ''' </summary>
    Public Property MailMergeItems() As MailMergeItems
        Get
            Return mMailMergeItems
        End Get
        Set(ByVal Value As MailMergeItems)
            mMailMergeItems = Value
        End Set
    End Property

    ''' <summary>
    ''' Created lazily so the label list is never Nothing when events add to it or read its Count.
    ''' </summary>
    Private ReadOnly Property PrintLabels() As VendorLetterItems
        Get
            If mPrintLabels Is Nothing Then
                mPrintLabels = New VendorLetterItems
            End If
            Return mPrintLabels
        End Get
    End Property

    Private Property ScheduleDate() As Date
        Get
            Return mScheduleDate
        End Get
        Set(ByVal Value As Date)
            mScheduleDate = Value
        End Set
    End Property

    ''' <summary>
    ''' The first read creates the generator and stores it in the WithEvents field, which also hooks
    ''' up every mDocumentGenerator handler. The same instance is reused for every run of this form.
    ''' </summary>
    Private ReadOnly Property DocumentGenerator() As MailMergeDocumentGenerator
        Get
            If mDocumentGenerator Is Nothing Then
                mDocumentGenerator = New MailMergeDocumentGenerator()
            End If
            Return mDocumentGenerator
        End Get
    End Property

    Public Property ParentOccurence() As Occurence
        Get
            Return mParentOccurence
        End Get
        Set(ByVal value As Occurence)
            mParentOccurence = value
        End Set
    End Property

    ''' <summary>
    ''' Lazily created, like PrintLabels, so Clear can always be called on it.
    ''' </summary>
    Private ReadOnly Property SubmittedItems() As MailMergeItems
        Get
            If mSubmittedItems Is Nothing Then
                mSubmittedItems = New MailMergeItems
            End If
            Return mSubmittedItems
        End Get
    End Property

    ''' <summary>
    ''' Lazily created list of vendor IDs, checked and filled by SaveEvent.
    ''' </summary>
    Private ReadOnly Property SavedIDs() As List(Of String)
        Get
            If mSavedIDs Is Nothing Then
                mSavedIDs = New List(Of String)
            End If

            Return mSavedIDs
        End Get
    End Property

#End Region

#Region " Private Methods "

    ''' <summary>
    ''' Called once from Load. It sets the path pattern on the template box from the business rules
    ''' and keeps the progress controls hidden until the first ProgressChanged event.
    ''' </summary>
    Private Sub Initialize()
        Try
            txtMailMerge.Pattern = WIC.LocalCache.BusinessRules.GetUNCPattern

            lblProgressStatus.Hide()
            ProgressBar1.Hide()

        Catch ex As Exception
            Throw ex
        End Try

    End Sub

    ''' <summary>
    ''' Collects every failed check into one Rules collection and throws a single
    ''' FormVerificationException from Finally, so the user sees all problems at once. An unexpected
    ''' exception is also turned into a rule rather than escaping on its own.
    ''' </summary>
    Private Sub Verify()

        Dim resourceManager As New WIC.Common.ResourceManager
        Dim brokenRules As New DRALENIA.BPDS.Rules
        Dim errorMessage As String

        Try
            ClearHalo()

            If txtDescription.Text.Trim() = String.Empty Then
                errorMessage = String.Format(resourceManager.GetString(10604D), lblDescription.Text)
                brokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Exception, errorMessage, String.Empty, CStr(txtDescription.Tag))
            End If

            ' Path checks stop at the first failure, in this order: empty, missing file, no
            ' extension, wrong extension. For example, an existing "C:\Letters\a.pdf" passes the
            ' first three checks and fails the fourth with ".pdf" in the message.
            If txtMailMerge.Text.Trim() = String.Empty Then
                errorMessage = String.Format(resourceManager.GetString(10604D), lblFilePath.Text)
                brokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Exception, errorMessage, String.Empty, CStr(txtMailMerge.Tag))
            ElseIf Not System.IO.File.Exists(txtMailMerge.Text) Then
                errorMessage = String.Format(resourceManager.GetString(10625D), lblFilePath.Text)
                brokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Exception, errorMessage, String.Empty, CStr(txtMailMerge.Tag))
            ElseIf System.IO.Path.GetExtension(txtMailMerge.Text).Length = 0 Then
                errorMessage = String.Format(resourceManager.GetString(10626D), lblFilePath.Text)
                brokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Exception, errorMessage, String.Empty, CStr(txtMailMerge.Tag))
            ElseIf ("" & System.IO.Path.GetExtension(txtMailMerge.Text)).ToLower() <> ".doc" AndAlso _
                   ("" & System.IO.Path.GetExtension(txtMailMerge.Text)).ToLower() <> ".docx" Then
                errorMessage = String.Format(resourceManager.GetString(10627D), lblFilePath.Text, System.IO.Path.GetExtension(txtMailMerge.Text))
                brokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Exception, errorMessage, String.Empty, CStr(txtMailMerge.Tag))
            End If

            ' Runs even when the description or path checks already failed. Because its final step
            ' writes into the items only while the rule count is zero, earlier failures also stop
            ' the items from being changed.
            VerifyCustomMailMerge(brokenRules)

        Catch ex As Exception
            brokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Exception, ex.Message, String.Empty, String.Empty)
        Finally
            ' Throwing here works because the Catch above has already absorbed any exception, so
            ' nothing else is propagating through Finally.
            If brokenRules.Count > 0 Then
                Throw New DRALENIA.BPDS.FormVerificationException(brokenRules)
            End If
            brokenRules = Nothing
            resourceManager = Nothing
        End Try

    End Sub

    ''' <summary>
    ''' Returns the first printer setting of type ReportPrinter from the current user's saved
    ''' settings. If there is none, it opens the printer-selection dialog once, reloads the settings
    ''' and searches again. It returns Nothing if the user still has no report printer.
    ''' </summary>
    Private Function GetDocumentPrinterSetting() As PrinterSetting

        Dim sm As SettingsManager = Nothing
        Dim userSetting As UserSettings = Nothing
        Try

            sm = New SettingsManager()
            userSetting = sm.GetSettings(CurrentStaffMember.Identity.Name)

            If Not userSetting Is Nothing AndAlso Not userSetting.DefaultSettings Is Nothing AndAlso Not userSetting.DefaultSettings.PrinterSettings Is Nothing Then
                For Each setting As PrinterSetting In userSetting.DefaultSettings.PrinterSettings
                    If setting.PrinterType = PrinterType.ReportPrinter Then
                        Return setting
                    End If
                Next
            End If

            ' Lets the user choose printers interactively; the settings are then read again so the
            ' choice made here is picked up.
            WIC.Windows.Vendor.ContextMenu.SelectPrinters_Click()

            sm = New SettingsManager()
            userSetting = sm.GetSettings(CurrentStaffMember.Identity.Name)

            If Not userSetting Is Nothing AndAlso Not userSetting.DefaultSettings Is Nothing AndAlso Not userSetting.DefaultSettings.PrinterSettings Is Nothing Then
                For Each setting As PrinterSetting In userSetting.DefaultSettings.PrinterSettings
                    If setting.PrinterType = PrinterType.ReportPrinter Then
                        Return setting
                    End If
                Next
            End If

            Return Nothing

        Finally
            sm = Nothing
            userSetting = Nothing
        End Try

    End Function

    ''' <summary>
    ''' Works in three passes. First it flags which media the items use. Then it checks the setup of
    ''' each medium found and adds a rule for every gap. Only when no rule is broken, including
    ''' rules added by Verify, does it write the delivery details into each item.
    ''' </summary>
    Private Sub VerifyCustomMailMerge(ByVal BrokenRules As DRALENIA.BPDS.Rules)

        Dim bEmail As Boolean = False
        Dim bFax As Boolean = False
        Dim bPrint As Boolean = False
        ' Set for e-mail and fax items, the media that need the staff user's profile later.
        Dim bOhPhooey As Boolean = False
        Dim communicationData As CommunicationData = Nothing
        Dim commRequest As CommRequest = Nothing
        Dim faxRequest As CommRequest = Nothing
        Dim pSetting As PrinterSetting = Nothing
        Dim userProfile As UserProfile = Nothing

        Try

            For Each item As MailMergeItem In MailMergeItems
                Select Case item.Medium.ReceiptMode
                    Case MailMergeMedium.ReceiptModeEnum.Email
                        bEmail = True
                        bOhPhooey = True
                    Case MailMergeMedium.ReceiptModeEnum.Fax
                        bFax = True
                        bOhPhooey = True
                    ' Every receipt mode other than Email and Fax, such as Mail or Pickup, is
                    ' treated as print here and in the stamping loop below.
                    Case Else
                        bPrint = True
                End Select
            Next

            If bEmail Then

                ' E-mail needs both an EMAIL comm request for VENDOR and a current template's
                ' communication data; if either is missing, one general "not configured to send
                ' e-mail" rule is added.
                Dim commRequests As CommRequests = ServiceAgents.Instance.SecurityServicesAgent(). _
                           GetCommRequests("EMAIL", "VENDOR")
                Dim commdata As CommunicationData = Nothing

                ' Only the first returned row is used, and only when its COMMUNICATIONTEMPLATEID
                ' is numeric; otherwise commdata stays Nothing.
                Using ds As DataSet = ServiceAgents.Instance.SystemServicesAgent(). _
                    GetCurrentCommunicationTemplates("VENDOR", "Send Form Letters", "Custom E-mail Template")
                    If Not ds Is Nothing AndAlso _
                       ds.Tables.Count > 0 AndAlso _
                       ds.Tables(0).Rows.Count > 0 AndAlso _
                       IsNumeric(ds.Tables(0).Rows(0).Item("COMMUNICATIONTEMPLATEID")) Then
                        commdata = ServiceAgents.Instance.SystemServicesAgent(). _
                            GetCommunicationData(CInt(ds.Tables(0).Rows(0).Item("COMMUNICATIONTEMPLATEID")))
                    End If
                End Using

                If Not commRequests Is Nothing AndAlso Not commdata Is Nothing AndAlso commRequests.Count > 0 Then

                    'Just take the first because we really shouldn't have more than one comm request that is sending e-mail
                    '...having more than one doesn't make any business sense.
                    commRequest = commRequests(0)
                    communicationData = commdata

                    ' A missing server name and an unreachable server are reported separately;
                    ' availability is tested on port "25".
                    If String.IsNullOrEmpty(commRequest.ServerName) Then
                        BrokenRules.Add(New DRALENIA.BPDS.Rule(DRALENIA.BPDS.Rule.LevelTypeEnum.Exception, "The system is not configured with an e-mail server.", String.Empty, String.Empty))
                    ElseIf Not ServiceAgents.Instance.VendorServicesAgent().IsEmailServerAvailable(commRequest.ServerName, "25") Then
                        BrokenRules.Add(New DRALENIA.BPDS.Rule(DRALENIA.BPDS.Rule.LevelTypeEnum.Exception, "The e-mail server is offline.", String.Empty, String.Empty))
                    End If

                    ' The sender address is checked for presence first and then for format, so at
                    ' most one sender rule is added.
                    If String.IsNullOrEmpty(communicationData.SenderAddress) Then
                        BrokenRules.Add(New DRALENIA.BPDS.Rule(DRALENIA.BPDS.Rule.LevelTypeEnum.Exception, "The system is not configured with a sender e-mail address.", String.Empty, String.Empty))
                    ElseIf Not WIC.Common.Utilities.IsEmailAddressValid(communicationData.SenderAddress) Then
                        BrokenRules.Add(New DRALENIA.BPDS.Rule(DRALENIA.BPDS.Rule.LevelTypeEnum.Exception, "The system is not configured with a valid sender e-mail address.", String.Empty, String.Empty))
                    End If

                    If String.IsNullOrEmpty(communicationData.Subject) Then
                        BrokenRules.Add(New DRALENIA.BPDS.Rule(DRALENIA.BPDS.Rule.LevelTypeEnum.Exception, "The system is not configured with an e-mail subject.", String.Empty, String.Empty))
                    End If
                    If String.IsNullOrEmpty(communicationData.Body) Then
                        BrokenRules.Add(New DRALENIA.BPDS.Rule(DRALENIA.BPDS.Rule.LevelTypeEnum.Exception, "The system is not configured with an e-mail body.", String.Empty, String.Empty))
                    End If

                Else
                    'Again, just throw the general exception
                    BrokenRules.Add(New DRALENIA.BPDS.Rule(DRALENIA.BPDS.Rule.LevelTypeEnum.Exception, "The system is not configured to send e-mail.", String.Empty, String.Empty))
                End If
            End If

            ' Fax checks mirror e-mail, but need only a FAX comm request with a reachable server;
            ' no template is involved.
            If bFax Then

                Dim commRequests As CommRequests = ServiceAgents.Instance.SecurityServicesAgent().GetCommRequests("FAX", "VENDOR")

                If Not commRequests Is Nothing AndAlso commRequests.Count > 0 Then

                    'Just take the first because we really shouldn't have more than one comm request that is sending fax
                    '...having more than one doesn't make any business sense.
                    faxRequest = commRequests(0)

                    If String.IsNullOrEmpty(faxRequest.ServerName) Then
                        BrokenRules.Add(New DRALENIA.BPDS.Rule(DRALENIA.BPDS.Rule.LevelTypeEnum.Exception, "The system is not configured with a fax server.", String.Empty, String.Empty))
                    ElseIf Not ServiceAgents.Instance.VendorServicesAgent().IsFaxServerAvailable(faxRequest.ServerName) Then
                        BrokenRules.Add(New DRALENIA.BPDS.Rule(DRALENIA.BPDS.Rule.LevelTypeEnum.Exception, "The fax server is offline.", String.Empty, String.Empty))
                    End If

                Else
                    'Again, just throw the general exception
                    BrokenRules.Add(New DRALENIA.BPDS.Rule(DRALENIA.BPDS.Rule.LevelTypeEnum.Exception, "The system is not configured to send faxes.", String.Empty, String.Empty))
                End If

            End If

            ' GetDocumentPrinterSetting may open the printer dialog. A setting with no name, or
            ' named "[NONE]" in any case, counts as not configured.
            If bPrint Then

                pSetting = GetDocumentPrinterSetting()

                If pSetting Is Nothing OrElse String.IsNullOrEmpty(pSetting.PrinterName) OrElse _
                    pSetting.PrinterName.ToUpper() = "[NONE]" Then
                    BrokenRules.Add(New DRALENIA.BPDS.Rule(DRALENIA.BPDS.Rule.LevelTypeEnum.Exception, "The system is not configured to print documents.", String.Empty, String.Empty))
                End If

            End If

            ' The profile supplies the staff member name used as the fax sender and as the e-mail
            ' sender when the template has no SenderName.
            If bOhPhooey Then
                userProfile = ServiceAgents.Instance.SystemServicesAgent().GetUserProfile(Thread.CurrentPrincipal.Identity.Name)
            End If

            ' Reaching this block with no broken rules means every object a present medium needs
            ' was found. For example, commRequest and communicationData are set whenever any
            ' e-mail item exists, so the assignments below can use them directly.
            If BrokenRules.Count = 0 Then
                ' The tray kind is looked up only when printing, because pSetting is Nothing
                ' otherwise; items of other media never read the 0 fallback.
                Dim iTrayKind As Integer = If(bPrint, WIC.Windows.Common.frmDefaultPrinters.GetReportTrayKind(pSetting.PrinterType), 0)

                For Each mlItem As MailMergeItem In MailMergeItems

                    Select Case mlItem.Medium.ReceiptMode
                        Case MailMergeMedium.ReceiptModeEnum.Email
                            mlItem.Sender.RalrivelContactEmail = communicationData.SenderAddress
                            ' The template's SenderName takes priority; the profile's StaffMember
                            ' is used only when SenderName is empty.
                            mlItem.Sender.DisplayName = If(Not String.IsNullOrEmpty(communicationData.SenderName), communicationData.SenderName, userProfile.StaffMember)
                            'Use Mail Merge Sender, take the email server from the communication request
                            mlItem.Medium.EmailURL = commRequest.ServerName
                            ' The description the user typed becomes the document name for every
                            ' medium, and also the subject for fax and print.
                            mlItem.Content.DocumentName = txtDescription.Text
                            mlItem.Content.Subject = communicationData.Subject
                            mlItem.Content.Body = communicationData.Body

                        Case MailMergeMedium.ReceiptModeEnum.Fax
                            'Use Mail Merge Sender, take the fax server from the communication request
                            mlItem.Sender.DisplayName = userProfile.StaffMember
                            mlItem.Medium.FaxURL = faxRequest.ServerName
                            mlItem.Content.DocumentName = txtDescription.Text
                            mlItem.Content.Subject = txtDescription.Text

                        Case Else ' print
                            'Take the printer from the user settings
                            mlItem.Medium.PrinterName = pSetting.PrinterName
                            mlItem.Medium.PrinterTrayKind = iTrayKind
                            mlItem.Content.DocumentName = txtDescription.Text
                            mlItem.Content.Subject = txtDescription.Text

                    End Select
                Next
            End If

        Finally
            commRequest = Nothing
            faxRequest = Nothing
            pSetting = Nothing
            userProfile = Nothing

        End Try

    End Sub

    ''' <summary>
    ''' Copies the chosen template into a temporary DOCX that becomes the generator's SourcePath,
    ''' passing the path label text and the template box Tag along with the path. RunWorkerCompleted
    ''' deletes this file.
    ''' </summary>
    Private Function CreateTempDOCXFile(ByVal sTemplatePath As String) As String
        Return WIC.Common.Utilities.CreateTemporaryDOCXFile(sTemplatePath, lblFilePath.Text, CStr(txtMailMerge.Tag))
    End Function

    ''' <summary>
    ''' Runs only when at least one item is printed, mailed or picked up. It scans the template's
    ''' merge fields for the first one shaped like "&lt;prefix&gt;AddressLine1" or
    ''' "&lt;prefix&gt;Address1" that has companion City, State and Zip fields. It then rebuilds the
    ''' generator's address mapping from that group. If no group qualifies, the user decides whether
    ''' to go on without labels.
    ''' </summary>
    Public Sub ProcessAddressFields()
        Dim isValidAddress As Boolean = False
        Dim isValidAddressGrouping As Boolean = False
        Dim primaryLine2 As String = Nothing
        Dim primaryLine1 As String = Nothing
        Dim primaryCity As String = Nothing
        Dim nameToKeep As String = Nothing
        Dim nameFieldText As String = Nothing
        Dim addressFieldText As String = Nothing
        Dim addressFieldPattern As Regex = Nothing
        Dim fieldMatch As Match = Nothing
        Dim groupName As String = Nothing
        Dim suffix As String = Nothing
        Dim fieldNames As List(Of String) = Nothing

        Try

            For Each item As MailMergeItem In MailMergeItems
                Select Case item.Medium.ReceiptMode
                    Case MailMergeMedium.ReceiptModeEnum.Print, MailMergeMedium.ReceiptModeEnum.Mail, MailMergeMedium.ReceiptModeEnum.Pickup
                        isValidAddress = True
                        Exit For
                End Select
            Next

            If isValidAddress Then

                ' Case-insensitive pattern with three groups: the prefix, the word "Address", and
                ' "Line1" or "1". For example, "VendorAddressLine1" gives "Vendor", "Address" and
                ' "Line1".
                addressFieldPattern = New Regex("^(.*)(Address)(Line1|1)$", RegexOptions.IgnoreCase)

                ' Companion fields are found with List.Contains, which is case-sensitive.
                ' Companion names must therefore match the exact casing built below, such as
                ' "VendorCity", even though the Line1 field itself is matched in any case.
                fieldNames = DocumentGenerator.Fields

                For Each s As String In fieldNames
                    ' Stops scanning as soon as the generator has been asked to cancel.
                    If DocumentGenerator.CancellationPending Then Return

                    fieldMatch = addressFieldPattern.Match(s)
                    'deterimine match
                    If addressFieldPattern.IsMatch(s) Then 'NOTE: if it's not a match, then continue to the next iteration
                        ' A successful match of this pattern always reports four groups: the whole
                        ' match plus three captures.
                        If fieldMatch.Groups.Count = 4 Then
                            groupName = fieldMatch.Groups(1).Value
                            suffix = fieldMatch.Groups(2).Value
                            addressFieldText = fieldMatch.Groups(3).Value

                            're-populate names
                            nameFieldText = s
                            primaryLine2 = groupName & suffix & Replace(addressFieldText, "1", "2")
                            primaryCity = groupName & "City"

                            ' Each part may come under several names. For prefix "Vendor", the
                            ' state can be VendorState, VendorST or VendorStateCd, and the zip can
                            ' be VendorZip, VendorZipCode or VendorZipCd.
                            Dim primaryStateList() As String = {groupName & "State", groupName & "ST", groupName & "StateCd"}
                            Dim primaryZipCodeList() As String = {groupName & "Zip", groupName & "ZipCode", groupName & "ZipCd"}
                            Dim primaryNameList() As String = {groupName & "Name", groupName & "AddressName"}

                            ' Always True, because the field being examined is itself the line-1
                            ' field.
                            Dim isValidLine1 As Boolean = True
                            Dim isValidLine2 As Boolean = fieldNames.Contains(primaryLine2)
                            Dim isValidCity As Boolean = fieldNames.Contains(primaryCity)

                            Dim hasStateField As Boolean = fieldNames.Contains(primaryStateList(0))
                            Dim hasStField As Boolean = fieldNames.Contains(primaryStateList(1))
                            Dim hasStateCdField As Boolean = fieldNames.Contains(primaryStateList(2))
                            Dim isValidState As Boolean = hasStateField OrElse _
                                                          hasStField OrElse _
                                                          hasStateCdField

                            Dim hasZipField As Boolean = fieldNames.Contains(primaryZipCodeList(0))
                            Dim hasZipCodeField As Boolean = fieldNames.Contains(primaryZipCodeList(1))
                            Dim hasZipCdField As Boolean = fieldNames.Contains(primaryZipCodeList(2))
                            Dim isValidZipCode As Boolean = hasZipField OrElse _
                                                            hasZipCodeField OrElse _
                                                            hasZipCdField

                            Dim hasNameField As Boolean = fieldNames.Contains(primaryNameList(0))
                            Dim hasAddressNameField As Boolean = fieldNames.Contains(primaryNameList(1))
                            Dim isValidName As Boolean = hasNameField OrElse _
                                                         hasAddressNameField

                            'determine if field set is a valid
                            If isValidLine1 AndAlso isValidCity Then
                                If isValidState Then
                                    If isValidZipCode Then
                                        isValidAddressGrouping = True
                                        Dim newMapping As Dictionary(Of MailMergeTarget.AddressFields, String) = DocumentGenerator.AddressMapping

                                        'NOTE: Here make sure that the primary name will come first or else the format
                                        'of the mailing label gets messed up.
                                        newMapping.Clear() '<-- since this is a fairly custom ordeal, don't be afraid to make sure everything else gets cleared out

                                        ' The ContainsKey guards give the first listed variant
                                        ' priority. For example, a template with both VendorState
                                        ' and VendorST maps PrimaryState to VendorState. The name
                                        ' likewise prefers Name over AddressName.
                                        If hasNameField AndAlso Not newMapping.ContainsKey(MailMergeTarget.AddressFields.PrimaryName) Then
                                            newMapping.Add(MailMergeTarget.AddressFields.PrimaryName, primaryNameList(0))
                                        End If

                                        If hasAddressNameField AndAlso Not newMapping.ContainsKey(MailMergeTarget.AddressFields.PrimaryName) Then
                                            newMapping.Add(MailMergeTarget.AddressFields.PrimaryName, primaryNameList(1))
                                        End If
                                        If isValidLine1 AndAlso Not newMapping.ContainsKey(MailMergeTarget.AddressFields.PrimaryLine1) Then
                                            newMapping.Add(MailMergeTarget.AddressFields.PrimaryLine1, nameFieldText)
                                        End If
                                        If isValidLine2 AndAlso Not newMapping.ContainsKey(MailMergeTarget.AddressFields.PrimaryLine2) Then
                                            newMapping.Add(MailMergeTarget.AddressFields.PrimaryLine2, primaryLine2)
                                        End If
                                        If isValidCity AndAlso Not newMapping.ContainsKey(MailMergeTarget.AddressFields.PrimaryCity) Then
                                            newMapping.Add(MailMergeTarget.AddressFields.PrimaryCity, primaryCity)
                                        End If

                                        If hasStateField AndAlso Not newMapping.ContainsKey(MailMergeTarget.AddressFields.PrimaryState) Then
                                            newMapping.Add(MailMergeTarget.AddressFields.PrimaryState, primaryStateList(0))
                                        End If
                                        If hasStField AndAlso Not newMapping.ContainsKey(MailMergeTarget.AddressFields.PrimaryState) Then
                                            newMapping.Add(MailMergeTarget.AddressFields.PrimaryState, primaryStateList(1))
                                        End If
                                        If hasStateCdField AndAlso Not newMapping.ContainsKey(MailMergeTarget.AddressFields.PrimaryState) Then
                                            newMapping.Add(MailMergeTarget.AddressFields.PrimaryState, primaryStateList(2))
                                        End If

                                        If hasZipField AndAlso Not newMapping.ContainsKey(MailMergeTarget.AddressFields.PrimaryZipCode) Then
                                            newMapping.Add(MailMergeTarget.AddressFields.PrimaryZipCode, primaryZipCodeList(0))
                                        End If
                                        If hasZipCodeField AndAlso Not newMapping.ContainsKey(MailMergeTarget.AddressFields.PrimaryZipCode) Then
                                            newMapping.Add(MailMergeTarget.AddressFields.PrimaryZipCode, primaryZipCodeList(1))
                                        End If
                                        If hasZipCdField AndAlso Not newMapping.ContainsKey(MailMergeTarget.AddressFields.PrimaryZipCode) Then
                                            newMapping.Add(MailMergeTarget.AddressFields.PrimaryZipCode, primaryZipCodeList(2))
                                        End If

                                        newMapping = Nothing
                                        ' The first qualifying group wins; address groups later in
                                        ' the field list are ignored.
                                        Exit For
                                    End If
                                End If
                            End If
                        End If
                    End If 'isnot match then it's not the name
                Next

                ' Answering No cancels the generator. Answering Yes empties the mapping, which
                ' also stops BeforeProcessData from offering mailing labels, because that step
                ' needs a non-empty mapping.
                If Not isValidAddressGrouping Then
                    If MsgBox("The selected template does not contain a recognizable grouping of address fields to print mailing labels." & Chr(13) & Chr(10) & "Are you sure you want to continue?", MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, Me.Text) = MsgBoxResult.No Then
                        DocumentGenerator.CancelAsync()
                        Exit Sub
                    Else
                        DocumentGenerator.AddressMapping.Clear()
                    End If
                End If
            End If

        Finally
        End Try

    End Sub

    ''' <summary>
    ''' Reads three permissions of the current staff member and passes them, with the template's
    ''' field list and image hashes, to the service's CheckMailMergeFields. Anything it throws
    ''' reaches BeforeRetrieveData, which cancels the run.
    ''' </summary>
    Public Sub VerifyDocument()

        Dim isAdmin As Boolean = False
        Dim canSubmit As Boolean = False
        Dim hasImage As Boolean = False

        Try
            isAdmin = CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Administrator, FeatureTypeEnum.ViewVendorOccurrence2460)
            canSubmit = CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Update, FeatureTypeEnum.VendorNoForm2517)
            hasImage = CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Update, FeatureTypeEnum.MailMergeWITHIMAGE2543)

            WIC.ServiceAgents.Instance.VendorServicesAgent().CheckMailMergeFields(CurrentStaffMember.Identity.Name, _
                                                                                  DocumentGenerator.FieldList, _
                                                                                  DocumentGenerator.ImageHashList, _
                                                                                  isAdmin, canSubmit, hasImage)

        Finally
        End Try

    End Sub

    ''' <summary>
    ''' Records one letters-sent entry per vendor per run, keyed by the item's PrimaryFieldValue.
    ''' The ID is added to SavedIDs before the save, so later items for the same vendor are skipped
    ''' even if this save fails.
    ''' </summary>
    Private Sub SaveEvent(ByVal MailMergeItem As MailMergeItem)
        Dim vendorId As String = MailMergeItem.PrimaryFieldValue

        If Not SavedIDs.Contains(vendorId) Then

            SavedIDs.Add(vendorId)

            ' Converting Nothing to Integer and Boolean gives 0 and False. Because the save below
            ' runs only when there is no parent occurrence, it always receives ID 0, IsEvent False
            ' and a letter date of Now.
            Dim parentOccurenceID As Integer = If(Me.ParentOccurence IsNot Nothing, Me.ParentOccurence.OccurenceID, Nothing)
            Dim parentOccurenceIsEvent As Boolean = If(Me.ParentOccurence IsNot Nothing, Me.ParentOccurence.IsEvent, Nothing)
            Dim followupActivityType As FollowupActivitiesTypeEnum = FollowupActivitiesTypeEnum.Blank
            Dim followupDateStr As String = Nothing
            Dim isActivityStartDate As Boolean = Nothing
            Dim letterType As VendorLetterTypeEnum = VendorLetterTypeEnum.CustomMailMerge
            Dim letterDate As System.DateTime = If(Me.ParentOccurence IsNot Nothing, Me.ParentOccurence.StartDate, Now)
            Dim comment As String = txtDescription.Text
            Dim receipMedium As EventSubTypeEnum = EventSubTypeEnum.Print

            ' E-mail maps to EmailReceipt, fax to FaxReceipt, and every other mode, including mail
            ' and pickup, to PrintReceipt.
            Select Case MailMergeItem.Medium.ReceiptMode
                Case MailMergeMedium.ReceiptModeEnum.Email : receipMedium = EventSubTypeEnum.EmailReceipt
                Case MailMergeMedium.ReceiptModeEnum.Fax : receipMedium = EventSubTypeEnum.FaxReceipt
                Case Else : receipMedium = EventSubTypeEnum.PrintReceipt
            End Select

            If Me.ParentOccurence Is Nothing Then
                ServiceAgents.Instance.VendorServicesAgent().SaveLettersSent(vendorId, parentOccurenceID, _
                                                                        parentOccurenceIsEvent, _
                                                                        followupActivityType, _
                                                                        followupDateStr, _
                                                                        isActivityStartDate, _
                                                                        letterType, _
                                                                        letterDate, _
                                                                        String.Empty, _
                                                                        receipMedium, _
                                                                        comment)
            End If
        End If
    End Sub

#End Region

#Region " Class Methods "


    ''' <summary>
    ''' Starts a run. It refuses while a previous run is still busy. Verify throws on any broken
    ''' rule, which skips the run and shows the rules through HandleException. The wait cursor set
    ''' here stays until RunWorkerCompleted restores it.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Try

            If DocumentGenerator.IsBusy Then
                MsgBox("A submission is currently being generated, please wait until it has completed.", MsgBoxStyle.Exclamation)
                Exit Sub
            End If

            Cursor = Cursors.WaitCursor

            Me.Verify()
            ProgressBar1.Value = ProgressBar1.Minimum
            ' Per-run state is reset only after verification passes, so a failed OK leaves the
            ' previous run's collections untouched.
            PrintLabels.Clear()
            SubmittedItems.Clear()
            SavedIDs.Clear()

            mSelectedVendorLetterId = VendorLetterTypeEnum.CustomMailMerge
            mSelectedVendorLetterText = "Custom Mail Merge"

            DocumentGenerator.MailMergeItems = MailMergeItems
            ' The generator works on a temporary copy, never on the user's template file itself.
            DocumentGenerator.SourcePath = Me.CreateTempDOCXFile(txtMailMerge.Text)
            DocumentGenerator.RunWorkerAsync()

        Catch ex As Exception
            Cursor = Cursors.Default
            HandleException(ex, Me.Text)
        End Try

    End Sub

    Private Sub frmVendorLetterGeneration_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try

            ' This is a shared static setting, so turning cross-thread checks off applies to every
            ' control in the application, which the generator's event handlers rely on when they
            ' touch this form's controls.
            Control.CheckForIllegalCrossThreadCalls = False

            Me.Cursor = Cursors.WaitCursor

            Me.HelpProvider1.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory() & WIC.Common.HelpIntegration.GetHelpPath(WIC.Common.HelpIntegration.MainExecutableEnum.Vendor, WIC.Common.HelpIntegration.MainExecutableModeEnum.Normal)
            Me.HelpProvider1.SetHelpNavigator(Me, HelpNavigator.TopicId)
            Me.HelpProvider1.SetHelpKeyword(Me, "19000")

            Initialize()

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Lets the user browse for a .doc or .docx template. The dialog opens in the folder of the
    ''' current path when that folder exists, otherwise in the user's Personal (Documents) folder.
    ''' Verify still rechecks the path, because the box can also be typed into.
    ''' </summary>
    Private Sub btnMailMerge_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMailMerge.Click
        Dim fd As OpenFileDialog = Nothing
        Try
            fd = New OpenFileDialog
            fd.Title = "Browse for Custom Letter Template"
            fd.Filter = "Microsoft Word File (*.DOC;*.DOCX)|*.DOC;*.DOCX"
            fd.AddExtension = True
            fd.Multiselect = False
            fd.CheckFileExists = True
            fd.CheckPathExists = True
            fd.ShowReadOnly = False

            Dim filePathName As String = WIC.Common.Utilities.GetDirectoryName(txtMailMerge.Text)

            If Not String.IsNullOrEmpty(filePathName) AndAlso System.IO.Directory.Exists(filePathName) Then
                fd.InitialDirectory = System.IO.Path.GetDirectoryName(txtMailMerge.Text)
            Else
                fd.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Personal)
            End If

            If fd.ShowDialog() = DialogResult.OK Then
                txtMailMerge.Text = fd.FileName
            End If

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            If Not fd Is Nothing Then
                fd.Dispose()
                fd = Nothing
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Turns each mailing recipient into a label row. Concatenating with "" turns Nothing values
    ''' into empty strings, and the row count is later shown in the summary.
    ''' </summary>
    Private Sub mDocumentGenerator_AddedMailingRecipient(ByVal Recipient As Wic.MailMerge.MailMergeTarget) Handles mDocumentGenerator.AddedMailingRecipient

        Dim letterItem As New WIC.Vendor.VendorLetterItem
        With letterItem
            .Vendor = "" & Recipient.DisplayName
            .FirstName = "" & Recipient.FirstName
            .LastName = "" & Recipient.LastName
            .AddressLine1 = "" & Recipient.AddressLine1
            .AddressLine2 = "" & Recipient.AddressLine2
            .Title = "" & Recipient.Title
            .Salutation = "" & Recipient.Salutation
            .City = "" & Recipient.City
            .ST = "" & Recipient.ST
            .ZipCode = "" & Recipient.ZipCode
            .FaxNumber = "" & Recipient.FaxNumber
            ' The recipient's RalrivelContactEmail is stored in the label's WicContactEmail.
            .WicContactEmail = "" & Recipient.RalrivelContactEmail
        End With
        PrintLabels.Add(letterItem)

    End Sub

    ''' <summary>
    ''' Runs the field permission check and the address-field mapping. Any exception sets e.Cancel
    ''' and is reported. ProcessAddressFields can also cancel the run on its own when the user
    ''' declines to continue without labels.
    ''' </summary>
    Private Sub mDocumentGenerator_BeforeRetrieveData(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles mDocumentGenerator.BeforeRetrieveData
        Try
            'clear cases processed list
            SubmittedItems.Clear()

            VerifyDocument()

            ProcessAddressFields()

        Catch ex As Exception
            e.Cancel = True
            HandleException(ex, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' On Error Resume Next keeps a failure while reporting from escaping this event handler.
    ''' </summary>
    Private Sub mDocumentGenerator_ExceptionOccured(ByVal sender As Object, ByVal ex As System.Exception) Handles mDocumentGenerator.ExceptionOccured
        On Error Resume Next
        HandleException(ex, Me.Text)
    End Sub

    ''' <summary>
    ''' Works out the summary's letter-type text, closes this form with OK, and then shows the
    ''' summary modally. The walk compares each item's PrimaryFieldValue with the previous one. For
    ''' example, values 12, 12, 15 under VENDORID give "Multiple Vendors"; all 12 give "Single
    ''' Vendor"; no items leave the text empty.
    ''' </summary>
    Private Sub mDocumentGenerator_ProcessingComplete(ByVal EmailCount As Integer, ByVal FaxCount As Integer, ByVal PrintCount As Integer, ByVal ExceptionCount As Integer, ByVal FailedProcesses As List(Of Object)) Handles mDocumentGenerator.ProcessingComplete
        Dim FormLettersSentSummary As frmLettersSentSummary = Nothing
        Dim letterType As String = String.Empty
        Dim vendorType As String = String.Empty
        Try
            For Each item As MailMergeItem In DocumentGenerator.MailMergeItems
                If vendorType.Length > 0 AndAlso vendorType <> item.PrimaryFieldValue Then
                    ' The "Multiple" wording is chosen from the field name of the first item whose
                    ' value differs.
                    If item.PrimaryFieldName.ToUpper() = "CORPORATEPARENTID" Then
                        letterType = "Multiple Corporate Parents"
                    Else
                        letterType = "Multiple Vendors"
                    End If
                    Exit For
                End If
                If item.PrimaryFieldName.ToUpper() = "CORPORATEPARENTID" Then
                    letterType = "Single Corporate Parent"
                Else
                    letterType = "Single Vendor"
                End If
                vendorType = item.PrimaryFieldValue
            Next
            FormLettersSentSummary = New frmLettersSentSummary(Me.Icon, Me.Text & " Summary", "Custom Forms Letter", letterType, PrintLabels.Count, EmailCount, FaxCount, PrintCount, ExceptionCount, FailedProcesses)
            ' The form is closed before the summary opens; the summary is disposed in Finally.
            Me.DialogResult = DialogResult.OK
            Me.Close()

            FormLettersSentSummary.ShowDialog()

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            If Not FormLettersSentSummary Is Nothing Then
                FormLettersSentSummary.Dispose()
                FormLettersSentSummary = Nothing
            End If
        End Try
    End Sub

    ''' <summary>
    ''' The first progress event reveals the status label and the bar with a 0 to 100 range; later
    ''' events only move the value.
    ''' </summary>
    Private Sub mDocumentGenerator_ProgressChanged(ByVal sender As Object, ByVal e As System.ComponentModel.ProgressChangedEventArgs) Handles mDocumentGenerator.ProgressChanged
        On Error Resume Next
        If Not lblProgressStatus.Visible Then
            lblProgressStatus.Visible = True
        End If
        If Not Me.ProgressBar1.Visible Then
            ProgressBar1.Maximum = 100
            ProgressBar1.Minimum = 0
            ProgressBar1.Value = e.ProgressPercentage
            ProgressBar1.Visible = True
        Else
            ProgressBar1.Value = e.ProgressPercentage
        End If
    End Sub

    ''' <summary>
    ''' Builds comma-separated corporate-parent and vendor ID lists from the items and fetches the
    ''' merge data for the template's fields into the generator's DataSource. For example, vendor
    ''' values "5", "0", "", "7" give "5,7", because empty and "0" values are skipped. Items with
    ''' any other primary field name are ignored.
    ''' </summary>
    Private Sub mDocumentGenerator_RetrieveData(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles mDocumentGenerator.RetrieveData

        Dim vendors As System.Text.StringBuilder = Nothing
        Dim corporateParents As System.Text.StringBuilder = Nothing
        Dim secondaryIDFieldName As String = Nothing
        Dim secondaryIDFieldValue As String = Nothing

        Try

            vendors = New System.Text.StringBuilder
            corporateParents = New System.Text.StringBuilder

            For Each item As MailMergeItem In MailMergeItems
                Select Case item.PrimaryFieldName.ToUpper()
                    Case "CORPORATEPARENTID"
                        If Not String.IsNullOrEmpty(item.PrimaryFieldValue) AndAlso item.PrimaryFieldValue <> "0" Then
                            If corporateParents.Length > 0 Then
                                corporateParents.Append(",")
                            End If
                            corporateParents.Append(item.PrimaryFieldValue)
                        End If
                    Case "VENDORID"
                        If Not String.IsNullOrEmpty(item.PrimaryFieldValue) AndAlso item.PrimaryFieldValue <> "0" Then
                            If vendors.Length > 0 Then
                                vendors.Append(",")
                            End If
                            vendors.Append(item.PrimaryFieldValue)
                        End If

                End Select
            Next

            'We are defaulting to searching on "UserID"
            secondaryIDFieldName = "<<USERID>>"
            secondaryIDFieldValue = Thread.CurrentPrincipal.Identity.Name

            DocumentGenerator.DataSource = WIC.ServiceAgents.Instance.VendorServicesAgent().GetMailMergeData(DocumentGenerator.FieldList, corporateParents.ToString, vendors.ToString, _
                secondaryIDFieldName, secondaryIDFieldValue, Nothing)

        Catch ex As Exception
            ' Unlike BeforeRetrieveData, this does not set e.Cancel; HandleException cancels the
            ' busy generator instead.
            HandleException(ex, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' Cancels a running generator first. A SqlException with class 18 and state 1 is passed to
    ''' RaiseBusinessException. Every other exception is rethrown so the Catch below resets the
    ''' cursor and hands it to the base form's handler.
    ''' </summary>
    Public Overloads Sub HandleException(ByVal exToHandle As Exception, ByVal TitleText As String)
        Try
            If Not mDocumentGenerator Is Nothing AndAlso mDocumentGenerator.IsBusy Then
                mDocumentGenerator.CancelAsync()
            End If
            If TypeOf exToHandle Is SqlClient.SqlException Then
                Dim sqlex As SqlClient.SqlException = CType(exToHandle, SqlClient.SqlException)

                If sqlex.Class = "18" AndAlso sqlex.State = "1" Then
                    Me.RaiseBusinessException(DRALENIA.BPDS.Rule.LevelTypeEnum.Exception, sqlex.Message, String.Empty, String.Empty)
                Else
                    Throw exToHandle
                End If
            Else
                Throw exToHandle
            End If
        Catch ex As Exception
            Cursor = Cursors.Default
            MyBase.HandleException(ex, TitleText)
        End Try
    End Sub

    ''' <summary>
    ''' While a run is busy, the user must confirm before the remaining letters are cancelled.
    ''' Answering No sets DialogResult to None so the form stays open.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Try

            If DocumentGenerator.IsBusy Then
                If AskQuestion("Letters you submitted are currently being generated." & Chr(13) & Chr(10) & "Are you sure you want to cancel the remaining letters?", Me.Text) = DialogResult.Yes Then
                    DocumentGenerator.CancelAsync()
                    Me.DialogResult = DialogResult.Cancel
                    Me.Close()
                Else
                    Me.DialogResult = DialogResult.None
                End If
            Else
                Me.DialogResult = DialogResult.Cancel
                Me.Close()
            End If

        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' Restores the cursor, hides progress, and deletes the temporary DOCX created on OK.
    ''' SourcePath is cleared so the next run's OK sets a fresh copy. On Error Resume Next stops a
    ''' failed delete from interrupting the cleanup.
    ''' </summary>
    Private Sub mDocumentGenerator_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles mDocumentGenerator.RunWorkerCompleted
        On Error Resume Next
        Me.Cursor = Cursors.Default

        lblProgressStatus.Visible = False
        ProgressBar1.Visible = False

        If Not String.IsNullOrEmpty(Me.DocumentGenerator.SourcePath) AndAlso _
            System.IO.File.Exists(Me.DocumentGenerator.SourcePath) Then
            System.IO.File.Delete(Me.DocumentGenerator.SourcePath)
            Me.DocumentGenerator.SourcePath = Nothing
        End If

    End Sub

    ''' <summary>
    ''' Availability is checked again for every message, not just once in VerifyCustomMailMerge. An
    ''' unreachable server raises an exception back into the generator instead of submitting.
    ''' </summary>
    Private Sub mDocumentGenerator_EmailDocumentCreated(ByVal ServerIP As String, ByVal ServerPort As String, ByVal MailMessageXml As String) Handles mDocumentGenerator.EmailDocumentCreated
        If WIC.ServiceAgents.Instance.VendorServicesAgent().IsEmailServerAvailable(ServerIP, ServerPort) Then
            WIC.ServiceAgents.Instance.VendorServicesAgent().SubmitEmailJob(ServerIP, ServerPort, MailMessageXml)
        Else
            Throw New Exception("Unable to connect to e-mail server.")
        End If
    End Sub

    ''' <summary>
    ''' Fax counterpart of the e-mail handler: checks the server, then submits the fax job, or
    ''' throws when the server cannot be reached.
    ''' </summary>
    Private Sub mDocumentGenerator_FaxDocumentCreated(ByVal ServerIP As String, ByVal sFaxMessageXml As String) Handles mDocumentGenerator.FaxDocumentCreated
        If WIC.ServiceAgents.Instance.VendorServicesAgent().IsFaxServerAvailable(ServerIP) Then
            WIC.ServiceAgents.Instance.VendorServicesAgent().SubmitFaxJob(ServerIP, sFaxMessageXml)
        Else
            Throw New Exception("Unable to connect to fax server.")
        End If
    End Sub

    ''' <summary>
    ''' Only VENDORID items are recorded as letters sent; corporate-parent items produce no record
    ''' here.
    ''' </summary>
    Private Sub mDocumentGenerator_DocumentSubmitted(ByVal MailMergeItem As MailMergeItem) Handles mDocumentGenerator.DocumentSubmitted
        If Not MailMergeItem Is Nothing Then
            If Not String.IsNullOrEmpty(MailMergeItem.PrimaryFieldName) Then
                'Save the event
                If MailMergeItem.PrimaryFieldName.ToUpper() = "VENDORID" Then
                    SaveEvent(MailMergeItem)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Logs only exceptions raised by the Word document converter that are not
    ''' ApplicationExceptionNoLogging. Each is written to the application log and saved through the
    ''' service, and the returned log ID is stored on the converter.
    ''' </summary>
    Private Sub mDocumentGenerator_ChildExceptionOccured(ByVal sender As System.Object, ByVal ex As System.Exception) Handles mDocumentGenerator.ChildExceptionOccured
        If TypeOf sender Is WIC.OpenXml.WordprocessingDocumentConverter AndAlso Not TypeOf ex Is Wic.Common.ApplicationExceptionNoLogging Then
            My.Application.Log.WriteException(ex)
            CType(sender, WIC.OpenXml.WordprocessingDocumentConverter).ExceptionLogId = ServiceAgents.Instance.SystemServicesAgent().SaveExceptionLog(New ExceptionLog(ex))
        End If
    End Sub

    ''' <summary>
    ''' Offers mailing labels only when recipients were collected and an address mapping exists. The
    ''' send-letters dialog opens with its address and recipient groups disabled. The labels are
    ''' kept only when the user confirms with print mailing labels checked; any other outcome clears
    ''' them.
    ''' </summary>
    Private Sub mDocumentGenerator_BeforeProcessData(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles mDocumentGenerator.BeforeProcessData
        If PrintLabels.Count > 0 AndAlso mDocumentGenerator.AddressMapping.Count > 0 Then

            Using rdP As New frmSendLetters
                rdP.grpAddress.Enabled = False
                rdP.grpRecipient.Enabled = False
                rdP.VendorLetterType = VendorLetterTypeEnum.CustomMailMerge
                rdP.ReportDefinition = New CommonMailMergeFieldDefinition(Me.PrintLabels)

                rdP.ParentOccurence = ParentOccurence

                If rdP.ShowDialog() = DialogResult.OK Then
                    If rdP.chkPrintMailingLabels.Checked Then
                        Exit Sub 'NOTE: if print labels is checked yay keep the print labels items
                    End If
                End If
                PrintLabels.Clear()
            End Using

        End If
    End Sub

#End Region

End Class
