' Lists store types from the vendor service in a read-only grid and lets the user add, edit or
' delete them. On load, Initialize sets the title and icon, builds the grid's column style, then
' calls DisplayData. DisplayData fetches store-type XML, translates it into mStoreTypes and swaps
' each VendorTypeCode for the matching dictionary Description before binding. Edit reverses that
' swap before opening frmUpdateStoreType, and delete sends the current row to the service. Every
' handler treats the grid's current row number as an index into mStoreTypes, and DisplayData runs
' again after each change.
Imports WIC.Windows.Common


Public Class frmStoreTypes
    Inherits DRALENIA.BPDS.Windows.Forms.Form

#Region "Declarations Variables"

    Private mSelectedStoreType As WIC.Vendor.StoreType
    ''' <summary>
    ''' The collection bound to the grid; grid row numbers are used directly as indexes into it.
    ''' </summary>
    Private mStoreTypes As WIC.Vendor.StoreTypes = New WIC.Vendor.StoreTypes()
    ''' <summary>
    ''' Supplies the form icon and message texts by numeric resource id.
    ''' </summary>
    Private mResourceManager As New WIC.Common.ResourceManager

#End Region


#Region "Constants"

    Private Const FormTitle As String = "Store Types"

    ''' <summary>
    ''' Used as the table style's MappingName; a DataGrid applies a table style only when this
    ''' matches the name it gives the bound list.
    ''' </summary>
    Private Const TableName As String = "StoreTypes"
    Private Const StoreTypeIdColumnHeading As String = "Store Type ID"
    ''' <summary>
    ''' Column mapping names must match StoreType property names for the grid to fill those columns.
    ''' </summary>
    Private Const StoreTypeIdMappingName As String = "StoreTypeId"
    Private Const StoreTypeIdWidth As Integer = 75
    Private Const DescriptionColumnHeading As String = "Description"
    Private Const DescriptionMappingName As String = "Description"
    Private Const DescriptionWidth As Integer = 175
    Private Const VendorTypeCodeColumnHeading As String = "Vendor Type"
    Private Const VendorTypeCodeMappingName As String = "VendorTypeCode"
    Private Const VendorTypeWidth As Integer = 225


#End Region


#Region "Private Methods"

    ''' <summary>
    '''    Display data in datagrid
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub DisplayData()

        Dim strStoreTypes As String
        Dim objTranslator As DRALENIA.BPDS.DataAccess.Translator = New DRALENIA.BPDS.DataAccess.Translator
        Dim oVendorTypeDictionary As WIC.LocalCache.DictionaryListItems = New WIC.LocalCache.DictionaryListItems
        Dim oDictionaryVendorTypes As WIC.LocalCache.DictionaryListItems = New WIC.LocalCache.DictionaryListItems
        Dim oFilters As DRALENIA.BPDS.DataAccess.Filters
        Dim oDictionaryVendorType As WIC.Vendor.StoreType
        Dim oDictionary As WIC.LocalCache.Dictionary = New WIC.LocalCache.Dictionary()

        ' Loaded once before the loop and searched for every store type, rather than fetched per
        ' item.
        oVendorTypeDictionary = WIC.LocalCache.Dictionary.GetList(WIC.LocalCache.Dictionary.DictionaryCategoryEnum.VendorTypeCode, False, False)

        Try
            'Retrieves store type.
            strStoreTypes = WIC.ServiceAgents.ServiceInstance.VendorServices().GetStoreTypes

            ' Replaces the collection with a fresh one, so the grid shows only what the service
            ' returns on this call.
            mStoreTypes = New WIC.Vendor.StoreTypes
            'convert to store types object
            objTranslator.fromXML(strStoreTypes, mStoreTypes)

            For Each oDictionaryVendorType In mStoreTypes

                ' A new Filters object per item keeps the previous item's code out of this search.
                oFilters = New DRALENIA.BPDS.DataAccess.Filters
                'set the filter domain
                oFilters.Add(
                             New DRALENIA.BPDS.DataAccess.Filter _
                             ("ExternalId", DRALENIA.BPDS.DataAccess.OperatorType.Equal, oDictionaryVendorType.VendorTypeCode), _
                              DRALENIA.BPDS.DataAccess.ComparerType.DisjunctiveFilters)


                ' Matches the store type's code against the dictionary ExternalId. For example,
                ' code "A1" with a dictionary entry whose ExternalId is "A1" and Description is
                ' "Alpha" yields that entry.
                oDictionaryVendorTypes = oVendorTypeDictionary.Search(oFilters)

                ' Continuing the example, VendorTypeCode becomes "Alpha" for display. When nothing
                ' matches, the raw code stays as it was.
                If oDictionaryVendorTypes.Count > 0 Then
                    oDictionaryVendorType.VendorTypeCode = oDictionaryVendorTypes(0).Description
                End If

            Next
            ' A new BindingContext lets the grid start its position afresh on the newly built
            ' collection.
            dgStoreTypes.BindingContext = New BindingContext()
            dgStoreTypes.DataSource = mStoreTypes
            dgStoreTypes.Refresh()
            ' Highlights the first row so the edit and delete buttons have a current row.
            dgStoreTypes.Select(0)

        Catch ex As Exception
            ' Rethrown so the calling handler reports it through HandleException.
            Throw (ex)
        End Try
    End Sub

    ''' <summary>
    '''   Perform any initialization for this form.
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub Initialize()

        Me.Text = FormTitle
        Me.Icon = mResourceManager.GetIcon(4127D)
        ' The table style has to be added before DisplayData binds the data so the columns take
        ' their headings and widths.
        SetDataGridTableStyle()
        DisplayData()
    End Sub

    ''' <summary>
    '''   Initialize the table style of the data grid.
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub SetDataGridTableStyle()

        Dim tableStyle As DataGridTableStyle = New DataGridTableStyle

        tableStyle.MappingName = TableName
        tableStyle.RowHeadersVisible = True
        tableStyle.ReadOnly = True
        ' This later assignment wins, so row headers end up hidden.
        tableStyle.RowHeadersVisible = False

        GuiUtils.AddColumnToTableStyle _
                                        (tableStyle, StoreTypeIdMappingName, _
                                         StoreTypeIdColumnHeading, StoreTypeIdWidth, _
                                         "", HorizontalAlignment.Left, False)

        GuiUtils.AddColumnToTableStyle _
                                        (tableStyle, DescriptionMappingName, _
                                          DescriptionColumnHeading, DescriptionWidth, _
                                         "", HorizontalAlignment.Left, False)

        GuiUtils.AddColumnToTableStyle _
                                        (tableStyle, VendorTypeCodeMappingName, _
                                          VendorTypeCodeColumnHeading, VendorTypeWidth, _
                                          "", HorizontalAlignment.Left, False)

        tableStyle.AllowSorting = True
        tableStyle.ReadOnly = True
        ' Sorting is allowed, but the style is read-only, so edits go through the update dialog
        ' only.
        dgStoreTypes.TableStyles.Add(tableStyle)
        dgStoreTypes.AllowNavigation = False

    End Sub


#End Region

#Region "Event Handlers - Form Management"

    Private Sub frmManageStoreTypes_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Cursor = Cursors.WaitCursor

        ' Set Help File Location and Enable Form Level Help
        HelpProvider1.HelpNamespace = System.AppDomain.CurrentDomain.BaseDirectory() & "..\help\RefUtil.chm"
        HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.TopicId)
        ' With TopicId navigation, this keyword selects the topic for this form.
        HelpProvider1.SetHelpKeyword(Me, "401200")

        Try
            ' Any failure while loading is shown to the user, and the Finally block still restores
            ' the cursor.
            Initialize()
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub

#End Region

#Region "Event Handlers - Button Clicks"


#Region " Add Button "

    Private Sub btnAddStoreType_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddStoreType.Click


        Me.Cursor = Cursors.WaitCursor

        Try
            ' Using disposes the dialog whether or not the user confirms.
            Using form As frmUpdateStoreType = New frmUpdateStoreType
                form.FormMode = WIC.Windows.Common.FormModeTypeEnum.Add
                If form.ShowDialog = DialogResult.OK Then
                    ' Appends the dialog's store type, then DisplayData rebuilds the list from the
                    ' service.
                    mStoreTypes.Add(form.SelectedStoreType)
                    DisplayData()
                    dgStoreTypes.Select(0)
                End If
            End Using

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try


    End Sub

#End Region

#Region " Edit Button "

    Private Sub btnEditStoreType_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEditStoreType.Click


        Me.Cursor = Cursors.WaitCursor

        Dim oLocalReferenceData As WIC.LocalCache.LocalReferenceData = New WIC.LocalCache.LocalReferenceData
        Dim oVendorTypeDictionary As WIC.LocalCache.DictionaryListItems = New WIC.LocalCache.DictionaryListItems
        Dim oFilters As DRALENIA.BPDS.DataAccess.Filters = New DRALENIA.BPDS.DataAccess.Filters
        Dim oStoreType As WIC.Vendor.StoreType = New WIC.Vendor.StoreType


        Try


            ' Get the currently selected row index from the DataGrid control, get 
            ' the selected item from the collection, and pass this to the details form.


            If dgStoreTypes.VisibleRowCount > 0 Then
                oVendorTypeDictionary = WIC.LocalCache.Dictionary.GetList(WIC.LocalCache.Dictionary.DictionaryCategoryEnum.VendorTypeCode, False, False)
                Dim oStoreType_OLD As WIC.Vendor.StoreType = mStoreTypes.Item(dgStoreTypes.CurrentCell.RowNumber)
                ' The dialog edits a copy, so cancelling leaves the listed item unchanged.
                oStoreType = CType(oStoreType_OLD.Copy, WIC.Vendor.StoreType)
                ' set filters
                oFilters.Add(New DRALENIA.BPDS.DataAccess.Filter _
                             ("Description", DRALENIA.BPDS.DataAccess.OperatorType.Equal, oStoreType.VendorTypeCode), _
                              DRALENIA.BPDS.DataAccess.ComparerType.DisjunctiveFilters)
                oVendorTypeDictionary = oVendorTypeDictionary.Search(oFilters)
                ' If no Description matches, the dialog receives the displayed text as the code.
                If oVendorTypeDictionary.Count > 0 Then
                    oStoreType.VendorTypeCode = oVendorTypeDictionary(0).ExternalID
                End If

                Dim form As frmUpdateStoreType = New frmUpdateStoreType
                form.FormMode = WIC.Windows.Common.FormModeTypeEnum.Modify
                form.SelectedStoreType = oStoreType
                If form.ShowDialog() = DialogResult.OK Then
                    oStoreType_OLD = CType(oStoreType.Copy, WIC.Vendor.StoreType)
                    ' Stores the dialog's result at the same row index before the list is
                    ' reloaded.
                    mStoreTypes.Item(dgStoreTypes.CurrentCell.RowNumber) = form.SelectedStoreType

                    'Refresh the form to reflect the changes.
                    Call DisplayData()
                End If

                'Dispose the form.
                form.Dispose()
            End If

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

#End Region

#Region " Delete Button "

    Private Sub btnDeleteStoreType_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeleteStoreType.Click

        Me.Cursor = Cursors.WaitCursor

        Dim strStoreType As String
        Dim objTranslator As DRALENIA.BPDS.DataAccess.Translator

        Try

            If dgStoreTypes.VisibleRowCount > 0 Then

                objTranslator = New DRALENIA.BPDS.DataAccess.Translator
                strStoreType = String.Empty

                ' DefaultButton2 makes No the default, so pressing Enter does not delete.
                If MsgBox(mResourceManager.GetString(10634D), _
                            MsgBoxStyle.Question Or MsgBoxStyle.YesNo Or MsgBoxStyle.DefaultButton2, Me.Text) = MsgBoxResult.Yes Then

                    'Serialize the StoreType object, then call the delete method to
                    'mark the StoreType as deleted in the database and retrieve
                    '   the list of StoreTypes again.
                    objTranslator.toXML(mStoreTypes.Item(dgStoreTypes.CurrentCell.RowNumber), strStoreType)

                    strStoreType = WIC.ServiceAgents.ServiceInstance.VendorServices().DeleteStoreType(strStoreType)

                    ' An empty reply means the delete succeeded. Any other reply leaves the item
                    ' in place and shows a warning.
                    If strStoreType = "" Then
                        'Remove the current item from the StoreTypes collection
                        mStoreTypes.RemoveAt(dgStoreTypes.CurrentCell.RowNumber)
                        'Refresh the form.
                        Call DisplayData()
                        ' Reselects the first row, because the removed row's index may now be past
                        ' the end.
                        dgStoreTypes.Select(0)
                    Else
                        MsgBox(mResourceManager.GetString(10635D), MsgBoxStyle.Exclamation, Me.Text)
                    End If

                End If
            End If

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

#End Region

#End Region


End Class
