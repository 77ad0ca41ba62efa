' Maps four columns of MedicalProvider, the table MedicalProviderMapping covers in full, without
' lengths, id generator or audit columns.
Imports DRALENIA.BPDS.DataAccess.Base
Imports DRALENIA.BPDS.DataAccess

Namespace Mapping
Public Class MedicalProviderGridMapping
    Inherits MappingBase
    Public Shared Function GetMappings() As DRALENIA.BPDS.DataAccess.FieldMappings
        Dim mappings As New FieldMappings

        With mappings
            .TableName = "MedicalProvider"
            .Add(New FieldMapping("AgencyID", "AgencyID", False, "String", DRALENIA.BPDS.DataAccess.DataType.VARCHAR2))
            ' MedicalProviderId is flagged True but has no generator here, and IsActive maps to
            ' the ACTIVE column as a Boolean.
            .Add(New FieldMapping("MedicalProviderId", "MedicalProviderId", True, "Int32", DRALENIA.BPDS.DataAccess.DataType.NUMBER))
            .Add(New FieldMapping("MedicalProviderName", "MedicalProviderName", False, "String", DRALENIA.BPDS.DataAccess.DataType.VARCHAR2))            
            .Add(New FieldMapping("IsActive", "ACTIVE", False, "Boolean", DRALENIA.BPDS.DataAccess.DataType.VARCHAR2))            
        End With

        Return mappings
    End Function
End Class
End Namespace
