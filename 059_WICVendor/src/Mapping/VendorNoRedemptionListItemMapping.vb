' Builds the list of field mappings that pair each property of a vendor no-redemption list item
' with a column of the V_VENDOR_NO_REDEMPTIONS view, and sets the view's name as the table name.
#Region "Imports"

Option Explicit On
Option Strict On

Imports DRALENIA.BPDS.DataAccess

#End Region

#Region "Class: VendorNoRedemptionMapping"

Namespace Mapping
''' <summary>
''' Rows come from the V_VENDOR_NO_REDEMPTIONS view, not the VENDOR table. Address columns use the
''' view's own names, such as PHYSICALADDRESS1.
''' </summary>
Public Class VendorNoRedemptionListItemMapping
    Inherits Base.MappingBase

#Region "Public Shared Function: GetMapping"

    ''' <summary>
    ''' Each call builds a fresh FieldMappings, so changes one caller makes to the result do not
    ''' reach another caller.
    ''' </summary>
    Public Shared Function GetMappings() As FieldMappings

        Dim mappings As New FieldMappings

        With mappings

            .TableName = "V_VENDOR_NO_REDEMPTIONS"

            .Add(New FieldMapping("VendorId", "VENDORID", False, "String", DataType.String, 6))
            .Add(New FieldMapping("TradeName", "TRADENAME", False, "String", DataType.String, 50))
            .Add(New FieldMapping("PhysicalAddress1", "PHYSICALADDRESS1", False, "String", DataType.String, 50))
            .Add(New FieldMapping("PhysicalCity", "PHYSICALCITY", False, "String", DataType.String, 30))
            ' Property and column names differ here: PhysicalState pairs with PHYSICALSTATECD,
            ' PhysicalZip with PHYSICALZIPCODE, and ContractDate below with CONTRACTSTARTDATE.
            .Add(New FieldMapping("PhysicalState", "PHYSICALSTATECD", False, "String", DataType.String, 2))
            .Add(New FieldMapping("PhysicalZip", "PHYSICALZIPCODE", False, "String", DataType.String, 9))
            ' Both date fields pass 0 as the last argument, where every string field passes a
            ' nonzero number.
            .Add(New FieldMapping("PaidDate", "PAIDDATE", False, "Date", DataType.Date, 0))
            .Add(New FieldMapping("ContractDate", "CONTRACTSTARTDATE", False, "Date", DataType.Date, 0))
            .Add(New FieldMapping("CurrentStatus", "CURRENTSTATUS", False, "String", DataType.String, 1))

        End With

        Return mappings

    End Function

#End Region

End Class

End Namespace

#End Region
