' Shows the DOCUMENTS category of reference dictionary items in a grid and lets staff with update
' permission switch each item's active flag by clicking its row. On load, Initialize builds the
' grid style, LoadData fills the master collection from the system service's XML, and DisplayData
' binds a filtered, sorted subset to the grid. Edits are made to that subset only. Save sends the
' subset as XML and reads the service's reply back into it. Cancel asks whether to save, then
' either saves and merges the reply into the master collection or rolls the changed fields back,
' and redisplays in both cases.
Option Strict Off
Option Explicit On 

Imports System.Reflection
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.Windows
Imports WIC

Public Class frmDocuments
    Inherits DRALENIA.BPDS.Windows.Forms.Form

    ''' <summary>
    ''' The grid applies this style only when this name matches the mapping name of the list bound
    ''' to it, so renaming the collection type or this constant stops the column layout from being
    ''' used.
    ''' </summary>
    Private Const TableName As String = "ReferenceDictionaryItems"

    Private Const ExternalIDColumnHeading As String = "Value"
    Private Const ExternalIDMappingName As String = "ExternalId"
    Private Const ExternalIDColumnWidth As Integer = 50
    Private Const DescriptionColumnHeading As String = "Description"
    Private Const DescriptionMappingName As String = "Description"
    Private Const DescriptionColumnWidth As Integer = 270
    Private Const ActiveColumnHeading As String = "Active"
    Private Const ActiveMappingName As String = "IsActive"
    Private Const ActiveColumnWidth As Integer = 75

    Private mResourceManager As New WIC.Common.ResourceManager
    ''' <summary>
    ''' Master collection holding every reference dictionary item returned by the service, across
    ''' all categories; DisplayData filters it again each time it runs.
    ''' </summary>
    Private mDictionaryListItems As New WIC.Utilities.ReferenceDictionaryItems()
    ''' <summary>
    ''' Subset bound to the grid: DOCUMENTS items only, sorted by description. Edits, saves and the
    ''' change check all work on this collection.
    ''' </summary>
    Private mDisplayedDictionaryListItems As New WIC.Utilities.ReferenceDictionaryItems()

    ''' <summary>
    ''' Any failure is rethrown to Initialize's caller, so during load it reaches the Load handler's
    ''' HandleException.
    ''' </summary>
    Private Sub LoadData()

        Dim xml As String
        Dim translator As Translator

        Try
            translator = New Translator
            xml = WIC.ServiceAgents.ServiceInstance.SystemServices().GetReferenceDictionaryItems()
            translator.fromXML(xml, CType(mDictionaryListItems, DRALENIA.BPDS.BusinessObjectCollection))
        Catch ex As Exception

            ' No need to handle the exception here. Do not take the action of Cancel.
            Throw ex

        End Try

    End Sub

    ''' <summary>
    ''' Unbinds the grid, builds a fresh filtered and sorted subset from the master collection, and
    ''' rebinds it, so it can be called again after a save or a revert.
    ''' </summary>
    Private Sub DisplayData()

        Dim filters As Filters
        Dim ri As WIC.Utilities.ReferenceDictionaryItem
        Dim ri1 As WIC.Utilities.ReferenceDictionaryItem

        Try
            filters = New Filters

            dgDocuments.DataSource = Nothing
            filters.Add(New Filter("Category", OperatorType.Equals, "DOCUMENTS"), ComparerType.And)
            mDisplayedDictionaryListItems = CType(mDictionaryListItems.Search(filters), WIC.Utilities.ReferenceDictionaryItems)
            mDisplayedDictionaryListItems.Sort("Description", SortDirection.Ascending)

            ' When the business rule says not to print the breast pump release, the item with
            ' external id "10" is hidden. The loop keeps the last match; if nothing matches, a new
            ' blank item is passed to Remove instead.
            If WIC.LocalCache.BusinessRules.GetPrintBreastpumpRelease() = False Then
                ri = New WIC.Utilities.ReferenceDictionaryItem
                For Each ri1 In mDisplayedDictionaryListItems
                    If ri1.ExternalId = "10" Then ri = ri1
                Next
                mDisplayedDictionaryListItems.Remove(ri)
                ri = Nothing
            End If

            dgDocuments.DataSource = mDisplayedDictionaryListItems
            dgDocuments.Refresh()

            ' The first row is selected only when at least one item exists.
            If mDisplayedDictionaryListItems.Count > 0 Then dgDocuments.Select(0)

        Catch ex As Exception

            HandleException(ex, Me.Text)

        End Try

    End Sub

    ''' <summary>
    ''' Order matters: the style must exist before binding, and DisplayData filters what LoadData
    ''' has just loaded.
    ''' </summary>
    Private Sub Initialize()

        Me.Icon = mResourceManager.GetIcon(4127)

        SetDataGridTableStyle()
        LoadData()
        DisplayData()

    End Sub

    ''' <summary>
    ''' Only the description and active columns are added; the external id constants are not used to
    ''' add a column.
    ''' </summary>
    Private Sub SetDataGridTableStyle()


        dgDocuments.TableStyles.Clear()

        Dim ts As New DataGridTableStyle()
        ts.MappingName = TableName
        ts.ReadOnly = False
        ts.RowHeadersVisible = False
        ts.AllowSorting = False

        ' ExternalId column will not be visible
        WIC.Windows.Common.GuiUtils.AddColumnToTableStyle(ts, DescriptionMappingName, DescriptionColumnHeading, DescriptionColumnWidth, String.Empty, HorizontalAlignment.Left, False)

        ' Without update permission, the checkbox column and the whole style are made read-only.
        If WIC.Shared.Security.ApplicationManager.CurrentStaffMember.HasPermission(WIC.Security.AccessLevelTypeEnum.Update, WIC.Security.FeatureTypeEnum.DISTRIBUTION_MAINTENANCE_DOCUMENTS) = False Then

            WIC.Windows.Common.GuiUtils.AddCheckboxColumnToTableStyle(ts, ActiveMappingName, ActiveColumnHeading, ActiveColumnWidth, True)
            ' Uneditable for read-only staff.
            ts.ReadOnly = True
        Else
            WIC.Windows.Common.GuiUtils.AddCheckboxColumnToTableStyle(ts, ActiveMappingName, ActiveColumnHeading, ActiveColumnWidth, False)
        End If
        dgDocuments.TableStyles.Add(ts)

        dgDocuments.AllowNavigation = False

    End Sub

    ''' <summary>
    ''' Treats the subset as changed when any item is new or has changed property values, or when
    ''' the collection reports deleted items. With no changes it simply redisplays.
    ''' </summary>
    Private Sub CheckDataChanges()

        Dim answer As Int16
        Dim hasDataChanged As Boolean
        Dim errorMessage As New System.Text.StringBuilder
        Dim ri As WIC.Utilities.ReferenceDictionaryItem


        If Not Me.mDisplayedDictionaryListItems Is Nothing Then
            For Each ri In mDisplayedDictionaryListItems
                If ri.IsNew OrElse ri.PropertyValuesHaveChanged Then
                    hasDataChanged = True
                    Exit For
                End If

            Next

            If Not hasDataChanged Then
                If (Me.mDisplayedDictionaryListItems.DeletedItems IsNot Nothing) AndAlso Me.mDisplayedDictionaryListItems.DeletedItems.Count > 0 Then
                    hasDataChanged = True
                End If
            End If

            If hasDataChanged Then
                ' Yes and No have the same numeric values in DialogResult and MsgBoxResult, so the
                ' cast comparison works. Cancel matches neither branch and leaves all data as it
                ' is.
                answer = CType(MessageBox.Show("Do you want to save?", Me.Text, MessageBoxButtons.YesNoCancel), MsgBoxResult)
                If answer = MsgBoxResult.Yes Then
                    Dim translator As Translator = New Translator
                    Dim xml As String = String.Empty
                    Dim afterSave As String

                    translator.toXML(mDisplayedDictionaryListItems, xml)
                    afterSave = WIC.ServiceAgents.ServiceInstance.SystemServices().SaveReferenceDictionaryItems(xml)
                    ' The saved reply is loaded into a fresh subset. The reply must hold at least
                    ' one item, because its first item's category decides which master entries are
                    ' replaced.
                    Me.mDisplayedDictionaryListItems = New WIC.Utilities.ReferenceDictionaryItems()
                    translator = New Translator
                    translator.fromXML(afterSave, CType(Me.mDisplayedDictionaryListItems, DRALENIA.BPDS.BusinessObjectCollection))

                    Dim j As Int16 = 0
                    ' The loop walks backwards so that RemoveAt does not shift indices still to be
                    ' visited. For example, with DOCUMENTS items at indices 4 and 1 of five, index
                    ' 4 is removed first and index 1 is still correct afterwards.
                    For j = Me.mDictionaryListItems.Count - 1 To 0 Step -1
                        If mDictionaryListItems(j).Category = mDisplayedDictionaryListItems(0).Category Then
                            mDictionaryListItems.RemoveAt(j)
                        End If
                    Next

                    ' The saved items replace the removed ones in the master collection, so the
                    ' DisplayData call below rebuilds from saved data.
                    mDictionaryListItems.AddRange(Me.mDisplayedDictionaryListItems)

                    DisplayData()
                ElseIf answer = MsgBoxResult.No Then

                    ' For each new or changed item, every tracked field is reset to its original
                    ' value. Reflection gives the property type, and only String, Int32 and
                    ' Boolean properties are converted and reset; fields of other types keep their
                    ' current values.
                    For Each ri In mDisplayedDictionaryListItems
                        If ri.IsNew() Or ri.PropertyValuesHaveChanged() Then
                            For index As Integer = 0 To ri.FieldValues.Count - 1
                                Dim propertyInfo As PropertyInfo = ri.GetType().GetProperty(ri.FieldValues(index).PropertyName)
                                Select Case True
                                    Case propertyInfo.PropertyType.ToString = "System.String"
                                        ri.SetValue(ri.FieldValues(index).PropertyName, ri.FieldValues(index).OriginalValue)
                                    Case propertyInfo.PropertyType.ToString = "System.Int32"
                                        ri.SetValue(ri.FieldValues(index).PropertyName, Convert.ToInt32(ri.FieldValues(index).OriginalValue))
                                    Case propertyInfo.PropertyType.ToString = "System.Boolean"
                                        ri.SetValue(ri.FieldValues(index).PropertyName, CType(ri.FieldValues(index).OriginalValue, Boolean))
                                End Select

                            Next
                        End If
                    Next
                    DisplayData()
                End If
            Else
                DisplayData()
            End If
        End If

    End Sub

    ''' <summary>
    ''' Besides running Initialize, the handler sets up context help and marks the grid read-only
    ''' for staff without update permission. It catches any exception raised during loading and
    ''' shows the wait cursor until it finishes.
    ''' </summary>
    Private Sub frmFoodItems_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.Cursor = Cursors.WaitCursor

        Try

            HelpProvider1.HelpNamespace = System.AppDomain.CurrentDomain.BaseDirectory() & WIC.Common.HelpIntegration.GetHelpPath(WIC.Common.HelpIntegration.MainExecutableEnum.DSR, WIC.Common.HelpIntegration.MainExecutableModeEnum.CheckOutWizard)
            HelpProvider1.SetHelpKeyword(Me, "402600")
            HelpProvider1.SetHelpNavigator(Me, HelpNavigator.TopicId)

            Me.Icon = mResourceManager.GetIcon(4127)

            Initialize()

            If WIC.Shared.Security.ApplicationManager.CurrentStaffMember.HasPermission(WIC.Security.AccessLevelTypeEnum.Update, WIC.Security.FeatureTypeEnum.DISTRIBUTION_MAINTENANCE_DOCUMENTS) = False Then
                dgDocuments.ReadOnly = True
            End If

        Catch ex As Exception

            HandleException(ex, Me.Text)

        Finally

            Me.Cursor = Cursors.Default

        End Try

    End Sub

    ''' <summary>
    ''' Cancel does not close the form; it runs the save-or-revert check.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click

        CheckDataChanges()

    End Sub

    ''' <summary>
    ''' The service's reply is read back into the same displayed collection. The master collection
    ''' is not updated here, unlike the save path in CheckDataChanges.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click

        Dim translator As Translator = New Translator
        Dim xml As String = String.Empty
        Dim afterSave As String

        Try
            translator.toXML(mDisplayedDictionaryListItems, xml)
            afterSave = WIC.ServiceAgents.ServiceInstance.SystemServices().SaveReferenceDictionaryItems(xml)
            translator.fromXML(afterSave, CType(Me.mDisplayedDictionaryListItems, DRALENIA.BPDS.BusinessObjectCollection))
        Catch ex As Exception

            ' No need to handle the exception here. Do not take the action of Cancel.
            Throw ex


        End Try

    End Sub

    ''' <summary>
    ''' Any click on the grid flips IsActive on the current row when the user has update permission.
    ''' For example, a row showing True becomes False, and a second click sets it back to True.
    ''' </summary>
    Private Sub dgDocuments_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgDocuments.Click

        Dim rowIndex As Integer

        Me.Cursor = Cursors.WaitCursor
        Try

            If WIC.Shared.Security.ApplicationManager.CurrentStaffMember.HasPermission(WIC.Security.AccessLevelTypeEnum.Update, WIC.Security.FeatureTypeEnum.DISTRIBUTION_MAINTENANCE_DOCUMENTS) Then

                rowIndex = dgDocuments.CurrentRowIndex
                If rowIndex >= 0 Then

                    mDisplayedDictionaryListItems.Item(rowIndex).IsActive = Not Me.mDisplayedDictionaryListItems.Item(rowIndex).IsActive
                    dgDocuments.Refresh()
                End If
            End If

        Catch ex As Exception

            HandleException(ex, Me.Text)

        Finally

            Me.Cursor = Cursors.Default

        End Try


    End Sub

End Class
