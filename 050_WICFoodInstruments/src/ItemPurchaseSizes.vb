' Holds item purchase sizes and works out how many packages of each size make up a wanted amount,
' writing the answer into each size's RequiredUnits. CanDistribute and
' DistributeAcrossPurchaseSizes both walk the sizes in collection order: they greedily take as
' many packages of each size as fit and backtrack by taking one fewer of an earlier size when a
' remainder is left. They mark an undecided size with RequiredUnits = -99 and use WorkingQuantity
' to remember the amount each size started from. GetBestFit instead searches every combination
' recursively, keeping the one with the smallest remainder through LowestRem, PlacedQty, the
' shared CurrentQty array and SaveCurrent. IsDirty reports whether any size was added, changed or
' deleted.
Imports System.Math
Imports System.Text

Public Class ItemPurchaseSizes
    Inherits DRALENIA.BPDS.BusinessObjectCollection

    ''' <summary>
    ''' The smallest remainder GetBestFit has found so far. It is reset to Integer.MaxValue at the
    ''' start of each top-level call.
    ''' </summary>
    Public LowestRem As Integer
    ''' <summary>
    ''' The amount covered by the best combination GetBestFit has recorded.
    ''' </summary>
    Public PlacedQty As Integer
    Public BestCase() As Integer

    ''' <summary>
    ''' Package counts for the combination GetBestFit is currently trying, one slot per level. The
    ''' array is allocated on the first call and reused after that.
    ''' </summary>
    Private CurrentQty() As Integer

    ''' <summary>
    ''' Because this property is Default, the collection can be indexed as Me(i), which
    ''' DistributeAcrossPurchaseSizes uses for its message.
    ''' </summary>
    Default Public Shadows ReadOnly Property Item(ByVal index As Integer) As ItemPurchaseSize
        Get
            Return CType(MyBase.Item(index), ItemPurchaseSize)
        End Get
    End Property

    ''' <summary>
    ''' Returns True when the whole-number amount can be made up exactly from the sizes, leaving the
    ''' chosen counts in RequiredUnits. It returns False when the search runs out of combinations.
    ''' </summary>
    Public Function CanDistribute(ByVal QtyToDistribute As Integer) As Boolean
        Dim MaxIndex As Integer
        Dim CurrQty As Integer
        Dim Remainder As Single
        Dim RemBeforeDiv As Single
        Dim PurchSize As Integer

        Try
            MaxIndex = Count - 1
            ' -99 marks a size whose package count is not decided yet. The search below recomputes
            ' any size that carries it.
            For PurchSize = 0 To MaxIndex
                Item(PurchSize).RequiredUnits = -99
            Next
            For PurchSize = 0 To MaxIndex
                ' A quick check: the first size that divides the whole amount exactly wins at
                ' once, and later sizes stay at -99. For example, 12 with a size of 4 gives 12 / 4
                ' = 3, and 3 * 10 Mod 10 = 0, so RequiredUnits becomes 3. A zero Quantity makes
                ' the division throw.
                If ((QtyToDistribute / Item(PurchSize).Quantity) * 10) Mod 10 = 0 Then
                    Item(PurchSize).RequiredUnits = QtyToDistribute / Item(PurchSize).Quantity
                    Return True
                End If
            Next
            RemBeforeDiv = QtyToDistribute
            Remainder = 0

            PurchSize = 0
            ' A greedy pass with backtracking over the sizes in collection order. For 14 with
            ' sizes 8 then 3, size 8 takes floor(14 / 8) = 1, leaving 6. Size 3 then takes 2,
            ' leaving 0, so the result is True with counts 1 and 2.
            While PurchSize <= MaxIndex
                If Item(PurchSize).RequiredUnits = -99 Then
                    Item(PurchSize).RequiredUnits = Math.Floor(RemBeforeDiv / Item(PurchSize).Quantity)
                End If
                CurrQty = Item(PurchSize).RequiredUnits * Item(PurchSize).Quantity
                Remainder = RemBeforeDiv - CurrQty
                Item(PurchSize).WorkingQuantity = RemBeforeDiv
                If Remainder = 0 Then
                    Return True
                ElseIf Item(PurchSize).RequiredUnits = 0 Then
                    If PurchSize < MaxIndex Then
                        PurchSize += 1
                        RemBeforeDiv = Remainder
                    Else
                        PurchSize = MaxIndex
                        While PurchSize >= 1
                            Item(PurchSize).RequiredUnits = -99
                            PurchSize -= 1
                        End While
                        ' For 17 with sizes 8 and 3: the first size takes 2 and leaves 1, and the
                        ' last size takes 0. The first size then drops to 1 and restarts from 17.
                        ' Size 8 now leaves 9, which the final branch passes to size 3; that size
                        ' takes 3 and leaves 0.
                        PurchSize = 0
                        If Item(PurchSize).RequiredUnits > 0 Then
                            Item(PurchSize).RequiredUnits = Item(PurchSize).RequiredUnits - 1
                        Else
                            Return False
                        End If
                        RemBeforeDiv = Item(PurchSize).WorkingQuantity
                    End If
                ElseIf Remainder < Item(PurchSize).Quantity Then
                    If PurchSize < MaxIndex Then
                        Item(PurchSize).WorkingQuantity = RemBeforeDiv
                        PurchSize += 1
                        RemBeforeDiv = Remainder
                    Else
                        Item(PurchSize).RequiredUnits = -99
                        PurchSize = PurchSize - 1
                        If PurchSize = -1 Then
                            Return False
                        End If
                        If Item(PurchSize).RequiredUnits > 0 Then
                            Item(PurchSize).RequiredUnits = Item(PurchSize).RequiredUnits - 1
                        Else
                            If PurchSize = 0 Then
                                Return False
                            Else
                                Item(PurchSize).RequiredUnits = -99
                                PurchSize = PurchSize - 1
                                ' Walks back over earlier sizes that took no packages, marking
                                ' them undecided, until it finds one with packages or reaches the
                                ' first size.
                                While PurchSize > 0 AndAlso Item(PurchSize).RequiredUnits = 0
                                    Item(PurchSize).RequiredUnits = -99
                                    PurchSize = PurchSize - 1
                                End While
                                If Item(PurchSize).RequiredUnits > 0 Then
                                    Item(PurchSize).RequiredUnits = Item(PurchSize).RequiredUnits - 1
                                Else
                                    If PurchSize = 0 Then
                                        Return False
                                    End If
                                End If
                            End If
                        End If
                        ' Resume from the amount that size originally started with, so its lower
                        ' count leaves a larger remainder for the sizes after it.
                        RemBeforeDiv = Item(PurchSize).WorkingQuantity
                    End If
                Else
                    ' Reached when a backtracked count leaves at least one more package's worth of
                    ' this size. The remainder passes to the next size, which is recomputed
                    ' because it holds -99.
                    PurchSize = PurchSize + 1
                    RemBeforeDiv = Remainder
                End If
            End While

            ' Reached if the loop moves past the last index, or at once for an empty collection.
            Return False
        Catch oExp As Exception
            Throw oExp
        End Try
    End Function

    ''' <summary>
    ''' Runs the same greedy search with backtracking as CanDistribute, with four differences: it
    ''' works in Decimal, it has no exact-divisor shortcut, it allows fractional counts when round
    ''' is False, and it shows failure to the user instead of returning it. The result is left in
    ''' each size's RequiredUnits.
    ''' </summary>
    Public Sub DistributeAcrossPurchaseSizes(ByVal ItemQuantity As Decimal, ByVal FoodItemId As Integer, ByVal memberIssuance As MemberIssuance, _
                                             ByVal round As Boolean)
        Dim message As String = ""

        ' With no sizes nothing can be distributed. The user is told which food item lacks a
        ' purchase size, plus the participant's StateWicId when memberIssuance is given, and
        ' RequiredUnits is left untouched.
        If Me.Count = 0 Then

            If Not memberIssuance Is Nothing Then
                message = " for participant with StateWicID: " & memberIssuance.StateWicId
            End If

            MsgBox("The system cannot find the Item Purchase Size for Fooditem ID: " & FoodItemId & " in the food prescription" & message & ".  Please ensure that the food items on the food prescription have an Item Purchase Size setup in the Reference Utility.", MsgBoxStyle.OkOnly, "Issue Benefits")
            Exit Sub

        End If

        Dim MaxIndex As Integer
        Dim CurrQty As Decimal
        Dim Remainder As Decimal
        Dim RemBeforeDiv As Decimal
        Dim PurchSize As Integer
        ' Set to True only when a remainder of exactly zero is reached. It stays False on every
        ' other exit from the loop, which triggers the warning below.
        Dim ContinueProcess As Boolean

        MaxIndex = Count - 1

        RemBeforeDiv = ItemQuantity

        For Each sizeItem As ItemPurchaseSize In Me
            sizeItem.RequiredUnits = -99
        Next

        ' PurchSize starts at 0, the default for a new Integer.
        While PurchSize <= MaxIndex
            If Item(PurchSize).RequiredUnits = -99 Then
                Dim RequiredList As Decimal = RemBeforeDiv / Item(PurchSize).Quantity

                ' When round is True, whole packages are taken rounding down, so 2.5 gives 2 and
                ' 3.5 gives 3. When False, two decimals are kept, so 7 / 4 = 1.75 packages clears the
                ' amount in one step.
                If round Then
                    Item(PurchSize).RequiredUnits = CType(Math.Floor(RequiredList), Integer)
                Else
                    Item(PurchSize).RequiredUnits = Math.Round(RequiredList, 2)
                End If
            End If
            CurrQty = Item(PurchSize).RequiredUnits * Item(PurchSize).Quantity
            ' With round False the count can miss slightly. For 10 with a size of 3, 3.33 packages
            ' cover 9.99 and leave 0.01, which goes to the next size or triggers backtracking.
            Remainder = RemBeforeDiv - CurrQty
            Item(PurchSize).WorkingQuantity = RemBeforeDiv
            If Remainder = 0 Then
                ContinueProcess = True
                Exit While
            Else

                If Item(PurchSize).RequiredUnits = 0 Then
                    If PurchSize < MaxIndex Then
                        PurchSize += 1
                        RemBeforeDiv = Remainder
                    Else
                        PurchSize = MaxIndex
                        While PurchSize >= 1
                            Item(PurchSize).RequiredUnits = -99
                            PurchSize -= 1
                        End While
                        PurchSize = 0
                        If Item(PurchSize).RequiredUnits > 0 Then
                            Item(PurchSize).RequiredUnits = Item(PurchSize).RequiredUnits - 1
                        Else
                            Exit While
                        End If

                        RemBeforeDiv = Item(PurchSize).WorkingQuantity
                    End If
                ElseIf Remainder < Item(PurchSize).Quantity Then
                    If PurchSize < MaxIndex Then
                        Item(PurchSize).WorkingQuantity = RemBeforeDiv
                        PurchSize += 1
                        RemBeforeDiv = Remainder
                    Else
                        Item(PurchSize).RequiredUnits = -99
                        PurchSize = PurchSize - 1
                        If PurchSize < 0 Then
                            Exit While
                        End If
                        If Item(PurchSize).RequiredUnits > 0 Then
                            Item(PurchSize).RequiredUnits = Item(PurchSize).RequiredUnits - 1
                        Else
                            If PurchSize = 0 Then
                                Exit While
                            Else
                                Item(PurchSize).RequiredUnits = -99
                                PurchSize = PurchSize - 1
                                While PurchSize > 0 AndAlso Item(PurchSize).RequiredUnits = 0
                                    Item(PurchSize).RequiredUnits = -99
                                    PurchSize = PurchSize - 1
                                End While
                                If Item(PurchSize).RequiredUnits > 0 Then
                                    Item(PurchSize).RequiredUnits = Item(PurchSize).RequiredUnits - 1
                                Else
                                    If PurchSize = 0 Then
                                        Exit While
                                    End If
                                End If
                            End If
                        End If
                        RemBeforeDiv = Item(PurchSize).WorkingQuantity
                    End If
                Else
                    PurchSize = PurchSize + 1
                    RemBeforeDiv = Remainder
                End If
            End If
        End While

        ' Sizes still undecided are reported as zero packages, so callers do not see the -99
        ' marker.
        For PurchSize = 0 To MaxIndex
            If Item(PurchSize).RequiredUnits = -99 Then
                Item(PurchSize).RequiredUnits = 0
            End If
            Item(PurchSize).RequiredUnits = Item(PurchSize).RequiredUnits
        Next

        'If the quantity was not fully distributed, inform the user
        If ContinueProcess = False Then
            Dim sb As StringBuilder = New StringBuilder
            sb.Append("Unable to distribute the following Prescription Item      " & vbCrLf & vbCrLf)
            sb.Append("        Food Item ID: " & Me(0).FoodItemId & vbCrLf)
            sb.Append("               Quantity: " & ItemQuantity.ToString)
            MsgBox(sb.ToString, vbExclamation, "Issue Benefits")
        End If

    End Sub

    ''' <summary>
    ''' An exhaustive recursive search for the package counts that leave the smallest remainder of
    ''' Qty. Each level handles one size: it tries every count from the most that fits down to zero
    ''' and recurses into the next size with what is left. Callers pass only Qty, because Level and
    ''' Placed carry the recursion. For 14 with sizes 8 then 3, level 0 tries 1 and level 1 gets 6.
    ''' Level 1 takes 2 with remainder 0, so SaveCurrent stores 1 and 2 and PlacedQty becomes 14.
    ''' </summary>
    Public Sub GetBestFit(ByVal Qty As Integer, Optional ByVal Level As Integer = 0, _
                            Optional ByVal Placed As Integer = 0)
        Dim LevelQty As Integer
        Dim Remainder As Integer
        Dim TestQty As Integer
        Dim LoopCtr As Integer

        ' Only the top-level call resets the best remainder, so a new search does not compete with
        ' an earlier one.
        If Level = 0 Then
            LowestRem = Integer.MaxValue
            If CurrentQty Is Nothing Then
                ReDim CurrentQty(Me.Count)
            End If
        End If
        ' Integer division gives the most packages of this size that fit, and Remainder is what is
        ' left after taking all of them.
        LevelQty = Qty \ Item(Level).Quantity
        Remainder = Qty - LevelQty * Item(Level).Quantity
        ' A leaf is either the last size or a level that already fits exactly. Only a strictly
        ' smaller remainder replaces the saved one, so on a tie the earlier combination is kept.
        If Level = Count - 1 OrElse Remainder = 0 Then
            CurrentQty(Level) = LevelQty
            If Remainder < LowestRem Then
                PlacedQty = Placed + LevelQty * Item(Level).Quantity
                SaveCurrent(Remainder, Level)
            End If
            Return
        End If
        ' Larger counts of earlier sizes are tried first. Among exact fits, the one found first
        ' therefore uses the most of the earlier sizes.
        For LoopCtr = LevelQty To 0 Step -1
            CurrentQty(Level) = LoopCtr
            TestQty = LoopCtr * Item(Level).Quantity
            GetBestFit(Qty - TestQty, Level + 1, Placed + TestQty)
            ' A zero remainder cannot be beaten, so the remaining counts are skipped.
            If LowestRem = 0 Then
                Return
            End If
        Next
        Return

    End Sub

    ''' <summary>
    ''' Copies the counts up to the leaf level into RequiredUnits and sets every later size to zero,
    ''' since the search stopped before reaching them.
    ''' </summary>
    Private Sub SaveCurrent(ByVal Remainder As Integer, ByVal level As Integer)
        Dim LoopCtr As Integer
        'Save the best fit
        LowestRem = Remainder
        For LoopCtr = 0 To Me.Count - 1
            If LoopCtr <= level Then
                Item(LoopCtr).RequiredUnits = CurrentQty(LoopCtr)
            Else
                Item(LoopCtr).RequiredUnits = 0
            End If
        Next
    End Sub

    ''' <summary>
    ''' Returns True if any size was deleted, is new, or has a changed property value. It returns
    ''' False otherwise, including for an empty collection with no deletions.
    ''' </summary>
    Public Function IsDirty() As Boolean

        If Not Me.DeletedItems Is Nothing AndAlso Me.DeletedItems.Count > 0 Then
            Return True
        End If

        For Each Item As ItemPurchaseSize In Me
            If Item.PropertyValuesHaveChanged = True Then
                Return True
            End If
            If Item.IsNew = True Then
                Return True
            End If


        Next

        Return False
    End Function
End Class
