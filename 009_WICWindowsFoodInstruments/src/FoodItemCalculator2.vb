' Builds the quantity limits for one food item and one participant's calculator input. A
' constructor either looks up the item's limits row through CalcInput.FilterLimit or takes a row
' directly, and Init copies that row into fields. Init then derives package floors from the limit
' description and ends with Adjustment, which tightens maximums for infants aged 6 to 12 months on
' food package III. A missing row leaves the numeric limits at zero and the strings empty. Callers
' read the results through properties, most of which pass the stored Decimal through FloorCent on
' the way out.
Imports WIC.Common
Imports WIC.Common.Enums
Imports WIC.FoodInstruments

Public Class FoodItemCalculator2

#Region "Input Values"

    ''' <summary>
    ''' Kept so Adjustment can read the participant's status and infant flags after Init has copied
    ''' the row.
    ''' </summary>
    Private mCalcInput As FoodInstruments.CalculatorInputData

    Private mBaseFoodCategoryID As String
    Private mInitialQty As Decimal
    Private mMinQty As Decimal
    Private mMaxQty As Decimal
    Private mMaxRX As Decimal
    Private mMaxQtyOnCheck As Decimal

    Private mIncrementQty As Decimal

    Private mRetailPkgQty As Decimal

    Private mDistribution As String
    Private mDescription As String

    Private mFoodItemID As Integer

    Private mFoodLimitsRow As dsuspGetFoodItemLimitInfo.FoodLimitsRow

    Private mLimitDesc As String

    Private mMaxWithFood As Decimal
    Private mMaxFormWithThisFood As Decimal

    Private mLimitKey As String
    Private mLimitOrigin As String
    ''' <summary>
    ''' Set in Init when the limit origin starts with "B" or "3B"; only then is IncrementQty raised
    ''' to a package floor.
    ''' </summary>
    Private mFromBase As Boolean = False

    ''' <summary>
    ''' Formula amount already prescribed; Adjustment zeroes this item's maximums when it exceeds
    ''' MaxFormWithThisFood.
    ''' </summary>
    Private mFormulaOnRX As Decimal
    Private mIsBabyFoodOnRx As Boolean

#End Region

#Region "Output values"

    Public ReadOnly Property CalcInput() As CalculatorInputData
        Get
            Return mCalcInput
        End Get
    End Property

    Public ReadOnly Property BaseFoodCategoryID() As String
        Get
            Return mBaseFoodCategoryID
        End Get
    End Property

    Public Property InitialQty() As Decimal
        Get
            Return mInitialQty.FloorCent()
        End Get
        Set(ByVal value As Decimal)
            mInitialQty = value
        End Set
    End Property

    Public Property MinQty() As Decimal
        Get
            Return mMinQty.FloorCent()
        End Get
        Set(ByVal value As Decimal)
            mMinQty = value
        End Set
    End Property

    Public Property MaxQty() As Decimal
        Get
            Return mMaxQty.FloorCent()
        End Get
        Set(ByVal value As Decimal)
            mMaxQty = value
        End Set
    End Property

    Public Property MaxRX() As Decimal
        Get
            Return mMaxRX.FloorCent()
        End Get
        Set(ByVal value As Decimal)
            mMaxRX = value
        End Set
    End Property

    Public Property MaxQtyOnCheck() As Decimal
        Get
            ' A stored zero is reported as 90000, so callers comparing against this cap do not
            ' treat an unset cap as zero.
            If mMaxQtyOnCheck = 0 Then
                Return 90000
            Else
                Return mMaxQtyOnCheck.FloorCent()
            End If
        End Get
        Set(ByVal value As Decimal)
            mMaxQtyOnCheck = value
        End Set
    End Property

    Public Property IncrementQty() As Decimal
        Get
            Return mIncrementQty.FloorCent()
        End Get
        Set(ByVal value As Decimal)
            mIncrementQty = value
        End Set
    End Property

    Public Property RetailPkgQty() As Decimal
        Get
            ' Non-positive sizes, including the zero left by Clear, are replaced by 1 and written
            ' back, so callers that divide by this value, such as FoodItemDistributor, never
            ' divide by zero.
            If mRetailPkgQty <= 0 Then mRetailPkgQty = 1
            Return mRetailPkgQty.FloorCent()
        End Get
        Set(ByVal value As Decimal)
            mRetailPkgQty = value
        End Set
    End Property

    Public Property Distribution() As String
        Get
            Return mDistribution
        End Get
        Set(ByVal value As String)
            mDistribution = value
        End Set
    End Property

    Public Property Description() As String
        Get
            Return mDescription
        End Get
        Set(ByVal value As String)
            mDescription = value
        End Set
    End Property

    Public Property FoodItemID() As Integer
        Get
            Return mFoodItemID
        End Get
        Set(ByVal value As Integer)
            mFoodItemID = value
        End Set
    End Property

    Public ReadOnly Property FoodLimitsRow() As dsuspGetFoodItemLimitInfo.FoodLimitsRow
        Get
            Return mFoodLimitsRow
        End Get
    End Property

    Public Property LimitDesc() As String
        Get
            Return mLimitDesc
        End Get
        Set(ByVal value As String)
            mLimitDesc = value
        End Set
    End Property

    Public Property MaxWithFood() As Decimal
        Get
            Return mMaxWithFood
        End Get
        Set(ByVal value As Decimal)
            mMaxWithFood = value
        End Set
    End Property

    Public Property MaxFormWithThisFood() As Decimal
        Get
            Return mMaxFormWithThisFood
        End Get
        Set(ByVal value As Decimal)
            mMaxFormWithThisFood = value
        End Set
    End Property

