' Records an applicant as ineligible for a reason code set by the caller, closes out the member's
' existing certification, saves the participant, and can print a notice of ineligibility. The
' caller must set Participant and ReasonCode before the form loads, because Load and OK use both
' without null checks. Load shows the reason's description. OK does the saves and then picks the
' English or Spanish notice from the household's language. The English notice goes straight to the
' laser printer, while the Spanish one prints only after the user confirms a print dialog.
Imports DRALENIA.BPDS.Windows
Imports WIC.Reporting
Imports WIC.Windows.Reporting
Imports WIC.Shared.Settings

Public Class frmMarkApplicantIneligible
    Inherits DRALENIA.BPDS.Windows.Forms.Form

#Region "MemberVariables"

    ''' <summary>
    ''' Participant being marked ineligible. After OK it is replaced by the object returned from
    ''' SaveParticipant.
    ''' </summary>
    Private mParticipant As Participant.Participant
    ''' <summary>
    ''' Code in the CaseIneligibilityReason dictionary category. It is written to the certification
    ''' as IneligibleReasonCode.
    ''' </summary>
    Private mReasonCode As String
    Private mCertIneligibilityReason As String
    Private Const FromTitle As String = "Mark Applicant as Ineligible"
    Private DefaultLanguage As String = "English"
    ''' <summary>
    ''' A language description equal to this value selects the Spanish notice. Any other value,
    ''' including an empty one, selects the English notice.
    ''' </summary>
    Private OtherLanguage As String = "Spanish"
    ''' <summary>
    ''' Sets the length of the report parameter array. Both notice methods fill exactly indices 0
    ''' and 1, so changing this needs matching assignments there.
    ''' </summary>
    Private ReportParameterCount As Integer = 2
#End Region

#Region "Properties"

    Public Property Participant() As Participant.Participant
        Get
            Return mParticipant
        End Get
        Set(ByVal Value As Participant.Participant)
            mParticipant = Value
        End Set
    End Property

    Public Property ReasonCode() As String
        Get
            Return mReasonCode
        End Get
        Set(ByVal Value As String)
            mReasonCode = Value
        End Set
    End Property

#End Region

#Region "Methods"

#Region "Form"

    Private Sub frmMarkApplicantIneligible_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Cursor = Cursors.WaitCursor

        ' Resolves the help file one folder above the application's base directory.
        Me.HelpProvider1.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory + _
                                         "..\help\Clinic.chm"


        Try


            Me.Text = frmMarkApplicantIneligible.FromTitle


            ' The reason description is looked up only when the participant has a certification.
            ' Otherwise the label keeps its designer text.
            If Not mParticipant.Certification Is Nothing Then

                mCertIneligibilityReason = LocalCache.Dictionary.GetListItemDescription(LocalCache.Dictionary.DictionaryCategoryEnum.CaseIneligibilityReason, mReasonCode, False)
                Me.lblInEligReasonVal.Text = mCertIneligibilityReason

            End If

        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try

        Me.Cursor = Cursors.Default

    End Sub

