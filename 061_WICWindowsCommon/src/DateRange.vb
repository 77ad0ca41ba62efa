''' <summary>
''' Wraps a pair of calendar controls, uccBeg and uccEnd, as a start and end date with configurable
''' validation. Designer-visible properties choose which checks apply. VerifyDates runs those checks
''' and adds an error entry to the caller's Rules collection for each failure, keyed by the Tag that
''' Load gives each calendar. An empty calendar holds DBNull, which the checks either skip or report
''' as missing. StartDate and EndDate expose the values as month-first text and accept such text, or
''' an empty string, back.
''' </summary>
Public Class DateRange
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' These defaults must equal the DefaultValue attributes on the matching properties, because
    ''' the designer leaves a property out of generated code when it equals that attribute's value.
    ''' </summary>
    Private mRequiredBothIfEitherEntered As Boolean = True
    Private mRequiredBoth As Boolean = False
    Private mRequiredStartBeforeEnd As Boolean = True
    ''' <summary>
    ''' By default the start date is checked to be later than today, and the end date is not
    ''' checked.
    ''' </summary>
    Private mRequiredStartValueIs As DateValueRequirement = DateValueRequirement.AfterToday
    Private mRequiredEndValueIs As DateValueRequirement = DateValueRequirement.DoNotCare
    ''' <summary>
    ''' Empty means error messages get no range prefix; see AddRuleForEditing.
    ''' </summary>
    Private mDateRangeDescription As String = ""


    ''' <summary>
    ''' Holds the collection passed to the latest VerifyDates call. AddRuleForEditing adds to it, so
    ''' the checks rely on VerifyDates having set it first.
    ''' </summary>
    Private mRulesBroken As DRALENIA.BPDS.Rules
    Enum DateValueRequirement
        DoNotCare = 0
        BeforeToday = 1
        TodayOrBefore = 2
        TodayOrAfter = 3
        AfterToday = 4
        ''' <summary>
        ''' Required has value 0, the same as DoNotCare, so VerifyDate treats it as no check.
        ''' </summary>
        Required = DoNotCare
    End Enum
    <System.ComponentModel.Browsable(True), system.ComponentModel.DefaultValue(true)> _
        Public Property RequiredBothIfEitherEntered() As Boolean
        Get
            Return mRequiredBothIfEitherEntered
        End Get
        Set(ByVal value As Boolean)
            mRequiredBothIfEitherEntered = value
        End Set
    End Property
    <System.ComponentModel.Browsable(True), system.ComponentModel.DefaultValue(false)> _
        Public Property RequiredBoth() As Boolean
        Get
            Return mRequiredBoth
        End Get
        Set(ByVal value As Boolean)
            mRequiredBoth = value
        End Set
    End Property
    <System.ComponentModel.Browsable(True), system.ComponentModel.DefaultValue(true)> _
        Public Property RequiredStartBeforeEnd() As Boolean
        Get
            Return mRequiredStartBeforeEnd
        End Get
        Set(ByVal value As Boolean)
            mRequiredStartBeforeEnd = value
        End Set
    End Property
    <System.ComponentModel.Browsable(True), system.ComponentModel.DefaultValue(GetType(DateValueRequirement), "AfterToday")> _
        Public Property RequiredStartValueIs() As DateValueRequirement
        Get
            Return mRequiredStartValueIs
        End Get
        Set(ByVal value As DateValueRequirement)
            mRequiredStartValueIs = value
        End Set
    End Property
    <System.ComponentModel.Browsable(True), system.ComponentModel.DefaultValue(GetType(DateValueRequirement), "DoNotCare")> _
        Public Property RequiredEndValueIs() As DateValueRequirement
        Get
            Return mRequiredEndValueIs
        End Get
        Set(ByVal value As DateValueRequirement)
            mRequiredEndValueIs = value
        End Set
    End Property
    ''' <summary>
    ''' Forms names such as "DateRange1.uccBeg", which Load stores in the start calendar's Tag so
    ''' that a broken rule names the sub-control that failed.
    ''' </summary>
    Private ReadOnly Property GetStartControlName() As String
        Get
            Return Me.Name & ".uccBeg"
        End Get
    End Property
    Private ReadOnly Property GetEndEndControlName() As String
        Get
            Return Me.Name & ".uccEnd"
        End Get
    End Property

    <System.ComponentModel.Browsable(True), System.ComponentModel.DefaultValue(""), System.ComponentModel.Description("Description to display in error message.  Differentiates, in case there are multiple range controls on a form.")> _
    Public Property DateRangeDescription() As String
        Get
            Return mDateRangeDescription
        End Get
        Set(ByVal value As String)
            mDateRangeDescription = value
        End Set
    End Property
    ''' <summary>
    ''' Tags are assigned here rather than in the constructor, so they pick up the Name the designer
    ''' gives this instance; the checks read them as rule property names.
    ''' </summary>
    Private Sub DateRange_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        uccBeg.Tag = GetStartControlName
        uccEnd.Tag = GetEndEndControlName
        Me.Tag = Me.Name
    End Sub

    ''' <summary>
    ''' Runs the presence checks first, where RequiredBoth takes priority over
    ''' RequiredBothIfEitherEntered, then the ordering check, then each date against today. No check
    ''' stops the others. Example: with the default settings, a start of 1 Jan and an empty end adds
    ''' CompleteRangeRequired on the end and, if 1 Jan is not after today, ValueMustBeAfterToday on
    ''' the start.
    ''' </summary>
    Public Sub VerifyDates(ByRef brokenrules As DRALENIA.BPDS.Rules)
        mRulesBroken = brokenrules
        If mRequiredBoth Then
            VerifyBothRequried()
        ElseIf mRequiredBothIfEitherEntered Then
            VerifyBothRequriedIfEither()
        End If

        If mRequiredStartBeforeEnd Then
            VerifyStartBeforeEnd()
        End If

        VerifyDate(uccBeg, mRequiredStartValueIs)
        VerifyDate(uccEnd, mRequiredEndValueIs)

    End Sub



    Private Sub VerifyBothRequried()
        If IsDBNull(uccBeg.Value) Then
            AddRuleForEditing(WIC.Common.ResourceManager.EditErrorMessagesTypeEnum.ValueRequired, uccBeg.Tag.ToString)
        End If
        If IsDBNull(uccEnd.Value) Then
            AddRuleForEditing(WIC.Common.ResourceManager.EditErrorMessagesTypeEnum.ValueRequired, uccEnd.Tag.ToString)
        End If
    End Sub


    ''' <summary>
    ''' Reports only when exactly one calendar is empty, so both empty or both filled add nothing. A
    ''' missing start is reported as ValueRequired and a missing end as CompleteRangeRequired.
    ''' </summary>
    Private Sub VerifyBothRequriedIfEither()
        If IsDBNull(uccBeg.Value) = True Xor IsDBNull(uccEnd.Value) = True Then
            If IsDBNull(uccBeg.Value) Then
                AddRuleForEditing(WIC.Common.ResourceManager.EditErrorMessagesTypeEnum.ValueRequired, uccBeg.Tag.ToString)
            End If
            If IsDBNull(uccEnd.Value) Then
                AddRuleForEditing(WIC.Common.ResourceManager.EditErrorMessagesTypeEnum.CompleteRangeRequired, uccEnd.Tag.ToString)
            End If
        End If


    End Sub

    ''' <summary>
    ''' Equal dates pass; only an end strictly earlier than the start fails. The rule is keyed to
    ''' the whole control's Tag, or its Name if the Tag is unset, because neither calendar alone is
    ''' at fault. If either date is empty, the check is skipped.
    ''' </summary>
    Private Sub VerifyStartBeforeEnd()
        Dim StartDate As Date
        Dim EndDate As Date
        If IsDBNull(uccBeg.Value) OrElse IsDBNull(uccEnd.Value) Then
            Return
        End If

        StartDate = CType(uccBeg.Value, Date)
        EndDate = CType(uccEnd.Value, Date)

        If EndDate < StartDate Then
            AddRuleForEditing(WIC.Common.ResourceManager.EditErrorMessagesTypeEnum.FirstDateMustBeBeforeSecond, If(Me.Tag Is Nothing, Me.Name, Me.Tag.ToString))
        End If

    End Sub

    ''' <summary>
    ''' An empty calendar always passes. Each case compares against Today: with today 10 May,
    ''' AfterToday rejects 10 May and earlier, while TodayOrAfter rejects only 9 May and earlier.
    ''' </summary>
    Private Sub VerifyDate(ByVal Ucc As CalendarControl, ByVal Requirement As DateValueRequirement)
        If IsDBNull(Ucc.Value) Then
            Return
        End If

        Dim ValueDate As Date = CType(Ucc.Value, Date)

        Select Case Requirement
            Case DateValueRequirement.AfterToday
                If ValueDate <= Today Then
                    AddRuleForEditing(WIC.Common.ResourceManager.EditErrorMessagesTypeEnum.ValueMustBeAfterToday, Ucc.Tag.ToString)
                End If
            Case DateValueRequirement.BeforeToday
                If ValueDate >= Today Then
                    AddRuleForEditing(WIC.Common.ResourceManager.EditErrorMessagesTypeEnum.ValueMustBeBeforeToday, Ucc.Tag.ToString)
                End If
            Case DateValueRequirement.TodayOrAfter
                If ValueDate < Today Then
                    AddRuleForEditing(WIC.Common.ResourceManager.EditErrorMessagesTypeEnum.ValueCannotBeBeforeToday, Ucc.Tag.ToString)
                End If
            Case DateValueRequirement.TodayOrBefore
                If ValueDate > Today Then
                    AddRuleForEditing(WIC.Common.ResourceManager.EditErrorMessagesTypeEnum.ValueCannotBeAfterToday, Ucc.Tag.ToString)
                End If
            Case DateValueRequirement.DoNotCare
                Return
        End Select

    End Sub


    ''' <summary>
    ''' Looks up the message text for R and fills {0}, {1} and {Control Label} only from non-empty
    ''' arguments; any unfilled placeholder stays in the text. The calls in this class pass only R
    ''' and PropertyName. With DateRangeDescription "Coverage", the message becomes "Coverage date
    ''' range: " followed by the text. Every rule is added at error level.
    ''' </summary>
    Protected Sub AddRuleForEditing(ByVal R As WIC.Common.ResourceManager.EditErrorMessagesTypeEnum, _
                    ByVal PropertyName As String, _
                    Optional ByVal Value0 As String = "", _
                    Optional ByVal Value1 As String = "", _
                    Optional ByVal CtlDescription As String = "")
        Dim msg As String

        msg = WIC.Common.ResourceManager.EditStrings(R)
        If Value0.Length > 0 Then
            msg = msg.Replace("{0}", Value0)
        End If
        If Value1.Length > 0 Then
            msg = msg.Replace("{1}", Value1)
        End If
        If CtlDescription.Length > 0 Then
            msg = msg.Replace("{Control Label}", CtlDescription)
        End If
        If mDateRangeDescription <> "" Then
            msg = mDateRangeDescription & " date range: " & msg
        End If
        mRulesBroken.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, msg, "", PropertyName)
    End Sub
    ''' <summary>
    ''' Returns "" for an empty calendar; otherwise returns month-day-year with hyphens, so 3 July
    ''' 2024 gives "07-03-2024". The StartDate setter reads this form back exactly.
    ''' </summary>
    Public Function GetStartDate() As String
        If IsDBNull(uccBeg.Value) Then
            Return ""
        End If
        Return Format(CType(uccBeg.Value, Date), "MM-dd-yyyy")

    End Function
    Public Function GetEndDate() As String
        If IsDBNull(uccEnd.Value) Then
            Return ""
        End If
        Return Format(CType(uccEnd.Value, Date), "MM-dd-yyyy")


    End Function
    Public Property StartDate() As String
        Get
            Return GetStartDate()
        End Get
        Set(ByVal Value As String)
            ' An empty string clears the date. Text in the getter's month-first form is read as
            ' such; other text that Date.TryParse rejects under the current culture is ignored and
            ' leaves the old value in place.
            If Value = "" Then
                uccBeg.Value = DBNull.Value
            Else
                Dim d As Date
                If Date.TryParseExact(Value, "MM-dd-yyyy", System.Globalization.CultureInfo.InvariantCulture, System.Globalization.DateTimeStyles.None, d) OrElse Date.TryParse(Value, d) Then
                    uccBeg.Value = d
                End If
            End If
        End Set
    End Property
    Public Property EndDate() As String
        Get
            Return GetEndDate()
        End Get
        Set(ByVal Value As String)
            ' Same handling as StartDate: "" clears the end calendar, the getter's month-first
            ' form is parsed independently of culture first, and text that neither parse accepts
            ' is ignored.
            If Value = "" Then
                uccEnd.Value = DBNull.Value
            Else
                Dim d As Date
                If Date.TryParseExact(Value, "MM-dd-yyyy", System.Globalization.CultureInfo.InvariantCulture, System.Globalization.DateTimeStyles.None, d) OrElse Date.TryParse(Value, d) Then
                    uccEnd.Value = d
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Shows the label's font description in a message box when the label is clicked.
    ''' </summary>
    Private Sub Label1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label1.Click
        MsgBox(Label1.Font.ToString)
    End Sub
End Class
