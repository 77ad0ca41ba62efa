' Runs a dialog that adds or edits one breastfeeding peer counselor contact, held in the item the
' caller sets through BFCounselorContactListitem along with IsEdit before showing the form. On
' load, Initialize fills the WIC staff, other counselor, contact type and topic lists, then in
' edit mode copies the item's values into the controls. The two radio buttons choose whether the
' counselor comes from clinic staff or from counselors without a user id, and only the enabled
' combo is read. OK verifies the input, resolves a counselor id, saving a staff member as a new
' counselor when none is linked yet, writes the values into the item and saves it through the
' breastfeeding service agent. mBFCounselors, loaded by LoadOtherStaff, is the shared counselor
' list that Initialize and btnOK_Click search.
Imports System.Text
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.Rule
Imports DRALENIA.BPDS.DataAccess
Imports WIC.LocalCache
Imports WIC.Common
Imports WIC.Shared
Imports WIC.Utilities
Imports WIC.Shared.Security
Imports WIC.Breastfeeding

Partial Public Class frmContact

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

#Region " Private Constants "

    Private Const AddTitle As String = "Add Brestfeeding Counselor Contact"
    Private Const EditTitle As String = "Edit Brestfeeding Counselor Contact"
    ''' <summary>
    ''' Compared with the integer from Asc in the KeyPress handler, so the string is converted to
    ''' 13, the carriage return code sent by Enter.
    ''' </summary>
    Private Const EnterKey As String = "13"

#End Region

