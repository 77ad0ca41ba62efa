' Turns stored state business rules into typed answers for scheduling, certification, reports,
' vendor administration, fiscal years and end-of-day processing. Each function except
' GetVendorIdLength passes one BusinessRulesTypeEnum member to GetBusinessRule. It then reads the
' returned rule's Value, or its Description for the report heading, and converts it to Boolean,
' Integer, String, Char, Date or VendorIDAssignmentMethodEnum. The functions keep no fields of
' their own, so callers may invoke them in any order. GetVendorIdLength is the only one that
' chains: it asks GetVendorIDAssignmentMethod first and may then delegate to GetStampLength. Every
' function catches and rethrows, so lookup and conversion errors reach the caller.
Option Strict On
Option Explicit On
Imports Wic.Common
Imports MWDS = DRALENIA.BPDS.DataAccess
Imports System.Data.SqlClient
Imports WIC.SystemCodeTablesCache
Imports Wic.Security
Imports Wic.Security.SecurityRules

Partial Public Class BusinessRules

#Region "Schedule Subroutines"

    ''' <summary>
    ''' Returns exactly what ConvertStringToBoolean makes of the rule's Value text. How blank or
    ''' unexpected text maps to True or False is decided there, not here, and the same holds for
    ''' every Boolean reader in this class.
    ''' </summary>
    Public Shared Function CanCertifyTillEOM() As Boolean
        Dim BooleanValue As Boolean
        Dim BusinessRule As StateBusinessRule
        Try
            ' There is no Nothing check here. If GetBusinessRule yields Nothing, reading Value
            ' raises a NullReferenceException that the Catch rethrows. Only GetFiscalYear and
            ' GetFederalFiscalYearEndDate test the rule for Nothing before using it.
            BusinessRule = GetBusinessRule(BusinessRulesTypeEnum.brtCertEndOfMonth)
            BooleanValue = ConvertStringToBoolean(BusinessRule.Value)
            Return BooleanValue
        Catch ex As Exception
            Throw ex
        Finally
            ' The Finally runs after the Return expression has already been evaluated, so clearing
            ' the local never changes what the caller receives.
            BusinessRule = Nothing
        End Try
    End Function


    ''' <summary>
    ''' CType from String to Integer parses the Value text numerically and then rounds to even. For
    ''' example, "6" gives 6, and "6.5" also gives 6. Text that is not numeric throws
    ''' InvalidCastException, which is rethrown.
    ''' </summary>
    Public Shared Function ChildCertLength() As Integer
        Dim BooleanValue As Integer = 0
        Dim BusinessRule As StateBusinessRule
        Try
            BusinessRule = GetBusinessRule(BusinessRulesTypeEnum.brtChildCertLength)
            BooleanValue = CType(BusinessRule.Value, Integer)
            Return BooleanValue
        Catch ex As Exception
            Throw ex
        Finally
            BusinessRule = Nothing
        End Try
    End Function

#End Region

