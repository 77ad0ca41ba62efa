' Exposes state-configurable settings as typed shared functions, each reading one rule through
' GetBusinessRule with a BusinessRulesTypeEnum member and converting that rule's Value. Yes/no
' flags go through ConvertStringToBoolean, numeric limits and defaults through CInt, and codes and
' identifiers come back as text. Nothing is stored in this class part between calls, so every
' function does its own lookup and conversion. Lookup and conversion failures are rethrown to the
' caller rather than replaced by a default. The one exception is the default-package functions,
' which map an empty value to 0. Option Strict Off permits the implicit conversions used here,
' such as storing ConvertStringToBoolean's result in a String variable.
Option Strict Off
Option Explicit On

Imports System.Data.SqlClient
Imports System.Data.SqlTypes
Imports WIC.Database.SQLServer
Imports WIC.Database

Partial Public Class BusinessRules

#Region "StateBusinessRules"

#Region " Banking "

    ''' <summary>
    ''' Determine if checks should be exported to the (Banking)
    ''' stamp file.
    ''' </summary>
    ''' <returns>True - Export, False - Do not export</returns>
    Public Shared Function BankingStampFileExport() As Boolean
        Dim br As StateBusinessRule

        Try
            ' The rule is fetched on every call rather than kept in a field, so this function has
            ' no state of its own and the enum member alone selects the setting.
            br = GetBusinessRule(BusinessRulesTypeEnum.brtBankingStampFileExport)

            ' ConvertStringToBoolean decides how the stored text maps to True or False. The result
            ' is returned from inside the Try, and the Finally block still runs before control
            ' leaves.
            Return ConvertStringToBoolean(br.Value)
        Catch ex As Exception
            ' Rethrowing means a failed lookup or conversion reaches the caller as an exception
            ' instead of being read as False. Every function in this file uses this same
            ' catch-and-rethrow shape.
            Throw ex
        Finally
            ' Clearing the local reference does not affect the value already being returned. The
            ' same clean-up closes each function below.
            br = Nothing
        End Try
    End Function


    ''' <summary>
    ''' Determine if checks should be exported to the (Banking)
    ''' vendor file.
    ''' </summary>
    ''' <returns>True - Export, False - Do not export</returns>
    Public Shared Function BankingVendorFileExport() As Boolean
        Dim br As StateBusinessRule

        Try
            ' Reads brtBankingVendorFileExport. This is a separate rule from the
            ' brtVendorFileExport flag read by VenFileExport, so the two can disagree.
            br = GetBusinessRule(BusinessRulesTypeEnum.brtBankingVendorFileExport)

            Return ConvertStringToBoolean(br.Value)
        Catch ex As Exception
            Throw ex
        Finally
            br = Nothing
        End Try
    End Function

    ''' <summary>
    ''' Determine if checks should be exported to the (Banking)
    ''' issuance file.
    ''' </summary>
    ''' <returns>True - Export, False - Do not export</returns>
    Public Shared Function BankingIssuanceFileExport() As Boolean
        Dim br As StateBusinessRule

        Try
            ' Reads the issuance-file rule. The Boolean returned is exactly what
            ' ConvertStringToBoolean yields for its text.
            br = GetBusinessRule(BusinessRulesTypeEnum.brtBankingIssuanceFileExport)

            Return ConvertStringToBoolean(br.Value)
        Catch ex As Exception
            Throw ex
        Finally
            br = Nothing
        End Try
    End Function

    ''' <summary>
    ''' Determine if checks should be exported to the stop pay file.
    ''' </summary>
    ''' <returns>True - Export, False - Do not export</returns>
    Public Shared Function BankStopPayFileExport() As Boolean
        Dim br As StateBusinessRule

        Try
            ' The function name begins with Bank, but the enum member is
            ' brtBankingStopPayFileExport. Search by the enum member when tracing where this
            ' setting comes from.
            br = GetBusinessRule(BusinessRulesTypeEnum.brtBankingStopPayFileExport)

            Return ConvertStringToBoolean(br.Value)
        Catch ex As Exception
            Throw ex
        Finally
            br = Nothing
        End Try
    End Function

    ''' <summary>
    ''' Returns if checks should be exported to vendor file.
    ''' </summary>
    ''' <returns>True - Export, False - Do not export</returns>
    Public Shared Function VenFileExport() As Boolean
        Dim br As StateBusinessRule

        Try
            ' Reads brtVendorFileExport, which is distinct from the banking vendor rule read by
            ' BankingVendorFileExport.
            br = GetBusinessRule(BusinessRulesTypeEnum.brtVendorFileExport)

            Return ConvertStringToBoolean(br.Value)
        Catch ex As Exception
            Throw ex
        Finally
            br = Nothing
        End Try
    End Function

    ''' <summary>
    ''' Returns if external dual participation file is to be exported.
    ''' </summary>
    ''' <returns>True - Export, False - Do not export</returns>
    Public Shared Function ExternalDualParticipationFileExport() As Boolean
        Dim br As StateBusinessRule

        Try
            ' Flag for the external dual participation export, converted the same way as the
            ' banking export flags.
            br = GetBusinessRule(BusinessRulesTypeEnum.brtExtDualParticipation)

            Return ConvertStringToBoolean(br.Value)
        Catch ex As Exception
            Throw ex
        Finally
            br = Nothing
        End Try
    End Function

    ''' <summary>
    ''' Returns if clerk should be able to run Vendor Processes.
    ''' </summary>
    ''' <returns>True - Create Vendor, False - Do not create vendor</returns>
    Public Shared Function RunVendorProcesses() As Boolean
        Dim br As StateBusinessRule

        Try
            ' The returns text speaks of creating a vendor, but the value is simply the converted
            ' brtRunVendorProcesses flag.
            br = GetBusinessRule(BusinessRulesTypeEnum.brtRunVendorProcesses)

            Return ConvertStringToBoolean(br.Value)
        Catch ex As Exception
            Throw ex
        Finally
            br = Nothing
        End Try
    End Function

    ''' <summary>
    ''' Returns if vendor process has to re-run when vendor end date is removed.
    ''' </summary>
    ''' <returns>True - Create Vendor, False - Do not create vendor</returns>
    Public Shared Function ReInstateVendorProcess() As Boolean
        Dim br As StateBusinessRule

        Try
            ' Reads brtReInstateVendorProcess. The caller decides what re-running means; this
            ' function only reports the flag.
            br = GetBusinessRule(BusinessRulesTypeEnum.brtReInstateVendorProcess)

            Return ConvertStringToBoolean(br.Value)
        Catch ex As Exception
            Throw ex
        Finally
            br = Nothing
        End Try
    End Function

    ''' <summary>
    ''' Retrieve state code for banking records
    ''' </summary>
    ''' <returns>character</returns>
    Public Shared Function GetBankingStateCode() As String
        Dim br As StateBusinessRule

        Try
            ' The state code is not converted to a number or a Boolean.
            br = GetBusinessRule(BusinessRulesTypeEnum.brtBankingStateCode)

            ' Returned as text with no trimming or length check, so any padding stored in the rule
            ' reaches the caller. A Nothing value fails at the ToString call, and the Catch
            ' rethrows that failure.
            Return br.Value.ToString
        Catch ex As Exception
            Throw ex
        Finally
            br = Nothing
        End Try

    End Function

    ''' <summary>
    ''' Determine if bank exceptions should be reprocessed every time the bank cycle runs.
    ''' For states that do not want to create new Bank Exception rules each time a check is
    ''' redeemed they can set this option to true. All bank exceptions in the system will run
    ''' against all checks input during the bank cycle when this is set to true.
    ''' </summary>
    ''' <returns>True - Re-Apply, False - Do not re-apply</returns>
    Public Shared Function ReApplyBankException() As Boolean
        Dim br As StateBusinessRule

        Try
            ' Reads brtReApplyBankExceptions and converts it like the other flags.
            br = GetBusinessRule(BusinessRulesTypeEnum.brtReApplyBankExceptions)

            Return ConvertStringToBoolean(br.Value)
        Catch ex As Exception
            Throw ex
        Finally
            br = Nothing
        End Try
    End Function

