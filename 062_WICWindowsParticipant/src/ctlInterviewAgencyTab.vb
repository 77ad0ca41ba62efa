' Shows a participant's nutrition assessment contacts as a tree of dates under one root node,
' shows the selected contact's questions, answers and risk factors, and lets staff add, edit or
' delete contacts. OnSetControlValues decides whether contacts from earlier certifications are
' listed and calls DisplayVenaContacts, which rebuilds the tree, selects the newest contact and
' ends by calling SetEnableFlagOnButtons. Selecting a dated node loads a quick view from the
' participant service into the text box and risk factor list, then recomputes the buttons. Add and
' Edit open a dialog on a copy of the participant and adopt the copy only on OK. Delete removes
' the contact through the service, reloads the participant and reassigns risk factors from the
' newest remaining contact. Button state is recomputed from the mode, the certification state and
' whether today's contact is selected.
#Region "Imports Statements"
Imports DRALENIA.BPDS.DataAccess
Imports WIC.Common
Imports WIC.Participant
Imports WIC.Security
Imports WIC.[Shared].Security
#End Region

#Region "Namespace"
#End Region

Public Class ctlInterviewAgencyTab
    Inherits ctlParticipantControlBase

#Region "Control Properties"

    Public ReadOnly Property AddButton() As Button
        Get
            Return btnAddContact
        End Get
    End Property

    ''' <summary>
    ''' DisplayVenaContacts always adds exactly one root node, so this is true only when that root
    ''' has at least one dated child node.
    ''' </summary>
    Public ReadOnly Property HasContacts() As Boolean
        Get
            Return (tvVenaContacts.Nodes.Count = 1 AndAlso tvVenaContacts.Nodes(0).Nodes.Count > 0)
        End Get
    End Property

    ''' <summary>
    ''' Outside the guided certification script, or when the participant or certification is
    ''' missing, this is the default Date value. btnDeleteContact_Click passes it to
    ''' GetLatestContact.
    ''' </summary>
    Private ReadOnly Property CertStartDate() As Date
        Get
            If Me.Mode = ModeEnum.CertGuidedScript AndAlso Not Me.Participant Is Nothing AndAlso Not Me.Participant.Certification Is Nothing Then
                Return Me.Participant.Certification.StartDate
            Else
                Return Nothing
            End If
        End Get
    End Property

#End Region

#Region "Declarations"
    ''' <summary>
    ''' True lists contacts from every certification. False lists only contacts whose CertStartDate
    ''' matches the current certification. Set by OnSetControlValues before each rebuild.
    ''' </summary>
    Private mShowPreviousContacts As Boolean
    Private mContact As NutritionAssessmentContactPackage
#End Region

#Region "Public Methods"
    'C0518
    Public Sub DisplayVenaContacts()
        Dim objResourceManager As New ResourceManager
        Dim objParent As TreeNode
        Dim blnIsFirstNode As Boolean
        Dim objImageList As New ImageList
        Dim objContact As NutritionAssessmentContact

        ' The same root node is used whether or not there are contacts, so HasContacts can count
        ' on a single root.
        objParent = New TreeNode()
        blnIsFirstNode = True

        Try

            If Not Me.Participant.VenaContacts Is Nothing _
                AndAlso Me.Participant.VenaContacts.Count > 0 Then

                ' Sorting newest first makes the first child added the most recent contact, which
                ' is the one selected below.
                Me.Participant.VenaContacts.Sort("ContactDate", SortDirection.Descending)
            End If

            tvVenaContacts.Nodes.Clear()

            objImageList.Images.Add(objResourceManager.GetImage(12))
            objImageList.Images.Add(objResourceManager.GetImage(23))

            ' The new image list replaces the old one on every rebuild. The old list is disposed
            ' so repeated rebuilds do not leak image lists.
            Dim objOldImageList As ImageList = tvVenaContacts.ImageList
            tvVenaContacts.ImageList = objImageList
            If objOldImageList IsNot Nothing AndAlso objOldImageList IsNot objImageList Then
                objOldImageList.Dispose()
            End If
            tvVenaContacts.HideSelection = False

            ' With no contacts only the root is shown. The detail panes are cleared because no
            ' AfterSelect will load or clear them for a contact.
            If Me.Participant.VenaContacts Is Nothing OrElse Me.Participant.VenaContacts.Count = 0 Then

                objParent.Text = "Nutrition Assessment Contacts"
                objParent.ImageIndex = 0
                objParent.SelectedImageIndex = 0
                tvVenaContacts.Nodes.Add(objParent)
                tvVenaContacts.Select()

                ' Clears the detail panes directly, since no dated node will be selected to load
                ' them.
                rtbQuestionsAndAnswers.Text = String.Empty
                lstRiskFactors.Items.Clear()
            Else

                objParent.Text = "Nutrition Assessment Contacts"
                objParent.ImageIndex = 0
                objParent.SelectedImageIndex = 0
                tvVenaContacts.Nodes.Add(objParent)

                If mShowPreviousContacts Then

                    Me.Participant.VenaContacts.Sort("ContactDate", SortDirection.Descending)
                    For Each objContact In Me.Participant.VenaContacts
                        Dim objNode As TreeNode
                        objNode = New TreeNode()
                        objNode.Text = Format(objContact.ContactDate, "MM/dd/yyyy")
                        objNode.ImageIndex = 1
                        objNode.SelectedImageIndex = 1
                        objParent.Nodes.Add(objNode)
                        ' Only the first and newest contact becomes SelectedNode, so the detail
                        ' panes open on the latest contact.
                        If blnIsFirstNode Then
                            tvVenaContacts.SelectedNode = objNode
                            blnIsFirstNode = False
                        End If
                        ' Any listed contact dated today disables Add. SetEnableFlagOnButtons,
                        ' called at the end, then sets the final state of all three buttons.
                        If (objContact.ContactDate = Today) Then
                            btnAddContact.Enabled = False
                        End If
                    Next
                Else

                    For Each objContact In Me.Participant.VenaContacts
                        ' Only contacts whose CertStartDate equals the current certification's
                        ' StartDate are listed. The count of children can therefore be smaller
                        ' than VenaContacts.Count.
                        If mParticipant.Certification.StartDate = objContact.CertStartDate Then
                            Dim objNode As TreeNode
                            objNode = New TreeNode()
                            objNode.Text = Format(objContact.ContactDate, "MM/dd/yyyy")
                            objNode.ImageIndex = 1
                            objNode.SelectedImageIndex = 1
                            objParent.Nodes.Add(objNode)
                            If blnIsFirstNode Then
                                tvVenaContacts.SelectedNode = objNode
                                blnIsFirstNode = False
                            End If
                        End If
                    Next

                End If
                tvVenaContacts.ExpandAll()
                tvVenaContacts.Select()
            End If

            ' Report modes hide the three buttons. SetEnableFlagOnButtons still sets their Enabled
            ' state, but they stay invisible.
            If WIC.Common.Utilities.ApplicationMode = WIC.Common.Utilities.ApplicationModeType.CertWithReports Or WIC.Common.Utilities.ApplicationMode = WIC.Common.Utilities.ApplicationModeType.ReportsOnly Then
                btnAddContact.Visible = False
                btnEditContact.Visible = False
                btnDeleteContact.Visible = False
            End If

            SetEnableFlagOnButtons()

        Catch objException As Exception
            HandleException(objException)
        End Try


    End Sub

    ''' <summary>
    ''' Sets the three buttons directly and skips the certification and date rules in
    ''' SetEnableFlagOnButtons.
    ''' </summary>
    Public Overrides Sub EnableControls(ByVal enable As Boolean)
        btnAddContact.Enabled = enable
        btnDeleteContact.Enabled = enable
        btnEditContact.Enabled = enable
    End Sub

#End Region

#Region "Private Methods"
    'Returns true if there is no Participant or Certification, the Certification is not active,
    'or the Certification is pending for the member in the Participant Folder; this disables the buttons
    Private Function AutoDisableButtons() As Boolean
        If Participant Is Nothing Then
            Return True
        End If
        If Participant.Certification Is Nothing Then
            Return True
        End If
        If Not Participant.Certification.IsActive Then
            Return True
        End If
        ' In the participant folder, a member whose pending certification is the current one is
        ' treated like an inactive certification.
        If Me.Mode = ModeEnum.ParticipantFolder AndAlso Me.Participant.Member IsNot Nothing AndAlso Me.Participant.Member.PendingCertificationId = Me.Participant.Certification.CertificationId Then
            Return True
        End If
        Return False
    End Function

    'Refer to SCR 768 - Fixed defect with button access for fully certified agencies.
    'Refer to SCR 890 - Changed GOT to allow adding contacts during a Cert if cert end date is null or > today
    Private Sub SetEnableFlagOnButtons()
        Try

            ' Checks run in a fixed order. The auto-disable case wins first, and the in-process
            ' check at the end can still turn off buttons that the earlier branches enabled.
            If AutoDisableButtons() Then
                btnAddContact.Enabled = False
                btnEditContact.Enabled = False
                btnDeleteContact.Enabled = False
            ElseIf Me.Participant.VenaContacts Is Nothing OrElse Me.Participant.VenaContacts.Count = 0 Then
                ' AutoDisableButtons has already ruled out a missing certification here. So in the
                ' participant folder, Add is enabled only when the certification has an EndDate
                ' set, while the guided script always allows it.
                btnAddContact.Enabled = (Mode = ModeEnum.CertGuidedScript Or Not (Me.Participant.Certification IsNot Nothing AndAlso Me.Participant.Certification.EndDate = Nothing))
                btnEditContact.Enabled = False
                btnDeleteContact.Enabled = False
            Else

                '   These are contacts from the current Cert only
                Dim objCollection As NutritionAssessmentContacts

                'Filter out contacts for this cert only
                objCollection = New NutritionAssessmentContacts
                For Each objVenaContact As NutritionAssessmentContact In Me.Participant.VenaContacts
                    ' The participant folder counts every contact. Other modes count only contacts
                    ' of the current certification, matching the tree built by DisplayVenaContacts
                    ' when previous contacts are hidden.
                    If Mode = ModeEnum.ParticipantFolder OrElse (Not Participant.Certification Is Nothing AndAlso objVenaContact.CertStartDate = Participant.Certification.StartDate) Then
                        objCollection.Add(objVenaContact)
                    End If
                Next
                objCollection.Sort("ContactDate", SortDirection.Descending)

                ' After the descending sort, index 0 is the newest counted contact, so a contact
                ' already dated today blocks a second Add on the same day.
                If objCollection.Count > 0 AndAlso objCollection(0).ContactDate = Today Then
                    btnAddContact.Enabled = False
                Else
                    btnAddContact.Enabled = True 'SCR 890 - SCR 768 - Set this to enabled so user can add contacts during Cert
                End If

                Dim blnEnableButtons As Boolean = False
                ' Edit and Delete need today's node to be selected. In the participant folder they
                ' also need the newest contact to have no certification start date, so contacts
                ' tied to a certification stay read only there.
                If IsTodaySelected() AndAlso objCollection.Count > 0 Then
                    'Make sure the contact is from current cert and is not readonly
                    If Mode = ModeEnum.CertGuidedScript Then
                        blnEnableButtons = True
                    ElseIf Mode = ModeEnum.ParticipantFolder AndAlso objCollection(0).CertStartDate = Nothing Then
                        blnEnableButtons = True
                    End If
                End If
                btnEditContact.Enabled = blnEnableButtons
                btnDeleteContact.Enabled = blnEnableButtons
            End If

            'SCR 22422 - End
            If Me.Participant.IsCertificationInProcess Or (Me.Participant.IsMidCertificationAssessmentInProcess AndAlso Me.Mode <> ModeEnum.CertGuidedScript) Then
                btnAddContact.Enabled = False
                btnEditContact.Enabled = False
                btnDeleteContact.Enabled = False
            End If

        Catch objException As Exception
            HandleException(objException)
        End Try
    End Sub

    'SCR 22422
    Private Function IsTodaySelected() As Boolean

        ' The root node's text is not a date, so selecting the root returns False. Only a dated
        ' child whose date equals today returns True.
        If tvVenaContacts.Nodes.Count <= 0 OrElse tvVenaContacts.SelectedNode Is Nothing _
            OrElse Not IsDate(tvVenaContacts.SelectedNode.Text) _
            OrElse CDate(tvVenaContacts.SelectedNode.Text) <> Today Then
            Return False
        End If

        Return True
    End Function

    ''' <summary>
    ''' Used for both Add and Edit. The dialog always opens on today's date, which matches the rule
    ''' that Edit is enabled only when today's contact is selected.
    ''' </summary>
    Public Sub ModifyContact(ByVal AccessVerb As AccessVerb)
        Dim enuMinimumAccess As AccessLevelTypeEnum = Nothing
        Dim strVerb As String = Nothing

        ' These lookups run outside the Try, so an exception from them reaches the caller instead
        ' of HandleException.
        enuMinimumAccess = WIC.Security.SecurityUtilities.GetMinimumAccessLevel(AccessVerb)
        strVerb = WIC.Security.SecurityUtilities.GetAccessVerbString(AccessVerb).ToLower()

        Try

            ' The minimum access level comes from the verb, so Add and Edit are checked against
            ' different levels on the same feature.
            If Not ApplicationManager.CurrentStaffMember.HasPermission(enuMinimumAccess, FeatureTypeEnum.NutritionAssessmentContacts) Then

                ResourceManager.ThrowStandardMessage(5109, strVerb, "Nutrition Assessment Contacts")
                Exit Sub

            End If

            ' Applies to Add and to any AccessVerb value ordered at or above it.
            If AccessVerb >= WIC.Security.AccessVerb.Add Then

                ' False only when the parent form is named frmParticipantFolder. Otherwise,
                ' including when there is no parent form, it is True.
                Dim blnIsParticipantSelected As Boolean = Not (Me.ParentForm IsNot Nothing AndAlso Me.ParentForm.Name = "frmParticipantFolder")

                mParticipant.VerifyCanAddVenaContact(blnIsParticipantSelected)

            End If

            Using frmContact As frmInterviewAgencyContact = New frmInterviewAgencyContact(Me.Mode)

                ' The dialog gets a clone of the parent form's icon, not the same Icon object, or
                ' no icon when the parent has none.
                frmContact.Icon = If(Me.ParentForm Is Nothing OrElse Me.ParentForm.Icon Is Nothing, Nothing, CType(Me.ParentForm.Icon.Clone(), System.Drawing.Icon))
                frmContact.ContactDate = Today
                ' The dialog edits a copy, so cancelling leaves mParticipant unchanged.
                frmContact.Participant = mParticipant.Copy

                If frmContact.ShowDialog = System.Windows.Forms.DialogResult.OK Then

                    Me.Cursor = Cursors.WaitCursor

                    ' Only on OK does the edited copy replace the participant. The tree and
                    ' buttons are then rebuilt from it, and the parent is told to refresh.
                    mParticipant = frmContact.Participant
                    ReloadContacts()
                    Me.OnRefreshParent()

                End If

            End Using

        Catch objException As Exception
            HandleException(objException)
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    Private Sub btnAddContact_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddContact.Click
        Try

            'D-08518
            If ServiceAgents.Instance.ParticipantServicesAgent.CheckForDuplicateNutritionAssessmentContact(mParticipant.StateWicId, Date.Today, 0) Then
                ResourceManager.ThrowStandardMessage(10684, "nutrition assessment contact")
            End If
            ModifyContact(AccessVerb.Add)

        Catch objException As Exception
            HandleException(objException)
        End Try

    End Sub

    ''' <summary>
    ''' Rebuilds the tree first, so the button rules see the new selection, then recomputes the
    ''' buttons.
    ''' </summary>
    Private Sub ReloadContacts()
        DisplayVenaContacts()
        SetEnableFlagOnButtons()
    End Sub

    Private Sub btnEditContact_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEditContact.Click
        ModifyContact(AccessVerb.Edit)

    End Sub

    ''' <summary>
    ''' Returns the first contact for this participant whose ContactDate equals the given date at
    ''' midnight. Any exception is swallowed and yields Nothing, the same as when no contact
    ''' matches.
    ''' </summary>
    Private Function GetSelectedContact(ByVal ContactDate As DateTime) As NutritionAssessmentContact

        Try

            ContactDate = ContactDate.Subtract(ContactDate.TimeOfDay)

            If Not Me.Participant.VenaContacts Is Nothing _
                AndAlso Me.Participant.VenaContacts.Count > 0 Then

                Dim intIndex As Integer
                Dim objVenaContact As NutritionAssessmentContact

                For intIndex = 0 To Me.Participant.VenaContacts.Count - 1

                    objVenaContact = Me.Participant.VenaContacts.Item(intIndex)

                    If Not objVenaContact Is Nothing _
                        AndAlso objVenaContact.StateWICID = Me.Participant.StateWicId Then
                        If objVenaContact.ContactDate.Subtract(ContactDate.TimeOfDay) = ContactDate Then
                            Return objVenaContact
                        End If
                    End If

                Next

            End If

        Catch
        End Try

        Return Nothing

    End Function

    Private Sub btnDeleteContact_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeleteContact.Click
        Try

            Dim objContact As NutritionAssessmentContact
            Dim objNode As TreeNode
            Dim strPrompt As String

            If Not ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.DeleteObject, FeatureTypeEnum.NutritionAssessmentContacts) Then

                ResourceManager.ThrowStandardMessage(5109, "delete", "Nutrition Assessment Contact")
                Exit Sub

            End If

            ' CDate needs a dated child node. The Delete button is enabled only after
            ' IsTodaySelected has confirmed one, and a failed parse falls to HandleException.
            objNode = tvVenaContacts.SelectedNode
            objContact = GetSelectedContact(CDate(objNode.Text))

            If objContact IsNot Nothing Then

                strPrompt = ResourceManager.GetString(10617, "delete", "Nutrition Assessment Contact")
                ' Warns that deleting a contact with assigned risk factors also removes those risk
                ' factors.
                If objContact.RFAssigned = "Y" Then
                    strPrompt = "Risk factors assigned during the contact will be removed." & vbNewLine & strPrompt
                End If

                ' DefaultButton2 makes No the default answer, so pressing Enter does not delete.
                If MsgBox(strPrompt, MsgBoxStyle.DefaultButton2 + MsgBoxStyle.Question + MsgBoxStyle.YesNo, Me.ParentForm.Text) = MsgBoxResult.Yes Then

                    Try
                        Me.Cursor = Cursors.WaitCursor
                        'Delete the contact
                        ServiceAgents.Instance.ParticipantServicesAgent.DeleteNutritionAssessmentContact(Me.Participant.StateWicId, objContact.ContactDate)
                        tvVenaContacts.Nodes.Remove(objNode)

                        ' The participant is fetched again after the delete so the risk factor
                        ' logic works on the server's state, not on the local copy.
                        mParticipant = ServiceAgents.Instance.ParticipantServicesAgent.GetParticipant(mParticipant.StateWicId)

                        ' Outside the guided script CertStartDate is the default Date value. That
                        ' value is what GetLatestContact receives in that case.
                        Dim objLastContact As NutritionAssessmentContact = mParticipant.VenaContacts.GetLatestContact(Me.CertStartDate)
                        Dim objAssessmentPackage As NutritionAssessmentContactPackage = Nothing
                        If objLastContact IsNot Nothing Then
                            'Get the last contact prior to the one that was deleted
                            objAssessmentPackage = ServiceAgents.Instance.ParticipantServicesAgent.GetNutritionAssessmentContacts(objLastContact.StateWICID, Nothing, objLastContact.ContactDate)
                        End If
                        ' Risk factors come from the newest remaining contact's package. With no
                        ' remaining contact, existing certification risk factors are cleared with
                        ' an empty string. Both calls pass "N".
                        If objAssessmentPackage IsNot Nothing Then
                            mParticipant.AssignRiskFactors(objAssessmentPackage.GetAssignedRiskFactors(), "N")
                        ElseIf mParticipant.CertificationRiskFactorsCount > 0 Then
                            mParticipant.AssignRiskFactors(String.Empty, "N")
                        End If
                        ' The service and save calls happen only when reassignment changed
                        ' something, so a delete that leaves the risk factors as they were makes
                        ' no extra save.
                        If mParticipant.HasRiskFactorsChanged Then
                            ServiceAgents.Instance.ParticipantServicesAgent.AssignRiskFactors(mParticipant.StateWicId, mParticipant.GetRiskFactorChanges)
                            mParticipant = ServiceAgents.Instance.ParticipantServicesAgent.SaveParticipant(mParticipant)
                        End If

                    Finally
                        'Refresh the Participant Tree View
                        ' This refresh runs even when a service call throws; the exception
                        ' then reaches the outer handler.
                        Me.OnRefreshParent()

                    End Try

                End If

            End If

        Catch objException As Exception
            HandleException(objException)
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    Private Sub tvVenaContacts_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles tvVenaContacts.AfterSelect
        Dim contactDate As Date

        Try

            ' The panes are cleared first, so the root node or an unmatched date leaves them
            ' empty.
            rtbQuestionsAndAnswers.Text = ""
            lstRiskFactors.Items.Clear()

            If IsDate(e.Node.Text) Then

                Dim objNode As TreeNode
                Dim objContact As NutritionAssessmentContact
                Dim dsQuickView As DataSet

                objNode = tvVenaContacts.SelectedNode
                ' contactDate keeps its default value for the root node, so the guided-script
                ' override in Finally does not fire for it.
                contactDate = CDate(objNode.Text)
                objContact = GetSelectedContact(CDate(objNode.Text))

                If objContact IsNot Nothing Then

                    ' Table 0 holds the question and answer rows, and table 1 holds the risk
                    ' factor rows. Each is loaded only if present.
                    dsQuickView = ServiceAgents.Instance.ParticipantServicesAgent.GetNutritionAssessmentQuickView(objContact.StateWICID, objContact.CertStartDate, objContact.ContactDate)

                    If dsQuickView IsNot Nothing Then
                        If dsQuickView.Tables.Count > 0 Then
                            LoadContactText(dsQuickView.Tables(0))
                        End If
                        If dsQuickView.Tables.Count > 1 Then
                            LoadContactRiskFactors(dsQuickView.Tables(1))
                        End If
                    End If

                End If

            End If

        Catch objException As Exception
            HandleException(objException)
        Finally
            ' Runs even after an error, so the buttons always follow the current selection.
            SetEnableFlagOnButtons()

            ' During a mid-certification assessment in the guided script, selecting today's
            ' contact turns Edit and Delete on and Add off. This replaces the state
            ' SetEnableFlagOnButtons just set, including its in-process disable.
            If Mode = ModeEnum.CertGuidedScript And _
                Participant.IsMidCertificationAssessmentInProcess And contactDate = Today Then
                btnAddContact.Enabled = False
                btnEditContact.Enabled = True
                btnDeleteContact.Enabled = True

            End If
        End Try

    End Sub

    Private Sub LoadContactText(ByVal dtData As DataTable)
        Dim strKey As String
        Dim strValue As String

        Try

            ' Assumes AfterSelect has cleared the text. Each Text assignment replaces the whole
            ' content, and positions are read from TextLength after each step.
            rtbQuestionsAndAnswers.SuspendLayout()

            If dtData IsNot Nothing Then

                Dim drData As DataRow
                Dim lstIndexes As New List(Of Integer)
                Dim lstLenghts As New List(Of Integer)
                Dim lstColors As New List(Of Color)
                Dim strColumnDisplayType As String
                Dim strColumnDescription As String
                Dim intCounter As Integer
                Dim intBeforeAppendLenght As Integer
                Dim intAppendLenght As Integer

                strColumnDisplayType = "DisplayType"
                strColumnDescription = "Description"

                intBeforeAppendLenght = 0
                intAppendLenght = 0

                For Each drData In dtData.Rows

                    strKey = "" & drData(strColumnDisplayType)
                    ' Embedded CR LF pairs become a single LF, so every line break counts as
                    ' one character in the TextLength offsets recorded for colouring.
                    strValue = WIC.Common.Utilities.DisplayString("" & drData(strColumnDescription)).Replace(vbNewLine, vbLf)

                    ' After the first row, each row starts on a new line. The offset is moved past
                    ' the LF so the colour range starts at the row's prefix.
                    If intBeforeAppendLenght > 0 Then
                        rtbQuestionsAndAnswers.Text &= vbLf
                        intBeforeAppendLenght = rtbQuestionsAndAnswers.TextLength
                    End If

                    ' A Q row after the first gets a second LF, which leaves a blank line before
                    ' each new question. For example, "A: Yes" then "Q: Go?" gives "A: Yes"
                    ' followed by two line feeds and then "Q: Go?".
                    If strKey = "Q" AndAlso intBeforeAppendLenght > 0 Then
                        rtbQuestionsAndAnswers.Text &= vbLf
                        intBeforeAppendLenght = rtbQuestionsAndAnswers.TextLength
                    End If

                    rtbQuestionsAndAnswers.Text &= strKey & ": " & strValue
                    intAppendLenght = rtbQuestionsAndAnswers.TextLength - intBeforeAppendLenght

                    If intAppendLenght > 0 Then
                        ' A and C rows are coloured blue and R rows red. Q rows and any other key
                        ' keep the default colour.
                        Select Case strKey
                            Case "A", "C"
                                lstIndexes.Add(intBeforeAppendLenght)
                                lstLenghts.Add(intAppendLenght)
                                lstColors.Add(Drawing.Color.Blue)

                            Case "R"
                                lstIndexes.Add(intBeforeAppendLenght)
                                lstLenghts.Add(intAppendLenght)
                                lstColors.Add(Drawing.Color.Red)
                        End Select
                    End If

                    intBeforeAppendLenght = rtbQuestionsAndAnswers.TextLength
                Next

                ' Colours are applied only after all text is in place, because each assignment
                ' to Text replaces the content and drops earlier formatting. Each range
                ' includes the row's prefix: rows "Q: Eat?" then "A: Yes" give "Q: Eat?" + LF
                ' + "A: Yes" and a blue range of start 8, length 6.
                For intCounter = 0 To lstIndexes.Count - 1
                    rtbQuestionsAndAnswers.SelectionStart = lstIndexes(intCounter)
                    rtbQuestionsAndAnswers.SelectionLength = lstLenghts(intCounter)
                    rtbQuestionsAndAnswers.SelectionColor = lstColors(intCounter)
                Next

                ' Clears the last colouring selection, so the caret rests at the start with
                ' nothing highlighted.
                rtbQuestionsAndAnswers.SelectionStart = 0
                rtbQuestionsAndAnswers.SelectionLength = 0
            End If

        Finally
            rtbQuestionsAndAnswers.ResumeLayout()
        End Try

    End Sub

    Private Sub LoadContactRiskFactors(ByVal dtData As DataTable)
        Try

            lstRiskFactors.SuspendLayout()

            If dtData IsNot Nothing Then

                Dim drData As DataRow
                Dim strColumnValue As String

                strColumnValue = "Description"

                For Each drData In dtData.Rows

                    ' Items are only appended here. AfterSelect clears the list before calling
                    ' this method.
                    lstRiskFactors.Items.Add("" & drData(strColumnValue))

                Next

            End If

        Finally
            lstRiskFactors.ResumeLayout()
        End Try

    End Sub

    Protected Overrides Sub OnSetControlValues()
        ' The participant folder always lists every contact. Other modes list previous
        ' certifications' contacts only while a mid-certification assessment is in process.
        If Me.Mode = ModeEnum.ParticipantFolder Then
            mShowPreviousContacts = True
        Else
            If Me.Participant.IsMidCertificationAssessmentInProcess Then
                mShowPreviousContacts = True
            Else
                mShowPreviousContacts = False
            End If
        End If

        DisplayVenaContacts()

    End Sub

    Public Sub HandleException(ByVal ex As Exception)
        ' Requires the control to sit on a form of the cast Form type. It passes the parent form's
        ' title along with the exception.
        CType(Me.ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, Me.ParentForm.Text)
    End Sub

#End Region

End Class

#Region "End Namespace"
#End Region
