Imports System.ComponentModel

Public Class frmCostNeutralityCriteria

#Region " Enums "

    ''' <summary>
    ''' Quarter and year triggers derive the dates from the combos, while date triggers derive the
    ''' combos from the dates.
    ''' </summary>
    Private Enum CriteriaTrigger
        QuarterChanged
        YearChanged
        BeginDateChanged
        EndDateChanged
    End Enum

#End Region

#Region " Private Members "

    ''' <summary>
    ''' Starts True so the ValueChanged events raised while InitializeComponent assigns the calendar
    ''' values do not reach DetectCriteria before the quarters basis date is known.
    ''' </summary>
    Private mBlockingEntry As Boolean = True
    Private mQuartersBasisDate As Date
    Private mCriteria As New CostNeutralityReportGenerator.ReportCriteria
    Private mUserNotAllowedToClose As Boolean = False
    Friend HelpProvider1 As New System.Windows.Forms.HelpProvider

#End Region

#Region " Pinvoke Declarations "

    Private Declare Function GetSystemMenu Lib "user32" (ByVal hWnd As IntPtr, ByVal bRevert As Boolean) As IntPtr

    Private Declare Function GetMenuItemCount Lib "user32" (ByVal hMenu As IntPtr) As Integer

    Private Declare Function RemoveMenu Lib "user32" (ByVal hMenu As IntPtr, ByVal nPosition As Integer, ByVal wFlags As Integer) As IntPtr

    Private Declare Function DrawMenuBar Lib "user32" (ByVal hwnd As IntPtr) As Boolean

#End Region

#Region " Form Event Methods "

    ''' <summary>
    ''' Starts retrieving the fiscal year start date
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub frmCostNeutralityCriteria_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Try
            'Set the icon
            Me.Icon = WIC.Common.ResourceManager.Icons(WIC.Common.ResourceManager.IconResourceLocatorTypeEnum.LoadGraphic)

            ' initialize the help file setup for this form
            '
            Me.HelpProvider1.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory() & "..\help\Vendor.chm"
            Me.HelpProvider1.SetHelpNavigator(Me, HelpNavigator.TopicId)
            Me.HelpProvider1.SetHelpKeyword(Me, "17300")

            ' measure the time to retrieve the quarters basis date
            '
            Dim sw As Stopwatch = Stopwatch.StartNew

            With lblCurrentStep
                .Text = "Determining the fiscal year start date..."
                .Show()
            End With
            pbProgress.Show()

            ' Both buttons stay disabled until the basis-date worker completes, since no quarter
            ' dates can be computed before then.
            btnOK.Enabled = False
            btnCancel.Enabled = False

            ' hide the system close button to prevent the user from closing the form
            ' this will be set back inside of bwQuartersBasisDateWorker_RunWorkerCompleted
            DisableCloseButton(Me.Handle)

            bwQuartersBasisDateWorker.RunWorkerAsync()

            ' No entry is possible yet, because both group boxes and OK stay disabled until the
            ' basis-date worker completes. The completion handler raises this flag again while it
            ' fills the combos.
            mBlockingEntry = False

            ' measure the time to retrieve the quarters basis date
            '
            Dim et As TimeSpan = sw.Elapsed

        Catch ex As Exception

            Me.HandleException(ex, Me.Text)

        Finally

        End Try

    End Sub

#End Region

