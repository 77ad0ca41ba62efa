' Collects a VOC certification for one Member: the WIC category, the certification end date,
' pregnancy or delivery dates, the breastfeeding amount, the priority and an initial contact.
' Before showing the form, the caller sets Member, WicStatuses and CallingForm, and in
' participant-list mode also WicStatus and CertEndDate. Load builds the category list, and the
' selection-change handler then enables only the fields that category uses. On OK, Verify gathers
' every failed check into mBrokenRules, and any entry stops the OK path with
' FormVerificationException. Otherwise the values are handed back through the properties
' (participant list) or sent to the participant service, which certifies, saves the initial
' contact and may create a mid-certification record (participant folder).
Imports WIC.Common
Imports WIC.Common.Enums
Imports WIC.Windows.Common
Imports WIC.LocalCache
Imports WIC.Shared
Imports WIC.Participant
Imports System.Security.Principal
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.Windows.Forms

Public Class frmVocCert

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

#Region " Constants "

    ''' <summary>
    ''' These are day offsets between the LMP start and the expected delivery date. LMPStartDays is
    ''' added to an LMP to get the expected delivery date, and LMPDays is added to an expected
    ''' delivery date to get the LMP back, so the two stay exact inverses.
    ''' </summary>
    Private Const LMPDays As Integer = -280
    Private Const LMPStartDays As Integer = 280
    Private Const MinimumDays As Integer = 0
    Private Const Female As String = "F"
    Private Const Male As String = "M"
    ''' <summary>
    ''' This is not used as a date format: Verify replaces this literal token inside resource string
    ''' 10029 with the member's date of birth.
    ''' </summary>
    Private Const DateFormat As String = "##/##/####"
    ''' <summary>
    ''' This is compared with Asc of the pressed character in the form's KeyPress handler. VB
    ''' converts the string to a number for that comparison, and character 13 is the Enter key.
    ''' </summary>
    Private Const EnterKey As String = "13"

    ''' <summary>
    ''' These are the values of CallingForm. ParticipantFolder, also written as the literal 1 in
    ''' Verify, btnOk_Click and the selection handler, certifies through the service.
    ''' ParticipantList only hands the chosen values back through the properties.
    ''' </summary>
    Private Const ParticipantFolder As Integer = 1
    Private Const ParticipantList As Integer = 2

#End Region

#Region " Class Scope Variables "

    Private mResourceManager As New ResourceManager
    Private mMember As New Member
    Private mWicStatuses As New WicStatuses
    Private mWicStatus As String
    Private mCertEndDate As Date
    ''' <summary>
    ''' Verify refills this on each call and btnOk_Click reads it; any entry blocks the OK path.
    ''' </summary>
    Private mBrokenRules As New Rules
    Private mExpectedDeliveryDate As Date
    Private mLMPStartDate As Date
    Private mActualDeliveryDate As Date
    Private mBFAmount As Integer
    Private mPriority As Integer
    ''' <summary>
    ''' This defaults to 0, which matches neither ParticipantFolder nor ParticipantList. A caller
    ''' that leaves it unset gets the non-folder rules in Verify and btnInitialContact_Click, and
    ''' none of the mode-specific setup in Load.
    ''' </summary>
    Private mCallingForm As Integer = 0
    ''' <summary>
    ''' This starts as an empty contact. It is replaced by the contact returned from
    ''' frmInitialContact and, in folder mode, by the result of SaveInitialContact. Verify treats a
    ''' default InitialContactDate as not entered.
    ''' </summary>
    Private mInitialContact As New InitialContact

#End Region

#Region " Public Properties "

    ''' <summary>
    ''' Must be set before Load, because its GenderCode picks the category list. Verify, btnOk_Click
    ''' and the initial-contact dialog read its date of birth, codes and ids, and btnOk_Click writes
    ''' the chosen category into it.
    ''' </summary>
    Public Property Member() As Member
        Get
            Return mMember
        End Get
        Set(ByVal Value As Member)
            mMember = Value
        End Set
    End Property

    ''' <summary>
    ''' This is the full category list. Load binds it directly for female members and, for everyone
    ''' else, binds a copy holding only the Infant and Child entries.
    ''' </summary>
    Public Property WicStatuses() As WicStatuses
        Get
            Return mWicStatuses
        End Get
        Set(ByVal Value As WicStatuses)
            mWicStatuses = Value
        End Set
    End Property

    Public Property InitialContact() As InitialContact
        Get
            Return mInitialContact
        End Get
        Set(ByVal Value As InitialContact)
            mInitialContact = Value
        End Set
    End Property


    ''' <summary>
    ''' Load preselects this category code when CallingForm is ParticipantList.
    ''' </summary>
    Public Property WicStatus() As String
        Get
            Return mWicStatus
        End Get
        Set(ByVal Value As String)
            mWicStatus = Value
        End Set
    End Property

    ''' <summary>
    ''' Load reads this to prefill the end date in participant-list mode, and btnOk_Click overwrites
    ''' it with the accepted end date in every mode.
    ''' </summary>
    Public Property CertEndDate() As Date
        Get
            Return mCertEndDate
        End Get
        Set(ByVal Value As Date)
            mCertEndDate = Value
        End Set
    End Property

    ''' <summary>
    ''' ExpectedDeliveryDate, LMPStartDate and ActualDeliveryDate are outputs filled by btnOk_Click
    ''' only in participant-list mode. A date that cannot be taken or derived from the form comes
    ''' back as the default Date value.
    ''' </summary>
    Public Property ExpectedDeliveryDate() As Date
        Get
            Return mExpectedDeliveryDate
        End Get
        Set(ByVal Value As Date)
            mExpectedDeliveryDate = Value
        End Set
    End Property

    Public Property LMPStartDate() As Date
        Get
            Return mLMPStartDate
        End Get
        Set(ByVal Value As Date)
            mLMPStartDate = Value
        End Set
    End Property

    Public Property ActualDeliveryDate() As Date
        Get
            Return mActualDeliveryDate
        End Get
        Set(ByVal Value As Date)
            mActualDeliveryDate = Value
        End Set
    End Property
    ''' <summary>
    ''' This is the numeric breastfeeding amount code set on OK. It is 4 when the amount combo is
    ''' disabled or has no selection.
    ''' </summary>
    Public Property BFAmount() As Integer
        Get
            Return mBFAmount
        End Get
        Set(ByVal Value As Integer)
            mBFAmount = Value
        End Set
    End Property

    Public Property CallingForm() As Integer
        Get
            Return mCallingForm
        End Get
        Set(ByVal Value As Integer)
            mCallingForm = Value
        End Set
    End Property
    ''' <summary>
    ''' Verify sets this from the priority text whenever the text is non-empty, whether or not the
    ''' priority check passed. It keeps its previous value when the text is empty.
    ''' </summary>
    Public Property Priority() As Integer
        Get
            Return mPriority
        End Get
        Set(ByVal Value As Integer)
            mPriority = Value
        End Set
    End Property


