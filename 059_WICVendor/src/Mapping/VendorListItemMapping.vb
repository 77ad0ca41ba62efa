' Builds the field list that binds vendor list item properties to columns of V_VENDORLIST.
' GetMappings creates a new FieldMappings on every call, sets the source name, and adds one
' FieldMapping per property. Each mapping gives the property name, the column name, a flag, the
' property type name, the column DataType and a length. The flag is False on every mapping here.
' Each caller gets its own collection, so changing the returned list does not change later
' results.
#Region "Imports"

Option Explicit On
Option Strict On

Imports DRALENIA.BPDS.DataAccess

#End Region

#Region "Class: VendorListMapping"

Namespace Mapping

Public Class VendorListItemMapping
    Inherits Base.MappingBase

#Region "Public Shared Function: GetMapping"

    Public Shared Function GetMappings() As FieldMappings

        Dim mappings As New FieldMappings

        With mappings

            .TableName = "V_VENDORLIST"

            .Add(New FieldMapping("VendorId", "VENDORID", False, "String", DataType.String, 6))
            ' Integer properties are read from Decimal columns with length 0 and marked ReadOnly.
            ' Every Int32 property in this file (CorporateParentId, PeerGroupCode, StoreTypeId)
            ' follows that pattern.
            .Add(New FieldMapping("CorporateParentId", "CORPORATEPARENTID", False, "Int32", DataType.Decimal, 0, FieldMapping.FieldTypeEnum.ReadOnly))
            .Add(New FieldMapping("PeerGroupCode", "PEERGROUP", False, "Int32", DataType.Decimal, 0, FieldMapping.FieldTypeEnum.ReadOnly))
            .Add(New FieldMapping("TradeName", "TRADENAME", False, "String", DataType.String, 50))
            .Add(New FieldMapping("PhysicalAddress", "PHYSICALADDRESS", False, "String", DataType.String, 50))
            ' The city is mapped twice from separate columns: PhysicalCityCode reads PHYSICALCITY
            ' and PhysicalCityName reads CITY.
            .Add(New FieldMapping("PhysicalCityCode", "PHYSICALCITY", False, "String", DataType.String, 30))
            .Add(New FieldMapping("PhysicalCityName", "CITY", False, "String", DataType.String, 30))
            .Add(New FieldMapping("PhysicalZipCode", "PHYSICALZIPCODE", False, "String", DataType.String, 9))
            .Add(New FieldMapping("CountyCode", "COUNTYCD", False, "String", DataType.String, 3))
            .Add(New FieldMapping("Municipality", "MUNICIPALITY", False, "String", DataType.String, 4))
            .Add(New FieldMapping("FsAuthorizationNumber", "FSAUTHORIZATIONNUMBER", False, "String", DataType.String, 15))
            .Add(New FieldMapping("CurrentStatus", "CURRENTSTATUS", False, "String", DataType.String, 1))
            .Add(New FieldMapping("StampNumber", "STAMPNUMBER", False, "String", DataType.String, 7))
            .Add(New FieldMapping("Name", "NAME", False, "String", DataType.String, 30))
            ' Status and StatusCode both read the STATUS column, declared with lengths 135 and 4,
            ' so renaming or retyping that column affects both properties.
            .Add(New FieldMapping("Status", "STATUS", False, "String", DataType.String, 135))
            .Add(New FieldMapping("StatusCode", "STATUS", False, "String", DataType.String, 4))
            .Add(New FieldMapping("StoreTypeId", "STORETYPEID", False, "Int32", DataType.Decimal, 0, FieldMapping.FieldTypeEnum.ReadOnly))
            .Add(New FieldMapping("Email", "EMAILADDRESS", False, "String", DataType.String, 100))
            .Add(New FieldMapping("FaxNumber", "FAXNBR", False, "String", DataType.String, 10))
            ' PeerGroup and CorporateParent read the text columns PEERGROUPDESCRIPTION and
            ' CORPORATEPARENTNAME, which sit alongside the numeric PEERGROUP and CORPORATEPARENTID
            ' mapped above.
            .Add(New FieldMapping("PeerGroup", "PEERGROUPDESCRIPTION", False, "String", DataType.String, 50))
            .Add(New FieldMapping("CorporateParent", "CORPORATEPARENTNAME", False, "String", DataType.String, 50))
            .Add(New FieldMapping("PhysicalStateCode", "PHYSICALSTATECD", False, "String", DataType.String, 2))
            .Add(New FieldMapping("MailingAddress", "MAILINGADDRESS", False, "String", DataType.String, 50))
            .Add(New FieldMapping("MailingCityName", "MAILINGCITY", False, "String", DataType.String, 30))
            .Add(New FieldMapping("MailingStateCode", "MAILINGSTATECD", False, "String", DataType.String, 2))
            .Add(New FieldMapping("MailingZipCode", "MAILINGZIPCODE", False, "String", DataType.String, 9))

        End With

        Return mappings

    End Function

#End Region

End Class

End Namespace

#End Region