#Region " Private Methods "

    Private Sub ValidateForm()

        Const cToDateRequired As String = "An entry is required for the To date."
        Const cFromDateRequired As String = "An entry is required for the From date."
        Const cToDateFuture As String = "The To date must be less than or equal to today's date."
        Const cFromDateFuture As String = "The From date must be less than or equal to today's date."
        Const cDateOutofRange As String = "The From date must be less than or equal to the To date."
        Const cQuarterRequired As String = "A selection is required for the Quarter."
        Const cFiscalYearRequired As String = "A selection is required for the Fiscal Year."

        Dim Rules As DRALENIA.BPDS.Rules = Nothing
        Dim ToDateValid As Boolean = True
        Dim FromDateValid As Boolean = True
        Dim QuarterValid As Boolean = True
        Dim YearValid As Boolean = True

        ' Any date value sends validation down the date-range path. The combos are checked only
        ' when both dates are empty, and if both combos are also empty, all four required-entry
        ' errors are reported together.
        Try

            Me.ClearHalo()
            Rules = New DRALENIA.BPDS.Rules

            ' Determine if a date range was chosen or a Quarter/Fiscal Year was chosen as criteria
            '
            If IsDate(uccFrom.Value) Or IsDate(uccTo.Value) Then
                ' A date range was selected
                QuarterValid = False
                YearValid = False
            Else

                ' Quarter Validation
                If cboQuarter.Text = "" Then
                    QuarterValid = False   ' Not Valid
                    Rules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.ValidationError, cQuarterRequired, "", CType(cboQuarter.Tag, String))
                End If

                ' Fiscal Year Validation
                If cboYear.Text = "" Then
                    YearValid = False   ' Not Valid
                    Rules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.ValidationError, cFiscalYearRequired, "", CType(cboYear.Tag, String))
                End If

            End If

            ' Date range validations are to be done only when date range was chosen
            ' as opposed to Quarter and Fiscal year where dates will be derived.
            If QuarterValid = True Or YearValid = True Then
                FromDateValid = False
                ToDateValid = False
            Else
                ' Date(to and from) validations on fields on the form are required,
                ' dates aren't coming from the quarter combos

                ' Check the From Date
                ' The From date is a required entry
                If TypeOf uccFrom.Value Is DBNull OrElse uccFrom.Value Is Nothing OrElse (TypeOf uccFrom.Value Is String AndAlso uccFrom.Value = "") Then
                    Rules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.ValidationError, cFromDateRequired, "", CType(uccFrom.Tag, String))
                    FromDateValid = False
                Else
                    ' The From date must be less than or equal to today's date
                    If CType(uccFrom.Value, Date) > Now() Then
                        Rules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.ValidationError, cFromDateFuture, "", CType(uccFrom.Tag, String))
                        FromDateValid = False
                    End If
                End If

                ' Check the To Date
                ' The To date is a required entry
                If TypeOf uccTo.Value Is DBNull OrElse uccTo.Value Is Nothing OrElse (TypeOf uccTo.Value Is String AndAlso uccTo.Value = "") Then
                    Rules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.ValidationError, cToDateRequired, "", CType(uccTo.Tag, String))
                    ToDateValid = False
                Else
                    ' The To date must be less than or equal to Today's date
                    If CType(uccTo.Value, Date) > Now() Then
                        Rules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.ValidationError, cToDateFuture, "", CType(uccTo.Tag, String))
                        ToDateValid = False
                    End If
                End If

                ' The From-before-To check runs only when both values are strings or both are
                ' dates. A mixed pair gets no order check here.
                If TypeOf uccFrom.Value Is String AndAlso uccFrom.Value <> "" And _
                    TypeOf uccTo.Value Is String AndAlso uccTo.Value <> "" Then

                    ' Compare the From and To dates to ensure the From date is less than or equal to the To date
                    If CType(uccFrom.Value, Date) > CType(uccTo.Value, Date) Then
                        Rules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.ValidationError, cDateOutofRange, "", CType(uccTo.Tag, String))
                        ToDateValid = False
                    End If

                ElseIf (TypeOf uccFrom.Value Is Date And TypeOf uccTo.Value Is Date) Then

                    ' Compare the From and To dates to ensure the From date is less than or equal to the To date
                    If CType(uccFrom.Value, Date) > CType(uccTo.Value, Date) Then
                        Rules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.ValidationError, cDateOutofRange, "", CType(uccTo.Tag, String))
                        ToDateValid = False
                    End If

                End If

            End If

            If Rules.Count > 0 Then
                ' If validation errors occur, focus on the form and
                ' throw a FormVerificationException (handled in HandleException method)
                ' using the rules collection so it can be displayed to the user.
                Me.Focus()
                ' btnOK_Click disabled both buttons before calling here, so they are re-enabled
                ' before the throw to let the user correct the entry.
                btnOK.Enabled = True
                btnCancel.Enabled = True
                ' Throw the exception for the rules and display it to the user
                Throw New DRALENIA.BPDS.FormVerificationException(Rules)
            End If

        Catch ex As Exception

            ' Rethrow the exception to the caller
            Throw ex

        Finally
            Rules = Nothing
        End Try

    End Sub

    ''' <summary>
    ''' Since the close button is disabled, but there is still the close menu option to disable.
    ''' </summary>
    Private Sub frmCostNeutralityCriteria_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' Prevent the user from closing the form using the close menu item on the control menu.
        '
        If (e.CloseReason = CloseReason.UserClosing) AndAlso (mUserNotAllowedToClose = True) Then
            ' Alt+F4 still arrives here after the Close menu item is removed, so only the flag
            ' stops it. Closes for any other reason are not blocked.
            e.Cancel = True
        End If
    End Sub


    ''' <summary>
    ''' The user will be able to close this form now. (set system close button visible to true)
    ''' </summary>
    Private Sub EnableCloseButton(ByVal handle As IntPtr)
        ' Passing True resets the system menu to its default, which brings back the Close item
        ' removed in DisableCloseButton.
        GetSystemMenu(handle, True)
        DrawMenuBar(handle)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        mUserNotAllowedToClose = False
    End Sub


    ''' <summary>
    ''' Prevents the user form closing the form by clicking the X (disable close button and close menu item) on form.
    ''' </summary>
    Private Sub DisableCloseButton(ByVal handle As IntPtr)
        ' retrieve the handle to the window's menu
        Dim mf_disabled As Integer = &H2
        Dim mf_byposition As Integer = &H400
        Dim hMenu As IntPtr = GetSystemMenu(handle, False)
        Dim iCount As Integer
        ' The last item's index, iCount - 1, is used below with MF_BYPOSITION, so it is read as a
        ' position rather than a command ID. Close sits last in the default system menu.
        iCount = GetMenuItemCount(hMenu)

        ' Remove the system menu close item.
        RemoveMenu(hMenu, iCount - 1, mf_disabled Or mf_byposition)

        ' force a redraw (Close button will be disabled)
        DrawMenuBar(handle)
        mUserNotAllowedToClose = True
    End Sub

#End Region

#Region " Public Methods "

    ''' <summary>
    ''' Returns False only when the dialog is cancelled, and in that case restores the form for
    ''' another run. destinationPath is overwritten either way, and the filter uses reportName's
    ''' extension.
    ''' </summary>
    Public Function GetDestinationPath(ByRef destinationPath As String, ByRef reportName As String) As Boolean

        ' set destination path and name
        Using sfdReportDialog As New SaveFileDialog

        With sfdReportDialog
            .FileName = destinationPath
            Dim sExtension As String
            sExtension = System.IO.Path.GetExtension(reportName)
            .Filter = "Excel Workbook (*" & sExtension & ")|*" & sExtension

            Dim Result As DialogResult

            Result = .ShowDialog(Me)
            destinationPath = .FileName

            If Result = System.Windows.Forms.DialogResult.Cancel Then
                ' reset the form so that the user can generate another report
                gbSelectDates.Enabled = True
                gbSelectDatesByQuarter.Enabled = True
                btnOK.Enabled = True
                btnCancel.Enabled = True
                EnableCloseButton(Me.Handle)

                Me.Refresh()
            End If
            Return (Result <> System.Windows.Forms.DialogResult.Cancel)

        End With
        End Using

    End Function

    Public Sub PopulateYears(ByVal list As ComboBox, ByVal selectedYear As Integer?)

        ' populate year combo box
        Dim isSelectedYearInList As Boolean = False
        ' FindStringExact matches the displayed text, so a year already listed leaves the list and
        ' its current selection untouched.
        If Not (selectedYear Is Nothing) AndAlso (list.FindStringExact(CStr(selectedYear)) <> -1) Then
            isSelectedYearInList = True
        End If

        If Not (isSelectedYearInList) Then

            ' The list spans the basis year minus one to plus one, widened to reach a selectedYear
            ' outside it. A basis year of 2020 with selectedYear 2016 gives 2016 through 2021.
            Dim lowYear As Integer = mQuartersBasisDate.Year - 1
            Dim midYear As Integer = mQuartersBasisDate.Year
            Dim highYear As Integer = mQuartersBasisDate.Year + 1

            If Not (selectedYear Is Nothing) AndAlso selectedYear < lowYear Then
                lowYear = selectedYear
            ElseIf Not (selectedYear Is Nothing) AndAlso selectedYear > highYear Then
                highYear = selectedYear
            End If

            Dim dictionaryYears As New Dictionary(Of Integer, String)()
            With dictionaryYears
                ' Nothing converts to key 0, giving a blank first entry at index 0. Setting
                ' SelectedIndex to 0 elsewhere therefore means no year is chosen.
                .Add(Nothing, String.Empty)
                For iYear As Integer = lowYear To highYear
                    .Add(iYear, CType(iYear, String))
                Next
            End With

            With list
                .DataSource = Nothing
                .DisplayMember = "Value"
                .ValueMember = "Key"
                .DataSource = New BindingSource(dictionaryYears, Nothing)
                If selectedYear Is Nothing Then
                    .SelectedIndex = 0
                Else
                    .SelectedValue = selectedYear
                End If
            End With

        End If

    End Sub

