' Shows the food basket items of one peer group in a grid, lets the user type an override amount
' for each item, and saves, recalculates and prints those prices through the vendor and system
' services. The PeerGroup property must be set before the form loads. Load then fills
' mFoodBasketItems from the service, binds it to dgdFoodItem, and only after that lays out the
' generated columns. Grid edits write straight into the bound FoodBasketItem objects, whose IsNew
' and PropertyValuesHaveChanged flags are read by HasChanges and by both save paths. Only the
' override column can be edited; its text box is filtered key by key and checked again on
' validation, so amounts keep at most three whole digits and two decimals.
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.Windows.Forms
Imports WIC.Common
Imports WIC.ServiceAgents
Imports WIC.[Shared]
Imports WIC.Vendor
Imports WIC.Windows.Vendor

Public Class frmPeerGroupAverage

#Region " Class Data "
    Const Title As String = "Peer Group Average"

    ''' <summary>
    ''' Used only as the mapping name of the DataGridTableStyle built in LoadGridLayout.
    ''' </summary>
    Const TableMappingName As String = "FoodBasketItems"

    ''' <summary>
    ''' Each ColumnName constant is matched against the Name of a generated grid column. Generated
    ''' columns take the name of the bound property, so these strings must equal FoodBasketItem
    ''' property names. A column with any other name stays hidden.
    ''' </summary>
    Const IDColumnName As String = "DistributionId"
    Const IDColumnHeading As String = "ID"
    Const IDColumnWidth As Integer = 50

    Const DescriptionColumnName As String = "Description"
    Const DescriptionColumnHeading As String = "Description"
    Const DescriptionColumnWidth As Integer = 230

    Const AveragePriceColumnName As String = "AveragePrice"
    Const AveragePriceColumnHeading As String = "Average Price"
    Const AveragePriceColumnWidth As Integer = 80

    ''' <summary>
    ''' The one column left editable: dgv_CellBeginEdit cancels edits everywhere else, and the key
    ''' handlers and CellValidating act only on this column.
    ''' </summary>
    Const OverridePriceColumnName As String = "OverridePrice"
    Const OverridePriceColumnHeading As String = "Override Amount"
    Const OverridePriceColumnWidth As Integer = 95

    Const MaxPriceColumnName As String = "MaxPrice"
    Const MaxPriceColumnHeading As String = "Max Price"
    Const MaxPriceColumnWidth As Integer = 65

    Const LastModifiedDateColumnName As String = "LastModifiedDate"
    Const LastModifiedDateColumnHeading As String = "Date Last Updated"
    Const LastModifiedDateColumnWidth As Integer = 90

    Const LastModifiedUserColumnName As String = "LastModifiedUser"
    Const LastModifiedUserColumnHeading As String = "User Updated"
    Const LastModifiedUserColumnWidth As Integer = 90

    Const CurrencyFormat As String = "#,##0.00"

    ''' <summary>
    ''' Must be set through the PeerGroup property before the form loads. Load, the recalculation,
    ''' printing and the item query all read its Description, PercentOver or PeerGroupCode.
    ''' </summary>
    Private mPeerGroup As PeerGroup
    ''' <summary>
    ''' Set by BindDataToGrid to the item at mRowIndex, or to Nothing when the peer group has no
    ''' items.
    ''' </summary>
    Private mFoodBasketItem As FoodBasketItem
    ''' <summary>
    ''' Replaced by a fresh collection on every BindDataToGrid. Any edits held in the previous
    ''' collection are then gone, so unsaved changes must be saved before a reload.
    ''' </summary>
    Private mFoodBasketItems As FoodBasketItems = New FoodBasketItems
    ''' <summary>
    ''' Index into mFoodBasketItems used by BindDataToGrid to pick mFoodBasketItem. It must be below
    ''' the item count, or the lookup fails.
    ''' </summary>
    Private mRowIndex As Integer
#End Region

