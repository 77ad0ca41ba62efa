Namespace WIC.Common
Public Module modExtensions
    ''' <summary>returns mm/dd/yyyy</summary>
    <System.Runtime.CompilerServices.Extension()> Public Function ToStringCVS(ByVal dt As DateTime) As String
        ' A "/" in a custom format is replaced by the culture's date separator; the invariant culture keeps "/".
        Return dt.ToString("MM/dd/yyyy", System.Globalization.CultureInfo.InvariantCulture)
    End Function
    <System.Runtime.CompilerServices.Extension()> Public Function FloorCent(ByVal d As Decimal) As Decimal
        ' Rounds toward negative infinity at two decimals: 1.239 gives 1.23 and -1.231 gives
        ' -1.24.
        Return Math.Floor(d * 100) / 100
    End Function
    Public Sub AddToTotal(ByVal d As Dictionary(Of String, Decimal), ByVal Key As String, ByVal value As Decimal)
        ' The first value for a key starts its total; later values are added to it.
        If Not d.ContainsKey(Key) Then
            d.Add(Key, value)
        Else
            d(Key) += value
        End If
    End Sub
    Public Function GetSafeDecimalValue(ByVal sValue As String) As Decimal
        ' Use TryParse to get a valid decimal value from any value type.
        Dim dblValue As Decimal = 0
        ' Parses with the current culture. Null, empty or invalid text gives 0, the same as a real
        ' zero.
        If Decimal.TryParse(sValue, dblValue) Then
            Return dblValue
        Else
            Return 0
        End If
    End Function


    ''' <summary>This f is created because Business Objects in BPDS framework is built with many bug.
    ''' This function reverts all fields in the bo to ihe orignal value and also repair the raw value of some field types (such as date time).
    ''' It will not affect the original values.
    ''' </summary>
    <System.Runtime.CompilerServices.Extension()> _
    Public Sub RevertFixed(ByVal bo As DRALENIA.BPDS.BusinessObject)
        Dim i, total As Integer
        Dim fm As DRALENIA.BPDS.DataAccess.FieldMapping
        Dim cf As DRALENIA.BPDS.DataAccess.FieldValue

        total = bo.FieldValues.Count
        For i = 0 To total - 1
            cf = bo.FieldValues(i)
            ' The mapping is found by the value's property name; values without a mapping are
            ' skipped.
            fm = bo.FieldMappings.Item(cf.PropertyName)
            If Not (fm Is Nothing) Then
                SetValueFixed(bo, fm.PropertyName, cf.OriginalValue)
            End If
        Next
    End Sub

    ''' <summary>This function is helpful when the userCode change any value directly on PropertyName (date time, nested object)
    ''' </summary>
    ''' <param name="fieldName">It can be the fieldName or the nested object name + "." + object's fieldName</param>
    ''' <remarks></remarks>
    <System.Runtime.CompilerServices.Extension()> _
    Public Sub SetValueFixed(ByVal bo As DRALENIA.BPDS.BusinessObject, ByVal fieldName As String, ByVal value As Object)
        Dim type As Type
        type = bo.GetType()
        Dim propName As String

        Dim pos As Integer
        ' Only the part before the first dot names the member on this object.
        pos = fieldName.IndexOf(".")
        If pos >= 0 Then
            propName = fieldName.Substring(0, pos)
        Else
            propName = fieldName
        End If

        Dim members() As System.Reflection.MemberInfo = type.GetMember(propName, Reflection.BindingFlags.Public Or Reflection.BindingFlags.IgnoreCase Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.SetProperty Or Reflection.BindingFlags.SetField)
        ' If several members match, for example names that differ only in case, nothing is set and
        ' no error is raised.
        If members.Length = 1 Then
            If members(0).MemberType = Reflection.MemberTypes.Field Then
                Dim flags As Reflection.BindingFlags = Reflection.BindingFlags.Instance Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.IgnoreCase Or Reflection.BindingFlags.SetField
                Dim Field As Reflection.FieldInfo = type.GetField(propName, flags)

                If TypeInheritsFrom(Field.FieldType, GetType(DRALENIA.BPDS.Base.BusinessObjectBase)) Then
                    ''there is a "." in the fieldname
                    Dim nestedFieldName As String
                    pos = fieldName.IndexOf(".")
                    ' Without a dot, pos is -1 and the whole name is passed to the nested object.
                    nestedFieldName = fieldName.Substring(pos + 1)

                    Dim nestedBO As DRALENIA.BPDS.BusinessObject
                    nestedBO = CType(type.InvokeMember(propName, Reflection.BindingFlags.GetField Or Reflection.BindingFlags.GetProperty, Nothing, bo, New Object() {}), DRALENIA.BPDS.BusinessObject)
                    Dim nestedType As Type = nestedBO.GetType()

                    nestedBO.SetValue(nestedFieldName, value)
                Else
                    type.InvokeMember(propName, flags, Nothing, bo, New Object() {value})
                End If
            ElseIf members(0).MemberType = Reflection.MemberTypes.Property Then
                ''Property Type 
                Dim flags As Reflection.BindingFlags = Reflection.BindingFlags.Instance Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.IgnoreCase Or Reflection.BindingFlags.SetProperty
                Dim prop As Reflection.PropertyInfo = type.GetProperty(propName, flags)
                If TypeInheritsFrom(prop.PropertyType, GetType(DRALENIA.BPDS.Base.BusinessObjectBase)) Then
                    ''there is a "." in the fieldname
                    Dim nestedFieldName As String
                    pos = fieldName.IndexOf(".")
                    nestedFieldName = fieldName.Substring(pos + 1)

                    Dim nestedBO As DRALENIA.BPDS.BusinessObject
                    nestedBO = CType(type.InvokeMember(propName, Reflection.BindingFlags.GetField Or Reflection.BindingFlags.GetProperty, Nothing, bo, New Object() {}), DRALENIA.BPDS.BusinessObject)
                    Dim nestedType As Type = nestedBO.GetType()

                    nestedBO.SetValue(nestedFieldName, value)
                Else
                    ' A non-string value is turned into text with ToString before it is written to
                    ' a String property.
                    If Not (value Is Nothing) AndAlso value.GetType().Name <> prop.PropertyType.Name AndAlso prop.PropertyType.Name = GetType(String).Name Then
                        value = value.ToString
                    End If
                    type.InvokeMember(propName, flags, Nothing, bo, New Object() {value})
                End If
            End If
        ElseIf members.Length = 0 Then
            Throw New Exception("Field/Property not found : " & propName)
        Else
            Return
        End If
    End Sub

    Private Function TypeInheritsFrom(ByVal typeToCheck As Type, ByVal checkAgainst As Type) As Boolean
        Dim tc As Type = typeToCheck
        ' The type itself and each base type are compared, but the loop stops before
        ' System.Object, so Object itself never matches.
        Do While Not (tc.BaseType Is Nothing)
            If tc Is checkAgainst Then Return True
            tc = tc.BaseType
        Loop
        Return False
    End Function

    <Runtime.CompilerServices.Extension()> Public Function FirstDayOfMonth(ByVal dt As DateTime) As DateTime
        Dim f As DateTime
        f = New Date(dt.Year, dt.Month, 1)
        Return f
    End Function

    <Runtime.CompilerServices.Extension()> Public Function LastDayOfMonth(ByVal dt As DateTime) As DateTime
        Dim f As DateTime
        ' The first day of the next month minus one day gives the month's last day; for February
        ' of a leap year that is the 29th. The time part is dropped.
        f = New DateTime(dt.Year, dt.Month, 1)
        f = f.AddMonths(1)
        f = f.AddDays(-1)
        Return f
    End Function
End Module
End Namespace
