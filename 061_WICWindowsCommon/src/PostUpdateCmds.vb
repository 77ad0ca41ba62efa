''' <summary>
''' Keeps a typed list of PostUpdateCmd objects on top of CollectionBase, whose inner List calls
''' OnValidate before changes, so any other type, or Nothing, is rejected with an ArgumentException;
''' Add returns the new item's index.
''' </summary>
Public Class PostUpdateCmds
    Inherits CollectionBase
    Public Default Property Item(ByVal index As Integer) As PostUpdateCmd
        Get
            Return CType(List(index), PostUpdateCmd)
        End Get
        Set(ByVal Value As PostUpdateCmd)
            List(index) = Value
        End Set
    End Property

    Public Function Add(ByVal value As PostUpdateCmd) As Integer
        Return (List.Add(value))
    End Function

    Public Function Contains(ByVal p As PostUpdateCmd) As Boolean
        Return List.Contains(p)
    End Function

    Public Function IndexOf(ByVal p As PostUpdateCmd) As Integer
        Return List.IndexOf(p)
    End Function

    ''' <summary>
    ''' Doesn't call the base check, so Nothing also fails the TypeOf test and gets this
    ''' ArgumentException.
    ''' </summary>
    Protected Overrides Sub OnValidate(ByVal value As Object)

        If Not TypeOf value Is PostUpdateCmd Then
            Throw New ArgumentException("Must add a PostUpdateCmd")
        End If
    End Sub

End Class