#Region " Public Properties "
    Public Property PeerGroup() As PeerGroup
        Get
            Return mPeerGroup
        End Get
        Set(ByVal Value As PeerGroup)
            mPeerGroup = Value
        End Set
    End Property
#End Region

#Region " Methods "
    ''' <summary>
    ''' Returns True at the first item that is new or has changed property values. Otherwise the
    ''' function ends without a Return, which gives the default False; an empty or Nothing
    ''' collection also gives False.
    ''' </summary>
    Private Function HasChanges() As Boolean
        If Not mFoodBasketItems Is Nothing Then
            For Each item As FoodBasketItem In mFoodBasketItems
                If (item).IsNew OrElse (item).PropertyValuesHaveChanged Then
                    Return True
                End If
            Next
        End If
    End Function

    Private Sub LoadGridLayout()
        Try
            With New DataGridTableStyle
                .RowHeadersVisible = False
                .MappingName = TableMappingName

                ' Turning generation off here keeps later rebinding from adding columns again,
                ' unless a caller first sets it back to True, as btnRecalculatePrices_Click does.
                dgdFoodItem.AutoGenerateColumns = False
                dgdFoodItem.RowHeadersVisible = False

                Dim column As DataGridViewColumn
                For Each column In dgdFoodItem.Columns
                    column.Visible = False
                    With column
                        Select Case column.Name
                            Case IDColumnName
                                .CellTemplate = New DataGridViewTextBoxCell
                                .HeaderText = IDColumnHeading
                                .Width = IDColumnWidth
                                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                                .Visible = True
                                .DefaultCellStyle.BackColor = Color.Gainsboro()
                                .HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
                                .SortMode = DataGridViewColumnSortMode.NotSortable
                                .HeaderCell.SortGlyphDirection = SortOrder.None
                            Case DescriptionColumnName
                                .CellTemplate = New DataGridViewTextBoxCell
                                .HeaderText = DescriptionColumnHeading
                                .Width = DescriptionColumnWidth
                                .Visible = True
                                .DefaultCellStyle.BackColor = Color.Gainsboro()
                                .SortMode = DataGridViewColumnSortMode.NotSortable
                                .HeaderCell.SortGlyphDirection = SortOrder.None
                            Case AveragePriceColumnName
                                .CellTemplate = New DataGridViewTextBoxCell
                                .HeaderText = AveragePriceColumnHeading
                                .Width = AveragePriceColumnWidth
                                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                                ' The "C" format shows values in the current culture's currency
                                ' form. This is why the editing control and validation strip "$"
                                ' before they read the text.
                                .DefaultCellStyle.Format = "C"
                                .Visible = True
                                .DefaultCellStyle.BackColor = Color.Gainsboro()
                                .HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
                                .SortMode = DataGridViewColumnSortMode.NotSortable
                                .HeaderCell.SortGlyphDirection = SortOrder.None
                            Case OverridePriceColumnName
                                .CellTemplate = New DataGridViewTextBoxCell
                                .HeaderText = OverridePriceColumnHeading
                                .Width = OverridePriceColumnWidth
                                ' Mono generates each column of a list that is no IBindingList read-only.
                                .ReadOnly = False
                                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                                .DefaultCellStyle.Format = "C"
                                .Visible = True
                                .DefaultCellStyle.BackColor = Color.White()
                                .HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
                                .SortMode = DataGridViewColumnSortMode.NotSortable
                                .HeaderCell.SortGlyphDirection = SortOrder.None
                            Case MaxPriceColumnName
                                .CellTemplate = New DataGridViewTextBoxCell
                                .HeaderText = MaxPriceColumnHeading
                                .Width = MaxPriceColumnWidth
                                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                                .DefaultCellStyle.Format = "C"
                                .Visible = True
                                .DefaultCellStyle.BackColor = Color.Gainsboro()
                                .HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
                                .SortMode = DataGridViewColumnSortMode.NotSortable
                                .HeaderCell.SortGlyphDirection = SortOrder.None
                            Case LastModifiedDateColumnName
                                .CellTemplate = New DataGridViewTextBoxCell
                                .HeaderText = LastModifiedDateColumnHeading
                                .Width = LastModifiedDateColumnWidth
                                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                                .Visible = True
                                .DefaultCellStyle.BackColor = Color.Gainsboro()
                                ' Shows only the date part of the last-modified value in
                                ' month/day/year order.
                                .DefaultCellStyle.Format = "MM/dd/yyyy"
                                .SortMode = DataGridViewColumnSortMode.NotSortable
                                .HeaderCell.SortGlyphDirection = SortOrder.None
                            Case LastModifiedUserColumnName
                                .CellTemplate = New DataGridViewTextBoxCell
                                .HeaderText = LastModifiedUserColumnHeading
                                .Width = LastModifiedUserColumnWidth
                                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                                .Visible = True
                                .DefaultCellStyle.BackColor = Color.Gainsboro()
                                .SortMode = DataGridViewColumnSortMode.NotSortable
                                .HeaderCell.SortGlyphDirection = SortOrder.None
                        End Select
                    End With
                Next
            End With
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Asks the vendor service for the peer group's items as XML, then lets the Translator fill a
    ''' new collection from it. With at least one item, the grid is bound to the collection. With
    ''' none, the grid is unbound and printing and recalculation are disabled; nothing in this
    ''' method enables them again.
    ''' </summary>
    Private Sub BindDataToGrid()
        Try
            Dim trans As New DataAccess.Translator
            mFoodBasketItems = New FoodBasketItems
            trans.fromXML(ServiceInstance.VendorServices.GetFoodBasketItems(mPeerGroup.PeerGroupCode), CType(mFoodBasketItems, BusinessObjectCollection))
            If (mFoodBasketItems.Count > 0) Then
                dgdFoodItem.DataSource = mFoodBasketItems
                mFoodBasketItem = mFoodBasketItems.Item(mRowIndex)
            Else
                dgdFoodItem.DataSource = Nothing
                mFoodBasketItem = Nothing
                btnPrint.Enabled = False
                btnRecalculatePrices.Enabled = False
            End If
            dgdFoodItem.Refresh()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub
    ''' <summary>
    ''' Attached by dgdFoodItem_EditingControlShowing to the override column's text box. Members are
    ''' called late-bound on the Object sender, so it must be a text box. While the text is under
    ''' five characters, a key that is neither "." nor numeric is blocked at once. In every other
    ''' case, a backspace, an empty box, or a selection that does not cover the whole text lets the
    ''' key through. Only a key typed over the whole selected text reaches the digit checks below.
    ''' </summary>
    Private Sub EditingControl_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        e.Handled = Not (sender.TextLength >= 5) And _
                    Not (e.KeyChar = Chr(46)) And Not (Utilities.IsNumericCharacter(Asc(e.KeyChar)))
        If e.Handled Then
            Exit Sub
        ElseIf e.KeyChar = Chr(8) Then
            e.Handled = False
            Exit Sub
        ElseIf sender.TextLength <= 0 Then
            Exit Sub
        ElseIf Not ((sender.SelectionLength = sender.TextLength)) Then
            Exit Sub
        End If

        ' get the location of the decimal in the textbox (if it has one)
        Dim intDecimalLocation As Integer
        ' IndexOf gives -1 when there is no decimal point, and every check below treats a negative
        ' value as "no decimal".
        intDecimalLocation = sender.Text.IndexOf(".")

        ' get the cursor location in the textbox
        Dim intPosition As Integer
        intPosition = sender.SelectionStart

        ' initialize the return value of this procedure to false (event will NOT
        ' occur)
        e.Handled = True

        ' A "." is let through only when the text has none yet, so the value keeps at most one
        ' decimal point.
        Select Case (e.KeyChar = Chr(46))
            Case True
                ' the key pressed was a decimal, so only allow the event to occur if
                ' the textbox does NOT already contain a decimal
                If (intDecimalLocation < 0) Then
                    e.Handled = False
                End If
            Case False
                ' Val reads the leading number and Math.Floor drops the fraction. For "12.50" the
                ' whole part is 12, which is two digits, so this branch is taken.
                Select Case ((intDecimalLocation >= 0 AndAlso intPosition > intDecimalLocation) _
                                OrElse (Convert.ToInt32(Math.Floor(Val(sender.Text))).ToString.Length < 3))
                    Case True
                        ' the cursor is after the decimal, so allow the event to occur
                        ' if we are highlighting text
                        If (sender.SelectionLength > 0) Then
                            ' The key passes if there is no decimal, or if the selection ends at
                            ' or before it. For example, "12" fully selected and typing 7: no
                            ' decimal, so the key is accepted.
                            If (intDecimalLocation < 0) OrElse ((intPosition + sender.SelectionLength) <= (intDecimalLocation)) Then
                                e.Handled = False
                            End If
                        End If
                    Case False
                        ' This case is reached when the whole part already has three or more
                        ' digits. Strings.Right takes the characters after the decimal point, and
                        ' fewer than two of them with the cursor past the point allows the key
                        ' only over a selection. Otherwise, for example "125" fully selected and
                        ' typing 7, the key is accepted.
                        Select Case ((intDecimalLocation >= 0 AndAlso intPosition > intDecimalLocation) AndAlso (Strings.Right(sender.Text, (sender.TextLength - intDecimalLocation - 1)).Length < 2))
                            Case True
                                If (sender.SelectionLength > 0) Then
                                    e.Handled = False
                                End If
                            Case False
                                e.Handled = False
                        End Select
                End Select
        End Select
    End Sub

    ''' <summary>
    ''' Keeps Delete and Backspace from removing the decimal point once the text is five characters
    ''' or longer and not wholly selected. Removing the point would join the digits into a longer
    ''' whole part; for example, "12.50" would become "1250". The check applies only when at least
    ''' four characters would remain after the selection is removed.
    ''' </summary>
    Private Sub TextBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If (sender.TextLength >= 5) AndAlso Not ((sender.SelectionLength = sender.TextLength)) Then
            Dim textBox As DataGridViewTextBoxEditingControl = DirectCast(sender, DataGridViewTextBoxEditingControl)

            ' get the location of the decimal in the textbox (if it has one)
            Dim nDecimalIndex As Integer = textBox.Text.IndexOf(".")

            Select Case e.KeyCode
                Case Keys.Delete
                    ' delete was pressed
                    If ((textBox.TextLength - textBox.SelectionLength) >= 4) Then

                        ' Delete removes the character at the caret, so the key is blocked when
                        ' the caret sits on the point, or when the point lies strictly inside the
                        ' selection. With "12.50" and the caret at index 2, Delete is suppressed.
                        If textBox.SelectionStart = nDecimalIndex OrElse _
                                       (nDecimalIndex > textBox.SelectionStart AndAlso _
                                        nDecimalIndex < (textBox.SelectionStart + textBox.SelectionLength)) Then

                            e.SuppressKeyPress = True
                        End If
                    End If

                Case Keys.Back
                    ' backspace was pressed
                    If ((textBox.TextLength - textBox.SelectionLength) >= 4) Then
                        ' AndAlso binds tighter than OrElse here. The key is blocked when the
                        ' caret is just after the point with no selection, or when the point lies
                        ' in the selection, counting from its first character.
                        If (textBox.SelectionStart = (nDecimalIndex + 1)) AndAlso _
                                       (textBox.SelectionLength = 0) OrElse _
                                   (nDecimalIndex >= textBox.SelectionStart AndAlso _
                                    nDecimalIndex < (textBox.SelectionStart + textBox.SelectionLength)) Then

                            e.SuppressKeyPress = True
                        End If
                    End If
            End Select
        End If
    End Sub
