' Lets a user pick a From/To date range and an output target (screen, printer, PDF or Excel),
' checks those inputs, and fetches prenatal peer counselor referral records for the logged-in
' agency and clinic. On load the date boxes are blanked and help is wired up; on OK, Verify either
' returns quietly or throws one FormVerificationException carrying every broken rule, and only
' after it passes is the service called and its result stored in mPWPCReferrals.
' GeneratePeerCounselorPrenatalReferralReport hands that collection to the report manager, and
' SaveExcelOutput writes it into an Excel workbook through late-bound COM automation. Both output
' routines set mPWPCReferrals to Nothing when they finish, so the data must be fetched again
' through OK before any later output.
Imports WIC.Breastfeeding
Imports WIC.Common
Imports WIC.Windows.Reporting
Imports WIC.Reporting
Imports WIC.Security
Imports WIC.Shared
Imports WIC.Windows.Common
Imports WIC.LocalCache
Imports Microsoft.Office.Interop

Public Class frmPWPCReferrals
    Inherits DRALENIA.BPDS.Windows.Forms.Form

#Region "Public Constants"
    ''' <summary>
    ''' Verify compares these label type names with the label control's LabelType text to find how
    ''' many labels fit on a sheet.
    ''' </summary>
    Public Const Avery4013 As String = "Avery4013"
    Public Const Avery5160 As String = "Avery5160"
    Public Const Avery5163 As String = "Avery5163"
#End Region

