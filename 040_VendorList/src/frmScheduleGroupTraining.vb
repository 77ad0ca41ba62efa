' Lets a user search vendors by vendor ID, ZIP, county, city, status, store type and peer group,
' pick some of the results, and schedule one training type on one date for all of them. Load fills
' the filter controls from local reference data and the dictionary. Search validates the filters
' and asks the vendor service for matching vendors, which are shown in a list view where each
' row's Tag holds its item. OK validates the training choice and selection, refuses vendors
' already scheduled for that type and date, and asks for extra details when the type value is 4.
' It then saves through the vendor service and can send letters and print a roster for the vendors
' the service returns. Validation failures are gathered in a shared rule list and thrown as one
' FormVerificationException, which the event handlers pass to HandleException.
Imports WIC.Common
Imports WIC.Windows.Common
Imports WIC.Vendor
Imports WIC.Windows.Vendor
Imports WIC.Security
Imports WIC.Reporting
Imports WIC.Windows.Reporting
Imports WIC.Utilities
Imports WIC.LocalCache
Imports WIC.Shared
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess
Imports WIC.ServiceAgents

Public Class frmScheduleGroupTraining
    Inherits DRALENIA.BPDS.Windows.Forms.Form

#Region " Constants "
    Private Const MaxNumericDigits As String = "999999999999"
    Private Const MaxCharacterDigits As String = "aaaaaaaaaaaa"
    Private Const FormTitle As String = "Schedule Training"

    ''' <summary>
    ''' Vendor status codes as search results carry them in their Status property; RefreshGrid
    ''' matches each row's code against these to choose its icon.
    ''' </summary>
    Private Const EnrolledStatus As String = "3"
    Private Const AdminStatus As String = "4"
    Private Const DisqualifyStatus As String = "5"
    Private Const DeniedStatus As String = "6"
    Private Const ProbationStatus As String = "7"
    Private Const ApplicantStatus As String = "1"
    Private Const WaitingStatus As String = "2"
    ''' <summary>
    ''' Character code of the Enter key, compared in the form's KeyPress handler so that Enter runs
    ''' the OK button's handler.
    ''' </summary>
    Private Const EnterKey As String = "13"
#End Region

#Region "Class Level Member Variables"

    Private mResourceManager As New ResourceManager
    ''' <summary>
    ''' Broken rules for the current validation pass. Each verify method and SaveVendorTraining
    ''' clears it first, adds its failures, and throws it inside a FormVerificationException.
    ''' </summary>
    Private mBrokenRules As New Rules

    ''' <summary>
    ''' Results of the last search, replaced on every RefreshGrid call.
    ''' </summary>
    Private mVendorTrainingListItems As New VendorTrainingListItems
    ''' <summary>
    ''' Bound as the data sources of the peer group and store type list boxes. RefreshGrid reads
    ''' them back by the list boxes' selected indices, so they must stay in the order they were
    ''' bound in.
    ''' </summary>
    Private mPeerGroups As New PeerGroups
    Private mStoreTypes As New StoreTypes

    Private mVendorIDMaxLength As Int16
    ''' <summary>
    ''' Profile of the signed-in user, loaded in the Load handler. Its first and last name form
    ''' mUserName, which is printed as the user parameter on the roster report.
    ''' </summary>
    Private mUserProfile As New UserProfile
    Private mUserName As String
    ''' <summary>
    ''' Column the list view was last sorted on. The value -1 means none yet, so the first header
    ''' click on any column sorts ascending.
    ''' </summary>
    Private mSortColumn As Int32 = -1

#End Region