#Region "Certification Subroutines"

    Public Shared Function IsPhysicallyPresent() As Boolean
        Dim BooleanValue As Boolean
        Dim BusinessRule As StateBusinessRule
        Try
            ' Reads a different rule from RequiresBloodIfNotPhysicallyPresent and
            ' RequiresHtWtIfNotPhysicallyPresent. Nothing in this class combines them, so callers
            ' must combine the flags themselves.
            BusinessRule = GetBusinessRule(BusinessRulesTypeEnum.brtPhysicallyPresent)
            BooleanValue = ConvertStringToBoolean(BusinessRule.Value)
            Return BooleanValue
        Catch ex As Exception
            Throw ex
        Finally
            BusinessRule = Nothing
        End Try
    End Function

    ''' <summary>
    ''' Independent of RequiresBloodIfNotPhysicallyPresent: the two rules can be configured to
    ''' disagree, and neither function consults the other.
    ''' </summary>
    Public Shared Function RequiresBlood() As Boolean
        Dim BooleanValue As Boolean
        Dim BusinessRule As StateBusinessRule
        Try
            BusinessRule = GetBusinessRule(BusinessRulesTypeEnum.brtRequireBlood)
            BooleanValue = ConvertStringToBoolean(BusinessRule.Value)
            Return BooleanValue
        Catch ex As Exception
            Throw ex
        Finally
            BusinessRule = Nothing
        End Try
    End Function

    Public Shared Function RequiresBWNote() As Boolean
        Dim BooleanValue As Boolean
        Dim BusinessRule As StateBusinessRule
        Try
            BusinessRule = GetBusinessRule(BusinessRulesTypeEnum.brtBWRequireNote)
            BooleanValue = ConvertStringToBoolean(BusinessRule.Value)
            Return BooleanValue
        Catch ex As Exception
            Throw ex
        Finally
            BusinessRule = Nothing
        End Try
    End Function

    ''' <summary>
    ''' The Integer conversion behaves as in ChildCertLength: numeric text is parsed and rounded,
    ''' and anything else throws.
    ''' </summary>
    Public Shared Function GetBWIssuanceLimit() As Integer
        Dim BooleanValue As Integer
        Dim BusinessRule As StateBusinessRule
        Try
            BusinessRule = GetBusinessRule(BusinessRulesTypeEnum.brtBWIssuanceLimit)
            BooleanValue = CType(BusinessRule.Value, Integer)
            Return BooleanValue
        Catch ex As Exception
            Throw ex
        Finally
            BusinessRule = Nothing
        End Try
    End Function

    ''' <summary>
    ''' Only reports the configured flag; whatever checking of later certifications it enables
    ''' happens in the callers.
    ''' </summary>
    Public Shared Function ShouldCheckSubsequentCertification() As Boolean
        Dim BooleanValue As Boolean
        Dim BusinessRule As StateBusinessRule
        Try
            BusinessRule = GetBusinessRule(BusinessRulesTypeEnum.brtCheckCertification)
            BooleanValue = ConvertStringToBoolean(BusinessRule.Value)
            Return BooleanValue
        Catch ex As Exception
            Throw ex
        Finally
            BusinessRule = Nothing
        End Try
    End Function

    ''' <summary>
    ''' Does not call IsPhysicallyPresent itself; the "if not physically present" condition has to
    ''' be applied by the caller.
    ''' </summary>
    Public Shared Function RequiresHtWtIfNotPhysicallyPresent() As Boolean
        Dim BooleanValue As Boolean
        Dim BusinessRule As StateBusinessRule
        Try
            BusinessRule = GetBusinessRule(BusinessRulesTypeEnum.brtRequireHtWt)
            BooleanValue = ConvertStringToBoolean(BusinessRule.Value)
            Return BooleanValue
        Catch ex As Exception
            Throw ex
        Finally
            BusinessRule = Nothing
        End Try
    End Function

    Public Shared Function RequiresBloodIfNotPhysicallyPresent() As Boolean
        Dim BooleanValue As Boolean
        Dim BusinessRule As StateBusinessRule
        Try
            BusinessRule = GetBusinessRule(BusinessRulesTypeEnum.brtRequireBloodIfNotPhysicallyPresent)
            BooleanValue = ConvertStringToBoolean(BusinessRule.Value)
            Return BooleanValue
        Catch ex As Exception
            Throw ex
        Finally
            BusinessRule = Nothing
        End Try
    End Function

#End Region