#End Region

#Region " Private Methods "

    Private Sub PopulateQuarters(ByVal list As ComboBox)

        ' populate quarter combo
        Dim dictionaryQuarters As New Dictionary(Of Integer, String)()
        With dictionaryQuarters
            ' Key 0 with empty text is the blank entry. Quarters are keys 1 to 4, shown as the
            ' number and the month span, for example "1 October - December" for a basis in month
            ' 10.
            .Add(Nothing, String.Empty)
            For iQuarter As Integer = 1 To 4
                .Add(iQuarter, CType(iQuarter, String) & " " & BuildQuarterDescription(iQuarter))
            Next
        End With

        With list
            .DataSource = Nothing
            .DisplayMember = "Value"
            .ValueMember = "Key"
            .DataSource = New BindingSource(dictionaryQuarters, Nothing)
            .SelectedIndex = 0
        End With

    End Sub

    Private Function BuildQuarterDescription(ByVal quarter As Integer) As String

        Dim beginDate As Date = CalculateBeginDate(quarter)
        Dim endDate As Date = CalculateEndDate(quarter)
        Return MonthName(beginDate.Month) & " - " & MonthName(endDate.Month)

    End Function

#End Region

#Region " Read-Only Properties "

    <CLSCompliant(False)> _
    Public ReadOnly Property Criteria() As CostNeutralityReportGenerator.ReportCriteria
        Get
            Return mCriteria
        End Get
    End Property

