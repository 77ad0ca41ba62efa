' Loads the inventory product list from the local web service, turns its XML into
' ProductListItems, keeps only items whose SubClass is "K" or "S", and binds them to
' lstBreastfeeding with nothing selected. LoadBFItems runs from the Load handler and must run
' before SelectedBRItems or GetLocationIds, which read the user's selection back as
' comma-separated strings. Exceptions are rethrown to the caller.
Imports WIC.LocalCache
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess

Public Class ctlAvailableBFItems

    Public Sub LoadBFItems()
        Dim objLocalReferenceData As New LocalReferenceData
        Dim objProductListItems As New Inventory.ProductListItems
        Dim objBRProductListItems As New Inventory.ProductListItems
        Dim strProductList As String
        Dim objTranslator As New DataAccess.Translator

        Try
            'call the local web service
            strProductList = ServiceAgents.ServiceInstance.InventoryServices().GetProducts()
            ' fromXML fills the existing objProductListItems instance from the returned XML, so
            ' the instance must be created before this call.
            Call objTranslator.fromXML(strProductList, DirectCast(objProductListItems, Object))

            'Filter on substitute, BR
            If Not objProductListItems Is Nothing Then

                Dim objFilters As DataAccess.Filters = New DataAccess.Filters
                Call objFilters.Add(New DataAccess.Filter("SubClass", DataAccess.OperatorType.Equal, "K"), DataAccess.ComparerType.And_)
                ' The second filter is joined with Or_, so an item passes when its SubClass is
                ' either "K" or "S".
                Call objFilters.Add(New DataAccess.Filter("SubClass", DataAccess.OperatorType.Equal, "S"), DataAccess.ComparerType.Or_)
                ' If the service result leaves objProductListItems as Nothing, this search is
                ' skipped and the list binds to the empty collection created above.
                objBRProductListItems = DirectCast(objProductListItems.Search(objFilters), Inventory.ProductListItems)
                objFilters = Nothing

            End If

            With Me.lstBreastfeeding
                ' A new BindingContext gives this list its own currency manager, so its selection
                ' is not tied to other controls bound to the same collection.
                .BindingContext = New BindingContext
                .DisplayMember = "ProductName"
                .ValueMember = "ProductId"
                .DataSource = objBRProductListItems
                ' Setting DataSource selects the first item by default; -1 clears that so the user
                ' starts with no selection.
                .SelectedIndex = -1
            End With

        Catch ex As Exception
            Throw ex
        Finally
            ' Clearing the local reference does not unbind the list, because DataSource still
            ' holds the collection.
            objBRProductListItems = Nothing
        End Try

    End Sub

    ''' <summary>
    ''' Returns the set of selected breastfeeding items from the control.
    ''' </summary>
    ''' <returns>The selected breastfeeding items in CSV format.</returns>
    Public Function SelectedBRItems() As String
        ' The function name serves as the accumulator, so the result is an empty string when
        ' nothing is selected.
        SelectedBRItems = String.Empty

        Try
            If (lstBreastfeeding.SelectedItems.Count > 0) Then
                For i As Integer = 0 To lstBreastfeeding.SelectedItems.Count - 1
                    'Single quotes around each id not needed since in a numeric field
                    If (SelectedBRItems <> String.Empty) Then
                        ' For selected ProductIds 12 and 40 the result builds up as "12", then
                        ' "12,40".
                        SelectedBRItems = SelectedBRItems + "," + DirectCast(lstBreastfeeding.SelectedItems(i), WIC.Inventory.ProductListItem).ProductId.ToString()
                    Else
                        SelectedBRItems = DirectCast(lstBreastfeeding.SelectedItems(i), WIC.Inventory.ProductListItem).ProductId.ToString()
                    End If
                Next
            End If

        Catch ex As Exception
            Throw ex
        End Try
    End Function

    Public Function GetLocationIds() As String
        Dim objStringBuilder As New Text.StringBuilder

        Try
            If lstBreastfeeding.SelectedItems.Count > 0 Then
                For index As Integer = 0 To lstBreastfeeding.SelectedItems.Count - 1
                    ' A nonzero Length converts to True, so the comma goes in front of the second
                    ' and later entries only.
                    If objStringBuilder.Length Then
                        ' Each entry is the display text, then "~", then the ProductId read
                        ' late-bound from the item, e.g. "Pump~12,Shield~40".
                        Call objStringBuilder.Append("," & lstBreastfeeding.GetItemText(lstBreastfeeding.SelectedItems(index)) & "~" & lstBreastfeeding.SelectedItems(index).ProductId)
                    Else
                        Call objStringBuilder.Append(lstBreastfeeding.GetItemText(lstBreastfeeding.SelectedItems(index)) & "~" & lstBreastfeeding.SelectedItems(index).ProductId)
                    End If
                Next
            End If
        Catch ex As Exception
            Throw ex
        End Try
        Return objStringBuilder.ToString
    End Function

    Private Sub ctlAvailableBFItems_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadBFItems()
    End Sub
End Class