#Region "Fields"
    'Constants
    Private Const StartingLabelPosition As String = "Starting Label Position"
    ''' <summary>
    ''' Verify puts these names in place of the {Control Label} placeholder in its messages;
    ''' StartingLabelPosition, declared above, is also passed as the control key of the position
    ''' range error.
    ''' </summary>
    Private Const AddressLabelPrinter As String = "Address Label Printer"
    Private Const LabelType As String = "Label Type"

    ''' <summary>
    ''' Only the StartDate and EndDate setters write these fields; the getters read the date
    ''' controls, so the controls hold the values actually used.
    ''' </summary>
    Private mStartDate As DateTime
    Private mEndDate As DateTime
    ''' <summary>
    ''' Both IDs are read once, from the current staff member's location, when the form is built;
    ''' the clinic ID can be replaced later through LoggedClinicId.
    ''' </summary>
    Private mAgencyID As String = WIC.Shared.Security.ApplicationManager.CurrentStaffMember.Location.AgencyId
    Private mClinicID As String = WIC.Shared.Security.ApplicationManager.CurrentStaffMember.Location.ClinicId
    Private mStaffMemberName As String
    Private mDataGreaterThanToday As Boolean = False
    ''' <summary>
    ''' These flags choose Verify's date rule: when True, a date after today is rejected; when
    ''' False, a date before today is rejected.
    ''' </summary>
    Private mCheckFromDateGreaterThanToday As Boolean = False
    Private mCheckToDateGreaterThanToday As Boolean = False
    ''' <summary>
    ''' The OK handler replaces this with the service result, and both output routines set it to
    ''' Nothing once they are done.
    ''' </summary>
    Private mPWPCReferrals As PeerCounselorReferrals = New PeerCounselorReferrals
    Private mStateOfficeReportEnum As StateOfficeReportEnum
    Private mPCCReportType As PeerCounselorContactReportTypeEnum
    Private mInvokedFrom As InvokedFromEnum
    Private mOutputFileFormat As OutputFileFormat
    Private mOutputDestination As OutputDestination
    Private UserProfile As UserProfile
    ''' <summary>
    ''' Verify clears this at the start of each run and throws it inside FormVerificationException;
    ''' the Closing handler releases it.
    ''' </summary>
    Private mBrokenRules As DRALENIA.BPDS.Rules = New DRALENIA.BPDS.Rules
    Private mResourceManager As WIC.Common.ResourceManager = New WIC.Common.ResourceManager
#End Region


#Region "Form Properties"
    Public Property PWPCReferrals() As PeerCounselorReferrals
        Get
            Return mPWPCReferrals
        End Get
        Set(ByVal Value As PeerCounselorReferrals)
            mPWPCReferrals = Value
        End Set
    End Property

    ''' <summary>
    ''' Returns Nothing, which is DateTime's default value, when the control is empty, so callers
    ''' must have a validated date before they rely on it.
    ''' </summary>
    Public Property StartDate() As DateTime
        Get
            If uccFrom.Value Is DBNull.Value Then
                Return Nothing
            Else
                Return CDate(uccFrom.Value)
            End If
        End Get
        Set(ByVal Value As DateTime)
            mStartDate = Value
            ' The control receives the short date string, so any time of day in Value is dropped.
            uccFrom.Value = CStr(mStartDate.ToShortDateString)
        End Set
    End Property

    Public Property EndDate() As DateTime
        Get
            If uccTo.Value Is DBNull.Value Then
                Return Nothing
            Else
                Return CDate(uccTo.Value)
            End If
        End Get
        Set(ByVal Value As DateTime)
            ' mEndDate keeps only the date part, while the control receives Value exactly as
            ' given.
            mEndDate = CDate(Value.ToShortDateString)
            uccTo.Value = Value
        End Set
    End Property

    ''' <summary>
    ''' Set before the form is shown to choose which direction of date Verify rejects for From; see
    ''' the field comments above.
    ''' </summary>
    Public Property CheckFromDateGreaterThanToday() As Boolean
        Get
            Return mCheckFromDateGreaterThanToday
        End Get

        Set(ByVal Value As Boolean)
            mCheckFromDateGreaterThanToday = Value
        End Set
    End Property

    Public Property CheckToDateGreaterThanToday() As Boolean
        Get
            Return mCheckToDateGreaterThanToday
        End Get

        Set(ByVal Value As Boolean)
            mCheckToDateGreaterThanToday = Value
        End Set
    End Property

    ''' <summary>
    ''' Passed to the service as the clinic filter; by default it is the logged-in staff member's
    ''' clinic.
    ''' </summary>
    Public Property LoggedClinicId() As String
        Get
            Return mClinicID
        End Get

        Set(ByVal Value As String)
            mClinicID = Value
        End Set
    End Property
    ''' <summary>
    ''' StateOfficeReportType and PCCReportType are not used on the form itself; they are passed
    ''' unchanged to GetPeerCounselorReferralData.
    ''' </summary>
    Public Property StateOfficeReportType() As StateOfficeReportEnum
        Get
            Return mStateOfficeReportEnum
        End Get
        Set(ByVal Value As StateOfficeReportEnum)
            mStateOfficeReportEnum = Value
        End Set
    End Property
    Public Property PCCReportType() As PeerCounselorContactReportTypeEnum
        Get
            Return mPCCReportType
        End Get
        Set(ByVal Value As PeerCounselorContactReportTypeEnum)
            mPCCReportType = Value
        End Set
    End Property
    ''' <summary>
    ''' The getter works out the destination from the radio buttons each time it is read, so a value
    ''' given to the setter lasts only until the next read. PDF and Excel both map to File, and
    ''' OutputFileFormat tells them apart.
    ''' </summary>
    Public Property ReportDestination() As OutputDestination
        Get
            If rdoSaveAsPDF.Checked Then
                mOutputDestination = OutputDestination.File
            ElseIf rdoSaveAsExcel.Checked Then
                mOutputDestination = OutputDestination.File
            ElseIf rdoSendToPrinter.Checked Then
                mOutputDestination = OutputDestination.Printer
            Else
                mOutputDestination = OutputDestination.Viewer
            End If
            Return mOutputDestination
        End Get
        Set(ByVal Value As OutputDestination)
            mOutputDestination = Value
        End Set
    End Property

    ''' <summary>
    ''' Like ReportDestination, this is worked out from the radio buttons on every read: PDF or
    ''' Excel for the save options and None otherwise.
    ''' </summary>
    Public Property OutputFileFormat() As OutputFileFormat
        Get
            If Me.rdoSaveAsPDF.Checked Then
                mOutputFileFormat = WIC.Reporting.OutputFileFormat.PDF
            ElseIf Me.rdoSaveAsExcel.Checked Then
                mOutputFileFormat = WIC.Reporting.OutputFileFormat.Excel
            ElseIf Me.rdoSendToPrinter.Checked Then
                mOutputFileFormat = WIC.Reporting.OutputFileFormat.None
            Else
                mOutputFileFormat = WIC.Reporting.OutputFileFormat.None
            End If
            Return mOutputFileFormat
        End Get
        Set(ByVal Value As OutputFileFormat)
            mOutputFileFormat = Value
        End Set
    End Property

    Public WriteOnly Property HelpProvider() As String
        Set(ByVal Value As String)
            HelpProvider1.SetHelpKeyword(Me, Value)
        End Set
    End Property

    Public WriteOnly Property HelpNameSpace() As String
        Set(ByVal Value As String)
            ' The help file path is taken relative to the application's base directory.
            HelpProvider1.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory + Value
        End Set
    End Property
#End Region

