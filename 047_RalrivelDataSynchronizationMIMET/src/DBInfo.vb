' Holds database server details in public fields; FullInfo returns just the error when LastErr is
' set, or else one CRLF-ended line each for server, instance, database and version.
Imports System.Xml.Serialization
Imports System.Text


<Serializable()> Public Class DBInfo
    Public ServerName As String
    Public Instance As String
    Public DBName As String
    Public ProductLevel As String
    Public Edition As String
    Public ProductVersion As String
    Public Version As String
    Public LastErr As String

    Public Function FullInfo() As String
        Dim lVal As New StringBuilder
        ' VB string comparison treats a Nothing LastErr as empty, so it takes the Else branch.
        If LastErr > "" Then
            lVal.AppendFormat("LastErr: {0}" + vbCrLf, LastErr)
        Else
            lVal.AppendFormat("ServerName: {0}" + vbCrLf, Me.ServerName)
            lVal.AppendFormat("Instance: {0}" + vbCrLf, Me.Instance)
            lVal.AppendFormat("DBName: {0}" + vbCrLf, Me.DBName)
            lVal.AppendFormat("Version: {0}" + vbCrLf, Me.Version)
        End If
        Return lVal.ToString
    End Function
End Class
