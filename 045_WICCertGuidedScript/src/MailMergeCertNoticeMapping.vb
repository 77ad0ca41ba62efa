' Builds a mail-merge report definition for the certification notice by registering a fixed set of
' field mappings on the inherited FieldMappings collection. Each mapping pairs a short upper-case
' merge key with a second, mixed-case name. Both constructors call the base constructor first and
' then AddFieldMappings. The overload that takes a BusinessObjectCollection also assigns
' DataSource before the mappings are added.
Option Strict On
Option Explicit On 

Imports DRALENIA.BPDS
Imports WIC.MailMerge

''' <summary>
''' Holds no state of its own; everything it sets up lives in the inherited DataSource and
''' FieldMappings members.
''' </summary>
Public Class MailMergeCertNoticeMapping
    Inherits WIC.MailMerge.MailMergeReportDefinition

#Region "Constants"

#End Region

#Region "Declarations"

#End Region

#Region "Properties"

#End Region

#Region "Methods"

    ''' <summary>
    ''' This is the constructor for this class
    ''' </summary>
    ''' <remarks>Creates a new MailMergeCertNoticeMapping object</remarks>
    Public Sub New()
        ' Visual Basic requires MyBase.New to be the first statement, so base initialization
        ' always finishes before any mapping is added.
        MyBase.New()

        ' This overload never assigns DataSource; only the overload that takes a collection sets
        ' it.
        AddFieldMappings()

    End Sub

    ''' <summary>
    ''' This is the constructor for this class
    ''' </summary>
    ''' <remarks>Creates a new MailMergeCertNoticeMapping object</remarks>
    Public Sub New(ByVal Data As BusinessObjectCollection)
        ' Same order as the parameterless constructor: base setup first, then this class's own
        ' work.
        MyBase.New()

        ' DataSource is set before the mappings are registered, and the argument is not checked,
        ' so Nothing is stored as passed.
        DataSource = Data

        ' AddFieldMappings is private and called only from the two constructors, so each instance
        ' registers the mapping list exactly once and never gets duplicate keys from a second
        ' call.
        AddFieldMappings()

    End Sub

    ''' <summary>
    ''' Adds 58 mappings, one per line. The keys cannot be derived from the second names, for
    ''' example "AID" goes with "AgencyId" and "HWDATE" with "MeasurementDate", so both strings must
    ''' be changed together.
    ''' </summary>
    Private Sub AddFieldMappings()
        'map the fields
        FieldMappings.Add(New MailMergeFieldMapping("SYSTEMNAME", "SystemName"))
        FieldMappings.Add(New MailMergeFieldMapping("PROGRAMNAME", "ProgramName"))
        FieldMappings.Add(New MailMergeFieldMapping("DOCDATE", "DocDate"))
        FieldMappings.Add(New MailMergeFieldMapping("DOCTIME", "DocTime"))
        FieldMappings.Add(New MailMergeFieldMapping("USERNAME", "UserName"))
        FieldMappings.Add(New MailMergeFieldMapping("PARTICIPANTNAME", "ParticipantName"))
        ' Agency and service-site keys are abbreviated in pairs: AID and ANAME for the agency, CID
        ' and CNAME for the service site.
        FieldMappings.Add(New MailMergeFieldMapping("AID", "AgencyId"))
        FieldMappings.Add(New MailMergeFieldMapping("ANAME", "AgencyName"))
        FieldMappings.Add(New MailMergeFieldMapping("CID", "ServiceSiteId"))
        FieldMappings.Add(New MailMergeFieldMapping("CNAME", "ServiceSiteName"))
        FieldMappings.Add(New MailMergeFieldMapping("STAFFMEMBER", "StaffMember"))
        FieldMappings.Add(New MailMergeFieldMapping("SWID", "StateWicId"))
        FieldMappings.Add(New MailMergeFieldMapping("HHID", "HouseholdId"))
        FieldMappings.Add(New MailMergeFieldMapping("ADDRESS", "Address"))
        FieldMappings.Add(New MailMergeFieldMapping("CITY", "City"))
        FieldMappings.Add(New MailMergeFieldMapping("ST", "StateCode"))
        FieldMappings.Add(New MailMergeFieldMapping("ZIP", "ZipCode"))
        FieldMappings.Add(New MailMergeFieldMapping("PHONE", "Telephone"))
        FieldMappings.Add(New MailMergeFieldMapping("GENDER", "Gender"))
        FieldMappings.Add(New MailMergeFieldMapping("WICCAT", "WicCategory"))
        FieldMappings.Add(New MailMergeFieldMapping("PRIORITY", "Priority"))
        FieldMappings.Add(New MailMergeFieldMapping("ETHNICITY", "RaceEthnicity"))
        FieldMappings.Add(New MailMergeFieldMapping("MIGRANT", "Migrant"))
        FieldMappings.Add(New MailMergeFieldMapping("HOMELESS", "Homeless"))
        FieldMappings.Add(New MailMergeFieldMapping("DOB", "DateOfBirth"))
        FieldMappings.Add(New MailMergeFieldMapping("AUTHREP", "AuthRepName"))
        FieldMappings.Add(New MailMergeFieldMapping("ALTREP1", "AltAuthRepName1"))
        FieldMappings.Add(New MailMergeFieldMapping("ALTREP2", "AltAuthRepName2"))
        FieldMappings.Add(New MailMergeFieldMapping("PROOFID", "IdProof"))
        FieldMappings.Add(New MailMergeFieldMapping("PROOFRES", "ResidenceProof"))
        FieldMappings.Add(New MailMergeFieldMapping("EDCOUNT", "EducationContactsCount"))
        FieldMappings.Add(New MailMergeFieldMapping("SERVICESRECVD", "RecievedServices"))
        FieldMappings.Add(New MailMergeFieldMapping("SERVICESREFD", "ReferredServices"))
        FieldMappings.Add(New MailMergeFieldMapping("INCDATE", "IncomeDate"))
        FieldMappings.Add(New MailMergeFieldMapping("INCANNAMT", "IncomeAmount"))
        FieldMappings.Add(New MailMergeFieldMapping("INCPROOF", "IncomeProof"))
        FieldMappings.Add(New MailMergeFieldMapping("HHSIZE", "HouseholdSize"))
        ' AE and AEPROOF both belong to adjunctive eligibility, one for the value and one for its
        ' proof.
        FieldMappings.Add(New MailMergeFieldMapping("AE", "AdjunctiveEligibility"))
        FieldMappings.Add(New MailMergeFieldMapping("AEPROOF", "AdjunctiveEligibilityProof"))
        FieldMappings.Add(New MailMergeFieldMapping("PEDATE", "PresumptiveEligibilityDate"))
        FieldMappings.Add(New MailMergeFieldMapping("BWDATE", "BloodWorkResultDate"))
        FieldMappings.Add(New MailMergeFieldMapping("HGB", "Hemoglobin"))
        FieldMappings.Add(New MailMergeFieldMapping("HCT", "Hematocrit"))
        FieldMappings.Add(New MailMergeFieldMapping("LEAD", "Lead"))
        ' Some mappings use the same string on both sides, as here and for BMI.
        FieldMappings.Add(New MailMergeFieldMapping("EP", "EP"))
        FieldMappings.Add(New MailMergeFieldMapping("BWREASON", "ExceptionReason"))
        FieldMappings.Add(New MailMergeFieldMapping("HWDATE", "MeasurementDate"))
        FieldMappings.Add(New MailMergeFieldMapping("STATURE", "Stature"))
        FieldMappings.Add(New MailMergeFieldMapping("WEIGHT", "Weight"))
        ' WSP goes with WeightForHeightPercentage, while WEIGHTFORAGE further down goes with
        ' WeightStaturePercentage, so similar keys point to different names.
        FieldMappings.Add(New MailMergeFieldMapping("WSP", "WeightForHeightPercentage"))
        FieldMappings.Add(New MailMergeFieldMapping("BMI", "BMI"))
        FieldMappings.Add(New MailMergeFieldMapping("BMIP", "BMIPercentage"))
        ' The CONTACTDATE key is tied to ApplicationDate, not to a name containing "Contact".
        FieldMappings.Add(New MailMergeFieldMapping("CONTACTDATE", "ApplicationDate"))
        FieldMappings.Add(New MailMergeFieldMapping("CERTSTARTDATE", "CertStartDate"))
        FieldMappings.Add(New MailMergeFieldMapping("CERTENDDATE", "CertEndDate"))
        FieldMappings.Add(New MailMergeFieldMapping("RISKFACTORS", "Riskfactors"))
        FieldMappings.Add(New MailMergeFieldMapping("WEIGHTFORAGE", "WeightStaturePercentage"))
        FieldMappings.Add(New MailMergeFieldMapping("HEIGHTFORAGE", "HeightStaturePercentage"))
    End Sub

#End Region

End Class