#End Region

#Region " Quarter Package AgreementSigned "
    ''' <summary>
    ''' Minimum number of contacts, read from brtMinimumNumberOfContacts as an Integer.
    ''' </summary>
    Public Shared Function GetMinimumEducationContactsCount() As Integer
        Dim br As StateBusinessRule

        Dim minimumContactsCount As Integer
        Dim getMinimumEducationContactsCountReturn As Integer

        Try
            br = GetBusinessRule(BusinessRulesTypeEnum.brtMinimumNumberOfContacts)
            ' CInt converts the text, so "3" gives 3. Empty or non-numeric text raises
            ' InvalidCastException, which the Catch rethrows instead of letting the return
            ' variable's initial 0 through.
            minimumContactsCount = CInt(br.Value)
            getMinimumEducationContactsCountReturn = minimumContactsCount
        Catch ex As Exception
            Throw ex
        Finally
            br = Nothing
        End Try
        ' This is reached only when the Try completed, so the value returned is always the
        ' converted rule and never the variable's default of 0.
        Return getMinimumEducationContactsCountReturn
    End Function

#Region " Maximum Days for Packages "
    ''' <summary>
    ''' Each participant category has separate quarter, half and three-quarter day limits, and each
    ''' is read from its own rule through this same CInt pattern.
    ''' </summary>
    Public Shared Function GetMaxDaysQuarterPackageForChild() As Integer
        Dim br As StateBusinessRule

        Dim maxDaysQuarterPackageForChild As Integer
        Dim maxDaysQuarterPackageForChildReturn As Integer

        Try
            br = GetBusinessRule(BusinessRulesTypeEnum.brtMaxDaysQuarterPackageChild)
            ' CInt rounds fractional text to the nearest integer, with halves going to the even
            ' number. So "7.5" gives 8, "6.5" gives 6, and whole text such as "30" gives 30.
            maxDaysQuarterPackageForChild = CInt(br.Value)
            maxDaysQuarterPackageForChildReturn = maxDaysQuarterPackageForChild
        Catch ex As Exception
            Throw ex
        Finally
            br = Nothing
        End Try
        Return maxDaysQuarterPackageForChildReturn
    End Function

    ''' <summary>
    ''' Half-package day limit for children, read from brtMaxDaysHalfPackageChild.
    ''' </summary>
    Public Shared Function GetMaxDaysHalfPackageForChild() As Integer
        Dim br As StateBusinessRule

        Dim maxDaysHalfPackageForChild As Integer
        Dim maxDaysHalfPackageForChildReturn As Integer

        Try
            ' This rule is independent of the quarter and three-quarter rules, so nothing here
            ' orders the three limits relative to each other.
            br = GetBusinessRule(BusinessRulesTypeEnum.brtMaxDaysHalfPackageChild)
            maxDaysHalfPackageForChild = CInt(br.Value)
            maxDaysHalfPackageForChildReturn = maxDaysHalfPackageForChild
        Catch ex As Exception
            Throw ex
        Finally
            br = Nothing
        End Try
        Return maxDaysHalfPackageForChildReturn
    End Function

    ''' <summary>
    ''' Three-quarter package day limit for children.
    ''' </summary>
    Public Shared Function GetMaxDaysThreeQuarterPackageForChild() As Integer
        Dim br As StateBusinessRule

        Dim maxDaysThreeQuarterPackagefForChild As Integer
        Dim maxDaysThreeQuarterPackagefForChildReturn As Integer

        Try
            ' An invalid value fails here and propagates; no fallback to another package size is
            ' attempted.
            br = GetBusinessRule(BusinessRulesTypeEnum.brtMaxDaysThreeQuarterPackageChild)
            maxDaysThreeQuarterPackagefForChild = CInt(br.Value)
            maxDaysThreeQuarterPackagefForChildReturn = maxDaysThreeQuarterPackagefForChild
        Catch ex As Exception
            Throw ex
        Finally
            br = Nothing
        End Try
        Return maxDaysThreeQuarterPackagefForChildReturn
    End Function

    ''' <summary>
    ''' Quarter-package day limit for the breastfeeding category.
    ''' </summary>
    Public Shared Function GetMaxDaysQuarterPackageForBreastfeeding() As Integer
        Dim br As StateBusinessRule

        Dim maxDaysQuarterPackageForBreastfeeding As Integer
        Dim maxDaysQuarterPackageForBreastfeedingReturn As Integer

        Try
            ' Same lookup-then-CInt steps as the child limits, keyed by
            ' brtMaxDaysQuarterPackageBreastfeeding.
            br = GetBusinessRule(BusinessRulesTypeEnum.brtMaxDaysQuarterPackageBreastfeeding)
            maxDaysQuarterPackageForBreastfeeding = CInt(br.Value)
            maxDaysQuarterPackageForBreastfeedingReturn = maxDaysQuarterPackageForBreastfeeding
        Catch ex As Exception
            Throw ex
        Finally
            br = Nothing
        End Try
        Return maxDaysQuarterPackageForBreastfeedingReturn
    End Function

    ''' <summary>
    ''' Half-package day limit for the breastfeeding category.
    ''' </summary>
    Public Shared Function GetMaxDaysHalfPackageForBreastfeeding() As Integer
        Dim br As StateBusinessRule

        Dim maxDaysHalfPackageForBreastfeeding As Integer
        Dim maxDaysHalfPackageForBreastfeedingReturn As Integer

        Try
            ' A missing or empty value is not defaulted here. CInt throws on it, unlike the
            ' default-package functions further down.
            br = GetBusinessRule(BusinessRulesTypeEnum.brtMaxDaysHalfPackageBreastfeeding)
            maxDaysHalfPackageForBreastfeeding = CInt(br.Value)
            maxDaysHalfPackageForBreastfeedingReturn = maxDaysHalfPackageForBreastfeeding
        Catch ex As Exception
            Throw ex
        Finally
            br = Nothing
        End Try
        Return maxDaysHalfPackageForBreastfeedingReturn
    End Function

    ''' <summary>
    ''' Three-quarter package day limit for the breastfeeding category.
    ''' </summary>
    Public Shared Function GetMaxDaysThreeQuarterPackageForBreastfeeding() As Integer
        Dim br As StateBusinessRule

        Dim maxDaysThreeQuarterPackageForBreastfeeding As Integer
        Dim maxDaysThreeQuarterPackageForBreastfeedingReturn As Integer

        Try
            br = GetBusinessRule(BusinessRulesTypeEnum.brtMaxDaysThreeQuarterPackageBreastfeeding)
            maxDaysThreeQuarterPackageForBreastfeeding = CInt(br.Value)
            maxDaysThreeQuarterPackageForBreastfeedingReturn = maxDaysThreeQuarterPackageForBreastfeeding
        Catch ex As Exception
            Throw ex
        Finally
            br = Nothing
        End Try
        Return maxDaysThreeQuarterPackageForBreastfeedingReturn
    End Function

    ''' <summary>
    ''' Quarter-package day limit for the pregnant category.
    ''' </summary>
    Public Shared Function GetMaxDaysQuarterPackageForPregnant() As Integer
        Dim br As StateBusinessRule

        Dim maxDaysQuarterPackageForPregnant As Integer
        Dim maxDaysQuarterPackageForPregnantReturn As Integer

        Try
            ' The pregnant limits use their own three enum members, mirroring the child and
            ' breastfeeding sets.
            br = GetBusinessRule(BusinessRulesTypeEnum.brtMaxDaysQuarterPackagePregnant)
            maxDaysQuarterPackageForPregnant = CInt(br.Value)
            maxDaysQuarterPackageForPregnantReturn = maxDaysQuarterPackageForPregnant
        Catch ex As Exception
            Throw ex
        Finally
            br = Nothing
        End Try
        Return maxDaysQuarterPackageForPregnantReturn
    End Function

    ''' <summary>
    ''' Half-package day limit for the pregnant category.
    ''' </summary>
    Public Shared Function GetMaxDaysHalfPackageForPregnant() As Integer
        Dim br As StateBusinessRule

        Dim maxDaysHalfPackageForPregnant As Integer
        Dim maxDaysHalfPackageForPregnantReturn As Integer

        Try
            br = GetBusinessRule(BusinessRulesTypeEnum.brtMaxDaysHalfPackagePregnant)
            maxDaysHalfPackageForPregnant = CInt(br.Value)
            maxDaysHalfPackageForPregnantReturn = maxDaysHalfPackageForPregnant
        Catch ex As Exception
            Throw ex
        Finally
            br = Nothing
        End Try
        Return maxDaysHalfPackageForPregnantReturn
    End Function

    ''' <summary>
    ''' Three-quarter package day limit for the pregnant category.
    ''' </summary>
    Public Shared Function GetMaxDaysThreeQuarterPackageForPregnant() As Integer
        Dim br As StateBusinessRule

        Dim maxDaysThreeQuarterPackageForPregnant As Integer
        Dim maxDaysThreeQuarterPackageForPregnantReturn As Integer

        Try
            br = GetBusinessRule(BusinessRulesTypeEnum.brtMaxDaysThreeQuarterPackagePregnant)
            maxDaysThreeQuarterPackageForPregnant = CInt(br.Value)
            maxDaysThreeQuarterPackageForPregnantReturn = maxDaysThreeQuarterPackageForPregnant
        Catch ex As Exception
            Throw ex
        Finally
            br = Nothing
        End Try
        Return maxDaysThreeQuarterPackageForPregnantReturn
    End Function

    ''' <summary>
    ''' Quarter-package day limit for the non-breastfeeding category.
    ''' </summary>
    Public Shared Function GetMaxDaysQuarterPackageForNonBreastfeeding() As Integer
        Dim br As StateBusinessRule

        Dim maxDaysQuarterPackageForNonBreastfeeding As Integer
        Dim maxDaysQuarterPackageForNonBreastfeedingReturn As Integer

        Try
            ' Keyed by brtMaxDaysQuarterPackageNonBreastfeeding. This is a separate rule from the
            ' breastfeeding quarter limit, so the two are configured independently.
            br = GetBusinessRule(BusinessRulesTypeEnum.brtMaxDaysQuarterPackageNonBreastfeeding)
            maxDaysQuarterPackageForNonBreastfeeding = CInt(br.Value)
            maxDaysQuarterPackageForNonBreastfeedingReturn = maxDaysQuarterPackageForNonBreastfeeding
        Catch ex As Exception
            Throw ex
        Finally
            br = Nothing
        End Try
        Return maxDaysQuarterPackageForNonBreastfeedingReturn
    End Function

    ''' <summary>
    ''' Half-package day limit for the non-breastfeeding category.
    ''' </summary>
    Public Shared Function GetMaxDaysHalfPackageForNonBreastfeeding() As Integer
        Dim br As StateBusinessRule

        Dim maxDaysHalfPackageForNonBreastfeeding As Integer
        Dim maxDaysHalfPackageForNonBreastfeedingReturn As Integer

        Try
            br = GetBusinessRule(BusinessRulesTypeEnum.brtMaxDaysHalfPackageNonBreastfeeding)
            maxDaysHalfPackageForNonBreastfeeding = CInt(br.Value)
            maxDaysHalfPackageForNonBreastfeedingReturn = maxDaysHalfPackageForNonBreastfeeding
        Catch ex As Exception
            Throw ex
        Finally
            br = Nothing
        End Try
        Return maxDaysHalfPackageForNonBreastfeedingReturn
    End Function

    ''' <summary>
    ''' Three-quarter package day limit for the non-breastfeeding category.
    ''' </summary>
    Public Shared Function GetMaxDaysThreeQuarterPackageForNonBreastfeeding() As Integer
        Dim br As StateBusinessRule

        Dim maxDaysThreeQuarterPackageForNonBreastfeeding As Integer
        Dim maxDaysThreeQuarterPackageForNonBreastfeedingReturn As Integer

        Try
            br = GetBusinessRule(BusinessRulesTypeEnum.brtMaxDaysThreeQuarterPackageNonBreastfeeding)
            maxDaysThreeQuarterPackageForNonBreastfeeding = CInt(br.Value)
            maxDaysThreeQuarterPackageForNonBreastfeedingReturn = maxDaysThreeQuarterPackageForNonBreastfeeding
        Catch ex As Exception
            Throw ex
        Finally
            br = Nothing
        End Try
        Return maxDaysThreeQuarterPackageForNonBreastfeedingReturn
    End Function

    ''' <summary>
    ''' Infant limits come as half and three-quarter variants, each read from its own rule.
    ''' </summary>
    Public Shared Function GetMaxDaysHalfPackageForInfant() As Integer
        Dim br As StateBusinessRule

        Dim maxDaysHalfPackageForInfant As Integer
        Dim maxDaysHalfPackageForInfantReturn As Integer

        Try
            ' Negative or zero text converts as written, for example "0" gives 0. Nothing in this
            ' function checks the range.
            br = GetBusinessRule(BusinessRulesTypeEnum.brtMaxDaysHalfPackageInfant)
            maxDaysHalfPackageForInfant = CInt(br.Value)
            maxDaysHalfPackageForInfantReturn = maxDaysHalfPackageForInfant
        Catch ex As Exception
            Throw ex
        Finally
            br = Nothing
        End Try
        Return maxDaysHalfPackageForInfantReturn
    End Function

    ''' <summary>
    ''' Three-quarter package day limit for infants.
    ''' </summary>
    Public Shared Function GetMaxDaysThreeQuarterPackageForInfant() As Integer
        Dim br As StateBusinessRule

        Dim maxDaysThreeQuarterPackageForInfant As Integer
        Dim maxDaysThreeQuarterPackageForInfantReturn As Integer

        Try
            br = GetBusinessRule(BusinessRulesTypeEnum.brtMaxDaysThreeQuarterPackageInfant)
            maxDaysThreeQuarterPackageForInfant = CInt(br.Value)
            maxDaysThreeQuarterPackageForInfantReturn = maxDaysThreeQuarterPackageForInfant
        Catch ex As Exception
            Throw ex
        Finally
            br = Nothing
        End Try
        Return maxDaysThreeQuarterPackageForInfantReturn
    End Function

