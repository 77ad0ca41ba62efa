Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.DataAccess.Base
Imports DRALENIA.BPDS


Namespace Mapping
''' <summary>
''' Maps FOODINSTRUMENTREJECTION. The key spans FoodInstrumentID, RejectionDate and RejectionCode.
''' One instrument can therefore hold several rejections on the same date if their codes differ, but
''' repeating all three values collides.
''' </summary>
Public Class FoodInstrumentRejectionMapping
    Inherits MappingBase

#Region " Map "

    ''' <summary>
    ''' D-2093
    ''' </summary>
    ''' <returns>DRALENIA.BPDS.DataAccess.FieldMappings</returns>
    ''' <remarks>
    ''' Edit History:
    '''    D-2093
    '''     TEPR16: PPEI-related
    '''      Sep 02, 2015 :  Made changes in the FoodInstrumentRejection.vb according to FI_XML.doc v8 p9 rule:
    '''	         1) For 11-25 the Stamp_Rejection value should be set to 1 AND a new segment type 11.5 should be sent on the file
    '''	         2) For 11-19, the Stamp_Rejection value should be set to 1 AND a new segment type 11.5 should be sent on the file
    '''               Where 11.5 = &lt;FI_Detail Action="I" /&gt;
    ''' </remarks>
    Public Shared Function GetMappings() As FieldMappings
        Dim frMaps As New FieldMappings


        With frMaps
            .TableName = "FOODINSTRUMENTREJECTION"

            'PK
            .Add(New FieldMapping("FoodInstrumentID", "FOODINSTRUMENTID", True, "Int32", DataType.Decimal, 0))
            .Add(New FieldMapping("RejectionDate", "REJECTIONDATE", True, "Date", DataType.DateTime, 0))
            ' Release 2.10.04 Defect #6935
            .Add(New FieldMapping("RejectionCode", "REJECTIONCODE", True, "String", DataType.String, 2))

            'Audit
            .Add(New FieldMapping("CreateUserId", "CREATEUSERID", False, "String", DataType.String, 20, FieldMapping.FieldTypeEnum.AuditCreateUser))
            ' These audit columns use the same names, types and 20-character user ID limit as the
            ' other food instrument tables.
            .Add(New FieldMapping("CreateDate", "CREATEDTTM", False, "Date", DataType.DateTime, 0, FieldMapping.FieldTypeEnum.AuditCreateDate))
            .Add(New FieldMapping("ModifyUserId", "MODIFYUSERID", False, "String", DataType.String, 20, FieldMapping.FieldTypeEnum.AuditWriteUser))
            .Add(New FieldMapping("ModifyDate", "MODIFYDTTM", False, "Date", DataType.DateTime, 0, FieldMapping.FieldTypeEnum.AuditWriteDate))

        End With

        Return frMaps

    End Function

#End Region

End Class
End Namespace
