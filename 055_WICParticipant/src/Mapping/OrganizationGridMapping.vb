Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.DataAccess.Base

Namespace Mapping

    ''' <summary>
    ''' Holds the database mapping information for grid objects.
    ''' </summary>
    ''' <remarks>Version: %version%; Date: %date%</remarks>
    Public Class OrganizationGridMapping
        Inherits MappingBase

        ''' <summary>
        ''' Creates the organization grid database mapping information.
        ''' </summary>
        ''' <returns>FieldMappings Object that contains all database mapping information.</returns>
        ''' <remarks>In gridview, no insert and update operation will be conducted
        ''' so certian information will not be required and not be map to the left side in DB field mapping</remarks>
        Public Shared Function GetMappings() As FieldMappings
            Dim oMappings As FieldMappings

            oMappings = New FieldMappings
            With oMappings
                .TableName = "ORGANIZATION"

                ' This reads the same ORGANIZATION table as OrganizationMapping but has no key
                ' generator and no audit fields. A renamed column must be changed in both
                ' mappings.
                .Add(New FieldMapping("OrganizationId", "ORGANIZATIONID", True, "Int32", DataType.Decimal))
                .Add(New FieldMapping("OrganizationName", "NAME", False, "String", DataType.String))
                ' IsActive is a Boolean held in a string column, with no size given.
                .Add(New FieldMapping("IsActive", "ACTIVE", False, "Boolean", DataType.String))

            End With

            Return oMappings
        End Function

    End Class

End Namespace
