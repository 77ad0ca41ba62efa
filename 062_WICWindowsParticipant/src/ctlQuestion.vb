' A user control that shows one question and takes its answer through a single-choice combo box, a
' multi-select list or a short-answer text box, with optional comments and a risk-factor list,
' each on its own row of the layout panel. SetupForAnswerType picks which rows are visible.
' SaveState snapshots the comment, short answer, selected indices and risk-factor texts into
' private fields, and HasChanges compares the live controls against that snapshot, so SaveState
' must run after values are loaded or the control reports changes. The selection handlers enable
' the comment box only while a selected answer index is in RequireCommentIndices. Button clicks
' are re-raised through ButtonClick for the owner to act on, and OnVerifyControls adds an error
' rule for each required control left empty.
Imports WIC.Common

Partial Public Class ctlQuestion
    Inherits Common.BaseUserControl


#Region "Private Fields"
    ''' <summary>
    ''' Comment text captured by SaveState and compared with the text box by HasChanges.
    ''' </summary>
    Private mCommentText As String
    ''' <summary>
    ''' Answer indices whose selection enables the comment box; created on first access so callers
    ''' can fill it before OnLoad reads it.
    ''' </summary>
    Private mRequireCommentIndices As List(Of Integer)
    ''' <summary>
    ''' Snapshot of selected answer indices: at most one entry when taken from the combo, possibly
    ''' several from the list, never duplicates.
    ''' </summary>
    Private mSelectedIndices As List(Of Integer)
    ''' <summary>
    ''' Snapshot of the risk-factor display texts, with duplicates dropped.
    ''' </summary>
    Private mRiskFactorTexts As List(Of String)
    ''' <summary>
    ''' Short-answer text captured by SaveState for HasChanges.
    ''' </summary>
    Private mShortAnswerText As String

#End Region

#Region "Private Enums"
    ''' <summary>
    ''' Values are used directly as row positions in tlpLayout, so their order must match the layout
    ''' rows: Question is row 0 and RiskFactors is row 6.
    ''' </summary>
    Private Enum RowIndex
        Question
        SingleAnswer
        MultipleAnswer
        ShortAnswer
        CopyAnswer
        Comments
        RiskFactors
    End Enum
    ''' <summary>
    ''' Column 0 of tlpLayout holds the required-answer marker.
    ''' </summary>
    Private Enum ColumnIndex
        RequireAnswer
    End Enum


#End Region

#Region "Public Enums"
    ''' <summary>
    ''' Passed with ButtonClick so one handler in the owner can tell the three buttons apart.
    ''' </summary>
    Public Enum ButtonClickEnum
        CopyAnswer
        AddRiskFactor
        DeleteRiskFactor
    End Enum
#End Region

#Region "Public Events"
    ''' <summary>
    ''' Raised only through OnButtonClick; this control does no copying, adding or deleting itself.
    ''' </summary>
    Public Event ButtonClick(ByVal sender As Object, ByVal ButtonClicked As ButtonClickEnum)

#End Region

#Region "Constructors"
    Public Sub New()
        InitializeComponent()
    End Sub
#End Region