#End Region

#End Region

#Region " Compliance Checks "
    Public Shared Function ReprintStolenChecks() As Boolean
        Dim br As StateBusinessRule

        Try
            ' Reads brtReprintStolenChecks and converts it like the banking flags.
            br = GetBusinessRule(BusinessRulesTypeEnum.brtReprintStolenChecks)

            Return ConvertStringToBoolean(br.Value)
        Catch ex As Exception
            Throw ex
        Finally
            br = Nothing
        End Try
    End Function

    Public Shared Function ShowComplianceBuy() As Boolean
        Dim br As StateBusinessRule

        Try
            ' Flag controlling whether the compliance buy feature is shown. Its own text is
            ' converted by ConvertStringToBoolean.
            br = GetBusinessRule(BusinessRulesTypeEnum.brtComplianceBuy)

            Return ConvertStringToBoolean(br.Value)
        Catch ex As Exception
            Throw ex
        Finally
            br = Nothing
        End Try
    End Function

    Public Shared Function GetOnus() As String
        Dim br As StateBusinessRule
        Dim onus As String

        Try
            ' Reads brtOnus. The value is used as text, not converted to a number.
            br = GetBusinessRule(BusinessRulesTypeEnum.brtOnus)
            ' CStr converts the stored value to a String with no trimming or validation.
            onus = CStr(br.Value)
            ' Assigning to the function name sets the implicit return value. The explicit Return
            ' after the Try is what the caller receives, and both hold the same string.
            GetOnus = onus
        Catch ex As Exception

            Throw ex
        Finally
            br = Nothing
        End Try
        Return onus
    End Function

    Public Shared Function GetTransitNo() As String
        Dim br As StateBusinessRule
        Dim transit As String

        Try
            ' Reads brtTransit and returns it as text through the same two steps as GetOnus.
            br = GetBusinessRule(BusinessRulesTypeEnum.brtTransit)
            transit = CStr(br.Value)
            ' The explicit Return below determines the result, exactly as in GetOnus.
            GetTransitNo = transit
        Catch ex As Exception

            Throw ex
        Finally
            br = Nothing
        End Try
        Return transit
    End Function

    Public Shared Function ShowComplianceChecksReturned() As Boolean
        Dim br As StateBusinessRule

        Try
            ' Reads brtComplianceBuyChecksReturned. This is a separate rule from the compliance
            ' buy flag itself.
            br = GetBusinessRule(BusinessRulesTypeEnum.brtComplianceBuyChecksReturned)

            Return ConvertStringToBoolean(br.Value)
        Catch ex As Exception
            Throw ex
        Finally
            br = Nothing
        End Try
    End Function
