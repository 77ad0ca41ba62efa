' Removes from a collection, read through a named property of the engine, every business object
' that the engine's hash table maps to the given hash.
Imports DRALENIA.BPDS

Namespace WIC.Common
Public NotInheritable Class DifferenceEngine

    ''' <summary>
    ''' Does nothing if Engine is Nothing or no public property matches PropertyName (ignoring
    ''' case).
    ''' </summary>
    Public Shared Sub Delete(ByVal Engine As IDifferenceEngine, ByVal PropertyName As String, ByVal Hash As String)
        If Engine IsNot Nothing Then
            Dim p As Reflection.PropertyInfo = Engine.GetType().GetProperty(PropertyName, Reflection.BindingFlags.Static Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.IgnoreCase Or Reflection.BindingFlags.SetProperty)
            If p IsNot Nothing Then
                Dim l As Dictionary(Of DRALENIA.BPDS.BusinessObject, String) = Engine.GetHashes()
                Dim r As New List(Of DRALENIA.BPDS.BusinessObject)
                Dim i As Integer
                ' Keys and Values are read at the same index, so each matching hash is paired with
                ' its own object.
                For i = 0 To l.Count - 1
                    If l.Values(i) = Hash Then r.Add(l.Keys(i))
                Next
                Dim c As DRALENIA.BPDS.BusinessObjectCollection = p.GetValue(Engine, Nothing)
                ' If the property returns Nothing, nothing is removed.
                If c IsNot Nothing AndAlso r IsNot Nothing Then
                    For Each o As DRALENIA.BPDS.BusinessObject In r
                        If c.Contains(o) Then c.Remove(o)
                    Next
                End If
            End If
        End If
    End Sub

End Class
End Namespace
