#Region "Imports"

Imports WIC.Common
Imports WIC.Utilities
Imports DRALENIA.BPDS.Windows.Forms
Imports WIC.LocalCache
Imports WIC.LocalCache.Dictionary
Imports WIC.Windows.Common
Imports WIC.ServiceAgents

#End Region

Public Class frmGenerateDualParticipationFile
    Inherits DRALENIA.BPDS.Windows.Forms.Form

#Region "Private Class Level Variables"

    Private mResourceManager As New ResourceManager
    Private mStateProfile As New StateProfile
    Private mGenerateOutput As Boolean = True
    Private mChangeReferenceMonth As Boolean = False
    Private mYear As Integer
    Private mMonth As Integer
    Private mToDate As Date
    Private mCurrentFiscalYear As Integer
    'These 5 variables are used for calculating calendar current and prior quarter dates 
    Private mCalendarPriorQtrStartDate As String
    Private mFFYFirstQtr As Integer
    Private mFFYSecondQtr As Integer
    Private mFFYThirdQtr As Integer
    Private mFFYFourthQtr As Integer
    Private mFFYCurrentQtr As Integer
    Private mFFYCurrentYr As Integer
    Private mCurrentMonth As Integer
    ''' <summary>
    ''' This is to store the starting month of  Federal Fiscal Year.
    ''' </summary>
    ''' <remarks>value 1 for Jan, 2 for Feb....12 for Dec</remarks>
    Private mFFYStartMonth As Integer
    Private mFedStartDate As String
    Private mCurrentQtrNo As Integer
    Private mReferenceMonths As New DictionaryListItems
    Private mCurrentFFYReportingQuarters As New DictionaryListItems
    Private mMonthFrequency As MonthFrequencyEnum
    Private mWithInCurrentMonthYear As Boolean
    Private mIncludeCheckForYearRange As Boolean

#End Region

#Region " Windows Form Code "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

#End Region

#Region "Properties"

    Public Property MonthFrequency() As MonthFrequencyEnum
        Get
            MonthFrequency = mMonthFrequency
        End Get
        Set(ByVal Value As MonthFrequencyEnum)
            mMonthFrequency = Value
        End Set
    End Property
#End Region

#Region "Help Integration"

    Public WriteOnly Property HelpProvider() As String
        Set(ByVal Value As String)
            HelpProvider1.SetHelpKeyword(Me, Value)
        End Set
    End Property

    Public WriteOnly Property HelpNameSpace() As String
        Set(ByVal Value As String)
            ' The value must be relative to the application directory, since it is appended to
            ' BaseDirectory.
            HelpProvider1.HelpNamespace = System.AppDomain.CurrentDomain.BaseDirectory & Value
        End Set
    End Property

#End Region

