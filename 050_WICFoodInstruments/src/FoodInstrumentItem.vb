' Represents one food item line on a food instrument: the distribution item and food item, the
' quantity, a description, an optional linkage to another item, and audit user and date fields.
' The parameterized constructor builds a line from an ItemPurchaseSize, using
' LoadFoodDistributionItem for descriptions and SetCashValue for the cash value flag, then applies
' OR or alternating linkage. CreateInsert turns the current values into literal INSERT text for
' either the regular table or the EBT pending table, writing NULL for empty users and dates.
Imports DRALENIA.BPDS.DataAccess
Imports WIC.Common.Enums


<Serializable()>
Public Class FoodInstrumentItem
    Inherits DRALENIA.BPDS.BusinessObject

    ' These are all of the field level variables that represent the fields
    ' defined in the mapping file.
    Private mFoodInstrumentId As Integer
    Private mDistributionItemId As Integer
    Private mItemQuantity As Decimal
    Private mFoodItemId As Integer
    Private mDescription As String
    ''' <summary>
    ''' The linkage code selects how the constructor treats the linked item: empty means none, an OR
    ''' link extends the description, and an alternate link swaps items in even months.
    ''' </summary>
    Private mLinkageTypeCode As String
    Private mLinkageDistributionItemId As Integer
    Private mFoodInstrumentSetId As Integer
    Private mSerialNo As String
    Private mCreateUserId As String
    Private mCreateDate As Date
    Private mModifyUserId As String
    Private mModifyDate As Date
    Private mIsCashValueFoodItem As Boolean
    ''' <summary>
    ''' Exposed through FoodInstrVoidReplaceReturnInfo, whose name differs from this field's.
    ''' </summary>
    Private mFiVoidReplaceReturnInfo As String

    Public Property SerialNo As String
        Get
            Return mSerialNo
        End Get
        Set(value As String)
            mSerialNo = value
        End Set
    End Property


    Public Property FoodInstrumentSetId As Integer
        Get
            Return mFoodInstrumentSetId
        End Get
        Set(value As Integer)
            mFoodInstrumentSetId = value
        End Set
    End Property


    Public Property FoodInstrumentId() As Integer
        Get
            Return mFoodInstrumentId
        End Get
        Set(ByVal Value As Integer)
            mFoodInstrumentId = Value
        End Set
    End Property

    Public Property DistributionItemId() As Integer
        Get
            Return mDistributionItemId
        End Get
        Set(ByVal Value As Integer)
            mDistributionItemId = Value
        End Set
    End Property

    Public Property ItemQuantity() As Decimal
        Get
            Return mItemQuantity
        End Get
        Set(ByVal Value As Decimal)
            mItemQuantity = Value
        End Set
    End Property

    Public Property FoodItemId() As Integer
        Get
            Return mFoodItemId
        End Get
        Set(ByVal Value As Integer)
            mFoodItemId = Value
        End Set
    End Property

    Public Property Description() As String
        Get
            Return mDescription
        End Get
        Set(ByVal Value As String)
            mDescription = Value
        End Set
    End Property

    Public Property LinkageTypeCode() As String
        Get
            Return mLinkageTypeCode
        End Get
        Set(ByVal value As String)
            mLinkageTypeCode = value
        End Set
    End Property

    Public Property LinkageDistributionItemId() As Integer
        Get
            Return mLinkageDistributionItemId
        End Get
        Set(ByVal value As Integer)
            mLinkageDistributionItemId = value
        End Set
    End Property

    Public Property CreateUserId() As String
        Get
            Return mCreateUserId
        End Get
        Set(ByVal Value As String)
            mCreateUserId = Value
        End Set
    End Property
    Public Property CreateDate() As Date
        Get
            Return mCreateDate
        End Get
        Set(ByVal Value As Date)
            mCreateDate = Value
        End Set
    End Property
    Public Property ModifyUserId() As String
        Get
            Return mModifyUserId
        End Get
        Set(ByVal Value As String)
            mModifyUserId = Value
        End Set
    End Property
    Public Property ModifyDate() As Date
        Get
            Return mModifyDate
        End Get
        Set(ByVal Value As Date)
            mModifyDate = Value
        End Set
    End Property
    Public Property IsCashValueFoodItem() As Boolean
        Get
            Return mIsCashValueFoodItem
        End Get
        Set(ByVal Value As Boolean)
            mIsCashValueFoodItem = Value
        End Set
    End Property

    Public Property FoodInstrVoidReplaceReturnInfo() As String
        Get
            Return mFiVoidReplaceReturnInfo
        End Get
        Set(ByVal Value As String)
            mFiVoidReplaceReturnInfo = Value
        End Set
    End Property

    Public Sub New()
    End Sub

    ''' <summary>
    ''' An overrideQty of -1 means no override, so any value of 0 or above, including 0, replaces
    ''' ips.RequiredUnits. The distribution item must exist in the reference data, because its
    ''' Description and BaseFoodCategoryId are read without a check.
    ''' </summary>
    Public Sub New(ips As ItemPurchaseSize, isEvenMonth As Boolean, Optional ByVal overrideQty As Decimal = -1, Optional ByVal round As Boolean = True)
        mDistributionItemId = ips.DistributionItemId
        Dim dataItem = LoadFoodDistributionItem(mDistributionItemId)
        If overrideQty >= 0 Then
            mItemQuantity = overrideQty
        Else
            mItemQuantity = ips.RequiredUnits
        End If

        If round Then
            ' Int rounds down, so 2.75 becomes 2; this happens before any linkage conversion
            ' below.
            mItemQuantity = Int(mItemQuantity)
        End If


        mFoodItemId = ips.FoodItemId

        ' The cash value flag comes from the loaded distribution item's base food category, not
        ' from ips.
        SetCashValue(dataItem.BaseFoodCategoryId)

        mDescription = dataItem.Description
        mLinkageDistributionItemId = ips.LinkedDistributionItemId
        mLinkageTypeCode = ips.LinkageType


        Select Case mLinkageTypeCode
            Case ""
            Case LinkageType.TypeOR
                Dim linkedItem = LoadFoodDistributionItem(mLinkageDistributionItemId)
                ' The converted quantity is inserted with no space before the linked description:
                ' quantity 2 with ConversionFactor 1.5 gives "<own> OR 3<linked>".
                Me.Description = mDescription & " OR " & mItemQuantity * ips.ConversionFactor & linkedItem.Description
            Case LinkageType.TypeAlt
                ' In odd months the primary item is kept. In even months the line takes the linked
                ' item's description and DistributionItemId and multiplies the quantity by
                ' ConversionFactor; for example, rounded quantity 3 with factor 0.5 gives 1.5,
                ' which is not rounded again. FoodItemId and the cash value flag still come from
                ' the primary item.
                If isEvenMonth Then
                    Dim linkedItem = LoadFoodDistributionItem(mLinkageDistributionItemId)
                    mDescription = linkedItem.Description
                    mDistributionItemId = linkedItem.DistributionItemId
                    mItemQuantity = mItemQuantity * ips.ConversionFactor
                End If
        End Select
    End Sub


    ''' <summary>
    ''' Mappings and field values are loaded before the fields are reset; the linkage fields,
    ''' FoodInstrumentSetId and the void replace return text are not reset here.
    ''' </summary>
    Protected Overrides Sub InitObject()
        FieldMappings = Wic.FoodInstruments.Mapping.FoodInstrumentItemMapping.GetMappings

        ' You only have to run this line once to initialize a member collection. Thereafter, you can just call clear.
        ' If you add a member of a new status to the array, the collection is automatically initialized.
        FieldValues.Load(FieldMappings)
        mSerialNo = String.Empty
        mDescription = String.Empty
        mFoodInstrumentId = 0
        mDistributionItemId = 0
        mItemQuantity = 0
        mFoodItemId = 0
        mCreateUserId = ""
        mCreateDate = Date.MinValue
        mModifyUserId = ""
        mModifyDate = Date.MinValue
        mIsCashValueFoodItem = False


    End Sub

    ''' <summary>
    ''' Sets the cash value indicator of the item
    ''' </summary>
    ''' <param name="BaseFoodCategoryID"></param>
    ''' <remarks></remarks>
    Public Sub SetCashValue(ByVal BaseFoodCategoryID As String)

        ' The flag is overwritten either way, so a later call replaces any earlier result.
        If BaseFoodCategoryID = WIC.Common.Enums.BaseFoodCategory.CashValue Then
            mIsCashValueFoodItem = True
        Else
            mIsCashValueFoodItem = False
        End If
    End Sub

    ' Use this method to add custom verification code for client side verification of the object
    ' You can use the DRALENIA.BPDS.Base.Validator object for most validations
    ' Use this method to implement all business rules involving the combination of more than one
    ' field in this object. e.g. If field x has a certain value, then fields y MUST have a 
    ' value. Field level validations cannot be included in this method.
    Public Overrides Sub Verify()
    End Sub

    ''' <summary>
    ''' IsTempEBTSave only chooses the table; the columns and values are the same. The four numbers
    ''' are concatenated as text, so zero IDs are written as 0. With IDs 10, 5 and 7, quantity 2 and
    ''' no users or dates, the values part is "values ( 10, 5,2,7, NULL, NULL, NULL, NULL ) ".
    ''' </summary>
    Public Function CreateInsert(Optional ByVal IsTempEBTSave As Boolean = False) As String
        Dim sql As String = ""
        If IsTempEBTSave Then
            sql = " INSERT INTO EBTPENDING_FOODINSTRUMENTITEM (FoodInstrumentID, DistributionItemID, ItemQuantity, FoodItemID, CreateUserId, CreateDtTm, ModifyUserId, ModifyDtTm) values ( " &
                FoodInstrumentId & ", " & DistributionItemId & "," & ItemQuantity & "," & FoodItemId & ", "
        Else
            sql = " INSERT INTO FoodInstrumentItem (FoodInstrumentID, DistributionItemID, ItemQuantity, FoodItemID, CreateUserId, CreateDtTm, ModifyUserId, ModifyDtTm) values ( " &
                FoodInstrumentId & ", " & DistributionItemId & "," & ItemQuantity & "," & FoodItemId & ", "
        End If

        ' Empty user IDs and Date.MinValue dates become NULL, and each value carries a trailing
        ' comma and space so the next one can follow.
        If CreateUserId = "" Then
            sql = sql & "NULL, "
        Else
            sql = sql & Sql4String(CreateUserId)
        End If

        If CreateDate = Date.MinValue Then
            sql = sql & "NULL, "
        Else
            sql = sql & Sql4DateTime(CreateDate)
        End If

        If ModifyUserId = "" Then
            sql = sql & "NULL, "
        Else
            sql = sql & Sql4String(ModifyUserId)
        End If

        ' ModifyDate is the last value, so it is written inline without a trailing comma, quoted
        ' in the current culture's ToString format.
        If ModifyDate = Date.MinValue Then
            sql = sql & "NULL "
        Else
            sql = sql & "'" & ModifyDate.ToString & "' "
        End If

        sql += ") "

        Return sql
    End Function

    ''' <summary>
    ''' Each Sql4 helper returns its value followed by ", ", so its output cannot be the last value
    ''' before the closing parenthesis. Here, zero is written as NULL.
    ''' </summary>
    Private Function Sql4Number(ByVal Number As Integer) As String
        If Number = 0 Then
            Return "NULL, "
        Else
            Return CStr(Number) & ", "
        End If
    End Function

    ''' <summary>
    ''' Here, zero is kept as 0 instead of becoming NULL.
    ''' </summary>
    Private Function Sql4NumberAllow0(ByVal Number As Integer) As String
        If Number = 0 Then
            Return "0" & ", "
        Else
            Return CStr(Number) & ", "
        End If
    End Function

    ''' <summary>
    ''' Zero becomes NULL, so a quantity of 0 cannot be written as a number through this helper.
    ''' </summary>
    Private Function Sql4Decimal(ByVal Number As Decimal) As String
        If Number = 0 Then
            Return "NULL, "
        Else
            Return CStr(Number) & ", "
        End If
    End Function
    Private Function Sql4Boolean(ByVal value As Boolean) As String
        If value Then
            Return "'Y', "
        Else
            Return "'N', "
        End If
    End Function
    ''' <summary>
    ''' Writes only the date part, in the current culture's short date format; Date.MinValue becomes
    ''' NULL.
    ''' </summary>
    Private Function Sql4Date(ByVal aDate As Date) As String
        If aDate = Date.MinValue Then
            Return "NULL, "
        Else
            Return "'" & aDate.ToShortDateString() & "', "
        End If
    End Function
    ''' <summary>
    ''' Writes the date and time in the current culture's default format; Date.MinValue becomes
    ''' NULL.
    ''' </summary>
    Private Function Sql4DateTime(ByVal aDate As Date) As String
        If aDate = Date.MinValue Then
            Return "NULL, "
        Else
            Return "'" & aDate.ToString & "', "
        End If
    End Function
    Private Function Sql4String(ByVal aString As String) As String
        ' Nothing, empty or whitespace-only text becomes NULL; other text is quoted with single
        ' quotes doubled, so it's becomes 'it''s'.
        If aString Is Nothing OrElse aString.Trim().Length = 0 Then
            Return "NULL, "
        Else
            Return "'" + aString.Replace("'", "''") + "', "
        End If
    End Function

    Private Function LoadFoodDistributionItem(ByVal distributionItemId As Integer) As FoodDistributionItem
        ' A Static local in an instance method lives once per object, so each FoodInstrumentItem
        ' reads the distribution item table once and reuses it for later lookups, such as the
        ' linked item lookups in the constructor.
        Static cachedItems As FooddistributionItems = Nothing
        Dim foundItems As FooddistributionItems
        Dim itemFilters As DRALENIA.BPDS.DataAccess.Filters

        If cachedItems Is Nothing Then
            cachedItems = New FooddistributionItems
            Dim refData As New WIC.LocalCache.LocalReferenceData
            refData.GetData(WIC.LocalCache.LocalReferenceData.TableEnum.FoodDistributionItem, Mapping.FoodDistributionItemMapping.GetMappings(), cachedItems, Nothing, False)
        End If

        foundItems = New FooddistributionItems
        itemFilters = New DRALENIA.BPDS.DataAccess.Filters
        itemFilters.Add(New DRALENIA.BPDS.DataAccess.Filter("DistributionitemId", DRALENIA.BPDS.DataAccess.OperatorType.Equal, distributionItemId), DRALENIA.BPDS.DataAccess.ComparerType.And)
        ' Searches the cached list for a matching DistributionitemId; the first match is returned,
        ' and no match gives Nothing.
        foundItems = cachedItems.Search(itemFilters)
        If foundItems.Count > 0 Then
            Return foundItems(0)
        End If
        Return Nothing
    End Function

End Class