#End Region


    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOK.Click

        Dim strLanguagePreferenceCode As String

        Me.Cursor = Cursors.WaitCursor

        Try
            ' A CertificationId above zero means the member already has a certification on file,
            ' and that certification must be closed before the new one takes its place.
            If mParticipant.Member.CertificationId > 0 Then
                Dim cert As Participant.Certification = ServiceAgents.Instance.ParticipantServicesAgent.GetCertification(mParticipant.Member.CertificationId)
                If cert IsNot Nothing AndAlso cert.IsValid AndAlso cert IsNot Nothing Then
                    ' Example: the stored certification is Pregnant, the new one has another
                    ' status, and the new one has PregnancyId 5. The old certification is then
                    ' terminated today. In every other case it only gets today's end date.
                    If (cert.WicStatusCode = Common.Enums.WicStatusCode.Pregnant AndAlso mParticipant.Certification.WicStatusCode <> Common.Enums.WicStatusCode.Pregnant) _
                            AndAlso (mParticipant.Certification.PregnancyId > 0) Then
                        cert.TerminationReasonCode = "J" 'Terminated by PEP conversion correction
                        cert.TerminationDate = Date.Today
                    Else
                        cert.EndDate = Date.Today
                    End If
                    ServiceAgents.Instance.ParticipantServicesAgent.SaveCertification(cert)
                    cert = Nothing
                End If
            End If

            ' These steps come after the old certification is saved, so the member points at the
            ' new certification only once the previous one is closed.
            mParticipant.Certification.IneligibleDate = Date.Today
            mParticipant.Member.CertificationId = mParticipant.Certification.CertificationId
            mParticipant.Member.PendingCertificationId = 0 ' clear any pending certificationid
            mParticipant.Certification.IneligibleReasonCode = mReasonCode 'Defect 1452

            ' Later reads of the household language and the StateWicId come from this saved copy,
            ' not from the object passed in.
            Me.Participant = ServiceAgents.Instance.ParticipantServicesAgent.SaveParticipant(mParticipant)


            ' Holds a description, not a code, because it is later compared with the description
            ' "Spanish". It stays empty when the household has no preference.
            strLanguagePreferenceCode = LocalCache.Dictionary.GetListItemDescription(LocalCache.Dictionary.DictionaryCategoryEnum.ApplicantLanguagePreference, Me.Participant.Household.LanguagePreferenceCode, False)

            If Me.chkCrtIneligNotice.Checked Then

                ' When no language preference is set, use the household's first language, otherwise English.
                If strLanguagePreferenceCode = "" Then

                    Dim objLanguage As New LocalCache.DictionaryListItems()
                    Dim listItemTemp As New LocalCache.DictionaryListItem

                    Dim flgDefaultLang As Boolean = False
                    Dim MatchDesc As String = String.Empty
                    Dim DefDesc As String = String.Empty
                    ' The first loop looks for the English entry, ignoring case. If no entry
                    ' matches, DefDesc stays empty, which still leads to the English notice.
                    objLanguage = LocalCache.Dictionary.GetList(LocalCache.Dictionary.DictionaryCategoryEnum.ApplicantLanguagePreference, False, False)
                    If objLanguage.Count > 0 Then
                        For Each listItemTemp In objLanguage
                            If listItemTemp.Description.ToString().ToUpper() = "ENGLISH" Then
                                DefDesc = listItemTemp.Description
                                Exit For
                            End If
                        Next
                    End If
                    ' Language1Code is matched against each entry's ExternalID. If the list is
                    ' empty, the preference stays empty and the English notice is printed.
                    If (Not Me.Participant.Household.Language1Code Is Nothing) Then
                        If objLanguage.Count > 0 Then
                            For Each listItemTemp In objLanguage
                                If listItemTemp.ExternalID = Me.Participant.Household.Language1Code Then
                                    MatchDesc = listItemTemp.Description
                                    flgDefaultLang = True
                                    Exit For
                                End If
                            Next
                            If flgDefaultLang = True Then
                                ' Language Preference Found
                                strLanguagePreferenceCode = MatchDesc
                            Else
                                strLanguagePreferenceCode = DefDesc
                            End If

                        End If

                    Else
                        strLanguagePreferenceCode = DefDesc
                    End If

                End If

                ' The match is exact and case-sensitive, so a description of "SPANISH" would print
                ' the English notice.
                If strLanguagePreferenceCode = OtherLanguage Then
                    GenerateIneligibilityNoticeSpanish()
                Else
                    GenerateIneligibilityNoticeEnglish()
                End If
            End If

            ' This is reached even when printing the notice fails, because each notice method
            ' handles its own exceptions. A failure earlier in this block leaves DialogResult
            ' unset.
            Me.DialogResult = System.Windows.Forms.DialogResult.OK

        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try

        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Builds the English notice from the participant's first ineligibility notice record and sends
    ''' it directly to the laser printer.
    ''' </summary>
    Private Sub GenerateIneligibilityNoticeEnglish()

        Dim oReportEngine As New ReportEngine
        Dim settings As New PrintSettings



        Dim oReportParameters As New Reporting.ReportParameter
        Dim ary() As Reporting.ReportParameter


        Dim oIneligibNotice As Participant.IneligibilityNotices = Nothing

        Dim StateProfDetl As Utilities.StateProfileDetail = New Utilities.StateProfileDetail

        Cursor = Cursors.WaitCursor

        Try

            ' The notices are fetched by the member's StateWicId. Only element 0 is printed.
            oIneligibNotice = ServiceAgents.Instance.ParticipantServicesAgent.GetIneligibilityNotices(mParticipant.Member.StateWicId)
            StateProfDetl = ServiceAgents.Instance.SystemServicesAgent.GetStateProfileDetail

            If oIneligibNotice IsNot Nothing Then

                ' Creates a ReportParameterCount-long array typed by the parameter's runtime type.
                ' Slots 0 and 1 are filled next.
                ary = DirectCast(Array.CreateInstance(oReportParameters.GetType(), ReportParameterCount), Reporting.ReportParameter())
                ary(0) = New Reporting.ReportParameter()
                ary(0).Name = "ReportName"
                ary(0).Value = "Notice of Ineligibility"

                ary(1) = New Reporting.ReportParameter()
                ary(1).Name = "StateWicProgram"
                ary(1).Value = LocalCache.BusinessRules.GetReportHeading()

                ' Prints one copy in portrait with the application's default duplex setting, with
                ' no print dialog. The Spanish path passes True as the definition's last argument
                ' instead of False.
                ReportManager.SendReportToPrinter(New IneligibilityNoticeReportDefinition(oIneligibNotice(0), ary, False), PrinterType.Laser, 1, Reporting.PaperOrientation.Portrait, Reporting.DuplexSetting.UseAppDefault)


            End If

        Catch ex As Exception

            HandleException(ex, Me.Text)

        Finally

            ' Runs on success and on failure, so the cursor is always restored here, before
            ' btnOK_Click restores it again.
            oReportParameters = Nothing


            settings = Nothing
            oReportEngine = Nothing

            If (Not oIneligibNotice Is Nothing) Then

                oIneligibNotice = Nothing
            End If

            Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' Builds the Spanish notice with the same parameters as the English one except the translated
    ''' report name. It prints through the report engine after the user picks the print settings.
    ''' </summary>
    Private Sub GenerateIneligibilityNoticeSpanish()


        Dim oReportEngine As New ReportEngine
        Dim settings As New PrintSettings


        Dim oReportParameters As New Reporting.ReportParameter
        Dim ary() As Reporting.ReportParameter


        Dim oIneligibNotice As Participant.IneligibilityNotices = Nothing

        Dim StateProfDetl As Utilities.StateProfileDetail = New Utilities.StateProfileDetail

        Cursor = Cursors.WaitCursor

        Try

            oIneligibNotice = ServiceAgents.Instance.ParticipantServicesAgent.GetIneligibilityNotices(mParticipant.Member.StateWicId)
            StateProfDetl = ServiceAgents.Instance.SystemServicesAgent.GetStateProfileDetail

            If oIneligibNotice IsNot Nothing Then

                ary = DirectCast(Array.CreateInstance(oReportParameters.GetType(), ReportParameterCount), Reporting.ReportParameter())
                ary(0) = New Reporting.ReportParameter()
                ary(0).Name = "ReportName"
                ary(0).Value = "Aviso de No Elegibilidad"

                ary(1) = New Reporting.ReportParameter()
                ary(1).Name = "StateWicProgram"
                ary(1).Value = LocalCache.BusinessRules.GetReportHeading()

                settings.PaperOrientation = Reporting.PaperOrientation.Portrait


                ' If the dialog is cancelled, nothing is printed and no error is raised. The
                ' caller still sets DialogResult to OK.
                If settings.ShowPrintDialog() = DialogResult.OK Then

                    oReportEngine.CreateReport(New IneligibilityNoticeReportDefinition(oIneligibNotice(0), ary, True), settings)
                End If



            End If

        Catch ex As Exception

            HandleException(ex, Me.Text)

        Finally

            oReportParameters = Nothing


            settings = Nothing
            oReportEngine = Nothing

            If (Not oIneligibNotice Is Nothing) Then

                oIneligibNotice = Nothing
            End If

            Cursor = Cursors.Default
        End Try

    End Sub

#End Region

End Class
