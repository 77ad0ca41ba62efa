' Declares how object properties map to database table or view columns, one class per table or
' view. Every class exposes a shared GetMappings function. It builds a new FieldMappings, sets its
' TableName, adds one FieldMapping per column in a fixed order and returns the result, keeping no
' state between calls. Each FieldMapping pairs a property name with a column name, a True/False
' flag, a .NET type name, a database DataType and usually a length, and some entries add a
' FieldTypeEnum tag. No mapping refers to another, so the classes can be called in any order.
Imports DRALENIA.BPDS.DataAccess.Base
Imports WIC.Participant.Mapping

Namespace Mapping
#Region " Audit Mappings "
#End Region

#Region " Table Mappings "

    ''' <summary>
    ''' Maps the 26 columns of V_QUEUEDINELIGIBILITYNOTICE into one flat row. The row holds agency
    ''' contact details, the participant's name and mailing address, household and income values,
    ''' and the queued ineligibility fields. No entry here passes True as the third argument, and
    ''' none carries an audit FieldTypeEnum tag.
    ''' </summary>
    Public Class QueuedIneligibleNoticeMapping
        Inherits MappingBase

        ''' <summary>
        ''' The function is Shared and declared Shadows, so a call binds to the class it names.
        ''' QueuedIneligibleNoticeMapping.GetMappings() returns this list, and a call made through
        ''' MappingBase does not reach this function. A new FieldMappings is created on each call,
        ''' so a caller that edits the returned list does not affect later callers.
        ''' </summary>
        Public Shared Shadows Function GetMappings() As DRALENIA.BPDS.DataAccess.FieldMappings
            Dim map As New DRALENIA.BPDS.DataAccess.FieldMappings

            With map

                ' Callers use the property names added below, and the quoted upper-case names are
                ' the columns read from this source. Several differ: ClinicId reads SERVICESITEID
                ' and IncomeAmount reads YEARLYAMOUNT.
                .TableName = "V_QUEUEDINELIGIBILITYNOTICE"

                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("AgencyAddress", "ADDRESS", False, "String", DRALENIA.BPDS.DataAccess.DataType.VarChar, 50))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("AgencyCity", "AGENCYCITY", False, "String", DRALENIA.BPDS.DataAccess.DataType.VarChar, 30))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("AgencyState", "AGENCYSTATE", False, "String", DRALENIA.BPDS.DataAccess.DataType.VarChar, 30))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("AgencyName", "AGENCYNAME", False, "String", DRALENIA.BPDS.DataAccess.DataType.VarChar, 50))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("AgencyTelephone", "AGENCYTELEPHONE", False, "String", DRALENIA.BPDS.DataAccess.DataType.VarChar, 20))
                ' AgencyZip allows 9 characters, room for five plus four digits with no separator.
                ' MailZip below allows 10, which also fits the hyphenated form (5 + 1 + 4 = 10).
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("AgencyZip", "AGENCYZIPCODE", False, "String", DRALENIA.BPDS.DataAccess.DataType.VarChar, 9))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("FairHearingOfficerName", "FAIRHEARINGOFFICERNAME", False, "String", DRALENIA.BPDS.DataAccess.DataType.VarChar, 50))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("FirstName", "FIRSTNAME", False, "String", DRALENIA.BPDS.DataAccess.DataType.VarChar, 25))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("Gender", "GENDER", False, "String", DRALENIA.BPDS.DataAccess.DataType.VarChar, 1))
                ' Numeric entries pass 0 as the length, as every Integer and DateTime entry in
                ' this file does, and pass FieldTypeEnum.None explicitly.
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("HouseholdSize", "HOUSEHOLDSIZE", False, "Int32", DRALENIA.BPDS.DataAccess.DataType.Integer, 0, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.None))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("IncomeAmount", "YEARLYAMOUNT", False, "Decimal", DRALENIA.BPDS.DataAccess.DataType.Integer, 0, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.None))
                ' The property names IneligilibityDate and IneligilibityReason and the column
                ' CERTINELIGIBLERESON are spelled as shown here, so code that looks them up by
                ' name must use these spellings.
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("IneligilibityDate", "CERTINELIGIBLEDATE", False, "Date", DRALENIA.BPDS.DataAccess.DataType.DateTime, 0))
                ' The reason text allows 135 characters, the same limit HOWHEARDABOUTWIC has in
                ' ReferringAgencyListItemMapping.
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("IneligilibityReason", "CERTINELIGIBLERESON", False, "String", DRALENIA.BPDS.DataAccess.DataType.VarChar, 135))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("LastName", "LASTNAME", False, "String", DRALENIA.BPDS.DataAccess.DataType.VarChar, 20))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("MailAddress", "MAILADDRESS", False, "String", DRALENIA.BPDS.DataAccess.DataType.VarChar, 50))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("MailCity", "MAILCITY", False, "String", DRALENIA.BPDS.DataAccess.DataType.VarChar, 30))
                ' MailState allows two characters while AgencyState above allows 30, so a value
                ' moved from the agency state to the mailing state needs a length check.
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("MailState", "MAILSTATE", False, "String", DRALENIA.BPDS.DataAccess.DataType.VarChar, 2))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("MailZip", "MAILZIP", False, "String", DRALENIA.BPDS.DataAccess.DataType.VarChar, 10))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("MiddleInitial", "MIDDLEINITIAL", False, "String", DRALENIA.BPDS.DataAccess.DataType.VarChar, 1))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("ProofOfIncome", "PROOFOFINCOME", False, "String", DRALENIA.BPDS.DataAccess.DataType.VarChar, 3))
                ' Race reads RACEETHNICITY and allows 200 characters, the widest string in this
                ' mapping.
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("Race", "RACEETHNICITY", False, "String", DRALENIA.BPDS.DataAccess.DataType.VarChar, 200))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("StateWicId", "STATEWICID", False, "String", DRALENIA.BPDS.DataAccess.DataType.VarChar, 8))
                ' Telephone allows 12 characters, which fits ten digits with two separators (3 + 1
                ' + 3 + 1 + 4 = 12); AgencyTelephone above allows 20.
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("Telephone", "TELEPHONE", False, "String", DRALENIA.BPDS.DataAccess.DataType.VarChar, 12))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("ClinicId", "SERVICESITEID", False, "String", DRALENIA.BPDS.DataAccess.DataType.VarChar, 3))
                ' The last two entries hold the queued notice's own date and the one-character
                ' QUEUEDINELIGIBILITYNOTICE value, which is mapped as a String rather than a
                ' Boolean.
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("QueuedIneligibilityDate", "QUEUEDINELIGIBILITYDATE", False, "Date", DRALENIA.BPDS.DataAccess.DataType.DateTime, 0))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("QueuedIneligibilityNotice", "QUEUEDINELIGIBILITYNOTICE", False, "String", DRALENIA.BPDS.DataAccess.DataType.VarChar, 1))
            End With

            Return map
        End Function


    End Class

    ''' <summary>
    ''' Maps the REFERRALCONTACTITEM table, whose rows carry a StateWicId, ReferralDate, StateLocal
    ''' and ProgramId plus an OrganizationId and four audit columns.
    ''' </summary>
    Public Class ReferralContactItemMapping
        Inherits MappingBase

        Public Shared Shadows Function GetMappings() As DRALENIA.BPDS.DataAccess.FieldMappings
            Dim map As New DRALENIA.BPDS.DataAccess.FieldMappings

            With map
                ' The first four entries pass True as the third argument. That is the StateWicId
                ' and ReferralDate pair that ReferralContactMapping flags, plus StateLocal and
                ' ProgramId.
                .TableName = "REFERRALCONTACTITEM"
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("StateWicId", "STATEWICID", True, "String", DRALENIA.BPDS.DataAccess.DataType.VarChar, 8))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("ReferralDate", "REFERRALDATE", True, "Date", DRALENIA.BPDS.DataAccess.DataType.DateTime, 0))
                ' STATELOCAL is one character here, whereas ReferralContactListItemMapping reads
                ' StateLocal into ProgramLevel with a length of 2.
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("StateLocal", "STATELOCAL", True, "String", DRALENIA.BPDS.DataAccess.DataType.VarChar, 1))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("ProgramId", "PROGRAMID", True, "Int32", DRALENIA.BPDS.DataAccess.DataType.Integer, 0, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.None))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("OrganizationId", "ORGANIZATIONID", False, "Int32", DRALENIA.BPDS.DataAccess.DataType.Integer, 0, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.None))
                ' The four audit columns are tagged CreatedBy, CreatedOn, UpdatedBy and UpdatedOn
                ' through FieldTypeEnum, which sets them apart from the data columns in the
                ' mapping. ReferralContactMapping and RiskFactorMapping use the same four tags.
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("CreateUserId", "CREATEUSERID", False, "String", DRALENIA.BPDS.DataAccess.DataType.VarChar, 20, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.CreatedBy))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("CreateDate", "CREATEDTTM", False, "Date", DRALENIA.BPDS.DataAccess.DataType.DateTime, 0, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.CreatedOn))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("ModifyUserId", "MODIFYUSERID", False, "String", DRALENIA.BPDS.DataAccess.DataType.VarChar, 20, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.UpdatedBy))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("ModifyDate", "MODIFYDTTM", False, "Date", DRALENIA.BPDS.DataAccess.DataType.DateTime, 0, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.UpdatedOn))
            End With

            Return map
        End Function


    End Class


    ''' <summary>
    ''' Maps V_REFERRAL_CONTACT_LISTITEMS, a row that combines referral contact fields with program
    ''' and organization names, organization address, phone numbers and email.
    ''' </summary>
    Public Class ReferralContactListItemMapping
        Inherits MappingBase

        Public Shared Shadows Function GetMappings() As DRALENIA.BPDS.DataAccess.FieldMappings
            Dim map As New DRALENIA.BPDS.DataAccess.FieldMappings

            With map

                ' Column names here are mixed case and mostly equal the property names. The
                ' exceptions are StateCode read from StateCd, ProgramLevel read from StateLocal,
                ' and the audit dates read from CreateDtTm and ModifyDtTm.
                .TableName = "V_REFERRAL_CONTACT_LISTITEMS"

                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("StateWicId", "StateWicId", False, "String", DRALENIA.BPDS.DataAccess.DataType.VarChar, 8))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("ReferralDate", "ReferralDate", False, "Date", DRALENIA.BPDS.DataAccess.DataType.DateTime, 0))
                ' Four entries pass True here: ProgramId, CertStartDate, CreateDate and
                ' ModifyDate. StateWicId and ReferralDate pass False, unlike
                ' ReferralContactMapping, where those two are the only entries passing True.
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("ProgramId", "ProgramId", True, "Int32", DRALENIA.BPDS.DataAccess.DataType.Integer, 0, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.None))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("CertStartDate", "CertStartDate", True, "Date", DRALENIA.BPDS.DataAccess.DataType.DateTime, 0))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("ProgramName", "ProgramName", False, "String", DRALENIA.BPDS.DataAccess.DataType.VarChar, 80))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("OrganizationId", "OrganizationId", False, "Int32", DRALENIA.BPDS.DataAccess.DataType.Integer, 0, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.None))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("OrganizationName", "OrganizationName", False, "String", DRALENIA.BPDS.DataAccess.DataType.VarChar, 80))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("Address1", "Address1", False, "String", DRALENIA.BPDS.DataAccess.DataType.VarChar, 50))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("Address2", "Address2", False, "String", DRALENIA.BPDS.DataAccess.DataType.VarChar, 50))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("City", "City", False, "String", DRALENIA.BPDS.DataAccess.DataType.VarChar, 30))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("StateCode", "StateCd", False, "String", DRALENIA.BPDS.DataAccess.DataType.VarChar, 2))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("ProgramLevel", "StateLocal", False, "String", DRALENIA.BPDS.DataAccess.DataType.VarChar, 2))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("ZipCode", "ZipCode", False, "String", DRALENIA.BPDS.DataAccess.DataType.VarChar, 9))
                ' Telephone1 and Telephone2 allow 10 characters, enough for ten digits with no
                ' separators and two fewer than Telephone in QueuedIneligibleNoticeMapping.
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("Telephone1", "Telephone1", False, "String", DRALENIA.BPDS.DataAccess.DataType.VarChar, 10))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("Telephone2", "Telephone2", False, "String", DRALENIA.BPDS.DataAccess.DataType.VarChar, 10))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("EmailAddress", "EmailAddress", False, "String", DRALENIA.BPDS.DataAccess.DataType.VarChar, 100))
                ' The create and modify columns appear here without any FieldTypeEnum audit tag,
                ' unlike the same columns in ReferralContactMapping and
                ' ReferralContactItemMapping.
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("CreateDate", "CreateDtTm", True, "Date", DRALENIA.BPDS.DataAccess.DataType.DateTime, 0))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("CreateUserId", "CreateUserId", False, "String", DRALENIA.BPDS.DataAccess.DataType.VarChar, 20))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("ModifyDate", "ModifyDtTm", True, "Date", DRALENIA.BPDS.DataAccess.DataType.DateTime, 0))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("ModifyUserId", "ModifyUserId", False, "String", DRALENIA.BPDS.DataAccess.DataType.VarChar, 20))

            End With

            Return map
        End Function


    End Class


    ''' <summary>
    ''' Maps the REFERRALCONTACT table, where StateWicId and ReferralDate are the only entries
    ''' passing True. The agency and service site are stored as three-character ids, and the audit
    ''' columns carry the same four tags as in ReferralContactItemMapping.
    ''' </summary>
    Public Class ReferralContactMapping
        Inherits MappingBase

        Public Shared Shadows Function GetMappings() As DRALENIA.BPDS.DataAccess.FieldMappings
            Dim map As New DRALENIA.BPDS.DataAccess.FieldMappings

            With map

                .TableName = "REFERRALCONTACT"

                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("StateWicId", "STATEWICID", True, "String", DRALENIA.BPDS.DataAccess.DataType.VarChar, 8))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("ReferralDate", "REFERRALDATE", True, "Date", DRALENIA.BPDS.DataAccess.DataType.DateTime, 0))
                ' CertStartDate passes False in this table mapping, while
                ' ReferralContactListItemMapping passes True for the property of the same name.
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("CertStartDate", "CERTSTARTDATE", False, "Date", DRALENIA.BPDS.DataAccess.DataType.DateTime, 0))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("AgencyId", "AGENCYID", False, "String", DRALENIA.BPDS.DataAccess.DataType.VarChar, 3))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("ServiceSiteId", "SERVICESITEID", False, "String", DRALENIA.BPDS.DataAccess.DataType.VarChar, 3))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("CreateUserId", "CREATEUSERID", False, "String", DRALENIA.BPDS.DataAccess.DataType.VarChar, 20, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.CreatedBy))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("CreateDate", "CREATEDTTM", False, "Date", DRALENIA.BPDS.DataAccess.DataType.DateTime, 0, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.CreatedOn))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("ModifyUserId", "MODIFYUSERID", False, "String", DRALENIA.BPDS.DataAccess.DataType.VarChar, 20, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.UpdatedBy))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("ModifyDate", "MODIFYDTTM", False, "Date", DRALENIA.BPDS.DataAccess.DataType.DateTime, 0, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.UpdatedOn))

            End With

            Return map
        End Function


    End Class

    ''' <summary>
    ''' Maps V_REFRRAL. Each row gives the agency and service site ids and names, a StateLocal code,
    ''' and separate state, clinic and agency program names. ProgramId is the only entry passing
    ''' True.
    ''' </summary>
    Public Class ReferralContactReportListItemMapping
        Inherits MappingBase

        Public Shared Shadows Function GetMappings() As DRALENIA.BPDS.DataAccess.FieldMappings
            Dim map As New DRALENIA.BPDS.DataAccess.FieldMappings

            With map

                .TableName = "V_REFRRAL"

                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("StateWicId", "StateWicId", False, "String", DRALENIA.BPDS.DataAccess.DataType.VarChar, 8))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("ReferralDate", "ReferralDate", False, "Date", DRALENIA.BPDS.DataAccess.DataType.DateTime, 0))
                ' AgencyId and ServiceSiteId are three-character ids, the same lengths they have
                ' in ReferralContactMapping, so values from the two mappings compare without
                ' truncation.
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("AgencyId", "AGENCYID", False, "String", DRALENIA.BPDS.DataAccess.DataType.VarChar, 3))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("AgencyName", "AGENCYNAME", False, "String", DRALENIA.BPDS.DataAccess.DataType.VarChar, 50))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("ServiceSiteId", "SERVICESITEID", False, "String", DRALENIA.BPDS.DataAccess.DataType.VarChar, 3))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("StateLocal", "STATELOCAL", False, "String", DRALENIA.BPDS.DataAccess.DataType.VarChar, 1))
                ' ProgramId is read from a mixed-case column among upper-case neighbours. Next to
                ' it, each row carries the StateProgram, ClinicProgram and AgencyProgram names,
                ' each up to 80 characters.
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("ProgramId", "ProgramId", True, "Int32", DRALENIA.BPDS.DataAccess.DataType.Integer, 0, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.None))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("StateProgram", "STATEPROGRAM", False, "String", DRALENIA.BPDS.DataAccess.DataType.VarChar, 80))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("ClinicProgram", "CLINICPROGRAM", False, "String", DRALENIA.BPDS.DataAccess.DataType.VarChar, 80))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("AgencyProgram", "AGENCYPROGRAM", False, "String", DRALENIA.BPDS.DataAccess.DataType.VarChar, 80))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("ServiceSiteName", "SERVICESITENAME", False, "String", DRALENIA.BPDS.DataAccess.DataType.VarChar, 50))

            End With

            Return map
        End Function


    End Class

    ''' <summary>
    ''' Maps V_REFERRAL_ITEMS, with program ids at state, agency and clinic level, an Active flag,
    ''' and organization name, address and contact columns. It is the only mapping in this file that
    ''' sets an OrderBy.
    ''' </summary>
    Public Class ReferralItemMapping
        Inherits MappingBase

        Public Shared Shadows Function GetMappings() As DRALENIA.BPDS.DataAccess.FieldMappings
            Dim map As New DRALENIA.BPDS.DataAccess.FieldMappings
            ' The sort clause is built alongside the field list and attached to the mapping at the
            ' end of the With block, so it is returned with the FieldMappings.
            Dim orderby As New DRALENIA.BPDS.DataAccess.OrderbyClause

            With map
                .TableName = "V_REFERRAL_ITEMS"
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("ProgramLevel", "ProgramLevel", False, "String", DRALENIA.BPDS.DataAccess.DataType.VarChar, 1))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("StateProgramId", "StateProgramId", False, "Int32", DRALENIA.BPDS.DataAccess.DataType.Integer, 0, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.None))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("AgencyProgramId", "AgencyProgramId", False, "Int32", DRALENIA.BPDS.DataAccess.DataType.Integer, 0, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.None))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("ClinicProgramId", "ClinicProgramId", False, "Int32", DRALENIA.BPDS.DataAccess.DataType.Integer, 0, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.None))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("OrganizationId", "OrganizationId", False, "Int32", DRALENIA.BPDS.DataAccess.DataType.Integer, 0, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.None))
                ' Active is declared Boolean on the .NET side but stored as a one-character
                ' VarChar, as IsHighRisk is in RiskFactorMapping. Nothing in this mapping converts
                ' between the two forms.
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("Active", "ACTIVE", False, "Boolean", DRALENIA.BPDS.DataAccess.DataType.VarChar, 1))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("OrganizationName", "OrganizationName", False, "String", DRALENIA.BPDS.DataAccess.DataType.VarChar, 80))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("OrganizationAddress1", "OrganizationAddress1", False, "String", DRALENIA.BPDS.DataAccess.DataType.VarChar, 50))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("OrganizationAddress2", "OrganizationAddress2", False, "String", DRALENIA.BPDS.DataAccess.DataType.VarChar, 50))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("ProgramName", "ProgramName", False, "String", DRALENIA.BPDS.DataAccess.DataType.VarChar, 80))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("AgencyId", "AgencyId", False, "String", DRALENIA.BPDS.DataAccess.DataType.VarChar, 3))
                ' ServiceSiteId reads the column CliniServiceSiteId, so a filter written against
                ' the column name must use that spelling rather than SERVICESITEID as the other
                ' mappings do.
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("ServiceSiteId", "CliniServiceSiteId", False, "String", DRALENIA.BPDS.DataAccess.DataType.VarChar, 3))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("City", "City", False, "String", DRALENIA.BPDS.DataAccess.DataType.VarChar, 30))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("StateCode", "StateCd", False, "String", DRALENIA.BPDS.DataAccess.DataType.VarChar, 2))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("ZipCode", "ZipCode", False, "String", DRALENIA.BPDS.DataAccess.DataType.VarChar, 9))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("Telephone1", "Telephone1", False, "String", DRALENIA.BPDS.DataAccess.DataType.VarChar, 10))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("Telephone2", "Telephone2", False, "String", DRALENIA.BPDS.DataAccess.DataType.VarChar, 10))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("EmailAddress", "EmailAddress", False, "String", DRALENIA.BPDS.DataAccess.DataType.VarChar, 100))

                ' The sort keys are added as StateProgramId, AgencyProgramId and ClinicProgramId,
                ' all ascending. These property names equal their column names, so the clause
                ' names the same thing whether it is resolved against properties or columns.
                orderby.Add("StateProgramId", DRALENIA.BPDS.DataAccess.SortDirection.Ascending)
                orderby.Add("AgencyProgramId", DRALENIA.BPDS.DataAccess.SortDirection.Ascending)
                orderby.Add("ClinicProgramId", DRALENIA.BPDS.DataAccess.SortDirection.Ascending)
                .OrderBy = orderby
            End With

            Return map
        End Function


    End Class

    ''' <summary>
    ''' Maps V_HOWHEARD. Each row pairs agency and clinic ids and names, an application date and a
    ''' HOWHEARDABOUTWIC answer with an integer Quantity.
    ''' </summary>
    Public Class ReferringAgencyListItemMapping
        Inherits MappingBase

        Public Shared Shadows Function GetMappings() As DRALENIA.BPDS.DataAccess.FieldMappings
            Dim map As New DRALENIA.BPDS.DataAccess.FieldMappings

            With map

                .TableName = "V_HOWHEARD"

                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("AgencyId", "AGENCYID", False, "String", DRALENIA.BPDS.DataAccess.DataType.VarChar, 3))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("AgencyName", "AGENCYNAME", False, "String", DRALENIA.BPDS.DataAccess.DataType.VarChar, 50))
                ' ClinicId reads CLINICID, while ClinicName reads SERVICESITENAME, the column
                ' ReferralContactReportListItemMapping exposes as ServiceSiteName.
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("ClinicId", "CLINICID", False, "String", DRALENIA.BPDS.DataAccess.DataType.VarChar, 3))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("ClinicName", "SERVICESITENAME", False, "String", DRALENIA.BPDS.DataAccess.DataType.VarChar, 50))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("ApplicationDate", "APPLICATIONDATE", False, "Date", DRALENIA.BPDS.DataAccess.DataType.DateTime, 0))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("HowHeardAboutWic", "HOWHEARDABOUTWIC", False, "String", DRALENIA.BPDS.DataAccess.DataType.VarChar, 135))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("Quantity", "QUANTITY", False, "Int32", DRALENIA.BPDS.DataAccess.DataType.Integer, 0, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.None))

            End With

            Return map
        End Function


    End Class


    ''' <summary>
    ''' Maps V_GETRISKFACTORLISTITEMS to a risk factor id, a description and a certification id.
    ''' Unlike the other classes here it declares no base class, and its two string entries use the
    ''' FieldMapping constructor without a length argument.
    ''' </summary>
    Public Class RiskFactorListItemMapping


        Public Shared Shadows Function GetMappings() As DRALENIA.BPDS.DataAccess.FieldMappings
            Dim map As New DRALENIA.BPDS.DataAccess.FieldMappings

            With map
                .TableName = "V_GETRISKFACTORLISTITEMS"
                ' RiskFactorId is a String read from RISKFACTORID, the same column
                ' RiskFactorMapping exposes under the property name RiskFactorCode with a length
                ' of 6.
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("RiskFactorId", "RISKFACTORID", False, "String", DRALENIA.BPDS.DataAccess.DataType.VarChar))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("Description", "DESCRIPTION", False, "String", DRALENIA.BPDS.DataAccess.DataType.VarChar))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("CertificationId", "CERTIFICATIONID", False, "Int32", DRALENIA.BPDS.DataAccess.DataType.Integer, 0, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.None))
            End With

            Return map
        End Function

    End Class


    ''' <summary>
    ''' Maps the RISKFACTOR table, where CertificationId and RiskFactorCode are the only entries
    ''' passing True, followed by assignment, risk, audit and status columns.
    ''' </summary>
    Public Class RiskFactorMapping
        Inherits MappingBase

        Public Shared Shadows Function GetMappings() As DRALENIA.BPDS.DataAccess.FieldMappings
            Dim map As New DRALENIA.BPDS.DataAccess.FieldMappings

            With map
                .TableName = "RISKFACTOR"
                ' CertificationId is the only Int32 entry in this file that omits the
                ' FieldTypeEnum argument; every other integer entry passes FieldTypeEnum.None
                ' explicitly.
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("CertificationId", "CERTIFICATIONID", True, "Int32", DRALENIA.BPDS.DataAccess.DataType.Integer, 0))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("RiskFactorCode", "RISKFACTORID", True, "String", DRALENIA.BPDS.DataAccess.DataType.VarChar, 6))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("AssignmentMethod", "ASSIGNMENTMETHOD", False, "String", DRALENIA.BPDS.DataAccess.DataType.VarChar, 1))
                ' IsHighRisk, like Active in ReferralItemMapping, is a Boolean property over a
                ' one-character VarChar column.
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("IsHighRisk", "HIGHRISK", False, "Boolean", DRALENIA.BPDS.DataAccess.DataType.VarChar, 1))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("CreateUserId", "CREATEUSERID", False, "String", DRALENIA.BPDS.DataAccess.DataType.VarChar, 20, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.CreatedBy))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("CreateDate", "CREATEDTTM", False, "Date", DRALENIA.BPDS.DataAccess.DataType.DateTime, 0, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.CreatedOn))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("ModifyUserId", "MODIFYUSERID", False, "String", DRALENIA.BPDS.DataAccess.DataType.VarChar, 20, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.UpdatedBy))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("ModifyDate", "MODIFYDTTM", False, "Date", DRALENIA.BPDS.DataAccess.DataType.DateTime, 0, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.UpdatedOn))
                ' UpdateRecordCode, WicStatusCode, AgeCategoryId and the two breastfeeding amounts
                ' are short code strings of one or two characters. Their allowed values are not
                ' defined in this mapping.
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("UpdateRecordCode", "UPDATERECORD", False, "String", DRALENIA.BPDS.DataAccess.DataType.VarChar, 1))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("WicStatusCode", "WICSTATUS", False, "String", DRALENIA.BPDS.DataAccess.DataType.VarChar, 1))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("AgeCategoryId", "AGECATEGORYID", False, "String", DRALENIA.BPDS.DataAccess.DataType.VarChar, 2))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("AmountBreastfeeding", "AMOUNTBREASTFEEDING", False, "String", DRALENIA.BPDS.DataAccess.DataType.VarChar, 1))
                ' AmountBreastfeeding2 is the only column name in this mapping given in mixed
                ' case; the other twelve are upper case.
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("AmountBreastfeeding2", "AmountBreastfeeding2", False, "String", DRALENIA.BPDS.DataAccess.DataType.VarChar, 1))
            End With
            Return map
        End Function


    End Class

#End Region

End Namespace
