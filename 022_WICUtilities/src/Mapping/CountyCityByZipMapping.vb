' Builds the FieldMappings that tie the CountyCityByZip properties to database columns, in three
' shapes the caller chooses between. GetMappings reads from V_COUNTYCITYBYZIP and includes the
' county and city names and two combined name columns. GetMappingsForSave writes to
' COUNTYCITYBYZIP with only the stored code columns, and GetMappingsForOnlyZIP holds just ZipCode
' on that same table. Each call builds new objects, so no state is shared between calls and no
' call order is needed; the read and save methods each set up their own identical ValueGenerator
' for CountyCityZipId.
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.DataAccess.SqlBuilder
Imports DRALENIA.BPDS.DataAccess.SqlBuilder.Clauses
Imports DRALENIA.BPDS.DataAccess.SqlBuilder.Enums
Imports DRALENIA.BPDS.DataAccess.Base

Imports System.Threading

Namespace Mapping

Public Class CountyCityByZipMapping
    Inherits MappingBase

    ''' <summary>
    ''' Read mapping: every field in GetMappingsForSave also appears here with the same column, type
    ''' and length, plus the name columns that only this mapping carries.
    ''' </summary>
    Public Shared Function GetMappings() As FieldMappings
        Dim m As FieldMappings = New FieldMappings


        'Primary Key Generation
        Dim valueGenerator As New ValueGenerator
        ' The generator is set up to fill CountyCityZipId through the GetNextValue function,
        ' passing keycode CountyCityByZip, the current user and an empty CountyCityZipId slot; how
        ' that call is made is left to ValueGenerator.
        valueGenerator.By = ValueGenerator.Method.SPROC

        valueGenerator.Function = "GetNextValue"
        valueGenerator.Parameters.Add("keycode", "CountyCityByZip")
        ' The user name is read from the calling thread's principal when this method runs, so a
        ' FieldMappings kept and reused later would still carry the name of the user who first
        ' built it.
        valueGenerator.Parameters.Add("ModifyUserId", Thread.CurrentPrincipal.Identity.Name)
        valueGenerator.Parameters.Add("CountyCityZipId", "")
        valueGenerator.On = ValueGenerator.Mode.CREATEONLY
        ' OutputPropertyName names the same property as the first FieldMapping added below, which
        ' is also the one given this generator.
        valueGenerator.OutputPropertyName = "CountyCityZipId"

        With m
            .TableName = "V_COUNTYCITYBYZIP"

            ' CountyCityZipId and ZipCode are the two fields given True as third argument; only
            ' this field also carries the "Int32" type name and the generator.
            .Add(New FieldMapping("CountyCityZipId", "COUNTYCITYZIPID", True, "Int32", DataType.Int32, , valueGenerator))
            .Add(New FieldMapping("CountyCode", "COUNTYCD", , , DataType.String, 3))
            .Add(New FieldMapping("CountyName", "COUNTYNAME", , , DataType.String, 30))
            ' Property City maps column LOCALMUNICIPALITYID, a 9-character code, while CityName
            ' holds the name text.
            .Add(New FieldMapping("City", "LOCALMUNICIPALITYID", , , DataType.String, 9))
            .Add(New FieldMapping("CityName", "CITYNAME", , , DataType.String, 30))
            .Add(New FieldMapping("ZipCode", "ZIPCODE", True, , DataType.String, 9))
            .Add(New FieldMapping("StateCode", "STATECD", , , DataType.String, 2))

            'AUDIT...

            .Add(New FieldMapping("CreateUserId", "CREATEUSERID", , , DataType.String, 20, FieldMapping.FieldTypeEnum.CreateUserId))
            .Add(New FieldMapping("CreateDate", "CREATEDTTM", , , DataType.Date, , FieldMapping.FieldTypeEnum.CreateDate))

            .Add(New FieldMapping("ModifyUserId", "MODIFYUSERID", , , DataType.String, 20, FieldMapping.FieldTypeEnum.ModifyUserId))
            .Add(New FieldMapping("ModifyDate", "MODIFYDTTM", , , DataType.Date, , FieldMapping.FieldTypeEnum.ModifyDate))

            ' A width of 60 equals the two 30-character name fields, CityName and CountyName,
            ' taken together.
            .Add(New FieldMapping("CityNameCountyName", "CITYNAMECOUNTYNAME", , , DataType.String, 60))
            .Add(New FieldMapping("CountyNameCityName", "COUNTYNAMECITYNAME", , , DataType.String, 60))
        End With

        Return m
    End Function

    ''' <summary>
    ''' Save mapping: same generator and key setup as GetMappings but on table COUNTYCITYBYZIP,
    ''' without CountyName, CityName or either combined name column, so a change to a shared field
    ''' has to be made in both methods.
    ''' </summary>
    Public Shared Function GetMappingsForSave() As FieldMappings
        Dim m As FieldMappings = New FieldMappings


        'Primary Key Generation
        Dim valueGenerator As New ValueGenerator
        valueGenerator.By = ValueGenerator.Method.SPROC

        valueGenerator.Function = "GetNextValue"
        valueGenerator.Parameters.Add("keycode", "CountyCityByZip")
        valueGenerator.Parameters.Add("ModifyUserId", Thread.CurrentPrincipal.Identity.Name)
        valueGenerator.Parameters.Add("CountyCityZipId", "")
        valueGenerator.On = ValueGenerator.Mode.CREATEONLY
        valueGenerator.OutputPropertyName = "CountyCityZipId"

        With m
            .TableName = "COUNTYCITYBYZIP"

            .Add(New FieldMapping("CountyCityZipId", "COUNTYCITYZIPID", True, "Int32", DataType.Int32, , valueGenerator))
            .Add(New FieldMapping("CountyCode", "COUNTYCD", , , DataType.String, 3))
            .Add(New FieldMapping("City", "LOCALMUNICIPALITYID", , , DataType.String, 9))
            .Add(New FieldMapping("ZipCode", "ZIPCODE", True, , DataType.String, 9))
            .Add(New FieldMapping("StateCode", "STATECD", , , DataType.String, 2))

            'AUDIT...

            .Add(New FieldMapping("CreateUserId", "CREATEUSERID", , , DataType.String, 20, FieldMapping.FieldTypeEnum.CreateUserId))
            .Add(New FieldMapping("CreateDate", "CREATEDTTM", , , DataType.Date, , FieldMapping.FieldTypeEnum.CreateDate))

            .Add(New FieldMapping("ModifyUserId", "MODIFYUSERID", , , DataType.String, 20, FieldMapping.FieldTypeEnum.ModifyUserId))
            .Add(New FieldMapping("ModifyDate", "MODIFYDTTM", , , DataType.Date, , FieldMapping.FieldTypeEnum.ModifyDate))
        End With

        Return m
    End Function

    ''' <summary>
    ''' Holds only ZipCode on the save table, with no generator and no audit fields.
    ''' </summary>
    Public Shared Function GetMappingsForOnlyZIP() As FieldMappings
        Dim m As New FieldMappings
        With m
            .TableName = "COUNTYCITYBYZIP"
            .Add(New FieldMapping("ZipCode", "ZIPCODE", True, , DataType.String, 9))
        End With
        Return m
    End Function
End Class

End Namespace
