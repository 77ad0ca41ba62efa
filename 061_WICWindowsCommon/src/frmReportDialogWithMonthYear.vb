Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS
Imports WIC.Common
Imports WIC.LocalCache
Imports WIC.ServiceAgents
Imports WIC.Utilities
Imports WIC.Participant
Imports DRALENIA.BPDS.Windows

''' <summary>
''' A Form that derives from frmReportDialogWithDestination and contains a ctlDestination
''' and a ctlNoticeType controls for use on dialogs used to print reports.  
''' </summary>
Partial Public Class frmReportDialogWithMonthYear
    Inherits frmReportDialogWithDestination

    Private mResourceManager As New ResourceManager()
    Private mYear As Integer
    Private mMonth As Integer
    Private mMonthFrequency As MonthFrequencyEnum
    Private mWithInCurrentMonthYear As Boolean
    Private mIncludeCheckForYearRange As Boolean
    Private mIsYearShouldBeDefaultToSystemYear As Boolean = False
    Private mSelectedMonth As String = ""
    Private mReportNameType As ClinicReportTypeEnum
    Private mYearRangeLessThanOrEqualCurrentYear As Boolean
    Private mInvokedLocation As InvokedFromDialogEnum = InvokedFromDialogEnum.etNothing
    Private mIsMonthShouldBeDefaultToSystemMonth As Boolean = False
    Private mFederalStartCCYM As String = ""
    Private mCurr_CCYYMM As String = ""
    Private mLessThanOrEqualPCCurrentYear As Boolean = False
    Private mProcssControlCurrentDate As Date
    Private mCloseOutDate As Date
    Private mReportCCYM As String = ""
    Private msFedStartDate As String = ""
    Private mCloseOutMothCCYYMM As String = ""
    Private mPriorMonth30DayCCYYMM As String = ""


    Private mIsJanCo As String = ""
    Private mIsFebCo As String = ""
    Private mIsMarCo As String = ""
    Private mIsAprCo As String = ""
    Private mIsMayCo As String = ""
    Private mIsJunCo As String = ""
    Private mIsJulCo As String = ""
    Private mIsAugCo As String = ""
    Private mIsSepCo As String = ""
    Private mIsOctCo As String = ""
    Private mIsNovCo As String = ""
    Private mIsDecCo As String = ""
    Private mIsCloseOutDate As Boolean = False
    Private mIsvendor As Boolean = False

    Public Enum InvokedFromDialogEnum
        etLargeNumberOfFIRedeemedOutsideArea
        etFIRedeemed85PercentMax
        etSummaryStatistics
        etNothing
        StateOffice = etSummaryStatistics
    End Enum

    ''' <summary>
    ''' A property to set or get report CCYM.
    ''' </summary>
    ''' <value>String</value>
    ''' <returns>String</returns>
    Public Property ReportCCYM() As String
        Get
            ' Filled by OnOK_Click as CCYYMM, e.g. "202403". It is empty until OK succeeds.
            Return mReportCCYM
        End Get
        Set(ByVal Value As String)
            mReportCCYM = Value
        End Set
    End Property

    ''' <summary>
    ''' A property to set Invoked From Dialog.
    ''' </summary>
    ''' <value>InvokedFromDialogEnum</value>
    Public Property InvokedFrom() As InvokedFromDialogEnum
        Get
            Return mInvokedLocation
        End Get
        Set(ByVal Value As InvokedFromDialogEnum)
            mInvokedLocation = Value
        End Set
    End Property

    ''' <summary>
    ''' A property to set WithInCurrentMonthYear flag.
    ''' </summary>
    ''' <value>Boolean</value>
    Public Property WithInCurrentMonthYear() As Boolean
        Set(ByVal Value As Boolean)
            mWithInCurrentMonthYear = Value
        End Set
        Get
            Return mWithInCurrentMonthYear
        End Get
    End Property

    ''' <summary>
    ''' A property to set clinic report name type.
    ''' </summary>
    ''' <value>ClinicReportTypeEnum</value>
    Public Property ReportNameType() As ClinicReportTypeEnum
        Set(ByVal Value As ClinicReportTypeEnum)
            mReportNameType = Value
        End Set
        Get
            Return mReportNameType
        End Get
    End Property

    ''' <summary>
    ''' A property to get selected Month value.
    ''' </summary>
    ''' <value>Integer</value>
    ''' <returns>Integer</returns>
    Public Property Month() As Integer
        Get
            Return mMonth
        End Get
        Set(ByVal Value As Integer)
            ' Initialize does not read this value, so setting it before the dialog opens does not
            ' preselect a month. OnOK_Click overwrites it.
            mMonth = Value
        End Set
    End Property

    Public Property Year() As Integer
        Get
            Return mYear
        End Get
        Set(ByVal Value As Integer)
            ' As with Month, this is not read when the dialog opens and is overwritten by
            ' OnOK_Click.
            mYear = Value
        End Set
    End Property


    ''' <summary>
    ''' A property to set the combo box Month frequency.
    ''' </summary>
    ''' <value>MonthFrequencyEnum</value>
    Public Property MonthFrequency() As MonthFrequencyEnum
        Get
            Return mMonthFrequency
        End Get
        Set(ByVal Value As MonthFrequencyEnum)
            mMonthFrequency = Value
        End Set
    End Property

    '''<summary> is included check for Year range.  </summary>
    Public Property IncludeCheckForYearRange() As Boolean
        Get
            Return mIncludeCheckForYearRange
        End Get
        Set(ByVal Value As Boolean)
            mIncludeCheckForYearRange = Value
        End Set
    End Property

    ''' <summary>
    ''' A property to set Is Year Should Be Default To System Year.
    ''' </summary>
    ''' <value>Boolean</value>
    Public WriteOnly Property IsYearShouldBeDefaultToSystemYear() As Boolean
        Set(ByVal Value As Boolean)
            ' Must be set before Load to take effect.
            mIsYearShouldBeDefaultToSystemYear = Value
        End Set
    End Property

    ''' <summary>
    ''' A property to set SetSelectedMonth.
    ''' </summary>
    ''' <value>String</value>
    Public WriteOnly Property SetSelectedMonth() As String
        Set(ByVal Value As String)
            ' Applied by LoadMonth only when no other month was chosen. It must match a list
            ' value.
            mSelectedMonth = Value
        End Set
    End Property

    ''' <summary>
    ''' A property to set IIsVendor.
    ''' </summary>
    ''' <value>Boolean</value>
    Public Property IsVendor() As Boolean
        Get
            Return mIsvendor
        End Get
        Set(ByVal Value As Boolean)
            mIsvendor = Value
        End Set
    End Property

    ''' <summary>
    ''' A property for the close-out MonthEnd Date
    ''' </summary>
    ''' <value>Date</value>
    Public Property CloseOutDate() As Date
        Get
            Return mCloseOutDate
        End Get
        Set(ByVal Value As Date)
            ' Loaded by Initialize from the close-out month-end date. Verify compares against it
            ' when IsCloseOutDate is set.
            mCloseOutDate = Value
        End Set
    End Property

    ''' <summary>
    ''' A flag to use the Close Out Month End Date
    ''' </summary>
    ''' <value>Boolean</value>
    Public Property IsCloseOutDate() As Boolean
        Get
            Return mIsCloseOutDate
        End Get
        Set(ByVal Value As Boolean)
            mIsCloseOutDate = Value
        End Set
    End Property

    Public Property YearRangeLessThanOrEqualCurrentYear() As Boolean
        Get
            Return mYearRangeLessThanOrEqualCurrentYear
        End Get
        Set(ByVal Value As Boolean)
            mYearRangeLessThanOrEqualCurrentYear = Value
        End Set
    End Property

    '''<summary>Property to hold Federal Start CCYMMM. </summary>
    Public Property FederalStartCCYM() As String
        Get
            Return mFederalStartCCYM
        End Get
        Set(ByVal Value As String)
            mFederalStartCCYM = Value
        End Set
    End Property

    ''' <summary>
    ''' A property for the Current CCYM
    ''' </summary>
    ''' <value>string</value>
    Public Property Curr_CCYYMM() As String
        Get
            Return mCurr_CCYYMM
        End Get
        Set(ByVal Value As String)
            mCurr_CCYYMM = Value
        End Set
    End Property

    Public Property LessThanOrEqualPCCurrentYear() As Boolean
        Get
            Return mLessThanOrEqualPCCurrentYear
        End Get
        Set(ByVal Value As Boolean)
            mLessThanOrEqualPCCurrentYear = Value
        End Set
    End Property

    ''' <summary>
    ''' A property for the process control current month-end date
    ''' </summary>
    ''' <value>Date</value>
    Public Property ProcssControlCurrentDate() As Date
        Get
            Return mProcssControlCurrentDate
        End Get
        Set(ByVal Value As Date)
            ' Loaded by Initialize from the current month-end date. Verify compares against it
            ' when LessThanOrEqualPCCurrentYear is set.
            mProcssControlCurrentDate = Value
        End Set
    End Property

    ''' <summary>
    ''' A Property to hold the ccyymm for the close-out Month
    ''' </summary>
    Public Property CloseOutMothCCYYMM() As String
        Get
            Return mCloseOutMothCCYYMM
        End Get
        Set(ByVal Value As String)
            mCloseOutMothCCYYMM = Value
        End Set
    End Property

    ''' <summary>
    ''' A Property to hold the ccyymm resulting from subtracting 30 days from the current month
    ''' </summary>
    Public Property PriorMonth30DayCCYYMM() As String
        Get
            Return mPriorMonth30DayCCYYMM
        End Get
        Set(ByVal Value As String)
            mPriorMonth30DayCCYYMM = Value
        End Set
    End Property

    ''' <summary>
    ''' A Property to hold the String value for is JanCo.
    ''' </summary> 
    Public Property IsJanCo() As String
        Get
            Return mIsJanCo
        End Get
        Set(ByVal Value As String)
            mIsJanCo = Value
        End Set
    End Property

    ''' <summary>
    ''' A Property to hold the String value for is FebCo.
    ''' </summary>
    Public Property IsFebCo() As String
        Get
            Return mIsFebCo
        End Get
        Set(ByVal Value As String)
            mIsFebCo = Value
        End Set
    End Property

    ''' <summary>
    ''' A Property to hold the String value for is MarCo.
    ''' </summary> 
    Public Property IsMarCo() As String
        Get
            Return mIsMarCo
        End Get
        Set(ByVal Value As String)
            mIsMarCo = Value
        End Set
    End Property

    ''' <summary>
    ''' A Property to hold the String value for is AprCo.
    ''' </summary> 
    Public Property IsAprCo() As String
        Get
            Return mIsAprCo
        End Get
        Set(ByVal Value As String)
            mIsAprCo = Value
        End Set
    End Property

    ''' <summary>
    ''' A Property to hold the String value for is MayCo.
    ''' </summary> 
    Public Property IsMayCo() As String
        Get
            Return mIsMayCo
        End Get
        Set(ByVal Value As String)
            mIsMayCo = Value
        End Set
    End Property

    ''' <summary>
    ''' A Property to hold the String value for is JunCo.
    ''' </summary> 
    Public Property IsJunCo() As String
        Get
            Return mIsJunCo
        End Get
        Set(ByVal Value As String)
            mIsJunCo = Value
        End Set
    End Property

    ''' <summary>
    ''' A Property to hold the String value for is JulCo.
    ''' </summary> 
    Public Property IsJulCo() As String
        Get
            Return mIsJulCo
        End Get
        Set(ByVal Value As String)
            mIsJulCo = Value
        End Set
    End Property

    ''' <summary>
    ''' A Property to hold the String value for is AugCo.
    ''' </summary> 
    Public Property IsAugCo() As String
        Get
            Return mIsAugCo
        End Get
        Set(ByVal Value As String)
            mIsAugCo = Value
        End Set
    End Property

    ''' <summary>
    ''' A Property to hold the String value for is SepCo.
    ''' </summary> 
    Public Property IsSepCo() As String
        Get
            Return mIsSepCo
        End Get
        Set(ByVal Value As String)
            mIsSepCo = Value
        End Set
    End Property

    ''' <summary>
    ''' A Property to hold the String value for is OctCo.
    ''' </summary> 
    Public Property IsOctCo() As String
        Get
            Return mIsOctCo
        End Get
        Set(ByVal Value As String)
            mIsOctCo = Value
        End Set
    End Property

    ''' <summary>
    ''' A Property to hold the String value for is NovCo.
    ''' </summary> 
    Public Property IsNovCo() As String
        Get
            Return mIsNovCo
        End Get
        Set(ByVal Value As String)
            mIsNovCo = Value
        End Set
    End Property

    ''' <summary>
    ''' A Property to hold the String value for is DecCo.
    ''' </summary> 
    Public Property IsDecCo() As String
        Get
            Return mIsDecCo
        End Get
        Set(ByVal Value As String)
            mIsDecCo = Value
        End Set
    End Property

    Private Sub Initialize()
        Dim oProcssControl As New ProcessControl
        Try
            ' When the year defaults to the system year, the process-control record is not read
            ' from the service.
            If mIsYearShouldBeDefaultToSystemYear Then
                nudYear.Value = DateTime.Now.Year
            Else
                Dim lTranslator As New Translator()
                lTranslator.fromXML(WIC.ServiceAgents.ServiceInstance.SystemServices().GetProcessControlInfo(), CType(oProcssControl, Object))
                'Create the current YYYY Year 
                If (Me.IsCloseOutDate = True) Then
                    Me.nudYear.Value = oProcssControl.CloseMonthEndDate.Year
                    Me.cboMonth.SelectedValue = oProcssControl.CloseMonthEndDate.Month
                Else
                    Me.nudYear.Value = oProcssControl.CurrentMonthEndDate.Year
                    Me.cboMonth.SelectedValue = oProcssControl.CurrentMonthEndDate.Month
                End If
            End If
            'Load the Month Combo
            LoadMonth()

            ' LoadMonth leaves the combo empty unless it chose a quarter month or applied
            ' SetSelectedMonth. In that case fall back to the system month or the process-control
            ' month. The value is given as text, like the ExternalID filter values.
            If cboMonth.SelectedValue Is Nothing Then
                If mIsMonthShouldBeDefaultToSystemMonth Then
                    cboMonth.SelectedValue = Now.Month.ToString()
                Else
                    If Me.IsCloseOutDate = True Then
                        cboMonth.SelectedValue = oProcssControl.CloseMonthEndDate.Month.ToString
                    Else
                        cboMonth.SelectedValue = oProcssControl.CurrentMonthEndDate.Month.ToString
                    End If
                End If
            End If

            ' The selection is cleared first. If no list item has the value "0", the combo stays
            ' empty and Verify asks the user to pick a month.
            If mInvokedLocation = InvokedFromDialogEnum.etLargeNumberOfFIRedeemedOutsideArea Then
                cboMonth.SelectedIndex = -1
                cboMonth.SelectedValue = "0"
            End If

            If mInvokedLocation = InvokedFromDialogEnum.etSummaryStatistics Then
                cboMonth.SelectedIndex = -1
                cboMonth.SelectedValue = "0"
            End If

            msFedStartDate = oProcssControl.FederalCurrentYearStartDate
            mFederalStartCCYM = oProcssControl.FederalStartCCYYMM
            mCurr_CCYYMM = oProcssControl.CurrentMonthEndDateYYYYMM
            ' Builds CCYYMM from the close-out month-end, e.g. 2024 and 3 give "202403".
            mCloseOutMothCCYYMM = oProcssControl.CloseMonthEndDate.Year.ToString & oProcssControl.CloseMonthEndDate.Month.ToString.PadLeft(2, "0"c)
            ' The same four-digit year and two-digit month format, built from the prior month-end
            ' date.
            mPriorMonth30DayCCYYMM = oProcssControl.PriorMonthEndDate.Year.ToString & oProcssControl.PriorMonthEndDate.Month.ToString.PadLeft(2, "0"c)
            mProcssControlCurrentDate = oProcssControl.CurrentMonthEndDate
            mCloseOutDate = oProcssControl.CloseMonthEndDate
        Catch ex As Exception
            Throw
        End Try
    End Sub

    Private Sub LoadMonth()
        Dim oDictionaryListItems As New DictionaryListItems
        Dim oFilters As New Filters

        Try
            oDictionaryListItems = Dictionary.GetList(Dictionary.DictionaryCategoryEnum.MonthsOfYear, False, False)

            ' With no months returned the combo is not bound, and Verify then reports the month as
            ' missing.
            If oDictionaryListItems.Count > 0 Then
                oDictionaryListItems.Sort("SortValue", SortDirection.etAscending)
                Select Case mMonthFrequency
                    Case MonthFrequencyEnum.tQuarterly
                        ' The first filter starts the chain and the rest are OR-ed, so quarterly
                        ' shows only months 3, 6, 9 and 12. Any other frequency besides bi-yearly
                        ' shows all twelve months.
                        oFilters.Add(New Filter("ExternalID", OperatorType.etEqual, "3"), ComparerType.etAND)
                        oFilters.Add(New Filter("ExternalID", OperatorType.etEqual, "6"), ComparerType.etOR)
                        oFilters.Add(New Filter("ExternalID", OperatorType.etEqual, "9"), ComparerType.etOR)
                        oFilters.Add(New Filter("ExternalID", OperatorType.etEqual, "12"), ComparerType.etOR)
                        oDictionaryListItems = oDictionaryListItems.Search(oFilters)
                    Case MonthFrequencyEnum.tBiYearly
                        ' Bi-yearly shows only months 3 and 9.
                        oFilters.Add(New Filter("ExternalID", OperatorType.etEqual, "3"), ComparerType.etAND)
                        oFilters.Add(New Filter("ExternalID", OperatorType.etEqual, "9"), ComparerType.etOR)
                        oDictionaryListItems = oDictionaryListItems.Search(oFilters)
                End Select
                With Me.cboMonth
                    ' A new BindingContext keeps this combo from sharing a currency manager, and
                    ' so its position, with other controls bound to the same list.
                    .BindingContext = New BindingContext
                    .DataSource = oDictionaryListItems
                    .ValueMember = "ExternalID"
                    .DisplayMember = "Description"
                    ' The list starts with no selection, so a month set before LoadMonth is
                    ' cleared here. Later steps pick the default.
                    .SelectedIndex = -1
                End With
                Dim oProcessControl As New ProcessControl
                ' In quarterly mode, today's month is preselected when it matches the month of
                ' CalendarCurrentQtrStartDate.
                If Me.mMonthFrequency = MonthFrequencyEnum.tQuarterly Then
                    If Today.Month.Equals(oProcessControl.CalendarCurrentQtrStartDate.Month) Then
                        cboMonth.SelectedValue = Today.Month
                    End If
                End If
            End If

            ' SetSelectedMonth applies only when nothing was selected above. A blank or all-space
            ' value is ignored.
            If (cboMonth.SelectedValue Is Nothing) Then
                If mSelectedMonth.Trim.Length > 0 Then
                    cboMonth.SelectedValue = mSelectedMonth
                End If
            End If

        Catch ex As Exception
            Throw
        Finally
            oFilters = Nothing
            oDictionaryListItems = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' VerifyStrings in all the  combo box and text
    ''' to ensure they contain a value.
    ''' </summary>
    Public Overrides Sub Verify()
        Dim lRules As Rules = New Rules
        Dim lbMatch As Boolean = False
        Dim lsMonthAndYearMustBeWithInCurrent As String

        lsMonthAndYearMustBeWithInCurrent = "Month and Year entered must"
        Try

            ' Halos and rules are cleared so each run reports only the problems that exist now.
            ClearHalo()
            lRules.Clear()

            'Month
            If cboMonth.SelectedIndex = -1 Then
                lRules.Add(New Rule(Rule.LevelTypeEnum.etLow, mResourceManager.GetString(10041D).Replace("{Control Label}", lblMonth.Text), "", cboMonth.Tag))
            End If

            'Year
            If nudYear.Text.Trim() = String.Empty Then
                lRules.Add(New Rule(Rule.LevelTypeEnum.etLow, mResourceManager.GetString(10041D).Replace("{Control Label}", lblYear.Text), "", nudYear.Tag))
            End If

            'Year Range
            If mIncludeCheckForYearRange = True Then
                If nudYear.Text.Trim() <> "" Then
                    ' Accepts years from 1900 up to the current system year.
                    If nudYear.Value > DateTime.Now.Year Or nudYear.Value < 1900 Then
                        lRules.Add(Rule.LevelTypeEnum.etLow, mResourceManager.GetString(10478D), "", "Year")
                        ' Flags a year error that is already reported, so the within-current-month
                        ' check below is skipped and the year is not reported twice.
                        lbMatch = True
                    End If
                End If
            End If

            'Year Range
            If mYearRangeLessThanOrEqualCurrentYear = True Then
                If (nudYear.Text.Trim() <> "") Then
                    If nudYear.Value > DateTime.Now.Year Then
                        lRules.Add(Rule.LevelTypeEnum.etLow, mResourceManager.GetString(10469D), "", "Year")
                        lbMatch = True
                    End If
                End If
            End If

            'Verify that the Month and year entered does not exceed the current system month/year
            If mWithInCurrentMonthYear = True And lbMatch = False Then
                ' If the month or year is missing it is already reported above, so nothing more is
                ' added for it.
                If cboMonth.SelectedIndex = -1 Or nudYear.Text.Trim.Equals(String.Empty) = True Then
                ElseIf CType(cboMonth.SelectedValue.ToString.Trim & "/01/" & nudYear.Value, Date) > Today.Date Then
                    lRules.Add(Rule.LevelTypeEnum.etLow, mResourceManager.GetString(10424D).Replace("The Month and Year must", lsMonthAndYearMustBeWithInCurrent), "", cboMonth.Tag)
                End If
            End If

            'verify that the month and year selected is less than or equal to the pc current month/year
            If Me.LessThanOrEqualPCCurrentYear = True Then
                If nudYear.Text.Trim() <> "" Then
                    ' Compares the last day of the chosen month with the month-end date loaded in
                    ' Initialize. For example, March 2024 becomes 3/31/2024 and is accepted only
                    ' if that month-end date is on or after it.
                    If WindowsFormUtilities.GetLastDayofMonth(New Date(CInt(nudYear.Value), CInt(cboMonth.SelectedValue.ToString.Trim), 1)) > Me.ProcssControlCurrentDate Then
                        ' Reuses message 10469 with its sentence replaced. The replacement happens
                        ' only if the resource text holds that sentence exactly.
                        lRules.Add(Rule.LevelTypeEnum.etLow, mResourceManager.GetString(10469D).Replace("The Year must be less than or equal to the current year", "The Month/Year selected must be less than or equal to" & vbNewLine & "the current month/year value used by the month-end process"), "", "Year")
                    End If
                End If
            End If

            'verify that the month and year selected is less than or equal to the close-out month/year
            If Me.IsCloseOutDate = True Then
                If nudYear.Text.Trim() <> "" Then
                    If WindowsFormUtilities.GetLastDayofMonth(New Date(CInt(nudYear.Value), CInt(cboMonth.SelectedValue.ToString.Trim), 1)) > Me.CloseOutDate Then
                        ' Same rule as above, but against the close-out month-end date, with the
                        ' same reliance on the exact resource wording.
                        lRules.Add(Rule.LevelTypeEnum.etLow, mResourceManager.GetString(10469D).Replace("The Year must be less than or equal to the current year", "The Month/Year selected must be less than or equal to" & vbNewLine & "the close-out month/year value used by the month-end process"), "", "Year")
                    End If
                End If
            End If

        Catch ex As Exception
            ' Any exception here, such as one from turning the chosen month and year into a date,
            ' becomes a rule, so the caller still gets a single FormVerificationException.
            lRules.Add(Rule.LevelTypeEnum.etLow, ex.Message, "", "")

        Finally
            ' Throwing from Finally means any rule, including one added by the Catch, stops
            ' OnOK_Click before the month and year are stored.
            If lRules.Count > 0 Then
                Throw New FormVerificationException(lRules)
            End If
        End Try
    End Sub

    Private Sub frmReportDialogWithMonthYear_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Cursor = Cursors.WaitCursor
        Try
            ' The notice type is hidden here even though the designer sets ShowNoticeType.
            CtlNoticeType.Visible = False

            ' IsVendor must be set before the form loads, because the icon is chosen only here.
            If mIsvendor = False Then
                Me.Icon = mResourceManager.GetIcon(4042D)
            Else
                Me.Icon = mResourceManager.GetIcon(4172D)
            End If

            ' Initialize rethrows its errors. They are shown through HandleException and the form
            ' still opens.
            Initialize()
        Catch ex As Exception
            Me.HandleException(ex, Text)

        Finally
            Cursor = Cursors.Default
        End Try

    End Sub

    Public Overrides Sub OnOK_Click()
        Cursor = Cursors.WaitCursor
        Try
            ' On failure Verify throws and the Catch below shows the rules, so DialogResult is
            ' never set to OK and the dialog stays open.
            Verify()
            'Set the properties to the selected Month And Year

            mMonth = CType(cboMonth.SelectedValue, Int32)
            Me.mYear = nudYear.Value

            ' Pads the month to two digits, so 2024 and 3 give "202403" and 2024 and 11 give
            ' "202411".
            If mMonth > 9 Then
                mReportCCYM = mYear.ToString + Month.ToString
            Else
                mReportCCYM = mYear.ToString + "0" + Month.ToString
            End If

            ' This replaces the federal start loaded in Initialize with one derived from the
            ' chosen report month, so read FederalStartCCYM only after OK.
            mFederalStartCCYM = WIC.Common.Utilities.DetermineFedStartCCYYMM(msFedStartDate, mReportCCYM)

            'Set the Form dailog result
            DialogResult = DialogResult.OK

        Catch ex As Exception
            Me.HandleException(ex, Text)

        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

    Public Overrides Sub OnCancel_Click()
        Cursor = Cursors.WaitCursor
        Try
            Me.Close()
        Catch ex As Exception
            Me.HandleException(ex, Text)

        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub nudYear_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles nudYear.KeyPress
        Try
            WindowsFormUtilities.ValidateNumericUpDownYear(nudYear, e)

        Catch exp As Exception
            HandleException(exp, Me.Text)
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

End Class
