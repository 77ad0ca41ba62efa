' Maps communication-request settings to the COMMREQUEST table, namely the server and credentials,
' receive and send directories, inbound and outbound folders, log file name, mail flag, file masks
' and destination URL. GetMappings builds a new FieldMappings on each call.
Imports DRALENIA.BPDS.DataAccess

Namespace Mapping
Public Class CommRequestInfoMapping
    Inherits DRALENIA.BPDS.DataAccess.Base.MappingBase

    Public Shared Function GetMappings() As DRALENIA.BPDS.DataAccess.FieldMappings
        Dim mappings As DRALENIA.BPDS.DataAccess.FieldMappings = New DRALENIA.BPDS.DataAccess.FieldMappings()

        With mappings
            .TableName = "COMMREQUEST"
            ' ProcessName and SystemName are the only two entries passing True; every other entry
            ' passes False.
            .Add(New FieldMapping("ProcessName", "PROCESSNAME", True, "String", DataType.String, 50))
            .Add(New FieldMapping("SystemName", "SYSTEMNAME", True, "String", DataType.String, 50))
            ' These three properties map to differently named columns (SERVERNAME, COMMUSERID,
            ' COMMPASSWORD), so the pairing here is the only link between the names.
            .Add(New FieldMapping("FTPServerName", "SERVERNAME", False, "String", DataType.String, 25))
            .Add(New FieldMapping("FTPUserID", "COMMUSERID", False, "String", DataType.String, 25))
            .Add(New FieldMapping("FTPPassword", "COMMPASSWORD", False, "String", DataType.String, 25))
            .Add(New FieldMapping("ReceiveFromDirectory", "RECEIVEFROMDIRECTORY", False, "String", DataType.String, 50))
            .Add(New FieldMapping("SendToDirectory", "SENDTODIRECTORY", False, "String", DataType.String, 50))
            .Add(New FieldMapping("OutBoundFolder", "OUTBOUNDFOLDER", False, "String", DataType.String, 50))
            .Add(New FieldMapping("OutBoundErrorFolder", "OUTBOUNDERRORFOLDER", False, "String", DataType.String, 50))
            .Add(New FieldMapping("OutBoundPostFolder", "OUTBOUNDPOSTFOLDER", False, "String", DataType.String, 50))
            .Add(New FieldMapping("InBoundFolder", "INBOUNDFOLDER", False, "String", DataType.String, 50))
            .Add(New FieldMapping("InBoundPostFolder", "INBOUNDPOSTFOLDER", False, "String", DataType.String, 50))
            .Add(New FieldMapping("LogFileName", "LOGFILENAME", False, "String", DataType.String, 50))

            ' SendMail maps to SENDEMAIL as a one-character string, the shortest length in this
            ' table.
            .Add(New FieldMapping("SendMail", "SENDEMAIL", False, "String", DataType.String, 1))
            .Add(New FieldMapping("SendFileMask", "SENDFILEMASK", False, "String", DataType.String, 20))
            .Add(New FieldMapping("ReceiveFileMask", "RECEIVEFILEMASK", False, "String", DataType.String, 20))
            ' This column name is written in mixed case, unlike the others, and has the largest
            ' length here, 250.
            .Add(New FieldMapping("DestinationURL", "DestinationURL", False, "String", DataType.String, 250))

        End With
        Return mappings

    End Function


End Class

End Namespace
