' Provides a panel for editing one interview question's options together with its agency settings:
' question type, WIC status, age category, breastfeeding amount, the require-answer flag, and
' effective and end dates. OnLoad attaches the combo handlers and then calls LoadData, which fills
' the lists from the reference dictionary and copies values out of Package. A change of WIC status
' goes through OnSelectedIndexChanged, which reloads the age-category and breastfeeding lists
' filtered by that status. While mLoading is set, those reloads preselect the package's own
' values. HasChanges compares the visible controls with Package, OnVerifyControls adds broken
' rules, and SaveData writes everything back through Package.UpdateQuestion.
Imports WIC.LocalCache
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.Rule
Imports WIC.Participant
Imports WIC.Windows.Common
''' <summary>
''' Implementing IInterviewAgencyPackage lets a host form hand its package to this control through
''' the Package property before the control loads.
''' </summary>
Public Class ctlQuestionOptions
    Inherits BaseUserControl
    Implements IInterviewAgencyPackage

#Region "Event Declarations"

    ''' <summary>
    ''' Tells the public SelectedIndexChanged event which combo changed; only WicStatus causes
    ''' dependent lists to reload in OnSelectedIndexChanged.
    ''' </summary>
    Public Enum ComboBoxEnum
        WicStatus
        AgeCategory
        BreastfeedingAmount1
        BreastfeedingAmount2
    End Enum

    ''' <summary>
    ''' Raised at the end of OnSelectedIndexChanged, after any dependent-list reload, with the
    ''' original sender passed through unchanged.
    ''' </summary>
    Public Event SelectedIndexChanged(ByVal sender As Object, ByVal ComboBoxChanged As ComboBoxEnum)

#End Region

#Region "Enum Declarations"

    ''' <summary>
    ''' Each value is passed as a row index to tlpLayout.RowVisible by the Show properties, so
    ''' reordering the layout rows requires renumbering this enum to match.
    ''' </summary>
    Private Enum RowIndex
        QuestionType = 0
        WICCategory = 1
        AgeCategory = 2
        BreastfeedingAmount1 = 3
        BreastfeedingAmount2 = 4
        RequireAnswer = 5
        ActiveDate = 6
        InactiveDate = 7
    End Enum

#End Region

#Region "Class Variables"

    ''' <summary>
    ''' True only inside LoadData's Try block; OnSelectedIndexChanged reads it to decide whether a
    ''' reloaded list should preselect the package's stored age category and breastfeeding amount.
    ''' </summary>
    Private mLoading As Boolean
    ''' <summary>
    ''' Backing field for Package; it stays Nothing until the getter first runs or a host assigns a
    ''' value.
    ''' </summary>
    Private mPackage As InterviewAgencyPackage
    ''' <summary>
    ''' When set, LoadData copies the WIC status, age category and breastfeeding amount from the
    ''' package even if the parent form's caption starts with "Copy".
    ''' </summary>
    Public ReloadDropdowns As Boolean

#End Region

#Region "Constructors"

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Clears both dates so they start empty rather than showing a default date before LoadData
        ' runs.
        Me.uccEffectiveDate.Value = Nothing
        Me.uccEndDate.Value = Nothing

        ' Add any initialization after the InitializeComponent() call.

        Me.RequireActiveDate = False
        ' Every requirement and every row starts off; the host or designer must turn on the rows
        ' and checks it needs, which matches the DefaultValue(False) attributes on these
        ' properties.
        Me.RequireAgeCategory = False
        Me.RequireAnswer = False
        Me.RequireBreastfeedingAmount1 = False
        Me.RequireBreastfeedingAmount2 = False
        Me.RequireInactiveDate = False
        Me.RequireQuestionType = False
        Me.RequireWICStatus = False

        Me.ShowActiveDate = False
        Me.ShowAgeCategory = False
        Me.ShowBreastfeedingAmount1 = False
        Me.ShowBreastfeedingAmount1 = False
        Me.ShowBreastfeedingAmount2 = False
        Me.ShowInactiveDate = False
        Me.ShowQuestionType = False
        Me.ShowRequireAnswer = False
        Me.ShowWICStatus = False


    End Sub


#End Region