#End Region

#Region " Events Methods "

    ''' <summary>
    ''' Raised only after ValidateForm passes. Criteria returns the same instance the form keeps
    ''' updating, not a copy.
    ''' </summary>
    Friend Event CriteriaProvided As EventHandler

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click

        Try

            btnOK.Enabled = False
            btnCancel.Enabled = False
            Me.ValidateForm()
            gbSelectDates.Enabled = False
            gbSelectDatesByQuarter.Enabled = False

            ' we don't want the user to close the form while the report
            ' is being generated
            DisableCloseButton(Me.Handle)

            Me.Refresh()

            ' Communicate to CostNeutralityReportGenerator that the user 
            ' entered all of the criteria needed to run the report
            RaiseEvent CriteriaProvided(Me, EventArgs.Empty)

        Catch ex As Exception

            Me.HandleException(ex, Me.Text)
            EnableCloseButton(Me.Handle)

        Finally
            Me.Refresh()

        End Try

    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

#Region " Date Events Methods "

    Private Sub uccFrom_ValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles uccFrom.ValueChanged

        Try

            If mBlockingEntry = False Then

                ' Skipped while SetCriteria writes the dates itself, so picking a quarter keeps
                ' the combos enabled. Only a date entered by the user disables them.
                If IsDate(uccFrom.Value) Or IsDate(uccTo.Value) Then
                    ' since the dates have changed, block out the select by Quarter
                    ' and year values
                    cboQuarter.Enabled = False
                    cboYear.Enabled = False
                End If

                DetectCriteria(CriteriaTrigger.BeginDateChanged)

            End If

        Catch ex As Exception

            Me.HandleException(ex, Me.Text)

        Finally

        End Try

    End Sub

    Private Sub uccTo_ValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles uccTo.ValueChanged

        Try

            If mBlockingEntry = False Then

                If IsDate(uccFrom.Value) Or IsDate(uccTo.Value) Then
                    ' since the dates have changed, block out the select by Quarter
                    ' and year values
                    cboQuarter.Enabled = False
                    cboYear.Enabled = False
                End If

                DetectCriteria(CriteriaTrigger.EndDateChanged)

            End If

        Catch ex As Exception

            Me.HandleException(ex, Me.Text)

        Finally

        End Try

    End Sub

#End Region

