' Holds one prescription record: the WIC id, date, status and type keys, audit stamps, and a
' FoodPrescriptionItems collection of per-food lines. Both constructors run InitObject first,
' which loads the field mappings and defaults before any property is set. Most helpers walk the
' item lines and look up each FoodItemId through the shared minfo FoodInfo instance. They then
' answer or act on the food's category (baby food or formula), and skip lines whose lookup returns
' Nothing. Each helper returns False or zero, or does nothing, when the collection is Nothing.
' FindFoodPrescriptionItem is the exception: it creates an empty collection first.
Imports DRALENIA.BPDS
Imports WIC.Common

Public Class FoodPrescription
    Inherits BusinessObject

#Region "Table field declarations"

    Dim mStateWicId As String
    Dim mPrescriptionDate As Date
    Dim mHasEnhancedBreastfeedingItems As Boolean
    Dim mWicStatusCode As String
    Dim mFoodPrescriptionTypeId As Integer
    Dim mCreateUserId As String
    Dim mCreateDate As Date
    Dim mModifyUserId As String
    Dim mModifyDate As Date
    Dim mUpdateRecordCode As String
    Dim mFoodItems As FoodPrescriptionItems
    ''' <summary>
    ''' Shared FoodInfo that every category helper below uses to turn a line's FoodItemId into a
    ''' FoodItem.
    ''' </summary>
    Dim minfo As New FoodInfo

#End Region

#Region "Constructors"
    Public Sub New()

        InitObject()

    End Sub

    ''' <summary>
    ''' InitObject runs before the assignments so the mappings and defaults exist, and the given
    ''' values then overwrite them. The items collection is stored as passed, including Nothing.
    ''' </summary>
    Public Sub New(ByVal stateWicID As String _
                  , ByVal prescriptionDate As Date _
                  , ByVal wicStatusCode As String _
                  , ByVal foodPrescriptionItems As FoodPrescriptionItems)

        InitObject()

        Me.StateWicId = stateWicID
        Me.PrescriptionDate = prescriptionDate
        Me.WicStatusCode = wicStatusCode
        Me.FoodPrescriptionItems = foodPrescriptionItems

    End Sub

#End Region

#Region "Properties"

    Public Property StateWicId() As String
        Get
            Return mStateWicId
        End Get
        Set(ByVal value As String)
            mStateWicId = value
        End Set
    End Property

    Public Property PrescriptionDate() As Date
        Get
            Return mPrescriptionDate
        End Get
        Set(ByVal value As Date)
            mPrescriptionDate = value
        End Set
    End Property

    Public Property HasEnhancedBreastfeedingItems() As Boolean
        Get
            Return mHasEnhancedBreastfeedingItems
        End Get
        Set(ByVal value As Boolean)
            mHasEnhancedBreastfeedingItems = value
        End Set
    End Property

    Public Property WicStatusCode() As String
        Get
            Return mWicStatusCode
        End Get
        Set(ByVal value As String)
            mWicStatusCode = value
        End Set
    End Property

    Public Property FoodPrescriptionTypeId() As Integer
        Get
            Return mFoodPrescriptionTypeId
        End Get
        Set(ByVal value As Integer)
            mFoodPrescriptionTypeId = value
        End Set
    End Property

    Public Property UpdateRecordCode() As String
        Get
            Return mUpdateRecordCode
        End Get
        Set(ByVal value As String)
            mUpdateRecordCode = value
        End Set
    End Property

    Public Property CreateUserId() As String
        Get
            Return mCreateUserId
        End Get
        Set(ByVal value As String)
            mCreateUserId = value
        End Set
    End Property

    Public Property CreateDate() As Date
        Get
            Return mCreateDate
        End Get
        Set(ByVal value As Date)
            mCreateDate = value
        End Set
    End Property

    Public Property ModifyUserId() As String
        Get
            Return mModifyUserId
        End Get
        Set(ByVal value As String)
            mModifyUserId = value
        End Set
    End Property

    Public Property ModifyDate() As Date
        Get
            Return mModifyDate
        End Get
        Set(ByVal value As Date)
            mModifyDate = value
        End Set
    End Property

    Public Property FoodPrescriptionItems() As FoodPrescriptionItems
        Get
            Return mFoodItems
        End Get
        Set(ByVal value As FoodPrescriptionItems)
            mFoodItems = value
        End Set
    End Property

#End Region