#Region "Private Properties"
    ''' <summary>
    ''' Hidden from the designer and data binding because it only holds the saved snapshot.
    ''' </summary>
    <System.ComponentModel.Browsable(False), _
      System.ComponentModel.Bindable(False), _
      System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Private Property CommentText() As String
        Get
            Return mCommentText
        End Get
        Set(ByVal Value As String)
            ' Concatenating with String.Empty turns Nothing into an empty string, so the getter
            ' never returns Nothing after a set.
            mCommentText = String.Empty & Value
        End Set
    End Property

#Region "Public Properties"
    <System.ComponentModel.DefaultValue(False)> _
    Public Overridable Property RequireAnswer() As Boolean
        Get
            ' The getter reads the IsRequired flags of the answer controls, so changing
            ' ShowRequireAnswer does not change what this returns.
            Return IsRequired(cboAnswer) OrElse IsRequired(lstAnswer) OrElse IsRequired(txtShortAnswer)
        End Get
        Set(ByVal value As Boolean)
            ' Setting also shows or hides the marker column, the same column ShowRequireAnswer
            ' writes, so whichever is set last decides its visibility.
            tlpLayout.ColumnVisible(ColumnIndex.RequireAnswer) = value
            IsRequired(cboAnswer) = value
            IsRequired(lstAnswer) = value
            IsRequired(txtShortAnswer) = value
        End Set
    End Property
    ''' <summary>
    ''' Marks only the comment box as required; which answers enable the box is governed separately
    ''' by RequireCommentIndices.
    ''' </summary>
    <System.ComponentModel.DefaultValue(False)> _
    Public Overridable Property RequireComment() As Boolean
        Get
            Return Me.IsRequired(txtComment)
        End Get
        Set(ByVal value As Boolean)
            IsRequired(txtComment) = value
        End Set
    End Property

    <System.ComponentModel.Bindable(False), _
    System.ComponentModel.Browsable(False), _
     System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public Overridable ReadOnly Property RequireCommentIndices() As List(Of Integer)
        Get
            If mRequireCommentIndices Is Nothing Then
                mRequireCommentIndices = New List(Of Integer)
            End If

            Return mRequireCommentIndices
        End Get
    End Property
    <System.ComponentModel.Bindable(False), _
    System.ComponentModel.Browsable(False), _
     System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Private ReadOnly Property SelectedIndices() As List(Of Integer)
        Get
            If mSelectedIndices Is Nothing Then
                mSelectedIndices = New List(Of Integer)
            End If

            Return mSelectedIndices
        End Get
    End Property
    <System.ComponentModel.Bindable(False), _
    System.ComponentModel.Browsable(False), _
    System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Private ReadOnly Property RiskFactorTexts() As List(Of String)
        Get
            If mRiskFactorTexts Is Nothing Then
                mRiskFactorTexts = New List(Of String)
            End If

            Return mRiskFactorTexts
        End Get
    End Property

    <System.ComponentModel.Browsable(False), _
    System.ComponentModel.Bindable(False), _
    System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public Property ShortAnswerText() As String
        Get
            Return mShortAnswerText
        End Get
        Set(ByVal Value As String)
            ' Same Nothing-to-empty conversion as CommentText, so HasChanges can compare without
            ' null checks.
            mShortAnswerText = String.Empty & Value
        End Set
    End Property

    <System.ComponentModel.DefaultValue(True)> _
    Overridable Property ShowRequireAnswer() As Boolean
        Get
            ' Reads the layout directly, so it reflects changes made through RequireAnswer too.
            Return tlpLayout.ColumnVisible(ColumnIndex.RequireAnswer)
        End Get
        Set(ByVal value As Boolean)
            tlpLayout.ColumnVisible(ColumnIndex.RequireAnswer) = value
        End Set
    End Property
    ''' <summary>
    ''' Each Show property below reads or writes the visibility of one layout row named by RowIndex.
    ''' </summary>
    <System.ComponentModel.DefaultValue(True)> _
    Overridable Property ShowComments() As Boolean
        Get
            Return tlpLayout.RowVisible(RowIndex.Comments)
        End Get
        Set(ByVal value As Boolean)
            tlpLayout.RowVisible(RowIndex.Comments) = value
        End Set
    End Property

    <System.ComponentModel.DefaultValue(True)> _
    Overridable Property ShowMultipleAnswer() As Boolean
        Get
            Return tlpLayout.RowVisible(RowIndex.MultipleAnswer)
        End Get
        Set(ByVal value As Boolean)
            tlpLayout.RowVisible(RowIndex.MultipleAnswer) = value
        End Set
    End Property
    <System.ComponentModel.DefaultValue(True)> _
    Overridable Property ShowQuestion() As Boolean
        Get
            Return tlpLayout.RowVisible(RowIndex.Question)
        End Get
        Set(ByVal value As Boolean)
            tlpLayout.RowVisible(RowIndex.Question) = value
        End Set
    End Property

    <System.ComponentModel.DefaultValue(True)> _
    Overridable Property ShowSingleAnswer() As Boolean
        Get
            Return tlpLayout.RowVisible(RowIndex.SingleAnswer)
        End Get
        Set(ByVal value As Boolean)
            tlpLayout.RowVisible(RowIndex.SingleAnswer) = value
        End Set
    End Property
    <System.ComponentModel.DefaultValue(True)> _
    Overridable Property ShowShortAnswer() As Boolean
        Get
            Return tlpLayout.RowVisible(RowIndex.ShortAnswer)
        End Get
        Set(ByVal value As Boolean)
            tlpLayout.RowVisible(RowIndex.ShortAnswer) = value
        End Set
    End Property

    <System.ComponentModel.DefaultValue(True)> _
    Overridable Property ShowCopyAnswer() As Boolean
        Get
            Return tlpLayout.RowVisible(RowIndex.CopyAnswer)
        End Get
        Set(ByVal value As Boolean)
            tlpLayout.RowVisible(RowIndex.CopyAnswer) = value
        End Set
    End Property

    <System.ComponentModel.DefaultValue(True)> _
    Overridable Property ShowRiskFactors() As Boolean
        Get
            Return tlpLayout.RowVisible(RowIndex.RiskFactors)
        End Get
        Set(ByVal value As Boolean)
            tlpLayout.RowVisible(RowIndex.RiskFactors) = value
        End Set
    End Property