#End Region

#Region " Private Methods "

    ' ****************************************************************************
    ' * Route a constant value to the ComboBox to populate the Breastfeed Amount
    ' * Breastfeed Amount would contain a unique set of items:
    ' * if the WIC category is breastfeeding then breastfeed amount data should not
    ' * contain the breastfed amount code of 4 which refers to born this pregnancy,
    ' * otherwise return the dictionary list of breast feed amounts in item
    ' ****************************************************************************

    Private Sub LoadBreastfeedAmount(ByVal WicStatus As String)
        ' Runs each time the category becomes B or I, and the filtered list is rebuilt from the
        ' cached dictionary on every call.
        Try
            Dim BFList As DictionaryListItems
            Dim BFDictionary As New DictionaryListItems
            Dim item As DictionaryListItem

            ' available static list of Breastfeed Amounts per category
            BFList = WIC.LocalCache.Dictionary.GetList(WIC.LocalCache.Dictionary.DictionaryCategoryEnum.BreastFeedingAmounts, True, False)

            ' filter choices based on the program state with the business rules.
            For Each item In BFList

                ' The empty branch drops only the item whose ExternalID is 4, and only when the
                ' passed status is breastfeeding. For the infant call, every item is kept.
                If item.ExternalID = "4" AndAlso WicStatus = WicStatusCode.BreastFeeding Then

                Else
                    BFDictionary.Add(item)

                End If

            Next

            ' bind the combo box once the data set has been filtered.

            With cboBreastfeedAmount
                ' A new BindingContext gives the combo its own currency manager for the new list.
                ' SelectedIndex -1 leaves nothing chosen, so Verify reports the amount as required
                ' until the user picks one.
                .BindingContext = New BindingContext
                .DataSource = BFDictionary
                .ValueMember = "ExternalID"
                .DisplayMember = "Description"
                .SelectedIndex = -1
            End With
        Catch ex As Exception
            ' Errors go back to cboWicStatus_SelectedIndexChanged, which passes them to
            ' HandleException.
            Throw
        End Try

    End Sub


    ''' <summary>
    ''' Gathers every failed rule into mBrokenRules instead of stopping at the first one, so the
    ''' user sees all problems at once; btnOk_Click decides what to do with the result. The checks
    ''' run in a fixed order because Expired, set by the member status check, later suppresses the
    ''' age-category message.
    ''' </summary>
    Private Sub Verify()

        Dim AgeCategory As AgeCategory
        Dim Expired As Boolean = False

        Try
            Dim tmpParticipant As New WIC.Participant.Participant
            Dim iMinCertLength As Integer
            Dim dVocMaxEndDate As Date
            Dim dVocEndDate As Date
            Dim iMaxCertLength As Integer
            Dim dMinEndDate As Date
            Dim lDays As Long
            Dim bValidPriority As Boolean = False

            ' Rules from the previous OK press are cleared first, so each attempt is judged only
            ' on the current field values.
            mBrokenRules.Clear()
            ClearHalo()

            ' Folder mode only: for breastfeeding and non-breastfeeding, the Yes/No question must
            ' be answered.
            If mCallingForm = 1 Then
                If cboWicStatus.SelectedValue = WicStatusCode.BreastFeeding Or cboWicStatus.SelectedValue = WicStatusCode.NonBreastFeeding Then
                    If radYes.Checked = False And radNo.Checked = False Then
                        mBrokenRules.Add(Rule.LevelTypeEnum.Error, "A selection is required in 'Were you on WIC in this state during the pregnancy related to this postpartum certification?'", "", "Id This a New Pregnancy")
                    End If
                End If
            End If

            'Verify WIC Category is selected
            If cboWicStatus.SelectedIndex = -1 Then
                mBrokenRules.Add(Rule.LevelTypeEnum.Error, mResourceManager.GetString(10032D).Replace("{Control Label}", lblWICStatus.Text), "", "WICStatus")
            End If
            'Verify Cert End Date is entered
            If uccCertificationEndDate.Value Is System.DBNull.Value Then
                mBrokenRules.Add(Rule.LevelTypeEnum.Error, mResourceManager.GetString(10032D).Replace("{Control Label}", lblCertEndDate.Text), "", "CertificationEndDate")
            End If
            If (cboWicStatus.SelectedValue = WicStatusCode.BreastFeeding Or cboWicStatus.SelectedValue = WicStatusCode.NonBreastFeeding) Then
                ' For breastfeeding or non-breastfeeding, the actual delivery date is required
                ' only when Yes was answered.
                If uccActualDeliveryDate.Value Is System.DBNull.Value And radYes.Checked = True Then
                    mBrokenRules.Add(Rule.LevelTypeEnum.Error, mResourceManager.GetString(10032D).Replace("{Control Label}", lblActualDeliveryDate.Text), "", "ActualDeliveryDate")
                End If
            End If

            If cboWicStatus.SelectedValue = WicStatusCode.Pregnant Then


                If uccExpectedDeliveryDate.Value Is System.DBNull.Value Then
                    mBrokenRules.Add(Rule.LevelTypeEnum.Error, mResourceManager.GetString(10032D).Replace("{Control Label}", lblExpectedDelivery.Text), "", "ExpectedDeliveryDate")
                End If

                If uccLMPStartDate.Value Is System.DBNull.Value Then
                    mBrokenRules.Add(Rule.LevelTypeEnum.Error, mResourceManager.GetString(10032D).Replace("{Control Label}", lblLMPStartDate.Text), "", "LMPStartDate")
                ElseIf uccLMPStartDate.Enabled Then
                    If WIC.Common.Utilities.IsDate(uccLMPStartDate.Value) Then
                        If uccLMPStartDate.Value > System.DateTime.Today Or DateDiff(DateInterval.Day, uccLMPStartDate.Value, System.DateTime.Today) > 280 Then
                            mBrokenRules.Add(Rule.LevelTypeEnum.Error, "The LMP Date must be less than today and within 280 days prior to today.", "", "LMPStartDate")
                        End If
                    End If

                End If
            End If

            ' DateFormat is the token replaced by the date of birth here. Setting Expired stops
            ' the later age-category check from adding its own message.
            If Not Member.IsValidWicStatus Then
                mBrokenRules.Add(Rule.LevelTypeEnum.Error, mResourceManager.GetString(10029D).Replace(DateFormat, CStr(Member.DateOfBirth)), "", "CertificationEndDate")
                Expired = True
            End If


            ' A future actual delivery date is rejected whatever category is selected, as long as
            ' the field holds a value.
            If Not (uccActualDeliveryDate.Value Is System.DBNull.Value) Then
                If CDate(uccActualDeliveryDate.Value) > System.DateTime.Today Then
                    mBrokenRules.Add(Rule.LevelTypeEnum.Error, mResourceManager.GetString(10096D).Replace("{Control Label}", "Actual Delivery Date"), "", "ActualDeliveryDate")
                End If
            End If


            ' The breastfeed amount is required for breastfeeding and infant, and SelectedIndex -1
            ' means nothing was picked.
            If (cboWicStatus.SelectedValue = WicStatusCode.BreastFeeding Or _
                cboWicStatus.SelectedValue = WicStatusCode.Infant) And _
                (cboBreastfeedAmount.SelectedIndex = -1) Then
                mBrokenRules.Add(Rule.LevelTypeEnum.Error, mResourceManager.GetString(10032D).Replace("{Control Label}", lblBreastfeedAmount.Text), "", "BreastfeedingAmount")
            End If

            ' A throwaway Participant carries the member and the chosen category, so
            ' DetermineCertEndDate can be run against the entered end date.
            tmpParticipant.Member = mMember

            'Check if the value for VOC cert end date  will give current age category of participant

            tmpParticipant.Certification = New WIC.Participant.Certification()
            tmpParticipant.Certification.WicStatusCode = cboWicStatus.SelectedValue

            If Not uccCertificationEndDate.Value Is System.DBNull.Value Then
                'Get the participants max cert end date
                dVocMaxEndDate = uccCertificationEndDate.Value
                dVocEndDate = dVocMaxEndDate
                tmpParticipant.DetermineCertEndDate(dVocEndDate, False)
                ' lDays is the number of days from today to the entered end date, and it drives
                ' every category limit below. For example, an end date 30 days ahead gives 30,
                ' which passes only if the category's business-rule limit is at least 30.
                lDays = DateDiff(DateInterval.Day, Today, dVocMaxEndDate)
                iMaxCertLength = DateDiff(DateInterval.Day, dVocMaxEndDate, dVocEndDate)
                iMinCertLength = DateDiff(DateInterval.Day, Today, dVocEndDate)
            End If
            ' Each category block below follows the same pattern. An end date before today fails;
            ' then lDays must lie between 0 and the category's business-rule day limit, which is
            ' written into resource string 10025. Only when both pass is the end date compared
            ' with the categorical ineligibility date. Because the first test already rejects past
            ' dates, the lower bound of 0 cannot fail on its own.
            If Not (uccCertificationEndDate.Value Is System.DBNull.Value) Then
                dMinEndDate = System.DateTime.MinValue
                If cboWicStatus.SelectedValue = WicStatusCode.Child Then 'Child

                    If dVocMaxEndDate < Today Then
                        mBrokenRules.Add(Rule.LevelTypeEnum.Error, mResourceManager.GetString(10025D).Replace("business rule value", BusinessRules.GetDaysVocValidForChild), "", "CertificationEndDate")
                    ElseIf Not (lDays >= 0 And lDays <= BusinessRules.GetDaysVocValidForChild) Then
                        mBrokenRules.Add(Rule.LevelTypeEnum.Error, mResourceManager.GetString(10025D).Replace("business rule value", BusinessRules.GetDaysVocValidForChild), "", "CertificationEndDate")
                    Else

                        ' Child: ineligibility is measured from the date of birth, and the
                        ' comparison is skipped when no birth date is known (Date.MinValue).
                        If Member.DateOfBirth <> Date.MinValue Then
                            dMinEndDate = ParticipantUtils.GetCategoricalIneligibilityDate(cboWicStatus.SelectedValue, Member.DateOfBirth)
                            If dVocMaxEndDate > dMinEndDate Then
                                mBrokenRules.Add(Rule.LevelTypeEnum.Error, "Certification end date must be less than or equal to categorical ineligibility date " & dMinEndDate, "", "CertificationEndDate")
                            End If
                        End If

                    End If
                End If

                If cboWicStatus.SelectedValue = WicStatusCode.Pregnant Then
                    If dVocMaxEndDate < Today Then
                        mBrokenRules.Add(Rule.LevelTypeEnum.Error, mResourceManager.GetString(10025D).Replace("business rule value", BusinessRules.GetDaysVocValidForPregnant), "", "CertificationEndDate")
                    ElseIf Not (lDays >= 0 And lDays <= BusinessRules.GetDaysVocValidForPregnant) Then
                        mBrokenRules.Add(Rule.LevelTypeEnum.Error, mResourceManager.GetString(10025D).Replace("business rule value", BusinessRules.GetDaysVocValidForPregnant), "", "CertificationEndDate")
                    Else
                        ' Pregnant: ineligibility is measured from the expected delivery date,
                        ' which must also not fall after the end date. Both checks are skipped
                        ' when no expected date was entered, which the earlier required check
                        ' already reports.
                        If Not (uccExpectedDeliveryDate.Value Is System.DBNull.Value) Then
                            dMinEndDate = ParticipantUtils.GetCategoricalIneligibilityDate(cboWicStatus.SelectedValue, CDate(uccExpectedDeliveryDate.Value))
                            If dVocMaxEndDate > dMinEndDate Then
                                mBrokenRules.Add(Rule.LevelTypeEnum.Error, "Certification end date must be less than or equal to categorical ineligibility date " & dMinEndDate, "", "CertificationEndDate")
                            End If
                            If uccExpectedDeliveryDate.Value > dVocMaxEndDate Then
                                mBrokenRules.Add(Rule.LevelTypeEnum.Error, "Expected delivery date must be less than certification end date " & dVocMaxEndDate, "", "ExpectedDeliveryDate")

                            End If
                        End If
                    End If
                End If

                If cboWicStatus.SelectedValue = WicStatusCode.NonBreastFeeding Then
                    If dVocMaxEndDate < Today Then
                        mBrokenRules.Add(Rule.LevelTypeEnum.Error, mResourceManager.GetString(10025D).Replace("business rule value", BusinessRules.GetDaysVocValidForNonBreastfeeding), "", "CertificationEndDate")
                    ElseIf Not (lDays >= 0 And lDays <= BusinessRules.GetDaysVocValidForNonBreastfeeding) Then
                        mBrokenRules.Add(Rule.LevelTypeEnum.Error, mResourceManager.GetString(10025D).Replace("business rule value", BusinessRules.GetDaysVocValidForNonBreastfeeding), "", "CertificationEndDate")

                    Else

                        ' Non-breastfeeding, and breastfeeding below, measure ineligibility from
                        ' the actual delivery date and skip the comparison when that date is
                        ' empty.
                        If Not (uccActualDeliveryDate.Value Is System.DBNull.Value) Then
                            dMinEndDate = ParticipantUtils.GetCategoricalIneligibilityDate(cboWicStatus.SelectedValue, CDate(uccActualDeliveryDate.Value))
                            If dVocMaxEndDate > dMinEndDate Then
                                mBrokenRules.Add(Rule.LevelTypeEnum.Error, "Certification end date must be less than or equal to categorical ineligibility date " & dMinEndDate, "", "CertificationEndDate")
                            End If
                        End If

                    End If
                End If
                ' Infant has only the day-range check; no ineligibility date is compared here.
                If cboWicStatus.SelectedValue = WicStatusCode.Infant Then
                    If dVocMaxEndDate < Today Then
                        mBrokenRules.Add(Rule.LevelTypeEnum.Error, mResourceManager.GetString(10025D).Replace("business rule value", BusinessRules.GetDaysVocValidForInfant), "", "CertificationEndDate")
                    ElseIf Not (lDays >= 0 And lDays <= BusinessRules.GetDaysVocValidForInfant) Then
                        mBrokenRules.Add(Rule.LevelTypeEnum.Error, mResourceManager.GetString(10025D).Replace("business rule value", BusinessRules.GetDaysVocValidForInfant), "", "CertificationEndDate")
                    End If
                End If


                If cboWicStatus.SelectedValue = WicStatusCode.BreastFeeding Then
                    If dVocMaxEndDate < Today Then
                        mBrokenRules.Add(Rule.LevelTypeEnum.Error, mResourceManager.GetString(10025D).Replace("business rule value", BusinessRules.GetDaysVocValidForBreastfeeding), "", "CertificationEndDate")
                    ElseIf Not (lDays >= 0 And lDays <= BusinessRules.GetDaysVocValidForBreastfeeding) Then
                        mBrokenRules.Add(Rule.LevelTypeEnum.Error, mResourceManager.GetString(10025D).Replace("business rule value", BusinessRules.GetDaysVocValidForBreastfeeding), "", "CertificationEndDate")
                    Else

                        If Not (uccActualDeliveryDate.Value Is System.DBNull.Value) Then
                            dMinEndDate = ParticipantUtils.GetCategoricalIneligibilityDate(cboWicStatus.SelectedValue, CDate(uccActualDeliveryDate.Value))
                            If dVocMaxEndDate > dMinEndDate Then
                                mBrokenRules.Add(Rule.LevelTypeEnum.Error, "Certification end date must be less than or equal to categorical ineligibility date " & dMinEndDate, "", "CertificationEndDate")
                            End If
                        End If
                    End If
                End If
            End If

            AgeCategory = New AgeCategory
            ' An empty AgeCategoryId from GetAgeCategory means the chosen category does not fit
            ' the date of birth. The message is skipped if Expired was already set, and
            ' AgeCategory is set to Nothing when the check passes.
            If Not cboWicStatus.SelectedIndex = -1 Then
                AgeCategory = ParticipantUtils.GetAgeCategory(cboWicStatus.SelectedValue, Member.DateOfBirth)
                If AgeCategory.AgeCategoryId.Length = 0 Then
                    If Not Expired Then
                        mBrokenRules.Add(Rule.LevelTypeEnum.Error, "WIC Category is not valid for client's date of birth (" + Member.DateOfBirth.ToShortDateString + ")", "", "WicStatusCode")
                    End If
                    Expired = True
                Else
                    AgeCategory = Nothing
                End If
            End If


            ' The priority is optional. When given, it is valid only if the local
            ' PriorityPerWicStatus reference table has a row for the selected category with that
            ' priority. If the table has no rows for the category, every priority is rejected.
            If Not ultratxtPriority.Text.Trim = "" Then
                Dim Filters As New DRALENIA.BPDS.DataAccess.Filters
                Dim tmpPriorityPerOverMaxRateItem As PriorityPerWicStatusItem
                Dim tmpPriorityPerWicStatusItems As New PriorityPerWicStatusItems
                Dim lRefData As New LocalReferenceData

                Filters.Add(New DRALENIA.BPDS.DataAccess.Filter("WicStatus", DRALENIA.BPDS.DataAccess.OperatorType.Equals, cboWicStatus.SelectedValue), DRALENIA.BPDS.DataAccess.ComparerType.And_)
                lRefData.GetData(LocalReferenceData.TableEnum.PriorityPerWicStatus, WIC.Participant.Mapping.PriorityPerWicStatusItemMapping.GetMappings, tmpPriorityPerWicStatusItems, Filters, False)
                If tmpPriorityPerWicStatusItems.Count > 0 Then

                    For Each tmpPriorityPerOverMaxRateItem In tmpPriorityPerWicStatusItems
                        If tmpPriorityPerOverMaxRateItem.Priority = ultratxtPriority.Text.Trim Then
                            bValidPriority = True
                            Exit For
                        End If
                    Next
                End If


                If bValidPriority = False Then
                    mBrokenRules.Add(Rule.LevelTypeEnum.Error, "The Priority is invalid for the participant's WIC Category.", "", "Priority")
                End If

            End If

            If Not ultratxtPriority.Text.Trim = "" Then
                Priority = ultratxtPriority.Text.Trim
            End If

            tmpParticipant = Nothing

            ' In folder mode, a contact date is required only when the button is enabled and
            ' either the answer is No or the category is pregnant. In every other mode, an enabled
            ' button always requires a date. The button's Tag is passed where the other rules pass
            ' a field name.
            If mCallingForm = 1 Then

                If btnInitialContact.Enabled Then

                    If (radNo.Enabled AndAlso radNo.Checked) Or _
                        (cboWicStatus.SelectedValue = WicStatusCode.Pregnant) Then
                        Dim TempInitialContact As InitialContact = mInitialContact
                        ' A default DateTime value means no contact date has been recorded.
                        If TempInitialContact.InitialContactDate = CType(Nothing, DateTime) Then
                            mBrokenRules.Add(Rule.LevelTypeEnum.Error, mResourceManager.GetString(10032D).Replace("{Control Label}", "Initial Contact"), "", btnInitialContact.Tag)
                        End If
                    End If

                End If

            Else
                If btnInitialContact.Enabled Then
                    If mInitialContact.InitialContactDate = CType(Nothing, DateTime) Then
                        mBrokenRules.Add(Rule.LevelTypeEnum.Error, mResourceManager.GetString(10032D).Replace("{Control Label}", "Initial Contact"), "", btnInitialContact.Tag)
                    End If
                End If
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

