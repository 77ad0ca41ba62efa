' Describes how the grocery list view V_DIRECTDIST_GROCERY_LIST is read. It maps one row's
' household and participant identity, name parts, serial number, use dates and up to three
' representative names. GetMappings is called for a fresh set each time, and every field is passed
' False as its third argument.
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.DataAccess.Base
Public Class GroceryListMapping
    Inherits MappingBase
    Public Shared Function GetMappings() As FieldMappings
        Dim FixedMapping As New FieldMappings
        Dim orderBy As New OrderbyClause
        With FixedMapping
            .TableName = "V_DIRECTDIST_GROCERY_LIST"
            'Household ID
            .Add(New FieldMapping("HouseholdID", "HOUSEHOLDID", False, GetType(String).Name, DataType.String, 8))
            'State WIC ID
            .Add(New FieldMapping("StateWicID", "STATEWICID", False, GetType(String).Name, DataType.String, 8))
            'Last Name
            .Add(New FieldMapping("LastName", "LASTNAME", False, GetType(String).Name, DataType.String, 25))
            'First Name
            .Add(New FieldMapping("FirstName", "FIRSTNAME", False, GetType(String).Name, DataType.String, 20))
            'Middle Initial
            .Add(New FieldMapping("MiddleInitial", "MIDDLEINITIAL", False, GetType(String).Name, DataType.String, 1))
            'Serial No
            .Add(New FieldMapping("SerialNo", "SERIALNO", False, GetType(String).Name, DataType.String, 8))
            'First Use Date
            .Add(New FieldMapping("FirstUseDate", "FIRSTUSEDATE", False, "Date", DataType.Datetime))
            'Last Use Date
            .Add(New FieldMapping("LastUseDate", "LASTUSEDATE", False, "Date", DataType.Datetime))
            'Authorized Representative
            .Add(New FieldMapping("AuthorizedRepresentative", "AUTHORIZEDREPNAME", False, GetType(String).Name, DataType.String, 50))
            'Alternate Representative/ Proxy - I
            .Add(New FieldMapping("AlternateRepresentativeProxy1", "AUTHORIZEDREP1NAME", False, GetType(String).Name, DataType.String, 50))
            'Alternate Representative/ Proxy - II
            .Add(New FieldMapping("AlternateRepresentativeProxy2", "AUTHORIZEDREP2NAME", False, GetType(String).Name, DataType.String, 50))
        End With
        Return FixedMapping
    End Function
End Class
