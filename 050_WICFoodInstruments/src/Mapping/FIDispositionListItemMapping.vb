' Maps the V_FOODINSTRUMENT_DISPOSITION view to the fields of a disposition list row. These cover
' the instrument, its issue, use, payment, void, stolen and lost dates, the participant, and the
' redeeming vendor with its price figures. GetMappings builds a new FieldMappings on each call,
' names the view, adds the columns in order and returns it. No field is flagged as a primary key,
' and no default sort order is set.
Imports DRALENIA.BPDS.DataAccess.Base
Imports DRALENIA.BPDS.DataAccess.MappingExtentions

Namespace Mapping

    Public Class FIDispositionListItemMapping
        Inherits MappingBase

        Public Shared Function GetMappings() As DRALENIA.BPDS.DataAccess.FieldMappings

            Dim mappings As New DRALENIA.BPDS.DataAccess.FieldMappings

            With mappings

                .TableName = "V_FOODINSTRUMENT_DISPOSITION"

                ' Text columns use the short positional constructor with the key flag, external
                ' type and length. Typed columns also give the .NET type name as a string.
                .Add(New FieldMapping("CheckNumber", "CheckNumber", False, DataType.CHAR, length:=8))
                .Add(New FieldMapping("FoodInstrumentType", "FoodInstrumentType", False, DataType.CHAR, length:=10))
                .Add(New FieldMapping("ServiceSiteId", "ServiceSiteId", False, DataType.CHAR, length:=3))

                ' CheckStatus is an Int32 with fieldType Number, unlike the text columns around
                ' it.
                .Add(New FieldMapping("CheckStatus", "CheckStatus", IsPrimaryKey:=False,
                                      DataType:="Int32", ExternalDataType:=DataType.UINTEGER, fieldType:=FieldMapping.FieldTypeEnum.Number))

                .Add(New FieldMapping("IssuedDate", "IssuedDate", IsPrimaryKey:=False,
                                      DataType:="Date", ExternalDataType:=DataType.DATE))

                ' Kept as six-character text, not as a Date.
                .Add(New FieldMapping("ParticipationDate", "ParticipationDate", False, DataType.CHAR, length:=6))

                .Add(New FieldMapping("ExpirationDate", "ExpirationDate", IsPrimaryKey:=False,
                                      DataType:="Date", ExternalDataType:=DataType.DATE))
                .Add(New FieldMapping("FirstUseDate", "FirstUseDate", IsPrimaryKey:=False,
                                      DataType:="Date", ExternalDataType:=DataType.DATE))
                .Add(New FieldMapping("LastUseDate", "LastUseDate", IsPrimaryKey:=False,
                                      DataType:="Date", ExternalDataType:=DataType.DATE))
                .Add(New FieldMapping("PaidDate", "PaidDate", IsPrimaryKey:=False,
                                      DataType:="Date", ExternalDataType:=DataType.DATE))

                ' PaidAmount, AvgPrice and MaxPrice are all Decimal with fieldType Number, so
                ' their values keep fraction digits.
                .Add(New FieldMapping("PaidAmount", "PaidAmount", IsPrimaryKey:=False,
                                      DataType:="Decimal", ExternalDataType:=DataType.UINTEGER, fieldType:=FieldMapping.FieldTypeEnum.Number))

                .Add(New FieldMapping("VoidDate", "VoidDate", IsPrimaryKey:=False,
                                      DataType:="Date", ExternalDataType:=DataType.DATE))
                ' The first name VoidReasonCode is paired with the column VoidReason.
                .Add(New FieldMapping("VoidReasonCode", "VoidReason", False, DataType.CHAR, length:=1))

                .Add(New FieldMapping("ReportedStolenDate", "ReportedStolenDate", IsPrimaryKey:=False,
                                      DataType:="Date", ExternalDataType:=DataType.DATE))
                ' ReportedLostDate appears here but not in FIDispositionEBTListItemMapping.
                .Add(New FieldMapping("ReportedLostDate", "ReportedLostDate", IsPrimaryKey:=False,
                                      DataType:="Date", ExternalDataType:=DataType.DATE))

                .Add(New FieldMapping("StateWicId", "StateWicId", False, DataType.CHAR, length:=8))
                .Add(New FieldMapping("HouseholdId", "HouseholdId", False, DataType.CHAR, length:=8))
                .Add(New FieldMapping("FirstName", "FirstName", False, DataType.CHAR, length:=20))
                .Add(New FieldMapping("LastName", "LastName", False, DataType.CHAR, length:=25))
                .Add(New FieldMapping("MiddleInitial", "MiddleInitial", False, DataType.CHAR, length:=1))
                .Add(New FieldMapping("WicStatus", "WicStatus", False, DataType.CHAR, length:=1))
                .Add(New FieldMapping("Priority", "Priority", False, DataType.CHAR, length:=1))
                ' The vendor fields start here: id, stamp number, peer group and name.
                .Add(New FieldMapping("VendorId", "VendorId", False, DataType.CHAR, length:=6))
                .Add(New FieldMapping("StampNumber", "StampNumber", False, DataType.CHAR, length:=7))
                ' PeerGroup is a Decimal that carries a length of 6 instead of fieldType Number.
                .Add(New FieldMapping("PeerGroup", "PeerGroup", IsPrimaryKey:=False,
                                      DataType:="Decimal", ExternalDataType:=DataType.UINTEGER, length:=6))
                .Add(New FieldMapping("VendorName", "VendorName", False, DataType.CHAR, length:=50))

                .Add(New FieldMapping("AvgPrice", "AvgPrice", IsPrimaryKey:=False,
                                      DataType:="Decimal", ExternalDataType:=DataType.UINTEGER, fieldType:=FieldMapping.FieldTypeEnum.Number))

                ' PercentOver is mapped as two-character text, placed between the two Decimal
                ' price fields.
                .Add(New FieldMapping("PercentOver", "PercentOver", False, DataType.CHAR, length:=2))

                .Add(New FieldMapping("MaxPrice", "MaxPrice", IsPrimaryKey:=False,
                                      DataType:="Decimal", ExternalDataType:=DataType.UINTEGER, fieldType:=FieldMapping.FieldTypeEnum.Number))

                ' IsRejected is the only Boolean in this mapping, and it gives both the Boolean
                ' type name and the BOOLEAN external type.
                .Add(New FieldMapping("IsRejected", "IsRejected", False, "Boolean", DataType.BOOLEAN))
                .Add(New FieldMapping("Mailed", "Mailed", False, DataType.CHAR, length:=1))
                ' CREATEUSERID is plain 50-character text with no audit fieldType, and
                ' STAFFIDVOIDSTOLEN below is the same. FIHistoryItemMapping maps these two columns
                ' with lengths 20 and 10.
                .Add(New FieldMapping("CREATEUSERID", "CREATEUSERID", False, DataType.CHAR, length:=50))
                ' PRINTEDFDTU is a Date with no fieldType.
                .Add(New FieldMapping("PRINTEDFDTU", "PRINTEDFDTU", IsPrimaryKey:=False,
                    DataType:="Date", ExternalDataType:=DataType.DATE))
                .Add(New FieldMapping("STAFFIDVOIDSTOLEN", "STAFFIDVOIDSTOLEN", False, DataType.CHAR, length:=50))

            End With

            Return mappings

        End Function

    End Class

End Namespace