#Region "Reports Subroutines"

    ''' <summary>
    ''' This is the only function here that returns the rule's Description rather than its Value.
    ''' The text is returned unconverted, so whatever the Description holds, including Nothing,
    ''' reaches the caller as is.
    ''' </summary>
    Public Shared Function GetReportHeading() As String
        Dim StringValue As String
        Dim BusinessRule As StateBusinessRule
        Try
            BusinessRule = GetBusinessRule(BusinessRulesTypeEnum.brtReportHeading)
            StringValue = BusinessRule.Description
            Return StringValue
        Catch ex As Exception
            Throw ex
        Finally
            BusinessRule = Nothing
        End Try
    End Function

#End Region

#Region "Vendor Administration Subroutines"

    ''' <summary>
    ''' Performs two lookups: the assignment method, then either the stamp-length rule or the
    ''' vendor-id-length rule. For example, if the method rule holds UseStampNumber's number and the
    ''' stamp-length Value is "5", the result is 5 whatever the vendor-id-length rule says.
    ''' </summary>
    Public Shared Function GetVendorIdLength() As Integer
        Dim IntValue As Integer
        Dim BusinessRule As StateBusinessRule
        Try
            ' The method is resolved first, so a malformed method rule throws before either length
            ' rule is read. This function has no Finally, because the stamp path never assigns
            ' BusinessRule.
            If GetVendorIDAssignmentMethod() = VendorIDAssignmentMethodEnum.UseStampNumber Then
                IntValue = GetStampLength()
            Else
                BusinessRule = GetBusinessRule(BusinessRulesTypeEnum.brtVendorIdLength)
                IntValue = CType(BusinessRule.Value, Integer)
            End If
            Return IntValue
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' GetVendorIdLength also returns this value whenever vendor ids are assigned from stamp
    ''' numbers. Changing this rule therefore changes the vendor id length in that mode too.
    ''' </summary>
    Public Shared Function GetStampLength() As Integer
        Dim IntValue As Integer
        Dim BusinessRule As StateBusinessRule
        Try
            BusinessRule = GetBusinessRule(BusinessRulesTypeEnum.brtStampLength)
            IntValue = CType(BusinessRule.Value, Integer)
            Return IntValue
        Catch ex As Exception
            Throw ex
        Finally
            BusinessRule = Nothing
        End Try
    End Function

    ''' <summary>
    ''' The Boolean from ConvertStringToBoolean is turned into the text "True" or "False" and then
    ''' back. CType round-trips both strings, so the result is exactly ConvertStringToBoolean's
    ''' output.
    ''' </summary>
    Public Shared Function GetOtherWICProgramsServed() As Boolean
        Dim IntValue As String
        Dim BusinessRule As StateBusinessRule
        Try
            BusinessRule = GetBusinessRule(BusinessRulesTypeEnum.brtOtherWICProgramsServed)
            IntValue = CType(ConvertStringToBoolean(BusinessRule.Value), String)
            Return CType(IntValue, Boolean)
        Catch ex As Exception
            Throw ex
        Finally
            BusinessRule = Nothing
        End Try
    End Function

    ''' <summary>
    ''' Uses the same Boolean-to-String-to-Boolean round trip as GetOtherWICProgramsServed, so the
    ''' result equals ConvertStringToBoolean's answer for the Value.
    ''' </summary>
    Public Shared Function GetFormulaWholesalerEnabled() As Boolean
        Dim IntValue As String
        Dim BusinessRule As StateBusinessRule
        Try
            BusinessRule = GetBusinessRule(BusinessRulesTypeEnum.brtFormulaWholesalerEnabled)
            IntValue = CType(ConvertStringToBoolean(BusinessRule.Value), String)
            Return CType(IntValue, Boolean)
        Catch ex As Exception
            Throw ex
        Finally
            BusinessRule = Nothing
        End Try
    End Function

    ''' <summary>
    ''' Same round trip as GetOtherWICProgramsServed; a Nothing rule surfaces as a rethrown
    ''' NullReferenceException rather than False.
    ''' </summary>
    Public Shared Function GetPrimaryAgency() As Boolean
        Dim IntValue As String
        Dim BusinessRule As StateBusinessRule
        Try
            BusinessRule = GetBusinessRule(BusinessRulesTypeEnum.brtPrimaryAgency)
            IntValue = CType(ConvertStringToBoolean(BusinessRule.Value), String)
            Return CType(IntValue, Boolean)
        Catch ex As Exception
            Throw ex
        Finally
            BusinessRule = Nothing
        End Try
    End Function


#End Region

#Region "UserAdministration Subroutines"

    ''' <summary>
    ''' Same conversion path as the vendor flags above, applied to its own rule.
    ''' </summary>
    Public Shared Function GetSaveVendorLetters() As Boolean
        Dim IntValue As String
        Dim BusinessRule As StateBusinessRule
        Try
            BusinessRule = GetBusinessRule(BusinessRulesTypeEnum.brtSaveVendorLetters)
            IntValue = CType(ConvertStringToBoolean(BusinessRule.Value), String)
            Return CType(IntValue, Boolean)
        Catch ex As Exception
            Throw ex
        Finally
            BusinessRule = Nothing
        End Try
    End Function

#End Region

#Region "Complaint Subroutines"

    ''' <summary>
    ''' Reports only the configured flag. No date is examined here, so any comparison of complaint
    ''' dates with today is left to the caller.
    ''' </summary>
    Public Shared Function IsComplaintDateToday() As Boolean
        Dim IntValue As String
        Dim BusinessRule As StateBusinessRule
        Try
            BusinessRule = GetBusinessRule(BusinessRulesTypeEnum.brtComplaint)
            IntValue = CType(ConvertStringToBoolean(BusinessRule.Value), String)
            Return CType(IntValue, Boolean)
        Catch ex As Exception
            Throw ex
        Finally
            BusinessRule = Nothing
        End Try
    End Function

#End Region

