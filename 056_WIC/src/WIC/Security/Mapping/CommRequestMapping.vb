' Maps communication request settings to the COMMREQUEST table: server and login, transfer
' directories and folders, file masks, log file, and email and destination settings for one
' process on one system.
Imports DRALENIA.BPDS.DataAccess

Namespace WIC.Security.Mapping

    Public Class CommRequestMapping : Inherits DRALENIA.BPDS.DataAccess.Base.MappingBase

#Region "Instance Variables"

        Private Shared Mappings As FieldMappings

#End Region

#Region "Constructors"

        Public Shared Function GetMappings() As FieldMappings
            ' Cached in a shared field after the first call, so all callers share one instance and
            ' a change to it is seen by every caller.
            If Mappings Is Nothing Then
                Dim built As New FieldMappings

                With built
                    .TableName = "COMMREQUEST"
                    ' ProcessName and SystemName are both flagged as key, so a row is identified
                    ' by the pair.
                    .Add(New FieldMapping("ProcessName", "PROCESSNAME", True, "String", DataType.String, 50))
                    .Add(New FieldMapping("SystemName", "SYSTEMNAME", True, "String", DataType.String, 50))
                    ' ServerName allows up to 500 characters, far more than the other text
                    ' columns; the folder and log settings allow 75.
                    .Add(New FieldMapping("ServerName", "SERVERNAME", False, "String", DataType.String, 500))
                    .Add(New FieldMapping("CommUserID", "COMMUSERID", False, "String", DataType.String, 50))
                    .Add(New FieldMapping("CommPassword", "COMMPASSWORD", False, "String", DataType.String, 50))
                    .Add(New FieldMapping("ReceiveFromDirectory", "RECEIVEFROMDIRECTORY", False, "String", DataType.String, 50))
                    .Add(New FieldMapping("SendToDirectory", "SENDTODIRECTORY", False, "String", DataType.String, 75))
                    .Add(New FieldMapping("OutBoundFolder", "OUTBOUNDFOLDER", False, "String", DataType.String, 75))
                    .Add(New FieldMapping("OutBoundErrorFolder", "OUTBOUNDERRORFOLDER", False, "String", DataType.String, 75))
                    .Add(New FieldMapping("OutBoundPostFolder", "OUTBOUNDPOSTFOLDER", False, "String", DataType.String, 75))
                    .Add(New FieldMapping("InBoundFolder", "INBOUNDFOLDER", False, "String", DataType.String, 75))
                    .Add(New FieldMapping("InBoundPostFolder", "INBOUNDPOSTFOLDER", False, "String", DataType.String, 75))
                    .Add(New FieldMapping("LogFileName", "LOGFILENAME", False, "String", DataType.String, 75))
                    ' SendEmail pairs a String property type with a Bool data type of length 1.
                    .Add(New FieldMapping("SendEmail", "SENDEMAIL", False, "String", DataType.Bool, 1))
                    .Add(New FieldMapping("SendFileMask", "SENDFILEMASK", False, "String", DataType.String, 20))
                    .Add(New FieldMapping("ReceiveFileMask", "RECEIVEFILEMASK", False, "String", DataType.String, 20))
                    .Add(New FieldMapping("DestinationURL", "DestinationURL", False, "String", DataType.String, 250))
                    .Add(New FieldMapping("FromEmailAddress", "FROMEMAILADDRESS", False, "String", DataType.String, 100))

                End With
                Mappings = built
            End If

            Return Mappings
        End Function

#End Region

    End Class

End Namespace
