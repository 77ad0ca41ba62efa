' Builds the column maps that tie agency referral reference objects to the REFAGENCYLOCAL table.
' There is one short map for the main object and a fuller one for list entries. Each shared
' GetMappings call creates a fresh FieldMappings, sets the table name and adds one FieldMapping
' per property. Each FieldMapping gives the property, the column, a key flag, the .NET type name,
' the column data type and a length. Both maps key on REFAGENCYID, so either shape refers to the
' same row.
Imports DRALENIA.BPDS.DataAccess.Base
Imports DRALENIA.BPDS.DataAccess

Namespace Mapping

#Region "-------------------------- AgencyProgramReferenceMapping -------------------------------"

Public Class AgencyProgramReferenceMapping
    Inherits MappingBase
    ''' <summary>
    ''' Builds a new collection on every call, so each caller gets its own instance.
    ''' </summary>
    Public shared Function GetMappings() As DRALENIA.BPDS.DataAccess.FieldMappings
        Dim mappings As New DRALENIA.BPDS.DataAccess.FieldMappings
        With mappings
            .TableName = "REFAGENCYLOCAL"

            ' GetType(Integer).Name yields the string "Int32", which is what is passed as the type
            ' name. The length is 0, as for every integer and date column in these maps, and the
            ' identifier carries the read-only field type.
            .Add(New FieldMapping("Identifier", "REFAGENCYID", True, GetType(Integer).Name, DataType.ftInteger, 0, FieldMapping.FieldTypeEnum.ftReadOnly))
            .Add(New FieldMapping("Description", "DESCRIPTION", False, GetType(String).Name, DataType.ftString, 50))
            .Add(New FieldMapping("AgencyId", "AGENCYID", False, GetType(String).Name, DataType.ftString, 3))
           
        End With
        Return mappings
    End Function
End Class

#End Region

#Region "-------------------------- AgencyProgramReferenceListItemMapping -------------------------------"

''' <summary>
''' Uses the same table and key as the map above, plus the address, contact, email, phone and state
''' columns. String lengths run from 2 for the state codes to 100 for the email address.
''' </summary>
Public Class AgencyProgramReferenceListItemMapping
    Inherits MappingBase
    Public shared Function GetMappings() As DRALENIA.BPDS.DataAccess.FieldMappings
        Dim mappings As New DRALENIA.BPDS.DataAccess.FieldMappings
        With mappings
            .TableName = "REFAGENCYLOCAL"

            .Add(New FieldMapping("Identifier", "REFAGENCYID", True, GetType(Integer).Name, DataType.ftInteger, 0, FieldMapping.FieldTypeEnum.ftReadOnly))
            .Add(New FieldMapping("Address", "ADDRESS", False, GetType(String).Name, DataType.ftString, 50))
            .Add(New FieldMapping("AgencyId", "AGENCYID", False, GetType(String).Name, DataType.ftString, 3))
            .Add(New FieldMapping("City", "CITY", False, GetType(String).Name, DataType.ftString, 30))
            .Add(New FieldMapping("ContactName", "CONTACTNAME", False, GetType(String).Name, DataType.ftString, 50))
            .Add(New FieldMapping("Description", "DESCRIPTION", False, GetType(String).Name, DataType.ftString, 50))
            .Add(New FieldMapping("EmailAddress", "EMAILADDRESS", False, GetType(String).Name, DataType.ftString, 100))
            .Add(New FieldMapping("ReferralState", "REFERRALSTATECD", False, GetType(String).Name, DataType.ftString, 2))
            .Add(New FieldMapping("State", "STATECD", False, GetType(String).Name, DataType.ftString, 2))
            .Add(New FieldMapping("Telephone1", "TELEPHONE1", False, GetType(String).Name, DataType.ftString, 10))
            .Add(New FieldMapping("Telephone2", "TELEPHONE2", False, GetType(String).Name, DataType.ftString, 10))
            .Add(New FieldMapping("Zip", "ZIPCODE", False, GetType(String).Name, DataType.ftString, 9))
        End With
        Return mappings
    End Function
End Class

#End Region
End Namespace