#Region "Shared Properties"

    ''' <summary>
    ''' Same Boolean round trip as GetOtherWICProgramsServed.
    ''' </summary>
    Public Shared Function GetCaseloadServiceSite() As Boolean
        Dim IntValue As String
        Dim BusinessRule As StateBusinessRule
        Try
            BusinessRule = GetBusinessRule(BusinessRulesTypeEnum.brtCaseloadservicesite)
            IntValue = CType(ConvertStringToBoolean(BusinessRule.Value), String)
            Return CType(IntValue, Boolean)
        Catch ex As Exception
            Throw ex
        Finally
            BusinessRule = Nothing
        End Try
    End Function

    ''' <summary>
    ''' Reads the first two characters of the rule's Value as the fiscal year's last month. A date
    ''' in or before that month is labelled with its own calendar year; a later date is labelled
    ''' with the next year. With a Value starting "09", 15 Aug 2023 gives "2023" and 15 Nov 2023
    ''' gives "2024".
    ''' </summary>
    Public Shared Function GetFiscalYear(ByVal valueDateTime As Date) As String
        Dim BusinessRule As StateBusinessRule
        Dim TempFiscalYearEndMonth As Integer
        Try
            BusinessRule = GetBusinessRule(BusinessRulesTypeEnum.brtFiscalYearEnd)
            ' A missing rule yields an empty string rather than an exception, so callers must be
            ' ready for "". GetFederalFiscalYearEndDate reads the same rule as a full Date, so its
            ' Value has to satisfy both readers.
            If (BusinessRule IsNot Nothing) Then
                'Parsing the value to get the month.
                TempFiscalYearEndMonth = CType(Mid(BusinessRule.Value, 1, 2), Integer)
                ' The comparison is inclusive: a date falling in the end month itself still
                ' belongs to its own calendar year. A two-character prefix that isn't numeric
                ' makes the conversion above throw InvalidCastException, which is rethrown.
                If (Month(valueDateTime) <= TempFiscalYearEndMonth) Then
                    Return CStr(Year(valueDateTime))
                ElseIf (Month(valueDateTime) > TempFiscalYearEndMonth) Then
                    Return CStr(Year(valueDateTime) + 1)
                Else
                    Return ""
                End If
            Else
                Return ""
            End If
        Catch ex As Exception
            Throw ex
        Finally
            BusinessRule = Nothing
        End Try
    End Function

    ''' <summary>
    ''' Reads the same rule as GetFiscalYear but converts the whole Value with VB's culture-aware
    ''' CType. The stored text must therefore parse as a date in the current culture, or
    ''' InvalidCastException is rethrown.
    ''' </summary>
    Public Shared Function GetFederalFiscalYearEndDate(ByVal valueDateTime As Date) As Date
        Dim BusinessRule As StateBusinessRule
        Try
            BusinessRule = GetBusinessRule(BusinessRulesTypeEnum.brtFiscalYearEnd)
            If (BusinessRule IsNot Nothing) Then
                Return CType(BusinessRule.Value, Date)
            Else
                ' Returning Nothing from a Date function yields Date's default of 1 Jan 0001 at
                ' midnight, not a null. Callers must compare against Date.MinValue to detect a
                ' missing rule.
                Return Nothing
            End If
        Catch ex As Exception
            Throw ex
        Finally
            BusinessRule = Nothing
        End Try
    End Function

    ''' <summary>
    ''' CType from String to an enum converts through the enum's underlying integer. The Value must
    ''' therefore hold the member's number as text, such as "1", not its name. A number with no
    ''' matching member still converts without error.
    ''' </summary>
    Public Shared Function GetVendorIDAssignmentMethod() As VendorIDAssignmentMethodEnum
        Dim BusinessRule As StateBusinessRule
        Dim StringValue As String
        Try
            BusinessRule = GetBusinessRule(BusinessRulesTypeEnum.brtVendorIDAssignmentMethod)
            StringValue = BusinessRule.Value
            Return CType(StringValue, VendorIDAssignmentMethodEnum)
        Catch ex As Exception
            Throw ex
        Finally
            BusinessRule = Nothing
        End Try
    End Function


#End Region

#Region "Zero Call Reporting Exports"

    ''' <summary>
    ''' Each export flag in this group is a separate rule; none of these functions consults another,
    ''' so any one can be enabled alone.
    ''' </summary>
    Public Shared Function CanIncludeCaseCounts() As Boolean
        Dim _value As Boolean
        Dim _businessRule As StateBusinessRule
        Try
            _businessRule = GetBusinessRule(BusinessRulesTypeEnum.brtIncludeCaseCounts)
            _value = ConvertStringToBoolean(_businessRule.Value)
            Return _value
        Catch ex As Exception
            Throw ex
        Finally
            _businessRule = Nothing
        End Try
    End Function

    ''' <summary>
    ''' Independent of CanIncludeHighRiskReports: one rule governs export tables and the other
    ''' report groups, and they are looked up separately.
    ''' </summary>
    Public Shared Function CanIncludeHighRiskData() As Boolean
        Dim _value As Boolean
        Dim _businessRule As StateBusinessRule
        Try
            _businessRule = GetBusinessRule(BusinessRulesTypeEnum.brtIncludeHighRiskData)
            _value = ConvertStringToBoolean(_businessRule.Value)
            Return _value
        Catch ex As Exception
            Throw ex
        Finally
            _businessRule = Nothing
        End Try
    End Function

    Public Shared Function CanIncludeCaseloadUnduplicatedTables() As Boolean
        Dim _value As Boolean
        Dim _businessRule As StateBusinessRule
        Try
            _businessRule = GetBusinessRule(BusinessRulesTypeEnum.brtIncludeCaseloadUnduplicatedTables)
            _value = ConvertStringToBoolean(_businessRule.Value)
            Return _value
        Catch ex As Exception
            Throw ex
        Finally
            _businessRule = Nothing
        End Try
    End Function

    ''' <summary>
    ''' Like its neighbours, converts only through ConvertStringToBoolean; a missing rule throws
    ''' instead of returning False.
    ''' </summary>
    Public Shared Function CanIncludeDualEnrollmentTables() As Boolean
        Dim _value As Boolean
        Dim _businessRule As StateBusinessRule
        Try
            _businessRule = GetBusinessRule(BusinessRulesTypeEnum.brtIncludeDualEnrollmentTables)
            _value = ConvertStringToBoolean(_businessRule.Value)
            Return _value
        Catch ex As Exception
            Throw ex
        Finally
            _businessRule = Nothing
        End Try
    End Function

    Public Shared Function CanIncludeParticipantFormula() As Boolean
        Dim _value As Boolean
        Dim _businessRule As StateBusinessRule
        Try
            _businessRule = GetBusinessRule(BusinessRulesTypeEnum.brtIncludeParticipantFormula)
            _value = ConvertStringToBoolean(_businessRule.Value)
            Return _value
        Catch ex As Exception
            Throw ex
        Finally
            _businessRule = Nothing
        End Try
    End Function

    Public Shared Function CanIncludeRedemptionTables() As Boolean
        Dim _value As Boolean
        Dim _businessRule As StateBusinessRule
        Try
            _businessRule = GetBusinessRule(BusinessRulesTypeEnum.brtIncludeRedemptionTables)
            _value = ConvertStringToBoolean(_businessRule.Value)
            Return _value
        Catch ex As Exception
            Throw ex
        Finally
            _businessRule = Nothing
        End Try
    End Function

    ''' <summary>
    ''' Last of the export-table flags; each call repeats the lookup, so a caller testing several
    ''' flags makes one GetBusinessRule call per flag.
    ''' </summary>
    Public Shared Function CanIncludeCaseloadProjection() As Boolean
        Dim _value As Boolean
        Dim _businessRule As StateBusinessRule
        Try
            _businessRule = GetBusinessRule(BusinessRulesTypeEnum.brtIncludeCaseloadProjection)
            _value = ConvertStringToBoolean(_businessRule.Value)
            Return _value
        Catch ex As Exception
            Throw ex
        Finally
            _businessRule = Nothing
        End Try
    End Function

#End Region

#Region "Active Export Files"

    ''' <summary>
    ''' Same single-rule Boolean pattern as the export flags, kept under its own rule type.
    ''' </summary>
    Public Shared Function CanIncludeCDCFiles() As Boolean
        Dim _value As Boolean
        Dim _businessRule As StateBusinessRule
        Try
            _businessRule = GetBusinessRule(BusinessRulesTypeEnum.brtIncludeCDCFiles)
            _value = ConvertStringToBoolean(_businessRule.Value)
            Return _value
        Catch ex As Exception
            Throw ex
        Finally
            _businessRule = Nothing
        End Try
    End Function

