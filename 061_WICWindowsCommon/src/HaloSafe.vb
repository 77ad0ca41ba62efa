' Wraps two Infragistics drop-down controls so that opening the drop-down hides the halo on an
' ancestor Form and closing it shows the halo again. Each control finds that form by walking up
' its Parent chain. The nested UltraCombo also binds itself to a local-cache dictionary list. Its
' Load fills and sorts the list, hides rows not marked active, can widen the drop-down to fit the
' longest visible description, and then sets a starting value. Errors go to the found form's
' HandleException. When no form is found, the calendar's handlers swallow the error, the combo's
' event handlers rethrow it, and its loading methods drop it.
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinSchedule
Imports DRALENIA.BPDS.Windows.Forms
Imports System.ComponentModel
Imports WIC.LocalCache

Public Class HaloSafe
    ''' <summary>
    ''' Calendar drop-down whose BeforeDropDown hides the halo and whose AfterCloseUp shows it
    ''' again. Both handlers ignore any exception, so a failed form lookup never stops the calendar
    ''' from opening or closing.
    ''' </summary>
    Public Class UltraCalendarCombo
        Inherits Infragistics.Win.UltraWinSchedule.UltraCalendarCombo

        Public Sub New()
            MyBase.New()
            ControlAppearance.SetHandlers(Me)
        End Sub
        Private Sub HaloSafeUltraCalendarCombo_AfterCloseUp(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.AfterCloseUp
            Try
                Dim m_pform As DRALENIA.BPDS.Windows.Forms.Form = GetParentForm()
                If Not m_pform Is Nothing Then
                    m_pform.UnhideHalo()
                End If
            Catch ex As Exception
            End Try
        End Sub
        Private Sub HaloSafeUltraCalendarCombo_BeforeDropDown(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.BeforeDropDown
            Try
                Dim m_pform As DRALENIA.BPDS.Windows.Forms.Form = GetParentForm()
                If Not m_pform Is Nothing Then
                    m_pform.HideHalo()
                End If
            Catch ex As Exception
            End Try
        End Sub
        ''' <summary>
        ''' Walks up Parent from this control and returns the first ancestor whose immediate base
        ''' type has the Form's full name and whose HasHalo is true. A control of that exact Form
        ''' type, or a deeper subclass, does not match. When the chain ends without a match, obj has
        ''' become Nothing, so Nothing is returned. Any exception during the walk also yields
        ''' Nothing.
        ''' </summary>
        Private Function GetParentForm() As DRALENIA.BPDS.Windows.Forms.Form
            Dim obj As Object = Nothing
            Try
                obj = Me.Parent

                Do While Not obj Is Nothing
                    If obj.GetType.BaseType.FullName = "DRALENIA.BPDS.Windows.Forms.Form" Then
                        If DirectCast(obj, DRALENIA.BPDS.Windows.Forms.Form).HasHalo Then
                            Exit Do
                        End If
                    End If
                    ' Parent is read late-bound on Object. The top-level form's Parent is Nothing,
                    ' which ends the loop.
                    obj = obj.parent
                Loop
            Catch ex As Exception
                obj = Nothing
            End Try

            Return obj
        End Function
        ''' <summary>
        ''' Only Up and Down are suppressed, and only while Value is DBNull. Other keys, and the
        ''' arrows once a value exists, still reach the base control.
        ''' </summary>
        Private Sub UltraCalendarCombo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

            ' 5478: If we are a UI required control and we have a null value, KeyDown over events up and down return values of 0(12AM) and 23(11PM)
            ' for the hours.  Disallows the adding of these keys for UI required controls that have a null value.
            If IsDBNull(Value) AndAlso (e.KeyCode = System.Windows.Forms.Keys.Up Or e.KeyCode = System.Windows.Forms.Keys.Down) Then e.Handled = True

        End Sub
    End Class
    ''' <summary>
    ''' Dictionary-backed combo. Load binds it, and the drop-down events manage the halo and take
    ''' the current row as the value on close-up. Unlike the calendar's version, its GetParentForm
    ''' accepts any Form ancestor without checking HasHalo.
    ''' </summary>
    Public Class UltraCombo
        Inherits Infragistics.Win.UltraWinGrid.UltraCombo

        ''' <summary>
        ''' Returns the nearest ancestor that is the Form type or any subclass of it. Returns
        ''' Nothing if there is none or if the walk throws.
        ''' </summary>
        Private Function GetParentForm() As DRALENIA.BPDS.Windows.Forms.Form
            Dim obj As Object = Nothing
            Try

                obj = Me.Parent

                Do While Not obj Is Nothing
                    If TypeOf obj Is DRALENIA.BPDS.Windows.Forms.Form Then
                        Exit Do
                    End If
                    obj = obj.parent
                Loop
            Catch ex As Exception
                obj = Nothing
            End Try

            Return obj
        End Function
        ''' <summary>
        ''' PopulateDropdown binds the category's list first. Only when the bound list has rows are
        ''' inactive rows hidden and the width optionally recalculated, and then value is applied.
        ''' value is matched against ExternalID, the ValueMember, so it must be set after binding.
        ''' Passing Nothing leaves the current value untouched.
        ''' </summary>
        Public Overloads Sub Load(ByVal category As LocalCache.Dictionary.DictionaryCategoryEnum, _
                                 Optional ByVal includeBlankRow As Boolean = False, _
                                 Optional ByVal calculateDropdownWidth As Boolean = False, _
                                 Optional ByVal value As Object = Nothing)

            Dim m_pform As DRALENIA.BPDS.Windows.Forms.Form = Nothing

            Try
                PopulateDropdown(category, includeBlankRow)
                ' DataSource is cast to DictionaryListItems, so this relies on PopulateDropdown
                ' having bound that type. If binding failed and DataSource is Nothing, the Count
                ' access throws and the Catch below handles it.
                If DirectCast(Me.DataSource, DictionaryListItems).Count > 0 Then
                    HideInactiveRows()
                    If calculateDropdownWidth = True Then
                        ' The width is computed after HideInactiveRows because
                        ' CalculateDropdownWidth measures only visible rows.
                        Me.DropDownWidth = Me.CalculateDropdownWidth()
                    End If
                End If
                If Not value Is Nothing Then
                    Me.Value = value
                End If
            Catch ex As Exception
                m_pform = GetParentForm()
                If Not m_pform Is Nothing Then
                    m_pform.HandleException(ex, m_pform.Text)
                End If
            Finally
                If Not m_pform Is Nothing Then m_pform = Nothing
            End Try
        End Sub
        ''' <summary>
        ''' Fetches the category's list from the local cache dictionary and may insert a blank item.
        ''' It then sorts by SortValue and binds the list with ExternalID as the value and
        ''' Description as the display text.
        ''' </summary>
        Private Sub PopulateDropdown(ByVal category As LocalCache.Dictionary.DictionaryCategoryEnum, _
                                    Optional ByVal includeBlankRow As Boolean = False)
            Dim m_colListItem As DictionaryListItems = Nothing
            Dim objThisForm As DRALENIA.BPDS.Windows.Forms.Form = Nothing
            Try
                'Retrieve the list of dictionary items
                m_colListItem = Dictionary.GetList(category, False, False)
                'Add blank row
                If includeBlankRow = True Then
                    ' The item is inserted at index 0, but the Sort below orders by SortValue, so
                    ' index 0 alone does not keep it first.
                    m_colListItem.Insert(0, New DictionaryListItem(category, String.Empty, String.Empty, "0"))
                End If

                m_colListItem.Sort("SortValue", DRALENIA.BPDS.DataAccess.SortDirection.Ascending)

                ' A fresh BindingContext gives this combo its own currency manager, so its
                ' position does not follow other controls bound to the same list object.
                Me.BindingContext = New BindingContext()
                Me.DataSource = m_colListItem
                Me.ValueMember = "ExternalID"
                Me.DisplayMember = "Description"

            Catch ex As Exception
                objThisForm = GetParentForm()
                If Not objThisForm Is Nothing Then
                    objThisForm.HandleException(ex, objThisForm.Text)
                End If
            Finally
                ' Only the local reference is cleared; the list stays bound as DataSource.
                If Not m_colListItem Is Nothing Then
                    m_colListItem = Nothing
                End If
            End Try
        End Sub
        ''' <summary>
        ''' Hides each row whose Active cell is not Y (any case) and shows the others. For example,
        ''' Active y shows the row and N hides it. Rows with an empty ExternalID keep whatever
        ''' Hidden state they already have. Does nothing when DataSource is Nothing or empty. A
        ''' Nothing cell value throws on ToString and goes to the form's handler.
        ''' </summary>
        Public Sub HideInactiveRows()
            Dim row As UltraGridRow
            Dim rowvalue As String
            If Not Me.DataSource Is Nothing Then
                Dim objThisForm As DRALENIA.BPDS.Windows.Forms.Form
                Try
                    If DirectCast(Me.DataSource, DictionaryListItems).Count > 0 Then
                        For Each row In Me.Rows
                            rowvalue = row.Cells("ExternalID").Value.ToString
                            If rowvalue <> String.Empty Then
                                row.Hidden = row.Cells("Active").Value.ToString.ToUpper <> "Y"
                            End If
                        Next row
                    End If

                Catch ex As Exception
                    objThisForm = GetParentForm()
                    If Not objThisForm Is Nothing Then
                        objThisForm.HandleException(ex, objThisForm.Text)
                    End If
                End Try
            End If
        End Sub
        ''' <summary>
        ''' Returns the drop-down width needed to show the widest visible Description in the combo's
        ''' font. It starts from DropDownWidth, or from Width when DropDownWidth is -1, so the
        ''' result is never narrower than that start; then it adds horizontal margin and padding.
        ''' Example: Width 120, DropDownWidth -1, widest text 150.4, margins 3+3, padding 0 gives
        ''' CInt(150.4) = 150, plus 6, so 156. Returns -1 if anything throws.
        ''' </summary>
        Public Function CalculateDropdownWidth() As Integer
            Dim g As Graphics = Nothing
            Dim neededSize As Single
            Dim calcWidth As Single
            Dim newWidth As Integer = -1

            Try
                neededSize = Me.DropDownWidth
                'If the DropDownWidth is not set (equals -1) then use the width of the combo box and go from there
                If neededSize = -1 Then
                    neededSize = Me.Width
                End If

                For Each row As UltraGridRow In Me.Rows
                    If Not row.Hidden Then
                        ' A Graphics object is created only once a visible row needs measuring,
                        ' and it is disposed in Finally.
                        If g Is Nothing Then g = Me.CreateGraphics
                        'need to measure the width of each row and see if any require a wider drop down width
                        calcWidth = CType(g.MeasureString(row.Cells("Description").Value.ToString, Me.Font), SizeF).Width
                        If calcWidth > neededSize Then neededSize = calcWidth
                    End If
                Next row

                'Add the widths of the Combo margins and padding
                newWidth = CInt(neededSize) + Me.Margin.Horizontal + Me.Padding.Horizontal
            Catch ex As Exception
                Dim objThisForm As DRALENIA.BPDS.Windows.Forms.Form = GetParentForm()
                If Not objThisForm Is Nothing Then
                    objThisForm.HandleException(ex, objThisForm.Text)
                End If
            Finally
                If Not g Is Nothing Then g.Dispose()
            End Try

            Return newWidth
        End Function
        Public Sub New()
            MyBase.New()

            ControlAppearance.SetHandlers(Me)
        End Sub
        ''' <summary>
        ''' On close-up this shows the halo again. Then, if a row is current but not marked
        ''' Selected, it copies that row's ExternalID into Value, unless Value's text already equals
        ''' the row's Description. Exceptions go to the form, or are rethrown if no form was found.
        ''' </summary>
        Private Sub HaloSafeUltraCombo_AfterCloseUp(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.AfterCloseUp
            Dim m_pform As DRALENIA.BPDS.Windows.Forms.Form = Nothing
            Dim listItem As DictionaryListItem = Nothing

            Try
                m_pform = GetParentForm()
                If Not m_pform Is Nothing Then
                    m_pform.UnhideHalo()
                End If
                With DirectCast(sender, HaloSafe.UltraCombo)
                    ' 4388:  Automatically Select Single Value in Drop-down
                    ' If we have a row and the row is not already selected (which will be the case if the mouse is happened to be over the drop-down when it is closing)
                    ' get the listitem value for the row and compare it with the value to see if we need to change the value to the display value.
                    If Not IsNothing(.SelectedRow) AndAlso Not .SelectedRow.Selected Then

                        ' Only DictionaryListItem rows with a non-empty Description are taken
                        ' over.
                        If Not IsNothing(.SelectedRow.ListObject) AndAlso TypeOf .SelectedRow.ListObject Is DictionaryListItem Then
                            listItem = DirectCast(.SelectedRow.ListObject, DictionaryListItem)
                            ' A Nothing Value makes ToString throw here, and that exception
                            ' reaches the Catch.
                            If Not listItem.Description Is Nothing AndAlso listItem.Description <> String.Empty AndAlso .Value.ToString <> listItem.Description Then .Value = listItem.ExternalID
                        End If
                    End If
                End With
            Catch ex As Exception
                If m_pform Is Nothing Then
                    ' With no form to report to, the exception travels to whatever raised the
                    ' event.
                    Throw ex
                Else
                    m_pform.HandleException(ex, m_pform.Text)
                End If
            Finally
                If Not listItem Is Nothing Then listItem = Nothing
                If Not m_pform Is Nothing Then m_pform = Nothing
            End Try
        End Sub
        ''' <summary>
        ''' Hides the halo before the list opens; AfterCloseUp shows it again.
        ''' </summary>
        Private Sub HaloSafeUltraCombo_BeforeDropDown(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.BeforeDropDown
            Dim m_pform As DRALENIA.BPDS.Windows.Forms.Form = Nothing
            Try
                m_pform = GetParentForm()
                If Not m_pform Is Nothing Then
                    m_pform.HideHalo()
                End If
            Catch ex As Exception
                If m_pform Is Nothing Then
                    Throw ex
                Else
                    m_pform.HandleException(ex, m_pform.Text)
                End If
            End Try
        End Sub
        ''' <summary>
        ''' Clearing Selected when the pointer enters a row is what lets AfterCloseUp's Not Selected
        ''' check pass for the current row. Here the form is looked up only after an exception.
        ''' </summary>
        Private Sub HaloSafeUltraCombo_MouseEnterElement(ByVal sender As Object, ByVal e As UIElementEventArgs) Handles Me.MouseEnterElement
            Dim m_pform As DRALENIA.BPDS.Windows.Forms.Form = Nothing
            Try
                ' 4390 addition:  The Mouse enter element event is fired when the mouse enters an element of the drop-down
                ' and there is a selected element.  In this case, we don't want the first element to be selected if the 
                ' mouse just happens to be over the drop-down when it is displayed.  So, only change the element if the
                ' drop-down is not displayed.
                If TypeOf e.Element Is Infragistics.Win.UltraWinGrid.RowUIElement Then
                    With DirectCast(sender, UltraCombo)
                        If Not IsNothing(.SelectedRow) AndAlso .SelectedRow.Selected Then
                            .SelectedRow.Selected = False
                        End If
                    End With
                End If
            Catch ex As Exception
                m_pform = GetParentForm()
                If m_pform Is Nothing Then
                    Throw ex
                Else
                    m_pform.HandleException(ex, m_pform.Text)
                End If
            Finally
                If Not m_pform Is Nothing Then m_pform = Nothing
            End Try
        End Sub
    End Class
End Class