#End Region

#End Region

#Region "Event Handlers"
    ''' <summary>
    ''' Setup happens on load rather than in the constructor so that design-time loading can be
    ''' skipped.
    ''' </summary>
    Protected Overrides Sub OnLoad(ByVal e As System.EventArgs)
        Try
            MyBase.OnLoad(e)

            ' Handlers are attached only at run time, so selections made in the designer trigger
            ' none of the logic below.
            If WIC.Common.Utilities.DesignMode(Me) = False Then 'Be sure running outside the designer.
                ' Delete stays disabled until a risk factor is selected;
                ' lstRiskFactors_SelectedIndexChanged keeps it in step afterwards.
                btnDelete.Enabled = False
                ' At load the comment box is enabled if any answer can require a comment; the
                ' answer selection handlers narrow this once a choice is made.
                Me.txtComment.Enabled = (RequireCommentIndices.Count > 0)

                AddHandler btnAdd.Click, AddressOf btnAdd_Click
                AddHandler btnCopyAnswer.Click, AddressOf btnCopyAnswer_Click
                AddHandler btnDelete.Click, AddressOf btnDelete_Click
                AddHandler cboAnswer.SelectedIndexChanged, AddressOf cboAnswer_SelectedIndexChanged

                AddHandler lstAnswer.SelectedIndexChanged, AddressOf lstAnswer_SelectedIndexChanged
                AddHandler lstRiskFactors.SelectedIndexChanged, AddressOf lstRiskFactors_SelectedIndexChanged
            End If
        Catch ex As Exception
            ' Exceptions go to the base class handler instead of escaping the load event.
            HandleException(ex)
        End Try
    End Sub
#End Region