#End Region

#Region "Finance Subroutines"

    ''' <summary>
    ''' Same single-rule Boolean pattern; no other finance rule is consulted.
    ''' </summary>
    Public Shared Function CanIncludeBankReconciliation() As Boolean
        Dim _value As Boolean
        Dim _businessRule As StateBusinessRule
        Try
            _businessRule = GetBusinessRule(BusinessRulesTypeEnum.brtIncludeBankReconciliation)
            _value = ConvertStringToBoolean(_businessRule.Value)
            Return _value
        Catch ex As Exception
            Throw ex
        Finally
            _businessRule = Nothing
        End Try
    End Function

#End Region

#Region "Report Groups"

    ''' <summary>
    ''' The report-group flags are independent of the optional-report flags below. For example,
    ''' CanIncludeNutritionReports and CanIncludeOptionalNutritionReports read different rules, and
    ''' neither implies the other.
    ''' </summary>
    Public Shared Function CanIncludeFinancialReports() As Boolean
        Dim _value As Boolean
        Dim _businessRule As StateBusinessRule
        Try
            _businessRule = GetBusinessRule(BusinessRulesTypeEnum.brtIncludeFinancialReports)
            _value = ConvertStringToBoolean(_businessRule.Value)
            Return _value
        Catch ex As Exception
            Throw ex
        Finally
            _businessRule = Nothing
        End Try
    End Function

    Public Shared Function CanIncludeHighRiskReports() As Boolean
        Dim _value As Boolean
        Dim _businessRule As StateBusinessRule
        Try
            _businessRule = GetBusinessRule(BusinessRulesTypeEnum.brtIncludeHighRiskReports)
            _value = ConvertStringToBoolean(_businessRule.Value)
            Return _value
        Catch ex As Exception
            Throw ex
        Finally
            _businessRule = Nothing
        End Try
    End Function

    Public Shared Function CanIncludeNutritionReports() As Boolean
        Dim _value As Boolean
        Dim _businessRule As StateBusinessRule
        Try
            _businessRule = GetBusinessRule(BusinessRulesTypeEnum.brtIncludeNutritionReports)
            _value = ConvertStringToBoolean(_businessRule.Value)
            Return _value
        Catch ex As Exception
            Throw ex
        Finally
            _businessRule = Nothing
        End Try
    End Function

    Public Shared Function CanIncludeFoodInstrumentReports() As Boolean
        Dim _value As Boolean
        Dim _businessRule As StateBusinessRule
        Try
            _businessRule = GetBusinessRule(BusinessRulesTypeEnum.brtIncludeFoodInstrumentReports)
            _value = ConvertStringToBoolean(_businessRule.Value)
            Return _value
        Catch ex As Exception
            Throw ex
        Finally
            _businessRule = Nothing
        End Try
    End Function

    ''' <summary>
    ''' Reads its own rule; enabling operational reports does not affect
    ''' CanIncludeOptionalOperationReports.
    ''' </summary>
    Public Shared Function CanIncludeOperationalReports() As Boolean
        Dim _value As Boolean
        Dim _businessRule As StateBusinessRule
        Try
            _businessRule = GetBusinessRule(BusinessRulesTypeEnum.brtIncludeOperationalReports)
            _value = ConvertStringToBoolean(_businessRule.Value)
            Return _value
        Catch ex As Exception
            Throw ex
        Finally
            _businessRule = Nothing
        End Try
    End Function

    Public Shared Function CanIncludeVendorReports() As Boolean
        Dim _value As Boolean
        Dim _businessRule As StateBusinessRule
        Try
            _businessRule = GetBusinessRule(BusinessRulesTypeEnum.brtIncludeVendorReports)
            _value = ConvertStringToBoolean(_businessRule.Value)
            Return _value
        Catch ex As Exception
            Throw ex
        Finally
            _businessRule = Nothing
        End Try
    End Function

