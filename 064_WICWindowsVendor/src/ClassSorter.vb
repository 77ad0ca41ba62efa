''' <summary>
''' Sorts objects by the value of a named public property, read through reflection. A dotted name
''' reaches one level into a nested property.
''' </summary>
Public Class ClassSorter
    Implements Collections.IComparer
    Protected sortBy As String
    Protected sortByType As SortByType
    Protected sortDirection As cSortDirection

    Public Sub New(ByVal sortBy As String, ByVal sortByType As SortByType, ByVal sortDirection As cSortDirection)
        Me.sortBy = sortBy
        Me.sortByType = sortByType
        Me.sortDirection = sortDirection
    End Sub
    ''' <summary>
    ''' Used by the standard sort calls and applies the property name given to the constructor.
    ''' </summary>
    Protected Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements System.Collections.IComparer.Compare
        ' ***** By default call the other Compare method with the current sort rule
        Return Compare(x, y, Me.sortBy)
    End Function

    ' ***** The class that this provider sorts may contain a Key field which defines the Primary "Key" by which 2 objects can be distinguished from each other 
    ' ***** When sorting a parent and child list by the parent's key property, we will passin this Key name as the comparer, if that key is not present in the
    ' ***** object being sorted, then don't sort it.
    Public Function Compare(ByVal x As Object, ByVal y As Object, ByVal comparer As String) As Integer
        Try
            ' ***** Check For Nulls
            If x Is Nothing AndAlso y Is Nothing Then Return 0
            ' Nothing sorts before any object. This holds in both directions, because the
            ' direction only swaps the property comparison below.
            If x Is Nothing Then Return -1
            If y Is Nothing Then Return 1

            Dim nests() As String
            Dim xIComparable As System.IComparable
            Dim yIComparable As System.IComparable

            ' Only the first two segments are used. "Field.CodeName" compares the CodeName of each
            ' object's Field, and "A.B.C" compares by B and ignores C.
            If comparer.IndexOf(".") <> -1 Then
                nests = comparer.Split("."c) ' *** the sort command is bound to a property on a class, ie Field.CodeName
                ' does the data class have a property with the same name as the first part of the comparer string?
                Return Me.Compare(x.GetType.GetProperty(nests(0)).GetValue(x, Nothing), y.GetType.GetProperty(nests(0)).GetValue(y, Nothing), nests(1))
            End If

            ' ***** Sort by PropertyInfo.GetValue which calls the Getter method on that property
            If x.GetType.GetProperty(comparer) Is Nothing Then
                ' ***** Sometimes people pass a column key that differs from the property name in case only
                ' ***** All dependent code will be using the column key whereas the property may be Pascal cased.
                Dim pi As System.Reflection.PropertyInfo
                ' A case-insensitive match lets a column key such as "codename" find the property
                ' CodeName. The lookup uses x's type only, so y must have a property with the same
                ' name.
                For Each pi In x.GetType.GetProperties
                    If pi.Name.ToUpper = comparer.ToUpper Then
                        comparer = pi.Name
                        Exit For
                    End If
                Next
                If x.GetType.GetProperty(comparer) Is Nothing Then
                    Throw New Exception("Invalid Property Name")
                End If
            End If

            ' Property values must implement IComparable, or the conversion fails.
            xIComparable = CType(x.GetType.GetProperty(comparer).GetValue(x, Nothing), System.IComparable)
            yIComparable = CType(y.GetType.GetProperty(comparer).GetValue(y, Nothing), System.IComparable)

            ' String values are upper-cased first, so the order ignores case. For example, "apple"
            ' sorts before "Banana".
            If x.GetType.GetProperty(comparer).PropertyType.Name = GetType(String).Name Then
                ' ***** For String Types ignore case
                If xIComparable IsNot Nothing Then xIComparable = CType(xIComparable.ToString.ToUpper, System.IComparable)
                If yIComparable IsNot Nothing Then yIComparable = CType(yIComparable.ToString.ToUpper, System.IComparable)
            End If

            ' ***** Return the Comparison
            If Me.sortDirection = cSortDirection.Descending Then
                Return System.Collections.Comparer.Default.Compare(yIComparable, xIComparable)
            Else
                Return System.Collections.Comparer.Default.Compare(xIComparable, yIComparable)
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Function
End Class
