' Shows a participant's diet intake contacts in one grid and, for the selected contact, its diet
' recommendations and recorded answers in a second grid and a set of inputs. The interface is
' rebuilt when the base control asks for values to be set. Changing the contact selection redraws
' the details from the current row. The Add and Edit buttons open a modal contact form. After
' either button's dialog closes (after Add only on OK), the intake list is re-sorted newest first,
' rebound and the first row selected, so the details and button states follow the newest contact.
Imports System.Windows.Forms
Imports WIC.Windows.Common
Imports WIC.Common.Enums
Imports DRALENIA.BPDS.Windows.Forms
Imports DRALENIA.BPDS.DataAccess
Imports WIC.LocalCache
Imports WIC.Participant
Imports WIC.Utilities

Public Class ctlDietIntake
    Inherits ctlParticipantControlBase

#Region "Private Variables"
    Private mUtils As WIC.Common.Utilities
    ''' <summary>
    ''' Holds the contact object taken back from the dialog after Add or Edit, or built fresh before
    ''' an Edit dialog opens.
    ''' </summary>
    Private mDietIntakeContact As DietIntakeContact
    Private Const ContactDateColumnName As String = "ContactDate"
    Private Const AgeCategoryColumnName As String = "AgeDescription"
#End Region

#Region "Public Constructor"
    Public Sub New()
        MyBase.New()

        ApplicationMode = Windows.Participant.ApplicationMode.amClinic
        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

#End Region

    Private Const ContactDateColumnHeading As String = "Contact Date"
    Private Const AgeCategoryColumnHeading As String = "Age Category"
    Private Const FoodCategoryColumnName As String = "FoodDescription"
    Private Const ReportedColumnName As String = "Reported"
    Private Const RecommendedColumnName As String = "RecommendedAmount"
    Private Const ResultColumnName As String = "Result"
    Private Const FoodCategoryColumnHeading As String = "Food Category"
    Private Const ReportedColumnHeading As String = "Reported"
    Private Const RecommendedColumnHeading As String = "Recommended"
    Private Const ResultColumnHeading As String = "Result"

