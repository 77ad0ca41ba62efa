' Maps a peer counselor referral onto PEERCOUNSELORREFERRAL, with the same shape as the referral
' item mapping minus RefDictExternalId. StateWicId and ReferralDate pass True as the third
' argument, CertStartDate is a plain date, and four audit columns carry FieldTypeEnum roles. Each
' GetMappings call returns a new FieldMappings.
#Region "Generated Code - Regions, Comments, and Debugger Attributes removed as needed"

Imports System
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.DataAccess.Base

Namespace Mapping
    Public Class PeerCounselorReferralMapping
        Inherits MappingBase

        Public Shared Function GetMappings() As FieldMappings

            Dim fs As FieldMappings = New FieldMappings()
            Dim fm As FieldMapping

            With fs
                .TableName = "PEERCOUNSELORREFERRAL"

                fm = New FieldMapping("StateWicId", "STATEWICID", True, "String", DataType.CHARACTER, 8)
                .Add(fm)
                fm = New FieldMapping("ReferralDate", "REFERRALDATE", True, "Date", DataType.DATE, 0)
                .Add(fm)
                fm = New FieldMapping("CertStartDate", "CERTSTARTDATE", False, "Date", DataType.DATE, 0)
                .Add(fm)
                ' The audit entries use the seven-argument constructor. Their user-id columns are
                ' 20 characters wide, and their date columns pass 0 as the length.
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
