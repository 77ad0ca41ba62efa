' Collects recipient, address and mailing-label choices for vendor letters, builds mail-merge data
' for one or more vendors, prints the letters and labels, and records each sent letter through the
' vendor service. Each parameterized constructor fills the vendor list and letter type, then calls
' ProcessVendorInfo. For state approval or disqualification letters, that call fetches training or
' disqualification records and orders them to match the vendors. On OK, Verify checks the
' controls, then SendLetters runs GetMailMergeFieldValues, PrintMailingLabels and PrintLetters in
' that order, and saves one letter record per vendor. Callers can preset ReportDefinition to skip
' generation, and progress is reported through ProgressChanged.
Imports System.ComponentModel
Imports WIC.LocalCache
Imports WIC.Common
Imports System.Drawing.Printing
Imports DRALENIA.BPDS
Imports WIC.Vendor
Imports WIC.Common.Utilities
Imports WIC.Shared.Settings
Imports WIC.Windows.Common
Imports WIC.Windows.Reporting
Imports System.Windows.Forms
Imports WIC.MailMerge

Public Class frmSendLetters
    Inherits DRALENIA.BPDS.Windows.Forms.Form

    ''' <summary>
    ''' Raised only through OnProgressChanged from RaiseProgressChanged, with a percentage from 0 to
    ''' 100. UserState is "STARTING" or "DONE" for the sentinel calls and Nothing otherwise.
    ''' </summary>
    Public Event ProgressChanged(ByVal sender As Object, ByVal e As System.ComponentModel.ProgressChangedEventArgs)

#Region " Local variables "

#Region " Pass in parameters "

    ''' <summary>
    ''' Holds the merge batches. PrintLetters merges each entry, and SendLetters reads the
    ''' OutputFileName of the first item of the entry whose position matches the vendor's position
    ''' in VendorInfos. The list is set either by GetMailMergeFieldValues or by the ReportDefinition
    ''' setter.
    ''' </summary>
    Private mReportDefinitions As System.Collections.Generic.List(Of Global.WIC.MailMerge.MailMergeReportDefinition)
    ''' <summary>
    ''' After ProcessVendorInfo runs for a disqualification letter, this holds exactly one entry per
    ''' vendor, in the same order as mVendorInfos. A vendor with no record gets a blank new
    ''' instance.
    ''' </summary>
    Private mTermDisqualifications As TermDisqualifications = New TermDisqualifications
    Private mTrainingScheduledItems As TrainingScheduledItems = New TrainingScheduledItems
    ''' <summary>
    ''' Set only by the ReportDefinition setter. When True, GetMailMergeFieldValues skips
    ''' generation, and PrintMailingLabels sends its own 100% and DONE progress.
    ''' </summary>
    Private mReportsAlreadyLoaded As Boolean
    ''' <summary>
    ''' True only in the constructor that takes a whole VendorInfos collection; the value is passed
    ''' through to SaveLettersSent.
    ''' </summary>
    Private mIsPrintGroupLetter As Boolean

    Private mVendorLetterType As VendorLetterTypeEnum
    Private mDescription As String
    Private mFollowupActivityTypeEnum As FollowupActivitiesTypeEnum

    Private mVendorInfos As VendorInfos = New VendorInfos
    Private mUtil As WIC.Common.Utilities
    Private mIsParentEvent As Boolean
    Private mHasMultipleParentEvents As Boolean = False
    Private mVendorEvents As VendorEvents = New VendorEvents
    Private mMode As Windows.Common.FormModeTypeEnum = Windows.Common.FormModeTypeEnum.Add
    Private mVendorEvent As VendorEvent
    Private mDenialReasons As DenialReasons = New DenialReasons
    Private mFoodCheckBundle As ReturnedCheckBundle = New ReturnedCheckBundle
    Private mReturnedComplianceBuy As ReturnedComplianceBuy = New ReturnedComplianceBuy
    Private mParentId As Integer
    Private mMonitoringVisit As MonitoringVisit
    Private mStampIssuance As StampIssuance
    Private mStampReplacementItem As StampReplacementItem
    Private mTrainingType As String
    Private mScheduleDate As Date
    Private mFiscalYear As String
    Private mTrainingAttendedItem As TrainingAttendedItem
    Private mParentOccurence As Occurence
    Private mIsParentAnEvent As Boolean
    Private mNewOccurenceStartDate As Date
    Private mMonitoringResourceName As String
    Private mEventDescription As String
    Private Const LetterPrint = "Print"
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
    ''' <summary>
    ''' Appended to Application.StartupPath in PrintLetters, so templates are read from a Templates
    ''' folder beside the startup folder rather than inside it.
    ''' </summary>
    Private Const VendorTemplatesFolder = "\..\Templates\"
    ''' <summary>
    ''' Starts as a FollowupActivity. The first two parameterized constructors replace it with a
    ''' VendorEvent when there is no parent occurrence, and the single-parent path of SendLetters
    ''' overwrites it with the result of SaveLettersSent.
    ''' </summary>
    Private mNewOccurence As Occurence = New FollowupActivity

#End Region

#End Region

#Region " Properties "

