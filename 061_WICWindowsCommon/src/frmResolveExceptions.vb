' The form resolves one bank exception. The user searches food instruments and then posts,
' un-posts or swaps the exception against the selected grid row, or edits and saves the
' exception's own fields. The constructor stores the exception and loads the accepted exception
' reasons. On Load, InitFormFromBankException copies the exception into the edit controls, shows
' its reason and runs a silent search seeded with its serial number. Any edit to the exception
' controls enables Save, and that enabled button is the only record of unsaved edits:
' OKToProcessButtonClick reads it before post, un-post, swap and closing. Verification helpers
' collect broken rules into mRulesBroken and throw FormVerificationException, which each click
' handler passes to HandleException.
Imports DRALENIA.BPDS.Windows
Imports DRALENIA.BPDS
Imports System.ComponentModel
Imports WIC.FinancialManagement
Imports WIC.FoodInstruments
Imports Infragistics.Win.UltraWinEditors
Imports WIC.Common
Imports WIC.LocalCache
Imports WIC.FoodInstruments.FIShared
Imports WIC.Windows.Common.DataGridViewHelper

Partial Public Class frmResolveExceptions

    ''' <summary>
    ''' Replaced wholesale by each search in DisplayGridData; its first table is the grid's data
    ''' source.
    ''' </summary>
    Private mDS As New dsV_ResolveException
    ''' <summary>
    ''' The exception being resolved; save and swap replace it with the object the service returns,
    ''' so later calls work on that returned copy.
    ''' </summary>
    Private mBankException As BankException
    ''' <summary>
    ''' Set to True by a successful save, post or swap and never reset, so it reports whether the
    ''' exception changed at any point while the form was open.
    ''' </summary>
    Private mBankExceptionDirty As Boolean = False
    ''' <summary>
    ''' Maps each accepted reason's ExternalID to its description, filled once in the constructor; a
    ''' repeated ExternalID in the list would make Add throw while the form is being constructed.
    ''' </summary>
    Private mExceptionReason As New Dictionary(Of String, String)

#Region "Constants"

    ''' <summary>
    ''' Names used both to read grid cells and, in DGV_CellFormatting, to look up column indexes, so
    ''' they must match the grid's column names.
    ''' </summary>
    Private Class DGVCols
        Public Shared FOODINSTRUMENTID As String = "FOODINSTRUMENTID"
        Public Shared SERIALNO As String = "SERIALNO"
        Public Shared STATEWICID As String = "STATEWICID"
        Public Shared LASTNAME As String = "LASTNAME"
        Public Shared FIRSTNAME As String = "FIRSTNAME"
        Public Shared MIDDLEINITIAL As String = "MIDDLEINITIAL"
        Public Shared ISSUEDDATE As String = "ISSUEDDATE"
        Public Shared FIRSTUSEDATE As String = "FIRSTUSEDATE"
        Public Shared LASTUSEDATE As String = "LASTUSEDATE"
        Public Shared PAIDDATE As String = "PAIDDATE"
        Public Shared PAIDAMT As String = "PAIDAMT"
        Public Shared VOIDEDDATE As String = "VOIDEDDATE"
    End Class

#End Region

#Region "Properties"
    ''' <summary>
    ''' Throws instead of returning Nothing, so the post, un-post and swap paths fail into their
    ''' handlers with a message when no row is selected.
    ''' </summary>
    Private ReadOnly Property CurrentRow() As DataGridViewRow
        Get
            Dim row As DataGridViewRow = DGV.CurrentRow
            If row Is Nothing Then
                Throw New Exception("No Row Selected")
            End If
            Return row
        End Get
    End Property

    Private ReadOnly Property SerialNumberSelected() As String
        Get
            ' A DBNull cell gives an empty string from ToString, so a missing serial is also
            ' caught by the check below.
            Dim serial As String = CurrentRow.Cells(DGVCols.SERIALNO).Value.ToString
            If serial = "" Then
                Throw New Exception("Selected Serial Number Invalid.")
            End If
            Return serial
        End Get
    End Property
#End Region

