' Wraps a dsGrantee dataset and computes the next grantee ID from its Grantee table.
Imports WIC.Common


Public Class Grantee
    Inherits BusinessManagerBase

    Private ds As dsGrantee

    Public Property DataSet() As dsGrantee
        Get
            Return ds
        End Get
        Set(ByVal value As dsGrantee)
            ds = value
        End Set
    End Property

    Public Sub New(ByVal Grantee As dsGrantee)
        MyBase.New()
        ds = Grantee
    End Sub

    Public Function GetNextGranteeID() As Integer

        Dim dvGrant As DataView = ds.Grantee.DefaultView
        If dvGrant.Count > 0 Then
            ' Sorting descending puts the highest ID first, so IDs 3, 7, 5 yield 8; an empty table
            ' yields 1.
            dvGrant.Sort = "GranteeID desc"
            Return CInt(dvGrant(0).Item("GranteeID")) + 1
        Else
            Return 1
        End If

    End Function

End Class
