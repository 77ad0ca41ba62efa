' Keeps business objects in an ArrayList and adds list binding, sorting, in-memory filtering and
' change tracking; a separate exception type carries the broken Rules. Binding asks
' GetItemProperties for descriptors, each wrapped in ItemProperty so that an item of another type,
' such as a placeholder text, passes through as its own value. Sort hands a BusinessObjectComparer
' to ArrayList.Sort, and the comparer reads one property by reflection from both items. Search
' resolves each filter's property once, then runs every item through the Eval overloads, which
' dispatch on the runtime type of the value and combine results by each filter's comparer type.
' Contains reuses Search, and Delete records primary keys in DeletedItems before it removes an
' item.
Imports DRALENIA.BPDS.DataAccess

''' <summary>
''' Carries the Rules that failed so that a caller catching it can read them; the parameterless
''' constructor leaves BrokenRules as Nothing until the property is set.
''' </summary>
Public Class BusinessObjectException
    Inherits ApplicationException
    Private mBrokenRules As Rules

    Public Sub New(ByVal BrokenRules As Rules)
        mBrokenRules = BrokenRules
    End Sub
    Public Sub New()
    End Sub
    Public Property BrokenRules() As Rules
        Get
            Return mBrokenRules
        End Get
        Set(ByVal Value As Rules)
            mBrokenRules = Value
        End Set
    End Property

End Class

