Option Strict On
Option Explicit On 

Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess
Imports WIC.Common
Imports WIC.Participant
Imports WIC.Reporting
Imports WIC.Utilities

''' <summary>
''' This class defines the report mapping for the Certification Notice Report
''' </summary>
Public Class CertificationNoticeReportDefinition
    Inherits TTXReportDefinition

#Region "Declarations"

    Private Shared ReportParameters() As IReportParameter
    ''' <summary>
    ''' The path is built from the application base directory and climbs one level to a Reports
    ''' folder. For example, a base of App\bin\ gives
    ''' App\bin\..\Reports\CertificationNotice.rpt, which is
    ''' App\Reports\CertificationNotice.rpt.
    ''' </summary>
    Private Shared ReadOnly ReportName As String = AppDomain.CurrentDomain.BaseDirectory & "..\Reports\CertificationNotice.rpt"

#End Region

#Region "Methods"

    ''' <summary>
    ''' This is the constructor for this class
    ''' </summary>
    ''' <remarks>Creates a new CertificationNoticeReportDefinition object</remarks>
    Public Sub New(ByVal data As CertificationNoticeListItem, ByVal reportParameters() As IReportParameter)

        'filename
        Name = "Certification Notice Report"
        'path
        ReportPath = ReportName
        ' VB names are case-insensitive, so reportParameters here is the constructor argument.
        ' It hides the Shared ReportParameters field of the same name.
        Parameters = reportParameters
        ' Me is needed because the argument data hides the Data member under case-insensitive
        ' lookup.
        Me.Data = data
        ' Each definition gets its own mapping instance.
        TTXTableMapping = New CertificationNoticeReportMapping

    End Sub

#End Region

End Class

''' <summary>
''' This class defines the report mapping for the Ineligibility Notice Report
''' </summary>
Public Class IneligibilityNoticeReportDefinition
    Inherits TTXReportDefinition

#Region "Declarations"

    Private Shared ReportParameters() As IReportParameter
    ''' <summary>
    ''' Both paths are fixed when the type is first used. The constructor only picks between
    ''' them.
    ''' </summary>
    Private Shared ReadOnly ReportName As String = AppDomain.CurrentDomain.BaseDirectory & "..\Reports\IneligibilityNotice.rpt"
    Private Shared ReadOnly ReportNameSpanish As String = AppDomain.CurrentDomain.BaseDirectory & "..\Reports\IneligibilityNoticeSpanish.rpt"

#End Region

#Region "Methods"

    ''' <summary>
    ''' This is the constructor for this class
    ''' </summary>
    ''' <remarks>Creates a new IneligibilityNoticeReportDefinition object</remarks>
    Public Sub New(ByVal data As IneligibilityNotice, ByVal reportParameters() As IReportParameter, ByVal IsSpanish As Boolean)

        'filename
        Name = "Ineligibility Notice Document"
        'path
        If IsSpanish Then
            ' The Spanish layout is used only when IsSpanish is True. Otherwise the English
            ' file is used.
            ReportPath = ReportNameSpanish
        Else
            ReportPath = ReportName
        End If
        Parameters = reportParameters
        Me.Data = data
        TTXTableMapping = New IneligibilityNoticeReportMapping

    End Sub

#End Region

End Class

