Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.DataAccess.Base
Imports DRALENIA.BPDS
Namespace Mapping
    ''' <summary>
    ''' Maps the header of a direct distribution transaction to the DIRECTDISTRIBUTIONTRANS table,
    ''' keyed by DirectDistributionTransID alone.
    ''' </summary>
    Public Class DirectDistributionTransMapping
        Inherits MappingBase
        ''' <summary>
        ''' Builds a new mapping set on every call, so generator parameters are read again each
        ''' time.
        ''' </summary>
        Public Shared Function GetMappings() As FieldMappings
            Dim FixedMapping As New FieldMappings
            Dim orderBy As New OrderbyClause

            'using the ValueGenerator object when we insert or update it will call a function generate
            'the value for a particular column that is needs to be mapped to  the column.
            'by = Method specifies who will call the function either SQL or the Application.
            'function = Specifies which function will be called to generate the row value.
            Dim vgGetNextValue As New ValueGenerator
            vgGetNextValue.By = ValueGenerator.Method.Application
            vgGetNextValue.Function = "GetNextValue"
            vgGetNextValue.Parameters.Add("keycode", "DirectDistributionTrans")
            ' The user name is read from the thread's current principal when GetMappings runs, not
            ' when the insert happens.
            vgGetNextValue.Parameters.Add("ModifyUserId", Threading.Thread.CurrentPrincipal.Identity.Name)
            ' Passed empty, because the generated ID comes back through OutputPropertyName below.
            vgGetNextValue.Parameters.Add("DirectDistributionTransID", "")
            ' The generator runs on insert only, so an update keeps the ID the row already has.
            vgGetNextValue.On = ValueGenerator.Mode.Insert
            vgGetNextValue.OutputPropertyName = "DirectDistributionTransID"
            With FixedMapping
                ' PeerGroupCode maps to column PEERGROUP, the only property here whose name
                ' differs from its column.
                .TableName = "DIRECTDISTRIBUTIONTRANS"
                'Direct Distribution Trans Id
                .Add(New FieldMapping("DirectDistributionTransID", "DIRECTDISTRIBUTIONTRANSID", True, GetType(Int32).Name, DataType.Int32, 0, vgGetNextValue))
                'Trans Dt
                .Add(New FieldMapping("TransDT", "TRANSDT", False, "Date", DataType.Datetime, 0))
                'State WIC ID
                .Add(New FieldMapping("StateWICID", "STATEWICID", False, GetType(String).Name, DataType.String, 8))
                'Program Code
                .Add(New FieldMapping("ProgramCode", "PROGRAMCODE", False, GetType(String).Name, DataType.String, 1))
                'Delivery System Type
                .Add(New FieldMapping("DeliverySystemType", "DELIVERYSYSTEMTYPE", False, GetType(String).Name, DataType.String, 1))
                'Serial No
                .Add(New FieldMapping("SerialNo", "SERIALNO", False, GetType(String).Name, DataType.String, 8))
                'Food Instruments
                .Add(New FieldMapping("FoodInstrumentID", "FOODINSTRUMENTID", False, GetType(Int32).Name, DataType.Int32, 0, FieldMapping.FieldTypeEnum.NormalField))
                'Peer Group
                .Add(New FieldMapping("PeerGroupCode", "PEERGROUP", False, GetType(Int32).Name, DataType.Int32, 0, FieldMapping.FieldTypeEnum.NormalField))
                'Vendor Id
                .Add(New FieldMapping("VendorId", "VENDORID", False, GetType(String).Name, DataType.String))
                'Stamp No
                .Add(New FieldMapping("StampNumber", "STAMPNUMBER", False, GetType(String).Name, DataType.String, 1))
                'Status
                .Add(New FieldMapping("Status", "STATUS", False, GetType(String).Name, DataType.String, 1))
                'Create User Id
                .Add(New FieldMapping("CreateUserId", "CREATEUSERID", False, GetType(String).Name, DataType.String, 20, FieldMapping.FieldTypeEnum.CreateUserID))
                'Create Date
                .Add(New FieldMapping("CreateDate", "CREATEDTTM", False, "Date", DataType.Datetime, 0, FieldMapping.FieldTypeEnum.CreateDate))
                'Modify User Id
                .Add(New FieldMapping("ModifyUserId", "MODIFYUSERID", False, GetType(String).Name, DataType.String, 20, FieldMapping.FieldTypeEnum.ModifyUserID))
                'Modify Date
                .Add(New FieldMapping("ModifyDate", "MODIFYDTTM", False, "Date", DataType.Datetime, 0, FieldMapping.FieldTypeEnum.ModifyDate))
            End With
            Return FixedMapping
        End Function

    End Class
End Namespace