#End Region

#Region " Control Event Handlers "

    ''' <summary>
    ''' Fires on both Leave and TextChanged, so the expected delivery date follows the LMP as soon
    ''' as the typed text forms a date. For example, an LMP 10 days before today gives an expected
    ''' delivery 270 days after today.
    ''' </summary>
    Private Sub uccLMPStartDate_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles uccLMPStartDate.Leave, uccLMPStartDate.TextChanged

        If Not uccLMPStartDate.Value Is System.DBNull.Value Then
            If WIC.Common.Utilities.IsDate(uccLMPStartDate.Text) Then
                uccExpectedDeliveryDate.Value = CStr(CDate(uccLMPStartDate.Value).AddDays(LMPStartDays))
            End If
        End If

    End Sub

    ''' <summary>
    ''' Mirrors the LMP handler: subtracting 280 days from the expected delivery date gives the LMP.
    ''' Each handler's write can raise the other's TextChanged, and since +280 and -280 are
    ''' inverses, that recomputes the date the user started from.
    ''' </summary>
    Private Sub uccExpectedDeliveryDate_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles uccExpectedDeliveryDate.Leave, uccExpectedDeliveryDate.TextChanged

        If Not uccExpectedDeliveryDate.Value Is System.DBNull.Value Then
            If WIC.Common.Utilities.IsDate(uccExpectedDeliveryDate.Text) Then
                uccLMPStartDate.Value = Format(CDate(uccExpectedDeliveryDate.Value).AddDays(LMPDays), "MM/dd/yyyy")
            End If
        End If

    End Sub

    ''' <summary>
    ''' Sets up the dialog in a fixed order: the category list, the mode-specific defaults, then all
    ''' three pregnancy and delivery fields shown but disabled and cleared, and only then the
    ''' category selection. That order lets the selection handler decide which date fields the user
    ''' can edit.
    ''' </summary>
    Private Sub frmVocCert_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.Cursor = Cursors.WaitCursor
        HelpProvider1.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory & "..\help\" & "Clinic.chm"
        Try
            With Me
                .Icon = mResourceManager.GetIcon(4001D)
                .Text = "VOC Certification"

            End With

            ' Only female members may pick every category; others get a copy holding just Infant
            ' and Child.
            If Member.GenderCode = Female Then
                With cboWicStatus
                    .DisplayMember = "Description"
                    .ValueMember = "WicStatusCode"
                    .DataSource = mWicStatuses
                End With
            Else
                Dim tmpWicStatuses As New WicStatuses
                For Each tmpWicStatus As WicStatus In mWicStatuses
                    If tmpWicStatus.WicStatusCode = WicStatusCode.Infant Or tmpWicStatus.WicStatusCode = WicStatusCode.Child Then
                        tmpWicStatuses.Add(tmpWicStatus)
                    End If
                Next
                With cboWicStatus
                    .DisplayMember = "Description"
                    .ValueMember = "WicStatusCode"
                    .DataSource = tmpWicStatuses
                End With
            End If

            'enabling the hitory form
            If Me.CallingForm = ParticipantList Then
                uccCertificationEndDate.Value = mCertEndDate
            End If

            With Me

                ' Folder mode starts with an empty end date and with the amount and new-pregnancy
                ' controls disabled until a category enables them.
                If Me.CallingForm = ParticipantFolder Then
                    .uccCertificationEndDate.Value = System.DBNull.Value
                    .cboBreastfeedAmount.Enabled = False
                    .lblBreastfeedAmount.Enabled = False
                    .grpNewPregnancy.Enabled = False
                End If

                ' List mode clears the selection here and selects WicStatus only after the date
                ' fields are reset below.
                If Me.CallingForm = ParticipantList Then
                    .cboWicStatus.SelectedIndex = -1
                End If

                .lblExpectedDelivery.Visible = True
                .lblLMPStartDate.Visible = True
                .lblActualDeliveryDate.Visible = True

                .uccExpectedDeliveryDate.Visible = True
                .uccLMPStartDate.Visible = True
                .uccActualDeliveryDate.Visible = True

                .lblExpectedDelivery.Enabled = False
                .lblLMPStartDate.Enabled = False
                .lblActualDeliveryDate.Enabled = False

                .uccExpectedDeliveryDate.Enabled = False
                .uccLMPStartDate.Enabled = False
                .uccActualDeliveryDate.Enabled = False

                .uccExpectedDeliveryDate.Value = System.DBNull.Value
                .uccLMPStartDate.Value = System.DBNull.Value
                .uccActualDeliveryDate.Value = System.DBNull.Value

                If Me.CallingForm = ParticipantFolder Then
                    ' Setting an empty value first makes the member's own code count as a change,
                    ' so the selection handler runs even when the combo already showed that code.
                    cboWicStatus.SelectedValue = ""
                    cboWicStatus.SelectedValue = Member.WicStatusCode
                End If


            End With
            ' This is done after the date fields are reset, so the handler's enabling for the
            ' chosen category is not undone.
            If Me.CallingForm = ParticipantList Then
                cboWicStatus.SelectedValue = mWicStatus
            End If

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' Bound to both SelectedIndexChanged and SelectedValueChanged, so one user change can run it
    ''' twice; every step just recomputes the control state from the current value. An empty combo
    ''' text means no category, and the controls are left as they are.
    ''' </summary>
    Private Sub cboWicStatus_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboWicStatus.SelectedIndexChanged, cboWicStatus.SelectedValueChanged

        Try

            If cboWicStatus.Text = "" Then
                Exit Sub
            End If

            If CStr(cboWicStatus.SelectedValue).ToUpper = "B" Or _
               CStr(cboWicStatus.SelectedValue).ToUpper = "I" Then
                cboBreastfeedAmount.Enabled = True
                lblBreastfeedAmount.Enabled = True
                If CStr(cboWicStatus.SelectedValue).ToUpper = "B" Then
                    LoadBreastfeedAmount("B")
                Else
                    LoadBreastfeedAmount("I")
                End If
            Else
                cboBreastfeedAmount.Enabled = False
                lblBreastfeedAmount.Enabled = False
                cboBreastfeedAmount.SelectedIndex = -1
                cboBreastfeedAmount.SelectedIndex = -1
            End If

            ' The new-pregnancy question is enabled only in folder mode (CallingForm 1) for
            ' breastfeeding and non-breastfeeding. In every other case the radio buttons are
            ' disabled and unchecked, so no earlier answer remains.
            If CStr(cboWicStatus.SelectedValue).ToUpper = WicStatusCode.BreastFeeding Or CStr(cboWicStatus.SelectedValue).ToUpper = WicStatusCode.NonBreastFeeding Then
                If CallingForm = 1 Then
                    grpNewPregnancy.Enabled = True
                    radYes.Enabled = True
                    radNo.Enabled = True
                    radYes.TabStop = True
                    radNo.TabStop = False
                Else
                    grpNewPregnancy.Enabled = False
                    radYes.Enabled = False
                    radNo.Enabled = False
                    radYes.Checked = False
                    radNo.Checked = False
                    radYes.TabStop = True
                    radNo.TabStop = False
                End If
            Else
                grpNewPregnancy.Enabled = False
                radYes.Enabled = False
                radNo.Enabled = False
                radYes.Checked = False
                radNo.Checked = False
                radYes.TabStop = True
                radNo.TabStop = False
            End If

            With Me
                ' The date fields follow the category: breastfeeding and non-breastfeeding use the
                ' actual delivery date, pregnant uses the expected delivery and LMP dates, and any
                ' other category disables and clears all three. The pregnant branch clears only
                ' the expected delivery date.
                If CStr(cboWicStatus.SelectedValue).ToUpper = WicStatusCode.BreastFeeding Or CStr(cboWicStatus.SelectedValue).ToUpper = WicStatusCode.NonBreastFeeding Then
                    .lblActualDeliveryDate.Enabled = True
                    .uccActualDeliveryDate.Enabled = True
                    .lblExpectedDelivery.Enabled = False
                    .uccExpectedDeliveryDate.Enabled = False
                    .lblLMPStartDate.Enabled = False
                    .uccLMPStartDate.Enabled = False
                    .uccExpectedDeliveryDate.Value = System.DBNull.Value
                    .uccLMPStartDate.Value = System.DBNull.Value
                ElseIf CStr(cboWicStatus.SelectedValue).ToUpper = WicStatusCode.Pregnant Then
                    .lblExpectedDelivery.Enabled = True
                    .uccExpectedDeliveryDate.Enabled = True
                    .lblLMPStartDate.Enabled = True
                    .uccLMPStartDate.Enabled = True
                    .lblActualDeliveryDate.Enabled = False
                    .uccActualDeliveryDate.Enabled = False
                    .uccExpectedDeliveryDate.Value = System.DBNull.Value
                Else
                    .lblActualDeliveryDate.Enabled = False
                    .uccActualDeliveryDate.Enabled = False
                    .lblExpectedDelivery.Enabled = False
                    .uccExpectedDeliveryDate.Enabled = False
                    .lblLMPStartDate.Enabled = False
                    .uccLMPStartDate.Enabled = False
                    .uccExpectedDeliveryDate.Value = System.DBNull.Value
                    .uccLMPStartDate.Value = System.DBNull.Value
                    .uccActualDeliveryDate.Value = System.DBNull.Value
                End If

            End With

        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try

    End Sub

    ''' <summary>
    ''' Closes by disposing the form, so nothing is written to the date, amount or priority
    ''' properties and nothing is sent to the service.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click

        Try
            Me.Dispose()
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try

    End Sub

    ''' <summary>
    ''' After this runs, the Member and WicStatuses properties return Nothing, while the date,
    ''' amount and priority properties keep their values.
    ''' </summary>
    Private Sub frmVocCert_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing

        Try
            mResourceManager = Nothing
            mBrokenRules = Nothing
            mWicStatuses = Nothing
            mMember = Nothing
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try

    End Sub

    ''' <summary>
    ''' Order matters here. The old StateWicId is captured and the chosen category is written to
    ''' Member before Verify, which reads Member. Any broken rule raises FormVerificationException,
    ''' which the Catch below passes to HandleException, and DialogResult is left unset.
    ''' </summary>
    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click

        Me.Cursor = Cursors.WaitCursor

        Try
            Dim PCertEndDate As Date
            Dim mWicStatusCode As String
            Dim VocExpectDelDate As Date
            Dim VocLMPStartDate As Date
            Dim ActDelDate As Date
            Dim sBFAmountCode As String
            Dim pPriority As Integer
            Dim BornThisPregnancy As Boolean
            Dim dTempEndDate As Date

            Dim sOldStateWicId As String = Member.StateWicId


            pPriority = Nothing
            If Not cboWicStatus.Text = "" Then
                Member.WicStatusCode = cboWicStatus.SelectedValue
            End If
            Verify()


            If mBrokenRules.Count > 0 Then
                Throw New DRALENIA.BPDS.FormVerificationException(mBrokenRules)
            Else

                PCertEndDate = uccCertificationEndDate.Value
                CertEndDate = CType(uccCertificationEndDate.Value, Date)
                dTempEndDate = PCertEndDate

                mWicStatusCode = cboWicStatus.SelectedValue
                If Not ultratxtPriority.Text.Trim = "" Then
                    pPriority = ultratxtPriority.Text.Trim
                End If

                ' The amount code defaults to 4 when the combo is disabled or nothing is selected;
                ' CInt below turns it into BFAmount.
                If cboBreastfeedAmount.Enabled Then
                    sBFAmountCode = CType(cboBreastfeedAmount.SelectedValue, String)
                    If sBFAmountCode Is Nothing Then sBFAmountCode = "4"
                Else
                    sBFAmountCode = "4"
                End If

                ' BornThisPregnancy is true only in folder mode, when Yes is answered or, further
                ' down, when the category code is P.
                If CallingForm = 1 Then
                    If radYes.Checked Then
                        BornThisPregnancy = True
                    End If
                End If


                ' Missing dates are derived from each other. With only an LMP, the expected date
                ' is the LMP plus 280 days; with only an expected date, the LMP is that date minus
                ' 280 days. With neither, both stay at the default Date value.
                If Not uccExpectedDeliveryDate.Value Is System.DBNull.Value Then
                    VocExpectDelDate = uccExpectedDeliveryDate.Value
                ElseIf Not uccLMPStartDate.Value Is System.DBNull.Value Then
                    VocExpectDelDate = CDate(uccLMPStartDate.Value).AddDays(LMPStartDays)
                End If

                If Not uccLMPStartDate.Value Is System.DBNull.Value Then
                    VocLMPStartDate = uccLMPStartDate.Value
                ElseIf Not uccExpectedDeliveryDate.Value Is System.DBNull.Value Then
                    VocLMPStartDate = Format(CDate(uccExpectedDeliveryDate.Value).AddDays(LMPDays), "MM/dd/yyyy")
                End If

                If Not uccActualDeliveryDate.Value Is System.DBNull.Value Then
                    ActDelDate = uccActualDeliveryDate.Value
                End If

                ' List mode returns the dates to the caller through the properties; folder mode
                ' sends them to the service instead.
                If CallingForm = ParticipantList Then
                    ExpectedDeliveryDate = VocExpectDelDate
                    LMPStartDate = VocLMPStartDate
                    ActualDeliveryDate = ActDelDate
                End If

                BFAmount = CInt(sBFAmountCode)

                If CallingForm = 1 Then
                    If CStr(mWicStatusCode) = "P" Then
                        BornThisPregnancy = True
                    End If

                    ' Certification is submitted under the StateWicId captured before Verify.
                    ' radYes.Checked is passed separately from BornThisPregnancy, which may also
                    ' be true because the category is P.
                    ServiceAgents.Instance.ParticipantServicesAgent.CertifyFromVoc(sOldStateWicId, CStr(mWicStatusCode), PCertEndDate, sBFAmountCode, BornThisPregnancy, VocExpectDelDate, VocLMPStartDate, CDate(ActDelDate), pPriority, radYes.Checked)
                    Dim tmpMember As New Member
                    'Get the participant once again. Once VOC certification is done, the cert ID for the participant is changed.
                    tmpMember = ServiceAgents.Instance.ParticipantServicesAgent.GetMember(mMember.StateWicId)
                    ' The contact is saved under the new CertificationId, and the returned object
                    ' replaces mInitialContact.
                    mInitialContact.StateWicId = mMember.StateWicId
                    mInitialContact.CertificationID = tmpMember.CertificationId
                    mInitialContact = ServiceAgents.Instance.ParticipantServicesAgent.SaveInitialContact(mInitialContact)

                    Dim CertLength As Integer = 6
                    Dim dTodaysDate As Date = Date.Today()

                    ' Mid-certification records are created only when the business rule allows it.
                    ' For an infant, the due date is the date of birth plus the infant MCA months,
                    ' and it must fall strictly after today and before the end date. For example,
                    ' if that setting returns 6 and the infant is 2 months old, the due date is
                    ' about 4 months ahead, and a record is made only if the end date is later
                    ' than that.
                    If LocalCache.BusinessRules.IsCreateMCAs Then
                        If mWicStatusCode = WicStatusCode.Infant Then ' INFT
                            Dim dMidCertDate As Date = tmpMember.DateOfBirth.AddMonths(BusinessRules.GetInfantMCADueInMonths)
                            If dMidCertDate > dTodaysDate And dMidCertDate < dTempEndDate Then
                                ServiceAgents.Instance.ParticipantServicesAgent.CreateMidCertificationRecord(tmpMember.CertificationId, LocalCache.BusinessRules.GetInfantMCADueInMonths, CType(WIC.Shared.Security.ApplicationManager.CurrentStaffMember, IPrincipal).Identity.Name, System.DateTime.Now.ToString, WIC.Common.Utilities.GetMachineId, False)
                            End If
                        ElseIf mWicStatusCode = WicStatusCode.Child Or mWicStatusCode = WicStatusCode.BreastFeeding Then
                            ' Child and breastfeeding use a fixed 6-month length. DateDiff by
                            ' month counts calendar month boundaries between today and the end
                            ' date, so an end date 7 boundaries away creates a record and one
                            ' exactly 6 away does not.
                            If DateDiff(DateInterval.Month, dTodaysDate, dTempEndDate) > CertLength Then
                                ServiceAgents.Instance.ParticipantServicesAgent.CreateMidCertificationRecord(tmpMember.CertificationId, CertLength, CType(WIC.Shared.Security.ApplicationManager.CurrentStaffMember, IPrincipal).Identity.Name, System.DateTime.Now.ToString, WIC.Common.Utilities.GetMachineId, False)
                            End If
                        End If
                    End If

                End If

                ' Setting DialogResult ends a dialog shown with ShowDialog and reports acceptance.
                ' It is reached only when no rule failed and every service call returned without
                ' an exception.
                Me.DialogResult = DialogResult.OK

            End If


        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' While the end date is empty, Up and Down are swallowed, so the arrow keys do nothing until a
    ''' date has been entered.
    ''' </summary>
    Private Sub uccCertificationEndDate_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles uccCertificationEndDate.KeyDown
        If uccCertificationEndDate.Value Is System.DBNull.Value And (e.KeyData = System.Windows.Forms.Keys.Up Or e.KeyData = System.Windows.Forms.Keys.Down) Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Enter, when the form receives the key press, runs the same path as the OK button, passing
    ''' the key event arguments as its EventArgs.
    ''' </summary>
    Private Sub frmVocCert_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress

        If Asc(e.KeyChar) = EnterKey Then
            btnOk_Click(sender, e)
        End If
    End Sub

    ''' <summary>
    ''' This is the same empty-value arrow-key guard as on the end date control.
    ''' </summary>
    Private Sub uccActualDeliveryDate_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles uccActualDeliveryDate.KeyDown
        If uccActualDeliveryDate.Value Is System.DBNull.Value And (e.KeyData = System.Windows.Forms.Keys.Up Or e.KeyData = System.Windows.Forms.Keys.Down) Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' This is the same empty-value arrow-key guard as on the end date control.
    ''' </summary>
    Private Sub uccExpectedDeliveryDate_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles uccExpectedDeliveryDate.KeyDown
        If uccExpectedDeliveryDate.Value Is System.DBNull.Value And (e.KeyData = System.Windows.Forms.Keys.Up Or e.KeyData = System.Windows.Forms.Keys.Down) Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' This is the same empty-value arrow-key guard as on the end date control.
    ''' </summary>
    Private Sub uccLMPStartDate_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles uccLMPStartDate.KeyDown
        If uccLMPStartDate.Value Is System.DBNull.Value And (e.KeyData = System.Windows.Forms.Keys.Up Or e.KeyData = System.Windows.Forms.Keys.Down) Then
            e.Handled = True
        End If
    End Sub

    Private Sub ultratxtPriority_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ultratxtPriority.KeyPress
        ' Rejects every typed character that IsNumericCharacter does not accept, because Verify
        ' and btnOk_Click turn this text into a number.
        e.Handled = Not WIC.Common.Utilities.IsNumericCharacter(AscW(e.KeyChar))
    End Sub

