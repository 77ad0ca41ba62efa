' Validates the address-label options, fetches the pending termination notice for the set
' certification, and can print a mailing label for it, padded with blank labels up to a chosen
' starting position. It then prints the official notification letter and saves a health note for
' each recipient. The caller sets CertificationId, PendingCertificationID and, if wanted,
' ApplicationAreaCode before the user presses OK. btnOK_Click runs Verify first; Verify gathers
' every problem and throws them together. The notice list is split into a Spanish-letter group and
' a non-Spanish group, and each group gets its own merge report and health notes.
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess
Imports WIC.Participant
Imports WIC.Shared
Imports WIC.Windows.Common
Imports System.Text

Namespace WIC.Windows.Calendar
Public Class frmGenerateTerminationNotice
    ''' <summary>
    ''' Collects the validation failures found by Verify. It is cleared at the start of every Verify
    ''' call, so failures from an earlier OK press never carry over.
    ''' </summary>
    Private mBrokenRules As New Rules
    ''' <summary>
    ''' Source list for GroupTerminationNoticesByHouseholdId, which sorts it and reduces it to one
    ''' item per household.
    ''' </summary>
    Private mTerminationNoticeListItems As New TerminationNoticeListItems
    Private mResourceManager As New WIC.Common.ResourceManager()
    ''' <summary>
    ''' Set by the caller. A value of 0 makes OK show the "not nearing the end" message and stop
    ''' before any service call is made.
    ''' </summary>
    Private mCertificationId As Integer
    Private mPreferredLanguage As String
    ''' <summary>
    ''' Passed together with CertificationId to GetPendingTerminationNotice to pick the notice to
    ''' print.
    ''' </summary>
    Private mPendingCertificationID As Integer
#Region "Properties"

    Private Const FormTitle As String = "Generate Official Notification"
    Private Const StartingLabelPosition As String = "Starting Label Position"
    ''' <summary>
    ''' Used as the caption of the message box that pauses between printing labels and printing the
    ''' letter.
    ''' </summary>
    Private Const PauseAfterGeneratingLabel = "Pause After Generating Label"
    Public Property CertificationId() As Integer
        Get
            Return mCertificationId
        End Get
        Set(ByVal Value As Integer)
            Me.mCertificationId = Value
        End Set
    End Property

    Public Property PreferredLanguage() As String
        Get
            Return mPreferredLanguage
        End Get
        Set(ByVal Value As String)
            Me.mPreferredLanguage = Value
        End Set
    End Property
    Public Property PendingCertificationID() As Integer
        Get
            Return mPendingCertificationID
        End Get
        Set(ByVal Value As Integer)
            Me.mPendingCertificationID = Value
        End Set
    End Property
    Private mApplicationAreaCode As String
    ''' <summary>
    ''' When not empty, this is copied onto every health note that OK saves. Nothing or an empty
    ''' string leaves the value that GetHealthNote returned.
    ''' </summary>
    Public Property ApplicationAreaCode() As String
        Get
            Return mApplicationAreaCode
        End Get
        Set(ByVal value As String)
            mApplicationAreaCode = value
        End Set
    End Property