#End Region

#Region " Clinic Caseload "

    ''' <summary>
    ''' Retreives a boolean value if the state allows Clinic Caseload functionality
    ''' </summary>
    ''' <remarks>if [true] - Clinic Caseload should be available to user if [false] Clinic Caseload should NOT be available</remarks>
    Public Shared Function ShowClinicCaseload() As Boolean
        Dim br As StateBusinessRule

        Try
            ' A True result makes the feature available, per the remarks above. The conversion
            ' follows the shared flag pattern.
            br = GetBusinessRule(BusinessRulesTypeEnum.brtClinicCaseload)

            Return ConvertStringToBoolean(br.Value)
        Catch ex As Exception
            Throw ex
        Finally
            br = Nothing
        End Try
    End Function

    ''' <summary>
    ''' Retreive the length of the Agency - Site Name rule.
    ''' </summary>
    Public Shared Function GetAgencySiteLength() As Integer
        Dim br As StateBusinessRule

        Try
            ' Reads brtAgencySiteLength as a length in characters for the agency and site name
            ' rule.
            br = GetBusinessRule(BusinessRulesTypeEnum.brtAgencySiteLength)

            ' Returned straight from CInt instead of through a return variable, with the same
            ' effect: "40" gives 40, and non-numeric text throws.
            Return CInt(br.Value)
        Catch ex As Exception
            Throw ex
        Finally
            br = Nothing
        End Try
    End Function

#End Region

#Region " Peer Group functions "

    Public Shared Function CanRecaluclatePeergroupPrices() As Boolean
        Dim br As StateBusinessRule

        Try
            ' Reads brtPeerGroupRecalculations. The caller uses the flag to decide whether peer
            ' group prices may be recalculated.
            br = GetBusinessRule(BusinessRulesTypeEnum.brtPeerGroupRecalculations)

            Return ConvertStringToBoolean(br.Value)
        Catch ex As Exception
            Throw ex
        Finally
            br = Nothing
        End Try
    End Function

#End Region

#Region " Benefit Cycle functions "
    Public Shared Function GetCertLimitWithPendingIdProof() As Integer
        Dim br As StateBusinessRule

        Dim certLimit As Integer
        Dim certLimitReturn As Integer

        Try
            ' Certification limit that applies while identity proof is still pending.
            br = GetBusinessRule(BusinessRulesTypeEnum.brtCertLimitWithPendingIdProof)
            ' Converted with CInt, so the rule must hold whole-number text. Fractional text is
            ' rounded rather than rejected.
            certLimit = CInt(br.Value)
            certLimitReturn = certLimit
        Catch ex As Exception
            Throw ex
        Finally
            br = Nothing
        End Try
        Return certLimitReturn
    End Function

    Public Shared Function GetCertLimitWithPendingResidencyProof() As Integer
        Dim br As StateBusinessRule

        Dim certLimit As Integer
        Dim certLimitReturn As Integer

        Try
            ' Same conversion, for the limit that applies while residency proof is pending.
            br = GetBusinessRule(BusinessRulesTypeEnum.brtCertLimitWithPendingResidencyProof)
            certLimit = CInt(br.Value)
            certLimitReturn = certLimit
        Catch ex As Exception
            Throw ex
        Finally
            br = Nothing
        End Try
        Return certLimitReturn
    End Function
#End Region

#Region " Delivery Type functions "

    Public Shared Function DeliverySystemTypeCheck() As Boolean
        Dim br As StateBusinessRule
        Dim typeCheckValue As String
        Dim deliverySystemTypeCheckReturn As Boolean

        Try
            br = GetBusinessRule(BusinessRulesTypeEnum.brtDeliverySystemTypeCheck)
            ' The Boolean from ConvertStringToBoolean is stored in a String. Under Option Strict
            ' Off, True becomes the text "True".
            typeCheckValue = ConvertStringToBoolean(br.Value)
            ' CBool turns that text back into a Boolean, so "True" gives True and "False" gives
            ' False. The round trip leaves the flag's value unchanged.
            deliverySystemTypeCheckReturn = CBool(typeCheckValue)
        Catch ex As Exception
            Throw ex
        Finally
            br = Nothing
        End Try
        Return deliverySystemTypeCheckReturn
    End Function

    Public Shared Function DeliverySystemTypeVoucher() As Boolean
        Dim br As StateBusinessRule
        Dim typeVoucherValue As String
        Dim deliverySystemTypeVoucherReturn As Boolean

        Try
            br = GetBusinessRule(BusinessRulesTypeEnum.brtDeliverySystemTypeVoucher)
            ' Same Boolean-to-String-to-Boolean round trip as DeliverySystemTypeCheck, for the
            ' voucher delivery type.
            typeVoucherValue = ConvertStringToBoolean(br.Value)
            deliverySystemTypeVoucherReturn = CBool(typeVoucherValue)
        Catch ex As Exception
            Throw ex
        Finally
            br = Nothing
        End Try
        Return deliverySystemTypeVoucherReturn
    End Function

    Public Shared Function DeliverySystemTypeDistributionList() As Boolean
        Dim br As StateBusinessRule
        Dim typeDistributionListValue As String
        Dim deliverySystemTypeDistributionListReturn As Boolean

        Try
            br = GetBusinessRule(BusinessRulesTypeEnum.brtDeliverySystemTypeDistributionList)
            ' Same round trip, for the distribution list delivery type.
            typeDistributionListValue = ConvertStringToBoolean(br.Value)
            deliverySystemTypeDistributionListReturn = CBool(typeDistributionListValue)
        Catch ex As Exception
            Throw ex
        Finally
            br = Nothing
        End Try
        Return deliverySystemTypeDistributionListReturn
    End Function

    Public Shared Function DeliverySystemTypeEBT() As Boolean
        Dim br As StateBusinessRule
        Dim typeEBTValue As String
        Dim deliverySystemTypeEBTReturn As Boolean

        Try
            br = GetBusinessRule(BusinessRulesTypeEnum.brtDeliverySystemTypeEBT)
            ' Same round trip, for the EBT delivery type. The four delivery-type flags are read
            ' independently, so more than one can be True at once.
            typeEBTValue = ConvertStringToBoolean(br.Value)
            deliverySystemTypeEBTReturn = CBool(typeEBTValue)
        Catch ex As Exception
            Throw ex
        Finally
            br = Nothing
        End Try
        Return deliverySystemTypeEBTReturn
    End Function

#End Region

#Region " Update Participant functions "

    Public Shared Function AutoAddBreastfeedingItems() As Boolean
        Dim br As StateBusinessRule
        Dim bAddBreastfeedingDefault As Boolean

        Try
            br = GetBusinessRule(BusinessRulesTypeEnum.brtAutoAddBreastfeedingItems)

            ' Stored in a Boolean before returning. The result is whatever ConvertStringToBoolean
            ' yields for brtAutoAddBreastfeedingItems.
            bAddBreastfeedingDefault = ConvertStringToBoolean(br.Value)
            Return bAddBreastfeedingDefault
        Catch ex As Exception
            Throw ex
        Finally
            br = Nothing
        End Try
    End Function

#Region " Pending ID Proof "

    Public Shared Function GetPendingIdProofValueChild() As String
        Dim br As StateBusinessRule
        Dim idpChild As String
        Dim idpChildReturn As String

        Try
            ' Pending identity-proof value for children, returned as text.
            br = GetBusinessRule(BusinessRulesTypeEnum.brtPendingIdProofValueChild)
            ' ToString on a value that is Nothing raises NullReferenceException, which the Catch
            ' rethrows.
            idpChild = br.Value.ToString
            idpChildReturn = idpChild
        Catch ex As Exception
            Throw ex
        Finally
            br = Nothing
        End Try
        Return idpChildReturn
    End Function

    Public Shared Function GetPendingIdProofValueWoman() As String
        Dim br As StateBusinessRule
        Dim idpWoman As String
        Dim idpWomanReturn As String

        Try
            ' The enum member is spelled brtPendinfIdProofValueWoman. Refer to it by that exact
            ' name when searching.
            br = GetBusinessRule(BusinessRulesTypeEnum.brtPendinfIdProofValueWoman)
            idpWoman = br.Value.ToString
            idpWomanReturn = idpWoman
        Catch ex As Exception
            Throw ex
        Finally
            br = Nothing
        End Try
        Return idpWomanReturn
    End Function

#End Region

#Region " Pending Residency Proof "

    Public Shared Function GetPendingResidencyProofValue() As String
        Dim br As StateBusinessRule
        Dim residencyProofValue As String
        Dim residencyProofValueReturn As String

        Try
            ' Pending residency-proof value, returned as text through the same ToString step.
            br = GetBusinessRule(BusinessRulesTypeEnum.brtPendingResidencyProof)
            residencyProofValue = br.Value.ToString
            residencyProofValueReturn = residencyProofValue
        Catch ex As Exception
            Throw ex
        Finally
            br = Nothing
        End Try
        Return residencyProofValueReturn
    End Function

#End Region

#Region " Pending Disqualification "

    ''' <summary>
    ''' Determine if pending DQ rule should be based on days absent or days since last visit
    ''' </summary>
    ''' <returns>True - use days absent, False - Use days since last contact.</returns>
    Public Shared Function GetPendingDisqualificationFormula() As Boolean
        Dim br As StateBusinessRule
        Dim aBrValueBoolean As String
        Dim aBrValueBooleanReturn As Boolean

        Try
            br = GetBusinessRule(BusinessRulesTypeEnum.brtPendingDisqualificationFormula)
            ' Same Boolean-to-String-to-Boolean round trip as the delivery-type flags.
            aBrValueBoolean = ConvertStringToBoolean(br.Value)
            ' True selects the days-absent basis and False selects days since last contact.
            aBrValueBooleanReturn = CBool(aBrValueBoolean)

        Catch ex As Exception
            Throw ex
        Finally
            br = Nothing
        End Try
        Return aBrValueBooleanReturn
    End Function

    ''' <summary>
    ''' Retrieve number of days after a pending DQ event should occur.
    ''' </summary>
    Public Shared Function GetPendingDisqualificationDays() As Integer
        Dim br As StateBusinessRule

        Dim aPendingDays As Integer
        Dim aPendingDaysReturn As Integer

        Try
            br = GetBusinessRule(BusinessRulesTypeEnum.brtPendingDisqualificationDays)
            ' Day count converted with CInt. For example, "90" gives 90, and empty text throws
            ' instead of returning 0.
            aPendingDays = CInt(br.Value)
            aPendingDaysReturn = aPendingDays
        Catch ex As Exception
            Throw ex
        Finally
            br = Nothing
        End Try
        Return aPendingDaysReturn
    End Function

