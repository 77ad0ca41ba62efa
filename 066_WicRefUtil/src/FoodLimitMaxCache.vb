''' <summary>
''' Caches, per key, one MaxMin summary of the food item limits that the service agent returns for
''' that key. GetMaxMin checks the dictionary, calls Load on a miss, then checks again. Load
''' converts each limit's quantities to base units with a UomConverter built for that limit's food
''' item, keeping the smallest MinQty and the largest of each maximum. A key stored as Nothing stays
''' present, so later calls return Nothing without reloading. For example, converted minimums 2 and
''' 5 with maximums 10 and 8 give MinQty 2 and MaxQty 10.
''' </summary>
Public Class FoodLimitMaxCache

    Private mBaseCatID As String

    Public  Sub New(ByVal  baseCatID As String)
        mBaseCatID = basecatid
    End Sub

    Private mDicMaxMin As New Dictionary(Of String, MaxMin)

    Public Function GetMaxMin(ByVal Key As String) As MaxMin

        If mDicMaxMin.ContainsKey(Key) Then
            Return mDicMaxMin(Key)
        End If
        'load this food item and try again

        Load(key)

        If mDicMaxMin.ContainsKey(key) Then
            Return mDicMaxMin(key)
        Else
            Return Nothing
        End If

    End Function

    Private Sub Load(ByVal Key As String)
        Dim bagLimit As WIC.FoodInstruments.FoodItemLimits = WIC.ServiceAgents.Instance.FoodInstrumentServiceAgent.GetFoodItemLimitsByKey(Key)
        Dim lMaxMin As MaxMin = New MaxMin()
        Dim dtl As WIC.FoodInstruments.UomConverter
        For Each limit As WIC.FoodInstruments.FoodItemLimit In bagLimit
            dtl = New WIC.FoodInstruments.UomConverter(limit.FoodItemID)
            Dim lBase As Decimal = dtl.ConvertFoodItemQtyToBase(limit.MinQty)
            If lBase < lMaxMin.MinQty Then
                lMaxMin.MinQty = lBase
            End If

            lBase = dtl.ConvertFoodItemQtyToBase(limit.MaxQty)
            If lBase > lMaxMin.MaxQty Then
                lMaxMin.MaxQty = lBase
            End If

            lBase = dtl.ConvertFoodItemQtyToBase(limit.MaxRX)
            If lBase > lMaxMin.MaxRX Then
                lMaxMin.MaxRX = lBase
            End If

            lBase = dtl.ConvertFoodItemQtyToBase(limit.MaxFPIII)
            If lBase > lMaxMin.MaxFPIII Then
                lMaxMin.MaxFPIII = lBase
            End If


        Next

        If lMaxMin.MaxQty = Decimal.MaxValue AndAlso lMaxMin.MaxFPIII = Decimal.MaxValue Then
            'we have a problem here. 
            mDicMaxMin.Add(Key, Nothing)
        Else
            mDicMaxMin.Add(Key, lMaxMin)
        End If


    End Sub

    Public Class MaxMin

        ''' <summary>
        ''' Starts at Decimal.MaxValue so that the first converted minimum replaces it; the maximums
        ''' start at 0, so negative converted values never replace them.
        ''' </summary>
        Public MinQty As Decimal = Decimal.MaxValue
        Public MaxQty As Decimal = 0
        Public MaxRX As Decimal = 0
        Public MaxFPIII As Decimal = 0
    End Class

End Class
