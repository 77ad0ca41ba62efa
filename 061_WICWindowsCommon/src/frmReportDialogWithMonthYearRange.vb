' A report dialog that collects a begin month and year and an end month and year, then turns them
' into a first-of-month StartDate and a last-of-month EndDate. The Load handler calls Initialize,
' which sets both year spinners and then calls LoadMonth to fill both month combos from the
' calendar-month dictionary list. OnOK_Click runs Verify, which gathers every problem as a rule
' and throws FormVerificationException. The dates are computed only when Verify does not throw.
' Callers set MonthFrequency and the three Boolean switches before the form loads, because
' Initialize, LoadMonth and Verify read them.
Imports System.Data.SqlClient
Imports DRALENIA.BPDS
Imports WIC
Imports WIC.LocalCache
Imports WIC.Common
Imports WIC.ServiceAgents
Imports WIC.TabControl
Imports DRALENIA.BPDS.DataAccess
Imports WIC.Utilities
Imports WIC.LocalCache.Dictionary

''' <summary>
''' Builds on frmReportDialogWithDestination by overriding Verify, OnOK_Click and OnCancel_Click and
''' by adding the month and year range controls.
''' </summary>
Public Class frmReportDialogWithMonthYearRange
    Inherits frmReportDialogWithDestination
    Private mResourceManager As New ResourceManager
    Private mStartDate As Date
    Private mEndDate As Date
    ''' <summary>
    ''' LoadMonth uses this to narrow the month list: Quarterly keeps ExternalID 3, 6, 9 and 12,
    ''' SemiAnnual keeps 3 and 9, and any other value keeps every month.
    ''' </summary>
    Private mMonthFrequency As MonthFrequencyEnum
    ''' <summary>
    ''' When True, Verify rejects an end month that starts after today.
    ''' </summary>
    Private mWithInCurrentMonthYear As Boolean
    ''' <summary>
    ''' When True, Verify requires the begin year to be between 1900 and the current year; the end
    ''' year is not range-checked.
    ''' </summary>
    Private mIncludeCheckForYearRange As Boolean
    ''' <summary>
    ''' Read only in Initialize, so setting it after Load has no effect.
    ''' </summary>
    Private mIsYearShouldBeDefaultToSystemYear As Boolean = False
