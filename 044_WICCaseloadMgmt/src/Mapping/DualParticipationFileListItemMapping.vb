' Maps the columns of V_DUAL_PARTICIPATION to a file list item that carries one participant per
' row, unlike the paired mappings. Each row holds identity, mailing address, certification dates,
' first and last use dates, and issue, participation and paid values. The shared GetMappings also
' sets a fixed sort order on the list it returns.
Imports DRALENIA.BPDS.DataAccess

Namespace Mapping

Public Class DualParticipationFileListItemMapping
  Inherits DRALENIA.BPDS.DataAccess.Base.MappingBase

  Public Shared Shadows Function GetMappings() As FieldMappings
    Dim mappings As New FieldMappings
    With mappings
      .TableName = "V_DUAL_PARTICIPATION"
      ' StateWicId is given a length of 9 here, against 8 in the dual-enrollment and case
      ' mappings. The length is set per mapping, not shared between them.
      .Add(New FieldMapping("StateWicId", "STATEWICID", False, "String", DataType.String, 9))
      .Add(New FieldMapping("LastName", "LASTNAME", False, "String", DataType.String, 25)) ' varchar(25)
      .Add(New FieldMapping("FirstName", "FIRSTNAME", False, "String", DataType.String, 20)) ' varchar(20)
      .Add(New FieldMapping("MiddleInitial", "MIDDLEINITIAL", False, "String", DataType.String, 1)) ' varchar(1)
      .Add(New FieldMapping("DateOfBirth", "DATEOFBIRTH", False, "Date", DataType.DateTime, 0)) ' date
      ' The address fields read the MAIL-prefixed columns, so Address, City and State all come
      ' from one set of columns.
      .Add(New FieldMapping("Address", "MAILADDRESS", False, "String", DataType.String, 50)) ' varchar(50)
      .Add(New FieldMapping("City", "MAILCITY", False, "String", DataType.String, 30)) ' varchar(30)
      .Add(New FieldMapping("State", "MAILSTATE", False, "String", DataType.String, 2)) ' varchar(2)
      .Add(New FieldMapping("EffectiveDate", "CERTEFFECTIVEDATE", False, "Date", DataType.DateTime, 0)) ' date
      .Add(New FieldMapping("EndDate", "CERTENDDATE", False, "Date", DataType.DateTime, 0)) ' date
      .Add(New FieldMapping("TerminationDate", "CERTTERMDATE", False, "Date", DataType.DateTime, 0)) ' date
      .Add(New FieldMapping("WicStatus", "WICSTATUS", False, "String", DataType.String, 1)) ' varchar(1)
      .Add(New FieldMapping("FirstUseDate", "FIRSTUSEDATE", False, "Date", DataType.DateTime, 0)) ' date
      .Add(New FieldMapping("LastUseDate", "LASTUSEDATE", False, "Date", DataType.DateTime, 0)) ' date
      ' IssuedDate, ParticipationDate and PaidDate give mixed-case column names, unlike the
      ' upper-case names above.
      .Add(New FieldMapping("IssuedDate", "IssuedDate", False, "Date", DataType.DateTime, 0)) ' date
      ' ParticipationDate is kept as a 6-character string rather than a date, so any ordering or
      ' comparison on it is textual.
      .Add(New FieldMapping("ParticipationDate", "ParticipationDate", False, "String", DataType.String, 6)) ' varchar(6)
      .Add(New FieldMapping("PaidDate", "PaidDate", False, "Date", DataType.DateTime, 0)) ' date
      ' Rows are sorted by StateWicId, then by FirstUseDate, both ascending, so all rows for one
      ' id come together with the earliest first use first. The keys are the first-argument names,
      ' so renaming those properties requires changing these lines too.
      .OrderBy.Add("StateWicId", SortDirection.Ascending)
      .OrderBy.Add("FirstUseDate", SortDirection.Ascending)
    End With
    Return mappings
  End Function

End Class

End Namespace