#Region "Constructor"

    Public Sub New(ByVal bankException As WIC.FoodInstruments.BankException)
        MyBase.New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        mBankException = bankException

        Me.Icon = WIC.Common.ResourceManager.Icons(WIC.Common.ResourceManager.IconResourceLocatorTypeEnum.RESOLVEEXCEPTION)


        'Load the accepted bank exception reasons
        Dim list As New DictionaryListItems
        list = WIC.LocalCache.Dictionary.GetList(WIC.LocalCache.Dictionary.DictionaryCategoryEnum.AcceptedBankExceptions, False, False)

        Dim item As DictionaryListItem
        For Each item In list
            ' ExternalID is the key matched against the exception's ERRORMSGID in
            ' InitFormFromBankException.
            mExceptionReason.Add(item.ExternalID, item.Description)
        Next

    End Sub

#End Region

#Region "Public Member Functions"
    Public ReadOnly Property BankExceptionDirty() As Boolean
        Get
            Return mBankExceptionDirty
        End Get
    End Property

#End Region

#Region " Private Sub - on BankException then Form"
    ''' <summary>
    ''' Setting these controls can raise the change handlers at the bottom of the form, which enable
    ''' Save; InitFormFromBankException disables Save again after calling this.
    ''' </summary>
    Private Sub CopyBEToControls()
        txtBEBenefitNumber.Text = mBankException.SERIALNO

        'migrating functionality from bank exception tab
        'populate the bank benefit number as the preferred searchable benefit number
        txtBenefitNumber.Text = txtBEBenefitNumber.Text

        ' Only "Y" checks a box; any other stored value shows unchecked and is written back as "N"
        ' by CopyFormToBankException.
        chkReapply.Checked = (mBankException.REAPPLYIND = "Y")
        chkActive.Checked = (mBankException.Active = "Y")
        ucBEStampNumber.Text = mBankException.STAMPNUMBER

        ' The paid-date picker accepts yesterday at the latest; the current day and later days
        ' cannot be picked.
        uccBEPaidDate.CalendarInfo.MaxDate = Today.AddDays(-1)
        ' Comparing with Nothing tests for the default Date value, which this form treats as "no
        ' paid date" and shows as an empty (DBNull) picker.
        If mBankException.PAIDDATE <> Nothing Then
            uccBEPaidDate.Value = mBankException.PAIDDATE
        Else
            uccBEPaidDate.Value = DBNull.Value
        End If

        'BEPaidAmt
        Dim decPaidAmt As Decimal = 0
        ' The amount is written only when the control's value does not parse or differs from the
        ' stored amount, so an equal amount leaves the control and its ValueChanged handler
        ' untouched.
        If Not Decimal.TryParse(umePaidAmt.Value.ToString(), decPaidAmt) OrElse decPaidAmt <> mBankException.PAIDAMT Then
            umePaidAmt.Value = mBankException.PAIDAMT
        End If
    End Sub
    Private Sub InitFormFromBankException()
        CopyBEToControls()

        If mExceptionReason.ContainsKey(mBankException.ERRORMSGID) Then
            lblExceptionReason.Text = mExceptionReason(mBankException.ERRORMSGID)
        Else
            lblExceptionReason.Text = "Invalid Exception Reason: " & mBankException.ERRORMSGID
        End If
        ' Shown as month/day/year, the same pattern the grid uses for its date columns.
        lblQDate.Text = mBankException.QuarantineDate.ToString("MM/dd/yyyy")
        lblConsMachName.Text = mBankException.ConsignmentMachineId
        lblBankFileName.Text = mBankException.BankFileName

        ' Disabled after copying so that change events raised by CopyBEToControls are not taken
        ' for user edits.
        btnSave.Enabled = False
        ' Silent: with no criteria there is no error and no "nothing found" message, but the post,
        ' un-post and swap buttons are still set from the row count.
        Search(True)
        ' For an unknown reason the form is still filled and searched, with the raw id on the
        ' label, before this throw reaches the Load or Swap handler.
        If Not mExceptionReason.ContainsKey(mBankException.ERRORMSGID) Then
            Throw New Exception("Invalid Exception Reason: " & mBankException.ERRORMSGID)
        End If
    End Sub
#End Region

