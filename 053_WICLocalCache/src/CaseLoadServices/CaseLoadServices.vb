' Acts as a SOAP client for the CaseLoadServices web service. It inherits SoapHttpClientProtocol
' for the HTTP transport and XML serialization, and adds a callback field and a Completed event
' for each remote operation. The constructor points the client at a localhost endpoint. The
' shadowed Url and UseDefaultCredentials properties share the useDefaultCredentialsSetExplicitly
' flag. With it, the client turns on the process's default credentials automatically for a local
' endpoint, then turns them off again when the URL moves elsewhere, unless a caller has set the
' credential choice directly.
Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace CaseLoadServices
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="CaseLoadServicesSoap", [Namespace]:="http://tempuri.org/Wic.Services/CaseLoadServices")>  _
    Partial Public Class CaseLoadServices
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Each remote operation gets one SendOrPostCallback slot, and its name matches a Completed
        ''' event declared further down. SendOrPostCallback is the delegate type a
        ''' SynchronizationContext uses to post work back to the calling thread, so these slots go
        ''' with the asynchronous form of each operation.
        ''' </summary>
        Private GetDualEnrollmentItemsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private LoadInfantFormulaIssueByAgeOperationCompleted As System.Threading.SendOrPostCallback
        
        Private LoadRptdParticipationWicUnDuplicatedOperationCompleted As System.Threading.SendOrPostCallback
        
        Private LoadIncomeEligibilityOperationCompleted As System.Threading.SendOrPostCallback
        
        Private LoadFIRedemptionOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetDualPartcipationCasesItemsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetDualParticipationFileItemsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetStatewideEducationContactsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetFormulaComplianceReportItemsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private LoadClinicActivityOperationCompleted As System.Threading.SendOrPostCallback
        
        Private LoadComPrenatalPostpartumCertOperationCompleted As System.Threading.SendOrPostCallback
        
        Private LoadNutritionalRiskFactorAtCertByCatOperationCompleted As System.Threading.SendOrPostCallback
        
        Private LoadCaseloadAssignedComparisonEnrollOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetFormulaContNContReportItemsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetGoalSettingReportItemsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetNutritionContactReportItemsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetFIRedemptionsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetIncomeEligibilityItemsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetClinicEligiblesOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetAgencyEligiblesOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetFiscalYearsOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' The Save operations use the same per-operation callback pattern as the Get and Load
        ''' reads, so each write also has its own slot and its own Completed event.
        ''' </summary>
        Private SaveFiscalYearOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SaveClinicEligiblesOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SaveAgencyEligiblesOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetCountyEstimatesOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetMunicipalityEstimatesOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SaveCountyMunicipalityCaseloadOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetEligibleEstimatesOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SaveEligibleEstimatesOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SaveEligibleEstimatesMonthOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetFormualUsageItemsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetEnrolledVsCaseloadAssignedItemsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private LoadReportedParticipationVsCaseloadAssignedOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetMigrantReportItemsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetNonParticipationReasonItemsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetCompPreAndPostCertItemsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetBFCertificationPeriodsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetRiskFactorAtCertificationWomanItemsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetRiskFactorAtCertificationChildItemsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetRiskFactorAtCertificationInfantItemsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetParticipantInsuranceTypeItemsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetFoodPrescriptionReportItemsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetRedeemedParticipationUndupItemsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetReportedParticipationUndupItemsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetNewlyEnrolledPregnancyTrimesterDetailItemsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetClinicActivityItemsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetIncomeGuidelineItemsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetMedicaidAdjunctiveItemsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetMonthlyTerminationDetailItemsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetMonthlyTerminationSummaryItemsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetSurveyResultsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetParticipantIssuedFIOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetUnduplicateEnrollmentYearlyReportDataOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetReportedPaticipantionUndupYearlyReportDataOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetUnduplicatedRedemptionMonthlyReportDataOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetMinorityHealthSurveyReportDataOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetCaseloadProjectionReportDataOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetFormulaSupplementOfBFIOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetUnduplicatedEnrollmentYearlyStateOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GenerateHighRiskOutReachOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GenerateRedeemedHighRiskPriorityOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetUnduplicatedEnrollmentYearlyCalendarReportDataOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetUnduplicatedEnrollmentYearlyFederalReportDataOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetUnduplicatedEnrollmentYearlyStateReportDataOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetEnrolleesByAgeRaceReportDataOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetParticipationByPriorityCategoryEthnicityReportDataOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetEnrollmentMonthlyReportReportDataOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetRdmdParticipationPrioritySummaryReportDataOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetEstimatedEligCompRptdPartReportDataOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetParticipationProcStatsReportDataOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetRdmdFIExpendituresReportDataOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetFoodInstrumentPackageCostReportDataOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetRdmdParticipationUnduplicatedYearlyReportDataOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetSummaryStatsSupplementalItemsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetSummaryStatsBreastfeedingItemsOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' True means UseDefaultCredentials reflects a caller's choice, or a non-local starting
        ''' URL. False means it holds only the constructor's automatic default for a local endpoint.
        ''' The Url setter reads this flag to decide whether it may undo that default.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        Public Sub New()
            MyBase.New
            ' This is the starting endpoint. Callers that assign a different address go through
            ' the shadowed Url setter below, so the credential check runs for them.
            Me.Url = "http://localhost/Wic.Services/CaseLoadServices.asmx"
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                ' Assigning through Me runs the shadowed setter, which sets the flag to True. The
                ' next line must come after it to put the flag back to False, marking the setting
                ' as automatic rather than chosen. Swapping the two lines would leave the flag
                ' True and disable the reset in the Url setter.
                Me.UseDefaultCredentials = true
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' A non-local starting URL counts as an explicit choice. Later changes to Url
                ' therefore never touch the credential setting.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Shadows hides the base Url without overriding it. The credential tracking runs only when
        ''' the property is set through a CaseLoadServices reference. Setting Url through a
        ''' SoapHttpClientProtocol or WebClientProtocol variable bypasses this setter entirely.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' All three conditions must hold: the current URL is local, credentials were only
                ' set automatically, and the new URL is not local. Example: the client is built
                ' with a local URL, so default credentials are on and the flag is False. If Url is
                ' then set to a remote server, default credentials are switched off. If the caller
                ' had first set UseDefaultCredentials = True, the flag would be True and the
                ' credentials would stay on. Moving from one local URL to another changes nothing.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' This writes to MyBase directly so the flag stays False. Going through Me
                    ' would run the shadowed setter and mark the choice as explicit, which would
                    ' block later resets.
                    MyBase.UseDefaultCredentials = false
                End If
                ' The assignment comes after the check because the test needs the old address,
                ' still held in MyBase.Url, to tell whether the move is from local to non-local.
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Like Url, this property shadows rather than overrides, so the flag is updated only when
        ''' the property is set through a CaseLoadServices reference. Any assignment here, even of
        ''' the current value, marks the setting as explicit. After that, the Url setter leaves it
        ''' alone.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                ' The base value is stored before the flag is raised. The getter simply reads
                ' MyBase, so this class keeps no separate copy of the value.
                MyBase.UseDefaultCredentials = value
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        ''' <summary>
        ''' Each remote operation has one Completed event with its own handler delegate type, paired
        ''' by name with the callback fields above. A caller subscribes to the event matching the
        ''' asynchronous operation it starts to receive that operation's result.
        ''' </summary>
        Public Event GetDualEnrollmentItemsCompleted As GetDualEnrollmentItemsCompletedEventHandler
        
        Public Event LoadInfantFormulaIssueByAgeCompleted As LoadInfantFormulaIssueByAgeCompletedEventHandler
        
        Public Event LoadRptdParticipationWicUnDuplicatedCompleted As LoadRptdParticipationWicUnDuplicatedCompletedEventHandler
        
        Public Event LoadIncomeEligibilityCompleted As LoadIncomeEligibilityCompletedEventHandler
        
        Public Event LoadFIRedemptionCompleted As LoadFIRedemptionCompletedEventHandler
        
        Public Event GetDualPartcipationCasesItemsCompleted As GetDualPartcipationCasesItemsCompletedEventHandler
        
        Public Event GetDualParticipationFileItemsCompleted As GetDualParticipationFileItemsCompletedEventHandler
        
        Public Event GetStatewideEducationContactsCompleted As GetStatewideEducationContactsCompletedEventHandler
        
        Public Event GetFormulaComplianceReportItemsCompleted As GetFormulaComplianceReportItemsCompletedEventHandler
        
        ''' <summary>
        ''' The Load-prefixed events pair with the Load-prefixed callback fields in the same way as
        ''' the Get-prefixed ones. The prefix only mirrors the remote operation name.
        ''' </summary>
        Public Event LoadClinicActivityCompleted As LoadClinicActivityCompletedEventHandler
        
        Public Event LoadComPrenatalPostpartumCertCompleted As LoadComPrenatalPostpartumCertCompletedEventHandler
        
        Public Event LoadNutritionalRiskFactorAtCertByCatCompleted As LoadNutritionalRiskFactorAtCertByCatCompletedEventHandler
        
        Public Event LoadCaseloadAssignedComparisonEnrollCompleted As LoadCaseloadAssignedComparisonEnrollCompletedEventHandler
        
        Public Event GetFormulaContNContReportItemsCompleted As GetFormulaContNContReportItemsCompletedEventHandler
        
        Public Event GetGoalSettingReportItemsCompleted As GetGoalSettingReportItemsCompletedEventHandler
        
        Public Event GetNutritionContactReportItemsCompleted As GetNutritionContactReportItemsCompletedEventHandler
        
        Public Event GetFIRedemptionsCompleted As GetFIRedemptionsCompletedEventHandler
        
        Public Event GetIncomeEligibilityItemsCompleted As GetIncomeEligibilityItemsCompletedEventHandler
        
        ''' <summary>
        ''' The clinic and agency eligibles events are separate. A caller reading both levels needs
        ''' a handler on each, since each event belongs to its own remote operation and callback
        ''' field.
        ''' </summary>
        Public Event GetClinicEligiblesCompleted As GetClinicEligiblesCompletedEventHandler
        
        Public Event GetAgencyEligiblesCompleted As GetAgencyEligiblesCompletedEventHandler
        
    End Class
    
End Namespace
