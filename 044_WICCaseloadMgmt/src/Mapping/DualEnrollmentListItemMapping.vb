' Builds the list of field mappings that ties the properties of a dual-enrollment list item to the
' columns named by TableName. The shared GetMappings does all the work and creates a new
' FieldMappings on every call, so a caller that changes its copy does not affect other callers.
' The entries form two sets of person and certification fields, one suffixed 1 and one suffixed 2.
' One trailing numeric field belongs to neither set.
Imports DRALENIA.BPDS.DataAccess

Namespace Mapping

''' <summary>
''' Holds no state of its own. The mappings come from the shared GetMappings, so no instance is
''' needed to get them.
''' </summary>
Public Class DualEnrollmentListItemMapping
  Inherits DRALENIA.BPDS.DataAccess.Base.MappingBase

  ''' <summary>
  ''' Shadows hides the MappingBase member of the same name. A call resolved through the base class
  ''' type gets the base version, not this list, so callers must name this class.
  ''' </summary>
  Public Shared Shadows Function GetMappings() As FieldMappings
    Dim mappings As New FieldMappings
    With mappings
      ' Every mapping added below is read against this view name. Pointing it elsewhere needs a
      ' view with every column listed here.
      .TableName = "V_DUAL_ENROLLMENT"
      ' For string columns the sixth argument matches the varchar length in the trailing comment,
      ' for example 3 for AGENCYID1. Keep the two in step when a column is resized.
      .Add(New FieldMapping("AgencyId1", "AGENCYID1", False, "String", DataType.String, 3))                      ' varchar(3)
      .Add(New FieldMapping("AgencyName1", "AGENCYNAME1", False, "String", DataType.String, 50))          ' varchar(50)
      .Add(New FieldMapping("ServiceSiteId1", "SERVICESITEID1", False, "String", DataType.String, 3))             ' varchar(3)
      .Add(New FieldMapping("StateWicId1", "STATEWICID1", False, "String", DataType.String, 8))
      .Add(New FieldMapping("WicStatus1", "WICSTATUS1", False, "String", DataType.String, 1))                          ' varchar(1)
      ' Date columns pass DataType.DateTime with a size of 0, as the whole-number columns further
      ' down also do.
      .Add(New FieldMapping("CertStartDate1", "CERTSTARTDATE1", False, "Date", DataType.DateTime, 0))                  ' date
      .Add(New FieldMapping("CertEffectiveDate1", "CERTEFFECTIVEDATE1", False, "Date", DataType.DateTime, 0))         ' date
      .Add(New FieldMapping("Gender1", "GENDER1", False, "String", DataType.String, 1)) ' varchar(1)
      .Add(New FieldMapping("DateOfBirth1", "DATEOFBIRTH1", False, "Date", DataType.DateTime, 0)) ' date
      ' Column names do not always follow property names: LivFoster1 reads LIVFSTR1 and
      ' AuthMiddleInitial1 reads AUTHMIDINIT1. Look the column up here rather than deriving it
      ' from the property.
      .Add(New FieldMapping("LivFoster1", "LIVFSTR1", False, "String", DataType.String, 1)) ' varchar(1)
      ' The type name is Int32 while the data type is Decimal. A number(7,0) column holds whole
      ' values up to 9,999,999, which is far inside Int32's maximum of 2,147,483,647.
      .Add(New FieldMapping("WeightPounds1", "WEIGHTPOUNDS1", False, "Int32", DataType.Decimal, 0, FieldMapping.FieldTypeEnum.Key)) ' number(7,0)
      .Add(New FieldMapping("WeightOunces1", "WEIGHTOUNCES1", False, "Int32", DataType.Decimal, 0, FieldMapping.FieldTypeEnum.Key)) ' number(7,0)
      .Add(New FieldMapping("LastName1", "LASTNAME1", False, "String", DataType.String, 25)) ' varchar(25)
      .Add(New FieldMapping("FirstName1", "FIRSTNAME1", False, "String", DataType.String, 20)) ' varchar(20)
      .Add(New FieldMapping("MiddleInitial1", "MIDDLEINITIAL1", False, "String", DataType.String, 1)) ' varchar(1)
      .Add(New FieldMapping("AuthLastName1", "AUTHLASTNAME1", False, "String", DataType.String, 25)) ' varchar(25)
      .Add(New FieldMapping("AuthFirstName1", "AUTHFIRSTNAME1", False, "String", DataType.String, 20)) ' varchar(20)
      .Add(New FieldMapping("AuthMiddleInitial1", "AUTHMIDINIT1", False, "String", DataType.String, 1)) ' varchar(1)
      .Add(New FieldMapping("Address1", "ADDRESS1", False, "String", DataType.String, 50)) ' varchar(50)
      .Add(New FieldMapping("City1", "CITY1", False, "String", DataType.String, 30)) ' varchar(30)

      ' The second set has no AgencyName2 and uses AuthMidInitial2 where the first set says
      ' AuthMiddleInitial1. Code that moves between the sets by swapping the suffix 1 for 2 will
      ' not find every property.
      .Add(New FieldMapping("AgencyId2", "AGENCYID2", False, "String", DataType.String, 3))  ' varchar(3)
      .Add(New FieldMapping("ServiceSiteId2", "SERVICESITEID2", False, "String", DataType.String, 3))  ' varchar(3)
      .Add(New FieldMapping("StateWicId2", "STATEWICID2", False, "String", DataType.String, 8))
      .Add(New FieldMapping("WicStatus2", "WICSTATUS2", False, "String", DataType.String, 1))  ' varchar(1)
      .Add(New FieldMapping("CertStartDate2", "CERTSTARTDATE2", False, "Date", DataType.DateTime, 0))               ' date
      .Add(New FieldMapping("CertEffectiveDate2", "CERTEFFECTIVEDATE2", False, "Date", DataType.DateTime, 0))         ' date
      .Add(New FieldMapping("Gender2", "GENDER2", False, "String", DataType.String, 1)) ' varchar(1)
      .Add(New FieldMapping("DateOfBirth2", "DATEOFBIRTH2", False, "Date", DataType.DateTime, 0)) ' date
      .Add(New FieldMapping("LivFoster2", "LIVFSTR2", False, "String", DataType.String, 1)) ' varchar(1)
      ' Here the second set reads POUNDS2 and OUNCES2, while the first set uses the
      ' WEIGHT-prefixed column names.
      .Add(New FieldMapping("WeightPounds2", "POUNDS2", False, "Int32", DataType.Decimal, 0, FieldMapping.FieldTypeEnum.Key)) ' number(7,0)
      .Add(New FieldMapping("WeightOunces2", "OUNCES2", False, "Int32", DataType.Decimal, 0, FieldMapping.FieldTypeEnum.Key)) ' number(7,0)
      .Add(New FieldMapping("LastName2", "LASTNAME2", False, "String", DataType.String, 25)) ' varchar(25)
      .Add(New FieldMapping("FirstName2", "FIRSTNAME2", False, "String", DataType.String, 20)) ' varchar(20)
      .Add(New FieldMapping("MiddleInitial2", "MIDDLEINITIAL2", False, "String", DataType.String, 1)) ' varchar(1)
      .Add(New FieldMapping("AuthLastName2", "AUTHLASTNAME2", False, "String", DataType.String, 25)) ' varchar(25)
      .Add(New FieldMapping("AuthFirstName2", "AUTHFIRSTNAME2", False, "String", DataType.String, 20)) ' varchar(20)
      .Add(New FieldMapping("AuthMidInitial2", "AUTHMIDINIT2", False, "String", DataType.String, 1)) ' varchar(1)
      .Add(New FieldMapping("Address2", "ADDRESS2", False, "String", DataType.String, 50)) ' varchar(50)
      .Add(New FieldMapping("City2", "CITY2", False, "String", DataType.String, 30)) ' varchar(30)
      ' DualEnrollPrintCYM is the only entry without a 1 or 2 suffix. It sits outside both person
      ' sets.
      .Add(New FieldMapping("DualEnrollPrintCYM", "DUALENROLLPRINTCYM", False, "Int32", DataType.Decimal, 0, FieldMapping.FieldTypeEnum.Key)) ' number(7,0)

    End With
    ' The caller receives the fully built list. Nothing here caches it, so each call pays for
    ' building all the entries again.
    Return mappings
  End Function

End Class

End Namespace
