' Builds the column map for vendor event follow-up action-date list rows read from
' V_EVENTFOLLOWUP_ACTIONDATE. GetMappings creates a new FieldMappings, names the view, and adds
' one entry per property. String entries carry a maximum length, while Type and ActionDate carry a
' type name and DataType instead.
#Region "Namespaces"

Imports DRALENIA.BPDS.DataAccess.Base

#End Region

#Region "FAEventActionDateListItemMapping Class"

Namespace Mapping

''' <summary>
''' Maps V_EVENTFOLLOWUP_ACTIONDATE list items. No field carries the key flag, and there are no
''' audit fields.
''' </summary>
Public Class FAEventActionDateListItemMapping : Inherits MappingBase

    Public Shared Function GetMappings() As DRALENIA.BPDS.DataAccess.FieldMappings
        Dim fms As New DRALENIA.BPDS.DataAccess.FieldMappings
        With fms
            .TableName = "V_EVENTFOLLOWUP_ACTIONDATE"
            ' The sixth argument is the width, so VendorId is held to 6 characters, the same width
            ' FinalDispositionMapping gives VENDORID.
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("VendorId", "VENDORID", , , , 6))
            ' VendorName reads TRADENAME and State reads PHYSICALSTATECD, so property and column
            ' names differ here.
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("VendorName", "TRADENAME", , , , 50))
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("PhysicalAddress1", "PHYSICALADDRESS1", , , , 50))
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("PhysicalAddress2", "PHYSICALADDRESS2", , , , 50))
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("PhysicalCity", "PHYSICALCITY", , , , 30))
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("PhysicalZipCode", "PHYSICALZIPCODE", , , , 9))
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("EventFollowup", "EVENTFOLLOWUP", , , , 135))
            ' Type and ActionDate give the type name and DataType in the fourth and fifth
            ' positions and no width; the third position, the key flag, stays empty throughout
            ' this class.
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("Type", "TYPE", , "Int32", DRALENIA.BPDS.DataAccess.DataType.Int32))
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("ActionDate", "ACTIONDATE", , "Date", DRALENIA.BPDS.DataAccess.DataType.Date))
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("State", "PHYSICALSTATECD", , , , 2))
        End With
        ' Assigning to the function name returns the collection, and each call gets its own new
        ' instance.
        GetMappings = fms
    End Function

End Class

#End Region

End Namespace
