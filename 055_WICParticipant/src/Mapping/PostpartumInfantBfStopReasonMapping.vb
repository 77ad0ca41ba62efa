' Maps breastfeeding stop reasons for a postpartum infant to POSTPARTUMINFANTBFSTOPREASON, and
' GetMappings returns a new FieldMappings on each call. PostpartumId, InfantNumber and
' StoppedBreastfeedingReasonCode all pass True as the third argument. They are followed by the
' four audit columns with their FieldTypeEnum roles.
#Region "Generated Code - Regions, Comments, and Debugger Attributes removed as needed"

Imports System
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.DataAccess.Base

Namespace Mapping
    Public Class PostpartumInfantBfStopReasonMapping
        Inherits MappingBase

        Public Shared Function GetMappings() As FieldMappings

            Dim fs As FieldMappings = New FieldMappings()
            Dim fm As FieldMapping

            With fs
                .TableName = "POSTPARTUMINFANTBFSTOPREASON"

                ' PostpartumId passes 0 as its length where PostPartumInfantMapping passes 9, and
                ' its property name is cased differently from PostPartumId there.
                fm = New FieldMapping("PostpartumId", "POSTPARTUMID", True, "Int32", DataType.INT32, 0)
                .Add(fm)
                ' InfantNumber uses the constructor overload without a length argument. Unlike its
                ' counterpart in PostPartumInfantMapping, it has no FindOnly role.
                fm = New FieldMapping("InfantNumber", "INFANTNUMBER", True, "Int32", DataType.INT32)
                .Add(fm)
                fm = New FieldMapping("StoppedBreastfeedingReasonCode", "STOPPEDBFREASON", True, "String", DataType.CHARACTER, 1)
                .Add(fm)
                fm = New FieldMapping("CreateUserId", "CREATEUSERID", False, "String", DataType.CHARACTER, 20, FieldMapping.FieldTypeEnum.CreateUserID)
                .Add(fm)
                fm = New FieldMapping("CreateDate", "CREATEDTTM", False, "Date", DataType.DATE, 0, FieldMapping.FieldTypeEnum.CreateDate)
                .Add(fm)
                fm = New FieldMapping("ModifyUserId", "MODIFYUSERID", False, "String", DataType.CHARACTER, 20, FieldMapping.FieldTypeEnum.ModifyUserID)
                .Add(fm)
                fm = New FieldMapping("ModifyDate", "MODIFYDTTM", False, "Date", DataType.DATE, 0, FieldMapping.FieldTypeEnum.ModifyDate)
                .Add(fm)
            End With

            Return fs

        End Function

    End Class
End Namespace
#End Region
