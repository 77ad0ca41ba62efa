' Collects report parameters in a modal dialog (clinics, a date range, address-label settings and
' an output destination) and validates them before closing with OK. Load fills the clinic list,
' blanks both date pickers and looks up the signed-in user's full name. The OK handler runs
' Verify, which gathers broken rules and throws a FormVerificationException; HandleException
' reports it and the dialog stays open. After the dialog returns, callers read the chosen values
' through the properties, which mostly read straight from the child controls. Helper methods check
' an output path, strip characters from worksheet names, format and border Excel ranges, and join
' address lines.
Imports WIC.Windows.Common
Imports DRALENIA.BPDS
Imports WIC.Security
Imports WIC.Shared.Security
Imports WIC.Reporting
Imports WIC.ServiceAgents
Imports WIC.LocalCache.BusinessRules

Partial Public Class frmReportDialogClsDtLblsExcePlusOutput

    ''' <summary>
    ''' Verify compares these against the label type chosen in the address-label control to pick the
    ''' maximum labels per sheet.
    ''' </summary>
    Public Const Avery4013 As String = "Avery4013"
    Public Const Avery5160 As String = "Avery5160"
    Public Const Avery5163 As String = "Avery5163"
    ''' <summary>
    ''' These three names are substituted for "{Control Label}" in Verify's required-field messages.
    ''' </summary>
    Private Const StartingLabelPosition As String = "Starting Label Position"
    Private Const AddressLabelPrinter As String = "Address Label Printer"
    Private Const LabelType As String = "Label Type"

    Private mStartDate As Date
    Private mEndDate As Date
    ''' <summary>
    ''' Field initializers run when the form is constructed, so
    ''' ApplicationManager.CurrentStaffMember and its Location must already be set before the form
    ''' is created.
    ''' </summary>
    Private mAgencyID As String = ApplicationManager.CurrentStaffMember.Location.AgencyId()
    Private mClinicID As String = ApplicationManager.CurrentStaffMember.Location.ClinicId()
    Private mReportName As String
    Private mStaffMemberName As String
    Private mDataGreaterThanToday As Boolean = False
    ''' <summary>
    ''' These flags decide how Verify treats each date: True forbids a date later than today, False
    ''' forbids a date earlier than today.
    ''' </summary>
    Private mCheckFromDateGreaterThanToday As Boolean = False
    Private mCheckToDateGreaterThanToday As Boolean = False
    Private mInvokedFrom As WIC.Windows.Common.InvokedFromEnum
    Private mOutputFileFormat As OutputFileFormat
    Private mOutputDestination As OutputDestination
    Private UserProfile As UserProfile
    ''' <summary>
    ''' Verify refills this collection on each OK click and throws it inside a
    ''' FormVerificationException when it is not empty.
    ''' </summary>
    Private mBrokenRules As New Rules()
    Private mResourceManager As New WIC.Common.ResourceManager

