' Represents one food category list entry: a food item id, its base food category id, a
' description, a WIC status and an active flag. Construction runs InitObject, which loads the
' field mappings into the base object's field values and then resets each field.
' FoodCategoryListItems gives typed positional access to a collection of these entries.
Imports DRALENIA.BPDS.DataAccess

Public Class FoodCategoryListItem
    Inherits DRALENIA.BPDS.BusinessObject

#Region " Private Variables "
    Private mFoodItemId As Integer
    Private mBaseFoodCategoryId As String
    Private mDescription As String
    Private mWicStatus As String
    Private mActive As Boolean
#End Region

#Region " Public Properties "
    Public Property FoodItemId As Integer
        Get
            Return mFoodItemId
        End Get
        Set(Value As Integer)
            mFoodItemId = Value
        End Set
    End Property
    Public Property BaseFoodCategoryId As String
        Get
            Return mBaseFoodCategoryId
        End Get
        Set(Value As String)
            mBaseFoodCategoryId = Value
        End Set
    End Property
    Public Property Description As String
        Get
            Return mDescription
        End Get
        Set(Value As String)
            mDescription = Value
        End Set
    End Property
    Public Property WicStatus As String
        Get
            Return mWicStatus
        End Get
        Set(Value As String)
            mWicStatus = Value
        End Set
    End Property
    Public Property Active As Boolean
        Get
            Return mActive
        End Get
        Set(Value As Boolean)
            mActive = Value
        End Set
    End Property
#End Region


#Region " Not Implemented Methods "
#End Region

#Region " NotOverridable Methods "
#End Region

#Region " Overridable Methods "
#End Region

#Region " Constructor "

    ''' <summary>
    ''' Every new entry starts from the InitObject defaults.
    ''' </summary>
    Public Sub New()
        InitObject()
    End Sub
#End Region

#Region " Create, Save, Delete "

    ''' <summary>
    ''' initialize private variables 
    ''' </summary>
    ''' <remarks></remarks>
    Protected Overrides Sub InitObject()
        ' FieldMappings is set first because FieldValues.Load reads it.
        MyBase.FieldMappings = (New Mapping.FoodCategoryListItemMapping()).GetMappings()
        MyBase.FieldValues.Load(MyBase.FieldMappings)

        ' Nothing resets the id to 0 and Active to False; the strings start as String.Empty rather
        ' than Nothing.
        mFoodItemId = Nothing
        mBaseFoodCategoryId = String.Empty
        mDescription = String.Empty
        mWicStatus = String.Empty
        mActive = Nothing
    End Sub

    ''' <summary>
    ''' verify objects are correct
    ''' </summary>
    ''' <remarks></remarks>
    Public Overrides Sub Verify()
    End Sub
#End Region

End Class

''' <summary>
''' Its indexer shadows the base collection's so items come back as FoodCategoryListItem without a
''' cast.
''' </summary>
Public Class FoodCategoryListItems
    Inherits DRALENIA.BPDS.BusinessObjectCollection
    Default Public Shadows ReadOnly Property Item(ByVal index As Integer) As FoodCategoryListItem
        Get
            Return MyBase.Item(index)
        End Get
    End Property
End Class