#Region " Year/Quarter events "

    Private Sub cbQuarter_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboQuarter.SelectedIndexChanged

        Try

            If mBlockingEntry = False Then
                DetectCriteria(CriteriaTrigger.QuarterChanged)
            End If

        Catch ex As Exception

            Me.HandleException(ex, Me.Text)

        Finally

        End Try

    End Sub

    Private Sub cboYear_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboYear.SelectedIndexChanged

        Try

            If mBlockingEntry = False Then
                DetectCriteria(CriteriaTrigger.YearChanged)
            End If

        Catch ex As Exception

            Me.HandleException(ex, Me.Text)

        Finally

        End Try

    End Sub

#End Region

#Region " Criteria Detection and Setting "

    Private Sub DetectCriteria(ByVal trigger As CriteriaTrigger)

        ' A valid date range takes priority over the combos. OK is only ever enabled here, never
        ' disabled, and ValidateForm reports whatever is still missing.
        If IsDate(uccFrom.Text) AndAlso IsDate(uccTo.Text) _
            AndAlso uccFrom.Value <= uccTo.Value Then
            btnOK.Enabled = True
            SetCriteria(trigger)
        ElseIf cboQuarter.Text.Trim.Length > 0 AndAlso cboYear.Text.Trim.Length > 0 Then
            btnOK.Enabled = True
            SetCriteria(trigger)
        End If

    End Sub

    Private Sub SetCriteria(ByVal trigger As CriteriaTrigger)

        ' Raised so the date and combo values written below do not fire the change handlers and
        ' re-enter DetectCriteria. The handlers resume once it is cleared at the end.
        mBlockingEntry = True
        Try
        Select Case trigger
            Case CriteriaTrigger.QuarterChanged, CriteriaTrigger.YearChanged
                SetCriteriaByQuarter()
            Case CriteriaTrigger.BeginDateChanged, CriteriaTrigger.EndDateChanged
                SetCriteriaByDate()
        End Select
        lblCurrentStep.Hide()
        Finally
        mBlockingEntry = False
        End Try

    End Sub

    Private Sub SetCriteriaByQuarter()

        If cboQuarter.Text.Trim.Length > 0 AndAlso cboYear.Text.Trim.Length > 0 Then
            Dim intSelectedYear As Integer = CInt(cboYear.SelectedValue)
            Dim dtBeginDate As Date = CalculateBeginDate(CInt(cboQuarter.SelectedValue))
            Dim dtEndDate As Date = CalculateEndDate(CInt(cboQuarter.SelectedValue))

            ' Only the month and day come from the quarter calculation. The year is always the one
            ' picked in cboYear, even for quarters whose months fall in the calendar year after
            ' the basis date.
            mCriteria.BeginDate = New Date(intSelectedYear, dtBeginDate.Month, dtBeginDate.Day)
            mCriteria.EndDate = New Date(intSelectedYear, dtEndDate.Month, dtEndDate.Day)

            uccFrom.Value = mCriteria.BeginDate
            uccTo.Value = mCriteria.EndDate

        ElseIf mCriteria.BeginDate Is Nothing = False AndAlso mCriteria.EndDate Is Nothing = False Then
            ' find the matching quarter based on the date range
            ' (only if the dates match an entire quarter, otherwise no quarter/year match)
            If mCriteria.BeginDate.Value.Year = mCriteria.EndDate.Value.Year Then
                Dim dtQuarterBeginDate As Date
                Dim dtQuarterEndDate As Date
                Dim bMonthEqual As Boolean
                Dim bDayEqual As Boolean
                For iQuarter As Integer = 1 To 4
                    dtQuarterBeginDate = CalculateBeginDate(iQuarter)
                    dtQuarterEndDate = CalculateEndDate(iQuarter)
                    bMonthEqual = ((dtQuarterBeginDate.Month = mCriteria.BeginDate.Value.Month) AndAlso _
                        (dtQuarterEndDate.Month = mCriteria.EndDate.Value.Month))
                    bDayEqual = ((dtQuarterBeginDate.Day = mCriteria.BeginDate.Value.Day) AndAlso _
                        (dtQuarterEndDate.Day = mCriteria.EndDate.Value.Day))
                    If bMonthEqual AndAlso bDayEqual Then
                        PopulateYears(cboYear, mCriteria.BeginDate.Value.Year)
                        cboQuarter.SelectedValue = iQuarter
                        cboYear.SelectedValue = mCriteria.BeginDate.Value.Year
                        Exit For
                    End If
                Next
            End If
        End If

    End Sub

    Private Sub SetCriteriaByDate()

        mCriteria.BeginDate = uccFrom.Value
        mCriteria.EndDate = uccTo.Value
        ' Both combos go to the blank entry first, so a range that matches no quarter leaves them
        ' empty.
        cboQuarter.SelectedIndex = 0
        cboYear.SelectedIndex = 0

        ' A range matches a quarter only when both ends lie in one calendar year and their month
        ' and day equal that quarter's first and last day. The year itself is not compared with
        ' the quarter.
        If mCriteria.BeginDate.Value.Year = mCriteria.EndDate.Value.Year Then
            Dim dtQuarterBeginDate As Date
            Dim dtQuarterEndDate As Date
            Dim bMonthEqual As Boolean
            Dim bDayEqual As Boolean
            For iQuarter As Integer = 1 To 4
                dtQuarterBeginDate = CalculateBeginDate(iQuarter)
                dtQuarterEndDate = CalculateEndDate(iQuarter)
                bMonthEqual = ((dtQuarterBeginDate.Month = mCriteria.BeginDate.Value.Month) AndAlso _
                    (dtQuarterEndDate.Month = mCriteria.EndDate.Value.Month))
                bDayEqual = ((dtQuarterBeginDate.Day = mCriteria.BeginDate.Value.Day) AndAlso _
                    (dtQuarterEndDate.Day = mCriteria.EndDate.Value.Day))
                If bMonthEqual AndAlso bDayEqual Then
                    PopulateYears(cboYear, mCriteria.BeginDate.Value.Year)
                    cboQuarter.SelectedValue = iQuarter
                    cboYear.SelectedValue = mCriteria.BeginDate.Value.Year
                    Exit For
                End If
            Next
        End If

    End Sub