#Region "Methods"

    ''' <summary>
    ''' Loads the column mappings into FieldValues, then resets the scalar fields. Strings become
    ''' empty, dates become Date.MinValue (the "not set" value Verify tests for) and the type id
    ''' becomes 0. mFoodItems and mHasEnhancedBreastfeedingItems are not reset here.
    ''' </summary>
    Protected Overrides Sub InitObject()

        'Set the field mappings
        Me.FieldMappings = Mapping.FoodPrescriptionMapping.GetMappings()
        FieldValues.Load(FieldMappings)

        mStateWicId = ""
        mPrescriptionDate = Date.MinValue
        mWicStatusCode = ""
        mCreateUserId = ""
        mCreateDate = Date.MinValue
        mModifyUserId = ""
        mModifyDate = Date.MinValue
        mUpdateRecordCode = ""
        mFoodPrescriptionTypeId = 0

    End Sub

    ''' <summary>
    ''' Clears BrokenRules first, so rules from an earlier call never linger. The only check is that
    ''' PrescriptionDate has been set; its message comes from the ResourceManager with {Control
    ''' Label} replaced by "Effective Date". Exceptions are not rethrown but recorded as a field
    ''' error with their message, so callers must read BrokenRules.
    ''' </summary>
    Public Overrides Sub Verify()

        BrokenRules.Clear()

        Dim impRM As New ResourceManager

        Try
            ' Date field validations
            If PrescriptionDate = Date.MinValue Then
                BrokenRules.Add( _
                    Rule.LevelTypeEnum.FieldError _
                    , impRM.GetString(10032D).Replace("{Control Label}", "Effective Date") _
                    , "" _
                    , "EffectiveDate" _
                    )
            End If

        Catch impException As Exception
            'catch all
            BrokenRules.Add( _
                           Rule.LevelTypeEnum.FieldError _
                           , impException.Message _
                           , "" _
                           , "" _
                           )

        Finally
            impRM = Nothing
        End Try

    End Sub

    ''' <summary>
    ''' Returns True at the first line whose looked-up food is flagged IsBabyFood; lines with
    ''' unknown food ids are passed over.
    ''' </summary>
    Public Function HasBabyFood() As Boolean
        If Me.FoodPrescriptionItems Is Nothing Then Return False

        For Each rxItem As FoodPrescriptionItem In Me.FoodPrescriptionItems
            Dim food As FoodItem = minfo.GetFoodItem(rxItem.FoodItemId)
            If food IsNot Nothing AndAlso food.IsBabyFood Then Return True
        Next
        Return False
    End Function

    Public Sub RemoveBabyFood()
        If Me.FoodPrescriptionItems Is Nothing Then Exit Sub

        Dim food As FoodItem
        For x = Me.FoodPrescriptionItems.Count - 1 To 0 Step -1
            food = minfo.GetFoodItem(Me.FoodPrescriptionItems.Item(x).FoodItemId)
            If food IsNot Nothing AndAlso food.IsBabyFood Then
                Me.FoodPrescriptionItems.RemoveAt(x)
            End If
        Next

    End Sub

    ''' <summary>
    ''' Adds up formula quantities in the base unit. Each formula line gets its own UomConverter
    ''' built from its FoodItem, so lines in different units are converted before summing.
    ''' Non-formula and unknown lines add nothing, and a prescription with no formula gives zero.
    ''' </summary>
    Public Function FormulaQty() As Decimal
        If Me.FoodPrescriptionItems Is Nothing Then Return Decimal.Zero

        Dim totalQty As Decimal = New Decimal
        For Each item As FoodPrescriptionItem In Me.FoodPrescriptionItems
            Dim food As FoodItem = minfo.GetFoodItem(item.FoodItemId)
            If food IsNot Nothing AndAlso food.BaseFoodCategoryId = WIC.Common.Enums.BaseFoodCategory.Formula Then
                Dim converter As New UomConverter(food)
                totalQty = totalQty + converter.ConvertFoodItemQtyToBase(item.ItemQuantity)
            End If
        Next
        Return totalQty
    End Function

    ''' <summary>
    ''' Uses the same Formula category test as FormulaQty, but stops at the first match.
    ''' </summary>
    Public Function HasFormula() As Boolean
        If Me.FoodPrescriptionItems Is Nothing Then Return False

        For x = 0 To Me.FoodPrescriptionItems.Count - 1
            Dim food As FoodItem = minfo.GetFoodItem(Me.FoodPrescriptionItems.Item(x).FoodItemId)
            If food IsNot Nothing AndAlso food.BaseFoodCategoryId = WIC.Common.Enums.BaseFoodCategory.Formula Then Return True
        Next

        Return False
    End Function

    ''' <summary>
    ''' Removes every line in the Formula base category, iterating from the end so removals do not
    ''' shift unvisited indexes.
    ''' </summary>
    Public Sub RemoveAllFormula()
        If Me.FoodPrescriptionItems Is Nothing Then Exit Sub

        Dim food As FoodItem
        For x = Me.FoodPrescriptionItems.Count - 1 To 0 Step -1
            food = minfo.GetFoodItem(Me.FoodPrescriptionItems.Item(x).FoodItemId)
            If food IsNot Nothing AndAlso food.BaseFoodCategoryId = WIC.Common.Enums.BaseFoodCategory.Formula Then
                Me.FoodPrescriptionItems.RemoveAt(x)
            End If
        Next

    End Sub

    ''' <summary>
    ''' Counts formula lines rather than summing quantities: two formula lines of any size give 2.
    ''' The loop runs backwards but removes nothing, so direction does not affect the result.
    ''' </summary>
    Public Function NumberOfFormulas() As Integer
        If Me.FoodPrescriptionItems Is Nothing Then Return 0

        Dim count As Integer = 0
        For x = Me.FoodPrescriptionItems.Count - 1 To 0 Step -1
            Dim food As FoodItem = minfo.GetFoodItem(Me.FoodPrescriptionItems.Item(x).FoodItemId)
            If food IsNot Nothing AndAlso food.BaseFoodCategoryId = WIC.Common.Enums.BaseFoodCategory.Formula Then
                count += 1
            End If
        Next
        Return count
    End Function

    ''' <summary>
    ''' Removes every line with this FoodItemId, not just the first. No FoodInfo lookup is made, so
    ''' ids unknown to FoodInfo are removed too.
    ''' </summary>
    Public Sub RemoveFoodID(ByVal FoodID As Integer)
        If Me.FoodPrescriptionItems Is Nothing Then Exit Sub

        For x = Me.FoodPrescriptionItems.Count - 1 To 0 Step -1
            If Me.FoodPrescriptionItems(x).FoodItemId = FoodID Then
                Me.FoodPrescriptionItems.RemoveAt(x)
            End If
        Next

    End Sub

    ''' <summary>
    ''' Returns the first line with this FoodItemId. A missing collection is created even when
    ''' createAsNeeded is False. A created line starts at quantity zero with this prescription's
    ''' date and WIC id, so RemoveItemsZeroQty drops it unless a quantity is set.
    ''' </summary>
    Public Function FindFoodPrescriptionItem(ByVal FoodItemId As Integer _
                    , ByVal createAsNeeded As Boolean) As FoodPrescriptionItem

        If Me.FoodPrescriptionItems Is Nothing Then Me.FoodPrescriptionItems = New FoodPrescriptionItems

        For Each item As FoodPrescriptionItem In Me.FoodPrescriptionItems
            If item.FoodItemId = FoodItemId Then Return item
        Next

        ' Didn't find an item, add it if instructed
        If createAsNeeded Then
            Dim newitem As New FoodPrescriptionItem

            newitem.FoodItemId = FoodItemId
            newitem.ItemQuantity = Decimal.Zero
            newitem.PrescriptionDate = Me.PrescriptionDate
            newitem.StateWicId = Me.StateWicId
            Me.FoodPrescriptionItems.Add(newitem)
            Return newitem
        End If

        Return Nothing
    End Function

    ''' <summary>
    ''' Drops lines whose quantity is exactly zero and returns how many were removed; count starts
    ''' at VB's default of 0.
    ''' </summary>
    Public Function RemoveItemsZeroQty() As Integer
        Dim count As Integer
        If Me.FoodPrescriptionItems Is Nothing Then Return 0

        ' Remove 0 qty items
        For i As Integer = Me.FoodPrescriptionItems.Count - 1 To 0 Step -1
            If Me.FoodPrescriptionItems(i).ItemQuantity = Decimal.Zero Then
                count += 1
                Me.FoodPrescriptionItems.RemoveAt(i)
            End If
        Next
        Return count
    End Function

    ''' <summary>
    ''' Use this instead of the PrescriptionDate setter: it also pushes the date into each line, and
    ''' each line pushes it into its reason codes, keeping the keys in agreement.
    ''' </summary>
    Public Sub SetPrescriptionDate(ByVal dt As Date)
        PrescriptionDate = dt
        If Not (FoodPrescriptionItems Is Nothing) Then
            For Each item As FoodPrescriptionItem In FoodPrescriptionItems
                item.SetPrescriptionDate(dt)
            Next
        End If
    End Sub

#End Region

End Class
