' Describes how rows of V_ENROLLMENT_CASES map onto a dual-participation case list item, as one
' FieldMappings built fresh on every call to the shared GetMappings. The entries fall into two
' sets, suffixed 1 and 2. Each set adds an investigation code and date, a participation CYM value
' and a participation start date to the name, address, birth, weight and certification fields.
' Nothing is added to OrderBy, so these mappings request no row order.
Imports DRALENIA.BPDS.DataAccess

Namespace Mapping

''' <summary>
''' No instance state. Everything is returned by the shared GetMappings below.
''' </summary>
Public Class DualParticipationCasesListItemMapping
  Inherits DRALENIA.BPDS.DataAccess.Base.MappingBase

  ''' <summary>
  ''' A call made through MappingBase resolves to the base member, not to this shadowing one. Only a
  ''' call through this class name returns the case mappings.
  ''' </summary>
  Public Shared Shadows Function GetMappings() As FieldMappings
    Dim mappings As New FieldMappings
    With mappings
      ' All column names below are looked up in this view. Several of them differ from the
      ' same-named properties in the dual-enrollment mapping.
      .TableName = "V_ENROLLMENT_CASES"
      .Add(New FieldMapping("AgencyId1", "AGENCYID1", False, "String", DataType.String, 3))                      ' varchar(3)
      ' AgencyName1 reads AGENCYNAME, while the other entries in this set carry a 1 suffix on the
      ' column.
      .Add(New FieldMapping("AgencyName1", "AGENCYNAME", False, "String", DataType.String, 50))                          ' varchar(50)
      .Add(New FieldMapping("PartInvestigationCode1", "PARTINVESTIGATIONCD1", False, "String", DataType.String, 2)) ' varchar(2)
      ' The investigation date, the certification effective date and the participation start date
      ' all pass DataType.DateTime with size 0, whether the trailing comment says date or
      ' DateTime.
      .Add(New FieldMapping("PartInvestigationDate1", "PARTINVESTIGATIONDT1", False, "Date", DataType.DateTime, 0))   ' DateTime
      ' Service site reads SERVICESITE1 here, not the SERVICESITEID1 column used by
      ' V_DUAL_ENROLLMENT. The same property needs different columns in the two views.
      .Add(New FieldMapping("ServiceSiteId1", "SERVICESITE1", False, "String", DataType.String, 3))                      ' varchar(3)
      .Add(New FieldMapping("StateWicId1", "STATEWICID1", False, "String", DataType.String, 8))
      .Add(New FieldMapping("WicStatus1", "WICSTATUS1", False, "String", DataType.String, 1))                      ' varchar(1)
      ' ParticipationCYM1 is named Int32 over a Decimal number(7,0) column. Seven whole digits top
      ' out at 9,999,999, which is within Int32's range.
      .Add(New FieldMapping("ParticipationCYM1", "PARTICIPATIONCYM1", False, "Int32", DataType.Decimal, 0, FieldMapping.FieldTypeEnum.Key))       ' number(7,0)
      .Add(New FieldMapping("CertEffectiveDate1", "CERTEFFECTIVEDATE1", False, "Date", DataType.DateTime, 0))         ' date

      .Add(New FieldMapping("PartStartDate1", "PARTSTARTDATE1", False, "Date", DataType.DateTime, 0))   ' DateTime
      .Add(New FieldMapping("Gender1", "GENDER1", False, "String", DataType.String, 1)) ' varchar(1)
      .Add(New FieldMapping("DateOfBirth1", "DATEOFBIRTH1", False, "Date", DataType.DateTime, 0)) ' date
      .Add(New FieldMapping("LivFoster1", "LIVFSTR1", False, "String", DataType.String, 1)) ' varchar(1)
      .Add(New FieldMapping("WeightPounds1", "WEIGHTPOUNDS1", False, "Int32", DataType.Decimal, 0, FieldMapping.FieldTypeEnum.Key)) ' number(7,0)
      .Add(New FieldMapping("WeightOunces1", "WEIGHTOUNCES1", False, "Int32", DataType.Decimal, 0, FieldMapping.FieldTypeEnum.Key)) ' number(7,0)
      .Add(New FieldMapping("LastName1", "LASTNAME1", False, "String", DataType.String, 25)) ' varchar(25)
      .Add(New FieldMapping("FirstName1", "FIRSTNAME1", False, "String", DataType.String, 20)) ' varchar(20)
      .Add(New FieldMapping("MiddleInitial1", "MIDDLEINITIAL1", False, "String", DataType.String, 1)) ' varchar(1)
      .Add(New FieldMapping("AuthLastName1", "AUTHLASTNAME1", False, "String", DataType.String, 25)) ' varchar(25)
      .Add(New FieldMapping("AuthFirstName1", "AUTHFIRSTNAME1", False, "String", DataType.String, 20)) ' varchar(20)
      ' AuthMiddleInitial1 maps to MIDINITIAL1, not the AUTHMIDINIT1 used for V_DUAL_ENROLLMENT.
      ' Copying entries between the two mappings means checking every column name.
      .Add(New FieldMapping("AuthMiddleInitial1", "MIDINITIAL1", False, "String", DataType.String, 1)) ' varchar(1)
      .Add(New FieldMapping("Address1", "ADDRESS1", False, "String", DataType.String, 50)) ' varchar(50)
      .Add(New FieldMapping("City1", "CITY1", False, "String", DataType.String, 30)) ' varchar(30)

      ' The second set has no agency name entry and uses the property name AuthMidInitial2.
      ' Replacing 1 with 2 in a property name does not always reach a matching entry.
      .Add(New FieldMapping("AgencyId2", "AGENCYID2", False, "String", DataType.String, 3))  ' varchar(3)
      .Add(New FieldMapping("PartInvestigationCode2", "PARTINVESTIGATIONCD2", False, "String", DataType.String, 2)) ' varchar(2)
      .Add(New FieldMapping("PartInvestigationDate2", "PARTINVESTIGATIONDT", False, "Date", DataType.DateTime, 0))   ' DateTime
      .Add(New FieldMapping("ServiceSiteId2", "SERVICESITE2", False, "String", DataType.String, 3))  ' varchar(3)
      .Add(New FieldMapping("StateWicId2", "STATEWICID2", False, "String", DataType.String, 8))
      .Add(New FieldMapping("WicStatus2", "WICSTATUS2", False, "String", DataType.String, 1))  ' varchar(1)
      ' The second participation value follows the same Int32 name over a number(7,0) column as
      ' the first set.
      .Add(New FieldMapping("ParticipationCYM2", "PARTICIPATIONCYM2", False, "Int32", DataType.Decimal, 0, FieldMapping.FieldTypeEnum.Key))       ' number(7,0)
      .Add(New FieldMapping("CertEffectiveDate2", "CERTEFFECTIVEDATE2", False, "Date", DataType.DateTime, 0))         ' date
      .Add(New FieldMapping("PartStartDate2", "PARTSTARTDATE2", False, "Date", DataType.DateTime, 0))   ' DateTime
      .Add(New FieldMapping("Gender2", "GENDER2", False, "String", DataType.String, 1)) ' varchar(1)
      .Add(New FieldMapping("DateOfBirth2", "DATEOFBIRTH2", False, "Date", DataType.DateTime, 0)) ' date
      .Add(New FieldMapping("LivFoster2", "LIVFSTR2", False, "String", DataType.String, 1)) ' varchar(1)
      .Add(New FieldMapping("WeightPounds2", "WEIGHTPOUNDS", False, "Int32", DataType.Decimal, 0, FieldMapping.FieldTypeEnum.Key)) ' number(7,0)
      .Add(New FieldMapping("WeightOunces2", "WEIGHTOUNCES", False, "Int32", DataType.Decimal, 0, FieldMapping.FieldTypeEnum.Key)) ' number(7,0)
      .Add(New FieldMapping("LastName2", "LASTNAME2", False, "String", DataType.String, 25)) ' varchar(25)
      .Add(New FieldMapping("FirstName2", "FIRSTNAME2", False, "String", DataType.String, 20)) ' varchar(20)
      .Add(New FieldMapping("MiddleInitial2", "MIDDLEINITIAL2", False, "String", DataType.String, 1)) ' varchar(1)
      .Add(New FieldMapping("AuthLastName2", "AUTHLASTNAME2", False, "String", DataType.String, 25)) ' varchar(25)
      .Add(New FieldMapping("AuthFirstName2", "AUTHFIRSTNAME2", False, "String", DataType.String, 20)) ' varchar(20)
      .Add(New FieldMapping("AuthMidInitial2", "MIDINITIAL2", False, "String", DataType.String, 1)) ' varchar(1)
      .Add(New FieldMapping("Address2", "ADDRESS2", False, "String", DataType.String, 50)) ' varchar(50)
      .Add(New FieldMapping("City2", "CITY2", False, "String", DataType.String, 30)) ' varchar(30)
      ' no orderBy
    End With
    ' A new list is returned per call, so a caller may add ordering to its copy without changing
    ' what other callers receive.
    Return mappings
  End Function

End Class

End Namespace
