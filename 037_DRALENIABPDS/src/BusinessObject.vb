' Gives business objects access to their fields and properties by name, and tracks changes against
' the values originally loaded for them. GetValue and SetValue resolve a dotted path one segment
' at a time through reflection, recursing into nested business objects. The change checks, IsNew
' and PrimaryKey walk FieldMappings and FieldValues by the same index, so FieldValues must hold an
' entry for each mapping, in the same order. PropertyHasChanged reads each live value through
' GetValue, while HasChanged uses only the stored NewValue. Copy and Revert both go through
' serialization or SetValue rather than copying fields directly.
Imports System.Xml.Serialization
Imports System.Xml.XPath
Imports System.Reflection

<Serializable()> Public MustInherit Class BusinessObject
    Inherits DRALENIA.BPDS.Base.BusinessObjectBase

    Dim mDeleted As Boolean
    Dim m_fieldValues As DRALENIA.BPDS.DataAccess.FieldValues
    Dim mDBCRC As Long

    Friend Property DBCRC() As Long
        Get
            Return mDBCRC
        End Get
        Set(ByVal Value As Long)
            mDBCRC = Value
        End Set
    End Property

    ''' <summary>
    ''' The getter creates an empty collection on first use, so it never returns Nothing. If the
    ''' setter is given Nothing, the next get replaces it with a fresh empty collection.
    ''' </summary>
    Public Property FieldValues() As DRALENIA.BPDS.DataAccess.FieldValues
        Get
            If m_fieldValues Is Nothing Then
                m_fieldValues = New BPDS.DataAccess.FieldValues
            End If
            Return m_fieldValues
        End Get
        Set(ByVal Value As DRALENIA.BPDS.DataAccess.FieldValues)
            m_fieldValues = Value
        End Set
    End Property

    ''' <summary>
    ''' Walks the base-type chain starting at typeToCheck itself, so a type counts as inheriting
    ''' from itself. The loop stops at a type with no BaseType without testing it, so a checkAgainst
    ''' of Object always gives False.
    ''' </summary>
    Private Function TypeInheritsFrom(ByVal typeToCheck As Type, ByVal checkAgainst As Type) As Boolean
        Dim currentType As Type
        currentType = typeToCheck
        Do While Not (currentType.BaseType Is Nothing)
            If (currentType Is checkAgainst) Then
                Return True
            End If
            currentType = currentType.BaseType
        Loop
        ' we have reached Object with no match
        Return False
    End Function

    ''' <summary>
    ''' Takes a path such as "Address.City". Here pos is 7 and levelName is "Address". If that
    ''' member's type derives from BusinessObjectBase, its current value is read and
    ''' SetValue("City", value) is called on it. The nested object must already exist, because it is
    ''' read and never created.
    ''' </summary>
    Sub SetValue(ByVal fieldName As String, ByVal value As Object)
        Dim this As BusinessObject = Me
        Dim t As Type = this.GetType()
        Dim members() As MemberInfo
        Dim pos As Int32
        Dim levelName As String

        pos = fieldName.IndexOf(".")
        If (pos >= 0) Then
            levelName = fieldName.Substring(0, pos)
        Else
            levelName = fieldName
        End If
        ' IgnoreCase makes the lookup case-insensitive and covers non-public members too. When
        ' more than one member matches, or when the only match is neither a field nor a property,
        ' no branch runs and the call silently does nothing.
        members = t.GetMember(levelName, CType(BindingFlags.Public Or _
            BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.IgnoreCase Or _
            BindingFlags.SetField Or BindingFlags.SetProperty, _
            BindingFlags))
        If members.Length() = 1 Then
            If members(0).MemberType = MemberTypes.Field Then
                Dim bindFieldFlags As BindingFlags = _
                    BindingFlags.NonPublic Or BindingFlags.Instance _
                    Or BindingFlags.Public Or BindingFlags.SetField _
                    Or BindingFlags.IgnoreCase
                Dim fld As System.Reflection.FieldInfo = _
                    t.GetField(levelName, bindFieldFlags)
                Dim objType As Type
                Dim objClass As DRALENIA.BPDS.BusinessObject
                ' If a dotted path names a member that is not a business object, the part after
                ' the dot is ignored and the value is assigned to the first segment itself.
                If (pos >= 0 AndAlso TypeInheritsFrom(fld.FieldType, GetType(DRALENIA.BPDS.Base.BusinessObjectBase))) Then
                    pos = fieldName.IndexOf(".")
                    Dim subFieldName As String = fieldName.Substring(pos + 1)
                    objClass = t.InvokeMember(levelName, BindingFlags.GetField Or BindingFlags.GetProperty Or BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.NonPublic Or BindingFlags.IgnoreCase, Nothing, Me, New Object() {})
                    objType = objClass.GetType()
                    objClass.SetValue(subFieldName, value)
                Else
                    ' The default binder must be able to assign value to the field's type, or
                    ' InvokeMember throws.
                    t.InvokeMember(levelName, bindFieldFlags, Nothing, Me, New Object() {value})
                End If
            ElseIf members(0).MemberType = MemberTypes.Property Then
                Dim bindPropertyFlags As BindingFlags = _
                    BindingFlags.IgnoreCase Or _
                    BindingFlags.Instance Or _
                    BindingFlags.Public Or _
                    BindingFlags.SetProperty Or BindingFlags.NonPublic

                Dim prop As System.Reflection.PropertyInfo = _
                    t.GetProperty(levelName, bindPropertyFlags)
                Dim objType As Type
                Dim objClass As DRALENIA.BPDS.BusinessObject
                If (pos >= 0 AndAlso TypeInheritsFrom(prop.PropertyType, GetType(DRALENIA.BPDS.Base.BusinessObjectBase))) Then
                    pos = fieldName.IndexOf(".")
                    Dim subFieldName As String = fieldName.Substring(pos + 1)
                    objClass = t.InvokeMember(levelName, BindingFlags.GetField Or BindingFlags.GetProperty Or BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.NonPublic Or BindingFlags.IgnoreCase, Nothing, Me, New Object() {})
                    objType = objClass.GetType()
                    objClass.SetValue(subFieldName, value)
                Else
                    t.InvokeMember(levelName, bindPropertyFlags, Nothing, Me, New Object() {value})
                End If
            End If
        ElseIf members.Length() = 0 Then
            ' The message names only the segment that failed, not the full dotted path.
            Throw New Exception("Field/Property not found : " & levelName)
        End If
    End Sub

    ''' <summary>
    ''' Resolves a path the same way SetValue does. Unlike SetValue, it throws when the name matches
    ''' several members or a member that is neither a field nor a property.
    ''' </summary>
    Function GetValue(ByVal fieldName As String) As Object
        Dim value As Object
        Dim t As Type = Me.GetType()
        Dim members() As MemberInfo
        Dim pos As Int32
        Dim levelName As String

        pos = fieldName.IndexOf(".")
        If (pos >= 0) Then
            levelName = fieldName.Substring(0, pos)
        Else
            levelName = fieldName
        End If
        members = t.GetMember(levelName, CType(BindingFlags.Public Or _
            BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.IgnoreCase Or _
            BindingFlags.GetField Or BindingFlags.GetProperty, _
            BindingFlags))
        If members.Length() = 1 Then
            If members(0).MemberType = MemberTypes.Field Then
                Dim bindFieldFlags As BindingFlags = _
                    BindingFlags.NonPublic Or BindingFlags.Instance _
                    Or BindingFlags.Public Or BindingFlags.IgnoreCase _
                    Or BindingFlags.GetField

                Dim fld As System.Reflection.FieldInfo = _
                    t.GetField(levelName, bindFieldFlags)
                If (pos >= 0 AndAlso TypeInheritsFrom(fld.FieldType, GetType(DRALENIA.BPDS.Base.BusinessObjectBase))) Then
                    pos = fieldName.IndexOf(".")
                    Dim subFieldName As String = fieldName.Substring(pos + 1)
                    Dim objClass As DRALENIA.BPDS.BusinessObject = t.InvokeMember(levelName, bindFieldFlags, Nothing, Me, New Object() {})
                    Dim objType As Type = objClass.GetType()
                    value = objClass.GetValue(subFieldName)
                Else
                    value = t.InvokeMember(levelName, bindFieldFlags, Nothing, Me, New Object() {})
                End If
            ElseIf members(0).MemberType = MemberTypes.Property Then
                Dim bindPropertyFlags As BindingFlags = _
                    BindingFlags.IgnoreCase Or _
                    BindingFlags.Instance Or _
                    BindingFlags.Public Or _
                    BindingFlags.GetProperty Or BindingFlags.NonPublic

                Dim prop As System.Reflection.PropertyInfo = _
                    t.GetProperty(levelName, bindPropertyFlags)
                If (pos >= 0 AndAlso TypeInheritsFrom(prop.PropertyType, GetType(DRALENIA.BPDS.Base.BusinessObjectBase))) Then
                    pos = fieldName.IndexOf(".")
                    Dim subFieldName As String = fieldName.Substring(pos + 1)
                    Dim objClass As DRALENIA.BPDS.BusinessObject = t.InvokeMember(levelName, bindPropertyFlags, Nothing, Me, New Object() {})
                    Dim objType As Type = objClass.GetType()
                    value = objClass.GetValue(subFieldName)
                Else
                    ' An empty String array as the argument list is the same as passing no index
                    ' arguments for a non-indexed property.
                    value = t.InvokeMember(levelName, bindPropertyFlags, Nothing, Me, New String() {})
                End If
            Else
                Throw New Exception(fieldName & " specified for mapping is not a field or property of " & Me.GetType().Name)
            End If
        Else
            ' This also runs when more than one member matches, even though the message says "not
            ' found".
            Throw New Exception(fieldName & " specified for mapping of " & Me.GetType().Name & " not found")
        End If
        Return value
    End Function


    ''' <summary>
    ''' An object counts as new when none of the first FieldMappings.Count values has an
    ''' OriginalValue. With zero mappings, the result is True.
    ''' </summary>
    Function IsNew() As Boolean
        Dim f As DRALENIA.BPDS.DataAccess.FieldValue
        Dim upperbound, i As Integer
        Dim result As Boolean = True

        upperbound = Me.FieldMappings.Count
        For i = 0 To upperbound - 1
            f = Me.FieldValues.Item(i)
            If Not f.OriginalValue Is Nothing Then
                result = False
                Exit For
            End If
        Next
        Return result
    End Function

    ''' <summary>
    ''' Compares the stored NewValue with OriginalValue for each mapping. Only default and
    ''' zero-to-null mappings are checked, so changes to key fields or other field types never count
    ''' here.
    ''' </summary>
    Friend Function HasChanged() As Boolean
        Dim upperbound As Integer
        Dim i As Integer
        Dim Value As DRALENIA.BPDS.DataAccess.FieldValue
        Dim changed As Boolean
        Dim m As DRALENIA.BPDS.DataAccess.FieldMapping

        changed = False
        upperbound = Me.FieldMappings.Count
        For i = 0 To (upperbound - 1)
            Value = Me.FieldValues.Item(i)
            m = Me.FieldMappings.Item(i)
            If m.FieldType = DataAccess.FieldMapping.FieldTypeEnum.ftDefault Or m.FieldType = DataAccess.FieldMapping.FieldTypeEnum.ftTranslateZeroToNull Then

                ' For a String property stored in a numeric column, NewValue is converted with
                ' CDec, and a failed conversion gives 0. Decimal.Equals(Object) is True only when
                ' OriginalValue is a boxed Decimal with the same value. For example, NewValue
                ' "12.50" against OriginalValue 12.5D is unchanged, but against Nothing it is
                ' changed.
                If m.PropertyType = "String" And m.DatabaseType = DataAccess.DataType.Numeric Then
                    Dim dblValue As Decimal
                    Try
                        dblValue = CDec(Value.NewValue)
                    Catch ex As Exception
                        dblValue = 0
                    End Try
                    If dblValue.Equals(Value.OriginalValue) = False Then
                        changed = True
                        Exit For
                    End If
                Else
                    ' Object.Equals treats two Nothing values as equal, and treats Nothing against
                    ' a value as different.
                    If Object.Equals(Value.NewValue, Value.OriginalValue) = False Then
                        changed = True
                        Exit For
                    End If
                End If
            End If
        Next
        Return changed
    End Function

    ''' <summary>
    ''' Unlike HasChanged, this compares original values with the live property values through
    ''' PropertyHasChanged, and it returns at the first mapping that differs.
    ''' </summary>
    Function PropertyValuesHaveChanged() As Boolean
        Dim upperbound As Integer
        Dim i As Integer
        Dim Value As DRALENIA.BPDS.DataAccess.FieldValue
        Dim changed As Boolean
        Dim m As DRALENIA.BPDS.DataAccess.FieldMapping

        changed = False
        upperbound = Me.FieldMappings.Count
        For i = 0 To (upperbound - 1)
            Value = Me.FieldValues.Item(i)
            m = Me.FieldMappings.Item(i)
            If PropertyHasChanged(Value, m) Then
                Return True
            End If
        Next
        Return False
    End Function

    ''' <summary>
    ''' Matches the mapping's PropertyName case-insensitively. Only the first matching mapping is
    ''' tested, and a name with no mapping gives False.
    ''' </summary>
    Function PropertyHasChanged(ByVal PropertyName As String) As Boolean
        Dim upperbound As Integer
        Dim i As Integer
        Dim Value As DRALENIA.BPDS.DataAccess.FieldValue
        Dim changed As Boolean
        Dim m As DRALENIA.BPDS.DataAccess.FieldMapping

        changed = False
        upperbound = Me.FieldMappings.Count
        For i = 0 To (upperbound - 1)
            Value = Me.FieldValues.Item(i)
            m = Me.FieldMappings.Item(i)
            If m.PropertyName.ToLower = PropertyName.ToLower Then
                'Property HasChanged
                If PropertyHasChanged(Value, m) Then
                    changed = True
                    Exit For
                Else
                    Exit For
                End If
            End If
        Next
        Return changed
    End Function

    ''' <summary>
    ''' The live value is read through GetValue using the FieldValue's PropertyName, not the
    ''' mapping's. Both values being Nothing falls through to False.
    ''' </summary>
    Friend Function PropertyHasChanged(ByVal Value As DataAccess.FieldValue, ByVal Mapping As DataAccess.FieldMapping) As Boolean

        'Only compare non-primary key fields that are not system fields
        If Mapping.FieldType = DataAccess.FieldMapping.FieldTypeEnum.ftDefault Or Mapping.FieldType = DataAccess.FieldMapping.FieldTypeEnum.ftTranslateZeroToNull Then

            'Zero to null fields are treated same way as default fields except that
            'Zero interger values are considered as nulls.
            If Value.OriginalValue Is Nothing AndAlso Not GetValue(Value.PropertyName) Is Nothing Then
                'If the original value is nothing, and the current (object) value is not nothing, then there has been a change
                If Mapping.FieldType = DataAccess.FieldMapping.FieldTypeEnum.ftTranslateZeroToNull Then
                    ' For a zero-to-null field, a live value of 0 against a missing original
                    ' counts as no change, and any other value counts as changed.
                    If (GetValue(Value.PropertyName) = 0) Then
                        Return False
                    Else
                        Return True
                    End If
                Else
                    ' Each type's default value, such as an empty string, zero or Date.MinValue,
                    ' is treated like the missing original. For example, an Int32 property holding
                    ' 0 with an original of Nothing gives False, while 5 gives True.
                    If Mapping.PropertyType = "String" AndAlso GetValue(Value.PropertyName) = "" Then Return False
                    If Mapping.PropertyType = "Decimal" AndAlso GetValue(Value.PropertyName) = 0D Then Return False
                    If Mapping.PropertyType = "Int32" AndAlso GetValue(Value.PropertyName) = 0 Then Return False
                    If Mapping.PropertyType = "Int64" AndAlso GetValue(Value.PropertyName) = 0L Then Return False
                    If Mapping.PropertyType = "Date" AndAlso GetValue(Value.PropertyName) = Date.MinValue Then Return False

                    Return True
                End If
            ElseIf Not Value.OriginalValue Is Nothing Then
                ' When an original exists, the two values are compared as strings, so a type
                ' difference alone does not count. For example, an Int32 5 against an Int64 5
                ' gives "5" both times and is unchanged. A live value of Nothing counts as
                ' changed.
                If GetValue(Value.PropertyName) Is Nothing OrElse Not String.Equals(Value.OriginalValue.ToString(), GetValue(Value.PropertyName).ToString()) Then
                    Return True
                End If
            End If
        End If
        Return False
    End Function

    ''' <summary>
    ''' The clone is built by writing this object to XML and reading it into a new instance, so only
    ''' what the Translator writes is carried over.
    ''' </summary>
    Function Copy() As DRALENIA.BPDS.BusinessObject
        'Use serialization to create a clone of the object
        Dim strXML As String
        Dim oCopy As DRALENIA.BPDS.BusinessObject
        Dim translator As New DRALENIA.BPDS.DataAccess.Translator

        ' CreateInstance needs a public parameterless constructor, which runs InitObject. It sits
        ' outside the Try, so a constructor failure propagates directly.
        oCopy = System.Activator.CreateInstance(Me.GetType())
        Try
            translator.toXML(Me, strXML)
            translator.fromXML(strXML, oCopy)
        Catch ex As Exception
            Throw ex
        Finally
            If Not translator Is Nothing Then
                translator = Nothing
            End If
        End Try
        Return oCopy
    End Function

    ''' <summary>
    ''' Derived classes can override this again, because it is not marked NotOverridable.
    ''' </summary>
    Protected Overrides Sub InitObject()

    End Sub

    ''' <summary>
    ''' Iterates FieldValues rather than FieldMappings and finds each mapping by property name, not
    ''' by index. Values that have no mapping are skipped. Each property gets its OriginalValue back
    ''' through SetValue, so the same path rules apply.
    ''' </summary>
    Public Sub Revert()
        Dim upperbound As Integer
        Dim i As Integer
        Dim value As DRALENIA.BPDS.DataAccess.FieldValue
        Dim m As DRALENIA.BPDS.DataAccess.FieldMapping

        upperbound = Me.FieldValues.Count
        For i = 0 To (upperbound - 1)
            value = Me.FieldValues.Item(i)
            m = Me.FieldMappings.Item(value.PropertyName)
            If Not (m Is Nothing) Then
                SetValue(m.PropertyName, value.OriginalValue)
            End If
        Next
        Return
    End Sub

    ''' <summary>
    ''' The property lookup omits IgnoreCase, unlike GetValue and SetValue, so fieldName must match
    ''' the property's case exactly. For example, "42" sent to an Int32 property returns the Int32
    ''' 42.
    ''' </summary>
    Function ConverttoPropertyType(ByVal fieldName As String, ByVal value As Object) As Object
        Dim t As Type = Me.GetType()
        Dim prop As System.Reflection.PropertyInfo
        Dim bindFlags As BindingFlags
        bindFlags = BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.NonPublic Or BindingFlags.Instance Or BindingFlags.SetProperty
        prop = t.GetProperty(fieldName, bindFlags)
        Return Convert.ChangeType(value, prop.PropertyType)
    End Function

    ''' <summary>
    ''' Gathers the FieldValue of each mapping flagged IsPrimaryKey, in mapping order. The result is
    ''' an empty collection when no mapping is a key.
    ''' </summary>
    Function PrimaryKey() As DRALENIA.BPDS.DataAccess.FieldValues
        Dim upperbound As Integer
        Dim i As Integer
        Dim Value As DRALENIA.BPDS.DataAccess.FieldValue
        Dim PrimaryKeyValues As New DRALENIA.BPDS.DataAccess.FieldValues
        Dim m As DRALENIA.BPDS.DataAccess.FieldMapping

        upperbound = Me.FieldMappings.Count
        For i = 0 To (upperbound - 1)
            Value = Me.FieldValues.Item(i)
            m = Me.FieldMappings.Item(i)
            If m.IsPrimaryKey Then
                Dim pkey As DRALENIA.BPDS.DataAccess.FieldValue
                pkey = Value
                PrimaryKeyValues.Add(pkey)
            End If
        Next
        Return PrimaryKeyValues
    End Function
End Class

''' <summary>
''' Carries the broken Rules up to BusinessObjectException through its constructor.
''' </summary>
Public Class BusinessManagerException
    Inherits BusinessObjectException

    Public Sub New(ByVal BrokenRules As Rules)
        MyBase.New(BrokenRules)
    End Sub
End Class