#Region " frmResolveExceptions"
    ''' <summary>
    ''' The close is cancelled when the user picks Cancel at the save prompt, and also when the
    ''' prompt or the save throws, so a failed save keeps the form open with its edits.
    ''' </summary>
    Private Sub frmResolveExceptions_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Try
            'Check if the FI on the selected row was changed, and ask if they want to save changes
            If Not OKToProcessButtonClick() Then
                e.Cancel = True
            End If
        Catch ex As Exception
            e.Cancel = True
        End Try
    End Sub


    Private Sub frmResolveExceptions_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            ' HelpIntegration
            HelpProvider1.HelpNamespace = System.AppDomain.CurrentDomain.BaseDirectory & WIC.Common.HelpIntegration.GetHelpPath(WIC.Common.HelpIntegration.MainExecutableEnum.BPDSFISvc, WIC.Common.HelpIntegration.MainExecutableModeEnum.NA)
            HelpProvider1.SetHelpKeyword(Me, "99200")
            HelpProvider1.SetHelpNavigator(Me, HelpNavigator.TopicId)

            ' Any failure here, including an unknown exception reason, is shown through
            ' HandleException and the form stays open.
            InitFormFromBankException()


        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub


#End Region

#Region " frmResolveExceptions: Search Food Instruments"
    Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        Try
            Cursor = Cursors.WaitCursor
            Search()
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub
    ''' <summary>
    ''' When VerifyOKToSearch returns False (silent, no criteria), the grid is left as it was; the
    ''' buttons are still enabled only if the grid has rows.
    ''' </summary>
    Private Sub Search(Optional ByVal silent As Boolean = False)
        If VerifyOKToSearch(silent) Then
            DisplayGridData()
        End If
        If silent = False AndAlso DGV.RowCount = 0 Then
            Dim msg As String = WIC.Common.ResourceManager.EditStrings(ResourceManager.EditErrorMessagesTypeEnum.NOFOODINSTRUMENTSFOUND)
            MsgBox(msg, vbOKOnly, Me.Text)
        End If

        btnPost.Enabled = (DGV.RowCount > 0)
        btnUnpost.Enabled = (DGV.RowCount > 0)
        btnSwap.Enabled = (DGV.RowCount > 0)

    End Sub

    ''' <summary>
    ''' Returns False only for a silent search with no criteria. Otherwise it records a
    ''' missing-criteria rule if needed, adds the date-range rules, and returns True. Any exception
    ''' is turned into an error rule, and the Finally block throws FormVerificationException
    ''' whenever a rule was recorded, which replaces the True result.
    ''' </summary>
    Private Function VerifyOKToSearch(ByVal silent As Boolean) As Boolean
        Try
            ClearHalo()
            mRulesBroken.Clear()

            ' Every field blank, including both ends of the date range, counts as no criteria;
            ' filling any single field is enough to search.
            If txtBenefitNumber.Text.Trim = "" _
                AndAlso txtFirstName.Text.Trim = "" _
                AndAlso txtLastName.Text.Trim = "" _
                AndAlso txtFoodInstrumentID.Text.Trim = "" _
                AndAlso drFDTU.GetStartDate.Trim = "" _
                AndAlso drFDTU.GetEndDate.Trim = "" _
                AndAlso txtStateWicID.Text.Trim = "" _
                Then
                If silent Then
                    Return False
                End If
                AddRuleForEditing(ResourceManager.EditErrorMessagesTypeEnum.MINSEARCHCRITERIANOTMET, grpFISearch, "", "", "")

            End If
            ' Dates are checked even when the criteria rule was already added, so the user sees
            ' every problem at once.
            drFDTU.VerifyDates(mRulesBroken)
            Return True

        Catch ex As Exception
            mRulesBroken.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, ex.Message, "", "")

        Finally
            If mRulesBroken.Count > 0 Then
                ' A throw in Finally overrides the pending Return True, so callers get an
                ' exception rather than a result whenever mRulesBroken holds a rule.
                Throw New FormVerificationException(mRulesBroken)
            End If
        End Try
    End Function

    ''' <summary>
    ''' Rows whose serial equals the exception's benefit number get a grey background. Date columns
    ''' are shown as MM/dd/yyyy, with DBNull left untouched. The paid amount is shown with a dollar
    ''' sign and two decimals, for example 12.5 becomes "$12.50", and DBNull becomes an empty
    ''' string.
    ''' </summary>
    Private Sub DGV_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles DGV.CellFormatting
        Try
            Dim serialNumber As String = DGV.Rows(e.RowIndex).Cells(DGVCols.SERIALNO).Value.ToString
            If serialNumber = txtBEBenefitNumber.Text Then
                e.CellStyle.BackColor = Color.Gainsboro
            End If

            ' The Case values are column indexes computed at run time; they are tested in order
            ' and the first match wins.
            Select Case e.ColumnIndex
                'format anything that is a date to MM/dd/yyyy but display an empty string if DBNull
                Case DGV.Columns(DGVCols.ISSUEDDATE).Index
                    If Not IsDBNull(e.Value) Then
                        e.FormattingApplied = True
                        e.Value = Format(e.Value, "MM/dd/yyyy")
                    End If
                Case DGV.Columns(DGVCols.PAIDDATE).Index
                    If Not IsDBNull(e.Value) Then
                        e.FormattingApplied = True
                        e.Value = Format(e.Value, "MM/dd/yyyy")
                    End If
                Case DGV.Columns(DGVCols.VOIDEDDATE).Index
                    If Not IsDBNull(e.Value) Then
                        e.FormattingApplied = True
                        e.Value = Format(e.Value, "MM/dd/yyyy")
                    End If


                Case DGV.Columns(DGVCols.FIRSTUSEDATE).Index
                    If Not IsDBNull(e.Value) Then
                        e.FormattingApplied = True
                        e.Value = Format(e.Value, "MM/dd/yyyy")
                    End If

                Case DGV.Columns(DGVCols.LASTUSEDATE).Index
                    If Not IsDBNull(e.Value) Then
                        e.FormattingApplied = True
                        e.Value = Format(e.Value, "MM/dd/yyyy")
                    End If

                Case DGV.Columns(DGVCols.PAIDAMT).Index
                    If Not IsDBNull(e.Value) Then
                        e.FormattingApplied = True
                        e.Value = Format(e.Value, "$0.00")
                    Else
                        e.FormattingApplied = True
                        e.Value = System.String.Empty
                    End If
            End Select

        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try

    End Sub

    ''' <summary>
    ''' The grid is unbound before the service call, so if the query throws the grid stays empty
    ''' rather than showing stale rows.
    ''' </summary>
    Private Sub DisplayGridData()
        'Set Dataset.
        DGV.DataSource = Nothing 'reset databind.

        mDS = WIC.ServiceAgents.Instance.FinancialServicesAgent.GetExceptionResolutions(txtBenefitNumber.Text, txtFoodInstrumentID.Text, drFDTU.GetStartDate, drFDTU.GetEndDate, txtLastName.Text, txtFirstName.Text, txtStateWicID.Text)

        'display only up to the maximum search return
        Dim allowableMax As Integer = BusinessRules.GetMaxSearchRowsAllowed()
        If mDS.dtV_ResolveException.Count > allowableMax Then

            ' The #,### format groups thousands, so a limit of 5000 is shown as "5,000".
            Dim msg As String = String.Format("The search returned more than {0:#,###} records.  The first {0:#,###} records will be displayed.", allowableMax)
            MsgBox(msg, MsgBoxStyle.Exclamation, Me.Text)

            'Delete the record above limit
            mDS.dtV_ResolveException.Rows.RemoveAt(allowableMax)
        End If

        'Bind to data grid.
        DGV.AutoGenerateColumns = False
        ' With AutoGenerateColumns off, only the grid's predefined columns are displayed.
        DGV.DataSource = mDS.Tables(0)
        AutoAlign(DGV, False)

        ' Rows are sorted by serial number, ascending.
        DGV.Sort(DGV.Columns(DGVCols.SERIALNO), System.ComponentModel.ListSortDirection.Ascending)

    End Sub

