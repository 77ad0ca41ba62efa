' Wraps a private List(Of T) so that each public operation runs while holding a monitor lock on
' that list. Each call is atomic on its own, but a sequence of calls is not. Index lookups past
' the end return False and give the default value of T instead of throwing.
Imports System.Threading

Namespace WIC.Common
Public Class ThreadSafeList(Of T)

    ''' <summary>
    ''' The list is also the lock object. It is private, so no code outside this class can lock on
    ''' it.
    ''' </summary>
    Private mList As List(Of T) = New List(Of T)

    'NOTE: for Monitors:
    'Monitor.Enter should be called outside of the try!
    'Monitor.Exit should be called inside of a finally!
    'http://msdn.microsoft.com/en-us/library/system.threading.monitor.exit(v=vs.80).aspx

    Public Sub Add(ByVal value As T)
        Monitor.Enter(mList)
        Try
            mList.Add(value)
        Finally
            Monitor.Exit(mList)
        End Try
    End Sub

    Public Sub AddUnique(ByVal value As T)
        ' The check and the add share one lock, so two threads cannot both add the same value.
        Monitor.Enter(mList)
        Try
            If Not mList.Contains(value) Then
                mList.Add(value)
            End If
        Finally
            Monitor.Exit(mList)
        End Try
    End Sub

    Public Function TryRemove(ByVal value As T) As Boolean
        Monitor.Enter(mList)
        Try
            Return mList.Remove(value)
        Finally
            Monitor.Exit(mList)
        End Try
    End Function

    ''' <summary>
    ''' Reading and removing the item happen under one lock, so no other thread can change the list
    ''' between the two steps.
    ''' </summary>
    Public Function TryGetRemove(ByVal index As Integer, ByRef value As T) As Boolean
        Monitor.Enter(mList)
        Try
            If index < mList.Count Then
                value = mList(index)
                If mList.Remove(value) Then
                    Return True
                Else
                    value = Nothing
                    Return False
                End If
            Else
                value = Nothing
                Return False
            End If
        Finally
            Monitor.Exit(mList)
        End Try
    End Function

    ''' <summary>
    ''' An index past the end sets value to the default of T and returns False.
    ''' </summary>
    Public Function TryGet(ByVal index As Integer, ByRef value As T) As Boolean
        Monitor.Enter(mList)
        Try
            If index < mList.Count Then
                value = mList(index)
                Return True
            Else
                value = Nothing
                Return False
            End If
        Finally
            Monitor.Exit(mList)
        End Try
    End Function

    Public Sub Clear()
        Monitor.Enter(mList)
        Try
            mList.Clear()
        Finally
            Monitor.Exit(mList)
        End Try
    End Sub

    Public Function Contains(ByVal value As T) As Boolean
        Monitor.Enter(mList)
        Try
            Return mList.Contains(value)
        Finally
            Monitor.Exit(mList)
        End Try
    End Function

End Class
End Namespace
