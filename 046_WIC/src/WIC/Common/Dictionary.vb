Namespace WIC.Common

''' <summary>
''' class wrapping dictionary with 2 key
''' </summary>
''' <remarks></remarks>
Public Class Dictionary2Key(Of Tkey1, Tkey2, Tvalue)
    Implements IEnumerable(Of Dictionary2Key(Of Tkey1, Tkey2, Tvalue).Key2Value)

    Private dic As New Dictionary(Of Tkey1, Dictionary(Of Tkey2, Tvalue))
    ''' <summary>
    ''' Scratch field reused by every lookup and Add to hold the inner dictionary for key1. After a
    ''' call it only reflects the last key1 looked up.
    ''' </summary>
    Private dic2 As Dictionary(Of Tkey2, Tvalue)

    ''' <summary>
    ''' remove all
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub Clear()
        dic.Clear()
    End Sub

    ''' <summary>
    ''' return true if the item is found by 2 key
    ''' </summary>
    ''' <param name="key1"></param>
    ''' <param name="key2"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function ContainsKey(ByVal key1 As Tkey1, ByVal key2 As Tkey2) As Boolean
        Return dic.TryGetValue(key1, dic2) AndAlso dic2.ContainsKey(key2)
    End Function

    ''' <summary>
    ''' get item
    ''' </summary>
    ''' <param name="key1"></param>
    ''' <param name="key2"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Default Public ReadOnly Property Item(ByVal key1 As Tkey1, ByVal key2 As Tkey2) As Tvalue
        Get
            ' Throws KeyNotFoundException if either key is missing. Use TryGetValue to avoid the
            ' exception.
            Return dic(key1)(key2)
        End Get
    End Property

    ''' <summary>
    ''' add a value
    ''' </summary>
    ''' <param name="key1"></param>
    ''' <param name="key2"></param>
    ''' <param name="value"></param>
    ''' <remarks></remarks>
    Public Sub Add(ByVal key1 As Tkey1, ByVal key2 As Tkey2, ByVal value As Tvalue)

        If dic.TryGetValue(key1, dic2) = True Then
            ' A duplicate (key1, key2) makes Dictionary.Add throw ArgumentException and nothing is
            ' changed.
            dic2.Add(key2, value)
        Else
            ' The inner dictionary is filled before it is registered, so if dic2.Add throws, no
            ' empty inner dictionary is left under key1.
            dic2 = New Dictionary(Of Tkey2, Tvalue)
            dic2.Add(key2, value)
            dic.Add(key1, dic2)
        End If

    End Sub

    ''' <summary>
    ''' get all values
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public ReadOnly Property Values() As ICollection(Of Tvalue)
        Get
            ' Builds a new list on every call. Changes to the returned collection do not reach the
            ' dictionary.
            Dim vals As New List(Of Tvalue)
            For Each key1 As Tkey1 In dic.Keys
                vals.AddRange(dic(key1).Values)
            Next
            Return vals
        End Get
    End Property

    ''' <summary>
    ''' remove by key
    ''' </summary>
    ''' <param name="Key1"></param>
    ''' <param name="Key2"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function Remove(ByVal Key1 As Tkey1, ByVal Key2 As Tkey2) As Boolean

        ' The inner dictionary stays in place even when it becomes empty. Count and ContainsKey
        ' are unaffected because they look only at inner entries.
        If dic.TryGetValue(Key1, dic2) = True Then
            Return dic2.Remove(Key2)
        Else
            Return False
        End If

    End Function

    ''' <summary>
    ''' get count of items
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public ReadOnly Property Count() As Integer
        Get
            ' Walks every key1 on each call. For example, A with 2 entries and B with 3 gives 5.
            Dim ret As Integer = 0
            For Each key1 As Tkey1 In dic.Keys
                ret += dic(key1).Count
            Next
            Return ret
        End Get
    End Property

    ''' <summary>
    ''' try get value by both key
    ''' </summary>
    ''' <param name="key1"></param>
    ''' <param name="key2"></param>
    ''' <param name="value"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function TryGetValue(ByVal key1 As Tkey1, ByVal key2 As Tkey2, ByRef value As Tvalue) As Boolean
        ' When key1 is missing the inner call is skipped, so value keeps whatever the caller
        ' passed in. When key1 exists but key2 does not, value is set to the type's default.
        Return dic.TryGetValue(key1, dic2) AndAlso dic2.TryGetValue(key2, value)
    End Function

    Public Structure Key2Value
        Public key1 As Tkey1
        Public key2 As Tkey2
        Public value As Tvalue
    End Structure

    Public Function GetEnumerator() As System.Collections.Generic.IEnumerator(Of Key2Value) Implements System.Collections.Generic.IEnumerable(Of Key2Value).GetEnumerator
        ' Enumeration works over a snapshot list, so Add or Remove during a For Each does not
        ' throw, but such changes are not seen by that loop.
        Dim ret As New List(Of Key2Value)
        For Each key1 As Tkey1 In dic.Keys
            For Each pair As KeyValuePair(Of Tkey2, Tvalue) In dic(key1)
                Dim t As Key2Value
                t.key1 = key1
                t.key2 = pair.Key
                t.value = pair.Value
                ret.Add(t)
            Next
        Next

        Return ret.GetEnumerator
    End Function

    ''' <summary>
    ''' Both non-generic forms return the same snapshot enumerator as the generic GetEnumerator.
    ''' </summary>
    Public Function GetEnumerator1() As IEnumerator
        Return Me.GetEnumerator()
    End Function

    Private Function GetEnumerator2() As IEnumerator Implements IEnumerable.GetEnumerator
        Return Me.GetEnumerator1()
    End Function
End Class

''' <summary>
''' class wrapping dictionary with 3 key
''' </summary>
''' <remarks></remarks>
Public Class Dictionary3Key(Of Tkey1, Tkey2, Tkey3, Tvalue)
    Implements IEnumerable(Of Dictionary3Key(Of Tkey1, Tkey2, Tkey3, Tvalue).Key3Value)

    Private dic As New Dictionary(Of Tkey1, Dictionary2Key(Of Tkey2, Tkey3, Tvalue))
    Private dic2 As Dictionary2Key(Of Tkey2, Tkey3, Tvalue)

    ''' <summary>
    ''' remove all
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub Clear()
        dic.Clear()
    End Sub

    ''' <summary>
    ''' return true if found the value by 3 key
    ''' </summary>
    ''' <param name="key1"></param>
    ''' <param name="key2"></param>
    ''' <param name="key3"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function ContainsKey(ByVal key1 As Tkey1, ByVal key2 As Tkey2, ByVal key3 As Tkey3) As Boolean
        Return dic.TryGetValue(key1, dic2) AndAlso dic2.ContainsKey(key2, key3)
    End Function

    ''' <summary>
    ''' the item by 3 keys
    ''' </summary>
    ''' <param name="key1"></param>
    ''' <param name="key2"></param>
    ''' <param name="key3"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Default Public ReadOnly Property Item(ByVal key1 As Tkey1, ByVal key2 As Tkey2, ByVal key3 As Tkey3) As Tvalue
        Get
            Return dic(key1)(key2, key3)
        End Get
    End Property

    ''' <summary>
    ''' add a value
    ''' </summary>
    ''' <param name="key1"></param>
    ''' <param name="key2"></param>
    ''' <param name="key3"></param>
    ''' <param name="value"></param>
    ''' <remarks></remarks>
    Public Sub Add(ByVal key1 As Tkey1, ByVal key2 As Tkey2, ByVal key3 As Tkey3, ByVal value As Tvalue)

        If dic.TryGetValue(key1, dic2) = True Then
            ' A duplicate (key1, key2, key3) throws ArgumentException from the inner table.
            dic2.Add(key2, key3, value)
        Else
            ' The inner table is filled before it is registered under key1, as in
            ' Dictionary2Key.Add.
            dic2 = New Dictionary2Key(Of Tkey2, Tkey3, Tvalue)
            dic2.Add(key2, key3, value)
            dic.Add(key1, dic2)
        End If

    End Sub

    ''' <summary>
    ''' get all stored values
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public ReadOnly Property Values() As ICollection(Of Tvalue)
        Get
            Dim vals As New List(Of Tvalue)
            For Each key1 As Tkey1 In dic.Keys
                vals.AddRange(dic(key1).Values)
            Next
            Return vals
        End Get
    End Property

    ''' <summary>
    ''' remove a value by 3 key
    ''' </summary>
    ''' <param name="Key1"></param>
    ''' <param name="Key2"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function Remove(ByVal Key1 As Tkey1, ByVal Key2 As Tkey2, ByVal key3 As Tkey3) As Boolean

        ' An emptied inner table for Key1 stays registered.
        If dic.TryGetValue(Key1, dic2) = True Then
            Return dic2.Remove(Key2, key3)
        Else
            Return False
        End If

    End Function

    ''' <summary>
    ''' the count of all items
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public ReadOnly Property Count() As Integer
        Get
            ' Each inner Count loops over its own keys as well, so this walks two levels.
            Dim ret As Integer = 0
            For Each key1 As Tkey1 In dic.Keys
                ret += dic(key1).Count
            Next
            Return ret
        End Get
    End Property

    ''' <summary>
    ''' try get a value
    ''' </summary>
    ''' <param name="key1"></param>
    ''' <param name="key2"></param>
    ''' <param name="key3"></param>
    ''' <param name="value"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function TryGetValue(ByVal key1 As Tkey1, ByVal key2 As Tkey2, ByVal key3 As Tkey3, ByRef value As Tvalue) As Boolean
        ' When key1 is missing the inner call is skipped, so value keeps the caller's value.
        Return dic.TryGetValue(key1, dic2) AndAlso dic2.TryGetValue(key2, key3, value)
    End Function

    Public Structure Key3Value
        Public key1 As Tkey1
        Public key2 As Tkey2
        Public key3 As Tkey3
        Public value As Tvalue
    End Structure

    Public Function GetEnumerator() As System.Collections.Generic.IEnumerator(Of Key3Value) Implements System.Collections.Generic.IEnumerable(Of Key3Value).GetEnumerator
        Dim ret As New List(Of Key3Value)
        For Each key1 As Tkey1 In dic.Keys
            ' Each inner table builds its own snapshot list, so the whole content is copied before
            ' the loop ends.
            For Each pair As Dictionary2Key(Of Tkey2, Tkey3, Tvalue).Key2Value In dic(key1)
                Dim t As Key3Value
                t.key1 = key1
                t.key2 = pair.key1
                t.key3 = pair.key2
                t.value = pair.value
                ret.Add(t)
            Next
        Next

        Return ret.GetEnumerator
    End Function

    Public Function GetEnumerator1() As IEnumerator
        Return Me.GetEnumerator()
    End Function

    Private Function GetEnumerator2() As IEnumerator Implements IEnumerable.GetEnumerator
        Return Me.GetEnumerator1()
    End Function
End Class

''' <summary>
''' class wrapping dictionary with 2 key , values are list
''' </summary>
''' <remarks></remarks>
Public Class DictionaryList2Key(Of Tkey1, Tkey2, Tvalue)
    Implements IEnumerable(Of DictionaryList2Key(Of Tkey1, Tkey2, Tvalue).Key2Value)

    ''' <summary>
    ''' Each (key1, key2) holds a list, so equal values may be stored more than once, kept in
    ''' insertion order.
    ''' </summary>
    Private dic As New Dictionary(Of Tkey1, Dictionary(Of Tkey2, List(Of Tvalue)))
    Private dic2 As Dictionary(Of Tkey2, List(Of Tvalue))

    ''' <summary>
    ''' remove all 
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub Clear()
        dic.Clear()
    End Sub

    ''' <summary>
    ''' return true if the item is found under the key
    ''' </summary>
    ''' <param name="key1"></param>
    ''' <param name="key2"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function ContainsKey(ByVal key1 As Tkey1, ByVal key2 As Tkey2) As Boolean
        Return dic.TryGetValue(key1, dic2) AndAlso dic2.ContainsKey(key2)
    End Function

    ''' <summary>
    ''' get the item list for a given key
    ''' </summary>
    ''' <param name="key1"></param>
    ''' <param name="key2"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Default Public ReadOnly Property Item(ByVal key1 As Tkey1, ByVal key2 As Tkey2) As List(Of Tvalue)
        Get
            ' Returns the live stored list and throws KeyNotFoundException when either key is
            ' missing.
            Return dic(key1)(key2)
        End Get
    End Property

    ''' <summary>
    ''' get the first item from the list for the given key
    ''' </summary>
    ''' <param name="key1"></param>
    ''' <param name="key2"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public ReadOnly Property FirstItem(ByVal key1 As Tkey1, ByVal key2 As Tkey2) As Tvalue
        Get
            ' Add always creates a list with one value and Remove(value) drops emptied keys, so
            ' the list is non-empty unless a caller cleared it through Item or GetList.
            Return dic(key1)(key2)(0)
        End Get
    End Property

    ''' <summary>
    ''' add a value to the list
    ''' </summary>
    ''' <param name="key1"></param>
    ''' <param name="key2"></param>
    ''' <param name="value"></param>
    ''' <remarks></remarks>
    Public Sub Add(ByVal key1 As Tkey1, ByVal key2 As Tkey2, ByVal value As Tvalue)

        If dic.TryGetValue(key1, dic2) = True Then
            If dic2.ContainsKey(key2) = True Then
                dic2.Item(key2).Add(value)
                Return 'key2 already exist, so add to list and exit
            End If
        Else
            dic2 = New Dictionary(Of Tkey2, List(Of Tvalue))
            dic.Add(key1, dic2)
        End If
        'add key2
        Dim l As New List(Of Tvalue)
        l.Add(value)
        ' A new key2 always starts with a one-element list.
        dic2.Add(key2, l)

    End Sub

    ''' <summary>
    ''' gets all values
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public ReadOnly Property Values() As ICollection(Of Tvalue)
        Get
            Dim vals As New List(Of Tvalue)
            For Each key1 As Tkey1 In dic.Keys
                For Each l As List(Of Tvalue) In dic(key1).Values
                    vals.AddRange(l)
                Next
            Next
            Return vals
        End Get
    End Property

    ''' <summary>
    ''' remove by key
    ''' </summary>
    ''' <param name="Key1"></param>
    ''' <param name="Key2"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function Remove(ByVal Key1 As Tkey1, ByVal Key2 As Tkey2) As Boolean

        If dic.TryGetValue(Key1, dic2) = True Then
            ' Removes the whole list for key2, not a single value.
            Return dic2.Remove(Key2)
        Else
            Return False
        End If

    End Function

    ''' <summary>
    ''' remove by both keys and the value given
    ''' </summary>
    ''' <param name="Key1"></param>
    ''' <param name="Key2"></param>
    ''' <param name="value"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function Remove(ByVal Key1 As Tkey1, ByVal Key2 As Tkey2, ByVal value As Tvalue) As Boolean
        If dic.TryGetValue(Key1, dic2) = True Then
            Dim l As List(Of Tvalue) = Nothing
            If dic2.TryGetValue(Key2, l) = True Then
                ' List.Remove takes out only the first equal element, so removing 5 from [5, 5]
                ' leaves [5].
                Dim ret As Boolean = l.Remove(value)
                ' Drops key2 once its list is empty so ContainsKey turns False. The inner
                ' dictionary for key1 stays registered even when it becomes empty.
                If l.Count = 0 Then dic2.Remove(Key2)
                Return ret
            End If
        End If

        Return False
    End Function

    ''' <summary>
    ''' get number of all items
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public ReadOnly Property Count() As Integer
        Get
            ' Counts (key1, key2) pairs, not stored values. For example, A/x holding 3 values and
            ' A/y holding 1 gives 2, while Values returns 4 items.
            Dim ret As Integer = 0
            For Each key1 As Tkey1 In dic.Keys
                ret += dic(key1).Count
            Next
            Return ret
        End Get
    End Property

    Public Structure Key2Value
        Public key1 As Tkey1
        Public key2 As Tkey2
        Public value As Tvalue
    End Structure

    ''' <summary>
    ''' Yields one item per stored value, so a key2 with 3 values produces 3 items with the same
    ''' keys. t is a structure, so each ret.Add stores a copy and reusing t is fine.
    ''' </summary>
    Public Function GetEnumerator() As System.Collections.Generic.IEnumerator(Of Key2Value) Implements System.Collections.Generic.IEnumerable(Of Key2Value).GetEnumerator
        Dim ret As New List(Of Key2Value)
        For Each key1 As Tkey1 In dic.Keys
            For Each pair As KeyValuePair(Of Tkey2, List(Of Tvalue)) In dic(key1)
                Dim t As Key2Value
                t.key1 = key1
                t.key2 = pair.Key

                For Each v As Tvalue In pair.Value
                    t.value = v
                    ret.Add(t)
                Next
            Next
        Next

        Return ret.GetEnumerator
    End Function

    Public Function GetEnumerator1() As IEnumerator
        Return Me.GetEnumerator()
    End Function

    Private Function GetEnumerator2() As IEnumerator Implements IEnumerable.GetEnumerator
        Return Me.GetEnumerator1()
    End Function

    ''' <summary>
    ''' value is left untouched when either key is missing. An empty list throws
    ''' ArgumentOutOfRangeException, which can only happen if a caller emptied it through Item or
    ''' GetList.
    ''' </summary>
    Public Function TryGetFirstValue(ByVal key1 As Tkey1, ByVal key2 As Tkey2, ByRef value As Tvalue) As Boolean
        If dic.TryGetValue(key1, dic2) AndAlso dic2.ContainsKey(key2) Then
            value = dic2(key2)(0)
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' On a hit this returns the stored list itself, so changes to it change the dictionary. On a
    ''' miss the new empty list is not stored, so adding to it changes nothing.
    ''' </summary>
    Public Function GetList(ByVal key1 As Tkey1, ByVal key2 As Tkey2) As List(Of Tvalue)
        If dic.TryGetValue(key1, dic2) AndAlso dic2.ContainsKey(key2) Then
            Return dic2(key2)
        Else
            Return New List(Of Tvalue)
        End If
    End Function
End Class

End Namespace
