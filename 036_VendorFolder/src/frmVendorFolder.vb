' Runs a tabbed vendor folder window that keeps one working vendor object and a snapshot copy of
' it. It hands the working object to each tab's control and loads tabs lazily behind flags. When
' the user leaves a tab, the working object is compared with its changes and the user is asked
' whether to save. A save serialises a stripped copy to XML and sends it to the vendor service.
' The service's XML reply becomes the new working object and the new snapshot, and it is pushed
' back into the child controls. The caller must assign VendorInfo before the form loads, because
' Load copies it and builds the window title from its Vendor.
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess
Imports WIC.Shared.Security
Imports WIC.Shared.Common
Imports WIC.Common
Imports WIC.Vendor
Imports WIC.Security
Imports WIC.Windows.Common
Imports WIC.ServiceAgents
Imports WIC.LocalCache

Public Class frmVendorFolder
    Inherits DRALENIA.BPDS.Windows.Forms.Form

    ''' <summary>
    ''' The working vendor object that the child controls edit and that gets saved. A save or a
    ''' reload replaces it with a new deserialised instance, so each control holding it must be
    ''' reassigned afterwards.
    ''' </summary>
    Dim mVendorInfo As VendorInfo
    ''' <summary>
    ''' Snapshot taken at load and after each successful save. Choosing No at the save prompt
    ''' restores the working object from this copy, which discards the unsaved edits.
    ''' </summary>
    Dim mOriginalVendorInfo As VendorInfo
    ''' <summary>
    ''' The tab the form treats as current. During a tab change it still holds the tab being left
    ''' until TabChange accepts the move, which is what lets SaveChanges act on the page the user is
    ''' leaving.
    ''' </summary>
    Dim mSelectedIndex As Integer
    ''' <summary>
    ''' Tab to return to when the save prompt is cancelled or a save throws. It is refreshed at the
    ''' end of every handled tab change.
    ''' </summary>
    Dim mOriginalTabIndex As Integer
    ''' <summary>
    ''' Set after a successful save so that the Notes tab reloads its notes the next time it is
    ''' entered.
    ''' </summary>
    Dim mAnythingSavedOnLastTabChange As Boolean = False
    ''' <summary>
    ''' The Redemption control is initialised once per form instance and then kept as it is.
    ''' </summary>
    Dim mIsRedemptionLoaded As Boolean = False
    ''' <summary>
    ''' When False, the event log is fetched again from the vendor service on its next display. It
    ''' is cleared on entering tab 2 from another tab and when the events control reports an
    ''' EventsChanged notice.
    ''' </summary>
    Dim mIsEventsLoaded As Boolean = False
    ''' <summary>
    ''' Holds the events control's contract selection across a reload so it can be restored after
    ''' Initialize.
    ''' </summary>
    Dim mSelectedContractText As String = ""
    Dim mIsNotesLoaded As Boolean = False
    ''' <summary>
    ''' Created on first use by the ResourceManager property.
    ''' </summary>
    Private mResourceManager As ResourceManager

    Public Sub New()
        InitializeComponent()
        ' GetFirstTabIndex returns the first tab, in tab order, that the staff member has
        ' permission to open. It returns Integer.MinValue when there is none.
        mSelectedIndex = GetFirstTabIndex()
        If mSelectedIndex = Integer.MinValue Then
            ' Resource string 5108 is used as a format string, and its placeholder receives the
            ' folder name.
            Dim mMessage As String = String.Format(ResourceManager.GetString(5108), "the Vendor Folder")
            ' This path does not assign mOriginalTabIndex, and the constructor ends with the
            ' raised business exception.
            RaiseBusinessException(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, mMessage, "", "")
        Else
            ' The first permitted tab also becomes the fallback tab, before any tab change has
            ' happened.
            mOriginalTabIndex = mSelectedIndex
        End If
    End Sub

#Region " Properties "

    ''' <summary>
    ''' Set this before the form is shown. Load copies it into the snapshot, and SetWindowTitle
    ''' reads its Vendor.
    ''' </summary>
    Public Property VendorInfo() As VendorInfo
        Get
            Return mVendorInfo
        End Get
        Set(ByVal Value As VendorInfo)
            mVendorInfo = Value
        End Set
    End Property


    ''' <summary>
    ''' Gives access to the snapshot that the No branch of SaveChanges restores from.
    ''' </summary>
    Public Property OriginalVendor() As VendorInfo
        Get
            Return mOriginalVendorInfo
        End Get
        Set(ByVal Value As VendorInfo)
            mOriginalVendorInfo = Value
        End Set
    End Property

    ''' <summary>
    ''' Returns the index of the tab the form currently treats as selected, which is the permitted
    ''' starting tab until the user moves.
    ''' </summary>
    Public ReadOnly Property CallingSection() As Integer
        Get
            Return mSelectedIndex
        End Get
    End Property

    ''' <summary>
    ''' Lazily creates a single ResourceManager and reuses it on later calls.
    ''' </summary>
    Public ReadOnly Property ResourceManager() As ResourceManager
        Get
            If mResourceManager Is Nothing Then
                mResourceManager = New ResourceManager
            End If
            Return mResourceManager
        End Get
    End Property

#End Region

#Region " Methods "

    ''' <summary>
    ''' Saves the page values on navigation from the page.
    ''' </summary>
    Private Function SaveChanges(Optional ByVal Formclosing As Boolean = False) As Boolean

        ' The result is True unless the user picks Cancel at the prompt. The prompt can only
        ' appear while the current tab is the Demographics page, so on any other tab the whole
        ' block is skipped and True is returned. Formclosing = True stops the No branch from
        ' refilling controls on a form that is about to be disposed.
        Dim mDialogResult As DialogResult = Nothing
        Dim mSavevalue As Boolean
        Dim mStringVendor As String
        Dim mStringResult As String
        Dim mStringXML As String
        Dim mVendorAgencyDeleted As VendorAgency
        Dim mVendorAgencyToDeleted As FieldValues
        Dim mVendorAgencycount As Int16
        Dim mVendorClinicAssociationDeleted As VendorClinicAssociation
        Dim mVendorClinicAssociationToDeleted As FieldValues
        Dim mVendorClinicAssociationCount As Int16
        Dim mWicProgramDeleted As OtherWicProgramsServedListItem
        Dim mWicProgramToDeleted As FieldValues
        Dim mOtherWICProgramcount As Int16
        Dim mVendorNotes As VendorNotes

        ' The wait cursor is put back in Finally, even when the save throws.
        Me.Cursor = Cursors.WaitCursor
        Try
            mStringVendor = String.Empty
            mSavevalue = True
            If mSelectedIndex = tpDemographics.TabIndex Then

                If Not CtlDemographics.VendorInfo Is Nothing Then

                    ' The Demographics control has three sub-pages. The values of the visible
                    ' sub-page are pulled into its VendorInfo before the comparison, and any index
                    ' other than 0 or 1 is treated as page three.
                    If CtlDemographics.SelectedTabPage = 0 Then
                        CtlDemographics.GetPageOneControlValues()
                    ElseIf CtlDemographics.SelectedTabPage = 1 Then
                        CtlDemographics.GetPageTwoControlValues()
                    Else
                        CtlDemographics.GetPageThreeControlValues()
                    End If

                    ' The control's object becomes the working object, so that VendorChanged
                    ' inspects the user's edits.
                    mVendorInfo = CtlDemographics.VendorInfo

                    If VendorChanged() Then

                        ' On tab 0 the prompt caption also names the sub-page, for example
                        ' "Demographics - Store Info".
                        If mSelectedIndex = 0 Then
                            mDialogResult = MessageBox.Show("Do you want to save your changes to this vendor?", tabVendorFolder.TabPages(mSelectedIndex).Text + " - " + CtlDemographics.SelectedTabText, MessageBoxButtons.YesNoCancel)
                        Else
                            mDialogResult = MessageBox.Show("Do you want to save your changes to this vendor?", tabVendorFolder.TabPages(mSelectedIndex).Text, MessageBoxButtons.YesNoCancel)
                        End If

                        ' Yes: verify the visible sub-page, build the save payload, send it, then
                        ' adopt the service's reply. Any exception from here goes to the Catch,
                        ' which moves the tab control back to the page being left.
                        If mDialogResult = DialogResult.Yes Then
                            ClearHalo()

                            If CtlDemographics.SelectedTabPage = 0 Then
                                CtlDemographics.PageOneVerify()
                            ElseIf CtlDemographics.SelectedTabPage = 1 Then
                                CtlDemographics.PageTwoVerify()
                            ElseIf CtlDemographics.SelectedTabPage = 2 Then
                                CtlDemographics.PageThreeVerify()
                            End If

                            If Not mVendorInfo.VendorAgencies Is Nothing Then
                                mVendorInfo.VendorAgencies.Compact()
                            End If
                            If Not mVendorInfo.VendorClinics Is Nothing Then
                                mVendorInfo.VendorClinics.Compact()
                            End If
                            mVendorInfo.OtherWicProgramsServedListItems.Compact()
                            ' The payload is a copy with events and notes removed, so neither is
                            ' sent with the save. The in-memory working object still holds them
                            ' until it is replaced by the reply.
                            Dim mSaveVendorInfo As VendorInfo = CType(mVendorInfo.Copy, VendorInfo)
                            mSaveVendorInfo.VendorEvents = Nothing
                            mSaveVendorInfo.VendorNotes = Nothing

                            ' Removed rows are held in DeletedItems as FieldValues rather than
                            ' entities. Each row is rebuilt from the OriginalValue of its key
                            ' fields, with position 0 the vendor id and position 1 the agency id,
                            ' and marked Deleted. The rebuilt entity is appended to the payload so
                            ' that the service receives the removal. For example, two removed
                            ' agency rows add two VendorAgency entries with Deleted = True.
                            If Not mVendorInfo.VendorAgencies.DeletedItems Is Nothing Then
                                If mVendorInfo.VendorAgencies.DeletedItems.Count > 0 Then
                                    For mVendorAgencycount = 0 To mVendorInfo.VendorAgencies.DeletedItems.Count - 1
                                        mVendorAgencyToDeleted = CType(mVendorInfo.VendorAgencies.DeletedItems(mVendorAgencycount), FieldValues)
                                        mVendorAgencyDeleted = New VendorAgency
                                        mVendorAgencyDeleted.VendorId = CType(mVendorAgencyToDeleted(0).OriginalValue, String)
                                        mVendorAgencyDeleted.AgencyId = CType(mVendorAgencyToDeleted(1).OriginalValue, String)
                                        mVendorAgencyDeleted.Deleted = True
                                        mSaveVendorInfo.VendorAgencies.Add(mVendorAgencyDeleted)
                                    Next
                                End If
                            End If

                            ' Clinic associations carry three key fields: vendor id, agency id and
                            ' service site id, at positions 0 to 2.
                            If Not mVendorInfo.VendorClinics.DeletedItems Is Nothing Then
                                If mVendorInfo.VendorClinics.DeletedItems.Count > 0 Then
                                    For mVendorClinicAssociationCount = 0 To mVendorInfo.VendorClinics.DeletedItems.Count - 1
                                        mVendorClinicAssociationToDeleted = CType(mVendorInfo.VendorClinics.DeletedItems(mVendorClinicAssociationCount), FieldValues)
                                        mVendorClinicAssociationDeleted = New VendorClinicAssociation
                                        mVendorClinicAssociationDeleted.VendorId = CType(mVendorClinicAssociationToDeleted(0).OriginalValue, String)
                                        mVendorClinicAssociationDeleted.AgencyId = CType(mVendorClinicAssociationToDeleted(1).OriginalValue, String)
                                        mVendorClinicAssociationDeleted.ServiceSiteId = CType(mVendorClinicAssociationToDeleted(2).OriginalValue, String)
                                        mVendorClinicAssociationDeleted.Deleted = True
                                        mSaveVendorInfo.VendorClinics.Add(mVendorClinicAssociationDeleted)
                                    Next
                                End If
                            End If

                            ' The other program's id at position 1 is cast to Integer, unlike the
                            ' String keys of the lists above.
                            If Not mVendorInfo.OtherWicProgramsServedListItems.DeletedItems Is Nothing Then
                                If mVendorInfo.OtherWicProgramsServedListItems.DeletedItems.Count > 0 Then
                                    For mOtherWICProgramcount = 0 To mVendorInfo.OtherWicProgramsServedListItems.DeletedItems.Count - 1
                                        mWicProgramToDeleted = CType(mVendorInfo.OtherWicProgramsServedListItems.DeletedItems(mOtherWICProgramcount), FieldValues)
                                        mWicProgramDeleted = New OtherWicProgramsServedListItem
                                        mWicProgramDeleted.VendorId = CType(mWicProgramToDeleted(0).OriginalValue, String)
                                        mWicProgramDeleted.OtherProgramId = CType(mWicProgramToDeleted(1).OriginalValue, Integer)
                                        mWicProgramDeleted.Deleted = True
                                        mSaveVendorInfo.OtherWicProgramsServedListItems.Add(mWicProgramDeleted)
                                    Next
                                End If
                            End If

                            ' The service takes and returns XML. The reply is deserialised into
                            ' the runtime type of the current working object.
                            mStringXML = Utilities.FromObjectToXML(mSaveVendorInfo)

                            '*************************************************************
                            'Save changes to the demographics tab
                            mStringResult = ServiceAgents.ServiceInstance.VendorServices().SaveVendorInfo(mStringXML)
                            mVendorInfo = CType(Utilities.FromXMLToObject(mStringResult, mVendorInfo.GetType), VendorInfo)

                            ' The demographics control, its store-info child and the events
                            ' control are given the new instance. Otherwise they would keep
                            ' editing the object from before the save.
                            CtlDemographics.VendorInfo = mVendorInfo
                            CtlDemographics.CtlStoreInfo.VendorInfo = mVendorInfo
                            CtlEvents.VendorInfo = mVendorInfo
                            ' A fresh snapshot means the next VendorChanged comparison starts from
                            ' the saved state.
                            mOriginalVendorInfo = CType(mVendorInfo.Copy, VendorInfo)
                            mAnythingSavedOnLastTabChange = True

                        ElseIf mDialogResult = DialogResult.No Then
                            ' No: the edits are discarded. Events and notes are first copied from
                            ' the working object into the snapshot, so that rolling back the
                            ' demographics does not drop the events or notes already loaded.
                            ClearHalo()
                            If Formclosing = False Then
                                If mVendorInfo.VendorEvents Is Nothing Then
                                    mOriginalVendorInfo.VendorEvents = Nothing
                                Else
                                    mOriginalVendorInfo.VendorEvents = CType(mVendorInfo.VendorEvents.Copy, VendorEvents)
                                End If
                                Dim VendorNotes As New VendorNotes
                                VendorNotes = mVendorInfo.VendorNotes
                                mOriginalVendorInfo.VendorNotes = VendorNotes

                                ' The working object and the demographics control each get their
                                ' own Copy of the snapshot, not a shared instance.
                                mVendorInfo = CType(mOriginalVendorInfo.Copy(), VendorInfo)
                                'Refreshing the user object using the original copy of the vendor object
                                CtlDemographics.VendorInfo = CType(mOriginalVendorInfo.Copy(), VendorInfo)
                                CtlDemographics.RefreshDemographicsTab()
                                CtlEvents.VendorInfo = mVendorInfo
                            End If
                        ElseIf mDialogResult = DialogResult.Cancel Then
                            ' Cancel: the method returns False, the demographics control is told
                            ' to stay put, and both the tracked index and the tab control are
                            ' moved back to the page being left. When this is reached from the
                            ' tab-change handler, that handler is detached, so the assignment does
                            ' not re-enter it.
                            mSavevalue = False
                            CtlDemographics.CancelSaveOnMoveToAnotherTab = True
                            CtlDemographics.ReturnToTabPage()
                            mSelectedIndex = mOriginalTabIndex
                            tabVendorFolder.SelectedIndex = mOriginalTabIndex
                        End If
                    End If
                End If
            End If '-- End of saving changes on the demographics tab.

            Return mSavevalue

        Catch ex As System.Exception
            ' On failure the selection is reset to the fallback tab before the exception is
            ' rethrown to the caller.
            mSelectedIndex = mOriginalTabIndex
            tabVendorFolder.SelectedIndex = mOriginalTabIndex
            Throw ex
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Function

    ''' <summary>
    ''' Decides whether the tab the user just picked becomes current. Leaving the Demographics or
    ''' Food Pricing page runs SaveChanges, and the tab control is put back when that returns False.
    ''' Leaving any other page accepts the move at once.
    ''' </summary>
    Private Sub TabChange()
        Dim mTempTabIndex As Integer
        Try
            mTempTabIndex = mSelectedIndex
            Select Case mSelectedIndex
                Case tpDemographics.TabIndex, tpFoodPricing.TabIndex
                    If SaveChanges() Then
                        mSelectedIndex = tabVendorFolder.SelectedIndex
                    Else
                        tabVendorFolder.SelectedIndex = mSelectedIndex
                    End If
                Case tpEventLog.TabIndex
                    mSelectedIndex = tabVendorFolder.SelectedIndex
                Case Else
                    mSelectedIndex = tabVendorFolder.SelectedIndex
            End Select

            ' Entering tab 2 from a different tab forces a fresh fetch of events. For example,
            ' moving from 3 to 2 gives mTempTabIndex 3 and mSelectedIndex 2, so the flag is
            ' cleared.
            If mTempTabIndex <> mSelectedIndex Then
                If mSelectedIndex = 2 Then
                    mIsEventsLoaded = False
                End If
            End If
        Catch ex As System.Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Determines if a busienss object within the user object has changed since it
    ''' was last retrieved.
    ''' </summary>
    Private Function VendorChanged() As Boolean
        ' Checks the parts of the vendor in a fixed order and returns True at the first change it
        ' finds: the vendor itself, other WIC programs, store hours, then agencies or clinics,
        ' then food prices. It returns False when none has changed. For the lists, any new item
        ' counts as a change, and so does the mere presence of a DeletedItems collection.
        Dim mVendorChangedFlag As Boolean

        Try
            mVendorChangedFlag = False

            If Not mVendorInfo.Vendor Is Nothing Then
                If mVendorInfo.Vendor.IsNew Then
                    mVendorChangedFlag = True
                    Return mVendorChangedFlag
                ElseIf mVendorInfo.Vendor.PropertyValuesHaveChanged Then
                    mVendorChangedFlag = True
                    Return mVendorChangedFlag
                End If
            End If

            ' Other-program rows are only inspected when the cached business rule
            ' GetOtherWICProgramsServed is on.
            If WIC.LocalCache.BusinessRules.GetOtherWICProgramsServed = True Then
                If Not mVendorInfo.OtherWicProgramsServedListItems Is Nothing Then
                    For Each objListItem As OtherWicProgramsServedListItem In mVendorInfo.OtherWicProgramsServedListItems
                        If objListItem.IsNew Then
                            mVendorChangedFlag = True
                            Return mVendorChangedFlag
                        End If
                    Next
                    If Not mVendorInfo.OtherWicProgramsServedListItems.DeletedItems Is Nothing Then
                        mVendorChangedFlag = True
                        Return mVendorChangedFlag
                    End If
                End If
            End If

            If Not mVendorInfo.StoreHours Is Nothing Then
                If mVendorInfo.StoreHours.PropertyValuesHaveChanged Then
                    mVendorChangedFlag = True
                    Return mVendorChangedFlag
                End If
            End If

            ' Exactly one of agencies or clinics is checked. GetPrimaryAgency True selects
            ' agencies, and False selects clinics on the next block.
            If WIC.LocalCache.BusinessRules.GetPrimaryAgency = True And Not mVendorInfo.VendorAgencies Is Nothing Then
                For Each objListItem As VendorAgency In mVendorInfo.VendorAgencies
                    If objListItem.IsNew Then
                        mVendorChangedFlag = True
                        Return mVendorChangedFlag
                    End If
                Next

                If Not mVendorInfo.VendorAgencies.DeletedItems Is Nothing Then
                    mVendorChangedFlag = True
                    Return mVendorChangedFlag
                End If
            End If

            If WIC.LocalCache.BusinessRules.GetPrimaryAgency = False And Not mVendorInfo.VendorClinics Is Nothing Then
                For Each objListItem As VendorClinicAssociation In mVendorInfo.VendorClinics
                    If objListItem.IsNew Then
                        mVendorChangedFlag = True
                        Return mVendorChangedFlag
                    End If
                Next

                If Not mVendorInfo.VendorClinics.DeletedItems Is Nothing Then
                    mVendorChangedFlag = True
                    Return mVendorChangedFlag
                End If
            End If


            ' Reads through the VendorInfo property, which returns the same mVendorInfo. Only the
            ' survey items of the first price list entry are examined, and for them both new and
            ' edited items count.
            If Not VendorInfo.VendorPriceListItems Is Nothing Then
                If VendorInfo.VendorPriceListItems.Count > 0 Then
                    For Each objListItem As VendorFoodPriceListItem In VendorInfo.VendorPriceListItems(0).VendorSurveyPriceListItems
                        If objListItem.IsNew Or objListItem.PropertyValuesHaveChanged Then
                            mVendorChangedFlag = True
                            Return mVendorChangedFlag
                        End If
                    Next
                End If
            End If

        Catch ex As System.Exception
            'If the validation failed and the the prompt to save changes had popped up and the user chose to click yes,
            'the form must remain on the page...if this this not done, the dirty finally code will break loose and the 
            'form will be redirected to the page originally chosen upon form load.

            tabVendorFolder.SelectedIndex = mSelectedIndex
            ' Before rethrowing, the tab control is pinned to mSelectedIndex, as the comment above
            ' explains.
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' Sets the VendorInfo object within each control as it is brought into focus.
    ''' </summary>
    Private Sub SetVendorInfoOnControls()

        ' Pushes the working object into the demographics control and fills its fields, but only
        ' when Demographics is the current tab.
        If tpDemographics.TabIndex = mSelectedIndex Then
            CtlDemographics.VendorInfo = mVendorInfo
            CtlDemographics.OnSetControlValues()
        End If

    End Sub
