''' <summary>
''' Contains the maximum quantity information for a single base food category.
''' </summary>
''' <remarks></remarks>
Public Class BaseQtyLimit
    Private mBaseCategoryID As String
    Private mBaseMaxQty As Decimal
    Private mBaseMaxRX As Decimal

    Public Property BaseCategoryID() As String
        Get
            Return mBaseCategoryID
        End Get
        Set(ByVal value As String)
            mBaseCategoryID = value
        End Set
    End Property

    Public Property BaseMaxQty() As Decimal
        Get
            Return mBaseMaxQty
        End Get
        Set(ByVal value As Decimal)
            mBaseMaxQty = value
        End Set
    End Property

    Public Property BaseMaxRX() As Decimal
        Get
            Return mBaseMaxRX
        End Get
        Set(ByVal value As Decimal)
            mBaseMaxRX = value
        End Set
    End Property

    Public Sub New(ByVal BaseFoodCategoryID As String, ByVal baseMaxQty As Decimal, ByVal baseMaxRX As Decimal)
        mBaseCategoryID = BaseFoodCategoryID
        mBaseMaxQty = baseMaxQty
        mBaseMaxRX = baseMaxRX
    End Sub

End Class

''' <summary>
''' Contains a collection of maximum quantity information for all systems base food categories
''' </summary>
''' <remarks></remarks>
Public Class BaseQtyLimits
    ''' <summary>
    ''' Keyed by base food category id using the dictionary's default comparer, so lookups are
    ''' case-sensitive.
    ''' </summary>
    Private mLimits As Dictionary(Of String, BaseQtyLimit)

    ''' <summary>
    ''' Returns the maximum quantity information for a base food category id.  
    ''' If the base food category cannot be found, a BaseQtyLimit object
    ''' is returned with BaseCategoryID of the requested category id and
    ''' MaxQty and MaxRX of 0.  
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Default Public ReadOnly Property Item(ByVal BaseFoodCategoryID As String) As BaseQtyLimit
        Get
            If mLimits.ContainsKey(BaseFoodCategoryID) Then
                Return mLimits(BaseFoodCategoryID)
            Else
                ' The zero limit is not stored. Each miss returns a new object, and changes made
                ' to it are lost.
                Return New BaseQtyLimit(BaseFoodCategoryID, 0, 0)
            End If
        End Get
    End Property

    Public Sub New()
        mLimits = New Dictionary(Of String, BaseQtyLimit)
    End Sub
    ''' <summary>
    ''' Clears first, so the result holds only this dataset's rows. A repeated category id makes Add
    ''' throw an ArgumentException, leaving only the limits added before it.
    ''' </summary>
    Public Sub Load(ByVal ds As dsuspGetBaseCatLimitInfo)
        mLimits.Clear()

        For Each dr As dsuspGetBaseCatLimitInfo.BaseFoodCategoriesRow In ds.BaseFoodCategories

            Dim limit As New BaseQtyLimit(dr.BaseFoodCategoryID, dr.BaseMaxQty, dr.BaseMaxRX)
            mLimits.Add(limit.BaseCategoryID, limit)
        Next
    End Sub

    Public Function CanHaveFormula() As Boolean
        Return Me.CanHave(Common.Enums.BaseFoodCategory.Formula)
    End Function

    ''' <summary>
    ''' True if either BaseMaxQty or BaseMaxRX is above zero. For example, MaxQty 0 with MaxRX 2
    ''' gives True, and an unknown id gives False.
    ''' </summary>
    Public Function CanHave(ByVal baseFoodCategoryID As String) As Boolean
        If Me.Item(baseFoodCategoryID).BaseMaxQty > 0 Then Return True
        If Me.Item(baseFoodCategoryID).BaseMaxRX > 0 Then Return True
        Return False
    End Function

End Class