#End Region

#Region " Redeem Checks "

    ''' <summary>
    ''' Retrieve max number of checks per period.
    ''' </summary>
    ''' <remarks>
    ''' The Max could be set for -
    ''' a. Each Food Package
    ''' b. Each WIC Month
    ''' We are having contradictions from at least two states.
    ''' We will first implement for WIC Month, as of now.
    ''' </remarks>
    Public Shared Function GetVouchersPerPeriod() As Integer
        Dim br As StateBusinessRule
        Dim maxCheck As Integer
        Dim maxCheckReturn As Integer

        Try
            br = GetBusinessRule(BusinessRulesTypeEnum.brtVouchersPerPeriod)
            ' Trim strips surrounding spaces before conversion, so " 3 " gives 3. A Nothing value
            ' fails at the Trim call and is rethrown.
            maxCheck = CInt(br.Value.Trim)
            maxCheckReturn = maxCheck
        Catch ex As Exception
            Throw ex
        Finally
            br = Nothing
        End Try
        Return maxCheckReturn
    End Function

#End Region


#Region " Check Overlay Id "

    Public Shared Function GetCheckOverlayId() As String
        Dim br As StateBusinessRule
        Dim checkOverlayId As String
        Dim checkOverlayIdReturn As String

        Try
            ' Check overlay identifier, returned as text without conversion.
            br = GetBusinessRule(BusinessRulesTypeEnum.brtCheckOverlayId)
            checkOverlayId = br.Value.ToString
            checkOverlayIdReturn = checkOverlayId
        Catch ex As Exception
            Throw ex
        Finally
            br = Nothing
        End Try
        Return checkOverlayIdReturn
    End Function