#Region " Private Member Variables "

    ''' <summary>
    ''' The contact being added or edited; btnOK_Click writes every field into it, so the caller
    ''' must supply an instance before OK is pressed.
    ''' </summary>
    Private mBFCounselorContactListItem As BFCounselorContactListItem
    ''' <summary>
    ''' Read by Initialize during Load, so it must be set before the form is shown.
    ''' </summary>
    Private mIsEdit As Boolean = False
    ''' <summary>
    ''' Holds every counselor from the service, not only the ones listed in cboOther, so lookups by
    ''' UserId in Initialize and btnOK_Click can find staff-linked counselors too.
    ''' </summary>
    Private mBFCounselors As New BFCounselors
    ''' <summary>
    ''' Clinic staff bound to cboWIC; SaveWICStaffasBFCounselor searches it by UserProfileId to get
    ''' the staff name.
    ''' </summary>
    Private mStaffMembers As New StaffMembers
    Private mResourceManager As New WIC.Common.ResourceManager
#End Region

#Region " Public Properties "

    Public Property BFCounselorContactListitem() As BFCounselorContactListItem
        Get
            BFCounselorContactListitem = mBFCounselorContactListItem
        End Get
        Set(ByVal Value As BFCounselorContactListItem)
            mBFCounselorContactListItem = Value
        End Set
    End Property

    Public Property IsEdit() As Boolean
        Get
            IsEdit = mIsEdit
        End Get
        Set(ByVal Value As Boolean)
            mIsEdit = Value
        End Set
    End Property

#End Region

#Region " Private Methods "

    ''' <summary>
    ''' Adds a Broken rule whose message is the ControlIsRequired text with the label put in place
    ''' of "{Control Label}", carrying the control's Tag.
    ''' </summary>
    Private Sub AddBrokenRequired(ByVal rules As DRALENIA.BPDS.Rules, ByVal tag As String, _
                                  ByVal label As String)
        rules.Add(New Rule(LevelTypeEnum.Broken, _
                  mResourceManager.GetString(MessagesEnum.ControlIsRequired). _
                  Replace("{Control Label}", label), _
                  "", _
                  tag))
    End Sub

    Private Sub Initialize()

        Dim counselors As New BFCounselors

        Dim filters As New Filters


        ' The lists are bound first so the edit branch below can select values that already exist
        ' in them.
        LoadWICStaff()
        LoadOtherStaff()
        LoadContactTypes()
        LoadTopics()

        If mIsEdit Then
            Text = "Edit Breastfeeding Peer Counselor Contact"
            ' In edit mode the date is shown but locked, so an existing contact keeps its date.
            uccContactDate.Value = mBFCounselorContactListItem.ContactDate
            uccContactDate.Enabled = False
            chkReferral.Checked = mBFCounselorContactListItem.Referred

            filters.Add(New Filter("BFCounselorId", _
                        OperatorType.Equal, _
                        mBFCounselorContactListItem.BFCounselorId), _
                        ComparerType.And)
            ' The search runs over the full counselor list and the code reads the first match, so
            ' the item's BFCounselorId is expected to be present in it.
            counselors = mBFCounselors.Search(filters)

            ' A non-empty UserId marks a counselor linked to a staff member; that UserId holds the
            ' staff UserProfileId, which is cboWIC's value member, so it selects the staff entry
            ' directly.
            If counselors(0).UserId.Length > 0 Then
                cboWIC.Enabled = True
                cboOther.Enabled = False
                cboWIC.SelectedValue = counselors(0).UserId
                rbWIC.Checked = True
            Else
                cboWIC.Enabled = False
                cboOther.Enabled = True
                ' Counselors without a UserId are listed in cboOther keyed by BFCounselorId.
                cboOther.SelectedValue = mBFCounselorContactListItem.BFCounselorId
                rbOther.Checked = True
            End If

            cboContactType.SelectedIndex = -1
            Dim i As Integer
            ' The loop has no early exit, so if several items share the ExternalID the last one
            ' stays selected; an empty type leaves nothing selected.
            If mBFCounselorContactListItem.ContactType.Trim.Length > 0 Then
                For i = 0 To cboContactType.Items.Count - 1
                    If mBFCounselorContactListItem.ContactType = CType(cboContactType.Items(i), WIC.LocalCache.DictionaryListItem).ExternalID Then
                        cboContactType.SelectedIndex = i
                    End If
                Next
            End If

            ' Marks each saved topic in the list; the list holds only active topics, so a saved
            ' topic that is no longer active is not selected and is left out when OK rebuilds the
            ' topics from the selection.
            For i = 0 To mBFCounselorContactListItem.BFCounselorContactTopics.Count - 1
                Dim j As Integer
                For j = 0 To lstTopics.Items.Count - 1
                    If mBFCounselorContactListItem.BFCounselorContactTopics(i).BFContactTopicId = lstTopics.Items(j).BFContactTopicId Then
                        lstTopics.SetSelected(j, True)
                        Exit For
                    End If
                Next
            Next

        Else

            Text = "Add Breastfeeding Peer Counselor Contact"

            ' Add mode starts on the WIC staff choice with today's date, so Add stays off until
            ' Other is picked.
            uccContactDate.Value = Today.Date
            cboOther.Enabled = False
            btnAdd.Enabled = False
            cboWIC.Enabled = True

        End If

    End Sub

    Private Sub LoadContactTypes()
        With cboContactType
            .BindingContext = New BindingContext
            ' Each entry's ExternalID becomes the value stored in the item's ContactType on OK.
            .DataSource = Dictionary.GetList(Dictionary.DictionaryCategoryEnum.BFContactTypes, True, False)
            .DisplayMember = "Description"
            .ValueMember = "ExternalID"
            .SelectedIndex = -1
        End With
    End Sub

    Private Sub LoadWICStaff()
        Dim ex As Exception
        Try
            ' Only staff of the current user's agency and clinic are offered.
            mStaffMembers = ServiceAgents.Instance.SystemServicesAgent().GetClinicStaffMembers( _
                                ApplicationManager.CurrentStaffMember.Location.AgencyId, _
                                ApplicationManager.CurrentStaffMember.Location.ClinicId)
            mStaffMembers.Sort("Name", SortDirection.Ascending)
            With cboWIC
                ' A fresh BindingContext gives the combo its own position, so changing its
                ' selection does not move other controls bound to the same list.
                .BindingContext = New BindingContext
                .DataSource = mStaffMembers
                .DisplayMember = "Name"
                .ValueMember = "UserProfileId"
                .SelectedIndex = -1
            End With
        Catch ex
            Throw ex
        End Try
    End Sub

    Private Sub LoadOtherStaff()
        Dim refData As New LocalReferenceData
        Dim filters As New Filters
        ' Reloads the whole list; btnAdd_Click calls this again after a new counselor is saved,
        ' refreshing both the combo and mBFCounselors.
        mBFCounselors = ServiceAgents.Instance.BreastfeedingServicesAgent().GetBFCounselors()

        ' An empty UserId keeps only counselors not linked to a staff member.
        filters.Add(New Filter("UserId", OperatorType.Equal, String.Empty), ComparerType.And)

        Dim filteredCounselors As BFCounselors = mBFCounselors.Search(filters)
        filteredCounselors.Sort("FirstName", SortDirection.Ascending)

        For Each counselor As WIC.Breastfeeding.BFCounselor In filteredCounselors
            ' Builds the display name, e.g. "Ann", "B", "Cole" gives "Ann B. Cole" and an empty MI
            ' gives "Ann Cole"; when both LastName and MI are empty no branch runs and
            ' CounselorName keeps its loaded value.
            If counselor.LastName <> String.Empty And counselor.MI <> String.Empty Then
                counselor.CounselorName = New StringBuilder(counselor.FirstName).Append(" ").Append(counselor.MI).Append(". ").Append(counselor.LastName).ToString
            ElseIf counselor.LastName = String.Empty And counselor.MI <> String.Empty Then
                counselor.CounselorName = New StringBuilder(counselor.FirstName).Append(" ").Append(counselor.MI).Append(". ").ToString
            ElseIf counselor.LastName <> String.Empty And counselor.MI = String.Empty Then
                counselor.CounselorName = New StringBuilder(counselor.FirstName).Append(" ").Append(counselor.LastName).ToString
            End If
        Next

        With cboOther
            .BindingContext = New BindingContext
            .DataSource = filteredCounselors
            .DisplayMember = "CounselorName"
            .ValueMember = "BFCounselorId"
            .SelectedIndex = -1
        End With


    End Sub

    Private Sub LoadTopics()
        Dim refData As New LocalReferenceData
        Dim topics As New BFContactTopics
        Dim filters As New Filters
        ' Only rows whose ACTIVE column is "Y" are read from the local reference table.
        filters.Add(New Filter("ACTIVE", OperatorType.Equal, "Y"), ComparerType.And)
        refData.GetData(LocalReferenceData.TableEnum.BFContactTopic, WIC.Breastfeeding.Mapping.BFContactTopicMapping.GetMappings, topics, filters, False)
        refData = Nothing
        With lstTopics
            .BindingContext = New BindingContext
            .DataSource = topics
            .DisplayMember = "Description"
            .ValueMember = "BFContactTopicId"
            .SelectedIndex = -1
        End With
    End Sub

    ''' <summary>
    ''' Creates a counselor record for the staff member picked in cboWIC and returns the id that the
    ''' save assigns.
    ''' </summary>
    Private Function SaveWICStaffasBFCounselor() As Integer
        Dim filters As Filters
        Dim counselor As BFCounselor
        Dim ex As Exception
        Try
            filters = New Filters
            counselor = New BFCounselor

            filters = New Filters()
            filters.Add(New Filter("UserProfileId", _
                                  OperatorType.Equal, cboWIC.SelectedValue), ComparerType.And)
            Dim staff As StaffMembers = mStaffMembers.Search(filters)
            ' The staff name is split on single spaces. "F M. L" gives FirstName F, MI M and
            ' LastName L; "F L" gives FirstName F and LastName L; a one-part name sets only
            ' FirstName.
            Dim nameString() As String = staff(0).Name.Trim.Split(" ")

            counselor.FirstName = nameString(0)
            If nameString.Length > 1 AndAlso nameString(1) <> String.Empty AndAlso nameString(1).IndexOf(".") <> -1 Then
                ' Remove(1, 1) drops the second character, so "B." becomes "B"; it assumes the dot
                ' directly follows a one-letter initial.
                nameString(1) = nameString(1).Remove(1, 1)
                counselor.MI = nameString(1)
            ElseIf nameString.Length = 2 Then
                counselor.LastName = nameString(1)
            End If
            ' A three-part name always takes its third part as LastName, whether or not the middle
            ' part held a dot.
            If nameString.Length = 3 Then
                counselor.LastName = nameString(2)
            End If
            ' Linking the counselor to the staff UserProfileId is what btnOK_Click later matches
            ' on through the UserId filter.
            counselor.UserId = cboWIC.SelectedValue
            counselor = ServiceAgents.Instance.BreastfeedingServicesAgent().SaveBFCounselor(counselor)
            Return counselor.BFCounselorId
        Catch ex
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' Collects every problem into one Rules set and throws a single FormVerificationException, so
    ''' all errors are reported together and btnOK_Click stops before changing the item.
    ''' </summary>
    Private Sub Verify()
        Dim message As String
        Dim rules As New DRALENIA.BPDS.Rules
        With rules
            If uccContactDate.Value Is DBNull.Value Then
                message = mResourceManager.GetString(MessagesEnum.ControlIsInvalid). _
                               Replace("{control label}", lblContactDate.Text)
                .Add(New DRALENIA.BPDS.Rule(DRALENIA.BPDS.Rule.LevelTypeEnum.Broken, _
                                        message, _
                                        "", _
                                        uccContactDate.Tag))
            End If
            ' Only the enabled combo is checked, and cboWIC wins if both are enabled.
            If cboWIC.Enabled = True Then
                If cboWIC.SelectedValue Is Nothing Then
                    .Add(New Rule(LevelTypeEnum.Broken, _
                              mResourceManager.GetString(MessagesEnum.ControlIsRequired). _
                              Replace("{Control Label}", rbWIC.Text), _
                              "", _
                              cboWIC.Tag))
                End If
            ElseIf cboOther.Enabled = True Then
                If cboOther.SelectedValue Is Nothing Then
                    .Add(New Rule(LevelTypeEnum.Broken, _
                              mResourceManager.GetString(MessagesEnum.ControlIsRequired). _
                              Replace("{Control Label}", rbOther.Text), _
                              "", _
                              cboOther.Tag))
                End If
            End If
            ' Contact type is required only while its combo is visible.
            If cboContactType.Visible Then
                If cboContactType.SelectedIndex < 0 Then
                    AddBrokenRequired(rules, cboContactType.Tag, lblContactType.Text)
                End If
            End If

            If lstTopics.SelectedItems.Count = 0 Then
                .Add(New Rule(LevelTypeEnum.Broken, _
                              mResourceManager.GetString(MessagesEnum.ControlIsRequired). _
                              Replace("{Control Label}", lblTopics.Text), _
                              "", _
                              lstTopics.Tag))
            End If
            If .Count > 0 Then
                Throw New DRALENIA.BPDS.FormVerificationException(rules)
            End If

        End With
    End Sub

    ''' <summary>
    ''' Brings the item's topic collection in line with the list selection, adding newly selected
    ''' topics and deleting ones no longer selected.
    ''' </summary>
    Private Sub GetTopics()
        Dim filters As Filters

        Dim topics As New BFCounselorContactTopics
        Dim topic As BFCounselorContactTopic

        Dim selectedTopics As New BFCounselorContactTopics
        Dim i As Integer
        Dim j As Integer
        Dim k As Integer
        Dim ex As Exception

        Try
            For i = 0 To lstTopics.SelectedItems.Count - 1
                topic = New BFCounselorContactTopic
                topic.BFContactTopicId = lstTopics.SelectedItems(i).BFContactTopicId
                selectedTopics.Add(topic)
            Next

            ' Adds new Topics added to selectedTopics Collection to BFCounselorContactListItem collection
            For j = 0 To lstTopics.SelectedItems.Count - 1
                filters = New Filters()
                filters.Add(New Filter("BFContactTopicId", OperatorType.Equal, selectedTopics(j).BFContactTopicId), ComparerType.And)
                If Not mBFCounselorContactListItem.BFCounselorContactTopics.Contains(filters) Then
                    mBFCounselorContactListItem.BFCounselorContactTopics.Add(selectedTopics(j))
                End If
            Next

            ' deletes the topic from the collection if it is no longer selected
            For k = mBFCounselorContactListItem.BFCounselorContactTopics.Count - 1 To 0 Step -1

                filters = New Filters()
                filters.Add(New Filter("BFContactTopicId", OperatorType.Equal, mBFCounselorContactListItem.BFCounselorContactTopics(k).BFContactTopicId), ComparerType.And)
                If Not selectedTopics.Contains(filters) And mBFCounselorContactListItem.BFCounselorContactTopics.Contains(filters) Then
                    mBFCounselorContactListItem.BFCounselorContactTopics.Delete(k)
                End If
            Next

            filters = Nothing

        Catch ex
            Throw ex
        End Try

    End Sub

#End Region

#Region " Form Event Handlers "

    Private Sub frmContact_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Cursor = Cursors.WaitCursor
        Try
            Dim resourceMananger As New WIC.Common.ResourceManager
            Icon = resourceMananger.GetIcon(IconsEnum.WIC)
            resourceMananger = Nothing
            Initialize()
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

#End Region

#Region " Control Event Handlers "

    Private Sub rbWIC_Changed(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbWIC.CheckedChanged
        If rbWIC.Checked Then
            cboWIC.Enabled = True
            btnAdd.Enabled = False
        Else
            cboWIC.SelectedIndex = -1
            cboWIC.SelectedIndex = -1
            cboWIC.Enabled = False
        End If
    End Sub

    Private Sub rbOther_Changed(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbOther.CheckedChanged
        If rbOther.Checked Then
            cboOther.Enabled = True
            btnAdd.Enabled = True
        Else
            cboOther.SelectedIndex = -1
            cboOther.SelectedIndex = -1
            cboOther.Enabled = False
            btnAdd.Enabled = False
        End If
    End Sub

    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnOK.Click
        Cursor = Cursors.WaitCursor
        Dim ex As Exception
        Dim filters As Filters
        Dim contactTopic As BFCounselorContactTopic
        Try
            filters = New Filters()
            ' Verify throws on bad input, so nothing below runs and the catch keeps the dialog
            ' open.
            Verify()
            filters.Add(New Filter("UserId", OperatorType.Equal, cboWIC.SelectedValue), ComparerType.And)
            If cboWIC.Enabled Then
                ' No counselor has this staff member's id yet, so one is saved first and its new
                ' id is used.
                If Not mBFCounselors.Contains(filters) Then
                    mBFCounselorContactListItem.BFCounselorId = SaveWICStaffasBFCounselor()
                    mBFCounselorContactListItem.BFCounselorName = cboWIC.Text
                Else
                    Dim counselor As BFCounselors = mBFCounselors.Search(filters)
                    mBFCounselorContactListItem.BFCounselorId = counselor(0).BFCounselorId
                    ' CounselorName is built here only for counselors without a UserId, so a
                    ' staff-linked counselor may have none and the combo text is used.
                    If counselor(0).CounselorName Is Nothing Then
                        mBFCounselorContactListItem.BFCounselorName = cboWIC.Text
                    Else
                        mBFCounselorContactListItem.BFCounselorName = counselor(0).CounselorName
                    End If
                End If
            Else
                If cboOther.Enabled Then
                    ' cboOther's value member is BFCounselorId, so the selected value is the
                    ' counselor id itself.
                    mBFCounselorContactListItem.BFCounselorId = CType(cboOther.SelectedValue, Integer)
                    mBFCounselorContactListItem.BFCounselorName = cboOther.Text
                End If
            End If

            mBFCounselorContactListItem.ContactDate = uccContactDate.Value
            mBFCounselorContactListItem.Referred = chkReferral.Checked
            mBFCounselorContactListItem.ContactType = cboContactType.SelectedValue
            GetTopics()
            ' Replaces the topics with a new collection holding exactly the selected topics in
            ' list order.
            mBFCounselorContactListItem.BFCounselorContactTopics = New BFCounselorContactTopics
            Dim i As Integer
            For i = 0 To lstTopics.SelectedItems.Count - 1
                contactTopic = New BFCounselorContactTopic
                contactTopic.BFContactTopicId = CType(lstTopics.SelectedItems(i), BFContactTopic).BFContactTopicId
                mBFCounselorContactListItem.BFCounselorContactTopics.Add(contactTopic)
            Next i

            ' The save returns the item that replaces the field, so the display name is kept and
            ' put back on the returned item.
            Dim name As String = mBFCounselorContactListItem.BFCounselorName
            mBFCounselorContactListItem = ServiceAgents.Instance.BreastfeedingServicesAgent().SaveBFCounselorContact(mBFCounselorContactListItem)
            mBFCounselorContactListItem.BFCounselorName = name

            DialogResult = DialogResult.OK

        Catch ex
            HandleException(ex, Me.Text)
            ' None stops the button from closing the form after an error.
            DialogResult = DialogResult.None
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        Cursor = Cursors.WaitCursor
        Dim frmCounselor As New frmCounselor()
        Try
            ' On OK the list is reloaded so the new counselor appears, then it is selected by the
            ' id on frmCounselor's BFCounselor.
            If frmCounselor.ShowDialog = DialogResult.OK Then
                LoadOtherStaff()
                cboOther.SelectedValue = frmCounselor.BFCounselor.BFCounselorId
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            frmCounselor.Dispose()
            Cursor = Cursors.Default
        End Try

    End Sub

#End Region

    Private Sub frmContact_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        ' Enter anywhere on the form runs the same path as clicking OK.
        If Asc(e.KeyChar) = EnterKey Then
            btnOK_Click(sender, e)
        End If
    End Sub

    Private Sub uccContactDate_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles uccContactDate.KeyPress
        ' Setting Handled to True swallows the key, so the date control only receives keys for
        ' which IsSpecialChar returns True.
        e.Handled = Not WIC.Common.Utilities.IsSpecialChar(AscW(e.KeyChar))
    End Sub
End Class
