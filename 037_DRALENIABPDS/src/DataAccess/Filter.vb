' Represents one condition of a SQL WHERE clause, either as attribute, operator and value or as a
' raw phrase, and renders it as text. ToString(mappings) looks the attribute up in a FieldMappings
' to get the column name and that column's type rules, writes the operator, and then formats the
' values with StringUtil.GetValue. Filters joins several of these with AND or OR.
Imports System.Text

Namespace DataAccess
    Public Class Filter
        Private mAttribute As String
        Private mOperator As OperatorType
        ''' <summary>
        ''' Always an array once Value is set: a scalar becomes a one-element array, so rendering
        ''' reads mValue(0) for single values and every element for IN and BETWEEN.
        ''' </summary>
        Private mValue() As Object
        Private mPhrase As String

        Public Property Attribute() As String
            Get
                Return mAttribute
            End Get
            Set(ByVal Value As String)
                ' Trimmed so that the lookup in FieldMappings and the text written into SQL carry
                ' no stray spaces.
                mAttribute = Value.Trim
            End Set
        End Property

        Public Property [Operator]() As OperatorType
            Get
                Return mOperator
            End Get
            Set(ByVal Value As OperatorType)
                mOperator = Value
            End Set
        End Property

        Public Property Value() As Object
            Get
                ' Returns the internal array, not the original argument, even when a scalar was
                ' assigned.
                Return mValue
            End Get
            Set(ByVal Value As Object)
                ' An array is copied element by element into a new Object array, so later changes
                ' to the caller's array leave the filter alone. A String is not an Array, so it is
                ' stored as one value.
                If TypeOf (Value) Is Array Then
                    ReDim mValue(CType(Value.Length - 1, Integer))
                    Dim i As Integer
                    ' Me.Value here reads the array that was just resized, so the loop bound is
                    ' the new length.
                    For i = 0 To CType(Me.Value.Length - 1, Integer)
                        mValue(i) = Value(i)

                    Next
                Else
                    ReDim mValue(0)
                    mValue(0) = Value
                End If
            End Set
        End Property

        Public Sub New()
            InitObject()
        End Sub

        Public Sub New(ByVal Attribute As String, ByVal [Operator] As OperatorType, ByVal Value As Object)
            InitObject()
            Me.Attribute = Attribute
            Me.Operator = [Operator]
            Me.Value = Value
        End Sub


        ''' <summary>The attribute equal to the value, as the managers write it: New Filter("VendorId", vendorId).</summary>
        Public Sub New(ByVal Attribute As String, ByVal Value As Object)
            Me.New(Attribute, OperatorType.Equal, Value)
        End Sub

        ''' <summary>
        ''' Leaves the value unset, which suits otIsNull and otIsNotNull: their rendering writes
        ''' NULL without reading the value.
        ''' </summary>
        Public Sub New(ByVal Attribute As String, ByVal [Operator] As OperatorType)
            InitObject()
            Me.Attribute = Attribute
            Me.Operator = [Operator]
        End Sub

        ''' <summary>
        ''' ToString returns the phrase verbatim, with no mapping lookup and no quoting.
        ''' </summary>
        Public Sub New(ByVal phrase As String)
            InitObject()
            mPhrase = phrase
        End Sub

        Public Overrides Function ToString() As String

            ' Without mappings, the attribute name is written as the column and no type rules
            ' apply.
            Return ToString(Nothing)

        End Function

        Public Overloads Function ToString(ByVal mappings As FieldMappings) As String
            Dim AttributeBuilder As New StringBuilder
            Dim fm As FieldMapping
            ' Saved so that the temporary switch to otIsNull or otIsNotNull below can be undone
            ' before returning.
            Dim savedOperator As OperatorType = Me.mOperator

            ' fm stays Nothing when no mappings are passed or the attribute has no mapping; every
            ' later branch checks for that.
            If (mappings IsNot Nothing) Then
                fm = mappings.Item(mAttribute)
            End If

            ' The mapping lookup above has already run, but a non-empty phrase still takes
            ' precedence.
            If (mPhrase.Length > 0) Then
                Return mPhrase
            End If

            ' Sounds-like wraps the column in SOUNDEX( ) here and the value in the same way
            ' further down, then compares them with =.
            If Me.mOperator = OperatorType.otSoundsLike Then
                AttributeBuilder.Append("SOUNDEX( ")
                If fm IsNot Nothing Then
                    AttributeBuilder.Append(fm.ColumnName)
                Else
                    AttributeBuilder.Append(mAttribute)
                End If
                AttributeBuilder.Append(" )")
            Else
                AttributeBuilder.Append(" ")
                If fm IsNot Nothing Then
                    AttributeBuilder.Append(fm.ColumnName)
                Else
                    AttributeBuilder.Append(mAttribute)
                End If
            End If
            AttributeBuilder.Append(" ")


            Select Case Me.mOperator
                Case OperatorType.otEquals
                    ' Zero on a ftTranslateZeroToNull column becomes a NULL test. The operator
                    ' switches to otIsNull so the value step below writes NULL, then it is
                    ' restored, so the Filter itself is unchanged: ParentId = 0 mapped to column
                    ' PARENT_ID renders as " PARENT_ID IS NULL".
                    If fm IsNot Nothing _
                            AndAlso fm.FieldType = FieldMapping.FieldTypeEnum.ftTranslateZeroToNull _
                            AndAlso mValue(0) = 0 Then
                        AttributeBuilder.Append("IS")
                        Me.mOperator = OperatorType.otIsNull
                    Else
                        AttributeBuilder.Append("=")
                    End If
                Case OperatorType.otNotEquals
                    If fm IsNot Nothing _
                            AndAlso fm.FieldType = FieldMapping.FieldTypeEnum.ftTranslateZeroToNull _
                            AndAlso mValue(0) = 0 Then
                        AttributeBuilder.Append("IS NOT")
                        Me.mOperator = OperatorType.otIsNotNull
                    Else
                        AttributeBuilder.Append("<>")
                    End If
                Case OperatorType.otLessThan
                    AttributeBuilder.Append("<")
                Case OperatorType.otLessThanOrEqualTo
                    AttributeBuilder.Append("<=")
                Case OperatorType.otGreaterThan
                    AttributeBuilder.Append(">")
                Case OperatorType.otGreaterThanOrEqualTo
                    AttributeBuilder.Append(">=")
                Case OperatorType.otLike
                    AttributeBuilder.Append("LIKE")
                Case OperatorType.otIn
                    AttributeBuilder.Append("IN")
                Case OperatorType.otNotIn
                    AttributeBuilder.Append("NOT IN")
                Case OperatorType.otSoundsLike
                    AttributeBuilder.Append("=")
                Case OperatorType.otBetween
                    AttributeBuilder.Append("BETWEEN")
                Case OperatorType.otIsNull
                    AttributeBuilder.Append("IS")
                Case OperatorType.otIsNotNull
                    AttributeBuilder.Append("IS NOT")
            End Select

            AttributeBuilder.Append(" ")

            ' IN lists every value, separated by commas: Value {1, "a"} renders as IN (1,'a').
            If Me.mOperator = OperatorType.otIn Or Me.mOperator = OperatorType.otNotIn Then
                AttributeBuilder.Append("(")
                Dim i As Integer
                For i = 0 To mValue.Length - 1
                    AttributeBuilder.Append(StringUtil.GetValue(mValue(i)))
                    If Me.mValue.Length > 1 And (i < mValue.Length - 1) Then
                        AttributeBuilder.Append(",")
                    End If
                Next
                AttributeBuilder.Append(")")
            ElseIf (Me.mOperator = OperatorType.otBetween) Then
                ' BETWEEN needs exactly two values; {1, 10} gives BETWEEN 1 AND 10, and any other
                ' count throws.
                If mValue.Length = 2 Then
                    AttributeBuilder.Append(StringUtil.GetValue(mValue(0)))
                    AttributeBuilder.Append(" AND ")
                    AttributeBuilder.Append(StringUtil.GetValue(mValue(1)))
                Else
                    Throw New Exception("2 arguments are required when using the BETWEEN operator.")
                End If
            ElseIf (Me.mOperator = OperatorType.otSoundsLike) Then
                AttributeBuilder.Append("SOUNDEX( ")
                AttributeBuilder.Append(StringUtil.GetValue(mValue(0)))
                AttributeBuilder.Append(" )")
            ElseIf (Me.mOperator = OperatorType.otIsNull Or Me.mOperator = OperatorType.otIsNotNull) Then
                AttributeBuilder.Append("NULL")
            ElseIf fm IsNot Nothing Then
                ' A Boolean property stored in a VarChar or Character column is written as 'Y' or
                ' 'N'; other mapped values go through GetValue.
                If (fm.DatabaseType = DataType.VarChar OrElse fm.DatabaseType = DataType.Character) _
                        AndAlso fm.PropertyType = "Boolean" Then
                    AttributeBuilder.Append(IIf(CType(mValue(0), Boolean), "'Y'", "'N'"))
                Else
                    AttributeBuilder.Append(StringUtil.GetValue(mValue(0)))
                End If
            Else
                AttributeBuilder.Append(StringUtil.GetValue(mValue(0)))
            End If

            fm = Nothing
            Me.mOperator = savedOperator

            'Return the current filter expression
            Return AttributeBuilder.ToString


        End Function


        Private Sub InitObject()
            mAttribute = ""
            mOperator = OperatorType.otEquals
            mPhrase = ""
        End Sub
    End Class
End Namespace