#End Region

#Region " Adjunctive Eligibility "

    ''' <summary>
    ''' Retrieve Client eligible for ADJ Pre-Cert using PDMC  
    ''' client_interim, client_appointment  
    ''' </summary>
    Public Shared Function GetClientAdjEligibility() As Boolean

        Dim br As StateBusinessRule

        Dim aBrValueBoolean As String
        Dim aBrValueBooleanReturn As Boolean

        Try
            br = GetBusinessRule(BusinessRulesTypeEnum.brtClientAdjEligibility)
            ' Uses the same Boolean round trip through a String as the other flags in this region.
            aBrValueBoolean = ConvertStringToBoolean(br.Value)
            aBrValueBooleanReturn = CBool(aBrValueBoolean)
        Catch ex As Exception
            Throw ex
        Finally
            br = Nothing
        End Try
        Return aBrValueBooleanReturn
    End Function

    Public Shared Function GetResetAdjEligibility() As Boolean
        Dim br As StateBusinessRule

        Dim aBrValueBoolean As String
        Dim aBrValueBooleanReturn As Boolean

        Try
            ' Reads brtResetAdjEligibility, which is separate from the client eligibility flag
            ' read above.
            br = GetBusinessRule(BusinessRulesTypeEnum.brtResetAdjEligibility)
            aBrValueBoolean = ConvertStringToBoolean(br.Value)
            aBrValueBooleanReturn = CBool(aBrValueBoolean)
        Catch ex As Exception
            Throw ex
        Finally
            br = Nothing
        End Try
        Return aBrValueBooleanReturn
    End Function

