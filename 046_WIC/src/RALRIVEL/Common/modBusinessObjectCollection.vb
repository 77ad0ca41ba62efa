' Tests business-object collections for changes and copies them. The one-argument HasChanged
' checks each item against its own original values. The two-argument HasChanged compares two
' collections as multisets of content hashes from modBusinessObject.ComputeHash, so item order
' does not matter. Property lists are taken from the first item and reused for the rest, which
' assumes all items share one type.
Imports DRALENIA.BPDS

Namespace WIC.Common

	Public Module modBusinessObjectCollection

		Public Function HasChanged(ByVal aBusinessCollection As BusinessObjectCollection, Optional ByVal IncludeAuditProperties As Boolean = False) As Boolean

			Dim aProperties As System.Reflection.PropertyInfo() = Nothing
			For index As Integer = 0 To aBusinessCollection.Count - 1
				Dim aBusinessObject As BusinessObject = aBusinessCollection.Item(index)
				If (aProperties Is Nothing) Then aProperties = EnumerateFieldMappings(aBusinessObject, IncludeAuditProperties)
				' Stops at the first item that reports a change.
				If (modBusinessObject.HasChanged(aBusinessObject, aProperties) = True) Then Return True
			Next

			Return False

		End Function

		Public Function HasChanged(ByVal oldCollection As BusinessObjectCollection, ByVal newCollection As BusinessObjectCollection, Optional ByVal IncludeAuditProperties As Boolean = False) As Boolean

			If (oldCollection Is newCollection) Then
				' The same instance, or both Nothing, can only differ from its own original
				' values, so it falls back to the per-item check.
				Return (oldCollection IsNot Nothing) AndAlso HasChanged(oldCollection, IncludeAuditProperties)
			ElseIf (oldCollection Is Nothing) AndAlso (newCollection IsNot Nothing) Then
				Return True
			ElseIf (oldCollection IsNot Nothing) AndAlso (newCollection Is Nothing) Then
				Return True
			ElseIf (oldCollection.Count <> newCollection.Count) Then
				Return True
			Else

				Dim oldHashSet As New System.Collections.Generic.Dictionary(Of String, Integer)
				Dim newHashSet As New System.Collections.Generic.Dictionary(Of String, Integer)

				Dim aPropertySet As System.Reflection.PropertyInfo() = Nothing
				For index1 As Integer = 0 To oldCollection.Count - 1
					Dim aBusinessObject As BusinessObject = oldCollection(index1)
					' Here the comparison uses every scalar settable property, not only
					' field-mapped ones, and the list built from the first old item is also used
					' for the new collection.
					If (aPropertySet Is Nothing) Then aPropertySet = EnumerateProperties(aBusinessObject, IncludeAuditProperties)
					Dim oldHashKey As String = ComputeHash(aBusinessObject, aPropertySet)
					If (Not oldHashSet.ContainsKey(oldHashKey)) Then
						oldHashSet.Add(oldHashKey, 1)
					Else
						oldHashSet.Item(oldHashKey) = oldHashSet.Item(oldHashKey) + 1
					End If
				Next

				For index2 As Integer = 0 To newCollection.Count - 1
					Dim aBusinessObject As BusinessObject = newCollection(index2)
					If (aPropertySet Is Nothing) Then aPropertySet = EnumerateProperties(aBusinessObject, IncludeAuditProperties)
					Dim newHashKey As String = ComputeHash(aBusinessObject, aPropertySet)
					If (Not newHashSet.ContainsKey(newHashKey)) Then
						newHashSet.Add(newHashKey, 1)
					Else
						newHashSet.Item(newHashKey) = newHashSet.Item(newHashKey) + 1
					End If
				Next

				' The counts are already equal, so checking every new hash against the old tally
				' is enough. For example, old hashes {A, A, B} against new {A, B, B} give A counts
				' of 2 and 1, which returns True.
				For index3 As Integer = 0 To newHashSet.Count - 1
					Dim aHashKey As String = newHashSet.Keys(index3)

					If (Not oldHashSet.ContainsKey(aHashKey)) Then
						Return True
					ElseIf (oldHashSet.Item(aHashKey) <> newHashSet.Item(aHashKey)) Then
						Return True
					End If

				Next

			End If

			Return False

		End Function

		Public Function Copy(ByVal oldCollection As BusinessObjectCollection) As BusinessObjectCollection

			Dim newCollection As BusinessObjectCollection = Nothing
			If (oldCollection IsNot Nothing) Then
				' Creates the same runtime collection type, which needs a public parameterless
				' constructor, then adds each item's own Copy. A Nothing input returns Nothing.
				newCollection = Activator.CreateInstance(oldCollection.GetType)
				For index1 As Integer = 0 To oldCollection.Count - 1
					newCollection.Add(oldCollection(index1).Copy)
				Next
			End If
			Return newCollection

		End Function

	End Module

End Namespace
