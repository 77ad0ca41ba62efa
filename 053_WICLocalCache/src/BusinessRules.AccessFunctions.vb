' Exposes each state business rule setting as a typed shared function on the partial BusinessRules
' class. Every function fetches a StateBusinessRule through GetBusinessRule with one
' BusinessRulesTypeEnum value, converts its Value to the return type, and clears the local in a
' Finally block (all but BankEx_AllowPostToVoidedFI). Flags go through ConvertStringToBoolean,
' while numbers and text use CShort, Convert or implicit conversion. Failure handling differs:
' most functions pass on whatever the lookup or conversion raised, while a set of display, report
' and retry settings catch every exception and return a fixed default of False, 6 or 5. The
' functions hold no state of their own and can be called in any order.
Option Explicit On 

Imports System
Imports System.Data
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports DRALENIA.BPDS.Security
Imports Wic.Security
Imports DRALENIA.BPDS.DataAccess
Imports Wic.Common
Imports Wic.Utilities
Imports Microsoft.VisualBasic

Partial Public Class BusinessRules
#Region "Business Rule Access Functions"

    ''' <summary>
    ''' Narrows the rule value with CShort, so a value outside the Int16 range, for example 40000,
    ''' raises OverflowException and non-numeric text raises InvalidCastException; both reach the
    ''' caller through the rethrow.
    ''' </summary>
    Public Shared Function DaysAllowed2CopyResidencyProof() As Int16
        Dim sbr As StateBusinessRule

        Try
            sbr = GetBusinessRule(BusinessRulesTypeEnum.brtDaysAllowResidencyCopy)
            Return CShort(sbr.Value)
        Catch ex As Exception
            Throw ex
        Finally
            ' Clearing the local in Finally runs after the Return expression has already been
            ' evaluated, so it does not change the value handed back; the same holds in every
            ' function here.
            sbr = Nothing
        End Try
    End Function
    ''' <summary>
    ''' Flag read through ConvertStringToBoolean; unlike the CLN display flags below, a missing or
    ''' malformed rule is not turned into False but is passed on to the caller.
    ''' </summary>
    Public Shared Function IsCopyResidencyProofEnabled() As Boolean
        Dim sbr As StateBusinessRule

        Try
            sbr = GetBusinessRule(BusinessRulesTypeEnum.brtEnableCopyResidency)

            Return ConvertStringToBoolean(sbr.Value)
        Catch ex As Exception
            Throw ex
        Finally
            sbr = Nothing
        End Try

    End Function
    ''' <summary>
    ''' Any failure, including a missing rule or a value that will not convert, yields False, so
    ''' callers treat the setting as off unless the rule is readable and converts to True.
    ''' </summary>
    Public Shared Function IsHidePrePregnancyHeight() As Boolean
        Dim sbr As StateBusinessRule

        Try
            sbr = GetBusinessRule(BusinessRulesTypeEnum.brtHidePrePregnancyHeight)
            Return ConvertStringToBoolean(sbr.Value)
        Catch ex As Exception
            Return False
        Finally
            sbr = Nothing
        End Try
    End Function

    ''' <summary>
    ''' The bare Catch also hides conversion errors, so a malformed value behaves exactly like a
    ''' rule set to off.
    ''' </summary>
    Public Shared Function IsCLN_SuppressBirthDataOnGrowthGrid() As Boolean
        Dim sbr As StateBusinessRule

        Try
            sbr = GetBusinessRule(BusinessRulesTypeEnum.brtCLN_SuppressBirthDataOnGrowthGrid)
            Return ConvertStringToBoolean(sbr.Value)
        Catch
            Return False
        Finally
            sbr = Nothing
        End Try

    End Function

    ''' <summary>
    ''' Same swallow-to-False handling as the other CLN flags in this region.
    ''' </summary>
    Public Shared Function IsCLN_AllowUnknownBirthHtWt() As Boolean
        Dim sbr As StateBusinessRule

        Try
            sbr = GetBusinessRule(BusinessRulesTypeEnum.brtCLN_AllowUnknownBirthHtWt)
            Return ConvertStringToBoolean(sbr.Value)
        Catch
            Return False
        Finally
            sbr = Nothing
        End Try

    End Function

    ''' <summary>
    ''' Separate rule from the birth height and weight flag above; each is read and defaulted on its
    ''' own.
    ''' </summary>
    Public Shared Function IsCLN_AllowUnknownHtWt() As Boolean
        Dim sbr As StateBusinessRule

        Try
            sbr = GetBusinessRule(BusinessRulesTypeEnum.brtCLN_AllowUnknownHtWt)
            Return ConvertStringToBoolean(sbr.Value)
        Catch
            Return False
        Finally
            sbr = Nothing
        End Try

    End Function

    ''' <summary>
    ''' Rethrows, so the caller must cope with a missing or malformed rule rather than getting
    ''' False.
    ''' </summary>
    Public Shared Function CollectMaterialGiven() As Boolean
        Dim sbr As StateBusinessRule

        Try
            sbr = GetBusinessRule(BusinessRulesTypeEnum.brtCollectMaterialGiven)
            Return ConvertStringToBoolean(sbr.Value)
        Catch ex As Exception
            Throw ex
        Finally
            sbr = Nothing
        End Try

    End Function
    ''' <summary>
    ''' Plain on/off flag; lookup and conversion errors are rethrown.
    ''' </summary>
    Public Shared Function IncludeNotesSubject() As Boolean
        Dim sbr As StateBusinessRule

        Try
            sbr = GetBusinessRule(BusinessRulesTypeEnum.brtIncludeNotesSubject)
            Return ConvertStringToBoolean(sbr.Value)
        Catch ex As Exception
            Throw ex
        Finally
            sbr = Nothing
        End Try
    End Function
    ''' <summary>
    ''' The result is assigned to the function name rather than returned; the Finally still runs and
    ''' the assigned value is what the caller receives.
    ''' </summary>
    Public Shared Function ShowCertificationHistory() As Boolean
        Dim sbr As StateBusinessRule

        Try
            sbr = BusinessRules.GetBusinessRule(BusinessRulesTypeEnum.brtShowCertificationHistory)
            ShowCertificationHistory = ConvertStringToBoolean(sbr.Value)
        Catch ex As Exception
            Throw ex
        Finally
            sbr = Nothing
        End Try
    End Function
    ''' <summary>
    ''' Falls back to False on any failure, like the other CLN flags.
    ''' </summary>
    Public Shared Function IsCLN_EnableCheckImagePreview() As Boolean
        Dim sbr As StateBusinessRule
        Try
            sbr = BusinessRules.GetBusinessRule(BusinessRulesTypeEnum.brtCLN_EnableCheckImagePreview)
            Return ConvertStringToBoolean(sbr.Value)
        Catch
            Return False
        Finally
            sbr = Nothing
        End Try
    End Function

    ''' <summary>
    ''' Falls back to False on any failure, so the setting is treated as off when the rule cannot be
    ''' read.
    ''' </summary>
    Public Shared Function IsCLN_CVBPrintNotToExceed() As Boolean

        Dim sbr As StateBusinessRule

        Try
            sbr = GetBusinessRule(BusinessRulesTypeEnum.brtCLN_CVBPrintNotToExceed)
            Return ConvertStringToBoolean(sbr.Value)
        Catch
            Return False
        Finally
            sbr = Nothing
        End Try
    End Function

    ''' <summary>
    ''' Rethrows on failure, unlike the CLN flags that default to False.
    ''' </summary>
    Public Shared Function GetPrintBreastpumpRelease() As Boolean
        Dim sbr As StateBusinessRule

        Try
            sbr = BusinessRules.GetBusinessRule(BusinessRulesTypeEnum.brtPrintBreastpumpRelease)
            Return ConvertStringToBoolean(sbr.Value)
        Catch ex As Exception
            Throw ex
        Finally
            sbr = Nothing
        End Try
    End Function

    Public Shared Function EBTConnectionTimeout() As Double
        Dim sbr As StateBusinessRule
        Try
            sbr = BusinessRules.GetBusinessRule(BusinessRulesTypeEnum.brtEBTConnectionTimeout)
            Return Convert.ToDouble(sbr.Value)
        Catch ex As Exception
            Throw ex
        Finally
            sbr = Nothing
        End Try
    End Function

    ''' <summary>
    ''' Returned as text with no trimming or validation; callers receive exactly what
    ''' Convert.ToString produces.
    ''' </summary>
    Public Shared Function GetEBTAgencyBIN() As String
        Dim sbr As StateBusinessRule

        Try
            sbr = BusinessRules.GetBusinessRule(BusinessRulesTypeEnum.brtEBTAgencyBIN)
            Return Convert.ToString(sbr.Value)
        Catch ex As Exception
            Throw ex
        Finally
            sbr = Nothing
        End Try
    End Function

    ''' <summary>
    ''' Reads the rule as a whole number before widening to Double; a stored 0 becomes 1, so "0"
    ''' returns 1 while "18" returns 18, and negative values pass through unchanged.
    ''' </summary>
    Public Shared Function BMIGrowthGridMin() As Double
        Dim sbr As StateBusinessRule
        Dim min As Double
        Try
            sbr = BusinessRules.GetBusinessRule(BusinessRulesTypeEnum.brtBMIGrowthGridMin)
            min = Convert.ToInt32(sbr.Value)
            If min = 0 Then min = 1
            Return min
        Catch ex As Exception
            Throw ex
        Finally
            sbr = Nothing
        End Try
    End Function

    ''' <summary>
    ''' Clamped the same way as the minimum; the two values are read independently and never
    ''' compared with each other here.
    ''' </summary>
    Public Shared Function BMIGrowthGridMax() As Double
        Dim sbr As StateBusinessRule
        Dim max As Double
        Try
            sbr = BusinessRules.GetBusinessRule(BusinessRulesTypeEnum.brtBMIGrowthGridMax)
            max = Convert.ToInt32(sbr.Value)
            If max = 0 Then max = 1
            Return max
        Catch ex As Exception
            Throw ex
        Finally
            sbr = Nothing
        End Try
    End Function

    ''' <summary>
    ''' Any value below 1 is raised to 1, so "0" and "-4" both return 1 while "5" returns 5, keeping
    ''' the interval positive.
    ''' </summary>
    Public Shared Function BMIGrowthGridInterval() As Integer
        Dim sbr As StateBusinessRule
        Dim result As Integer
        Try
            sbr = BusinessRules.GetBusinessRule(BusinessRulesTypeEnum.brtBMIGrowthGridInterval)
            result = Convert.ToInt32(sbr.Value)
            If result < 1 Then result = 1
            Return result
        Catch ex As Exception
            Throw ex
        Finally
            sbr = Nothing
        End Try
    End Function
    ''' <summary>
    ''' The limit is returned as text rather than a number; any parsing is left to the caller.
    ''' </summary>
    Public Shared Function GetVendorSanctionLimit() As String
        Dim sbr As StateBusinessRule

        Try
            sbr = BusinessRules.GetBusinessRule(BusinessRulesTypeEnum.brtVNDRSanctionLimit)
            Return Convert.ToString(sbr.Value)
        Catch ex As Exception
            Throw ex
        Finally
            sbr = Nothing
        End Try
    End Function
    ''' <summary>
    ''' ToString on Value raises NullReferenceException when Value is Nothing, and that exception is
    ''' rethrown.
    ''' </summary>
    Public Shared Function ChequePrinterNameTray() As String
        Dim sbr As StateBusinessRule

        Try
            sbr = BusinessRules.GetBusinessRule(BusinessRulesTypeEnum.brtChequePrinterNameTrayOverride)
            Return sbr.Value.ToString()
        Catch ex As Exception
            Throw ex
        Finally
            sbr = Nothing
        End Try
    End Function
    ''' <summary>
    ''' Return converts Value implicitly to Integer, which compiles only with Option Strict off;
    ''' non-numeric text raises InvalidCastException, which is rethrown.
    ''' </summary>
    Public Shared Function GetServiceSiteLength() As Integer
        Dim sbr As StateBusinessRule

        Try
            sbr = GetBusinessRule(BusinessRulesTypeEnum.brtServiceSiteLength)
            Return sbr.Value
        Catch ex As Exception
            Throw ex
        Finally
            sbr = Nothing
        End Try
    End Function
    ''' <summary>
    ''' Uses the grouping-mode rule as a simple on/off flag through ConvertStringToBoolean.
    ''' </summary>
    Public Shared Function ShowVendorGeoAreaGrouping() As Boolean
        Dim sbr As StateBusinessRule

        Try
            sbr = BusinessRules.GetBusinessRule(BusinessRulesTypeEnum.brtVendorGeoAreaGroupingMode)
            Return BusinessRules.ConvertStringToBoolean(sbr.Value)
        Catch ex As Exception
            Throw ex
        Finally
            sbr = Nothing
        End Try
    End Function

    ''' <summary>
    ''' The three pending-proof flags for residency, Id and income are separate rules, each read and
    ''' rethrown on failure independently.
    ''' </summary>
    Public Shared Function GetClnAllowPendingProofResidency() As Boolean
        Dim sbr As StateBusinessRule

        Try
            sbr = BusinessRules.GetBusinessRule(BusinessRulesTypeEnum.brtCLNAllowPendingProofResidency)
            Return ConvertStringToBoolean(sbr.Value)
        Catch ex As Exception
            Throw ex
        Finally
            sbr = Nothing
        End Try


    End Function

    ''' <summary>
    ''' Same handling as the residency flag, keyed to the Id rule.
    ''' </summary>
    Public Shared Function GetClnAllowPendingProofId() As Boolean
        Dim sbr As StateBusinessRule

        Try
            sbr = BusinessRules.GetBusinessRule(BusinessRulesTypeEnum.brtCLNAllowPendingProofId)
            Return ConvertStringToBoolean(sbr.Value)
        Catch ex As Exception
            Throw ex
        Finally
            sbr = Nothing
        End Try

    End Function

    ''' <summary>
    ''' Same handling as the residency flag, keyed to the income rule.
    ''' </summary>
    Public Shared Function GetClnAllowPendingProofIncome() As Boolean
        Dim sbr As StateBusinessRule

        Try
            sbr = BusinessRules.GetBusinessRule(BusinessRulesTypeEnum.brtCLNAllowPendingProofIncome)
            Return ConvertStringToBoolean(sbr.Value)
        Catch ex As Exception
            Throw ex
        Finally
            sbr = Nothing
        End Try

    End Function

    Public Shared Function TheStateUsesLocalMIMETOServers() As Boolean
        Dim sbr As StateBusinessRule
        ' Only this function calls the three-argument GetBusinessRule overload, passing False for
        ' both extra arguments.
        Try
            ' Any exception here reports False, so the state is treated as not using local MIMETO
            ' servers whenever the rule cannot be read or converted.
            sbr = BusinessRules.GetBusinessRule(BusinessRulesTypeEnum.brtUseLocalMIMETOServer, False, False)
            Return ConvertStringToBoolean(sbr.Value)
        Catch ex As Exception
            Return False
        Finally
            sbr = Nothing
        End Try
    End Function

    ''' <summary>
    ''' Value is converted implicitly to Integer; on any failure, including a missing rule or
    ''' non-numeric text, 6 retries are assumed.
    ''' </summary>
    Public Shared Function NumberOfWebRetries() As Integer
        Dim sbr As StateBusinessRule

        Try
            sbr = BusinessRules.GetBusinessRule(BusinessRulesTypeEnum.brtNumberOfWebRetries)
            Return sbr.Value
        Catch ex As Exception
            Return 6
        Finally
            sbr = Nothing
        End Try
    End Function

    ''' <summary>
    ''' Value is converted implicitly to Integer, so non-numeric text also lands in the Catch and
    ''' yields the default below.
    ''' </summary>
    Public Shared Function TimeBetweenWebRetries() As Integer
        Dim sbr As StateBusinessRule

        Try
            sbr = GetBusinessRule(BusinessRulesTypeEnum.brtTimeBetweenWebRetries)
            Return sbr.Value
        Catch
            ' if there is an error return 5 as the time between retries
            '   this is probably due to a configuration error
            '   If the value is not on the server the error will not be seen
            Return 5
        Finally
            sbr = Nothing
        End Try

    End Function

    ''' <summary>
    ''' The rule local lives inside the Try and no Finally is needed; any failure assigns False to
    ''' the function name.
    ''' </summary>
    Public Shared Function BankEx_AllowPostToVoidedFI() As Boolean
        Try
            Dim sbr As StateBusinessRule = GetBusinessRule(BusinessRulesTypeEnum.brtBankEx_AllowPostToVoidedFI)
            BankEx_AllowPostToVoidedFI = ConvertStringToBoolean(sbr.Value)
        Catch ex As Exception
            BankEx_AllowPostToVoidedFI = False
        End Try
    End Function
#End Region
    Public Shared Function GetMaxSearchRowsAllowed() As Long
        '   DO NOT USE OPTION STRICT
        Dim sbr As StateBusinessRule
        Dim max As Long

        Try
            sbr = GetBusinessRule(BusinessRulesTypeEnum.brtMaxSearchRowsReturned)

            ' Convert.ToInt64 lets values between Integer.MaxValue and Long.MaxValue be read and
            ' clamped instead of failing, so "3000000000" returns 2147483646 and "-7" returns 1;
            ' only values beyond the Long range raise OverflowException.
            max = Convert.ToInt64(sbr.Value)

            If max <= 0 Then
                ' too small a number, set to 1
                max = 1

            ElseIf max >= Integer.MaxValue Then
                ' too large a number, set it to one less than the integer max
                max = Integer.MaxValue - 1
            End If

            Return max

        Catch ex As OverflowException
            ' too large a value for max, set to be ok
            '	not possible to return a value of Integer.MaxValue, because
            '	the recordset could not be returned
            Return Integer.MaxValue - 1

        Catch ex As Exception
            ' The OverflowException handler must stay ahead of this general one, because handlers
            ' are tested in order and this one would otherwise catch overflows and rethrow them.
            Throw ex
        Finally
            sbr = Nothing
        End Try
    End Function
    ''' <summary>
    ''' Value is converted implicitly to Integer on assignment to the function name; failures are
    ''' rethrown.
    ''' </summary>
    Public Shared Function GetAllowFutureBenefitsWithinDays() As Integer
        Dim sbr As StateBusinessRule

        Try
            sbr = GetBusinessRule(BusinessRulesTypeEnum.brtCLNAllowFutureBenefitsWithinDays)
            GetAllowFutureBenefitsWithinDays = sbr.Value
        Catch ex As Exception
            Throw ex
        Finally
            sbr = Nothing
        End Try
    End Function

    ''' <summary>
    ''' Trims surrounding spaces before returning, so "  A  " becomes "A"; a Nothing value makes
    ''' Trim throw NullReferenceException, which is rethrown.
    ''' </summary>
    Public Shared Function GetCLNInitialContactTypeDefault() As String
        Dim sbr As StateBusinessRule
        Try
            sbr = GetBusinessRule(BusinessRulesTypeEnum.brtCLN_InitialContactTypeDefault)

            Return sbr.Value.Trim().ToString()

        Catch ex As Exception
            Throw ex
        Finally
            sbr = Nothing
        End Try

    End Function

    ''' <summary>
    ''' Print-order flag for direct ship; rethrows on failure.
    ''' </summary>
    Public Shared Function GetDirectShipPrintOrder() As Boolean
        Dim sbr As StateBusinessRule

        Try
            sbr = GetBusinessRule(BusinessRulesTypeEnum.brtDirectShipPrintOrder)
            GetDirectShipPrintOrder = ConvertStringToBoolean(sbr.Value)
        Catch ex As Exception
            Throw ex
        Finally
            sbr = Nothing
        End Try
    End Function

    ''' <summary>
    ''' Receipt flag read the same way as the print-order flag above, from its own rule.
    ''' </summary>
    Public Shared Function GetDirectShipPrintReceipt() As Boolean
        Dim sbr As StateBusinessRule

        Try
            sbr = GetBusinessRule(BusinessRulesTypeEnum.brtDirectShipPrintReceipt)
            GetDirectShipPrintReceipt = ConvertStringToBoolean(sbr.Value)
        Catch ex As Exception
            Throw ex
        Finally
            sbr = Nothing
        End Try
    End Function

    ''' <summary>
    ''' The Boolean from ConvertStringToBoolean passes through a String local and is converted back
    ''' with CType; failures at either step are rethrown.
    ''' </summary>
    Public Shared Function IsCreateMCAs() As Boolean
        Dim sbr As StateBusinessRule
        Dim strCreateMCAs As String

        Try
            sbr = GetBusinessRule(BusinessRulesTypeEnum.brtCreateMCAs)
            strCreateMCAs = ConvertStringToBoolean(sbr.Value)
            Return CType(strCreateMCAs, Boolean)
        Catch ex As Exception
            Throw ex
        Finally
            sbr = Nothing
        End Try
    End Function

    ''' <summary>
    ''' Value is converted implicitly to Integer when returned; failures are rethrown.
    ''' </summary>
    Public Shared Function GetInfantMCADueInMonths() As Integer
        Dim sbr As StateBusinessRule

        Try
            sbr = GetBusinessRule(BusinessRulesTypeEnum.brtInfantMCADueInMonths)
            Return sbr.Value
        Catch ex As Exception
            Throw ex
        Finally
            sbr = Nothing
        End Try
    End Function


    Public Shared Function GetDDEnableInternalInventory() As Boolean
        'TFS 6363
        'Returns State Business rule of determining if the Inventory Workflow is decentralised of centralised.
        Dim sbr As StateBusinessRule

        Try
            ' Flag read through ConvertStringToBoolean; a missing or malformed rule is rethrown.
            sbr = BusinessRules.GetBusinessRule(BusinessRulesTypeEnum.brtDD_EnableInternalInventory)
            Return ConvertStringToBoolean(sbr.Value)
        Catch ex As Exception
            Throw ex
        Finally
            sbr = Nothing
        End Try

    End Function
    Public Shared Function GetDDEnableQuickBooks() As Boolean
        'TFS 6363
        'Returns State Business rule of determining if QuickBooks is enabled.
        Dim sbr As StateBusinessRule

        Try
            ' Same pattern as the inventory flag, keyed to its own rule.
            sbr = BusinessRules.GetBusinessRule(BusinessRulesTypeEnum.brtDD_EnableQuickBooks)
            Return ConvertStringToBoolean(sbr.Value)
        Catch ex As Exception
            Throw ex
        Finally
            sbr = Nothing
        End Try

    End Function

    Public Shared Function GetPromptForPFDTUAdjustment() As Boolean
        ''TFS 7906
        Dim sbr As StateBusinessRule

        Try
            ' Plain flag; failures are rethrown rather than defaulted.
            sbr = GetBusinessRule(BusinessRulesTypeEnum.brtCLN_PromptForPFDTUAdjustment)
            Return ConvertStringToBoolean(sbr.Value)
        Catch ex As Exception
            Throw ex
        Finally
            sbr = Nothing
        End Try
    End Function
    Public Shared Function IncludeDirectDistEODReport() As Boolean
        ''TFS 7804
        Dim sbr As StateBusinessRule

        Try
            sbr = GetBusinessRule(BusinessRulesTypeEnum.brtIncludeDirectDistributionEODReports)
            ' Value is trimmed before conversion; a Nothing value makes Trim throw, and the Catch
            ' turns that, like any other failure, into False.
            IncludeDirectDistEODReport = ConvertStringToBoolean(sbr.Value.Trim())
        Catch ex As Exception
            IncludeDirectDistEODReport = False
        Finally
            sbr = Nothing
        End Try
    End Function
    Public Shared Function IncludeDirectDistEOMReport() As Boolean
        ''TFS 7804
        Dim sbr As StateBusinessRule

        Try
            sbr = GetBusinessRule(BusinessRulesTypeEnum.brtIncludeDirectDistributionEOMReports)
            ' Mirrors the end-of-day report flag for month-end reports, with the same trim and the
            ' same fallback to False.
            IncludeDirectDistEOMReport = ConvertStringToBoolean(sbr.Value.Trim())
        Catch ex As Exception
            IncludeDirectDistEOMReport = False
        Finally
            sbr = Nothing
        End Try
    End Function
    ''' <summary>
    ''' TFS:13225
    ''' </summary>
    ''' <returns> Returns the value of "Force End of Certification on First Day of Month system admin parameter" </returns>
    ''' <remarks></remarks>
    Public Shared Function GetBenefitsStartOnFirstDayOfMonth() As Boolean
        ' The rule read is brtCLN_BenefitsStartOnFirstDayOfMonth, converted through
        ' ConvertStringToBoolean; failures are rethrown.
        Dim sbr As StateBusinessRule

        Try
            sbr = BusinessRules.GetBusinessRule(BusinessRulesTypeEnum.brtCLN_BenefitsStartOnFirstDayOfMonth)
            Return ConvertStringToBoolean(sbr.Value)
        Catch ex As Exception
            Throw ex
        Finally
            sbr = Nothing
        End Try
    End Function

    Public Shared Function GetCreateInitialMonthToMonthBenefit() As Boolean
        Dim sbr As StateBusinessRule

        Try
            ' Flag read and rethrown on failure like the first-day-of-month rule above.
            sbr = BusinessRules.GetBusinessRule(BusinessRulesTypeEnum.brtCLN_CreateInitialMonthToMonthBenefit)
            Return ConvertStringToBoolean(sbr.Value)
        Catch ex As Exception
            Throw ex
        Finally
            sbr = Nothing
        End Try
    End Function
    ''' <summary>
    ''' Func used to get value of  brtCLN_SuggestLastBenefitForChildren system admin parameter
    ''' Fixed TFS:240
    ''' </summary>
    ''' <returns>Boolean</returns>
    Public Shared Function GetSuggestLastBenefitForChildren() As Boolean
        Dim sbr As StateBusinessRule

        Try
            ' Plain flag for the children rule; failures are rethrown.
            sbr = GetBusinessRule(BusinessRulesTypeEnum.brtCLN_SuggestLastBenefitForChildren)
            Return ConvertStringToBoolean(sbr.Value)
        Catch ex As Exception
            Throw ex
        Finally
            sbr = Nothing
        End Try
    End Function
    Public Shared Function GetAllowDelayBloodwork() As Boolean
        ''TFS 8229
        Dim sbr As StateBusinessRule

        Try
            ' Plain flag; failures are rethrown.
            sbr = GetBusinessRule(BusinessRulesTypeEnum.brtCLN_AllowDelayBloodwork)
            Return ConvertStringToBoolean(sbr.Value)
        Catch ex As Exception
            Throw ex
        Finally
            sbr = Nothing
        End Try
    End Function
    Public Shared Function CanPrintAgencyClinicInfoInChecks() As Boolean
        Dim sbr As StateBusinessRule

        Try
            ' Flag that callers consult per check; lookup or conversion failures are rethrown.
            sbr = BusinessRules.GetBusinessRule(BusinessRulesTypeEnum.brtPrintAgencyClinicInfoInChecks)
            Return ConvertStringToBoolean(sbr.Value)
        Catch ex As Exception
            Throw ex
        Finally
            sbr = Nothing
        End Try

    End Function

    Public Shared Function UseCrystalReportCheckLayout() As Boolean
        Dim sbr As StateBusinessRule
        Try
            ' Flag choosing the check layout; failures are rethrown rather than defaulted.
            sbr = BusinessRules.GetBusinessRule(BusinessRulesTypeEnum.brtUseCrystalReportCheckLayout)
            Return ConvertStringToBoolean(sbr.Value)
        Catch ex As Exception
            Throw ex
        Finally
            sbr = Nothing
        End Try
    End Function
    Public Shared Function GetSubstitutionWomenLMcf() As Decimal
        Dim sbr As StateBusinessRule
        Try

            sbr = GetBusinessRule(BusinessRulesTypeEnum.brtSubstitutionWomenLMcf)
            ' Value is converted implicitly to Decimal on assignment to the function name; the
            ' bare Throw rethrows the caught exception unchanged.
            GetSubstitutionWomenLMcf = sbr.Value
        Catch ex As Exception
            Throw
        Finally
            sbr = Nothing
        End Try
    End Function

    Public Shared Function GetSubstitutionChildrenLMcf() As Decimal
        Dim sbr As StateBusinessRule

        Try
            sbr = GetBusinessRule(BusinessRulesTypeEnum.brtSubstitutionChildrenLMcf)
            ' One of four substitution factors (Women, Children, Infants1, Infants245), each from
            ' its own rule with identical handling.
            GetSubstitutionChildrenLMcf = sbr.Value
        Catch ex As Exception
            Throw
        Finally
            sbr = Nothing
        End Try
    End Function

    Public Shared Function GetSubstitutionInfants1LMcf() As Decimal
        Dim sbr As StateBusinessRule

        Try
            sbr = GetBusinessRule(BusinessRulesTypeEnum.brtSubstitutionInfants1LMcf)
            ' Same Decimal conversion and rethrow as the Women and Children factors.
            GetSubstitutionInfants1LMcf = sbr.Value
        Catch ex As Exception
            Throw
        Finally
            sbr = Nothing
        End Try
    End Function

    Public Shared Function GetSubstitutionInfants245LMcf() As Decimal
        Dim sbr As StateBusinessRule

        Try
            sbr = GetBusinessRule(BusinessRulesTypeEnum.brtSubstitutionInfants245LMcf)
            ' Same Decimal conversion and rethrow as the other three factors.
            GetSubstitutionInfants245LMcf = sbr.Value
        Catch ex As Exception
            Throw
        Finally
            sbr = Nothing
        End Try
    End Function


    ''' <summary>
    ''' TFS-8477  : Infant Certification Length
    '''             - Modified code for not using the Option Strict to have an integer value returned from state configuration and convert it to a string by user 
    '''             previous array sizer variable length was declared as string.
    '''             - returned the value from State Business Rule Configuration rather than hard coding it to 1.
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function InfantCertLength() As Integer
        ' The starting value 0 is never returned on failure, because a failed read or conversion
        ' is rethrown instead of falling back.
        Dim intLen As Integer = 0
        Dim sbr As StateBusinessRule

        Try
            sbr = GetBusinessRule(BusinessRulesTypeEnum.brtInfantCertLength)
            ' Value is converted implicitly to Integer here, so non-numeric text fails at this
            ' line.
            intLen = sbr.Value
            Return intLen
        Catch ex As Exception
            Throw ex
        Finally
            sbr = Nothing
        End Try

    End Function

    Public Shared Function InfantReCertBefore1stBirthday() As Boolean
        ' The default False is likewise never returned on failure; only a successful conversion
        ' reaches the Return.
        Dim bln As Boolean = False
        Dim sbr As StateBusinessRule
        Try
            sbr = GetBusinessRule(BusinessRulesTypeEnum.brtInfantReCertBefore1stBirthday)
            bln = ConvertStringToBoolean(sbr.Value)
            Return bln
        Catch ex As Exception
            Throw ex
        Finally
            sbr = Nothing
        End Try
    End Function

    Public Shared Function UsesBatchIssuance() As Boolean
        Dim sbr As StateBusinessRule

        Try
            sbr = BusinessRules.GetBusinessRule(BusinessRulesTypeEnum.UsesBatchIssuance)
            ' Reads the UsesBatchIssuance enum member and assigns the flag to the function name; a
            ' failure is rethrown with the bare Throw.
            UsesBatchIssuance = ConvertStringToBoolean(sbr.Value)

        Catch ex As Exception
            Throw
        Finally
            sbr = Nothing
        End Try
    End Function


End Class