#End Region

#Region " Infant, Child, Breastfeeding and Non-Breastfeeding Default Packages "
    ''' <summary>
    ''' Default package number for infants. An empty rule yields 0 instead of an exception.
    ''' </summary>
    Public Shared Function DefaultPackageInfant() As Integer
        Dim br As StateBusinessRule

        Dim packageInfant As Integer
        Dim defaultPackageInfantReturn As Integer

        Try
            br = GetBusinessRule(BusinessRulesTypeEnum.brtDefaultPackageInfant)
            ' Only the empty string is treated as "no default". Other text must convert, so "5"
            ' gives 5, "" gives 0, and a blank " " or a letter throws.
            If br.Value <> "" Then
                packageInfant = CInt(br.Value)
                defaultPackageInfantReturn = packageInfant
            Else
                ' Zero is the value callers receive when no default package is configured.
                packageInfant = 0
                defaultPackageInfantReturn = packageInfant
            End If
        Catch ex As Exception
            Throw ex
        Finally
            br = Nothing
        End Try
        Return defaultPackageInfantReturn
    End Function

    Public Shared Function DefaultPackageChild() As Integer
        Dim br As StateBusinessRule

        Dim packageChild As Integer
        Dim defaultPackageChildReturn As Integer

        Try
            br = GetBusinessRule(BusinessRulesTypeEnum.brtDefaultPackageChild)
            ' Same empty-means-zero rule as DefaultPackageInfant, for children.
            If br.Value <> "" Then
                packageChild = CInt(br.Value)
                defaultPackageChildReturn = packageChild
            Else
                packageChild = 0
                defaultPackageChildReturn = packageChild
            End If
        Catch ex As Exception
            Throw ex
        Finally
            br = Nothing
        End Try
        Return defaultPackageChildReturn
    End Function

    Public Shared Function DefaultPackageBreastFeeding() As Integer
        Dim br As StateBusinessRule

        Dim packageBreastfeeding As Integer
        Dim defaultPackageBreastfeedingReturn As Integer

        Try
            br = GetBusinessRule(BusinessRulesTypeEnum.brtDefaultPackageBreastFeeding)
            ' Same empty-means-zero rule, for breastfeeding participants.
            If br.Value <> "" Then
                packageBreastfeeding = CInt(br.Value)
                defaultPackageBreastfeedingReturn = packageBreastfeeding
            Else
                packageBreastfeeding = 0
                defaultPackageBreastfeedingReturn = packageBreastfeeding
            End If
        Catch ex As Exception
            Throw ex
        Finally
            br = Nothing
        End Try
        Return defaultPackageBreastfeedingReturn
    End Function

    Public Shared Function DefaultPackageNonBreastFeeding() As Integer
        Dim br As StateBusinessRule

        Dim packageNonBreastfeeding As Integer
        Dim defaultPackageNonBreastfeedingReturn As Integer

        Try
            br = GetBusinessRule(BusinessRulesTypeEnum.brtDefaultPackageNonBreastFeeding)
            ' Same empty-means-zero rule, for non-breastfeeding participants. Non-empty text must
            ' still be a valid number.
            If br.Value <> "" Then
                packageNonBreastfeeding = CInt(br.Value)
                defaultPackageNonBreastfeedingReturn = packageNonBreastfeeding
            Else
                packageNonBreastfeeding = 0
                defaultPackageNonBreastfeedingReturn = packageNonBreastfeeding
            End If
        Catch ex As Exception
            Throw ex
        Finally
            br = Nothing
        End Try
        Return defaultPackageNonBreastfeedingReturn
    End Function

#End Region

#End Region

#End Region

End Class