#Region "Properties"
    Public Property WithInCurrentMonthYear() As Boolean
        Get
            WithInCurrentMonthYear = mWithInCurrentMonthYear
        End Get

        Set(ByVal Value As Boolean)
            mWithInCurrentMonthYear = Value
        End Set
    End Property
    ''' <summary>
    ''' The setter only stores the value and does not fill the controls; OnOK_Click overwrites it
    ''' with the first day of the begin month.
    ''' </summary>
    Public Property StartDate() As Date
        Get
            StartDate = mStartDate
        End Get

        Set(ByVal Value As Date)
            mStartDate = Value
        End Set
    End Property

    ''' <summary>
    ''' OnOK_Click sets this to the last day of the end month; values set earlier are overwritten.
    ''' </summary>
    Public Property EndDate() As Date
        Get
            EndDate = mEndDate
        End Get

        Set(ByVal Value As Date)
            mEndDate = Value
        End Set
    End Property

    Public Property MonthFrequency() As MonthFrequencyEnum
        Get
            MonthFrequency = mMonthFrequency
        End Get

        Set(ByVal Value As MonthFrequencyEnum)
            mMonthFrequency = Value
        End Set
    End Property
    Public Property IncludeCheckForYearRange() As Boolean
        Get
            IncludeCheckForYearRange = mIncludeCheckForYearRange
        End Get

        Set(ByVal Value As Boolean)
            mIncludeCheckForYearRange = Value
        End Set
    End Property
    Public WriteOnly Property IsYearShouldBeDefaultToSystemYear() As Boolean
        Set(ByVal Value As Boolean)
            mIsYearShouldBeDefaultToSystemYear = Value
        End Set
    End Property

#End Region
#Region "Private Methods"
    Private Sub Initialize()
        Try
            Dim lProcessControl As ProcessControl
            Dim lTranslator As Translator
            ' Both years come either from the system clock or from the year of the current
            ' quarter's stop date held in the process control information.
            If mIsYearShouldBeDefaultToSystemYear Then
                nudYearBegin.Value = Date.Now.Year
                nudYearEnd.Value = Date.Now.Year
            Else
                lProcessControl = New ProcessControl
                lTranslator = New Translator
                ' Fills lProcessControl from the XML returned by the system service.
                lTranslator.fromXML(WIC.ServiceAgents.ServiceInstance.SystemServices.GetProcessControlInfo(), lProcessControl)
                nudYearBegin.Value = CType(lProcessControl.CalendarCurrentQtrStopDate.Year, Integer)
                nudYearEnd.Value = CType(lProcessControl.CalendarCurrentQtrStopDate.Year, Integer)
            End If
            ' Runs after the years are set, so a failure here still leaves the year spinners
            ' filled.
            LoadMonth()
        Catch oExcep As Exception
            Throw oExcep
        End Try
    End Sub
    Private Sub LoadMonth()
        Dim lMonthList As DictionaryListItems = New DictionaryListItems
        Dim lFilters As Filters = New Filters
        Try
            lMonthList = GetList(Dictionary.DictionaryCategoryEnum.CalendarMonth, False, False)
            ' If the list is empty, both combos stay unbound and Verify later reports both months
            ' as missing.
            If lMonthList.Count > 0 Then
                lMonthList.Sort("SortValue", SortDirection.Ascending)
                Select Case mMonthFrequency

                    Case MonthFrequencyEnum.Quarterly
                        ' The first filter opens a parenthesised group and each later filter is
                        ' ORed into it, so an item matches when its ExternalID equals any listed
                        ' value.
                        lFilters.Add(New Filter("ExternalID", OperatorType.IsEqualTo, "3"), ComparerType.OpenParenthesis)
                        lFilters.Add(New Filter("ExternalID", OperatorType.IsEqualTo, "6"), ComparerType.Or)
                        lFilters.Add(New Filter("ExternalID", OperatorType.IsEqualTo, "9"), ComparerType.Or)
                        lFilters.Add(New Filter("ExternalID", OperatorType.IsEqualTo, "12"), ComparerType.Or)

                        lMonthList = CType(lMonthList.Search(lFilters), DictionaryListItems)
                    Case MonthFrequencyEnum.SemiAnnual
                        lFilters.Add(New Filter("ExternalID", OperatorType.IsEqualTo, "3"), ComparerType.OpenParenthesis)
                        lFilters.Add(New Filter("ExternalID", OperatorType.IsEqualTo, "9"), ComparerType.Or)

                        lMonthList = CType(lMonthList.Search(lFilters), DictionaryListItems)
                    Case Else
                End Select
                With cboMonthBegin
                    ' Each combo gets its own BindingContext so the two combos, which share one
                    ' list, keep independent selections instead of moving together.
                    .BindingContext = New System.Windows.Forms.BindingContext
                    .DataSource = lMonthList
                    .ValueMember = "ExternalID"
                    .DisplayMember = "Description"
                    ' Starts with no month chosen; Verify treats index -1 as a missing month.
                    .SelectedIndex = -1
                End With
                With cboMonthEnd
                    .BindingContext = New System.Windows.Forms.BindingContext
                    .DataSource = lMonthList
                    .ValueMember = "ExternalID"
                    .DisplayMember = "Description"
                    .SelectedIndex = -1
                End With
                Dim lProcessControl As New ProcessControl
                ' For quarterly reports only, both combos preselect the current month when today
                ' falls in the same month as the start of the current quarter.
                If mMonthFrequency = MonthFrequencyEnum.Quarterly Then
                    Dim lTranslator As New Translator
                    lTranslator.fromXML(WIC.ServiceAgents.ServiceInstance.SystemServices.GetProcessControlInfo(), lProcessControl)
                    If Today.Month.Equals(lProcessControl.CalendarCurrentQtrStartDate.Month) Then
                        cboMonthBegin.SelectedValue = Today.Month
                        cboMonthEnd.SelectedValue = Today.Month
                    End If
                End If
            End If
        Catch oExcep As Exception
            Throw oExcep
        Finally
            lFilters = Nothing
            lMonthList = Nothing
        End Try
    End Sub
#End Region
#Region "Public Methods"

    ''' <summary>
    ''' Collects all problems before failing, so the user sees every error at once; each rule
    ''' carries the offending control's Tag.
    ''' </summary>
    Public Overrides Sub Verify()
        Dim lRules As New Rules
        Dim lHaltFlag As Boolean = False
        Try
            ClearHalo()
            lRules.Clear()

            If cboMonthBegin.SelectedIndex = -1 Then
                ' Message 10041 has its {Control Label} placeholder replaced by the month label
                ' text.
                lRules.Add(New Rule(Rule.LevelTypeEnum.Error, mResourceManager.GetString(10041).Replace("{Control Label}", lblMonth.Text), "", cboMonthBegin.Tag))
                lHaltFlag = True
            End If
            If nudYearBegin.Text.Trim = String.Empty Then
                lRules.Add(New Rule(Rule.LevelTypeEnum.Error, mResourceManager.GetString(10024).Replace("{Control Label}", lblYear.Text), "", nudYearBegin.Tag))
                lHaltFlag = True
            End If
            If cboMonthEnd.SelectedIndex = -1 Then
                lRules.Add(New Rule(Rule.LevelTypeEnum.Error, mResourceManager.GetString(10041).Replace("{Control Label}", lblMonth.Text), "", cboMonthEnd.Tag))
                lHaltFlag = True
            End If
            If nudYearEnd.Text.Trim = String.Empty Then
                lRules.Add(New Rule(Rule.LevelTypeEnum.Error, mResourceManager.GetString(10024).Replace("{Control Label}", lblYear.Text), "", nudYearEnd.Tag))
                lHaltFlag = True
            End If
            If mIncludeCheckForYearRange Then
                ' For example, a begin year of 1899, or next year, adds error 10478.
                If (nudYearBegin.Value > Date.Now.Year) Or (nudYearBegin.Value < 1900) Then
                    lRules.Add(Rule.LevelTypeEnum.Error, mResourceManager.GetString(10478), "", "Year")
                    lHaltFlag = True
                End If
            End If
            ' Skipped when an earlier check already failed, so the date conversion below never
            ' sees an empty month.
            If mWithInCurrentMonthYear And Not (lHaltFlag) Then
                If Not (cboMonthBegin.SelectedIndex = -1) And Not (nudYearBegin.Text.Trim.Equals(String.Empty)) Then
                    ' Builds the first day of the end month; if today is mid-May and the end month
                    ' is June of this year, June 1 is later, so error 10424 is added.
                    If CDate(cboMonthEnd.SelectedValue.ToString.Trim & "/01/" & nudYearEnd.Value) > Today.Date Then
                        lRules.Add(Rule.LevelTypeEnum.Error, mResourceManager.GetString(10424), "", cboMonthBegin.Tag)
                        lHaltFlag = True
                    End If
                End If
            End If

            If Not lHaltFlag Then
                ' The end side uses day 02 and the begin side uses day 01, so an equal begin and
                ' end month passes. Begin June and end March of the same year gives March 2 before
                ' June 1, which adds error 10012.
                If CDate(cboMonthEnd.SelectedValue.ToString.Trim & "/02/" & nudYearEnd.Value) < CDate(cboMonthBegin.SelectedValue.ToString.Trim & "/01/" & nudYearBegin.Value) Then
                    lRules.Add(Rule.LevelTypeEnum.Error, mResourceManager.GetString(10012), "", gbBeginingMonth.Tag)
                End If
            End If
        Catch oExcep As Exception
            ' A conversion or other failure becomes an error rule, so the caller still receives a
            ' FormVerificationException rather than the raw exception.
            lRules.Add(Rule.LevelTypeEnum.Error, oExcep.Message, "", "")
        Finally
            ' Any rule at all, halting or not, makes Verify throw.
            If lRules.Count > 0 Then
                Throw New FormVerificationException(lRules)
            End If
        End Try
    End Sub

#End Region

#Region "Form Events"
    ''' <summary>
    ''' Hides the notice-type control, sets the icon and initialises the controls; any failure goes
    ''' to HandleException and the cursor is always restored.
    ''' </summary>
    Private Sub frmReportDialogWithMonthYear_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Cursor = Cursors.WaitCursor
        Try
            Me.CtlNoticeType.Visible = False
            Me.Icon = mResourceManager.GetIcon(4042)
            Initialize()
        Catch oExcep As Exception
            HandleException(oExcep, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub
#End Region

    Public Overrides Sub OnOK_Click()
        Me.Cursor = Cursors.WaitCursor
        Try
            ' When Verify throws, the dates and DialogResult are left unchanged and the exception
            ' goes to HandleException.
            Verify()
            mStartDate = CDate(cboMonthBegin.SelectedValue & "/01/" & nudYearBegin.Value)
            ' The first of the end month plus one month minus one day gives that month's last day:
            ' February goes to March 1 and then back to February 28, or 29 in a leap year.
            mEndDate = CDate(cboMonthEnd.SelectedValue & "/01/" & nudYearEnd.Value).AddMonths(1).AddDays(-1)
            Me.DialogResult = DialogResult.OK
        Catch oExcep As Exception
            HandleException(oExcep, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Closes without touching StartDate or EndDate.
    ''' </summary>
    Public Overrides Sub OnCancel_Click()
        Me.Cursor = Cursors.WaitCursor
        Try
            Me.Close()
        Catch oExcep As Exception
            HandleException(oExcep, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub nudYearBegin_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles nudYearBegin.KeyPress
        ' Character 8 is backspace and is always allowed. Any other key is blocked once four
        ' characters are typed outside the selection, which limits entry to a four-digit year.
        If Asc(e.KeyChar) <> 8 Then
            e.Handled = nudYearBegin.Text.Length - nudYearBegin.Controls.OfType(Of TextBoxBase)().Sum(Function(box) box.SelectionLength) > 3
        End If

    End Sub

    Private Sub nudYearEnd_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles nudYearEnd.KeyPress
        ' Applies the same four-digit limit as the begin year. With text 2024 and nothing
        ' selected, 4 - 0 > 3 blocks the key; with all four digits selected, 4 - 4 = 0 allows it.
        If Asc(e.KeyChar) <> 8 Then
            e.Handled = nudYearEnd.Text.Length - nudYearEnd.Controls.OfType(Of TextBoxBase)().Sum(Function(box) box.SelectionLength) > 3
        End If
    End Sub
End Class