#Region "Public Overrides"
    ''' <summary>
    ''' Adds one Error-level rule for each required answer or comment control that has no value,
    ''' using a resource message formatted with that control's label text and attaching the
    ''' control's Tag.
    ''' </summary>
    Public Overrides Sub OnVerifyControls(ByVal BrokenRules As DRALENIA.BPDS.Rules)
        MyBase.OnVerifyControls(BrokenRules)

        If Me.IsRequired(cboAnswer) = True AndAlso cboAnswer.HasNoValue Then
            Dim SingleAnswerRequiredErrorMessage As String = ResourceManager.GetString(DataDictionary.BenefitPrescription.SingleAnswerRequired, Me.lblSingleAnswer.Text)
            BrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, SingleAnswerRequiredErrorMessage, "", cboAnswer.Tag)
        End If

        If Me.IsRequired(lstAnswer) = True AndAlso (lstAnswer.HasNoValue = True) Then
            Dim MultipleAnswerRequiredErrorMessage As String = ResourceManager.GetString(DataDictionary.BenefitPrescription.SingleAnswerRequired, Me.lblMultipleAnswer.Text)
            BrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, MultipleAnswerRequiredErrorMessage, "", lstAnswer.Tag)
        End If

        If Me.IsRequired(txtShortAnswer) = True AndAlso (txtShortAnswer.HasNoValue = True) Then
            Dim ShortAnswerRequiredErrorMessage As String = ResourceManager.GetString(DataDictionary.BenefitPrescription.commentsRequired, Me.lblShortAnswer.Text)
            BrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, ShortAnswerRequiredErrorMessage, "", txtShortAnswer.Tag)
        End If

        If Me.IsRequired(txtComment) = True AndAlso (txtComment.HasNoValue = True) Then
            Dim CommentRequiredErrorMessage As String = ResourceManager.GetString(DataDictionary.BenefitPrescription.commentsRequired, Me.lblComments.Text)
            BrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, CommentRequiredErrorMessage, "", txtComment.Tag)
        End If
    End Sub
#End Region

#Region "Public Methods"
    ''' <summary>
    ''' Resets both the displayed content and the saved snapshot, so HasChanges afterwards compares
    ''' against empty values.
    ''' </summary>
    Public Overrides Sub Clear()
        MyBase.Clear()

        Me.RequireCommentIndices.Clear()
        txtQuestion.Text = String.Empty
        cboAnswer.Items.Clear()
        txtShortAnswer.Text = String.Empty
        txtComment.Text = String.Empty
        lstAnswer.Items.Clear()
        lstRiskFactors.Items.Clear()

        ' Disabled because no answer can require a comment once RequireCommentIndices is cleared.
        txtComment.Enabled = False
        Me.CommentText = String.Empty
        Me.ShortAnswerText = String.Empty
        SelectedIndices.Clear()
        RequireCommentIndices.Clear()
        CommentText = String.Empty
        ShortAnswerText = String.Empty
        RiskFactorTexts.Clear()
    End Sub
    ''' <summary>
    ''' Focus goes to the list first, then the combo, then the short-answer box, whichever is first
    ''' both enabled and focusable; if none qualifies, nothing happens.
    ''' </summary>
    Public Sub FocusAnswer()
        If Me.lstAnswer.Enabled AndAlso Me.lstAnswer.CanFocus Then
            Me.lstAnswer.Focus()
            Return
        ElseIf Me.cboAnswer.Enabled AndAlso Me.cboAnswer.CanFocus Then
            Me.cboAnswer.Focus()
            Return
        ElseIf Me.txtShortAnswer.Enabled AndAlso Me.txtShortAnswer.CanFocus Then
            Me.txtShortAnswer.Focus()
            Return
        End If


    End Sub
    ''' <summary>
    ''' Returns Nothing when the risk-factor list is not visible, which callers can tell apart from
    ''' an empty list returned when it is visible but has no usable items.
    ''' </summary>
    Public Function GetRiskFactorIDs() As List(Of String)
        Dim ReturnRiskFactors As List(Of String)

        If Me.lstRiskFactors.Visible = True Then
            ReturnRiskFactors = New List(Of String)

            For RIndex As Integer = 0 To Me.lstRiskFactors.Items.Count - 1
                Dim FactorId As String
                Dim FactorDesc As String = String.Empty
                ' Only string items are read; any other item type is skipped.
                If TypeOf Me.lstRiskFactors.Items(RIndex) Is String Then
                    FactorDesc = String.Empty & Me.lstRiskFactors.GetItemText(Me.lstRiskFactors.Items(RIndex))
                    ' The ID is the trimmed text before the first hyphen, so an item of "A12 -
                    ' Desc" yields "A12"; an item without a hyphen is skipped, and a leading
                    ' hyphen yields an empty ID.
                    If FactorDesc.IndexOf("-") >= 0 Then
                        FactorId = FactorDesc.Substring(0, FactorDesc.IndexOf("-"))
                        FactorId = FactorId.Trim()
                        ' Each ID is returned once even when several items share it.
                        If Not ReturnRiskFactors.Contains(FactorId) Then
                            ReturnRiskFactors.Add(FactorId)
                        End If
                    End If
                End If
            Next
        Else
            ReturnRiskFactors = Nothing
        End If
        Return ReturnRiskFactors
    End Function
    ''' <summary>
    ''' Checks only in modes above view and returns True at the first difference against the
    ''' SaveState snapshot; otherwise the base class decides.
    ''' </summary>
    Public Overrides Function HasChanges() As Boolean
        If Me.Mode > WIC.Windows.Common.FormModeTypeEnum.fmtView Then
            ' Both sides pass through CleanString, matching how SaveState stored them, so
            ' differences that CleanString removes are not counted.
            Dim TextValue As String = WIC.Common.Utilities.CleanString(String.Empty & Me.txtComment.Text)
            Dim CommentTextValue As String = WIC.Common.Utilities.CleanString(String.Empty & Me.CommentText)
            If Me.txtComment.Visible = True AndAlso StrComp(TextValue, CommentTextValue) <> 0 Then
                Return True
            End If

            TextValue = WIC.Common.Utilities.CleanString(String.Empty & Me.txtShortAnswer.Text)
            Dim ShortAnswerTextValue As String = WIC.Common.Utilities.CleanString(String.Empty & Me.ShortAnswerText)
            If Me.txtShortAnswer.Visible = True AndAlso StrComp(TextValue, ShortAnswerTextValue) <> 0 Then
                Return True
            End If

            If Me.cboAnswer.Visible = True Then
                ' Defaults to -1 so that an empty snapshot matches a combo with nothing selected,
                ' whose SelectedIndex is also -1.
                Dim selectedIndex As Integer = -1

                If Me.SelectedIndices.Count > 0 Then
                    selectedIndex = Me.SelectedIndices(0)
                End If

                If Me.cboAnswer.SelectedIndex <> selectedIndex Then
                    Return True
                End If
            End If

            If Me.lstAnswer.Visible = True Then
                ' Equal counts plus every live index being in the snapshot means the same set,
                ' since neither side holds duplicates.
                If Me.lstAnswer.SelectedIndices.Count <> Me.SelectedIndices.Count Then
                    Return True
                End If
                For Each Index As Integer In Me.lstAnswer.SelectedIndices
                    If Me.SelectedIndices.Contains(Index) = False Then
                        Return True
                    End If
                Next
            End If

            If Me.lstRiskFactors.Visible = True Then
                ' Compares the item count with the snapshot count, then checks each item's display
                ' text against the snapshot.
                If Me.lstRiskFactors.Items.Count <> Me.RiskFactorTexts.Count Then
                    Return True
                End If

                For RIndex As Integer = 0 To Me.lstRiskFactors.Items.Count - 1
                    Dim RiskFactor As String = String.Empty & Me.lstRiskFactors.GetItemText(Me.lstRiskFactors.Items(RIndex))
                    If Me.RiskFactorTexts.Contains(RiskFactor) = False Then
                        Return True
                    End If
                Next
            End If
        End If
        Return MyBase.HasChanges()
    End Function

    ''' <summary>
    ''' Call after loading a question's values so that HasChanges starts from False.
    ''' </summary>
    Public Sub SaveState()
        CommentText = WIC.Common.Utilities.CleanString(Me.txtComment.Text)
        ShortAnswerText = WIC.Common.Utilities.CleanString(Me.txtShortAnswer.Text)
        SelectedIndices.Clear()
        ' The combo wins when it is visible and has a selection; the list is consulted only
        ' otherwise, so at most one source fills SelectedIndices.
        If Me.cboAnswer.Visible = True AndAlso Me.cboAnswer.SelectedIndex >= 0 Then
            SelectedIndices.Add(Me.cboAnswer.SelectedIndex)
        ElseIf Me.lstAnswer.Visible = True AndAlso Me.lstAnswer.SelectedIndices.Count > 0 Then
            For i As Integer = 0 To Me.lstAnswer.SelectedIndices.Count - 1
                If Me.SelectedIndices.Contains(Me.lstAnswer.SelectedIndices(i)) = False Then
                    SelectedIndices.Add(Me.lstAnswer.SelectedIndices(i))
                End If
            Next
        End If

        ' Risk factors are captured whether or not their row is visible, while HasChanges only
        ' compares them when it is visible.
        Me.RiskFactorTexts.Clear()
        If Me.lstRiskFactors.Items.Count > 0 Then
            Dim RiskFactor As String
            For i As Integer = 0 To Me.lstRiskFactors.Items.Count - 1
                RiskFactor = String.Empty & Me.lstRiskFactors.GetItemText(Me.lstRiskFactors.Items(i))
                If Me.RiskFactorTexts.Contains(RiskFactor) = False Then
                    Me.RiskFactorTexts.Add(RiskFactor)
                End If
            Next
        End If
    End Sub
    ''' <summary>
    ''' "MR" shows the multi-select list, "SR", "T/F" and "Y/N" show the combo, and any other code,
    ''' including Nothing, shows the short answer with copy and risk factors and hides comments.
    ''' </summary>
    Public Sub SetupForAnswerType(ByVal AnswerType As String)
        Select Case AnswerType
            Case "MR"
                Me.ShowQuestion = True
                Me.ShowMultipleAnswer = True
                Me.ShowSingleAnswer = False
                Me.ShowShortAnswer = False
                Me.ShowCopyAnswer = False
                Me.ShowRiskFactors = False
                Me.ShowComments = True
            Case "SR", "T/F", "Y/N"
                Me.ShowQuestion = True
                Me.ShowMultipleAnswer = False
                Me.ShowSingleAnswer = True
                Me.ShowShortAnswer = False
                Me.ShowCopyAnswer = False
                Me.ShowRiskFactors = False
                Me.ShowComments = True
            Case Else
                Me.ShowQuestion = True
                Me.ShowMultipleAnswer = False
                Me.ShowSingleAnswer = False
                Me.ShowShortAnswer = True
                Me.ShowCopyAnswer = True
                Me.ShowRiskFactors = True
                Me.ShowComments = False
        End Select
    End Sub