' TTX Reports
''' <summary>
''' This defines the report mapping to the Certification Notice stored procedure
''' </summary>
Public Class CertificationNoticeReportMapping
    Inherits TTXTableMapping

#Region "Methods"

    ''' <summary>
    ''' This is the constructor for this class
    ''' </summary>
    ''' <remarks>Creates a new CertificationNoticeReportMapping object</remarks>
    Public Sub New()
        ' The first name is the stored procedure named in the summary. The second matches the
        ' CertificationNoticeListItem type that the definition's data uses.
        MyBase.New("CertificationNotice_TTX", "CertificationNoticeListItem")

        'The TTX Table mapper first gets all the data from the stored procedure in to a datatable.
        'after , it creates the array with all the mappings
        'finally, it maps the field from datable to document copies.

        TTXFieldMappings = New TTXFieldMapping() {New TTXFieldMapping("StateWicId", "StateWicId"), New TTXFieldMapping("AgencyId", "AgencyId"), _
            New TTXFieldMapping("AgencyName", "AgencyName"), New TTXFieldMapping("AuthRepName", "AuthRepName"), New TTXFieldMapping("AltAuthRepName1", "AltAuthRepName1"), _
            New TTXFieldMapping("AltAuthRepName2", "AltAuthRepName2"), New TTXFieldMapping("ApplicationDate", "ApplicationDate"), _
            New TTXFieldMapping("BloodWorkResultDate", "BloodWorkResultDate"), New TTXFieldMapping("CertEffectiveDate", "CertEffectiveDate"), _
            New TTXFieldMapping("CertEndDate", "CertEndDate"), New TTXFieldMapping("DateOfBirth", "DateOfBirth"), New TTXFieldMapping("EducationContactsCount", "EducationContactsCount"), _
            New TTXFieldMapping("EP", "EP"), New TTXFieldMapping("ExceptionReason", "ExceptionReason"), New TTXFieldMapping("Gender", "Gender"), _
            New TTXFieldMapping("Hematocrit", "Hematocrit"), New TTXFieldMapping("Hemoglobin", "Hemoglobin"), New TTXFieldMapping("HouseholdSize", "HouseholdSize"), _
            New TTXFieldMapping("IdProof", "IdProof"), New TTXFieldMapping("IncomeAmount", "IncomeAmount"), New TTXFieldMapping("IncomeDate", "IncomeDate"), _
            New TTXFieldMapping("IsHomeLess", "IsHomeLess"), New TTXFieldMapping("IsMigrant", "IsMigrant"), New TTXFieldMapping("Lead", "Lead"), _
            New TTXFieldMapping("MeasurementDate", "MeasurementDate"), New TTXFieldMapping("Priority", "Priority"), New TTXFieldMapping("RaceEthnicity", "RaceEthnicity"), _
            New TTXFieldMapping("ReceivedServices", "ReceivedServices"), New TTXFieldMapping("ReferredServices", "ReferredServices"), _
            New TTXFieldMapping("ResidenceProof", "ResidenceProof"), New TTXFieldMapping("ServiceSiteId", "ServiceSiteId"), New TTXFieldMapping("ServiceSiteName", "ServiceSiteName"), _
            New TTXFieldMapping("Telephone", "Telephone"), New TTXFieldMapping("Address", "Address"), New TTXFieldMapping("CountyCode", "CountyCode"), _
            New TTXFieldMapping("StateCode", "StateCode"), New TTXFieldMapping("ZipCode", "ZipCode"), New TTXFieldMapping("WicCategory", "WicCategory"), _
            New TTXFieldMapping("Riskfactors", "Riskfactors"), New TTXFieldMapping("AdjunctiveEligibility", "AdjunctiveEligibility"), New TTXFieldMapping("Stature", "Stature"), _
            New TTXFieldMapping("Waight", "Waight"), New TTXFieldMapping("BMIPercentage", "BMIPercentage"), New TTXFieldMapping("BMI", "BMI"), _
            New TTXFieldMapping("WaightStaturePercentage", "WaightStaturePercentage"), New TTXFieldMapping("AdjunctiveEligibilityProof", "AdjunctiveEligibilityProof"), _
            New TTXFieldMapping("IncomeProof", "IncomeProof"), New TTXFieldMapping("CertStartDate", "CertStartDate")}

    End Sub

#End Region

End Class

''' <summary>
''' This defines the report mapping to the Ineligibility Notice stored procedure
''' </summary>
Public Class IneligibilityNoticeReportMapping
    Inherits TTXTableMapping

#Region "Methods"

    ''' <summary>
    ''' This is the constructor for this class
    ''' </summary>
    ''' <remarks>Creates a new IneligibilityNoticeReportMapping object</remarks>
    Public Sub New()
        ' The first name is the stored procedure named in the summary. The second matches the
        ' IneligibilityNotice type that the definition's data uses.
        MyBase.New("IneligibilityNotice_TTX", "IneligibilityNotice")

        'The TTX Table mapper first gets all the data from the stored procedure in to a datatable.
        'after , it creates the array with all the mappings
        'finally, it maps the field from datable to document copies.

        TTXFieldMappings = New TTXFieldMapping() {New TTXFieldMapping("FirstName", "FirstName"), New TTXFieldMapping("LastName", "LastName"), _
            New TTXFieldMapping("AgencyName", "AgencyName"), New TTXFieldMapping("MiddleInitial", "MiddleInitial"), New TTXFieldMapping("MailAddress", "MailAddress"), _
            New TTXFieldMapping("MailCity", "MailCity"), _
            New TTXFieldMapping("MailState", "MailState"), New TTXFieldMapping("MailZip", "MailZip"), New TTXFieldMapping("Telephone", "Telephone"), _
            New TTXFieldMapping("StateWicId", "StateWicId"), New TTXFieldMapping("Gender", "Gender"), New TTXFieldMapping("Race", "Race"), _
            New TTXFieldMapping("IncomeAmount", "IncomeAmount"), New TTXFieldMapping("HouseholdSize", "HouseholdSize"), New TTXFieldMapping("ProofOfIncome", "ProofOfIncome"), _
            New TTXFieldMapping("IneligilibityDate", "IneligilibityDate"), New TTXFieldMapping("IneligilibityReason", "IneligilibityReason"), _
            New TTXFieldMapping("FairHearingOfficerName", "FairHearingOfficerName"), New TTXFieldMapping("AgencyName", "AgencyName"), _
            New TTXFieldMapping("AgencyAddress", "AgencyAddress"), _
            New TTXFieldMapping("AgencyCity", "AgencyCity"), _
            New TTXFieldMapping("AgencyZip", "AgencyZip"), New TTXFieldMapping("AgencyTelephone", "AgencyTelephone"), New TTXFieldMapping("AgencyState", "AgencyState")}

    End Sub

#End Region

End Class
