Imports System.Collections.Generic
Imports System.Drawing
Imports System.Globalization
Imports System.IO
Imports System.Text.RegularExpressions
Imports System.Xml

Namespace WIC.Common

    ''' <summary>
    ''' Hands out the message texts, report titles, icons and images that the windows and
    ''' business objects show. The texts are read once from ResourceManager.xml, embedded in this
    ''' assembly as WIC.Common.ResourceManager.xml, and are looked up by their message number (or
    ''' by a text key). Every member is Shared, so the class can be used through an instance
    ''' (New ResourceManager) or through the type name alike.
    ''' </summary>
    ''' <remarks>
    ''' Icons and images are not shipped: each one is a blank (transparent) placeholder of the
    ''' size asked for.
    ''' </remarks>
    Public Class ResourceManager

#Region "Constants"

        ''' <summary>Name of the embedded data file that holds the texts.</summary>
        Private Const DataResourceName As String = "WIC.Common.ResourceManager.xml"

        ''' <summary>Icon size, in pixels, when the caller asks for no particular size.</summary>
        Private Const DefaultIconSize As Integer = 32

        ''' <summary>Image size, in pixels, when the image name carries no size.</summary>
        Private Const DefaultImageSize As Integer = 16

        ' Message numbers named by the management console.
        Public Const CONFIRM_ROW_DELETE As Decimal = 10617D
        Public Const ERROR_MISSING_PERMISSION As Decimal = 5108D
        Public Const ERROR_MISSING_PERMISSION_TO_ As Decimal = 5109D
        Public Const ERROR_NO_DETAILS_FOR_SELECTED_ITEM As Decimal = 32008D
        Public Const ERROR_NO_N_FOUND_FOR_SELECTED_ITEM As Decimal = 32009D
        Public Const ERROR_NO_PERMISSION_TO_ As Decimal = 5109D
        Public Const ERROR_UNABLE_TO_DELETE_N_ENTRY As Decimal = 32010D

#End Region

#Region "Enumerations"

        ''' <summary>
        ''' Edit (validation) messages. Each value is the number of the message text; names that
        ''' mean the same message share its number.
        ''' </summary>
        Public Enum EditErrorMessagesTypeEnum
            AreYouSure = 10617
            BANKEX_TOPOST_PAIDAMTNOTMET = 30001
            BANKEX_TOPOST_PAIDDATENOTMET = 30002
            BANKEX_TOPOST_STAMPNUMNOTMETFORMAT = 30003
            BankExceptionHistorySearchNotFound = 30004
            CannotBeNegative = 30005
            CannotDeleteInUse = 10605
            ComboBoxRequiredMessage = 10122
            CommodityFileReferenceDataEditText_DataTypeError = 30006
            CompleteRangeRequired = 30007
            CONFIRM_RECALCULATE_PEERPRICE = 30008
            ConfirmDeleteMessage = 10617
            ConfirmDeleteMsg = 10559
            CorpParentInUseErrMsg = 30010
            CPANotLoaded = 30011
            DateCantBeInTheFuture = 30012
            DATEFROMNEEDED = 30013
            DATEINVALIDFUTUREDATE = 30012
            DateMustBeEnteredInFormatMMDDYYYY = 30014
            DateMustBeValid = 10503
            DatePassString = 30015
            DateRelationshipErrorEnum = 10012
            DateRequired = 10032
            DATETOINVALID = 30016
            DATETONEEDED = 30017
            DateValueString = 10503
            DedupControl = 30018
            DeleteOnCancel = 30019
            DeleteQuestion = 10617
            Em125DateBasedValidation = 30012
            EmailAddress = 30021
            EmailAddressFormatError = 30021
            EmailAddressIsInvalid = 30021
            EmptyRequiredControl = 10032
            EnterAllNumbers = 30022
            EnterValidEmailAddress = 30021
            EQO086 = 10202
            eServerError = 30051
            F1RequiredField = 10032
            FieldCannotBeEmpty = 10032
            FieldRequired = 10032
            FileImportExportConfigNotFound = 30023
            FirstDateMustBeBeforeSecond = 10012
            FoodCategoryRequired = 10122
            FoodItemRequired = 30024
            foodPrescriptionItemQtyRequired = 10032
            FormattingMsg = 30003
            FutureDate = 30012
            FutureDateNotPermitted = 30025
            General_GeneralNotUnique = 30026
            GeneralInstanceDoesNotExist = 30027
            GeneraReqBenefitDate = 10032
            GeneraReqBenefitNumber = 10032
            GeneraReqBenefitStatus = 10032
            GN_0015_ERRORMSG = 10032
            GN_0080_ERRORMSG = 30021
            GN_0201_ERRORMSG = 10202
            GN_0609_ERRORMSG = 10610
            GN_0618_ERRORMSG = 30025
            GridMustHaveOneSelection = 30028
            InUseCannotDelete = 10605
            InvalidDate = 10004
            InvalidDateRequired = 30029
            InvalidEmail = 30021
            InvalidFormat = 30021
            InvalidRxDateCRI = 30030
            InvalidSelection = 10041
            InvalidTimeFormat = 30031
            InvestigationResultNotFound = 30032
            IsFutureDate = 30033
            IsRequired = 10032
            M_61105_FromGreaterthanToDate = 10607
            M_61809_MaxSysdate = 10619
            MINSEARCHCRITERIANOTMET = 10687
            MissingPermission = 30034
            MSG0640 = 30035
            MustSelectFromComboBox = 10122
            NoCurrentDateEarlierThanToday = 30036
            NOFOODINSTRUMENTSFOUND = 5085
            NoRecordsMatchSearchCriteria = 10013
            Numeric = 10043
            PastEffectiveDate = 30037
            PCSI010 = 30021
            PEER_PRICE_RECALCULATED = 30038
            PhoneMustBeCompleted = 30039
            PpntWICCtgryNoMatchInAge = 30040
            PromptConfirmDelete = 10617
            ReasonCodeRequaired = 10508
            ReplaceExistingFoodPrescription = 30041
            ReqdField = 10032
            RequireAtLeastOneFoodItem = 30042
            Required = 10604
            RequiredDropDownField = 10122
            RequiredField = 10032
            RequiredFieldErrorMessage = 10032
            RequiredFieldInvalid = 10041
            RequiredFieldIsMissing = 10032
            RequiredFieldMissing = 10032
            RequiredFldErrorEnum = 10032
            RequiredText = 10032
            SEARCH_CRITERIA_NO_RESULTS = 10013
            SpecialRXEndDateLessThanStartDate = 10136
            SpecialRXStartDateLessThanToday = 10550
            UnableToLoadProcessConfiguration = 30043
            UniqueValue = 10375
            ValidatedComboBoxIsRequired = 10122
            ValueCannotBeAfterToday = 10554
            ValueCannotBeBeforeToday = 10549
            ValueCannotBeNull = 10032
            ValueMustBeAfterToday = 10602
            ValueMustBeBeforeToday = 30045
            ValueMustBeEntered = 10604
            ValueMustBeLengthOfN = 30046
            ValueNotFoundInReferenceTables = 30052
            ValueRequired = 30047
            VoidCB = 30048
            VoidConfirm = 30049
            VoidNotAllowed = 30050
            ZipCodeNotValidException = 10548
        End Enum

        ''' <summary>
        ''' Permission messages. Each value is the number of the message text; most of them are
        ''' the standard "You do not have permission to {0} {1}." message 5109.
        ''' </summary>
        Public Enum PermissionErrorMessagesTypeEnum
            AccessDeniedForAction = 5109
            AccessNoAgencyPrivilege = 5109
            BatchIssue = 31014
            CannotDoThis = 5109
            CurrentStaffMemberDoesNotHaveAnyActiveRoles = 31001
            Empty = 31015
            FeatureAccessDenied = 5109
            FormSecurityViolation = 113
            GeneralPermission = 5001
            GeneralPermissionRequiredToModify = 5109
            INSUFFICIENT_PERMISSION_TO_EXECUTE_ACTION = 5109
            InsufficientPermissionForTask = 5109
            InsufficientPrivilegesToAddObjectMsg = 5109
            LACK_EDIT_PERMISSION_ERR_MSG = 5109
            m_enumLocationErrorMsg = 31004
            m_enumSecurityErrorMsg = 113
            MissingFeaturePermission = 5109
            ModificationsToTheField = 5109
            NO_PERMISSIONS_FOUND = 31006
            NO_ROLES_ASSIGNED = 31007
            NoUserLocation = 31004
            ParticipantManagementDemographics = 31016
            PermissionDeniedString = 5109
            ScanningDocuments = 5001
            UnableToFindAssignedRoleForTodaysDate = 31009
            User_Did_Not_Profile_To_Clinic = 31010
            UserDoesNotHavePermissionToFeature = 5109
            UserDontHavePermissionToPlanningVisitType = 31011
            UserDontHavePermissionToPlanningVisitTypeForOccurence = 31012
            UserNotAuthorized = 31013
            TheUserDoesNotHaveAccessToThisApplication = 31004
        End Enum

        ''' <summary>Feature permission messages; values are message numbers.</summary>
        Public Enum PermissionErrorMessagesEnum
            BatchIssueReprint = 31022
            BatchIssueVoid = 31021
            UnauthorizedAccessToFeature = 31020
        End Enum

        ''' <summary>Kind of access named in a permission message.</summary>
        Public Enum AppTypeEnum
            View = 1
        End Enum

        ''' <summary>Message numbers named after their number (EB_nnnnn is message nnnnn).</summary>
        Public Enum MessageKeysEnum
            EB_10024 = 10024
            EB_10032 = 10032
            EB_10041 = 10041
            EB_10202 = 10202
        End Enum

        ''' <summary>Message numbers named after their number (Rnnnnn is message nnnnn).</summary>
        Public Enum GenericResource
            R10017 = 10017
            R10018 = 10018
            R10020 = 10020
            R10021 = 10021
            R10041 = 10041
            R5001 = 5001
            R5018 = 5018
            R5019 = 5019
            R5038 = 5038
            R5109 = 5109
        End Enum

        ''' <summary>Message numbers; WICIcon is an icon.</summary>
        Public Enum ResourceIDs
            ErrorApplicationDate = 10424
            ValidationFieldFormat = 10478
            ValidationRangeSelectMaxValue = 10469
            ValidationReqCode = 10032
            WICIcon = 1
        End Enum

        ''' <summary>Message numbers.</summary>
        Public Enum MessageIdEnum
            AreYouSureYouWantToDelete = 10379
            CustomMessage1 = 5001
            CustomMessage13 = 32011
            CustomMessage8 = 10032
            PermissionInsufficient = 5109
        End Enum

        ''' <summary>Message numbers; NaturalAccountsIcon is an icon.</summary>
        Public Enum ResourceIdEnum
            CannotDeleteNaturalAccountInUse = 32002
            CannotPerformRequestAccessDenied = 5001
            DeleteRequest = 10379
            NaturalAccountsIcon = 2
            SelectionIsRequired = 10447
        End Enum

        ''' <summary>Message numbers.</summary>
        Public Enum WicMsgIds
            GenRulReqControl = 10032
            ParMsgWicStReq = 10122
        End Enum

        ''' <summary>Message numbers.</summary>
        Public Enum ErrorCodes
            DELETE_CONFIRMATION_CONFIRM_DELETE = 10379
            EDUCATION_TOPIC_DELETE_NOT_ALLOWED = 32003
            EDUCATION_TOPIC_DELETED_OR_MODIFIED = 32004
            NO_PERMISSION = 5109
        End Enum

        ''' <summary>Message numbers. Both texts hold a {Control Label} placeholder.</summary>
        Public Enum StandardMessageEnum
            MustSelectAvalue = 10122
            ValueMustBeEntered = 10024
        End Enum

        ''' <summary>Message numbers.</summary>
        Public Enum eMessageTypes
            iComboItemNotSelectedErrorMessage = 10122
            iRequiredErrorMessage = 10032
            iStartingLabelPositionInAddressLabelsErrorMessage = 10165
        End Enum

        ''' <summary>Message numbers.</summary>
        Public Enum MessageKeys
            m_iViewPermissionError = 5109
        End Enum

        ''' <summary>Message numbers.</summary>
        Public Enum CommonWICError
            ControlLabelValueMustBeEntered = 10032
            InsufficientPermissionsForOperation = 5109
        End Enum

        ''' <summary>Message numbers.</summary>
        Public Enum MessageStatus
            Invalid_Permission = 5109
        End Enum

        ''' <summary>Message numbers of window captions.</summary>
        Public Enum TextResourcesEnum
            ActionDatesDlgCaption = 32005
        End Enum

        ''' <summary>Message numbers; Icon_Details is an icon.</summary>
        Public Enum WindowsResourceIDs
            Exception_UserDoesNotHaveAccessToScreen = 32006
            Icon_Details = 3
        End Enum

        ''' <summary>Message numbers.</summary>
        Public Enum ResourceMessageEnum
            ValueRequired = 10032
            DateRequired = 10032
            SelectionRequired = 10041
            DateOutBoundOfPeriodYear = 10395
            InputDebitCreditAmount = 10397
        End Enum

        ''' <summary>Message numbers of the complaint date checks.</summary>
        Public Enum GetText
            ErrorFutureDate = 10096
            ErrorMissingDate = 10032
            ErrorRetirement = 32007
        End Enum

        ''' <summary>
        ''' Icons, each shown as a blank placeholder. A size in the name (ClockAlt48,
        ''' WIC16x16) gives the placeholder that size.
        ''' </summary>
        Public Enum IconResourceLocatorTypeEnum
            Above50PercentVendorIcon = 1
            AddCorrectiveAction
            AddRemoveRole
            AddUpdate
            Appeal
            BANK_RECONCILIATION
            Benefit
            BlueDot
            BlueDot2
            BlueHeart
            Certification
            ChangePassword
            CheckBlack
            CheckGreen
            CheckGreen2
            CheckRed
            CivilMoneyPenalty
            Claim
            ClockAlt16
            ClockAlt48
            ClockAlt80
            Collection
            Common06
            Common07
            Common08
            Common11
            Common12
            Complaint
            ComplianceButton
            ComplianceBuy
            DefaultForm
            DESSERTGIFT
            DocumentImageScan
            DownIcon
            EBTFunctionIcon
            EditMenu
            EditStickyNote
            Email
            EthnicFood
            Event1
            Event10
            Event11
            Event12
            Event13
            Event14
            Event2
            Event3
            Event4
            Event5
            Event6
            Event7
            Event8
            Event9
            FALLBACK
            Fine
            FIPrintOptionsIcon
            FormIcon
            FormTitle
            frmMaintainZone
            GenericInformation
            GreenDot
            GreenDot2
            GreenHeart
            GreenHeart2
            GreenStar
            GreenStar2
            Home
            iActionDate
            IconArchivedClinics
            IconHcpFI
            IconLicenses
            IconLocationServiceAreas
            IconMessagesetupSecurity
            IconMIMETOClinicsEligibleForMIMETO
            IconMIMETOClinicToDownload
            IconMIMETOConfigureClinics
            IconMIMETOOverallMetrics
            IconMIMETORemoteMachines
            IconRoles
            IconServer
            IconUsers
            IconWicMgmtConsole
            icrltDataSynchronizationClient
            icrltFinancials
            icrltIncomeEligibility
            icrltLocal
            icrltManagementConsole
            icrltNonWicWomanList
            icrltParticipantList
            icrltReferenceUtil
            icrltReportGenerator
            icrltSystemOutputs
            icrltTools
            icrltVendorList
            icrltWicTray
            Identical
            Identical2
            Letter
            Lightning
            Lightning2
            List
            LoadGraphic
            LogoApplication
            Milkmoustache
            MILKSUBSTITUTE
            MIMETOIcon
            Miscellaneous
            NewVendorForm
            NutritionAssessmentFunctionIcon
            NVAStateSummary
            OrangeDot
            OrangeDot2
            OrangeHeart
            OrangeHeart2
            OrangeStar
            OrangeStar2
            OrganizationLocationProfile
            [parameter]
            Participant
            PeerGroupAssessment
            PeerGroupAssessmentIcon
            PotentialDuplicateParticipantsFuncIcon
            PrescribeFoods
            Prescription
            QFMapping_GIF
            QuantityLimit
            Radioactive
            Radioactive2
            Radioactive3
            Referral
            RefUtilConfDupePartCriteria
            RemoteMachine
            ReportManageVendorsByFveFiType
            Rescission
            ResolveComplaint
            RESOLVEEXCEPTION
            ScanADocumentForm
            ScannedDocument
            ScheduleAppealHearingDate
            ScheduleHearingDate
            SearchResult
            Settings
            SOVInCircleIcon
            TerminateStampIcon
            Termination
            UpIcon
            UserProfile
            Utilities
            Vendor
            VENDOR_ESETTINGS
            VendorAddOrUpdateCorrectiveActionPlan
            VendorApplicationIcon
            VendorClaims
            VendorForm
            VendorIcon
            VendorInfractionFormIcon
            VendorMain
            VendorPending
            VendorSanction
            VendorStampIssuance
            VIC
            Violation
            ViolationClassification
            Wholesaler
            WIC
            WIC16x16
            WICApplicationIcon
            WICIcon
            WICMgmtConsoleForm
            WICStaffingAssignmentsIcon
            X2Black
            X2Blue
            X2Gold
            X2Gray
            X2Green
            X2LightBlue
            X2Orange
            X2Pink
            X2Purple
            X2Red
            X2Silver
            X2Teal
            YellowDot
            YellowDot2
            YellowHeart
        End Enum

        ''' <summary>Application icons.</summary>
        Public Enum ApplicationIcons
            Wic = IconResourceLocatorTypeEnum.WIC
        End Enum

        ''' <summary>Icons.</summary>
        Public Enum eResources
            GenericIcon = IconResourceLocatorTypeEnum.GenericInformation
        End Enum

        ''' <summary>Icons.</summary>
        Public Enum IconEnum
            quabetec = IconResourceLocatorTypeEnum.WIC
        End Enum

        ''' <summary>Icons.</summary>
        Public Enum IconIdEnum
            ApplicationIcon = IconResourceLocatorTypeEnum.WICApplicationIcon
        End Enum

        ''' <summary>Icons.</summary>
        Public Enum IconType
            Vendor = IconResourceLocatorTypeEnum.Vendor
        End Enum

        ''' <summary>Icons.</summary>
        Public Enum ResourceIcons
            DeleteEdit = IconResourceLocatorTypeEnum.EditMenu
        End Enum

        ''' <summary>Icons.</summary>
        Public Enum WicClientIcons
            ParticipantIcon = IconResourceLocatorTypeEnum.Participant
        End Enum

        ''' <summary>
        ''' Icon sizes; the value is the width and height in pixels. Default keeps the size the
        ''' icon name gives, or 32.
        ''' </summary>
        Public Enum IconDimension
            [Default] = 0
            Small = 16
            Large = 32
            ToolStripIcon = 16
            Form = 32
            Size32 = 32
            ThirtyTwo = 32
            Icon16 = 16
            Icon32 = 32
            X16 = 16
            _16x16 = 16
        End Enum

        ''' <summary>
        ''' Images, each shown as a blank placeholder. A size in the name (..._32x32, ...20X20)
        ''' gives the placeholder that size; other images are 16 by 16.
        ''' </summary>
        Public Enum ImageResourceLocatorTypeEnum
            AccessLogFunc = 1
            Add
            AddGreenPlus
            AgencySetting
            ArrowFirst
            ArrowLast
            Certification
            Checkbox
            CheckboxSelected
            ClinicInformation
            DataSyncHistoryFunc
            EventLogFunc
            FilledFolder
            FilledNote
            FixedBackward
            FixedForward
            ImageServiceSites
            LocalUseQuestions
            MedicalClinicFunc
            MedicalProviderFunc
            OrganizationsFunc
            ParticipantCertificationFolder20X20
            PotentialDuplicateFunctionIcon_16x16
            PotentialDuplicateFunctionIcon_32x32
            ProgramFunc
            Recurrency
            Remove
        End Enum

        ''' <summary>16 by 16 images.</summary>
        Public Enum ImageList16
            FilledFolder = ImageResourceLocatorTypeEnum.FilledFolder
            FilledNote = ImageResourceLocatorTypeEnum.FilledNote
        End Enum

        ''' <summary>Empty: imported by name only.</summary>
        Public Enum ResourceIdentifier
            None = 0
        End Enum

#End Region

#Region "Nested classes"

        ''' <summary>Text placeholders that callers fill in themselves.</summary>
        Public NotInheritable Class KnownResourceTextToReplace
            Public Const ControlLabelText As String = "{Control Label}"

            Private Sub New()
            End Sub
        End Class

        ''' <summary>
        ''' What ResourceManager.Icons returns: indexed by an icon it gives the icon, and it
        ''' names a few icons of its own.
        ''' </summary>
        Public NotInheritable Class IconTable
            Public Const AddUpdate As IconResourceLocatorTypeEnum = IconResourceLocatorTypeEnum.AddUpdate
            Public Const EthnicFood As IconResourceLocatorTypeEnum = IconResourceLocatorTypeEnum.EthnicFood
            Public Const Miscellaneous As IconResourceLocatorTypeEnum = IconResourceLocatorTypeEnum.Miscellaneous

            Friend Sub New()
            End Sub

            Default Public ReadOnly Property Item(ByVal id As IconResourceLocatorTypeEnum) As Icon
                Get
                    Return GetIcon(id)
                End Get
            End Property
        End Class

        ''' <summary>
        ''' What ResourceManager.Images returns: indexed by an image it gives the image, and it
        ''' names a few images of its own.
        ''' </summary>
        Public NotInheritable Class ImageTable
            Public Const FixedForward As ImageResourceLocatorTypeEnum = ImageResourceLocatorTypeEnum.FixedForward
            Public Const FixedBackward As ImageResourceLocatorTypeEnum = ImageResourceLocatorTypeEnum.FixedBackward
            Public Const ArrowFirst As ImageResourceLocatorTypeEnum = ImageResourceLocatorTypeEnum.ArrowFirst
            Public Const ArrowLast As ImageResourceLocatorTypeEnum = ImageResourceLocatorTypeEnum.ArrowLast

            Friend Sub New()
            End Sub

            Default Public ReadOnly Property Item(ByVal id As ImageResourceLocatorTypeEnum) As Bitmap
                Get
                    Return GetImage(id)
                End Get
            End Property
        End Class

#End Region

#Region "Private Members"

        Private Shared ReadOnly mSyncRoot As New Object
        Private Shared mMessages As Dictionary(Of Decimal, String)
        Private Shared mKeyedMessages As Dictionary(Of String, String)
        Private Shared mReports As Dictionary(Of String, String())
        Private Shared ReadOnly mIcons As New IconTable
        Private Shared ReadOnly mImages As New ImageTable

#End Region

        Public Sub New()
        End Sub

#Region "Messages"

        ''' <summary>
        ''' Returns message MessageId with {0}, {1} ... replaced by args in order. A message
        ''' without {0} takes the first argument in place of its {Control Label}. A number with
        ''' no message gives a text that names the number.
        ''' </summary>
        Public Shared Function GetString(ByVal MessageId As Decimal, ByVal ParamArray args() As Object) As String
            Dim text As String = Nothing
            If Not Messages.TryGetValue(MessageId, text) Then
                Return String.Format(CultureInfo.InvariantCulture, "Message {0} is not available.", MessageId)
            End If
            Return FillArguments(text, args)
        End Function

        ''' <summary>Returns the message stored under a text key, filled like the numbered ones.</summary>
        Public Shared Function GetString(ByVal key As String, ByVal ParamArray args() As Object) As String
            Dim text As String = Nothing
            EnsureLoaded()
            If key Is Nothing OrElse Not mKeyedMessages.TryGetValue(key, text) Then
                Return String.Format(CultureInfo.InvariantCulture, "Message {0} is not available.", key)
            End If
            Return FillArguments(text, args)
        End Function

        ''' <summary>Returns the text of an edit (validation) message.</summary>
        Public Shared Function EditStrings(ByVal R As EditErrorMessagesTypeEnum) As String
            Return GetString(R)
        End Function

        ''' <summary>Returns the text of an edit (validation) message.</summary>
        Public Shared Function GetEditErrorMessage(ByVal R As EditErrorMessagesTypeEnum) As String
            Return GetString(R)
        End Function

        ''' <summary>Returns the text of a permission message.</summary>
        Public Shared Function PermissionStrings(ByVal R As PermissionErrorMessagesTypeEnum) As String
            Return GetString(R)
        End Function

        ''' <summary>
        ''' Throws a BusinessObjectException whose single broken rule (level Error) carries
        ''' message MessageId filled with args.
        ''' </summary>
        Public Shared Sub ThrowStandardMessage(ByVal MessageId As Decimal, ByVal ParamArray args() As Object)
            Dim rules As New DRALENIA.BPDS.Rules
            rules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, GetString(MessageId, args), "", "")
            Throw New DRALENIA.BPDS.BusinessObjectException(rules)
        End Sub

#End Region

#Region "Reports"

        ''' <summary>Returns the title of a report.</summary>
        Public Shared Function GetReportTitle(ByVal reportType As CrystalReportTypeEnum) As String
            Return GetReportText(reportType, 1)
        End Function

        ''' <summary>Returns the identifier printed on a report.</summary>
        Public Shared Function GetReportID(ByVal reportType As CrystalReportTypeEnum) As String
            Return GetReportText(reportType, 0)
        End Function

        ''' <summary>Returns the one-line description of a report.</summary>
        Public Shared Function GetReportDescription(ByVal reportType As CrystalReportTypeEnum) As String
            Return GetReportText(reportType, 2)
        End Function

        ''' <summary>
        ''' Reads field (0 id, 1 title, 2 description) of the report entry named by any name the
        ''' enumeration gives the value. Without an entry the id is that name and the title and
        ''' description are the name spelt out in words.
        ''' </summary>
        Private Shared Function GetReportText(ByVal reportType As CrystalReportTypeEnum, ByVal field As Integer) As String
            EnsureLoaded()
            Dim entry As String() = Nothing
            Dim firstName As String = Nothing
            For Each name As String In [Enum].GetNames(GetType(CrystalReportTypeEnum))
                If CInt([Enum].Parse(GetType(CrystalReportTypeEnum), name)) = CInt(reportType) Then
                    If firstName Is Nothing Then firstName = name
                    If mReports.TryGetValue(name, entry) Then Return entry(field)
                End If
            Next
            If firstName Is Nothing Then firstName = CInt(reportType).ToString(CultureInfo.InvariantCulture)
            If field = 0 Then Return firstName
            Return Regex.Replace(Regex.Replace(firstName, "^[A-Za-z]+_", ""), "([a-z])([A-Z])", "$1 $2")
        End Function

#End Region

#Region "Icons and images"

        ''' <summary>Icons indexed by IconResourceLocatorTypeEnum.</summary>
        Public Shared ReadOnly Property Icons() As IconTable
            Get
                Return mIcons
            End Get
        End Property

        ''' <summary>Images indexed by ImageResourceLocatorTypeEnum.</summary>
        Public Shared ReadOnly Property Images() As ImageTable
            Get
                Return mImages
            End Get
        End Property

        ''' <summary>
        ''' Returns icon id (an icon number or any icon enumeration value) as a blank placeholder
        ''' of the dimension asked, else of the size its name gives, else 32 by 32.
        ''' </summary>
        Public Shared Function GetIcon(ByVal id As Object, Optional ByVal dimension As IconDimension = IconDimension.Default) As Icon
            Dim size As Integer = CInt(dimension)
            If size <= 0 Then size = SizeFromName(id, DefaultIconSize)
            Return CreateBlankIcon(size)
        End Function

        ''' <summary>
        ''' Returns image id (an image number or any image enumeration value) as a blank
        ''' placeholder of the size its name gives, else 16 by 16.
        ''' </summary>
        Public Shared Function GetImage(ByVal id As Object) As Bitmap
            Dim size As Integer = SizeFromName(id, DefaultImageSize)
            Return New Bitmap(size, size)
        End Function

        ''' <summary>
        ''' Size given by an enumeration name: "NxN" anywhere, or a trailing 16, 20, 24, 32, 48,
        ''' 64 or 80. Numbers and other names give defaultSize.
        ''' </summary>
        Private Shared Function SizeFromName(ByVal id As Object, ByVal defaultSize As Integer) As Integer
            If Not TypeOf id Is [Enum] Then Return defaultSize
            Dim name As String = id.ToString()
            Dim match As Match = Regex.Match(name, "(\d+)[xX]\d+")
            If Not match.Success Then match = Regex.Match(name, "(16|20|24|32|48|64|80)$")
            If match.Success Then Return Integer.Parse(match.Groups(1).Value, CultureInfo.InvariantCulture)
            Return defaultSize
        End Function

        ''' <summary>
        ''' Builds a fully transparent icon of size by size pixels: an icon file with one 32-bit
        ''' image whose mask hides every pixel.
        ''' </summary>
        Private Shared Function CreateBlankIcon(ByVal size As Integer) As Icon
            Dim maskStride As Integer = ((size + 31) \ 32) * 4
            Dim pixelBytes As Integer = size * size * 4
            Dim maskBytes As Integer = maskStride * size
            Dim stream As New MemoryStream()
            Dim writer As New BinaryWriter(stream)
            ' Icon directory with one entry; a width or height of 256 is written as 0.
            writer.Write(CShort(0))
            writer.Write(CShort(1))
            writer.Write(CShort(1))
            writer.Write(CByte(size Mod 256))
            writer.Write(CByte(size Mod 256))
            writer.Write(CByte(0))
            writer.Write(CByte(0))
            writer.Write(CShort(1))
            writer.Write(CShort(32))
            writer.Write(40 + pixelBytes + maskBytes)
            writer.Write(22)
            ' Bitmap header: the height counts the colour rows and the mask rows.
            writer.Write(40)
            writer.Write(size)
            writer.Write(size * 2)
            writer.Write(CShort(1))
            writer.Write(CShort(32))
            writer.Write(0)
            writer.Write(pixelBytes + maskBytes)
            writer.Write(0)
            writer.Write(0)
            writer.Write(0)
            writer.Write(0)
            writer.Write(New Byte(pixelBytes - 1) {})
            Dim mask(maskBytes - 1) As Byte
            For i As Integer = 0 To mask.Length - 1
                mask(i) = &HFF
            Next
            writer.Write(mask)
            writer.Flush()
            stream.Position = 0
            Return New Icon(stream)
        End Function

#End Region

#Region "Data"

        ''' <summary>The numbered messages, read on first use.</summary>
        Private Shared ReadOnly Property Messages() As Dictionary(Of Decimal, String)
            Get
                EnsureLoaded()
                Return mMessages
            End Get
        End Property

        ''' <summary>
        ''' Fills {0}, {1} ... from args; when the text has no {0}, its {Control Label} (either
        ''' casing) takes the first argument.
        ''' </summary>
        Private Shared Function FillArguments(ByVal text As String, ByVal args() As Object) As String
            If args Is Nothing OrElse args.Length = 0 Then Return text
            Dim hasIndexedPlaceholder As Boolean = text.Contains("{0}")
            For i As Integer = 0 To args.Length - 1
                text = text.Replace("{" & i.ToString(CultureInfo.InvariantCulture) & "}", Convert.ToString(args(i), CultureInfo.CurrentCulture))
            Next
            If Not hasIndexedPlaceholder Then
                Dim first As String = Convert.ToString(args(0), CultureInfo.CurrentCulture)
                text = text.Replace("{Control Label}", first).Replace("{control label}", first)
            End If
            Return text
        End Function

        ''' <summary>
        ''' Reads the embedded data file once. Without it every message gives its
        ''' "not available" text and the reports their spelt-out names.
        ''' </summary>
        Private Shared Sub EnsureLoaded()
            SyncLock mSyncRoot
                If mMessages IsNot Nothing Then Return
                Dim messages As New Dictionary(Of Decimal, String)
                Dim keyedMessages As New Dictionary(Of String, String)(StringComparer.Ordinal)
                Dim reports As New Dictionary(Of String, String())(StringComparer.Ordinal)
                Dim data As Stream = GetType(ResourceManager).Assembly.GetManifestResourceStream(DataResourceName)
                If data IsNot Nothing Then
                    Using data
                        Dim document As New XmlDocument()
                        document.Load(data)
                        For Each node As XmlElement In document.SelectNodes("/Resources/Messages/Message")
                            If node.HasAttribute("Id") Then
                                messages(Decimal.Parse(node.GetAttribute("Id"), CultureInfo.InvariantCulture)) = node.InnerText
                            ElseIf node.HasAttribute("Key") Then
                                keyedMessages(node.GetAttribute("Key")) = node.InnerText
                            End If
                        Next
                        For Each node As XmlElement In document.SelectNodes("/Resources/Reports/Report")
                            reports(node.GetAttribute("Type")) = New String() {node.GetAttribute("Id"), node.GetAttribute("Title"), node.GetAttribute("Description")}
                        Next
                    End Using
                End If
                mKeyedMessages = keyedMessages
                mReports = reports
                mMessages = messages
            End SyncLock
        End Sub

#End Region

    End Class

End Namespace
