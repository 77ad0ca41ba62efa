' Shows food instrument types in a tree view, 50 types per page, each with its WIC statuses and
' the food distribution items it contains. The full list of types with their statuses comes from
' local reference data on load, or from the search dialog, and is held in
' mFoodInstrumentTypeWicStatuses. LoadTree sends the current page's type names to the vendor
' service, turns the returned XML into mFoodInstrumentTypeFoodItems and rebuilds the tree from it,
' using local status and distribution item lookups for display text. The paging, search and clear
' buttons change the list or mCurrentPage and then call LoadTree again. The Edit button reads the
' selected node's text to choose which items it passes to the edit dialog.
Imports WIC.Common.HelpIntegration
Imports WIC.Shared.Security.ApplicationManager
Imports System.IO
Imports System.Configuration
Imports System.Text
Imports WIC.FoodInstruments.Mapping
Imports WIC.FoodInstruments
Imports WIC.LocalCache
Imports WIC.LocalCache.LocalReferenceData
Imports WIC.Common
Imports WIC.Common.ResourceHelper
Imports WIC.Common.Mapping
Imports WIC.ServiceAgents
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.Windows.Forms
Imports WIC.Security
Imports WIC.Shared.Security

Public Class frmFoodInstrumentTypes

#Region "Constants"
    Const Title As String = "Manage Food Instrument Types"
    ''' <summary>
    ''' Page size; the search array in LoadTree is written out with exactly this many slots, so the
    ''' two must change together.
    ''' </summary>
    Const PageCount As Integer = 50
    Const TreeNodeTitle As String = "Food Instrument Types"
#End Region

#Region "Class Variables"
    Private mBrokenRules As Rules = New Rules()
    Private mResourceManager As ResourceManager
    Private mFoodInstrumentTypeFoodItems As FoodInstrumentTypeFoodItems
    Private mLocalReferenceData As New LocalReferenceData
    ''' <summary>
    ''' Nothing in this class reads or writes this field after it is set here.
    ''' </summary>
    Private mCurrentStart As Integer = 0
    ''' <summary>
    ''' One-based page number, used by LoadTree to pick the slice of mFoodInstrumentTypeWicStatuses.
    ''' </summary>
    Private mCurrentPage As Integer = 1
    ''' <summary>
    ''' The full set of types being paged; it must be loaded before LoadTree runs, because LoadTree
    ''' reads its Count.
    ''' </summary>
    Private mFoodInstrumentTypeWicStatuses As FoodInstrumentTypeWicStatuses
#End Region

#Region " Constructors/Destructors "
    Sub New()

        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub
    ''' <summary>
    ''' Child dialogs of this form are built the same way and receive Me.Icon; a Nothing icon leaves
    ''' the designer default in place.
    ''' </summary>
    Sub New(ByVal icon As System.Drawing.Icon)
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        If Not icon Is Nothing Then Me.Icon = icon
    End Sub
