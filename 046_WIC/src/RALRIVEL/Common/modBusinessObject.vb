' Computes content hashes of business objects from their scalar, publicly settable properties and
' detects whether an object's current values differ from its stored original values.
' EnumerateProperties picks the properties and EnumerateFieldMappings narrows them to those named
' in FieldMappings. ComputeHash serializes the chosen values and hashes them with SHA-512, and
' HasChanged compares each mapped value with its OriginalValue. Callers can pass a property array
' they already have, so the reflection work is done once for many objects of the same type.
Imports DRALENIA.BPDS

Namespace WIC.Common

	Public Module modBusinessObject

		Public Function ComputeHash(ByVal aBusinessObject As BusinessObject, Optional ByVal Properties As System.Reflection.PropertyInfo() = Nothing) As String

			Using aStream As New System.IO.MemoryStream
				If (aBusinessObject IsNot Nothing) Then

					' With no property list given, the default is every scalar settable property
					' except audit ones, which is broader than the field-mapped list HasChanged
					' uses by default.
					If (Properties Is Nothing) Then
						Properties = EnumerateProperties(aBusinessObject)
					End If

					If (Properties IsNot Nothing) AndAlso (Properties.Count > 0) Then
						Using aWriter As New System.IO.BinaryWriter(aStream, System.Text.Encoding.Unicode)
							For index As Integer = 0 To Properties.Count - 1
								Dim aProperty As System.Reflection.PropertyInfo = Properties(index)
								Dim oValue As Object = aProperty.GetValue(aBusinessObject, Nothing)

								' Null values are skipped and write no bytes, so an object whose
								' properties are A=Nothing, B="x" hashes the same as one whose
								' properties are A="x", B=Nothing.
								If (oValue IsNot Nothing) Then
									aWriter.Write(oValue)
								End If
							Next
							aWriter.Flush()
							' The writer leaves the position at the end of the stream, so it must
							' be rewound or the hash would read zero bytes.
							aStream.Seek(0, System.IO.SeekOrigin.Begin)
							Return System.Convert.ToBase64String(Cryptography.Cryptography.ComputeHash(aStream, Cryptography.Cryptography.HashEngine.SHA512Managed))
						End Using
					End If
				End If
				' Reached for a Nothing object or an empty property list; it hashes the empty
				' stream, so every such object gets the same hash.
				Return System.Convert.ToBase64String(Cryptography.Cryptography.ComputeHash(aStream, Cryptography.Cryptography.HashEngine.SHA512Managed))
			End Using

		End Function

		Public Function EnumerateProperties(ByVal aBusinessObject As BusinessObject, Optional ByVal IncludeAuditProperties As Boolean = False) As System.Reflection.PropertyInfo()
			If (aBusinessObject IsNot Nothing) Then
				' A property is kept only if it appears in both the getter and setter queries, is
				' of a scalar type, and has a public set method.
				Dim aGetters As System.Reflection.PropertyInfo() = aBusinessObject.GetType.GetProperties(System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.GetProperty)
				Dim aSetters As System.Reflection.PropertyInfo() = aBusinessObject.GetType.GetProperties(System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.SetProperty)
				Dim aPropertySet As New System.Collections.Generic.Dictionary(Of String, System.Reflection.PropertyInfo)
				Dim aSetterSet As New System.Collections.Generic.List(Of String)

				If (aGetters IsNot Nothing) Then
					For index1 As Integer = 0 To aGetters.Count - 1
						If (ObjectTranslator.IsScalarType(aGetters(index1).PropertyType) = True) Then
							' Add throws if reflection returns two properties with the same name.
							aPropertySet.Add(aGetters(index1).Name, aGetters(index1))
						End If
					Next
				End If

				If (aSetters IsNot Nothing) Then
					For index2 As Integer = 0 To aSetters.Count - 1
						If (ObjectTranslator.IsScalarType(aSetters(index2).PropertyType) = True) AndAlso (aSetters(index2).GetSetMethod() IsNot Nothing) Then
							aSetterSet.Add(aSetters(index2).Name)
						End If
					Next
				End If

				' Walks backwards so that removing a key does not move a key that has not been
				' checked yet into an index already passed.
				For index As Integer = aPropertySet.Keys.Count - 1 To 0 Step -1
					If (aSetterSet.Contains(aPropertySet.Keys(index)) = False) Then
						aPropertySet.Remove(aPropertySet.Keys(index))
					End If
				Next

				If (IncludeAuditProperties = False) Then
					For index As Integer = aPropertySet.Keys.Count - 1 To 0 Step -1
						Dim aKey As String = aPropertySet.Keys(index).ToLower
						' The prefix test is case-insensitive, so CreatedBy and ModifyDate are
						' dropped but ModifiedOn is kept, because "modifiedon" does not start with
						' "modify".
						If aKey.StartsWith("create") OrElse aKey.StartsWith("modify") Then aPropertySet.Remove(aPropertySet.Keys(index))
					Next
				End If

				Return aPropertySet.Values.ToArray
			End If
			Return Nothing
		End Function

		Public Function EnumerateFieldMappings(ByVal aBusinessObject As BusinessObject, Optional ByVal IncludeAuditProperties As Boolean = False) As System.Reflection.PropertyInfo()
			If (aBusinessObject IsNot Nothing) Then
				Dim aProperties As New System.Collections.Generic.List(Of System.Reflection.PropertyInfo)
				aProperties.AddRange(EnumerateProperties(aBusinessObject, IncludeAuditProperties))

				Dim aFieldMap As New System.Collections.Generic.List(Of String)
				If (aBusinessObject.FieldMappings IsNot Nothing) Then
					For index As Integer = 0 To aBusinessObject.FieldMappings.Count - 1
						' Mapping names are lowercased and de-duplicated, so the match against
						' property names ignores case.
						Dim oKey As String = aBusinessObject.FieldMappings.Item(index).PropertyName.ToLower
						If (Not aFieldMap.Contains(oKey)) Then
							aFieldMap.Add(oKey)
						End If
					Next
				End If

				If (aProperties IsNot Nothing) Then
					For index As Integer = aProperties.Count - 1 To 0 Step -1
						If (Not aFieldMap.Contains(aProperties(index).Name.ToLower)) Then aProperties.RemoveAt(index)
					Next
				End If

				' Returns Nothing rather than an empty array when no property is mapped, so
				' callers must handle Nothing.
				If (aProperties.Count > 0) Then
					Return aProperties.ToArray
				End If
			End If
			Return Nothing
		End Function

		Public Function HasChanged(ByVal aBusinessObject As BusinessObject, Optional ByVal Properties As System.Reflection.PropertyInfo() = Nothing) As Boolean

			If (aBusinessObject IsNot Nothing) Then
				If (Properties Is Nothing) Then
					' The default list comes from EnumerateFieldMappings, which excludes audit
					' properties.
					Properties = EnumerateFieldMappings(aBusinessObject)
				End If

				If (Properties IsNot Nothing) AndAlso (Properties.Count > 0) Then

					Dim aFieldMap As New System.Collections.Generic.List(Of String)
					If (aBusinessObject.FieldMappings IsNot Nothing) Then
						For index As Integer = 0 To aBusinessObject.FieldMappings.Count - 1
							Dim oKey As String = aBusinessObject.FieldMappings.Item(index).PropertyName.ToLower
							If (Not aFieldMap.Contains(oKey)) Then
								aFieldMap.Add(oKey)
							End If
						Next
					End If

					For index As Integer = 0 To Properties.Count - 1
						Dim aProperty As System.Reflection.PropertyInfo = Properties(index)
						' The position in the de-duplicated mapping list is used as the index into
						' FieldValues, so this requires FieldValues to be in the same order as the
						' distinct FieldMappings.
						Dim valueIndex = aFieldMap.IndexOf(aProperty.Name.ToLower)
						If valueIndex >= 0 Then
							Dim aNewValue As Object = aProperty.GetValue(aBusinessObject, Nothing)
							Dim aOldValue As Object = aBusinessObject.FieldValues.Item(valueIndex).OriginalValue

							Try
								' Converts the stored original to the property's type; for example
								' a string "5" for an Integer property becomes 5 and then compares
								' equal to a current value of 5. If the conversion throws, the
								' original keeps its stored type and usually counts as a change
								' further down.
								aOldValue = Convert.ChangeType(aOldValue, aProperty.PropertyType)
							Catch ex As Exception
							End Try

							If (aOldValue Is Nothing) AndAlso (aNewValue Is Nothing) Then
								' Both values are empty: unchanged.
							ElseIf (aOldValue Is Nothing) AndAlso (aNewValue IsNot Nothing) Then
								Return True
							ElseIf (aOldValue IsNot Nothing) AndAlso (aNewValue Is Nothing) Then
								Return True
							ElseIf (aOldValue.GetType.Equals(aNewValue.GetType)) Then
								' Byte arrays are compared by their SHA-512 hashes, because
								' comparing the arrays themselves would not compare their
								' contents.
								If (aProperty.PropertyType.Equals(GetType(Byte()))) Then
									Dim aOldHash As String = System.Convert.ToBase64String(Cryptography.Cryptography.ComputeHash(aOldValue, Cryptography.Cryptography.HashEngine.SHA512Managed))
									Dim aNewHash As String = System.Convert.ToBase64String(Cryptography.Cryptography.ComputeHash(aNewValue, Cryptography.Cryptography.HashEngine.SHA512Managed))
									If (aOldHash <> aNewHash) Then Return True
								ElseIf (aOldValue <> aNewValue) Then
									Return True
								End If
							Else
								Return True
							End If
						End If
					Next
				End If
			End If

			Return False

		End Function

		''' <summary>
		''' Looks up the name without regard to case and returns the first match. Nothing means
		''' either no match or a stored Nothing.
		''' </summary>
		Public Function OriginalValue(ByVal aBusinessObject As BusinessObject, ByVal PropertyName As String) As Object
			If (aBusinessObject IsNot Nothing) AndAlso (aBusinessObject.FieldValues IsNot Nothing) Then
				For index As Integer = 0 To aBusinessObject.FieldValues.Count - 1
					If (aBusinessObject.FieldValues.Item(index).PropertyName.ToLower = PropertyName.ToLower) Then
						Return aBusinessObject.FieldValues.Item(index).OriginalValue
					End If
				Next
			End If
			Return Nothing
		End Function

	End Module

End Namespace
