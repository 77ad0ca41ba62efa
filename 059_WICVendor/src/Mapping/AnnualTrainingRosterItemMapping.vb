' Builds the FieldMappings that pair the properties of an annual training roster item with the
' columns of two views, so the data-access layer can read roster rows by property name. Both
' functions are shared and build a new FieldMappings on every call, so a caller that changes the
' returned set does not affect later calls. The two column lists are identical entry for entry,
' and only the TableName differs: the second view's name adds a _FOR_SS suffix. No entry passes
' True as the third argument, and none carries a FieldTypeEnum.
#Region " Imports "

Imports DRALENIA.BPDS.DataAccess

#End Region

Namespace Mapping

	''' <summary>
    ''' Models the database mapping
    ''' </summary>    
    Public Class AnnualTrainingRosterItemMapping
        Inherits DRALENIA.BPDS.DataAccess.Base.MappingBase

        ''' <summary>
        ''' Returns the field mappings
        ''' </summary>
        ''' <returns>FieldMappings</returns>
        ''' <remarks></remarks>
        Public Shared Function GetMappings() As FieldMappings

            Dim map As New FieldMappings
            With map
                .TableName = "V_TRAINING_ROSTER"
                ' Some column names are upper-case, such as VENDORID, and others are mixed case,
                ' such as AgencyId. Each is passed exactly as written, so an edit must keep the
                ' column text unchanged.
                .Add(New FieldMapping("VendorId", "VENDORID", False, "String", DataType.DbString, 6))
                .Add(New FieldMapping("AgencyId", "AgencyId", False, "String", DataType.DbString, 3))
                .Add(New FieldMapping("VendorName", "VendorName", False, "String", DataType.DbString, 50))
                .Add(New FieldMapping("PhysicalAddress1", "PHYSICALADDRESS1", False, "String", DataType.DbString, 50))
                .Add(New FieldMapping("PhysicalAddress2", "PHYSICALADDRESS2", False, "String", DataType.DbString, 50))
                .Add(New FieldMapping("PhysicalCity", "PHYSICALCITY", False, "String", DataType.DbString, 30))
                ' A size of 9 holds a ZIP code with its four-digit extension and no hyphen, for
                ' example 123456789.
                .Add(New FieldMapping("PhysicalZipCode", "PHYSICALZIPCODE", False, "String", DataType.DbString, 9))
                .Add(New FieldMapping("AgencyName", "AgencyName", False, "String", DataType.DbString, 50))
                ' StateCode and ServiceSiteId are short fixed codes of 2 and 3 characters.
                .Add(New FieldMapping("StateCode", "StateCode", False, "String", DataType.DbString, 2))
                .Add(New FieldMapping("ServiceSiteId", "ServiceSiteId", False, "String", DataType.DbString, 3))
                .Add(New FieldMapping("ServiceSiteName", "ServiceSiteName", False, "String", DataType.DbString, 50))
            End With

            Return map

        End Function

        ''' <summary>
        ''' Returns the field mappings for Service Site Definition
        ''' </summary>
        ''' <returns>FieldMappings</returns>
        ''' <remarks></remarks>
        Public Shared Function GetMappingsForServiceSiteDefinition() As FieldMappings

            Dim map As New FieldMappings
            With map
                .TableName = "V_TRAINING_ROSTER_FOR_SS"
                ' These are the same eleven mappings as in GetMappings, in the same order. A
                ' column added to one list must also be added to the other if both result shapes
                ' are to stay alike.
                .Add(New FieldMapping("VendorId", "VENDORID", False, "String", DataType.DbString, 6))
                .Add(New FieldMapping("AgencyId", "AgencyId", False, "String", DataType.DbString, 3))
                .Add(New FieldMapping("VendorName", "VendorName", False, "String", DataType.DbString, 50))
                .Add(New FieldMapping("PhysicalAddress1", "PHYSICALADDRESS1", False, "String", DataType.DbString, 50))
                .Add(New FieldMapping("PhysicalAddress2", "PHYSICALADDRESS2", False, "String", DataType.DbString, 50))
                .Add(New FieldMapping("PhysicalCity", "PHYSICALCITY", False, "String", DataType.DbString, 30))
                .Add(New FieldMapping("PhysicalZipCode", "PHYSICALZIPCODE", False, "String", DataType.DbString, 9))
                .Add(New FieldMapping("AgencyName", "AgencyName", False, "String", DataType.DbString, 50))
                .Add(New FieldMapping("StateCode", "StateCode", False, "String", DataType.DbString, 2))
                .Add(New FieldMapping("ServiceSiteId", "ServiceSiteId", False, "String", DataType.DbString, 3))
                .Add(New FieldMapping("ServiceSiteName", "ServiceSiteName", False, "String", DataType.DbString, 50))
            End With

            Return map

        End Function

    End Class

End Namespace
