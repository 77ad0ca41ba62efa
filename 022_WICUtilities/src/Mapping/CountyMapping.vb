' Maps county properties to the COUNTY table: code, name, FIPS code, state code and the four audit
' fields, with CountyCode the only field given True as third argument. The nested Columns class
' repeats two of those property names as constants.
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.DataAccess.SqlBuilder
Imports DRALENIA.BPDS.DataAccess.SqlBuilder.Clauses
Imports DRALENIA.BPDS.DataAccess.SqlBuilder.Enums
Imports DRALENIA.BPDS.DataAccess.Base


Namespace Mapping

Public Class CountyMapping
    Inherits MappingBase

    Public Shared Function GetMappings() As FieldMappings
        Dim m As FieldMappings = New FieldMappings

        With m

            .TableName = "COUNTY"


            .Add(New FieldMapping("CountyCode", "COUNTYCD", True, , DataType.String, 3))
            .Add(New FieldMapping("Name", "NAME", , , DataType.String, 30))
            ' FipsCode is 4 characters wide, one more than the 3-character CountyCode.
            .Add(New FieldMapping("FipsCode", "FIPSCODE", , , DataType.String, 4))
            .Add(New FieldMapping("StateCode", "STATECD", , , DataType.String, 2))
            'AUDIT...

            .Add(New FieldMapping("CreateUserId", "CREATEUSERID", , , DataType.String, 20, FieldMapping.FieldTypeEnum.CreateUserId))
            .Add(New FieldMapping("CreateDate", "CREATEDTTM", , , DataType.Date, , FieldMapping.FieldTypeEnum.CreateDate))

            .Add(New FieldMapping("ModifyUserId", "MODIFYUSERID", , , DataType.String, 20, FieldMapping.FieldTypeEnum.ModifyUserId))
            .Add(New FieldMapping("ModifyDate", "MODIFYDTTM", , , DataType.Date, , FieldMapping.FieldTypeEnum.ModifyDate))
        End With

        Return m
    End Function


    ''' <summary>Property names of the mapped fields, for filters and list binding.</summary>
    Public Class Columns
        ''' <summary>
        ''' Each value must match the first FieldMapping argument in GetMappings exactly; since
        ''' these are plain strings, renaming a property is not caught when compiling.
        ''' </summary>
        Public Const CountyCode As String = "CountyCode"
        Public Const Name As String = "Name"
    End Class
End Class

End Namespace
