' Handles a change to an infant's breastfeeding amount in the participant folder, and switches the
' folder's tab user controls on and off. ModifyMothersPrescription compares the edited Participant
' with mOriginalParticipant to decide whether the food prescription must be rebuilt. When it must,
' it may terminate the mother, saves the participant and risk factors, deletes current and future
' prescriptions and saves a default one. It then updates the mother's prescription, and may print
' a notice to her when the infant moves to code "5". The Enable/Disable pairs share each control's
' IsEnabled flag and push mParticipant into the controls so they show the current record.
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.Windows.Forms
Imports infragistics.win.ultrawintree
Imports infragistics.win
Imports System.Windows.Forms
Imports System
Imports System.Data
Imports System.Drawing
Imports Wic.Common
Imports Wic.Interview
Imports Wic.Participant
Imports Wic.FoodInstruments
Imports Wic.Messages.AppStateListener
Imports Wic.LocalCache
Imports Wic.Shared.Settings
Imports Wic.Shared.Security
Imports Wic.Windows.Common
Imports Wic.Notices
Imports Wic.Utilities
Imports Wic.Shared
Imports Wic.Security
Imports infragistics.win.ultrawinschedule
Imports Wic.Windows.Calendar
Imports Wic.Windows.FoodInstruments
Imports WIC.Windows.Participant
Imports Wic.Windows


Partial Public Class frmParticipantFolder
    Inherits DRALENIA.BPDS.Windows.Forms.Form

#Region " Private Member Vars "

#End Region