#End Region

#Region " Form Events "
    ''' <summary>
    ''' Binding must come before LoadGridLayout, because the layout configures the columns the
    ''' binding generates. Any failure, including PeerGroup not set, is reported through
    ''' HandleException, and the cursor is reset in Finally.
    ''' </summary>
    Private Sub frmPeerGroupAverage_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Cursor = Cursors.WaitCursor
        Me.HelpProvider1.HelpNamespace = System.AppDomain.CurrentDomain.BaseDirectory & "..\help\Vendor.chm"
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.TopicId)
        ' Opens the compiled help file next to the application at this topic id when the user asks
        ' for help on the form.
        Me.HelpProvider1.SetHelpKeyword(Me, "39500")
        Try
            Me.Text = Title
            lblPeerGroupDescriptionValue.Text = mPeerGroup.Description
            lblPercentOverValue.Text = CStr(mPeerGroup.PercentOver) & "%"
            BindDataToGrid()
            LoadGridLayout()
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Offers to save pending overrides before the service recalculates the peer prices, then
    ''' reloads the grid from the service. Cancel leaves without recalculating, but Finally still
    ''' resets the cursor. No skips the save, and the reload then discards the unsaved edits.
    ''' </summary>
    Private Sub btnRecalculatePrices_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRecalculatePrices.Click
        Me.Cursor = Cursors.WaitCursor
        Dim response As MsgBoxResult

        Try
            Dim recalculatedItems As New FoodBasketItems
            Dim trans As New DataAccess.Translator

            If Me.HasChanges() Then
                ' MessageBox.Show returns a DialogResult, and it is compared with MsgBoxResult
                ' values below. Yes and Cancel have the same numbers in both enumerations.
                response = MessageBox.Show("Do you want to save?", Me.Text, MessageBoxButtons.YesNoCancel, _
                    MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
                If response = MsgBoxResult.Cancel Then
                    Exit Sub
                ElseIf response = MsgBoxResult.Yes Then
                    ' Only new or changed items are copied into PeerGroupFoodItem objects carrying
                    ' the peer group, distribution item and override price. btnOK_Click builds the
                    ' same payload, so the two paths must be kept in step.
                    Dim itemsToSave As New PeerGroupFoodItems
                    For Each fbItem As FoodBasketItem In mFoodBasketItems
                        If (fbItem).IsNew OrElse (fbItem).PropertyValuesHaveChanged Then
                            Dim pgFoodItem As New PeerGroupFoodItem
                            With pgFoodItem
                                .PeerGroupId = fbItem.PeerGroupId
                                .DistributionItemId = fbItem.DistributionId
                                .OverridePrice = fbItem.OverridePrice
                            End With
                            itemsToSave.Add(pgFoodItem)
                        End If
                    Next
                    Dim _result As String = ""
                    trans.toXML(CType(itemsToSave, BusinessObjectCollection), _result)
                    _result = ServiceInstance.VendorServices.SavePeerGroupFoodItem(True, _result)
                    ' The service's XML reply is read back into itemsToSave, so any values the
                    ' service sends for the saved items land there and not in mFoodBasketItems.
                    trans.fromXML(_result, CType(itemsToSave, BusinessObjectCollection))
                End If
            End If

            ' Runs after the save so the recalculation sees the overrides just stored. The
            ' grid is then reloaded so it shows the recalculated prices, its columns generated
            ' and laid out again (Mono drops the generated columns on a new data source).
            trans.fromXML(ServiceInstance.VendorServices.RecalculatePeerPrice(Val(mPeerGroup.PercentOver), mPeerGroup.PeerGroupCode), CType(recalculatedItems, Object))
            dgdFoodItem.AutoGenerateColumns = True
            BindDataToGrid()
            LoadGridLayout()
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Prints the in-memory items, so overrides typed but not yet saved appear on the report.
    ''' </summary>
    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        Me.Cursor = Cursors.Default

        ' declare controls
        Dim rptParameter As New WIC.Reporting.ReportParameter
        Dim rptParameters As WIC.Reporting.ReportParameter()
        Dim rm As ResourceManager = New ResourceManager
        Dim trans As New DataAccess.Translator

        Try
            If mFoodBasketItems.Count > 0 Then
                'Security Definitions
                Dim objUser As New WIC.Security.UserProfile
                trans = New DataAccess.Translator()
                ' Loads the profile of the signed-in staff member so that the first and last names
                ' can go on the report as the user name.
                trans.fromXML(ServiceInstance.SystemServices.GetUserProfile(WIC.[Shared].Security.ApplicationManager.CurrentStaffMember.Identity.Name), CType(objUser, BusinessObject))
                ' ReDim takes the upper bound, so this array holds three parameters, indexes 0 to
                ' 2.
                ReDim rptParameters(2)
                rptParameters(0) = New WIC.Reporting.ReportParameter
                rptParameters(0).Name = "parRptHeading"
                rptParameters(0).Value = WIC.LocalCache.BusinessRules.GetReportHeading
                rptParameters(1) = New WIC.Reporting.ReportParameter
                rptParameters(1).Name = "parUserName"
                rptParameters(1).Value = objUser.FirstName & " " & objUser.LastName
                rptParameters(2) = New WIC.Reporting.ReportParameter
                rptParameters(2).Name = "parPeerGroup"
                rptParameters(2).Value = mPeerGroup.Description

                ' send report to main printer
                WIC.Windows.Reporting.ReportManager.SendReportToPrinter(New PeerGroupPricesReportDefinition(mFoodBasketItems, rptParameters), WIC.[Shared].Settings.PrinterType.Main, 1, WIC.Reporting.PaperOrientation.Landscape, WIC.Reporting.DuplexSetting.Simplex)
            Else
                ' Shown when there are no items to print; the text comes from the resource manager
                ' under this id.
                MsgBox(rm.GetString(10204), MsgBoxStyle.Exclamation, Me.Text)
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            ' dispose of locally declared objects
            trans = Nothing
            rm = Nothing
            rptParameters = Nothing
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Cancels the start of an edit in any column other than the override column. The grid then
    ''' stays read-only except for that one column, whatever the column's own ReadOnly flag says.
    ''' </summary>
    Private Sub dgv_CellBeginEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellCancelEventArgs) Handles dgdFoodItem.CellBeginEdit
        Try
            Select Case e.ColumnIndex
                Case dgdFoodItem.Columns(OverridePriceColumnName).Index
                    Exit Sub

                Case Else
                    e.Cancel = True

            End Select
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' The grid may reuse its editing control across cells. Removing both handlers before adding
    ''' them again keeps them from being attached more than once, and RemoveHandler does nothing
    ''' when a handler is not attached.
    ''' </summary>
    Private Sub dgdFoodItem_EditingControlShowing(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles dgdFoodItem.EditingControlShowing
        RemoveHandler e.Control.KeyPress, AddressOf EditingControl_KeyPress
        RemoveHandler e.Control.KeyDown, AddressOf TextBox_KeyDown

        If TypeOf e.Control Is TextBox Then
            With DirectCast(e.Control, TextBox)
                ' The cell shows currency text, so "$" is removed to leave only digits and a point
                ' for the key filters and validation. MaxLength 6 fits the widest accepted value,
                ' such as "999.99".
                .Text = .Text.Replace("$", "")
                .MaxLength = 6
                AddHandler .KeyPress, AddressOf EditingControl_KeyPress
                AddHandler .KeyDown, AddressOf TextBox_KeyDown
            End With
        End If
    End Sub

    ''' <summary>
    ''' Appends one line for each changed field, in the form "Name has been changed from A to B",
    ''' and shows an original that is Nothing or empty as "[Nothing]". The object's ToString is
    ''' written first only when sb arrives empty, and every field line starts with a line break. Any
    ''' exception stops the listing silently, leaving whatever was already appended.
    ''' </summary>
    Private Sub DisplayChangedValues(ByVal obj As BusinessObject, ByRef sb As System.Text.StringBuilder)
        Try
            Dim j As Integer
            Dim sOrgValue As String

            For j = 0 To obj.FieldValues.Count - 1
                If PropertyHasChanged(obj, obj.FieldValues(j), obj.FieldMappings().Item(j)) Then
                    If sb.Length = 0 Then
                        sb.Append(obj.ToString)
                    End If

                    If sb.Length > 0 Then
                        sb.Append(vbCrLf)
                    End If
                    If obj.FieldValues(j).OriginalValue Is Nothing OrElse obj.FieldValues(j).OriginalValue.ToString = String.Empty Then
                        sOrgValue = "[Nothing]"
                    Else
                        sOrgValue = obj.FieldValues(j).OriginalValue.ToString
                    End If
                    sb.Append(obj.FieldValues(j).PropertyName & " has been changed from " & sOrgValue & " to " & obj.GetValue(obj.FieldValues(j).PropertyName).ToString)
                End If
            Next
        Catch ex As Exception
            ' do not do anything
        End Try
    End Sub

    ''' <summary>
    ''' Only Standard and Calculated fields are compared; every other field type, and a field whose
    ''' original and current values are both Nothing, returns the default False.
    ''' </summary>
    Friend Function PropertyHasChanged(ByVal obj As BusinessObject, ByVal Value As DataAccess.FieldValue, ByVal Mapping As DataAccess.FieldMapping) As Boolean

        If Mapping.FieldType = DataAccess.FieldMapping.FieldTypeEnum.Standard Or Mapping.FieldType = DataAccess.FieldMapping.FieldTypeEnum.Calculated Then
            If Value.OriginalValue Is Nothing AndAlso Not obj.GetValue(Value.PropertyName) Is Nothing Then
                ' With no original value, a Calculated field counts as changed only if its current
                ' value is non-zero.
                If Mapping.FieldType = DataAccess.FieldMapping.FieldTypeEnum.Calculated Then
                    If obj.GetValue(Value.PropertyName) <> 0 Then
                        Return True
                    End If
                Else
                    ' For a Standard field with no original, the type's empty value ("" for
                    ' String, 0 for Decimal, Int32 and Int64, Date.MinValue for Date) counts as
                    ' unchanged. For example, a Decimal that is now 0D returns False, while 1.5D
                    ' returns True.
                    If Mapping.PropertyType = "String" AndAlso obj.GetValue(Value.PropertyName) = "" Then
                        Return False
                    ElseIf Mapping.PropertyType = "Decimal" AndAlso obj.GetValue(Value.PropertyName) = 0D Then
                        Return False
                    ElseIf Mapping.PropertyType = "Int32" AndAlso obj.GetValue(Value.PropertyName) = 0 Then
                        Return False
                    ElseIf Mapping.PropertyType = "Int64" AndAlso obj.GetValue(Value.PropertyName) = 0L Then
                        Return False
                    ElseIf Mapping.PropertyType = "Date" AndAlso obj.GetValue(Value.PropertyName) = Date.MinValue Then
                        Return False
                    End If
                    Return True
                End If
            ElseIf Not Value.OriginalValue Is Nothing AndAlso (obj.GetValue(Value.PropertyName) Is Nothing OrElse Not String.Equals(Value.OriginalValue.ToString, obj.GetValue(Value.PropertyName).ToString)) Then
                Return True
            End If
        End If
    End Function
    ''' <summary>
    ''' Runs only for the writable override column and rejects empty, non-numeric or oversized
    ''' amounts. Each rejection sets e.Cancel, which keeps the user in the cell, and restores the
    ''' editor text from the cell's stored value.
    ''' </summary>
    Private Sub dgdFoodItem_CellValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellValidatingEventArgs) Handles dgdFoodItem.CellValidating
        Try
            If Not (dgdFoodItem.CurrentCell.RowIndex = -1) Then
                If e.ColumnIndex = dgdFoodItem.Columns(OverridePriceColumnName).Index _
                        AndAlso Not dgdFoodItem.Rows(e.RowIndex).Cells(e.ColumnIndex).ReadOnly Then
                    If CStr(dgdFoodItem.Rows(dgdFoodItem.CurrentCell.RowIndex).Cells(OverridePriceColumnName).EditedFormattedValue).Length = 0 Then
                        e.Cancel = True
                        MsgBox("An entry is required for the Override Amount.", MsgBoxStyle.Exclamation, Me.Text)
                        CType(dgdFoodItem.EditingControl, TextBox).Text = CStr(dgdFoodItem.CurrentCell.Value).Replace("$", "")
                    ElseIf Not (IsNumeric(dgdFoodItem.Rows(dgdFoodItem.CurrentCell.RowIndex).Cells(OverridePriceColumnName).EditedFormattedValue)) Then
                        e.Cancel = True
                        MsgBox("The Override Amount entered is invalid.", MsgBoxStyle.Exclamation, Me.Text)
                        CType(dgdFoodItem.EditingControl, TextBox).Text = CStr(dgdFoodItem.CurrentCell.Value).Replace("$", "")
                    Else
                        ' Commas are removed as well as "$", because IsNumeric accepts grouped
                        ' text such as "1,000", and the length checks must see digits only.
                        Dim strValue As String = dgdFoodItem.Rows(dgdFoodItem.CurrentCell.RowIndex).Cells(OverridePriceColumnName).EditedFormattedValue.ToString().Replace("$", "").Replace(",", "")

                        ' Allows at most three digits before the point and two after it, so
                        ' "999.99" passes while "1234.5" and "12.345" are rejected.
                        If strValue.IndexOf(".") >= 0 Then
                            Dim strArray() As String = strValue.Split("."c)
                            If strArray(0).Length > 3 Then
                                e.Cancel = True
                                MsgBox("The Override Amount entered is invalid.", MsgBoxStyle.Exclamation, Me.Text)
                                CType(dgdFoodItem.EditingControl, TextBox).Text = CStr(dgdFoodItem.CurrentCell.Value).Replace("$", "")
                            ElseIf strArray(1).Length > 2 Then
                                e.Cancel = True
                                MsgBox("The Override Amount entered is invalid.", MsgBoxStyle.Exclamation, Me.Text)
                                CType(dgdFoodItem.EditingControl, TextBox).Text = CStr(dgdFoodItem.CurrentCell.Value).Replace("$", "")
                            End If
                        Else
                            ' With no point, the amount is limited to three digits, so "999"
                            ' passes and "1000" is rejected.
                            If strValue.ToString().Trim().Length > 3 Then
                                e.Cancel = True
                                MsgBox("The Override Amount entered is invalid.", MsgBoxStyle.Exclamation, Me.Text)
                                CType(dgdFoodItem.EditingControl, TextBox).Text = CStr(dgdFoodItem.CurrentCell.Value).Replace("$", "")
                            End If
                        End If
                    End If
                End If
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub
    ''' <summary>
    ''' Sends only new or changed items to the vendor service and reads the reply back into the save
    ''' collection. When nothing has changed, no service call is made. A failure is reported through
    ''' HandleException and the in-memory edits are kept.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Try
            If Me.HasChanges() Then
                Dim itemsToSave As New PeerGroupFoodItems
                Dim translator As New DataAccess.Translator
                Dim _result As String = ""
                For Each fbItem As FoodBasketItem In mFoodBasketItems
                    If (fbItem).IsNew OrElse (fbItem).PropertyValuesHaveChanged Then
                        Dim pgFoodItem As New PeerGroupFoodItem
                        With pgFoodItem
                            .PeerGroupId = fbItem.PeerGroupId
                            .DistributionItemId = fbItem.DistributionId
                            .OverridePrice = fbItem.OverridePrice
                        End With
                        itemsToSave.Add(pgFoodItem)
                    End If
                Next
                translator.toXML(CType(itemsToSave, BusinessObjectCollection), _result)
                _result = ServiceInstance.VendorServices.SavePeerGroupFoodItem(True, _result)
                translator.fromXML(_result, CType(itemsToSave, BusinessObjectCollection))
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub
#End Region

End Class
