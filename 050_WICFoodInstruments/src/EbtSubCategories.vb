' Lists the subcategories of one category for a dropdown, reading the same EbtCatSubcats table of
' a shared dsFoodInstruments dataset that EbtCategories works on. Source returns a sorted view
' filtered to CatFilter, minus an optional excluded category and subcategory. The view is shown by
' SubcatDisplay and valued by Subcat, and GetSubcatDesc looks up one pair's display text.
Imports WIC.Common
Imports WIC.Utilities

Public Class EbtSubCategories
    Inherits ListProvider

#Region " Properties "

    Private ds As dsFoodInstruments
    Public Property DataSet() As dsFoodInstruments
        Get
            Return ds
        End Get
        Set(ByVal Value As dsFoodInstruments)
            ds = Value
        End Set
    End Property

    Private mExcludeCat As String = String.Empty
    Public Property ExcludeCategory() As String
        Get
            Return mExcludeCat
        End Get
        Set(ByVal Value As String)
            mExcludeCat = Value
        End Set
    End Property

    Private mExcludesubCat As String = String.Empty
    Public Property ExcludeSubCategory() As String
        Get
            Return mExcludesubCat
        End Get
        Set(ByVal Value As String)
            mExcludesubCat = Value
        End Set
    End Property

    ''' <summary>
    ''' Category whose subcategories Source lists. It goes into the filter verbatim, so it must be
    ''' set before the list is read.
    ''' </summary>
    Public CatFilter As String = String.Empty

#End Region

#Region " Constructors "

    Public Sub New(ByVal FoodInstrumentDataSet As dsFoodInstruments)

        ds = FoodInstrumentDataSet
        CatFilter = String.Empty

    End Sub

#End Region

#Region " Methods "

    Public Overrides Function Source() As ICollection

        Dim dv As New DataView(ds.EbtCatSubcats)

        dv.RowFilter = "Cat = '" & CatFilter & "'"

        ' When ExcludeCategory equals CatFilter the conditions contradict and the view is empty.
        If mExcludeCat <> String.Empty Then
            dv.RowFilter &= " and Cat <> '" & mExcludeCat & "'"
        End If

        If mExcludesubCat <> String.Empty Then
            dv.RowFilter &= " AND SubCat <> '" & mExcludesubCat & "'"
        End If

        dv.Sort = "SubCat"

        ' The view stays bound to the table, so matching rows added later appear in it.
        Return dv

    End Function

    Public Overrides Function TextField() As String

        ' The default dropdown displays the Subcategory<space>description.

        Return "SubcatDisplay"

    End Function

    Public Overrides Function ValueField() As String

        ' The actual value for the column is the subcategory value itself.

        Return "Subcat"

    End Function

    ''' <summary>
    ''' Returns SubcatDisplay ("Subcat SubcatDescription") of the first match rather than the bare
    ''' description, or "" when the pair is not loaded.
    ''' </summary>
    Public Function GetSubcatDesc(ByVal Cat As String, ByVal subcat As String) As String
        Dim dv As New DataView(ds.EbtCatSubcats)
        dv.RowFilter = "Cat = '" & Cat & "' AND SubCat = '" & subcat & "'"
        If dv.Count > 0 Then
            Return CStr(dv(0)("SubcatDisplay"))
        Else
            Return ""
        End If
    End Function

#End Region

End Class