#Region " Private Methods "
    ''' <summary>
    ''' Fills every filter control and then clears the selections. County is loaded before city
    ''' because LoadCity reads the county combo's selection to filter cities.
    ''' </summary>
    Private Sub LoadValues()
        LoadStoreType()
        LoadStatus()
        LoadCounty()
        LoadCity()
        LoadTrainingTypes()
        LoadPeerGroup()
        Reset()
    End Sub

    ''' <summary>
    ''' Loads store types from local reference data into mStoreTypes, sorts them by description and
    ''' binds the multi-select list with StoreTypeId as the value. A fresh BindingContext gives this
    ''' control its own currency position, separate from the other bound lists on the form.
    ''' </summary>
    Private Sub LoadStoreType()
        Dim StoreTypeData As LocalReferenceData
        StoreTypeData = New LocalReferenceData
        StoreTypeData.GetData(LocalReferenceData.TableEnum.StoreType, Mapping.StoreTypeMapping.GetMappings, mStoreTypes, Nothing, False)
        mStoreTypes.Sort("Description", SortDirection.Ascending)
        With Me.lstStoreType
            .BindingContext = New BindingContext
            .DataSource = mStoreTypes
            .ValueMember = "StoreTypeId"
            .DisplayMember = "Description"
        End With
        mStoreTypes.Sort("Description", SortDirection.Ascending)
        ' Starts with nothing selected, so a search without a store type choice sends an empty
        ' store type array.
        Me.lstStoreType.SelectedIndex = -1

        Me.lstStoreType.Refresh()
    End Sub

    ''' <summary>
    ''' Loads vendor statuses from the dictionary, adds a blank entry with an empty external ID,
    ''' sorts by description and binds the status combo. The blank entry lets the user choose no
    ''' status; RefreshGrid then sends an empty string for it.
    ''' </summary>
    Private Sub LoadStatus()

        Dim allEmptyItem As DictionaryListItem

        Dim listData As New DictionaryListItems
        listData = Dictionary.GetList(Dictionary.DictionaryCategoryEnum.VendorStatus, False, False)

        allEmptyItem = New DictionaryListItem
        allEmptyItem.ExternalID = ""
        allEmptyItem.Description = ""
        listData.Add(allEmptyItem)
        listData.Sort("Description", SortDirection.Ascending)

        With cboStatus
            .BindingContext = New BindingContext
            .DataSource = listData
            .ValueMember = "ExternalID"
            .DisplayMember = "Description"
            .SelectedIndex = -1
        End With
        listData.Sort("Description", SortDirection.Ascending)
        listData = Nothing

    End Sub

    ''' <summary>
    ''' Loads counties from local reference data, adds a blank county with an empty code, sorts by
    ''' name and binds the combo with CountyCode as the value. Exceptions are rethrown to the
    ''' caller, which during form load is the Load handler's HandleException.
    ''' </summary>
    Private Sub LoadCounty()
        Dim counties As New Counties
        Dim emptycounty As County
        Dim countyData As LocalReferenceData

        Try

            countyData = New LocalReferenceData
            countyData.GetData(LocalReferenceData.TableEnum.County, Mapping.CountyMapping.GetMappings, counties, Nothing, False)
            emptycounty = New County
            emptycounty.Name = ""
            emptycounty.CountyCode = ""
            counties.Insert(0, emptycounty)
            counties.Sort("Name", SortDirection.Ascending)

            With Me.cboCounty
                .BindingContext = New BindingContext
                .ValueMember = "CountyCode"
                .DisplayMember = "Name"
                .DataSource = counties
                .SelectedIndex = -1
            End With
        Catch ex As Exception
            Throw ex
        End Try

    End Sub

    ''' <summary>
    ''' Rebuilds the city combo for the current county. It loads all local municipalities, keeps
    ''' those whose CountyCode equals the selected county's code, and adds a blank city before
    ''' binding. It runs at load and from the county combo's change handler.
    ''' </summary>
    Private Sub LoadCity()
        Dim cities As New LocalMunicipalities
        Dim emptycity As LocalMunicipality
        Dim cityData As LocalReferenceData
        Dim filters As Filters

        Try
            ' City choice is enabled only when a county entry past index 0 is selected. With no
            ' county (-1) or the first entry, the combo stays disabled.
            If Me.cboCounty.SelectedIndex <= 0 Then
                Me.cboCity.Enabled = False
            Else
                Me.cboCity.Enabled = True
            End If
            ' Detaches the previous county's city list before the newly filtered list is bound.
            Me.cboCity.DataSource = Nothing
            cityData = New LocalReferenceData
            cityData.GetData(LocalReferenceData.TableEnum.LocalMunicipality, Mapping.LocalMunicipalityMapping.GetMappings, cities, Nothing, False)
            ' With no county selected, SelectedValue is Nothing and every municipality stays in
            ' the list. For example, a county with code 05 keeps only cities whose CountyCode is
            ' 05.
            If Not (Me.cboCounty.SelectedValue Is Nothing) Then
                filters = New Filters
                filters.Add(New Filter("CountyCode", OperatorType.Equal, CStr(Me.cboCounty.SelectedValue)), ComparerType.And)
                cities = CType(cities.Search(filters), LocalMunicipalities)
            End If

            emptycity = New LocalMunicipality
            emptycity.LocalMunicipalityId = ""
            emptycity.Name = ""

            cities.Insert(0, emptycity)
            cities.Sort("Name", SortDirection.Ascending)

            With Me.cboCity
                .BindingContext = New BindingContext
                .ValueMember = "LocalMunicipalityId"
                .DisplayMember = "Name"
                .DataSource = cities
                .SelectedIndex = -1
            End With
        Catch ex As Exception
            Throw ex
        End Try
    End Sub


    ''' <summary>
    ''' Loads training types from the dictionary and keeps only entries whose Active field is Y. No
    ''' blank entry is added, so an unchosen type shows as SelectedIndex -1, which Verify_OnOkClick
    ''' rejects. The ExternalID bound as the value is what SaveVendorTraining maps to an event type.
    ''' </summary>
    Private Sub LoadTrainingTypes()
        Dim trainingTypes As New DictionaryListItems
        trainingTypes = Dictionary.GetList(Dictionary.DictionaryCategoryEnum.TrainingType, False, False)
        Dim Filters As New Filters

        Filters.Add(New Filter("Active", OperatorType.Equal, "Y"), ComparerType.And)
        trainingTypes = CType(trainingTypes.Search(Filters), DictionaryListItems)

        trainingTypes.Sort("Description", SortDirection.Ascending)

        With cboTypeOfTraining
            .BindingContext = New BindingContext
            .DataSource = trainingTypes
            .ValueMember = "ExternalID"
            .DisplayMember = "Description"
        End With
        trainingTypes.Sort("Description", SortDirection.Ascending)

        Me.cboTypeOfTraining.SelectedIndex = -1
        trainingTypes = Nothing
    End Sub


    ''' <summary>
    ''' Loads peer groups from local reference data into mPeerGroups, sorted by description, and
    ''' binds the multi-select list with PeerGroupCode as the value. RefreshGrid later reads codes
    ''' from mPeerGroups by selected index.
    ''' </summary>
    Private Sub LoadPeerGroup()
        Dim LoveList1, loveList2 As LocalReferenceData

        Try

            LoveList1 = New LocalReferenceData
            loveList2 = New LocalReferenceData
            loveList2.GetData(LocalReferenceData.TableEnum.PeerGroup, Mapping.PeerGroupMapping.GetMappings, mPeerGroups, Nothing, False)

            mPeerGroups.Sort("Description", SortDirection.Ascending)
            With Me.lstPeerGroup
                .BindingContext = New BindingContext
                .DataSource = mPeerGroups
                .ValueMember = "PeerGroupCode"
                .DisplayMember = "Description"
                .SelectedIndex = -1
            End With

            Me.lstPeerGroup.Refresh()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub


    ''' <summary>
    ''' Clears the county, city, peer group, status and training type selections, sets the training
    ''' date to today and restores the title. The vendor ID, ZIP and store type selections are left
    ''' as they are.
    ''' </summary>
    Private Sub Reset()

        ' Changing the county index raises the county change handler, which reloads the city list.
        Me.cboCounty.SelectedIndex = -1
        Me.cboCity.SelectedIndex = -1
        Me.lstPeerGroup.SelectedIndex = -1
        Me.cboStatus.SelectedIndex = -1
        Me.cboTypeOfTraining.SelectedIndex = -1
        Me.uccTrainingDate.Value = Date.Today
        Me.Text = FormTitle

    End Sub


    ''' <summary>
    ''' Checks the search filters before RefreshGrid runs. A non-blank ZIP must trim to 5 characters
    ''' or to 9 or more, so length 4 or 7 fails while 5 or 9 passes. Only when the ZIP is blank must
    ''' at least one other filter be set: county, city, status, vendor ID, store type or peer group.
    ''' Training type and date are not search filters. Any failure is thrown and stops the search.
    ''' </summary>
    Private Sub Verify_OnSearchClick()

        mBrokenRules.Clear()
        ClearHalo()

        If Me.umeZIP.Text.Trim.Length > 0 Then
            If (Me.umeZIP.Text.Trim.Length < 5 Or (Me.umeZIP.Text.Trim.Length > 5 _
                And Me.umeZIP.Text.Trim.Length < 9)) Then

                ' The message's {control label} placeholder is filled with the ZIP label's text,
                ' and the ZIP control's Tag goes with the rule.
                mBrokenRules.Add(Rule.LevelTypeEnum.Halt, mResourceManager.GetString(10548D).Replace("{control label}", Me.lblZIP.Text), "", CStr(Me.umeZIP.Tag))

            End If

        ElseIf (Me.cboCounty.Text = "" And _
            Me.cboCity.Text = "" And _
            Me.cboStatus.Text = "" And _
            Me.umeVendorID.Text.Trim.Length = 0 And _
            Me.lstStoreType.SelectedIndices.Count = 0 And _
            Me.lstPeerGroup.SelectedIndices.Count = 0 And _
            Me.umeZIP.Text.Trim.Replace("-", "").Replace(".", "").Trim.Length = 0) _
        Then

            mBrokenRules.Add(Rule.LevelTypeEnum.Halt, mResourceManager.GetString(10241D), "", "")
        End If

        If mBrokenRules.Count > 0 Then
            Throw New FormVerificationException(mBrokenRules)
        End If

    End Sub

    ''' <summary>
    ''' Checks what saving needs: a training type chosen with non-empty text, a training date that
    ''' is not DBNull, and at least one selected vendor row. All failures are collected before one
    ''' FormVerificationException is thrown, so a single exception carries every problem.
    ''' </summary>
    Private Sub Verify_OnOkClick()

        mBrokenRules.Clear()
        ClearHalo()
        If Me.cboTypeOfTraining.SelectedIndex = -1 Or Me.cboTypeOfTraining.Text = "" Then
            mBrokenRules.Add(Rule.LevelTypeEnum.Halt, mResourceManager.GetString(10290D), "", CStr(Me.cboTypeOfTraining.Tag))

        End If

        If Me.uccTrainingDate.Value Is DBNull.Value Then
            mBrokenRules.Add(Rule.LevelTypeEnum.Halt, mResourceManager.GetString(10032D).Replace("{Control Label}", Me.lblTrainingDate.Text), "", CStr(Me.uccTrainingDate.Tag))
        End If

        If Me.lvTraining.SelectedItems.Count = 0 Then
            mBrokenRules.Add(Rule.LevelTypeEnum.Halt, mResourceManager.GetString(10291D), "", CStr(Me.lvTraining.Tag))
        End If


        If Not (Me.uccTrainingDate.Value Is DBNull.Value) Then

        End If
        If mBrokenRules.Count > 0 Then
            Throw New FormVerificationException(mBrokenRules)
        End If

    End Sub

    ''' <summary>
    ''' Runs the vendor training search with the current filters and refills the list view with the
    ''' results.
    ''' </summary>
    Private Sub RefreshGrid()

        Dim listItmes As System.Windows.Forms.ListViewItem
        Dim listItem As VendorTrainingListItem
        Dim images As ImageList
        Dim city As String, countyCode As String

        images = New ImageList
        '1-Applicant 2-Waitlist 3-Enrolled 4-Admin 5-Disqualify 6-Denied 7-Probation 
        images.Images.Add(mResourceManager.GetIcon(4110D))
        images.Images.Add(mResourceManager.GetIcon(4111D))
        images.Images.Add(mResourceManager.GetIcon(4112D))
        images.Images.Add(mResourceManager.GetIcon(4113D))
        images.Images.Add(mResourceManager.GetIcon(4114D))
        images.Images.Add(mResourceManager.GetIcon(4115D))
        images.Images.Add(mResourceManager.GetIcon(4116D))

        Dim translator As New Translator

        Dim storeTypes() As Integer = New Integer() {}
        Dim peerGroups() As Integer = New Integer() {}
        Dim storeTypeCount As Integer = 0
        Dim index As Integer = 0

        ' Selected indices are positions in mStoreTypes because that collection is the list's data
        ' source. For example, selecting the 1st and 3rd entries sends the StoreTypeIds of
        ' mStoreTypes(0) and mStoreTypes(2). With nothing selected, the array stays empty.
        If Me.lstStoreType.SelectedIndices.Count > 0 Then
            ReDim storeTypes(Me.lstStoreType.SelectedIndices.Count - 1)
            For Each index In Me.lstStoreType.SelectedIndices
                storeTypes(storeTypeCount) = Me.mStoreTypes(index).StoreTypeId
                storeTypeCount += 1
            Next ' index
        End If

        ' The same counter is reset here and reused to fill the peer group array from mPeerGroups.
        storeTypeCount = 0
        If Me.lstPeerGroup.SelectedIndices.Count > 0 Then
            ReDim peerGroups(Me.lstPeerGroup.SelectedIndices.Count - 1)
            For Each index In Me.lstPeerGroup.SelectedIndices
                peerGroups(storeTypeCount) = Me.mPeerGroups(index).PeerGroupCode
                storeTypeCount += 1
            Next ' index
        End If

        Dim reportXml As String
        Dim status As String
        ' Unselected combos are sent as empty strings. Status and county send their bound codes,
        ' but city sends the municipality's Name, not its ID.
        If Me.cboStatus.SelectedIndex = -1 Then
            status = ""
        Else
            status = CStr(Me.cboStatus.SelectedValue)
        End If
        If Me.cboCounty.SelectedIndex = -1 Then
            countyCode = ""
        Else
            countyCode = CStr(Me.cboCounty.SelectedValue)
        End If
        If Me.cboCity.SelectedIndex = -1 Then
            city = ""
        Else
            city = CType(Me.cboCity.SelectedItem, LocalMunicipality).Name
        End If

        mVendorTrainingListItems = New VendorTrainingListItems

        ' The service returns XML that the Translator turns into VendorTrainingListItems. The
        ' vendor ID and ZIP are sent trimmed.
        reportXml = WIC.ServiceAgents.ServiceInstance.VendorServices.SearchTraining(Me.umeVendorID.Text.Trim, storeTypes, peerGroups, status, countyCode, city, Me.umeZIP.Text.Trim)

        translator.fromXML(reportXml, mVendorTrainingListItems)

        Me.lvTraining.View = View.Details
        Me.lvTraining.Items.Clear()

        ' An empty result shows a message and turns grid lines off. Otherwise the results are
        ' ordered by vendor name before the rows are added.
        If mVendorTrainingListItems.Count = 0 Then
            MsgBox(mResourceManager.GetString(10641D), MsgBoxStyle.Exclamation, Me.Text)
            Me.lvTraining.GridLines = False
        Else
            Me.lvTraining.GridLines = True
            mVendorTrainingListItems.Sort("VendorName", SortDirection.Ascending)
        End If

        ' Each row shows the vendor name and physical address and keeps the whole item in Tag,
        ' which SaveVendorTraining reads back for the selected rows.
        For Each listItem In mVendorTrainingListItems
            listItmes = New System.Windows.Forms.ListViewItem(listItem.VendorName)
            listItmes.SubItems.Add(listItem.PhysicalAddress1)
            listItmes.UseItemStyleForSubItems = False
            listItmes.Tag = listItem

            ' A status that matches none of the seven codes leaves the row with no image index
            ' assigned.
            Select Case listItem.Status
                Case EnrolledStatus
                    listItmes.ImageIndex = 0
                Case AdminStatus
                    listItmes.ImageIndex = 1
                Case DisqualifyStatus
                    listItmes.ImageIndex = 2
                Case DeniedStatus
                    listItmes.ImageIndex = 3
                Case ProbationStatus
                    listItmes.ImageIndex = 4
                Case ApplicantStatus
                    listItmes.ImageIndex = 5
                Case WaitingStatus
                    listItmes.ImageIndex = 6
            End Select

            Me.lvTraining.Items.Add(listItmes)
        Next

        ' A comparer on column 0 orders rows by vendor name; later header clicks replace this
        ' comparer.
        Me.lvTraining.SmallImageList = images
        Me.lvTraining.ListViewItemSorter = New ListViewItemComparer(0)
        Me.lvTraining.Sort()
        Me.lvTraining.Refresh()

    End Sub

    ''' <summary>
    ''' Saves the scheduled training for the selected vendors and returns True. It returns False
    ''' when the special training dialog is cancelled or when the training type maps to no event
    ''' type. Vendors already scheduled cause a FormVerificationException instead of a save. After
    ''' saving, it can send letters and print a roster, both driven by the vendor list the save
    ''' service returns.
    ''' </summary>
    Private Function SaveVendorTraining() As Boolean

        Dim duplicateCount As Integer
        Dim vendorIndex As Integer
        Dim index As Integer
        Dim existDuplicate As Boolean

        ClearHalo()
        Dim translator As New Translator

        Dim saveFaceToFaceDialog As frmSpecialTraining
        Dim trainingScheduledList As TrainingScheduledItems
        Dim trainingScheduledXML As String
        Dim vendorList As VendorTrainingListItems
        Dim letterType As VendorLetterTypeEnum

        Dim specialTrainingItem As SpecialTrainingItem
        Dim trainingScheduledItemsReturnValueXML As String

        Dim trainingType As String
        Dim trainingTypeDesc As String
        Dim specialTrainingDesc As String


        Dim eventDate As Date
        Dim scheduledDate As Date


        trainingScheduledList = New TrainingScheduledItems
        Dim TrainingType1 As String

        ' Fetches the vendors already scheduled for this training type on the chosen date, so
        ' duplicates can be refused before anything is saved.
        TrainingType1 = cboTypeOfTraining.SelectedValue
        trainingScheduledXML = WIC.ServiceAgents.ServiceInstance.VendorServices.GetTrainingScheduledListItems(TrainingType1, CType(uccTrainingDate.Value, String))
        translator.fromXML(trainingScheduledXML, trainingScheduledList)
        vendorList = New VendorTrainingListItems

        mBrokenRules.Clear()

        Dim message As String = mResourceManager.GetString(10318D)

        Dim index1 As Integer = 0
        Dim trainName As String = String.Empty
        ' Each selected row's item is collected for saving and checked against the scheduled list
        ' by VendorId. Duplicate names are joined with commas; for example, duplicates Alpha and
        ' Beta give "Alpha,Beta", and a period is added after the loop.
        For Each index In Me.lvTraining.SelectedIndices

            Dim selectedItem As VendorTrainingListItem = CType(Me.lvTraining.Items(index).Tag, VendorTrainingListItem)
            vendorList.Add(selectedItem)

            Dim filter As New Filters
            filter.Add(New Filter("VendorId", OperatorType.Equal, selectedItem.VendorId), ComparerType.And)

            If trainingScheduledList.Contains(filter) Then
                If duplicateCount > 0 Then
                    trainName += "," + selectedItem.VendorName
                Else
                    trainName = selectedItem.VendorName
                End If
                existDuplicate = True
                duplicateCount = duplicateCount + 1
            End If
            index1 = index1 + 1

        Next
        ' The message's VNAME placeholder receives the duplicate names and each NL becomes a line
        ' break. The exception stops the save before any service write.
        If existDuplicate Then
            trainName = trainName + "."
            message = message.Replace("VNAME", trainName)
            message = message.Replace("NL", ControlChars.NewLine)
            mBrokenRules.Add(New Rule(Rule.LevelTypeEnum.Halt, message, "", CStr(Me.lvTraining.Tag)))
            If mBrokenRules.Count > 0 Then
                Throw (New FormVerificationException(mBrokenRules))
            End If
        End If

        trainingType = String.Empty
        trainingTypeDesc = String.Empty
        specialTrainingDesc = String.Empty

        saveFaceToFaceDialog = New frmSpecialTraining

        ' Training type values 1, 2, 3 and 4 map to event types 40, 42, 44 and 19. Any other value
        ' leaves vendorIndex at 0, which the letter type Select below turns into an early exit
        ' returning False.
        Select Case Val(Me.cboTypeOfTraining.SelectedValue)
            Case 1
                vendorIndex = 40
            Case 3
                vendorIndex = 44
            Case 2
                vendorIndex = 42
            Case 4
                vendorIndex = 19
        End Select

        ' Only type 4 needs more input. The special training dialog supplies the special type code
        ' and descriptions and may change the scheduled date, which is copied back to the date
        ' control. Cancelling the dialog ends the save with False.
        If cboTypeOfTraining.SelectedValue = "1" Then


        ElseIf cboTypeOfTraining.SelectedValue = "4" Then
            vendorIndex = 19

            With saveFaceToFaceDialog
                .ScheduledDate = CType(uccTrainingDate.Value, Date)
                .InvokedFrom = frmSpecialTraining.SpecialTrainingInvokedFrom.ScheduledTraining
                .Mode = FormModeTypeEnum.Edit
                If .ShowDialog = DialogResult.OK Then
                    trainingType = saveFaceToFaceDialog.TrainingType
                    trainingTypeDesc = saveFaceToFaceDialog.TrainingTypeDescription
                    specialTrainingDesc = saveFaceToFaceDialog.TrainingDescription
                    Me.uccTrainingDate.Value = .ScheduledDate
                    .Dispose()
                Else
                    .Dispose()
                    Return False
                End If
            End With


        End If
        saveFaceToFaceDialog.Dispose()
        mBrokenRules.Clear()

        ' The event type decides the letter type used if letters are printed.
        Select Case vendorIndex
            Case 40
                letterType = VendorLetterTypeEnum.AppointmentLetterToCenter
            Case 42
                letterType = VendorLetterTypeEnum.AnnualTrainingInvitation
            Case 44
                letterType = VendorLetterTypeEnum.AppointmentLetterToVendor
            Case 19
                letterType = VendorLetterTypeEnum.SpecialTrainingInvitation
            Case Else
                Exit Function
        End Select

            Dim trainingListString As String
            trainingListString = String.Empty

            translator = New Translator
            ' The selected vendors are serialized to XML for the save call before vendorList is
            ' replaced.
            translator.toXML(vendorList, trainingListString)

            ' The event date is today and the scheduled date is the chosen training date. The
            ' fiscal year below is derived from the scheduled date.
            eventDate = Today
            scheduledDate = CType(uccTrainingDate.Value, Date)
            vendorList = New VendorTrainingListItems

            Dim trainingScheduledItem As New TrainingScheduledItem

            Dim trainScheduledItemsXml As String = String.Empty

            specialTrainingItem = New SpecialTrainingItem

            Dim specialTrainingAsXML As String = String.Empty


            trainingScheduledItem.TrainingType = TrainingType1
            trainingScheduledItem.EventDate = CType(eventDate, DateTime)
            trainingScheduledItem.Description = Me.cboTypeOfTraining.Text + " Scheduled"
            trainingScheduledItem.EventType = vendorIndex
            trainingScheduledItem.ScheduledDate = scheduledDate
            trainingScheduledItem.FiscalYear = CStr(Utilities.GetFiscalYearForDate(trainingScheduledItem.ScheduledDate))

            translator = New Translator
            translator.toXML(trainingScheduledItem, trainScheduledItemsXml)

            ' For types other than 4, the special training fields stay empty strings, but the item
            ' is still serialized and sent.
            specialTrainingItem.SpecialTrainingTypeCode = trainingType
            specialTrainingItem.ScheduleDate = CType(scheduledDate, DateTime)
            specialTrainingItem.Comments = specialTrainingDesc

            translator.toXML(specialTrainingItem, specialTrainingAsXML)

            ' The service result replaces vendorList, so the letters and roster below use the
            ' vendors it returns. The letter loop reads each returned item's VendorEvent.
            trainingScheduledItemsReturnValueXML = WIC.ServiceAgents.ServiceInstance.VendorServices.SaveScheduledTraining(trainingListString, trainScheduledItemsXml, specialTrainingAsXML, False)
            translator.fromXML(trainingScheduledItemsReturnValueXML, vendorList)


            ' Letters go out one vendor at a time. Each vendor's full record is fetched, wrapped
            ' in a one-item VendorInfos and paired with its event, and the dialog's properties are
            ' set before each SendLetters call. Cancelling the dialog sends no letters, but the
            ' save has already happened.
            If Me.chkPrintLetters.Checked Then
                Dim sendLettersDialog As New frmSendLetters
                sendLettersDialog.HasMultipleParentEvents = True
                sendLettersDialog.VendorLetterType = letterType

                If sendLettersDialog.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                    Dim trainingScheduledItemprint As New TrainingScheduledItem
                    Dim eventData As New WIC.Vendor.VendorEvents

                    Dim vendinfos As New VendorInfos
                    Dim vendorXML As String
                    translator = New Translator
                    For Each vendorItem As VendorTrainingListItem In vendorList
                        Dim vendinfo As New VendorInfo
                        vendinfos = New VendorInfos
                        eventData = New VendorEvents

                        vendorXML = WIC.ServiceAgents.ServiceInstance.VendorServices.GetVendor(vendorItem.VendorId)
                        vendinfo.Vendor = CType(Utilities.FromXMLToObject(vendorXML, vendinfo.Vendor.GetType), Vendor_App)
                        vendinfos.Add(vendinfo)
                        eventData.Add(vendorItem.VendorEvent)

                        sendLettersDialog.ParentId = vendorItem.VendorEvent.EventId
                        sendLettersDialog.NewOccurenceStartDate = vendorItem.VendorEvent.StartDate

                        trainingScheduledItemprint.VendorId = vendorItem.VendorId
                        trainingScheduledItemprint.EventType = vendorIndex
                        trainingScheduledItemprint.ScheduledDate = CType(uccTrainingDate.Value, Date)
                        trainingScheduledItemprint.TrainingType = CStr(cboTypeOfTraining.SelectedValue)
                        trainingScheduledItemprint.Description = cboTypeOfTraining.Text
                        trainingScheduledItemprint.FiscalYear = CStr(Utilities.GetFiscalYearForDate(trainingScheduledItemprint.ScheduledDate))

                        sendLettersDialog.IsParentAnEvent = True
                        sendLettersDialog.VendorInfos = vendinfos
                        sendLettersDialog.VendorEvents = eventData
                        sendLettersDialog.FollowupActivityTypeEnum = FollowupActivitiesTypeEnum.ScheduledTraining
                        sendLettersDialog.ScheduleDate = CType(uccTrainingDate.Value, Date)
                        sendLettersDialog.TrainingScheduledItem = trainingScheduledItemprint
                        sendLettersDialog.TrainingType = trainingTypeDesc
                        sendLettersDialog.SendLetters()

                    Next

                End If
                sendLettersDialog.Dispose()
            End If
            ' Copies each returned vendor's name, address, agency and location into roster items.
            ' The report goes straight to the primary printer in landscape and duplex, titled with
            ' the training type text plus " Roster" and listing mUserName as the user.
            If Me.chkPrintRoster.Checked Then
                Dim annulTrainingListItems As New AnnualTrainingRosterItems
                For Each trainingItem As VendorTrainingListItem In vendorList
                    Dim rosterItem As New AnnualTrainingRosterItem

                    rosterItem.VendorId = trainingItem.VendorId
                    rosterItem.VendorName = trainingItem.VendorName
                    rosterItem.PhysicalAddress1 = trainingItem.PhysicalAddress1
                    rosterItem.PhysicalAddress2 = trainingItem.PhysicalAddress2
                    rosterItem.AgencyId = trainingItem.AgencyId
                    rosterItem.PhysicalZipCode = trainingItem.ZipCode
                    rosterItem.PhysicalCity = trainingItem.City
                    rosterItem.StateCode = trainingItem.StateCode

                    annulTrainingListItems.Add(rosterItem)
                Next

                Dim paramsAnnualTraining As New ReportParameter

                Dim myreportsManager As New ReportManager

                Dim parameters(2) As ReportParameter

                parameters(0) = New ReportParameter
                parameters(0).Name = "parReportName"
                parameters(0).Value = BusinessRules.GetReportHeading()

                parameters(1) = New ReportParameter
                parameters(1).Name = "parUser"
                parameters(1).Value = mUserName

                parameters(2) = New ReportParameter
                parameters(2).Name = "parTrainingType"
                parameters(2).Value = Me.cboTypeOfTraining.Text + " Roster"

                ReportManager.SendReportToPrinter(New AnnualTrainingRosterReportDefinition(annulTrainingListItems, parameters), Settings.PrinterType.Primary, 1, PaperOrientation.Landscape, DuplexSetting.Duplex)

            End If

        Return True

    End Function

#End Region

#Region " Events "

    ''' <summary>
    ''' Sets up help, the vendor ID input pattern and the current user's profile, fills the filters,
    ''' and adds the two result columns. The profile is looked up by the current thread principal's
    ''' identity name. Any error goes to HandleException, and the cursor is restored in Finally.
    ''' </summary>
    Private Sub frmScheduleGroupTraining_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Cursor = Cursors.WaitCursor

        Dim objResourceManager As New ResourceManager
        Me.HelpProvider1.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory + HelpIntegration.GetHelpPath(HelpIntegration.MainExecutableEnum.WIC, HelpIntegration.MainExecutableModeEnum.Standard)
        Me.HelpProvider1.SetHelpNavigator(Me, HelpNavigator.TopicId)
        Me.HelpProvider1.SetHelpKeyword(Me, "40600")

        Try

            Me.umeVendorID.Pattern = BusinessRules.GetVendorIDPattern

            Dim translator As Translator
            Dim userProfileXml As String

            translator = New Translator
            userProfileXml = WIC.ServiceAgents.ServiceInstance.SystemServices.GetUserProfile(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            translator.fromXML(userProfileXml, mUserProfile)

            mUserName = mUserProfile.FirstName + " " + mUserProfile.LastName

            LoadValues()
            Reset()

            ' Multi-select with full-row selection lets several vendors be scheduled in one save.
            With Me.lvTraining
                .View = View.Details
                .AllowColumnReorder = True
                .FullRowSelect = True
                .MultiSelect = True
                .Sorting = SortOrder.Ascending
                .Columns.Add("Vendor Name", 200, HorizontalAlignment.Left)
                .Columns.Add("Physical Address", 400, HorizontalAlignment.Left)

            End With

            Me.umeVendorID.Focus()

            'Disable the cboCity on load
            Me.cboCity.Enabled = False

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' Each change of county rebuilds the city list for the new county.
    ''' </summary>
    Private Sub cboCounty_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboCounty.SelectedIndexChanged
        Me.Cursor = Cursors.WaitCursor
        Try
            LoadCity()
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Verification runs before the search. If it throws, HandleException receives the exception
    ''' and RefreshGrid is skipped, so the previous rows stay in the list view.
    ''' </summary>
    Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        Me.Cursor = Cursors.WaitCursor
        Try

            mVendorTrainingListItems = Nothing
            Me.lvTraining.Refresh()

            Verify_OnSearchClick()
            RefreshGrid()

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Sets DialogResult to OK only after a successful save, which closes the form when it was
    ''' shown modally. A False result or any exception leaves the form open.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            Verify_OnOkClick()
            If Me.SaveVendorTraining() Then
                Me.DialogResult = DialogResult.OK
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' A 9-digit ZIP whose last four digits are 0000 is cut to 5 digits. For example, 123450000
    ''' becomes 12345, while 123456789 is left alone.
    ''' </summary>
    Private Sub umeZIP_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles umeZIP.Validated
        If Me.umeZIP.Text.Trim.Length = 9 Then
            If Me.umeZIP.Text.Substring(5, 4) = "0000" Then
                Me.umeZIP.Text = Me.umeZIP.Text.Substring(0, 5)
            End If
        End If
    End Sub

    ''' <summary>
    ''' An Enter key press received by the form runs the OK handler, with the same validation and
    ''' save.
    ''' </summary>
    Private Sub frmScheduleGroupTraining_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles MyBase.KeyPress
        If Asc(e.KeyChar) = EnterKey Then
            btnOK_Click(sender, e)
        End If
    End Sub

    ''' <summary>
    ''' Clicking a new column sorts it ascending, and clicking the same column again flips the
    ''' direction. The new comparer is built from the clicked column and the current direction.
    ''' </summary>
    Private Sub lvTraining_ColumnClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles lvTraining.ColumnClick
        Try
            If e.Column <> mSortColumn Then
                ' Set the sort column to the new one.
                mSortColumn = e.Column
                ' Sort in ascending order.
                Me.lvTraining.Sorting = SortOrder.Ascending
            Else
                ' The sort column has not changed.
                ' Sort in the opposite direction the ListView uses now.
                If (Me.lvTraining.Sorting = SortOrder.Ascending) Then
                    Me.lvTraining.Sorting = SortOrder.Descending
                Else
                    Me.lvTraining.Sorting = SortOrder.Ascending
                End If
            End If

            ' Call the sort method to manually sort.
            Me.lvTraining.Sort()
            ' Set the ListViewItemSorter property to a new ListViewItemComparer 
            ' object. Setting this property immediately sorts the 
            ' ListView using the ListViewItemComparer object.
            Me.lvTraining.ListViewItemSorter = New ListViewItemComparer(e.Column, _
Me.lvTraining.Sorting)
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try

    End Sub

#End Region

End Class