'''<summary>
''' A collection of business objects
'''<see cref="BusinessObject">BusinessObject</see>
'''</summary>
<Serializable()> _
Public Class BusinessObjectCollection
    Inherits ArrayList
    Implements System.ComponentModel.ITypedList

    ''' <summary>
    ''' The properties a list bound to the collection shows (a combo's DisplayMember and ValueMember, a grid's columns):
    ''' those of its typed Item (else of its first business object), and an item of another type (the "(all)" text a
    ''' window puts first) shows and gives itself, as the .NET Framework binds them. Mono's binding takes the properties
    ''' of the first item, whatever it is, and fails on an item of another type.
    ''' </summary>
    Public Function GetItemProperties(ByVal listAccessors() As System.ComponentModel.PropertyDescriptor) As System.ComponentModel.PropertyDescriptorCollection Implements System.ComponentModel.ITypedList.GetItemProperties
        ' Finds the Integer-indexed Item property by reflection, so a derived collection whose
        ' Item returns a narrower type reports that type; on this base class it returns
        ' BusinessObject.
        Dim itemType As Type = Me.GetType().GetProperty("Item", New Type() {GetType(Integer)}).PropertyType
        ' When Item is only typed as BusinessObject, the concrete type of the first business
        ' object is used instead, and items of other types are skipped; an empty collection, or
        ' one holding no business object, keeps BusinessObject.
        If itemType Is GetType(BusinessObject) Then itemType = If(Me.OfType(Of BusinessObject)().FirstOrDefault()?.GetType(), itemType)
        ' Only browsable properties are returned, each wrapped in ItemProperty; they come from the
        ' type rather than from an instance, so the set stays the same whatever the first item is.
        Return New System.ComponentModel.PropertyDescriptorCollection(System.ComponentModel.TypeDescriptor.GetProperties(itemType, New Attribute() {System.ComponentModel.BrowsableAttribute.Yes}).Cast(Of System.ComponentModel.PropertyDescriptor)().Select(Function(p) New ItemProperty(p)).ToArray())
    End Function

    ''' <summary>The collection's type name, which a grid's table style maps (as for a list of no ITypedList).</summary>
    Public Function GetListName(ByVal listAccessors() As System.ComponentModel.PropertyDescriptor) As String Implements System.ComponentModel.ITypedList.GetListName
        Return Me.GetType().Name
    End Function

    ''' <summary>A property of the items; an item of another type is its own value.</summary>
    Private Class ItemProperty
        Inherits System.ComponentModel.PropertyDescriptor
        ''' <summary>
        ''' The wrapped descriptor that every member delegates to; its ComponentType decides which
        ''' components count as real items.
        ''' </summary>
        Private ReadOnly mProperty As System.ComponentModel.PropertyDescriptor

        Public Sub New(ByVal itemProperty As System.ComponentModel.PropertyDescriptor)
            ' The base constructor copies the descriptor's name and attributes, so the wrapper
            ' keeps the same name and display settings that a binder matches on.
            MyBase.New(itemProperty)
            mProperty = itemProperty
        End Sub

        Public Overrides Function GetValue(ByVal component As Object) As Object
            ' A component of another type comes back as itself, so a text placeholder shows its
            ' own text in whatever member reads it; e.g. a combo with ValueMember CustNo gets the
            ' text itself for the placeholder and the CustNo value for each customer.
            Return If(mProperty.ComponentType.IsInstanceOfType(component), mProperty.GetValue(component), component)
        End Function
        Public Overrides Sub SetValue(ByVal component As Object, ByVal value As Object)
            ' Writes go straight to the wrapped descriptor with no type test.
            mProperty.SetValue(component, value)
        End Sub
        Public Overrides Function CanResetValue(ByVal component As Object) As Boolean
            ' A foreign item never reports a resettable value, so the wrapped descriptor is only
            ' asked about components of its own type.
            Return mProperty.ComponentType.IsInstanceOfType(component) AndAlso mProperty.CanResetValue(component)
        End Function
        Public Overrides Sub ResetValue(ByVal component As Object)
            mProperty.ResetValue(component)
        End Sub
        Public Overrides Function ShouldSerializeValue(ByVal component As Object) As Boolean
            ' As with CanResetValue, a foreign item never reports a value to serialize.
            Return mProperty.ComponentType.IsInstanceOfType(component) AndAlso mProperty.ShouldSerializeValue(component)
        End Function
        Public Overrides ReadOnly Property ComponentType As Type
            Get
                ' Reported as the item type, never the foreign item's type, so binders keep
                ' treating the member as a property of the business objects.
                Return mProperty.ComponentType
            End Get
        End Property
        Public Overrides ReadOnly Property IsReadOnly As Boolean
            Get
                Return mProperty.IsReadOnly
            End Get
        End Property
        Public Overrides ReadOnly Property PropertyType As Type
            Get
                Return mProperty.PropertyType
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Shadows the untyped ArrayList indexer with a BusinessObject one; the getter casts, so
    ''' reading an item of another type through it throws InvalidCastException, while the base
    ''' ArrayList indexer still returns any item.
    ''' </summary>
    Default Public Shadows Property Item(ByVal index As Integer) As BusinessObject
        Get
            Return CType(MyBase.Item(index), BusinessObject)
        End Get
        Set(ByVal Value As BusinessObject)
            MyBase.Item(index) = Value
        End Set
    End Property
    ''' <summary>
    ''' Gives derived classes the collection itself as an IList; no new list is made, so changes
    ''' through it change this collection.
    ''' </summary>
    Protected ReadOnly Property List() As IList
        Get
            Return Me
        End Get
    End Property
    ''' <summary>
    ''' Stays Nothing until the first Delete creates it, so reading DeletedItems before any delete
    ''' gives Nothing rather than an empty list.
    ''' </summary>
    Private mDeleteditems As ArrayList
    ''' <summary>
    ''' Holds the primary keys of removed items, not the objects themselves, as Delete fills it.
    ''' </summary>
    Property DeletedItems() As ArrayList
        Get
            Return Me.mDeleteditems
        End Get
        Set(ByVal Value As ArrayList)
            Me.mDeleteditems = Value
        End Set
    End Property
    ''' <summary>
    ''' Orders two items by one named public property, read through reflection.
    ''' </summary>
    Private Class BusinessObjectComparer
        Implements IComparer
        Public PropertyName As String
        Public Direction As SortDirection
        Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements IComparer.Compare
            Try
                Dim xType As Type = x.GetType
                ' The property is looked up on x's type only and then read from y as well, so both
                ' items must be of a type that has it.
                Dim xPropertyInfo As Reflection.PropertyInfo = xType.GetProperty(PropertyName)
                If Direction = SortDirection.sdAscending Then
                    ' CaseInsensitiveComparer compares strings without regard to case, e.g. "abc"
                    ' and "ABC" give 0, and uses the values' own comparison for other types;
                    ' Nothing sorts before any value.
                    Compare = New CaseInsensitiveComparer().Compare(xPropertyInfo.GetValue(x, Nothing), xPropertyInfo.GetValue(y, Nothing))
                Else
                    ' Descending swaps the arguments rather than negating the result, e.g. values
                    ' 3 and 5 give a negative result ascending and a positive one descending.
                    Compare = New CaseInsensitiveComparer().Compare(xPropertyInfo.GetValue(y, Nothing), xPropertyInfo.GetValue(x, Nothing))
                End If
            Catch ex As Exception
                Throw ex
            End Try
        End Function

    End Class


    ''' <summary>
    ''' Sorts the data object collection by a property name and a direction ascending or descending
    ''' </summary>
    ''' <param name="PropertyName">Property name to be sorted</param>
    ''' <param name="Direction"><see cref="SortDirection">Sort Direction</see></param>
    ''' <remarks>If the specified propery name is not a valid property on the dataobject a null exception 
    ''' may be raised.</remarks>
    ''' <example>Sort collection of customer on customer number
    ''' <code>
    ''' Customer mCustomer = new Customer();
    ''' mCustomer.Search();
    ''' mCustomer.Sort("CustNo",DataAccess.SortDirection.sdAscending);
    ''' </code></example>
    Public Overloads Sub Sort(ByVal PropertyName As String, Optional ByVal Direction As DataAccess.SortDirection = DataAccess.SortDirection.sdAscending)
        ' A new comparer for each call carries the property name and direction into
        ' ArrayList.Sort, which is not stable, so items with equal values may change their
        ' relative order.
        Dim xBOComparer As New BusinessObjectComparer
        xBOComparer.PropertyName = PropertyName
        xBOComparer.Direction = Direction
        ' Calls the ArrayList Sort(IComparer) overload, which sorts this collection in place.
        Sort(xBOComparer)
        xBOComparer = Nothing
    End Sub
    ''' <summary>
    ''' Appends every item of the given collection without clearing this one first, and adds the
    ''' same references, so both collections then share the instances; e.g. cloning a 3-item source
    ''' into a 2-item collection leaves 5 items.
    ''' </summary>
    Public Sub Clone(ByVal DOCollection As BusinessObjectCollection)
        Dim xCount As Integer
        For xCount = 0 To DOCollection.Count - 1
            Add(DOCollection.Item(xCount))
        Next
    End Sub

    ''' <summary>
    ''' Calls Revert on each item through the typed indexer; deleted items are no longer in the
    ''' list, so they are not reverted and DeletedItems is left as it is.
    ''' </summary>
    Public Sub Revert()
        Dim xCount As Integer
        For xCount = 0 To Count - 1
            Item(xCount).Revert()
        Next
    End Sub
    Public Sub New()
        MyBase.New()
    End Sub

    ''' <summary>
    ''' The key is recorded before RemoveAt, because after the removal the index would point at the
    ''' next item; an out-of-range index throws before any key is recorded.
    ''' </summary>
    Public Sub Delete(ByVal Index As Integer)
        If mDeleteditems Is Nothing Then mDeleteditems = New ArrayList
        DeletedItems.Add(Item(Index).PrimaryKey)
        Me.RemoveAt(Index)
    End Sub
    ''' <summary>
    ''' Compares strings case-sensitively after trimming only trailing white space, so "ab  " equals
    ''' "ab" but " ab" does not.
    ''' </summary>
    Private Function Eval(ByVal ObjectPropertyValue As String, ByVal [Operator] As OperatorType, ByVal UserValue As String) As Boolean
        Dim xResult As Boolean = False
        Try
            If [Operator] = OperatorType.otEquals Then
                If ObjectPropertyValue.TrimEnd() = UserValue.TrimEnd() Then
                    xResult = True
                End If
            ElseIf [Operator] = OperatorType.otNotEquals Then
                If ObjectPropertyValue.TrimEnd() <> UserValue.TrimEnd() Then
                    xResult = True
                End If
            ElseIf [Operator] = OperatorType.otLike Then
                ' For otLike every asterisk is removed and the rest is searched for anywhere in
                ' the value, so "*ab", "ab*" and "a*b" all search for "ab"; e.g. "cabin" matches
                ' "ab*", and a pattern of only asterisks matches every value.
                Dim xAsterisk As Integer = UserValue.LastIndexOf("*")
                Dim xIndex As Integer
                Dim xLength As Integer = UserValue.Length

                Dim xSearchArgument As String = UserValue.Replace("*", "")
                xIndex = ObjectPropertyValue.IndexOf(xSearchArgument)
                If xIndex <> -1 Then
                    xResult = True
                End If
            Else
                ' Any other operator, such as otGreaterThan, throws for strings.
                Throw New Exception("The operator" & [Operator].ToString & " is not valid for strings!")
            End If
            Return xResult
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' Handles all six comparisons for Int32 values; the object overload below has already
    ''' converted the filter value.
    ''' </summary>
    Private Function Eval(ByVal ObjectPropertyValue As Integer, ByVal [Operator] As OperatorType, ByVal UserValue As Integer) As Boolean
        Dim xResult As Boolean = False
        Try
            If [Operator] = OperatorType.otEquals Then
                If ObjectPropertyValue = UserValue Then xResult = True
            ElseIf [Operator] = OperatorType.otGreaterThan Then
                If ObjectPropertyValue > UserValue Then xResult = True
            ElseIf [Operator] = OperatorType.otGreaterThanOrEqualTo Then
                If ObjectPropertyValue >= UserValue Then xResult = True
            ElseIf [Operator] = OperatorType.otLessThan Then
                If ObjectPropertyValue < UserValue Then xResult = True
            ElseIf [Operator] = OperatorType.otLessThanOrEqualTo Then
                If ObjectPropertyValue <= UserValue Then xResult = True
            ElseIf [Operator] = OperatorType.otNotEquals Then
                If ObjectPropertyValue <> UserValue Then xResult = True
            Else
                Throw New Exception("The operator" & [Operator].ToString & " is not valid for integers!")
            End If
            Return xResult
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' The Integer user value is widened to Decimal for each comparison, e.g. 2.5 against 2 is
    ''' greater.
    ''' </summary>
    Private Function Eval(ByVal ObjectPropertyValue As Decimal, ByVal [Operator] As OperatorType, ByVal UserValue As Integer) As Boolean
        Dim xResult As Boolean = False
        Try
            If [Operator] = OperatorType.otEquals Then
                If ObjectPropertyValue = UserValue Then xResult = True
            ElseIf [Operator] = OperatorType.otGreaterThan Then
                If ObjectPropertyValue > UserValue Then xResult = True
            ElseIf [Operator] = OperatorType.otGreaterThanOrEqualTo Then
                If ObjectPropertyValue >= UserValue Then xResult = True
            ElseIf [Operator] = OperatorType.otLessThan Then
                If ObjectPropertyValue < UserValue Then xResult = True
            ElseIf [Operator] = OperatorType.otLessThanOrEqualTo Then
                If ObjectPropertyValue <= UserValue Then xResult = True
            ElseIf [Operator] = OperatorType.otNotEquals Then
                If ObjectPropertyValue <> UserValue Then xResult = True
            Else
                Throw New Exception("The operator" & [Operator].ToString & " is not valid for decimals!")
            End If
            Return xResult
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' Only otEquals is accepted for GUIDs; even otNotEquals throws.
    ''' </summary>
    Private Function Eval(ByVal ObjectPropertyValue As Guid, ByVal [Operator] As OperatorType, ByVal UserValue As Guid) As Boolean
        Dim xResult As Boolean = False
        Try
            If [Operator] = OperatorType.otEquals Then
                If ObjectPropertyValue.Equals(UserValue) Then xResult = True
            Else
                Throw New Exception("The operator" & [Operator].ToString & " is not valid for GUIDs!")
            End If
            Return xResult
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' Equality is exact, so 0.1 + 0.2 does not equal 0.3; otNotEquals is not handled here and
    ''' throws.
    ''' </summary>
    Private Function Eval(ByVal ObjectPropertyValue As Double, ByVal [Operator] As OperatorType, ByVal UserValue As Double) As Boolean
        Dim xResult As Boolean = False
        Try
            If [Operator] = OperatorType.otEquals Then
                If ObjectPropertyValue = UserValue Then xResult = True
            ElseIf [Operator] = OperatorType.otGreaterThan Then
                If ObjectPropertyValue > UserValue Then xResult = True
            ElseIf [Operator] = OperatorType.otGreaterThanOrEqualTo Then
                If ObjectPropertyValue >= UserValue Then xResult = True
            ElseIf [Operator] = OperatorType.otLessThan Then
                If ObjectPropertyValue < UserValue Then xResult = True
            ElseIf [Operator] = OperatorType.otLessThanOrEqualTo Then
                If ObjectPropertyValue <= UserValue Then xResult = True
            Else
                Throw New Exception("The operator" & [Operator].ToString & " is not valid for doubles!")
            End If
            Return xResult
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' Unlike the Integer-valued overload above, this one has no otNotEquals case, so that operator
    ''' throws.
    ''' </summary>
    Private Function Eval(ByVal ObjectPropertyValue As Decimal, ByVal [Operator] As OperatorType, ByVal UserValue As Decimal) As Boolean
        Dim xResult As Boolean = False
        Try
            If [Operator] = OperatorType.otEquals Then
                If ObjectPropertyValue = UserValue Then xResult = True
            ElseIf [Operator] = OperatorType.otGreaterThan Then
                If ObjectPropertyValue > UserValue Then xResult = True
            ElseIf [Operator] = OperatorType.otGreaterThanOrEqualTo Then
                If ObjectPropertyValue >= UserValue Then xResult = True
            ElseIf [Operator] = OperatorType.otLessThan Then
                If ObjectPropertyValue < UserValue Then xResult = True
            ElseIf [Operator] = OperatorType.otLessThanOrEqualTo Then
                If ObjectPropertyValue <= UserValue Then xResult = True
            Else
                Throw New Exception("The operator" & [Operator].ToString & " is not valid for decimals!")
            End If
            Return xResult
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' Compares full date and time values, so a filter value with no time part equals only values
    ''' at midnight of that day; otNotEquals throws.
    ''' </summary>
    Private Function Eval(ByVal ObjectPropertyValue As DateTime, ByVal [Operator] As OperatorType, ByVal UserValue As DateTime) As Boolean
        Dim xResult As Boolean = False
        Try
            If [Operator] = OperatorType.otEquals Then
                If ObjectPropertyValue = UserValue Then xResult = True
            ElseIf [Operator] = OperatorType.otGreaterThan Then
                If ObjectPropertyValue > UserValue Then xResult = True
            ElseIf [Operator] = OperatorType.otGreaterThanOrEqualTo Then
                If ObjectPropertyValue >= UserValue Then xResult = True
            ElseIf [Operator] = OperatorType.otLessThan Then
                If ObjectPropertyValue < UserValue Then xResult = True
            ElseIf [Operator] = OperatorType.otLessThanOrEqualTo Then
                If ObjectPropertyValue <= UserValue Then xResult = True
            Else
                Throw New Exception("The operator" & [Operator].ToString & " is not valid for datetime!")
            End If
            Return xResult
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' Only otEquals is accepted for Boolean values.
    ''' </summary>
    Private Function Eval(ByVal ObjectPropertyValue As Boolean, ByVal [Operator] As OperatorType, ByVal UserValue As Boolean) As Boolean
        Dim xResult As Boolean = False
        Try
            If [Operator] = OperatorType.otEquals Then
                If ObjectPropertyValue = UserValue Then
                    xResult = True
                End If
            Else
                Throw New Exception("The operator" & [Operator].ToString & " is not valid for strings!")
            End If
            Return xResult
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' Used when the property value is Nothing: the result is true only for otEquals with a filter
    ''' value whose text is NULL in any letter case, so a missing value fails every other operator.
    ''' </summary>
    Private Function Eval(ByVal [Operator] As OperatorType, ByVal UserValue As Object) As Boolean
        Dim xResult As Boolean = False
        Try
            If UserValue.ToString.ToUpper = "NULL" And [Operator] = OperatorType.otEquals Then
                xResult = True
            End If
            Return xResult
        Catch ex As Exception
            Throw ex
        End Try
    End Function


    ''' <summary>
    ''' Dispatches on the runtime type of the property value and converts the filter value to that
    ''' type before calling the typed overload; e.g. an Int32 property with filter value "42" is
    ''' compared with 42. A filter value that cannot be converted throws, and other types, such as
    ''' Int64 or Single, throw too.
    ''' </summary>
    Private Function Eval(ByVal ObjectPropertyValue As Object, ByVal [Operator] As OperatorType, ByVal FilterValue As Object) As Boolean
        Dim xResult As Boolean = False
        Dim xTyp As Type
        Try
            If ObjectPropertyValue Is Nothing Then
            End If
            ' Search sends Nothing values to the two-argument overload instead, so a value always
            ' reaches this point here.
            xTyp = ObjectPropertyValue.GetType
            If xTyp Is GetType(String) Then
                xResult = Eval(CType(ObjectPropertyValue, String), [Operator], CType(FilterValue, String))
            ElseIf xTyp Is GetType(Int32) Then
                xResult = Eval(CType(ObjectPropertyValue, Int32), [Operator], Convert.ToInt32(FilterValue))
            ElseIf xTyp Is GetType(Double) Then
                xResult = Eval(CType(ObjectPropertyValue, Double), [Operator], Convert.ToDouble(FilterValue))
            ElseIf xTyp Is GetType(Decimal) Then
                xResult = Eval(CType(ObjectPropertyValue, Decimal), [Operator], Convert.ToDecimal(FilterValue))
            ElseIf xTyp Is GetType(DateTime) Then
                xResult = Eval(CType(ObjectPropertyValue, DateTime), [Operator], Convert.ToDateTime(FilterValue))
            ElseIf xTyp Is GetType(Boolean) Then
                xResult = Eval(CType(ObjectPropertyValue, Boolean), [Operator], Convert.ToBoolean(FilterValue))
            ElseIf xTyp Is GetType(Guid) Then
                ' The Guid filter value is parsed from its text, so it must be in a Guid string
                ' format.
                xResult = Eval(CType(ObjectPropertyValue, Guid), [Operator], New Guid(FilterValue.ToString))
            Else
                Throw New Exception(xTyp.ToString & " cannot be used in a filter!")
            End If
            Return xResult


        Catch ex As Exception
            Throw ex
        End Try

    End Function
    ''' <summary>
    ''' Evaluates a collection of data objects based on the specified filters.
    ''' </summary>
    ''' <param name="Filters"><see cref="Filters">Filters</see></param>
    ''' <returns>A collection of data objects. If no matches are found then
    ''' an empty collection is returned.</returns>
    ''' <remarks>If the property of any of the fileters in the filter collection is not valid
    ''' for the specified data object an exception is raised indicating which 
    ''' property cannot be found for the specified collection of data objects.
    ''' In the search criteria any between, sounds like, exists or not exists
    ''' expressions are not allowed. This search only allows comparision between scaler values.
    ''' This search does not work on collections of data objects.
    ''' </remarks>
    ''' <example>
    ''' <code>
    ''' Customer ocustomer = new Customer();
    ''' Filters filters = new Filters();
    ''' filters.Add(new Filter("ZipCode", OperatorType.otEquals,"80202")); 
    ''' Customer ocustomerList = (Customer)ocustomer.Search(filters);
    ''' </code> 
    ''' </example>
    Public Function Search(ByVal Filters As Filters) As BusinessObjectCollection
        Dim xBooleanExpression As Boolean
        Dim xIndex As Integer
        Dim xDataObjectCollection As BusinessObjectCollection
        Dim xInstanceType As Type
        Dim xInstancePropertyInfos() As System.Reflection.PropertyInfo

        Dim xActual() As Boolean
        Dim xFilterIndex As Integer
        Dim xInstanceProperty As System.Reflection.PropertyInfo
        Dim xInstancePropertyValue As Object
        Dim xInstance As Object

        Try
            ' Rejects filters whose text holds SQL-only operators before any item is read.
            ValidateColumnFilters(Filters)
            ' Creates the result by full type name from this type's assembly, so it has the same
            ' concrete collection type; that type needs a public parameterless constructor.
            xDataObjectCollection = CType(Me.GetType.Assembly.CreateInstance(Me.GetType.FullName), BusinessObjectCollection)
            ' ReDim takes the upper bound, so the array has Filters.Count + 1 slots and the loop
            ' fills the first Filters.Count of them.
            ReDim xInstancePropertyInfos(Filters.Count)
            For xFilterIndex = 0 To Filters.Count - 1
                ' Resolves the filter's property without regard to case, e.g. zipcode finds
                ' ZipCode, on the return type of the first property that reflection lists for this
                ' class rather than on each item's runtime type; one lookup per filter then serves
                ' every item.
                xInstancePropertyInfos(xFilterIndex) = Me.GetType.GetDefaultMembers(0).ReflectedType.GetProperties()(0).GetGetMethod(False).ReturnType.GetProperty(Filters.Item(xFilterIndex).Attribute, Reflection.BindingFlags.IgnoreCase Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.Public)
                If xInstancePropertyInfos(xFilterIndex) Is Nothing Then
                    Throw New Exception("property " & Filters.Item(xFilterIndex).Attribute & " does not exists!")
                End If
            Next

            For xIndex = 0 To Count - 1
                xInstance = CType(Me, ArrayList).Item(xIndex)
                xInstanceType = xInstance.GetType
                ' A fresh array for each item; only the filters evaluated before an early exit get
                ' a value.
                ReDim xActual(Filters.Count - 1)
                xBooleanExpression = False
                For xFilterIndex = 0 To Filters.Count - 1
                    xInstanceProperty = xInstancePropertyInfos(xFilterIndex)
                    ' The property resolved above is read from this item, so every item must be an
                    ' instance of the type that property belongs to.
                    xInstancePropertyValue = xInstanceProperty.GetValue(xInstance, Nothing)
                    If xInstancePropertyValue Is Nothing Then
                        xActual(xFilterIndex) = Eval(Filters.Item(xFilterIndex).Operator, Filters.Item(xFilterIndex).Value)
                    Else
                        ' Only the first element of the filter's Value is compared.
                        xActual(xFilterIndex) = Eval(xInstancePropertyValue, Filters.Item(xFilterIndex).Operator, Filters.Item(xFilterIndex).Value(0))
                    End If
                    ' Filters are combined left to right by the comparer type stored at each
                    ' filter's index: a match under ctNone sets the result and goes on, a match
                    ' under ctOr accepts the item at once, and a miss under ctAnd rejects it at
                    ' once; any other case leaves the result unchanged. E.g. A (ctNone) true and B
                    ' (ctAnd) false rejects the item; A false and B (ctOr) true accepts it.
                    If xActual(xFilterIndex) Then
                        If Filters.CompareType(xFilterIndex) = ComparerType.ctNone Then
                            xBooleanExpression = True
                        ElseIf Filters.CompareType(xFilterIndex) = ComparerType.ctOr Then
                            xBooleanExpression = True
                            Exit For
                        End If
                    Else
                        If Filters.CompareType(xFilterIndex) = ComparerType.ctAnd Then

                            xBooleanExpression = False
                            Exit For
                        End If
                    End If
                Next
                ' Matching items are added by reference, so the result shares its objects with
                ' this collection.
                If xBooleanExpression Then
                    xDataObjectCollection.Add(xInstance)
                End If
            Next
            Return xDataObjectCollection

        Catch ex As Exception

            Throw ex
        End Try

    End Function

    ''' <summary>
    ''' Runs a full Search and reports whether anything matched, so it has the same filter rules and
    ''' exceptions and scans every item even after the first match.
    ''' </summary>
    Public Overloads Function Contains(ByVal Filters As Filters) As Boolean
        Dim xDataObjectCollection As BusinessObjectCollection
        Try
            xDataObjectCollection = Search(Filters)
            If xDataObjectCollection.Count > 0 Then
                Contains = True
            Else
                Contains = False
            End If

        Catch ex As Exception
            Throw ex
        Finally

            xDataObjectCollection = Nothing
        End Try
    End Function
    ''' <summary>
    ''' Looks in the filters' text form, as Filters.ToString writes it, for SQL operators that the
    ''' Eval overloads do not handle; the surrounding spaces mean a keyword must stand as a separate
    ''' word.
    ''' </summary>
    Private Sub ValidateColumnFilters(ByVal ColumnFilters As Filters)
        Dim xFiltersString As String = ColumnFilters.ToString
        If xFiltersString.IndexOf(" BETWEEN ") <> -1 Then Throw New Exception("Between operator cannot be used in a column filter.")
        If xFiltersString.IndexOf(" IN ") <> -1 Then Throw New Exception("In operator cannot be used in a column filter.")
        If xFiltersString.IndexOf(" NOT IN ") <> -1 Then Throw New Exception("Not In operator cannot be used in a column filter.")
        If xFiltersString.IndexOf(" IS ") <> -1 Then Throw New Exception("Is operator cannot be used in a column filter.")
        If xFiltersString.IndexOf(" IS NOT ") <> -1 Then Throw New Exception("Is Not operator cannot be used in a column filter.")
        If xFiltersString.IndexOf(" SOUNDEX(") <> -1 Then Throw New Exception("Sounds like operator cannot be used in a column filter.")

    End Sub
    ''' <summary>
    ''' Will keep in the collection only the NEW or CHANGED business objects.
    ''' </summary>
    ''' <remarks>Intended to be used preceding an insert or update of business objects
    ''' to increase performance.</remarks>
    Public Sub Compact()
        Dim xResult As BusinessObjectCollection
        ' Kept items are gathered in a new instance of the same concrete type and copied back, so
        ' callers keep holding this same collection object.
        xResult = CType(Me.GetType.Assembly.CreateInstance(Me.GetType.FullName), BusinessObjectCollection)
        Dim xBusinessObject As BusinessObject
        ' The loop variable is typed, so an item that is not a BusinessObject throws
        ' InvalidCastException here.
        For Each xBusinessObject In Me
            ' An item stays if its property values changed or it is new; unchanged loaded items
            ' are dropped, and DeletedItems is left untouched, so recorded deletions remain.
            If xBusinessObject.PropertyValuesHaveChanged OrElse xBusinessObject.IsNew Then
                xResult.Add(xBusinessObject)
            End If
        Next
        ' Clear runs after the loop and AddRange copies from the separate result, so the loop
        ' never sees the list change under it.
        Clear()
        Me.AddRange(xResult)
        xResult = Nothing
    End Sub

End Class