#End Region

#Region " Background Worker Methods "

    ''' <summary>
    ''' The form adds no DoWork handler to this worker. Whoever takes this reference supplies the
    ''' work, reports a message string as UserState, and returns a Boolean result.
    ''' </summary>
    Public Function GetCriteriaWorker() As System.ComponentModel.BackgroundWorker
        Return bwCriteriaWorker
    End Function

    Private Sub bwCriteriaWorker_ProgressChanged(ByVal sender As Object, ByVal e As System.ComponentModel.ProgressChangedEventArgs) Handles bwCriteriaWorker.ProgressChanged

        Try

            With lblCurrentStep
                .Text = e.UserState
                .Show()
            End With

            With pbProgress
                ' An empty UserState hides the bar but still shows the label, now blank.
                ' e.ProgressPercentage must be 0 to 100 or ProgressBar.Value throws.
                If CStr(e.UserState) = "" Then
                    .Hide()
                Else
                    .Value = e.ProgressPercentage
                    .Show()
                End If
            End With
            Me.Refresh()

        Catch ex As Exception

            Me.HandleException(ex, Me.Text)

        Finally

        End Try

    End Sub

    Private Sub bwCriteriaWorker_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles bwCriteriaWorker.RunWorkerCompleted

        Try

            Dim bManagerCostNeutralityCompletedSuccess As Boolean = False

            If e.Error IsNot Nothing Then

                ' hide the current step label
                lblCurrentStep.Hide()

                ' there was an error running the criteria worker
                ' build a message from the exception Data dictionary
                Dim sSource As String = ""
                ' Only the top-level exception's Data is read. Each value becomes a line of the
                ' message, except one whose key is "stack trace" in any casing.
                For Each Pair As DictionaryEntry In e.Error.Data
                    If Pair.Key.ToString.ToLower <> "stack trace" Then
                        sSource &= Pair.Value.ToString & vbCrLf
                    End If
                Next

                ' default the message if none of the exceptions had data.
                If sSource = "" Then
                    sSource = "There was an error generating the report."
                End If

                ' pass the error on to be handled accordingly by handle exception
                HandleException(New Exception(sSource, e.Error), Me.Text)

            ElseIf e.Cancelled Then

                ' do nothing

            Else
                ' The worker's result must be a Boolean. False and a cancelled run both lead to
                ' the reset below.
                bManagerCostNeutralityCompletedSuccess = CType(e.Result, Boolean)

            End If

            If bManagerCostNeutralityCompletedSuccess = True Then
                ' allow the user to close the form
                mUserNotAllowedToClose = False
                Me.Close()
            Else
                ' reset the form so that the user can generate another report
                gbSelectDates.Enabled = True
                gbSelectDatesByQuarter.Enabled = True
                btnOK.Enabled = True
                btnCancel.Enabled = True
                EnableCloseButton(Me.Handle)

                pbProgress.Hide()
                Me.Refresh()
            End If

        Catch ex As Exception

            HandleException(ex, Me.Text)

        Finally

        End Try

    End Sub

    Private Sub bwQuartersBasisDateWorker_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles bwQuartersBasisDateWorker.DoWork

        Try
            e.Result = GetQuartersBasisDate()
        Catch ex As Exception
            Throw
        Finally
        End Try

    End Sub

    Private Sub bwQuartersBasisDateWorker_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles bwQuartersBasisDateWorker.RunWorkerCompleted

        Try

            ' Filling the combos changes their selected index. With the flag raised, those changes
            ' do not run DetectCriteria against half-built lists.
            mBlockingEntry = True

            ' store the quarters basis date recieved from the worker
            mQuartersBasisDate = CDate(e.Result)

            ' populate combos
            PopulateQuarters(cboQuarter)
            ' Passing Nothing selects the blank entry and builds the list around the basis year
            ' alone.
            PopulateYears(cboYear, Nothing)

            ' enable the start and end date, allowing the user to make a selection.
            gbSelectDates.Enabled = True
            gbSelectDatesByQuarter.Enabled = True

            ' hide the current step label
            With lblCurrentStep
                .Text = String.Empty
                .Hide()
            End With
            pbProgress.Hide()

            ' These lines stay here, before mBlockingEntry is set back to False, so that
            ' the user cannot enter information before the quarters basis date worker has completed.
            btnCancel.Enabled = True
            btnOK.Enabled = True
            EnableCloseButton(Me.Handle)
            Me.Refresh()
            mBlockingEntry = False

        Catch ex As Exception

            HandleException(ex, Me.Text)
            btnCancel.Enabled = True
            EnableCloseButton(Me.Handle)

        Finally
        End Try

    End Sub