#Region "Form Events"

    Private Sub frmGenerateDualParticipationFile_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Cursor = Cursors.WaitCursor
        Try

            'Sets icon for form
            Icon = mResourceManager.GetIcon(4042D)
            HelpProvider1.HelpNamespace = System.AppDomain.CurrentDomain.BaseDirectory & HelpIntegration.GetHelpPath(HelpIntegration.MainExecutableEnum.Participant, HelpIntegration.MainExecutableModeEnum.Normal)
            Initialize()

        Catch ex As Exception

            HandleException(ex, Text)

        Finally

            Cursor = Cursors.Default

        End Try

    End Sub

    Private Sub butOK_Click(ByVal sender As Object, ByVal e As EventArgs) Handles butOK.Click
        Try
            'Verify input 
            Verify()

            If mGenerateOutput = True Then

                Dim vReferenceMonthYear As String
                Dim vReferenceYearMonth As String
                Dim vFromDate As String
                Dim vToDate As String
                Dim vOutputFileName As String

                vReferenceMonthYear = GetReferenceMonthYear()
                ' Builds a yyyyMM key. FFY 2024, quarter 2, October start gives month 1 in
                ' 2024, so "2024" and "01" make "202401".
                vReferenceYearMonth = vReferenceMonthYear & CType(cboMonth.SelectedValue, String).PadLeft(2, CType("0", Char))
                vFromDate = GetMonthStartDate(vReferenceYearMonth)
                vToDate = GetMonthEndDate(CType(vFromDate, Date))
                vOutputFileName = Me.txtOutputFileName.Text.Trim
                ' DialogResult becomes OK only if this returns without an exception and records
                ' were found.
                GenerateOutputFile(CType(vFromDate, Date), CType(vToDate, Date), vOutputFileName)

                'change dialog.result to be OK so calling program knows to display success message 
                If mGenerateOutput Then
                    DialogResult = DialogResult.OK
                End If

            End If

        Catch ex As Exception
            HandleException(ex, Me.Text)

        End Try

    End Sub

    Private Sub butCancel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles butCancel.Click
        DialogResult = DialogResult.Cancel
    End Sub

    Private Sub butBrowse_Click(ByVal sender As Object, ByVal e As EventArgs) Handles butBrowse.Click

        Dim vOldDefaultFileName As String

        'Save default filename
        vOldDefaultFileName = Me.sfdSaveDualPartFileDialog.FileName

        'Set desired filename
        Me.sfdSaveDualPartFileDialog.FileName = Me.sfdSaveDualPartFileDialog.FileName & "-" & MonthName(CType(cboMonth.SelectedValue, Integer), False) & GetReferenceMonthYear()


        'Bring up dialog and user selects file path
        If sfdSaveDualPartFileDialog.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            'enter selected path into text field
            txtOutputFileName.Text = sfdSaveDualPartFileDialog.FileName
        End If


        'Restore default filename
        Me.sfdSaveDualPartFileDialog.FileName = vOldDefaultFileName

    End Sub

    Private Sub nudYear_ValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles nudYear.ValueChanged
        Cursor = Cursors.WaitCursor
        Try
            ChangeReferenceMonth()
        Catch ex As Exception
            HandleException(ex, Text)
        Finally
            Cursor = Cursors.Default
        End Try

    End Sub

    Private Sub nudQtr_ValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles nudQtr.ValueChanged
        Cursor = Cursors.WaitCursor
        Try
            ChangeReferenceMonth()

        Catch ex As Exception
            HandleException(ex, Text)

        Finally
            Cursor = Cursors.Default

        End Try

    End Sub

#End Region

#Region "Validation: Key, Field, Business"

    Private Sub txtOutputFileName_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtOutputFileName.KeyPress

        ' Characters that IsFilePathValid rejects are discarded as they are typed.
        e.Handled = Not IsFilePathValid(AscW(e.KeyChar))

    End Sub

    Public Sub Verify()
        Dim vRuleEngine As New DRALENIA.BPDS.Rules
        Dim vResourceManager As New WIC.Common.ResourceManager
        Dim vIncludePreviousQuarter As Boolean = False

        Try

            mGenerateOutput = True
            ClearHalo()
            vRuleEngine.Clear()

            ' mFFYCurrentYr is the previous FFY when today falls in quarter 1, so in that case
            ' any quarter of the current FFY is rejected here.
            If nudYear.Value > mFFYCurrentYr Then
                vRuleEngine.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, "A reporting quarter cannot be a current or future quarter of the current federal fiscal year.  Please check your selection.", String.Empty, nudQtr.Name)
                ' Exit Sub inside Try still runs Finally, so this error is thrown there as a
                ' FormVerificationException and the output file name is not checked.
                Exit Sub
            ElseIf nudYear.Value = mCurrentFiscalYear AndAlso nudQtr.Value >= mCurrentQtrNo Then
                vRuleEngine.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, "A reporting quarter cannot be a current or future quarter of the current federal fiscal year.  Please check your selection.", String.Empty, nudQtr.Name)
                Exit Sub
            End If

            If nudYear.Value <> mCurrentFiscalYear Then
                vIncludePreviousQuarter = True
            ElseIf nudQtr.Value < mCurrentQtrNo - 1 Then
                vIncludePreviousQuarter = True
            End If

            If Me.txtOutputFileName.Text.Trim.Length = 0 Then
                vRuleEngine.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, vResourceManager.GetString(10032D).Replace("{Control Label}", grpOutputPathAndFileName.Text), String.Empty, txtOutputFileName.Name)
            End If


        Catch ex As Exception

            Throw ex

        Finally

            If vRuleEngine.Count > 0 Then
                Throw New DRALENIA.BPDS.FormVerificationException(vRuleEngine)
            Else
                ' The prompt appears only when every rule passed. Answering No leaves
                ' mGenerateOutput False, so butOK writes nothing and the dialog stays open.
                If vIncludePreviousQuarter Then
                    If MessageBox.Show("Would you like to create a file for the previous reporting quarter?", Text, MessageBoxButtons.YesNo, MessageBoxIcon.None, MessageBoxDefaultButton.Button1) <> System.Windows.Forms.DialogResult.Yes Then
                        'no; therefore don't generate output
                        mGenerateOutput = False
                    End If
                End If
            End If

            vResourceManager = Nothing

        End Try

    End Sub

