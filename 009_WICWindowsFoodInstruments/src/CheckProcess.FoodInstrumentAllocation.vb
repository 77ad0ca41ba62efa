Imports System.Text
Imports System.Math
Imports WIC.FoodInstruments
Imports WIC.Common
Imports WIC.LocalCache
Imports WIC.Common.Enums
Imports WIC.Reporting
Imports WIC.Participant
Imports WIC.ServiceAgents
Imports WIC.MailMerge

Partial Public Class CheckProcess

#Region " Food Instrument Allocation Attributes "

#End Region

#Region " Distributor Allocation "

  ''' <summary>
  ''' Distributes a quantity across multiple purchase sizes of a single food item.
  ''' </summary>
  ''' <param name="ItemQuantity">The quanity to be distibuted.</param>
  ''' <param name="ItemPurchaseSizes">The purchase sizes available for the item.</param>
  ''' <returns>True if distributed.</returns>
  Private Function DistributeAcrossPurchaseSizes(ItemQuantity As Single, ItemPurchaseSizes As ItemPurchaseSizes, FoodItemId As Integer, memberIssuance As MemberIssuance) As Boolean
    Dim intIndex As Integer
    Dim fltRequiredQuantity, fltAvailableQuantity As Single
    Dim intHighestIndex As Integer
    Dim fltRemainder As Single
    Dim fltWorkingQuantity As Single
    Dim blnSuccess As Boolean
    Dim ips As ItemPurchaseSize
    Dim sb As StringBuilder
    Dim msgText As String = ""

    Try
      If ItemPurchaseSizes Is Nothing OrElse ItemPurchaseSizes.Count = 0 Then
        If Not memberIssuance Is Nothing Then
          msgText = " for participant with StateWicID: " & memberIssuance.StateWicID
        End If
        MsgBox("The system cannot find the Item Purchase Size for Fooditem ID: " & FoodItemId & " in the food prescription" & msgText & ".  Please ensure that the food items on the food prescription have an Item Purchase Size setup in the Reference Utility.", MsgBoxStyle.OkOnly, ISSUECHECKSTITLE)
        ' Nothing converts to False for a Boolean result, so the caller sees a failed
        ' distribution after the message.
        Return Nothing
      End If

      ' Get index of highest Purchase Size (sizes are ordered descending).
      intHighestIndex = ItemPurchaseSizes.Count - 1

      ' Set Working Quantity equal to quantity we need to distribute.
      fltWorkingQuantity = ItemQuantity

      ' Initialize required units for all sizes.
      For Each ips In ItemPurchaseSizes
        ' -99 marks a size whose units have not been worked out yet. Only sizes still at -99 are
        ' divided on the next visit, so a size reduced while backtracking keeps its reduced
        ' count. Any -99 left at the end is turned into 0.
        ips.RequiredUnits = -99
      Next

      ' intIndex starts at 0 as a fresh Integer, so index 0 is filled first and each later index
      ' covers what the earlier ones leave. Example: 96 over sizes 64 and 48 first gives 1 x 64,
      ' leaving 32, which 48 cannot cover. Backtracking drops the 64 to 0 units and the loop
      ' then finds 2 x 48, ending with units 0 and 2.
      While intIndex <= intHighestIndex
        ' Calculate required units for the current item purchase size.
        If ItemPurchaseSizes(intIndex).RequiredUnits = -99 Then
          fltRequiredQuantity = fltWorkingQuantity / CSng(ItemPurchaseSizes(intIndex).Quantity)
          'Check if whole number
          If InStr(1, CStr(fltRequiredQuantity), ".") = 0 Then
            ItemPurchaseSizes(intIndex).RequiredUnits = CDec(Val(CStr(fltRequiredQuantity)))
          Else
            ' The quotient is truncated through its string form: the digits before "." become
            ' the unit count, so 96 / 64 = 1.5 gives 1 unit. A whole quotient such as 2 is used
            ' as it is.
            ItemPurchaseSizes(intIndex).RequiredUnits = CDec(Val(Mid$(CStr(fltRequiredQuantity), 1, InStr(1, CStr(fltRequiredQuantity), ".") - 1)))
          End If
        End If
        ' Determine the quantity covered by the units considering the current purchase size.
        fltAvailableQuantity = CSng(ItemPurchaseSizes(intIndex).RequiredUnits * ItemPurchaseSizes(intIndex).Quantity)
        ' The exact-fit test compares string forms, so a Single difference too small to show in
        ' CStr counts as no remainder.
        If CStr(fltWorkingQuantity) = CStr(fltAvailableQuantity) Then
          fltRemainder = 0
        Else
          fltRemainder = (fltWorkingQuantity - fltAvailableQuantity)
        End If


        ' Set the working quantity equal to the quantity allocated to the current purchase size
        ' so that the whole number can be distributed.
        ItemPurchaseSizes(intIndex).WorkingQuantity = CInt(fltWorkingQuantity)

        ' If the entire quantity has been distributed, we are done.
        If fltRemainder = 0 Then
          blnSuccess = True
          Exit While
        ElseIf ItemPurchaseSizes(intIndex).RequiredUnits = 0 Then
          ' If the current purchase size is null, go to the next smallest purchase size.
          If intIndex < intHighestIndex Then
            intIndex = intIndex + 1

            ' Set the working quantity to be re-distributed to the remainder quantity.
            fltWorkingQuantity = fltRemainder
          Else
            ' Here intIndex = intHighestIndex

            ' Set all Purchase Sizes that can be part of the distribution
            ' to ValueNotSet (-99).
            intIndex = intHighestIndex
            ' Every index but 0 goes back to -99, so all later sizes are worked out again
            ' against the quantity freed by the next step.
            Do While intIndex >= 1
              ItemPurchaseSizes(intIndex).RequiredUnits = -99
              intIndex -= 1
            Loop

            ' If the current purchase size is the smallest and units have been allocated from
            ' one of the larger sizes, reduce the preceding purchase size's units by one.
            intIndex = 0
            ' Only index 0 is reduced here. When it already holds 0 units there is no
            ' combination left to try, and blnSuccess stays False.
            If ItemPurchaseSizes(intIndex).RequiredUnits > 0 Then
              ' Now subtract one unit from that purchase size
              ItemPurchaseSizes(intIndex).RequiredUnits -= 1

              ' Next working quantity is amount that was originally allocated to the current
              ' purchase size.
              fltWorkingQuantity = ItemPurchaseSizes(intIndex).WorkingQuantity
            Else
              ' No other purchase sizes to analyze -- all smaller sizes exhausted, so exit while loop.
              Exit While
            End If
          End If
        ElseIf fltRemainder < CSng(ItemPurchaseSizes(intIndex).Quantity) Then
          ' If the remainder quantity can be covered by a smaller purchase size, search for the
          ' smallest possible size by going down the index array.
          If intIndex < intHighestIndex Then
            ' Go to the next item purchase size.
            ' First save the working quantity allocated to the current size.
            ItemPurchaseSizes(intIndex).WorkingQuantity = CInt(fltWorkingQuantity)
            intIndex = intIndex + 1

            ' The next working quantity to analyze is the remaining amount that has not yet
            ' been covered by larger purchase sizes.
            fltWorkingQuantity = fltRemainder
          Else
            ' Here intIndex = intHighestIndex
            ' Set the required units for the current and any preceding purchase sizes that have
            ' already been set to Null (-99) to ValueNotSet.
            ItemPurchaseSizes(intIndex).RequiredUnits = -99
            ' Step back to the preceding size to take one unit off it. Stepping below 0 means
            ' every size has been tried.
            intIndex -= 1

            ' No other purchase sizes to analyze - all smaller sizes exhausted, so exit while loop.
            If intIndex < 0 Then
              Exit While
            End If

            ' It is possible that units have been allocated to the preceding size
            ' and have to reduced to accomodate the purchase size of the current (original)
            ' index AND even that preceding size, in combination, cannot accomodate the item
            ' However, the preceding index might be the largest size and 0, in which case
            ' there is not remainder unit to decrement.
            If ItemPurchaseSizes(intIndex).RequiredUnits > 0 Then
              ' Reduce the require units by one.
              ItemPurchaseSizes(intIndex).RequiredUnits -= 1
            Else
              ' Here the required units is 0 and there is no further unit to decrement.

              ' If the index is 0, we have exhasted all units.
              If intIndex = 0 Then
                Exit While
              End If

              ' Otherwise, here the current required units is 0 and there is another preceding
              ' unit to decrement.

              ' Set the required units for the current size only to ValueNotSet because the
              ' preceding size can only be reduced by one on the second pass through this loop.
              ItemPurchaseSizes(intIndex).RequiredUnits = -99

              ' Set the index to the preceding purchase size, which is smaller than the original
              ' purchase size.
              intIndex -= 1
              Do While intIndex > 0 AndAlso ItemPurchaseSizes(intIndex).RequiredUnits = 0
                ItemPurchaseSizes(intIndex).RequiredUnits = -99
                intIndex -= 1
              Loop

              ' Check if there is another preceeding purchase size. A preceding purchase size could not
              ' have any units allocated to it otherwise the condition that the original purchase size
              ' was set ValueNotSet would have failed and the index would have been set to the smallest
              ' purchase size and exited the loop through the first condition.
              If ItemPurchaseSizes(intIndex).RequiredUnits > 0 Then
                ' Reduce the require units by one.
                ItemPurchaseSizes(intIndex).RequiredUnits -= 1
              Else
                ' Again if the index is 0, we have exhasted all units.
                If intIndex = 0 Then
                  Exit While
                End If
              End If
            End If

            ' Set the working quantity to be allocated to the original larger size.
            fltWorkingQuantity = ItemPurchaseSizes(intIndex).WorkingQuantity
          End If
        Else
          ' Shift the highest index to the next largest purchase size.
          intIndex += 1
          ' This branch is reached when a size's units were reduced by backtracking and not
          ' recomputed, so its remainder is at least one package. That remainder moves on to the
          ' next index.
          fltWorkingQuantity = fltRemainder
        End If
      End While

      'Set any -99 values to 0 to indicate that no units have been distributed to the purchase size.

      For intIndex = 0 To intHighestIndex
        ' Callers read RequiredUnits as a count, so no -99 may be left behind.
        If ItemPurchaseSizes(intIndex).RequiredUnits = -99 Then
          ItemPurchaseSizes(intIndex).RequiredUnits = 0
        End If
        ItemPurchaseSizes(intIndex).RequiredUnits = ItemPurchaseSizes(intIndex).RequiredUnits
      Next

      ' On failure the message is shown here and the units already set are left as they are; the
      ' caller gets False.
      If Not blnSuccess Then
        sb = New StringBuilder
        sb.Append("Unable to distribute the following Prescription Item      " & vbCrLf & vbCrLf)
        sb.Append("        Food Item ID: " & ItemPurchaseSizes(0).FoodItemID & vbCrLf)
        sb.Append("               Quantity: " & ItemQuantity.ToString & vbCrLf & vbCrLf)
        If Not memberIssuance Is Nothing Then
          sb.Append("Benefits will not be issued for " & memberIssuance.ParticipantDisplay)
        End If
        MsgBox(sb.ToString, MsgBoxStyle.Exclamation, ISSUECHECKSTITLE)
      End If

      Return blnSuccess

    Catch ex As Exception
      Throw ex
    End Try

  End Function
  ''' <summary>
  ''' Checks the food items on the food prescription for inactive distribution items
  ''' </summary>
  ''' <param name="ItemPurchaseSizes">List of food item's and distribution item's on the participant's food prescription</param>
  ''' <param name="memberIssuance">Participant info</param>
  ''' <returns>A string containing the list of distribution item's those cannot be issued, separated by |</returns>
  Public Function CheckForInActiveFoodItemsAcrossPurchaseSizes(ByRef ItemPurchaseSizes As ItemPurchaseSizes, ByRef memberIssuance As MemberIssuance) As String
    Dim ItemsNotIssuedReason As String
    ItemsNotIssuedReason = String.Empty
    Dim blnFlag As Boolean = True
    Dim ipsCount As Integer
    Dim distributionItem As FoodDistributionItem
    Dim sbNoofRows As New StringBuilder
    Dim sbDescription As New StringBuilder

    Try

      If ItemPurchaseSizes IsNot Nothing AndAlso ItemPurchaseSizes.Count > 0 Then
        Dim CountlimitValue As Integer = ItemPurchaseSizes.Count - 1

        For ipsCount = 0 To CountlimitValue
          ' Each size's distribution item, and its linked one when LinkedDistributionItemId is
          ' above 0, is loaded. The same description can be listed more than once;
          ' RemoveDuplicateEntries collapses these. A null or empty list returns an empty
          ' string.
          distributionItem = LoadFoodDistributionItem(ItemPurchaseSizes(ipsCount).DistributionItemId)
          If Not distributionItem.IsActive Then
            If sbDescription.Length = 0 Then
              sbDescription.Append(distributionItem.Description)
            Else
              sbDescription.Append("|" & distributionItem.Description)
            End If
            blnFlag = False
          End If
          If ItemPurchaseSizes(ipsCount).LinkedDistributionItemId > 0 Then
            distributionItem = LoadFoodDistributionItem(ItemPurchaseSizes(ipsCount).LinkedDistributionItemId)
            If Not distributionItem.IsActive Then
              If sbDescription.Length = 0 Then
                sbDescription.Append(distributionItem.Description)
              Else
                sbDescription.Append("|" & distributionItem.Description)
              End If
              blnFlag = False
            End If
          End If
        Next
      End If
      Return sbDescription.ToString
    Catch ex As Exception
      Throw ex

    End Try

  End Function

  ''' <summary>
  ''' Splits the "|" list from CheckForInActiveFoodItemsAcrossPurchaseSizes and appends each
  ''' description not already present to inActiveDistributionSB, one per line. Blank input adds
  ''' nothing. The presence test is a substring search, so a description contained in one already
  ''' listed is also skipped.
  ''' </summary>
  Public Sub RemoveDuplicateEntries(ByVal inActiveDistributionItems As String, ByRef inActiveDistributionSB As System.Text.StringBuilder)
    Dim modifiedItemSplit As Array

    If Not inActiveDistributionItems.Trim = "" Then
      If inActiveDistributionItems.IndexOf("|") <> -1 Then
        modifiedItemSplit = inActiveDistributionItems.Split(New Char(0) {"|"c})
        Dim itemCount As String = String.Empty
        For splitIndex As Integer = 0 To modifiedItemSplit.Length - 1
          itemCount = String.Empty
          itemCount = modifiedItemSplit(splitIndex)
          itemCount.Trim()

          If inActiveDistributionSB.ToString.IndexOf(itemCount) = -1 Then
            If inActiveDistributionSB.Length = 0 Then
              inActiveDistributionSB.Append(itemCount)
            Else
              inActiveDistributionSB.Append(vbCrLf & itemCount)
            End If
          End If
        Next
      Else
        If inActiveDistributionSB.ToString.IndexOf(inActiveDistributionItems) = -1 Then
          If inActiveDistributionSB.Length = 0 Then
            inActiveDistributionSB.Append(inActiveDistributionItems)
          Else
            inActiveDistributionSB.Append(vbCrLf & inActiveDistributionItems)
          End If
        End If
      End If
    End If

  End Sub


