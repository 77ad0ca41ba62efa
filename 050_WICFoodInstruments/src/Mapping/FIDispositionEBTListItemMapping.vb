' Maps the V_FOODINSTRUMENTEBT_DISPOSITION view to the fields of one disposition list row.
' GetMappings creates a new FieldMappings, names the view, adds each column in order and returns
' it. No field is marked as a key. Compared with FIDispositionListItemMapping, this mapping adds
' AgencyId and the two card account fields. It leaves out the lost date, the vendor and price
' fields and the printing and staff columns.
Imports DRALENIA.BPDS.DataAccess.Base
Imports DRALENIA.BPDS.DataAccess.MappingExtentions

Namespace Mapping

Public Class FIDispositionEBTListItemMapping
    Inherits MappingBase

    Public Shared Function GetMappings() As DRALENIA.BPDS.DataAccess.FieldMappings

        Dim mappings As New DRALENIA.BPDS.DataAccess.FieldMappings

        With mappings

            .TableName = "V_FOODINSTRUMENTEBT_DISPOSITION"

            ' Columns added with the short positional form give only the key flag, external type
            ' and length, with no .NET type name.
            .Add(New FieldMapping("CheckNumber", "CheckNumber", False, DataType.CHAR, length:=8))
            .Add(New FieldMapping("FoodInstrumentType", "FoodInstrumentType", False, DataType.CHAR, length:=10))
            .Add(New FieldMapping("ServiceSiteId", "ServiceSiteId", False, DataType.CHAR, length:=3))
            .Add(New FieldMapping("AgencyId", "AgencyId", False, DataType.CHAR, length:=3))

            ' CheckStatus is an Int32 tagged with fieldType Number, unlike the text columns above
            ' it.
            .Add(New FieldMapping("CheckStatus", "CheckStatus", IsPrimaryKey:=False,
                                  DataType:="Int32", ExternalDataType:=DataType.UINTEGER, fieldType:=FieldMapping.FieldTypeEnum.Number))

            .Add(New FieldMapping("IssuedDate", "IssuedDate", IsPrimaryKey:=False,
                                  DataType:="Date", ExternalDataType:=DataType.DATE))

            ' ParticipationDate is mapped as six-character text and not as a Date like the other
            ' date columns here.
            .Add(New FieldMapping("ParticipationDate", "ParticipationDate", False, DataType.CHAR, length:=6))

            .Add(New FieldMapping("ExpirationDate", "ExpirationDate", IsPrimaryKey:=False,
                                  DataType:="Date", ExternalDataType:=DataType.DATE))
            .Add(New FieldMapping("FirstUseDate", "FirstUseDate", IsPrimaryKey:=False,
                                  DataType:="Date", ExternalDataType:=DataType.DATE))
            .Add(New FieldMapping("LastUseDate", "LastUseDate", IsPrimaryKey:=False,
                                  DataType:="Date", ExternalDataType:=DataType.DATE))
            .Add(New FieldMapping("PaidDate", "PaidDate", IsPrimaryKey:=False,
                                  DataType:="Date", ExternalDataType:=DataType.DATE))

            ' PaidAmount is Decimal, so amounts keep their fraction digits in the .NET value.
            .Add(New FieldMapping("PaidAmount", "PaidAmount", IsPrimaryKey:=False,
                                  DataType:="Decimal", ExternalDataType:=DataType.UINTEGER, fieldType:=FieldMapping.FieldTypeEnum.Number))

            .Add(New FieldMapping("VoidDate", "VoidDate", IsPrimaryKey:=False,
                                  DataType:="Date", ExternalDataType:=DataType.DATE))
            ' The first name VoidReasonCode is paired with the column VoidReason, a one-character
            ' code.
            .Add(New FieldMapping("VoidReasonCode", "VoidReason", False, DataType.CHAR, length:=1))

            .Add(New FieldMapping("ReportedStolenDate", "ReportedStolenDate", IsPrimaryKey:=False,
                                  DataType:="Date", ExternalDataType:=DataType.DATE))

            .Add(New FieldMapping("StateWicId", "StateWicId", False, DataType.CHAR, length:=8))
            .Add(New FieldMapping("HouseholdId", "HouseholdId", False, DataType.CHAR, length:=8))
            .Add(New FieldMapping("FirstName", "FirstName", False, DataType.CHAR, length:=20))
            .Add(New FieldMapping("LastName", "LastName", False, DataType.CHAR, length:=25))
            .Add(New FieldMapping("MiddleInitial", "MiddleInitial", False, DataType.CHAR, length:=1))
            .Add(New FieldMapping("WicStatus", "WicStatus", False, DataType.CHAR, length:=1))
            ' EBTAccount is paired with the column EBTCARDPANNBR and held as 20-character text.
            .Add(New FieldMapping("EBTAccount", "EBTCARDPANNBR", False, DataType.CHAR, length:=20))
            ' LastPAN is paired with EBACCOUNTID and typed Int32, while it also carries a length
            ' of 20.
            .Add(New FieldMapping("LastPAN", "EBACCOUNTID", IsPrimaryKey:=False,
                                  DataType:="Int32", ExternalDataType:=DataType.UINTEGER, length:=20))

        End With

        Return mappings

    End Function

End Class

End Namespace