#End Region

#Region "Private Methods"

    Private Sub Initialize()
        Dim vProcessControl As Utilities.ProcessControl
        Dim vTranslator As DRALENIA.BPDS.DataAccess.Translator

        Try

            vProcessControl = New Utilities.ProcessControl
            vTranslator = New DRALENIA.BPDS.DataAccess.Translator
            vTranslator.fromXML(WIC.ServiceAgents.ServiceInstance.SystemServices().GetProcessControlInfo(), CType(vProcessControl, DRALENIA.BPDS.BusinessObject))
            'Get the prior year qtr start date from process control
            mCalendarPriorQtrStartDate = Convert.ToDateTime(DateSerial(Year(vProcessControl.CalendarCurrentQtrStartDate), Month(vProcessControl.CalendarCurrentQtrStartDate) - 6, 1)).ToString("MM/dd/yyyy")
            ' Stays False while defaults are set. Setting nudQtr and nudYear raises
            ' ValueChanged, and ChangeReferenceMonth must not index cboMonth before LoadMonth
            ' binds it.
            mChangeReferenceMonth = False

            'Save current month for later FFY quarter determination
            mCurrentMonth = Month(Date.Today)

            ' Order matters. This sets mFFYStartMonth and the nudYear range, which the quarter
            ' months, the current quarter and the year defaults below all depend on.
            PopulateFederalFiscalYear()

            GetFiscalYearQuarter()

            ' Sets nudQtr to the last finished quarter. A default of quarter 4 is then taken
            ' from the previous FFY (nudYear.Minimum); any other quarter is taken from the
            ' current FFY.
            LoadFFYQuarter()
            'set Defaults
            If nudQtr.Value = 4 Then
                'set the year to prior year
                nudYear.Value = nudYear.Minimum
            Else
                nudYear.Value = nudYear.Maximum
            End If

            LoadMonth()
            ' Must run before SetSaveDialogProperties, which takes the default file name from
            ' the state agency name.
            GetStateProfile()
            SetSaveDialogProperties()

            mChangeReferenceMonth = True

        Catch ex As Exception

            Throw ex

        End Try
    End Sub

    Private Sub PopulateFederalFiscalYear()
        Dim vProcessControl As New WIC.Utilities.ProcessControl
        Dim vTranslator As New DRALENIA.BPDS.DataAccess.Translator

        vTranslator.fromXML(WIC.ServiceAgents.ServiceInstance.SystemServices().GetProcessControlInfo(), CType(vProcessControl, DRALENIA.BPDS.BusinessObject))

        mFedStartDate = DetermineFedStartDate(CType(vProcessControl.FederalCurrentYearStartDate, String), CStr(Year(Date.Today)) & Month(Date.Today).ToString.PadLeft(2))

        'Get the starting month of  Federal Fiscal Year.
        mFFYStartMonth = Month(CDate(mFedStartDate))

        'Get the Current Fiscal Year based on the FFY Start month.
        mCurrentFiscalYear = CInt(WIC.LocalCache.BusinessRules.GetFederalFiscalYear(CType(mFedStartDate, Date)))

        ' The year range is narrowed to the previous and current FFY only when a positive
        ' fiscal year is found. Otherwise the designer range stays.
        If mCurrentFiscalYear > 0 Then
            nudYear.Minimum = mCurrentFiscalYear - 1
            nudYear.Maximum = mCurrentFiscalYear
        End If
    End Sub

    ''' <summary>
    ''' Each field holds the first month of a quarter, not a quarter number. An October start
    ''' gives 10, 1, 4 and 7. One subtraction of 12 is enough because each value before it is at
    ''' most 12.
    ''' </summary>
    Private Sub GetFiscalYearQuarter()
        mFFYFirstQtr = mFFYStartMonth
        mFFYSecondQtr = mFFYFirstQtr + 3
        If mFFYSecondQtr > 12 Then
            'resetting this value to 1 - 12 range if it exceeds 12
            mFFYSecondQtr = mFFYSecondQtr - 12
        End If

        mFFYThirdQtr = mFFYSecondQtr + 3
        If mFFYThirdQtr > 12 Then
            'resetting this value to 1 - 12 range if it exceeds 12
            mFFYThirdQtr = mFFYThirdQtr - 12
        End If

        mFFYFourthQtr = mFFYThirdQtr + 3
        If mFFYFourthQtr > 12 Then
            'resetting this value to 1 - 12 range if it exceeds 12
            mFFYFourthQtr = mFFYFourthQtr - 12
        End If

    End Sub

    Private Sub LoadFFYQuarter()
        Dim vDeltaMonth As Integer

        ' Months since the FFY start decide the quarter. With an October start and today in
        ' March, 3 - 10 = -7, which is quarter 2. The delta only ranges from -11 to 11.
        vDeltaMonth = mCurrentMonth - mFFYStartMonth

        'if FFY start month is later in the year (e.g., OCT) and the current month is earlier in the year
        ' (e.g., JAN...SEP), then the delta will be negative and we need to adjust accordingly.
        If (vDeltaMonth < 0) Then
            Select Case vDeltaMonth
                Case -12 To -10
                    mCurrentQtrNo = 1
                Case -9 To -7
                    mCurrentQtrNo = 2
                Case -6 To -4
                    mCurrentQtrNo = 3
                Case -3 To -1
                    mCurrentQtrNo = 4
            End Select
        Else

            Select Case vDeltaMonth
                Case 0 To 2
                    mCurrentQtrNo = 1
                Case 3 To 5
                    mCurrentQtrNo = 2
                Case 6 To 8
                    mCurrentQtrNo = 3
                Case 9 To 11
                    mCurrentQtrNo = 4
            End Select
        End If

        ' The default is the last finished quarter. In quarter 1 that is quarter 4 of the
        ' previous FFY, so mFFYCurrentYr drops by one.
        If mCurrentQtrNo = 1 Then
            nudQtr.Value = 4
            'do this only for Qtr1 processing
            mFFYCurrentYr = mCurrentFiscalYear - 1
        Else
            nudQtr.Value = mCurrentQtrNo - 1
            mFFYCurrentYr = mCurrentFiscalYear
        End If
    End Sub

    Private Sub LoadMonth()
        Dim vFilters As New DRALENIA.BPDS.DataAccess.Filters

        Try
            With mReferenceMonths
                ' Items follow quarter order, so the combo index equals quarter - 1.
                ' ExternalID carries the month number returned as SelectedValue.
                .Add(New DictionaryListItem(DictionaryCategoryEnum.ACTION_TYPES, CStr(mFFYFirstQtr), MonthName(mFFYFirstQtr, False), CStr(0)))
                .Add(New DictionaryListItem(DictionaryCategoryEnum.ACTION_TYPES, CStr(mFFYSecondQtr), MonthName(mFFYSecondQtr, False), CStr(0)))
                .Add(New DictionaryListItem(DictionaryCategoryEnum.ACTION_TYPES, CStr(mFFYThirdQtr), MonthName(mFFYThirdQtr, False), CStr(0)))
                .Add(New DictionaryListItem(DictionaryCategoryEnum.ACTION_TYPES, CStr(mFFYFourthQtr), MonthName(mFFYFourthQtr, False), CStr(0)))
            End With

            If mReferenceMonths.Count > 0 Then
                With cboMonth
                    .BindingContext = New System.Windows.Forms.BindingContext
                    .DataSource = mReferenceMonths
                    .ValueMember = "ExternalID"
                    .DisplayMember = "Description"
                    .SelectedIndex = -1

                End With

                cboMonth.SelectedIndex = CInt(nudQtr.Value - 1)

                'Since this value is always calculated, it should not be allowed to change by the user
                cboMonth.Enabled = False
                ' Stores a month number, the default quarter's reference month, which Verify
                ' compares against the selected month.
                mFFYCurrentQtr = CInt(cboMonth.SelectedValue)
            End If

        Catch ex As Exception
            Throw ex
        Finally
            vFilters = Nothing
        End Try

    End Sub

    Private Sub SetSaveDialogProperties()

        With sfdSaveDualPartFileDialog

            .CheckPathExists = True
            .OverwritePrompt = True
            .Filter = "DP Files|*.txt|All files|*.*"
            .FilterIndex = 1
            ' AddExtension stays False from the designer, so this extension is not appended
            ' and the file name is used as typed.
            .DefaultExt = ".txt"
            .InitialDirectory = "C:\"
            .FileName = mStateProfile.StateAgencyName

        End With
    End Sub

    Private Sub ChangeReferenceMonth()

        If mChangeReferenceMonth Then
            ' Keeps the disabled month combo on the selected quarter's reference month. Index
            ' quarter - 1 matches the item order set in LoadMonth.
            cboMonth.SelectedIndex = CInt(nudQtr.Value - 1)
        End If

    End Sub

    Private Function GetReferenceMonthYear() As String
        Dim vReferenceMonth As Integer

        vReferenceMonth = CType(mReferenceMonths.Item(CInt(nudQtr.Value - 1)).ExternalID, Integer)

        ' Months from the FFY start through December fall in the calendar year before the FFY.
        ' For FFY 2024 with an October start, October maps to 2023 and January to 2024. A
        ' month equal to the start month matches this first branch.
        If vReferenceMonth >= mFFYStartMonth AndAlso vReferenceMonth <= 12 Then
            Return CStr(nudYear.Value - 1)
        ElseIf vReferenceMonth >= 1 AndAlso vReferenceMonth <= mFFYStartMonth Then
            Return CStr(nudYear.Value)
        Else
            Return Nothing
        End If

    End Function

    Private Sub GenerateOutputFile(ByVal fromDate As Date, ByVal toDate As Date, ByVal filePath As String)
        Dim vDualParticipationFileItems As New WIC.CaseloadMgmt.DualParticipationFileListItems
        Dim vDualParticipationFileItemsXML As String
        Dim vResourceManager As WIC.Common.ResourceManager
        Dim vTranslator As New DRALENIA.BPDS.DataAccess.Translator
        vResourceManager = New WIC.Common.ResourceManager

        Try

            'Validate that the specified path is valid.
            CheckPath(filePath)

            'get the data from server
            vDualParticipationFileItemsXML = WIC.ServiceAgents.ServiceInstance.CaseLoadServices().GetDualParticipationFileItems(fromDate, toDate)
            vTranslator.fromXML(vDualParticipationFileItemsXML, CType(vDualParticipationFileItems, DRALENIA.BPDS.BusinessObjectCollection))

            If Not vDualParticipationFileItems Is Nothing And vDualParticipationFileItems.Count > 0 Then
                'save the output to the file now.
                SaveOutputFile(vDualParticipationFileItems, fromDate, toDate, filePath)
            Else
                ' With no records, no file is created or overwritten.
                mGenerateOutput = False
                MsgBox(vResourceManager.GetString(10204D), vbExclamation + vbOKOnly, Me.Text)
            End If

        Catch ex As Exception
            Throw ex
        Finally
            vTranslator = Nothing
            vDualParticipationFileItems = Nothing
        End Try
    End Sub

    Private Sub SaveOutputFile(ByVal DualParticipationFileItems As WIC.CaseloadMgmt.DualParticipationFileListItems, ByVal fromDate As Date, ByVal toDate As Date, ByVal filePath As String)
        'The following code segment contains the logic to create a string builder and insert the
        '3 rows into the collection that is the entire output file. 
        Dim vDualParticipationFileString As New System.Text.StringBuilder
        Dim vIssuanceDatesString As New System.Text.StringBuilder
        Dim vRedemptionDatesString As New System.Text.StringBuilder
        Dim vCurrentStateWicID As String
        Dim vStateAgencyCodeString As String
        Dim vStreamWriter As System.IO.StreamWriter = Nothing

        Try

            '==== Create a file Stream with a filename.
            vStreamWriter = New System.IO.StreamWriter(filePath)

            '==== Other variables that need to be declared
            Dim vPreviousStateWicID As String = ""
            Dim vPreviousIssueMonth As Integer = 0
            Dim vIndex As Integer = 0
            vStateAgencyCodeString = mStateProfile.DualPartStateAgencyCode


            '==== Begin creating output file
            For Each vDpListItems As WIC.CaseloadMgmt.DualParticipationFileListItem In DualParticipationFileItems

                vCurrentStateWicID = vDpListItems.StateWicId

                'Determine whether Issuance # changed
                'Retrieve existing issuance  number, compare to previous Issuance number
                If Not vCurrentStateWicID.Equals(vPreviousStateWicID) Then
                    'The Issuance numbers don't match; this means we're going down to the next participant #
                    'first, flush the previous issuance/redemption dates to the previous row
                    If vDualParticipationFileString.Length > 0 Then
                        ' Each line is 324 characters: a 122-character demographic block,
                        ' issuance dates padded to 104, redemption dates padded to 96, and a
                        ' 2-character state agency code. A line is written only when the next
                        ' participant starts, at the 13th record of a participant, or after
                        ' the last record.
                        vStreamWriter.WriteLine(vDualParticipationFileString.ToString & vIssuanceDatesString.ToString.PadRight(104) & vRedemptionDatesString.ToString.PadRight(96) & vStateAgencyCodeString.PadRight(2))
                    End If

                    'second, set your Issuance Month # to 1, the 1st month with the new occurrence of the Issuance
                    vPreviousIssueMonth = 1
                    vPreviousStateWicID = vCurrentStateWicID
                    vDualParticipationFileString.Length = 0

                    'clear the consolidated issuance and redemption date arrays.
                    vIssuanceDatesString.Length = 0
                    vRedemptionDatesString.Length = 0

                ElseIf vPreviousIssueMonth < 12 Then
                    'This case implies that the Issuance # has matched the previous Issuance number.
                    'Therefore, increment current issue to next Issuance Month ( if less than 12 )
                    vPreviousIssueMonth = vPreviousIssueMonth + 1

                ElseIf vPreviousIssueMonth = 12 Then
                    'We have already flushed out 12 consecutive issuances.  Now we avert the added
                    'issuances and Benefit redemption for the current reporting quarter,
                    'from hitting the output file.
                    If vDualParticipationFileString.Length > 0 Then
                        vStreamWriter.WriteLine(vDualParticipationFileString.ToString & vIssuanceDatesString.ToString.PadRight(104) & vRedemptionDatesString.ToString.PadRight(96) & vStateAgencyCodeString.PadRight(2))
                    End If
                    vPreviousIssueMonth = vPreviousIssueMonth + 1
                    vDualParticipationFileString.Length = 0
                    vIssuanceDatesString.Length = 0
                    vRedemptionDatesString.Length = 0
                End If

                'Now, if Issuance Month # is 1 (which is always the beginning of a
                ' Benefit# issuance array), then output participant demographic data only for month # 1.
                If vPreviousIssueMonth = 1 Then
                    ' Widths 15, 13, 1, 8, 30, 20, 8, 1, 8, 2, 8 and 8 add up to 122.
                    ' Strings.Left cuts the long text fields, but PadRight only pads. Middle
                    ' initial, status and state must already fit their widths, or every later
                    ' column shifts.
                    vDualParticipationFileString.Append(Strings.Left(vDpListItems.LastName, 15).PadRight(15))
                    vDualParticipationFileString.Append(Strings.Left(vDpListItems.FirstName, 13).PadRight(13))
                    vDualParticipationFileString.Append(vDpListItems.MiddleInitial.PadRight(1))
                    vDualParticipationFileString.Append(vDpListItems.DateOfBirth.ToString("MMddyyyy").PadRight(8))
                    vDualParticipationFileString.Append(Strings.Left(vDpListItems.Address, 30).PadRight(30))
                    vDualParticipationFileString.Append(Strings.Left(vDpListItems.City, 20).PadRight(20))
                    vDualParticipationFileString.Append(vDpListItems.EffectiveDate.ToString("MMddyyyy").PadRight(8))
                    vDualParticipationFileString.Append(vDpListItems.WICStatus.PadRight(1))
                    vDualParticipationFileString.Append(vDpListItems.IssuedDate.ToString("MMddyyyy").PadRight(8))
                    vDualParticipationFileString.Append(vDpListItems.State.PadRight(2))
                    vDualParticipationFileString.Append(vDpListItems.EndDate.ToString("MMddyyyy").PadRight(8))
                    ' Date.MinValue means no next pickup due date. It is written as 8 blanks
                    ' so the width stays fixed.
                    If vDpListItems.NextPUDueDate = Date.MinValue Then
                        vDualParticipationFileString.Append(String.Empty.PadRight(8))
                    Else
                        vDualParticipationFileString.Append(vDpListItems.NextPUDueDate.ToString("MMddyyyy").PadRight(8))
                    End If
                End If


                ' Dates are appended for every kept record, including month 1, so the first
                ' date pair comes from the same record as the demographics.
                vIssuanceDatesString.Append(vDpListItems.FirstUseDate.ToString("MMddyyyy").PadRight(8))
                vRedemptionDatesString.Append(vDpListItems.LastUseDate.ToString("MMddyyyy").PadRight(8))
                vIndex = vIndex + 1

                ' The loop writes a line only when a later record arrives, so this flushes the
                ' last participant.
                If vIndex = DualParticipationFileItems.Count And vDualParticipationFileString.Length > 0 Then
                    vStreamWriter.WriteLine(vDualParticipationFileString.ToString & vIssuanceDatesString.ToString.PadRight(104) & vRedemptionDatesString.ToString.PadRight(96) & vStateAgencyCodeString.PadRight(2))
                End If

            Next


            If vStreamWriter IsNot Nothing Then
                vStreamWriter.Close()
            End If

            vStreamWriter = Nothing
            '<-- End of write to file section

        Catch ex As Exception
            ' Every failure, such as a locked or unwritable file, reaches the caller as an
            ' ApplicationException carrying only the original message.
            Throw New ApplicationException(ex.Message)

        Finally
            If vStreamWriter IsNot Nothing Then
                vStreamWriter.Close()
            End If
        End Try

    End Sub


    ''' <summary>
    ''' Get the state profile
    ''' </summary>
    Private Sub GetStateProfile()
        Dim vStateProfileXml As String
        Dim vTranslator As New DRALENIA.BPDS.DataAccess.Translator

        Try
            vStateProfileXml = WIC.ServiceAgents.ServiceInstance.ParticipantServices().GetStateProfile()
            vTranslator.fromXML(vStateProfileXml, CType(mStateProfile, DRALENIA.BPDS.BusinessObject))

        Catch ex As Exception

            HandleException(ex, Text)

        Finally

            Cursor = Cursors.Default

        End Try
    End Sub

    ''' <summary>
    ''' Determine if a given file path exists, and if not throw an exception
    ''' </summary>
    Private Sub CheckPath(ByVal filePath As String)
        Dim vIndex As Integer
        Dim vPath As String

        ' On Windows DirectorySeparatorChar is a backslash, so a bare file name, or one using
        ' only forward slashes, is rejected.
        vIndex = filePath.LastIndexOf(System.IO.Path.DirectorySeparatorChar)
        If vIndex <> -1 Then
            vPath = filePath.Substring(0, filePath.LastIndexOf(System.IO.Path.DirectorySeparatorChar))
            If Not System.IO.Directory.Exists(vPath) Then
                Throw New System.IO.DirectoryNotFoundException("Directory Not Found; " & vPath)
            End If
        Else
            Throw New System.IO.DirectoryNotFoundException("Invalid Path; " & filePath)
        End If

    End Sub

#End Region


End Class
