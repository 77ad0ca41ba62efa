' Describes the member view V_MEMBERINFOS to the data access layer as a FieldMappings set that
' links each property name to its column, using the FieldMapping and DataType types imported from
' DRALENIA.BPDS.DataAccess. GetMappings, the only member, is shared and keeps no state between
' calls. It sets the set's TableName and then adds one FieldMapping per column, 38 in all. Each
' entry gives a property name, a column name, a False flag, a .NET type name, a DataType code and
' a length. Columns are added in a fixed order, grouped roughly as identity, names, status flags
' and dates, certification, breastfeeding, proofs and homelessness.
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.DataAccess.Base

Namespace Mapping
''' <summary>
'''Mapping specification for view V_MEMBERINFOS
''' </summary>
Public Class MemberIssuanceMapping
    Inherits MappingBase
    ''' <summary>
    ''' Builds a new mapping set on each call for the member view V_MEMBERINFOS. Unlike the table
    ''' mappings in this namespace, no field passes True as the third argument. None carries a value
    ''' generator, and none is tagged with a create or modify audit type.
    ''' </summary>
    Public Shared Function GetMappings() As FieldMappings
        ' Assigning to the function name makes this new set the return value, and the With block
        ' below fills that same object, so callers receive it only once all 38 entries are in. The
        ' type names split into 15 "String", 13 "Date", 8 "Boolean" and 2 "Int32". Only the two
        ' "Int32" entries, CertificationId and PregnancyId, pair DataType.long with a seventh
        ' argument, FieldMapping.FieldTypeEnum.Normal; every other entry uses the six-argument
        ' form. Column strings also mix their casing, for example stateWICID next to HouseholdId
        ' and BFVERIFIEDDATE, so copy them exactly when adding or editing an entry.
        GetMappings = New FieldMappings
        ' Several property names differ from their columns. WicStatusCode maps to WicStatus,
        ' HasValidCertification to ValidCertification, IsTerminated to Terminated and IsHighRisk
        ' to HighRisk. ReasonRemovedCode maps to Reasonremoved, AmountBreastfeedingCode to
        ' AmountBreastFeeding and IsCurrentlyBreastfed to CurrentlyBreastfed. ActualDeliveryDate
        ' maps to ACTDELIVDATE, FoodPackage3VerifiedDate to FoodPackageIIIVerifiedDate and
        ' HasVocDocument to VOCDOCUMENT. Renaming either side means editing the pair here. The
        ' first-argument strings also keep uneven casing, such as MIddleInitial,
        ' CategoricalineligibilityDate, LastcheckLDTU and DateOfbirth. Keep them as written unless
        ' the matching property changes too.
        With GetMappings
            ' Every Boolean property here is declared over a DataType.str column of length 1. The
            ' view therefore supplies these flags as single characters, and turning them into
            ' Boolean values is left to the mapping layer. The sixth argument is a length for
            ' strings and 0 for dates and integers. For example, StateWicId and HouseholdId take
            ' 8, AgencyId and ClinicId take 3, the two proof codes take 2 and TermReason takes 50.
            .TableName = "V_MEMBERINFOS"
            '  DelayedBloodWork
            .Add(New FieldMapping("DelayedBloodWork", _
                                  "DELAYEDBLOODWORK", _
                                  False, _
                                  "String", _
                                  DataType.str, _
                                  1))
            '  State WicId
            .Add(New FieldMapping("StateWicId", _
                                  "stateWICID", _
                                  False, _
                                  "String", _
                                  DataType.str, _
                                  8))
            '  HouseholdId 
            .Add(New FieldMapping("HouseholdId", _
                                  "HouseholdId", _
                                  False, _
                                  "String", _
                                  DataType.str, _
                                  8))
            '  FirstName
            .Add(New FieldMapping("FirstName", _
                                  "FirstName", _
                                  False, _
                                  "String", _
                                  DataType.str, _
                                  20))
            '  AgencyId
            .Add(New FieldMapping("AgencyId", _
                                  "AGENCYID", _
                                  False, _
                                  "String", _
                                  DataType.str, _
                                  3))
            '  ClinicId
            .Add(New FieldMapping("ClinicId", _
                                  "ClinicId", _
                                  False, _
                                  "String", _
                                  DataType.str, _
                                  3))
            '  IssuanceFrequency
            .Add(New FieldMapping("IssuanceFrequency", _
                                  "ISSUANCEFREQUENCY", _
                                  False, _
                                  "String", _
                                  DataType.str, _
                                  1))
            '  LastName
            .Add(New FieldMapping("LastName", _
                                  "LastName", _
                                  False, _
                                  "String", _
                                  DataType.str, _
                                  25))
            '  MIddleInitial
            .Add(New FieldMapping("MIddleInitial", _
                                  "MiddleInitial", _
                                  False, _
                                  "String", _
                                  DataType.str, _
                                  1))

            '  WicStatus
            .Add(New FieldMapping("WicStatusCode", _
                                  "WicStatus", _
                                  False, _
                                  "String", _
                                  DataType.str, _
                                  1))

            ' CertificationDueDate
            .Add(New FieldMapping("CertificationDueDate", _
                                  "CertificationDueDate", _
                                  False, _
                                  "Date", _
                                  DataType.dte, _
                                  0))
            'ValidCertification
            .Add(New FieldMapping("HasValidCertification", _
                                 "ValidCertification", _
                                 False, _
                                 "Boolean", _
                                 DataType.str, _
                                 1))
            '   Terminated
            .Add(New FieldMapping("IsTerminated", _
                                 "Terminated", _
                                 False, _
                                 "Boolean", _
                                 DataType.str, _
                                 1))
            'HighRisk
            .Add(New FieldMapping("IsHighRisk", _
                                 "HighRisk", _
                                 False, _
                                 "Boolean", _
                                 DataType.str, _
                                 1))
            'WaitListBeginDate
            .Add(New FieldMapping("WaitListBeginDate", _
                                  "WaitListBeginDate", _
                                  False, _
                                  "Date", _
                                  DataType.dte, _
                                  0))
            'WaitListEndDate
            .Add(New FieldMapping("WaitListEndDate", _
                                  "WaitListEndDate", _
                                  False, _
                                  "Date", _
                                  DataType.dte, _
                                  0))
            ' Last check LDTU
            .Add(New FieldMapping("LastcheckLDTU", _
                                 "LastCheckLDTU", _
                                 False, _
                                 "Date", _
                                 DataType.dte, _
                                 0))
            ' DateOfbirth
            .Add(New FieldMapping("DateOfbirth", _
                                 "DateOfBirth", _
                                 False, _
                                 "Date", _
                                 DataType.dte, _
                                 0))
            '  CategoricalIneligibilityDate
            .Add(New FieldMapping("CategoricalineligibilityDate", _
                                  "CategoricalIneligibilityDate", _
                                  False, _
                                  "Date", _
                                  DataType.dte, _
                                  0))
            '  CertificationId
            .Add(New FieldMapping("CertificationId", _
                                  "CertificationId", _
                                  False, _
                                  "Int32", _
                                  DataType.long, _
                                  0, _
                                  FieldMapping.FieldTypeEnum.Normal))
            '  Certification start date
            .Add(New FieldMapping("CertStartDate", _
                                 "CertStartDate", _
                                 False, _
                                 "Date", _
                                 DataType.dte, _
                                 0))
            '  Certification end date
            .Add(New FieldMapping("CertEndDate", _
                                 "CertEndDate", _
                                 False, _
                                 "Date", _
                                 DataType.dte, _
                                 0))
            '  Certification effective date
            .Add(New FieldMapping("CertEffectiveDate", _
                                 "CertEffectiveDate", _
                                 False, _
                                 "Date", _
                                 DataType.dte, _
                                 0))
            '  ReasonRemovedCode
            .Add(New FieldMapping("ReasonRemovedCode", _
                                  "Reasonremoved", _
                                  False, _
                                  "String", _
                                  DataType.str, _
                                  1))
            ' AmountBreastfeedingCode
            .Add(New FieldMapping("AmountBreastfeedingCode", _
                                  "AmountBreastFeeding", _
                                  False, _
                                  "String", _
                                  DataType.str, _
                                  1))
            '  PregnancyId
            .Add(New FieldMapping("PregnancyId", _
                                  "PregnancyId", _
                                  False, _
                                  "Int32", _
                                  DataType.long, _
                                  0, _
                                  FieldMapping.FieldTypeEnum.Normal))
            '  TermReason
            .Add(New FieldMapping("TermReason", _
                                  "TermReason", _
                                  False, _
                                  "String", _
                                  DataType.str, _
                                  50))
            '  IsCurrentlyBreastfed
            .Add(New FieldMapping("IsCurrentlyBreastfed", _
                                  "CurrentlyBreastfed", _
                                  False, _
                                  "Boolean", _
                                  DataType.str, _
                                  1))
            '  BFVerifiedDate
            .Add(New FieldMapping("BFVerifiedDate", _
                                  "BFVERIFIEDDATE", _
                                  False, _
                                  "Date", _
                                  DataType.dte, _
                                  0))
            '  IdentificationProof
            .Add(New FieldMapping("IdentificationProof", _
                                  "IdentificationProof", _
                                  False, _
                                  "String", _
                                  DataType.str, _
                                  2))
            '  ResidencyProof
            .Add(New FieldMapping("ResidencyProof", _
                                  "ResidencyProof", _
                                  False, _
                                  "String", _
                                  DataType.str, _
                                  2))
            '  ActualDeliveryDate
            .Add(New FieldMapping("ActualDeliveryDate", _
                                  "ACTDELIVDATE", _
                                  False, _
                                  "Date", _
                                  DataType.dte, _
                                  0))
            '  HomelessVerifiedDate
            .Add(New FieldMapping("HomelessVerifiedDate", _
                                  "HOMELESSVERIFIEDDATE", _
                                  False, _
                                  "Date", _
                                  DataType.dte, _
                                  0))
            '  Pending ProofBenefitIssued
            .Add(New FieldMapping("PendingProofBenefitIssued", _
                                  "PendingProofBenefitIssued", _
                                  False, _
                                  "Boolean", _
                                  DataType.str, _
                                  1))
            '  PendingProof
            .Add(New FieldMapping("PendingProof", _
                                  "PendingProof", _
                                  False, _
                                  "Boolean", _
                                  DataType.str, _
                                  1))
            '  Homeless
            .Add(New FieldMapping("Homeless", _
                                  "Homeless", _
                                  False, _
                                  "Boolean", _
                                  DataType.str, _
                                  1))
            '  FoodPackage3VerifiedDate
            .Add(New FieldMapping("FoodPackage3VerifiedDate", _
                                  "FoodPackageIIIVerifiedDate", _
                                  False, _
                                  "Date", _
                                  DataType.dte, _
                                  0))
            '  HasVocDocument
            .Add(New FieldMapping("HasVocDocument", _
                                  "VOCDOCUMENT", _
                                  False, _
                                  "Boolean", _
                                  DataType.str, _
                                  1))
        End With

    End Function
End Class
End Namespace
