' Reads individual state business rules and turns each stored string value into the type its
' caller needs. Each accessor looks up at most one rule through GetBusinessRule using a single
' BusinessRulesTypeEnum member, then returns the Value as text or converts it with CInt, CShort,
' CDate, ConvertStringToBoolean or implicit conversion. The accessors share no state of their own
' and can be called in any order. What each one does with a missing or malformed rule is set by
' its Catch block, which either rethrows or substitutes a fixed result such as False, 0, "", 1, 6,
' 10, 20 or 25. The two password lookups first ask LocalReferenceData whether the
' StateBusinessRules file exists locally, and the password, logon and user ID lookups pass two
' extra False arguments to GetBusinessRule.
Imports System.Data.SqlClient
Imports WIC.LocalCache.LocalCacheConstants
Imports WIC.LocalCache.LocalDataConstants
Imports WIC.LocalDB.SQLServer.StoredProcedures

Partial Public Class BusinessRules

    ''' <summary>
    '''   Gets the default package for pregnant women
    ''' </summary>
    ''' <returns>the protocol id of the default pregnant food package</returns>
    Public Shared Function DefaultPackagePregnant() As Integer

        Dim businessRule As StateBusinessRule

        Try
            businessRule = GetBusinessRule(BusinessRulesTypeEnum.brtDefaultPackagePregnant)

            ' Value is text returned through an Integer function, so a stored "3" comes back as 3.
            ' An empty value is mapped to 0 before any conversion is tried, and non-numeric text
            ' raises a cast exception that the Catch rethrows.
            If businessRule.Value <> "" Then
                Return businessRule.Value
            Else
                Return 0
            End If
        Catch ex As Exception
            Throw ex
        Finally
            businessRule = Nothing
        End Try
    End Function

    ''' <summary>
    ''' Reads the FI expiration day count with no fallback, so a missing rule or non-numeric text
    ''' reaches the caller as a rethrown exception rather than as a default.
    ''' </summary>
    Public Shared Function GetFIExpirationDays() As Integer

        Dim businessRuleValue As String
        Dim businessRule As StateBusinessRule

        Try
            businessRule = GetBusinessRule(BusinessRulesTypeEnum.brtFIExpirationDays)

            businessRuleValue = businessRule.Value

            ' CInt rounds fractional text to the nearest even whole number, so "30.5" gives 30 and
            ' "31.5" gives 32. A stored "60" gives 60.
            Return CInt(businessRuleValue)

        Catch ex As Exception
            Throw ex
        Finally
            businessRule = Nothing
        End Try
    End Function

    ''' <summary>
    ''' Gets the business rule used when resetting a local user's password
    ''' </summary>
    ''' <returns>
    ''' string - Value used to set temp password
    ''' </returns>
    Public Shared Function GetPasswordResetValue() As String

        ' Starts empty, so a machine without the rules file, or any failure while reading the
        ' rule, yields an empty reset value instead of an exception.
        Dim passwordResetValue As String = ""

        Try
            Dim localReferenceData As New LocalReferenceData

            ' GetBusinessRule is only called when the StateBusinessRules file is present locally;
            ' otherwise the initial empty string is returned untouched.
            If localReferenceData.DoesFileExistLocally(LocalReferenceData.TableEnum.StateBusinessRules) Then
                Dim businessRule As StateBusinessRule
                Try
                    ' The two False arguments match those used by the password days, logon
                    ' validity and user ID length lookups.
                    businessRule = GetBusinessRule(BusinessRulesTypeEnum.brtPasswordResetValue, False, False)
                    ' Trimming keeps stored padding out of the value used for the temporary
                    ' password.
                    passwordResetValue = businessRule.Value.Trim()
                Catch ex As Exception
                    passwordResetValue = ""
                Finally
                    businessRule = Nothing
                End Try
            End If
        Catch ex As Exception
            Throw ex
        End Try

        Return passwordResetValue
    End Function

    ''' <summary>
    ''' Gets the business rule that determines how many days until password expires
    ''' </summary>
    ''' <returns>
    ''' integer - Expiration Date Value
    ''' </returns>
    Public Shared Function GetPasswordDaysValue() As Integer

        ' There are three outcomes: 120 when the rules file is absent locally, the parsed value
        ' when it is present and numeric (" 90 " trims and converts to 90), and 0 when the lookup
        ' or conversion fails.
        Dim passwordDaysValue As Integer = 0

        Try
            Dim localReferenceData As New LocalReferenceData

            If localReferenceData.DoesFileExistLocally(LocalReferenceData.TableEnum.StateBusinessRules) Then
                Dim businessRule As StateBusinessRule
                Try
                    businessRule = GetBusinessRule(BusinessRulesTypeEnum.brtPasswordDaysValue, False, False)
                    passwordDaysValue = CInt(businessRule.Value.Trim())
                Catch ex As Exception
                    passwordDaysValue = 0
                Finally
                    businessRule = Nothing
                End Try
            Else
                ' This fallback applies only when the file is absent, and it differs from the 0
                ' returned when the file exists but the rule cannot be read.
                passwordDaysValue = 120
            End If

        Catch ex As Exception
        End Try

        ' The outer Catch is empty, so a failure while creating LocalReferenceData or checking for
        ' the file still reaches this return with the initial 0.
        Return passwordDaysValue

    End Function

    ''' <summary>
    ''' Returns the sort order text exactly as stored, untrimmed, and rethrows lookup errors, so
    ''' callers must interpret the raw value themselves.
    ''' </summary>
    Public Shared Function GetNoteSortOrder() As String

        Dim businessRule As StateBusinessRule

        Try
            businessRule = GetBusinessRule(BusinessRulesTypeEnum.brtNoteSortOrder)

            Return businessRule.Value
        Catch ex As Exception
            Throw ex
        Finally
            businessRule = Nothing
        End Try

    End Function

    ''' <summary>
    ''' How many months before a kid turns one - the bloodwork needs to be adminstered.
    ''' </summary>
    ''' <returns>worker defined number of months before a kid turns one - the bloodwork needs to be adminstered.</returns>
    Public Shared Function GetBloodworkReminderMonth() As Integer

        Dim businessRule As StateBusinessRule

        Try
            businessRule = GetBusinessRule(BusinessRulesTypeEnum.brtBloodworkNeededBefore1stBirthday)
            Dim reminderMonths As Integer
            ' The value is trimmed before CInt, so " 3 " gives 3 months. Empty or non-numeric text
            ' raises a cast exception that the Catch rethrows, so there is no default month count.
            reminderMonths = CInt(businessRule.Value.Trim)
            Return reminderMonths
        Catch ex As Exception
            Throw ex
        Finally
            businessRule = Nothing
        End Try

    End Function

    ''' <summary>
    ''' Boolean flags in this class follow one of two failure policies. This one maps any exception,
    ''' including a Nothing rule reaching .Value, to False, while flags such as
    ''' IsHttpsUsedDuringDatasync rethrow.
    ''' </summary>
    Public Shared Function GetIsPriceSurveyByUPC() As Boolean

        Dim businessRule As StateBusinessRule

        Try
            businessRule = GetBusinessRule(BusinessRulesTypeEnum.brtPriceSurveyByUPC)

            Return ConvertStringToBoolean(businessRule.Value.Trim)
        Catch ex As Exception
            Return False
        Finally
            businessRule = Nothing
        End Try

    End Function

    ''' <summary>
    ''' Returns whether staff can communicate to participants or not.
    ''' </summary>
    ''' <returns>True or False</returns>
    Public Shared Function GetIsCommunicateParticipantsExternally() As Boolean
        ' Held in a local so that the single Return after the Try serves both the converted value
        ' and the False set by the Catch.
        Dim communicateParticipantsExternally As Boolean
        Dim businessRule As StateBusinessRule

        Try
            businessRule = GetBusinessRule(BusinessRulesTypeEnum.brtCommunicateParticipantsExternally)

            communicateParticipantsExternally = ConvertStringToBoolean(businessRule.Value.Trim)
        Catch ex As Exception
            communicateParticipantsExternally = False
        Finally
            businessRule = Nothing
        End Try

        Return communicateParticipantsExternally
    End Function

    ''' <summary>
    ''' Gets the business rule of whether users can logon only via an external system, whether behind firewall
    ''' or not.  This would be per user using an indicator in the user record.
    ''' </summary>
    ''' <returns>
    ''' Default boolean False - Yes it is only valid via an external login system
    ''' True - No it is valid internally
    ''' </returns>
    Public Shared Function GetIsLogonOnlyValidExternally() As Boolean

        Dim businessRule As StateBusinessRule
        ' Initialized to False, which matches the Catch, so only a readable rule converted through
        ' ConvertStringToBoolean can make the result True.
        Dim isLogonOnlyValidExternally As Boolean = False

        Try
            ' Uses the same two False arguments as the password and user ID lookups.
            businessRule = GetBusinessRule(BusinessRulesTypeEnum.brtLogonOnlyValidExternally, False, False)

            isLogonOnlyValidExternally = ConvertStringToBoolean(businessRule.Value.Trim())
        Catch ex As Exception
            isLogonOnlyValidExternally = False
        Finally
            businessRule = Nothing
        End Try

        Return isLogonOnlyValidExternally

    End Function

    ''' <summary>
    ''' Returns whether the over 50 vendors are used for cost containment on the EOD process
    ''' </summary>
    ''' <returns>True or False</returns>
    Public Shared Function GetUseCostContainmentOfOver50Vendors() As Boolean
        Dim over50VendorsUsed As Boolean
        Dim businessRule As StateBusinessRule

        Try
            businessRule = GetBusinessRule(BusinessRulesTypeEnum.brtUseCostContainmentOfOver50Vendors)

            ' The value is trimmed before conversion, unlike the untrimmed values passed by
            ' IsHttpsUsedDuringDatasync and most flags after it.
            over50VendorsUsed = ConvertStringToBoolean(businessRule.Value.Trim)
        Catch ex As Exception
            over50VendorsUsed = False
        Finally
            businessRule = Nothing
        End Try

        Return over50VendorsUsed
    End Function

    ''' <summary>
    ''' Returns business rule value which appoints day of each month which will be used on EOD to calculate clinic's
    ''' over 50 vendors prices
    ''' </summary>
    ''' <returns>integer</returns>
    Public Shared Function GetDayToCalculateOver50VendorPrices() As Integer
        Dim calculationDay As Integer
        Dim businessRule As StateBusinessRule

        Try
            businessRule = GetBusinessRule(BusinessRulesTypeEnum.brtDayToCalculateOver50VendorPrices)
            ' A stored "15" yields 15, while unreadable or non-numeric text falls to the Catch and
            ' yields 20. The value is not checked against the length of a month, so a stored 40 is
            ' returned as 40.
            calculationDay = CInt(businessRule.Value.Trim)
        Catch ex As Exception
            calculationDay = 20
        Finally
            businessRule = Nothing
        End Try

        Return calculationDay

    End Function

    ''' <summary>
    ''' Get https business rule
    ''' </summary>
    ''' <returns>True or False</returns>
    Public Shared Function IsHttpsUsedDuringDatasync() As Boolean

        Dim businessRule As StateBusinessRule

        Try
            businessRule = GetBusinessRule(BusinessRulesTypeEnum.brtUseHttpsDuringDatasync)

            ' The value is passed untrimmed and any failure is rethrown, so datasync callers see a
            ' missing or unreadable rule as an exception rather than as False.
            Return ConvertStringToBoolean(businessRule.Value)
        Catch ex As Exception
            Throw ex
        Finally
            businessRule = Nothing
        End Try

    End Function

    ''' <summary>
    ''' Get business rule whether EOD only uses 3 months averages for cost containment process or not
    ''' </summary>
    ''' <returns>True or False</returns>
    Public Shared Function IsEODCostContainmentOnlyUses3MonthAvg() As Boolean

        Dim businessRule As StateBusinessRule

        Try
            businessRule = GetBusinessRule(BusinessRulesTypeEnum.brtEODCostContainmentOnlyUses3MonthAvg)

            ' Follows the rethrow policy, so a missing rule stops the end-of-day cost containment
            ' caller instead of quietly selecting False.
            Return ConvertStringToBoolean(businessRule.Value)
        Catch ex As Exception
            Throw ex
        Finally
            businessRule = Nothing
        End Try

    End Function

    ''' <summary>
    ''' Returns true if the state data warehouse files will be exported when the EOD is run.
    ''' This should be disabled after LIFE is implemented.
    ''' </summary>
    Public Shared Function IsEODExportingVelvirexDataWarehouseFiles() As Boolean

        Dim businessRule As StateBusinessRule

        Try
            businessRule = GetBusinessRule(BusinessRulesTypeEnum.brtIsEODExportingVelvirexDataWarehouseFiles)

            ' Untrimmed value and rethrow on failure, the same as the datasync flag above.
            Return ConvertStringToBoolean(businessRule.Value)
        Catch ex As Exception
            Throw ex
        Finally
            businessRule = Nothing
        End Try

    End Function

    ''' <summary>
    ''' Returns true when an external search is enabled.  An "external search" first tries to locate a person on the LCPC
    ''' before searching the local machine.
    ''' </summary>
    Public Shared Function IsExternalSearchEnabled() As Boolean

        Dim businessRule As StateBusinessRule

        Try
            businessRule = GetBusinessRule(BusinessRulesTypeEnum.brtIsExternalSearchEnabled)

            ' Failure is rethrown rather than treated as disabled, so a search caller must handle
            ' the exception before falling back to a local search.
            Return ConvertStringToBoolean(businessRule.Value)
        Catch ex As Exception
            Throw ex
        Finally
            businessRule = Nothing
        End Try

    End Function

    ''' <summary>
    ''' Returns the name of the external ID
    ''' </summary>
    Public Shared Function GetExternalIDName() As String

        Dim businessRule As StateBusinessRule

        Try
            businessRule = GetBusinessRule(BusinessRulesTypeEnum.brtExternalIDName)

            ' Returns the stored name untrimmed; a Nothing rule surfaces as a rethrown exception
            ' rather than as an empty name.
            Return businessRule.Value
        Catch ex As Exception
            Throw ex
        Finally
            businessRule = Nothing
        End Try

    End Function

    ''' <summary>
    ''' Returns true when the race button should be enabled on the prescreen form
    ''' </summary>
    Public Shared Function IsRaceButtonEnabledOnPrescreen() As Boolean

        Dim businessRule As StateBusinessRule

        Try
            businessRule = GetBusinessRule(BusinessRulesTypeEnum.brtIsRaceButtonEnabledOnPrescreen)

            ' Rethrows on failure, so the prescreen form gets no implicit default for the button
            ' state.
            Return ConvertStringToBoolean(businessRule.Value)
        Catch ex As Exception
            Throw ex
        Finally
            businessRule = Nothing
        End Try

    End Function

    ''' <summary>
    ''' Returns an abbreviation for the screen that will be opened on an external login.  Used for states
    ''' with kiosk and prescreen systems with limited information
    ''' </summary>
    Public Shared Function GetExternalSystemState() As String

        Dim businessRule As StateBusinessRule

        Try
            businessRule = GetBusinessRule(BusinessRulesTypeEnum.brtExternalSystemState)

            ' Returns the abbreviation exactly as stored, with no trimming and no mapping to a
            ' screen in this method.
            Return businessRule.Value
        Catch ex As Exception
            Throw ex
        Finally
            businessRule = Nothing
        End Try

    End Function

    ''' <summary>
    ''' Is datasync including external ID
    ''' </summary>
    ''' <returns>True or False</returns>
    Public Shared Function IsDatasyncIncludesExternalID() As Boolean

        Dim businessRule As StateBusinessRule

        Try
            businessRule = GetBusinessRule(BusinessRulesTypeEnum.brtDatasyncIncludesExternalID)

            ' Same untrimmed, rethrowing pattern as the other external-system flags.
            Return ConvertStringToBoolean(businessRule.Value)
        Catch ex As Exception
            Throw ex
        Finally
            businessRule = Nothing
        End Try

    End Function

    ''' <summary>
    ''' Is the data update enabled
    ''' </summary>
    ''' <returns>True or False</returns>
    Public Shared Function IsExternalUpdatesEnabled() As Boolean

        Dim businessRule As StateBusinessRule

        Try
            businessRule = GetBusinessRule(BusinessRulesTypeEnum.brtIsExternalUpdatesEnabled)

            ' Rethrows on failure like the flags above, in contrast to the My Kiosk flag that
            ' follows.
            Return ConvertStringToBoolean(businessRule.Value)
        Catch ex As Exception
            Throw ex
        Finally
            businessRule = Nothing
        End Try

    End Function