#Region "Private Functions"

    ''' <summary>
    ''' Loads breastfeeding method cbo box.
    ''' </summary>
    Private Sub LoadBreastFeedingMethods()
        ' Planned feeding methods from the local dictionary cache, bound so the combo box's
        ' SelectedValue is the item's ExternalID, the same code form that FillDietIntakeResponse
        ' assigns.
        Dim BreastFeedingMethods As DictionaryListItems = WIC.LocalCache.Dictionary.GetList(WIC.LocalCache.Dictionary.DictionaryCategoryEnum.PlannedFeedingMethod, False, False)

        With cboHaveYouThoughtAboutBreastfeeding
            .DataSource = BreastFeedingMethods
            .DisplayMember = "Description"
            .ValueMember = "ExternalID"
        End With
        ' Clears the selection the binding makes by default, so no feeding method appears chosen
        ' until a pregnant participant's intake is loaded.
        cboHaveYouThoughtAboutBreastfeeding.SelectedIndex = -1

        BreastFeedingMethods = Nothing
    End Sub

#End Region


    ''' <summary>
    ''' Turns the contact date, answer inputs, both buttons and the response grid on or off
    ''' together.
    ''' </summary>
    Public Overrides Sub EnableControls(ByVal value As Boolean)
        Me.uccContactDate.Enabled = value
        Me.cboHaveYouThoughtAboutBreastfeeding.Enabled = value
        Me.txtBreastFeedTimesDay.Enabled = value
        Me.txtFormulaOzsDay.Enabled = value
        Me.chkEatNonfoodItems.Enabled = value
        Me.chkSpecialDiet.Enabled = value
        Me.chkVitamins.Enabled = value
        Me.chkIronSupplements.Enabled = value
        Me.btnAddDietIntake.Enabled = value
        Me.btnEdit.Enabled = value
        Me.dgDietIntakeResponse.Enabled = value
    End Sub

    ''' <summary>
    ''' Initialize Interface
    ''' </summary>
    Private Sub InitializeInterface()
        Dim br As New BusinessRules()
        Me.btnEdit.Enabled = False

        ' Splits the contacts grid evenly between its two columns; for a width of 401, 401 / 2 =
        ' 200.5 and CInt rounds half to even, giving 200 each.
        Dim ColumnWidth As Integer = CInt(Me.dgContacts.Width / 2)

        LoadBreastFeedingMethods()

        ' Styles and the data source are cleared first so that repeated runs do not stack
        ' duplicate table styles on the grid.
        Me.dgContacts.TableStyles.Clear()

        dgContacts.DataSource = Nothing

        Dim dietIntakeStyle As New DataGridTableStyle()
        ' The style only takes effect when this name matches the name the grid derives for the
        ' bound intake list.
        dietIntakeStyle.MappingName = "DietIntakes"
        GuiUtils.AddColumnToTableStyle(dietIntakeStyle, ContactDateColumnName, ContactDateColumnHeading, ColumnWidth, "MM/dd/yyyy", HorizontalAlignment.Left, False)
        GuiUtils.AddColumnToTableStyle(dietIntakeStyle, AgeCategoryColumnName, AgeCategoryColumnHeading, ColumnWidth, "", HorizontalAlignment.Left, False)
        dietIntakeStyle.RowHeadersVisible = False
        dgContacts.TableStyles.Add(dietIntakeStyle)
        dgContacts.AllowNavigation = False

        ' A private binding context keeps this grid's current row separate from other controls on
        ' the form bound to the same list.
        Me.dgContacts.BindingContext = New BindingContext()
        Me.dgContacts.DataSource = mParticipant.DietIntakes

        ' The breastfeeding counselor referral box is shown only when the rule is enabled and the
        ' participant is pregnant or breastfeeding.
        If WIC.LocalCache.BusinessRules.IsReferBFCounselorEnabled = True And _
        (mParticipant.Member.WicStatusCode = WicStatusCode.Pregnant Or mParticipant.Member.WicStatusCode = WicStatusCode.BreastFeeding) Then
            Me.chkReferBFCounselor.Visible = True
        Else
            Me.chkReferBFCounselor.Visible = False
        End If
        ' In the participant folder only Add is offered, and only in clinic mode; the guided
        ' certification script shows both Add and Edit.
        If Mode = ModeEnum.ParticipantFolder Then
            Me.btnAddDietIntake.Visible = True
            Me.btnEdit.Visible = False
            If (Me.ApplicationMode = Windows.Participant.ApplicationMode.amClinic) Then
                Me.btnAddDietIntake.Enabled = True
            Else
                Me.btnAddDietIntake.Visible = False
            End If
        ElseIf Mode = ModeEnum.CertGuidedScript Then
            Me.btnAddDietIntake.Visible = True
            Me.btnEdit.Visible = True
        End If

        ' Details need a current contact row, so they are filled only when at least one intake
        ' exists.
        If mParticipant.DietIntakes.Count > 0 Then
            FillDietIntakeResponse()
        End If
        dietIntakeStyle = Nothing
    End Sub

    ''' <summary>
    ''' Fill Diet Intake Response
    ''' </summary>
    Private Sub FillDietIntakeResponse()
        Dim ColumnWidth As Integer
        Dim tableStyle As DataGridTableStyle

        ColumnWidth = Me.dgDietIntakeResponse.Width

        ' Size the food category column to 40% of the table width
        Dim FoodCategoryColumnWidth As Integer = ColumnWidth * 0.4
        Dim ReportedColumnWidth As Integer
        Dim RecommendedColumnWidth As Integer
        Dim ResultColumnWidth As Integer

        tableStyle = New DataGridTableStyle()

        Me.dgDietIntakeResponse.TableStyles.Clear()

        Try

            tableStyle.MappingName = "DietRecommendations"

            ' Infants get no Result column, so its 20% share is spread over Reported and
            ' Recommended at 30% each.
            If mParticipant.Member.WicStatusCode = WicStatusCode.Infant Then
                RecommendedColumnWidth = ColumnWidth * 0.3
                ReportedColumnWidth = ColumnWidth * 0.3

            Else
                RecommendedColumnWidth = ColumnWidth * 0.2
                ResultColumnWidth = ColumnWidth * 0.2
                ReportedColumnWidth = ColumnWidth * 0.2
            End If

            'Add columns to TableStyle
            WIC.Windows.Common.GuiUtils.AddColumnToTableStyle(tableStyle, FoodCategoryColumnName, FoodCategoryColumnHeading, FoodCategoryColumnWidth, "", HorizontalAlignment.Left, False)
            WIC.Windows.Common.GuiUtils.AddColumnToTableStyle(tableStyle, ReportedColumnName, ReportedColumnHeading, ReportedColumnWidth, "", HorizontalAlignment.Left, False)
            WIC.Windows.Common.GuiUtils.AddColumnToTableStyle(tableStyle, RecommendedColumnName, RecommendedColumnHeading, RecommendedColumnWidth, "", HorizontalAlignment.Left, False)

            If mParticipant.Member.WicStatusCode <> WicStatusCode.Infant Then
                WIC.Windows.Common.GuiUtils.AddColumnToTableStyle(tableStyle, ResultColumnName, ResultColumnHeading, ResultColumnWidth, "", HorizontalAlignment.Left, False)
            End If

            tableStyle.RowHeadersVisible = False
            Me.dgDietIntakeResponse.TableStyles.Add(tableStyle)

            Me.dgDietIntakeResponse.AllowNavigation = False
            Me.dgDietIntakeResponse.BindingContext = New BindingContext()
            If Not mParticipant.DietIntakes Is Nothing AndAlso Not mParticipant.DietRecommendations Is Nothing Then
                ' Shows only the recommendations whose contact date matches the intake on the
                ' contacts grid's current row.
                Me.dgDietIntakeResponse.DataSource = mParticipant.DietRecommendations.FilterByContactDate(mParticipant.DietIntakes(Me.dgContacts.CurrentCell.RowNumber).ContactDate)

            End If

            Me.uccContactDate.Value = mParticipant.DietIntakes(Me.dgContacts.CurrentCell.RowNumber).ContactDate

            ' The planned feeding method applies only to pregnant participants; Trim lets the
            ' stored code match an ExternalID in the combo box.
            If mParticipant.Member.WicStatusCode = WicStatusCode.Pregnant Then
                Me.cboHaveYouThoughtAboutBreastfeeding.SelectedValue = mParticipant.DietIntakes(Me.dgContacts.CurrentCell.RowNumber).PlannedFeedingMethodCode.Trim
            Else
                Me.cboHaveYouThoughtAboutBreastfeeding.SelectedIndex = -1
            End If
            ' A value of -1 or less means no count was recorded, so the box is left blank instead
            ' of showing the number.
            If mParticipant.DietIntakes(Me.dgContacts.CurrentCell.RowNumber).BreastfeedingTimesPerDay > -1 Then
                Me.txtBreastFeedTimesDay.Text = mParticipant.DietIntakes(Me.dgContacts.CurrentCell.RowNumber).BreastfeedingTimesPerDay
            Else
                Me.txtBreastFeedTimesDay.Text = String.Empty
            End If
            If mParticipant.DietIntakes(Me.dgContacts.CurrentCell.RowNumber).FormulaOzsPerDay > -1 Then
                Me.txtFormulaOzsDay.Text = mParticipant.DietIntakes(Me.dgContacts.CurrentCell.RowNumber).FormulaOzsPerDay
            Else
                Me.txtFormulaOzsDay.Text = String.Empty
            End If
            Me.chkEatNonfoodItems.Checked = mParticipant.DietIntakes(Me.dgContacts.CurrentCell.RowNumber).IsEatingNonFoodItems
            Me.chkSpecialDiet.Checked = mParticipant.DietIntakes(Me.dgContacts.CurrentCell.RowNumber).IsOnASpecialDiet
            Me.chkVitamins.Checked = mParticipant.DietIntakes(Me.dgContacts.CurrentCell.RowNumber).IsTakingVitamins
            Me.chkIronSupplements.Checked = mParticipant.DietIntakes(Me.dgContacts.CurrentCell.RowNumber).IsTakingIronSupplements
            Me.chkReferBFCounselor.Checked = mParticipant.DietIntakes(Me.dgContacts.CurrentCell.RowNumber).ReferedToBreastfeedingCounselor
            ' Only a contact dated today can be edited; older contacts stay read-only.
            If mParticipant.DietIntakes(Me.dgContacts.CurrentCell.RowNumber).ContactDate = Date.Today Then
                Me.btnEdit.Enabled = True
            Else
                Me.btnEdit.Enabled = False
            End If
            If Not mParticipant.DietIntakes Is Nothing Then
                ' Once the list is sorted newest first, as both click handlers leave it, a first
                ' entry dated today means today's contact exists and Add is turned off.
                If mParticipant.DietIntakes(0).ContactDate = Date.Today Then
                    Me.btnAddDietIntake.Enabled = False
                End If
            End If
        Catch oException As Exception
            ' Any failure is passed to the parent form's exception handler with the form's title;
            ' the cast requires the parent to be that form type.
            CType(Me.ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(oException, Me.ParentForm.Text)
        Finally
            tableStyle = Nothing
        End Try

    End Sub

    ''' <summary>
    ''' Opens the contact form with an empty intake and recommendation set, and on OK adds,
    ''' re-sorts, shows and saves the new intake.
    ''' </summary>
    Private Sub btnAddDietIntake_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddDietIntake.Click
        Me.Cursor = Cursors.WaitCursor
        Dim frmDietIntakeContact As frmDietIntakeContact = Nothing
        Try
            frmDietIntakeContact = New frmDietIntakeContact

            With frmDietIntakeContact
                .DietIntake = New DietIntake
                .DietRecommendations = New DietRecommendations
                .Participant = mParticipant
                If .ShowDialog() = DialogResult.OK Then
                    Me.mParticipant.DietIntakes.Add(.DietIntake)
                    mDietIntakeContact = .DietIntakeContact
                    ' The grid is unbound and given a fresh binding context before sorting, then
                    ' rebound, so it shows the new order and starts at a known row.
                    Me.dgContacts.DataSource = Nothing
                    Me.dgContacts.BindingContext = New BindingContext()
                    Me.dgContacts.Refresh()
                    mParticipant.DietIntakes.Sort(ContactDateColumnName, SortDirection.Descending)
                    Me.dgContacts.DataSource = mParticipant.DietIntakes
                    ' Sort caused the participant name in the header to move to the wrong contact so we select the first contact
                    Me.dgContacts.Select(0)
                    ' Must run after the first row is selected, since it reads the current row to
                    ' fill the details and reset the button states.
                    FillDietIntakeResponse()
                    Me.dgContacts.Refresh()
                    ' The save returns the participant, and the returned object replaces the field
                    ' so later reads use the saved state.
                    mParticipant = WIC.ServiceAgents.Instance.ParticipantServicesAgent().SaveParticipant(mParticipant)
                    ' Private Vending, core cert return hence record staff task if a cert is not open 
                    If mParticipant.CertHistoryControl.CertHistoryType Is Nothing Then
                        WIC.ServiceAgents.Instance.SystemServicesAgent().RecordStaffTask(StaffTask.DietIntake, 1)
                    End If
                End If
            End With
        Catch oException As Exception
            CType(Me.ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(oException, Me.ParentForm.Text)
        Finally
            If frmDietIntakeContact IsNot Nothing Then
                frmDietIntakeContact.Dispose()
            End If
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Each time the base control asks for values, the whole interface is rebuilt from the current
    ''' participant.
    ''' </summary>
    Protected Overrides Sub OnSetControlValues()
        InitializeInterface()
    End Sub

    ''' <summary>
    ''' Opens the contact form on the selected intake with its recommendations for that date,
    ''' recording a staff task on OK.
    ''' </summary>
    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        Me.Cursor = Cursors.WaitCursor
        Dim frmDietIntakeContact As frmDietIntakeContact = Nothing
        Try
            frmDietIntakeContact = New frmDietIntakeContact
            mDietIntakeContact = New DietIntakeContact
            mDietIntakeContact.StateWicId = mParticipant.StateWicId
            ' The new contact is keyed by the participant's state ID and the selected intake's
            ' contact date.
            mDietIntakeContact.ContactDate = CType(mParticipant.DietIntakes(Me.dgContacts.CurrentCell.RowNumber).ContactDate, Date)

            With frmDietIntakeContact
                .DietIntake = mParticipant.DietIntakes(Me.dgContacts.CurrentCell.RowNumber)
                .DietRecommendations = mParticipant.DietRecommendations.FilterByContactDate(mParticipant.DietIntakes(Me.dgContacts.CurrentCell.RowNumber).ContactDate)
                .DietIntakeContact = mDietIntakeContact
                .IsEdit = True
                .Participant = mParticipant

                If .ShowDialog() = DialogResult.OK Then
                    mDietIntakeContact = .DietIntakeContact
                    WIC.ServiceAgents.Instance.SystemServicesAgent().RecordStaffTask(StaffTask.DietIntake, 1)
                End If
            End With
            ' This refresh runs whether the dialog was confirmed or cancelled, so the list is
            ' re-sorted and the first row reselected either way.
            Me.dgContacts.DataSource = Nothing
            Me.mParticipant.DietIntakes.Sort(ContactDateColumnName, SortDirection.Descending)
            Me.dgContacts.DataSource = mParticipant.DietIntakes
            ' Sort caused the participant name in the header to move to the wrong contact so we select the first contact
            Me.dgContacts.Select(0)
            FillDietIntakeResponse()
            Me.dgContacts.Refresh()
        Catch oException As Exception
            CType(Me.ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(oException, Me.ParentForm.Text)
        Finally
            If frmDietIntakeContact IsNot Nothing Then
                frmDietIntakeContact.Dispose()
            End If
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Each selection change redraws the recommendations and answers for the newly current contact
    ''' row.
    ''' </summary>
    Private Sub dgContacts_SelectionChanged() Handles dgContacts.SelectionChanged
        Me.Cursor = Cursors.WaitCursor
        Try
            FillDietIntakeResponse()
        Catch oException As Exception
            CType(Me.ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(oException, Me.ParentForm.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub
End Class