#End Region

#Region "Optional Items Reports"

    ''' <summary>
    ''' The optional-report flags follow the same pattern as the report groups; whether an optional
    ''' group also needs its main group enabled is not checked here.
    ''' </summary>
    Public Shared Function CanIncludeOptionalCaseloadReports() As Boolean
        Dim _value As Boolean
        Dim _businessRule As StateBusinessRule
        Try
            _businessRule = GetBusinessRule(BusinessRulesTypeEnum.brtIncludeOptionalCaseloadReports)
            _value = ConvertStringToBoolean(_businessRule.Value)
            Return _value
        Catch ex As Exception
            Throw ex
        Finally
            _businessRule = Nothing
        End Try
    End Function

    Public Shared Function CanIncludeOptionalNutritionReports() As Boolean
        Dim _value As Boolean
        Dim _businessRule As StateBusinessRule
        Try
            _businessRule = GetBusinessRule(BusinessRulesTypeEnum.brtIncludeOptionalNutritionReports)
            _value = ConvertStringToBoolean(_businessRule.Value)
            Return _value
        Catch ex As Exception
            Throw ex
        Finally
            _businessRule = Nothing
        End Try
    End Function

    Public Shared Function CanIncludeOptionalEnrollmentReports() As Boolean
        Dim _value As Boolean
        Dim _businessRule As StateBusinessRule
        Try
            _businessRule = GetBusinessRule(BusinessRulesTypeEnum.brtIncludeOptionalEnrollmentReports)
            _value = ConvertStringToBoolean(_businessRule.Value)
            Return _value
        Catch ex As Exception
            Throw ex
        Finally
            _businessRule = Nothing
        End Try
    End Function

    Public Shared Function CanIncludeOptionalFoodInstrumentReports() As Boolean
        Dim _value As Boolean
        Dim _businessRule As StateBusinessRule
        Try
            _businessRule = GetBusinessRule(BusinessRulesTypeEnum.brtIncludeOptionalFoodInstrumentReports)
            _value = ConvertStringToBoolean(_businessRule.Value)
            Return _value
        Catch ex As Exception
            Throw ex
        Finally
            _businessRule = Nothing
        End Try
    End Function

    Public Shared Function CanIncludeOptionalOperationReports() As Boolean
        Dim _value As Boolean
        Dim _businessRule As StateBusinessRule
        Try
            _businessRule = GetBusinessRule(BusinessRulesTypeEnum.brtIncludeOptionalOperationReports)
            _value = ConvertStringToBoolean(_businessRule.Value)
            Return _value
        Catch ex As Exception
            Throw ex
        Finally
            _businessRule = Nothing
        End Try
    End Function

    ''' <summary>
    ''' Last optional flag; a Nothing rule raises a NullReferenceException that is rethrown, as with
    ''' the others.
    ''' </summary>
    Public Shared Function CanIncludeOptionalVendorReports() As Boolean
        Dim _value As Boolean
        Dim _businessRule As StateBusinessRule
        Try
            _businessRule = GetBusinessRule(BusinessRulesTypeEnum.brtIncludeOptionalVendorReports)
            _value = ConvertStringToBoolean(_businessRule.Value)
            Return _value
        Catch ex As Exception
            Throw ex
        Finally
            _businessRule = Nothing
        End Try
    End Function

