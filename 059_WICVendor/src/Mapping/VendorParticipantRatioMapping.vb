' Maps rows of V_VendorParticipantRatio to participant-ratio properties and fixes their sort
' order. GetMappings fills a new FieldMappings with seven field mappings. It then builds a
' separate OrderbyClause with four ascending keys and attaches it through OrderBy before
' returning, so each caller gets both the fields and the ordering.
Namespace Mapping
    Public Class VendorParticipantRatioMapping
        Inherits DRALENIA.BPDS.DataAccess.Base.MappingBase
        Public Shared Function GetMappings() As DRALENIA.BPDS.DataAccess.FieldMappings
            Dim FMS As New DRALENIA.BPDS.DataAccess.FieldMappings
            Dim OBC As New DRALENIA.BPDS.DataAccess.OrderbyClause
            With FMS
                .TableName = "V_VendorParticipantRatio"
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("Zip", "ZIP", False, "String", DRALENIA.BPDS.DataAccess.DataType.Char, 9))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("Vendor", "Vendor", False, "String", DRALENIA.BPDS.DataAccess.DataType.Char, 50))
                ' ParticipantCount is the only field here tagged CalculatedField, and it is the
                ' only Int32 field, with length 0.
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("ParticipantCount", "ParticipantCount", False, "Int32", DRALENIA.BPDS.DataAccess.DataType.Int32, 0, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.CalculatedField))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("VendorId", "VendorID", False, "String", DRALENIA.BPDS.DataAccess.DataType.Char, 6))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("City", "PHYSICALCITY", False, "String", DRALENIA.BPDS.DataAccess.DataType.Char, 30))
                ' RedemptionDate is kept as a six-character string from MONTHOFREDEMPTION, not as
                ' a Date.
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("RedemptionDate", "MONTHOFREDEMPTION", False, "String", DRALENIA.BPDS.DataAccess.DataType.Char, 6))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("County", "CountyCd", False, "String", DRALENIA.BPDS.DataAccess.DataType.Char, 3))
                ' Sort keys name columns from the second mapping argument, such as CountyCd rather
                ' than the County property. They apply in the order added: county, then city, then
                ' zip, then vendor.
                OBC.Add("CountyCd", DRALENIA.BPDS.DataAccess.SortDirection.Ascending)
                OBC.Add("PHYSICALCITY", DRALENIA.BPDS.DataAccess.SortDirection.Ascending)
                OBC.Add("ZIP", DRALENIA.BPDS.DataAccess.SortDirection.Ascending)
                OBC.Add("VendorId", DRALENIA.BPDS.DataAccess.SortDirection.Ascending)
                .OrderBy = OBC
            End With

            Return FMS
        End Function
    End Class
End Namespace
