' Collects the program's coded values in one class: true enumerations for numeric choices, and
' nested classes of string or integer constants for codes stored as text. Several enumerations
' give two names to one value, and one constant class gives two names to one code, so a stored
' value cannot always be turned back into a single name. The nested classes declared with Public
' Shared fields hold ordinary variables, not constants, so their values can be reassigned at run
' time and cannot appear where VB requires a constant expression.
Namespace WIC.Common
    ''' <summary>
    ''' Contains only nested types and has no members of its own.
    ''' </summary>
    Public Class Enums

        ''' <summary>
        ''' Values start at zero, so an uninitialised PackageSize is Full.
        ''' </summary>
        Public Enum PackageSize
            Full = 0
            ThreeFourth = 1
            Half = 2
            Quarter = 3
        End Enum

        ''' <summary>
        ''' Zero is Checks, the value an uninitialised field holds.
        ''' </summary>
        Public Enum IssuanceType
            Checks = 0
            Vouchers = 1
            DirectDistribution = 2
            EBT = 3
        End Enum

        Public Enum MidCertificationFilterMode
            All = 0
            Scheduled = 1
            Completed = 2
            Missed = 3
            ''' <summary>
            ''' Due is an alias of Scheduled; both equal 1, and ToString on that value may return
            ''' either name.
            ''' </summary>
            Due = Scheduled
        End Enum

        Public Enum BankExceptionActionID
            Edit = 1
            ''' <summary>
            ''' Each past-tense name is an alias of the action before it, so Edit and
            ''' Modified_from_Bank_Form, Post and Posted, and Swap and Swapped compare equal.
            ''' </summary>
            Modified_from_Bank_Form = Edit
            Post = 2
            Posted = Post
            Swap = 3
            Swapped = Swap
        End Enum

        ''' <summary>
        ''' BatchProcessing shares 1 with BankExceptions, and the underscored names share 3 and 4
        ''' with EBTMAR and EBTReconciliation.
        ''' </summary>
        Public Enum NotificationProcessTypes
            BankExceptions = 1
            BatchProcessing = BankExceptions
            BatchFile = 2
            EBTMAR = 3
            EBTReconciliation = 4
            EBT_MAR = EBTMAR
            EBT_RECONCILIATION = EBTReconciliation
        End Enum

        ''' <summary>
        ''' Zero is NoAdjustment, the value a new variable starts with.
        ''' </summary>
        Public Enum ProrationRule
            NoAdjustment = 0
            RoundUpToMinimum = 1
            RoundDownToZero = 2
        End Enum

        Public Class ModificationFlag
            ''' <summary>
            ''' Fresh is a single space, so a value that has been trimmed never matches it.
            ''' </summary>
            Public Const Fresh As String = " "
            Public Const Insert As String = "I"
            Public Const Update As String = "U"
            Public Const Delete As String = "D"
        End Class

        Public Class BreastfeedingAmt
            Public Const Fully As String = "1"
            Public Const PartiallyLessThanMax As String = "2"
            ''' <summary>
            ''' NotApplicable and NonBreastFeeding are both "4", so a stored "4" cannot tell them
            ''' apart, and a Select Case enters whichever branch lists it first.
            ''' </summary>
            Public Const NotApplicable As String = "4"
            Public Const NonBreastFeeding As String = "4"
            Public Const PartiallyMoreThanMax As String = "5"

        End Class

        Public Class WicStatusCode
            ''' <summary>
            ''' Shared fields rather than constants; assigning to one changes the code for every
            ''' user in the process.
            ''' </summary>
            Public Shared Pregnant As String = "P"
            Public Shared BreastFeeding As String = "B"
            Public Shared Child As String = "C"
            Public Shared Infant As String = "I"
            Public Shared NonBreastFeeding As String = "N"
        End Class

        Public Class WicStatusCodeText
            ''' <summary>
            ''' Display text in the same member order as WicStatusCode, so each code and its label
            ''' share a member name.
            ''' </summary>
            Public Shared Pregnant As String = "Pregnant"
            Public Shared BreastFeeding As String = "Breastfeeding"
            Public Shared Child As String = "Child"
            Public Shared Infant As String = "Infant"
            Public Shared NonBreastFeeding As String = "Non-Breastfeeding"
        End Class

        Public Class FormulaTypeEnum
            Public Shared ContactFlag As String = "C"
            Public Shared NonContactFlag As String = "N"
            Public Shared SpecialFlag As String = "S"
        End Class

        Public Class GenderCode
            Public Shared Male As String = "M"
            Public Shared Female As String = "F"
        End Class

        Public Class FoodItemDistribution
            Public Shared RoundAlt As String = "A"
            Public Shared EvenDist As String = "E"
            Public Shared RoundFl As String = "F"
        End Class

        Public Class BaseFoodCategory
            ''' <summary>
            ''' Single letters from "A" to "O", one per category.
            ''' </summary>
            Public Shared Formula As String = "A"
            Public Shared Milk As String = "B"
            Public Shared Beans As String = "C"
            Public Shared Eggs As String = "D"
            Public Shared Cheese As String = "E"
            Public Shared Juice As String = "F"
            Public Shared Cereal As String = "G"
            Public Shared Vegetables As String = "H"
            Public Shared InfantCereal As String = "I"
            Public Shared Fish As String = "J"
            Public Shared InfantJuice As String = "K"
            Public Shared CashValue As String = "L"
            Public Shared InfantFruitAndVeg As String = "M"
            Public Shared WholeGrains As String = "N"
            Public Shared InfantMeat As String = "O"
            ''' <summary>
            ''' Two-character values, equal to Milk followed by Cheese and to CashValue followed by
            ''' InfantFruitAndVeg, so they never equal any of the single-letter codes.
            ''' </summary>
            Public Shared MilkProducts As String = "BE"
            Public Shared CVBIFnV As String = "LM"


        End Class

        Public Class DistRule
            Public Shared Rule1 As String = "1"
            Public Shared Rule2 As String = "2"
            Public Shared Rule3 As String = "3"
            Public Shared Rule4 As String = "4"
        End Class

        Public Class LinkageType
            'this linkage is used if these condtion apply: subCategoryA and Quantity only.    
            Public Shared TypeOR As String = "O"
            'this linkage is used when subCategoryA, subCategoryB and Quantity    
            Public Shared TypeAlt As String = "L"
        End Class


        Public Class FoodInstrumentItmDtlTransactionType

            ''' <summary>
            ''' Text digits "1" to "6" identifying the kind of transaction.
            ''' </summary>
            Public Const Issuance As String = "1"
            Public Const ReplaceItem As String = "2"
            Public Const VoidItem As String = "3"
            Public Const ReturnItem As String = "4"
            Public Const Expired As String = "5"
            Public Const RedeemedServiceSiteItem As String = "6"

        End Class

        ''' <summary>
        ''' Single-letter delivery codes; DeliverySystemType.EBT is "E" while IssuanceType.EBT is 3,
        ''' and neither converts into the other.
        ''' </summary>
        Public Class DeliverySystemType
            Public Shared Check As String = "C"
            Public Shared EBT As String = "E"
            Public Shared DirectShipment As String = "S"
            Public Shared DirectDistribution As String = "D"
            Public Shared Voucher As String = "V"
        End Class

        Public Class ShipTo
            Public Shared Participant As String = "P"
            Public Shared Clinic As String = "C"
            Public Shared InStock As String = "I"
        End Class

        ''' <summary>
        ''' Integer fields with gaps, for example no field exists for 1, 4, 10, 16, 18 to 20 or 22
        ''' to 28, so this class cannot be used to list every reason value.
        ''' </summary>
        Public Class BankExceptionReason
            'these are only valid against not paid exceptions (0 or 1)
            Public Shared None As Integer = 0
            '2 thru '18 are only valid if unpaid only
            Public Shared NoSerialNum As Integer = 2
            Public Shared NoProgramCode As Integer = 3
            Public Shared Paid_NoPaidAmt As Integer = 5
            Public Shared Paid_NoPaidDate As Integer = 6
            Public Shared Paid_NoStampNum As Integer = 7
            Public Shared Paid_HasRejectCode As Integer = 8
            Public Shared Reject_HasPaidAmt As Integer = 9
            Public Shared Reject_NoRejectCode As Integer = 11
            Public Shared Reject_InvRejectDate As Integer = 12
            Public Shared InvVendorID As Integer = 13
            Public Shared InvStampNum As Integer = 14
            Public Shared FoodInstAlreadyPaid As Integer = 15
            Public Shared RejectAlreadyExists As Integer = 17
            Public Shared WicPaymentForSrFarMkt As Integer = 21
            Public Shared PaidWithoutIssuance As Integer = 29
            Public Shared Paid_HasBeenVoided As Integer = 30
            Public Shared DirectShippedFoodInst As Integer = 31
            Public Shared ManuallyUnposted As Integer = 99
        End Class

        Public Class BankRejectionReason
            ''' <summary>
            ''' Single-letter Consts, which unlike the Shared fields elsewhere here can be used in
            ''' constant expressions.
            ''' </summary>
            Public Const MISSINGDOLLARAMOUNT As String = "B"
            Public Const OVERMAXIMUMAMOUNT As String = "C"
            Public Const PREVIOUSLYPRESENTED As String = "D"
            Public Const ENCODINGERROR As String = "E"
            Public Const FVVEXCEEDSPRICINGMAX As String = "F"
            Public Const MissingVendorStamp As String = "G"
            Public Const ALTEREDDEFACED As String = "L"
            Public Const MISSINGDATES As String = "M"
            Public Const STALEDATED As String = "O"
            Public Const MISSINGSIGNATURE As String = "S"
            Public Const IllegibleVendorStamp As String = "V"
            Public Const InvalidVendorStamp As String = "X"
            Public Const STOPPAYMENT As String = "Y"
        End Class

        ' Represents the possible value for CertStepTypeCode
        Public Class CertStepType
            ''' <summary>
            ''' Step codes are the text "1" to "15", so they sort as text, with "10" before "2", and
            ''' must be compared as strings, not numbers.
            ''' </summary>
            Public Shared Demographics As String = "1"
            Public Shared IncomeContact As String = "2"
            Public Shared HealthInfo As String = "3"
            Public Shared HeightWeight As String = "4"
            Public Shared BloodWork As String = "5"
            Public Shared Immunization As String = "6"
            Public Shared NutritionAssessment As String = "7"
            Public Shared RiskFactors As String = "8"
            Public Shared ReferralsOtherPrograms As String = "9"
            Public Shared NutritionEducation As String = "10"
            Public Shared FoodPrescription As String = "11"
            Public Shared SOAPNotes As String = "12"
            Public Shared EBTHouseholdDemographics As String = "13"
            Public Shared CPAFollowUp As String = "14"
            Public Shared IssueChecks As String = "15"
        End Class

        Public Class CGSMode
            Public Shared Certification As String = "C"
            Public Shared MidCertificationAssessment As String = "M"
        End Class

        Public Class MidCertificationUpdateMode
            Public Shared StartDate As String = "S"
            Public Shared CompletedDate As String = "C"
            Public Shared Remove As String = "R"
            Public Shared Delete As String = "D"

        End Class

        Public Class VoidReason
            ''' <summary>
            ''' Codes run from "0" to "9" and then "A", so every code stays one character long.
            ''' </summary>
            Public Const Alignment As String = "0"
            Public Const DamagedFoodInstrumentStock_NotPrinted As String = "1"
            Public Const DamagedFoodInstrument_Printed As String = "2"
            Public Const FoodPrescriptionChange As String = "3"
            Public Const MovingOutofState As String = "4"
            Public Const ParticipantReturned As String = "5"
            Public Const ParticipantTerminated As String = "6"
            Public Const PrintedinError As String = "7"
            Public Const CustodyChange As String = "8"
            Public Const ComplianceBuyVoid As String = "9"
            Public Const ChangeHousehold_EBTOnly As String = "A"
        End Class

        Public Class UseCodeRequired
            ''' <summary>
            ''' Three-letter codes, unlike the single characters used by most other classes here.
            ''' </summary>
            Public Const Never As String = "NVR"
            Public Const DuringaCertificationAttempt As String = "CGS"
            Public Const Always As String = "AWS"
        End Class

        Public Class ApplicationAreaCode
            ''' <summary>
            ''' Text codes "1" to "19", with the same text ordering as CertStepType; the two sets
            ''' reuse digits for different areas (for example "4" is HeightWeight in one and
            ''' NutritionAssessment in the other), so a code means something only together with its
            ''' class.
            ''' </summary>
            Public Const Demographics As String = "1"
            Public Const HeightWeight As String = "2"
            Public Const BloodWork As String = "3"
            Public Const NutritionAssessment As String = "4"
            Public Const NutritionAssessment2 As String = "5"
            Public Const RiskFactors As String = "6"
            Public Const FoodPrescription As String = "7"
            Public Const NutritionEducation As String = "8"
            Public Const BenefitsHistory As String = "9"
            Public Const Immunizations As String = "10"
            Public Const Referrals As String = "11"
            Public Const InfantChildHealthInformation As String = "12"
            Public Const WomanHealthInformation As String = "13"
            Public Const IncomeHistory As String = "14"
            Public Const Appointments As String = "15"
            Public Const Certification As String = "16"
            Public Const VerificationofCertification As String = "17"
            Public Const CertificationGuidedScript As String = "18"
            Public Const MidcertificationAssessment As String = "19"

        End Class

        ''' <summary>
        ''' Language codes stored as text (Language1Code, LanguagePreferenceCode); 99 is the code the
        ''' compliance-buy wizard gives its placeholder household.
        ''' </summary>
        Public Enum LanguageCode
            ''' <summary>
            ''' The leading underscore makes a legal identifier; CInt gives 99, whose text "99"
            ''' matches the stored code, while ToString on the member gives "_99".
            ''' </summary>
            _99 = 99
        End Enum

    End Class
End Namespace