#Region " Private Functions and Methods "

    ''' <summary>
    ''' Returns False only when the user answers No to either confirmation prompt; every other path
    ''' returns True because processNotice is never reassigned. Nothing happens unless the member's
    ''' status is Infant and Participant.Child exists.
    ''' </summary>
    Private Function ModifyMothersPrescription() As Boolean


        Dim processNotice As Boolean = True
        Dim brestFeedChanged As Boolean = False
        ' Holds the original breastfeeding code as an integer, or -1 when the original code is
        ' blank.
        Dim bfOrigin As Integer
        If Me.Participant.Member.WicStatusCode = WIC.Common.Enums.WicStatusCode.Infant AndAlso _
            Not Participant.Child Is Nothing Then

            ' The prescription rebuild is considered only while the health information tab is the
            ' selected tab (mSelectedIndex); the mother update further down runs either way.
            If Me.upcHealthInformation.Tab.Index = mSelectedIndex Then
                If mOriginalParticipant.Child.AmountBreastfeedingCode.Trim <> "" Then
                    bfOrigin = CInt(mOriginalParticipant.Child.AmountBreastfeedingCode)
                Else
                    bfOrigin = -1
                End If
                ' A change is found by plain string comparison of the codes, so an original "4"
                ' edited to "3" marks it changed. If the code is unchanged but was 4, it still
                ' counts as changed when the certification is valid with a VOC document and the
                ' prescriptions are missing or out of date.
                If mOriginalParticipant.Child.AmountBreastfeedingCode <> Participant.Child.AmountBreastfeedingCode Then
                    brestFeedChanged = True
                Else
                    If bfOrigin = 4 Then
                        If Not Participant.Certification Is Nothing AndAlso _
                        mParticipant.Certification.IsValid AndAlso Me.Participant.Certification.HasVocDocument Then


                            Dim isNullPrescript As Integer
                            ' isNullPrescript becomes 1 only when the list exists but holds no
                            ' prescriptions; a Nothing list or a non-empty list gives 0.
                            If Participant.FoodPrescriptions Is Nothing OrElse _
                               Participant.FoodPrescriptions.Count <> 0 Then
                                isNullPrescript = 0
                            Else
                                isNullPrescript = 1
                            End If

                            Dim isPrescriptExpired As Integer
                            ' Marks the prescriptions as expired when the certification started
                            ' after the CreateDate of the last prescription in the list. For
                            ' example, a recertification that begins after that prescription was
                            ' created sets the flag to 1.
                            If Not Participant.FoodPrescriptions Is Nothing AndAlso _
                               Participant.FoodPrescriptions.Count > 0 AndAlso _
                               Participant.Certification.StartDate > Participant.FoodPrescriptions(Participant.FoodPrescriptions.Count - 1).CreateDate Then

                                isPrescriptExpired = 1
                            Else
                                isPrescriptExpired = 0
                            End If

                            ' The two 0/1 integers are combined with a bitwise Or, so a non-zero
                            ' result (either flag set) converts to True.
                            If isNullPrescript Or isPrescriptExpired Then
                                brestFeedChanged = True
                            Else
                                brestFeedChanged = False
                            End If
                        Else
                            brestFeedChanged = False
                        End If
                    Else
                        brestFeedChanged = False
                    End If
                End If
                ' The warning is shown when the prescription control is disabled, flagged not
                ' enabled, or view-only, or when HasPermission returns False for both the Denied
                ' and ReadOnly levels of the food instrument feature. After the warning nothing is
                ' saved, but the method still goes on to the mother update below.
                If brestFeedChanged AndAlso Not Me.Participant.Certification Is Nothing AndAlso mParticipant.Certification.IsValid Then

                    'If user doesn't have permission, he's not able to check those data.
                    'therefore, we should issue an warning
                    If Not Me.ctlFoodPrescription.Enabled _
                       Or Not Me.ctlFoodPrescription.IsEnabled _
                       Or Me.ctlFoodPrescription.IsViewOnly _
                       OrElse (Not ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Denied, FeatureTypeEnum.ParticipantFolder_Enrollment_Food_Instrument) AndAlso _
                               Not ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.ReadOnly, FeatureTypeEnum.ParticipantFolder_Enrollment_Food_Instrument)) Then
                        MsgBox("You do not have the necessary permission to allow the system to update the food prescriptions automatically.", MsgBoxStyle.Exclamation, Me.Text)
                    Else
                        Dim msgText As String = "The Food Prescription will be changed as a result of the Breastfeeding Status change. Do you want to continue?"
                        ' DefaultButton2 makes No the default answer; answering No returns False
                        ' at once and skips the mother update as well.
                        Dim resultMethod As MsgBoxResult = MsgBox(msgText, CType(MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2 + MsgBoxStyle.Question, MsgBoxStyle), MessageBoxCaption)

                        If resultMethod = MsgBoxResult.Yes Then
                            ' When the health information control says the mother should be
                            ' terminated, her certification is saved first with today's
                            ' termination date and reason code "0". Her member record is then
                            ' saved with the terminated flags set.
                            If Me.ctlHealthInformation.TerminateMother Then
                                Dim mother As WIC.Participant.Member
                                Dim cert As WIC.Participant.Certification

                                ' Terminate the mother in her absence, since we now know that the 
                                ' new Breast Feeding Status merits an automatic termination.
                                mother = WIC.ServiceAgents.Instance.ParticipantServicesAgent.GetMember(mParticipant.Child.MotherStateWicId)
                                cert = WIC.ServiceAgents.Instance.ParticipantServicesAgent.GetCertification(mother.CertificationId)
                                cert.TerminationDate = Today
                                cert.TerminationReasonCode = CStr(0)
                                WIC.ServiceAgents.Instance.ParticipantServicesAgent.SaveCertification(cert)
                                mother.HasValidCertification = False
                                mother.TerminatedDate = Today
                                mother.IsTerminated = True
                                WIC.ServiceAgents.Instance.ParticipantServicesAgent.SaveMember(mother)

                            End If

                            ' The saved participant returned by the service replaces mParticipant.
                            ' Risk factors are saved only when the certification is valid and the
                            ' service reports changed risk factors.
                            mParticipantChanged = True
                            mParticipant = WIC.ServiceAgents.Instance.ParticipantServicesAgent.SaveParticipant(mParticipant)
                            If Not mParticipant.Certification Is Nothing AndAlso mParticipant.Certification.IsValid Then
                                If WIC.ServiceAgents.Instance.ParticipantServicesAgent.HasChangeInRiskfactors(mParticipant.Member.StateWicId) Then
                                    mParticipant = WIC.ServiceAgents.Instance.ParticipantServicesAgent.SaveRiskFactors(mParticipant)
                                End If
                            End If
                            mHasSaved = True
                            ' Only prescriptions dated today or later are deleted, so past
                            ' issuance stays. The list is then reloaded from the certification
                            ' start date and date of birth, so the default prescription below does
                            ' not see the deleted entries.
                            If Not Participant.FoodPrescriptions Is Nothing AndAlso Participant.FoodPrescriptions.Count > 0 Then

                                For Each prescription As FoodPrescription In Participant.FoodPrescriptions
                                    If prescription.PrescriptionDate >= Today Then
                                        WIC.ServiceAgents.Instance.FoodInstrumentServiceAgent.DeleteFoodPrescription( _
                                        prescription.StateWicId, prescription.PrescriptionDate)
                                    End If
                                Next

                                ' clear out in-memory copies of food prescriptions
                                Participant.FoodPrescriptions = WIC.ServiceAgents.Instance.FoodInstrumentServiceAgent.GetFoodPrescriptions(Participant.StateWicId, Participant.Certification.StartDate, Participant.Member.DateOfBirth)
                            End If

                            If Not Participant.Certification Is Nothing Then
                                Try
                                    ' The default prescription is built for today and saved only
                                    ' when it yields at least one prescription. A
                                    ' BusinessObjectException is reported through HandleException
                                    ' and does not stop the method.
                                    Dim dp As New DefaultPrescripton(Participant, Today, Me.Text, False, True)

                                    If Not dp.FoodPrescriptions Is Nothing AndAlso dp.FoodPrescriptions.Count > 0 Then
                                        dp.AddToParticipantAndSave()
                                    End If
                                Catch exp As DRALENIA.BPDS.BusinessObjectException
                                    HandleException(exp, Me.Text)
                                End Try
                            End If
                        Else
                            Return False
                        End If
                    End If
                End If

            End If
            ' isMotherToMyInfant becomes True only when the mother can be loaded and her
            ' post-partum infants include this member's StateWicId. It stays False when the child
            ' has no mother id or no mother date of birth.
            Dim isMotherToMyInfant As Boolean = False
            Dim mom As WIC.Participant.Participant = Nothing
            If Participant.Child.MotherStateWicId <> String.Empty _
                AndAlso Participant.Child.MotherDateOfBirth <> Nothing Then

                mom = WIC.ServiceAgents.Instance.ParticipantServicesAgent.GetParticipant(Me.Participant.Child.MotherStateWicId)
                If Not mom Is Nothing AndAlso Not mom.PostPartumInfants Is Nothing AndAlso  _
                   mom.PostPartumInfants.Count > 0 Then
                    For Each infant As Wic.Participant.PostPartumInfant In mom.PostPartumInfants
                        If infant.StateWicId = Me.Participant.Member.StateWicId Then
                            isMotherToMyInfant = True
                            Exit For
                        End If
                    Next
                End If
                ' The mother's prescription is altered only when the link is confirmed, the
                ' breastfeeding code differs from the original, and the loaded mother is not
                ' terminated. Her entry in the participant list is refreshed afterwards even if
                ' UpdateMother raised a handled exception.
                If isMotherToMyInfant AndAlso Participant.Child.AmountBreastfeedingCode <> mOriginalParticipant.Child.AmountBreastfeedingCode Then
                    Dim alterBA As New clsAlterPrescription.AlterBfAmt(Me.Participant, mom, Me.InvokeCGS)
                    If Not mom.Member.IsTerminated Then
                        Try
                            alterBA.UpdateMother()
                        Catch ex As DRALENIA.BPDS.BusinessObjectException
                            HandleException(ex, Me.Text)
                        End Try
                        RefreshParticipantList(mom.StateWicId)
                    End If
                End If

            End If

            ' Fires only on a move to code "5" from any other code; And evaluates both sides. The
            ' helper returns True when all of the mother's post-partum infants already carry "5".
            If Not mOriginalParticipant.Child.AmountBreastfeedingCode = "5" And mParticipant.Child.AmountBreastfeedingCode = "5" Then
                If HasOtherSiblingsWhoAreNotReceivingTheMaxFormula() Then


                    If isMotherToMyInfant Then
                        ' The prompt appears only when today is past the date of birth plus six
                        ' months. For example, an infant born seven months ago gets the prompt,
                        ' while a five-month-old does not. Yes prints the mother's notice and sets
                        ' the notice flag; No returns False.
                        If Today > mParticipant.Member.DateOfBirth.AddMonths(6) Then
                            Dim msg As String = "Applicant is receiving more than the maximum amount of formula.  The mother is no longer eligible to receive food benefits.  Do you want to continue?"
                            Dim resultMethod As MsgBoxResult = MsgBox(msg, CType(MsgBoxStyle.YesNo + MsgBoxStyle.Question + MsgBoxStyle.DefaultButton2, MsgBoxStyle), MessageBoxCaption)
                            If resultMethod = MsgBoxResult.Yes Then
                                PrintNoticeForMotherOfInfantReceivingMoreThanMaxAmountOfFormula(mom)
                                mGeneratedNotice4MomOfInfants4IssueBenefits = True
                            Else
                                Return False
                            End If
                        End If
                    End If

                End If
            End If
        End If

        Return processNotice
    End Function
    ''' <summary>
    ''' Returns True as soon as a post-partum infant of the same mother, other than
    ''' InfantsStateWicID, has code "1". It returns False when the child has no mother id or no
    ''' infants are returned. The lookup passes infant id 0 and an empty third argument.
    ''' </summary>
    Private Function HasOtherSiblingsBreastfeeding(ByVal InfantsStateWicID As String) As Boolean
        Dim PPInfantsofMother As WIC.Participant.PostPartumInfants = Nothing
        Dim infantId As Integer = 0
        If Participant.Child.MotherStateWicId <> String.Empty _
        Then
            PPInfantsofMother = WIC.ServiceAgents.Instance.ParticipantServicesAgent.GetPostpartumInfants(infantId, Participant.Child.MotherStateWicId, String.Empty)
        End If

        If Not PPInfantsofMother Is Nothing Then
            For Each ppInfant As WIC.Participant.PostPartumInfant In PPInfantsofMother
                If ppInfant.AmountBreastfeedingCode = "1" And ppInfant.StateWicId <> InfantsStateWicID Then
                    Return True
                End If
            Next
        End If
        Return False
    End Function
    ''' <summary>
    ''' Returns False at the first post-partum infant whose code is not "5". It returns True when
    ''' all of them are "5", when the list is empty or Nothing, or when the child has no mother id.
    ''' The current infant is not excluded from the check.
    ''' </summary>
    Private Function HasOtherSiblingsWhoAreNotReceivingTheMaxFormula() As Boolean
        Dim PPInfantsofMother As WIC.Participant.PostPartumInfants = Nothing
        Dim infantId As Integer = 0
        If Participant.Child.MotherStateWicId <> String.Empty _
        Then
            PPInfantsofMother = WIC.ServiceAgents.Instance.ParticipantServicesAgent.GetPostpartumInfants(infantId, Participant.Child.MotherStateWicId, String.Empty)
        End If

        If Not PPInfantsofMother Is Nothing Then
            For Each ppInfant As WIC.Participant.PostPartumInfant In PPInfantsofMother
                If ppInfant.AmountBreastfeedingCode <> "5" Then
                    Return False
                End If
            Next
        End If
        Return True
    End Function

    ''' <summary>
    ''' Builds a single notice item for the mother from her clinic, household and member data, then
    ''' prints it on the workstation's laser printer. If no report printer is configured, an
    ''' ApplicationException is thrown before anything prints.
    ''' </summary>
    Private Sub PrintNoticeForMotherOfInfantReceivingMoreThanMaxAmountOfFormula(ByVal MotherParticipant As WIC.Participant.Participant)
        Dim terminationNotices As New TerminationNoticeListItems
        Dim terminationNoticeItem As New TerminationNoticeListItem

        ' Retrieve the participant agency data
        With terminationNoticeItem
            Dim thisParticipantClinic As New WIC.Utilities.Clinics
            Dim localRef As New LocalReferenceData
            Dim filterList As New Filters

            ' The clinic is found in local reference data by the mother's agency id and clinic id.
            ' When no row matches, the agency fields stay unset.
            filterList.Add(New Filter("AgencyId", OperatorType.Equal, MotherParticipant.Member.AgencyId), ComparerType.Equals)
            filterList.Add(New Filter("ServiceSiteID", OperatorType.Equal, MotherParticipant.Member.ClinicId), ComparerType.Equals)
            localRef.GetData(LocalReferenceData.TableEnum.Clinic, Wic.Utilities.Mapping.ClinicMapping.GetMappings, thisParticipantClinic, filterList, False)

            If thisParticipantClinic.Count > 0 Then
                ' This gets all the characters after the first - but doesn't include the - (substring logic)
                .AgencyName = thisParticipantClinic(0).ClinicName.Substring(thisParticipantClinic(0).ClinicName.IndexOf("-") + 1, Len(thisParticipantClinic(0).ClinicName) - (thisParticipantClinic(0).ClinicName.IndexOf("-") + 1)).Trim

                .AgencyAddress = thisParticipantClinic(0).Address
                .AgencyCity = thisParticipantClinic(0).City
                .AgencyState = thisParticipantClinic(0).StateCode
                .AgencyZipCode = Utilities.FormatZip(thisParticipantClinic(0).ZipCode)
                ' The fair hearing officer name is left blank; only the clinic telephone is filled
                ' in for that contact.
                .FairHearingOfficerName = ""
                .FairHearingOfficerTelephone = Utilities.FormatTelePhone(thisParticipantClinic(0).Telephone)
            End If
            thisParticipantClinic = Nothing
        End With

        ' A missing household is fetched by HouseholdId and assigned onto the passed-in mother
        ' object, so the caller's object also carries it afterwards.
        If MotherParticipant.Household Is Nothing Then
            MotherParticipant.Household = WIC.ServiceAgents.Instance.ParticipantServicesAgent.GetHousehold(MotherParticipant.Member.HouseholdId)

        End If

        With terminationNoticeItem
            .CertificationId = MotherParticipant.Certification.CertificationId
            ' The gender code is turned into its dictionary description before it goes on the
            ' notice.
            .Gender = Dictionary.GetListItemDescription(Dictionary.DictionaryCategoryEnum.Sex_Types, MotherParticipant.Member.GenderCode, False)
            .HouseholdId = MotherParticipant.Member.HouseholdId
            .LastName = MotherParticipant.Member.LastName
            .FirstName = MotherParticipant.Member.FirstName
            .MailAddress = MotherParticipant.Household.MailAddress
            .MailCity = MotherParticipant.Household.MailCity
            .MailState = MotherParticipant.Household.MailState
            .MailZip = Utilities.FormatZip(MotherParticipant.Household.MailZip.Trim)
            .MiddleInitial = MotherParticipant.Member.MiddleInitial

            Dim raceEthnicity As New RaceEthnicityListItems
            Dim localRef As New LocalReferenceData
            Dim filterList As New Filters

            ' Race/ethnicity is looked up in local reference data by the member's code; the first
            ' match supplies the description, and with no match the field stays unset.
            filterList.Add(New Filter("WICRACEETHNICITYCD", OperatorType.Equal, MotherParticipant.Member.RaceEthnicityCode), ComparerType.Equals)
            localRef.GetData(LocalReferenceData.TableEnum.Race_Ethnicity, _
        WIC.Common.Mapping.RaceEthnicityListItemMapping.GetMappings, raceEthnicity, filterList, False)

            If raceEthnicity.Count > 0 Then
                .RaceEthnicity = raceEthnicity(0).WicRaceDescription
            End If
            raceEthnicity = Nothing

            .StateWicId = MotherParticipant.Member.StateWicId
            .Telephone = Utilities.FormatPhone(MotherParticipant.Household.Telephone1.Trim)
        End With
        terminationNotices.Add(terminationNoticeItem)
        Dim printerName As String = String.Empty
        Dim reportPrinter As New PrinterSetting
        ' The lookup result replaces the new PrinterSetting; Nothing here means no laser printer
        ' is configured.
        reportPrinter = WIC.Windows.Common.frmDefaultPrinters.GetReportPrinterName(PrinterType.LaserPrinter)
        If reportPrinter Is Nothing Then
            Throw New ApplicationException("No printer has been specified for this workstation.")
        Else
            printerName = reportPrinter.PrinterName
        End If


        ' The tray comes from the same laser printer defaults as the printer name.
        Dim trayToUse As Integer = frmDefaultPrinters.GetReportTrayKind(PrinterType.LaserPrinter)
        Dim letterPrinter As New WIC.Participant.NotificationForMotherOfInfantReceivingMoreThanMaxAmountOfFormulaMergeReport(terminationNotices)
        ' The letter is printed in Spanish only when the household LanguagePreferenceCode equals
        ' "A".
        letterPrinter.IsSpanish = (MotherParticipant.Household.LanguagePreferenceCode) = "A"
        letterPrinter.PrintLetter(printerName, trayToUse, Application.StartupPath)
    End Sub


    ''' <summary>
    ''' Loads the whole Food_Item table unfiltered, then searches it in memory for the id. Returns
    ''' the first match, or Nothing when the id is not present.
    ''' </summary>
    Private Function LoadFoodItem(ByVal foodItemId As Integer) As FoodItem
        Dim matchingFoodItems As FoodItems
        Try

            Dim localData As New LocalReferenceData
            Dim allFoodItem As New FoodItems
            matchingFoodItems = New FoodItems

            Dim filterToFoodItemId As New Filters
            filterToFoodItemId.Add(New Filter("FoodItemId", OperatorType.Equal, foodItemId), ComparerType.Equals)
            localData.GetData(LocalReferenceData.TableEnum.Food_Item, WIC.FoodInstruments.Mapping.FoodItemMapping.GetMappings, allFoodItem, Nothing, False)
            matchingFoodItems = CType(allFoodItem.Search(filterToFoodItemId), FoodItems)

            If matchingFoodItems.Count > 0 Then
                Return matchingFoodItems.Item(0)
            Else
                Return Nothing
            End If
        Catch exp As Exception
            Throw exp
        End Try
    End Function
