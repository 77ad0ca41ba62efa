' Collects the parameters for a quarterly report: a quarter-end month, a year, a participant
' category, a scope of agency, state or all, and an output destination. On load, Initialize reads
' the process-control record to default the year and month, then fills the month list with the
' four quarter-end months and the agency list with non-hidden agencies. OK runs Verify, which
' gathers every input error into one FormVerificationException; only when none is thrown are the
' choices copied into the fields behind the public properties and the dialog returns OK. The scope
' radio buttons set ReportType and ReportBy as they are clicked, and the caller reads the results
' through the properties afterwards.
Imports WIC.Common
Imports WIC.ServiceAgents
Imports DRALENIA.BPDS.DataAccess
Imports WIC.Reporting
Imports WIC.Utilities

Public Class frmReportDialogWithCategoryAgency

#Region "Private Constants and Variables"

    Private mStaffMemberName As New System.Text.StringBuilder
    Private mResource As New ResourceManager
    Private mReportManager As New Reporting.ReportManager
    Private mSelectedMonth As Integer
    Private mSelectedYear As Integer
    ''' <summary>
    ''' Set only by the scope radio-button Click handlers, so it keeps the enum's zero value until
    ''' the user clicks one.
    ''' </summary>
    Private mReportType As StateOfficeReportEnum
    Private mAgencyId As String
    Private mOutputDestination As WIC.Reporting.OutputDestination
    Private mWicCategory As Integer
    ''' <summary>
    ''' Set by the caller before the dialog is shown. When False, Verify rejects a year after
    ''' today's calendar year; when True, it instead rejects a month whose last day falls after the
    ''' process-control date.
    ''' </summary>
    Private mLessThanOrEqualPCCurrentYear As Boolean
    ''' <summary>
    ''' Filled from the process-control month-end date by Initialize when the form loads, which
    ''' replaces any value a caller set before that.
    ''' </summary>
    Private mProcssControlCurrentDate As Date
    Private mReportBy As Integer
    Private mWicStatus As String
#End Region

#Region "Properties"

    Public Property WicStatus() As String
        Get
            Return mWicStatus
        End Get
        Set(ByVal Value As String)
            mWicStatus = Value
        End Set
    End Property


    Public Property ReportBy() As Integer
        Get
            Return mReportBy
        End Get
        Set(ByVal Value As Integer)
            mReportBy = Value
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

    Public Property SelectedYear() As Integer
        Get
            Return mSelectedYear
        End Get
        Set(ByVal Value As Integer)
            mSelectedYear = Value
        End Set
    End Property

    Public Property SelectedMonth() As Integer
        Get
            Return mSelectedMonth
        End Get
        Set(ByVal Value As Integer)
            mSelectedMonth = Value
        End Set
    End Property

    Public Property ReportType() As StateOfficeReportEnum
        Get
            Return mReportType
        End Get
        Set(ByVal Value As StateOfficeReportEnum)
            mReportType = Value
        End Set
    End Property

    Public ReadOnly Property OutputDestination() As WIC.Reporting.OutputDestination
        Get
            ' Read from the destination control rather than from mOutputDestination, so it
            ' reflects whatever the user last chose there.
            Return CtlReportDestination.OutputDestination
        End Get
    End Property

    Public Property AgencyId() As String
        Get
            Return mAgencyId
        End Get
        Set(ByVal Value As String)
            mAgencyId = Value
        End Set
    End Property

    Public Property WicCategory() As Integer
        Get
            Return mWicCategory
        End Get
        Set(ByVal Value As Integer)
            mWicCategory = Value
        End Set
    End Property

    Public Property ProcssControlCurrentDate() As Date
        Get
            Return mProcssControlCurrentDate
        End Get
        Set(ByVal Value As Date)
            mProcssControlCurrentDate = Value
        End Set
    End Property

    Public WriteOnly Property HelpProvider() As String
        Set(ByVal Value As String)
            HelpProvider1.SetHelpKeyword(Me, Value)
        End Set
    End Property

    Public WriteOnly Property HelpNameSpace() As String
        Set(ByVal Value As String)
            ' The value is appended to the application's base directory, so pass a path relative
            ' to it, such as a help file name beside the executable.
            HelpProvider1.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory + Value
        End Set
    End Property

#End Region

#Region "Private Methods"
    Private Sub Initialize()
        Try
            Dim tmpProcessControl As New ProcessControl
            Dim tmpTranslator As New DRALENIA.BPDS.DataAccess.Translator

            ' Deserializes the process-control XML from the system service; its
            ' CurrentMonthEndDate supplies the default year and month and the date Verify compares
            ' against.
            tmpTranslator.fromXML(ServiceInstance.SystemServices().GetProcessControlInfo, tmpProcessControl)

            nudYear.Value = tmpProcessControl.CurrentMonthEndDate.Year
            cboMonth.SelectedValue = tmpProcessControl.CurrentMonthEndDate.Month
            ' Setting Checked from code raises CheckedChanged, not Click, so the Click handlers
            ' that set mReportType and mReportBy do not run from these lines.
            rdoAgency.Checked = True
            rdoWomen.Checked = True
            mProcssControlCurrentDate = tmpProcessControl.CurrentMonthEndDate
            ' LoadFourMonth rebinds the month list and picks the month itself, so whether a month
            ' ends up selected depends on the month-end month being a quarter end.
            LoadFourMonth(tmpProcessControl.CurrentMonthEndDate.Month)
            LoadAgency()

        Catch ex As Exception
            ' Errors go back to the Load handler, which reports them; later steps are skipped, so
            ' a month-list failure also leaves the agency list unloaded.
            Throw ex
        End Try
    End Sub

    Private Sub LoadFourMonth(ByVal CurrentMonth As Integer)
        Dim colDictionaryMonth As WIC.LocalCache.DictionaryListItems
        Dim colDictionaryMonthFiltered As New WIC.LocalCache.DictionaryListItems
        Dim Filters As New Filters
        Try

            colDictionaryMonth = WIC.LocalCache.Dictionary.GetList(WIC.LocalCache.Dictionary.DictionaryCategoryEnum.Month, False, False)
            'Sort ACK Collection
            colDictionaryMonth.Sort("SortValue", SortDirection.Ascending)

            ' Filters accumulate, so each Search sees every earlier filter too; only the last
            ' result, ExternalID 3, 6, 9 or 12, is kept and bound.
            Filters.Add(New Filter("ExternalID", OperatorType.Equal, "3"), ComparerType.And)
            colDictionaryMonthFiltered = colDictionaryMonth.Search(Filters)

            Filters.Add(New Filter("ExternalID", OperatorType.Equal, "6"), ComparerType.Or)
            colDictionaryMonthFiltered = colDictionaryMonth.Search(Filters)

            Filters.Add(New Filter("ExternalID", OperatorType.Equal, "9"), ComparerType.Or)
            colDictionaryMonthFiltered = colDictionaryMonth.Search(Filters)

            Filters.Add(New Filter("ExternalID", OperatorType.Equal, "12"), ComparerType.Or)
            colDictionaryMonthFiltered = colDictionaryMonth.Search(Filters)

            With cboMonth
                .BindingContext = New BindingContext
                .DataSource = colDictionaryMonthFiltered
                .ValueMember = "ExternalID"
                .DisplayMember = "Description"
                ' Only a quarter-end month is preselected. Month 6 gives MonthName(6), the current
                ' culture's name for June, set as the combo text. Month 5 leaves nothing selected,
                ' so Verify will ask for a month.
                If CurrentMonth Mod 3 = 0 Then
                    cboMonth.Text = MonthName(CurrentMonth)
                Else
                    .SelectedIndex = -1
                End If
            End With
        Catch ex As Exception
            Throw ex
        Finally
            ' Only the unfiltered list is released; the filtered one stays bound to the combo.
            colDictionaryMonth = Nothing
        End Try

    End Sub


    ''' <summary>
    ''' Fills the agency combo with non-hidden agencies from local reference data, sorted by name
    ''' with nothing selected. Unlike LoadFourMonth, it reports its own errors, so a failure here
    ''' does not stop the form from loading. With no agencies found, the combo stays unbound, and
    ''' Verify flags a missing agency if Agency scope is chosen.
    ''' </summary>
    Private Sub LoadAgency()
        Dim colAgencies As New Agencies
        Try

            Dim tmpLocalRefData As WIC.LocalCache.LocalReferenceData
            Dim tmpAgencies As New Agencies
            Dim tmpFilters As New Filters

            tmpLocalRefData = New WIC.LocalCache.LocalReferenceData
            'Get Only NON-Hidden agency
            tmpFilters.Add(New Filter("HIDDENAGENCY", OperatorType.Equal, "N"), ComparerType.And)
            tmpLocalRefData.GetData(WIC.LocalCache.LocalReferenceData.TableEnum.Agency, WIC.Utilities.Mapping.AgencyMapping.GetMappings, tmpAgencies, tmpFilters, False)
            colAgencies = tmpAgencies
            tmpLocalRefData = Nothing
            tmpFilters = Nothing

            If colAgencies.Count > 0 Then
                colAgencies.Sort("Name", SortDirection.Ascending)
                With cboAgency
                    .BindingContext = New BindingContext
                    .DataSource = colAgencies
                    .DisplayMember = "Name"
                    .ValueMember = "AgencyId"
                    .SelectedIndex = -1
                End With
            End If

        Catch ex As Exception
            Me.HandleException(ex, Me.Text)
        Finally
            colAgencies = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Clears earlier error highlights, runs every check without stopping at the first failure, and
    ''' throws one FormVerificationException holding all the rules found. Returning normally means
    ''' every check passed. Being public, it can also be called from outside the form.
    ''' </summary>
    Public Sub Verify()
        Dim tmpRules As New DRALENIA.BPDS.Rules

        Try
            ClearHalo()
            tmpRules.Clear()

            ' At least one category button must be checked; the message uses the Women button's
            ' label and passes its Tag.
            If (rdoWomen.Checked = False And rdoInfants.Checked = False And rdoChildren.Checked = False) Then
                tmpRules.Add(New DRALENIA.BPDS.Rule(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, mResource.GetString(CType(10041, Int64)).Replace("{Control Label}", rdoWomen.Text), "", CType(rdoWomen.Tag, String)))
            End If

            If cboMonth.SelectedIndex = -1 Then
                tmpRules.Add(New DRALENIA.BPDS.Rule(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, mResource.GetString(CType(10041, Int64)).Replace("{Control Label}", lblMonth.Text), "", CType(cboMonth.Tag, String)))
            End If

            ' A blank year gets message 10024 in place of the range checks, so the month/year date
            ' below is never built from an empty year.
            If nudYear.Text.Trim.Equals(String.Empty) Then
                tmpRules.Add(New DRALENIA.BPDS.Rule(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, mResource.GetString(CType(10024, Int64)).Replace("{Control Label}", lblYear.Text), "", CType(nudYear.Tag, String)))
            Else

                ' Example: with today in year Y and the flag False, Y+1 fails while Y passes. With
                ' the flag True, this check is skipped and the process-date check below applies.
                If (nudYear.Value > Today.Date.Year And mLessThanOrEqualPCCurrentYear = False) Then
                    tmpRules.Add(New DRALENIA.BPDS.Rule(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, mResource.GetString(CType(10443, Int64)).Replace("{Control Label}", lblYear.Text), "", CType(nudYear.Tag, String)))
                End If
                ' Requires a chosen month because a date is built from the selected value. The
                ' message is reworded by string replacement, so it changes only if resource 10443
                ' contains that exact sentence.
                If (mLessThanOrEqualPCCurrentYear = True AndAlso cboMonth.SelectedIndex <> -1) Then
                    ' The last day of the chosen month must not be later than the
                    ' process-control date. For example, month 6 of year Y becomes 1 June of Y,
                    ' whose last day is June 30 of Y. That passes only if the process date is
                    ' on or after it.
                    If (WIC.Windows.Common.WindowsFormUtilities.GetLastDayofMonth(New Date(CInt(nudYear.Value), CInt(cboMonth.SelectedValue.ToString.Trim), 1)) > ProcssControlCurrentDate) Then
                        'Fix the error message to track Month/Year fields.
                        tmpRules.Add(New DRALENIA.BPDS.Rule(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, mResource.GetString(CType(10443, Int64)).Replace("The Year must be less than or equal to the current year", "The Month/Year selected must be less than or equal to the current month/year value used by the month-end process"), "", CType(nudYear.Tag, String)))
                    End If
                End If
            End If

            ' An agency is required only for Agency scope; State and All clear and disable the
            ' agency combo.
            If rdoState.Checked = False AndAlso rdoAll.Checked = False Then
                If rdoAgency.Checked = True Then
                    If cboAgency.SelectedIndex = -1 Then
                        tmpRules.Add(New DRALENIA.BPDS.Rule(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, mResource.GetString(CType(10041, Int64)).Replace("{Control Label}", lblAgency.Text), "", CType(cboAgency.Tag, String)))
                    End If
                End If
            End If

        Catch ex As Exception
            ' An unexpected failure during the checks becomes one more error rule, so it reaches
            ' the caller through the same exception.
            tmpRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, ex.Message, "", "")
        Finally
            ' Throwing from Finally covers both paths: failed checks and caught exceptions.
            If tmpRules.Count > 0 Then
                Throw New DRALENIA.BPDS.FormVerificationException(tmpRules)
            End If
        End Try
    End Sub

