''' <summary>
''' Lets a user view and edit the authorized representative details held on a Household, then save
''' them through the participant services agent. The caller assigns Household before the form loads.
''' Load copies the stored names into the text boxes and fills the four dictionary combos, each
''' starting from the household's stored value for that field. OK runs Verify first, so a missing
''' first or last name raises a verification exception and SaveHousehold never runs; otherwise the
''' controls are written back onto mHousehold, saved, and DialogResult becomes OK. Key-press
''' handlers limit which characters the name boxes accept, and one layout handler styles all four
''' combos.
''' </summary>
Public Class frmHouseholdNewRep

    ' ---------------------------------------------------------------------------------------------
    ' Declare Member Variabes
    ' ---------------------------------------------------------------------------------------------

    Private mHousehold As WIC.Participant.Household

    ' ---------------------------------------------------------------------------------------------
    ' Define Properties
    ' ---------------------------------------------------------------------------------------------

    Public Property Household() As WIC.Participant.Household
        Get
            Return mHousehold
        End Get
        Set(ByVal Value As WIC.Participant.Household)
            ' The Load handler reads this object without a null check, so it must be assigned
            ' before the form is shown.
            mHousehold = Value
        End Set
    End Property

    ' ---------------------------------------------------------------------------------------------
    ' Declare Private Procedures
    ' ---------------------------------------------------------------------------------------------
    Private Sub LoadRelationship()
        ' Stays Nothing when no household is set; otherwise it carries the household's current
        ' relationship value into the combo load.
        Dim strRelationship As Object = Nothing

        Try
            ' Load Relationship values into the Relationship combo for a selection list
            If Not mHousehold Is Nothing Then strRelationship = mHousehold.AuthRepRelationship
            ucboRelationship.Load(LocalCache.Dictionary.DictionaryCategoryEnum.AuthRepRelationship, False, True, strRelationship)
            ' Runs after Load so that it acts on the rows just filled.
            ucboRelationship.HideInactiveRows()
        Catch ex As Exception
            ' Errors are reported here rather than rethrown, so a failing combo does not stop the
            ' Load handler from filling the combos that follow.
            HandleException(ex, Me.Text)
        End Try
    End Sub
    Private Sub LoadAuthRepEducationLevel()
        Dim oEduLevel As Object = Nothing

        Try
            ' Same pattern as LoadRelationship: the household's stored value, or Nothing, is
            ' passed to the combo load.
            If Not mHousehold Is Nothing Then oEduLevel = mHousehold.AuthRepEducationLevel

            ' Load Education Level into the combo for a selection list
            ucboEducationLevel.Load(LocalCache.Dictionary.DictionaryCategoryEnum.EducationLevel, False, True, oEduLevel)
            ucboEducationLevel.HideInactiveRows()

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            If Not oEduLevel Is Nothing Then
                ' Clearing the local only drops this method's reference; the household's stored
                ' value is untouched.
                oEduLevel = Nothing
            End If
        End Try
    End Sub
    Private Sub LoadAuthRepRegisterToVote()
        Dim oRegisterToVote As Object = Nothing

        Try
            ' A missing household leaves the combo with no starting value.
            If Not mHousehold Is Nothing Then oRegisterToVote = mHousehold.AuthRepRegisterToVote

            ' Load Authorized Rep Register to Vote
            ucboRegisterToVote.Load(LocalCache.Dictionary.DictionaryCategoryEnum.RegisterToVote, False, True, oRegisterToVote)
            ucboRegisterToVote.HideInactiveRows()

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            If Not oRegisterToVote Is Nothing Then
                oRegisterToVote = Nothing
            End If
        End Try
    End Sub
    Private Sub LoadAuthRepMaritalStatus()
        Dim oMaritalStatus As Object = Nothing

        Try
            ' The same load-then-hide sequence is used as for the other three combos, with errors
            ' handled locally.
            If Not mHousehold Is Nothing Then oMaritalStatus = mHousehold.AuthRepMaritalStatus

            ' Load Authorized Rep Marital Status
            ucboMaritalStatus.Load(LocalCache.Dictionary.DictionaryCategoryEnum.MaritalStatus, False, True, oMaritalStatus)
            ucboMaritalStatus.HideInactiveRows()

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            If Not oMaritalStatus Is Nothing Then
                oMaritalStatus = Nothing
            End If
        End Try
    End Sub
    ''' <summary>
    ''' Copies every combo and text box onto mHousehold and then persists the household in one call.
    ''' An unselected combo (Value is Nothing) becomes String.Empty, so no saved field is Nothing;
    ''' for example, no marital status chosen gives AuthRepMaritalStatus = String.Empty.
    ''' </summary>
    Private Sub SaveHousehold()
        Try
            If Not ucboRelationship.Value Is Nothing Then mHousehold.AuthRepRelationship = ucboRelationship.Value.ToString() _
            Else mHousehold.AuthRepRelationship = String.Empty
            If Not ucboMaritalStatus.Value Is Nothing Then mHousehold.AuthRepMaritalStatus = ucboMaritalStatus.Value.ToString() _
            Else mHousehold.AuthRepMaritalStatus = String.Empty
            If Not ucboEducationLevel.Value Is Nothing Then mHousehold.AuthRepEducationLevel = ucboEducationLevel.Value.ToString() _
            Else mHousehold.AuthRepEducationLevel = String.Empty
            If Not ucboRegisterToVote.Value Is Nothing Then mHousehold.AuthRepRegisterToVote = ucboRegisterToVote.Value.ToString() _
            Else mHousehold.AuthRepRegisterToVote = String.Empty

            ' A blank text box already holds an empty string, so both branches store the same
            ' value here.
            If txtAuthRepLast.Text <> "" Then mHousehold.AuthRepLastName = txtAuthRepLast.Text _
            Else mHousehold.AuthRepLastName = String.Empty
            If txtAuthRepFirst.Text <> "" Then mHousehold.AuthRepFirstName = txtAuthRepFirst.Text _
            Else mHousehold.AuthRepFirstName = String.Empty
            If txtAuthRepMI.Text <> "" Then mHousehold.AuthRepMiddleInitial = txtAuthRepMI.Text _
            Else mHousehold.AuthRepMiddleInitial = String.Empty

            ' Runs only after all seven fields are set, so the service receives the edited values;
            ' any failure goes back to btnOK_Click.
            WIC.ServiceAgents.Instance.ParticipantServicesAgent.SaveHousehold(mHousehold)

        Catch ex As Exception
            Throw ex
        End Try
    End Sub
    ''' <summary>
    ''' Collects every missing-name rule before failing, so a user who leaves both names blank sees
    ''' both problems at once rather than one per click.
    ''' </summary>
    Private Sub Verify()
        Dim objRM As New WIC.Common.ResourceManager
        Dim Rules As New DRALENIA.BPDS.Rules

        Try
            Rules.Clear()

            ' Clear the caution and warning halos
            ClearHalo()

            ' The same resource message is reused for each field, with its {Control Label}
            ' placeholder replaced by the field's display name.
            If txtAuthRepFirst.Text = "" Then _
            Rules.Add(, objRM.GetString(10032D).Replace("{Control Label}", "First Name"), , "NewAuthRepFirst")
            If txtAuthRepLast.Text = "" Then _
            Rules.Add(, objRM.GetString(10032D).Replace("{Control Label}", "Last Name"), , "NewAuthRepLast")

        Catch eV As Exception
            ' An unexpected error also becomes a rule, so it surfaces through the same
            ' verification exception as the name checks.
            Rules.Add(, eV.Message)
        Finally
            ' With no rules Verify returns normally and saving proceeds; otherwise the exception
            ' carries every collected rule.
            If Rules.Count > 0 Then
                Throw New DRALENIA.BPDS.FormVerificationException(Rules)
            End If
            objRM = Nothing
            Rules = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' One handler styles all four combos: sender is cast to whichever combo raised the event, and
    ''' e.Layout gives that combo's layout.
    ''' </summary>
    Private Sub InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles ucboRelationship.InitializeLayout, ucboEducationLevel.InitializeLayout, ucboRegisterToVote.InitializeLayout, ucboMaritalStatus.InitializeLayout
        Dim ultraCombo As Infragistics.Win.UltraWinGrid.UltraCombo = Nothing
        Dim objOverride As Infragistics.Win.UltraWinGrid.UltraGridOverride = Nothing

        Try
            ultraCombo = DirectCast(sender, Infragistics.Win.UltraWinGrid.UltraCombo)

            With ultraCombo.DisplayLayout
                .AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
                .CaptionVisible = Infragistics.Win.DefaultableBoolean.False
                .BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
            End With

            ' Only band 0 is configured; the Description column is shown and the headers are
            ' turned off, so the dropdown reads as a plain list.
            With e.Layout.Bands(0)
                .Columns("Description").Hidden = False

                .ColHeadersVisible = False
                .GroupHeadersVisible = False

                objOverride = .Override
            End With

            With objOverride
                .BorderStyleCell = Infragistics.Win.UIElementBorderStyle.None
                .BorderStyleHeader = Infragistics.Win.UIElementBorderStyle.None
                .BorderStyleRow = Infragistics.Win.UIElementBorderStyle.None
                ' Minimum and default heights are both 15, so every row has the same height.
                .MinRowHeight = 15
                .DefaultRowHeight = 15
            End With

        Catch eX As Exception
            Throw eX
        Finally
            If Not objOverride Is Nothing Then objOverride = Nothing
            If Not ultraCombo Is Nothing Then ultraCombo = Nothing
        End Try
    End Sub

    ' ---------------------------------------------------------------------------------------------
    ' Declare Form Procedures
    ' ---------------------------------------------------------------------------------------------

    Private Sub frmHouseholdNewRep_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim objRM As WIC.Common.ResourceManager = New WIC.Common.ResourceManager()

        ' Change cursor
        Me.Cursor = Cursors.WaitCursor

        Me.Icon = objRM.GetIcon(4003D)

        ' The help file is resolved relative to the application's base directory, one folder up;
        ' F1 on this form opens the topic with the given ID.
        HelpProvider1.HelpNamespace = System.AppDomain.CurrentDomain.BaseDirectory() & "..\help\Clinic.chm"
        HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.TopicId)
        HelpProvider1.SetHelpKeyword(Me, "500600")

        Try
            ' Names are copied as stored; a blank stored name leaves its box empty.
            If mHousehold.AuthRepFirstName <> "" Then txtAuthRepFirst.Text = mHousehold.AuthRepFirstName _
            Else txtAuthRepFirst.Text = String.Empty
            If mHousehold.AuthRepLastName <> "" Then txtAuthRepLast.Text = mHousehold.AuthRepLastName _
            Else txtAuthRepLast.Text = String.Empty
            If mHousehold.AuthRepMiddleInitial <> "" Then txtAuthRepMI.Text = mHousehold.AuthRepMiddleInitial _
            Else txtAuthRepMI.Text = String.Empty

            ' Each loader reads a separate household field and fills its own combo, so their order
            ' does not affect the result.
            LoadRelationship()
            LoadAuthRepEducationLevel()
            LoadAuthRepMaritalStatus()
            LoadAuthRepRegisterToVote()
        Catch eX As Exception
            ' Trap error if one occurs
            Me.HandleException(eX, Me.Text)
        Finally
            objRM = Nothing

            ' Change cursor
            Me.Cursor = Cursors.Default
        End Try
    End Sub
    ''' <summary>
    ''' When Verify throws, SaveHousehold is skipped and DialogResult is left unchanged, and
    ''' HandleException reports the missing names.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Try
            Verify()

            SaveHousehold()

            ' Setting DialogResult closes a modally shown dialog and tells the caller the save
            ' completed.
            Me.DialogResult = DialogResult.OK
        Catch ex As Exception
            Me.HandleException(ex, Me.Text)
        Finally
            ' restores the cursor to the default arrow.
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Setting e.Handled to True suppresses the key, so a character reaches the box only if one of
    ''' the two helpers accepts it.
    ''' </summary>
    Private Sub txtLastName_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAuthRepLast.KeyPress
        ' Accept alpha characters and valid non-alpha characters (TAB, BACK SPACE, DEL and 
        ' Shift+Click). Otherwise, the Last
        ' Name for the REP cannot be cleared by SHIFT + mouse click - defect #797
        e.Handled = Not (WIC.Common.Utilities.IsSpecialCharacters(AscW(e.KeyChar)) Or WIC.Common.Utilities.IsAlphaCharacter(AscW(e.KeyChar)))
    End Sub
    Private Sub txtFirstName_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAuthRepFirst.KeyPress
        ' Accept alpha characters and valid non-alpha characters (TAB, BACK SPACE, DEL and 
        ' Shift+Click). Otherwise, the First
        ' Name for the REP cannot be cleared by SHIFT + mouse click - defect #797
        e.Handled = Not (WIC.Common.Utilities.IsSpecialCharacters(AscW(e.KeyChar)) Or WIC.Common.Utilities.IsAlphaCharacter(AscW(e.KeyChar)))
    End Sub
    ''' <summary>
    ''' Only alphabetic characters pass here; the special characters that the name boxes also accept
    ''' are rejected for the middle initial.
    ''' </summary>
    Private Sub txtMiddleInitial_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAuthRepMI.KeyPress
        e.Handled = Not WIC.Common.Utilities.IsAlphaCharacter(AscW(e.KeyChar))
    End Sub

End Class