#Region "Methods"

    ''' <summary>
    ''' The lists are filled before any value is selected, so SetComboBoxValue has items to match.
    ''' The handlers are attached in OnLoad before this runs, so a WIC status selection made here
    ''' passes through OnSelectedIndexChanged while mLoading is True. That reload gets the package's
    ''' age category and amount as preferred values, and the lines after it set those values
    ''' explicitly as well.
    ''' </summary>
    Private Sub LoadData()

        ' Load the drop-down boxes from reference dictionary
        WIC.LocalCache.ReferenceDictionary.WicStatus.Load(Me.cboWicStatus, Nothing)
        WIC.LocalCache.ReferenceDictionary.QuestionType.Load(Me.cboQuestionType)

        ' The Finally block guarantees mLoading is cleared even if a load throws, so later
        ' user-driven reloads do not keep forcing package values.
        Try
            mLoading = True

            ' ******************************
            ' **** LOAD DATA FROM OBJECT ***
            ' ******************************

            ' Load question type
            WIC.Common.Utilities.SetComboBoxValue(Me.cboQuestionType, Package.Question.QuestionType)

            ' Skip when copying, unless reload dropdowns is requested.
            If Not Me.ParentForm.Text.StartsWith("Copy") OrElse ReloadDropdowns Then
                ' Reached only when the parent form's caption does not start with "Copy" or
                ' ReloadDropdowns is set; a copy otherwise keeps whatever the combos hold. The
                ' caption test dereferences ParentForm, so LoadData needs the control to be hosted
                ' on a form.
                WIC.Common.Utilities.SetComboBoxValue(Me.cboWicStatus, Package.Agency.WICStatus)
                WIC.Common.Utilities.SetComboBoxValue(Me.cboAgeCategory, Package.Agency.AgeCategoryID)
                WIC.Common.Utilities.SetComboBoxValue(Me.cboAmountBreastfeeding, Package.Agency.AmountBreastfeeding)
            End If

            Me.chkRequireAnswer.Checked = Package.Question.RequireAnswer


            ' Question type is editable only in Add mode on a form whose caption starts with
            ' "Add"; a copy opened in Add mode has a "Copy" caption, so its question type stays
            ' locked.
            If (Me.Mode = Windows.Common.FormModeTypeEnum.Add AndAlso Not Me.ParentForm Is Nothing AndAlso Me.ParentForm.Text.StartsWith("Add")) Then
                Me.cboQuestionType.Enabled = True
            Else
                Me.cboQuestionType.Enabled = False
            End If


            ' Load effective and end date
            Me.uccEffectiveDate.Value = Package.Question.EffectiveDate
            Me.uccEndDate.Value = Package.Question.EndDate

            ' WIC status is editable in Add mode, or in Edit mode when Package.CanEdit accepts the
            ' question's CreateDate; every other mode disables it. OnSelectedIndexChanged also
            ' folds this Enabled value into the enabling of the age and breastfeeding combos.
            Me.cboWicStatus.Enabled = (Me.Mode = Windows.Common.FormModeTypeEnum.Add OrElse _
                                     (Me.Mode = Windows.Common.FormModeTypeEnum.Edit AndAlso _
                                      Package.CanEdit(Package.Question.CreateDate)))

            ' These comparisons rely on FormModeTypeEnum's ordering: any mode ordered after View
            ' enables these controls.
            Me.chkRequireAnswer.Enabled = (Me.Mode > Windows.Common.FormModeTypeEnum.View)
            Me.uccEffectiveDate.Enabled = (Me.Mode > Windows.Common.FormModeTypeEnum.View)
            Me.uccEndDate.Enabled = (Me.Mode > Windows.Common.FormModeTypeEnum.View)

            ' ********************************

        Finally
            mLoading = False
        End Try

    End Sub

    ''' <summary>
    ''' Compares only visible controls with Package and returns True at the first difference. Values
    ''' are turned into strings with String.Empty &amp; value, so Nothing becomes "". For example,
    ''' an empty question-type combo and a package QuestionType of Nothing both give "" and count as
    ''' unchanged.
    ''' </summary>
    Public Overrides Function HasChanges() As Boolean

        ' Question type
        If Me.cboQuestionType.Visible Then
            Dim value As String = String.Empty & If(Me.cboQuestionType.HasNoValue(), Nothing, Me.cboQuestionType.SelectedValue)
            If value <> (String.Empty & Package.Question.QuestionType) Then Return True
        End If

        ' when doing a copy, if ageCategory, wicStatus, and breastfeedingAmount1, are not there
        ' don't look to see if they have changed.
        If Me.ParentForm.Text.StartsWith("Copy") _
            AndAlso Me.cboAgeCategory.HasNoValue() _
            AndAlso Me.cboWicStatus.HasNoValue() _
            AndAlso Me.cboAgeCategory.HasNoValue() Then

        Else
            ' The Copy branch above skips all three agency comparisons when the form is a copy and
            ' the age-category and WIC-status combos are still empty, so a copy with no agency
            ' values chosen is not reported as changed.
            If Me.cboWicStatus.Visible Then
                Dim value As String = String.Empty & If(Me.cboWicStatus.HasNoValue(), Nothing, Me.cboWicStatus.SelectedValue)
                If value <> (String.Empty & Package.Agency.WICStatus) Then Return True
            End If

            ' Look for Age Category
            If Me.cboAgeCategory.Visible Then
                Dim value As String = String.Empty & If(Me.cboAgeCategory.HasNoValue(), Nothing, Me.cboAgeCategory.SelectedValue)
                If value <> (String.Empty & Package.Agency.AgeCategoryID) Then Return True
            End If

            ' Look for breast feeding amount
            If Me.cboAmountBreastfeeding.Visible Then

                ' An empty breastfeeding combo counts as "4", the same value SaveData writes. In
                ' Add mode an empty package value also counts as "4". For example, in Add mode an
                ' empty combo and a package value of Nothing give "4" and "4", so there is no
                ' change. In Edit mode they give "4" and "", which reports a change.
                Dim value As String = String.Empty & If(Me.cboAmountBreastfeeding.HasNoValue(), "4", Me.cboAmountBreastfeeding.SelectedValue)
                Dim objectValue = (String.Empty & Package.Agency.AmountBreastfeeding)
                If (Me.Mode = Windows.Common.FormModeTypeEnum.Add AndAlso String.IsNullOrEmpty(objectValue)) Then
                    objectValue = "4"
                End If
                If value <> objectValue Then Return True
            End If

        End If

        ' RequireAnswer
        If Me.chkRequireAnswer.Visible Then
            If Me.chkRequireAnswer.Checked <> Package.Question.RequireAnswer Then Return True
        End If


        ' Effective date
        If Me.uccEffectiveDate.Visible Then
            ' An empty date picker maps to Date.MinValue, the same value SaveData writes, so an
            ' unset picker matches a package date of MinValue.
            Dim value As Date = If(Me.uccEffectiveDate.HasNoValue, Date.MinValue, CDate(Me.uccEffectiveDate.Value))
            If value <> Package.Question.EffectiveDate Then Return True
        End If

        ' End date
        If Me.uccEndDate.Visible Then
            Dim value As Date = If(Me.uccEndDate.HasNoValue, Date.MinValue, CDate(Me.uccEndDate.Value))
            If value <> Package.Question.EndDate Then Return True
        End If

        Return False

    End Function

    Protected Overrides Sub OnModeChanged(ByVal e As System.EventArgs)

        MyBase.OnModeChanged(e)

    End Sub

    ''' <summary>
    ''' Uses the same conversions as HasChanges: an empty combo becomes "", an empty breastfeeding
    ''' amount becomes "4", and an empty date becomes Date.MinValue. AnswerType, InterviewNameID and
    ''' InterviewTextID are taken unchanged from the package. Unlike HasChanges, values are sent
    ''' whether or not their rows are visible, and this method does not call OnVerifyControls
    ''' itself.
    ''' </summary>
    Public Sub SaveData()

        Package.UpdateQuestion(Package.Agency.InterviewAgencyID, _
                                CInt(Package.Question.InterviewQuestionID), _
                                String.Empty & If(Me.cboQuestionType.HasNoValue(), Nothing, Me.cboQuestionType.SelectedValue), _
                                String.Empty & Package.Question.AnswerType, _
                                String.Empty & If(Me.cboWicStatus.HasNoValue(), Nothing, Me.cboWicStatus.SelectedValue), _
                                String.Empty & If(Me.cboAgeCategory.HasNoValue(), Nothing, Me.cboAgeCategory.SelectedValue), _
                                String.Empty & If(Me.cboAmountBreastfeeding.HasNoValue(), "4", Me.cboAmountBreastfeeding.SelectedValue), _
                                Package.Question.InterviewNameID, _
                                Package.Question.InterviewTextID, _
                                Me.chkRequireAnswer.Checked, _
                                If(Me.uccEffectiveDate.HasNoValue, Date.MinValue, CDate(Me.uccEffectiveDate.Value)), _
                                If(Me.uccEndDate.HasNoValue, Date.MinValue, CDate(Me.uccEndDate.Value)))

    End Sub

