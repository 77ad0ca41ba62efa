' Turns one prescribed food item into checks, and then into food-instrument items.
' SetAndProrateItemQty must run first. It copies the purchase sizes into mIPSizes, which every
' placement method reads, and it sets ItemQuantity, which the package-size rule may reduce. A
' Place method then rebuilds Checks by calling GetBestFit on mIPSizes and capturing each result as
' a Check of CheckItems. AddFoodInsts copies each check's items into the FoodInstruments
' collection it is given, and DistributionRule decides which instrument receives them. When a
' placement fails, the exception carries the text from GetCannotDistributeMessage.
Imports DRALENIA.BPDS
Imports WIC.Common
Imports System.Text

Public Class BenefitsIssuanceItem : Inherits BusinessObject
    ''' <summary>
    ''' Holds one check's contents, captured from an ItemPurchaseSizes collection just after a
    ''' GetBestFit call. CheckIndex stays -1 unless PlaceTargetedItem sets it to a zero-based
    ''' instrument slot.
    ''' </summary>
    Public Class Check
        Public CheckItems As New List(Of CheckItem)
        Public CheckIndex As Integer = -1
        ''' <summary>
        ''' Skips sizes whose RequiredUnits is zero or less, and CInt rounds a fractional count to
        ''' the nearest integer, ties to even. RequiredUnits is read when the check is built, so the
        ''' check reflects the collection as it is at that moment.
        ''' </summary>
        Public Sub New(ByVal IPSizes As ItemPurchaseSizes)
            For Each Ips As ItemPurchaseSize In IPSizes
                If Ips.RequiredUnits > 0 Then
                    CheckItems.Add(New CheckItem(CInt(Ips.RequiredUnits), Ips))
                End If
            Next
        End Sub
    End Class

    ''' <summary>
    ''' Qty is stored as an Integer when the item is created, so later fits on the same collection
    ''' don't change it. Ips keeps the reference that the collection yielded.
    ''' </summary>
    Public Class CheckItem
        Public Qty As Integer
        Public Ips As ItemPurchaseSize
        Public Sub New(ByVal qty As Integer, ByVal ips As ItemPurchaseSize)
            Me.Qty = qty
            Me.Ips = ips
        End Sub
    End Class

