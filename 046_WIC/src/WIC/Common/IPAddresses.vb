' Decides whether a host string is a dotted IPv4 literal, and if it is not, resolves it through
' DNS to the text of the first address returned.
Imports System.Text.RegularExpressions
Imports System.Net

Namespace WIC.Common

    Public Class IPAddresses

        Public Shared Function IsIPAddress(ByVal sHostString As String) As Boolean
            Dim match As Match
            match = Regex.Match(sHostString, "^(?:(?:25[0-5]|2[0-4][0-9]|[01]?[0-9][0-9]?)\.){3}(?:25[0-5]|2[0-4][0-9]|[01]?[0-9][0-9]?)$")
            If Not match Is Nothing Then
                If match.Success Then
                    Return True
                End If
            End If
            Return False
        End Function

        Public Shared Function GetIPAddress(ByVal sHostString As String) As String
            If IsIPAddress(sHostString) Then
                Return sHostString
            End If
            Dim dns As System.Net.IPHostEntry
            ' An unresolvable name raises an exception from GetHostEntry, and it reaches the
            ' caller because nothing here catches it.
            dns = System.Net.Dns.GetHostEntry(sHostString)
            If Not dns Is Nothing Then
                If dns.AddressList.Length > 0 Then
                    Return dns.AddressList(0).ToString()
                End If
            End If
            ' Reached only when DNS returns an entry with no addresses.
            Return Nothing
        End Function

    End Class
End Namespace
