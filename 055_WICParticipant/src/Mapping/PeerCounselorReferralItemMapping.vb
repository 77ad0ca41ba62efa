' Describes how a peer counselor referral item maps onto the PEERCOUNSELORREFERRALITEM table, with
' GetMappings building a new FieldMappings on each call. StateWicId, ReferralDate and
' RefDictExternalId pass True as the third argument, and CertStartDate passes False. The four
' audit columns add a FieldTypeEnum role as a seventh argument.
#Region "Generated Code - Regions, Comments, and Debugger Attributes removed as needed"

Imports System
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.DataAccess.Base

Namespace Mapping
    Public Class PeerCounselorReferralItemMapping
        Inherits MappingBase

        Public Shared Function GetMappings() As FieldMappings

            Dim fs As FieldMappings = New FieldMappings()
            Dim fm As FieldMapping

            With fs
                .TableName = "PEERCOUNSELORREFERRALITEM"

                fm = New FieldMapping("StateWicId", "STATEWICID", True, "String", DataType.CHARACTER, 8)
                .Add(fm)
                fm = New FieldMapping("ReferralDate", "REFERRALDATE", True, "Date", DataType.DATE, 0)
                .Add(fm)
                ' RefDictExternalId is the one True-flagged field here that the
                ' PeerCounselorReferral mapping does not have; the first two flagged fields are
                ' shared by both.
                fm = New FieldMapping("RefDictExternalId", "REFDICTEXTERNALID", True, "String", DataType.CHARACTER, 10)
                .Add(fm)
                fm = New FieldMapping("CertStartDate", "CERTSTARTDATE", False, "Date", DataType.DATE, 0)
                .Add(fm)
                fm = New FieldMapping("CreateUserId", "CREATEUSERID", False, "String", DataType.CHARACTER, 20, FieldMapping.FieldTypeEnum.CreateUserID)
                .Add(fm)
                ' CreateDate binds to CREATEDTTM rather than a column of the same name, and
                ' ModifyDate follows the same DTTM pattern.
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