#End Region
    ''' <summary>
    ''' Checks the label options on CtlAddressLabels. Any exception raised inside the checks becomes
    ''' an error rule. The Finally block throws FormVerificationException whenever at least one rule
    ''' was recorded, so btnOK_Click jumps to its Catch and prints nothing.
    ''' </summary>
    Private Sub Verify()
        Dim ltLabelType As String
        Dim lnMaxLablesperSheet As Integer
        Dim ltPrinterSettings As New WIC.Shared.Settings.PrinterSettings

        Try
            mBrokenRules.Clear()
            Me.ClearHalo()

            If CtlAddressLabels.cboLabelType.Text <> String.Empty Then
                ltLabelType = CtlAddressLabels.LabelType
                If ltLabelType <> String.Empty Then
                    Dim ltAddressLabelSettings As New WIC.Common.AddressLabelSettings

                    ' Maps the label-type text to its enum to get the per-sheet limit. Any other
                    ' text leaves lnMaxLablesperSheet at 0, so any positive starting position then
                    ' exceeds it.
                    If ltLabelType = "Avery4013" Then
                        lnMaxLablesperSheet = ltAddressLabelSettings.GetMaxLablesPerSheet(WIC.Common.AddressLabelSettings.lteLabelTypeEnumType.Avery4013)
                    ElseIf ltLabelType = "Avery5160" Then
                        lnMaxLablesperSheet = ltAddressLabelSettings.GetMaxLablesPerSheet(WIC.Common.AddressLabelSettings.lteLabelTypeEnumType.Avery5160)
                    ElseIf ltLabelType = "Avery5163" Then
                        lnMaxLablesperSheet = ltAddressLabelSettings.GetMaxLablesPerSheet(WIC.Common.AddressLabelSettings.lteLabelTypeEnumType.Avery5163)
                    End If
                    ltAddressLabelSettings = Nothing
                    If CtlAddressLabels.StartingLabelPosition > lnMaxLablesperSheet Then
                        ' Message 10165 has "xx" replaced by the sheet limit. For example, with a
                        ' limit of 10 and a starting position of 12, the error names 10. The rule
                        ' is keyed to the textbox's Tag so the form can highlight that control.
                        Me.mBrokenRules.Add(Rule.LevelTypeEnum.Error, mResourceManager.GetString(10165).Replace("xx", CStr(lnMaxLablesperSheet)), "", CType(CtlAddressLabels.txtStartingLabelPosition.Tag, String))
                    End If
                End If
            End If
            ' An empty starting position is an error only while its textbox is enabled.
            If CtlAddressLabels.txtStartingLabelPosition.Text.Trim() = String.Empty And CtlAddressLabels.txtStartingLabelPosition.Enabled = True Then
                Me.mBrokenRules.Add(Rule.LevelTypeEnum.Error, mResourceManager.GetString(10032).Replace("{Control Label}", StartingLabelPosition), "", CType(CtlAddressLabels.txtStartingLabelPosition.Tag, String))
            End If

            ' Also rejects positions below 1, such as 0 or -2, which the label-type block does not
            ' check. Without a label type the limit stays 0, so any enabled position fails here.
            If CtlAddressLabels.txtStartingLabelPosition.Enabled = True AndAlso ((CtlAddressLabels.StartingLabelPosition > lnMaxLablesperSheet) Or (CtlAddressLabels.StartingLabelPosition < 1)) Then
                Me.mBrokenRules.Add(Rule.LevelTypeEnum.Error, mResourceManager.GetString(10165).Replace("xx", lnMaxLablesperSheet.ToString()), "", StartingLabelPosition)
            End If

            ' A label printer and a label type are required only when labels are printed before
            ' the letter.
            If CtlAddressLabels.GenerateLabelsFirst Then
                If CtlAddressLabels.cboLabelPrinters.Text = String.Empty Then
                    Me.mBrokenRules.Add(Rule.LevelTypeEnum.Error, mResourceManager.GetString(10041).Replace("{Control Label}", "Address Label Printer"), "", "Address Label Printer")
                End If

                If CtlAddressLabels.cboLabelType.Text = String.Empty Then
                    Me.mBrokenRules.Add(Rule.LevelTypeEnum.Error, mResourceManager.GetString(10041).Replace("{Control Label}", "Label Type"), "", "Label Type")
                End If
            End If
        Catch ex As System.Exception
            Me.mBrokenRules.Add(Rule.LevelTypeEnum.Error, ex.Message, "", "")
        Finally
            ltPrinterSettings = Nothing
            ' The throw happens in Finally, so rules added by the Catch block are reported the
            ' same way as validation failures.
            If Me.mBrokenRules.Count > 0 Then
                Throw New FormVerificationException(Me.mBrokenRules)
            End If
        End Try
    End Sub
    ''' <summary>
    ''' Sorts the member list by HouseholdId in descending order so that equal ids sit next to each
    ''' other. It then keeps only the first item of each run by comparing each id with the previous
    ''' one. For example, ids 7, 7, 3 yield the first 7 and the 3. An empty list returns an empty
    ''' collection.
    ''' </summary>
    Private Function GroupTerminationNoticesByHouseholdId() As TerminationNoticeListItems

        Dim lcTerminationNoticeListItems As New TerminationNoticeListItems
        Dim lcHouseholdId As String

        lcHouseholdId = ""
        Try
            Me.mTerminationNoticeListItems.Sort("HouseholdId", DataAccess.SortDirection.Descending)
            Dim lcTerminationNoticeListItem As TerminationNoticeListItem
            For Each lcTerminationNoticeListItem In mTerminationNoticeListItems
                ' The first item is always kept because there is no previous id yet. This also
                ' covers a first item whose HouseholdId equals the initial "".
                If lcTerminationNoticeListItems.Count = 0 Then
                    lcTerminationNoticeListItems.Add(lcTerminationNoticeListItem)
                Else
                    If lcHouseholdId <> lcTerminationNoticeListItem.HouseholdId Then
                        lcTerminationNoticeListItems.Add(lcTerminationNoticeListItem)
                    End If
                End If
                lcHouseholdId = lcTerminationNoticeListItem.HouseholdId
            Next
            Return lcTerminationNoticeListItems
        Catch ex As Exception
            Throw ex
        End Try
    End Function
    ''' <summary>
    ''' Points help at Clinic.chm in a Help folder next to the application's base directory. It sets
    ''' the pause checkbox on each time the form loads.
    ''' </summary>
    Private Sub frmPendingTerminationNotices_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Cursor = Cursors.WaitCursor

        Me.HelpProvider1.HelpNamespace = System.AppDomain.CurrentDomain.BaseDirectory & "..\Help\Clinic.chm"

        Me.HelpProvider1.SetHelpKeyword(Me, "clinic/generate_official_notification_screen.htm")

        Dim lcResourceManager As New WIC.Common.ResourceManager

        Try
            Me.Icon = lcResourceManager.GetIcon(4003)
            Me.Text = FormTitle

            Me.CtlAddressLabels.chkPauseAfterGeneratingLabels.Checked = True

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            lcResourceManager = Nothing
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Runs in this order: verify, fetch the notice, optionally print labels, find the report
    ''' printer, then print the Spanish group and the non-Spanish group with their health notes. Any
    ''' exception goes to HandleException and leaves DialogResult unset, so the dialog does not
    ''' close as OK.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Me.Cursor = Cursors.WaitCursor
        Dim lcResourceManager As New WIC.Common.ResourceManager
        Dim message As String = "The official notice cannot be generated at this time because the participant is not nearing the end of their current certification or becoming categorically ineligible."
        Dim HouseholdAddressLabel As WIC.Participant.PendingTerminationNoticeListItem
        Dim HouseholdAddressLabels As WIC.Participant.PendingTerminationNoticeListItems
        Try
            Me.Verify()
            If Me.mCertificationId = 0 Then
                MsgBox(message, MsgBoxStyle.Exclamation, "Official Notification") : Exit Sub
            End If


            HouseholdAddressLabels = New PendingTerminationNoticeListItems
            ' Returns a single item. A missing or empty StateWicId is treated as "no notice" and
            ' stops the process with the same message.
            HouseholdAddressLabel = WIC.ServiceAgents.Instance.ParticipantServicesAgent.GetPendingTerminationNotice(Me.mCertificationId, mPendingCertificationID)

            If HouseholdAddressLabel.StateWicId Is Nothing OrElse HouseholdAddressLabel.StateWicId = "" Then
                MsgBox(message, MsgBoxStyle.Exclamation, "Official Notification") : Exit Sub
            End If
            Dim labelOne As WIC.Participant.AgencyHouseholdAddressLabel = HouseholdAddressLabel
            ' Keeps the text after the first hyphen and trims it, so "12 - North Clinic" becomes
            ' "North Clinic". With no hyphen, IndexOf returns -1, the start becomes 0, and the
            ' full name is kept. labelOne is a base-type variable pointing at the same object, so
            ' the edits appear in the item added to the list.
            labelOne.AgencyName = labelOne.AgencyName.Substring(labelOne.AgencyName.IndexOf("-") + 1, Len(labelOne.AgencyName) - (labelOne.AgencyName.IndexOf("-") + 1)).Trim
            labelOne.AgencyTelephone = WIC.Common.Utilities.FormatTelePhone(labelOne.AgencyTelephone)
            HouseholdAddressLabels.Add(HouseholdAddressLabel)


            If CtlAddressLabels.GenerateLabelsFirst Then
                ' The label report definition takes WaitingListActivationListItems, so the
                ' notice's name and address are copied into that item type.
                Dim waitingListActivationListItems As New WIC.Participant.WaitingListActivationListItems
                Dim labelOne1 As New WIC.Participant.WaitingListActivationListItem
                With labelOne1
                    .StateWicId = HouseholdAddressLabel.StateWicId
                    .FirstName = HouseholdAddressLabel.FirstName
                    ' A Nothing middle initial becomes "" so the label prints without that part.
                    If HouseholdAddressLabel.MiddleInitial IsNot Nothing Then
                        .MiddleInitial = HouseholdAddressLabel.MiddleInitial
                    Else
                        .MiddleInitial = ""
                    End If

                    .LastName = HouseholdAddressLabel.LastName
                    .HouseholdAddress = HouseholdAddressLabel.Address
                    .HouseholdCity = HouseholdAddressLabel.City
                    .HouseholdState = HouseholdAddressLabel.State
                    .HouseholdZip = HouseholdAddressLabel.Zip
                End With
                waitingListActivationListItems.Add(labelOne1)
                If CtlAddressLabels.StartingLabelPosition > 0 Then


                    'Use the starting label position to insert blank labels ahead of the participant's label
                    Dim startLabel As Integer = CtlAddressLabels.StartingLabelPosition
                    Dim i As Integer
                    ' Inserts StartingLabelPosition minus 1 blank labels at the front of the list.
                    ' For example, position 4 gives three blanks and then the participant, who
                    ' prints in the fourth slot. Position 1 inserts none.
                    For i = 1 To startLabel - 1
                        labelOne1 = New WIC.Participant.WaitingListActivationListItem

                        With labelOne1
                            .StateWicId = ""
                            .HouseholdAddress = ""
                            .HouseholdCity = ""
                            .HouseholdState = ""
                            .HouseholdZip = ""
                            .LastName = ""
                            .MiddleInitial = ""
                            .FirstName = ""
                        End With


                        waitingListActivationListItems.Insert(0, labelOne1)
                    Next i
                End If

                ' The label-type text chooses the sheet layout. Any other value prints no labels
                ' but the letter still follows.
                If CtlAddressLabels.LabelType = "Avery5160" Then
                    Dim serviceTracking5160AddressLabels As New WaitingListNoticeDocumentAddressLabelsReportDefinition(waitingListActivationListItems, WIC.Common.AddressLabelSettings.lteLabelTypeEnumType.Avery5160)
                    WIC.Windows.Reporting.ReportManager.SendReportToPrinter(serviceTracking5160AddressLabels, WIC.Shared.Settings.PrinterType.WICAddressLabels, 1, WIC.Reporting.PaperOrientation.Portrait, WIC.Reporting.DuplexSetting.Simplex)
                ElseIf CtlAddressLabels.LabelType = "Avery5163" Then
                    Dim serviceTracking5163AddressLabels As New WaitingListNoticeDocumentAddressLabelsReportDefinition(waitingListActivationListItems, WIC.Common.AddressLabelSettings.lteLabelTypeEnumType.Avery5163)
                    WIC.Windows.Reporting.ReportManager.SendReportToPrinter(serviceTracking5163AddressLabels, WIC.Shared.Settings.PrinterType.WICAddressLabels, 1, WIC.Reporting.PaperOrientation.Portrait, WIC.Reporting.DuplexSetting.Simplex)
                ElseIf CtlAddressLabels.LabelType = "Avery4013" Then
                    Dim serviceTracking4013AddressLabels As New WaitingListNoticeDocumentAddressLabelsReportDefinition(waitingListActivationListItems, WIC.Common.AddressLabelSettings.lteLabelTypeEnumType.Avery4013)
                    WIC.Windows.Reporting.ReportManager.SendReportToPrinter(serviceTracking4013AddressLabels, WIC.Shared.Settings.PrinterType.WICAddressLabels, 1, WIC.Reporting.PaperOrientation.Portrait, WIC.Reporting.DuplexSetting.Simplex)
                End If
                ' The pause lets the operator change paper before the letter goes to the report
                ' printer.
                If CtlAddressLabels.PauseAfterPrintingLabels = True Then
                    MsgBox(lcResourceManager.GetString(10164), vbOKOnly, Me.PauseAfterGeneratingLabel)
                End If
            End If

            Dim printerName As String = String.Empty
            Dim printerSetting As New WIC.Shared.Settings.PrinterSetting
            ' The letter printer comes from the workstation's default-printer settings. If none is
            ' set, the exception is raised after any labels have already printed.
            printerSetting = WIC.Windows.Common.frmDefaultPrinters.GetReportPrinterName(WIC.Shared.Settings.PrinterType.WICReports)

            If printerSetting Is Nothing Then
                Throw New ApplicationException("No printer has been specified for this workstation.")
            Else
                printerName = printerSetting.PrinterName
            End If

            Dim trayKind As Integer = WIC.Windows.Common.frmDefaultPrinters.GetReportTrayKind(WIC.Shared.Settings.PrinterType.WICReports)

            Dim lcAuthenticationManager As New WIC.Shared.Security.AuthenticationManager
            Dim lcFilters As New Filters
            ' Search returns the subset whose WantsSpanishLetters is True. HouseholdAddressLabels
            ' still holds the full list, which the second pass needs.
            lcFilters.Add(New DRALENIA.BPDS.DataAccess.Filter("WantsSpanishLetters", DRALENIA.BPDS.DataAccess.OperatorType.Equal, True), DataAccess.ComparerType.And)
            Dim lcHouseholdAddressLabels As PendingTerminationNoticeListItems = HouseholdAddressLabels.Search(lcFilters)

            If lcHouseholdAddressLabels.Count > 0 Then

                Dim lcHoldTermination As New OfficalNotificationMergeReport(lcHouseholdAddressLabels)
                ' The notice type control chooses between postcard and letter format for the merge
                ' report.
                lcHoldTermination.IsPostcard = ctlNoticeType.radPostcard.Checked
                lcHoldTermination.IsSpanish = True

                lcHoldTermination.PrintLetter(printerName, trayKind, System.Windows.Forms.Application.StartupPath)
                Dim lcCaseHoldHealthNote As HealthNote

                For Each PendingTerminationHealthNote As PendingTerminationNoticeListItem In lcHouseholdAddressLabels
                    ' Builds each health note from the report's default text, then appends the
                    ' termination date in MM/dd/yyyy format and the reason, each after a blank
                    ' line.
                    lcCaseHoldHealthNote = lcHoldTermination.GetHealthNote(PendingTerminationHealthNote.StateWicId, lcAuthenticationManager.CurrentUser.UserId)
                    Dim buildText As StringBuilder = New StringBuilder(lcCaseHoldHealthNote.Text)
                    buildText.Append(ControlChars.CrLf & ControlChars.CrLf).Append("Termination Date: ").Append(PendingTerminationHealthNote.PendingTerminationDate.ToString("MM/dd/yyyy")).Append(ControlChars.CrLf & ControlChars.CrLf).Append("Termination Reason: ").Append(PendingTerminationHealthNote.PendingTerminationReason)
                    lcCaseHoldHealthNote.Text = buildText.ToString()
                    If Not String.IsNullOrEmpty(ApplicationAreaCode) Then
                        lcCaseHoldHealthNote.ApplicationAreaCode = ApplicationAreaCode
                    End If
                    ' Notes are saved only after PrintLetter returns, so a print failure saves no
                    ' notes for that group.
                    WIC.ServiceAgents.Instance.ParticipantServicesAgent.SaveHealthNote(lcCaseHoldHealthNote)


                Next

            End If

            ' Second pass: HouseholdAddressLabels is replaced by its non-Spanish subset. The
            ' single notice added above matches at most one of the two filters.
            lcFilters = New Filters
            lcFilters.Add(New DRALENIA.BPDS.DataAccess.Filter("WantsSpanishLetters", DRALENIA.BPDS.DataAccess.OperatorType.Equal, False), DRALENIA.BPDS.DataAccess.ComparerType.And)
            HouseholdAddressLabels = HouseholdAddressLabels.Search(lcFilters)

            If HouseholdAddressLabels.Count > 0 Then

                Dim lcHoldTermination As New OfficalNotificationMergeReport(HouseholdAddressLabels)
                lcHoldTermination.IsPostcard = ctlNoticeType.radPostcard.Checked
                lcHoldTermination.IsSpanish = False
                lcHoldTermination.PrintLetter(printerName, trayKind, System.Windows.Forms.Application.StartupPath)
                Dim lcCaseHoldHealthNote As HealthNote

                For Each PendingTerminationHealthNote As PendingTerminationNoticeListItem In HouseholdAddressLabels
                    lcCaseHoldHealthNote = lcHoldTermination.GetHealthNote(PendingTerminationHealthNote.StateWicId, lcAuthenticationManager.CurrentUser.UserId)
                    Dim buildText As StringBuilder = New StringBuilder(lcCaseHoldHealthNote.Text)
                    buildText.Append(ControlChars.CrLf & ControlChars.CrLf).Append("Termination Date: ").Append(PendingTerminationHealthNote.PendingTerminationDate.ToString("MM/dd/yyyy")).Append(ControlChars.CrLf & ControlChars.CrLf).Append("Termination Reason: ").Append(PendingTerminationHealthNote.PendingTerminationReason)
                    lcCaseHoldHealthNote.Text = buildText.ToString()
                    If Not String.IsNullOrEmpty(ApplicationAreaCode) Then
                        lcCaseHoldHealthNote.ApplicationAreaCode = ApplicationAreaCode
                    End If

                    WIC.ServiceAgents.Instance.ParticipantServicesAgent.SaveHealthNote(lcCaseHoldHealthNote)


                Next
            End If

            ' Set only after both passes finish without an exception, which tells the caller the
            ' notice was produced.
            Me.DialogResult = System.Windows.Forms.DialogResult.OK

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            lcResourceManager = Nothing
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Drops the form's references to its rules, notice list and resource manager when the form
    ''' closes.
    ''' </summary>
    Private Sub frmGeneratePendingTerminationNotice_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        Me.Cursor = Cursors.WaitCursor
        Try
            mBrokenRules = Nothing
            mTerminationNoticeListItems = Nothing
            mResourceManager = Nothing
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub
End Class
End Namespace
