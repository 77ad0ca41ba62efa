' Splits a monthly prescribed quantity across the months of a benefit time frame and answers which
' amount belongs to a given date. DetermineDistribution runs first: it counts the months (at most
' 13), gives every month the whole packages that fit the monthly quantity, then spreads the
' rounded-up leftover packages by the item's distribution rule and records a
' DistributionDescription. GetDistributionQtyForCheck maps a date to a month number and reads the
' filled Quantities dictionary. GetDescription turns the recorded totals into a three-sentence
' summary using a FoodItem's unit conversions.
Imports WIC.Common.Enums
Imports WIC.FoodInstruments

Public Class FoodItemDistributor

    Private mTimeFrameEnd As DateTime
    Private mTimeFrameStart As DateTime
    ''' <summary>
    ''' Month number, starting at 1, mapped to a quantity in item units that is always a whole
    ''' number of retail packages.
    ''' </summary>
    Private mQuantities As New Dictionary(Of Integer, Decimal)

    Public ReadOnly Property Quantities() As Dictionary(Of Integer, Decimal)
        Get
            Return mQuantities
        End Get
    End Property

#Region "Constructor"

    Sub New(ByVal StartTime As DateTime, ByVal EndTime As DateTime)
        mTimeFrameEnd = EndTime
        mTimeFrameStart = StartTime
    End Sub

#End Region

#Region "Get Quantity"

    Public Function GetDistributionQtyForCheck(ByVal ForDate As Date, Optional LimitMonths As Boolean = False) As Decimal
        If mQuantities.Count = 0 Then Throw New Exception("Distribution not found")
        Dim TmpDate As DateTime = mTimeFrameStart
        Dim iMonthIndex As Integer = 0

        'Find Focal Month Number
        If ForDate < mTimeFrameStart Then
            iMonthIndex = 1
        End If

        ' Counts month steps from the start up to the date; start 1 Jan and date 10 Feb step at 1
        ' Jan and 1 Feb, giving month 2.
        While TmpDate <= ForDate
            iMonthIndex += 1
            TmpDate = TmpDate.AddMonths(1)
        End While

        ' LimitMonths caps the index at 13, the most months DetermineNumberOfMonths produces.
        If LimitMonths AndAlso iMonthIndex > 13 Then
            iMonthIndex = 13
        End If

        'If the month specified is found then return the distribution quantity
        If mQuantities.ContainsKey(iMonthIndex) = True Then
            Return mQuantities(iMonthIndex)
        Else
            ' Dates past the filled months end here; the Data entries carry the inputs needed to
            ' trace the lookup.
            Dim ex As New Exception("Unable to locate month")
            ex.Data.Add("mQuantities.Count", mQuantities.Count)
            ex.Data.Add("ForDate", ForDate.ToString)
            ex.Data.Add("mTimeFrameStart", mTimeFrameStart.ToString)
            ex.Data.Add("iMonthIndex", iMonthIndex.ToString)
            Throw ex
        End If
    End Function

#End Region