#End Region

#Region " Other Event Handlers "

    ''' <summary>
    ''' Opens frmInitialContact modally with the member's identity, the chosen category and any
    ''' contact already entered. Its contact is kept only when the dialog returns OK, so Cancel
    ''' leaves mInitialContact unchanged, and the child form is disposed in Finally.
    ''' </summary>
    Private Sub btnInitialContact_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnInitialContact.Click
        Dim tmpInitialContact As New frmInitialContact
        Try

                tmpInitialContact.StateWICID = Member.StateWicId
                tmpInitialContact.LastName = Member.LastName
                tmpInitialContact.FirstName = Member.FirstName
                tmpInitialContact.MiddleName = Member.MiddleInitial
                tmpInitialContact.WicStatus = cboWicStatus.SelectedValue

                If mInitialContact IsNot Nothing Then
                    tmpInitialContact.CurrentInitialContact = mInitialContact
                End If

                ' Outside folder mode, the contact is kept in memory only.
                If (mCallingForm <> ParticipantFolder) Then
                    tmpInitialContact.IsNotToSaveToDatabase = True

                    ' CallingForm is not defined when this form is called from VOC Decertification.
                    ' 3 represents the value of VOC Decert
                    tmpInitialContact.CallingForm = 3
                Else
                    ' In folder mode, the contact date is required for a No answer, a pregnant
                    ' category, or a member with CertificationId 0. Verify enforces the first two
                    ' itself.
                    If radNo.Checked Or cboWicStatus.SelectedValue = WicStatusCode.Pregnant Or (Member.CertificationId = 0) Then
                        tmpInitialContact.IsDateRequired = True
                    Else
                        tmpInitialContact.IsDateRequired = False
                    End If
                End If

                If tmpInitialContact.ShowDialog(Me) = System.Windows.Forms.DialogResult.OK Then
                    mInitialContact = tmpInitialContact.CurrentInitialContact
                End If

        Catch ex As Exception
            Throw ex
        Finally
            tmpInitialContact.Dispose()
        End Try
    End Sub

#End Region


End Class