#End Region

#Region "Event Handlers"
    Private Sub cboAnswer_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs)
        Try

            ' Enabled only when the chosen index is listed; with no selection the index is -1,
            ' which disables the box unless -1 was added to the list.
            Me.txtComment.Enabled = Me.RequireCommentIndices.Contains(Me.cboAnswer.SelectedIndex)
        Catch ex As Exception
            HandleException(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Enabled if any selected index is listed, e.g. selection {1, 3} with required {3} enables the
    ''' box; an empty selection disables it.
    ''' </summary>
    Private Sub lstAnswer_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs)
        Try
            Dim Enabled As Boolean = False

            For Each Index As Integer In Me.lstAnswer.SelectedIndices
                If Me.RequireCommentIndices.Contains(Index) Then
                    Enabled = True
                    Exit For
                End If
            Next
            Me.txtComment.Enabled = Enabled
        Catch ex As Exception
            HandleException(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Overridable so a derived control can act before or instead of raising ButtonClick.
    ''' </summary>
    Protected Overridable Sub OnButtonClick(ByVal ButtonClicked As ButtonClickEnum)
        RaiseEvent ButtonClick(Me, ButtonClicked)
    End Sub
    Private Sub btnAdd_Click(ByVal sender As Object, ByVal e As EventArgs)
        Try
            OnButtonClick(ButtonClickEnum.AddRiskFactor)
        Catch ex As Exception
            HandleException(ex)
        End Try
    End Sub

    Private Sub btnCopyAnswer_Click(ByVal sender As Object, ByVal e As EventArgs)
        Try
            OnButtonClick(ButtonClickEnum.CopyAnswer)
        Catch ex As Exception
            HandleException(ex)
        End Try
    End Sub

    Private Sub btnDelete_Click(ByVal sender As Object, ByVal e As EventArgs)
        Try
            OnButtonClick(ButtonClickEnum.DeleteRiskFactor)
        Catch ex As Exception
            HandleException(ex)
        End Try
    End Sub
    Private Sub lstRiskFactors_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs)
        Try
            ' Delete is enabled only while at least one risk factor is selected.
            Me.btnDelete.Enabled = (Me.lstRiskFactors.SelectedIndices.Count > 0)
        Catch ex As Exception
            HandleException(ex)
        End Try
    End Sub

#End Region
End Class
