' Holds UPC objects in a business-object collection and finds them by code, either by a linear
' scan that returns the whole object or through a per-instance code-to-description dictionary
' built on first use.
Option Explicit On
Imports DRALENIA.BPDS
Imports System.Collections.Generic

Public Class UPCs
    Inherits BusinessObjectCollection
    Default Public Shadows Property Item(ByVal index As Integer) As UPC
        Get
            Return CType(MyBase.Item(index), UPC)
        End Get
        Set(ByVal Value As UPC)
            ' Removing then inserting at the same index replaces the entry in place and keeps its
            ' position.
            Me.List.RemoveAt(index)
            Me.List.Insert(index, Value)
        End Set
    End Property

    Public Sub New()
        MyBase.New()
    End Sub
    Public Function GetUPCItem(ByVal UpcCode As String) As UPC
        Dim MyUpc As UPC

        If Me.Count > 0 Then
            ' With duplicate codes the first match wins, and Nothing comes back when none match.
            For Each MyUpc In Me
                If MyUpc.UpcCd = UpcCode Then
                    Return MyUpc
                End If
            Next
            Return Nothing
        Else
            Return Nothing
        End If
    End Function
    Public Function GetDescriptionByUpcCd(ByRef UpcCd As String) As String
        ' Static in an instance method, so each collection keeps its own dictionary, filled once
        ' on the first call; items added later are not in it.
        Static UpcDic As Dictionary(Of String, String)
        If UpcDic Is Nothing Then
            UpcDic = New Dictionary(Of String, String)
            For Each mItem As UPC In Me
                Dim thisUpcCd As String = mItem.UpcCd
                If UpcDic.ContainsKey(thisUpcCd) = False Then
                    UpcDic.Add(thisUpcCd, mItem.UpcDescription)
                End If
            Next
        End If
        If UpcDic.ContainsKey(UpcCd) Then
            Return UpcDic(UpcCd)
        End If
        ' Retries without leading zeros, e.g. "00123" finds "123", and on that hit the caller's
        ' ByRef variable becomes "123".
        If UpcCd.StartsWith("0") Then
            Dim newUpcCd As String = UpcCd.TrimStart(New Char() {"0"c})
            If UpcDic.ContainsKey(newUpcCd) Then
                UpcCd = newUpcCd
                Return UpcDic(UpcCd)
            End If
        End If
        Return "UPC Not Found"
    End Function
End Class