#Region "Properties"
    Private mFoodItemId As Integer
    Private mItemQuantity As Decimal
    Private mBaseFoodCategoryId As String
    Private mDistributionRule As String
    ''' <summary>
    ''' Sets the upper bound on the quantity a single check may carry in the front-load and even
    ''' placements.
    ''' </summary>
    Private mMaxQtyOnCheck As Integer
    ''' <summary>
    ''' Holds a one-based check slot; PlaceTargetedItem stores CheckNumber - 1 as the check's
    ''' CheckIndex.
    ''' </summary>
    Private mCheckNumber As Integer
    Private mCanProrate As Boolean
    Private mRebateContract As String
    Private mPharmacyAllowed As Boolean
    Private mPrescribedQuantity As Decimal
    Private mRequiredSingleItemChecks As Integer
    Private mDirectShip As Boolean
    Private mToDelete As Boolean
    ''' <summary>
    ''' Holds the private copy of the purchase sizes, assigned only in SetAndProrateItemQty. Every
    ''' Place method and CheckEvenFit call GetBestFit on it, so it is Nothing if they run before
    ''' that method.
    ''' </summary>
    Private mIPSizes As ItemPurchaseSizes
    Private mFoodDistributionItems As FooddistributionItems

    Public Property FooditemID() As Integer
        Get
            Return mFoodItemId
        End Get

        Set(ByVal Value As Integer)
            mFoodItemId = Value
        End Set
    End Property

    Public Property PrescribedQuantity() As Decimal
        Get
            Return mPrescribedQuantity
        End Get
        Set(ByVal Value As Decimal)
            mPrescribedQuantity = Value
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

    Public Property BaseFoodcategoryId() As String
        Get
            Return mBaseFoodCategoryId
        End Get
        Set(ByVal Value As String)
            mBaseFoodCategoryId = Value
        End Set
    End Property

    Public Property DistributionRule() As String
        Get
            Return mDistributionRule
        End Get
        Set(ByVal Value As String)
            mDistributionRule = Value
        End Set
    End Property

    Public Property MaxQtyOnCheck() As Integer
        Get
            Return mMaxQtyOnCheck
        End Get
        Set(ByVal Value As Integer)
            mMaxQtyOnCheck = Value
        End Set
    End Property

    Public Property CheckNumber() As Integer
        Get
            Return mCheckNumber
        End Get
        Set(ByVal Value As Integer)
            mCheckNumber = Value
        End Set
    End Property

    Public Property CanProrate() As Boolean
        Get
            Return mCanProrate
        End Get
        Set(ByVal Value As Boolean)
            mCanProrate = Value
        End Set
    End Property

    Public Property RebateContract() As String
        Get
            Return mRebateContract
        End Get
        Set(ByVal Value As String)
            mRebateContract = Value
        End Set
    End Property

    Public Property PharmacyAllowed() As Boolean
        Get
            Return mPharmacyAllowed
        End Get
        Set(ByVal Value As Boolean)
            mPharmacyAllowed = Value
        End Set
    End Property

    Public Property RequiredSingleItemChecks() As Integer
        Get
            Return mRequiredSingleItemChecks
        End Get
        Set(ByVal Value As Integer)
            mRequiredSingleItemChecks = Value
        End Set
    End Property

    Public Property DirectShip() As Boolean
        Get
            Return mDirectShip
        End Get
        Set(ByVal Value As Boolean)
            mDirectShip = Value
        End Set
    End Property

    Public Property ToDelete() As Boolean
        Get
            Return mToDelete
        End Get
        Set(ByVal Value As Boolean)
            mToDelete = Value
        End Set
    End Property

    ''' <summary>
    ''' Holds the result of the last placement. Each Place method clears it before filling it, and
    ''' AddFoodInsts reads it.
    ''' </summary>
    Public Checks As New List(Of Check)


#End Region


#Region "Initialization"
    Protected Overrides Sub InitObject()

    End Sub
#End Region

#Region "Verification"
    Overrides Sub Verify()

    End Sub
#End Region

#Region "Item parse"
    ''' <summary>
    ''' Sets ItemQuantity from PrescribedQuantity, reducing it when prorating applies, and keeps a
    ''' copy of the sizes for the Place methods.
    ''' </summary>
    Public Sub SetAndProrateItemQty(ByVal PackageSize As String, ByVal iPSizes As ItemPurchaseSizes)
        ' Copy the ItemPurchaseSizes collection
        mIPSizes = New ItemPurchaseSizes
        For Each aPurchaseSize As ItemPurchaseSize In iPSizes
            mIPSizes.Add(aPurchaseSize.Copy)
        Next

        ' Sort package sizes by quantity 
        iPSizes.Sort("Quantity", DRALENIA.BPDS.DataAccess.SortDirection.Ascending)

        ' The sort just above and the prorating search below both work on the caller's collection,
        ' not on the copy in mIPSizes.
        If PackageSize <> "0" AndAlso CanProrate Then
            ItemQuantity = 0
            'PackageSize
            'Benefits are reduced 25% for each package above the maximum. In other words, the maximum 
            'number of packages less 1 allows full benefits, less 2 allows 75% of the benefits, 
            'less 3 allows 50% of the benefits, less 4 or more allows 25% of the benefits.
            Dim LowLimit As Decimal = Nothing
            ' The lower bound is the ceiling of a fraction of PrescribedQuantity. For example,
            ' PrescribedQuantity 10 with package size "2" gives Ceiling(5) = 5, so the loop tries
            ' 5 through 10.
            Select Case PackageSize
                Case "1"
                    LowLimit = Math.Ceiling(PrescribedQuantity * 0.75)
                Case "2"
                    LowLimit = Math.Ceiling(PrescribedQuantity * 0.5)
                Case "3"
                    LowLimit = Math.Ceiling(PrescribedQuantity * 0.25)
                ' Any other package-size text leaves the bound at the full quantity. For a
                ' fractional prescription such as 7.5, the bound is 8 and the end is Int(7.5) = 7,
                ' so the loop doesn't run and ItemQuantity stays 0.
                Case Else
                    LowLimit = Math.Ceiling(PrescribedQuantity)
            End Select

            ' Takes the smallest quantity, counting up from the bound, for which GetBestFit
            ' reports LowestRem 0. If none fits, ItemQuantity keeps the 0 set above.
            For qty As Decimal = LowLimit To Int(PrescribedQuantity) Step 1
                iPSizes.GetBestFit(CInt(qty), 0, 0)
                If iPSizes.LowestRem = 0 Then
                    ItemQuantity = qty
                    Exit For
                End If
            Next
        Else
            ' With package size "0", or when prorating is off, the full prescribed quantity is
            ' issued unchanged.
            ItemQuantity = PrescribedQuantity
        End If
    End Sub

    ''' <summary>
    ''' Places the whole quantity on a single check with one fit. Any nonzero PlacedQty is accepted,
    ''' because LowestRem is not checked here.
    ''' </summary>
    Public Sub PlaceTargetedItem()
        Dim IssueQty As Integer = CInt(ItemQuantity)
        Checks.Clear()
        mIPSizes.GetBestFit(CInt(ItemQuantity), 0, 0)
        If mIPSizes.PlacedQty = 0 Then
            Throw New Exception(GetCannotDistributeMessage(CInt(ItemQuantity)))
        Else
            Dim NewCheck As New Check(mIPSizes)
            ' Only this method sets CheckIndex, and the Rule3 branch of AddFoodInsts uses it to
            ' choose the instrument.
            NewCheck.CheckIndex = CheckNumber - 1
            Checks.Add(NewCheck)
        End If

    End Sub
    ''' <summary>
    ''' Fills checks greedily: each check takes up to MaxQtyOnCheck of what remains. For example, 10
    ''' with a cap of 4, where each fit places its full cap, gives checks of 4, 4 and 2. If a fit
    ''' places nothing, the loop stops and the rest stays unplaced with no exception.
    ''' </summary>
    Public Sub PlaceFrontLoadItem()
        Dim IssueQty As Integer = CInt(ItemQuantity)
        Checks.Clear()
        Do While IssueQty > 0
            Dim MaxQty As Integer = Math.Min(IssueQty, MaxQtyOnCheck)
            mIPSizes.GetBestFit(MaxQty, 0, 0)
            If mIPSizes.PlacedQty = 0 Then
                Exit Do
            End If
            Checks.Add(New Check(mIPSizes))
            IssueQty -= mIPSizes.PlacedQty
        Loop
    End Sub
    ''' <summary>
    ''' Tries per-check caps from the largest allowed down to the even share Floor(IssueQty /
    ''' MaxNumChecks). It keeps the first cap that places everything within MaxNumChecks checks;
    ''' otherwise it keeps the cap with the smallest remainder. For example, 10 on 3 checks with
    ''' MaxQtyOnCheck 4 tries cap 4, then cap 3. MaxNumChecks must be positive, because zero makes
    ''' the quotient infinite or NaN and CInt then throws OverflowException.
    ''' </summary>
    Public Sub PlaceFrontLoadItem(ByVal MaxNumChecks As Integer)
        Dim QtyPerCheck As Integer
        Dim IssueQty As Integer = CInt(ItemQuantity)
        Checks.Clear()
        '
        Dim MaxQtyPerCheck As Integer = Math.Min(IssueQty, MaxQtyOnCheck)
        ' Find how many items are left after placing items as evenly as possible on Checks
        ' then place them as evenly as possible for max distance from zero
        Dim LowestRem As Integer = Integer.MaxValue
        Dim LowestRemLevel As Integer = 0
        For QtyPerCheck = MaxQtyPerCheck To CInt(Math.Floor(CDbl(IssueQty) / MaxNumChecks)) Step -1
            Dim [Rem] As Integer
            [Rem] = CheckPlaceOnChecks(MaxNumChecks, QtyPerCheck)
            ' CheckPlaceOnChecks has just built Checks for this cap, so returning here keeps that
            ' layout.
            If [Rem] = 0 Then Exit Sub
            ' Only a strictly smaller remainder replaces the best, so among ties the larger cap,
            ' which is tried earlier, wins.
            If [Rem] < LowestRem Then
                LowestRem = [Rem]
                LowestRemLevel = QtyPerCheck
            End If
        Next
        ' This is reached only when the loop ran no iterations, which happens when the starting
        ' cap is below the even share.
        If LowestRem = Integer.MaxValue Then Throw New Exception(GetCannotDistributeMessage(CInt(ItemQuantity)))
        ' Checks still holds the last cap tried, so the best cap is rebuilt here; its remainder is
        ' left unplaced without an error.
        CheckPlaceOnChecks(MaxNumChecks, LowestRemLevel)

    End Sub

    ''' <summary>
    ''' Runs a backtracking search that fills exactly qty using at most NumChecks checks. Each check
    ''' is an exact fit (LowestRem 0) of between the current average share and MaxQtyOnCheck. It
    ''' returns whether a layout was found and leaves the chosen checks in Checks. For example, 7 on
    ''' 3 with MaxQtyOnCheck 4 takes 3, then 4 on 2 takes 2, then 2 on 1 takes 2, provided those
    ''' amounts fit exactly.
    ''' </summary>
    Private Function CheckEvenFit(ByVal qty As Integer, ByVal NumChecks As Integer, Optional ByVal Level As Integer = 0) As Boolean
        ' Try to place qty evenly on the number of NumChecks and return
        ' the number that couldn't be placed
        ' example: placing 8 on 3 is: NumChecks = 3; Pieces = 3, 3, 2 NumRem = 1
        ' example: placing 7 on 4 is: NumChecks = 4; Pieces = 2, 2, 2, 1 NumRem = 0
        If qty = 0 Then Return True
        ' Reaching zero quantity succeeds even if checks are left over; quantity left with no
        ' checks remaining fails.
        If NumChecks = 0 Then Return False

        ' VB's / is floating-point division, so 7 / 3 is 2.33 and the ceiling is 3.
        Dim QtyPerCheck As Integer = CInt(Math.Ceiling(qty / NumChecks))
        For Qty1 As Integer = QtyPerCheck To MaxQtyOnCheck
            mIPSizes.GetBestFit(Qty1, 0, 0)
            If mIPSizes.LowestRem = 0 Then
                Dim Ck As New Check(mIPSizes)
                Checks.Add(Ck)
                Dim OK1 As Boolean = CheckEvenFit(qty - Qty1, NumChecks - 1, Level + 1)
                If OK1 Then Return True
                ' Backtracks: the check is removed by reference and the next larger amount is
                ' tried, so a failed search leaves Checks as it was on entry.
                Checks.Remove(Ck)
            End If

        Next
        Return False

    End Function
    ''' <summary>
    ''' Clears Checks and requires CheckEvenFit to succeed. Otherwise it throws, and Checks is left
    ''' empty.
    ''' </summary>
    Public Sub PlaceEvenlyDistributedItem(ByVal NumChecks As Integer)

        Dim IssueQty As Integer = CInt(ItemQuantity)
        Checks.Clear()
        If Not CheckEvenFit(IssueQty, NumChecks) Then
            Throw New Exception(GetCannotDistributeMessage(CInt(ItemQuantity)))
        End If
    End Sub
    ''' <summary>
    ''' Rebuilds Checks from scratch and returns the quantity left unplaced. Each check's cap is
    ''' QtyPerCheck, lowered to the quantity still left.
    ''' </summary>
    Private Function CheckPlaceOnChecks(ByVal NumChecks As Integer, ByVal QtyPerCheck As Integer) As Integer
        Checks.Clear()
        Dim IssueQty As Integer = CInt(ItemQuantity)
        Dim MaxQty As Integer = Math.Min(IssueQty, QtyPerCheck)
        For i As Integer = 0 To NumChecks - 1
            MaxQty = Math.Min(IssueQty, QtyPerCheck)
            mIPSizes.GetBestFit(MaxQty, 0, 0)
            ' A fit that places nothing ends the pass, and the unplaced amount is returned as the
            ' remainder.
            If mIPSizes.PlacedQty = 0 Then
                Exit For
            End If
            Checks.Add(New Check(mIPSizes))
            IssueQty -= mIPSizes.PlacedQty
            ' Stops once everything is placed, so fewer than NumChecks checks may be built.
            If IssueQty = 0 Then
                Exit For
            End If
        Next
        Return IssueQty
    End Function


#End Region

#Region "Create Food Inst"
    ''' <summary>
    ''' Rule1 and Rule2 add check i's items to instrument i, creating instruments as needed. Rule3
    ''' adds only the first check, to the instrument at its CheckIndex. Rule4 appends a new
    ''' instrument for each check. A DistributionRule matching none of these adds nothing.
    ''' </summary>
    Public Sub AddFoodInsts(ByVal FIs As FoodInstruments, ByRef DistItems As FooddistributionItems, ByVal IsEvenMonth As Boolean)
        mFoodDistributionItems = DistItems
        Select Case DistributionRule
            Case Enums.DistRule.Rule1, Enums.DistRule.Rule2
                For i As Integer = 0 To Checks.Count - 1
                    Dim FI As FoodInstrument
                    ' Since i grows by one per pass, at most one instrument is appended here.
                    ' FIs(i) is then either that new instrument or the existing one at the same
                    ' position.
                    If FIs.Count <= i Then
                        FI = New FoodInstrument
                        FIs.Add(FI)
                    End If
                    FI = FIs(i)
                    For Each CI As CheckItem In Checks(i).CheckItems
                        FI.FoodInstrumentItems.Add(GetFoodInstItem(CI, IsEvenMonth))
                    Next
                Next
            Case Enums.DistRule.Rule3
                If Checks.Count > 0 Then
                    Dim Ck As Check = Checks(0)
                    Dim FI As FoodInstrument
                    If FIs.Count = 0 Then
                        FI = New FoodInstrument
                        FIs.Add(FI)
                    End If
                    ' A CheckIndex beyond the current instruments falls back to the first
                    ' instrument.
                    If Ck.CheckIndex < FIs.Count Then
                        FI = FIs(Ck.CheckIndex)
                    Else
                        FI = FIs(0)
                    End If
                    For Each CI As CheckItem In Checks(0).CheckItems
                        FI.FoodInstrumentItems.Add(GetFoodInstItem(CI, IsEvenMonth))
                    Next
                End If
            Case Enums.DistRule.Rule4
                For i As Integer = 0 To Checks.Count - 1
                    ' Always creates a new instrument, even when FIs already holds some.
                    Dim FI As New FoodInstrument
                    FIs.Add(FI)
                    For Each CI As CheckItem In Checks(i).CheckItems
                        FI.FoodInstrumentItems.Add(GetFoodInstItem(CI, IsEvenMonth))
                    Next
                Next
        End Select

    End Sub

    ''' <summary>
    ''' Each check item becomes one instrument item built from its purchase size, quantity and month
    ''' parity; the last argument is always True.
    ''' </summary>
    Private Function GetFoodInstItem(ByVal CI As CheckItem, ByVal IsEvenMonth As Boolean) As FoodInstrumentItem
        Dim FI As New FoodInstrumentItem(CI.Ips, IsEvenMonth, CI.Qty, True)

        Return FI
    End Function

#End Region

    ''' <summary>
    ''' Builds the multi-line text used by every placement exception, naming FooditemID and the
    ''' quantity passed in, which callers take from ItemQuantity.
    ''' </summary>
    Private Function GetCannotDistributeMessage(ByVal Qty As Integer) As String
        Dim b As New StringBuilder
        b.Append("Unable to distribute the following Prescription Item      " & vbCrLf & vbCrLf)
        b.Append("        Food Item ID: " & FooditemID & vbCrLf)
        b.Append("               Quantity: " & Qty.ToString())
        Return b.ToString()
    End Function

End Class
