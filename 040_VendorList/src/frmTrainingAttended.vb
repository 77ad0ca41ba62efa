' Windows form for recording which vendors attended a scheduled training. The user picks a
' training type and date, and a search asks the vendor service for the scheduled vendors,
' deserializes its XML into mTrainingScheduledItems and lists one row per item, with each row's
' Tag pointing at that item. On OK, each item is flagged attended or not from the row selection,
' and the whole collection is serialized and sent with the optional violation and the current
' user. A search must come first, because OK requires at least one selected row. Verification
' failures are thrown as FormVerificationException, caught in the event handlers and passed to
' HandleException.
Imports DRALENIA.BPDS.Windows
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess
Imports WIC.Windows.Common
Imports WIC.LocalCache
Imports WIC.Common
Imports WIC.Vendor
Imports WIC.ServiceAgents
Imports WIC.Shared.Security
Imports System.Configuration
Imports System.IO

Public Class frmTrainingAttended

#Region "Declarations"
    ''' <summary>
    ''' Reused by both verification methods; each clears it first so rules from an earlier click
    ''' never carry over.
    ''' </summary>
    Private mBrokenRules As DRALENIA.BPDS.Rules = New DRALENIA.BPDS.Rules
    Private mResourceManager As WIC.Common.ResourceManager = New WIC.Common.ResourceManager
    ''' <summary>
    ''' Replaced with a fresh instance on every search and filled by RefreshGrid;
    ''' SaveTrainingAttended serializes all of it, so unselected vendors are sent too, with
    ''' IsAttended False.
    ''' </summary>
    Private mTrainingScheduledItems As TrainingScheduledItems = New TrainingScheduledItems
    ''' <summary>
    ''' Starts at -1 so the first column click always takes the new-column branch; even column 0,
    ''' which the load sorts on, is set to ascending rather than toggled.
    ''' </summary>
    Private mSortColumn As Integer = -1

    Private Const FormTitle As String = "Training Attended"
    '   value '13' is "ENTER" key
    Private Const EnterKey As String = "13"
    ''' <summary>
    ''' Only violation types whose Category equals this value survive the filter in
    ''' LoadViolationTypes.
    ''' </summary>
    Private Const ViolationType As String = "State"

    'The following constants used for list view
    Private Const EnrolledStatus As String = "3"
    Private Const AdminStatus As String = "4"
    Private Const DisqualifyStatus As String = "5"
    Private Const DeniedStatus As String = "6"
    Private Const ProbationStatus As String = "7"
    Private Const ApplicantStatus As String = "N"
    Private Const WaitingStatus As String = "Y"
#End Region

#Region "Private Methods"
    Private Sub LoadTrainingTypes()
        '****************************************************************************************
        '       Procedure:      LoadTrainingTypes
        '       DateCreated:    20Jan05
        '       Purpose:        Load the Training Types combo box
        '*****************************************************************************************
        Dim dli As New WIC.LocalCache.DictionaryListItems
        ' Starts from the cached dictionary list of training types, which is then narrowed and
        ' sorted before binding.
        dli = WIC.LocalCache.Dictionary.GetList(WIC.LocalCache.Dictionary.DictionaryCategoryEnum.TrainingType, False, False)

        Dim aFilter As New DRALENIA.BPDS.DataAccess.Filters
        aFilter.Add(New DRALENIA.BPDS.DataAccess.Filter("Active", DRALENIA.BPDS.DataAccess.OperatorType.Equal, "Y"), DRALENIA.BPDS.DataAccess.ComparerType.And)
        ' Search returns a new collection holding only items whose Active is "Y"; it is cast back
        ' so Sort and binding use the typed list.
        dli = CType(dli.Search(aFilter), DictionaryListItems)
        dli.Sort("Description", DRALENIA.BPDS.DataAccess.SortDirection.Ascending)

        ' A separate BindingContext gives this combo its own currency manager, so its selection is
        ' not tied to any other control bound to the same list.
        cboTypeOfTraining.BindingContext = New BindingContext
        With cboTypeOfTraining
            .DataSource = dli
            .ValueMember = "ExternalID"
            .DisplayMember = "Description"
        End With

        dli.Sort("Description", DRALENIA.BPDS.DataAccess.SortDirection.Ascending)
        ' Nothing is preselected, so Verify_OnSearch forces the user to choose a type before
        ' searching.
        cboTypeOfTraining.SelectedIndex = -1
        dli = Nothing
    End Sub

    Private Sub LoadViolationTypes()
        '****************************************************************************************
        '       Procedure:      LoadViolationTypes
        '       DateCreated:    20Jan05
        '       Purpose:        Load the Violation Types combo box
        '*****************************************************************************************
        Dim cLocalReferenceData As New WIC.LocalCache.LocalReferenceData
        Dim aViolationTypes As New WIC.Vendor.ViolationTypes
        Dim aViolationType As WIC.Vendor.ViolationType
        Dim cFilters As DRALENIA.BPDS.DataAccess.Filters

        ' Fills aViolationTypes from the locally cached ViolationTypes table through the mapping
        ' definitions.
        cLocalReferenceData.GetData(WIC.LocalCache.LocalReferenceData.TableEnum.ViolationTypes, WIC.Vendor.Mapping.ViolationTypeMapping.GetMappings, aViolationTypes, Nothing, False)
        '  Filter out State violations for the CD
        cFilters = New DRALENIA.BPDS.DataAccess.Filters
        ' Both filters are joined with And, so a type must have the State category and be active.
        cFilters.Add(New DRALENIA.BPDS.DataAccess.Filter("Category", DRALENIA.BPDS.DataAccess.OperatorType.Equal, ViolationType), DRALENIA.BPDS.DataAccess.ComparerType.And)
        cFilters.Add(New DRALENIA.BPDS.DataAccess.Filter("Active", DRALENIA.BPDS.DataAccess.OperatorType.Equal, "Y"), DRALENIA.BPDS.DataAccess.ComparerType.And)
        aViolationTypes = CType(aViolationTypes.Search(cFilters), WIC.Vendor.ViolationTypes)

        '   Add Blank to Violation Type for NonRequired comboBox
        aViolationType = New WIC.Vendor.ViolationType
        ' The blank entry is added after the search, so the filter cannot drop it; it gives the
        ' user a way back to no violation.
        aViolationType.ViolationTypeId = ""
        aViolationType.Description = ""
        aViolationTypes.Add(aViolationType)
        aViolationType = Nothing

        aViolationTypes.Sort("Description", DRALENIA.BPDS.DataAccess.SortDirection.Ascending)

        With cboViolationIfTrainingNotAttended
            .DataSource = aViolationTypes
            .DisplayMember = "Description"
            .ValueMember = "ViolationTypeId"
            ' Starts with no selection; SaveTrainingAttended treats index -1 as no violation
            ' chosen.
            .SelectedIndex = -1
        End With
    End Sub
    Private Sub Verify_OnSearch()
        mBrokenRules.Clear()
        ClearHalo()
        ' Both required rules use the same resource text, so the date rule carries "<NODISPLAY>"
        ' whenever the type rule already carries that text. With both fields empty, the first rule
        ' has the message and the second has the placeholder; with only the date empty, the date
        ' rule gets the message.
        Dim message As String = "<NODISPLAY>"
        If cboTypeOfTraining.SelectedIndex = -1 Then
            mBrokenRules.Add(Rule.LevelTypeEnum.Required, mResourceManager.GetString(10241D), "", CType(cboTypeOfTraining.Tag, String))
        End If

        If uccTrainingDate.Value() Is DBNull.Value Then
            If mBrokenRules.Count > 0 Then
                If mBrokenRules(0).Message.Equals(mResourceManager.GetString(10241D)) = False Then
                    message = mResourceManager.GetString(10241D)
                End If
            Else
                message = mResourceManager.GetString(10241D)
            End If
            mBrokenRules.Add(Rule.LevelTypeEnum.Required, message, "", CType(uccTrainingDate.Tag, String))
        End If

        If mBrokenRules.Count > 0 Then
            ' Throwing stops btnSearch_Click before RefreshGrid, so no service call is made with
            ' an incomplete search.
            Throw New FormVerificationException(mBrokenRules)
        End If
    End Sub
    Friend Function MapURL(ByVal Url As String) As String
        ' Keeps only the file name of Url and appends it to the Wic.ServicesURL app setting. For
        ' example, "x/y/page.asmx" becomes that setting joined with "page.asmx". Path.Combine
        ' throws if the setting is missing.
        MapURL = Path.Combine(ConfigurationManager.AppSettings.Item("Wic.ServicesURL"), Path.GetFileName(Url))
    End Function

    Private Sub RefreshGrid()
        Dim myImageList As New ImageList

        ' The seven icons are added in a fixed order, because their positions are the image
        ' indexes assigned in the Select Case below.
        myImageList.Images.Add(mResourceManager.GetIcon(4110D))
        myImageList.Images.Add(mResourceManager.GetIcon(4111D))
        myImageList.Images.Add(mResourceManager.GetIcon(4112D))
        myImageList.Images.Add(mResourceManager.GetIcon(4113D))
        myImageList.Images.Add(mResourceManager.GetIcon(4114D))
        myImageList.Images.Add(mResourceManager.GetIcon(4115D))
        myImageList.Images.Add(mResourceManager.GetIcon(4116D))

        '   Use the datasource for the grid from the BO classes
        Dim trainingScheduledItemsXML As String

        ' The service receives the selected training type value and the date as entered text, and
        ' it returns the scheduled items as XML.
        trainingScheduledItemsXML = WIC.ServiceAgents.ServiceInstance.VendorServices.GetTrainingScheduledListItems(cboTypeOfTraining.SelectedValue, uccTrainingDate.Text)

        Dim trans As Translator = New Translator
        ' Fills mTrainingScheduledItems, which btnSearch_Click has just replaced, so results from
        ' earlier searches do not accumulate.
        trans.fromXML(trainingScheduledItemsXML, mTrainingScheduledItems)

        If mTrainingScheduledItems.Count = 0 Then
            MsgBox(mResourceManager.GetString(10641D), MsgBoxStyle.Exclamation, Me.Text)
            lvTraining.GridLines = False
            ' No rows are shown, so the new image list is never attached and is disposed here; the
            ' list view was already cleared by the caller.
            myImageList.Dispose()
        Else
            lvTraining.GridLines = True
            ' Orders the collection itself; the displayed order is still decided by the list
            ' view's own sorter.
            mTrainingScheduledItems.Sort("VendorName", DRALENIA.BPDS.DataAccess.SortDirection.Ascending)
            Dim lvi As ListViewItem
            Dim scheduledItem As TrainingScheduledItem
            'set to show all fields in LV, and allow selecting a row
            lvTraining.View = View.Details
            lvTraining.Items.Clear()
            For Each scheduledItem In mTrainingScheduledItems
                lvi = New ListViewItem(scheduledItem.VendorName)
                ' The row keeps a reference to its item, which SaveTrainingAttended updates in
                ' place before serializing the collection.
                lvi.Tag = scheduledItem
                lvi.SubItems.Add(scheduledItem.PhyicalAddress)
                lvi.UseItemStyleForSubItems = False
                '   add the corresponding image index for the Vendor's status
                Select Case scheduledItem.Status
                    Case EnrolledStatus
                        lvi.ImageIndex = 0
                    Case AdminStatus
                        lvi.ImageIndex = 1
                    Case DisqualifyStatus
                        lvi.ImageIndex = 2
                    Case DeniedStatus
                        lvi.ImageIndex = 3
                    Case ProbationStatus
                        lvi.ImageIndex = 4
                    Case ApplicantStatus
                        lvi.ImageIndex = 5
                    Case WaitingStatus
                        lvi.ImageIndex = 6
                End Select
                lvTraining.Items.Add(lvi)
            Next
            ' The new image list is attached before the old one is disposed, so the list view
            ' never refers to a disposed list, and repeated searches do not keep old icons alive.
            Dim oldImageList As ImageList = lvTraining.SmallImageList
            lvTraining.SmallImageList = myImageList
            If oldImageList IsNot Nothing Then oldImageList.Dispose()

            lvTraining.Refresh()
        End If
    End Sub
    Private Sub Verify_OnOKClick()
        '****************************************************************************************
        '       Procedure:      Verify_OnOKClick
        '       DateCreated:    5/25/2004 7:19:05 PM
        '       Purpose:        Verify save
        '*****************************************************************************************
        mBrokenRules.Clear()
        ClearHalo()

        ' Selection is the only input to attendance, so an empty selection would mark every listed
        ' vendor as absent.
        If lvTraining.SelectedItems.Count = 0 Then
            mBrokenRules.Add(Rule.LevelTypeEnum.Required, "At least one vendor must be selected.", "", CType(lvTraining.Tag, String))
        End If

        If mBrokenRules.Count > 0 Then
            Throw New FormVerificationException(mBrokenRules)
        End If
    End Sub

    Private Sub SaveTrainingAttended()
        Dim lvi As ListViewItem
        ' Every row is visited, not just the selected ones, so each item's IsAttended is set
        ' explicitly to True or False.
        For Each lvi In lvTraining.Items
            If lvi.Selected Then
                CType(lvi.Tag, TrainingScheduledItem).IsAttended = True
            Else
                CType(lvi.Tag, TrainingScheduledItem).IsAttended = False
            End If
        Next

        Dim trans As Translator = New Translator
        Dim trainingScheduledItemsXML As String = String.Empty
        ' Serializes the whole collection, including the flags just set through the row Tags.
        trans.toXML(mTrainingScheduledItems, trainingScheduledItemsXML)

        Dim activity As New WIC.Vendor.FollowupActivity
        Dim violationDesc As String
        Dim violationTypeId As String
        Dim authManager As AuthenticationManager = New AuthenticationManager

        If cboViolationIfTrainingNotAttended.SelectedIndex = -1 Then
            violationTypeId = ""
            violationDesc = ""
        Else
            violationTypeId = cboViolationIfTrainingNotAttended.SelectedValue
            violationDesc = cboViolationIfTrainingNotAttended.Text
        End If

        ' Passes the violation combo's SelectedValue, which is Nothing when nothing is selected
        ' and "" when the blank entry is chosen, with the combo texts, the training type value and
        ' the current user's id.
        Dim trainingAttendedXML As String = WIC.ServiceAgents.ServiceInstance.VendorServices.SaveTrainingAttended(trainingScheduledItemsXML, cboTypeOfTraining.Text, CType(cboViolationIfTrainingNotAttended.SelectedValue, String), cboViolationIfTrainingNotAttended.Text, cboTypeOfTraining.SelectedValue, authManager.CurrentUser.UserId)

        ' The reply is parsed into activity only when it holds non-blank text; an empty reply
        ' still counts as success.
        If Not trainingAttendedXML Is Nothing AndAlso Len(trainingAttendedXML.Trim) > 0 Then
            trans.fromXML(trainingAttendedXML, activity)
        End If

        '   Now return with an OK
        Me.DialogResult = DialogResult.OK
    End Sub

#End Region

#Region "Events"
    Private Sub frmTrainingAttended_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Cursor = Cursors.WaitCursor
        Dim formResourceManager As WIC.Common.ResourceManager = New WIC.Common.ResourceManager
        '-----------------------------------------------------------------------
        'help implementation
        HelpProvider1.HelpNamespace = System.AppDomain.CurrentDomain.BaseDirectory & HelpIntegration.GetHelpPath(HelpIntegration.MainExecutableEnum.FoodInstrument, HelpIntegration.MainExecutableModeEnum.Normal)
        HelpProvider1.SetHelpNavigator(Me, HelpNavigator.TopicId)
        HelpProvider1.SetHelpKeyword(Me, "39900")
        'end of help implementation
        '-----------------------------------------------------------------------
        Try
            Me.Text = FormTitle
            ' Defaults the search date to today, so only the training type has to be chosen before
            ' the first search.
            uccTrainingDate.Value() = Date.Today
            LoadTrainingTypes()
            LoadViolationTypes()

            'set to show all fields in LV, and allow selecting a row
            lvTraining.View = View.Details
            lvTraining.AllowColumnReorder = True
            lvTraining.FullRowSelect = True
            lvTraining.MultiSelect = True
            lvTraining.GridLines = False
            ' Ascending order with a comparer on column 0 sorts rows by vendor name until a column
            ' header is clicked.
            lvTraining.Sorting = System.Windows.Forms.SortOrder.Ascending
            lvTraining.Columns.Add("Vendor Name", 200, HorizontalAlignment.Left)
            lvTraining.Columns.Add("Physical Address", 376, HorizontalAlignment.Left)
            'Assign the ListView control to the comparer class
            lvTraining.ListViewItemSorter = New WIC.Windows.Common.ListViewItemComparer(0)

            'Initially sort the column in the ListView control
            lvTraining.Sort()
            lvTraining.Refresh()
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            'Re-initialize the Training Scheduled Item  
            mTrainingScheduledItems = New WIC.Vendor.TrainingScheduledItems
            lvTraining.Items.Clear()

            Verify_OnSearch()
            RefreshGrid()
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            ' A verification failure throws here, so SaveTrainingAttended runs only when at least
            ' one row is selected.
            Verify_OnOKClick()
            SaveTrainingAttended()
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub frmTrainingAttended_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        ' Pressing Enter runs the same verify-and-save path as the OK button.
        If Asc(e.KeyChar) = EnterKey Then
            btnOK_Click(sender, e)
        End If
    End Sub
    '**************************************************************************************
    'Purpose:           Callback for mouse click on listview column
    'Inputs:            sender, typically listview control
    '                   e - event data
    'Returns:           nothing
    'MaintenanceLog:    From MSDN
    '***************************************************************************************
    Private Sub lvTraining_ColumnClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles lvTraining.ColumnClick
        ' A second click on the same column flips the direction, while a click on another column
        ' records it and restarts at ascending. The comparer is then rebuilt with that column and
        ' direction.
        Try
            'Determine if clicked column is already the column that is being sorted
            If (e.Column = mSortColumn) Then
                'Reverse the current sort direction for this column.
                If (lvTraining.Sorting = System.Windows.Forms.SortOrder.Ascending) Then
                    lvTraining.Sorting = System.Windows.Forms.SortOrder.Descending
                Else
                    lvTraining.Sorting = System.Windows.Forms.SortOrder.Ascending
                End If
            Else
                'Set the column number that is to be sorted
                mSortColumn = e.Column
                'Set the sort order to ascending order
                lvTraining.Sorting = System.Windows.Forms.SortOrder.Ascending
            End If
            'Perform the sort
            lvTraining.Sort()
            'Assign the ListView control to the comparer class
            lvTraining.ListViewItemSorter = New WIC.Windows.Common.ListViewItemComparer(e.Column, _
               lvTraining.Sorting)
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub
#End Region

End Class