#End Region


#Region "Event Handlers"

    ''' <summary>
    ''' Handlers are attached and data loaded only at run time, not in the designer. They are
    ''' attached before LoadData so the selections it makes cascade. Any exception goes to
    ''' HandleException instead of escaping the load.
    ''' </summary>
    Protected Overrides Sub OnLoad(ByVal e As System.EventArgs)

        Try

            MyBase.OnLoad(e)

            If Not WIC.Common.Utilities.DesignMode(Me) Then
                AddHandler Me.cboWicStatus.SelectedIndexChanged, AddressOf cboWICStatus_SelectedIndexChanged
                AddHandler Me.cboAgeCategory.SelectedIndexChanged, AddressOf cboAgeCategory_SelectedIndexChanged
                AddHandler Me.cboAmountBreastfeeding.SelectedIndexChanged, AddressOf cboBreastfeedingAmount1_SelectedIndexChanged
                AddHandler Me.cboAmountBreastfeeding2.SelectedIndexChanged, AddressOf cboBreastfeedingAmount2_SelectedIndexChanged
                Me.LoadData()
            End If

        Catch ex As System.Exception
            Me.HandleException(ex)
        End Try

    End Sub

    ''' <summary>
    ''' Each control marked required that has no value adds an Error rule. The rule's text comes
    ''' from resource 10603 for combos or 10604 for dates, formatted with the label's text, and is
    ''' keyed by the control's Tag. Requirement is checked whether or not the control's row is
    ''' shown.
    ''' </summary>
    Public Overrides Sub OnVerifyControls(ByVal BrokenRules As DRALENIA.BPDS.Rules)

        Dim errText As String

        If MyBase.IsRequired(Me.cboQuestionType) AndAlso Me.cboQuestionType.HasNoValue() Then
            ' {0} is required.
            errText = WIC.Common.ResourceManager.GetString(10603D, lblQuestionType.Text)
            BrokenRules.Add(LevelTypeEnum.Error, errText, "", Me.cboQuestionType.Tag)
        End If

        If MyBase.IsRequired(Me.cboWicStatus) AndAlso Me.cboWicStatus.HasNoValue Then
            ' {0} is required.
            errText = WIC.Common.ResourceManager.GetString(10603D, lblWICCategory.Text)
            BrokenRules.Add(LevelTypeEnum.Error, errText, "", Me.cboWicStatus.Tag)
        End If

        If MyBase.IsRequired(Me.cboAgeCategory) AndAlso Me.cboAgeCategory.HasNoValue Then
            ' {0} is required.
            errText = WIC.Common.ResourceManager.GetString(10603D, lblAgeCategory.Text)
            BrokenRules.Add(LevelTypeEnum.Error, errText, "", Me.cboAgeCategory.Tag)
        End If

        If MyBase.IsRequired(Me.cboAmountBreastfeeding) AndAlso Me.cboAmountBreastfeeding.HasNoValue Then
            ' {0} is required.
            errText = WIC.Common.ResourceManager.GetString(10603D, lblAmountBreastfeeding.Text)
            BrokenRules.Add(LevelTypeEnum.Error, errText, "", Me.cboAmountBreastfeeding.Tag)
        End If

        If MyBase.IsRequired(Me.cboAmountBreastfeeding2) AndAlso Me.cboAmountBreastfeeding2.HasNoValue Then
            ' {0} is required.
            errText = WIC.Common.ResourceManager.GetString(10603D, lblAmountBreastfeeding2.Text)
            BrokenRules.Add(LevelTypeEnum.Error, errText, "", Me.cboAmountBreastfeeding2.Tag)
        End If

        If MyBase.IsRequired(Me.uccEffectiveDate) AndAlso Me.uccEffectiveDate.HasNoValue Then
            errText = WIC.Common.ResourceManager.GetString(10604D, lblEffectiveDate.Text)
            BrokenRules.Add(LevelTypeEnum.Error, errText, "", Me.uccEffectiveDate.Tag)
        End If
        If MyBase.IsRequired(Me.uccEndDate) AndAlso Me.uccEndDate.HasNoValue Then
            errText = WIC.Common.ResourceManager.GetString(10604D, lblEndDate.Text)
            BrokenRules.Add(LevelTypeEnum.Error, errText, "", Me.uccEndDate.Tag)
        End If


        ' Applies only when both dates are set. An effective date on or after the end date adds
        ' one error to each picker, so equal dates fail and the end date must be strictly later.
        If Not Me.uccEffectiveDate.HasNoValue AndAlso Not Me.uccEndDate.HasNoValue AndAlso Me.uccEffectiveDate.Value >= Me.uccEndDate.Value Then
            errText = WIC.Common.ResourceManager.GetString(10611D, lblEffectiveDate.Text, lblEndDate.Text)
            BrokenRules.Add(LevelTypeEnum.Error, errText, "", Me.uccEffectiveDate.Tag)
            errText = WIC.Common.ResourceManager.GetString(10614D, lblEndDate.Text, lblEffectiveDate.Text)
            BrokenRules.Add(LevelTypeEnum.Error, errText, "", Me.uccEndDate.Tag)
        End If

    End Sub

    ''' <summary>
    ''' Only the WicStatus case does work here: it reloads the age-category and breastfeeding lists
    ''' filtered by the chosen status. All other combos just fall through to raising the public
    ''' event.
    ''' </summary>
    Protected Overridable Sub OnSelectedIndexChanged(ByVal sender As Object, ByVal comboBoxClicked As ComboBoxEnum)
        Dim comboSender = TryCast(sender, ComboBox)
        If (comboSender IsNot Nothing) Then
            ' These preferred selections stay Nothing outside LoadData, so a status change made by
            ' the user does not force the package's stored values back into the reloaded lists.
            Dim ageCategory As String = Nothing
            Dim amountBreastfeeding As String = Nothing
            If (mLoading) Then
                ageCategory = Package.Agency.AgeCategoryID
                amountBreastfeeding = Package.Agency.AmountBreastfeeding
            End If
            Select Case comboBoxClicked
                Case ComboBoxEnum.WicStatus
                    ' The reload needs a selected item whose SelectedValue is a String. No
                    ' selection (index -1) or any other value type takes the reset branch below.
                    If (comboSender.SelectedIndex >= 0 AndAlso TypeOf comboSender.SelectedValue Is String) Then
                        Try
                            Dim setFromConfig As Boolean = False
                            If (Me.Mode = Windows.Common.FormModeTypeEnum.Add) Then
                                setFromConfig = True
                            End If

                            ' In Add mode setFromConfig is passed as True, and the status value
                            ' becomes the filter for the age-category list.
                            WIC.LocalCache.ReferenceDictionary.AgeCategory.Load(Me.cboAgeCategory, CStr(comboSender.SelectedValue), ageCategory, setFromConfig)
                        Finally
                            ' Recomputed in Finally so the enabled state is correct even if the
                            ' reload throws. The combo is enabled only past View mode, with at
                            ' least one item, with the WIC status editable, and when CanEdit
                            ' accepts the question's CreateDate. An empty list therefore stays
                            ' disabled.
                            Me.cboAgeCategory.Enabled = Me.Mode > Windows.Common.FormModeTypeEnum.View AndAlso _
                                                            Me.cboAgeCategory.Items.Count > 0 AndAlso _
                                                            Me.cboWicStatus.Enabled AndAlso _
                                                            Package.CanEdit(Package.Question.CreateDate)
                        End Try
                        Try
                            ' The breastfeeding list is filtered by the same status, and
                            ' amountBreastfeeding is its preferred value only during LoadData.
                            WIC.LocalCache.ReferenceDictionary.BreastfeedingAmount.Load(Me.cboAmountBreastfeeding, CStr(comboSender.SelectedValue), amountBreastfeeding)
                        Finally

                            Me.cboAmountBreastfeeding.Enabled = Me.Mode > Windows.Common.FormModeTypeEnum.View AndAlso _
                                                            Me.cboAmountBreastfeeding.Items.Count > 0 AndAlso _
                                                            Me.cboWicStatus.Enabled AndAlso _
                                                            Package.CanEdit(Package.Question.CreateDate)
                        End Try

                    Else
                        ' no value,  reset combos
                        WIC.Common.Utilities.ResetComboBox(Me.cboAgeCategory)
                        ' With no usable status, both dependent combos are cleared and locked, so
                        ' they cannot keep values that belonged to a previous status.
                        Me.cboAgeCategory.Enabled = False

                        WIC.Common.Utilities.ResetComboBox(Me.cboAmountBreastfeeding)
                        Me.cboAmountBreastfeeding.Enabled = False

                    End If

            End Select
        End If

        ' Raised even when sender is not a ComboBox and for every combo, so listeners see each
        ' change after the internal cascade has finished.
        RaiseEvent SelectedIndexChanged(sender, comboBoxClicked)
    End Sub

    ''' <summary>
    ''' The dependent combos' handlers are detached while the status cascade reloads their lists, so
    ''' those reloads do not run their own handlers and raise SelectedIndexChanged before this one.
    ''' The Finally block reattaches each handler exactly once, even after an exception.
    ''' </summary>
    Private Sub cboWICStatus_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs)
        Try
            ' disabling events and calling them explicitly because we want
            ' SelectedIndexChanged to be first.
            RemoveHandler Me.cboAgeCategory.SelectedIndexChanged, AddressOf cboAgeCategory_SelectedIndexChanged
            RemoveHandler Me.cboAmountBreastfeeding.SelectedIndexChanged, AddressOf cboBreastfeedingAmount1_SelectedIndexChanged
            RemoveHandler Me.cboAmountBreastfeeding2.SelectedIndexChanged, AddressOf cboBreastfeedingAmount2_SelectedIndexChanged
            Me.OnSelectedIndexChanged(sender, ComboBoxEnum.WicStatus)
        Catch ex As System.Exception
            Me.HandleException(ex)
        Finally
            AddHandler Me.cboAmountBreastfeeding2.SelectedIndexChanged, AddressOf cboBreastfeedingAmount2_SelectedIndexChanged
            AddHandler Me.cboAmountBreastfeeding.SelectedIndexChanged, AddressOf cboBreastfeedingAmount1_SelectedIndexChanged
            AddHandler Me.cboAgeCategory.SelectedIndexChanged, AddressOf cboAgeCategory_SelectedIndexChanged
        End Try
    End Sub

    ''' <summary>
    ''' Same pattern one level down: while the age category is handled, the two breastfeeding
    ''' handlers are detached and then reattached in Finally.
    ''' </summary>
    Private Sub cboAgeCategory_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs)
        Try
            ' disabling events and calling them explicitly because we want
            ' SelectedIndexChanged to be first.
            RemoveHandler Me.cboAmountBreastfeeding.SelectedIndexChanged, AddressOf cboBreastfeedingAmount1_SelectedIndexChanged
            RemoveHandler Me.cboAmountBreastfeeding2.SelectedIndexChanged, AddressOf cboBreastfeedingAmount2_SelectedIndexChanged
            Me.OnSelectedIndexChanged(sender, ComboBoxEnum.AgeCategory)
        Catch ex As System.Exception
            Me.HandleException(ex)
        Finally
            AddHandler Me.cboAmountBreastfeeding2.SelectedIndexChanged, AddressOf cboBreastfeedingAmount2_SelectedIndexChanged
            AddHandler Me.cboAmountBreastfeeding.SelectedIndexChanged, AddressOf cboBreastfeedingAmount1_SelectedIndexChanged
        End Try
    End Sub

    ''' <summary>
    ''' No dependent lists hang off the breastfeeding combos, so these handlers forward straight to
    ''' OnSelectedIndexChanged, with exceptions routed to HandleException.
    ''' </summary>
    Private Sub cboBreastfeedingAmount1_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs)
        Try
            Me.OnSelectedIndexChanged(sender, ComboBoxEnum.BreastfeedingAmount1)
        Catch ex As System.Exception
            Me.HandleException(ex)
        End Try
    End Sub

    Private Sub cboBreastfeedingAmount2_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs)
        Try
            Me.OnSelectedIndexChanged(sender, ComboBoxEnum.BreastfeedingAmount2)
        Catch ex As System.Exception
            Me.HandleException(ex)
        End Try
    End Sub

#End Region

#Region "Properties"

    ''' <summary>
    ''' The getter creates an empty InterviewAgencyPackage on first use, so members never
    ''' dereference Nothing. Assigning Nothing makes the next Get create a fresh package.
    ''' </summary>
    Public Property Package() As InterviewAgencyPackage Implements IInterviewAgencyPackage.Package
        Get
            If mPackage Is Nothing Then mPackage = New InterviewAgencyPackage
            Return mPackage
        End Get
        Set(ByVal Value As InterviewAgencyPackage)
            mPackage = Value
        End Set
    End Property

#Region "Required Fields"

    ''' <summary>
    ''' Each Require property stores its flag in the base class through IsRequired for one control,
    ''' and OnVerifyControls reads that flag. It is independent of the matching Show property.
    ''' </summary>
    <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Visible), _
    System.ComponentModel.Bindable(False), _
    System.ComponentModel.DefaultValue(False)> _
    Public Overridable Property RequireQuestionType() As Boolean
        Get
            Return MyBase.IsRequired(Me.cboQuestionType)
        End Get
        Set(ByVal Value As Boolean)
            MyBase.IsRequired(Me.cboQuestionType) = Value
        End Set
    End Property

    <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Visible), _
    System.ComponentModel.Bindable(False), _
    System.ComponentModel.DefaultValue(False)> _
    Public Overridable Property RequireWICStatus() As Boolean
        Get
            Return MyBase.IsRequired(Me.cboWicStatus)
        End Get
        Set(ByVal Value As Boolean)
            MyBase.IsRequired(Me.cboWicStatus) = Value
        End Set
    End Property

    <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Visible), _
    System.ComponentModel.Bindable(False), _
    System.ComponentModel.DefaultValue(False)> _
    Public Overridable Property RequireAgeCategory() As Boolean
        Get
            Return MyBase.IsRequired(Me.cboAgeCategory)
        End Get
        Set(ByVal Value As Boolean)
            MyBase.IsRequired(Me.cboAgeCategory) = Value
        End Set
    End Property

    <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Visible), _
    System.ComponentModel.Bindable(False), _
    System.ComponentModel.DefaultValue(False)> _
    Public Overridable Property RequireBreastfeedingAmount1() As Boolean
        Get
            Return MyBase.IsRequired(Me.cboAmountBreastfeeding)
        End Get
        Set(ByVal Value As Boolean)
            MyBase.IsRequired(Me.cboAmountBreastfeeding) = Value
        End Set
    End Property

    <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Visible), _
    System.ComponentModel.Bindable(False), _
    System.ComponentModel.DefaultValue(False)> _
    Public Overridable Property RequireBreastfeedingAmount2() As Boolean
        Get
            Return MyBase.IsRequired(Me.cboAmountBreastfeeding2)
        End Get
        Set(ByVal Value As Boolean)
            MyBase.IsRequired(Me.cboAmountBreastfeeding2) = Value
        End Set
    End Property

    <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Visible), _
    System.ComponentModel.Bindable(False), _
    System.ComponentModel.DefaultValue(False)> _
    Public Overridable Property RequireAnswer() As Boolean
        Get
            Return MyBase.IsRequired(Me.chkRequireAnswer)
        End Get
        Set(ByVal Value As Boolean)
            MyBase.IsRequired(Me.chkRequireAnswer) = Value
        End Set
    End Property

    <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Visible), _
    System.ComponentModel.Bindable(False), _
    System.ComponentModel.DefaultValue(False)> _
    Public Overridable Property RequireActiveDate() As Boolean
        Get
            Return MyBase.IsRequired(Me.uccEffectiveDate)
        End Get
        Set(ByVal Value As Boolean)
            MyBase.IsRequired(Me.uccEffectiveDate) = Value
        End Set
    End Property

    <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Visible), _
    System.ComponentModel.Bindable(False), _
    System.ComponentModel.DefaultValue(False)> _
    Public Overridable Property RequireInactiveDate() As Boolean
        Get
            Return MyBase.IsRequired(Me.uccEndDate)
        End Get
        Set(ByVal Value As Boolean)
            MyBase.IsRequired(Me.uccEndDate) = Value
        End Set
    End Property

#End Region

#Region "Visible Fields"

    ''' <summary>
    ''' Each Show property toggles one tlpLayout row by its RowIndex. Hiding a row does not clear
    ''' its Require flag, so a hidden control can still fail OnVerifyControls.
    ''' </summary>
    <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Visible), _
    System.ComponentModel.Bindable(False), _
    System.ComponentModel.DefaultValue(False)> _
    Public Overridable Property ShowQuestionType() As Boolean
        Get
            ' Check if control is visible
            Return Me.tlpLayout.RowVisible(RowIndex.QuestionType)
        End Get
        Set(ByVal value As Boolean)
            Me.tlpLayout.RowVisible(RowIndex.QuestionType) = value
        End Set
    End Property

    <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Visible), _
    System.ComponentModel.Bindable(False), _
    System.ComponentModel.DefaultValue(False)> _
    Public Overridable Property ShowWICStatus() As Boolean
        Get
            ' Check if control is visible
            Return Me.tlpLayout.RowVisible(RowIndex.WICCategory)
        End Get
        Set(ByVal value As Boolean)
            Me.tlpLayout.RowVisible(RowIndex.WICCategory) = value
        End Set
    End Property

    <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Visible), _
    System.ComponentModel.Bindable(False), _
    System.ComponentModel.DefaultValue(False)> _
    Public Overridable Property ShowAgeCategory() As Boolean
        Get
            ' Check if control is visible
            Return Me.tlpLayout.RowVisible(RowIndex.AgeCategory)
        End Get
        Set(ByVal value As Boolean)
            Me.tlpLayout.RowVisible(RowIndex.AgeCategory) = value
        End Set
    End Property

    <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Visible), _
    System.ComponentModel.Bindable(False), _
    System.ComponentModel.DefaultValue(False)> _
    Public Overridable Property ShowBreastfeedingAmount1() As Boolean
        Get
            ' Check if control is visible
            Return Me.tlpLayout.RowVisible(RowIndex.BreastfeedingAmount1)
        End Get
        Set(ByVal value As Boolean)
            Me.tlpLayout.RowVisible(RowIndex.BreastfeedingAmount1) = value
        End Set
    End Property

    <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Visible), _
    System.ComponentModel.Bindable(False), _
    System.ComponentModel.DefaultValue(False)> _
    Public Overridable Property ShowBreastfeedingAmount2() As Boolean
        Get
            ' Check if control is visible
            Return Me.tlpLayout.RowVisible(RowIndex.BreastfeedingAmount2)
        End Get
        Set(ByVal value As Boolean)
            Me.tlpLayout.RowVisible(RowIndex.BreastfeedingAmount2) = value
        End Set
    End Property

    <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Visible), _
    System.ComponentModel.Bindable(False), _
    System.ComponentModel.DefaultValue(False)> _
    Public Overridable Property ShowRequireAnswer() As Boolean
        Get
            ' Check if control is visible
            Return Me.tlpLayout.RowVisible(RowIndex.RequireAnswer)
        End Get
        Set(ByVal value As Boolean)
            Me.tlpLayout.RowVisible(RowIndex.RequireAnswer) = value
        End Set
    End Property

    <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Visible), _
    System.ComponentModel.Bindable(False), _
    System.ComponentModel.DefaultValue(False)> _
    Public Overridable Property ShowActiveDate() As Boolean
        Get
            ' Check if control is visible
            Return Me.tlpLayout.RowVisible(RowIndex.ActiveDate)
        End Get
        Set(ByVal value As Boolean)
            Me.tlpLayout.RowVisible(RowIndex.ActiveDate) = value
        End Set
    End Property

    <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Visible), _
    System.ComponentModel.Bindable(False), _
    System.ComponentModel.DefaultValue(False)> _
    Public Overridable Property ShowInactiveDate() As Boolean
        Get
            ' Check if control is visible
            Return Me.tlpLayout.RowVisible(RowIndex.InactiveDate)
        End Get
        Set(ByVal value As Boolean)
            Me.tlpLayout.RowVisible(RowIndex.InactiveDate) = value
        End Set
    End Property

#End Region

#End Region

End Class