#End Region

    '-----------------------------------------------------------------------------------------------
    'Method:   MapUrl
    '-----------------------------------------------------------------------------------------------
    Private Function MapURL(ByVal Url As String) As String
        ' Keeps only the last segment of Url and joins it to the configured services base, so
        ' "a/b/Svc.asmx" becomes the setting followed by "Svc.asmx".
        Return Path.Combine(ConfigurationManager.AppSettings("Wic.ServicesURL"), Path.GetFileName(Url))
    End Function

    ''' <summary>
    ''' Rebuilds the tree for the current page only: one root node, one child per instrument type
    ''' labelled with its status descriptions, and one grandchild per distinct distribution item
    ''' under it.
    ''' </summary>
    Private Sub LoadTree()

        Dim CurrentInstrumentType As String = ""
        Dim CurrentStatus As String
        Dim Filters As Filters
        Dim FoodDistributionItems As FooddistributionItems = New FooddistributionItems()
        Dim FoodDistributionItem As FoodDistributionItem = New FoodDistributionItem()
        Dim CurrentItemId As Integer
        Dim TextBuilder As StringBuilder
        Dim TreeNode As TreeNode
        Dim FoodInstrumentTypeFoodItems As FoodInstrumentTypeFoodItems = New FoodInstrumentTypeFoodItems()
        Dim CurrentNode As TreeNode
        Dim Ndx As Integer
        Dim FoodInstrumentTypeFoodItem As FoodInstrumentTypeFoodItem
        Dim FoodInstrumentTypeFoodItem2 As FoodInstrumentTypeFoodItem
        Dim FoodInstrumentTypeFoodItems2 As FoodInstrumentTypeFoodItems
        Dim FoodInstrumentTypes() As String
        Dim StopPoint As Integer
        Dim FoodInstrumentTypeFoodItemsXML As String
        Dim TranslatorService As Translator
        Dim WicStatus As WicStatus
        Dim WicStatuses As WicStatuses = New WicStatuses()
        Dim SearchInstrumentType As String
        Dim Item As Integer
        Dim Counter As Integer
        Filters = New Filters()
        WicStatus = New WicStatus()
        TranslatorService = New Translator()


        Try
            tvFoodInstrumentTypes.Nodes.Clear()
            TreeNode = New TreeNode(TreeNodeTitle)
            tvFoodInstrumentTypes.Nodes.Add(TreeNode)

            '--------------------------------------------------------------
            'Load the WicStatusesArray with lookup data
            '--------------------------------------------------------------
            mLocalReferenceData.GetData(TableEnum.WicStatus, WicStatusMapping.GetMappings, WicStatuses, Nothing, False)

            '--------------------------------------------------------------
            'Load the FoodDistributionItemsArray with lookup data
            '--------------------------------------------------------------
            mLocalReferenceData.GetData(TableEnum.FoodDistributionItem, FoodDistributionItemMapping.GetMappings, FoodDistributionItems, Nothing, False)

            '------------------------------------------------
            'Set the Next button to enabled/disabled depending on whether or not we are
            'on the last page
            '------------------------------------------------
            If mCurrentPage * PageCount >= mFoodInstrumentTypeWicStatuses.Count Then
                btnNext.Enabled = False
            Else
                btnNext.Enabled = True
            End If

            '------------------------------------------------
            'Set the Previous button to enabled/disabled depending on whether or not we are
            'on the first page
            '------------------------------------------------
            If mCurrentPage = 1 Then
                btnPrevious.Enabled = False
            Else
                btnPrevious.Enabled = True
            End If

            '------------------------------------------------
            'Populate the search array
            '------------------------------------------------
            Dim tempVar() As String = {"", "", "", "", "", "", "", "", "", "", _
                                       "", "", "", "", "", "", "", "", "", "", _
                                       "", "", "", "", "", "", "", "", "", "", _
                                       "", "", "", "", "", "", "", "", "", "", _
                                       "", "", "", "", "", "", "", "", "", ""}
            FoodInstrumentTypes = tempVar
            ' Copies this page's slice of type names into the fixed array. Slots past the end of a
            ' short last page keep their initial value, and these are sent to the service too.
            If mFoodInstrumentTypeWicStatuses.Count > PageCount Then
                ' For page 3 of 120 types, 149 >= 120, so StopPoint is 119 and items 100 to 119
                ' fill slots 0 to 19.
                If mCurrentPage * PageCount - 1 >= mFoodInstrumentTypeWicStatuses.Count Then
                    StopPoint = mFoodInstrumentTypeWicStatuses.Count - 1
                Else
                    StopPoint = mCurrentPage * PageCount - 1
                End If

                Counter = 0
                For Item = (mCurrentPage - 1) * PageCount To StopPoint
                    FoodInstrumentTypes(Counter) = mFoodInstrumentTypeWicStatuses(Item).FoodInstrumentType
                    Counter = Counter + 1
                Next

            Else
                ' A list of 50 types or fewer fits on one page. Next is then disabled, so
                ' mCurrentPage stays 1 and needs no offset here.
                For Ndx = 0 To mFoodInstrumentTypeWicStatuses.Count - 1
                    FoodInstrumentTypes(Ndx) = mFoodInstrumentTypeWicStatuses(Ndx).FoodInstrumentType
                Next
            End If

            ' Fetches the food items for every type on the page in one service call. The result
            ' comes back as XML and is parsed into the form-level collection, which btnEdit_Click
            ' later searches.
            FoodInstrumentTypeFoodItemsXML = WIC.ServiceAgents.ServiceInstance.VendorServices.GetFoodInstrumentTypeFoodItemsSet(FoodInstrumentTypes)

            mFoodInstrumentTypeFoodItems = New FoodInstrumentTypeFoodItems()
            TranslatorService.fromXML(FoodInstrumentTypeFoodItemsXML, mFoodInstrumentTypeFoodItems)

            ' Regroups the service results into page order, so each type's items sit next to each
            ' other. The loop below depends on that grouping when it skips rows of a type it has
            ' already drawn.
            For Each SearchInstrumentType In FoodInstrumentTypes
                Filters = New Filters()
                Filters.Add(New Filter("FoodinstrumenType", OperatorType.Equal, SearchInstrumentType), ComparerType.And)
                For Each FoodInstrumentTypeFoodItem In mFoodInstrumentTypeFoodItems.Search(Filters)
                    FoodInstrumentTypeFoodItems.Add(FoodInstrumentTypeFoodItem)
                Next
            Next

            For Each FoodInstrumentTypeFoodItem In FoodInstrumentTypeFoodItems

                ' Each type is drawn once, on its first row. Its later rows are handled through
                ' the per-type search below.
                If CurrentInstrumentType = FoodInstrumentTypeFoodItem.FoodinstrumenType Then Continue For

                CurrentItemId = 0
                CurrentStatus = String.Empty
                Filters = New Filters()
                Filters.Add(New Filter("FoodinstrumenType", OperatorType.Equal, FoodInstrumentTypeFoodItem.FoodinstrumenType), ComparerType.And)

                ' Holds every row of this type across all its statuses and distribution items. It
                ' drives both the node label and the item children.
                FoodInstrumentTypeFoodItems2 = CType(FoodInstrumentTypeFoodItems.Search(Filters), FoodInstrumentTypeFoodItems)

                ' Sorting by status makes equal statuses adjacent, so each description is added
                ' only once. Rows with statuses A, A, B give "T (descA, descB)". The closing
                ' parenthesis is added on the last row whether or not its status changed.
                If FoodInstrumentTypeFoodItems2.Count > 1 Then

                    FoodInstrumentTypeFoodItems2.Sort("WICStatus", SortDirection.Ascending)
                    TextBuilder = New StringBuilder

                    For Ndx = 0 To FoodInstrumentTypeFoodItems2.Count - 1
                        If CurrentStatus <> FoodInstrumentTypeFoodItems2.Item(Ndx).WICStatus Then
                            Filters = New Filters()
                            Filters.Add(New Filter("WicStatusCode", OperatorType.Equal, FoodInstrumentTypeFoodItems2.Item(Ndx).WICStatus), ComparerType.And)
                            ' Expects the status code to exist in the WicStatus lookup; an empty
                            ' result makes the index access throw, and that reaches the Catch
                            ' below.
                            WicStatus = CType(WicStatuses.Search(Filters)(0), WicStatus)

                            If Ndx = 0 Then
                                TextBuilder.Append(FoodInstrumentTypeFoodItem.FoodinstrumenType)
                                TextBuilder.Append(" (")
                            Else
                                TextBuilder.Append(", ")
                            End If

                            TextBuilder.Append(WicStatus.Description)
                            CurrentStatus = FoodInstrumentTypeFoodItems2.Item(Ndx).WICStatus
                        End If
                        If Ndx = FoodInstrumentTypeFoodItems2.Count - 1 Then
                            TextBuilder.Append(")")
                        End If
                    Next
                Else
                    Filters = New Filters()
                    Filters.Add(New Filter("WicStatusCode", OperatorType.Equal, FoodInstrumentTypeFoodItem.WICStatus), ComparerType.And)
                    WicStatus = CType(WicStatuses.Search(Filters)(0), WicStatus)
                    TextBuilder = New StringBuilder
                    TextBuilder.Append(FoodInstrumentTypeFoodItem.FoodinstrumenType)
                    TextBuilder.Append(" (")
                    TextBuilder.Append(WicStatus.Description)
                    TextBuilder.Append(")")
                End If

                CurrentNode = New TreeNode(TextBuilder.ToString)
                ' AfterSelect checks this tag to enable Edit, so only type nodes can be edited.
                CurrentNode.Tag = "FoodInstrumentType"
                TreeNode.Nodes.Add(CurrentNode)

                ' Sorting by item id puts repeated ids side by side, so CurrentItemId can collapse
                ' them into one child node.
                FoodInstrumentTypeFoodItems2.Sort("DistributionItemId", SortDirection.Ascending)

                For Each FoodInstrumentTypeFoodItem2 In FoodInstrumentTypeFoodItems2
                    If CurrentItemId <> FoodInstrumentTypeFoodItem2.DistributionItemId Then
                        TextBuilder = New StringBuilder
                        Filters = New Filters()
                        Filters.Add(New Filter("DistributionItemId", OperatorType.Equal, FoodInstrumentTypeFoodItem2.DistributionItemId), ComparerType.And)
                        ' Items with no matching distribution lookup get no node. CurrentItemId
                        ' still moves on, so their duplicates are skipped as well.
                        If FoodDistributionItems.Search(Filters).Count > 0 Then
                            FoodDistributionItem = CType(FoodDistributionItems.Search(Filters)(0), FoodDistributionItem)
                            TextBuilder.Append(FoodInstrumentTypeFoodItem2.Quantity.ToString)
                            TextBuilder.Append(" - ")
                            TextBuilder.Append(FoodDistributionItem.Description)
                            TextBuilder.Append(" :")
                            TextBuilder.Append(FoodDistributionItem.DistributionItemId)
                            ' Child text is "quantity - description :id", for example "2 - Milk
                            ' :15".
                            CurrentNode.Nodes.Add(TextBuilder.ToString)
                        End If
                        CurrentItemId = CInt(FoodInstrumentTypeFoodItem2.DistributionItemId)
                    End If
                Next
                CurrentInstrumentType = FoodInstrumentTypeFoodItem.FoodinstrumenType
            Next

            Me.tvFoodInstrumentTypes.Nodes(0).Expand()

        Catch ex As Exception
            ' Rethrows to the caller. Every caller in this form passes the exception to
            ' HandleException.
            Throw ex
        Finally
            TreeNode = Nothing
            FoodDistributionItems = Nothing
            FoodDistributionItem = Nothing
            FoodInstrumentTypeFoodItems = Nothing
            CurrentNode = Nothing
            WicStatus = Nothing
            WicStatuses = Nothing
            TranslatorService = Nothing
        End Try

    End Sub


    ''' <summary>
    ''' Orders the types numerically only when every type name passes IsNumeric. A single
    ''' non-numeric name leaves the whole list in its loaded order, because the comparer converts
    ''' both values with CInt and would fail on text.
    ''' </summary>
    Private Sub SortFoodInstrumentTypeWicStatuses()
        Dim IsANumber As Boolean = True

        For Each FoodInstrumentTypeWicStatus As FoodInstrumentTypeWicStatus In mFoodInstrumentTypeWicStatuses
            If Not IsNumeric(FoodInstrumentTypeWicStatus.FoodInstrumentType) Then IsANumber = False
        Next

        If IsANumber Then
            Dim Sorter As FoodInstrumentTypeWICStatusesSorting = New FoodInstrumentTypeWICStatusesSorting
            mFoodInstrumentTypeWicStatuses.Sort(Sorter)
        End If
    End Sub

    ''' <summary>
    ''' Sets up help, loads the full type list, sorts it and draws page 1. The list must be loaded
    ''' before LoadTree, which reads it without a null check.
    ''' </summary>
    Private Sub frmFoodInstrumentTypes_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim TranslatorService As Translator

        Cursor = Cursors.WaitCursor

        ' The help file path is taken relative to the application base directory.
        HelpProvider1.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory & GetHelpPath(MainExecutableEnum.WIC, MainExecutableModeEnum.Workstation)
        HelpProvider1.SetHelpNavigator(Me, HelpNavigator.TopicId)
        HelpProvider1.SetHelpKeyword(Me, "12300")
        TranslatorService = New Translator

        Try
            Me.Text = Title

            mFoodInstrumentTypeWicStatuses = New FoodInstrumentTypeWicStatuses
            mLocalReferenceData.GetData(TableEnum.FoodInstrumentTypeWicStatus, FoodInstrumentTypeWicStatusMapping.GetMappings, mFoodInstrumentTypeWicStatuses, Nothing, False)

            SortFoodInstrumentTypeWicStatuses()

            LoadTree()
        Catch ex As Exception
            HandleException(ex, Title)
        Finally
            TranslatorService = Nothing
            Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub btnNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNext.Click
        Cursor = Cursors.WaitCursor

        Try
            btnEdit.Enabled = False
            ' Edit is turned off because LoadTree rebuilds the tree and the old selection
            ' disappears. btnPrevious_Click does the same for the same reason.
            mCurrentPage = mCurrentPage + 1
            LoadTree()
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try

        Cursor = Cursors.Default
    End Sub

    Private Sub btnPrevious_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrevious.Click
        Cursor = Cursors.WaitCursor

        Try
            mCurrentPage = mCurrentPage - 1
            btnEdit.Enabled = False
            LoadTree()
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try

        Cursor = Cursors.Default
    End Sub

    Private Sub tvFoodInstrumentTypes_AfterSelect(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles tvFoodInstrumentTypes.AfterSelect
        Cursor = Cursors.WaitCursor

        Try
            With Me.tvFoodInstrumentTypes.SelectedNode
                ' A node's Tag is Nothing unless LoadTree set it, so CStr gives an empty string
                ' and falls through to Case Else for the root and item nodes.
                Select Case CStr(.Tag)
                    Case "FoodInstrumentType"
                        btnEdit.Enabled = True
                    Case Else
                        btnEdit.Enabled = False
                End Select
            End With
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
        Cursor = Cursors.Default
    End Sub

    Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        Cursor = Cursors.WaitCursor

        Dim ChildrenVariables As frmSearchForFoodInstrument = New frmSearchForFoodInstrument(Me.Icon)

        Try
            '------------------------------------------------------
            'Show the screen 
            '------------------------------------------------------
            If ChildrenVariables.ShowDialog = DialogResult.OK Then
                mFoodInstrumentTypeWicStatuses = ChildrenVariables.FoodInstrumentTypeWicStatuses
                SortFoodInstrumentTypeWicStatuses()
                mCurrentPage = 1
                LoadTree()
                btnClear.Enabled = True
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            ChildrenVariables.Dispose()
            Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Reverses a search by reloading the full list from local reference data, returning to page 1
    ''' and turning Clear off again.
    ''' </summary>
    Private Sub btnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear.Click
        Cursor = Cursors.WaitCursor
        Try
            mFoodInstrumentTypeWicStatuses = New FoodInstrumentTypeWicStatuses
            mLocalReferenceData.GetData(TableEnum.FoodInstrumentTypeWicStatus, FoodInstrumentTypeWicStatusMapping.GetMappings, mFoodInstrumentTypeWicStatuses, Nothing, False)

            SortFoodInstrumentTypeWicStatuses()

            mCurrentPage = 1
            LoadTree()
            btnClear.Enabled = False
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub btnEdit_Click(sender As System.Object, e As System.EventArgs) Handles btnEdit.Click
        Dim FoodInstrumentTypeString As String
        Dim StatusString As String

        ' Without the editor permission no dialog is built and only a message is shown.
        If ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Editor, FeatureTypeEnum.MaintainFoodInstrumentTypesEditor) Then
            Cursor = Cursors.WaitCursor
            Dim ChildrenVariables As frmFoodInstrumentEdit = New frmFoodInstrumentEdit(Me.Icon)

            Dim Filters As Filters = New Filters
            Dim Text As String
            Dim SelectedNode As TreeNode

            Try

                '------------------------------------------------------
                'Determine which, if any node is selected
                '------------------------------------------------------
                SelectedNode = tvFoodInstrumentTypes.SelectedNode
                Text = SelectedNode.Text
                'Name should look something like "06912 (Child)"
                'Parse out , at first paren, and trim, 06912
                FoodInstrumentTypeString = Text.Substring(0, Text.IndexOf("(") - 1).Trim
                'Parse out the first character after the first paren
                StatusString = Text.Substring(CInt(Text.IndexOf("(")) + 1, 1).Trim

                Filters.Add(New Filter("FoodinstrumenType", OperatorType.Equal, FoodInstrumentTypeString), ComparerType.And)
                Filters.Add(New Filter("WICStatus", OperatorType.Equal, StatusString), ComparerType.And)

                ' Searches the form-level results from the service, not the regrouped local copy,
                ' for rows of this type and status. The tree is not reloaded after the dialog
                ' closes.
                ChildrenVariables.FoodInstrumentTypeFoodItems = CType(mFoodInstrumentTypeFoodItems.Search(Filters), FoodInstrumentTypeFoodItems)
                ChildrenVariables.FoodInstrumentTypeId = FoodInstrumentTypeString
                ChildrenVariables.ShowDialog()
            Catch ex As Exception
                HandleException(ex, Me.Text)
            Finally
                ChildrenVariables.Dispose()
                SelectedNode = Nothing
                Cursor = Cursors.Default
            End Try
        Else
            MsgBox("You do not have sufficient permission to edit Food Instrument Types.  Please contact your supervisor.", MsgBoxStyle.Exclamation, "Edit FoodInstrument Types")
        End If
    End Sub

    Private Sub frmFoodInstrumentTypes_Closing(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        ' Releases the form's references when it closes.
        mFoodInstrumentTypeFoodItems = Nothing
        mLocalReferenceData = Nothing
        mFoodInstrumentTypeWicStatuses = Nothing
    End Sub

    ''' <summary>
    ''' Compares two list entries by their type names as integers. The entries are read late-bound,
    ''' so this works only on objects that have a FoodInstrumentType member.
    ''' </summary>
    Public Class FoodInstrumentTypeWICStatusesSorting : Implements IComparer

        Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements System.Collections.IComparer.Compare
            Dim ICI As CaseInsensitiveComparer = New CaseInsensitiveComparer

            ' CInt turns both names into numbers first, so "00123" and "123" compare as equal and
            ' "9" sorts before "10".
            Return ICI.Compare(CInt(x.FoodInstrumentType), CInt(y.FoodInstrumentType))
        End Function
    End Class
End Class
