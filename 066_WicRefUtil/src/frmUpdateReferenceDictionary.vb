' A dialog for adding or editing one reference dictionary entry within a category. Before showing
' it, the caller sets FormMode, SelectedReferenceDictionaryItem, RefDictionaryCategory and
' DisplayedDictionaryItems. The selected item is needed even in add mode, because
' InititializeControls reads its IsSystemDefined flag. On Load the dialog sets its title and calls
' InititializeControls, which sizes the value field from the category and, in update mode, fills
' the fields from the item. OK runs Verify, which throws if any rule is broken; otherwise the item
' is written back, other items' sort values may shift, and DialogResult becomes OK.
Option Strict On
Partial Public Class frmUpdateReferenceDictionary
    Private Const WINDOW_TITLE_FOR_ADD As String = "Add Reference Dictionary Entry"
    Private Const WINDOW_TITLE_FOR_EDIT As String = "Edit Reference Dictionary Entry"
    Private Const MAX_VALUE_LENGTH As Integer = 9
    Private Const MAX_SORT_ORDER_LENGTH As Integer = 3
    Private mResourceManager As New WIC.Common.ResourceManager
    Private mUtil As WIC.Common.Utilities
    Private mBrokenRules As New DRALENIA.BPDS.Rules
    Private mFormMode As WIC.Windows.Common.FormModeTypeEnum
    Private mSelectedReferenceDictionaryItem As WIC.Utilities.ReferenceDictionaryItem
    Private mRefDictionaryCategory As WIC.Utilities.RefDictionaryCategory
    Private mDisplayedDictionaryItems As WIC.Utilities.ReferenceDictionaryItems

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    Property FormMode() As WIC.Windows.Common.FormModeTypeEnum
        Get
            Return mFormMode
        End Get
        Set(ByVal Value As WIC.Windows.Common.FormModeTypeEnum)
            mFormMode = Value
        End Set
    End Property
    Property SelectedReferenceDictionaryItem() As WIC.Utilities.ReferenceDictionaryItem
        Get
            Return mSelectedReferenceDictionaryItem
        End Get
        Set(ByVal Value As WIC.Utilities.ReferenceDictionaryItem)
            mSelectedReferenceDictionaryItem = Value
        End Set
    End Property
    Property RefDictionaryCategory() As WIC.Utilities.RefDictionaryCategory
        Get
            Return mRefDictionaryCategory
        End Get
        Set(ByVal Value As WIC.Utilities.RefDictionaryCategory)
            mRefDictionaryCategory = Value
        End Set
    End Property
    Property DisplayedDictionaryItems() As WIC.Utilities.ReferenceDictionaryItems
        Get
            Return mDisplayedDictionaryItems
        End Get
        Set(ByVal Value As WIC.Utilities.ReferenceDictionaryItems)
            mDisplayedDictionaryItems = Value
        End Set
    End Property
    ''' <summary>
    ''' Sets limits, patterns, visibility and initial values from the category, the form mode and
    ''' the selected item, and runs once from Load.
    ''' </summary>
    Private Sub InititializeControls()
        'Disable value, description and active when system defined
        If mSelectedReferenceDictionaryItem.IsSystemDefined Then
            txtValue.Enabled = False
            txtDescription.Enabled = False
            chkActive.Enabled = False
        End If

        ' max length for code value text box is dependent on reference dictionary category
        Dim vMaxValueLength As Integer = RefDictionaryCategory.ValueLength
        ' Clamps the category's length to 1..MAX_VALUE_LENGTH: a ValueLength of 0, -1 or 12
        ' becomes 9, while 5 stays 5.
        If vMaxValueLength <= 0 OrElse vMaxValueLength > MAX_VALUE_LENGTH Then
            vMaxValueLength = MAX_VALUE_LENGTH
        End If
        ' Only ValueType "A" gets an alphabetic pattern; any other value gets an integer pattern
        ' of the same length.
        If RefDictionaryCategory.ValueType = "A" Then
            txtValue.MaxLength = vMaxValueLength
            txtValue.Pattern = WIC.Common.Utilities.GetAlphabeticPattern(vMaxValueLength)
        Else
            txtValue.MaxLength = vMaxValueLength
            txtValue.Pattern = WIC.Common.Utilities.GetIntegerPattern(vMaxValueLength)
        End If
        umeSortOrder.MaxLength = MAX_SORT_ORDER_LENGTH
        umeSortOrder.Pattern = WIC.Common.Utilities.GetIntegerPattern(MAX_SORT_ORDER_LENGTH)
        If FormMode = WIC.Windows.Common.FormModeTypeEnum.UpdateMode Then
            'when the screen is for updating the dictionary list, default the values 
            'from the selected reference dictionary item.
            Me.txtValue.Text = mSelectedReferenceDictionaryItem.ExternalId
            ' In update mode the value stays locked, so the ExternalId written back in btnOK is
            ' the item's original one.
            txtValue.Enabled = False
            Me.txtDescription.Text = mSelectedReferenceDictionaryItem.Description
            Me.umeSortOrder.Text = mSelectedReferenceDictionaryItem.SortValue.ToString
            If mSelectedReferenceDictionaryItem.IsActive Then
                Me.chkActive.Checked = True
            Else
                Me.chkActive.Checked = False
            End If
        End If

        'If BLDWRKEXCP (Cat Type) and require Notes rule is on
        ' then show the require notes option
        If (RefDictionaryCategory.Category = "BLDWRKEXCP" AndAlso _
                    WIC.LocalCache.BusinessRules.RequiresBWNote()) Then
            lblReqNotes.Visible = True
            chkReqNotes.Visible = True
            ' In add mode chkReqNotes keeps its designer state.
            If FormMode = WIC.Windows.Common.FormModeTypeEnum.UpdateMode Then
                ' Only UpdateRecord "R" checks the box; any other value, including empty, leaves
                ' it unchecked.
                If mSelectedReferenceDictionaryItem.UpdateRecord = "R" Then
                    chkReqNotes.Checked = True
                Else
                    chkReqNotes.Checked = False
                End If

            End If
        Else
            lblReqNotes.Visible = False
            chkReqNotes.Visible = False
        End If
    End Sub


    ''' <summary>
    ''' Builds the broken-rule list from the current control values and throws
    ''' FormVerificationException if it is non-empty. Clearing the list and halo first means each
    ''' run reports only current problems.
    ''' </summary>
    Private Sub Verify()
        mBrokenRules.Clear()
        ClearHalo()
        ' The text is trimmed, so a field holding only spaces counts as empty.
        If txtValue.Text.Trim.Length = 0 Then
            mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.FieldLevel, mResourceManager.GetString(10032D).Replace("{Control Label}", lblValue.Text), "", CStr(txtValue.Tag))
        End If
        If txtDescription.Text.Trim.Length = 0 Then
            mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.FieldLevel, mResourceManager.GetString(10032D).Replace("{Control Label}", lblDescription.Text), "", CStr(txtDescription.Tag))
        End If
        If umeSortOrder.Text.Trim.Length = 0 Then
            mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.FieldLevel, mResourceManager.GetString(10032D).Replace("{Control Label}", lblSortOrder.Text), "", CStr(umeSortOrder.Tag))
        End If
        ' In add mode these stay empty, so any non-blank entry is checked against every displayed
        ' item. In update mode the check is skipped when the text equals the item's own value,
        ' ignoring case.
        Dim vSelectedValue As String = ""
        Dim vSelectedDescription As String = ""
        If FormMode = WIC.Windows.Common.FormModeTypeEnum.UpdateMode Then
            vSelectedValue = mSelectedReferenceDictionaryItem.ExternalId
            vSelectedDescription = mSelectedReferenceDictionaryItem.Description
        End If
        For Each lReferenceDictionaryItem As WIC.Utilities.ReferenceDictionaryItem In mDisplayedDictionaryItems
            If UCase(vSelectedValue) <> UCase(Me.txtValue.Text.Trim) Then
                ' This match is case-sensitive even though the outer test ignores case. One rule
                ' is added per matching item.
                If lReferenceDictionaryItem.ExternalId = Me.txtValue.Text.Trim Then
                    mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.FieldLevel, mResourceManager.GetString(10637D).Replace("{0} entered", CStr(Me.txtValue.Tag)), "", CStr(Me.txtValue.Tag))
                End If
            End If
            If UCase(vSelectedDescription) <> UCase(Me.txtDescription.Text.Trim) Then
                If lReferenceDictionaryItem.Description = Me.txtDescription.Text.Trim Then
                    mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.FieldLevel, mResourceManager.GetString(10637D).Replace("{0} entered", CStr(Me.txtDescription.Tag)), "", CStr(Me.txtDescription.Tag))
                End If
            End If
        Next


        ' Throwing here stops btnOK before it changes any item, and its catch reports the rules.
        If mBrokenRules.Count > 0 Then
            'throw form verification exception
            Throw New DRALENIA.BPDS.FormVerificationException(mBrokenRules)
        End If
    End Sub
    ''' <summary>
    ''' Cancel leaves the selected item and the displayed items unchanged.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub frmUpdateReferenceDictionary_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' The help file is resolved relative to the application's base directory.
        HelpProvider1.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory + "..\help\RefUtil.chm"
        Me.Icon = mResourceManager.GetIcon(4127D)
        ' Any FormMode other than add or update keeps the designer title.
        If FormMode = WIC.Windows.Common.FormModeTypeEnum.AddMode Then
            Me.Text = WINDOW_TITLE_FOR_ADD
        ElseIf FormMode = WIC.Windows.Common.FormModeTypeEnum.UpdateMode Then
            Me.Text = WINDOW_TITLE_FOR_EDIT
        End If
        InititializeControls()
    End Sub
    ''' <summary>
    ''' Verifies the form, then copies the controls into the selected item and shifts the sort
    ''' values of other displayed items.
    ''' </summary>
    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        Try
            'verify form
            Verify()
            If mSelectedReferenceDictionaryItem Is Nothing Then
                ' Creates an item when none was given. The caller reads the result back through
                ' SelectedReferenceDictionaryItem.
                mSelectedReferenceDictionaryItem = New WIC.Utilities.ReferenceDictionaryItem
            End If
            mSelectedReferenceDictionaryItem.ExternalId = txtValue.Text
            mSelectedReferenceDictionaryItem.Description = txtDescription.Text
            Dim vSortValue As Integer
            ' TryParse leaves 0 when parsing fails.
            Integer.TryParse(umeSortOrder.Text, vSortValue)
            ' Each other item holding the current sort value is bumped by one, and the target
            ' follows it, so a run of values shifts in collection order. Example: entering 2 with
            ' items at 2 then 3 gives 3 and 4. If the item at 3 comes first, it is tested while
            ' the target is still 2, and both end at 3.
            For Each lReferenceDictionaryItem As WIC.Utilities.ReferenceDictionaryItem In mDisplayedDictionaryItems
                If lReferenceDictionaryItem.SortValue = vSortValue And Not (lReferenceDictionaryItem.ExternalId = mSelectedReferenceDictionaryItem.ExternalId) Then
                    lReferenceDictionaryItem.SortValue += 1
                    vSortValue = lReferenceDictionaryItem.SortValue
                End If
            Next
            ' Parsed again because the loop changed vSortValue. The entered value, not the shifted
            ' one, is saved.
            Integer.TryParse(umeSortOrder.Text, mSelectedReferenceDictionaryItem.SortValue)
            If chkActive.Checked Then
                mSelectedReferenceDictionaryItem.IsActive = True
            Else
                mSelectedReferenceDictionaryItem.IsActive = False
            End If
            'If BLDWRKEXCP category and require Notes rule is on
            ' then save Updated Records value
            If RefDictionaryCategory.Category = "BLDWRKEXCP" AndAlso _
                   WIC.LocalCache.BusinessRules.RequiresBWNote Then
                ' "R" marks notes as required; an unchecked box stores an empty string.
                If chkReqNotes.Checked Then
                    mSelectedReferenceDictionaryItem.UpdateRecord = "R"
                Else
                    mSelectedReferenceDictionaryItem.UpdateRecord = ""
                End If
            End If

            ' New entries are never system-defined; in update mode the flag is left as it was.
            If FormMode = WIC.Windows.Common.FormModeTypeEnum.AddMode Then
                mSelectedReferenceDictionaryItem.IsSystemDefined = False
            End If
            ' When the form is shown with ShowDialog, setting DialogResult closes it and reports
            ' OK to the caller.
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Catch vException As Exception
            ' A verification failure or any other error lands here, so DialogResult stays unset
            ' and the dialog stays open.
            HandleException(vException, Text)
        End Try
    End Sub
End Class