#Region " Pass in parameters "

    Public Property TrainingAttendedItem() As TrainingAttendedItem
        Get
            Return mTrainingAttendedItem
        End Get
        Set(ByVal value As TrainingAttendedItem)
            mTrainingAttendedItem = value
        End Set
    End Property


    Public Property ScheduleDate() As Date
        Get
            Return mScheduleDate
        End Get
        Set(ByVal Value As Date)
            mScheduleDate = Value
        End Set
    End Property


    Public Property TrainingType() As String
        Get
            Return mTrainingType
        End Get
        Set(ByVal Value As String)
            mTrainingType = Value
        End Set
    End Property


    Public Property FiscalYear() As String
        Get
            Return mFiscalYear
        End Get
        Set(ByVal Value As String)
            mFiscalYear = Value
        End Set
    End Property
    '/// <summary>
    '/// Pass in a completed StampReplacementItem object here to avoid calling a web method to get saved data
    '/// </summary>
    Public Property StampReplacementItem() As StampReplacementItem
        Get
            Return mStampReplacementItem
        End Get
        Set(ByVal value As StampReplacementItem)
            mStampReplacementItem = value
        End Set
    End Property
    '/// <summary>
    '/// Pass in a completed StampIssuance object here to avoid calling a web method to get saved data
    '/// </summary>
    Public Property StampIssuance() As StampIssuance
        Get
            Return mStampIssuance
        End Get
        Set(ByVal value As StampIssuance)
            mStampIssuance = value
        End Set
    End Property

    '/// <summary>
    '/// Pass in a completed MonitoringVisit object here to avoid calling a web method to get saved data
    '/// </summary>
    Public Property MonitoringVisit() As MonitoringVisit
        Get
            Return mMonitoringVisit
        End Get
        Set(ByVal value As MonitoringVisit)
            mMonitoringVisit = value
        End Set
    End Property

    '/// <summary>
    '/// ResourceName used to find folder on file server - this can be different than the monitor visit name
    '/// </summary>
    Public Property MonitoringResourceName() As String
        Get
            Return mMonitoringResourceName
        End Get
        Set(ByVal value As String)
            mMonitoringResourceName = value
        End Set
    End Property

    Public Property ParentId() As Integer
        Get
            Return mParentId
        End Get
        Set(ByVal value As Integer)
            mParentId = value
        End Set
    End Property


    Public Property Mode() As Windows.Common.FormModeTypeEnum
        Get
            Return mMode
        End Get
        Set(ByVal Value As Windows.Common.FormModeTypeEnum)
            mMode = Value
        End Set
    End Property


    Public Property VendorEvent() As VendorEvent
        Get
            Return mVendorEvent
        End Get
        Set(ByVal Value As VendorEvent)
            mVendorEvent = Value
        End Set
    End Property


    ''' <summary>
    ''' The getter returns the first definition, or Nothing when the list is missing or empty. The
    ''' setter creates the list if needed, replaces only slot 0 and leaves any later entries in
    ''' place. It also marks the reports as loaded, so SendLetters prints this definition instead of
    ''' generating new ones.
    ''' </summary>
    Public Property ReportDefinition() As MailMergeReportDefinition
        Get
            If Not mReportDefinitions Is Nothing AndAlso mReportDefinitions.Count > 0 Then Return mReportDefinitions.Item(0)
            Return Nothing
        End Get
        Set(ByVal Value As MailMergeReportDefinition)
            If mReportDefinitions Is Nothing Then
                mReportDefinitions = New List(Of Global.WIC.MailMerge.MailMergeReportDefinition)
            End If

            If mReportDefinitions.Count = 0 Then
                mReportDefinitions.Add(Value)
            Else
                mReportDefinitions.Item(0) = Value
            End If

            mReportsAlreadyLoaded = True
        End Set
    End Property


    ''' <summary>
    ''' Same slot-0 pattern as ReportDefinition, exposing the entry for the first vendor. It does
    ''' not touch mReportsAlreadyLoaded.
    ''' </summary>
    Public Property TrainingScheduledItem() As TrainingScheduledItem
        Get
            If (Not mTrainingScheduledItems Is Nothing) AndAlso (mTrainingScheduledItems.Count > 0) Then Return mTrainingScheduledItems.Item(0)
            Return Nothing
        End Get
        Set(ByVal Value As TrainingScheduledItem)
            If mTrainingScheduledItems Is Nothing Then
                mTrainingScheduledItems = New TrainingScheduledItems()
            End If

            If mTrainingScheduledItems.Count = 0 Then
                mTrainingScheduledItems.Add(Value)
            Else
                mTrainingScheduledItems.Item(0) = Value
            End If
        End Set
    End Property


    ''' <summary>
    ''' Slot-0 view of the disqualification list. Setting it does not refetch anything;
    ''' ProcessVendorInfo rebuilds the whole list whenever it runs for a disqualification letter
    ''' type.
    ''' </summary>
    Public Property TermDisqualification() As TermDisqualification
        Get
            If (Not mTermDisqualifications Is Nothing) AndAlso (mTermDisqualifications.Count > 0) Then Return mTermDisqualifications.Item(0)
            Return Nothing
        End Get
        Set(ByVal Value As TermDisqualification)
            If mTermDisqualifications Is Nothing Then
                mTermDisqualifications = New TermDisqualifications()
            End If

            If mTermDisqualifications.Count = 0 Then
                mTermDisqualifications.Add(Value)
            Else
                mTermDisqualifications.Item(0) = Value
            End If
        End Set
    End Property


    Public Property VendorInfos() As VendorInfos
        Get
            Return mVendorInfos
        End Get
        Set(ByVal Value As VendorInfos)
            mVendorInfos = Value
        End Set
    End Property


    ''' <summary>
    ''' The setter also refreshes the on-screen label through GetLetterDescription, which calls the
    ''' vendor service every time, so each assignment costs one service round trip.
    ''' </summary>
    Public Property VendorLetterType() As VendorLetterTypeEnum
        Get
            Return mVendorLetterType
        End Get
        Set(ByVal Value As VendorLetterTypeEnum)
            mVendorLetterType = Value
            lblLetterTypeData.Text = GetLetterDescription(Value)
        End Set
    End Property


    Public Property Description() As String
        Get
            Return mDescription
        End Get
        Set(ByVal Value As String)
            mDescription = Value
        End Set
    End Property


    ''' <summary>
    ''' Resolves in order: an explicitly set nonzero value, then a nonzero Type on mNewOccurence,
    ''' then GeneralFollowup. For example, with the field at 0 and a fresh FollowupActivity whose
    ''' Type is 0, the getter returns GeneralFollowup.
    ''' </summary>
    Public Property FollowupActivityTypeEnum() As FollowupActivitiesTypeEnum
        Get
            If mFollowupActivityTypeEnum <> 0 Then
                Return mFollowupActivityTypeEnum
            ElseIf Not mNewOccurence Is Nothing AndAlso mNewOccurence.Type <> 0 Then
                Return CType(mNewOccurence.Type, FollowupActivitiesTypeEnum)
            End If
            Return FollowupActivitiesTypeEnum.GeneralFollowup
        End Get
        Set(ByVal Value As FollowupActivitiesTypeEnum)
            mFollowupActivityTypeEnum = Value
        End Set
    End Property


    Public Property IsParentEvent() As Boolean
        Get
            Return mIsParentEvent
        End Get
        Set(ByVal Value As Boolean)
            mIsParentEvent = Value
        End Set
    End Property


    Public Property HasMultipleParentEvents() As Boolean
        Get
            Return mHasMultipleParentEvents
        End Get
        Set(ByVal Value As Boolean)
            mHasMultipleParentEvents = Value
        End Set
    End Property


    Public Property VendorEvents() As VendorEvents
        Get
            Return mVendorEvents
        End Get
        Set(ByVal Value As VendorEvents)
            mVendorEvents = Value
        End Set
    End Property


    Public Property DenialReasons() As DenialReasons
        Get
            Return mDenialReasons
        End Get
        Set(ByVal Value As DenialReasons)
            mDenialReasons = Value
        End Set
    End Property


    Public Property ReturnedComplianceBuy() As ReturnedComplianceBuy
        Get
            Return mReturnedComplianceBuy
        End Get
        Set(ByVal Value As ReturnedComplianceBuy)
            mReturnedComplianceBuy = Value
        End Set
    End Property


    Public Property FoodCheckBundle() As ReturnedCheckBundle
        Get
            Return mFoodCheckBundle
        End Get
        Set(ByVal Value As ReturnedCheckBundle)
            mFoodCheckBundle = Value
        End Set
    End Property

    Public Property ParentOccurence() As Occurence
        Get
            Return mParentOccurence
        End Get
        Set(ByVal value As Occurence)
            mParentOccurence = value
        End Set
    End Property

    Public Property NewOccurenceStartDate() As Date
        Get
            Return mNewOccurenceStartDate
        End Get
        Set(ByVal value As Date)
            mNewOccurenceStartDate = value
        End Set
    End Property

    ''' <summary>
    ''' After SendLetters takes the single-parent path, this holds the occurrence returned by the
    ''' last SaveLettersSent call in its vendor loop.
    ''' </summary>
    Public ReadOnly Property NewOccurence() As Occurence
        Get
            Return mNewOccurence
        End Get
    End Property

    Public Property IsParentAnEvent() As Boolean
        Get
            Return mIsParentAnEvent
        End Get
        Set(ByVal value As Boolean)
            mIsParentAnEvent = value
        End Set
    End Property

    ''' <summary>
    ''' Sent to SaveLettersSent as the event description; only the constructors assign it.
    ''' </summary>
    Private Property EventDescription() As String
        Get
            Return mEventDescription
        End Get
        Set(ByVal value As String)
            mEventDescription = value
        End Set
    End Property


#End Region

#End Region

#Region " Constructors "

    ''' <summary>
    ''' Every other constructor chains here, so the designer controls such as lblLetterTypeData
    ''' exist before those constructors write to them.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        Me.Icon = WIC.Common.ResourceManager.GetIcon(WIC.Common.ResourceManager.IconResourceLocatorTypeEnum.Letter, WIC.Common.ResourceManager.IconDimension.Small)
    End Sub

    ''' <summary>
    ''' Single-vendor constructor. It copies the parent's id, event flag and start date, and wraps
    ''' the one VendorInfo in a new collection. VendorLetterType is assigned before
    ''' ProcessVendorInfo because that method chooses its service calls from the letter type.
    ''' </summary>
    Public Sub New(ByVal ParentOccurence As Occurence, ByVal vendorInfo As VendorInfo, ByVal LetterType As VendorLetterTypeEnum, Optional ByVal text As String = "", Optional ByVal foodCheckBundle As ReturnedCheckBundle = Nothing)

        Me.New()

        mParentOccurence = ParentOccurence
        If Not mParentOccurence Is Nothing Then
            mIsParentAnEvent = mParentOccurence.IsEvent
            mParentId = mParentOccurence.OccurenceID
        End If
        VendorLetterType = LetterType

        If Not ParentOccurence Is Nothing Then
            mNewOccurenceStartDate = ParentOccurence.StartDate
        End If

        mIsPrintGroupLetter = False

        If Not foodCheckBundle Is Nothing Then
            mFoodCheckBundle = foodCheckBundle
        End If

        mVendorInfos = New VendorInfos
        mVendorInfos.Add(vendorInfo)
        ProcessVendorInfo()

        ' The new occurrence here gets no ParentID or ParentIsAnEvent. SendLetters still passes
        ' mParentId and mIsParentAnEvent to the service separately.
        If ParentOccurence Is Nothing Then
            Dim newEvent As New VendorEvent
            mNewOccurence = newEvent
        Else
            Dim newActivity As New FollowupActivity
            mNewOccurence = newActivity
        End If
    End Sub

    ''' <summary>
    ''' Constructor used from the letter generation form. The letter id, label text and description
    ''' come from that form's current selection, and the follow-up type is fixed to GeneralFollowup.
    ''' </summary>
    Public Sub New(ByVal LetGen As frmVendorLetterGeneration, ByVal VendorInfo As VendorInfo, ByVal parentOccurence As Occurence, ByVal EventDescription As String)

        Me.New()
        'set vendor letter type
        mParentOccurence = parentOccurence
        ' Assigns the backing field directly, so the property setter's service lookup is skipped
        ' and the label text is taken from LetGen instead. This must happen before
        ' ProcessVendorInfo runs.
        mVendorLetterType = CType(LetGen.SelectedVendorLetterId, VendorLetterTypeEnum)
        lblLetterTypeData.Text = LetGen.SelectedVendorLetterText
        Description = LetGen.LetterDescription
        FollowupActivityTypeEnum = FollowupActivitiesTypeEnum.GeneralFollowup
        Me.EventDescription = EventDescription
        mIsPrintGroupLetter = False
        'get vendor informatin and build new occurence
        mVendorInfos = New VendorInfos
        mVendorInfos.Add(VendorInfo)
        ProcessVendorInfo()
        ' With no parent, a VendorEvent starting now is created. With a parent, the
        ' FollowupActivity is linked to it by id and event flag, and mParentId is set for
        ' SendLetters.
        If parentOccurence Is Nothing Then
            Dim newEvent As New VendorEvent
            mNewOccurence = newEvent
            mNewOccurence.StartDate = Now
        Else
            mIsParentAnEvent = parentOccurence.IsEvent
            mParentId = parentOccurence.OccurenceID
            Dim newActivity As New FollowupActivity
            mNewOccurence = newActivity
            mNewOccurence.ParentID = mParentId
            mNewOccurence.ParentIsAnEvent = mIsParentAnEvent
        End If

    End Sub

    ''' <summary>
    ''' Group-letter constructor. The caller's collection is stored as given, and ProcessVendorInfo
    ''' orders its fetched records by enumerating it. No parent is set, so mParentId stays 0 and
    ''' SendLetters never appends to a ParentOccurence from here.
    ''' </summary>
    Public Sub New(ByVal VendorInfos As VendorInfos, ByVal LetterType As VendorLetterTypeEnum, ByVal EventDescription As String, ByVal LetterDescription As String)

        Me.New()

        VendorLetterType = LetterType
        Me.EventDescription = EventDescription
        Description = LetterDescription
        mVendorInfos = VendorInfos
        ProcessVendorInfo()

        mIsPrintGroupLetter = True

    End Sub