#End Region

#Region "New"

    Sub New(ByVal CalcInput As FoodInstruments.CalculatorInputData, ByVal FoodItemID As Integer, _
            ByVal FormulaOnRX As Decimal, ByVal IsBabyFoodOnRx As Boolean)
        mFormulaOnRX = FormulaOnRX
        mIsBabyFoodOnRx = IsBabyFoodOnRx
        ' Whatever row FilterLimit returns for the ID goes to Init, which clears the limits when
        ' it is Nothing.
        Init(CalcInput, CalcInput.FilterLimit(FoodItemID))
    End Sub

    Sub New(ByVal CalcInput As FoodInstruments.CalculatorInputData, _
             ByVal R As dsuspGetFoodItemLimitInfo.FoodLimitsRow, ByVal FormulaOnRX As Decimal, _
             ByVal IsBabyFoodOnRx As Boolean)
        mFormulaOnRX = FormulaOnRX
        mIsBabyFoodOnRx = IsBabyFoodOnRx
        Init(CalcInput, R)
    End Sub

    Private Sub Init(ByVal CalcInput As FoodInstruments.CalculatorInputData, _
            ByVal R As dsuspGetFoodItemLimitInfo.FoodLimitsRow)
        mCalcInput = CalcInput
        mFoodLimitsRow = R
        ' Adjustment is skipped on this path, so the cleared zeros stand.
        If R Is Nothing Then
            Clear()
            Exit Sub
        End If

        mDistribution = R.Distribution
        mDescription = R.Description
        mFoodItemID = R.FOODITEMID

        mMaxQty = R.MaxQty
        mMinQty = R.MinQty
        mInitialQty = R.InitialQty
        mIncrementQty = R.IncrementQty
        ' MaxRX is never lower than MaxQty; a row with MaxRX 2 and MaxQty 3 yields MaxRX 3, before
        ' Adjustment may lower both.
        mMaxRX = Math.Max(R.MaxRX, mMaxQty)
        mMaxQtyOnCheck = R.MaxQtyOnCheck

        mLimitDesc = R.LimitDesc

        ' A null cap becomes Decimal.MaxValue, so Math.Min in Adjustment leaves the maximums
        ' unchanged and the formula comparison there never removes the item.
        If R.IsMaxFormWithThisFoodNull Then
            mMaxFormWithThisFood = Decimal.MaxValue
        Else
            mMaxFormWithThisFood = R.MaxFormWithThisFood
        End If

        If R.IsMaxWithFoodNull Then
            mMaxWithFood = Decimal.MaxValue
        Else
            mMaxWithFood = R.MaxWithFood
        End If

        mBaseFoodCategoryID = R.BaseFoodCategoryID
        mRetailPkgQty = R.RetailPkgQty

        ' LimitDesc is split on hyphens: the first piece becomes the key and the second the
        ' origin; "X - B1" gives key "X" and origin "B1", which marks the limit as from base.
        Dim part As String() = mLimitDesc.Split("-"c)
        mLimitKey = part(0).Trim
        If part.Length > 1 Then
            mLimitOrigin = part(1).Trim
            If mLimitOrigin.StartsWith("B") Then mFromBase = True
            If mLimitOrigin.StartsWith("3B") Then mFromBase = True
            If mFromBase Then
                ' Floor at Half a package (Not to be confused with the other floor)
                If mIncrementQty < 0.5D Then
                    mIncrementQty = 0.5D
                    ' floor at 1 package.
                ElseIf mIncrementQty < 1 Then
                    mIncrementQty = 1
                End If
            End If

        End If
        ' Runs last so its caps apply to the values just copied, including MaxRX after the
        ' Math.Max above.
        Adjustment()
    End Sub

    Private Sub Adjustment()
        ' Only status "I" with both IsInfant6to12 and HasFoodPackageIII set changes anything; all
        ' other inputs keep the row's limits.
        Select Case mCalcInput.WicStatusCodeAdjusted
            Case "I"
                If mCalcInput.IsInfant6to12 AndAlso mCalcInput.HasFoodPackageIII Then
                    Select Case mBaseFoodCategoryID
                        Case "A"
                            ' With MaxWithFood 4 and MaxQty 6, both MaxQty and MaxRX drop to 4; a
                            ' null MaxWithFood changes nothing.
                            If mIsBabyFoodOnRx Then
                                ' Override Baby Food to RX of WithFood if Less than RX
                                mMaxQty = Math.Min(mMaxWithFood, mMaxQty)

                                mMaxRX = Math.Min(mMaxWithFood, mMaxRX)
                            End If

                        Case "I", "K", "O", WIC.Common.Enums.BaseFoodCategory.InfantFruitAndVeg, WIC.Common.Enums.BaseFoodCategory.CashValue
                            ' For these categories a formula amount above the cap removes the item
                            ' by zeroing both maximums; an equal amount keeps it.
                            If mFormulaOnRX > MaxFormWithThisFood Then
                                mMaxQty = 0
                                mMaxRX = 0
                            End If
                    End Select
                End If
        End Select

    End Sub
    Private Sub Clear()
        ' Assigning Nothing to a Decimal stores zero, so every limit reads back as 0 except
        ' MaxQtyOnCheck (90000) and RetailPkgQty (1).
        mInitialQty = Nothing
        mMinQty = Nothing
        mMaxQty = Nothing
        mMaxRX = Nothing
        mMaxQtyOnCheck = Nothing

        mIncrementQty = Nothing

        mRetailPkgQty = Nothing
        mDistribution = ""
        mLimitDesc = ""

    End Sub

#End Region

End Class
