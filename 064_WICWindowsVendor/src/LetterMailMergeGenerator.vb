' Builds mail-merge data for vendor letters. For every vendor in the supplied collection it turns
' that vendor's contacts and owners into recipient rows, fills the merge fields a given letter
' type needs, and appends a report definition to a list the caller owns. MainLoop drives the run:
' it stores each vendor's mailing and physical address in fields, pairs the vendor with the term
' disqualification and training item at the same position, and calls SelectLetter, which routes
' the letter type to one vlt method. The recipient flags, denial reasons and compliance-buy record
' are public fields the caller must set before MainLoop runs, because the helpers and vlt methods
' read them as shared state rather than taking them as arguments.
Imports WIC.Common
Imports WIC.Utilities
Imports WIC.Utilities.dsAddressesAndContacts
Imports WIC.Vendor
Imports WIC.Participant
Imports WIC.LocalCache
Imports DRALENIA.BPDS.DataAccess
Imports System.Text

Public Class LetterMailMergeGenerator


#Region "Declarations"
#Region "Constants"
    Private Const LetterPrint As String = "Print"
    ''' <summary>
    ''' The .doc constants name mail-merge templates. A vlt method joins "VL", the vendor id and one
    ''' of these names, so vendor id 123 with AP001.doc gives the output name "VL123AP001.doc". The
    ''' termination, monitoring, stamp and training letters write their template names as literal
    ''' strings in the same form instead of using constants here.
    ''' </summary>
    Private Const VendorApplication As String = "AP001.doc"
    Private Const DistrictApplication As String = "AP002.doc"
    Private Const PharmacyApplication As String = "AP003.doc"
    Private Const PharmacyChainApplication As String = "AP004.doc"
    Private Const WaitingLetter As String = "AP005.doc"
    Private Const InterimApplication As String = "AP006.doc"
    Private Const ApplicationApproval As String = "AP007.doc"
    Private Const ApplicationDenial As String = "AP008.doc"
    Private Const ContrctExpire As String = "AP009.doc"
    Private Const StateApprove As String = "CH020.doc"
    Private Const StateDenial As String = "CH021.doc"
    Private Const ComplianceBuy As String = "CH022.doc"
    Private Const ComplianceBuyMeeting As String = "CH023.doc"
    Private Const VendorTemplatesFolder As String = "\..\Templates\"
#End Region


    ''' <summary>
    ''' Running total of recipient rows across every MainLoop call on this instance. This class only
    ''' ever adds to it. MainLoop adds each vendor's row count, and vltLetterSentOutsideSystem adds
    ''' one for each placeholder row it creates.
    ''' </summary>
    Public VendorLetterCount As Integer
    ''' <summary>
    ''' Read by vltApplicationDenial. Only the first three entries ever reach a letter, and the same
    ''' reasons go to every vendor in the run, so the caller fills this before MainLoop for the
    ''' ApplicationDenial type.
    ''' </summary>
    Public mDenialReasons As New DenialReasons
    ''' <summary>
    ''' Read by vltComplianceBuyMeeting for the meeting date and time, the checks and their
    ''' violations. Nothing in a row selects among records, so every vendor in the run receives the
    ''' same compliance-buy values from this one object.
    ''' </summary>
    Public mReturnedComplianceBuy As New ReturnedComplianceBuy
    ''' <summary>
    ''' Check bundle read by the two state letters. The number of entries in its Checks collection
    ''' decides how many of the five ReturnedCheck and PrintedFDTU slots each row gets.
    ''' </summary>
    Private mFoodCheckBundle As New ReturnedCheckBundle
    ' is public
    Public chkAuthorizedAgent As Boolean
    ''' <summary>
    ''' The contact flags choose which groups become recipients in MainLoop: authorized agents,
    ''' store contacts and owners. chkMailing and chkPhysical choose which of each contact's
    ''' addresses produce a row. With every contact flag off, no rows are made. With both address
    ''' flags off, AddAddresses adds nothing for any contact.
    ''' </summary>
    Public chkStoreContact As Boolean
    Public chkAllOwners As Boolean
    Public chkMailing As Boolean
    Public chkPhysical As Boolean
    ''' <summary>
    ''' Checked by vltLetterSentOutsideSystem. While it is False, that letter type adds a
    ''' placeholder row for a vendor that has no recipients.
    ''' </summary>
    Private chkPrintMailingLabels As Boolean
    Private mVendorInfos As New VendorInfos
    ''' <summary>
    ''' The constructor replaces this list with the caller's list. Every definition the vlt methods
    ''' add therefore lands in the caller's collection.
    ''' </summary>
    Private mNewReportDefinitions As New System.Collections.Generic.List(Of MailMerge.MailMergeReportDefinition)
    ''' <summary>
    ''' Staff name printed as the visiting staff member on the onsite letter. It is the same for
    ''' every vendor in the run.
    ''' </summary>
    Private mMonitoringResourceName As String
    ''' <summary>
    ''' Matched to vendors by position in MainLoop. The annual and new-vendor training letters read
    ''' FiscalYear from the item paired with the current vendor.
    ''' </summary>
    Private mTrainingScheduledItems As TrainingScheduledItems

    ''' <summary>
    ''' These objects are shared by every vendor in a run. The stamp replacement item feeds the
    ''' ST101 letter, the monitoring visit feeds both onsite letters, and the stamp issuance feeds
    ''' the ST100 letter.
    ''' </summary>
    Private mStampReplacementItem As StampReplacementItem
    Private mMonitoringVisit As MonitoringVisit
    Private mStampIssuance As StampIssuance
    ''' <summary>
    ''' Used only by the special training letter, which prints the schedule date with
    ''' ToShortDateString and so follows the current culture's short date pattern.
    ''' </summary>
    Private mTrainingType As String
    Private mScheduleDate As Date
    ''' <summary>
    ''' Indexed in step with the vendor collection: entry i belongs to the i-th vendor. The caller
    ''' must build both in the same order, or a letter prints another vendor's dates.
    ''' </summary>
    Private TrmDisqs As TermDisqualifications
    ''' <summary>
    ''' vltOnsiteWarning replaces this instance each time it runs before it loads violation types.
    ''' </summary>
    Private LocalReferenceData As New LocalReferenceData
    ''' <summary>
    ''' The current vendor's addresses, overwritten by MainLoop at the start of each vendor. Most
    ''' vlt methods copy the physical address into the V address fields when it is not Nothing. They
    ''' therefore depend on MainLoop having set it for the same vendor before SelectLetter runs.
    ''' </summary>
    Private mVendorMailingAddress As dsAddressesAndContacts.AddressesRow
    Private mVendorPhysicalAddress As dsAddressesAndContacts.AddressesRow
