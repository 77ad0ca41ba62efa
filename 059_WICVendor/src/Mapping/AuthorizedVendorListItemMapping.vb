' Maps the authorized vendor list items to the columns of the V_AUTHORIZED_VENDORS view and
' returns a new FieldMappings on each call. Each row pairs vendor and agency identity with the
' physical address, an enrollment date and contact fields. No entry is passed True as the third
' argument, and none carries a FieldTypeEnum, so the list has no audit entries.
#Region " Imports "

Imports DRALENIA.BPDS.DataAccess

#End Region

Namespace Mapping

	''' <summary>
    ''' Models the database mapping
    ''' </summary>    
    Public Class AuthorizedVendorListItemMapping
        Inherits DRALENIA.BPDS.DataAccess.Base.MappingBase

        ''' <summary>
        ''' Returns the field mappings
        ''' </summary>
        ''' <returns>FieldMappings</returns>
        ''' <remarks></remarks>
        Public Shared Function GetMappings() As FieldMappings

            Dim map As New FieldMappings
            With map
                .TableName = "V_AUTHORIZED_VENDORS"
                ' VendorId is 6 characters and AgencyId is 3, the same widths the other mappings
                ' here use.
                .Add(New FieldMapping("VendorId", "VendorId", False, "String", DataType.DbString, 6))
                .Add(New FieldMapping("AgencyId", "AgencyId", False, "String", DataType.DbString, 3))
                .Add(New FieldMapping("AgencyName", "AgencyName", False, "String", DataType.DbString, 50))
                .Add(New FieldMapping("VendorName", "VendorName", False, "String", DataType.DbString, 50))
                .Add(New FieldMapping("PhysicalAddress1", "PhysicalAddress1", False, "String", DataType.DbString, 50))
                .Add(New FieldMapping("PhysicalAddress2", "PhysicalAddress2", False, "String", DataType.DbString, 50))
                .Add(New FieldMapping("PhysicalCity", "PhysicalCity", False, "String", DataType.DbString, 30))
                .Add(New FieldMapping("PhysicalZipCode", "PhysicalZipCode", False, "String", DataType.DbString, 9))
                ' EnrollmentDate is the only date entry in this list.
                .Add(New FieldMapping("EnrollmentDate", "EnrollmentDate", False, "Date", DataType.DbDate, 0))
                ' The contact columns are upper-case while the earlier columns of this view are
                ' mixed case. Each is passed as written.
                .Add(New FieldMapping("WicContactTitle", "WICCONTACTTITLE", False, "String", DataType.DbString, 20))
                .Add(New FieldMapping("WicContactSalutation", "WICCONTACTSALUTATION", False, "String", DataType.DbString, 20))
                .Add(New FieldMapping("WicContactLastName", "WICCONTACTLASTNAME", False, "String", DataType.DbString, 25))
                .Add(New FieldMapping("WicContactFirstName", "WICCONTACTFIRSTNAME", False, "String", DataType.DbString, 20))
                ' Telephone is sized 10, which fits ten digits with no separators, for example
                ' 5551234567.
                .Add(New FieldMapping("Telephone", "TELEPHONE", False, "String", DataType.DbString, 10))
            End With

            Return map

        End Function

    End Class

End Namespace