#End Region

#Region " frmResolveExceptions: Save the Form information to the Bank Exception"
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Try
            Cursor = Cursors.WaitCursor
            SaveBankException()


        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Cursor = Cursors.Default
        End Try

    End Sub
    ''' <summary>
    ''' The history object is created with the Modified_from_Bank_Form action before the form values
    ''' are copied into the exception. The service returns the saved exception, which replaces the
    ''' field. Save is then disabled, so OKToProcessButtonClick stops prompting.
    ''' </summary>
    Private Sub SaveBankException()
        VerifyOKToSave()

        Dim histories As BankExceptionHistory
        histories = mBankException.CreateBankExceptionHistoryObject(WIC.Common.Enums.BankExceptionActionID.Modified_from_Bank_Form)
        CopyFormToBankException()
        mBankException = WIC.ServiceAgents.Instance.FinancialServicesAgent.SaveBankExceptionAndHistory(mBankException, histories)

        mBankExceptionDirty = True
        btnSave.Enabled = False
        ClearHalo()
        mRulesBroken.Clear()
    End Sub
    Private Function VerifyOKToSave() As Boolean
        ' Is done in VerifyOKToPost
    End Function
    ''' <summary>
    ''' If neither picker has a value, no rule is added. If only one has a value, the missing end is
    ''' flagged. With both set, a "to" date before the "from" date is flagged, otherwise a "from"
    ''' date after today is flagged.
    ''' </summary>
    Private Sub VerifyDateRange(ByVal uccFrom As CalendarControl, ByVal uccTo As CalendarControl)
        If Not IsDBNull(uccFrom.Value) Or Not IsDBNull(uccTo.Value) Then
            If IsDBNull(uccFrom.Value) Then
                AddRuleForEditing(ResourceManager.EditErrorMessagesTypeEnum.DATEFROMNEEDED, uccFrom.Tag.ToString, "", "", "")
            ElseIf IsDBNull(uccTo.Value) Then
                AddRuleForEditing(ResourceManager.EditErrorMessagesTypeEnum.DATETONEEDED, uccTo.Tag.ToString, "", "", "")
            Else
                Dim dateFrom As Date = CType(uccFrom.Value, Date)
                Dim dateTo As Date = CType(uccTo.Value, Date)
                If dateTo < dateFrom Then
                    AddRuleForEditing(ResourceManager.EditErrorMessagesTypeEnum.DATETOINVALID, uccFrom.Tag.ToString, "", "", "")
                ElseIf dateFrom > (Today) Then
                    'date is a problem
                    AddRuleForEditing(ResourceManager.EditErrorMessagesTypeEnum.DATEINVALIDFUTUREDATE, uccFrom.Tag.ToString, "", "", "")
                End If

            End If

        End If

    End Sub

    ''' <summary>
    ''' Returns "" for Nothing or DBNull; otherwise the date as a four-digit year, month and day
    ''' followed by a 24-hour time with seconds.
    ''' </summary>
    Private Function GetSqlStringFromDate(ByVal uccCC As CalendarControl) As String
        If uccCC.Value Is Nothing OrElse IsDBNull(uccCC.Value) Then
            Return ""
        Else
            Return CType(uccCC.Value, Date).ToString("yyyy-MM-dd HH:mm:ss")
        End If
    End Function

    ''' <summary>
    ''' Reverses CopyBEToControls: an empty paid-date picker is stored as Nothing (the default
    ''' Date), which CopyBEToControls shows as empty again.
    ''' </summary>
    Private Sub CopyFormToBankException()
        mBankException.SERIALNO = txtBEBenefitNumber.Text
        mBankException.PAIDAMT = CDec(umePaidAmt.Value)

        If IsDBNull(uccBEPaidDate.Value) Then
            mBankException.PAIDDATE = Nothing
        Else
            mBankException.PAIDDATE = Date.Parse(uccBEPaidDate.Value.ToString)
        End If

        mBankException.STAMPNUMBER = ucBEStampNumber.Text

        mBankException.REAPPLYIND = If(chkReapply.Checked, "Y", "N")
        mBankException.Active = If(chkActive.Checked, "Y", "N")

    End Sub

#End Region

#Region " frmResolveExceptions: Unpost Button"
    ''' <summary>
    ''' After the prompt and the check, the service un-posts by the selected serial. The row's paid
    ''' amount and date are cleared locally instead of re-running the search. The bank exception is
    ''' neither changed nor marked dirty.
    ''' </summary>
    Private Sub btnUnpost_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUnpost.Click
        Try
            Cursor = Cursors.WaitCursor
            If Not OKToProcessButtonClick() Then Exit Sub

            VerifyOKToUnpost()
            Dim fi As FoodInstrument = WIC.ServiceAgents.Instance.FinancialServicesAgent.UnPostToFoodInstrument(SerialNumberSelected)

            'update the dataset with the new values from the FI & BE
            CurrentRow.Cells(DGVCols.PAIDAMT).Value = DBNull.Value
            CurrentRow.Cells(DGVCols.PAIDDATE).Value = DBNull.Value

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Cursor = Cursors.Default
        End Try

    End Sub
    ''' <summary>
    ''' Un-posting is refused when the selected row has no paid date.
    ''' </summary>
    Private Sub VerifyOKToUnpost()
        If IsDBNull(CurrentRow.Cells(DGVCols.PAIDDATE).Value) Then
            'keep this exception
            Throw New FormVerificationException(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, "The un-post did not occur because the food instrument selected was not previously paid.", "", "")
        End If
    End Sub
#End Region

#Region " frmResolveExceptions: Post Button"
    ''' <summary>
    ''' The service posts the exception to the selected serial and returns the updated exception,
    ''' whose amount and date are written into the row. The form is then closed, which raises
    ''' FormClosing and runs OKToProcessButtonClick again.
    ''' </summary>
    Private Sub btnPost_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPost.Click
        Try
            Cursor = Cursors.WaitCursor
            If Not OKToProcessButtonClick() Then Exit Sub
            VerifyOKToPost()
            Dim newBE As BankException = WIC.ServiceAgents.Instance.FinancialServicesAgent.PostToFoodInstrument(SerialNumberSelected, mBankException)

            'update the dataset with the new values from the FI & BE
            CurrentRow.Cells(DGVCols.PAIDAMT).Value = newBE.PAIDAMT
            ' Greater than Nothing means later than the default Date, so only a real paid date is
            ' written; the default becomes DBNull, which the grid shows as empty.
            If newBE.PAIDDATE > Nothing Then
                CurrentRow.Cells(DGVCols.PAIDDATE).Value = newBE.PAIDDATE
            Else
                CurrentRow.Cells(DGVCols.PAIDDATE).Value = DBNull.Value
            End If

            'signal that the BE was changed by the post
            mBankExceptionDirty = True

            Close() 'close the form after a post is completed (only exit for update functionality)


        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub
    ''' <summary>
    ''' The row must be unpaid. A voided row is refused unless BankEx_AllowPostToVoidedFI allows it.
    ''' Then the exception's own fields are validated.
    ''' </summary>
    Private Sub VerifyOKToPost()
        If Not IsDBNull(CurrentRow.Cells(DGVCols.PAIDDATE).Value) Then
            Throw New FormVerificationException(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, "The exception did not post because the food instrument was already paid.", "", "")
        End If

        If Not BusinessRules.BankEx_AllowPostToVoidedFI() AndAlso Not IsDBNull(CurrentRow.Cells(DGVCols.VOIDEDDATE).Value) Then
            Throw New FormVerificationException(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, "The exception did not post because the selected food instrument was voided.", "", "")
        End If

        ValidateBEforPostAndSwap()
    End Sub

#End Region

#Region " frmResolveExceptions: Swap Button"
    ''' <summary>
    ''' The returned exception replaces mBankException, and InitFormFromBankException reloads the
    ''' controls and re-runs the silent search, so the grid shows the new state while the form stays
    ''' open.
    ''' </summary>
    Private Sub btnSwap_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSwap.Click
        Try
            Cursor = Cursors.WaitCursor
            If Not OKToProcessButtonClick() Then Exit Sub

            VerifyOKToSwap()
            mBankException = WIC.ServiceAgents.Instance.FinancialServicesAgent.SwapToFoodInstrument(SerialNumberSelected, mBankException)
            InitFormFromBankException()

            'swap is an implicit save of both the bank exception & the food instrument.
            mBankExceptionDirty = True

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub
    ''' <summary>
    ''' Unlike a post, a swap needs the selected instrument to be already paid.
    ''' </summary>
    Private Sub VerifyOKToSwap()
        If IsDBNull(CurrentRow.Cells(DGVCols.PAIDDATE).Value) Then
            'keep this exception
            Throw New FormVerificationException(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, "The swap did not occur because the food instrument selected was not previously paid.", "", "")
        End If

        ValidateBEforPostAndSwap()

    End Sub

#End Region


#Region "Bank Exception Edits to enable Save"

    ''' <summary>
    ''' This and the handlers below enable Save on any edit to the exception fields.
    ''' </summary>
    Private Sub chkActive_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkActive.CheckedChanged
        If Not btnSave.Enabled Then btnSave.Enabled = True
    End Sub

    Private Sub chkReapply_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkReapply.CheckedChanged
        If Not btnSave.Enabled Then btnSave.Enabled = True
    End Sub

    Private Sub ucBEStampNumber_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ucBEStampNumber.TextChanged
        If Not btnSave.Enabled Then btnSave.Enabled = True
    End Sub

    Private Sub umePaidAmt_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles umePaidAmt.ValueChanged
        If Not btnSave.Enabled Then btnSave.Enabled = True
    End Sub

    Private Sub txtBEBenefitNumber_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtBEBenefitNumber.TextChanged
        If Not btnSave.Enabled Then btnSave.Enabled = True
    End Sub

    Private Sub uccBEPaidDate_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uccBEPaidDate.ValueChanged
        If Not btnSave.Enabled Then btnSave.Enabled = True
    End Sub
#End Region

    Private Sub uccBEPaidDate_BeforeDropDown(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs)

    End Sub
#Region "Misc Stuff"

    Private Sub ucBEStampNumber_Load(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub ucBEStampNumber_Load_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ucBEStampNumber.Load

    End Sub

    Private Sub Label11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label11.Click

    End Sub


#End Region

    ''' <summary>
    ''' The stored exception is first copied back into the controls, so unsaved edits are
    ''' overwritten and the saved values are what gets checked. It requires a valid stamp number, a
    ''' paid date and an amount above zero; for example, 0 or an empty amount is flagged. A parse
    ''' error becomes an error rule, and Finally throws if any rule was recorded.
    ''' </summary>
    Private Sub ValidateBEforPostAndSwap()
        Try
            ClearHalo()
            mRulesBroken.Clear()
            CopyBEToControls()

            If Not ucBEStampNumber.IsValidStampNumber() Then
                'A stamp number was not entered or it has invalid characters so flag as missing
                AddRuleForEditing(ResourceManager.EditErrorMessagesTypeEnum.BANKEX_TOPOST_STAMPNUMNOTMETFORMAT, ucBEStampNumber.TB, "", "", "Stamp Number")
            End If


            If IsDBNull(uccBEPaidDate.Value) Then
                AddRuleForEditing(ResourceManager.EditErrorMessagesTypeEnum.BANKEX_TOPOST_PAIDDATENOTMET, uccBEPaidDate, "", "", Label13.Text)
            End If

            If IsDBNull(umePaidAmt.Value) OrElse Decimal.Parse(umePaidAmt.Value.ToString) <= 0 Then
                AddRuleForEditing(ResourceManager.EditErrorMessagesTypeEnum.BANKEX_TOPOST_PAIDAMTNOTMET, umePaidAmt, Label8.Text, "0", "")
            End If

        Catch ex As Exception
            mRulesBroken.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, ex.Message, "", "")

        Finally
            If mRulesBroken.Count > 0 Then
                Throw New FormVerificationException(mRulesBroken)
            End If
        End Try
    End Sub
    ''' <summary>
    ''' With Save disabled there are no unsaved edits, so the action proceeds. Yes saves first, and
    ''' a failed save throws to the caller. No proceeds without saving and Cancel stops the action.
    ''' Any other answer falls through and returns the function's default, False.
    ''' </summary>
    Private Function OKToProcessButtonClick() As Boolean
        If btnSave.Enabled = False Then
            Return True
        Else
            Dim Message As String = "Do you want to save your changes to the Bank Exception?"
            Select Case MsgBox(Message, vbOKCancel Or vbQuestion Or vbYesNoCancel, Me.Text)
                Case vbYes
                    SaveBankException()
                    Return True

                Case vbNo
                    Return True

                Case vbCancel
                    Return False

                Case Else

            End Select
        End If
    End Function

End Class