#End Region

#Region "Event Handlers"
    ''' <summary>
    ''' Shows a wait cursor while Initialize runs, and reports any failure rather than letting it
    ''' escape the Load event, so the form still opens.
    ''' </summary>
    Private Sub frmReportDialogWithReportByAgency_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Cursor = Cursors.WaitCursor
        Try
            Me.Icon = mResource.GetIcon(CType(4042, Int64))
            Initialize()
        Catch ex As Exception
            Me.HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub


    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            ' A failed verification throws here, skipping the copies and the OK result, so the
            ' dialog stays open while HandleException shows the errors.
            Verify()

            If Not cboAgency.SelectedValue Is Nothing Then
                ' Empty string when no agency is selected, as after choosing State or All.
                mAgencyId = cboAgency.SelectedValue
            Else
                mAgencyId = ""
            End If

            ' SelectedValue is the ExternalID, converted implicitly to Integer; Verify has already
            ' ensured a month is selected.
            mSelectedMonth = cboMonth.SelectedValue
            mSelectedYear = nudYear.Value
            ' Tested in the order children, infants, women; the first checked button decides the
            ' letter.
            If rdoChildren.Checked Then
                mWicStatus = "C"
            ElseIf rdoInfants.Checked Then
                mWicStatus = "I"
            ElseIf rdoWomen.Checked Then
                mWicStatus = "W"
            End If

            ' Setting DialogResult closes the modal dialog and returns OK to the caller, which
            ' then reads the properties.
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Catch ex As Exception
            Me.HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
            mReportManager = Nothing
            mStaffMemberName = Nothing
        End Try
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            ' Closing a modal dialog this way returns Cancel, and the fields keep whatever they
            ' held.
            Me.Close()
        Catch ex As Exception
            Me.HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
            mReportManager = Nothing
            mStaffMemberName = Nothing
        End Try
    End Sub


    Private Sub rdoAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoAll.Click
        Try
            ' For All scope, on-screen display is disabled and printing is forced.
            CtlReportDestination.rdoDisplayOnScreen.Enabled = False
            CtlReportDestination.rdoSendToPrinter.Checked = True
            mReportType = StateOfficeReportEnum.All
            ' Clearing the selection makes OK store an empty AgencyId.
            cboAgency.SelectedIndex = -1
            cboAgency.Enabled = False
            ' ReportBy holds the same enum value as ReportType, stored as an Integer.
            mReportBy = StateOfficeReportEnum.All

        Catch ex As Exception
            Me.HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    Private Sub rdoAgency_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoAgency.Click
        Try
            ' Re-enables on-screen output that All may have disabled; the printer choice forced by
            ' All stays checked until the user changes it.
            CtlReportDestination.rdoDisplayOnScreen.Enabled = True
            cboAgency.Enabled = True
            mReportType = StateOfficeReportEnum.Agency
            mReportBy = StateOfficeReportEnum.Agency

        Catch ex As Exception
            Me.HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub rdoState_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoState.Click
        Try
            'Enable DisplayOnScreen
            CtlReportDestination.rdoDisplayOnScreen.Enabled = True
            ' Clears the agency the same way as All, but on-screen output stays available.
            cboAgency.SelectedIndex = -1
            cboAgency.Enabled = False
            mReportType = StateOfficeReportEnum.State
            mReportBy = StateOfficeReportEnum.State
        Catch ex As Exception
            Me.HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub nudYear_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles nudYear.KeyPress
        ' Passes each keystroke's event args to the shared year validator for this numeric box.
        WIC.Windows.Common.WindowsFormUtilities.ValidateNumericUpDownYear(nudYear, e)
    End Sub
#End Region

End Class
