' Loads the vendor online-application parameter rows from the vendor service into a DataSet and,
' for the page picked in the combo, rebuilds panels of list views, buttons and text boxes from
' those rows. Radio rows become items moved between an available and a selected list, in either a
' required pair or a displayed pair. Textbox rows become editable fields. Every move or edit sets
' the dirty flag. SaveChanges writes list membership back as "Y"/"N" and text box values into the
' DataSet, sends only the changed rows to the service, then accepts them. The panels' child
' controls are found by the names given when they are built, so those names must stay in step with
' ManageButtons, SaveChanges and the click and selection handlers.
Imports WIC.Common
Imports WIC.Shared.Security
Imports WIC.ServiceAgents

Public Class frmManageOnlineAppParams

    ''' <summary>
    ''' Holds every page's parameter rows in table 0. SaveChanges edits these rows in place and
    ''' finds them by VendorOnlineApplicationParametersID through the table's DefaultView.
    ''' </summary>
    Private mDS As DataSet
    ''' <summary>
    ''' Set by text edits and by list moves that actually move an item. Cleared after a save that
    ''' sent rows, or when the user declines to save.
    ''' </summary>
    Private mbDirty As Boolean = False
    ''' <summary>
    ''' Instance used only for the GetImage calls that set the add/remove button images. The form
    ''' icon comes from the shared Icons lookup on the type instead.
    ''' </summary>
    Private mResourceManager As New ResourceManager
    ''' <summary>
    ''' The page whose controls are currently built. SelectedIndexChanged compares it with the combo
    ''' text so that choosing the same page again does not rebuild the panels and lose unsaved
    ''' moves.
    ''' </summary>
    Private msCategory As String = String.Empty

#Region " Form Event Handlers "

    Private Sub frmManageOnlineAppParams_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Me.Icon = ResourceManager.Icons(ResourceManager.IconResourceLocatorTypeEnum.parameter)
            mDS = ServiceInstance.VendorServices.GetVendorOnlineApplicationParameters
            ' ToTable(True, "Page") keeps only distinct Page values, so each page name appears
            ' once in the combo even though the table has many rows per page.
            cboPages.DataSource = mDS.Tables(0).DefaultView.ToTable(True, "Page")
            cboPages.ValueMember = "Page"
            cboPages.DisplayMember = "Page"

            ' The help file is resolved one folder above the application base directory, and the
            ' form opens it by topic id rather than by keyword search.
            HelpProvider1.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory & "..\help\Vendor.chm"
            HelpProvider1.SetHelpNavigator(Me, HelpNavigator.TopicId)
            HelpProvider1.SetHelpKeyword(Me, "18800")

            cboPages.TabStop = True
            cboPages.Focus()

        Catch ex As Exception

            ' On any load failure every top-level control is disabled before reporting, so the
            ' user cannot work with a form whose data never bound.
            For Each ctrl As Control In Me.Controls
                ctrl.Enabled = False
            Next

            HandleException(ex, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' Tears down and rebuilds all three panels for the chosen page. Unsaved list moves live only
    ''' in these controls, so the dirty prompt must run before they are disposed.
    ''' </summary>
    Private Sub cboPages_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboPages.SelectedIndexChanged
        Dim reply As MsgBoxResult
        Dim sCategory As String = String.Empty

        ' Reselecting the current page leaves the existing controls and any pending edits
        ' untouched.
        If msCategory = cboPages.Text Then
            Exit Sub
        End If

        ' Yes writes the current page's lists before they are destroyed. No clears the flag; the
        ' pending moves are simply lost when the controls are disposed below.
        If Dirty Then
            reply = MsgBox("Do you want to save changes?", MsgBoxStyle.Question Or MsgBoxStyle.YesNo, Me.Text)

            If reply = MsgBoxResult.Yes Then
                SaveChanges()
            ElseIf reply = MsgBoxResult.No Then
                Dirty = False
            End If
        End If

        ' Covers the case where SelectedValue is still the bound DataRowView (as when the event
        ' fires before ValueMember is applied), reading the page name from its Page column instead
        ' of using the value directly.
        If cboPages.SelectedValue.GetType() Is GetType(System.Data.DataRowView) Then
            sCategory = CType(cboPages.SelectedValue, DataRowView).Item("Page")
            msCategory = sCategory
        Else
            sCategory = cboPages.SelectedValue
            msCategory = cboPages.Text
        End If

        cboPages.TabStop = True
        cboPages.TabIndex = 0
        pnlControls.TabStop = False
        pnlRequiredInformation.TabIndex = 1
        pnlOptionalInformation.TabIndex = 2
        pnlCustomLabelText.TabIndex = 3
        pnlRequiredInformation.TabStop = False
        pnlOptionalInformation.TabStop = False
        pnlCustomLabelText.TabStop = False

        ' Turns off TabStop on every top-level control; the empty Catch skips any control that
        ' rejects the setting. The intended tab order is reapplied once the panels are rebuilt.
        For Each ctl As Control In Me.Controls
            Try
                ctl.TabStop = False
            Catch
            End Try
        Next

        With pnlControls

            ' Clear only detaches the children, so they are disposed first to release the previous
            ' page's list views, buttons and text boxes along with their attached handlers.
            DisposeChildControls(pnlRequiredInformation)
            DisposeChildControls(pnlOptionalInformation)
            DisposeChildControls(pnlCustomLabelText)
            pnlRequiredInformation.Controls.Clear()
            pnlOptionalInformation.Controls.Clear()
            pnlCustomLabelText.Controls.Clear()

            'Start storing the position of items created dynamically
            .AutoScroll = True
            Dim p As New Point(0, 0)
            Dim lvNotReq As New ListView
            Dim lvRequired As New ListView
            Dim lvNotDisp As New ListView
            Dim lvDisp As New ListView
            Dim btnCntlr As New Button
            Dim lbl As New Label
            Dim lvi As New ListViewItem

            With lbl
                .Left = 8
                .Text = "Available"
                .Top = 10
                .Height = 13
            End With

            pnlRequiredInformation.Controls.Add(lbl)

            ' List View
            With lvNotReq
                ' The name is what ManageButtons, SaveChanges and the handlers look up through
                ' Controls("lvNotRequired"), so it must not change.
                .Name = "lvNotRequired"
                .Left = 8
                .Top = 25
                .Height = 130
                .Width = 270
                .Columns.Add("Display")
                .HeaderStyle = ColumnHeaderStyle.None
                .MultiSelect = True
                .View = View.Details
                ' A width of -2 makes the single column auto-size to fill the list, so no header
                ' is needed.
                .Columns(0).Width = -2
                .TabStop = True
                .TabIndex = 0
            End With

            pnlRequiredInformation.Controls.Add(lvNotReq)

            AddHandler lvNotReq.ItemSelectionChanged, AddressOf lvNotRequired_ItemSelectionChanged

            'Add Button
            With btnCntlr
                .Left = 284
                .Width = 49
                .Name = "cmdAdd"
                .Height = 31
                .Top = 45
                ' ManageButtons later swaps this image for another id depending on whether the
                ' button is enabled, and restores this one when it is enabled again.
                .Image = CObj(mResourceManager.GetImage(97))
                .TabStop = True
                .TabIndex = 1
            End With

            pnlRequiredInformation.Controls.Add(btnCntlr)
            AddHandler btnCntlr.Click, AddressOf cmdAdd_Click
            ' A fresh Button is needed because the previous instance is already added and wired to
            ' cmdAdd_Click; reusing it would reconfigure that button.
            btnCntlr = New Button

            ' Remove Button
            With btnCntlr
                .Left = 284
                .Width = 49
                .Name = "cmdRemove"
                .Top = 85
                .Height = 31
                .Image = CObj(mResourceManager.GetImage(98))
                .TabStop = True
                .TabIndex = 2
            End With

            pnlRequiredInformation.Controls.Add(btnCntlr)
            AddHandler btnCntlr.Click, AddressOf cmdRemove_Click

            ' Creating Label 
            lbl = New Label

            With lbl
                .Left = 340
                .Text = "Selected"
                .Top = 10
                .Height = 13
            End With

            pnlRequiredInformation.Controls.Add(lbl)

            ' List View
            With lvRequired
                .Name = "lvRequired"
                .Left = 340
                .Top = 25
                .Height = 130
                .Width = 270
                .Columns.Add("Display")
                .HeaderStyle = ColumnHeaderStyle.None
                .MultiSelect = True
                .View = View.Details
                .Columns(0).Width = -2
                .TabStop = True
                .TabIndex = 3
            End With

            pnlRequiredInformation.Controls.Add(lvRequired)

            AddHandler lvRequired.ItemSelectionChanged, AddressOf lvRequired_ItemSelectionChanged

            p.Y = 170

            lbl = New Label

            With lbl
                .Left = 8
                .Text = "Available"
                .Top = 10
                .Height = 13
            End With

            pnlOptionalInformation.Controls.Add(lbl)

            ' List View
            With lvNotDisp
                .Name = "lvNotDisplayed"
                .Left = 8
                .Top = 25
                .Height = 130
                .Width = 270
                .Columns.Add("Display")
                .HeaderStyle = ColumnHeaderStyle.None
                .MultiSelect = True
                .View = View.Details
                .Columns(0).Width = -2
                .TabStop = True
                .TabIndex = 0
            End With

            pnlOptionalInformation.Controls.Add(lvNotDisp)

            AddHandler lvNotDisp.ItemSelectionChanged, AddressOf lvNotDisplayed_ItemSelectionChanged

            ' Add Button
            btnCntlr = New Button

            With btnCntlr
                .Left = 284
                .Width = 49
                .Name = "cmdAddDisplayed"
                .Height = 31
                .Top = 45
                .Image = CObj(mResourceManager.GetImage(97))
                .TabStop = True
                .TabIndex = 1
            End With

            pnlOptionalInformation.Controls.Add(btnCntlr)
            AddHandler btnCntlr.Click, AddressOf cmdAddDisplayed_Click

            ' Remove Button
            btnCntlr = New Button

            With btnCntlr
                .Left = 284
                .Width = 49
                .Name = "cmdRemoveDisplayed"
                .Top = 85
                .Height = 31
                .Image = CObj(mResourceManager.GetImage(98))
                .TabStop = True
                .TabIndex = 2
            End With

            pnlOptionalInformation.Controls.Add(btnCntlr)
            AddHandler btnCntlr.Click, AddressOf cmdRemoveDisplayed_Click

            ' Creating Label 
            lbl = New Label

            With lbl
                .Left = 340
                .Text = "Selected"
                .Top = 10
                .Height = 13
            End With

            pnlOptionalInformation.Controls.Add(lbl)

            ' List View
            With lvDisp
                .Name = "lvDisplayed"
                .Left = 340
                .Top = 25
                .Height = 130
                .Width = 270
                .Columns.Add("Display")
                .HeaderStyle = ColumnHeaderStyle.None
                .MultiSelect = True
                .View = View.Details
                .Columns(0).Width = -2
                .TabStop = True
                .TabIndex = 3
            End With

            pnlOptionalInformation.Controls.Add(lvDisp)

            AddHandler lvDisp.ItemSelectionChanged, AddressOf lvDisplayed_ItemSelectionChanged

            ' Vertical position for the first label/text box row inside pnlCustomLabelText.
            p.Y = 10

            ' The custom text panel and its caption stay hidden unless the page has at least one
            ' textbox row.
            pnlCustomLabelText.Visible = False
            lblCustonLabelText.Visible = False

            Dim i As Int32 = 0

            ' Single quotes in the page name are doubled so the filter expression stays valid; for
            ' example, O'Brien becomes 'O''Brien'. Rows come back ordered by Display.
            Dim aryRows() As DataRow = mDS.Tables(0).Select("Page = '" & Replace(sCategory, "'", "''") & "'", "Display")

            For Each rowLabel As DataRow In aryRows
                ' Rows with a null ControlType are skipped. The type is compared in lower case,
                ' and types other than radio and textbox are ignored.
                If Not IsDBNull(rowLabel("ControlType")) Then
                    Select Case CType(rowLabel("ControlType"), String).ToLower

                        Case "radio"
                            lvi = New ListViewItem
                            lvi.Text = CType(rowLabel("Display"), String)
                            ' Tag carries the row id that SaveChanges uses to find the row again.
                            ' ImageKey holds the StateRequired flag rather than an image key;
                            ' PaintLVI, ValidItemsSelected and the remove handlers test it for
                            ' "Y".
                            lvi.Tag = rowLabel("VendorOnlineApplicationParametersID")
                            lvi.ImageKey = CType(rowLabel("StateRequired"), String)

                            ' Radio rows whose Display text contains "Display" or "Collect" go to
                            ' the displayed pair, and all others go to the required pair. A Value
                            ' of "N" places the item in the Available list, and any other value
                            ' places it in Selected. For example, "Display Fax" with Value "Y"
                            ' lands in lvDisplayed.
                            If InStr(CType(rowLabel("Display"), String), "Display") Or _
                            InStr(CType(rowLabel("Display"), String), "Collect") Then
                                If rowLabel("Value") = "N" Then
                                    lvNotDisp.Items.Add(lvi)
                                Else
                                    ' A state-required item in a Selected list starts gray,
                                    ' matching what PaintLVI does for unselected "Y" items.
                                    If rowLabel("StateRequired") = "Y" Then lvi.ForeColor = Color.Gray
                                    lvDisp.Items.Add(lvi)
                                End If
                            Else
                                If rowLabel("Value") = "N" Then
                                    lvNotReq.Items.Add(lvi)
                                Else
                                    If rowLabel("StateRequired") = "Y" Then lvi.ForeColor = Color.Gray
                                    lvRequired.Items.Add(lvi)
                                End If
                            End If

                        ' Each textbox row gets a 200-wide right-aligned label at p, with a
                        ' 400-wide text box starting 10 pixels to its right at the same Y. Tab
                        ' order follows the order of the rows.
                        Case "textbox"
                            pnlCustomLabelText.Visible = True
                            lblCustonLabelText.Visible = True
                            Dim lblTB As New Label

                            lblTB.Text = CType(rowLabel("Display"), String)
                            lblTB.TextAlign = ContentAlignment.MiddleRight
                            lblTB.AutoSize = False
                            lblTB.Width = 200
                            lblTB.Location = p
                            Dim lblText As Label = lblTB
                            pnlCustomLabelText.Controls.Add(lblText)

                            Dim txtBox As New TextBox
                            txtBox.Width = 400
                            txtBox.Top = p.Y
                            txtBox.Left = lblText.Width + 10
                            txtBox.MaxLength = 100
                            txtBox.TabIndex = i
                            txtBox.Tag = rowLabel("VendorOnlineApplicationParametersID")
                            txtBox.Text = CType(rowLabel("Value"), String)
                            Dim t As TextBox = txtBox
                            pnlCustomLabelText.Controls.Add(t)

                            ' The handler is attached after Text is filled, so loading the stored
                            ' value does not mark the form dirty.
                            AddHandler t.TextChanged, AddressOf TextBox_TextChanged

                            ' Rows step down by the label height plus 5. With the default Label
                            ' height of 23, three rows sit at Y = 10, 38 and 66, and p.Y ends at
                            ' 94.
                            p.Y += lblText.Height + 5

                            i += 1

                    End Select
                End If
            Next

            ' The panel is sized to its rows plus a 15-pixel margin; for the three-row example
            ' above, the height is 109.
            pnlCustomLabelText.Height = p.Y + 15

            ' Restores the tab order that was cleared from every top-level control earlier in this
            ' handler.
            btnSave.TabStop = True
            btnCancel.TabStop = True
            cmdApply.TabStop = True
            btnSave.TabIndex = 4
            btnCancel.TabIndex = 5
            cmdApply.TabIndex = 6
            cboPages.TabStop = True
            cboPages.TabIndex = 0
            cboPages.Focus()
            ' Nothing is selected in the new lists yet, so ValidItemsSelected returns False for
            ' each one and all four move buttons start disabled.
            ManageButtons()

        End With

    End Sub

#End Region

#Region " Control Event Handlers "

    ''' <summary>
    ''' Any edit in a dynamic text box marks the form dirty; the actual value is read back in
    ''' SaveChanges.
    ''' </summary>
    Private Sub TextBox_TextChanged()
        mbDirty = True
    End Sub

#End Region

#Region " Helpers "

    ''' <summary>
    ''' Walks backwards because disposing a child removes it from the parent's Controls, which would
    ''' otherwise shift the remaining indices.
    ''' </summary>
    Private Sub DisposeChildControls(ByVal pnl As Control)
        For i As Integer = pnl.Controls.Count - 1 To 0 Step -1
            pnl.Controls(i).Dispose()
        Next
    End Sub

    ''' <summary>
    ''' Item colours are set by hand on every item, so this runs after each selection change and
    ''' after each move.
    ''' </summary>
    Private Sub PaintListViewItems(ByVal LV As ListView)
        If LV Is Nothing Then Exit Sub

        For Each lvi As ListViewItem In LV.Items
            PaintLVI(lvi)
        Next lvi
    End Sub

    ''' <summary>
    ''' Selected items take the system highlight colours. Unselected items are gray when
    ''' state-required (ImageKey "Y") and use normal window text otherwise.
    ''' </summary>
    Private Sub PaintLVI(ByRef LVI As ListViewItem)
        If LVI.Selected Then
            LVI.BackColor = SystemColors.Highlight
            LVI.ForeColor = SystemColors.HighlightText
        Else
            LVI.BackColor = SystemColors.Window
            If LVI.ImageKey = "Y" Then
                LVI.ForeColor = Color.Gray
            Else
                LVI.ForeColor = SystemColors.WindowText
            End If
        End If
    End Sub

    ''' <summary>
    ''' Returns True as soon as one selected item is not state-required. It returns the default
    ''' False for Nothing, for no selection, or when every selected item is "Y", so a selection of
    ''' only gray items leaves the matching button disabled.
    ''' </summary>
    Private Function ValidItemsSelected(ByVal LV As ListView) As Boolean
        If LV Is Nothing Then
            Exit Function
        Else
            Dim i As New ListViewItem

            For Each i In LV.Items
                If i.Selected And Not (i.ImageKey = "Y") Then
                    ValidItemsSelected = True
                    Exit Function
                End If
            Next
        End If
    End Function

    ''' <summary>
    ''' Finds the dynamic lists and buttons by name and sets each button's Enabled state and image
    ''' from what is selected in its source list.
    ''' </summary>
    Private Sub ManageButtons()
        Dim lvDisplayed As ListView
        Dim lvNotDisplayed As ListView
        Dim lvRequired As ListView
        Dim lvNotRequired As ListView
        Dim cmdAdd As Button
        Dim cmdRemove As Button
        Dim cmdAddDisplayed As Button
        Dim cmdRemoveDisplayed As Button

        lvDisplayed = pnlOptionalInformation.Controls("lvDisplayed")
        lvNotDisplayed = pnlOptionalInformation.Controls("lvNotDisplayed")
        lvRequired = pnlRequiredInformation.Controls("lvRequired")
        lvNotRequired = pnlRequiredInformation.Controls("lvNotRequired")
        cmdAdd = CType(pnlRequiredInformation.Controls("cmdAdd"), Button)
        cmdRemove = CType(pnlRequiredInformation.Controls("cmdRemove"), Button)
        cmdAddDisplayed = CType(pnlOptionalInformation.Controls("cmdAddDisplayed"), Button)
        cmdRemoveDisplayed = CType(pnlOptionalInformation.Controls("cmdRemoveDisplayed"), Button)

        ' The named controls exist only after a page has been built, so this exits until then.
        If lvDisplayed Is Nothing Or lvNotDisplayed Is Nothing Or lvNotRequired Is Nothing Or lvRequired Is Nothing Then
            Exit Sub
        End If

        ' With nothing selected, ValidItemsSelected returns False and the Else branch disables the
        ' button, the same result as the first branch.
        If lvNotRequired.SelectedItems Is Nothing Then
            cmdAdd.Image = mResourceManager.GetImage(101)
            cmdAdd.Enabled = False
        ElseIf ValidItemsSelected(lvNotRequired) Then
            cmdAdd.Image = mResourceManager.GetImage(97)
            cmdAdd.Enabled = True
        Else
            cmdAdd.Image = mResourceManager.GetImage(101)
            cmdAdd.Enabled = False
        End If

        If lvRequired.SelectedItems Is Nothing Then
            cmdRemove.Image = mResourceManager.GetImage(102)
            cmdRemove.Enabled = False
        ElseIf ValidItemsSelected(lvRequired) Then
            cmdRemove.Image = mResourceManager.GetImage(98)
            cmdRemove.Enabled = True
        Else
            cmdRemove.Image = mResourceManager.GetImage(102)
            cmdRemove.Enabled = False
        End If

        If lvNotDisplayed.SelectedItems.Count = 0 Then
            cmdAddDisplayed.Image = mResourceManager.GetImage(101)
            cmdAddDisplayed.Enabled = False
        ElseIf ValidItemsSelected(lvNotDisplayed) Then
            cmdAddDisplayed.Image = mResourceManager.GetImage(97)
            cmdAddDisplayed.Enabled = True
        Else
            cmdAddDisplayed.Image = mResourceManager.GetImage(101)
            cmdAddDisplayed.Enabled = False
        End If

        If lvDisplayed.SelectedItems.Count = 0 Then
            cmdRemoveDisplayed.Image = mResourceManager.GetImage(102)
            cmdRemoveDisplayed.Enabled = False
        ElseIf ValidItemsSelected(lvDisplayed) Then
            cmdRemoveDisplayed.Image = mResourceManager.GetImage(98)
            cmdRemoveDisplayed.Enabled = True
        Else
            cmdRemoveDisplayed.Image = mResourceManager.GetImage(102)
            cmdRemoveDisplayed.Enabled = False
        End If
    End Sub

