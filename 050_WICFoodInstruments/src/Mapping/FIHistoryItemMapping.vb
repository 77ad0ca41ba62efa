' Maps the V_FI_HISTORY view to one history row per food instrument. A row covers its serial
' number, reprint and payment details, void, lost and stolen dates, staff ids, shopping and
' shipping flags, signature data and expiration. GetMappings builds a new FieldMappings on each
' call and sets its order by serial number. The key is the instrument id together with the set id.
Imports DRALENIA.BPDS.DataAccess.Base
Imports DRALENIA.BPDS.DataAccess.MappingExtentions

Namespace Mapping

    Public Class FIHistoryItemMapping

        Inherits MappingBase

        Public Shared Function GetMappings() As DRALENIA.BPDS.DataAccess.FieldMappings

            Dim mappings As New DRALENIA.BPDS.DataAccess.FieldMappings

            With mappings

                .TableName = "V_FI_HISTORY"

                ' FoodinstrumentID is tagged SEQUENCE, while its partner key FoodinstrumentSetID
                ' is not.
                .Add(New FieldMapping("FoodinstrumentID", "FOODINSTRUMENTID", IsPrimaryKey:=True,
                                      DataType:="Int32", ExternalDataType:=DataType.UINTEGER, fieldType:=FieldMapping.FieldTypeEnum.SEQUENCE))
                .Add(New FieldMapping("FoodinstrumentSetID", "FOODINSTRUMENTSETID", IsPrimaryKey:=True,
                                      DataType:="Int32", ExternalDataType:=DataType.UINTEGER))
                .Add(New FieldMapping("StateWicId", "STATEWICID", False, DataType.CHAR, length:=8))
                ' Several first names differ from their view columns, for example SerialNumber for
                ' SERIALNO, VoidDate for VOIDEDDATE and ESignatureData for CSignature.
                .Add(New FieldMapping("SerialNumber", "SERIALNO", False, DataType.CHAR, length:=8))
                .Add(New FieldMapping("Reprint", "Reprint", False, "Boolean", DataType.BOOLEAN))
                ' Dates use the short form, with no .NET type name and no length.
                .Add(New FieldMapping("PaidDate", "PAIDDATE", False, DataType.DATE))
                .Add(New FieldMapping("PaidAmt", "PAIDAMT", IsPrimaryKey:=False,
                                      DataType:="Decimal", ExternalDataType:=DataType.UINTEGER, length:=6))
                .Add(New FieldMapping("VoidDate", "VOIDEDDATE", False, DataType.DATE))
                .Add(New FieldMapping("LostDate", "REPORTEDLOSTDATE", False, DataType.DATE))
                .Add(New FieldMapping("StolenDate", "REPORTEDSTOLENDATE", False, DataType.DATE))

                .Add(New FieldMapping("CreateUserID", "CREATEUSERID", False, DataType.CHAR, length:=20))

                .Add(New FieldMapping("StaffIDVoidStolen", "STAFFIDVOIDSTOLEN", False, DataType.CHAR, length:=10))
                .Add(New FieldMapping("VoidReason", "VoidReason", False, DataType.CHAR, length:=100))

                .Add(New FieldMapping("DirectShip", "DirectShip", False, "Boolean", DataType.BOOLEAN))
                .Add(New FieldMapping("HasShoppingList", "HasShoppingList", False, "Boolean", DataType.BOOLEAN))
                ' Signature data is mapped as 500-character text.
                .Add(New FieldMapping("ESignatureData", "CSignature", False, DataType.CHAR, length:=500))

                .Add(New FieldMapping("ExpirationDate", "EXPIRATIONDATE", False, DataType.DATE))

                ' Sorts by the first name SerialNumber, not by SERIALNO, using the AscendingNull
                ' direction.
                .OrderBy.Add("SerialNumber", SortDirection.AscendingNull)


            End With

            Return mappings

        End Function

    End Class

End Namespace