#Region "My Kiosk"

    ''' <summary>
    ''' Returns true if we add New Direct distribution to My Kiosk site.
    ''' </summary>
    Public Shared Function IsEnableNewDirectDistribution() As Boolean

        Dim businessRule As StateBusinessRule

        Try
            businessRule = GetBusinessRule(BusinessRulesTypeEnum.brtIsEnableNewDirectDistribution)
            Return ConvertStringToBoolean(businessRule.Value)
        Catch ex As Exception
            ' Unlike the neighbouring external-system flags, a failure here yields False instead
            ' of an exception.
            Return False
        Finally
            businessRule = Nothing
        End Try

    End Function

#End Region

    ''' <summary>
    ''' min length of the user ID for a new user.
    ''' </summary>
    ''' <returns>min length of user id of new user</returns>
    Public Shared Function GetUserIdMinLength() As Integer

        Dim businessRule As StateBusinessRule

        Try
            businessRule = GetBusinessRule(BusinessRulesTypeEnum.brtUserIdMinLength, False, False)

            ' The value is trimmed before CInt, so " 8 " gives 8.
            Return CInt(businessRule.Value.Trim)
        Catch ex As Exception
            ' 6 is returned whenever the rule is unreadable or non-numeric. Together with the
            ' fallback of 10 in GetUserIdMaxLength the defaults form a 6 to 10 range, but stored
            ' values are not checked against each other.
            Return 6
        Finally
            businessRule = Nothing
        End Try

    End Function

    ''' <summary>
    ''' max length of the User's ID.
    ''' </summary>
    ''' <returns>Maximum length of User's ID</returns>
    Public Shared Function GetUserIdMaxLength() As Integer

        Dim businessRule As StateBusinessRule

        Try
            businessRule = GetBusinessRule(BusinessRulesTypeEnum.brtUserIdMaxLength, False, False)

            Return CInt(businessRule.Value.Trim)
        Catch ex As Exception
            ' Fallback maximum of 10, paired with the fallback minimum of 6 in GetUserIdMinLength.
            Return 10
        Finally
            businessRule = Nothing
        End Try

    End Function

    ''' <summary>
    ''' Any failure while reading or converting the rule is treated as False.
    ''' </summary>
    Public Shared Function IsEODBankUsesCSCFileFormat() As Boolean

        Dim businessRule As StateBusinessRule

        Try
            businessRule = GetBusinessRule(BusinessRulesTypeEnum.brtEODBankUsesCSCFileFormat)

            Return ConvertStringToBoolean(businessRule.Value)
        Catch ex As Exception
            Return False
        Finally
            businessRule = Nothing
        End Try

    End Function

    Public Shared Function GetBankAccountNumLength() As Integer

        Dim businessRule As StateBusinessRule

        Try
            businessRule = GetBusinessRule(BusinessRulesTypeEnum.brtBankAccountNumLength)

            ' The trimmed value is converted, so "20" gives 20.
            Return CInt(businessRule.Value.Trim)
        Catch ex As Exception
            ' 25 is used when the rule is unreadable or its trimmed text is not numeric.
            Return 25
        Finally
            businessRule = Nothing
        End Try

    End Function

    ''' <summary>
    ''' DebuggerNonUserCode marks the method as non-user code, so with Just My Code enabled the
    ''' debugger steps over it and does not stop on exceptions caught inside it.
    ''' </summary>
    <DebuggerNonUserCode()>
    Public Shared Function IsUseStateWidePricing() As Boolean

        Dim businessRule As StateBusinessRule

        Try
            businessRule = GetBusinessRule(BusinessRulesTypeEnum.brtUseStatewidePricing)

            Return ConvertStringToBoolean(businessRule.Value)
        Catch ex As Exception
            Return False
        Finally
            businessRule = Nothing
        End Try

    End Function

    Public Shared Function IsIncludeCheckDigit() As Boolean

        Dim businessRule As StateBusinessRule

        Try
            businessRule = GetBusinessRule(BusinessRulesTypeEnum.brtIncludeCheckDigit)

            ' An untrimmed value is passed, and any failure is reported as False.
            Return ConvertStringToBoolean(businessRule.Value)
        Catch ex As Exception
            Return False
        Finally
            businessRule = Nothing
        End Try

    End Function

    Public Shared Function GetFoodPackageImplementationDate() As Date

        Dim businessRule As StateBusinessRule

        Try
            businessRule = GetBusinessRule(BusinessRulesTypeEnum.brtFoodPackageImplementationDate)
            ' When GetBusinessRule returns Nothing, control falls through to End Function, and the
            ' function returns the default Date value (Date.MinValue) instead of throwing.
            If Not (businessRule Is Nothing) Then
                ' CDate parses with the current culture, so the same stored text can give
                ' different dates under different regional settings. Text that cannot be parsed
                ' raises an exception that is rethrown.
                Return CDate(businessRule.Value)
            End If
        Catch ex As Exception
            Throw ex
        Finally
            businessRule = Nothing
        End Try

    End Function

    Public Shared Function GetIneligibleReportDateEnabledValue() As String

        Dim businessRule As StateBusinessRule

        Try
            businessRule = GetBusinessRule(BusinessRulesTypeEnum.brtIneligibleReportDateRangeEnable)

            ' Returns the stored text rather than a Boolean, so the caller decides how to read it;
            ' failures are rethrown.
            Return businessRule.Value
        Catch ex As Exception
            Throw ex
        Finally
            businessRule = Nothing
        End Try

    End Function

    Public Shared Function IsAppointmentConfirmedDialogEnabled() As Boolean

        Dim businessRule As StateBusinessRule

        Try
            businessRule = GetBusinessRule(BusinessRulesTypeEnum.brtAppointmentConfirmedDialogEnabled)

            ' This and the following appointment flags all treat a missing or unreadable rule as
            ' False.
            Return ConvertStringToBoolean(businessRule.Value)
        Catch ex As Exception
            Return False
        Finally
            businessRule = Nothing
        End Try

    End Function

    Public Shared Function DispClassesInMissedAppointmentFollowup() As Boolean

        Dim businessRule As StateBusinessRule

        Try
            businessRule = GetBusinessRule(BusinessRulesTypeEnum.brtDisplayClassesInMissedAppointmentFollowup)

            ' Like the other appointment flags, any failure falls back to False.
            Return ConvertStringToBoolean(businessRule.Value)
        Catch ex As Exception
            Return False
        Finally
            businessRule = Nothing
        End Try

    End Function

    Public Shared Function IsAppointmentWeekViewEnabled() As Boolean

        Dim businessRule As StateBusinessRule

        Try
            businessRule = GetBusinessRule(BusinessRulesTypeEnum.brtAppointmentWeekViewEnabled)

            ' Returns False on failure, so the week view stays off when the rule is missing.
            Return ConvertStringToBoolean(businessRule.Value)
        Catch ex As Exception
            Return False
        Finally
            businessRule = Nothing
        End Try

    End Function

    Public Shared Function IsAppointmentReminderEmailEnabled() As Boolean

        Dim businessRule As StateBusinessRule

        Try
            businessRule = GetBusinessRule(BusinessRulesTypeEnum.brtAppointmentReminderEmailEnabled)

            ' Returns False on failure, so reminder email is off unless the rule converts to True.
            Return ConvertStringToBoolean(businessRule.Value)
        Catch ex As Exception
            Return False
        Finally
            businessRule = Nothing
        End Try

    End Function

    Public Shared Function IsAppointmentReminderLogDetailsEnabled() As Boolean

        Dim businessRule As StateBusinessRule

        Try
            businessRule = GetBusinessRule(BusinessRulesTypeEnum.brtAppointmentReminderLogDetailsEnabled)

            ' Returns False on failure, so detailed reminder logging is off unless the rule
            ' converts to True.
            Return ConvertStringToBoolean(businessRule.Value)
        Catch ex As Exception
            Return False
        Finally
            businessRule = Nothing
        End Try

    End Function

    Public Shared Function AllowFarmersMarketVendors() As Boolean

        Dim businessRule As StateBusinessRule
        Dim farmersMarketVendorsAllowed As Boolean

        Try
            businessRule = GetBusinessRule(BusinessRulesTypeEnum.brtAllowFarmersMarketVendors)

            ' Unlike the appointment flags above, a failure here is rethrown rather than turned
            ' into False.
            farmersMarketVendorsAllowed = ConvertStringToBoolean(businessRule.Value)

            Return farmersMarketVendorsAllowed
        Catch ex As Exception
            Throw ex
        Finally
            businessRule = Nothing
        End Try

    End Function

    ''' <summary>
    ''' Business rule to get tablet model
    ''' </summary>
    ''' <returns>model number of the tablet</returns>
    Public Shared Function GetTabletModelNumber() As Integer

        Dim businessRule As StateBusinessRule

        Try
            businessRule = GetBusinessRule(BusinessRulesTypeEnum.brtTabletModel)

            ' The trimmed value is converted with CInt, so " 2 " gives model 2.
            Return CInt(businessRule.Value.Trim)
        Catch ex As Exception
            ' Model 1 is returned when the rule cannot be read or its trimmed value is not
            ' numeric.
            Return 1
        Finally
            businessRule = Nothing
        End Try
    End Function

    Public Shared Function CanVendorScan() As Boolean

        Dim businessRule As StateBusinessRule

        Try
            businessRule = GetBusinessRule(BusinessRulesTypeEnum.brtCanVendorScan)

            ' The value is trimmed before conversion, and any failure gives False.
            Return ConvertStringToBoolean(businessRule.Value.Trim)
        Catch ex As Exception
            Return False
        Finally
            businessRule = Nothing
        End Try
    End Function

    ''' <summary>
    ''' Returns whether Cert Notice should automatically print.
    ''' </summary>
    ''' <returns>Y,N or P</returns>
    Public Shared Function GetCertNoticeAutomaticPrintValue() As String

        Dim businessRule As StateBusinessRule

        Try
            businessRule = GetBusinessRule(BusinessRulesTypeEnum.brtCertNoticeAutomaticPrint)

            ' Returned raw, so callers comparing it with the Y, N or P codes named in the summary
            ' must allow for any whitespace or letter case stored in the rule.
            Return businessRule.Value

        Catch ex As Exception
            Throw ex
        Finally
            businessRule = Nothing
        End Try

    End Function

    Public Shared Function GetMonthEndIncludeStateDefinedReports() As Boolean

        Dim businessRule As StateBusinessRule

        Try
            businessRule = GetBusinessRule(BusinessRulesTypeEnum.brtMonthEndInclStateDefinedReports)

            ' This and the clinic flags that follow rethrow on failure rather than defaulting to
            ' False.
            Return ConvertStringToBoolean(businessRule.Value)

        Catch ex As Exception
            Throw ex
        Finally
            businessRule = Nothing
        End Try

    End Function

    Public Shared Function GetCLNRemoveDefaultRace() As Boolean

        Dim businessRule As StateBusinessRule

        Try
            businessRule = GetBusinessRule(BusinessRulesTypeEnum.brtCLNRemoveDefaultRace)

            ' Untrimmed value with the rethrow policy.
            Return ConvertStringToBoolean(businessRule.Value)

        Catch ex As Exception
            Throw ex
        Finally
            businessRule = Nothing
        End Try

    End Function


    Public Shared Function GetClnMedicalUpdateLabelValue() As String

        Dim businessRule As StateBusinessRule

        Try
            businessRule = GetBusinessRule(BusinessRulesTypeEnum.brtCLNMedicalUpdateLabel)

            ' Returns the label text as stored, untrimmed; failures are rethrown.
            Return businessRule.Value

        Catch ex As Exception
            Throw ex
        Finally
            businessRule = Nothing
        End Try

    End Function


    Public Shared Function GetClnSOAPIsrequired() As Boolean

        Dim businessRule As StateBusinessRule

        Try
            businessRule = GetBusinessRule(BusinessRulesTypeEnum.brtCLNSOAPIsRequired)

            ' Rethrows on failure, so a missing rule does not silently make SOAP optional.
            Return ConvertStringToBoolean(businessRule.Value)

        Catch ex As Exception
            Throw ex
        Finally
            businessRule = Nothing
        End Try

    End Function

    Public Shared Function GetClnNutritionEducationIsRequired() As Boolean

        Dim businessRule As StateBusinessRule

        Try
            businessRule = GetBusinessRule(BusinessRulesTypeEnum.brtCLNNutritionEducationIsRequired)

            ' Rethrows on failure, so a missing rule does not silently make nutrition education
            ' optional.
            Return ConvertStringToBoolean(businessRule.Value)

        Catch ex As Exception
            Throw ex
        Finally
            businessRule = Nothing
        End Try

    End Function

    Public Shared Function GetClnDefaultStaffID() As Boolean

        Dim businessRule As StateBusinessRule

        Try
            businessRule = GetBusinessRule(BusinessRulesTypeEnum.brtCLNDefaultStaffID)

            ' The rule value is returned as a Boolean through ConvertStringToBoolean, not as an
            ' identifier.
            Return ConvertStringToBoolean(businessRule.Value)

        Catch ex As Exception
            Throw ex
        Finally
            businessRule = Nothing
        End Try

    End Function

    Public Shared Function GetHideMedicaidID() As Boolean

        Dim businessRule As StateBusinessRule

        Try
            businessRule = GetBusinessRule(BusinessRulesTypeEnum.brtHideMedicaidID)

            ' Rethrows on failure, so no default visibility is chosen here.
            Return ConvertStringToBoolean(businessRule.Value)

        Catch ex As Exception
            Throw ex
        Finally
            businessRule = Nothing
        End Try

    End Function

    Public Shared Function GetClnCaptureStaffSignature() As Boolean

        Dim businessRule As StateBusinessRule

        Try
            businessRule = GetBusinessRule(BusinessRulesTypeEnum.brtClnCaptureStaffSignature)

            ' Same untrimmed, rethrowing pattern as the other clinic flags.
            Return ConvertStringToBoolean(businessRule.Value)

        Catch ex As Exception
            Throw ex
        Finally
            businessRule = Nothing
        End Try

    End Function

    Public Shared Function GetIncludeGranteesEnabled() As Boolean

        Dim businessRule As StateBusinessRule
        ' Declared as String, so the Boolean result is stored as its text form and converted back
        ' to Boolean by the Return.
        Dim includeGrantees As String

        Try
            businessRule = GetBusinessRule(BusinessRulesTypeEnum.brtIncludeGrantees)

            ' A True result becomes "True" here and then True again on return; any failure in the
            ' lookup or in either conversion gives False.
            includeGrantees = ConvertStringToBoolean(businessRule.Value)

            Return includeGrantees
        Catch ex As Exception
            Return False
        Finally
            businessRule = Nothing
        End Try

    End Function

    Public Shared Function GetGranteesName() As String

        Dim businessRule As StateBusinessRule

        Try
            businessRule = GetBusinessRule(BusinessRulesTypeEnum.brtGranteeName)
            ' Calling ToString on the value means a Nothing rule or a Nothing value surfaces as a
            ' rethrown exception rather than as an empty name.
            Return businessRule.Value.ToString
        Catch ex As Exception
            Throw ex
        Finally
            businessRule = Nothing
        End Try

    End Function

    Public Shared Function HideSSN() As Boolean

        Dim businessRule As StateBusinessRule

        Try
            businessRule = GetBusinessRule(BusinessRulesTypeEnum.brtHideSSN)

            ' Rethrows on failure, so callers get no implicit default for hiding the SSN.
            Return ConvertStringToBoolean(businessRule.Value)

        Catch ex As Exception
            Throw ex
        Finally
            businessRule = Nothing
        End Try

    End Function

    Public Shared Function DaysAllowed2CopyIncomeData() As Short

        Dim businessRule As StateBusinessRule

        Try
            businessRule = GetBusinessRule(BusinessRulesTypeEnum.brtDaysAllowIncomeCopy)
            ' CShort accepts only -32768 to 32767, so "30" gives 30 while "40000" overflows. That
            ' overflow, like non-numeric text, is rethrown to the caller.
            Return CShort(businessRule.Value)

        Catch ex As Exception
            Throw ex
        Finally
            businessRule = Nothing
        End Try

    End Function

End Class