#End Region

#Region " Button Event Handlers "

    ''' <summary>
    ''' Uses the same save prompt as a page change, then closes the dialog with Cancel whatever the
    ''' answer.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Dim reply As MsgBoxResult

        If Dirty Then
            reply = MsgBox("Do you want to save changes?", MsgBoxStyle.Question Or MsgBoxStyle.YesNo, Me.Text)

            If reply = MsgBoxResult.Yes Then
                SaveChanges()
            ElseIf reply = MsgBoxResult.No Then
                Dirty = False
            End If
        End If

        Me.DialogResult = DialogResult.Cancel
    End Sub

    ''' <summary>
    ''' Saves only when there are pending edits, then returns OK and disposes the form.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        If Dirty Then
            SaveChanges()
        End If
        Me.DialogResult = DialogResult.OK
        Me.Dispose()
    End Sub

#End Region

#Region " ListView Sort and Move code "

    ''' <summary>
    ''' Rebuilds the list in text order. ArrayList.Sort orders the texts; then, for each sorted
    ''' text, the first remaining item with that text is removed and collected, and the collected
    ''' items are re-added. Duplicate texts still move every item, because each pass takes the next
    ''' remaining match. For example, b, a, c becomes a, b, c.
    ''' </summary>
    Private Sub SortLV(ByVal LV As ListView)
        Dim sortAry As New ArrayList
        Dim newCollection As New Collection
        Dim i As Integer = 0

        For Each lvi As ListViewItem In LV.Items
            sortAry.Add(lvi.Text)
        Next

        sortAry.Sort()

        ' Exit For leaves the inner For Each right after Remove, so the Items collection is never
        ' enumerated after it has been changed.
        For i = 0 To sortAry.Count - 1
            For Each lvi As ListViewItem In LV.Items
                If lvi.Text = sortAry(i) Then
                    newCollection.Add(lvi)
                    LV.Items.Remove(lvi)
                    Exit For
                End If
            Next
        Next

        For Each lvi As ListViewItem In newCollection
            LV.Items.Add(lvi)
        Next
    End Sub

#End Region

#Region " Dynamic Button Event Handlers - Remove/Add Items from listview "

    ''' <summary>
    ''' Moves the selected Available items into lvRequired. The ListViewItem objects themselves
    ''' move, so their Tag and ImageKey travel with them.
    ''' </summary>
    Private Sub cmdAdd_Click()
        Dim lvRequired As ListView
        Dim lvNotRequired As ListView
        Dim i As Integer = 0
        Dim addItem As New ListViewItem

        lvRequired = pnlRequiredInformation.Controls("lvRequired")
        lvNotRequired = pnlRequiredInformation.Controls("lvNotRequired")

        If lvNotRequired.SelectedItems.Count > 0 Then
            Dirty = True
        End If

        ' Iterates from the end so that removing an item does not shift the indices still to be
        ' visited.
        For i = lvNotRequired.Items.Count - 1 To 0 Step -1
            If lvNotRequired.Items(i).Selected = True Then
                addItem = New ListViewItem
                addItem = lvNotRequired.Items(i)
                lvNotRequired.Items.Remove(addItem)
                lvRequired.Items.Add(addItem)
            End If
        Next

        ' Moved items keep their Selected state. Clearing it stops them showing as highlighted in
        ' the target list and stops ManageButtons from enabling the remove button for them.
        lvRequired.SelectedItems.Clear()
        SortLV(lvRequired)
        PaintListViewItems(lvRequired)
        lvNotRequired.Focus()
        ManageButtons()
    End Sub

    Private Sub cmdAddDisplayed_Click()
        Dim lvDisplayed As ListView
        Dim lvNotDisplayed As ListView
        Dim i As Integer = 0
        Dim addItem As New ListViewItem

        lvDisplayed = pnlOptionalInformation.Controls("lvDisplayed")
        lvNotDisplayed = pnlOptionalInformation.Controls("lvNotDisplayed")

        If lvNotDisplayed.SelectedItems.Count > 0 Then
            Dirty = True
        End If

        For i = lvNotDisplayed.Items.Count - 1 To 0 Step -1
            If lvNotDisplayed.Items(i).Selected = True Then
                addItem = New ListViewItem
                addItem = lvNotDisplayed.Items(i)
                lvNotDisplayed.Items.Remove(addItem)
                lvDisplayed.Items.Add(addItem)
            End If
        Next

        lvDisplayed.SelectedItems.Clear()
        SortLV(lvDisplayed)
        PaintListViewItems(lvDisplayed)
        lvNotDisplayed.Focus()
        ManageButtons()
    End Sub

    ''' <summary>
    ''' Moves selected items back to Available, skipping state-required ones. Dirty is set per moved
    ''' item, so a selection of only "Y" items leaves the form clean.
    ''' </summary>
    Private Sub cmdRemove_Click()
        Dim lvRequired As ListView
        Dim lvNotRequired As ListView
        Dim addItem As New ListViewItem
        Dim i As Integer = 0
        Dim bCantRemoveDefaultItem As Boolean = False

        lvRequired = pnlRequiredInformation.Controls("lvRequired")
        lvNotRequired = pnlRequiredInformation.Controls("lvNotRequired")

        For i = lvRequired.Items.Count - 1 To 0 Step -1
            If lvRequired.Items(i).Selected = True Then
                addItem = New ListViewItem
                addItem = lvRequired.Items(i)

                If addItem.ImageKey = "Y" Then
                    bCantRemoveDefaultItem = True
                    ' The skipped item stays in lvRequired and the loop continues with the other
                    ' selected items. The warning is shown once after the loop.
                    Continue For
                End If

                lvRequired.Items.Remove(addItem)
                lvNotRequired.Items.Add(addItem)
                Dirty = True
            End If
        Next

        lvNotRequired.SelectedItems.Clear()

        If bCantRemoveDefaultItem Then
            MsgBox("State required item(s) can not be removed.", MsgBoxStyle.OkOnly Or MsgBoxStyle.Exclamation, Me.Text)
        End If

        SortLV(lvNotRequired)
        PaintListViewItems(lvNotRequired)
        lvRequired.Focus()
        ManageButtons()
    End Sub

    ''' <summary>
    ''' Same as cmdRemove_Click but for the displayed pair: "Y" items stay in lvDisplayed and
    ''' trigger a single warning.
    ''' </summary>
    Private Sub cmdRemoveDisplayed_Click()
        Dim lvDisplayed As ListView
        Dim lvNotDisplayed As ListView
        Dim addItem As New ListViewItem
        Dim i As Integer = 0
        Dim bCantRemoveDefaultItem As Boolean = False

        lvDisplayed = pnlOptionalInformation.Controls("lvDisplayed")
        lvNotDisplayed = pnlOptionalInformation.Controls("lvNotDisplayed")

        For i = lvDisplayed.Items.Count - 1 To 0 Step -1
            If lvDisplayed.Items(i).Selected = True Then
                addItem = New ListViewItem
                addItem = lvDisplayed.Items(i)

                If addItem.ImageKey = "Y" Then
                    bCantRemoveDefaultItem = True
                    Continue For
                End If

                lvDisplayed.Items.Remove(addItem)
                lvNotDisplayed.Items.Add(addItem)
                Dirty = True
            End If
        Next

        lvNotDisplayed.SelectedItems.Clear()

        If bCantRemoveDefaultItem Then
            MsgBox("State required item(s) can not be removed.", MsgBoxStyle.OkOnly Or MsgBoxStyle.Exclamation, Me.Text)
        End If

        SortLV(lvNotDisplayed)
        PaintListViewItems(lvNotDisplayed)
        lvDisplayed.Focus()
        ManageButtons()
    End Sub

#End Region

#Region " Change Checking Code "

    ''' <summary>
    ''' Wraps mbDirty; TextBox_TextChanged sets the field directly rather than going through this
    ''' property.
    ''' </summary>
    Private Property Dirty() As Boolean
        Set(ByVal value As Boolean)
            mbDirty = value
        End Set
        Get
            Return mbDirty
        End Get
    End Property

    ''' <summary>
    ''' Saves without closing the form, so the user can keep working on the same or another page.
    ''' </summary>
    Private Sub cmdApply_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdApply.Click
        If Dirty Then
            SaveChanges()
        End If
    End Sub

    ''' <summary>
    ''' Only the current page's controls exist, so only that page's rows are written. Each item's
    ''' Tag is applied as a RowFilter on the ID to reach its row, and Value is set to "Y" for
    ''' Selected lists and "N" for Available lists.
    ''' </summary>
    Private Sub SaveChanges()
        Dim lvDynamic As New ListView
        Dim lvi As New ListViewItem
        Dim AuthenticationManager As AuthenticationManager

        For Each cntrl As Control In pnlRequiredInformation.Controls
            Dim ctrlType As String = cntrl.GetType.ToString

            If ctrlType = GetType(ListView).ToString Then
                lvDynamic = CType(cntrl, ListView)

                If lvDynamic.Name = "lvRequired" Then
                    For Each lvi In lvDynamic.Items
                        mDS.Tables(0).DefaultView.RowFilter = "VendorOnlineApplicationParametersID = " & CStr(lvi.Tag)
                        mDS.Tables(0).DefaultView(0).Item("Value") = "Y"
                    Next lvi
                ElseIf lvDynamic.Name = "lvNotRequired" Then
                    For Each lvi In lvDynamic.Items
                        mDS.Tables(0).DefaultView.RowFilter = "VendorOnlineApplicationParametersID = " & CStr(lvi.Tag)
                        mDS.Tables(0).DefaultView(0).Item("Value") = "N"
                    Next lvi
                End If

            End If
        Next

        For Each cntrl As Control In pnlOptionalInformation.Controls
            Dim ctrlType As String = cntrl.GetType.ToString

            If ctrlType = GetType(ListView).ToString Then
                lvDynamic = CType(cntrl, ListView)

                If lvDynamic.Name = "lvDisplayed" Then
                    For Each lvi In lvDynamic.Items
                        mDS.Tables(0).DefaultView.RowFilter = "VendorOnlineApplicationParametersID = " & CStr(lvi.Tag)
                        mDS.Tables(0).DefaultView(0).Item("Value") = "Y"
                    Next lvi
                ElseIf lvDynamic.Name = "lvNotDisplayed" Then
                    For Each lvi In lvDynamic.Items
                        mDS.Tables(0).DefaultView.RowFilter = "VendorOnlineApplicationParametersID = " & CStr(lvi.Tag)
                        mDS.Tables(0).DefaultView(0).Item("Value") = "N"
                    Next lvi
                End If

            End If
        Next

        ' A text box's value is written only when it differs from the row's stored Value.
        For Each cntrl As Control In pnlCustomLabelText.Controls
            Dim ctrlType As String = cntrl.GetType.ToString

            If ctrlType = GetType(TextBox).ToString Then
                mDS.Tables(0).DefaultView.RowFilter = "VendorOnlineApplicationParametersID = " & CStr(cntrl.Tag)
                If Not mDS.Tables(0).DefaultView(0).Item("Value") = DirectCast(cntrl, TextBox).Text Then
                    mDS.Tables(0).DefaultView(0).Item("Value") = DirectCast(cntrl, TextBox).Text
                End If
            End If
        Next

        ' GetChanges returns Nothing when no row was modified, and then nothing is sent. Otherwise
        ' only the changed rows go to the service together with the current user id.
        If mDS.GetChanges() IsNot Nothing Then
            AuthenticationManager = New AuthenticationManager

            ServiceInstance.VendorServices.SetVendorOnlineApplicationParameters(mDS.GetChanges(), AuthenticationManager.CurrentUser.UserId)

            ' Accepting the changes means the next GetChanges holds only later edits. If the
            ' service call throws, this and the dirty reset are skipped, so the rows stay pending.
            mDS.AcceptChanges()
            Dirty = False
        End If

    End Sub

    ''' <summary>
    ''' Wired in SelectedIndexChanged. ItemSelectionChanged fires for each item whose state changes,
    ''' and each time the whole list is repainted and the buttons are rechecked.
    ''' </summary>
    Private Sub lvRequired_ItemSelectionChanged()
        Dim lvRequired As ListView
        lvRequired = pnlRequiredInformation.Controls("lvRequired")
        PaintListViewItems(lvRequired)
        ManageButtons()
    End Sub

    Private Sub lvNotRequired_ItemSelectionChanged()
        Dim lvNotRequired As ListView
        lvNotRequired = pnlRequiredInformation.Controls("lvNotRequired")
        PaintListViewItems(lvNotRequired)
        ManageButtons()
    End Sub

    Private Sub lvDisplayed_ItemSelectionChanged()
        Dim lvDisplayed As ListView
        lvDisplayed = pnlOptionalInformation.Controls("lvDisplayed")
        PaintListViewItems(lvDisplayed)
        ManageButtons()
    End Sub

    Private Sub lvNotDisplayed_ItemSelectionChanged()
        Dim lvNotDisplayed As ListView
        lvNotDisplayed = pnlOptionalInformation.Controls("lvNotDisplayed")
        PaintListViewItems(lvNotDisplayed)
        ManageButtons()
    End Sub

#End Region
End Class