#Region "Properties"

    ''' <summary>
    ''' Get or Set the name of the report
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks>This property is used to set or access the Report Name</remarks>
    Public Property ReportName() As String
        Get
            Return mReportName
        End Get
        Set(ByVal Value As String)
            mReportName = Value
        End Set
    End Property

    ''' <summary>
    ''' The setter only changes the stored id; it does not reload the clinic list.
    ''' </summary>
    Public Property LoggedClinicId() As String
        Get
            Return mClinicID
        End Get
        Set(ByVal Value As String)
            mClinicID = Value
        End Set
    End Property
    Public Property ShowAvailableClinics() As Boolean
        Get
            Return CtlAvailableClinics1.Visible
        End Get
        Set(ByVal Value As Boolean)
            CtlAvailableClinics1.Visible = Value
        End Set
    End Property
    ''' <summary>
    ''' Read only. Clinic Ids selected by the user
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public ReadOnly Property SelectedClinicIds() As String
        Get
            Return CtlAvailableClinics1.SelectedClinicIds()
        End Get
    End Property
    ''' <summary>
    ''' The starting date in the range - Formerly From Month
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property StartDate() As Date
        Get
            ' A cleared picker holds DBNull, so Nothing is returned instead; for a Date that is
            ' the default value, 1/1/0001.
            If CtlDateRange1.uccFrom.Value Is System.DBNull.Value Then
                Return Nothing
            Else
                Return CDate(CtlDateRange1.uccFrom.Value)
            End If
        End Get
        Set(ByVal Value As Date)
            ' The picker gets the short date string, so any time-of-day part of Value is dropped.
            mStartDate = Value
            CtlDateRange1.uccFrom.Value = mStartDate.ToShortDateString()
        End Set
    End Property
    ''' <summary>
    ''' The ending date in the range - Formerly To Month
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property EndDate() As Date
        Get
            If CtlDateRange1.uccTo.Value Is System.DBNull.Value Then
                Return Nothing
            Else
                Return CDate(CtlDateRange1.uccTo.Value)
            End If
        End Get
        Set(ByVal Value As Date)
            ' The round trip through ToShortDateString strips the time from the stored field, but
            ' the picker receives the full Value.
            mEndDate = CDate(Value.ToShortDateString)
            CtlDateRange1.uccTo.Value = Value
        End Set
    End Property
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
    ''' Displays the Address Labels Control
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property ShowAddressLabels() As Boolean
        Get
            Return CtlAddressLabels1.Visible
        End Get
        Set(ByVal Value As Boolean)
            CtlAddressLabels1.Visible = Value
        End Set
    End Property

    ''' <summary>
    ''' The output destitination - preview, print, pdf file, etc.
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Property ReportDestination() As OutputDestination
        Get
            ' The getter recomputes the destination from the radio buttons on every read, so a
            ' value given to the setter lasts only until the next read. Both PDF and Excel map to
            ' file, and OutputFileFormat tells them apart.
            If CtlReportDestination.rdoSaveAsPDF.Checked Then
                mOutputDestination = OutputDestination.file
            ElseIf CtlReportDestination.rdoSaveasExcel.Checked Then
                mOutputDestination = OutputDestination.file
            ElseIf CtlReportDestination.rdoSendToPrinter.Checked Then
                mOutputDestination = OutputDestination.printer
            Else
                mOutputDestination = OutputDestination.Preview
            End If
            Return mOutputDestination
        End Get

        Set(ByVal Value As OutputDestination)
            mOutputDestination = Value
        End Set
    End Property
    Property OutputFileFormat() As OutputFileFormat
        Get
            ' Uses the same radio buttons as ReportDestination: PDF or Excel when saving to a
            ' file, None for printer or preview.
            If CtlReportDestination.rdoSaveAsPDF.Checked Then
                mOutputFileFormat = OutputFileFormat.PDF
            ElseIf CtlReportDestination.rdoSaveasExcel.Checked Then
                mOutputFileFormat = OutputFileFormat.Excel
            ElseIf CtlReportDestination.rdoSendToPrinter.Checked Then
                mOutputFileFormat = OutputFileFormat.None
            Else
                mOutputFileFormat = OutputFileFormat.None
            End If
            Return mOutputFileFormat
        End Get
        Set(ByVal Value As OutputFileFormat)
            mOutputFileFormat = Value
        End Set
    End Property
    ''' <summary>
    ''' Displays the Notice Type Section of the form
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property ShowNoticeType() As Boolean
        Get
            Return CtlNoticeType1.Visible
        End Get
        Set(ByVal Value As Boolean)
            CtlNoticeType1.Visible = Value
        End Set
    End Property
    ''' <summary>
    ''' Read only. Notice Type Id selected by the user
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public ReadOnly Property SelectedNoticeType() As NoticeTypeEnumType
        Get
            Return CtlNoticeType1.getSelectedTypeId
        End Get
    End Property
    ''' <summary>
    ''' Help Provider dll for a particular form
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks>This property is used to set or access a form's Help Provider dll
    ''' </remarks>
    Public WriteOnly Property HelpProvider() As String
        Set(ByVal Value As String)
        End Set
    End Property
    ''' <summary>
    ''' Help NameSpace for a particular form
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks>This property is used to set or access a form's Help Namespace</remarks>
    Public WriteOnly Property HelpNameSpace() As String
        Set(ByVal Value As String)
        End Set
    End Property

#End Region

    Private Sub frmReportDialogClsDtLblsExcePlusOutput_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The wait cursor is put back in Finally, so it is restored even if loading fails.
        Me.Cursor = Cursors.WaitCursor
        Me.Text = CType(ReportName, String)
        Try
            ' Users outside the state office get only their own agency's clinics; a state-office
            ' user passes String.Empty instead of an agency id.
            If ApplicationManager.CurrentStaffMember.Location.AgencyId <> StateOfficeAgencyId() Then
                CtlAvailableClinics1.LoadLocalClinics(ApplicationManager.CurrentStaffMember.Location.AgencyId())
            Else
                CtlAvailableClinics1.LoadLocalClinics(String.Empty)
            End If
            ' Labels start checked so that Verify's printer and label-type checks apply unless the
            ' user unchecks them.
            CtlAddressLabels1.chkGenerateLabelsFirst.Checked = True
            ReportDestination = WIC.Reporting.OutputDestination.Preview
            OutputFileFormat = WIC.Reporting.OutputFileFormat.None
            ' Blanking both text and NullDateLabel leaves the pickers empty, so the user must
            ' enter both dates before Verify passes.
            CtlDateRange1.uccFrom.Text = ""
            CtlDateRange1.uccFrom.NullDateLabel = ""
            CtlDateRange1.uccTo.Text = ""
            CtlDateRange1.uccTo.NullDateLabel = ""

            ' Any failure here is caught below and shown through HandleException instead of
            ' stopping the form from loading.
            GetUserProfile()
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' Setting DialogResult closes the modal dialog and returns Cancel to the caller.
        Me.DialogResult = DialogResult.Cancel
    End Sub

    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Try
            ' Verify throws when any rule is broken, so the lines below, including setting OK, run
            ' only for valid input.
            Me.Verify()
            Dim dtStartDate As Date
            Dim dtEndDate As Date
            dtStartDate = CDate(CtlDateRange1.uccFrom.Value)
            dtEndDate = CDate(CtlDateRange1.uccTo.Value)
            ' Setting DialogResult here closes the dialog; on any exception the Catch reports it
            ' and the form stays open for correction.
            Me.DialogResult = DialogResult.OK
        Catch objExcep As Exception
            HandleException(objExcep, Me.Text)
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub frmReportDialogClsDtLblsExcePlusOutput_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        Try
            ' These references are released on close. Verify uses both, so it must not run after
            ' the form has closed.
            mBrokenRules = Nothing
            mResourceManager = Nothing
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    Public Sub GetUserProfile()

        Dim objCurrent As New WIC.Shared.Security.AuthenticationManager
        Dim objUserProfile As New UserProfile
        Try
            ' Fetches the profile for the authenticated user's id through the system services
            ' agent and keeps only its full name.
            objUserProfile = CType(ServiceAgents.Instance.SystemServicesAgent.GetUserProfile(objCurrent.CurrentUser.UserId), UserProfile)
            mStaffMemberName = objUserProfile.FullName
        Catch ex As Exception
            ' Rethrows to the caller; Load catches it and reports it.
            Throw ex
        Finally
            objUserProfile = Nothing
        End Try

    End Sub

    Private Sub Verify()
        Dim fromDtOK As Boolean = False
        Dim vnDataclass As String
        Dim agencyTypeId As Integer
        Dim toDtOK As Boolean = False
        vnDataclass = ""
        Try
            ' Old rules and error highlighting are cleared first, so each OK click reports only
            ' the current problems.
            mBrokenRules.Clear()
            ClearHalo()
            'Clinic must be selected if the clinic control is visible
            If ShowAvailableClinics AndAlso SelectedClinicIds.Trim() = String.Empty Then
                ' Message 10041 has "{Control Label}" replaced with the text "Clinics".
                mBrokenRules.Add(Rule.LevelTypeEnum.Form, mResourceManager.GetString(10041).Replace("{Control Label}", "Clinics"), "", "Clinic(s)")
            End If
            'Verify a date has been entered for the date range when the date range ctl is enabled
            If grpDateRange.Visible Then
                ' An enabled but empty From picker is a required-field error. Its Tag serves both
                ' as the label inside the message and as the control key of the rule.
                If CtlDateRange1.uccFrom.Enabled And CtlDateRange1.uccFrom.Value Is System.DBNull.Value Then
                    mBrokenRules.Add(Rule.LevelTypeEnum.Form, mResourceManager.GetString(10011).Replace("{Control Label}", CtlDateRange1.uccFrom.Tag), "", CtlDateRange1.uccFrom.Tag)
                Else
                    If CtlDateRange1.uccFrom.Value IsNot System.DBNull.Value Then
                        ' With the flag on, a From date after today is rejected and anything else
                        ' sets fromDtOK. With the flag off, only a date before today is rejected
                        ' and fromDtOK stays False.
                        If CheckFromDateGreaterThanToday Then
                            If CtlDateRange1.uccFrom.Value > Date.Today Then
                                mBrokenRules.Add(Rule.LevelTypeEnum.Form, mResourceManager.GetString(10096).Replace("{Control Label}", "From Date"), "", CtlDateRange1.uccFrom.Tag)
                            Else
                                fromDtOK = True
                            End If
                        Else
                            If CtlDateRange1.uccFrom.Value < Date.Today Then
                                mBrokenRules.Add(Rule.LevelTypeEnum.Form, mResourceManager.GetString(10005), "", CtlDateRange1.uccFrom.Tag)
                            End If
                        End If
                    End If
                End If
                ' The To date goes through the same checks as From, with messages 10010, 10096 and
                ' 10126 and its own flag.
                If CtlDateRange1.uccTo.Enabled And CtlDateRange1.uccTo.Value Is System.DBNull.Value Then
                    mBrokenRules.Add(Rule.LevelTypeEnum.Form, mResourceManager.GetString(10010).Replace("{Control Label}", CtlDateRange1.uccTo.Tag), "", CtlDateRange1.uccTo.Tag)
                Else
                    If CtlDateRange1.uccTo.Value IsNot System.DBNull.Value Then
                        If CheckToDateGreaterThanToday Then
                            If CtlDateRange1.uccTo.Value > Date.Today Then
                                mBrokenRules.Add(Rule.LevelTypeEnum.Form, mResourceManager.GetString(10096).Replace("{Control Label}", "To Date"), "", CtlDateRange1.uccTo.Tag)
                            Else
                                toDtOK = True
                            End If
                        Else
                            If CtlDateRange1.uccTo.Value < Date.Today Then
                                mBrokenRules.Add(Rule.LevelTypeEnum.Form, mResourceManager.GetString(10126), "", CtlDateRange1.uccTo.Tag)
                            End If
                        End If
                    End If
                End If
                ' Example with both flags True and today 10 Mar: From 5 Mar and To 1 Mar both
                ' pass, Date.Compare returns a positive number, and rule 10269 is added.
                If fromDtOK And toDtOK Then
                    ' Date.Compare returns a positive number only when From is strictly later than
                    ' To; equal dates pass.
                    Dim res As Integer = Date.Compare(Convert.ToDateTime(CtlDateRange1.uccFrom.Value), Convert.ToDateTime(CtlDateRange1.uccTo.Value))
                    If res > 0 Then
                        mBrokenRules.Add(New Rule(Rule.LevelTypeEnum.Form, mResourceManager.GetString(10269).Replace("{Control Label}", lblFromDate.Text), "", CtlDateRange1.uccTo.Tag))
                    End If
                ElseIf Not CtlDateRange1.uccTo.Value Is System.DBNull.Value And Not CtlDateRange1.uccFrom.Value Is System.DBNull.Value And CtlDateRange1.uccFrom.Enabled And CtlDateRange1.uccTo.Enabled Then
                    ' Reached when at least one date did not set its OK flag. Example with both
                    ' flags False and today 10 Mar: From 12 Mar and To 11 Mar set no OK flag, both
                    ' are filled and enabled, From is later, so rule 10012 is added.
                    If CtlDateRange1.uccFrom.Value > CtlDateRange1.uccTo.Value Then
                        mBrokenRules.Add(Rule.LevelTypeEnum.Form, mResourceManager.GetString(10012), "", CtlDateRange1.uccTo.Tag)
                    End If
                End If
            End If
            'verify the Address labels
            If ShowAddressLabels Then
                'if initial question.checked
                If CtlAddressLabels1.GenerateLabelsFirst Then
                    ' With labels requested, an empty printer choice is an error for the "Address
                    ' Label Printer" field.
                    If CtlAddressLabels1.SelectedPrinter() = String.Empty Then
                        mBrokenRules.Add(Rule.LevelTypeEnum.Form, mResourceManager.GetString(10032).Replace("{Control Label}", frmReportDialogClsDtLblsExcePlusOutput.AddressLabelPrinter), "", CtlAddressLabels1.cboLabelPrinters.Tag)
                        ' Finally still runs after Exit Sub, so the printer rule is thrown, but
                        ' the label-type and starting-position checks are skipped.
                        Exit Sub
                    Else
                        ' The chosen label type is kept so the per-sheet maximum can be looked up
                        ' below; it stays empty when labels are not generated first.
                        vnDataclass = CtlAddressLabels1.LabelType
                        If CtlAddressLabels1.LabelType = String.Empty Then
                            mBrokenRules.Add(Rule.LevelTypeEnum.Form, mResourceManager.GetString(10032).Replace("{Control Label}", frmReportDialogClsDtLblsExcePlusOutput.LabelType), "", CtlAddressLabels1.cboLabelType.Tag)
                        End If
                    End If
                End If
                ' agencyTypeId holds the maximum labels per sheet. It is set only for Avery5160
                ' and Avery5163 and stays 0 for any other type or when no type was taken.
                If vnDataclass <> String.Empty Then
                    Dim objADDR As New WIC.Common.AddressLabelSettings
                    If vnDataclass = frmReportDialogClsDtLblsExcePlusOutput.Avery5160 Then
                        agencyTypeId = objADDR.GetMaxLablesPerSheet(WIC.Common.AddressLabelSettings.lteLabelTypeEnumType.Avery5160)
                    ElseIf vnDataclass = frmReportDialogClsDtLblsExcePlusOutput.Avery5163 Then
                        agencyTypeId = objADDR.GetMaxLablesPerSheet(WIC.Common.AddressLabelSettings.lteLabelTypeEnumType.Avery5163)
                    End If
                    objADDR = Nothing
                End If
                ' An enabled but blank starting-position box is a required-field error.
                If (CtlAddressLabels1.txtStartingLabelPosition.Text.Trim() = String.Empty And CtlAddressLabels1.txtStartingLabelPosition.Enabled) Then
                    mBrokenRules.Add(Rule.LevelTypeEnum.Form, mResourceManager.GetString(10032).Replace("{Control Label}", frmReportDialogClsDtLblsExcePlusOutput.StartingLabelPosition), "", CtlAddressLabels1.txtStartingLabelPosition.Tag)
                End If
                If CtlAddressLabels1.txtStartingLabelPosition.Enabled = True Then
                    ' Valid positions run from 1 to the per-sheet maximum. If that maximum were
                    ' 30, then 0 and 31 are rejected and 1 through 30 pass. Message 10165 has "xx"
                    ' replaced by the maximum.
                    If CtlAddressLabels1.StartingLabelPosition > agencyTypeId Or CtlAddressLabels1.StartingLabelPosition < 1 Then
                        mBrokenRules.Add(Rule.LevelTypeEnum.Form, mResourceManager.GetString(10165).Replace("xx", (agencyTypeId).ToString), "", frmReportDialogClsDtLblsExcePlusOutput.StartingLabelPosition)
                    End If
                End If
            End If
        Catch ex As Exception
            ' An unexpected exception during the checks becomes a broken rule carrying its
            ' message, so callers still get a FormVerificationException.
            mBrokenRules.Add(Rule.LevelTypeEnum.Form, ex.Message, "", "")
        Finally
            ' Runs on every exit path, including Exit Sub and the Catch, so any broken rule always
            ' ends Verify with an exception.
            If mBrokenRules.Count > 0 Then
                Throw New FormVerificationException(mBrokenRules)
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Checks that the directory part of filePath exists and throws DirectoryNotFoundException
    ''' otherwise. "C:\Reports\out.pdf" checks "C:\Reports", while "out.pdf" has no separator and is
    ''' rejected as an invalid path.
    ''' </summary>
    Private Sub CheckPath(ByVal filePath As String)

        Dim iLastPosIndex As Integer
        Dim sDirectory As String

        'Extract the directory from the file path... if the iLastPosIndex is -1 then 
        'no directory was passed, so the path is invalid.
        iLastPosIndex = filePath.LastIndexOf(System.IO.Path.DirectorySeparatorChar)
        If iLastPosIndex <> -1 Then
            ' The directory is everything before the last separator, which is the same index found
            ' above.
            sDirectory = filePath.Substring(0, filePath.LastIndexOf(System.IO.Path.DirectorySeparatorChar))
            If Not System.IO.Directory.Exists(sDirectory) Then
                Throw New System.IO.DirectoryNotFoundException("Directory Not Found; " & sDirectory)
            End If
        Else
            Throw New System.IO.DirectoryNotFoundException("Invalid Path; " & filePath)
        End If

    End Sub
    ''' <summary>
    ''' Removes : \ / ? * [ ] from a proposed worksheet name; for example "Q1/2: Totals" becomes
    ''' "Q12 Totals". Other characters and the length are left unchanged.
    ''' </summary>
    Private Function ConvertWorksheetName(ByVal name As String) As String
        Dim objException As Exception
        Try
            ' The list is separated by commas, so the comma itself is not one of the removed
            ' characters.
            Dim excludedChars As String = ":,\,/,?,*,[,]"
            Dim charsArray() As String = excludedChars.Split(","c)

            For index As Integer = 0 To charsArray.Length - 1
                name = name.Replace(charsArray(index), "")
            Next

            Return name
        Catch objException
            Throw objException
        End Try
    End Function

    ''' <summary>
    ''' Bolds and vertically centres columns A to F of the given row, left-aligns A and right-aligns
    ''' F, and can merge a span.
    ''' </summary>
    Public Sub FormatExcelReportHeaderRow(ByVal worksheet As Microsoft.Office.Interop.Excel.Worksheet, ByVal currentRowIndex As Integer,
                                            Optional ByVal bMerge As Boolean = False, Optional ByVal mergeCells As String = "")
        Dim objException As Exception
        Dim cells As String()
        Try
            With worksheet.Range("A" & currentRowIndex, "F" & currentRowIndex)
                .Font.Bold = True
                .VerticalAlignment = Microsoft.Office.Interop.Excel.XlVAlign.xlVAlignCenter
            End With

            With worksheet.Range("A" & currentRowIndex, "A" & currentRowIndex)
                .HorizontalAlignment = Microsoft.Office.Interop.Excel.XlHAlign.xlHAlignLeft
            End With

            With worksheet.Range("F" & currentRowIndex, "F" & currentRowIndex)
                .HorizontalAlignment = Microsoft.Office.Interop.Excel.XlHAlign.xlHAlignRight
            End With

            ' mergeCells must hold at least two comma-separated column letters. With "B,E" on row
            ' 3, B3:E3 is merged and centred, overriding the A or F alignment inside that span.
            If bMerge = True Then
                cells = mergeCells.Split(","c)
                With worksheet.Range(cells(0) & currentRowIndex, cells(1) & currentRowIndex)
                    .MergeCells = True
                    .HorizontalAlignment = Microsoft.Office.Interop.Excel.XlHAlign.xlHAlignCenter
                End With
            End If

        Catch objException
            Throw objException
        End Try
    End Sub

    ''' <summary>
    ''' Puts borders on the range from range1 to range2.
    ''' </summary>
    Private Sub DrawBordersForExcelCells(ByVal worksheet As Microsoft.Office.Interop.Excel.Worksheet, ByVal range1 As String, ByVal range2 As String,
                                ByVal bordersIndex As Microsoft.Office.Interop.Excel.XlBordersIndex, Optional ByVal lineStyle As Microsoft.Office.Interop.Excel.XlLineStyle = Nothing,
                                Optional ByVal borderWeight As Microsoft.Office.Interop.Excel.XlBorderWeight = Nothing)
        Dim objException As Exception
        Try
            With worksheet.Range(range1, range2)
                Select Case bordersIndex
                    ' An index of 0 draws an outline around the whole range using both lineStyle
                    ' and borderWeight.
                    Case 0
                        .BorderAround(lineStyle, borderWeight)
                    Case Else
                        ' Any other index sets only that edge's line style; borderWeight is not
                        ' applied in this branch.
                        .Borders(bordersIndex).LineStyle = lineStyle
                End Select
            End With
        Catch objException
            Throw objException
        End Try
    End Sub

    ''' <summary>
    ''' Joins name, address, city/state/zip and phone with CRLF, one value per line.
    ''' </summary>
    Private Function FormatNameAddPhone(ByVal name As String, ByVal address As String, ByVal cityStZip As String, ByVal phone As String) As String
        Dim objException As Exception
        Dim concatNameAddressPhone As New System.Text.StringBuilder()

        Try
            ' The leading CRLF makes the result start with an empty line, e.g. CRLF name CRLF
            ' address CRLF cityStZip CRLF phone.
            concatNameAddressPhone.Append(vbCrLf)
            concatNameAddressPhone.Append(name)
            concatNameAddressPhone.Append(vbCrLf)
            concatNameAddressPhone.Append(address)
            concatNameAddressPhone.Append(vbCrLf)
            concatNameAddressPhone.Append(cityStZip)
            concatNameAddressPhone.Append(vbCrLf)
            concatNameAddressPhone.Append(phone)
            Return concatNameAddressPhone.ToString()
        Catch objException
            Throw objException
        End Try
    End Function

End Class