#Region "Method Determine Distribution "

    Private mDescription As DistributionDescription

    Public Sub DetermineDistribution(ByVal QtyPrescribed As Decimal, ByVal calcInput As CalculatorInputData, ByVal FooditemID As Integer, _
               ByVal formulaonrx As Decimal, ByVal IsBabyFoodOnRx As Boolean)
        ' Gets the item's distribution rule and package size through FoodItemCalculator2, whose
        ' RetailPkgQty getter turns a non-positive size into 1.
        Dim fooditem As FoodItemCalculator2 = New FoodItemCalculator2(calcInput, FooditemID, formulaonrx, IsBabyFoodOnRx)
        DetermineDistribution(QtyPrescribed, fooditem.Distribution, fooditem.RetailPkgQty)
    End Sub

    Public Sub DetermineDistribution(ByVal QtyPrescribed As Decimal, ByVal Distribution As String, ByVal RetailPkgQty As Decimal)

        Dim imonths As Integer = DetermineNumberOfMonths(mTimeFrameStart, mTimeFrameEnd)
        Dim iTotalPkgsLeft As Integer
        Dim iTotalPkgsRoundedUp As Integer

        ' Example: 10 prescribed with packages of 4 over 3 months gives 2.5 packages a month and
        ' 7.5 in all, rounded up to 8.
        Dim PkgsNeeded As Decimal = QtyPrescribed / RetailPkgQty
        Dim iTotalPkgsToGive As Decimal = PkgsNeeded * imonths

        iTotalPkgsRoundedUp = CInt(Math.Ceiling(iTotalPkgsToGive))
        ' Clearing lets the method run again; Add below would throw on an existing month key.
        mQuantities.Clear()
        iTotalPkgsLeft = 0
        For iMonth As Integer = 1 To imonths
            ' Each month first gets whole packages only: 2 packages (8 units) in the example, 6
            ' packages across 3 months.
            Dim iPkgsToGivePerMonth As Decimal = Math.Floor(PkgsNeeded)
            mQuantities.Add(iMonth, iPkgsToGivePerMonth * RetailPkgQty)
            iTotalPkgsLeft += iPkgsToGivePerMonth
        Next

        ' Leftover packages, 2 in the example; this equals the ceiling of months times the
        ' fractional part of a month's packages, so it never exceeds the month count.
        Dim iRemainperiodPackagestoGive As Integer = iTotalPkgsRoundedUp - iTotalPkgsLeft

        'If there are packages leftover
        If iRemainperiodPackagestoGive > 0 Then
            ' Only packages DistributeRemainder actually hands out are added, so with EvenDist the
            ' total stays at the whole-package sum.
            iTotalPkgsLeft += DistributeRemainder(Distribution, iRemainperiodPackagestoGive, RetailPkgQty, imonths)
        End If

        ' Records the exact fractional total and the amount actually assigned, both in item units,
        ' for GetDescription.
        mDescription = New DistributionDescription(iTotalPkgsToGive * RetailPkgQty, iTotalPkgsLeft * RetailPkgQty, imonths, QtyPrescribed)

    End Sub

    ''' <summary>
    ''' Adds one package at a time from iCurrentMonth, stepping by iGoToNextMonth and wrapping to
    ''' month 1 or 2 past the last month, and returns how many it added. Because the leftover never
    ''' exceeds the month count, no month gets more than one extra package.
    ''' </summary>
    Private Function DistributeRemainder(ByVal Distribution As String, ByVal iTotalPkgsLeft As Integer, ByVal RetailPkgSize As Decimal, ByVal imonths As Integer) As Integer
        Dim iCurrentMonth As Integer
        Dim iGoToNextMonth As Integer
        Dim iPackageCounter As Integer = 0

        Select Case Distribution
            ' Fills months in order from 1; in the example months 1 and 2 each get one more
            ' package.
            Case FoodItemDistribution.RoundFl ' add floor(round) remainder to the first month
                iCurrentMonth = 1
                iGoToNextMonth = 1
            Case FoodItemDistribution.RoundAlt     '  add the remainder to alternate months.
                ' An even leftover starts at month 2 and an odd one at month 1; 2 leftovers over 3
                ' months go to month 2, then wrap to month 1.
                If iTotalPkgsLeft Mod 2 = 0 Then
                    iCurrentMonth = 2
                Else
                    iCurrentMonth = 1
                End If
                iGoToNextMonth = 2
            Case FoodItemDistribution.EvenDist
                ' Nothing is handed out, so the loop is skipped and 0 is returned.
                iTotalPkgsLeft = 0
            Case Else
                Throw New Exception("An unknown Alternate Method ID is stored")
        End Select

        ''incriment a Month package
        ''if nothing left
        ''  get out.
        ''else 
        ''   test to see if we've gone past the end if so flip the first and second month
        ''   go back to A

        While iPackageCounter < iTotalPkgsLeft
            mQuantities(iCurrentMonth) += 1 * RetailPkgSize

            iPackageCounter += 1
            iCurrentMonth = iCurrentMonth + iGoToNextMonth
            ' The wrap target has the opposite parity of the first pass, so alternate filling
            ' continues into the months it skipped.
            If iCurrentMonth > imonths Then
                If iTotalPkgsLeft Mod 2 = 0 Then
                    iCurrentMonth = 1
                Else
                    iCurrentMonth = 2
                End If
            End If
        End While
        Return iPackageCounter
    End Function

    ''' <summary>
    ''' Counts month steps from StartTime while still on or before EndTime, capped at 13; 1 Jan to
    ''' 15 Mar steps at 1 Jan, 1 Feb and 1 Mar, giving 3. A start after the end gives 1, so the
    ''' result is never zero.
    ''' </summary>
    Private Function DetermineNumberOfMonths(ByVal StartTime As DateTime, ByVal EndTime As DateTime) As Integer
        Dim TestDate As DateTime
        Dim iNumberOfMonths As Integer = 0
        TestDate = StartTime

        If TestDate > EndTime Then
            iNumberOfMonths = 1
        End If

        While TestDate <= EndTime And iNumberOfMonths < 13
            TestDate = TestDate.AddMonths(1)
            iNumberOfMonths += 1
        End While

        Return iNumberOfMonths
    End Function

    Public Function GetDescription(ByVal calcInputStart As CalculatorInputData, ByVal foodItem As FoodItem) As String
        If mDescription Is Nothing Then
            Throw New Exception("Call DetermineDistribution First")
        End If
        Return mDescription.GetDescription(calcInputStart, foodItem)
    End Function


    ''' <summary>
    ''' Holds the totals from one DetermineDistribution call and turns them into text with the
    ''' FoodItem passed to GetDescription.
    ''' </summary>
    Private Class DistributionDescription
        Private mBaseUOM As String = ""
        Private mFItemUOM As String = ""
        Private factor As Decimal = 0
        Private mHeader As String = ""

        Private mFooditem As FoodItem
        Private mCalcInput As FoodInstruments.CalculatorInputData

        Private mQtyPrescribed As Decimal
        Private mdTotalFIAmountForRange As Decimal
        Private miTotalUnitsToGive As Integer
        Private mNumberOfMonths As Integer