#End Region

    ''' <summary>
    ''' Stores the caller's objects in fields. For the collections and business objects, the field
    ''' holds the caller's own reference, so definitions added to nrd appear in the caller's list.
    ''' For the String and Date arguments, the value at construction time is kept. td and tsi may be
    ''' Nothing; MainLoop then hands Nothing to the letter methods for every vendor.
    ''' </summary>
    Public Sub New(ByRef vendorInfos As VendorInfos, ByRef nrd As System.Collections.Generic.List(Of MailMerge.MailMergeReportDefinition), ByRef td As TermDisqualifications, ByRef tsi As TrainingScheduledItems, ByRef sri As StampReplacementItem, ByRef mv As MonitoringVisit, ByRef si As StampIssuance, ByRef TT As String, ByRef SD As Date, ByRef MRN As String)
        mVendorInfos = vendorInfos
        mNewReportDefinitions = nrd
        mTrainingScheduledItems = tsi
        mStampReplacementItem = sri
        mMonitoringVisit = mv
        mStampIssuance = si
        mTrainingType = TT
        mScheduleDate = SD
        mMonitoringResourceName = MRN
        TrmDisqs = td
    End Sub

    ' Subs and functions specific to certain letter types
    Public Sub MainLoop(ByVal VendorLetterType As VendorLetterTypeEnum)
        ' i is the position of the current vendor. It picks the matching term disqualification and
        ' training item, and it advances once per vendor whether or not any recipient rows were
        ' made.
        Dim i As Integer = 0
        For Each VendorInfo As VendorInfo In mVendorInfos
            ' Get addresses
            Dim vendorLetterItems As New VendorLetterItems
            Dim localRefData As New LocalReferenceData
            Dim filters As New DRALENIA.BPDS.DataAccess.Filters

            ' Passing Nothing returns the vendor's own addresses rather than a contact's. These
            ' fields must be set before SelectLetter, because the vlt methods read them instead of
            ' taking them as arguments.
            mVendorMailingAddress = VendorInfo.Vendor.GetMailingAddress(Nothing)
            mVendorPhysicalAddress = VendorInfo.Vendor.GetPhysicalAddress(Nothing)

            ' The call order sets the row order: authorized agents first, then store contacts,
            ' then owners. Each contact yields up to two rows. For example, with chkMailing and
            ' chkPhysical both True and two owners who each have both addresses, the owner step
            ' adds four rows.
            If chkAuthorizedAgent Then AddContactsWithoutAddressData(VendorInfo, vendorLetterItems, "AuthAgent")       ' Authorized Agent is stored as part of the vendor record
            If chkStoreContact Then AddContactsWithoutAddressData(VendorInfo, vendorLetterItems, "WICContact")         ' Store Contact is stored as part of the vendor record
            If chkAllOwners Then AddContactsWithAddressData(VendorInfo, vendorLetterItems, "Owner")                    ' Owners are stored as a participant record (via VendorOwnerXRef)

            ' Counted before the letter method runs. The placeholder row that
            ' vltLetterSentOutsideSystem may add is counted separately inside that method.
            VendorLetterCount += vendorLetterItems.Count

            Dim TrmDisq As TermDisqualification = Nothing
            Dim trainingScheduledItem As TrainingScheduledItem = Nothing

            ' If a list is Nothing or shorter than the vendor collection, the vendor gets Nothing.
            ' With three vendors and two term disqualifications, for example, the third vendor
            ' receives Nothing. Letter types that read TrmDisq or FiscalYear then fail for that
            ' vendor as soon as it has a row.
            If TrmDisqs IsNot Nothing AndAlso TrmDisqs.Count > i Then
                TrmDisq = TrmDisqs.Item(i)
            End If
            If mTrainingScheduledItems IsNot Nothing AndAlso mTrainingScheduledItems.Count > i Then
                trainingScheduledItem = mTrainingScheduledItems.Item(i)
            End If

            ' Runs after the rows are built and the addresses stored, so the letter method sees
            ' this vendor's state in the shared fields.
            SelectLetter(VendorLetterType, VendorInfo, vendorLetterItems, TrmDisq, trainingScheduledItem)

            i += 1

        Next
    End Sub

    ''' <summary>
    ''' Routes a letter type to the method that fills its fields and adds its definition.
    ''' StateApproval and stateApproveDenial share one method and template. ScheduledSystemHold, and
    ''' any type not listed, adds no definition, so such a vendor contributes nothing to the output
    ''' list. A direct call outside MainLoop uses whatever addresses MainLoop stored last.
    ''' </summary>
    Public Sub SelectLetter(ByVal VendorLetterType As VendorLetterTypeEnum, ByVal VI As VendorInfo, ByVal VLIs As VendorLetterItems, ByVal TermDisqualification As TermDisqualification, ByVal TrainingScheduledItem As TrainingScheduledItem)
        Select Case CType(VendorLetterType, VendorLetterTypeEnum)
            Case VendorLetterTypeEnum.VendorApplication
                vltVendorApplication(VI, VLIs)
            Case VendorLetterTypeEnum.DistrictApplication
                vltDistrictApplication(VI, VLIs)
            Case VendorLetterTypeEnum.PharmacyApplication
                vltPharmacyApplication(VI, VLIs)
            Case VendorLetterTypeEnum.PharmacyChainApplication
                vltPharmacyChainApplication(VI, VLIs)
            Case VendorLetterTypeEnum.WaitingLetter
                vltWaitingLetter(VI, VLIs)
            Case VendorLetterTypeEnum.ApplicationInterim
                vltInterimApplication(VI, VLIs)
            Case VendorLetterTypeEnum.VendorAppApproval
                vltApplicationApproval(VI, VLIs)
            Case VendorLetterTypeEnum.ApplicationDenial
                vltApplicationDenial(VI, VLIs)
            Case VendorLetterTypeEnum.ContrctExpire
                vltContrctExpire(VI, VLIs, TermDisqualification)
            Case VendorLetterTypeEnum.stateApproveDenial, VendorLetterTypeEnum.StateApproval
                vltStateApproveDenial(VI, VLIs)
            Case VendorLetterTypeEnum.StateDeny
                vltStateDeny(VI, VLIs)
            Case VendorLetterTypeEnum.ComplianceBuy
                vltComplianceBuy(VI, VLIs)
            Case VendorLetterTypeEnum.ComplianceBuyMeeting
                vltComplianceBuyMeeting(VI, VLIs)
            Case VendorLetterTypeEnum.ContractTermination_StoreClose
                vltContrctTerminateStoreClose(VI, VLIs, TermDisqualification)
            Case VendorLetterTypeEnum.ContractTermination_OwnerChange
                vltContrctTerminateOwnerChange(VI, VLIs, TermDisqualification)
            Case VendorLetterTypeEnum.ContractTermination_Withdrawal
                vltContrctTerminateWithdrawal(VI, VLIs, TermDisqualification)
            Case VendorLetterTypeEnum.FoodStampNotification
                vltFoodStampNotification(VI, VLIs, TermDisqualification)
            Case VendorLetterTypeEnum.ScheduledSystemHold
                ' Not Currently Supported
            Case VendorLetterTypeEnum.PrintLabelsOnly
                vltPrintLabelsOnly(VI, VLIs)
            Case VendorLetterTypeEnum.LetterSentOutsideSystem
                vltLetterSentOutsideSystem(VI, VLIs)
            Case VendorLetterTypeEnum.DisqualificationNotification
                vltDisqualificationNotification(VI, VLIs, TermDisqualification)
            Case VendorLetterTypeEnum.Monitoring_Onsite
                vltOnsite(VI, VLIs)
            Case VendorLetterTypeEnum.Monitoring_OnsiteWarning
                vltOnsiteWarning(VI, VLIs, mMonitoringVisit)
            Case VendorLetterTypeEnum.Monitoring_CplSurvey
                vltCPLSurvey(VI, VLIs)
            Case VendorLetterTypeEnum.Monitoring_VendorNewStamp
                vltVendorNewStamp(VI, VLIs)
            Case VendorLetterTypeEnum.Monitoring_VendorReplaceStamp
                vltVendorReplaceStamp(VI, VLIs)
            Case VendorLetterTypeEnum.Monitoring_StampReplacementFee
                vltStampReplacementFee(VI, VLIs)
            Case VendorLetterTypeEnum.Training_Annual
                vltAnnualTraining(VI, VLIs, TrainingScheduledItem)
            Case VendorLetterTypeEnum.Training_Special
                vltSpecialTraining(VI, VLIs)
            Case VendorLetterTypeEnum.Training_VendorInteractive
                vltInteractiveTraining(VI, VLIs)
            Case VendorLetterTypeEnum.Training_NewVendor
                vltNewVendorTraining(VI, VLIs, TrainingScheduledItem)
            Case VendorLetterTypeEnum.Training_NewVendorMakeup
                vltNewVendorMakeupTraining(VI, VLIs)
            Case VendorLetterTypeEnum.Training_VendorPriceSurvey
                vltVendorPriceSurvey(VI, VLIs)
            Case VendorLetterTypeEnum.Training_ORIENTATION
                vltOrientationTraining(VI, VLIs)

        End Select
    End Sub

    'vltVendorApplication
    Private Sub vltVendorApplication(ByVal mVendorInfo As VendorInfo, ByVal VendorLetterItems As VendorLetterItems)
        ' This is the pattern most vlt methods follow. The output name is built once as "VL" plus
        ' vendor id plus template, every row gets that name and template, and all rows are wrapped
        ' in one definition. All recipients of a vendor therefore share one output file name, and
        ' a vendor with no rows still adds a definition with an empty collection.
        Dim sb As New StringBuilder
        sb.Append("VL")
        sb.Append(mVendorInfo.Vendor.VendorId)
        sb.Append(VendorApplication)
        For Each vendorLetterItem As VendorLetterItem In VendorLetterItems
            vendorLetterItem.OutputFileName = sb.ToString()
            vendorLetterItem.TemplateFileName = VendorApplication

        Next
        ' The common definition is used for letters that carry only the shared contact, date and
        ' address fields set by the helpers.
        mNewReportDefinitions.Add(New CommonMailMergeFieldDefinition(VendorLetterItems))
        sb = Nothing

    End Sub

    ' vltDistrictApplication
    Private Sub vltDistrictApplication(ByVal mVendorInfo As VendorInfo, ByVal VendorLetterItems As VendorLetterItems)
        ' Same steps as vltVendorApplication, with the DistrictApplication template.
        Dim sb As New StringBuilder
        sb.Append("VL")
        sb.Append(mVendorInfo.Vendor.VendorId)
        sb.Append(DistrictApplication)

        For Each vendorLetterItem As VendorLetterItem In VendorLetterItems
            vendorLetterItem.OutputFileName = sb.ToString()
            vendorLetterItem.TemplateFileName = DistrictApplication

        Next
        mNewReportDefinitions.Add(New CommonMailMergeFieldDefinition(VendorLetterItems))
        sb = Nothing

    End Sub

    'vltPharmacyApplication
    Private Sub vltPharmacyApplication(ByVal mVendorInfo As VendorInfo, ByVal VendorLetterItems As VendorLetterItems)
        ' Same steps as vltVendorApplication, with the PharmacyApplication template.
        Dim sb As New StringBuilder
        sb.Append("VL")
        sb.Append(mVendorInfo.Vendor.VendorId)
        sb.Append(PharmacyApplication)
        For Each VendorLetterItem As VendorLetterItem In VendorLetterItems
            VendorLetterItem.OutputFileName = sb.ToString()
            VendorLetterItem.TemplateFileName = PharmacyApplication

        Next
        mNewReportDefinitions.Add(New CommonMailMergeFieldDefinition(VendorLetterItems))
        sb = Nothing

    End Sub

    'vltPharmacyChainApplication()
    Private Sub vltPharmacyChainApplication(ByVal mVendorInfo As VendorInfo, ByVal VendorLetterItems As VendorLetterItems)
        ' Same steps as vltVendorApplication, with the PharmacyChainApplication template.
        Dim sb As New StringBuilder
        sb.Append("VL")
        sb.Append(mVendorInfo.Vendor.VendorId)
        sb.Append(PharmacyChainApplication)
        For Each VendorLetterItem As VendorLetterItem In VendorLetterItems
            VendorLetterItem.OutputFileName = sb.ToString()
            VendorLetterItem.TemplateFileName = PharmacyChainApplication

        Next
        mNewReportDefinitions.Add(New CommonMailMergeFieldDefinition(VendorLetterItems))
        sb = Nothing

    End Sub

    'vltWaitingLetter
    Private Sub vltWaitingLetter(ByVal mVendorInfo As VendorInfo, ByVal VendorLetterItems As VendorLetterItems)
        ' Same steps as vltVendorApplication, with the WaitingLetter template.
        Dim sb As New StringBuilder
        sb.Append("VL")
        sb.Append(mVendorInfo.Vendor.VendorId)
        sb.Append(WaitingLetter)
        For Each VendorLetterItem As VendorLetterItem In VendorLetterItems
            VendorLetterItem.OutputFileName = sb.ToString()
            VendorLetterItem.TemplateFileName = WaitingLetter
        Next
        mNewReportDefinitions.Add(New CommonMailMergeFieldDefinition(VendorLetterItems))
        sb = Nothing

    End Sub

    'vltIntertimApplication 
    Private Sub vltInterimApplication(ByVal mVendorInfo As VendorInfo, ByVal VendorLetterItems As VendorLetterItems)
        ' Besides the common fields, each row gets the vendor's physical address in the V fields
        ' and the trade name in Vendor. When the physical address is Nothing, the V fields are
        ' left as they were, while the trade name is still set.
        Dim sb As New StringBuilder
        sb.Append("VL")
        sb.Append(mVendorInfo.Vendor.VendorId)
        sb.Append(InterimApplication)
        For Each VendorLetterItem As VendorLetterItem In VendorLetterItems
            VendorLetterItem.OutputFileName = sb.ToString()
            VendorLetterItem.TemplateFileName = InterimApplication
            If mVendorPhysicalAddress IsNot Nothing Then
                VendorLetterItem.VAddressLine1 = mVendorPhysicalAddress.Address1
                VendorLetterItem.VAddressLine2 = mVendorPhysicalAddress.Address2
                VendorLetterItem.VCity = mVendorPhysicalAddress.City
                VendorLetterItem.VStateCode = mVendorPhysicalAddress.StateCd
                ' ZipCode wraps the stored ZIP text, and its ToString supplies the printed form
                ' used across all the V address blocks.
                VendorLetterItem.VZipCode = New ZipCode(mVendorPhysicalAddress.ZIPCode).ToString()
            End If
            VendorLetterItem.Vendor = mVendorInfo.Vendor.TradeName
        Next
        mNewReportDefinitions.Add(New InterimApplicationReportDefinition(VendorLetterItems))
        sb = Nothing

    End Sub

    'vltApplicationApproval   
    Private Sub vltApplicationApproval(ByVal mVendorInfo As VendorInfo, ByVal VendorLetterItems As VendorLetterItems)
        ' Every row also gets the vendor's contract start and end dates, taken from the vendor
        ' record rather than the contact.
        Dim sb As New StringBuilder
        sb.Append("VL")
        sb.Append(mVendorInfo.Vendor.VendorId)
        sb.Append(ApplicationApproval)
        For Each VendorLetterItem As VendorLetterItem In VendorLetterItems
            VendorLetterItem.OutputFileName = sb.ToString()
            VendorLetterItem.TemplateFileName = ApplicationApproval
            VendorLetterItem.ContractStartDate = mVendorInfo.Vendor.ContractStartDate
            VendorLetterItem.ContractEndDate = mVendorInfo.Vendor.ContractEndDate
        Next
        mNewReportDefinitions.Add(New ApplicationApprovalReportDefinition(VendorLetterItems))
        sb = Nothing
    End Sub

    'vltApplicationDenial 
    Private Sub vltApplicationDenial(ByVal mVendorInfo As VendorInfo, ByVal VendorLetterItems As VendorLetterItems)
        ' Fills trade name, physical address and up to three denial reasons from mDenialReasons.
        ' The reasons are the same for every row and every vendor in the run.
        Dim sb As New StringBuilder
        sb.Append("VL")
        sb.Append(mVendorInfo.Vendor.VendorId)
        sb.Append(ApplicationDenial)
        For Each VendorLetterItem As VendorLetterItem In VendorLetterItems
            VendorLetterItem.OutputFileName = sb.ToString()
            VendorLetterItem.TemplateFileName = ApplicationDenial
            VendorLetterItem.Vendor = mVendorInfo.Vendor.TradeName
            If mVendorPhysicalAddress IsNot Nothing Then
                VendorLetterItem.VAddressLine1 = mVendorPhysicalAddress.Address1
                VendorLetterItem.VAddressLine2 = mVendorPhysicalAddress.Address2
                VendorLetterItem.VCity = mVendorPhysicalAddress.City
                VendorLetterItem.VStateCode = mVendorPhysicalAddress.StateCd
                VendorLetterItem.VZipCode = New ZipCode(mVendorPhysicalAddress.ZIPCode).ToString()
            End If

            ' Only the first three reasons are copied, and blank ones become "". If mDenialReasons
            ' is empty, no DeniedReason field is assigned. Example: with reasons "X" and "", the
            ' row gets DeniedReason1 "X", DeniedReason2 "" (blank text) and DeniedReason3 ""
            ' (Count is 2).
            If mDenialReasons.Count > 0 Then
                If Len(mDenialReasons.Item(0).Reason) > 0 Then
                    VendorLetterItem.DeniedReason1 = mDenialReasons.Item(0).Reason
                Else
                    VendorLetterItem.DeniedReason1 = ""
                End If
                ' AndAlso keeps Item(1) and Item(2) from being read when the collection holds
                ' fewer reasons.
                If mDenialReasons.Count > 1 AndAlso Len(mDenialReasons.Item(1).Reason) > 0 Then
                    VendorLetterItem.DeniedReason2 = mDenialReasons.Item(1).Reason
                Else
                    VendorLetterItem.DeniedReason2 = ""
                End If
                If mDenialReasons.Count > 2 AndAlso Len(mDenialReasons.Item(2).Reason) > 0 Then
                    VendorLetterItem.DeniedReason3 = mDenialReasons.Item(2).Reason
                Else
                    VendorLetterItem.DeniedReason3 = ""
                End If

            End If
        Next

        mNewReportDefinitions.Add(New DenialReasonReportDefinition(VendorLetterItems))
        sb = Nothing

    End Sub

    'vltContrctExpire
    Private Sub vltContrctExpire(ByVal mVendorInfo As VendorInfo, ByVal VendorLetterItems As VendorLetterItems, ByVal TrmDisq As TermDisqualification)
        ' TrmDisq is read inside the loop. It must therefore be set for this vendor whenever at
        ' least one row exists; a vendor with no rows never touches it.
        Dim sb As New StringBuilder
        sb.Append("VL")
        sb.Append(mVendorInfo.Vendor.VendorId)
        sb.Append(ContrctExpire)
        For Each VendorLetterItem As VendorLetterItem In VendorLetterItems
            VendorLetterItem.OutputFileName = sb.ToString()
            VendorLetterItem.TemplateFileName = ContrctExpire
            If mVendorPhysicalAddress IsNot Nothing Then
                VendorLetterItem.VAddressLine1 = mVendorPhysicalAddress.Address1
                VendorLetterItem.VAddressLine2 = mVendorPhysicalAddress.Address2
                VendorLetterItem.VCity = mVendorPhysicalAddress.City
                VendorLetterItem.VStateCode = mVendorPhysicalAddress.StateCd
                VendorLetterItem.VZipCode = New ZipCode(mVendorPhysicalAddress.ZIPCode).ToString()

            End If
            VendorLetterItem.ContractEndDate = mVendorInfo.Vendor.ContractEndDate
            VendorLetterItem.BankEffectiveDateOfTermination = TrmDisq.BankTermDate
            ' Example: a bank termination date of 3/10 gives 3/15. AddDays crosses month ends, so
            ' 1/29 gives 2/3.
            VendorLetterItem.BankEffectiveDateOfTerminationPlus5 = TrmDisq.BankTermDate.AddDays(5)
        Next

        mNewReportDefinitions.Add(New ContrctExpireReportDefinition(VendorLetterItems))
        sb = Nothing

    End Sub

    'vltStateApproveDenial 
    Private Sub vltStateApproveDenial(ByVal mVendorInfo As VendorInfo, ByVal VendorLetterItems As VendorLetterItems)
        ' The StateApprove template serves both the StateApproval and stateApproveDenial letter
        ' types.
        Dim sb As New StringBuilder
        sb.Append("VL")
        sb.Append(mVendorInfo.Vendor.VendorId)
        sb.Append(StateApprove)
        For Each VendorLetterItem As VendorLetterItem In VendorLetterItems
            VendorLetterItem.OutputFileName = sb.ToString()
            VendorLetterItem.TemplateFileName = StateApprove
            VendorLetterItem.Vendor = mVendorInfo.Vendor.TradeName
            ' The check count picks how many of the five slots are filled. Counts 1 through 4 fill
            ' that many slots. Five or more fill all five and ignore the rest, so seven checks
            ' still fill five. With no checks, no ReturnedCheck or PrintedFDTU field is assigned.
            If mFoodCheckBundle.Checks.Count = 1 Then
                ' GetSerialNumber calls a service once per check for each row. An unknown
                ' instrument id raises an exception that ends the whole run.
                VendorLetterItem.ReturnedCheck1 = GetSerialNumber(mFoodCheckBundle.Checks(0).FoodIntrumentId)
                ' FormatNULLDate turns a default Date, which formats as "01/01/0001", into an
                ' empty string. In each branch it is applied only to the first check's date.
                VendorLetterItem.PrintedFDTU1 = FormatNULLDate(mFoodCheckBundle.Checks(0).PrintedFDTU.ToString("MM/dd/yyyy"))
            ElseIf mFoodCheckBundle.Checks.Count = 2 Then
                VendorLetterItem.ReturnedCheck1 = GetSerialNumber(mFoodCheckBundle.Checks(0).FoodIntrumentId)
                VendorLetterItem.PrintedFDTU1 = FormatNULLDate(mFoodCheckBundle.Checks(0).PrintedFDTU.ToString("MM/dd/yyyy"))
                VendorLetterItem.ReturnedCheck2 = GetSerialNumber(mFoodCheckBundle.Checks(1).FoodIntrumentId)
                VendorLetterItem.PrintedFDTU2 = mFoodCheckBundle.Checks(1).PrintedFDTU.ToString("MM/dd/yyyy")
            ElseIf mFoodCheckBundle.Checks.Count = 3 Then
                VendorLetterItem.ReturnedCheck1 = GetSerialNumber(mFoodCheckBundle.Checks(0).FoodIntrumentId)
                VendorLetterItem.PrintedFDTU1 = FormatNULLDate(mFoodCheckBundle.Checks(0).PrintedFDTU.ToString("MM/dd/yyyy"))
                VendorLetterItem.ReturnedCheck2 = GetSerialNumber(mFoodCheckBundle.Checks(1).FoodIntrumentId)
                VendorLetterItem.PrintedFDTU2 = mFoodCheckBundle.Checks(1).PrintedFDTU.ToString("MM/dd/yyyy")
                VendorLetterItem.ReturnedCheck3 = GetSerialNumber(mFoodCheckBundle.Checks(2).FoodIntrumentId)
                VendorLetterItem.PrintedFDTU3 = mFoodCheckBundle.Checks(2).PrintedFDTU.ToString("MM/dd/yyyy")
            ElseIf mFoodCheckBundle.Checks.Count = 4 Then
                VendorLetterItem.ReturnedCheck1 = GetSerialNumber(mFoodCheckBundle.Checks(0).FoodIntrumentId)
                VendorLetterItem.PrintedFDTU1 = FormatNULLDate(mFoodCheckBundle.Checks(0).PrintedFDTU.ToString("MM/dd/yyyy"))
                VendorLetterItem.ReturnedCheck2 = GetSerialNumber(mFoodCheckBundle.Checks(1).FoodIntrumentId)
                VendorLetterItem.PrintedFDTU2 = mFoodCheckBundle.Checks(1).PrintedFDTU.ToString("MM/dd/yyyy")
                VendorLetterItem.ReturnedCheck3 = GetSerialNumber(mFoodCheckBundle.Checks(2).FoodIntrumentId)
                VendorLetterItem.PrintedFDTU3 = mFoodCheckBundle.Checks(2).PrintedFDTU.ToString("MM/dd/yyyy")
                VendorLetterItem.ReturnedCheck4 = GetSerialNumber(mFoodCheckBundle.Checks(3).FoodIntrumentId)
                VendorLetterItem.PrintedFDTU4 = mFoodCheckBundle.Checks(3).PrintedFDTU.ToString("MM/dd/yyyy")
            ElseIf mFoodCheckBundle.Checks.Count >= 5 Then
                VendorLetterItem.ReturnedCheck1 = GetSerialNumber(mFoodCheckBundle.Checks(0).FoodIntrumentId)
                VendorLetterItem.PrintedFDTU1 = FormatNULLDate(mFoodCheckBundle.Checks(0).PrintedFDTU.ToString("MM/dd/yyyy"))
                VendorLetterItem.ReturnedCheck2 = GetSerialNumber(mFoodCheckBundle.Checks(1).FoodIntrumentId)
                VendorLetterItem.PrintedFDTU2 = mFoodCheckBundle.Checks(1).PrintedFDTU.ToString("MM/dd/yyyy")
                VendorLetterItem.ReturnedCheck3 = GetSerialNumber(mFoodCheckBundle.Checks(2).FoodIntrumentId)
                VendorLetterItem.PrintedFDTU3 = mFoodCheckBundle.Checks(2).PrintedFDTU.ToString("MM/dd/yyyy")
                VendorLetterItem.ReturnedCheck4 = GetSerialNumber(mFoodCheckBundle.Checks(3).FoodIntrumentId)
                VendorLetterItem.PrintedFDTU4 = mFoodCheckBundle.Checks(3).PrintedFDTU.ToString("MM/dd/yyyy")
                VendorLetterItem.ReturnedCheck5 = GetSerialNumber(mFoodCheckBundle.Checks(4).FoodIntrumentId)
                VendorLetterItem.PrintedFDTU5 = mFoodCheckBundle.Checks(4).PrintedFDTU.ToString("MM/dd/yyyy")
            End If
        Next

        mNewReportDefinitions.Add(New StateApproveReportDefinition(VendorLetterItems))
        sb = Nothing

    End Sub

    'vltStateDeny
    Private Sub vltStateDeny(ByVal mVendorInfo As VendorInfo, ByVal VendorLetterItems As VendorLetterItems)
        ' Uses the same slot selection as vltStateApproveDenial. Each filled slot also receives
        ' that check's ReasonDeniedCode as its DeniedReason, so reason n always belongs to check
        ' n. Unlike the approval letter, the trade name is not set here.
        Dim sb As New StringBuilder
        sb.Append("VL")
        sb.Append(mVendorInfo.Vendor.VendorId)
        sb.Append(StateDenial)
        For Each VendorLetterItem As VendorLetterItem In VendorLetterItems
            VendorLetterItem.OutputFileName = sb.ToString()
            VendorLetterItem.TemplateFileName = StateDenial

            If mFoodCheckBundle.Checks.Count = 1 Then
                VendorLetterItem.ReturnedCheck1 = GetSerialNumber(mFoodCheckBundle.Checks(0).FoodIntrumentId)
                VendorLetterItem.PrintedFDTU1 = FormatNULLDate(mFoodCheckBundle.Checks(0).PrintedFDTU.ToString("MM/dd/yyyy"))
                VendorLetterItem.DeniedReason1 = mFoodCheckBundle.Checks(0).ReasonDeniedCode

            ElseIf mFoodCheckBundle.Checks.Count = 2 Then
                VendorLetterItem.ReturnedCheck1 = GetSerialNumber(mFoodCheckBundle.Checks(0).FoodIntrumentId)
                VendorLetterItem.PrintedFDTU1 = FormatNULLDate(mFoodCheckBundle.Checks(0).PrintedFDTU.ToString("MM/dd/yyyy"))
                VendorLetterItem.DeniedReason1 = mFoodCheckBundle.Checks(0).ReasonDeniedCode

                VendorLetterItem.ReturnedCheck2 = GetSerialNumber(mFoodCheckBundle.Checks(1).FoodIntrumentId)
                VendorLetterItem.PrintedFDTU2 = mFoodCheckBundle.Checks(1).PrintedFDTU.ToString("MM/dd/yyyy")
                VendorLetterItem.DeniedReason2 = mFoodCheckBundle.Checks(1).ReasonDeniedCode
            ElseIf mFoodCheckBundle.Checks.Count = 3 Then
                VendorLetterItem.ReturnedCheck1 = GetSerialNumber(mFoodCheckBundle.Checks(0).FoodIntrumentId)
                VendorLetterItem.PrintedFDTU1 = FormatNULLDate(mFoodCheckBundle.Checks(0).PrintedFDTU.ToString("MM/dd/yyyy"))
                VendorLetterItem.DeniedReason1 = mFoodCheckBundle.Checks(0).ReasonDeniedCode

                VendorLetterItem.ReturnedCheck2 = GetSerialNumber(mFoodCheckBundle.Checks(1).FoodIntrumentId)
                VendorLetterItem.PrintedFDTU2 = mFoodCheckBundle.Checks(1).PrintedFDTU.ToString("MM/dd/yyyy")
                VendorLetterItem.DeniedReason2 = mFoodCheckBundle.Checks(1).ReasonDeniedCode

                VendorLetterItem.ReturnedCheck3 = GetSerialNumber(mFoodCheckBundle.Checks(2).FoodIntrumentId)
                VendorLetterItem.PrintedFDTU3 = mFoodCheckBundle.Checks(2).PrintedFDTU.ToString("MM/dd/yyyy")
                VendorLetterItem.DeniedReason3 = mFoodCheckBundle.Checks(2).ReasonDeniedCode
            ElseIf mFoodCheckBundle.Checks.Count = 4 Then
                VendorLetterItem.ReturnedCheck1 = GetSerialNumber(mFoodCheckBundle.Checks(0).FoodIntrumentId)
                VendorLetterItem.PrintedFDTU1 = FormatNULLDate(mFoodCheckBundle.Checks(0).PrintedFDTU.ToString("MM/dd/yyyy"))
                VendorLetterItem.DeniedReason1 = mFoodCheckBundle.Checks(0).ReasonDeniedCode

                VendorLetterItem.ReturnedCheck2 = GetSerialNumber(mFoodCheckBundle.Checks(1).FoodIntrumentId)
                VendorLetterItem.PrintedFDTU2 = mFoodCheckBundle.Checks(1).PrintedFDTU.ToString("MM/dd/yyyy")
                VendorLetterItem.DeniedReason2 = mFoodCheckBundle.Checks(1).ReasonDeniedCode

                VendorLetterItem.ReturnedCheck3 = GetSerialNumber(mFoodCheckBundle.Checks(2).FoodIntrumentId)
                VendorLetterItem.PrintedFDTU3 = mFoodCheckBundle.Checks(2).PrintedFDTU.ToString("MM/dd/yyyy")
                VendorLetterItem.DeniedReason3 = mFoodCheckBundle.Checks(2).ReasonDeniedCode

                VendorLetterItem.ReturnedCheck4 = GetSerialNumber(mFoodCheckBundle.Checks(3).FoodIntrumentId)
                VendorLetterItem.PrintedFDTU4 = mFoodCheckBundle.Checks(3).PrintedFDTU.ToString("MM/dd/yyyy")
                VendorLetterItem.DeniedReason4 = mFoodCheckBundle.Checks(3).ReasonDeniedCode
            ElseIf mFoodCheckBundle.Checks.Count >= 5 Then
                VendorLetterItem.ReturnedCheck1 = GetSerialNumber(mFoodCheckBundle.Checks(0).FoodIntrumentId)
                VendorLetterItem.PrintedFDTU1 = FormatNULLDate(mFoodCheckBundle.Checks(0).PrintedFDTU.ToString("MM/dd/yyyy"))
                VendorLetterItem.DeniedReason1 = mFoodCheckBundle.Checks(0).ReasonDeniedCode

                VendorLetterItem.ReturnedCheck2 = GetSerialNumber(mFoodCheckBundle.Checks(1).FoodIntrumentId)
                VendorLetterItem.PrintedFDTU2 = mFoodCheckBundle.Checks(1).PrintedFDTU.ToString("MM/dd/yyyy")
                VendorLetterItem.DeniedReason2 = mFoodCheckBundle.Checks(1).ReasonDeniedCode

                VendorLetterItem.ReturnedCheck3 = GetSerialNumber(mFoodCheckBundle.Checks(2).FoodIntrumentId)
                VendorLetterItem.PrintedFDTU3 = mFoodCheckBundle.Checks(2).PrintedFDTU.ToString("MM/dd/yyyy")
                VendorLetterItem.DeniedReason3 = mFoodCheckBundle.Checks(2).ReasonDeniedCode

                VendorLetterItem.ReturnedCheck4 = GetSerialNumber(mFoodCheckBundle.Checks(3).FoodIntrumentId)
                VendorLetterItem.PrintedFDTU4 = mFoodCheckBundle.Checks(3).PrintedFDTU.ToString("MM/dd/yyyy")
                VendorLetterItem.DeniedReason4 = mFoodCheckBundle.Checks(3).ReasonDeniedCode

                VendorLetterItem.ReturnedCheck5 = GetSerialNumber(mFoodCheckBundle.Checks(4).FoodIntrumentId)
                VendorLetterItem.PrintedFDTU5 = mFoodCheckBundle.Checks(4).PrintedFDTU.ToString("MM/dd/yyyy")
                VendorLetterItem.DeniedReason5 = mFoodCheckBundle.Checks(4).ReasonDeniedCode
            End If
        Next
        mNewReportDefinitions.Add(New StateDenialReportDefinition(VendorLetterItems))
        sb = Nothing

    End Sub

    'vltComplianceBuy    
    Private Sub vltComplianceBuy(ByVal mVendorInfo As VendorInfo, ByVal VendorLetterItems As VendorLetterItems)
        ' Fills trade name, physical address and the vendor's formatted telephone number on each
        ' row.
        Dim sb As New StringBuilder
        sb.Append("VL")
        sb.Append(mVendorInfo.Vendor.VendorId)
        sb.Append(ComplianceBuy)
        For Each VendorLetterItem As VendorLetterItem In VendorLetterItems
            VendorLetterItem.OutputFileName = sb.ToString()
            VendorLetterItem.TemplateFileName = ComplianceBuy
            VendorLetterItem.Vendor = mVendorInfo.Vendor.TradeName
            If mVendorPhysicalAddress IsNot Nothing Then
                VendorLetterItem.VAddressLine1 = mVendorPhysicalAddress.Address1
                VendorLetterItem.VAddressLine2 = mVendorPhysicalAddress.Address2
                VendorLetterItem.VCity = mVendorPhysicalAddress.City
                VendorLetterItem.VStateCode = mVendorPhysicalAddress.StateCd
                VendorLetterItem.VZipCode = New ZipCode(mVendorPhysicalAddress.ZIPCode).ToString()

            End If
            ' Val reads the leading number from the stored text, and the custom format places
            ' digits from the right, so "5551234567" becomes "(555) 123-4567". Val stops at the
            ' first character that cannot belong to a number (spaces aside), so text with dashes
            ' keeps only the digits before the first dash.
            VendorLetterItem.VTelephone = Val(mVendorInfo.Vendor.Telephone).ToString("(###) ###-####")

        Next
        mNewReportDefinitions.Add(New ComplianceBuyReportDefinition(VendorLetterItems))
        sb = Nothing

    End Sub

    'vltComplianceBuyMeeting
    Private Sub vltComplianceBuyMeeting(ByVal mVendorInfo As VendorInfo, ByVal VendorLetterItems As VendorLetterItems)
        ' Violation types are loaded once per call from local reference data. Further down, each
        ' violation's description is read by indexing this collection with its ViolationTypeCode.
        Dim violationTypes As New ViolationTypes
        Dim referenceData = New LocalReferenceData
        referenceData.GetData(LocalReferenceData.TableEnum.ViolationType, WIC.Vendor.Mapping.ViolationTypeMapping.GetMappings(), violationTypes, Nothing, False)

        Dim sb As New StringBuilder
        sb.Append("VL")
        sb.Append(mVendorInfo.Vendor.VendorId)
        sb.Append(ComplianceBuyMeeting)
        Dim amount As Double
        Dim NoOfViolation As Integer
        For Each VL As VendorLetterItem In VendorLetterItems
            ' amount is reset for every row, and each row gets the total over all compliance-buy
            ' checks. The figures come from mReturnedComplianceBuy rather than from the row, so
            ' every row of every vendor carries the same values.
            amount = 0
            VL.OutputFileName = sb.ToString()
            VL.TemplateFileName = ComplianceBuyMeeting
            VL.Vendor = mVendorInfo.Vendor.TradeName
            If mVendorPhysicalAddress IsNot Nothing Then
                VL.VAddressLine1 = mVendorPhysicalAddress.Address1
                VL.VAddressLine2 = mVendorPhysicalAddress.Address2
                VL.VCity = mVendorPhysicalAddress.City
                VL.VStateCode = mVendorPhysicalAddress.StateCd
                VL.VZipCode = New ZipCode(mVendorPhysicalAddress.ZIPCode).ToString()
            End If

            ' Adds up RedeemedAmount over every check on the record, whether or not the check has
            ' violations.
            For Each CB As ReturnedComplianceBuyCheck In mReturnedComplianceBuy.ReturnedComplianceBuyChecks
                NoOfViolation = NoOfViolation + CB.ReturnedCompCheckViolations.Count
                amount += CB.RedeemedAmount
            Next

            ' This is the number of all compliance-buy checks on the record, including any check
            ' without violations, written as text.
            VL.NumberOfChecksWithViolations = (mReturnedComplianceBuy.ReturnedComplianceBuyChecks.Count).ToString
            ' The format "#,###.00" turns 1234.5 into "1,234.50", giving "$ 1,234.50". For zero
            ' the integer part is empty, which gives "$ .00".
            VL.AmountOfChecks = "$ " & Format(amount, "#,###.00")

            VL.MeetingDate = mReturnedComplianceBuy.MeetingDate
            VL.MeetingTime = mReturnedComplianceBuy.MeetingTime
            ' FirstDateOfUse is filled from the record's ModifyDate.
            VL.FirstDateOfUse = mReturnedComplianceBuy.ModifyDate

            ' Up to ten checks are laid into slots 1 to 10, each with its serial number and up to
            ' five violation descriptions. For a check that is present, a missing violation slot
            ' is set to "". Slots for absent checks are left untouched, and an eleventh check or a
            ' sixth violation is ignored. Example: two checks with three and one violations fill
            ' Violation1-3Check1 and Violation1Check2, blank Violation4-5Check1 and
            ' Violation2-5Check2, and leave checks 3 to 10 unset.
            If mReturnedComplianceBuy.ReturnedComplianceBuyChecks.Count > 0 Then
                VL.ComplianceBuyCheckNumber1 = mReturnedComplianceBuy.ReturnedComplianceBuyChecks(0).SerialNo
                If mReturnedComplianceBuy.ReturnedComplianceBuyChecks(0).ReturnedCompCheckViolations.Count > 0 Then
                    ' The violation type code is used directly as the key into violationTypes to
                    ' get the printed description.
                    VL.Violation1Check1 = violationTypes(mReturnedComplianceBuy.ReturnedComplianceBuyChecks(0).ReturnedCompCheckViolations(0).ViolationTypeCode).Description
                Else : VL.Violation1Check1 = ""
                End If
                If mReturnedComplianceBuy.ReturnedComplianceBuyChecks(0).ReturnedCompCheckViolations.Count > 1 Then
                    VL.Violation2Check1 = violationTypes(mReturnedComplianceBuy.ReturnedComplianceBuyChecks(0).ReturnedCompCheckViolations(1).ViolationTypeCode).Description
                Else : VL.Violation2Check1 = ""
                End If
                If mReturnedComplianceBuy.ReturnedComplianceBuyChecks(0).ReturnedCompCheckViolations.Count > 2 Then
                    VL.Violation3Check1 = violationTypes(mReturnedComplianceBuy.ReturnedComplianceBuyChecks(0).ReturnedCompCheckViolations(2).ViolationTypeCode).Description
                Else : VL.Violation3Check1 = ""

                End If
                If mReturnedComplianceBuy.ReturnedComplianceBuyChecks(0).ReturnedCompCheckViolations.Count > 3 Then
                    VL.Violation4Check1 = violationTypes(mReturnedComplianceBuy.ReturnedComplianceBuyChecks(0).ReturnedCompCheckViolations(3).ViolationTypeCode).Description
                Else : VL.Violation4Check1 = ""
                End If

                If mReturnedComplianceBuy.ReturnedComplianceBuyChecks(0).ReturnedCompCheckViolations.Count > 4 Then
                    VL.Violation5Check1 = violationTypes(mReturnedComplianceBuy.ReturnedComplianceBuyChecks(0).ReturnedCompCheckViolations(4).ViolationTypeCode).Description
                Else : VL.Violation5Check1 = ""
                End If
            End If

            If mReturnedComplianceBuy.ReturnedComplianceBuyChecks.Count > 1 Then
                VL.ComplianceBuyCheckNumber2 = mReturnedComplianceBuy.ReturnedComplianceBuyChecks(1).SerialNo
                If mReturnedComplianceBuy.ReturnedComplianceBuyChecks(1).ReturnedCompCheckViolations.Count > 0 Then
                    VL.Violation1Check2 = violationTypes(mReturnedComplianceBuy.ReturnedComplianceBuyChecks(1).ReturnedCompCheckViolations(0).ViolationTypeCode).Description
                Else : VL.Violation1Check2 = ""
                End If
                If mReturnedComplianceBuy.ReturnedComplianceBuyChecks(1).ReturnedCompCheckViolations.Count > 1 Then
                    VL.Violation2Check2 = violationTypes(mReturnedComplianceBuy.ReturnedComplianceBuyChecks(1).ReturnedCompCheckViolations(1).ViolationTypeCode).Description
                Else : VL.Violation2Check2 = ""
                End If
                If mReturnedComplianceBuy.ReturnedComplianceBuyChecks(1).ReturnedCompCheckViolations.Count > 2 Then
                    VL.Violation3Check2 = violationTypes(mReturnedComplianceBuy.ReturnedComplianceBuyChecks(1).ReturnedCompCheckViolations(2).ViolationTypeCode).Description
                Else : VL.Violation3Check2 = ""
                End If
                If mReturnedComplianceBuy.ReturnedComplianceBuyChecks(1).ReturnedCompCheckViolations.Count > 3 Then
                    VL.Violation4Check2 = violationTypes(mReturnedComplianceBuy.ReturnedComplianceBuyChecks(1).ReturnedCompCheckViolations(3).ViolationTypeCode).Description
                Else : VL.Violation4Check2 = ""

                End If
                If mReturnedComplianceBuy.ReturnedComplianceBuyChecks(1).ReturnedCompCheckViolations.Count > 4 Then
                    VL.Violation5Check2 = violationTypes(mReturnedComplianceBuy.ReturnedComplianceBuyChecks(1).ReturnedCompCheckViolations(4).ViolationTypeCode).Description
                Else : VL.Violation5Check2 = ""
                End If

            End If

            If mReturnedComplianceBuy.ReturnedComplianceBuyChecks.Count > 2 Then
                VL.ComplianceBuyCheckNumber3 = mReturnedComplianceBuy.ReturnedComplianceBuyChecks(2).SerialNo
                If mReturnedComplianceBuy.ReturnedComplianceBuyChecks(2).ReturnedCompCheckViolations.Count > 0 Then
                    VL.Violation1Check3 = violationTypes(mReturnedComplianceBuy.ReturnedComplianceBuyChecks(2).ReturnedCompCheckViolations(0).ViolationTypeCode).Description
                Else : VL.Violation1Check3 = ""
                End If
                If mReturnedComplianceBuy.ReturnedComplianceBuyChecks(2).ReturnedCompCheckViolations.Count > 1 Then
                    VL.Violation2Check3 = violationTypes(mReturnedComplianceBuy.ReturnedComplianceBuyChecks(2).ReturnedCompCheckViolations(1).ViolationTypeCode).Description
                Else : VL.Violation2Check3 = ""
                End If
                If mReturnedComplianceBuy.ReturnedComplianceBuyChecks(2).ReturnedCompCheckViolations.Count > 2 Then
                    VL.Violation3Check3 = violationTypes(mReturnedComplianceBuy.ReturnedComplianceBuyChecks(2).ReturnedCompCheckViolations(2).ViolationTypeCode).Description
                Else : VL.Violation3Check3 = ""
                End If
                If mReturnedComplianceBuy.ReturnedComplianceBuyChecks(2).ReturnedCompCheckViolations.Count > 3 Then
                    VL.Violation4Check3 = violationTypes(mReturnedComplianceBuy.ReturnedComplianceBuyChecks(2).ReturnedCompCheckViolations(3).ViolationTypeCode).Description
                Else : VL.Violation4Check3 = ""

                End If
                If mReturnedComplianceBuy.ReturnedComplianceBuyChecks(2).ReturnedCompCheckViolations.Count > 4 Then
                    VL.Violation5Check3 = violationTypes(mReturnedComplianceBuy.ReturnedComplianceBuyChecks(2).ReturnedCompCheckViolations(4).ViolationTypeCode).Description
                Else : VL.Violation5Check3 = ""
                End If

            End If

            If mReturnedComplianceBuy.ReturnedComplianceBuyChecks.Count > 3 Then
                VL.ComplianceBuyCheckNumber4 = mReturnedComplianceBuy.ReturnedComplianceBuyChecks(3).SerialNo
                If mReturnedComplianceBuy.ReturnedComplianceBuyChecks(3).ReturnedCompCheckViolations.Count > 0 Then
                    VL.Violation1Check4 = violationTypes(mReturnedComplianceBuy.ReturnedComplianceBuyChecks(3).ReturnedCompCheckViolations(0).ViolationTypeCode).Description
                Else : VL.Violation1Check4 = ""
                End If
                If mReturnedComplianceBuy.ReturnedComplianceBuyChecks(3).ReturnedCompCheckViolations.Count > 1 Then
                    VL.Violation2Check4 = violationTypes(mReturnedComplianceBuy.ReturnedComplianceBuyChecks(3).ReturnedCompCheckViolations(1).ViolationTypeCode).Description
                Else : VL.Violation2Check4 = ""
                End If
                If mReturnedComplianceBuy.ReturnedComplianceBuyChecks(3).ReturnedCompCheckViolations.Count > 2 Then
                    VL.Violation3Check4 = violationTypes(mReturnedComplianceBuy.ReturnedComplianceBuyChecks(3).ReturnedCompCheckViolations(2).ViolationTypeCode).Description
                Else : VL.Violation3Check4 = ""
                End If
                If mReturnedComplianceBuy.ReturnedComplianceBuyChecks(3).ReturnedCompCheckViolations.Count > 3 Then
                    VL.Violation4Check4 = violationTypes(mReturnedComplianceBuy.ReturnedComplianceBuyChecks(3).ReturnedCompCheckViolations(3).ViolationTypeCode).Description
                Else : VL.Violation4Check4 = ""

                End If
                If mReturnedComplianceBuy.ReturnedComplianceBuyChecks(3).ReturnedCompCheckViolations.Count > 4 Then
                    VL.Violation5Check4 = violationTypes(mReturnedComplianceBuy.ReturnedComplianceBuyChecks(3).ReturnedCompCheckViolations(4).ViolationTypeCode).Description
                Else : VL.Violation5Check4 = ""

                End If

            End If

            If mReturnedComplianceBuy.ReturnedComplianceBuyChecks.Count > 4 Then
                VL.ComplianceBuyCheckNumber5 = mReturnedComplianceBuy.ReturnedComplianceBuyChecks(4).SerialNo
                If mReturnedComplianceBuy.ReturnedComplianceBuyChecks(4).ReturnedCompCheckViolations.Count > 0 Then
                    VL.Violation1Check5 = violationTypes(mReturnedComplianceBuy.ReturnedComplianceBuyChecks(4).ReturnedCompCheckViolations(0).ViolationTypeCode).Description
                Else : VL.Violation1Check5 = ""
                End If
                If mReturnedComplianceBuy.ReturnedComplianceBuyChecks(4).ReturnedCompCheckViolations.Count > 1 Then
                    VL.Violation2Check5 = violationTypes(mReturnedComplianceBuy.ReturnedComplianceBuyChecks(4).ReturnedCompCheckViolations(1).ViolationTypeCode).Description
                Else : VL.Violation2Check5 = ""
                End If
                If mReturnedComplianceBuy.ReturnedComplianceBuyChecks(4).ReturnedCompCheckViolations.Count > 2 Then
                    VL.Violation3Check5 = violationTypes(mReturnedComplianceBuy.ReturnedComplianceBuyChecks(4).ReturnedCompCheckViolations(2).ViolationTypeCode).Description
                Else : VL.Violation3Check5 = ""
                End If
                If mReturnedComplianceBuy.ReturnedComplianceBuyChecks(4).ReturnedCompCheckViolations.Count > 3 Then
                    VL.Violation4Check5 = violationTypes(mReturnedComplianceBuy.ReturnedComplianceBuyChecks(4).ReturnedCompCheckViolations(3).ViolationTypeCode).Description
                Else : VL.Violation4Check5 = ""

                End If
                If mReturnedComplianceBuy.ReturnedComplianceBuyChecks(4).ReturnedCompCheckViolations.Count > 4 Then
                    VL.Violation5Check5 = violationTypes(mReturnedComplianceBuy.ReturnedComplianceBuyChecks(4).ReturnedCompCheckViolations(4).ViolationTypeCode).Description
                Else : VL.Violation5Check5 = ""

                End If

            End If

            ' Checks six to ten repeat the same slot rules with their own field names; each block
            ' runs only when the collection holds at least that many checks.
            If mReturnedComplianceBuy.ReturnedComplianceBuyChecks.Count > 5 Then
                VL.ComplianceBuyCheckNumber6 = mReturnedComplianceBuy.ReturnedComplianceBuyChecks(5).SerialNo
                If mReturnedComplianceBuy.ReturnedComplianceBuyChecks(5).ReturnedCompCheckViolations.Count > 0 Then
                    VL.Violation1Check6 = violationTypes(mReturnedComplianceBuy.ReturnedComplianceBuyChecks(5).ReturnedCompCheckViolations(0).ViolationTypeCode).Description
                Else : VL.Violation1Check6 = ""
                End If
                If mReturnedComplianceBuy.ReturnedComplianceBuyChecks(5).ReturnedCompCheckViolations.Count > 1 Then
                    VL.Violation2Check6 = violationTypes(mReturnedComplianceBuy.ReturnedComplianceBuyChecks(5).ReturnedCompCheckViolations(1).ViolationTypeCode).Description
                Else : VL.Violation2Check6 = ""
                End If
                If mReturnedComplianceBuy.ReturnedComplianceBuyChecks(5).ReturnedCompCheckViolations.Count > 2 Then
                    VL.Violation3Check6 = violationTypes(mReturnedComplianceBuy.ReturnedComplianceBuyChecks(5).ReturnedCompCheckViolations(2).ViolationTypeCode).Description
                Else : VL.Violation3Check6 = ""
                End If
                If mReturnedComplianceBuy.ReturnedComplianceBuyChecks(5).ReturnedCompCheckViolations.Count > 3 Then
                    VL.Violation4Check6 = violationTypes(mReturnedComplianceBuy.ReturnedComplianceBuyChecks(5).ReturnedCompCheckViolations(3).ViolationTypeCode).Description
                Else : VL.Violation4Check6 = ""

                End If
                If mReturnedComplianceBuy.ReturnedComplianceBuyChecks(5).ReturnedCompCheckViolations.Count > 4 Then
                    VL.Violation5Check6 = violationTypes(mReturnedComplianceBuy.ReturnedComplianceBuyChecks(5).ReturnedCompCheckViolations(4).ViolationTypeCode).Description
                Else : VL.Violation5Check6 = ""

                End If

            End If

            If mReturnedComplianceBuy.ReturnedComplianceBuyChecks.Count > 6 Then
                VL.ComplianceBuyCheckNumber7 = mReturnedComplianceBuy.ReturnedComplianceBuyChecks(6).SerialNo
                If mReturnedComplianceBuy.ReturnedComplianceBuyChecks(6).ReturnedCompCheckViolations.Count > 0 Then
                    VL.Violation1Check7 = violationTypes(mReturnedComplianceBuy.ReturnedComplianceBuyChecks(6).ReturnedCompCheckViolations(0).ViolationTypeCode).Description
                Else : VL.Violation1Check7 = ""
                End If
                If mReturnedComplianceBuy.ReturnedComplianceBuyChecks(6).ReturnedCompCheckViolations.Count > 1 Then
                    VL.Violation2Check7 = violationTypes(mReturnedComplianceBuy.ReturnedComplianceBuyChecks(6).ReturnedCompCheckViolations(1).ViolationTypeCode).Description
                Else : VL.Violation2Check7 = ""

                End If
                If mReturnedComplianceBuy.ReturnedComplianceBuyChecks(6).ReturnedCompCheckViolations.Count > 2 Then
                    VL.Violation3Check7 = violationTypes(mReturnedComplianceBuy.ReturnedComplianceBuyChecks(6).ReturnedCompCheckViolations(2).ViolationTypeCode).Description
                Else : VL.Violation3Check7 = ""
                End If
                If mReturnedComplianceBuy.ReturnedComplianceBuyChecks(6).ReturnedCompCheckViolations.Count > 3 Then
                    VL.Violation4Check7 = violationTypes(mReturnedComplianceBuy.ReturnedComplianceBuyChecks(6).ReturnedCompCheckViolations(3).ViolationTypeCode).Description
                Else : VL.Violation4Check7 = ""

                End If
                If mReturnedComplianceBuy.ReturnedComplianceBuyChecks(6).ReturnedCompCheckViolations.Count > 4 Then
                    VL.Violation5Check7 = violationTypes(mReturnedComplianceBuy.ReturnedComplianceBuyChecks(6).ReturnedCompCheckViolations(4).ViolationTypeCode).Description
                Else : VL.Violation5Check7 = ""
                End If

            End If

            If mReturnedComplianceBuy.ReturnedComplianceBuyChecks.Count > 7 Then
                VL.ComplianceBuyCheckNumber8 = mReturnedComplianceBuy.ReturnedComplianceBuyChecks(7).SerialNo
                If mReturnedComplianceBuy.ReturnedComplianceBuyChecks(7).ReturnedCompCheckViolations.Count > 0 Then
                    VL.Violation1Check8 = violationTypes(mReturnedComplianceBuy.ReturnedComplianceBuyChecks(7).ReturnedCompCheckViolations(0).ViolationTypeCode).Description
                Else : VL.Violation1Check8 = ""
                End If
                If mReturnedComplianceBuy.ReturnedComplianceBuyChecks(7).ReturnedCompCheckViolations.Count > 1 Then
                    VL.Violation2Check8 = violationTypes(mReturnedComplianceBuy.ReturnedComplianceBuyChecks(7).ReturnedCompCheckViolations(1).ViolationTypeCode).Description
                Else : VL.Violation2Check8 = ""

                End If
                If mReturnedComplianceBuy.ReturnedComplianceBuyChecks(7).ReturnedCompCheckViolations.Count > 2 Then
                    VL.Violation3Check8 = violationTypes(mReturnedComplianceBuy.ReturnedComplianceBuyChecks(7).ReturnedCompCheckViolations(2).ViolationTypeCode).Description
                Else : VL.Violation3Check8 = ""
                End If
                If mReturnedComplianceBuy.ReturnedComplianceBuyChecks(7).ReturnedCompCheckViolations.Count > 3 Then
                    VL.Violation4Check8 = violationTypes(mReturnedComplianceBuy.ReturnedComplianceBuyChecks(7).ReturnedCompCheckViolations(3).ViolationTypeCode).Description
                Else : VL.Violation4Check8 = ""

                End If

                If mReturnedComplianceBuy.ReturnedComplianceBuyChecks(7).ReturnedCompCheckViolations.Count > 4 Then
                    VL.Violation5Check8 = violationTypes(mReturnedComplianceBuy.ReturnedComplianceBuyChecks(7).ReturnedCompCheckViolations(4).ViolationTypeCode).Description
                Else : VL.Violation5Check8 = ""
                End If

            End If

            If mReturnedComplianceBuy.ReturnedComplianceBuyChecks.Count > 8 Then
                VL.ComplianceBuyCheckNumber9 = mReturnedComplianceBuy.ReturnedComplianceBuyChecks(8).SerialNo
                If mReturnedComplianceBuy.ReturnedComplianceBuyChecks(8).ReturnedCompCheckViolations.Count > 0 Then
                    VL.Violation1Check9 = violationTypes(mReturnedComplianceBuy.ReturnedComplianceBuyChecks(8).ReturnedCompCheckViolations(0).ViolationTypeCode).Description
                Else : VL.Violation1Check9 = ""
                End If
                If mReturnedComplianceBuy.ReturnedComplianceBuyChecks(8).ReturnedCompCheckViolations.Count > 1 Then
                    VL.Violation2Check9 = violationTypes(mReturnedComplianceBuy.ReturnedComplianceBuyChecks(8).ReturnedCompCheckViolations(1).ViolationTypeCode).Description
                Else : VL.Violation2Check9 = ""

                End If
                If mReturnedComplianceBuy.ReturnedComplianceBuyChecks(8).ReturnedCompCheckViolations.Count > 2 Then
                    VL.Violation3Check9 = violationTypes(mReturnedComplianceBuy.ReturnedComplianceBuyChecks(8).ReturnedCompCheckViolations(2).ViolationTypeCode).Description
                Else : VL.Violation3Check9 = ""

                End If

                If mReturnedComplianceBuy.ReturnedComplianceBuyChecks(8).ReturnedCompCheckViolations.Count > 3 Then
                    VL.Violation4Check9 = violationTypes(mReturnedComplianceBuy.ReturnedComplianceBuyChecks(8).ReturnedCompCheckViolations(3).ViolationTypeCode).Description
                Else : VL.Violation4Check9 = ""
                End If
                If mReturnedComplianceBuy.ReturnedComplianceBuyChecks(8).ReturnedCompCheckViolations.Count > 4 Then
                    VL.Violation5Check9 = violationTypes(mReturnedComplianceBuy.ReturnedComplianceBuyChecks(8).ReturnedCompCheckViolations(4).ViolationTypeCode).Description
                Else : VL.Violation5Check9 = ""
                End If

            End If

            If mReturnedComplianceBuy.ReturnedComplianceBuyChecks.Count > 9 Then
                VL.ComplianceBuyCheckNumber10 = mReturnedComplianceBuy.ReturnedComplianceBuyChecks(9).SerialNo
                If mReturnedComplianceBuy.ReturnedComplianceBuyChecks(9).ReturnedCompCheckViolations.Count > 0 Then
                    VL.Violation1Check10 = violationTypes(mReturnedComplianceBuy.ReturnedComplianceBuyChecks(9).ReturnedCompCheckViolations(0).ViolationTypeCode).Description
                Else : VL.Violation1Check10 = ""
                End If
                If mReturnedComplianceBuy.ReturnedComplianceBuyChecks(9).ReturnedCompCheckViolations.Count > 1 Then
                    VL.Violation2Check10 = violationTypes(mReturnedComplianceBuy.ReturnedComplianceBuyChecks(9).ReturnedCompCheckViolations(1).ViolationTypeCode).Description
                Else : VL.Violation2Check10 = ""

                End If
                If mReturnedComplianceBuy.ReturnedComplianceBuyChecks(9).ReturnedCompCheckViolations.Count > 2 Then
                    VL.Violation3Check10 = violationTypes(mReturnedComplianceBuy.ReturnedComplianceBuyChecks(9).ReturnedCompCheckViolations(2).ViolationTypeCode).Description
                Else : VL.Violation3Check10 = ""

                End If

                If mReturnedComplianceBuy.ReturnedComplianceBuyChecks(9).ReturnedCompCheckViolations.Count > 3 Then
                    VL.Violation4Check10 = violationTypes(mReturnedComplianceBuy.ReturnedComplianceBuyChecks(9).ReturnedCompCheckViolations(3).ViolationTypeCode).Description
                Else : VL.Violation4Check10 = ""
                End If

                If mReturnedComplianceBuy.ReturnedComplianceBuyChecks(9).ReturnedCompCheckViolations.Count > 4 Then
                    VL.Violation5Check10 = violationTypes(mReturnedComplianceBuy.ReturnedComplianceBuyChecks(9).ReturnedCompCheckViolations(4).ViolationTypeCode).Description
                Else : VL.Violation5Check10 = ""

                End If

            End If

        Next
        mNewReportDefinitions.Add(New ComplianceBuyMeetingReportDefinition(VendorLetterItems))
        sb = Nothing
    End Sub

    ' vltContrctTerminateStoreClose
    Private Sub vltContrctTerminateStoreClose(ByVal mVendorInfo As VendorInfo, ByVal VendorLetterItems As VendorLetterItems, ByVal TrmDisq As TermDisqualification)
        ' Store-close termination letter (DQ040). Each row gets the termination date, the bank
        ' termination date and that date plus five days, plus the physical address. All three
        ' dates come from TrmDisq, so it must be set whenever rows exist.
        For Each VendorLetterItem As VendorLetterItem In VendorLetterItems
            VendorLetterItem.OutputFileName = "VL" & mVendorInfo.Vendor.VendorId & "DQ040.doc"
            VendorLetterItem.TemplateFileName = "DQ040.doc"
            VendorLetterItem.DateOfTermination = TrmDisq.TerminationDate
            VendorLetterItem.BankEffectiveDateOfTermination = TrmDisq.BankTermDate
            VendorLetterItem.BankEffectiveDateOfTerminationPlus5 = TrmDisq.BankTermDate.AddDays(5)
            If mVendorPhysicalAddress IsNot Nothing Then
                VendorLetterItem.VAddressLine1 = mVendorPhysicalAddress.Address1
                VendorLetterItem.VAddressLine2 = mVendorPhysicalAddress.Address2
                VendorLetterItem.VCity = mVendorPhysicalAddress.City
                VendorLetterItem.VStateCode = mVendorPhysicalAddress.StateCd
                VendorLetterItem.VZipCode = New ZipCode(mVendorPhysicalAddress.ZIPCode).ToString()
            End If
        Next
        mNewReportDefinitions.Add(New ContractTerminationLetterFieldDefinition(VendorLetterItems))
    End Sub

    'vltContrctTerminateOwnerChange
    Private Sub vltContrctTerminateOwnerChange(ByVal mVendorInfo As VendorInfo, ByVal VendorLetterItems As VendorLetterItems, ByVal TrmDisq As TermDisqualification)

        ' Owner-change variant (DQ041) with the same fields as the store-close letter. All three
        ' termination letters share ContractTerminationLetterFieldDefinition.
        For Each VendorLetterItem As VendorLetterItem In VendorLetterItems
            VendorLetterItem.OutputFileName = "VL" & mVendorInfo.Vendor.VendorId & "DQ041.doc"
            VendorLetterItem.TemplateFileName = "DQ041.doc"
            VendorLetterItem.DateOfTermination = TrmDisq.TerminationDate
            VendorLetterItem.BankEffectiveDateOfTermination = TrmDisq.BankTermDate
            VendorLetterItem.BankEffectiveDateOfTerminationPlus5 = TrmDisq.BankTermDate.AddDays(5)
            If mVendorPhysicalAddress IsNot Nothing Then
                VendorLetterItem.VAddressLine1 = mVendorPhysicalAddress.Address1
                VendorLetterItem.VAddressLine2 = mVendorPhysicalAddress.Address2
                VendorLetterItem.VCity = mVendorPhysicalAddress.City
                VendorLetterItem.VStateCode = mVendorPhysicalAddress.StateCd
                VendorLetterItem.VZipCode = New ZipCode(mVendorPhysicalAddress.ZIPCode).ToString()
            End If
        Next
        mNewReportDefinitions.Add(New ContractTerminationLetterFieldDefinition(VendorLetterItems))
    End Sub

    'vltContrctTerminateWithdrawal
    Private Sub vltContrctTerminateWithdrawal(ByVal mVendorInfo As VendorInfo, ByVal VendorLetterItems As VendorLetterItems, ByVal TrmDisq As TermDisqualification)

        ' Withdrawal variant (DQ042) with the same fields and definition as the other two
        ' termination letters.
        For Each VendorLetterItem As VendorLetterItem In VendorLetterItems
            VendorLetterItem.OutputFileName = "VL" & mVendorInfo.Vendor.VendorId & "DQ042.doc"
            VendorLetterItem.TemplateFileName = "DQ042.doc"
            VendorLetterItem.DateOfTermination = TrmDisq.TerminationDate
            VendorLetterItem.BankEffectiveDateOfTermination = TrmDisq.BankTermDate
            VendorLetterItem.BankEffectiveDateOfTerminationPlus5 = TrmDisq.BankTermDate.AddDays(5)
            If mVendorPhysicalAddress IsNot Nothing Then
                VendorLetterItem.VAddressLine1 = mVendorPhysicalAddress.Address1
                VendorLetterItem.VAddressLine2 = mVendorPhysicalAddress.Address2
                VendorLetterItem.VCity = mVendorPhysicalAddress.City
                VendorLetterItem.VStateCode = mVendorPhysicalAddress.StateCd
                VendorLetterItem.VZipCode = New ZipCode(mVendorPhysicalAddress.ZIPCode).ToString()
            End If
        Next
        mNewReportDefinitions.Add(New ContractTerminationLetterFieldDefinition(VendorLetterItems))
    End Sub

    'vltFoodStampNotification
    Private Sub vltFoodStampNotification(ByVal mVendorInfo As VendorInfo, ByVal VendorLetterItems As VendorLetterItems, ByVal TrmDisq As TermDisqualification)
        ' DQ043 letter. It carries the termination date when one is recorded, the vendor's
        ' contract end date and the physical address.
        For Each VendorLetterItem As VendorLetterItem In VendorLetterItems
            VendorLetterItem.OutputFileName = "VL" & mVendorInfo.Vendor.VendorId & "DQ043.doc"
            VendorLetterItem.TemplateFileName = "DQ043.doc"

            ' The termination date becomes a single space when the record id is 0 or when
            ' TerminationDate matches "#12:00:00 AM#"; otherwise the date is copied. Or evaluates
            ' both sides, and both read TrmDisq, so TrmDisq must be set whenever rows exist.
            If TrmDisq.TermDisqualificationId = 0 Or TrmDisq.TerminationDate = "#12:00:00 AM#" Then

                VendorLetterItem.DateOfTermination = " "
            Else
                VendorLetterItem.DateOfTermination = TrmDisq.TerminationDate
            End If
            VendorLetterItem.ContractEndDate = mVendorInfo.Vendor.ContractEndDate
            If mVendorPhysicalAddress IsNot Nothing Then
                VendorLetterItem.VAddressLine1 = mVendorPhysicalAddress.Address1
                VendorLetterItem.VAddressLine2 = mVendorPhysicalAddress.Address2
                VendorLetterItem.VCity = mVendorPhysicalAddress.City
                VendorLetterItem.VStateCode = mVendorPhysicalAddress.StateCd
                VendorLetterItem.VZipCode = New ZipCode(mVendorPhysicalAddress.ZIPCode).ToString()
            End If
        Next
        mNewReportDefinitions.Add(New FoodStampNotificationFieldDefinition(VendorLetterItems))
    End Sub


    'vltPrintLabelsOnly
    Private Sub vltPrintLabelsOnly(ByVal mVendorInfo As VendorInfo, ByVal VendorLetterItems As VendorLetterItems)
        ' MN062 template with no letter-specific fields beyond the template and output names.
        For Each VendorLetterItem As VendorLetterItem In VendorLetterItems
            VendorLetterItem.OutputFileName = "VL" & mVendorInfo.Vendor.VendorId & "MN062.doc"
            VendorLetterItem.TemplateFileName = "MN062.doc"
        Next
        mNewReportDefinitions.Add(New CommonMailMergeFieldDefinition(VendorLetterItems))
    End Sub

    'vltLetterSentOutsideSystem
    Private Sub vltLetterSentOutsideSystem(ByVal mVendorInfo As VendorInfo, ByVal VendorLetterItems As VendorLetterItems)

        ' When the vendor produced no recipient rows, one row holding only the vendor id and trade
        ' name is added and counted in VendorLetterCount. The vendor therefore still appears in
        ' the output. Concatenating with "" keeps both strings from being Nothing.
        If Not chkPrintMailingLabels Then
            If VendorLetterItems.Count = 0 Then
                VendorLetterCount += 1
                VendorLetterItems.Add(New VendorLetterItem)
                VendorLetterItems(0).VendorId = "" & mVendorInfo.Vendor.VendorId
                VendorLetterItems(0).Vendor = "" & mVendorInfo.Vendor.TradeName

            End If
        End If


        ' This type keeps one definition for the whole run. The first vendor creates it, and later
        ' vendors append their rows to the DataSource of definition 0. If the caller's list
        ' already held definitions, the rows go into whichever definition is first.
        If mNewReportDefinitions.Count = 0 Then
            mNewReportDefinitions.Add(New CommonMailMergeFieldDefinition(VendorLetterItems))
        Else
            mNewReportDefinitions(0).DataSource.AddRange(VendorLetterItems)
        End If

    End Sub

    ' vltDisqualificationNotification
    Private Sub vltDisqualificationNotification(ByVal VI As VendorInfo, ByVal VLIs As VendorLetterItems, ByVal TrmDisq As TermDisqualification)
        ' DQ045 letter with the bank termination date, that date plus five and the physical
        ' address. TrmDisq is read for each row, so it must be set for this vendor.
        For Each VendorLetterItem As VendorLetterItem In VLIs
            VendorLetterItem.OutputFileName = "VL" & VI.Vendor.VendorId & "DQ045.doc"
            VendorLetterItem.TemplateFileName = "DQ045.doc"
            VendorLetterItem.BankEffectiveDateOfTermination = TrmDisq.BankTermDate
            VendorLetterItem.BankEffectiveDateOfTerminationPlus5 = TrmDisq.BankTermDate.AddDays(5)
            If mVendorPhysicalAddress IsNot Nothing Then
                VendorLetterItem.VAddressLine1 = mVendorPhysicalAddress.Address1
                VendorLetterItem.VAddressLine2 = mVendorPhysicalAddress.Address2
                VendorLetterItem.VCity = mVendorPhysicalAddress.City
                VendorLetterItem.VStateCode = mVendorPhysicalAddress.StateCd
                VendorLetterItem.VZipCode = New ZipCode(mVendorPhysicalAddress.ZIPCode).ToString()
            End If
        Next
        mNewReportDefinitions.Add(New DisqualificationNotificationLetterFieldDefinition(VLIs))

    End Sub

    'vltOnsite

    Private Sub vltOnsite(ByVal mVendorInfo As VendorInfo, ByVal VendorLetterItems As VendorLetterItems)
        Dim userProfile As Security.UserProfile = ServiceAgents.Instance.SystemServicesAgent.GetUserProfile(CType(WIC.[Shared].Security.ApplicationManager.CurrentStaffMember, System.Security.Principal.IPrincipal).Identity.Name)
        ' Reads mMonitoringVisit.VisitDate for each row, so the visit passed to the constructor
        ' must be set when this type has rows. The visiting staff name comes from the constructor
        ' too.
        For Each VendorLetterItem As VendorLetterItem In VendorLetterItems
            VendorLetterItem.OutputFileName = "VL" & mVendorInfo.Vendor.VendorId & "MN060.doc"
            VendorLetterItem.TemplateFileName = "MN060.doc"
            VendorLetterItem.MonitoringVisitDate = mMonitoringVisit.VisitDate
            VendorLetterItem.VisitingStaffMember = mMonitoringResourceName
            If mVendorPhysicalAddress IsNot Nothing Then
                VendorLetterItem.VAddressLine1 = mVendorPhysicalAddress.Address1
                VendorLetterItem.VAddressLine2 = mVendorPhysicalAddress.Address2
                VendorLetterItem.VCity = mVendorPhysicalAddress.City
                VendorLetterItem.VStateCode = mVendorPhysicalAddress.StateCd
                VendorLetterItem.VZipCode = New ZipCode(mVendorPhysicalAddress.ZIPCode).ToString()
            End If
        Next

        mNewReportDefinitions.Add(New OnsiteLetterFieldDefinition(VendorLetterItems))
    End Sub

    ' vltOnsiteWarning

    Private Sub vltOnsiteWarning(ByVal mVendorInfo As VendorInfo, ByVal VendorLetterItems As VendorLetterItems, ByVal MonitoringVisit As MonitoringVisit)
        ' For each row, builds a sorted list of violation descriptions with their points, the
        ' point total for this visit, and the vendor's sanction point total from the service. The
        ' template and output names follow the usual "VL" plus id form with MN061.
        Dim vsnt As New Sanction
        Dim violationTypes As New ViolationTypes
        Dim violationTypes1 As New ViolationTypes
        Dim violations As New Violations
        LocalReferenceData = New LocalReferenceData
        ' Loads every violation type so each violation on the visit can be matched to its
        ' description below.
        LocalReferenceData.GetData(LocalReferenceData.TableEnum.ViolationType, WIC.Vendor.Mapping.ViolationTypeMapping.GetMappings(), violationTypes, Nothing, False)

        ' Fetched once per vendor, before the loop, as of today's date. The vendor id is converted
        ' with CType to Integer, so a non-numeric id fails here before any row is filled.
        Dim sanctionsCount As Integer = ServiceAgents.Instance.VendorServicesAgent.GetSanctionPointTotal(CType(mVendorInfo.Vendor.VendorId, Integer), DateTime.Today)
        For Each vendorLetterItem As VendorLetterItem In VendorLetterItems
            vendorLetterItem.OutputFileName = "VL" & mVendorInfo.Vendor.VendorId & "MN061.doc"
            vendorLetterItem.TemplateFileName = "MN061.doc"
            Dim ViolationList As New List(Of String)
            Dim SanctionList As String = String.Empty
            Dim sanction As Integer = 0

            ' Each violation on the visit is matched to its type by ViolationTypeId. A violation
            ' whose type is not found is left out of both the list and the visit total. Example:
            ' two violations worth 2 and 3 points, both found, give PointsAssessedforVisit 5.
            For Each VI As Violation In MonitoringVisit.Violations
                Dim filters As New Filters
                filters.Add(New Filter("ViolationTypeId", OperatorType.Equals, VI.ViolationTypeCode), ComparerType.And)
                violationTypes1 = violationTypes.Search(filters)
                If violationTypes1.Count > 0 Then
                    ' An entry is the description, a space and the points, so a description "A"
                    ' with 3 points gives "A 3".
                    ViolationList.Add(violationTypes1(0).Description & " " & VI.SanctionPoints)
                    sanction = sanction + VI.SanctionPoints
                End If
            Next


            If ViolationList IsNot Nothing AndAlso ViolationList.Count > 0 Then
                ' SanctionList is still empty at this point, so the split adds nothing. Sort
                ' orders entries by text, so the descriptions set the order: "A 3" comes before "B
                ' 2". Joining with CRLF puts each entry on its own line.
                ViolationList.AddRange(SanctionList.Split(New Char() {CChar(vbCr)}, StringSplitOptions.RemoveEmptyEntries))
                ViolationList.Sort()
                SanctionList = String.Join(vbCrLf, ViolationList.ToArray)
            End If

            ' MonitoringVisit is the visit SelectLetter passed in, which is the mMonitoringVisit
            ' given to the constructor.
            vendorLetterItem.MonitoringVisitDate = MonitoringVisit.VisitDate
            vendorLetterItem.PointsAssessedforVisit = sanction
            ' The service total, not the visit total, is what appears as the vendor's overall
            ' sanction points.
            vendorLetterItem.TotalSanctionPoints = sanctionsCount
            vendorLetterItem.ContractEndDate = mVendorInfo.Vendor.ContractEndDate
            vendorLetterItem.SanctionList = SanctionList
            If mVendorPhysicalAddress IsNot Nothing Then
                vendorLetterItem.VAddressLine1 = mVendorPhysicalAddress.Address1
                vendorLetterItem.VAddressLine2 = mVendorPhysicalAddress.Address2
                vendorLetterItem.VCity = mVendorPhysicalAddress.City
                vendorLetterItem.VStateCode = mVendorPhysicalAddress.StateCd
                vendorLetterItem.VZipCode = New ZipCode(mVendorPhysicalAddress.ZIPCode).ToString()
            End If
        Next
        mNewReportDefinitions.Add(New OnsiteWarningLetterFieldDefinition(VendorLetterItems))
    End Sub

    'vltCPLSurvey
    Private Sub vltCPLSurvey(ByVal mVendorInfo As VendorInfo, ByVal VendorLetterItems As VendorLetterItems)
        For Each VendorLetterItem As VendorLetterItem In VendorLetterItems
            VendorLetterItem.OutputFileName = "VL" & mVendorInfo.Vendor.VendorId & "NG080.doc"
            VendorLetterItem.TemplateFileName = "NG080.doc"
            ' The date 21 days after the letter is generated. Run on 3/1, it gives 3/22.
            VendorLetterItem.CurrentDatePlus21 = Today.AddDays(21)
        Next
        mNewReportDefinitions.Add(New CPLSurveyFieldDefinition(VendorLetterItems))

    End Sub

    'vltVendorNewStamp

    Private Sub vltVendorNewStamp(ByVal mVendorInfo As VendorInfo, ByVal VendorLetterItems As VendorLetterItems)
        ' ST100 letter. The effective date and stamp number come from mStampIssuance, which is the
        ' same object for every vendor in the run. The physical address is copied as in the other
        ' letters.
        For Each VendorLetterItem As VendorLetterItem In VendorLetterItems
            VendorLetterItem.OutputFileName = "VL" & mVendorInfo.Vendor.VendorId & "ST100.doc"
            VendorLetterItem.TemplateFileName = "ST100.doc"
            VendorLetterItem.StampEffectiveDate = mStampIssuance.EffectiveDate
            VendorLetterItem.StampID = mStampIssuance.StampNumber
            If mVendorPhysicalAddress IsNot Nothing Then
                VendorLetterItem.VAddressLine1 = mVendorPhysicalAddress.Address1
                VendorLetterItem.VAddressLine2 = mVendorPhysicalAddress.Address2
                VendorLetterItem.VCity = mVendorPhysicalAddress.City
                VendorLetterItem.VStateCode = mVendorPhysicalAddress.StateCd
                VendorLetterItem.VZipCode = New ZipCode(mVendorPhysicalAddress.ZIPCode).ToString()
            End If
        Next
        mNewReportDefinitions.Add(New VendorNewStampLetterFieldDefinition(VendorLetterItems))

    End Sub

    'vltVendorReplaceStamp
    Private Sub vltVendorReplaceStamp(ByVal mVendorInfo As VendorInfo, ByVal VendorLetterItems As VendorLetterItems)
        Dim replacedStampCount As Integer
        ' Counts this vendor's StampReplacement events returned by the service. CInt converts the
        ' vendor id, so a non-numeric id fails here.
        Dim vendorEventList As VendorEvents = ServiceAgents.Instance.VendorServicesAgent.GetVendorEvents(CInt(mVendorInfo.Vendor.VendorId))
        replacedStampCount = vendorEventList.GetCount(OccurenceTypeEnum.StampReplacement)

        For Each VendorLetterItem As VendorLetterItem In VendorLetterItems
            VendorLetterItem.OutputFileName = "VL" & mVendorInfo.Vendor.VendorId & "ST100.doc"
            VendorLetterItem.TemplateFileName = "ST100.doc"
            ' These assignments overwrite the ST100 values just above, so every row ends up with
            ' the ST101 template and output name.
            VendorLetterItem.OutputFileName = "VL" & mVendorInfo.Vendor.VendorId & "ST101.doc"
            VendorLetterItem.TemplateFileName = "ST101.doc"
            ' Old and new stamp numbers and the bank effective date come from
            ' mStampReplacementItem, which is shared by every vendor in the run.
            VendorLetterItem.StampEffectiveDate = mStampReplacementItem.BankEffectiveDate
            VendorLetterItem.StampID = mStampReplacementItem.NewStampNumber
            VendorLetterItem.PreviousStampID = mStampReplacementItem.OldStampNumber
            VendorLetterItem.CurrentDatePlus21 = Today.AddDays(21)
            ' The replacement count is turned into words by ConvertNumberToOrdinalWords, then
            ' lowercased to sit inside a sentence.
            VendorLetterItem.NumberofReplacements = WIC.Common.Utilities.ConvertNumberToOrdinalWords(replacedStampCount).ToLower()
        Next
        mNewReportDefinitions.Add(New VendorStampLetterFieldDefinition(VendorLetterItems))

    End Sub

    ' vltStampReplacementFee

    Private Sub vltStampReplacementFee(ByVal mVendorInfo As VendorInfo, ByVal VendorLetterItems As VendorLetterItems)
        ' ST102 letter, with only the common fields.
        For Each VendorLetterItem As VendorLetterItem In VendorLetterItems
            VendorLetterItem.OutputFileName = "VL" & mVendorInfo.Vendor.VendorId & "ST102.doc"
            VendorLetterItem.TemplateFileName = "ST102.doc"
        Next
        mNewReportDefinitions.Add(New CommonMailMergeFieldDefinition(VendorLetterItems))

    End Sub

    ' vltAnnualTraining
    Private Sub vltAnnualTraining(ByVal mVendorInfo As VendorInfo, ByVal VendorLetterItems As VendorLetterItems, ByVal mTrainingScheduledItem As TrainingScheduledItem)
        ' TR120 letter. FiscalYear comes from the training item MainLoop paired with this vendor,
        ' so that item must be set whenever the vendor has rows.
        For Each VendorLetterItem As VendorLetterItem In VendorLetterItems
            VendorLetterItem.OutputFileName = "VL" & mVendorInfo.Vendor.VendorId & "TR120.doc"
            VendorLetterItem.TemplateFileName = "TR120.doc"
            VendorLetterItem.SystemTrainingFY = mTrainingScheduledItem.FiscalYear
        Next
        mNewReportDefinitions.Add(New VendorTrainingLetterFieldDefinition(VendorLetterItems))
    End Sub

    ' vltSpecialTraining

    Private Sub vltSpecialTraining(ByVal mVendorInfo As VendorInfo, ByVal VendorLetterItems As VendorLetterItems)

        ' TR122 letter. The training type and scheduled date come from the constructor and are the
        ' same for every vendor; the physical address is copied as elsewhere.
        For Each VendorLetterItem As VendorLetterItem In VendorLetterItems
            VendorLetterItem.OutputFileName = "VL" & mVendorInfo.Vendor.VendorId & "TR122.doc"
            VendorLetterItem.TemplateFileName = "TR122.doc"
            VendorLetterItem.SpecialTrainingType = mTrainingType
            VendorLetterItem.ScheduledDate = mScheduleDate.ToShortDateString()
            If mVendorPhysicalAddress IsNot Nothing Then
                VendorLetterItem.VAddressLine1 = mVendorPhysicalAddress.Address1
                VendorLetterItem.VAddressLine2 = mVendorPhysicalAddress.Address2
                VendorLetterItem.VCity = mVendorPhysicalAddress.City
                VendorLetterItem.VStateCode = mVendorPhysicalAddress.StateCd
                VendorLetterItem.VZipCode = New ZipCode(mVendorPhysicalAddress.ZIPCode).ToString()
            End If
        Next
        mNewReportDefinitions.Add(New SpecialTrainingLetterFieldDefinition(VendorLetterItems))

    End Sub

    ' vltInteractiveTraining
    Private Sub vltInteractiveTraining(ByVal mVendorInfo As VendorInfo, ByVal VendorLetterItems As VendorLetterItems)
        ' TR126 letter, with only the common fields.
        For Each VendorLetterItem As VendorLetterItem In VendorLetterItems
            VendorLetterItem.OutputFileName = "VL" & mVendorInfo.Vendor.VendorId & "TR126.doc"
            VendorLetterItem.TemplateFileName = "TR126.doc"
        Next

        mNewReportDefinitions.Add(New CommonMailMergeFieldDefinition(VendorLetterItems))
    End Sub

    'vltNewVendorTraining
    Private Sub vltNewVendorTraining(ByVal mVendorInfo As VendorInfo, ByVal VendorLetterItems As VendorLetterItems, ByVal mTrainingScheduledItem As TrainingScheduledItem)
        ' TR124 letter. Like the annual letter, it reads FiscalYear from the paired training item,
        ' which must be set when rows exist.
        For Each VendorLetterItem As VendorLetterItem In VendorLetterItems
            VendorLetterItem.OutputFileName = "VL" & mVendorInfo.Vendor.VendorId & "TR124.doc"
            VendorLetterItem.TemplateFileName = "TR124.doc"
            VendorLetterItem.SystemTrainingFY = mTrainingScheduledItem.FiscalYear

        Next
        mNewReportDefinitions.Add(New VendorTrainingLetterFieldDefinition(VendorLetterItems))
    End Sub

    'vltNewVendorMakeupTraining
    Private Sub vltNewVendorMakeupTraining(ByVal mVendorInfo As VendorInfo, ByVal VendorLetterItems As VendorLetterItems)
        ' TR125 letter, with only the common fields.
        For Each VendorLetterItem As VendorLetterItem In VendorLetterItems
            VendorLetterItem.OutputFileName = "VL" & mVendorInfo.Vendor.VendorId & "TR125.doc"
            VendorLetterItem.TemplateFileName = "TR125.doc"
        Next

        mNewReportDefinitions.Add(New CommonMailMergeFieldDefinition(VendorLetterItems))
    End Sub

    'vltVendorPriceSurvey
    Private Sub vltVendorPriceSurvey(ByVal mVendorInfo As VendorInfo, ByVal VendorLetterItems As VendorLetterItems)
        ' TR127 letter, with only the common fields.
        For Each VendorLetterItem As VendorLetterItem In VendorLetterItems
            VendorLetterItem.OutputFileName = "VL" & mVendorInfo.Vendor.VendorId & "TR127.doc"
            VendorLetterItem.TemplateFileName = "TR127.doc"
        Next
        mNewReportDefinitions.Add(New CommonMailMergeFieldDefinition(VendorLetterItems))
    End Sub
    'vltOrientationTraining
    Private Sub vltOrientationTraining(ByVal mVendorInfo As VendorInfo, ByVal VendorLetterItems As VendorLetterItems)
        ' TR123 letter, with only the common fields.
        For Each VendorLetterItem As VendorLetterItem In VendorLetterItems
            VendorLetterItem.OutputFileName = "VL" & mVendorInfo.Vendor.VendorId & "TR123.doc"
            VendorLetterItem.TemplateFileName = "TR123.doc"
        Next
        mNewReportDefinitions.Add(New CommonMailMergeFieldDefinition(VendorLetterItems))
    End Sub


    ''' <summary>
    ''' Returns a food instrument's serial number looked up through the service. It returns "" when
    ''' the id is not above zero or the serial is blank. It throws when the service returns an empty
    ''' string or the translated object has id 0, with the id placed into the message. The string id
    ''' is converted for the numeric comparison, so "0" or "-1" skip the lookup entirely.
    ''' </summary>
    Private Function GetSerialNumber(ByVal FoodInstrumentId As String) As String
        Dim foodInstrument As New WIC.FoodInstruments.FoodInstrument
        Dim errormsg As String = "The FoodInstrumentId Number: [FoodInstrumentId] is invalid"
        Dim str As String
        Dim translator As New DRALENIA.BPDS.DataAccess.Translator

        If FoodInstrumentId > 0 Then
            str = ServiceAgents.ServiceInstance.FoodInstrumentServices.GetFoodInstrumentByID(FoodInstrumentId)
            If str = "" Then
                errormsg = errormsg.Replace("[FoodInstrumentId]", FoodInstrumentId)
                Throw New Exception(errormsg)
            End If
            ' fromXML fills the new FoodInstrument from the XML text the service returned.
            translator.fromXML(str, CType(foodInstrument, DRALENIA.BPDS.BusinessObject))
            If foodInstrument Is Nothing OrElse foodInstrument.FoodinstrumentId = 0 Then
                errormsg = errormsg.Replace("[FoodInstrumentId]", FoodInstrumentId)
                Throw New Exception(errormsg)
            End If
            ' The serial is returned untrimmed; Trim is used only to test whether it is blank.
            If foodInstrument.SerialNo.Trim.Length > 0 Then
                Return foodInstrument.SerialNo
            End If

        End If

        Return String.Empty

    End Function

    ''' <summary>
    ''' Works on the formatted text, not on a Date. Callers format with "MM/dd/yyyy" first, and the
    ''' default Date value then reads "01/01/0001" under a culture whose date separator is a slash;
    ''' that text becomes "". Any other text passes through unchanged.
    ''' </summary>
    Private Function FormatNULLDate(ByVal dt As String) As String
        Try
            If dt = "01/01/0001" Then
                Return ""
            Else
                Return dt
            End If
        Catch ex As Exception
            Throw ex
        End Try

    End Function

#Region "Helpers"

    ' Helper functions

    Private Sub AddContactsWithoutAddressData(ByVal VendorInfo As VendorInfo, ByVal VendorLetterItems As VendorLetterItems, ByVal ContactType As String)
        ' Reads the contacts stored on the vendor record for the given type and turns each into a
        ' template item holding the shared fields. AddAddresses then creates the actual rows. No
        ' cross-reference id is passed on, so the addresses used are the vendor's own, and every
        ' contact of the type gets the same mailing and physical address.
        Dim contacts As Utilities.dsAddressesAndContacts.ContactsRow() = VendorInfo.Vendor.GetContacts(ContactType)
        ' A Nothing or empty contact array adds no rows and leaves the collection as it was.
        If contacts IsNot Nothing AndAlso contacts.Length > 0 Then
            For Each contactRow As dsAddressesAndContacts.ContactsRow In contacts
                Dim VendorLetterItem As New VendorLetterItem
                VendorLetterItem.Vendor = "" & VendorInfo.Vendor.TradeName
                ' LetterDate is today's date in short date form, and User is the signed-in staff
                ' member's identity name. Concatenating with "" turns a Nothing value into "".
                VendorLetterItem.LetterDate = Today.Date.ToShortDateString
                VendorLetterItem.User = "" & CType(WIC.[Shared].Security.ApplicationManager.CurrentStaffMember, System.Security.Principal.IPrincipal).Identity.Name
                VendorLetterItem.Salutation = "" & contactRow.Salutation
                VendorLetterItem.FirstName = "" & contactRow.FirstName
                VendorLetterItem.LastName = "" & contactRow.LastName
                VendorLetterItem.Title = "" & contactRow.Title
                AddAddresses(VendorInfo, VendorLetterItems, VendorLetterItem, ContactType)
            Next
        End If
    End Sub

    ''' <summary>
    ''' Owner contacts come from the corporate parent when the vendor has one with an id above zero
    ''' and the type is "Owner"; otherwise they come from the vendor record. Each contact's
    ''' ContactCrossRefID is passed on, so AddAddresses looks up that contact's own addresses rather
    ''' than the vendor's.
    ''' </summary>
    Private Sub AddContactsWithAddressData(ByVal VendorInfo As VendorInfo, ByVal VendorLetterItems As VendorLetterItems, ByVal ContactType As String)
        ' Actually this can be added to the common method above if vendorOwnerXrefs were implemented 
        Dim contacts As Utilities.dsAddressesAndContacts.ContactsRow() = Nothing

        ' Concatenating with "" makes a Nothing ContactType compare as an empty string instead of
        ' failing.
        If (Not VendorInfo.CorporateParent Is Nothing) AndAlso VendorInfo.CorporateParent.CorporateParentId > 0 AndAlso ("" & ContactType) = "Owner" Then
            contacts = VendorInfo.CorporateParent.GetContacts(ContactType)
        Else
            contacts = VendorInfo.Vendor.GetContacts(ContactType)
        End If

        If contacts IsNot Nothing AndAlso contacts.Length > 0 Then

            For Each contactRow As dsAddressesAndContacts.ContactsRow In contacts
                Dim VendorLetterItem As New VendorLetterItem
                VendorLetterItem.Vendor = "" & VendorInfo.Vendor.TradeName
                VendorLetterItem.LetterDate = Today.Date.ToShortDateString
                VendorLetterItem.User = "" & CType(WIC.[Shared].Security.ApplicationManager.CurrentStaffMember, System.Security.Principal.IPrincipal).Identity.Name
                VendorLetterItem.Salutation = "" & contactRow.Salutation
                VendorLetterItem.FirstName = "" & contactRow.FirstName
                VendorLetterItem.LastName = "" & contactRow.LastName
                VendorLetterItem.Title = "" & contactRow.Title
                AddAddresses(VendorInfo, VendorLetterItems, VendorLetterItem, ContactType, contactRow.ContactCrossRefID)
            Next
        End If
    End Sub

    ''' <summary>
    ''' Turns one template item into up to two rows appended to VendorLetterItems. One row is added
    ''' when chkMailing is on and a mailing address with AddressID above zero is found; the physical
    ''' address is handled the same way under chkPhysical. The template itself is never added. An
    ''' owner with a corporate parent takes addresses from the parent, by the same test
    ''' AddContactsWithAddressData uses.
    ''' </summary>
    Private Sub AddAddresses(ByVal VendorInfo As VendorInfo, ByVal VendorLetterItems As VendorLetterItems, ByVal VendorLetterItem As VendorLetterItem, Optional ByVal ContactType As String = Nothing, Optional ByVal ContactCrossRefID As String = Nothing)
        Dim vl As VendorLetterItem
        Dim person As String = String.Empty
        If chkMailing Then
            Dim address As Utilities.dsAddressesAndContacts.AddressesRow = Nothing

            If (Not VendorInfo.CorporateParent Is Nothing) AndAlso VendorInfo.CorporateParent.CorporateParentId > 0 AndAlso ("" & ContactType) = "Owner" Then
                address = VendorInfo.CorporateParent.GetMailingAddress(ContactCrossRefID)
            Else
                address = VendorInfo.Vendor.GetMailingAddress(ContactCrossRefID)
            End If

            ' AddressID above zero must hold as well as a non-Nothing row; otherwise no mailing
            ' row is made for this contact.
            If address IsNot Nothing AndAlso address.AddressID > 0 Then
                'this part for vendor 

                vl = New VendorLetterItem
                ' The fields are copied into a new item, so the mailing and physical rows are
                ' separate objects that can hold different addresses.
                vl.Vendor = VendorLetterItem.Vendor
                vl.LetterDate = VendorLetterItem.LetterDate
                vl.User = VendorLetterItem.User
                vl.Salutation = VendorLetterItem.Salutation
                vl.FirstName = VendorLetterItem.FirstName
                vl.LastName = VendorLetterItem.LastName
                vl.Title = VendorLetterItem.Title

                'Person strings
                If Not VendorLetterItem.Salutation Is Nothing AndAlso VendorLetterItem.Salutation.Trim <> String.Empty Then
                    person = VendorLetterItem.Salutation.Trim & " " & VendorLetterItem.FirstName.Trim & " " & VendorLetterItem.LastName.Trim
                Else
                    person = VendorLetterItem.FirstName.Trim & " " & VendorLetterItem.LastName.Trim
                End If
                If Not VendorLetterItem.Title Is Nothing AndAlso VendorLetterItem.Title <> String.Empty Then
                    vl.Person = person.Trim & ", " & VendorLetterItem.Title.Trim
                Else
                    vl.Person = person.Trim
                End If
                'Address part
                vl.AddressLine1 = address.Address1
                vl.AddressLine2 = address.Address2
                vl.City = address.City
                vl.ST = address.StateCd
                vl.ZipCode = New ZipCode(address.ZIPCode).ToString()

                ' Mailing rows are added before physical rows, so a contact with both addresses
                ' appears twice in a row, mailing first.
                VendorLetterItems.Add(vl)

            End If
        End If

        ' Mirrors the mailing block for the physical address. The person string is rebuilt from
        ' the template, so it does not depend on the mailing block having run.
        If chkPhysical Then
            Dim address As Utilities.dsAddressesAndContacts.AddressesRow = Nothing

            If (Not VendorInfo.CorporateParent Is Nothing) AndAlso VendorInfo.CorporateParent.CorporateParentId > 0 AndAlso ("" & ContactType) = "Owner" Then
                address = VendorInfo.CorporateParent.GetPhysicalAddress(ContactCrossRefID)
            Else
                address = VendorInfo.Vendor.GetPhysicalAddress(ContactCrossRefID)

            End If

            ' As with mailing, a missing row or an AddressID of zero or less means no physical row
            ' for this contact.
            If address IsNot Nothing AndAlso address.AddressID > 0 Then
                'this part for vendor 
                vl = New VendorLetterItem
                vl.Vendor = VendorLetterItem.Vendor
                vl.LetterDate = VendorLetterItem.LetterDate
                vl.User = VendorLetterItem.User
                vl.Salutation = VendorLetterItem.Salutation
                vl.FirstName = VendorLetterItem.FirstName
                vl.LastName = VendorLetterItem.LastName
                vl.Title = VendorLetterItem.Title
                'person strings
                If Not VendorLetterItem.Salutation Is Nothing AndAlso VendorLetterItem.Salutation.Trim <> String.Empty Then
                    person = VendorLetterItem.Salutation.Trim & " " & VendorLetterItem.FirstName.Trim & " " & VendorLetterItem.LastName.Trim
                Else
                    person = VendorLetterItem.FirstName.Trim & " " & VendorLetterItem.LastName.Trim
                End If
                If Not VendorLetterItem.Title Is Nothing AndAlso VendorLetterItem.Title <> String.Empty Then
                    vl.Person = person.Trim & ", " & VendorLetterItem.Title.Trim
                Else
                    vl.Person = person.Trim
                End If
                'Address part
                vl.AddressLine1 = address.Address1
                vl.AddressLine2 = address.Address2
                vl.City = address.City
                vl.ST = address.StateCd
                vl.ZipCode = New ZipCode(address.ZIPCode).ToString()

                VendorLetterItems.Add(vl)
            End If
        End If

    End Sub

#End Region

End Class