#End Region

#Region " Events "

    Private Sub frmVendorFolder_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Try
            Me.Cursor = Cursors.WaitCursor
            ' The help file path is the application's base directory joined with the relative path
            ' for the standalone vendor folder.
            Me.HelpProvider1.HelpNamespace = System.AppDomain.CurrentDomain.BaseDirectory() + HelpIntegration.GetHelpPath(HelpIntegration.MainExecutableEnum.VendorFolder, HelpIntegration.MainExecutableModeEnum.STANDALONE)

            Me.HelpProvider1.SetHelpNavigator(Me, HelpNavigator.TopicId)
            Me.HelpProvider1.SetHelpKeyword(Me, "50")


            ' All four tab controls share the form's help provider, so each tab's keyword change
            ' applies to one provider.
            CtlDemographics.HelpProvider1 = HelpProvider1
            CtlEvents.HelpProvider1 = HelpProvider1
            CtlNotes.HelpProvider1 = HelpProvider1
            CtlFoodPricing.HelpProvider1 = HelpProvider1
            SetWindowTitle()

            ' This is the first snapshot, so VendorInfo must already be set when Load runs.
            mOriginalVendorInfo = CType(mVendorInfo.Copy(), VendorInfo)

            Me.TopMost = False

            ' For a non-zero index, this assignment raises SelectedIndexChanged, which loads that
            ' tab.
            tabVendorFolder.SelectedIndex = mSelectedIndex

            ' A new tab control is already on index 0, so assigning 0 raises no
            ' SelectedIndexChanged. The handler is therefore called directly to load the first
            ' tab.
            If mSelectedIndex = 0 Then
                tabVendorFolder_SelectedIndexChanged(Nothing, Nothing)
            End If

        Catch ex As System.Exception
            Throw ex
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' Looks up the vendor's peer group in the local reference data to build the title. With a
    ''' match, the title is "VendorId - TradeName  Code - Description", for example "V1 - Shop  A -
    ''' Urban". With no match, only the id and trade name are shown.
    ''' </summary>
    Public Sub SetWindowTitle()
        Dim listItemPeerGroup As LocalReferenceData = New LocalReferenceData
        Dim mPeerGroups As New PeerGroups
        Dim mFilters As Filters
        listItemPeerGroup.GetData(LocalReferenceData.tableEnum.PeerGroup, Mapping.PeerGroupMapping.GetMappings, mPeerGroups, Nothing, False)
        mFilters = New Filters
        mFilters.Add(New Filter("PeerGroupCode", OperatorType.Equal, mVendorInfo.Vendor.PeerGroupCode), ComparerType.And)
        mPeerGroups = CType(mPeerGroups.Search(mFilters), PeerGroups)

        If Not mPeerGroups Is Nothing Then
            If mPeerGroups.Count > 0 Then
                Me.Text = mVendorInfo.Vendor.VendorId + " - " + mVendorInfo.Vendor.TradeName + "  " & mPeerGroups(0).PeerGroupCode & " - " & mPeerGroups(0).Description
            Else
                Me.Text = mVendorInfo.Vendor.VendorId + " - " + mVendorInfo.Vendor.TradeName
            End If
        Else
            Me.Text = mVendorInfo.Vendor.VendorId + " - " + mVendorInfo.Vendor.TradeName
        End If

    End Sub

    Private Sub tabVendorFolder_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tabVendorFolder.SelectedIndexChanged
        Dim mTabIndex As Integer = Integer.MinValue

        Try
            ' The handler detaches itself, because TabChange and SaveChanges may assign
            ' tabVendorFolder.SelectedIndex and would otherwise re-enter it. It is reattached in
            ' Finally.
            RemoveHandler Me.tabVendorFolder.SelectedIndexChanged, AddressOf Me.tabVendorFolder_SelectedIndexChanged
            Me.Cursor = Cursors.WaitCursor

            ' The newly picked tab's control is hidden first. It is shown again below only if its
            ' precondition check passes. The numeric cases assume the tab pages sit in the order
            ' noted beside each one.
            mTabIndex = tabVendorFolder.SelectedIndex
            Select Case mTabIndex
                Case 0 'Demographics
                    CtlDemographics.Visible = False
                Case 1 'Redemption
                    CtlRedemption.Visible = False
                Case 2 'Events
                    CtlEvents.Visible = False
                Case 3 'Notes
                    CtlNotes.Visible = False
                Case 4 'Food Pricing
                    CtlFoodPricing.Visible = False
                Case 5
                    'Documents
                    ctlDocumentScanning.Visible = False
            End Select

            'END OF CODE-SAVING VENDOR informaiton(Demographics data) changes
            TabChange()

            ' After TabChange, mSelectedIndex is the new tab, or the old tab if the save prompt
            ' was cancelled, and the matching control is prepared.
            Select Case mSelectedIndex
                Case 0 'Demographics
                    If (CtlDemographics.CheckPreConditionsOK() = True) Then
                        'Making the control visible so the process that might follow
                        'will bring the focus in. 
                        CtlDemographics.Visible = True
                        ' Demographics is re-initialised with the working object on every entry,
                        ' so it reflects any save or reload.
                        CtlDemographics.VendorInfo = mVendorInfo

                        CtlDemographics.Initialize()
                        CtlDemographics.SelectDemographicsTab1()
                    End If
                Case 1 'Redemption
                    If (CtlRedemption.CheckPreConditionsOK() = True) Then
                        'Making the control visible so the process that might follow
                        'will bring the focus in. 
                        CtlRedemption.Visible = True
                        ' Redemption needs only the vendor id and is initialised once.
                        If mIsRedemptionLoaded = False Then
                            CtlRedemption.VendorId = mVendorInfo.Vendor.VendorId
                            CtlRedemption.Initialize()
                            mIsRedemptionLoaded = True
                        End If

                    End If

                Case 2 'Event Log
                    If CtlEvents.CheckPreConditionsOK() Then

                        'Making the control visible so the process that might follow
                        'will bring the focus in. 
                        CtlEvents.Visible = True
                        Me.Cursor = Cursors.WaitCursor

                        ' Events are fetched from the vendor service when the flag is clear. The
                        ' contract selection is read before Initialize and written back afterwards
                        ' when it was not empty.
                        If mIsEventsLoaded = False Then
                            mVendorInfo.VendorEvents = Instance.VendorServicesAgent().GetVendorEvents(mVendorInfo.Vendor.VendorId)
                            mSelectedContractText = CtlEvents.SelectedContractText
                            CtlEvents.VendorInfo = mVendorInfo
                            CtlEvents.Initialize()
                            If mSelectedContractText <> "" Then
                                CtlEvents.SelectedContractText = mSelectedContractText
                            End If
                            mIsEventsLoaded = True
                        End If
                    End If

                Case 3 'Notes
                    If CtlNotes.CheckPreConditionsOK() Then

                        'Making the control visible so the process that might follow
                        'will bring the focus in. 
                        CtlNotes.Visible = True
                        ' Notes are reloaded on first entry and whenever a save has happened,
                        ' because a save replaces the working object.
                        If mIsNotesLoaded = False Or mAnythingSavedOnLastTabChange = True Then
                            CtlNotes.VendorNotes = mVendorInfo.VendorNotes
                            CtlNotes.VendorId = mVendorInfo.Vendor.VendorId
                            CtlNotes.Initialize()
                            mIsNotesLoaded = True
                        End If

                    End If

                Case 4 'Food Pricing
                    If CtlFoodPricing.CheckPreConditionsOK() Then

                        'Making the control visible so the process that might follow
                        'will bring the focus in. 
                        CtlFoodPricing.Visible = True
                        ' Food pricing gets the current working object and is re-initialised on
                        ' every entry.
                        CtlFoodPricing.VendorInfo = mVendorInfo
                        CtlFoodPricing.Initialize()
                    End If

                Case 5
                    'Documents
                    ctlDocumentScanning.VendorId = mVendorInfo.Vendor.VendorId
                    ' The vendor id and occurrence type are set before CheckPreConditionsOK, so
                    ' the check sees them.
                    ctlDocumentScanning.OccurenceTypeID = 57
                    If ctlDocumentScanning.CheckPreConditionsOK() = True Then
                        ctlDocumentScanning.Visible = True
                        ctlDocumentScanning.Initialize()
                    End If

            End Select
            'Make sure your help is correct
            If tabVendorFolder.SelectedTab Is tpDemographics Then
                ' The help keyword is chosen by comparing the selected page object itself, not a
                ' numeric index.
                Me.HelpProvider1.SetHelpKeyword(Me, "15")
            ElseIf tabVendorFolder.SelectedTab Is tpEventLog Then
                Me.HelpProvider1.SetHelpKeyword(Me, "50")
            ElseIf tabVendorFolder.SelectedTab Is tpFoodPricing Then
                Me.HelpProvider1.SetHelpKeyword(Me, "12200")
            ElseIf tabVendorFolder.SelectedTab Is tpNotes Then
                Me.HelpProvider1.SetHelpKeyword(Me, "39000")
            ElseIf tabVendorFolder.SelectedTab Is tpRedemption Then
                Me.HelpProvider1.SetHelpKeyword(Me, "60")
            ElseIf tabVendorFolder.SelectedTab Is tpDocuments Then
                Me.HelpProvider1.SetHelpKeyword(Me, "24700")
            End If

            ' The tab now showing becomes the fallback for the next cancelled or failed save.
            mOriginalTabIndex = tabVendorFolder.SelectedIndex

        Catch ex As System.Exception
            ' Errors are reported to the user here instead of being rethrown. Finally still
            ' redraws the halo, reattaches the handler and restores the cursor.
            HandleException(ex, Me.Text)
        Finally
            ReDrawHalo()
            AddHandler Me.tabVendorFolder.SelectedIndexChanged, AddressOf Me.tabVendorFolder_SelectedIndexChanged
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click

        Try
            ' On Demographics the close passes True, so choosing No does not refill the controls.
            ' Cancel returns False and keeps the form open.
            If tabVendorFolder.SelectedIndex = tpDemographics.TabIndex Then
                If SaveChanges(True) Then
                    Dispose()
                End If
            ElseIf ((tabVendorFolder.SelectedIndex = tpFoodPricing.TabIndex) And (Not CtlFoodPricing.VendorInfo Is Nothing)) Then
                If SaveChanges() Then
                    Dispose()
                End If
            Else
                Dispose()
            End If

        Catch ex As System.Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub
#End Region

#Region "User Control Events"

    ''' <summary>
    ''' Handles change notices from the events control. EventsChanged only marks the event log for
    ''' reloading. Any other kind reloads the full vendor from the service and hands it to the
    ''' demographics and events controls.
    ''' </summary>
    Private Sub CtlEvents_OnVendorInfoChange(ByVal infoTypeChanged As VendorInfoChangedEnum, Optional ByVal vendorID As String = "") Handles CtlEvents.OnVendorInfoChange
        Dim xmlVendorInfo As String
        Try
            ' A non-empty vendor id from the notice replaces the working vendor's id before the
            ' reload uses it.
            If vendorID.Length > 0 Then
                mVendorInfo.Vendor.VendorId = vendorID
            End If
            ' AddOccurence has an empty case, so it falls through to the reload below.
            ' EventsChanged exits before any service call.
            Select Case infoTypeChanged
                Case infoTypeChanged.AddOccurence
                Case infoTypeChanged.EventsChanged
                    mIsEventsLoaded = False
                    Exit Sub
            End Select

            ' The fresh service copy replaces the working object, which is why both controls are
            ' reassigned right after.
            xmlVendorInfo = ServiceAgents.ServiceInstance.VendorServices().GetVendorInfo(mVendorInfo.Vendor.VendorId)
            mVendorInfo = CType(Utilities.FromXMLToObject(xmlVendorInfo, mVendorInfo.GetType), VendorInfo)
            CtlDemographics.VendorInfo = mVendorInfo
            CtlEvents.VendorInfo = mVendorInfo
            ' After an occurrence is added or edited, the demographics fields are refilled and the
            ' title is rebuilt, since the peer group may have changed. Other kinds only refresh
            ' the demographics tab.
            If infoTypeChanged = infoTypeChanged.AddOccurence Or infoTypeChanged = infoTypeChanged.EditOccurence Then
                CtlDemographics.OnSetControlValues()
                Me.SetWindowTitle()
            Else
                CtlDemographics.RefreshDemographicsTab()
            End If
        Catch ex As System.Exception
            Throw ex
        End Try
    End Sub
    ''' <summary>
    ''' Forwards to the events handler without a vendor id, so the default "" keeps the current id.
    ''' </summary>
    Private Sub ctlDocumentScanning_OnVendorInfoChange(ByVal infoTypeChanged As VendorInfoChangedEnum, ByVal vendorID As String) Handles ctlDocumentScanning.OnVendorInfoChange
        Try
            ' Doing all same what has to be done for Events tab.
            CtlEvents_OnVendorInfoChange(infoTypeChanged)
        Catch ex As System.Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub
#End Region

#Region "Functions"

    ''' <summary>
    ''' Checks permissions in tab order and returns the first tab the staff member may open: Main 0,
    ''' Redemption 1, event log 2, Notes 3, Food Pricing 4, Documents 5. It returns Integer.MinValue
    ''' when none is allowed. For example, a staff member with only the Notes permission starts on
    ''' 3, provided CanViewEventLog is False.
    ''' </summary>
    Public Function GetFirstTabIndex() As Integer
        Dim mTabIndex As Integer = Integer.MinValue
        If ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.ViewModify, FeatureTypeEnum.VD_Main) Then
            mTabIndex = 0
            Return mTabIndex
        ElseIf ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.ViewModify, FeatureTypeEnum.VD_Redemption) Then
            mTabIndex = 1
            Return mTabIndex

        ElseIf CanViewEventLog() Then
            mTabIndex = 2
            Return mTabIndex

        ElseIf ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.ViewModify, FeatureTypeEnum.VD_Notes) Then
            mTabIndex = 3
            Return mTabIndex

        ElseIf ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.ViewModify, FeatureTypeEnum.VD_FoodPricing) Then
            mTabIndex = 4
            Return mTabIndex
        ElseIf ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.ViewModify, FeatureTypeEnum.VD_Documents) Then
            mTabIndex = 5
            Return mTabIndex
        End If
        Return mTabIndex
    End Function

    ''' <summary>
    ''' The event log tab is gated by the events control's own CanViewAnOccurence check, not by a
    ''' feature permission.
    ''' </summary>
    Private Function CanViewEventLog() As Boolean
        Return CtlEvents.CanViewAnOccurence
    End Function
#End Region

End Class