#Region "New"
        Public Sub New(ByVal dTotalFIAmountForRange As Decimal, ByVal iTotalUnitsToGive As Integer, ByVal numberOfMonths As Integer, ByVal qty As Decimal)
            mdTotalFIAmountForRange = dTotalFIAmountForRange
            miTotalUnitsToGive = iTotalUnitsToGive
            mNumberOfMonths = numberOfMonths
            mQtyPrescribed = qty
        End Sub

#End Region

#Region " Desciption Get Method  "
        Public Function GetDescription(ByVal calcInputStart As FoodInstruments.CalculatorInputData, ByVal foodItem As FoodItem) As String
            mFooditem = foodItem
            mCalcInput = calcInputStart

            ' Must run before the sentences: they read the header and unit names it sets, and it
            ' throws when the conversion factor is zero.
            InitDescSentences()
            Dim DESC As String = mHeader
            DESC = DESC & GetDescSentence1()
            DESC = DESC & GetDescSentence2()
            DESC = DESC & GetDescSentence3()

            Return DESC
        End Function

        Private Sub InitDescSentences()
            Select Case mFooditem.BaseFoodCategoryId
                Case WIC.Common.Enums.BaseFoodCategory.Formula : mHeader = "Formula Distribution: "
                Case WIC.Common.Enums.BaseFoodCategory.InfantFruitAndVeg : mHeader = "Infant Fruit and Vegetable Distribution: "
                Case Else : mHeader = "Food Item Distribution: "
            End Select

            mBaseUOM = UomConverter.CleanUpUoMDescriptions(mFooditem.GetRecommendedBaseUom(True))

            mFItemUOM = UomConverter.CleanUpUoMDescriptions(mFooditem.UnitOfMeasureDescription)
            factor = mFooditem.UomConverter.GetBaseToItemConversionFactor()
            ' Nothing compares as zero for a Decimal, so a zero base-to-item factor stops the
            ' description.
            If factor = Nothing Then
                Throw New Exception("The Food Item Container Units/Formula Yield has not been established. This must be done before the food can be distributed.  " & mFooditem.FoodItemId)
            End If

        End Sub

        Private Function GetDescSentence1() As String
            Dim DESC As String = ""
            Dim qty As Decimal
            ' The monthly prescription is scaled by the base-to-item factor; the unit wording is
            ' chosen by UomDescByQty for that quantity.
            qty = mQtyPrescribed * mFooditem.UomConverter.GetBaseToItemConversionFactor()
            DESC = DESC & "The prescription is for " & qty.ToString("#.##")
            DESC = DESC & " " & UomConverter.UomDescByQty(mBaseUOM, qty) & " per month."
            Return DESC
        End Function

        Private Function GetDescSentence2() As String
            Dim DESC As String = ""
            Dim qty As Decimal
            ' The month count is at least 1, so the "#" format never yields an empty string here;
            ' the total converts the item-unit amount back to base units.
            DESC = DESC & " This participant will receive " & mNumberOfMonths.ToString("#") & " month" & If(mNumberOfMonths = 1, "", "s") & " of benefits in the timeframe,"
            qty = mFooditem.UomConverter.ConvertFoodItemQtyToBase(mdTotalFIAmountForRange)
            DESC = DESC & " for a total of " & qty.ToString("#.##") & " " & UomConverter.UomDescByQty(mBaseUOM, qty) & "."
            Return DESC
        End Function

        Private Function GetDescSentence3() As String
            Dim DESC As String = ""
            If mFooditem.BaseFoodCategoryId = WIC.Common.Enums.BaseFoodCategory.Formula Then
                DESC = DESC & " The formula chosen reconstitutes to " _
                        & mFooditem.UomConverter.GetBaseToItemConversionFactor().ToString("#.##")
            Else
                DESC = DESC & " The item chosen has " & mFooditem.UomConverter.GetBaseToItemConversionFactor.ToString("#.##")
            End If
            DESC = DESC & " " & UomConverter.UomDescByQty(mBaseUOM, mFooditem.UomConverter.GetBaseToItemConversionFactor) & ","
            ' Reports the units actually assigned, remainder packages included, with the item's
            ' own unit name.
            DESC = DESC & " which equates to " & miTotalUnitsToGive
            DESC = DESC & " " & UomConverter.UomDescByQty(mFItemUOM, miTotalUnitsToGive) & " in the entire timeframe."

            Return DESC
        End Function

#End Region
    End Class
#End Region

End Class