#End Region

#Region " Food Instrument Creation "


  ''' <summary>
  ''' Enhancement to place item on specific check.
  ''' </summary>

  Private Sub PlaceItemsOnChecks(ByVal FoodInstrumentSet As FoodInstrumentSet, ByVal BenefitsIssuanceItem As BenefitsIssuanceItem, ByVal IssueDate As DateTime, ByVal ItemPurchaseSizes As ItemPurchaseSizes, ByVal MultiItemCheckcount As Integer, ByVal SingleItemCheckCount As Integer, ByRef FirstSingleItemCheckIndex As Integer)
    Dim intCheck As Integer
    Dim CheckItemIndex As Integer
    Dim intCheckItemIndex As Integer
    Dim intLast As Integer
    Dim intQuantity As Integer 'change singles to quantity
    Dim intUnitLimit As Integer
    Dim intStartCheck As Integer
    Dim intPurchaseSizeIndex As Integer
    Dim blnEvenMonth As Boolean


    Try

      'Determine whether the month is even.
      blnEvenMonth = ((Month(FoodInstrumentSet.PrintedFDTU) Mod 2) = 0)

      Select Case BenefitsIssuanceItem.DistributionRule

        Case "1" ' spread evenly across checks
          ' Loop through purchase size array
          ' Loop through check array
          ' If the purchase size occurs on the check, add it to the check
          ' instead of starting on check 1, use the check where
          ' the purchase size is already in use. If no other checks
          ' use the purchase size start on check 1
          ' Keep track of which check was last used. Everytime a purchase size
          ' is allocated, increment the check variable. When the check variable
          ' exceeds the number of checks issued, set the check variable back to 1

          For intPurchaseSizeIndex = 0 To ItemPurchaseSizes.Count - 1
            If ItemPurchaseSizes(intPurchaseSizeIndex).RequiredUnits > 0 Then

              ' intUnitLimit is the total quantity for this size, units times package size: 3
              ' units of 16 gives 48.
              intUnitLimit = CInt(CSng(ItemPurchaseSizes(intPurchaseSizeIndex).RequiredUnits * ItemPurchaseSizes(intPurchaseSizeIndex).Quantity))
              'Determine if there is an existing FI with this purchase size
              'and the units plus the required units would not exceed the food instrument limit
              If intPurchaseSizeIndex > 0 Then
                ' For sizes after the first, a check that already holds this food item in an
                ' earlier size, with room for the whole quantity under MaxQtyOnCheck, becomes
                ' the starting check.
                For intCheck = intStartCheck To MultiItemCheckcount - 1
                  For intCheckItemIndex = 0 To FoodInstrumentSet.FoodInstruments(intCheck).FoodInstrumentItems.Count - 1
                    If BenefitsIssuanceItem.FooditemID = FoodInstrumentSet.FoodInstruments(intCheck).FoodInstrumentItems.Item(intCheckItemIndex).FoodItemId Then
                      For intLast = 0 To intPurchaseSizeIndex - 1
                        If ItemPurchaseSizes(intLast).DistributionItemId = FoodInstrumentSet.FoodInstruments(intCheck).FoodInstrumentItems.Item(intCheckItemIndex).DistributionItemId _
                                        And CSng(intUnitLimit + (FoodInstrumentSet.FoodInstruments(intCheck).FoodInstrumentItems.Item(intCheckItemIndex).ItemQuantity * ItemPurchaseSizes(intLast).Quantity)) <= BenefitsIssuanceItem.MaxQtyOnCheck Then

                          intStartCheck = intCheck
                          intCheckItemIndex = CheckItemIndex
                          ' Setting intCheck to MultiItemCheckcount ends the check scan once the
                          ' current check's items are done; intStartCheck keeps the match.
                          intCheck = MultiItemCheckcount
                          Exit For

                        End If
                      Next
                    End If
                  Next
                Next
              End If
              'Loop through the checks
              For intCheck = intStartCheck To MultiItemCheckcount - 1
                'Exit if there are no more items
                CheckItemIndex = FoodInstrumentSet.FoodInstruments(intCheck).FoodInstrumentItems.Count
                ' Checks are taken in order from intStartCheck until the quantity for this size
                ' is used up.
                If intUnitLimit <= 0 Then Exit For

                'Load the first instrument and increment the item count
                With FoodInstrumentSet.FoodInstruments(intCheck)
                  CheckItemIndex += 1
                  If intUnitLimit >= BenefitsIssuanceItem.MaxQtyOnCheck Then

                    If BenefitsIssuanceItem.MaxQtyOnCheck > ItemPurchaseSizes.Item(intPurchaseSizeIndex).Quantity _
                          And ItemPurchaseSizes.Item(intPurchaseSizeIndex).Quantity > 1 And BenefitsIssuanceItem.MaxQtyOnCheck Mod ItemPurchaseSizes.Item(intPurchaseSizeIndex).Quantity > 0 Then

                      'set unit quantity to whole number less than or equal to quantity
                      intQuantity = Int(BenefitsIssuanceItem.MaxQtyOnCheck / ItemPurchaseSizes.Item(intPurchaseSizeIndex).Quantity)
                      'Add the food instrument
                      AddItemToCheck(.FoodInstrumentItems, CheckItemIndex, ItemPurchaseSizes, intPurchaseSizeIndex, intQuantity, BenefitsIssuanceItem, blnEvenMonth)

                      'set rebate to Y if required
                      If BenefitsIssuanceItem.RebateContract <> "" Then
                        .Rebate = "Y"
                      End If
                      'set unit limit to remainder
                      intUnitLimit = intUnitLimit - ItemPurchaseSizes(intPurchaseSizeIndex).Quantity
                    Else
                      intQuantity = Int(BenefitsIssuanceItem.MaxQtyOnCheck / ItemPurchaseSizes.Item(intPurchaseSizeIndex).Quantity)
                      'Add the food instrument
                      AddItemToCheck(.FoodInstrumentItems, CheckItemIndex, ItemPurchaseSizes, intPurchaseSizeIndex, intQuantity, BenefitsIssuanceItem, blnEvenMonth)

                      'set rebate to Y if required
                      If BenefitsIssuanceItem.RebateContract <> "" Then
                        .Rebate = "Y"
                      End If
                      'set unit limit to remainder
                      intUnitLimit = intUnitLimit - BenefitsIssuanceItem.MaxQtyOnCheck
                    End If
                  Else
                    ' Assigning to an Integer rounds the quotient; 48 / 16 puts 3 packages on
                    ' the check.
                    intQuantity = intUnitLimit / CSng(ItemPurchaseSizes.Item(intPurchaseSizeIndex).Quantity)
                    'Add the food instrument
                    AddItemToCheck(.FoodInstrumentItems, CheckItemIndex, ItemPurchaseSizes, intPurchaseSizeIndex, intQuantity, BenefitsIssuanceItem, blnEvenMonth)

                    'set rebate to Y if required
                    If BenefitsIssuanceItem.RebateContract <> "" Then
                      .Rebate = "Y"
                    End If
                    'units set to 0 since remainder was added with this check
                    intUnitLimit = 0
                  End If

                End With
              Next
              ' The next size starts on the check after the last one used, wrapping to 0, so
              ' placements rotate across checks.
              intStartCheck = intCheck

              'If the start check is equal to the starting check the reset it to 0
              If intStartCheck = MultiItemCheckcount Then intStartCheck = 0

            End If
          Next

        Case "2" ' one purchase size/allocate all but one unit to one check
          ' Loop through purchase sizes
          ' Check the next check
          ' if the item is in the list of items in the check load it
          'else if the check is empty, load it
          'else goto next

          For intPurchaseSizeIndex = 0 To ItemPurchaseSizes.Count - 1
            If ItemPurchaseSizes(intPurchaseSizeIndex).RequiredUnits > 0 Then
              'load food instruments with one unit per check
              'Loop through purchase sizes and assign all to one check
              intUnitLimit = CInt(ItemPurchaseSizes.Item(intPurchaseSizeIndex).RequiredUnits)

              ' Rule "2" starts every size at check 0 and hands out one package per check in
              ' turn, wrapping at MultiItemCheckcount. Example: 5 units over 3 checks gives 2, 2
              ' and 1.
              intCheck = 0
              'Loop through the checks while required units
              Do While intUnitLimit > 0
                'Load the instrument
                'This is the item count that items will be added to
                CheckItemIndex = FoodInstrumentSet.FoodInstruments(intCheck).FoodInstrumentItems.Count

                With FoodInstrumentSet.FoodInstruments(intCheck)
                  If CheckItemIndex = 0 Then
                    'This is an empty check so load it
                    CheckItemIndex += 1

                    'Add the food instrument
                    AddItemToCheck(.FoodInstrumentItems, CheckItemIndex, ItemPurchaseSizes, intPurchaseSizeIndex, 1, BenefitsIssuanceItem, blnEvenMonth)

                    'set rebate to Y if required
                    If BenefitsIssuanceItem.RebateContract <> "" Then
                      .Rebate = "Y"
                    End If

                  ' If the check's last line is the same distribution item, its quantity goes up
                  ' by one instead of adding a second line.
                  ElseIf .FoodInstrumentItems.Item(CheckItemIndex - 1).DistributionItemId = ItemPurchaseSizes.Item(intPurchaseSizeIndex).DistributionItemId Then

                    'Check the last food instrument for the same distribution item id
                    'Same purchase size, so add 1 to the quantity
                    .FoodInstrumentItems.Item(CheckItemIndex - 1).ItemQuantity += 1

                  Else
                    'Different distribution item so add to the next check
                    'increment check index
                    CheckItemIndex += 1

                    'Add the food instrument
                    AddItemToCheck(.FoodInstrumentItems, CheckItemIndex, ItemPurchaseSizes, intPurchaseSizeIndex, 1, BenefitsIssuanceItem, blnEvenMonth)

                    'set rebate to Y if required
                    If BenefitsIssuanceItem.RebateContract <> "" Then
                      .Rebate = "Y"
                    End If

                  End If
                End With

                'decrement the unit limit by 1
                intUnitLimit -= 1

                'increment the check
                intCheck += 1

                'If the check exceeds the max then set to 0
                If intCheck = MultiItemCheckcount Then intCheck = 0
              Loop
            End If
          Next

        Case "3" 'one purchase size on one check

          For intPurchaseSizeIndex = 0 To ItemPurchaseSizes.Count - 1
            If ItemPurchaseSizes.Item(intPurchaseSizeIndex).RequiredUnits > 0 Then
              'Check the next check
              If BenefitsIssuanceItem.CheckNumber > MultiItemCheckcount Then
                ' CheckNumber is 1-based; a number beyond the multi-item checks is clamped to
                ' the last one. The whole RequiredUnits of the size goes on that one check.
                intCheck = MultiItemCheckcount - 1
              Else
                intCheck = BenefitsIssuanceItem.CheckNumber - 1
              End If
              'Check if the next item is the same.

              'Load the food instruments with one unit per check
              CheckItemIndex = FoodInstrumentSet.FoodInstruments(intCheck).FoodInstrumentItems.Count()

              With FoodInstrumentSet.FoodInstruments(intCheck)
                CheckItemIndex += 1
                AddItemToCheck(.FoodInstrumentItems, CheckItemIndex, ItemPurchaseSizes, intPurchaseSizeIndex, CSng(ItemPurchaseSizes.Item(intPurchaseSizeIndex).RequiredUnits), BenefitsIssuanceItem, blnEvenMonth)

                'set rebate to Y if required
                If BenefitsIssuanceItem.RebateContract <> "" Then
                  .Rebate = "Y"
                End If

              End With
            End If
          Next

        Case "4" 'front load
          'Call sub passing in Food Instrument Set and Purchase Size.
          PlaceFrontLoaded(FoodInstrumentSet, ItemPurchaseSizes, BenefitsIssuanceItem, IssueDate, FirstSingleItemCheckIndex)
          ' FirstSingleItemCheckIndex is ByRef, so the next front-loaded item starts after the
          ' checks this one used.
          FirstSingleItemCheckIndex += BenefitsIssuanceItem.RequiredSingleItemChecks

        Case "5"
          ' Round False is passed only from this rule; the other placements build lines with
          ' Round True.
          PlaceItemOnSpecificCheck(FoodInstrumentSet, ItemPurchaseSizes, BenefitsIssuanceItem, MultiItemCheckcount, False)

      End Select


    Catch ex As Exception
      Throw ex

    End Try

  End Sub
  ''' <summary>
  ''' Puts every size with units onto one check with its full RequiredUnits; MaxQtyOnCheck is not
  ''' applied.
  ''' </summary>
  Private Sub PlaceItemOnSpecificCheck(ByVal FoodInstrumentSet As FoodInstrumentSet, ByVal ItemPurchaseSizes As ItemPurchaseSizes, ByVal BII As BenefitsIssuanceItem, ByVal MultiItemCheckcount As Integer, ByVal Round As Boolean)

    'Load the food instrument with one unit per check
    Dim blnEvenMonth As Boolean
    Dim fi As FoodInstrument

    'Determine whether the month is even.
    blnEvenMonth = ((Month(FoodInstrumentSet.PrintedFDTU) Mod 2) = 0)

    ' CheckNumber is 1-based. Above MultiItemCheckcount it goes to the last multi-item check;
    ' outside 1 to the set's count it falls back to the first check.
    If BII.CheckNumber > MultiItemCheckcount Then
      fi = FoodInstrumentSet.FoodInstruments(MultiItemCheckcount - 1)
    Else
      If BII.CheckNumber > FoodInstrumentSet.FoodInstruments.Count OrElse BII.CheckNumber < 1 Then
        fi = FoodInstrumentSet.FoodInstruments(0)
      Else
        fi = FoodInstrumentSet.FoodInstruments(BII.CheckNumber - 1)
      End If

    End If

    ' Direct shipment is set here only for EBT issuance, while PlaceFrontLoaded sets it whenever
    ' DirectShip is on.
    If BII.DirectShip And mIssuanceType = IssuanceTypeEnum.EBT Then
      fi.DeliverySystemType = WIC.Common.Enums.DeliverySystemType.DirectShipment
    End If

    For Each ips As ItemPurchaseSize In ItemPurchaseSizes
      If ips.RequiredUnits > 0 Then
        AddItemToCheck(fi.FoodInstrumentItems, ips, ips.RequiredUnits, BII, blnEvenMonth, Round)

        'set rebate to Y if required
        If BII.RebateContract <> "" Then
          fi.Rebate = "Y"
        End If
      End If
    Next

  End Sub


  ''' <summary>
  ''' Fills the block of BII.RequiredSingleItemChecks checks starting at StartIndex. Each check
  ''' takes, size by size, as many whole packages as fit under MaxQtyOnCheck. The first size with
  ''' units left on a check always gets at least one package, even if that alone exceeds the cap.
  ''' RequiredUnits on the shared ItemPurchaseSizes is consumed as items are placed.
  ''' </summary>
  Private Sub PlaceFrontLoaded(ByVal FoodInstrumentSet As FoodInstrumentSet, ByVal ItemPurchaseSizes As ItemPurchaseSizes, ByVal BII As BenefitsIssuanceItem, ByVal IssueDate As DateTime, ByVal StartIndex As Integer)
    Dim RequiredSingleItemChecks As Integer
    Dim intCheckIndex As Integer
    Dim Multiplier As Integer
    Dim intLimit As Integer
    Dim intUnitLimit As Integer
    Dim blnEvenMonth As Boolean

    'Determine whether the month is even.
    blnEvenMonth = ((Month(FoodInstrumentSet.PrintedFDTU) Mod 2) = 0)

    RequiredSingleItemChecks = 0

    'Loop through each check after... starting index for each check. 
    For intCheckIndex = StartIndex To StartIndex + BII.RequiredSingleItemChecks - 1
      RequiredSingleItemChecks = 0

      With FoodInstrumentSet.FoodInstruments(intCheckIndex)
        intUnitLimit = 0

        If BII.DirectShip Then
          FoodInstrumentSet.FoodInstruments(intCheckIndex).DeliverySystemType = WIC.Common.Enums.DeliverySystemType.DirectShipment
        End If

        'loop through unit limits and load food instruments until the unit limit is reached
        For Each ips As ItemPurchaseSize In ItemPurchaseSizes


          'fix for BUG 900 - Incorrect issuance of benefits when using SI issuance rule
          If ips.RequiredUnits = 0 Then
            Continue For
          Else
            intLimit = BII.MaxQtyOnCheck - intUnitLimit
            ' Example: MaxQtyOnCheck 36 and nothing loaded yet with a size of 16 gives Floor(36
            ' / 16) = 2 packages, leaving 4, so a size of 8 gets none on this check.
            Multiplier = Math.Floor(intLimit / ips.Quantity)

            'If we've loaded some instruments already, we'll drop below the maxqty so that the whole units of the Item are allocated. Load at least 1 of every item per check.
            If intUnitLimit = 0 AndAlso Multiplier = 0 Then Multiplier = 1
            ' If we've loaded some instruments already, limit the number We'll load to the amount we have....
            Multiplier = CInt(System.Math.Min(ips.RequiredUnits, Multiplier))

            If Multiplier > 0 Then
              ' intunitlimit is the count of products we've loaded so far...
              AddItemToCheck(.FoodInstrumentItems, ips, Multiplier, BII, blnEvenMonth, True)
              '      Subtract what we bought.
              intUnitLimit += Multiplier * ips.Quantity
              ips.RequiredUnits -= Multiplier
              '       Add to Single Item Check Count
            End If
          End If
          ' Since RequiredUnits is shared, the value after the last check is the total units
          ' still unplaced across all sizes.
          RequiredSingleItemChecks += ips.RequiredUnits

        Next

      End With
      'next passing in the food instrument set
    Next

    'See if we are done with this quantity
    If RequiredSingleItemChecks > 0 Then
      'call this sub again recursively
      PlaceFrontLoaded(FoodInstrumentSet, ItemPurchaseSizes, BII, IssueDate, StartIndex)
    End If

  End Sub

  Private Sub AddItemToCheck(ByVal FoodInstrumentItems As FoodInstrumentItems, ByVal IPS As ItemPurchaseSize, ByVal ItemQuantity As Decimal, ByVal BenefitsIssuanceItem As BenefitsIssuanceItem, ByVal IsEvenMonth As Boolean, ByVal Round As Boolean)
    Dim fi As FoodInstrumentItem
    fi = New FoodInstrumentItem(IPS, IsEvenMonth, ItemQuantity, Round)

    FoodInstrumentItems.Add(fi)

  End Sub

  ''' <summary>
  ''' This overload builds the line from the size at PurchaseSizeIndex and always rounds; the line
  ''' is appended to the end of FoodInstrumentItems.
  ''' </summary>
  Private Sub AddItemToCheck(ByVal FoodInstrumentItems As FoodInstrumentItems, ByVal CountOfItems As Integer, ByVal ItemPurchaseSizes As ItemPurchaseSizes, ByVal PurchaseSizeIndex As Integer, ByVal ItemQuantity As Single, ByVal BenefitsIssuanceItem As BenefitsIssuanceItem, ByVal IsEvenMonth As Boolean)

    Dim ips As ItemPurchaseSize
    Dim fi As FoodInstrumentItem

    ips = ItemPurchaseSizes.Item(PurchaseSizeIndex)

    fi = New FoodInstrumentItem(ips, IsEvenMonth, CDec(ItemQuantity), True)


    FoodInstrumentItems.Add(fi)

  End Sub

  ''' <summary>
  ''' Merges lines on one check that share a distribution item, adding the later line's quantity
  ''' to the earlier one. In even months a line with LinkageTypeCode "L" is also merged with the
  ''' line whose distribution item it is linked to, in either order. Merged lines are marked with
  ''' DistributionItemId -1 and removed at the end.
  ''' </summary>
  Private Sub CompressCheckItems(ByVal FoodInstrumentItems As FoodInstrumentItems, ByVal IsEvenMonth As Boolean)
    ' For each item on the check compare it with the other items not yet looked at
    ' for items other than fruit juice or fruit
    ' if the items dist. item id's match add the item qty of the top loop to the 
    ' bottom looped item then remove the top looped item

    Dim intIndex, intLowIndex, intHighIndex As Integer
    Dim fii As FoodInstrumentItem
    Try
      ' Loop through the food instrument items on the check.
      ' Sentinal 
      intHighIndex = FoodInstrumentItems.Count - 1
      For intLowIndex = 0 To intHighIndex
        ' Sentine 2
        For intIndex = intLowIndex + 1 To intHighIndex

          fii = FoodInstrumentItems(intIndex)
          ' For even month
          If Not fii.DistributionItemId = -1 Then
            If IsEvenMonth = True Then

              If fii.LinkageTypeCode = "L" Then

                ' linked items should always be listed last on the check
                If FoodInstrumentItems(intLowIndex).DistributionItemId = fii.LinkageDistributionItemId Then
                  ' The quantity always goes to the earlier line, so the first occurrence
                  ' survives and keeps its position.
                  FoodInstrumentItems.Item(intLowIndex).ItemQuantity += fii.ItemQuantity
                  fii.DistributionItemId = -1
                End If

              ElseIf FoodInstrumentItems(intLowIndex).LinkageTypeCode = "L" Then

                If FoodInstrumentItems(intLowIndex).LinkageDistributionItemId = fii.DistributionItemId Then
                  FoodInstrumentItems(intLowIndex).ItemQuantity += fii.ItemQuantity
                  fii.DistributionItemId = -1
                End If

              Else

                If FoodInstrumentItems(intLowIndex).DistributionItemId = fii.DistributionItemId Then
                  FoodInstrumentItems.Item(intLowIndex).ItemQuantity += fii.ItemQuantity
                  fii.DistributionItemId = -1
                End If

              End If

            Else ' For odd month
              If FoodInstrumentItems(intLowIndex).DistributionItemId = fii.DistributionItemId Then
                FoodInstrumentItems.Item(intLowIndex).ItemQuantity += fii.ItemQuantity
                fii.DistributionItemId = -1
              End If
            End If
          End If
        Next intIndex
      Next intLowIndex
      ' Remove the items whose quantities were merged into another item.
      For intIndex = intHighIndex To 0 Step -1
        If FoodInstrumentItems.Item(intIndex).DistributionItemId = -1 Then
          ' Adding the line to the end, removing it at intIndex and then removing the last entry
          ' leaves the list without that line. Walking from the top index down keeps the lower
          ' indices valid.
          FoodInstrumentItems.Add(FoodInstrumentItems.Item(intIndex))
          FoodInstrumentItems.RemoveAt(intIndex)
          FoodInstrumentItems.RemoveAt(FoodInstrumentItems.Count - 1)
        End If
      Next intIndex

    Catch ex As Exception
      Throw ex
    End Try

  End Sub


  ''' <summary>
  ''' Creates multiItemFICount checks that share one expiration date, lastUseDate plus
  ''' BusinessRules.GetFIExpirationDays days. Delivery type comes from the issuance type and
  ''' ReprintReason from BenefitsReprintReason.
  ''' </summary>
  Private Function CreateFoodInstruments(ByVal multiItemFICount As Integer, ByVal lastUseDate As DateTime) As WIC.FoodInstruments.FoodInstruments
    Dim fi As FoodInstrument
    Dim oBusinessRules As BusinessRules
    Dim expireDate As DateTime
    Dim FoodInstruments As WIC.FoodInstruments.FoodInstruments = New WIC.FoodInstruments.FoodInstruments
    Dim intCheckIndex As Integer

    oBusinessRules = New BusinessRules
    expireDate = DateAdd(DateInterval.Day, BusinessRules.GetFIExpirationDays, lastUseDate)

    'Loop through and create the food instruments
    For intCheckIndex = 1 To multiItemFICount
      fi = New FoodInstrument
      fi.DeliverySystemType = GetIssuanceTypeCode()
      fi.IssuedCode = "I"
      fi.UpdateRecordCode = "N"
      fi.ExpirationDate = expireDate
      fi.ReprintReason = BenefitsReprintReason
      FoodInstruments.Add(fi)
    Next intCheckIndex

    Return FoodInstruments

  End Function


#End Region

#Region " Shared Methods "

#End Region

#Region " IF Membership Methods "


#End Region

#Region " Sort Function "


#End Region


End Class