#End Region

#Region "Nutrition Risk EOD - Enrollment Tables"

    ''' <summary>
    ''' Only a Value of exactly one character is used as is; any other length falls back to '2'. For
    ''' example, "3" gives '3', while "" or "10" gives '2'. A Nothing Value fails on Length and is
    ''' rethrown.
    ''' </summary>
    Public Shared Function EOD3MonthRollingAverageNbrStandardDeviations() As Char
        Dim _char As Char
        Dim _businessRule As StateBusinessRule
        Try
            _businessRule = GetBusinessRule(BusinessRulesTypeEnum.brtEOD3MonthRollingAvNbrStdDeviations)
            If _businessRule.Value.Length = 1 Then
                _char = Convert.ToChar(_businessRule.Value)
            Else
                _char = "2"c
            End If
            Return _char
        Catch ex As Exception
            Throw ex
        Finally
            _businessRule = Nothing
        End Try
    End Function

    ''' <summary>
    ''' Has no length guard, unlike the function above. Convert.ToChar(String) accepts only a
    ''' one-character string: longer or empty text throws FormatException, and Nothing throws
    ''' ArgumentNullException.
    ''' </summary>
    Public Shared Function EOD3MonthRollingAverageVarianceMethod() As Char
        Dim _char As Char
        Dim _businessRule As StateBusinessRule
        Try
            _businessRule = GetBusinessRule(BusinessRulesTypeEnum.brtEOD3MonthRollingAvgVarianceMethod)
            _char = Convert.ToChar(_businessRule.Value)
            Return _char
        Catch ex As Exception
            Throw ex
        Finally
            _businessRule = Nothing
        End Try
    End Function

    ''' <summary>
    ''' VB's CType from String to Char keeps just the first character and returns Chr(0) for empty
    ''' or Nothing text. For example, "10" gives '1', where
    ''' EOD3MonthRollingAverageNbrStandardDeviations would give '2' for the same text.
    ''' </summary>
    Public Shared Function ThreeMonthRollingAverageDeviations() As Char
        Dim _char As Char
        Dim _businessRule As StateBusinessRule
        Try
            _businessRule = GetBusinessRule(BusinessRulesTypeEnum.brtThreeMonthRollingAverageDeviations)
            _char = CType(_businessRule.Value, Char)
            Return _char
        Catch ex As Exception
            Throw ex
        Finally
            _businessRule = Nothing
        End Try
    End Function

    ''' <summary>
    ''' Nothing here links this flag to the two character rules above; they can be read whether it
    ''' is True or False, so callers decide when they apply.
    ''' </summary>
    Public Shared Function EOD3MonthRollingAverage() As Boolean
        Dim _value As Boolean
        Dim _businessRule As StateBusinessRule
        Try
            _businessRule = GetBusinessRule(BusinessRulesTypeEnum.brtEOD3MonthRollingAvg)
            _value = ConvertStringToBoolean(_businessRule.Value)
            Return _value
        Catch ex As Exception
            Throw ex
        Finally
            _businessRule = Nothing
        End Try
    End Function

    ''' <summary>
    ''' Each end-of-day step flag is a separate rule read through ConvertStringToBoolean. These
    ''' functions do not enforce any order in which the steps run.
    ''' </summary>
    Public Shared Function ProcessSanctionPoints() As Boolean
        Dim _value As Boolean
        Dim _businessRule As StateBusinessRule
        Try
            _businessRule = GetBusinessRule(BusinessRulesTypeEnum.brtProcessSanctionPoints)
            _value = ConvertStringToBoolean(_businessRule.Value)
            Return _value
        Catch ex As Exception
            Throw ex
        Finally
            _businessRule = Nothing
        End Try
    End Function

    ''' <summary>
    ''' Independent of ProcessSanctionPoints: the two steps can be switched on or off separately.
    ''' </summary>
    Public Shared Function ProcessPendngDisQualifications() As Boolean
        Dim _value As Boolean
        Dim _businessRule As StateBusinessRule
        Try
            _businessRule = GetBusinessRule(BusinessRulesTypeEnum.brtProcessPendingDisqualifications)
            _value = ConvertStringToBoolean(_businessRule.Value)
            Return _value
        Catch ex As Exception
            Throw ex
        Finally
            _businessRule = Nothing
        End Try
    End Function

    Public Shared Function ProcessPeerGroupFITypePriceHist() As Boolean
        Dim _value As Boolean
        Dim _businessRule As StateBusinessRule
        Try
            _businessRule = GetBusinessRule(BusinessRulesTypeEnum.brtProcessPeerGroupFITypePriceHist)
            _value = ConvertStringToBoolean(_businessRule.Value)
            Return _value
        Catch ex As Exception
            Throw ex
        Finally
            _businessRule = Nothing
        End Try
    End Function

    ''' <summary>
    ''' Adjustments, archives and purges each read their own rule; nothing here requires archives to
    ''' be enabled before purges.
    ''' </summary>
    Public Shared Function ProcessAdjustments() As Boolean
        Dim _value As Boolean
        Dim _businessRule As StateBusinessRule
        Try
            _businessRule = GetBusinessRule(BusinessRulesTypeEnum.brtProcessMemberAdjustments)
            _value = ConvertStringToBoolean(_businessRule.Value)
            Return _value
        Catch ex As Exception
            Throw ex
        Finally
            _businessRule = Nothing
        End Try
    End Function

    Public Shared Function ProcessArchives() As Boolean
        Dim _value As Boolean
        Dim _businessRule As StateBusinessRule
        Try
            _businessRule = GetBusinessRule(BusinessRulesTypeEnum.brtProcessMemberArchives)
            _value = ConvertStringToBoolean(_businessRule.Value)
            Return _value
        Catch ex As Exception
            Throw ex
        Finally
            _businessRule = Nothing
        End Try
    End Function

    Public Shared Function ProcessPurges() As Boolean
        Dim _value As Boolean
        Dim _businessRule As StateBusinessRule
        Try
            _businessRule = GetBusinessRule(BusinessRulesTypeEnum.brtProcessMemberPurges)
            _value = ConvertStringToBoolean(_businessRule.Value)
            Return _value
        Catch ex As Exception
            Throw ex
        Finally
            _businessRule = Nothing
        End Try
    End Function

    ''' <summary>
    ''' The banking import and export flags are separate rules, so the paid-file import can be
    ''' enabled without the price-file export.
    ''' </summary>
    Public Shared Function BankingPaidFileImport() As Boolean
        Dim _value As Boolean
        Dim _businessRule As StateBusinessRule
        Try
            _businessRule = GetBusinessRule(BusinessRulesTypeEnum.brtBankingPaidFileImport)
            _value = ConvertStringToBoolean(_businessRule.Value)
            Return _value
        Catch ex As Exception
            Throw ex
        Finally
            _businessRule = Nothing
        End Try
    End Function

    ''' <summary>
    ''' Reports only whether external files are exchanged; nothing here ties this flag to the
    ''' banking flags around it.
    ''' </summary>
    Public Shared Function SendReceiveExtFiles() As Boolean
        Dim _value As Boolean
        Dim _businessRule As StateBusinessRule
        Try
            _businessRule = GetBusinessRule(BusinessRulesTypeEnum.brtSendReceiveExternalFiles)
            _value = ConvertStringToBoolean(_businessRule.Value)
            Return _value
        Catch ex As Exception
            Throw ex
        Finally
            _businessRule = Nothing
        End Try
    End Function

    ''' <summary>
    ''' Last end-of-day flag; like every reader in this class, a conversion or lookup failure is
    ''' rethrown rather than returning False.
    ''' </summary>
    Public Shared Function BankingPriceFileExport() As Boolean
        Dim _value As Boolean
        Dim _businessRule As StateBusinessRule
        Try
            _businessRule = GetBusinessRule(BusinessRulesTypeEnum.brtBankingPriceFileExport)
            _value = ConvertStringToBoolean(_businessRule.Value)
            Return _value
        Catch ex As Exception
            Throw ex
        Finally
            _businessRule = Nothing
        End Try
    End Function

#End Region

End Class