#End Region

#Region " Options Gathering "

    Private Function CalculateBeginDate(ByVal quarter As Integer) As Date

        ' Moves to the quarter's first month, then steps back (day - 1) days to land on day 1 of
        ' that month. With a basis date in month 10 on day 15, quarter 2 goes forward 3 months to
        ' month 1, day 15, then back 14 days to month 1, day 1. Only the basis date's year and
        ' month affect the result.
        Return mQuartersBasisDate.AddMonths((3 * quarter) - 3).AddDays(-(mQuartersBasisDate.AddMonths((3 * quarter) - 3).Day - 1))

    End Function

    Private Function CalculateEndDate(ByVal quarter As Integer) As Date

        ' Moves to the month after the quarter, then steps back by its day number to land on the
        ' quarter's last day. With a basis date in month 10 on day 15, quarter 2 goes forward 6
        ' months to month 4, day 15, then back 15 days to month 3, day 31. AddMonths clamps the
        ' day, so a basis day of 31 still lands on the last day of the month before.
        Return mQuartersBasisDate.AddMonths(3 * quarter).AddDays(-(mQuartersBasisDate.AddMonths(3 * quarter).Day))

    End Function

    Private Function GetQuartersBasisDate() As Date
        ' Gets the date that the fiscal quarters are based on

        Try
            ' measure the query plan retrieval
            '
            Dim sw As Stopwatch = Stopwatch.StartNew
            Dim dsData As DataSet = WIC.ServiceAgents.ServiceInstance.VendorServices.GetQuartersBasisData
            Dim et As TimeSpan = sw.Elapsed

            ' Expects at least one row in the first table. Any failure is rethrown with a "Data
            ' Access Failure" entry added to its Data, and the plain Throw keeps the original
            ' stack trace.
            Return CDate(dsData.Tables(0).Rows(0).Item("QuartersBasisDate"))

        Catch ex As Exception

            ' Unable to retrieve the quarters basis date, throw a data
            ' access exception
            ex.Data.Add("Data Access Failure", "Unable to retrieve the quarters basis date.")
            Throw

        Finally

        End Try

    End Function

#End Region

#End Region

End Class