#Region "Form Events"
    Private Sub frmPWPCReferrals_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Cursor = Cursors.WaitCursor
        Me.Text = "Generate Prenatal Women Peer Counselor Referrals Report"

        Try
            ' Disable GenerateLabelsFirst
            CtlAddressLabels.chkGenerateLabelsFirst.Checked = False
            ' These assignments only set fields; the getters still follow the radio buttons.
            ReportDestination = OutputDestination.Viewer
            OutputFileFormat = WIC.Reporting.OutputFileFormat.None
            ' Blank text and an empty NullDateLabel make both date boxes show nothing, so their
            ' Value stays DBNull until a date is picked, and Verify reports that as missing.
            uccFrom.Text = ""
            uccFrom.NullDateLabel = ""
            uccTo.Text = ""
            uccTo.NullDateLabel = ""
            ' Fills mStaffMemberName for the report's parUser parameter; if it fails, the error
            ' goes to HandleException and the form still loads.
            GetUserProfile()

            '***************************************************
            'Added code to fix issue (2764) for tool tip 
            HelpProvider1.HelpNamespace = System.AppDomain.CurrentDomain.BaseDirectory + HelpIntegration.GetHelpPath()
            ' Help opens by topic ID, and the keyword gives the topic.
            HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.TopicId)
            HelpProvider1.SetHelpKeyword(Me, "500001")
            '***************************************************
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub


    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = DialogResult.Cancel
    End Sub
    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Dim FromDate As DateTime
        Dim ToDate As DateTime

        Try
            ' When any rule is broken, Verify throws, HandleException reports it, DialogResult is
            ' never set and the form stays open for correction.
            Verify()
            FromDate = CType(uccFrom.Value, DateTime)
            ToDate = CType(uccTo.Value, DateTime)
            'Re-initialize PWPCReferrals object
            mPWPCReferrals = New PeerCounselorReferrals

            ' Converting through ToShortDateString drops the time part, so a value of 14:30 on
            ' some day is sent as midnight of that day. The new collection from the service
            ' replaces the one created just above.
            Me.mPWPCReferrals = ServiceAgents.Instance.BreastfeedingServicesAgent.GetPeerCounselorReferralData(Me.mAgencyID, Me.LoggedClinicId, CDate(FromDate.ToShortDateString), CDate(ToDate.ToShortDateString), Me.StateOfficeReportType, Me.PCCReportType)
            ' Setting DialogResult closes the modal form and gives OK to the caller.
            Me.DialogResult = DialogResult.OK
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' Each radio handler sets ReportDestination, but reads of the property are still worked out
    ''' from which radio is checked.
    ''' </summary>
    Private Sub rdoDisplayOnScreen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles rdoDisplayOnScreen.Click
        ReportDestination = OutputDestination.Viewer
    End Sub

    Private Sub rdoSendToPrinter_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles rdoSendToPrinter.Click
        ReportDestination = OutputDestination.Printer
    End Sub

    Private Sub rdoSaveAsPDF_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles rdoSaveAsPDF.Click
        ReportDestination = OutputDestination.File
    End Sub

    Private Sub rdoSaveAsExcel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles rdoSaveAsExcel.Click
        ReportDestination = OutputDestination.File
    End Sub

    Private Sub frmPWPCReferrals_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        Try
            ' Drops the form's references to the rule list and resource manager when it closes.
            mBrokenRules = Nothing
            mResourceManager = Nothing

        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

#End Region

