' A dialog that collects the criteria for a report run: either one food instrument serial number,
' or an FI type with a month and year. The two radio handlers enable one set of inputs, clear the
' other, and prefill year and month from the process control data when FI type is chosen. On OK,
' Verify checks the active mode, copies the accepted values into the fields behind the public
' properties and throws one FormVerificationException listing every failure. The caller reads
' Month, Year, FIType, FISerialNo and ReportDestination once DialogResult is OK.
Imports WIC.Common
Imports WIC.Utilities
Imports WIC.LocalCache
Public Class frmGenerateEstablishVendorPeerGroups
    Inherits DRALENIA.BPDS.Windows.Forms.Form
    Private mUtil As WIC.Common.Utilities
    Private mMonth As Integer
    Private mYear As Integer
    ''' <summary>
    ''' Set only in serial number mode, from the looked-up food instrument; Month and Year are then
    ''' taken from it.
    ''' </summary>
    Private mPaidDate As Date
    Private mFIType As String = ""
    Private mFISerialNo As String = ""
    ''' <summary>
    ''' Only read in the Load handler, so it must be set before the form is shown to hide the
    ''' destination selector.
    ''' </summary>
    Private mShowReportDestinationSelection As Boolean = True
    ''' <summary>
    ''' Load compares the form caption to this title to choose help keyword 10000; any other caption
    ''' gets 11300.
    ''' </summary>
    Private Const MaximumReimbursementAmountReportTitle As String = "Generate Maximum Reimbursement Amount Spreadsheet"

    ''' <summary>
    ''' No backing field; the value lives in the CtlReportDestination control.
    ''' </summary>
    Public Property ReportDestination() As WIC.Reporting.OutputDestination
        Get
            Return CtlReportDestination.OutputDestination
        End Get
        Set(ByVal Value As WIC.Reporting.OutputDestination)
            CtlReportDestination.OutputDestination = Value
        End Set
    End Property
    ''' <summary>
    ''' A 1-based month number, set by Verify from the paid date or from the combo index plus one.
    ''' </summary>
    Public Property Month() As Integer
        Get
            Return mMonth
        End Get
        Set(ByVal Value As Integer)
            mMonth = Value
        End Set
    End Property
    Public Property Year() As Integer
        Get
            Return mYear
        End Get
        Set(ByVal Value As Integer)
            mYear = Value
        End Set
    End Property
    Public Property FIType() As String
        Get
            Return mFIType
        End Get
        Set(ByVal Value As String)
            mFIType = Value
        End Set
    End Property
    Public Property FISerialNo() As String
        Get
            Return mFISerialNo
        End Get
        Set(ByVal Value As String)
            mFISerialNo = Value
        End Set
    End Property
    Public Property ShowReportDestinationSelection() As Boolean

        Get
            Return mShowReportDestinationSelection
        End Get
        Set(ByVal value As Boolean)
            mShowReportDestinationSelection = value
        End Set
    End Property
    ''' <summary>
    ''' Binds the month list, sorted by SortValue, to the combo with a fresh BindingContext so it
    ''' gets its own currency manager. The rest of the form treats the selected index plus one as
    ''' the month number, so the list must run January to December. It ends with no month selected.
    ''' </summary>
    Private Sub LoadMonth()
        Dim lstMonth As DictionaryListItems
        Try
            lstMonth = WIC.LocalCache.Dictionary.GetList(WIC.LocalCache.Dictionary.DictionaryCategoryEnum.MonthList, False, False)
            lstMonth.Sort("SortValue", DRALENIA.BPDS.DataAccess.SortDirection.Ascending)
            With cboMonth
                .BindingContext = New BindingContext
                .DataSource = lstMonth
                .ValueMember = "ExternalID"
                .DisplayMember = "Description"
                .SelectedIndex = -1
            End With
        Catch ex As Exception
            Throw ex

        Finally
            lstMonth = Nothing
        End Try
    End Sub
    ''' <summary>
    ''' Gathers every failure in rules rather than stopping at the first, then throws them together
    ''' from the Finally block. The two mode checks are independent; with neither radio checked
    ''' nothing is validated and no fields change.
    ''' </summary>
    Private Sub Verify()
        Dim rules As New DRALENIA.BPDS.Rules
        Dim oResourceManager As New WIC.Common.ResourceManager
        Try
            rules.Clear()

            ClearHalo()
            If rdoFISerialNo.Checked Then

                ' An empty serial number fails; otherwise the instrument is fetched from the
                ' service and its XML is mapped onto a FoodInstrument.
                If txtFISerialNo.Text = String.Empty Then
                    rules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Failure, oResourceManager.GetString(10032D).Replace("{Control Label}", "FI Serial No"), "", CType(txtFISerialNo.Tag, String))

                Else
                    ' make sure the serial number is good
                    mFISerialNo = txtFISerialNo.Text
                    Dim oTranslator As New DRALENIA.BPDS.DataAccess.Translator 'check the serial number
                    Dim oFoodInstrument As New WIC.FoodInstruments.FoodInstrument
                    Dim s As String
                    s = WIC.ServiceAgents.ServiceInstance.FoodInstrumentServices.GetFoodInstrument(txtFISerialNo.Text)

                    ' An empty reply from the service is treated as no matching instrument.
                    If s = "" Then
                        rules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Failure, "No Food Instrument Match for this FI Serial No.", "", CType(txtFISerialNo.Tag, String))

                    Else
                        Call oTranslator.fromXML(s, oFoodInstrument)
                        mFIType = oFoodInstrument.FoodInstrumentType
                        mPaidDate = oFoodInstrument.PaidDate
                        ' A default Date means the instrument is unpaid. mFIType and mPaidDate are
                        ' already assigned above even when this fails, but mMonth and mYear change
                        ' only for a paid instrument.
                        If oFoodInstrument.PaidDate = New Date Then

                            rules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Failure, "You must select a food instrument that has been paid.", "", CType(txtFISerialNo.Tag, String))
                        Else
                            mMonth = mPaidDate.Month
                            mYear = mPaidDate.Year
                        End If
                        If oFoodInstrument.FoodInstrumentType = "" Then

                            rules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Failure, "The food instrument entered does not have a food instrument type ID.", "", CType(txtFISerialNo.Tag, String))
                        End If
                    End If
                    oFoodInstrument = Nothing
                End If
            End If

            If rdoFIType.Checked Then
                If txtFIType.Text = String.Empty Then
                    rules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Failure, oResourceManager.GetString(10032D).Replace("{Control Label}", "FI Type"), "", CType(txtFIType.Tag, String))
                End If

                If cboMonth.SelectedIndex = -1 Then
                    rules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Failure, oResourceManager.GetString(10032D).Replace("{Control Label}", "Month"), "", CType(cboMonth.Tag, String))
                End If
                If nudYear.Text.Trim.Equals(String.Empty) Then
                    rules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Failure, oResourceManager.GetString(10032D).Replace("{Control Label}", "Year"), "", CType(nudYear.Tag, String))
                Else
                    ' The accepted range is 2000 through the current system year, inclusive at
                    ' both ends.
                    If CType(nudYear.Value, Integer) > Today.Year Or CType(nudYear.Value, Integer) < 2000 Then
                        rules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Failure, "The Year must be between 2000 and the current system year.", "", CType(nudYear.Tag, String))
                    End If
                    ' Blocks future months in the current year: if the current month is 5 and the
                    ' sixth entry (index 5, month 6) is chosen, this fails.
                    If CType(nudYear.Value, Integer) = Today.Year And cboMonth.SelectedIndex + 1 > Today.Month Then
                        rules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Failure, "The Month and Year must be less than or equal to the current Month and Year.", "", CType(cboMonth.Tag, String))
                    End If

                End If

                ' Counts failures from both modes, so the fields are assigned only when the whole
                ' form passed.
                If rules.Count = 0 Then
                    mMonth = cboMonth.SelectedIndex + 1
                    mYear = CType(nudYear.Value, Integer)
                    mFIType = txtFIType.Text
                End If
            End If
        Catch ex As Exception
            ' Any unexpected error becomes a failure rule, so it reaches the caller through the
            ' same exception type as a validation failure.
            rules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Failure, ex.Message, "", "")
        Finally
            oResourceManager = Nothing
            ' Throwing here sends every collected rule to btnOK_Click, which skips setting
            ' DialogResult and leaves the dialog open.
            If rules.Count > 0 Then
                Throw New DRALENIA.BPDS.FormVerificationException(rules)
            End If
            rules = Nothing
        End Try
    End Sub

    Private Sub frmGenerateEstablishVendorPeerGroups_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Cursor = Cursors.WaitCursor
        ' The help file is resolved from the application base directory, one folder up in help.
        HelpProvider1.HelpNamespace = System.AppDomain.CurrentDomain.BaseDirectory + "..\help\Vendor.chm"
        HelpProvider1.SetHelpNavigator(Me, HelpNavigator.TopicId)
        If Me.Text = MaximumReimbursementAmountReportTitle Then
            HelpProvider1.SetHelpKeyword(Me, "10000")
        Else
            HelpProvider1.SetHelpKeyword(Me, "11300")
        End If
        Dim oResourceManager As New WIC.Common.ResourceManager

        Try
            ' With the destination control hidden, the buttons move up and the form shrinks to
            ' fill the gap.
            If Not mShowReportDestinationSelection Then
                CtlReportDestination.Visible = False
                btnOK.Location = New System.Drawing.Point(340, 125)
                btnCancel.Location = New System.Drawing.Point(420, 125)
                Me.Size = New System.Drawing.Size(512, 190)
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Cursor = Cursors.WaitCursor
        Try
            ' Verify throws on any failure, so DialogResult is set to OK only for input that
            ' passed.
            Verify()

            Me.DialogResult = System.Windows.Forms.DialogResult.OK

        Catch ex As Exception
            HandleException(ex, Me.Text)

        Finally
            Cursor = Cursors.Default

        End Try
    End Sub
    ''' <summary>
    ''' Fires for both the newly checked and the unchecked button when the mode switches. Serial
    ''' number mode clears and disables FI type, month and year; leaving it re-enables them.
    ''' </summary>
    Private Sub rdoFISerialNo_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoFISerialNo.CheckedChanged
        ClearHalo()
        If rdoFISerialNo.Checked Then

            txtFIType.Text = ""
            txtFIType.Enabled = False
            cboMonth.SelectedIndex = -1
            cboMonth.SelectedIndex = -1
            cboMonth.Enabled = False
            nudYear.Enabled = False
        Else
            txtFIType.Enabled = True
            cboMonth.Enabled = True
            nudYear.Enabled = True

        End If
    End Sub

    ''' <summary>
    ''' Choosing FI type mode clears the serial number and prefills year and month from the process
    ''' control's calendar month end date. LoadMonth runs each time this button becomes checked,
    ''' rebinding the combo before the month is selected.
    ''' </summary>
    Private Sub rdoFIType_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoFIType.CheckedChanged
        Dim translator As New DRALENIA.BPDS.DataAccess.Translator
        Dim oProcessControl As New WIC.Utilities.ProcessControl
        Dim intMonth As Integer
        ClearHalo()

        If rdoFIType.Checked Then
            txtFISerialNo.Text = ""
            txtFISerialNo.Enabled = False

            translator.fromXML(WIC.ServiceAgents.ServiceInstance.SystemServices().GetProcessControlInfo(), oProcessControl)
            Me.nudYear.Text = oProcessControl.CalendarMonthEndDate.Year.ToString()
            ' PadLeft followed by CInt gives back the same number: month 7 becomes "07" and then
            ' 7, so the combo index set below is 6.
            intMonth = CInt(oProcessControl.CalendarMonthEndDate.Month.ToString.PadLeft(2, "0"c))
            LoadMonth()
            cboMonth.SelectedIndex = intMonth - 1
        Else
            txtFISerialNo.Enabled = True
        End If
    End Sub
    ''' <summary>
    ''' Setting Handled to True discards any key that IsNumericCharacter rejects, keeping the serial
    ''' number numeric.
    ''' </summary>
    Private Sub FISerialNoKeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFISerialNo.KeyPress
        Try
            e.Handled = Not WIC.Common.Utilities.IsNumericCharacter(AscW(e.KeyChar))
        Catch ex As Exception
            CType(Me.ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, Me.ParentForm.Text)
        End Try
    End Sub

    ''' <summary>
    ''' Applies the same numeric-only key filter to the FI type box.
    ''' </summary>
    Private Sub FITypeKeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFIType.KeyPress
        Try
            e.Handled = Not WIC.Common.Utilities.IsNumericCharacter(AscW(e.KeyChar))
        Catch ex As Exception
            CType(Me.ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, Me.ParentForm.Text)
        End Try
    End Sub
End Class