#Region " Enable/Disable Tab User Controls "

    ''' <summary>
    ''' Acts only while the control is flagged enabled, so repeated calls do nothing. mParticipant
    ''' is pushed in before the inputs are disabled so the read-only view shows current data.
    ''' </summary>
    Private Sub DisableDemographics()
        Try
            If Me.ctlDemographics.IsEnabled Then
                Me.ctlDemographics.Participant = Me.mParticipant
                Me.ctlDemographics.EnableControls(False)
                Me.ctlDemographics.IsEnabled = False
            End If

        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' EnableControls(False) runs on every call, but the participant is pushed only while the
    ''' control is flagged enabled. The IsEnabled flag is left unchanged.
    ''' </summary>
    Private Sub DisableReferrals()
        Try
            If Me.ctlReferrals.IsEnabled Then
                Me.ctlReferrals.Participant = Me.mParticipant
            End If
            Me.ctlReferrals.EnableControls(False)

        Catch ex As Exception
            Throw ex
        End Try
    End Sub


    Private Sub DisableHealthInfo()
        Try
            If Me.ctlHealthInformation.IsEnabled Then
                Me.ctlHealthInformation.Participant = Me.mParticipant
                Me.ctlHealthInformation.EnableControls(False)
                Me.ctlHealthInformation.IsEnabled = False
            End If

        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Private Sub DisableFoodPrescription()
        Try
            If Me.ctlFoodPrescription.IsEnabled Then
                Me.ctlFoodPrescription.Participant = Me.mParticipant
                Me.ctlFoodPrescription.EnableControls(False)
                Me.ctlFoodPrescription.IsEnabled = False

            End If

        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' After disabling, the height/weight grid is kept enabled and the Add and Edit buttons stay
    ''' visible but disabled, so readings can still be browsed.
    ''' </summary>
    Private Sub DisableHtWt()
        Try
            If Me.ctlHtWtBlood.IsEnabled Then
                Me.ctlHtWtBlood.Participant = Me.mParticipant
                Me.ctlHtWtBlood.EnableControls(False)
                Me.ctlHtWtBlood.IsEnabled = False
                Me.ctlHtWtBlood.HeightWeightGrid.Enabled = True
                Me.ctlHtWtBlood.AddButton.Visible = True
                Me.ctlHtWtBlood.AddButton.Enabled = False
                Me.ctlHtWtBlood.EditButton.Visible = True
                Me.ctlHtWtBlood.EditButton.Enabled = False
            End If
        Catch ex As Exception
            Throw ex
        End Try

    End Sub

    ''' <summary>
    ''' IsViewOnly is cleared, and the grid and print button are re-enabled after
    ''' EnableControls(False), so records can still be viewed and printed. No participant is pushed
    ''' here.
    ''' </summary>
    Private Sub DisableImmunization()
        Try
            If Me.CtlImmunizations.IsEnabled Then
                Me.CtlImmunizations.IsViewOnly = False
                Me.CtlImmunizations.IsEnabled = False
                Me.CtlImmunizations.EnableControls(False)
                Me.CtlImmunizations.ImmunizationGrid.Enabled = True
                Me.CtlImmunizations.PrintButton.Enabled = True
            End If
        Catch ex As Exception
            Throw ex
        End Try
        
    End Sub

    ''' <summary>
    ''' Only the inputs and the flag change; the control's participant is not refreshed.
    ''' </summary>
    Private Sub DisableNutritionContact()
        Try
            If Me.ctlNutritionContact.IsEnabled Then
                Me.ctlNutritionContact.EnableControls(False)
                Me.ctlNutritionContact.IsEnabled = False
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Private Sub DisableVenaContacts()
        Try
            If Me.CtlVenaContacts.IsEnabled Then
                Me.CtlVenaContacts.Participant = Me.mParticipant
                Me.CtlVenaContacts.EnableControls(False)
                Me.CtlVenaContacts.IsEnabled = False
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Sub
    ''' <summary>
    ''' Only the income calculator is turned off here. The income history control is flagged as disabled.
    ''' </summary>
    Private Sub DisableIncomeContact()
        Try
            ' No IsEnabled check is made, so both settings are applied on every call.
            Me.ctlIncomeHistory.IsEnabled = False
            Me.umeIncomeCalculator.Enabled = False
        Catch ex As Exception
            Throw ex
        End Try
    End Sub
    ''' <summary>
    ''' EnableControls(True) runs only on a transition from disabled; the flag is set True on every
    ''' call. No participant is pushed here.
    ''' </summary>
    Private Sub EnableDemographics()
        Try
            If Not Me.ctlDemographics.IsEnabled Then
                Me.ctlDemographics.EnableControls(True)

            End If
            Me.ctlDemographics.IsEnabled = True
        Catch ex As Exception
            Throw ex
        End Try

    End Sub

    ''' <summary>
    ''' Enables the inputs and pushes mParticipant on every call, whatever the current flag.
    ''' </summary>
    Private Sub EnableReferrals()
        Try
            Me.ctlReferrals.EnableControls(True)
            Me.ctlReferrals.Participant = Me.mParticipant
            Me.ctlReferrals.IsEnabled = True

        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Private Sub EnableHealthInfo()
        Try

            ' Inputs are enabled only on a transition. The flag and participant are set on every
            ' call, with the participant pushed after the control is enabled.
            If Not Me.ctlHealthInformation.IsEnabled Then
                Me.ctlHealthInformation.EnableControls(True)

            End If
            Me.ctlHealthInformation.IsEnabled = True
            Me.ctlHealthInformation.Participant = Me.mParticipant
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Private Sub EnableFoodPrescription()
        Try
            ' Same transition rule as the health information control; the participant is pushed
            ' after the flag is set.
            If Not Me.ctlFoodPrescription.IsEnabled Then
                Me.ctlFoodPrescription.EnableControls(True)
            End If
            Me.ctlFoodPrescription.IsEnabled = True
            Me.ctlFoodPrescription.Participant = Me.mParticipant

        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Private Sub EnableHtWt()
        Try
            ' IsViewOnly and AllowUpdates are set True on every call, before the inputs are
            ' enabled and the participant is pushed.
            Me.ctlHtWtBlood.IsViewOnly = True
            Me.ctlHtWtBlood.AllowUpdates = True
            If Not Me.ctlHtWtBlood.IsEnabled Then
                Me.ctlHtWtBlood.EnableControls(True)

            End If
            Me.ctlHtWtBlood.Participant = Me.mParticipant
            Me.ctlHtWtBlood.IsEnabled = True
        Catch ex As Exception
            Throw ex
        End Try

    End Sub

    ''' <summary>
    ''' Unlike the other controls, IsEnabled is set before EnableControls, and both happen only on a
    ''' transition from disabled.
    ''' </summary>
    Private Sub EnableImmunization()
        Try
            If Not Me.CtlImmunizations.IsEnabled Then
                Me.CtlImmunizations.IsEnabled = True
                Me.CtlImmunizations.EnableControls(True)
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Private Sub EnableNutritionContact()
        Try
            ' Only the inputs and flag change; no participant is pushed into the nutrition contact
            ' control.
            If Not Me.ctlNutritionContact.IsEnabled Then
                Me.ctlNutritionContact.EnableControls(True)

            End If
            Me.ctlNutritionContact.IsEnabled = True
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Private Sub EnableVenaContacts()
        Try
            ' Inputs are enabled on a transition only, while the participant and flag are
            ' refreshed on every call.
            If Not Me.CtlVenaContacts.IsEnabled Then
                Me.CtlVenaContacts.EnableControls(True)

            End If
            Me.CtlVenaContacts.Participant = Me.mParticipant
            Me.CtlVenaContacts.IsEnabled = True
        Catch ex As Exception
            Throw ex
        End Try
    End Sub
    Private Sub EnableIncomeContact()
        Try
            ' The income calculator is reset only on a transition from disabled. It is enabled
            ' when no participant is loaded or the certification is valid, and disabled when the
            ' participant lacks a valid certification. An already-enabled history leaves the
            ' calculator as it was.
            If Not Me.ctlIncomeHistory.IsEnabled Then
                If Not Me.mParticipant Is Nothing Then
                    If Not Me.mParticipant.Certification Is Nothing AndAlso _
                   mParticipant.Certification.IsValid Then
                        Me.umeIncomeCalculator.Enabled = True
                    Else
                        Me.umeIncomeCalculator.Enabled = False
                    End If
                Else
                    Me.umeIncomeCalculator.Enabled = True
                End If
            End If
            Me.ctlIncomeHistory.IsEnabled = True
        Catch ex As Exception
            Throw ex
        End Try
    End Sub


#End Region


#End Region ' Private Functions and Methods

End Class