#Region "Methods"
    ''' <summary>
    ''' Looks up the current user's profile through the system service and keeps only FullName; any
    ''' error is thrown again to the Load handler.
    ''' </summary>
    Private Sub GetUserProfile()
        Dim oAuthenticationManager As New WIC.Shared.Security.AuthenticationManager
        Dim oUserProfile As New WIC.Security.UserProfile
        'Get User Name for report
        Try
            oUserProfile = ServiceAgents.Instance.SystemServicesAgent.GetUserProfile(oAuthenticationManager.CurrentUser.UserId)
            mStaffMemberName = oUserProfile.FullName

        Catch ex As Exception
            Throw ex
        Finally
            oUserProfile = Nothing
        End Try

    End Sub

    ''' <summary>
    ''' Gathers every broken rule instead of stopping at the first one, and throws them together
    ''' from Finally. It returns normally only when the list is empty, and an unexpected error is
    ''' added as one more rule rather than being thrown as it is.
    ''' </summary>
    Private Sub Verify()
        Dim msg1 As String
        Dim msg3 As String
        Dim msg4 As String
        Dim AddressLabelType As String = String.Empty
        Dim StartingLabelMax As Integer
        Dim bFromToday As Boolean = False
        Dim bToToday As Boolean = False

        Try
            mBrokenRules.Clear()
            Me.ClearHalo()
            'Validate From
            If uccFrom.Enabled And uccFrom.Value Is DBNull.Value Then
                ' An enabled, empty From box is an error. A disabled, empty one passes, and the
                ' later checks skip it.
                mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, mResourceManager.GetString(10011).Replace("{Control Label}", CStr(uccFrom.Tag)), "", CStr(uccFrom.Tag))
            ElseIf uccFrom.Value IsNot DBNull.Value Then
                ' Here a From date after today is rejected, and today or earlier is accepted.
                If CheckFromDateGreaterThanToday Then
                    If uccFrom.Value > Date.Today Then
                        msg1 = ResourceManager.GetString(10619, New String() {"From"})
                        mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, msg1, "", CStr(uccFrom.Tag))
                    Else
                        bFromToday = True
                    End If
                Else
                    ' Without the flag, a From date earlier than today is rejected, so only today
                    ' or a later date passes.
                    If uccFrom.Value < Date.Today Then
                        mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, mResourceManager.GetString(10005), "", CStr(uccFrom.Tag))
                    End If
                End If
            End If

            'Validate To
            If uccTo.Enabled And uccTo.Value Is DBNull.Value Then
                ' The To date follows the same pattern as From, with its own message IDs.
                mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, mResourceManager.GetString(10010).Replace("{Control Label}", CStr(uccTo.Tag)), "", CStr(uccTo.Tag))
            ElseIf uccTo.Value IsNot DBNull.Value Then
                If CheckToDateGreaterThanToday Then
                    If uccTo.Value > Date.Today Then
                        msg3 = ResourceManager.GetString(10619, New String() {"To"})
                        mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, msg3, "", CStr(uccTo.Tag))
                    Else
                        bToToday = True
                    End If
                Else
                    If uccTo.Value < Date.Today Then
                        mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, mResourceManager.GetString(10126), "", CStr(uccTo.Tag))
                    End If
                End If
            End If

            'Verify from & to combination
            If uccTo.Value IsNot DBNull.Value AndAlso uccFrom.Value IsNot DBNull.Value AndAlso uccFrom.Enabled AndAlso uccTo.Enabled AndAlso CDate(uccFrom.Value) > CDate(uccTo.Value) Then
                ' The order check runs only when both boxes hold values and both are enabled; From
                ' later than To gives one error, tied to the To control.
                msg4 = ResourceManager.GetString(10607, New String() {"From", "To"})
                mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, msg4, "", CStr(uccTo.Tag))
            End If

            ' When labels are to be printed first, a printer must be chosen. If it is missing,
            ' Exit Sub skips the remaining checks, but Finally still throws the rules gathered so
            ' far.
            If CtlAddressLabels.GenerateLabelsFirst Then
                If CtlAddressLabels.SelectedPrinter = String.Empty Then
                    mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, mResourceManager.GetString(10032).Replace("{Control Label}", AddressLabelPrinter), "", CStr(CtlAddressLabels.cboLabelPrinters.Tag))
                    Exit Sub
                Else
                    ' A label type is captured only on this path, so the maximum below stays 0
                    ' when labels are not printed first.
                    AddressLabelType = CtlAddressLabels.LabelType
                    If CtlAddressLabels.LabelType = String.Empty Then
                        mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, mResourceManager.GetString(10032).Replace("{Control Label}", LabelType), "", CStr(CtlAddressLabels.cboLabelType.Tag))
                    End If
                End If
            End If  'If CtlAddressLabels.GenerateLabelsFirst Then

            ' The maximum comes only for Avery5160 or Avery5163; any other type, or no type,
            ' leaves StartingLabelMax at 0.
            If AddressLabelType <> String.Empty Then
                Dim AddressLabels As New AddressLabelSettings
                'Set the label type and get the maximum number labels that can be printed
                If AddressLabelType = Avery5160 Then
                    StartingLabelMax = AddressLabels.GetMaxLablesPerSheet(AddressLabelSettings.lteLabelTypeEnumType.Labels5160)
                ElseIf AddressLabelType = Avery5163 Then
                    StartingLabelMax = AddressLabels.GetMaxLablesPerSheet(AddressLabelSettings.lteLabelTypeEnumType.Labels5163)
                End If
                AddressLabels = Nothing
            End If

            ' An enabled starting position box must not be blank.
            If CtlAddressLabels.txtStartingLabelPosition.Text.Trim = String.Empty And CtlAddressLabels.txtStartingLabelPosition.Enabled Then
                mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, mResourceManager.GetString(10032).Replace("{Control Label}", StartingLabelPosition), "", CStr(CtlAddressLabels.txtStartingLabelPosition.Tag))
            End If

            ' The position must lie between 1 and StartingLabelMax, and xx in the message is
            ' replaced by that maximum. With a maximum of 0, every position fails, so an enabled
            ' box with no label type found always gives this error.
            If CtlAddressLabels.txtStartingLabelPosition.Enabled AndAlso (CtlAddressLabels.StartingLabelPosition > StartingLabelMax Or CtlAddressLabels.StartingLabelPosition < 1) Then
                mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, mResourceManager.GetString(10165).Replace("xx", StartingLabelMax.ToString), "", StartingLabelPosition)
            End If

        Catch ex As Exception
            ' Unexpected errors become one more error rule, so the caller always receives a
            ' FormVerificationException.
            mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, ex.Message, "", "")
        Finally

            If mBrokenRules.Count > 0 Then
                ' Throwing from Finally is how Verify reports every failure, including those after
                ' Exit Sub and those caught above.
                Throw New DRALENIA.BPDS.FormVerificationException(mBrokenRules)
            End If
        End Try
    End Sub


    ''' <summary>
    ''' Builds four named report parameters and sends a PWPCReferralsReportDefinition over the
    ''' current collection to the printer, a file or the viewer, depending on ReportDestination.
    ''' Every route uses the Labels5160 label type and False for the third argument.
    ''' </summary>
    Private Sub GeneratePeerCounselorPrenatalReferralReport()
        Dim FromDate As DateTime
        Dim ToDate As DateTime
        Dim RecordSet_h As ReportParameter = New ReportParameter
        Dim RecordSet() As ReportParameter


        Try

            ' These come from the date control getters, so an empty control gives DateTime's
            ' default value in the heading.
            FromDate = StartDate
            ToDate = EndDate
            'headings
            ReDim RecordSet(3)
            'set user
            RecordSet(0) = New ReportParameter
            ' ReDim RecordSet(3) gives four slots, indexes 0 to 3, one for each parameter set
            ' below.
            RecordSet(0).Name = "parUser"
            RecordSet(0).Value = mStaffMemberName
            'set report heading
            RecordSet(1) = New ReportParameter
            RecordSet(1).Name = "RPTHEADING"
            RecordSet(1).Value = BusinessRules.GetReportHeading()
            RecordSet(2) = New ReportParameter
            RecordSet(2).Name = "rptName"
            RecordSet(2).Value = "Prenatal Women Peer Counselor Referrals Report"
            'set heading date
            RecordSet(3) = New ReportParameter
            RecordSet(3).Name = "MonthYear"
            ' The heading shows the range as two MM/dd/yyyy dates joined by " - ".
            RecordSet(3).Value = FromDate.ToString("MM/dd/yyyy") & " - " & ToDate.ToString("MM/dd/yyyy")


            ' Printer and viewer output are landscape, one copy; the File case relies on
            ' OutputFileFormat to choose PDF or Excel.
            Select Case ReportDestination
                Case OutputDestination.Printer
                    ReportManager.SendReportToPrinter(New PWPCReferralsReportDefinition(PWPCReferrals, RecordSet, False, WIC.Common.AddressLabelSettings.lteLabelTypeEnumType.Labels5160), Settings.PrinterType.Report, 1, PaperOrientation.Landscape, DuplexSetting.Simplex)

                Case OutputDestination.File
                    ReportManager.SendReportToFile(New PWPCReferralsReportDefinition(PWPCReferrals, RecordSet, False, WIC.Common.AddressLabelSettings.lteLabelTypeEnumType.Labels5160), OutputFileFormat, Nothing)

                Case OutputDestination.Viewer
                    ReportManager.SendReportToViewer(New PWPCReferralsReportDefinition(PWPCReferrals, RecordSet, False, WIC.Common.AddressLabelSettings.lteLabelTypeEnumType.Labels5160), Settings.PrinterType.Report, 1, PaperOrientation.Landscape, False)
            End Select


        Catch ex As Exception
            ' Errors are shown to the user and not thrown again.
            HandleException(ex, Me.Text)
        Finally
            RecordSet_h = Nothing

            ' The collection is dropped after every attempt, failed or not, so another output
            ' needs a new fetch through OK.
            If Not (PWPCReferrals Is Nothing) Then
                mPWPCReferrals = Nothing
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Asks for a save path, then writes a one-sheet workbook: three header rows, a blank row, a
    ''' column heading row, one row per referral, and an End of Listing footer. It then sets fixed
    ''' column widths and saves. The hidden Excel instance is closed in Finally whatever happens.
    ''' </summary>
    Public Sub SaveExcelOutput(ByVal RptHeading As String, ByVal UserName As String)
        '2.29.9 - PWPC Excel Format Change
        Dim oExcel As Object
        Dim oBook As Object
        Dim oSheet As Object
        Dim oRange As Object
        Dim strPath As String
        ' counters
        Dim oOutputFileSettings As IFileOutputSettings
        Dim iRowNum As Integer = 1
        Dim w, x, y, z As Integer
        Dim strRange1 As String = "A1"
        Dim strRange2 As String = ""
        Dim count As Short


        w = 0
        x = 0
        count = 1
        y = 0
        z = 0

        Try
            'Create new excel application
            oExcel = CreateObject("Excel.Application")
            iRowNum = 1
            w = 0
            x = 0
            y = 0
            z = 0
            count = 1

            oOutputFileSettings = New ExcelOutputSettings
            ' When the user cancels, Exit Sub returns without writing, but Finally still runs, so
            ' Excel is closed and mPWPCReferrals is dropped.
            If oOutputFileSettings.ShowSaveDialog = DialogResult.OK Then
                strPath = oOutputFileSettings.DestinationPath
            Else
                Exit Sub
            End If

            ' Throws DirectoryNotFoundException when the folder is missing or the path has no
            ' separator; Finally still closes Excel.
            CheckPath(strPath)

            'Does the file exist?
            If IO.File.Exists(strPath) Then
                ' Any existing file is deleted first, so SaveAs writes to a path that no longer
                ' exists.
                IO.File.Delete(strPath)
            End If
            oExcel.visible = False
            oBook = oExcel.Workbooks.Add

            oSheet = oBook.ActiveSheet

            With oSheet
                'Set the print orientation to landscape
                .Name = ConvertWorksheetName(Me.StartDate.ToString("MM/dd/yyyy") & " - " & Me.EndDate.ToString("MM/dd/yyyy"))
                .PageSetup.Orientation = Excel.XlPageOrientation.xlLandscape

                ' Set numeric format & right justified
                .Columns("A:A").NumberFormat = "@"
                ' The Clinic ID and WIC ID columns are text as well, and columns L to N take a
                ' date format.
                .Columns("C:C").NumberFormat = "@"
                .Columns("E:E").NumberFormat = "@"
                .Columns("L:L").NumberFormat = "mm/dd/yyyy;@"
                .Columns("M:N").NumberFormat = "mm/dd/yyyy;@"
                .Columns("N:N").NumberFormat = "mm/dd/yyyy;@"
                ' This AutoFit runs on an empty sheet; the widths that stay are the ones set near
                ' the end.
                .Columns("A:O").AutoFit()
            End With

            'Add Report Header
            strRange1 = "A" & iRowNum.ToString
            ' Row 1 holds a fixed report code in A, the heading in C and the run date in N.
            ' FormatExcelReportHeaderFooterRow then merges A:B, N:O and C to M on this row.
            oSheet.Cells(iRowNum, 1).Value = "CLN041"
            oSheet.Cells(iRowNum, 3).Value = RptHeading
            oSheet.Cells(iRowNum, 14).Value = "Run Date: " & Date.Now.Date.ToString("MM/dd/yyyy")

            ' format the header information
            FormatExcelReportHeaderFooterRow(oSheet, iRowNum, True, "C, M")

            iRowNum += 1
            ' user name
            oSheet.Cells(iRowNum, 1).Value = UCase(UserName)
            'Report Title
            oSheet.Cells(iRowNum, 3).Value = "Prenatal Women Peer Counselor Referrals Report"
            ' Format "T" gives the time of day in the long time pattern.
            oSheet.Cells(iRowNum, 14).Value = "Run Time: " & Format(Now(), "T")

            FormatExcelReportHeaderFooterRow(oSheet, iRowNum, True, "C, M")
            iRowNum += 1

            'Add Date Range
            w = iRowNum
            oSheet.Cells(iRowNum, 1).Value = ""
            oSheet.Cells(iRowNum, 3).Value = Me.StartDate.ToString("MM/dd/yyyy") & " - " & Me.EndDate.ToString("MM/dd/yyyy")
            ' strRange1 is still A1, so the border drawn below wraps header rows 1 to 3 as one
            ' block.
            strRange2 = "O" & iRowNum.ToString

            ' format the header information
            FormatExcelReportHeaderFooterRow(oSheet, iRowNum, True, "C, M")
            DrawBordersForExcelCells(oSheet, strRange1, strRange2, CType(0, Excel.XlBordersIndex), Excel.XlLineStyle.xlContinuous, Excel.XlBorderWeight.xlThin)
            ' Adding 2 leaves row 4 blank and puts the column headings on row 5.
            iRowNum += 2

            ' Fifteen headings fill columns A to O; every data row and format range below assumes
            ' this width.
            strRange1 = "A" & iRowNum.ToString
            oSheet.Cells(iRowNum, 1).Value = "Agency ID"
            oSheet.Cells(iRowNum, 2).Value = "Agency Name"
            oSheet.Cells(iRowNum, 3).Value = "Clinic ID"
            oSheet.Cells(iRowNum, 4).Value = "Clinic Name"
            oSheet.Cells(iRowNum, 5).Value = "WIC ID"
            oSheet.Cells(iRowNum, 6).Value = "Name"
            oSheet.Cells(iRowNum, 7).Value = "Address"
            oSheet.Cells(iRowNum, 8).Value = "City"
            oSheet.Cells(iRowNum, 9).Value = "State"
            oSheet.Cells(iRowNum, 10).Value = "Zip"
            oSheet.Cells(iRowNum, 11).Value = "Telephone"
            oSheet.Cells(iRowNum, 12).Value = "Expected Delivery Date"
            oSheet.Cells(iRowNum, 13).Value = "First Date to Use Next Set of Checks"
            oSheet.Cells(iRowNum, 14).Value = "Date of Referral"
            oSheet.Cells(iRowNum, 15).Value = "Referral Reason"

            'Bold the labels
            oRange = oSheet.Range("A" & iRowNum.ToString, "O" & iRowNum.ToString)
            oRange.Font.Bold = True
            oRange.Font.Size = "10"
            oRange.VerticalAlignment = Excel.XlVAlign.xlVAlignCenter
            oRange = Nothing

            strRange2 = "O" & iRowNum.ToString
            DrawBordersForExcelCells(oSheet, strRange1, strRange2, CType(0, Excel.XlBordersIndex), Excel.XlLineStyle.xlContinuous, Excel.XlBorderWeight.xlThin)

            ' Data starts on row 6.
            iRowNum += 1

            With oSheet
                ' Selecting row 6 and freezing panes keeps rows 1 to 5 in view while scrolling.
                ' This works because oSheet is the active sheet of the new workbook.
                .Rows(iRowNum).Select()
                .Application.ActiveWindow.FreezePanes = True
            End With
            ' With no referrals, only the header and heading rows are saved: no footer, no data
            ' border, and the workbook's extra sheets are not deleted.
            If mPWPCReferrals.Count > 0 Then
                strRange1 = "A" & iRowNum.ToString
                For Each objPWPCReferral As PeerCounselorReferral In mPWPCReferrals

                    With objPWPCReferral
                        ' IDs are written as text, so leading zeros are kept: "00123" stays
                        ' "00123".
                        oSheet.Cells(iRowNum, 1).Value = .AgencyID.Trim
                        ' PadLeft(50) followed by Trim leaves the plain trimmed value, because the
                        ' padding spaces are removed again.
                        oSheet.Cells(iRowNum, 2).Value = .AgencyName.PadLeft(50).Trim
                        oSheet.Cells(iRowNum, 3).Value = .ClinicID.Trim
                        oSheet.Cells(iRowNum, 4).Value = .ClinicName.PadLeft(50).Trim
                        oSheet.Cells(iRowNum, 5).Value = .StateWICID.Trim
                        oSheet.Cells(iRowNum, 6).Value = .ParticipantName.PadLeft(50).Trim
                        oSheet.Cells(iRowNum, 7).Value = .Address.Trim
                        oSheet.Cells(iRowNum, 8).Value = .City.Trim
                        oSheet.Cells(iRowNum, 9).Value = .State.Trim
                        oSheet.Cells(iRowNum, 10).Value = .ZIPCode.Trim
                        oSheet.Cells(iRowNum, 11).Value = .Phone.Trim
                        oSheet.Cells(iRowNum, 12).Value = .ExpectedDeliveryDate.Trim
                        oSheet.Cells(iRowNum, 13).Value = .NextCheckSetAvail.Trim
                        ' Only ReferralDate and ReferralReason are checked for Nothing; the other
                        ' fields are trimmed directly, so a Nothing value in one of them throws.
                        If .ReferralDate IsNot Nothing Then
                            oSheet.Cells(iRowNum, 14).Value = .ReferralDate.Trim
                        End If
                        If .ReferralReason IsNot Nothing Then
                            oSheet.Cells(iRowNum, 15).Value = .ReferralReason.Trim
                        End If

                        With oSheet.Range("A" & iRowNum.ToString, "O" & iRowNum.ToString)
                            .HorizontalAlignment = Excel.XlHAlign.xlHAlignLeft
                        End With

                    End With
                    iRowNum += 1
                Next

                ' The footer goes three rows below the last data row. With three referrals, data
                ' fills rows 6 to 8, iRowNum is 9 after the loop and the footer lands on row 12.
                iRowNum += 3
                oSheet.Cells(iRowNum, 1).Value = "*** End of Listing ***"
                ' Passing "A, O" merges the whole footer row across all fifteen columns.
                FormatExcelReportHeaderFooterRow(oSheet, iRowNum, True, "A, O")

                strRange2 = "O" & iRowNum.ToString
                ' The outline runs from A6 to column O of the footer row, around the data and the
                ' footer together.
                DrawBordersForExcelCells(oSheet, strRange1, strRange2, CType(0, Excel.XlBordersIndex), Excel.XlLineStyle.xlContinuous, Excel.XlBorderWeight.xlThin)

                Dim ws As Excel.Worksheet
                ' Deletes every sheet except the report sheet; how many there are depends on the
                ' workbook Excel creates.
                For Each ws In oBook.Sheets
                    If ws.Name <> oSheet.Name Then
                        ws.Delete()
                    End If
                Next ws

            End If  'If mPWPCReferrals.Count > 0 Then

            With oSheet
                'Set the auto-fit for all of the columns
                .Columns.AutoFit()
                'Set the VerticalAlignment to be top aligned
                .Columns("A:O").VerticalAlignment = Excel.XlVAlign.xlVAlignTop
                'Set the data for each column width
                .Columns("A:A").ColumnWidth = 5.5
                .Columns("B:B").ColumnWidth = 10
                .Columns("C:C").ColumnWidth = 5
                .Columns("D:D").ColumnWidth = 8
                .Columns("E:E").ColumnWidth = 8
                .Columns("F:F").ColumnWidth = 8
                .Columns("G:G").ColumnWidth = 8
                .Columns("H:H").ColumnWidth = 5
                .Columns("I:I").ColumnWidth = 4.14
                .Columns("J:J").ColumnWidth = 5
                .Columns("K:K").ColumnWidth = 8.3
                .Columns("L:L").ColumnWidth = 9.7
                .Columns("M:M").ColumnWidth = 9.7
                .Columns("N:N").ColumnWidth = 9.7
                .Columns("O:O").ColumnWidth = 20

                'Wrap text for the address columns
                .Range("A:O").WrapText = True

                ' Saving through the sheet writes the whole workbook to the chosen path.
                .SaveAs(strPath)
            End With    'With oSheet

        Catch ex As Exception
            ' The error is passed to the caller; Finally still releases Excel and the collection.
            Throw ex

        Finally
            oRange = Nothing
            oSheet = Nothing
            oBook = Nothing
            ' Quitting here closes the hidden Excel process on every exit path, including errors
            ' and the early return on cancel; the referral collection is then dropped as well.
            If Not (oExcel Is Nothing) Then
                oExcel.Quit()
            End If
            oExcel = Nothing

            'remove from cache
            If Not (PWPCReferrals Is Nothing) Then
                mPWPCReferrals = Nothing
            End If

        End Try
    End Sub

    ''' <summary>
    ''' Removes the characters : \ / ? * [ ] from name by splitting a comma-separated list; for
    ''' example "a/b?c" becomes "abc". Commas are not removed, and the name is not shortened.
    ''' </summary>
    Private Function ConvertWorksheetName(ByVal name As String) As String
        Dim strWorksheetName As String
        Dim invalidCharsArray As String
        Dim invalidchars() As String

        Try
            'Define the invalid characters for worksheets
            invalidCharsArray = ":,\,/,?,*,[,]"
            invalidchars = invalidCharsArray.Split(CType(",", Char))

            For idx As Integer = 0 To invalidchars.Length - 1
                name = name.Replace(invalidchars(idx), "")
            Next

            strWorksheetName = name
            Return strWorksheetName
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' Bolds and vertically centres A to O on the given row, merges A:B left-aligned and N:O
    ''' right-aligned, and when bMerge is set also merges and centres the two columns named in
    ''' mergeCells. With bMerge set, mergeCells must contain a comma, or arrCellsToMerge(1) does not
    ''' exist.
    ''' </summary>
    Private Sub FormatExcelReportHeaderFooterRow(ByVal worksheet As Excel.Worksheet, ByVal currentRowIndex As Integer, Optional ByVal bMerge As Boolean = False, Optional ByVal mergeCells As String = "")
        Dim arrCellsToMerge() As String
        Try

            '' format the header information
            With worksheet
                With .Range("A" & currentRowIndex.ToString, "O" & currentRowIndex.ToString)
                    .Font.Bold = True
                    .VerticalAlignment = Excel.XlVAlign.xlVAlignCenter
                End With

                ' report name information is formatted to left
                With .Range("A" & currentRowIndex.ToString, "B" & currentRowIndex.ToString)
                    .MergeCells = True
                    .HorizontalAlignment = Excel.XlHAlign.xlHAlignLeft
                End With

                ' run date information is formatted to right
                With .Range("N" & currentRowIndex.ToString, "O" & currentRowIndex.ToString)
                    .MergeCells = True
                    .HorizontalAlignment = Excel.XlHAlign.xlHAlignRight
                End With
                'Check to see if we need to perform a column merge
                If bMerge Then
                    arrCellsToMerge = mergeCells.Split(CType(",", Char))
                    With .Range(arrCellsToMerge(0) & currentRowIndex.ToString, arrCellsToMerge(1) & currentRowIndex.ToString)
                        .MergeCells = True
                        .HorizontalAlignment = Excel.XlHAlign.xlHAlignCenter
                    End With
                End If
            End With    'With worksheet
            '' end format the header information
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' An index of 0 draws an outline around the whole range with the given style and weight; any
    ''' other index sets only that border's line style, and borderWeight is not used. Every call in
    ''' this form passes 0.
    ''' </summary>
    Private Sub DrawBordersForExcelCells(ByVal worksheet As Excel.Worksheet, ByVal range1 As String, ByVal range2 As String, ByVal bordersIndex As Excel.XlBordersIndex, Optional ByVal lineStyle As Excel.XlLineStyle = CType(0, Excel.XlLineStyle), Optional ByVal borderWeight As Excel.XlBorderWeight = CType(0, Excel.XlBorderWeight))
        Try
            With worksheet.Range(range1, range2)
                Select Case bordersIndex
                    Case 0
                        .BorderAround(lineStyle, borderWeight)
                    Case Else
                        .Borders.Item(bordersIndex).LineStyle = lineStyle
                End Select
            End With

        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Joins the four parts, separated by ControlChars.NewLine, into one multi-line text block.
    ''' </summary>
    Private Function FormatNameAddPhone(ByVal name As String, ByVal address As String, ByVal cityStZip As String, ByVal phone As String) As String
        Dim addressLabel As System.Text.StringBuilder = New System.Text.StringBuilder

        Try
            addressLabel.Append(name)
            addressLabel.Append(ControlChars.NewLine)
            addressLabel.Append(address)
            addressLabel.Append(ControlChars.NewLine)
            addressLabel.Append(cityStZip)
            addressLabel.Append(ControlChars.NewLine)
            addressLabel.Append(phone)

            Return addressLabel.ToString
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' Checks the folder part of the path, the text before the last separator: for
    ''' C:\Reports\out.xls it checks C:\Reports. A path with no separator is rejected as invalid.
    ''' </summary>
    Private Sub CheckPath(ByVal filePath As String)
        Dim pathLength As Integer = -1
        Dim filePathArray As String

        pathLength = filePath.LastIndexOf(System.IO.Path.DirectorySeparatorChar)
        If pathLength <> -1 Then
            filePathArray = filePath.Substring(0, filePath.LastIndexOf(System.IO.Path.DirectorySeparatorChar))
            If Not System.IO.Directory.Exists(filePathArray) Then
                Throw New System.IO.DirectoryNotFoundException("Directory Not Found; " + filePathArray)
            End If
        Else
            Throw New System.IO.DirectoryNotFoundException("Invalid Path; " + filePath)
        End If
    End Sub

    ''' <summary>
    ''' Counts pages as a grid of page breaks: 2 horizontal and 1 vertical break give (2+1)*(1+1) =
    ''' 6 pages.
    ''' </summary>
    Public Function GetWorksheetPageCount(ByVal activesheet As Excel.Worksheet) As Integer
        Try
            With activesheet
                Return (.HPageBreaks.Count + 1) * (.VPageBreaks.Count + 1)
            End With
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' Puts a manual page break on row currentRowIndex+1, outlines range1 to range2, and returns
    ''' the A cell of the new page's first row; for row 40 the break goes before row 41 and "A41" is
    ''' returned.
    ''' </summary>
    Private Function AddPageBreak(ByVal activesheet As Excel.Worksheet, ByVal currentRowIndex As Integer, ByVal range1 As String, ByVal range2 As String) As String
        Dim lastRowRange As String
        Dim xlCellRange As Excel.Range

        Try
            xlCellRange = activesheet.Cells(currentRowIndex + 1, 1)
            xlCellRange.EntireRow.PageBreak = Excel.Constants.xlPageBreakManual

            DrawBordersForExcelCells(activesheet, range1, range2, CType(0, Excel.XlBordersIndex), Excel.XlLineStyle.xlContinuous, Excel.XlBorderWeight.xlThin)

            lastRowRange = "A" & (currentRowIndex + 1).ToString
            Return lastRowRange

        Catch ex As Exception
            Throw ex
        End Try
    End Function

    '2.29.9 - PWPC Excel Format Change
#End Region
End Class
