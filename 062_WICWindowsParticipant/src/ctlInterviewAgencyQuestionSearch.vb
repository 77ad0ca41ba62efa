' A search panel for interview questions: it collects criteria (two date controls, WIC status, age
' category, two breastfeeding amounts, question types, name, question text and question ID),
' checks that something was entered, and reports Clear and Search clicks to its host through
' ButtonClick. OnLoad wires the handlers at run time and fills the WIC status and question type
' lists. Picking a WIC status reloads the age category and first breastfeeding amount lists for
' that status, then raises SelectedIndexChanged. A Search click runs VerifySearchFields, then
' Search, and raises the Search event only if neither throws. While a handler runs, the handlers
' it could set off are detached and restored in Finally.
Imports DRALENIA.BPDS
Imports WIC.Common
Imports WIC.Windows.Common

Public Class ctlInterviewAgencyQuestionSearch
    Inherits BaseUserControl

    ''' <summary>
    ''' Row indexes of tlpBreastfeedingAmount; Amount2 is row 1, the row that
    ''' ShowBreastfeedingAmount2 shows or hides.
    ''' </summary>
    Private Enum BFAmountRowIndexEnum
        Amount1
        Amount2
    End Enum

    ''' <summary>
    ''' Row indexes of tlpCommandButtons; tlpBreastfeedingAmount_RowVisibleChanged shows exactly one
    ''' of the two spacer rows.
    ''' </summary>
    Private Enum CommandButtonRowIndexEnum
        Spacer1
        Buttons
        Spacer2
    End Enum

    Public Enum ButtonEnum
        Clear
        Search
    End Enum

    Public Enum ComboBoxEnum
        WicStatus
        AgeCategory
        BreastfeedingAmount1
        BreastfeedingAmount2
    End Enum

    ''' <summary>
    ''' Raised for every handled combo box change, after any dependent lists are reloaded.
    ''' </summary>
    Public Event SelectedIndexChanged(ByVal sender As Object, ByVal ComboBoxChanged As ComboBoxEnum)
    Public Event ButtonClick(ByVal sender As Object, ByVal ButtonClicked As ButtonEnum)

    Public Sub New()
        MyBase.New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        AddHandler tlpBreastfeedingAmount.RowVisibleChanged, AddressOf tlpBreastfeedingAmount_RowVisibleChanged
        ' Runs after the RowVisibleChanged handler is attached, so any change event the panel
        ' raises here also sets the spacer rows to match.
        Me.ShowBreastfeedingAmount2 = False
    End Sub
#Region " Properties "
    ''' <summary>
    ''' Has no backing field: it reads and writes the visibility of row 1 of tlpBreastfeedingAmount
    ''' directly.
    ''' </summary>
    <ComponentModel.Bindable(False)> _
    <ComponentModel.DesignerSerializationVisibility(ComponentModel.DesignerSerializationVisibility.Visible)> _
    <System.ComponentModel.DefaultValue(False)> _
    Public Overridable Property ShowBreastfeedingAmount2() As Boolean
        Get
            Return tlpBreastfeedingAmount.RowVisible(BFAmountRowIndexEnum.Amount2)
        End Get
        Set(ByVal Value As Boolean)
            tlpBreastfeedingAmount.RowVisible(BFAmountRowIndexEnum.Amount2) = Value
        End Set
    End Property

#End Region

#Region " Methods "
    ''' <summary>
    ''' Empties every input the search reads: the date controls reset through their own ClearHalo,
    ''' the lists through the shared reset helpers, and the text boxes directly.
    ''' </summary>
    Public Overrides Sub ClearHalo()
        MyBase.ClearHalo()

        ctlEffectiveDate.ClearHalo()
        ctlEndDate.ClearHalo()
        WIC.Common.Utilities.ResetComboBox(cboWICStatus)
        WIC.Common.Utilities.ResetComboBox(cboAgeCategory)
        WIC.Common.Utilities.ResetComboBox(cboBreastfeedingAmount1)
        WIC.Common.Utilities.ResetComboBox(cboBreastfeedingAmount2)
        WIC.Common.Utilities.ResetListBox(lstQuestionType)
        txtName.Text = String.Empty
        txtQuestion.Text = String.Empty
        txtQuestionID.Text = String.Empty
    End Sub
    ''' <summary>
    ''' Only validates here: all broken rules from OnVerifyControls are thrown together in one
    ''' BusinessObjectException, which stops btnSearch_Click before the Search event is raised.
    ''' </summary>
    Public Overridable Sub Search()
        Dim BrokenRules As New DRALENIA.BPDS.Rules
        OnVerifyControls(BrokenRules)
        If BrokenRules.Count > 0 Then
            Throw New DRALENIA.BPDS.BusinessObjectException(BrokenRules)
        End If
    End Sub
#End Region

#Region " Event Handlers "

    Protected Overrides Sub OnLoad(ByVal e As System.EventArgs)
        Try
            MyBase.OnLoad(e)
            ' At design time nothing is wired and no reference data is loaded.
            If (Not WIC.Common.Utilities.DesignMode(Me)) Then
                AddHandler cboWICStatus.SelectedIndexChanged, AddressOf cboWICStatus_SelectedIndexChanged
                AddHandler cboAgeCategory.SelectedIndexChanged, AddressOf cboAgeCategory_SelectedIndexChanged
                AddHandler cboBreastfeedingAmount1.SelectedIndexChanged, AddressOf cboBreastfeedingAmount1_SelectedIndexChanged
                AddHandler cboBreastfeedingAmount2.SelectedIndexChanged, AddressOf cboBreastfeedingAmount2_SelectedIndexChanged

                AddHandler btnClear.Click, AddressOf btnClear_Click
                AddHandler btnSearch.Click, AddressOf btnSearch_Click

                ' The ID box is limited to 10 characters and checked against an integer pattern of
                ' that length.
                txtQuestionID.Pattern = GetIntegerPattern(10)
                txtQuestionID.MaxLength = 10
                ' Only WIC status and question types load here; age category and breastfeeding
                ' amount lists are filled later from the chosen WIC status.
                LocalCache.ReferenceDictionary.WicStatus.Load(cboWICStatus, Nothing)
                LocalCache.ReferenceDictionary.QuestionType.Load(lstQuestionType)
            End If
        Catch ex As Exception
            HandleException(ex)
        End Try
    End Sub

    ''' <summary>
    ''' A field counts as empty only if it is visible and has no value, so any hidden field sets its
    ''' flag to False and the nothing-entered rule below can no longer fire.
    ''' </summary>
    Public Overrides Sub OnVerifyControls(ByVal BrokenRules As Rules)
        Dim EndDateEmpty As Boolean = ctlEndDate.Visible AndAlso ctlEndDate.HasNoValue
        Dim EffectiveDateEmpty As Boolean = ctlEffectiveDate.Visible AndAlso ctlEffectiveDate.HasNoValue
        Dim WicStatusEmpty As Boolean = cboWICStatus.Visible AndAlso cboWICStatus.HasNoValue
        Dim AgeCategoryEmpty As Boolean = cboAgeCategory.Visible AndAlso cboAgeCategory.HasNoValue
        Dim BreastfeedingAmount1Empty As Boolean = cboBreastfeedingAmount1.Visible AndAlso cboBreastfeedingAmount1.HasNoValue
        Dim BreastfeedingAmount2Empty As Boolean = cboBreastfeedingAmount2.Visible AndAlso cboBreastfeedingAmount2.HasNoValue
        Dim NameEmpty As Boolean = txtName.Visible AndAlso txtName.HasNoValue
        Dim QuestionEmpty As Boolean = txtQuestion.Visible AndAlso txtQuestion.HasNoValue
        Dim QuestionIDEmpty As Boolean = txtQuestionID.Visible AndAlso txtQuestionID.HasNoValue

        If EndDateEmpty AndAlso EffectiveDateEmpty AndAlso _
            WicStatusEmpty AndAlso _
            AgeCategoryEmpty AndAlso _
            BreastfeedingAmount1Empty AndAlso _
            BreastfeedingAmount2Empty AndAlso _
            NameEmpty AndAlso _
            QuestionEmpty AndAlso _
            QuestionIDEmpty Then

            Dim Message As String
            Message = ResourceManager.GetString(10241D)
            ' In this branch only the nothing-entered rule is added; the base and date checks are
            ' skipped.
            BrokenRules.Add(Rule.LevelTypeEnum.Mandatory, Message, String.Empty, CStr(ctlEffectiveDate.Tag))
        Else
            ' With at least one criterion present, the base checks run first, then each date
            ' control adds its own broken rules to the same collection.
            MyBase.OnVerifyControls(BrokenRules)

            ctlEffectiveDate.OnVerifyControls(BrokenRules)
            ctlEndDate.OnVerifyControls(BrokenRules)
        End If
    End Sub


    ''' <summary>
    ''' Ignores rowIndex and reads the current visibility: with the second amount row shown, Spacer1
    ''' is visible and Spacer2 hidden; otherwise the reverse.
    ''' </summary>
    Private Sub tlpBreastfeedingAmount_RowVisibleChanged(ByVal sender As Object, ByVal rowIndex As Integer)
        Try
            Dim isVisible As Boolean = Me.ShowBreastfeedingAmount2
            tlpCommandButtons.RowVisible(CommandButtonRowIndexEnum.Spacer1) = isVisible
            tlpCommandButtons.RowVisible(CommandButtonRowIndexEnum.Spacer2) = Not isVisible
        Catch ex As Exception
            HandleException(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Both button handlers are detached while this runs, so clicks arriving meanwhile are not
    ''' handled; Finally reattaches them even after an exception.
    ''' </summary>
    Private Sub btnClear_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            RemoveHandler btnClear.Click, AddressOf btnClear_Click
            RemoveHandler btnSearch.Click, AddressOf btnSearch_Click

            Me.ClearHalo()
            OnButtonClick(ButtonEnum.Clear)
        Catch ex As Exception
            HandleException(ex)
        Finally
            AddHandler btnClear.Click, AddressOf btnClear_Click
            AddHandler btnSearch.Click, AddressOf btnSearch_Click
        End Try
    End Sub

    ''' <summary>
    ''' Unlike OnVerifyControls, this ignores visibility, includes the question type list and leaves
    ''' out the second breastfeeding amount.
    ''' </summary>
    Private Sub VerifySearchFields()
        If ctlEffectiveDate.HasNoValue AndAlso _
            ctlEndDate.HasNoValue AndAlso _
            cboWICStatus.HasNoValue AndAlso _
            cboAgeCategory.HasNoValue AndAlso _
            cboBreastfeedingAmount1.HasNoValue AndAlso _
            lstQuestionType.HasNoValue AndAlso _
            txtName.HasNoValue AndAlso _
            txtQuestion.HasNoValue AndAlso _
            txtQuestionID.HasNoValue Then

            ' The host receives a Clear notification before the exception is thrown.
            OnButtonClick(ButtonEnum.Clear)
            Dim Message As String
            Message = WIC.Common.ResourceManager.GetString(10241D, Nothing)
            Dim BrokenRules As New Rules
            ' The rule carries the Tag of the effective date's nested uccBeforeDate, not of
            ' ctlEffectiveDate itself.
            BrokenRules.Add(New Rule(Rule.LevelTypeEnum.Mandatory, Message, String.Empty, CStr(ctlEffectiveDate.uccBeforeDate.Tag)))
            Throw New DRALENIA.BPDS.BusinessObjectException(BrokenRules)
        End If
    End Sub
    ''' <summary>
    ''' Order matters: VerifySearchFields, then Search, then the Search event; an exception from
    ''' either check skips the event and goes to HandleException.
    ''' </summary>
    Private Sub btnSearch_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            RemoveHandler btnClear.Click, AddressOf btnClear_Click
            RemoveHandler btnSearch.Click, AddressOf btnSearch_Click

            VerifySearchFields()
            Search()
            OnButtonClick(ButtonEnum.Search)
        Catch ex As Exception
            HandleException(ex)
        Finally
            AddHandler btnClear.Click, AddressOf btnClear_Click
            AddHandler btnSearch.Click, AddressOf btnSearch_Click
        End Try
    End Sub
#End Region

#Region " OnEvents "

    Protected Overridable Sub OnButtonClick(ByVal ButtonClicked As ButtonEnum)
        RaiseEvent ButtonClick(Me, ButtonClicked)
    End Sub

    ''' <summary>
    ''' Only a WIC status change does extra work; every other combo box, or a sender that is not a
    ''' ComboBox, just forwards the event.
    ''' </summary>
    Protected Overridable Sub OnSelectedIndexChanged(ByVal sender As Object, ByVal comboBoxClicked As ComboBoxEnum)
        Dim ThisComboBox As System.Windows.Forms.ComboBox = TryCast(sender, System.Windows.Forms.ComboBox)
        If Not ThisComboBox Is Nothing Then
            Select Case comboBoxClicked
                Case ComboBoxEnum.WicStatus
                    ' A negative index, or a SelectedValue that is not a String, resets and
                    ' disables both dependent lists instead of loading them.
                    If ThisComboBox.SelectedIndex >= 0 AndAlso TypeOf (ThisComboBox.SelectedValue) Is String Then
                        Try
                            ' Enabled is set to True for the load, and Finally then leaves the
                            ' list enabled only if it received at least one item, even when the
                            ' load throws.
                            cboAgeCategory.Enabled = True
                            LocalCache.ReferenceDictionary.AgeCategory.Load(cboAgeCategory, CStr(ThisComboBox.SelectedValue), Nothing, True)
                        Finally
                            cboAgeCategory.Enabled = cboAgeCategory.Items.Count > 0
                        End Try
                        Try
                            cboBreastfeedingAmount1.Enabled = True
                            LocalCache.ReferenceDictionary.BreastfeedingAmount.Load(cboBreastfeedingAmount1, CStr(ThisComboBox.SelectedValue), Nothing)
                        Finally
                            cboBreastfeedingAmount1.Enabled = cboBreastfeedingAmount1.Items.Count > 0
                        End Try
                    Else
                        WIC.Common.Utilities.ResetComboBox(cboAgeCategory)
                        cboAgeCategory.Enabled = False
                        WIC.Common.Utilities.ResetComboBox(cboBreastfeedingAmount1)
                        cboBreastfeedingAmount1.Enabled = False
                    End If
            End Select
        End If
        ' Raised whether or not the dependent lists were reloaded.
        RaiseEvent SelectedIndexChanged(sender, comboBoxClicked)
    End Sub

#End Region

#Region " Control Events "

    ''' <summary>
    ''' The three dependent combo box handlers are detached so that reloading or resetting their
    ''' lists does not raise their own events to the host; Finally reattaches them in reverse order.
    ''' </summary>
    Private Sub cboWICStatus_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            RemoveHandler cboAgeCategory.SelectedIndexChanged, AddressOf cboAgeCategory_SelectedIndexChanged
            RemoveHandler cboBreastfeedingAmount1.SelectedIndexChanged, AddressOf cboBreastfeedingAmount1_SelectedIndexChanged
            RemoveHandler cboBreastfeedingAmount2.SelectedIndexChanged, AddressOf cboBreastfeedingAmount2_SelectedIndexChanged

            OnSelectedIndexChanged(sender, ComboBoxEnum.WicStatus)
        Catch ex As Exception
            HandleException(ex)
        Finally
            AddHandler cboBreastfeedingAmount2.SelectedIndexChanged, AddressOf cboBreastfeedingAmount2_SelectedIndexChanged
            AddHandler cboBreastfeedingAmount1.SelectedIndexChanged, AddressOf cboBreastfeedingAmount1_SelectedIndexChanged
            AddHandler cboAgeCategory.SelectedIndexChanged, AddressOf cboAgeCategory_SelectedIndexChanged
        End Try
    End Sub

    ''' <summary>
    ''' Detaches both breastfeeding amount handlers around the forward, the same way a WIC status
    ''' change does, and restores them in Finally.
    ''' </summary>
    Private Sub cboAgeCategory_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            RemoveHandler cboBreastfeedingAmount1.SelectedIndexChanged, AddressOf cboBreastfeedingAmount1_SelectedIndexChanged
            RemoveHandler cboBreastfeedingAmount2.SelectedIndexChanged, AddressOf cboBreastfeedingAmount2_SelectedIndexChanged

            OnSelectedIndexChanged(sender, ComboBoxEnum.AgeCategory)
        Catch ex As Exception
            HandleException(ex)
        Finally
            AddHandler cboBreastfeedingAmount2.SelectedIndexChanged, AddressOf cboBreastfeedingAmount2_SelectedIndexChanged
            AddHandler cboBreastfeedingAmount1.SelectedIndexChanged, AddressOf cboBreastfeedingAmount1_SelectedIndexChanged
        End Try
    End Sub

    ''' <summary>
    ''' Has no dependent lists, so it only forwards the change to OnSelectedIndexChanged.
    ''' </summary>
    Private Sub cboBreastfeedingAmount1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            OnSelectedIndexChanged(sender, ComboBoxEnum.BreastfeedingAmount1)
        Catch ex As Exception
            HandleException(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Forwards only, like the first amount handler; any exception goes to HandleException.
    ''' </summary>
    Private Sub cboBreastfeedingAmount2_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            OnSelectedIndexChanged(sender, ComboBoxEnum.BreastfeedingAmount2)
        Catch ex As Exception
            HandleException(ex)
        End Try
    End Sub

#End Region

End Class
