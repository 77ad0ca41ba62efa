' Maps the V_HouseholdAddressLabels view onto an address-label object that holds a participant's
' mailing address, name, WIC status, service site and telephone. GetMappings builds a new
' FieldMappings on each call. It adds the columns in groups: identifiers, then mailing address,
' name, status and site, and finally telephone.
Imports DRALENIA.BPDS.DataAccess

Namespace Mapping

    '''<summary>
    '''Provides Field Mapping for the V_HouseholdAddressLabel view 
    '''</summary>
    Public Class HouseholdAddressLabelMapping
        Inherits DRALENIA.BPDS.DataAccess.Base.MappingBase

        '''<summary>
        '''Provides the Mapping Fields for the V_HouseholdAddressLabel view 
        '''</summary>
        '''<returns>DRALENIA.BPDS.DataAccess.FieldMappings object</returns>
        '''<remarks></remarks>
        Public Shared Function GetMappings() As DRALENIA.BPDS.DataAccess.FieldMappings

            Dim addressLabelMappings = New FieldMappings With { _
                .TableName = "V_HouseholdAddressLabels"}
            addressLabelMappings.Add(New FieldMapping("StateWicId", "STATEWICID", False, "String", DataType.String, 8))

            ' HouseholdId is added without a length argument, unlike every other column in this
            ' list.
            addressLabelMappings.Add(New FieldMapping("HouseholdId", "HOUSEHOLDID", False, "String", DataType.String))

            ' The plain Address, State, Zip and City properties read the view's Mail... columns,
            ' so these properties carry the mailing address values.
            addressLabelMappings.Add(New FieldMapping("Address", "MailAddress", False, "String", DataType.String, 50))
            addressLabelMappings.Add(New FieldMapping("State", "MailState", False, "String", DataType.String, 2))
            addressLabelMappings.Add(New FieldMapping("Zip", "MailZip", False, "String", DataType.String, 9))
            addressLabelMappings.Add(New FieldMapping("City", "MailCity", False, "String", DataType.String, 30))

            addressLabelMappings.Add(New FieldMapping("FirstName", "FirstName", False, "String", DataType.String, 20))
            addressLabelMappings.Add(New FieldMapping("LastName", "LastName", False, "String", DataType.String, 25))
            addressLabelMappings.Add(New FieldMapping("MiddleInitial", "MiddleInitial", False, "String", DataType.String, 1))

            addressLabelMappings.Add(New FieldMapping("WicStatus", "WicStatus", False, "String", DataType.String, 1))
            addressLabelMappings.Add(New FieldMapping("ServiceSiteId", "ServiceSiteId", False, "String", DataType.String, 3))

            ' TelephoneNo reads the Telephone column, limited to 10 characters.
            addressLabelMappings.Add(New FieldMapping("TelephoneNo", "Telephone", False, "String", DataType.String, 10))
            Return addressLabelMappings
        End Function      ' GetMappings()

    End Class

End Namespace
