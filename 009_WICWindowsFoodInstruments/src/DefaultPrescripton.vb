' Builds one or more default WIC food prescriptions for a participant as soon as the object is
' constructed, and can later save them. In the compliance-buy path the package comes from a
' per-WIC-status business rule and is copied at its suggested quantities. In the normal path the
' package comes from the participant's certification risk factors: items are summed, checked
' against limits, raised by risk-factor associations and optionally topped with a formula chosen
' in a dialog. System-added infant and child certifications then get extra prescriptions dated at
' later birthdays or month milestones inside the certification. Warnings about inactive,
' not-yet-effective or expired items pile up in instance string buffers and are shown in message
' boxes as each package is processed.
Option Strict Off

Imports System.Linq
Imports WIC.Common
Imports WIC.Common.Enums
Imports WIC.FoodInstruments
Imports WIC.FoodInstruments.Mapping
Imports WIC.FoodInstruments.FoodPrescriptionVerifier
Imports WIC.Participant
Imports WIC.Participant.ParticipantUtils


Public Class DefaultPrescripton

    ''' <summary>
    ''' Set from the constructor; chooses the compliance-buy path over the risk-factor path and is
    ''' not read again afterwards.
    ''' </summary>
    Private mComplianceBuy As Boolean
    Private mParticipant As Participant.Participant
    Private mFoodInfo As New WIC.FoodInstruments.FoodInfo

    ''' <summary>
    ''' These three lists hold food item IDs that are already in a warning buffer, so an item
    ''' appears at most once per kind of warning across every package this instance builds. They are
    ''' never cleared.
    ''' </summary>
    Private lstFoodItemIDHaveGivenInactiveMessageFor As New List(Of Integer)
    Private lstFoodItemIDHaveGivenEffectiveFor As New List(Of Integer)
    Private lstFoodItemIDHaveGivenExpiredFor As New List(Of Integer)
    Private mFormTitle As String

    ''' <summary>
    ''' Set to True only when no risk-factor based prescription could be built, just before the
    ''' business exception is thrown.
    ''' </summary>
    Private mDialogCanceled As Boolean = False
    ''' <summary>
    ''' Holds the most recently resolved package ID. The warning message builders read it, so it
    ''' must be set before items are checked and the warnings are shown.
    ''' </summary>
    Private mDefaultFoodPackageId As Integer
    ''' <summary>
    ''' Copied from the constructor's addedBySystem argument. When it is set, a Food Package III
    ''' infant who can have formula is always offered the formula dialog.
    ''' </summary>
    Private mCertGuidedScriptAndFirstTime As Boolean

    ''' <summary>
    ''' Loaded lazily through the FoodPackageInfo property, at most one service call per instance.
    ''' </summary>
    Private mFoodPackageInfo As FoodPackageInfo
    ''' <summary>
    ''' An exception object used only as a key/value bag for trace data. Exception.Data.Add throws
    ''' on a duplicate key, so every key added later includes a loop index or an age. The
    ''' child-package code writes to it, so it must be created before AddAdditionalChildFoodPackages
    ''' runs.
    ''' </summary>
    Private mLog As System.Exception

    Private ReadOnly Property FoodPackageInfo As FoodPackageInfo
        Get
            ' Returns the cached package info once it has been fetched. Otherwise it asks the food
            ' instrument service agent and caches the result.
            If mFoodPackageInfo Is Nothing = False Then
                Return mFoodPackageInfo
            End If

            mFoodPackageInfo = ServiceAgents.Instance.FoodInstrumentServiceAgent.GetFoodPackageInfo

            Return mFoodPackageInfo

        End Get
    End Property

    'returns if dialog was canceled by the user
    'if YES, then the DefaultRxDialog had no food package to load 
    'and the only way the user can proceed is to manually input the Rx
    Public ReadOnly Property DialogCanceled() As Boolean
        Get
            Return mDialogCanceled
        End Get
    End Property

    ' note*  the weekly qty is displayed in controls and then returned here.
    ' should be ok, because if the return the control quantity  will be the 
    ' price calculated.

    Dim mFoodPrescriptions As New WIC.FoodInstruments.FoodPrescriptions
    ''' <summary>
    ''' The formula item on the first prescription, found there or picked in the formula dialog.
    ''' AddXMonthPackgeForInfants copies it as the template for the formula on each later infant
    ''' prescription.
    ''' </summary>
    Private selectedFormulaRxItem As WIC.FoodInstruments.FoodPrescriptionItem = Nothing


    Public ReadOnly Property FoodPrescriptions As WIC.FoodInstruments.FoodPrescriptions
        Get
            Return mFoodPrescriptions
        End Get
    End Property

    Public ReadOnly Property GetPrescriptionForThisDate(Optional ByVal dt As Date = #12:00:00 AM#) As WIC.FoodInstruments.FoodPrescription
        Get
            ' The default value is a time-only date literal, which is Date's zero value, so it
            ' stands for "no date given" and becomes today.
            If dt = #12:00:00 AM# Then
                dt = Date.Today
            End If

            ' Compares the date parts only and returns the first match. If no prescription
            ' matches, the result is Nothing.
            For Each fp As FoodPrescription In mFoodPrescriptions
                If fp.PrescriptionDate.Date = dt.Date Then
                    Return fp
                End If
            Next

            Return Nothing

        End Get
    End Property

    Dim mFoodPrescription As FoodPrescription

    Public ReadOnly Property FoodPrescription() As FoodPrescription
        Get
            Return mFoodPrescription
        End Get
    End Property

    Dim mRiskFactorReferences As Participant.RiskFactorReferences
    Private ReadOnly Property oRiskFactorReferences() As Participant.RiskFactorReferences
        Get
            ' Loads the whole risk factor reference table with no filter on first use. Later
            ' lookups search this in-memory copy, and GetRiskDesc reads the backing field
            ' directly, so that field is filled only after this getter has run once.
            If mRiskFactorReferences Is Nothing Then
                mRiskFactorReferences = New Participant.RiskFactorReferences
                oLocalReferenceData.GetData(LocalCache.LocalReferenceData.TableEnum.RiskFactorReferences, Participant.Mapping.RiskFactorReferenceMapping.GetMappings, mRiskFactorReferences, Nothing, False)
            End If
            Return mRiskFactorReferences
        End Get
    End Property
    Private mFoodPackageItems As WIC.FoodInstruments.FoodPackageItems
    Private ReadOnly Property oFoodPackageItems() As WIC.FoodInstruments.FoodPackageItems
        Get
            ' Loads every food package item once. GetDefaultFoodPackageFromRiskFactors then
            ' filters this copy per package in memory instead of querying again.
            If mFoodPackageItems Is Nothing Then
                mFoodPackageItems = New WIC.FoodInstruments.FoodPackageItems
                oLocalReferenceData.GetData(LocalCache.LocalReferenceData.TableEnum.FoodPackageItems, FoodPackageItemMapping.GetMappings, mFoodPackageItems, Nothing, False)
            End If
            Return mFoodPackageItems
        End Get
    End Property
    Private mLocalReferenceData As LocalCache.LocalReferenceData = Nothing
    Private Function oLocalReferenceData() As LocalCache.LocalReferenceData
        ' Creates the local cache accessor on first call and reuses it for both lazy reference
        ' tables.
        If mLocalReferenceData Is Nothing Then
            mLocalReferenceData = New LocalCache.LocalReferenceData
        End If

        Return mLocalReferenceData
    End Function


    Public Sub New(ByRef participant As Participant.Participant, ByVal effectiveDate As Date, _
                   ByVal formTitle As String, Optional ByVal complianceBuy As Boolean = False, Optional ByVal addedBySystem As Boolean = False)

        ' All the work happens here, so constructing the object can show message boxes and the
        ' formula dialog, and can throw BusinessObjectException. Afterwards FoodPrescriptions
        ' holds the result.
        mFormTitle = formTitle
        'not including formula
        mParticipant = participant
        mComplianceBuy = complianceBuy
        mCertGuidedScriptAndFirstTime = addedBySystem
        ' Both paths read the WIC status, age category and breastfeeding values from this
        ' snapshot, adjusted for effectiveDate, rather than from the participant directly.
        Dim ci As CalculatorInputData = New CalculatorInputData(mParticipant, effectiveDate _
                                         , Nothing _
                                         , Nothing)

        If mComplianceBuy Then

            LoadDefaultComplianceBuyFoodPrescription(ci)

        Else
            'compiles a list of all items for all food packages asscociated with the risk factor(s) on that date.
            'Assume that if the recommendation is for Breastfeed 3 or 4, that formula quantity is selected one product and max quantity is rx'd.  
            LoadDefaultFoodPrescriptions(ci, addedBySystem)

        End If

    End Sub

    Private Function PromptForFormulaRxItem(ByVal ageCategoryId As String _
                                            , ByVal wicStatusCode As String _
                                            , ByVal bfAmount As String _
                                            , ByVal formulaQty As Decimal _
                                            , ByVal hasBabyFood As Boolean _
                                            , ByVal rxDate As Date _
                                            , ByVal maximizeFormula As Boolean) As WIC.FoodInstruments.FoodPrescriptionItem


        ' Shows the formula selection dialog modally, seeded with the prescription's allowed
        ' formula quantity and whether baby food is prescribed.
        Dim frm As New frmFoodPrescriptionSelectFormula(Nothing _
                                                   , mParticipant _
                                                   , rxDate _
                                                   , Nothing _
                                                   , formulaQty _
                                                   , hasBabyFood _
                                                   , WIC.Common.Enums.BaseFoodCategory.Formula)

        frm.PrescriptionDate = rxDate


        Dim dr As DialogResult = frm.ShowDialog()

        If dr = DialogResult.OK Then

            Dim fpi As New WIC.FoodInstruments.FoodPrescriptionItem

            fpi.FoodItemId = frm.FoodItemID
            ' maximizeFormula is True only when the user agreed to remove solid foods for a Food
            ' Package III infant aged 6 to 12 months. In that case the dialog's maximum quantity
            ' replaces the quantity the user entered.
            If maximizeFormula = True Then
                fpi.ItemQuantity = frm.MaxQty
            Else
                fpi.ItemQuantity = frm.Qty
            End If
            fpi.StateWicId = mParticipant.StateWicId
            fpi.PrescriptionDate = rxDate

            ' Copies the dialog's special prescription data onto the new item. Its internals are
            ' not shown.
            fpi.UpdateFoodPrescriptionItem(frm.SPecRX)


            Return fpi


        Else
            ' Any result other than OK, such as Cancel or closing the window, means no formula is
            ' added.
            Return Nothing

        End If

    End Function

    Private Function CanHaveFormula(ByVal ci As CalculatorInputData) As Boolean
        ' Static locals keep their values between calls on the same instance. The limit query is
        ' repeated only when a different CalculatorInputData object is passed; equal contents in a
        ' new object still cause a new query.
        Static oci As CalculatorInputData = Nothing
        Static ocanHaveFormula As Boolean = False

        If oci Is ci Then
            Return ocanHaveFormula
        End If

        oci = ci
        ' Asks the service for base category limits using the adjusted status and age. Only the
        ' CanHaveFormula flag is kept.
        Dim bcl As BaseQtyLimits = ServiceAgents.Instance.FoodInstrumentServiceAgent().GetBaseCatLimitInfo(ci.WicStatusCodeAdjusted _
                                                                                    , ci.AgeCategoryIdAdjusted _
                                                                                    , ci.BreastfeedingAmount _
                                                                                    , ci.MotherOfMultiplesYN _
                                                                                    , ci.HasFoodPackageIII _
                                                                                    , True)

        ocanHaveFormula = bcl.CanHaveFormula
        Return ocanHaveFormula
    End Function

    ''' <summary>
    ''' Picks the default package from the participant's risk factors. It returns -1 when no
    ''' reference row matches, and the caller treats any value of 0 or less as "no package".
    ''' </summary>
    Private Function GetMyDefaultFoodPackageID(ByVal certRiskFactors As Participant.RiskFactors _
                                                , ByVal wicStatus As String _
                                                 , ByVal ci As CalculatorInputData) As Integer

        Dim filters1 As New DRALENIA.BPDS.DataAccess.Filters
        filters1.Add(New DRALENIA.BPDS.DataAccess.Filter("WicStatusCode", DRALENIA.BPDS.DataAccess.OperatorType.Equals, wicStatus), DRALENIA.BPDS.DataAccess.ComparerType.[And])
        filters1.Add(New DRALENIA.BPDS.DataAccess.Filter("AgeCategoryCode", DRALENIA.BPDS.DataAccess.OperatorType.Equals, ci.AgeCategoryIdAdjusted), DRALENIA.BPDS.DataAccess.ComparerType.[And])
        'no breastfeeding 
        Dim rrfWicAndAge As New Participant.RiskFactorReferences
        ' Starts from reference rows for this WIC status and adjusted age category, then narrows
        ' them by breastfeeding amounts below.
        rrfWicAndAge = oRiskFactorReferences.Search(filters1)

        Dim ary As String() = certRiskFactors.GetArrayOfRiskFactorIDs

        Dim rrf As RiskFactorReferences = New RiskFactorReferences

        For Each r As RiskFactorReference In rrfWicAndAge
            If ary.Contains(r.RiskFactorCode) = False Then
                Continue For
            End If

            ' A row must match the first breastfeeding amount exactly. A second amount of "4" on
            ' the row accepts any second amount; otherwise that must match too. For example, a row
            ' with amounts 2 and 4 accepts a participant with 2 and 1, and a row with 2 and 3 does
            ' not.
            If r.AmountBreastfeeding2 = "4" AndAlso r.AmountBreastfeeding = ci.BreastfeedingAmount1 Then
                rrf.Add(r)
            ElseIf r.AmountBreastfeeding2 = ci.BreastfeedingAmount2 AndAlso r.AmountBreastfeeding = ci.BreastfeedingAmount1 Then
                rrf.Add(r)
            End If
        Next

        If rrf.Count = 0 Then Return -1

        ' When several risk factors qualify, the reference collection's highest-priority row
        ' decides the package.
        Return rrf.GetHighestPriority.DefaultFoodPackageId

    End Function

    ''' <summary>
    ''' Returns True for inactive items so the callers skip them. The description is appended to the
    ''' inactive warning buffer only the first time an ID is seen.
    ''' </summary>
    Private Function IsInactiveAndAddToMessageString(ByVal foodItemId As Integer) As Boolean
        Dim fi As FoodItem = mFoodInfo.GetFoodItem(foodItemId)

        If fi.IsActive = False Then
            If lstFoodItemIDHaveGivenInactiveMessageFor.Contains(fi.FoodItemId) = False Then
                mMsgInactiveItems = mMsgInactiveItems & fi.Description & " (" & fi.FoodItemId & ")" & vbCrLf
            End If
            ' Adding the ID again on later calls only duplicates it in the list. The Contains
            ' check above still sees it, so the message is not repeated.
            lstFoodItemIDHaveGivenInactiveMessageFor.Add(fi.FoodItemId)
            Return True
        End If

        Return False

    End Function
    ''' <summary>
    ''' Returns True only for an active item whose effective-to-expiration window excludes the
    ''' prescription date, so callers skip it. An active item within its window reaches End Function
    ''' and returns the default False. An inactive item returns False because
    ''' IsInactiveAndAddToMessageString is called first and skips it.
    ''' </summary>
    Private Function IsEffectiveExpiredAddToMessageString(ByVal foodItemId As Integer, ByVal prescriptionDate As Date) As Boolean
        Dim fi As FoodItem = mFoodInfo.GetFoodItem(foodItemId)

        If fi.IsActive = True Then
            'if the rx date is before the effective date or if the 
            'rx date is after the experiation date
            If prescriptionDate < fi.EffectiveDate OrElse prescriptionDate > fi.ExpirationDate Then
                'the item is not active on this date
                'if the effective date is in the future
                If fi.EffectiveDate > prescriptionDate Then
                    'if we have not already displayed a messsage for this item
                    If lstFoodItemIDHaveGivenEffectiveFor.Contains(fi.FoodItemId) = False Then
                        'alerts the user to the item so they are not upset when the item disappeares on them
                        mMsgEffectiveItems = mMsgEffectiveItems & fi.Description & " (" & fi.FoodItemId & ")" & vbCrLf
                        lstFoodItemIDHaveGivenEffectiveFor.Add(fi.FoodItemId)
                    End If
                ElseIf fi.ExpirationDate < prescriptionDate Then
                    'if we have not already displayed a messsage for this item
                    If lstFoodItemIDHaveGivenExpiredFor.Contains(fi.FoodItemId) = False Then
                        'alerts the user to the item so they are not upset when the item disappeares on them
                        mMsgExpiredItems = mMsgExpiredItems & fi.Description & " (" & fi.FoodItemId & ")" & vbCrLf
                        lstFoodItemIDHaveGivenExpiredFor.Add(fi.FoodItemId)
                    End If
                End If
                ' True is returned even when the item was already reported, so a repeated item is
                ' still dropped from this package.
                Return True
            End If
        Else
            'if the item is not active then the other methods handle it
            Return False
        End If

    End Function
    ''' <summary>
    ''' Records an item whose quantity is zero in the zero-quantity buffer and returns True. Items
    ''' with other quantities return False.
    ''' </summary>
    Private Function MessageIfItemQuantityIsZero(ByVal foodRxItem As WIC.FoodInstruments.FoodPrescriptionItem) As Boolean

        Try
            If foodRxItem.ItemQuantity = 0 Then
                Dim fi As FoodItem = mFoodInfo.GetFoodItem(foodRxItem.FoodItemId)
                mMsgZeroQtyItems = mMsgZeroQtyItems & fi.Description & " (" & fi.FoodItemId & ")" & vbCrLf
                Return True
            End If

            Return False
        Catch ex As Exception
            Throw ex
        End Try

    End Function

    ''' <summary>
    ''' Wraps the message as a single warning rule inside a BusinessObjectException. It never
    ''' returns normally, and the callers rely on that to stop before they use a missing value.
    ''' </summary>
    Private Sub ThrowBusEx(ByVal msg As String)

        Dim rule As New DRALENIA.BPDS.Rule(DRALENIA.BPDS.Rule.LevelTypeEnum.Warning, msg, "", "")
        Dim rules As New DRALENIA.BPDS.Rules
        rules.Add(rule)
        Throw New DRALENIA.BPDS.BusinessObjectException(rules)

    End Sub

    Private Sub LoadDefaultComplianceBuyFoodPrescription(ByVal ci As CalculatorInputData)
        ' The local variable hides the field of the same name.
        ' GetDefaultFoodPackageFromBusinessRules also writes the field, so the warning messages
        ' below still name this package.
        Dim mDefaultFoodPackageId As Integer = GetDefaultFoodPackageFromBusinessRules(ci.WicStatusCodeAdjusted, ci)
        Dim fp As New FoodPrescription

        If mDefaultFoodPackageId <> 0 Then

            ' Throws a business exception when the status's default package has no reference row
            ' for the participant's adjusted age category.
            VerifyDefaultFoodPackageIsForAgeCat(mDefaultFoodPackageId, ci.WicStatusCodeAdjusted, ci.AgeCategoryIdAdjusted)

            Dim fpis As WIC.FoodInstruments.FoodPackageItems = GetFoodPackageItems(mDefaultFoodPackageId)

            Dim oFoodPrescriptionItems As New WIC.FoodInstruments.FoodPrescriptionItems
            'NOTE:  Compliance buSy Script M&D does not include formula
            fp.FoodPrescriptionItems = oFoodPrescriptionItems

            For Each f As WIC.FoodInstruments.FoodPackageItem In fpis

                ' Comparing an Integer with Nothing compares it with 0, so package rows without a
                ' food item are skipped.
                If f.FoodItemId <> Nothing Then

                    If IsInactiveAndAddToMessageString(f.FoodItemId) Then
                        Continue For
                    End If
                    ' Validity is checked on the certification's target date, which is also the
                    ' prescription date used below.
                    If IsEffectiveExpiredAddToMessageString(f.FoodItemId, ci.targetDate) Then
                        Continue For
                    End If

                    'ci.targetDate is used for the date
                    Dim fprescItem As New WIC.FoodInstruments.FoodPrescriptionItem(mParticipant.StateWicId, f.FoodItemId, ci.targetDate, f.SuggestedQuantity)

                    ' Items go into the collection through an ArrayList cast, the same pattern
                    ' used wherever this class adds prescription items.
                    CType(fp.FoodPrescriptionItems, ArrayList).Add(fprescItem)

                End If

            Next

            fp.StateWicId = mParticipant.StateWicId
            fp.PrescriptionDate = ci.targetDate
        End If

        ' Shows and then clears the buffers filled by the two validity checks above, so the
        ' messages name this package.
        DisplayInactiveWarningAsNeeded()
        DisplayEffectiveExpiredWarningAsNeeded()

        ' The compliance-buy path always produces exactly one prescription and replaces anything
        ' already in the collection.
        mFoodPrescriptions.Clear()
        mFoodPrescriptions.Add(fp)


    End Sub

    ''' <summary>
    ''' Queries the local cache with a package filter and a fresh accessor, unlike the risk-factor
    ''' path, which searches the preloaded table.
    ''' </summary>
    Private Function GetFoodPackageItems(ByVal defaultFoodPackageId As Integer) As WIC.FoodInstruments.FoodPackageItems

        Dim fpis As New WIC.FoodInstruments.FoodPackageItems
        Dim filters As New DRALENIA.BPDS.DataAccess.Filters
        filters.Add(New DRALENIA.BPDS.DataAccess.Filter("FOODPACKAGEID", DRALENIA.BPDS.DataAccess.OperatorType.Equals, defaultFoodPackageId), DRALENIA.BPDS.DataAccess.ComparerType.[And])
        Dim ld As New LocalCache.LocalReferenceData
        ld.GetData(LocalCache.LocalReferenceData.TableEnum.FoodPackageItems, FoodPackageItemMapping.GetMappings, fpis, filters, False)

        Return fpis

    End Function

    Private Function GetDefaultFoodPackageFromBusinessRules(ByVal wicStatus As String, ByVal ci As CalculatorInputData) As Integer

        ' Each WIC status maps to its own business-rule default. A status outside these five cases
        ' leaves the field as it was, which is 0 on a new instance, so the check below throws.
        Select Case wicStatus

            Case WicStatusCode.BreastFeeding
                mDefaultFoodPackageId = LocalCache.BusinessRules.DefaultPackageBreastFeeding()

            Case WicStatusCode.Child

                mDefaultFoodPackageId = LocalCache.BusinessRules.DefaultPackageChild()


            Case WicStatusCode.Infant

                mDefaultFoodPackageId = LocalCache.BusinessRules.DefaultPackageInfant

            Case WicStatusCode.NonBreastFeeding

                mDefaultFoodPackageId = LocalCache.BusinessRules.DefaultPackageNonBreastFeeding

            Case WicStatusCode.Pregnant

                mDefaultFoodPackageId = LocalCache.BusinessRules.DefaultPackagePregnant

        End Select

        ' A zero package ID means no rule is configured. The user is told to build the
        ' prescription by hand, and no prescription is produced.
        If mDefaultFoodPackageId = 0 Then

            Dim wicStatusCodeDescription As String = GetWicStatusDescription(ci.WicStatusCodeAdjusted)

            Dim msg As String = "A default food package does not exist for the {" & _
                                wicStatusCodeDescription & "} WIC status. Please create a food package manually."

            Dim rule As New DRALENIA.BPDS.Rule(DRALENIA.BPDS.Rule.LevelTypeEnum.Warning, msg, "", "")
            Dim rules As New DRALENIA.BPDS.Rules
            rules.Add(rule)
            Throw New DRALENIA.BPDS.BusinessObjectException(rules)
        End If

        Return mDefaultFoodPackageId
    End Function

    Private Sub VerifyDefaultFoodPackageIsForAgeCat(ByVal defaultFoodPackageId As Integer, ByVal wicstatus As String, ByVal ageCat As String)
        Dim filters1 As New DRALENIA.BPDS.DataAccess.Filters
        Dim ld As New LocalCache.LocalReferenceData
        Dim rrf As New Participant.RiskFactorReferences
        ' The message uses the member's current WIC status description, while the lookups use the
        ' adjusted status passed in.
        Dim wicstatusDesc As String = GetWicStatusDescription(mParticipant.Member.WicStatusCode)

        filters1.Add(New DRALENIA.BPDS.DataAccess.Filter("FOODPACKAGEID" _
                                                     , DRALENIA.BPDS.DataAccess.OperatorType.Equals, defaultFoodPackageId), DRALENIA.BPDS.DataAccess.ComparerType.[And])

        filters1.Add(New DRALENIA.BPDS.DataAccess.Filter("WICSTATUS" _
                                                     , DRALENIA.BPDS.DataAccess.OperatorType.Equals, wicstatus), DRALENIA.BPDS.DataAccess.ComparerType.[And])

        filters1.Add(New DRALENIA.BPDS.DataAccess.Filter("AgeCategoryId" _
                                                         , DRALENIA.BPDS.DataAccess.OperatorType.Equals, ageCat), DRALENIA.BPDS.DataAccess.ComparerType.[And])


        ld.GetData(LocalCache.LocalReferenceData.TableEnum.RiskFactorReferences _
                   , Participant.Mapping.RiskFactorReferenceMapping.GetMappings, rrf _
                   , filters1, False)

        ' No reference row ties this package to the status and age category together. A second
        ' lookup decides which message to show.
        If rrf.Count = 0 Then
            ' Calls Remove with the filter count so the retry runs without the last-added filter,
            ' the age category. The message choice below depends on that.
            filters1.Remove(filters1.Count)

            ld.GetData(LocalCache.LocalReferenceData.TableEnum.RiskFactorReferences _
                , Participant.Mapping.RiskFactorReferenceMapping.GetMappings, rrf _
                , filters1, False)


            Dim msg As String

            ' The package exists for the status but not for this age, so the message names the age
            ' category the package needs.
            If rrf.Count > 0 Then
                msg = "The default food package is for the ""{0}"" age category. Please change the participant's date of birth to match or create a food prescription manually."

                msg = String.Format(msg, mFoodInfo.GetAgeCatDesc(wicstatus, ageCat))

            Else
                msg = "The default food package does not match the participant's Wic Status or is invalid."
            End If


            ThrowBusEx(msg)

        End If

    End Sub

    ''' <summary>
    ''' Builds the first prescription from risk factors and offers formula. For system-added infants
    ''' and children it adds the future-dated packages, then removes any item with a quantity of
    ''' zero or less from every prescription.
    ''' </summary>
    Private Sub LoadDefaultFoodPrescriptions(ByVal ci As CalculatorInputData, Optional ByVal addedBySystem As Boolean = False)

        ' Replaces the collection created with the field, so a prescription list left from earlier
        ' is discarded.
        mFoodPrescriptions = New WIC.FoodInstruments.FoodPrescriptions
        
        ' ThrowBusEx stops the load here when the certification has no risk factors, because the
        ' package lookup needs at least one risk code to match.
        If mParticipant.CertificationRiskFactorsCount = 0 Then
            ThrowBusEx("There are no risk factors on which to base a default food prescription. The defaulting feature will not be functional.")
        End If

        Dim fpDate As Date = ci.targetDate
        Dim max As Boolean
        Dim certRiskFactors As Participant.RiskFactors = mParticipant.CertificationRiskFactors
        ' Passing a non-Nothing value asks GetDefaultFoodPrescriptionFromRiskFactors to strip
        ' formula and report back whether any was removed. The later child and month packages pass
        ' Nothing or their own flag.
        Dim removedFormula As Boolean? = False

        max = False

        ' max is passed by reference and becomes True if the user agrees to remove solid foods.
        ' The formula prompt then uses the maximum quantity.
        Dim fp As FoodPrescription = GetDefaultFoodPrescriptionFromRiskFactors(certRiskFactors, ci.WicStatusCodeAdjusted, fpDate, ci, removedFormula, max)

        ' Nothing means no risk-factor reference gave a package. DialogCanceled is raised before
        ' the exception so callers can see that manual entry is required.
        If fp Is Nothing Then
            mDialogCanceled = True

            ThrowBusEx("No default food prescription is possible given the risk factor(s) currently assigned this participant.")

        End If

        ' The adjusted status is stored even though GetDefaultFoodPrescriptionFromRiskFactors
        ' already built the prescription with that same status.
        fp.WicStatusCode = ci.WicStatusCodeAdjusted

        'after all amounts have been determined check for formula being rx'd
        'need to get formulaquantity and fp has formula
        FoodPrescriptions.Add(fp)

        ' Formula stripped from the package is offered back through the dialog instead of being
        ' kept at the package quantity.
        Dim promptForFormula As Boolean = CType(removedFormula, Boolean)

        'if the infant is bf less than 6 months and exclusively bf ( bf1 = 1) 
        'then do not attempt to even offer formula
        If ci.WicStatusCodeAdjusted = WicStatusCode.Infant AndAlso ci.BreastfeedingAmount <> "1" AndAlso CanHaveFormula(ci) Then

            promptForFormula = True
        End If
        'if the infant is cert guided script (add by new certification wizard) and first time
        If mCertGuidedScriptAndFirstTime AndAlso ci.HasFoodPackageIII AndAlso CanHaveFormula(ci) Then
            promptForFormula = True
        End If


        'Saw an infant get 2 formula rx'd once the formula amt was max'ed (5 cans)
        'scanning the list of FP and make sure one is not already there.

        If fp.HasFormula Then
            ' Formula already present at this point is kept as it is. The dialog is suppressed so
            ' that a second formula item is not added, and the existing item becomes the template
            ' for later infant packages.
            promptForFormula = False
            Dim fi As WIC.FoodInstruments.FoodItem
            For Each fpi As WIC.FoodInstruments.FoodPrescriptionItem In fp.FoodPrescriptionItems
                fi = mFoodInfo.GetFoodItem(fpi.FoodItemId)
                If fi.BaseFoodCategoryId = WIC.Common.Enums.BaseFoodCategory.Formula Then
                    selectedFormulaRxItem = fpi
                    Exit For
                End If
            Next
        End If



        ' A cancelled dialog leaves selectedFormulaRxItem as Nothing. In that case
        ' AddAdditionalFoodPackages adds no month packages that depend on formula.
        If promptForFormula Then

            selectedFormulaRxItem = PromptForFormulaRxItem(ci.WicStatusCodeAdjusted _
                                                           , ci.AgeCategoryIdAdjusted _
                                                           , ci.BreastfeedingAmount _
                                                           , fp.FormulaQty _
                                                           , fp.HasBabyFood _
                                                           , fp.PrescriptionDate _
                                                           , max)
            ' The item is stamped with the prescription's date and ID, because the dialog only
            ' knew the date and the participant.
            If selectedFormulaRxItem Is Nothing = False Then
                selectedFormulaRxItem.PrescriptionDate = fp.PrescriptionDate
                selectedFormulaRxItem.StateWicId = fp.StateWicId
                CType(fp.FoodPrescriptionItems, ArrayList).Add(selectedFormulaRxItem)
            End If
                
        End If

        ' Only infants added by the certification flow get the future infant packages.
        If ci.WicStatusCodeAdjusted = WicStatusCode.Infant AndAlso addedBySystem = True Then
            'create new fp for each future package

            'create a fp 2  (infant age 1 and go an additional year)
            'create a fp 3  (infant age 4 and go an additional 3 months)
            'create a fp 4  (infant age 6 and go an additional 2.5 months)
            'create a fp 4  (infant age 9 and go an additional 2.25 months)

            AddAdditionalFoodPackages(ci)


        End If


        ' The trace object must exist before AddAdditionalChildFoodPackages, which writes keys
        ' into it.
        mLog = New System.Exception("log qa-3069")

        mLog.Data.Add("M1", "Beginning log qa-3069" & mParticipant.StateWicId)
        mLog.Data.Add("Status", ci.WicStatusCodeAdjusted)
        mLog.Data.Add("AddedBySystem", addedBySystem.ToString)

        'create a fp 2  (child age 2 and go an additional year)
        If ci.WicStatusCodeAdjusted = WicStatusCode.Child AndAlso addedBySystem = True Then
            'create new fp for each future package

            'create a fp 2  (child age 2 and go an additional year)

            AddAdditionalChildFoodPackages(ci)


        End If


        ' Runs after all future packages are added, so the quantity filter applies to every
        ' prescription, including those from the infant and child helpers.
        Dim fpilist As WIC.FoodInstruments.FoodPrescriptionItems

        For Each fpr As WIC.FoodInstruments.FoodPrescription In FoodPrescriptions
            fpilist = New WIC.FoodInstruments.FoodPrescriptionItems

            For Each i As WIC.FoodInstruments.FoodPrescriptionItem In fpr.FoodPrescriptionItems
                ' Only positive quantities survive. Zero quantities are recorded in the
                ' zero-quantity buffer, and negative quantities are dropped with no record.
                If i.ItemQuantity > 0 Then
                    CType(fpilist, ArrayList).Add(i)
                Else
                    MessageIfItemQuantityIsZero(i)
                End If
            Next
            ' Replaces each prescription's item collection with the filtered copy rather than
            ' removing items while iterating.
            fpr.FoodPrescriptionItems = fpilist
        Next

    End Sub

    ''' <summary>
    ''' Adds a child package at each birthday inside the certification where the age category
    ''' changes. Birthdays are counted from the actual date of birth, while the starting category is
    ''' the adjusted one.
    ''' </summary>
    Private Sub AddAdditionalChildFoodPackages(ci As CalculatorInputData)

        Dim certEndDate As Date = mParticipant.GetCertEndDate
        Dim certBeginDate As Date = ci.targetDate
        Dim prevAgeCat As String = ci.AgeCategoryIdAdjusted
        Dim nextBirthday As Date = Nothing
        mLog.Data.Add("CertBeginDate:", certBeginDate.ToString)
        mLog.Data.Add("CertEndDate:", certEndDate.ToString)

        ' Checks birthdays one to four years after birth. For a child certified at 1 year 10
        ' months with a 12-month certification, only the second birthday falls after the target
        ' date and on or before the end date.
        For i As Integer = 1 To 4
            'use the actual birthday to calculate the prescriptionDate
            'use the Adjusted BirthDay to determine the agecategory
            nextBirthday = ci.DOB.AddYears(i)

            ' The bounds are strictly after the target date and on or before the certification
            ' end. And does not short-circuit, but both operands are plain comparisons, so the
            ' result is the same.
            If nextBirthday > certBeginDate And nextBirthday <= certEndDate Then

                mLog.Data.Add("NextBirthday" & i, nextBirthday.ToString)
                Dim newAge As Integer = i
                mLog.Data.Add("NewAge" & i, newAge.ToString)
                Dim newAgeCat As AgeCategory = GetAgeCategory(WicStatusCode.Child, "Y", newAge)
                mLog.Data.Add("NewAgeAgeCategoryId" & i, newAgeCat.AgeCategoryId)
                mLog.Data.Add("PrevAgeCat" & i, prevAgeCat)

                ' A birthday that leaves the age category unchanged gets no new package, because
                ' the current prescription already covers it. prevAgeCat moves forward only when a
                ' package is added.
                If newAgeCat.AgeCategoryId <> prevAgeCat Then
                    AddChildDefFP(newAge, nextBirthday)
                    prevAgeCat = newAgeCat.AgeCategoryId
                End If

            End If
        
        Next

    End Sub
    ''' <summary>
    ''' Builds a child prescription dated at the birthday, using inputs recalculated for that date.
    ''' </summary>
    Private Sub AddChildDefFP(ByVal newAge As Integer, ByVal nextBirthday As Date)
        Dim ci As New CalculatorInputData(mParticipant, nextBirthday, Nothing, Nothing)
        ' The two Nothing arguments turn off formula stripping. Nothing passed to the ByRef
        ' Boolean becomes False, so the solid-food prompt's answer is not used here.
        Dim fp As FoodPrescription = GetDefaultFoodPrescriptionFromRiskFactors(mParticipant.CertificationRiskFactors _
                                                                   , WicStatusCode.Child, nextBirthday, ci, Nothing, Nothing)
        If fp Is Nothing = False Then
            mLog.Data.Add("FP.PrescriptionDate" & newAge, fp.PrescriptionDate.ToString)
            ' Uses SetPrescriptionDate rather than the property. The other package helpers assign
            ' PrescriptionDate directly.
            fp.SetPrescriptionDate(nextBirthday)
            fp.WicStatusCode = WicStatusCode.Child
            mFoodPrescriptions.Add(fp)
        End If

    End Sub

    ''' <summary>
    ''' The month checks below compare the milestone with today, not with the certification start.
    ''' AddXMonthPackgeForInfants then applies the certification window itself.
    ''' </summary>
    Private Sub AddAdditionalFoodPackages(ci As CalculatorInputData)

        '1.	If HBD+1 is greater than the PBD and the current WIC Status Code is going to be converted to Child
        '    a.	Create a fp 2  (infant age 1 and go an additional year)
        AddChildPackgeForInfants()

        '2.	If HBD+1mo is greater than the PBD, and formula item exists on initial script
        '    a.	Create a fp 3  (infant age 4 and go an additional 3 months)
        '3.	If HBD+4mo is greater than the PBD, and formula item exists on initial script
        '    a.	Create a fp 4  (infant age 6 and go an additional 2.5 months)	
        '4.	If HBD+6mo is greater than the PBD, and (formula item exists on initial script or Infant remains fully breastfeed)
        '    a.	Create a fp 4  (infant age 9 and go an additional 2.25 months)
        '5.	If HBD+9mo is greater than the PBD, and (formula item exists on initial script or Infant remains fully breastfeed)
        '    a.	Create a fp 5  (infant age 12 and go an additional 3 months)

        If mParticipant.Member.DateOfBirth.AddMonths(1) > Today Then
            ' The 1-month and 4-month packages need formula on the first prescription. The 6-month
            ' and 9-month ones also qualify when the original inputs say the infant is fully
            ' breastfed.
            If selectedFormulaRxItem Is Nothing = False Then
                AddXMonthPackgeForInfants(1)
            End If
        End If
        If mParticipant.Member.DateOfBirth.AddMonths(4) > Today Then
            If selectedFormulaRxItem Is Nothing = False Then
                AddXMonthPackgeForInfants(4)
            End If
        End If

        If mParticipant.Member.DateOfBirth.AddMonths(6) > Today Then
            If selectedFormulaRxItem Is Nothing = False OrElse ci.FullyBreastfeeding = True Then
                AddXMonthPackgeForInfants(6)
            End If
        End If

        If mParticipant.Member.DateOfBirth.AddMonths(9) > Today Then
            If selectedFormulaRxItem Is Nothing = False OrElse ci.FullyBreastfeeding = True Then
                AddXMonthPackgeForInfants(9)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Adds a child prescription dated at the first birthday when that date is after the
    ''' certification start and on or before its end.
    ''' </summary>
    Private Sub AddChildPackgeForInfants()

        Dim certEndDate As Date = mParticipant.GetCertEndDate
        Dim hbd1 As Date = mParticipant.Member.DateOfBirth.AddYears(1)  'adds the year
        If hbd1 > mParticipant.Certification.StartDate And hbd1 <= certEndDate Then
            Dim ageCat As AgeCategory = GetAgeCategory(WicStatusCode.Child, "Y", 1)

            Dim ci As New CalculatorInputData(mParticipant, hbd1, Nothing, Nothing)
            Dim fp As FoodPrescription = GetDefaultFoodPrescriptionFromRiskFactors(mParticipant.CertificationRiskFactors _
                                                                        , WicStatusCode.Child, hbd1, ci, Nothing, Nothing)
            If fp Is Nothing = False Then
                ' The date is assigned directly. The prescription was built for this date already,
                ' so this only confirms it.
                fp.PrescriptionDate = hbd1
                fp.WicStatusCode = WicStatusCode.Child
                mFoodPrescriptions.Add(fp)
            End If
        End If

    End Sub


    ''' <summary>
    ''' Adds an infant prescription dated xMonths after birth. For example, with xMonths 4, an
    ''' infant whose 4-month date falls inside the certification gets a package built for that age,
    ''' plus a copy of the chosen formula resized for it.
    ''' </summary>
    Private Sub AddXMonthPackgeForInfants(ByVal xMonths As Integer)

        Dim certEndDate As Date = mParticipant.GetCertEndDate
        Dim hbdPlus As Date = mParticipant.Member.DateOfBirth.AddMonths(xMonths)
        ' The window excludes both ends, unlike AddChildPackgeForInfants, which accepts a date
        ' equal to the certification end.
        If hbdPlus > mParticipant.Certification.StartDate AndAlso hbdPlus < certEndDate Then
            ' A non-Nothing flag makes GetDefaultFoodPrescriptionFromRiskFactors strip formula
            ' from the package, so the only formula left is the copied template below.
            Dim removedFormula As Nullable(Of Boolean) = False
            Dim ci As New CalculatorInputData(mParticipant, hbdPlus, Nothing, Nothing)
            Dim maximized As Boolean = False

            Dim fp As FoodPrescription = GetDefaultFoodPrescriptionFromRiskFactors(mParticipant.CertificationRiskFactors _
                                                                        , WicStatusCode.Infant, hbdPlus, ci, removedFormula, maximized)
            If fp Is Nothing Then
                Exit Sub
            End If

            ' Formula is added only when the infant is not fully breastfeeding on the milestone
            ' date. The copy expects selectedFormulaRxItem to have been set for the first
            ' prescription.
            If ci.FullyBreastfeeding = False Then

                Dim frxi As WIC.FoodInstruments.FoodPrescriptionItem
                frxi = selectedFormulaRxItem.Copy()

                ' Recomputes the formula quantity for the milestone's age and status from the
                ' template item's food ID, the prescription's formula allowance and whether baby
                ' food is present.
                Dim fic2 As New FoodItemCalculator2(ci, selectedFormulaRxItem.FoodItemId, fp.FormulaQty, fp.HasBabyFood)

                If fic2.InitialQty > 0 Then
                    frxi.ItemQuantity = fic2.InitialQty
                    ' When the user chose to maximize, the calculator's maximum is used, but only
                    ' if the initial quantity is above 1.
                    If maximized AndAlso fic2.InitialQty > 1 Then
                        frxi.ItemQuantity = fic2.MaxQty
                    End If
                    frxi.PrescriptionDate = fp.PrescriptionDate
                    frxi.StateWicId = fp.StateWicId
                    ' The copied reason codes keep the template's date, so each is restamped to
                    ' keep them in line with the new prescription.
                    If frxi.ReasonCodes Is Nothing = False Then
                        For Each li As WIC.FoodInstruments.FoodPrescriptionItemReason In frxi.ReasonCodes
                            li.PrescriptionDate = fp.PrescriptionDate
                        Next
                    End If
                    fp.FoodPrescriptionItems.Add(frxi)
                End If

            End If


            ' The prescription is added whether or not formula was attached.
            mFoodPrescriptions.Add(fp)
        End If

    End Sub

    ''' <summary>
    ''' Walks the items backwards so RemoveAt does not shift the indexes still to be visited.
    ''' Returns True if at least one formula item was removed; a Nothing item collection returns
    ''' False.
    ''' </summary>
    Private Function HasPrescriptionAnyFormulaAndRemoveIt(ByVal foodPrescription As FoodPrescription) As Boolean
        HasPrescriptionAnyFormulaAndRemoveIt = False

        If foodPrescription.FoodPrescriptionItems Is Nothing = False Then
            Dim fi As FoodItem
            Dim fpi As FoodPrescriptionItem

            For n As Integer = foodPrescription.FoodPrescriptionItems.Count - 1 To 0 Step -1
                fpi = foodPrescription.FoodPrescriptionItems(n)
                fi = mFoodInfo.GetFoodItem(fpi.FoodItemId)
                If fi.BaseFoodCategoryId = WIC.Common.Enums.BaseFoodCategory.Formula Then
                    HasPrescriptionAnyFormulaAndRemoveIt = True
                    foodPrescription.FoodPrescriptionItems.RemoveAt(n)
                End If
            Next

        End If


    End Function
    Private Function GetDefaultFoodPrescriptionFromRiskFactors(ByVal certRiskFactors As Participant.RiskFactors _
                                        , ByVal wicStatusCode As String _
                                        , ByVal rangeStart As Date _
                                        , ByVal ci As CalculatorInputData _
                                        , ByRef removedFormula As Boolean? _
                                        , ByRef maximizeFormula As Boolean _
                                        ) As WIC.FoodInstruments.FoodPrescription
        ' Writes the shared field, so the warning messages in this call name the risk-factor
        ' package.
        mDefaultFoodPackageId = GetMyDefaultFoodPackageID(certRiskFactors, wicStatusCode, ci)

        Dim fp As WIC.FoodInstruments.FoodPrescription = Nothing
        'this function will return blank for WIC status's without a 
        'default food package defined ' one was not built for them in Rx Business Rules

        'if the prescription is not for the infant than remove the formula after
        'determinine the amounts given other risk factors 
        Dim endDate As Date

        ' calculate amounts on non-fomula items
        If mDefaultFoodPackageId > 0 Then
            ' The rest runs only for a positive package ID. Otherwise the function returns
            ' Nothing, which LoadDefaultFoodPrescriptions turns into a business exception and the
            ' helpers skip.
            Dim filters1 As New DRALENIA.BPDS.DataAccess.Filters
            filters1.Add(New DRALENIA.BPDS.DataAccess.Filter("FOODPACKAGEID" _
                                                         , DRALENIA.BPDS.DataAccess.OperatorType.Equals, mDefaultFoodPackageId))

            Dim fpis As New WIC.FoodInstruments.FoodPackageItems
            fpis = oFoodPackageItems.Search(filters1)

            Dim fpi As WIC.FoodInstruments.FoodPrescriptionItem
            Dim FoodPrescriptionItems As New WIC.FoodInstruments.FoodPrescriptionItems
            ' Suggested quantities are summed per food item, so a package listing the same item
            ' twice, for example with 2 and 3, gives one prescription item with 5.
            Dim dicPrescriptionItems As New Dictionary(Of Integer, Decimal)

            For Each f As WIC.FoodInstruments.FoodPackageItem In fpis

                If IsInactiveAndAddToMessageString(f.FoodItemId) Then
                    Continue For
                End If
                If IsEffectiveExpiredAddToMessageString(f.FoodItemId, rangeStart) Then
                    Continue For
                End If

                If dicPrescriptionItems.ContainsKey(f.FoodItemId) = False Then
                    dicPrescriptionItems.Add(f.FoodItemId, 0)
                End If
                dicPrescriptionItems(f.FoodItemId) += f.SuggestedQuantity ' add resolves prob when key not initialized.. if user deletee item from pkge.

            Next


            For Each itemkey As Integer In dicPrescriptionItems.Keys


                fpi = New WIC.FoodInstruments.FoodPrescriptionItem(mParticipant.StateWicId, itemkey, rangeStart, dicPrescriptionItems(itemkey))

                ' Item ID 0 is compared through Nothing and left out.
                If fpi.FoodItemId <> Nothing Then
                    CType(FoodPrescriptionItems, ArrayList).Add(fpi)
                End If
            Next
            ' Shows the validity warnings straight away and clears the buffers, so each package's
            ' messages stay separate.
            DisplayInactiveWarningAsNeeded()
            DisplayEffectiveExpiredWarningAsNeeded()

            fp = New FoodPrescription(mParticipant.StateWicId _
                                        , rangeStart _
                                        , wicStatusCode, FoodPrescriptionItems)

            ' The certification end date is used when it is set. Otherwise DetermineCertEndDate
            ' computes it and writes it into endDate.
            If mParticipant.Certification Is Nothing OrElse mParticipant.Certification.EndDate = #12:00:00 AM# Then
                mParticipant.DetermineCertEndDate(endDate, False)
            Else
                endDate = mParticipant.Certification.EndDate
            End If

            'if the child is certifying then from the cert start date - cert end date
            If endDate <= fp.PrescriptionDate Then
                ' An end date on or before the prescription date is replaced by one year after it,
                ' so the verifier always gets a range that ends later.
                endDate = fp.PrescriptionDate.AddMonths(12)
            End If

            ' Asked only for Food Package III infants aged 6 to 12 months. A Yes removes baby food
            ' and sets maximizeFormula for the caller.
            If ci.IsInfant6to12 AndAlso ci.HasFoodPackageIII Then
                Dim msg As String = "Infant is over 6 months receiving Food Package III." & vbCrLf & vbCrLf
                msg = msg & "Do you want the system to automatically remove the solid food items from the food prescription so the formula quantity may be increased to the 4-5 month old limit?"

                ' If the infant's six-month date is still ahead of today, the message speaks in
                ' the future tense.
                If mParticipant.Member.DateOfBirth.AddMonths(6) > Today Then
                    msg = "Infant will be over 6 months receiving Food Package III." & vbCrLf & vbCrLf
                    msg = msg & "Do you want the system to automatically remove the solid food items from the food prescription so the formula quantity may be increased to the 4-5 month old limit?"
                End If

                If MsgBox(msg, MsgBoxStyle.YesNo, mFormTitle) = MsgBoxResult.Yes Then
                    maximizeFormula = True
                    fp.RemoveBabyFood()
                End If
            End If

            ' Limits are checked before formula is stripped and before risk-factor items are
            ' raised. The same verifier object later applies those raises, so its checks apply to
            ' them too.
            Dim fpv As New FoodPrescriptionVerifier(fp, ci, endDate, mFormTitle, mParticipant)
            fpv.VerifyLimits()

            ' A Nothing flag means the caller wants formula kept. Any other value is overwritten
            ' with whether formula was actually removed.
            If Not removedFormula Is Nothing Then
                removedFormula = HasPrescriptionAnyFormulaAndRemoveIt(fp)
            End If


            'now look up items for risk factor on that rx date and adjust as needed
            AddRiskFactorAssocItems(certRiskFactors, wicStatusCode, rangeStart, ci.AgeCategoryIdAdjusted, ci.BreastfeedingAmount, ci.MotherOfMultiples, ci.HasFoodPackageIII, fp, fpv)

            ' Shows the verifier's stored warnings for this package once all adjustments are done.
            fpv.DisplayStoredDFPWarningsAsNeeded(mDefaultFoodPackageId, FoodPackageInfo)

        End If

        Return fp

    End Function
    Private Sub LoadCurrentRXAndNewFPDictionaries(ByVal dicCurrentRX As Dictionary(Of Integer, Decimal) _
                                                , ByVal newFoods As Dictionary(Of Integer, dsRiskFactorAssociations.RiskFactorAssociationsRow) _
                                                , ByVal ds As dsRiskFactorAssociations _
                                                , ByVal fp As FoodPrescription)

        ' Dictionary.Add throws on a duplicate key. Each food item appears once here because the
        ' package quantities were combined per item.
        For Each i As FoodPrescriptionItem In fp.FoodPrescriptionItems
            dicCurrentRX.Add(i.FoodItemId, i.ItemQuantity)
        Next

        ' When several associations name the same food, the row with the largest initial quantity
        ' is kept.
        For Each r As dsRiskFactorAssociations.RiskFactorAssociationsRow In ds.RiskFactorAssociations
            If newFoods.ContainsKey(r.FoodItemID) = False Then
                newFoods.Add(r.FoodItemID, r)
            ElseIf newFoods(r.FoodItemID).InitialQty < r.InitialQty Then
                newFoods(r.FoodItemID) = r 'trick to use highest quantity item added if there is more than one
            End If
            ' Foods that are new to the prescription get a current quantity of 0, so every
            ' association food can be compared below.
            If dicCurrentRX.ContainsKey(r.FoodItemID) = False Then
                dicCurrentRX.Add(r.FoodItemID, 0)
            End If

        Next

    End Sub

    ' This function loops thru risk factors and adds items to the newFoods and dicCurrentRx 
    ' dictionaries
    ' We get the quantity of those items added from the newFoods dictionary 
    'IF  the new initial quantity (suggested)  is greater than the one allocated to that item by the standard food package 
    'THEN  the quantity is reset to that  
    '
    ' Note:  If Risk factor has mutiple items the HIGHEST quaqntity from THAT risk factor is used.
    ' This Collection is not typed
    Private Sub AddRiskFactorAssocItems(ByVal certRiskFactors As Participant.RiskFactors _
                                        , ByVal wicStatusCode As String _
                                        , ByVal rangeStart As Date _
                                        , ByVal ageCat As String _
                                        , ByVal bfAmount As String _
                                        , ByVal motherOfMultiples As Boolean _
                                        , ByVal fpIII As Boolean _
                                        , ByVal fp As FoodPrescription _
                                        , ByVal fpV As FoodPrescriptionVerifier)


        ' Builds a quoted, comma-separated list for the service query; codes A1 and B2 give
        ' 'A1','B2'. With no risk factors the list stays empty.
        Dim rfIDs As String = ""

        For Each rf As Participant.RiskFactor In certRiskFactors
            rfIDs = rfIDs & "'" & rf.RiskFactorCode & "',"
        Next

        If rfIDs.EndsWith(",") Then
            rfIDs = rfIDs.Substring(0, rfIDs.Length - 1)
        End If

        ' Fetches the system-added food associations for these risk codes, filtered by status, age
        ' category, breastfeeding amount and mother-of-multiples.
        Dim ds As dsRiskFactorAssociations = ServiceAgents.Instance.FoodInstrumentServiceAgent.GetRiskFactorAssociationsSystemAdded(rfIDs, wicStatusCode, ageCat, bfAmount, motherOfMultiples)

        Dim dicCurrentRX As New Dictionary(Of Integer, Decimal)
        Dim newFoods As New Dictionary(Of Integer, dsRiskFactorAssociations.RiskFactorAssociationsRow)
        Dim msg As String = ""

        LoadCurrentRXAndNewFPDictionaries(dicCurrentRX, newFoods, ds, fp)

        msg = ""
        For Each r As dsRiskFactorAssociations.RiskFactorAssociationsRow In newFoods.Values
            ' Quantities are only raised, never lowered. A current 2 against an association of 4
            ' becomes 4, and a current 5 is left as it is. The verifier's returned text is
            ' collected into one message.
            If dicCurrentRX(r.FoodItemID) < r.InitialQty Then
                msg = msg & fpV.SetItemQty(r.FoodItemID, r.InitialQty, GetRiskDesc(r))
            End If
        Next

        If msg <> "" Then
            MsgBox(msg, MsgBoxStyle.OkOnly, mFormTitle)
        End If

    End Sub

    ''' <summary>
    ''' Returns "code-description" from the last reference row matching the association's risk code,
    ''' status, age category and breastfeeding amount, or an empty string if none match.
    ''' </summary>
    Private Function GetRiskDesc(ByVal r As dsRiskFactorAssociations.RiskFactorAssociationsRow) As String
        GetRiskDesc = ""
        ' Reads the backing field, which is already loaded because GetMyDefaultFoodPackageID ran
        ' through the lazy property earlier in the same call.
        For Each rfr As RiskFactorReference In mRiskFactorReferences
            If rfr.RiskFactorCode = r.RiskFactorID _
                AndAlso rfr.WicStatusCode = r.WICSTATUS _
                AndAlso rfr.AgeCategoryCode = r.AGECATEGORYID _
                    AndAlso rfr.AmountBreastfeeding = r.BREASTFEEDINGAMOUNT Then

                GetRiskDesc = r.RiskFactorID & "-" & rfr.Description

            End If
        Next
    End Function

    ''' <summary>
    ''' These buffers collect item lines across calls. Each Display method clears its own buffers
    ''' after showing them.
    ''' </summary>
    Private mMsgInactiveItems As String = ""

    Private mMsgEffectiveItems As String = ""
    Private mMsgExpiredItems As String = ""


    Private mMsgZeroQtyItems As String = ""

    Private mMsgAdjustedItems As String = ""


    ''' <summary>
    ''' Builds one message naming the current package and its inactive items, then empties the
    ''' buffer so the next package starts fresh.
    ''' </summary>
    Private Sub DisplayInactiveWarningAsNeeded()

        Dim msg As String = ""

        If mMsgInactiveItems <> "" Then
            ' Looks up the package's description through the lazily loaded package info.
            msg = msg & "The Default Food Package " & mDefaultFoodPackageId & "-" & FoodPackageInfo.GetFoodPackage(mDefaultFoodPackageId).Description & " has the following inactive item(s):" + vbCrLf + vbCrLf
            msg = msg & mMsgInactiveItems
            msg = msg & vbCrLf + "The item(s) will be removed from the food prescription."

            mMsgInactiveItems = ""


        End If

        If msg <> "" Then
            MsgBox(msg, MsgBoxStyle.OkOnly, mFormTitle)
        End If


    End Sub


    ''' <summary>
    ''' Shows two separate message boxes: one for items not yet effective and one for expired items.
    ''' Each buffer is emptied after use.
    ''' </summary>
    Private Sub DisplayEffectiveExpiredWarningAsNeeded()

        Dim msg As String = ""

        If mMsgEffectiveItems <> "" Then
            msg = msg & "The Default Food Package " & mDefaultFoodPackageId & "-" & FoodPackageInfo.GetFoodPackage(mDefaultFoodPackageId).Description & " has the following food item(s) with future effective date(s):" + vbCrLf + vbCrLf
            msg = msg & mMsgEffectiveItems
            msg = msg & vbCrLf + "The item(s) will be removed from the food prescription."

            mMsgEffectiveItems = ""


        End If

        If msg <> "" Then
            MsgBox(msg, MsgBoxStyle.OkOnly, mFormTitle)
        End If

        ' Resets the text so the expired-items box does not repeat the effective-items text.
        msg = ""

        If mMsgExpiredItems <> "" Then
            msg = msg & "The Default Food Package " & mDefaultFoodPackageId & "-" & FoodPackageInfo.GetFoodPackage(mDefaultFoodPackageId).Description & " has the following food item(s) with expired date(s):" + vbCrLf + vbCrLf
            msg = msg & mMsgExpiredItems
            msg = msg & vbCrLf + "The item(s) will be removed from the food prescription."

            mMsgExpiredItems = ""

        End If

        If msg <> "" Then
            MsgBox(msg, MsgBoxStyle.OkOnly, mFormTitle)
        End If


    End Sub

    ''' <summary>
    ''' Lowers prescribed amounts in one category by a total measured in base units, taking from
    ''' items in collection order.
    ''' </summary>
    Private Sub ReduceCategory(ByRef fP As FoodPrescription, ByVal cat As String, ByVal reduction As Decimal)
        Dim foodI As WIC.FoodInstruments.FoodItem
        Dim foodRxI As FoodPrescriptionItem
        Dim foodCat As String
        Dim foodUomValue As Decimal
        Dim newQty As Decimal

        For Each foodRxI In fP.FoodPrescriptionItems
            'get food item
            foodI = mFoodInfo.GetFoodItem(foodRxI.FoodItemId)
            ' Cheese and milk are grouped as milk products, and cash value and infant fruit and
            ' vegetables as CVBIFnV. An item then matches either its grouped or its own category.
            foodCat = foodI.BaseFoodCategoryId
            If foodCat = WIC.Common.Enums.BaseFoodCategory.Cheese OrElse foodCat = WIC.Common.Enums.BaseFoodCategory.Milk Then
                foodCat = WIC.Common.Enums.BaseFoodCategory.MilkProducts
            End If

            If foodCat = WIC.Common.Enums.BaseFoodCategory.CashValue OrElse foodCat = WIC.Common.Enums.BaseFoodCategory.InfantFruitAndVeg Then
                foodCat = WIC.Common.Enums.BaseFoodCategory.CVBIFnV
            End If
            'get lowest unit of measure
            'reduce and adjust
            If foodCat = cat OrElse cat = foodI.BaseFoodCategoryId Then
                ' Works in base units so items with different units can share one reduction.
                Dim fiCon As New UomConverter(foodI)
                foodUomValue = fiCon.ConvertFoodItemQtyToBase(foodRxI.ItemQuantity)
                ' An item that covers the rest of the reduction is lowered and ends the loop.
                ' Smaller items drop to zero and pass on what remains. For example, a reduction of
                ' 10 over milk items of 6 and 8 units zeroes the first and leaves the second at 4.
                If foodUomValue >= reduction Then
                    newQty = fiCon.ConvertBaseQtyToFoodItem(foodUomValue - reduction)
                    mMsgAdjustedItems = mMsgAdjustedItems & foodI.Description & " (" & foodI.FoodItemId & ") - " & "Food package quantity adjusted from " & foodRxI.ItemQuantity.ToString("0.##") & " to " & newQty.ToString("0.##") & vbCrLf
                    reduction = reduction - foodUomValue
                    foodRxI.ItemQuantity = newQty
                    Exit For
                Else
                    mMsgAdjustedItems = mMsgAdjustedItems & foodI.Description & " (" & foodI.FoodItemId & ") - " & "Food package quantity adjusted from " & foodRxI.ItemQuantity.ToString("0.##") & " to 0" & vbCrLf
                    foodRxI.ItemQuantity = 0
                    reduction = reduction - foodUomValue
                End If

            End If

        Next
    End Sub

    ''' <summary>
    ''' Saves every prescription through the service and adds the saved copies the service returns
    ''' to the participant. Nothing is saved when there is no certification.
    ''' </summary>
    Public Sub AddToParticipantAndSave()
        If mParticipant.Certification Is Nothing Then
            Return
        End If

        'need to save the FoodPrescription
        Dim foodPrescriptions As WIC.FoodInstruments.FoodPrescriptions = ServiceAgents.Instance.FoodInstrumentServiceAgent.SaveFoodPrescriptions(mFoodPrescriptions)

        'then add to ParticipantFoodPrescriptions
        For Each oFoodPrescription As WIC.FoodInstruments.FoodPrescription In foodPrescriptions
            ' The participant gets the objects returned by the save, not the ones held in this
            ' instance.
            mParticipant.FoodPrescriptions.Add(oFoodPrescription)
        Next


    End Sub

End Class