#End Region

#Region "Methods "
    ''' <summary>
    ''' Sorts the letter type into one of three groups: two approval types fetch scheduled training,
    ''' six disqualification types fetch term disqualifications, and any other type makes no service
    ''' call and leaves both lists untouched. A single call per kind covers all vendors, using a
    ''' comma-joined id list.
    ''' </summary>
    Private Sub ProcessVendorInfo()
        Dim bIsStateApproval As Boolean = False
        Dim bIsStateDisqualification As Boolean = False
        Select Case VendorLetterType
            Case VendorLetterTypeEnum.ApprovalOfStateLevelApplicationForFoodStamps
                bIsStateApproval = True
            Case VendorLetterTypeEnum.ReauthorizationOfStateLevelApplicationForFoodStamps
                bIsStateApproval = True
            Case VendorLetterTypeEnum.DenialOfStateApplicationForStampRedemptionIndividual
                bIsStateDisqualification = True
            Case VendorLetterTypeEnum.TermsDisqualificationsResulting
                bIsStateDisqualification = True
            Case VendorLetterTypeEnum.MinorViolatorMayBeEligibleToApple
                bIsStateDisqualification = True
            Case VendorLetterTypeEnum.NotifyingTheVendorAdministraorOfTheImpending
                bIsStateDisqualification = True
            Case VendorLetterTypeEnum.ImpendingTermDisqualificationProposedAdverseAction
                bIsStateDisqualification = True
            Case VendorLetterTypeEnum.FinalTermDisqualification
                bIsStateDisqualification = True
            Case Else
        End Select

        Dim bIsStateApprovalOrDisqualification As Boolean = bIsStateApproval Or bIsStateDisqualification
        If bIsStateApprovalOrDisqualification Then
            'get term disq info & training info from web service
            Dim VendorIds As String = String.Empty
            For Each Vendor As VendorInfo In mVendorInfos
                ' The comma is added only before the second and later ids, so vendor ids 12 and 40
                ' produce "12,40".
                If VendorIds.Length > 0 Then VendorIds += ","
                VendorIds += Vendor.Vendor.VendorId
            Next

            If bIsStateApproval Then
                Dim TrainingScheduledItemsXml As String
                TrainingScheduledItemsXml = WIC.ServiceAgents.ServiceInstance.VendorServices.GetTrainingScheduled(VendorIds)
                Dim TempTrainingScheduledItems As TrainingScheduledItems = _
                   CType(ObjectTranslator.fromXML(TrainingScheduledItemsXml, GetType(TrainingScheduledItems)), TrainingScheduledItems)
                ' Rebuilt from scratch with one item per vendor in vendor order, so position i
                ' here lines up with position i in mVendorInfos even when the service returns
                ' records in another order or omits a vendor.
                mTrainingScheduledItems = New TrainingScheduledItems()
                'order vendor train info so it matches the order of vendorinfos
                For Each v As VendorInfo In mVendorInfos
                    mTrainingScheduledItems.Add(GetFirstItem(v, TempTrainingScheduledItems, GetType(TrainingScheduledItem)))
                Next
            End If

            If bIsStateDisqualification Then
                Dim DisqualificationItemsXml As String
                DisqualificationItemsXml = WIC.ServiceAgents.ServiceInstance.VendorServices.GetTermDisqualifications(VendorIds)
                Dim TempTermDisqualifications As TermDisqualifications = _
                   CType(ObjectTranslator.fromXML(DisqualificationItemsXml, GetType(TermDisqualifications)), TermDisqualifications)
                mTermDisqualifications = New TermDisqualifications()
                'order vendor disq item so it matches the order of vendorinfos
                For Each v As VendorInfo In mVendorInfos
                    mTermDisqualifications.Add(GetFirstItem(v, TempTermDisqualifications, GetType(TermDisqualification)))
                Next
            End If
        End If
    End Sub

    ''' <summary>
    ''' Filters the fetched collection on VendorId equal to the vendor's id and returns the first
    ''' match; any further matches for that vendor are ignored. With no match, it returns a new
    ''' empty instance of ItemType, so the caller's list never has a gap.
    ''' </summary>
    Private Function GetFirstItem(ByVal v As VendorInfo, ByVal Items As BusinessObjectCollection, ByVal ItemType As Type) As Object 'result is either trainingscheduleditem or termdisqualItem
        Dim vendorFilters As New DRALENIA.BPDS.DataAccess.Filters
        vendorFilters.Add(New DRALENIA.BPDS.DataAccess.Filter("VendorId", DRALENIA.BPDS.DataAccess.OperatorType.Equal, v.Vendor.VendorId), DRALENIA.BPDS.DataAccess.ComparerType.And)

        Dim RelatedItems As DRALENIA.BPDS.BusinessObjectCollection = Items.Search(vendorFilters)

        If (Not RelatedItems Is Nothing) AndAlso (RelatedItems.Count > 0) Then Return RelatedItems.Item(0)

        Return Activator.CreateInstance(ItemType)
    End Function

    ''' <summary>
    ''' Runs only when labels are requested and report definitions exist. It builds one label list
    ''' from blank padding items plus every letter item of every VendorLetterItems data source,
    ''' prints it with the chosen printer and label type, and then reformats the zip codes.
    ''' </summary>
    Public Sub PrintMailingLabels()

        Dim i As Int32
        Dim vLetterItems As VendorLetterItems
        Dim LabelNumber As Int32

        Dim resourceMgr As New WIC.Common.ResourceManager
        Dim PrintSettings As New PrintSettings
        Dim ReportingEngine As New ReportEngine
        Dim ReportParams As New WIC.Reporting.ReportParameter

        Try
            vLetterItems = New VendorLetterItems
            If chkPrintMailingLabels.Checked AndAlso (Not mReportDefinitions Is Nothing) AndAlso mReportDefinitions.Count > 0 Then
                If chkPauseBeforePrintingMailingLabels.Checked Then
                    ' When the pause box is checked, a modal message box blocks here until the
                    ' user dismisses it, before any label is sent to the printer.
                    MsgBox(resourceMgr.GetString(10526D), MsgBoxStyle.OkOnly, Text)
                End If

                ' Int32.MinValue is the sentinel that RaiseProgressChanged turns into 0% with the
                ' STARTING state.
                RaiseProgressChanged(Int32.MinValue, 100)

                ' Skips labels already used on the sheet. For example, a starting label of "4"
                ' gives LabelNumber 3, so three blank items are inserted ahead of the addresses
                ' and the first address prints on the fourth label. A value of "1" inserts none,
                ' and a non-numeric value skips padding entirely.
                If IsNumeric(txtStartingLabel.Text) Then
                    LabelNumber = CType(txtStartingLabel.Text, Integer)
                    LabelNumber -= 1
                    Dim LetterItem As VendorLetterItem
                    For i = 0 To LabelNumber - 1
                        LetterItem = New VendorLetterItem
                        LetterItem.Vendor = ""
                        LetterItem.Title = ""
                        LetterItem.AddressLine1 = ""
                        LetterItem.AddressLine2 = ""
                        LetterItem.City = ""
                        LetterItem.ZipCode = ""
                        LetterItem.LastName = ""
                        LetterItem.FirstName = ""
                        LetterItem.Salutation = ""
                        LetterItem.ST = ""
                        vLetterItems.Insert(0, LetterItem)
                    Next
                End If

                For Each reportDef As MailMergeReportDefinition In mReportDefinitions
                    If Not reportDef.DataSource Is Nothing AndAlso TypeOf (reportDef.DataSource) Is VendorLetterItems Then
                        Dim vli As VendorLetterItems = CType(reportDef.DataSource, VendorLetterItems)
                        For Each vlItem As VendorLetterItem In vli
                            ' Removes dashes and surrounding spaces before printing, so
                            ' "12345-6789" becomes "123456789". Empty zip codes are left as they
                            ' are.
                            If vlItem.ZipCode <> String.Empty Then
                                vlItem.ZipCode = vlItem.ZipCode.Replace("-", "").Trim()
                            End If
                            vLetterItems.Add(vlItem)
                        Next
                    End If
                Next

                ' The printer is whatever name is selected. The label type is matched on its
                ' trimmed value string, and a value other than the three handled here prints no
                ' labels and raises no error.
                PrintSettings.PrinterName = CType(cboLabelPrinter.SelectedItem, String)
                If cboLabelType.SelectedValue.ToString.Trim = "Avery5160" Then
                    ReportingEngine.CreateReport(New VendorMailingLabelsReportDefinitions(vLetterItems, AddressLabelSettings.lteLabelTypeEnumType.Avery5160), PrintSettings)
                ElseIf cboLabelType.SelectedValue.ToString.Trim = "Avery5163" Then
                    ReportingEngine.CreateReport(New VendorMailingLabelsReportDefinitions(vLetterItems, AddressLabelSettings.lteLabelTypeEnumType.Avery5163), PrintSettings)
                ElseIf cboLabelType.SelectedValue.ToString.Trim = "Avery4013" Then
                    ReportingEngine.CreateReport(New VendorMailingLabelsReportDefinitions(vLetterItems, AddressLabelSettings.lteLabelTypeEnumType.Avery4013), PrintSettings)
                End If
                ' Passes each collected item's zip code, padding items included, through ZipCode,
                ' so the dash-stripped values are reformatted before PrintLetters merges the
                ' letters afterwards.
                For Each vlItem As VendorLetterItem In vLetterItems
                    vlItem.ZipCode = (New WIC.Common.ZipCode(vlItem.ZipCode)).ToString()
                Next
                vLetterItems = Nothing
                ' Final progress is sent here only for preloaded reports. In the generated case,
                ' PrintLetters reports the overall progress.
                If mReportsAlreadyLoaded Then
                    RaiseProgressChanged(100, 100)
                    RaiseProgressChanged(Int32.MaxValue, 100)
                End If
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' The main send step, called from btnOK_Click or by a caller that handles multiple parents. It
    ''' generates or reuses the merge data, prints labels, prints letters unless the type is 0 or
    ''' the generic "other" type, and then records one sent letter per vendor.
    ''' </summary>
    Public Sub SendLetters()
        Dim LetterTranslator As New DRALENIA.BPDS.DataAccess.Translator
        Try
            If GetMailMergeFieldValues() Then
                ' A dialog already marked Cancel stops here, before printing and before anything
                ' is saved.
                If Me.DialogResult = System.Windows.Forms.DialogResult.Cancel Then Exit Sub
                PrintMailingLabels()
                If VendorLetterType <> 0 AndAlso VendorLetterType <> VendorLetterTypeEnum.OtherLetterMayOrMayNotRequireRowSelection Then PrintLetters()
            End If

            ' A supplied description is copied onto mVendorEvent. A missing one is turned into an
            ' empty string, so the service always receives a non-null value.
            If (Not Description Is Nothing) AndAlso (Not mVendorEvent Is Nothing) Then mVendorEvent.Description = Description
            If Description Is Nothing Then Description = ""

            ' Nothing is recorded when the form mode is None or the letter is the generic "other"
            ' type. index walks VendorInfos in step with mReportDefinitions and VendorEvents.
            If Mode <> Windows.Common.FormModeTypeEnum.None AndAlso VendorLetterType <> VendorLetterTypeEnum.OtherLetterMayOrMayNotRequireRowSelection Then
                Dim index As Integer = 0
                For Each letterVendor As VendorInfo In VendorInfos
                    Dim strFileName As String = String.Empty
                    ' The file name is read only when the business rule for saving letters is on.
                    ' Any failure reading it, such as fewer definitions than vendors or a
                    ' different data source type, leaves the name empty instead of aborting the
                    ' save.
                    If BusinessRules.GetSaveVendorLetters Then
                        Try
                            Dim v As VendorLetterItems = CType(mReportDefinitions(index).DataSource, VendorLetterItems)
                            strFileName = v(0).OutputFileName
                        Catch ex As Exception
                            strFileName = String.Empty
                        End Try
                    End If
                    ' With multiple parents, each vendor is saved against the event at the same
                    ' position in VendorEvents, and the returned occurrence is discarded.
                    ' Otherwise every vendor is saved against mParentId, and the result is kept
                    ' and, when a parent object exists, added to its follow-up list.
                    If HasMultipleParentEvents Then
                        'parent in group activity does not have multiple parent events
                        WIC.ServiceAgents.Instance.VendorServicesAgent().SaveLettersSent(letterVendor.Vendor.VendorId, VendorEvents.Item(index).EventId, mIsParentAnEvent, FollowupActivitiesTypeEnum.GeneralFollowup, strFileName, mIsPrintGroupLetter, CType(mVendorLetterType, Integer), mNewOccurenceStartDate, EventDescription, EventSubTypeEnum.None, Description)
                    Else 'may have more than one vendor info - need mul
                        mNewOccurence = WIC.ServiceAgents.Instance.VendorServicesAgent().SaveLettersSent(letterVendor.Vendor.VendorId, mParentId, mIsParentAnEvent, FollowupActivitiesTypeEnum.GeneralFollowup, strFileName, mIsPrintGroupLetter, CType(mVendorLetterType, Integer), mNewOccurenceStartDate, EventDescription, EventSubTypeEnum.None, Description)
                        'if the activity has a new occurrence - add the activity that was just inserted into db, to the parent events in list of followups/events
                        'can't add new occurence if inserting letters from scheduler for batch process
                        If ParentId > 0 AndAlso Not ParentOccurence Is Nothing Then 'does not exist if coming from scheduler
                            ParentOccurence.FollowupActivities.Add(mNewOccurence)
                        End If
                    End If
                    index += 1
                Next
            End If
            ' On a modal form, setting DialogResult closes the dialog.
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    '///-------------------------------------------------------------------------
    '/// <summary>
    '///   Get letter description from the vendor letter types list.
    '/// </summary>
    '///-------------------------------------------------------------------------
    Public Shared Function GetLetterDescription(ByVal LetterType As VendorLetterTypeEnum) As String
        Dim letterTypes As New VendorLetterTypes
        Dim AllVendorLetterTypes As New VendorLetterTypes

        Dim typeTranslator As New DRALENIA.BPDS.DataAccess.Translator
        typeTranslator.fromXML(WIC.ServiceAgents.ServiceInstance.VendorServices.GetVendorLetterTypes(), letterTypes)

        For Each item As VendorLetterType In letterTypes
            If item.LetterTypeId = LetterType Then
                Return item.LetterDescription
            End If
        Next

        Return String.Empty
    End Function

    ''' <summary>
    ''' Collects Halt rules for each enabled control that lacks a required value. Any unexpected
    ''' exception is turned into a rule as well, and the Finally block throws
    ''' FormVerificationException whenever at least one rule exists, so btnOK_Click stops before
    ''' SendLetters.
    ''' </summary>
    Private Sub Verify()
        Dim verifyRules As New DRALENIA.BPDS.Rules

        Try
            verifyRules.Clear()

            ClearHalo()

            ' Recipient and address choices matter only when a letter will be generated or labels
            ' printed. Each check is skipped when its group box is disabled.
            If mVendorLetterType <> 0 OrElse (mVendorLetterType = 0 AndAlso chkPrintMailingLabels.Checked) Then
                If grpRecipient.Enabled Then 'if in tran details on term disq page - recipient does not apply
                    If Not chkAuthorizedAgent.Checked AndAlso Not chkStoreContact.Checked AndAlso Not chkAllOwners.Checked Then verifyRules.Add(Rule.LevelTypeEnum.Halt, WIC.Common.ResourceManager.GetString(10603D, grpRecipient.Text), String.Empty, grpRecipient.Tag)
                End If
                If grpAddress.Enabled Then
                    If Not chkMailing.Checked AndAlso Not chkPhysical.Checked Then verifyRules.Add(Rule.LevelTypeEnum.Halt, WIC.Common.ResourceManager.GetString(10603D, grpAddress.Text), String.Empty, grpAddress.Tag)
                End If
            End If

            If cboLabelPrinter.Enabled Then
                If cboLabelPrinter.SelectedIndex = -1 Then verifyRules.Add(Rule.LevelTypeEnum.Halt, WIC.Common.ResourceManager.GetString(10603D, lblLabelPrinter.Text), String.Empty, cboLabelPrinter.Tag)
            End If

            If txtStartingLabel.Enabled Then
                If txtStartingLabel.Text = String.Empty Then
                    verifyRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Halt, WIC.Common.ResourceManager.GetString(10604D, lblStartingLabel.Text), String.Empty, txtStartingLabel.Tag)
                    txtStartingLabel.Focus()
                End If
            End If

            ' Range checks apply only to numeric input, at 1 to 30 for Avery5160 and 1 to 10 for
            ' Avery5163; for example, "31" on Avery5160 is rejected. Avery4013 has no range check.
            If txtStartingLabel.Enabled AndAlso cboLabelType.SelectedValue = "Avery5160" AndAlso IsNumeric(txtStartingLabel.Text) AndAlso (CType(txtStartingLabel.Text, Integer) < 1 Or CType(txtStartingLabel.Text, Integer) > 30) Then
                verifyRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Halt, WIC.Common.ResourceManager.GetString(10329D, lblStartingLabel.Text), String.Empty, txtStartingLabel.Tag)
            End If

            If txtStartingLabel.Enabled AndAlso cboLabelType.SelectedValue = "Avery5163" AndAlso IsNumeric(txtStartingLabel.Text) AndAlso (CType(txtStartingLabel.Text.ToString, Integer) < 1 Or CType(txtStartingLabel.Text.ToString, Integer) > 10) Then
                verifyRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Halt, WIC.Common.ResourceManager.GetString(10330D, lblStartingLabel.Text), String.Empty, txtStartingLabel.Tag)
                txtStartingLabel.Focus()
            End If

            If cboLabelType.Enabled Then
                If cboLabelType.SelectedIndex = -1 Then verifyRules.Add(Rule.LevelTypeEnum.Halt, WIC.Common.ResourceManager.GetString(10603D, lblLabelType.Text), String.Empty, cboLabelType.Tag)
            End If

        Catch ex As Exception
            verifyRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Halt, ex.Message, "", "")
        Finally
            If verifyRules.Count > 0 Then Throw New FormVerificationException(verifyRules)
        End Try
    End Sub

    Private Sub InitializeInterface()
        LoadLabelPrinter()
    End Sub

    ''' <summary>
    ''' Lists the installed printer names in the order the system returns them; nothing is
    ''' preselected.
    ''' </summary>
    Private Sub LoadLabelPrinter()
        For Each sPrinter As String In System.Drawing.Printing.PrinterSettings.InstalledPrinters
            cboLabelPrinter.Items.Add(sPrinter)
        Next
    End Sub


    ''' <summary>
    ''' Binds the label-type lookup with its own BindingContext so the selection is not shared with
    ''' other controls bound to the same list. It leaves nothing selected and reports failures
    ''' instead of throwing.
    ''' </summary>
    Private Sub LoadLabelType()
        Try
            Dim data As New DictionaryListItems
            data = Dictionary.GetList(Dictionary.DictionaryCategoryEnum.LabelType, False, False) 'lookup ID=FO063

            With cboLabelType
                .BindingContext = New BindingContext
                .DataSource = data
                .ValueMember = "ExternalID"
                .DisplayMember = "Description"
                .SelectedIndex = -1
            End With
        Catch ex As Exception
            HandleException(ex, Text)
        End Try

    End Sub

    ''' <summary>
    ''' Returns at once when a caller preloaded a definition. Otherwise the generator receives the
    ''' vendors, the fetched records and the current recipient and address check boxes, and MainLoop
    ''' fills reportDefinitions for the chosen letter type.
    ''' </summary>
    Function GetMailMergeFieldValues() As Boolean
        If mReportsAlreadyLoaded Then Return True

        Dim reportDefinitions As New List(Of Global.WIC.MailMerge.MailMergeReportDefinition)

        Dim letterGeneration As New LetterMailMergeGenerator(mVendorInfos, reportDefinitions, mTermDisqualifications, _
                                                             mTrainingScheduledItems, mStampReplacementItem, mMonitoringVisit, _
                                                             mStampIssuance, mTrainingType, mScheduleDate, mMonitoringResourceName)
        letterGeneration.chkAuthorizedAgent = chkAuthorizedAgent.Checked
        letterGeneration.chkStoreContact = chkStoreContact.Checked
        letterGeneration.chkAllOwners = chkAllOwners.Checked
        letterGeneration.chkMailing = chkMailing.Checked
        letterGeneration.chkPhysical = chkPhysical.Checked
        letterGeneration.mReturnedComplianceBuy = mReturnedComplianceBuy
        letterGeneration.mDenialReasons = mDenialReasons
        letterGeneration.MainLoop(VendorLetterType)

        ' A zero letter count is reported as missing address data, and an empty definition list as
        ' no data. mReportDefinitions is replaced only when both counts are positive.
        If letterGeneration.VendorLetterCount <= 0 Then
            RaiseBusinessException(Rule.LevelTypeEnum.Halt, "Address information is not available for at least one recipient.", "", CStr(grpRecipient.Tag))
        ElseIf reportDefinitions.Count <= 0 Then
            RaiseBusinessException(Rule.LevelTypeEnum.Halt, "There was no letter data generated.", "", "")
        Else
            mReportDefinitions = reportDefinitions
        End If

        Return True
    End Function

    ''' <summary>
    ''' Merges every definition to the workstation's default letter printer and tray, saving the
    ''' output to the documents path. A failure in one merge is reported, and the loop continues
    ''' with the next definition.
    ''' </summary>
    Sub PrintLetters()
        Try
            If mReportDefinitions Is Nothing OrElse mReportDefinitions.Count <= 0 Then Exit Sub

            Dim settings As SessionSettings = SessionSettings.Load()
            Dim strLetterPrinter As String = String.Empty
            Dim ligKind As Integer = 0
            Dim letterPrinterSetting As New PrinterSetting
            letterPrinterSetting = frmDefaultPrinters.GetReportPrinterName(PrinterType.Letter)
            If letterPrinterSetting Is Nothing Then
                RaiseBusinessException(Rule.LevelTypeEnum.Halt, "No printer has been specified for this workstation.", "", "")
            Else
                strLetterPrinter = letterPrinterSetting.PrinterName
                ligKind = frmDefaultPrinters.GetReportTrayKind(PrinterType.Letter)
            End If

            ' Counts one step per definition plus one for labels. For example, 3 definitions with
            ' labels give 4, and the reports after each merge read 0%, 25% and 50%, followed by
            ' DONE at 100%, because Index is reported before it is incremented.
            Dim TotalCount As Integer = mReportDefinitions.Count + If(chkPrintMailingLabels.Checked, 1, 0)
            Dim Index As Integer = 0
            RaiseProgressChanged(Int32.MinValue, TotalCount)

            For Each report As MailMergeReportDefinition In mReportDefinitions
                Try
                    Dim mergeEngine As New MailMergeEngine
                    mergeEngine.PrinterName = strLetterPrinter
                    mergeEngine.PrinterTrayID = ligKind
                    mergeEngine.SaveOuptut = True
                    mergeEngine.OutputPath = GetDocumentsPath()
                    mergeEngine.TemplatePath = Application.StartupPath & VendorTemplatesFolder
                    mergeEngine.OutputFilenameProperty = "OutputFileName"
                    mergeEngine.DocumentFilenameProperty = "TemplateFileName"

                    ' Errors raised inside the merge engine are routed to ExceptionOccured, which
                    ' reports them through HandleException.
                    AddHandler mergeEngine.ExceptionOccured, AddressOf Me.ExceptionOccured
                    mergeEngine.Merge(report)
                    mergeEngine = Nothing
                Catch ex As Exception
                    HandleException(ex, Text)
                End Try
                RaiseProgressChanged(Index, TotalCount)
                Index += 1
            Next
            RaiseProgressChanged(Int32.MaxValue, TotalCount)
        Catch ex As Exception
            HandleException(ex, Text)
        End Try
    End Sub

    ''' <summary>
    ''' Maps the sentinels first: Int32.MinValue becomes 0 with "STARTING", and Int32.MaxValue
    ''' becomes count with "DONE". The percentage uses integer division, so index 2 of count 3 gives
    ''' 200 \ 3 = 66. Count must be nonzero, which holds here because PrintLetters exits when there
    ''' are no definitions and PrintMailingLabels passes 100.
    ''' </summary>
    Private Sub RaiseProgressChanged(ByVal index As Integer, ByVal count As Integer)
        Dim userState As String = Nothing
        If index = Int32.MinValue Then
            index = 0
            userState = "STARTING"
        ElseIf index = Int32.MaxValue Then
            index = count
            userState = "DONE"
        End If
        OnProgressChanged(New ProgressChangedEventArgs(100 * index \ count, userState))
    End Sub
    ''' <summary>
    ''' Overridable hook through which every ProgressChanged event is raised.
    ''' </summary>
    Protected Overridable Sub OnProgressChanged(ByVal e As ProgressChangedEventArgs)
        RaiseEvent ProgressChanged(Me, e)
    End Sub

    Private Sub ExceptionOccured(ByVal sender As Object, ByVal ex As Exception)
        HandleException(ex, Text)
    End Sub
#End Region

#Region " Control Event Handlers "

    ''' <summary>
    ''' Choosing a printer rebinds the label types, as long as the lookup returns any. Clearing the
    ''' printer unbinds them. The cursor is restored in Finally even when the lookup fails.
    ''' </summary>
    Private Sub cboLabelPrinters_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cboLabelPrinter.SelectedIndexChanged
        Cursor = Cursors.WaitCursor

        Dim listItems As DictionaryListItems = Nothing

        Try
            If cboLabelPrinter.SelectedIndex >= 0 Then
                listItems = Dictionary.GetList(Dictionary.DictionaryCategoryEnum.LabelType, False, False) 'lookup ID=FO063
                If listItems.Count > 0 Then
                    With cboLabelType
                        .DataSource = listItems
                        .ValueMember = "ExternalID"
                        .DisplayMember = "Description"
                    End With
                End If
            Else
                cboLabelType.DataSource = Nothing
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            listItems = Nothing
            Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' A failed Verify or SendLetters is shown by HandleException, and DialogResult is not set, so
    ''' the dialog stays open. With multiple parent events, only verification runs here, and the
    ''' caller runs SendLetters once per parent.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Try
            Me.Cursor = Cursors.WaitCursor
            Verify()
            If Not HasMultipleParentEvents Then 'if has multiple parents - then SendLetters process is done separately for each parent
                SendLetters()
            End If
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
    End Sub

#Region " Checkbox Events "

    ''' <summary>
    ''' Turning labels on enables the label controls and checks the pause option by default. Turning
    ''' them off clears their values and disables them, so Verify skips those checks.
    ''' </summary>
    Private Sub chkPrintMailingLabels_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkPrintMailingLabels.CheckedChanged
        If chkPrintMailingLabels.Checked Then
            cboLabelPrinter.Enabled = True
            txtStartingLabel.Enabled = True
            cboLabelType.Enabled = True
            chkPauseBeforePrintingMailingLabels.Enabled = True
            chkPauseBeforePrintingMailingLabels.Checked = True
        Else
            cboLabelPrinter.SelectedIndex = -1
            cboLabelPrinter.Enabled = False
            txtStartingLabel.Text = ""
            txtStartingLabel.Enabled = False
            cboLabelType.SelectedIndex = -1
            cboLabelType.Enabled = False
            chkPauseBeforePrintingMailingLabels.Enabled = False
            chkPauseBeforePrintingMailingLabels.Checked = False
        End If
    End Sub
#End Region ' End Checkbox Events

#Region "Form Events"
    ''' <summary>
    ''' Disabling cross-thread checks lets code on other threads, such as ProgressChanged handlers,
    ''' update controls without an exception. After the help topic is set up, the printer list is
    ''' filled.
    ''' </summary>
    Private Sub frmSendLetters_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            CheckForIllegalCrossThreadCalls = False
            Me.Cursor = Cursors.WaitCursor
            HelpProvider1.HelpNamespace = System.AppDomain.CurrentDomain.BaseDirectory + WIC.Common.HelpIntegration.GetHelpPath(WIC.Common.HelpIntegration.MainExecutableEnum.Vendor, WIC.Common.HelpIntegration.MainExecutableModeEnum.Normal)
            HelpProvider1.SetHelpNavigator(Me, HelpNavigator.TopicId)
            HelpProvider1.SetHelpKeyword(Me, "960")
            InitializeInterface()
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub
#End Region

#Region " Textbox Events "
    ''' <summary>
    ''' Marks any keystroke that IsNumericCharacter rejects as handled, so that character never
    ''' reaches the starting-label box.
    ''' </summary>
    Private Sub txtStartingLabel_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtStartingLabel.KeyPress
        e.Handled = Not IsNumericCharacter(AscW(e.KeyChar))
    End Sub
#End Region

#End Region

End Class
