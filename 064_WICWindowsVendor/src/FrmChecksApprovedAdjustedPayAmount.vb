' Lets a user enter, or view, a vendor's bundle of returned benefits, each row holding a benefit
' number, a printed FDTU date and original and adjusted pay amounts. On load the form does one of
' two things. It can fetch a saved bundle for the current occurrence and show it in a read-only
' DataGrid laid over the editable grid. Or it can seed the bundle with one blank check and bind an
' editable UltraGrid to a DataTable built from it. OK runs Verify, which gathers every input error
' into rules and throws them together, then rebuilds the bundle's checks from the grid rows, saves
' them through the vendor service, replaces the current occurrence with the returned event and
' opens the letter form. The grid event handlers keep the eight-digit benefit mask padded, reject
' non-date FDTU entries and switch the grid's add-new behaviour as cells are typed into or left.
Imports WIC.Windows.Common
Imports WIC.Windows.FoodInstruments.Forms
Imports WIC.Windows.FoodInstruments.Contracts
Imports WIC.Windows.FoodInstruments.Data
Imports WIC.Windows.FoodInstruments.BusinessObject
Imports WIC.Common
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess
Imports System.Windows.Forms
Imports Infragistics.Win.UltraWinGrid
Imports System.ComponentModel
Imports WIC.Windows.Vendor.Contracts
Imports WIC.ServiceAgents

''' <summary>
''' Grid columns are addressed both by header name and by index 0 to 3 (benefit number, printed
''' FDTU, original amount, adjusted amount), and Verify and the handlers depend on that column
''' order.
''' </summary>
Public Class frmChecksApprovedAdjustedPayAmount
#Region "Constants"
    ''' <summary>
    ''' Set as the window caption on load; HandleException calls and the save prompt are given
    ''' Me.Text, so this title also heads their messages.
    ''' </summary>
    Private Const FormTitle As String = "Approved Benefits Adjusted Pay Amount"
    ''' <summary>
    ''' Passed as the letter form's title after a save; the Print button passes an empty title
    ''' instead.
    ''' </summary>
    Private Const LetterWindowTitle As String = "Send Letter"
    Private Const EnterKey As String = "13"
    Private Const EscKey As String = "27"
    ''' <summary>
    ''' Trimmed from both ends of amount cell text; an amount cell whose text is then just "." is
    ''' treated as empty by the row-complete checks.
    ''' </summary>
    Private Const Dollar As String = "$"
    ''' <summary>
    ''' Input mask for both amount columns: each n is a digit position, giving up to nine whole
    ''' digits and two decimals around the literal separators.
    ''' </summary>
    Private Const CurrencyFormat As String = "$nnn,nnn,nnn.nn"
#End Region

#Region "Member Variables"
    ''' <summary>
    ''' Backing table for whichever grid is showing. SetControls replaces it with typed columns
    ''' named by their headers, and read-only mode replaces it with string columns named to match
    ''' the DataGrid table style.
    ''' </summary>
    Private mDataTable As DataTable = New DataTable("ChecksApprovedAdjusted")
    ''' <summary>
    ''' Bundle being viewed or built. It is filled from the service in view mode and seeded with one
    ''' blank check in add mode. OK rebuilds it from the grid rows before it is serialized, saved
    ''' and handed to the letter form.
    ''' </summary>
    Private mFoodCheckBundle As WIC.Vendor.ReturnedCheckBundle = New WIC.Vendor.ReturnedCheckBundle
    ''' <summary>
    ''' Holds the XML read from the service in view mode and, on OK, the XML produced by serializing
    ''' mFoodCheckBundle for the save call.
    ''' </summary>
    Private mFoodCheckBundleXml As String
    Private mFollowupActivity As WIC.Vendor.FollowupActivity = New WIC.Vendor.FollowupActivity
    Private RowIndex As Integer
    Private mUtil As WIC.Common.Utilities
    Private mTriggerKeyPress As Boolean = True
    Private Cnt As Integer = 0
    ''' <summary>
    ''' Set by AfterCellUpdate and never cleared in this form, so after any cell change Cancel asks
    ''' about saving instead of closing at once.
    ''' </summary>
    Private mDataGridUpdated As Boolean = False
#End Region

#Region "Constructors"
    ''' <summary>
    ''' Stores the vendor whose id OK writes into the bundle's VendorId and which is passed to the
    ''' letter form.
    ''' </summary>
    Public Sub New(ByVal vendorInfo As WIC.Vendor.VendorInfo)
        MyBase.New()
        InitializeComponent()
        mVendorInfo = vendorInfo
    End Sub
#End Region

#Region "Private Methods"
    ''' <summary>
    ''' Builds a fresh four-column table whose column names must match those the InitializeLayout
    ''' handler looks up. It wraps the table in a new DataSet, binds that to the editable grid and
    ''' only then fills it, so the rows AddData adds appear through the binding. Exceptions are
    ''' rethrown to the caller, which is the Load handler.
    ''' </summary>
    Public Sub SetControls()
        Try
            mDataTable = New DataTable("ChecksApprovedAdjusted")
            Dim ReturnedCheck As DataColumn
            ReturnedCheck = New DataColumn("Benefit Number", GetType(String))
            mDataTable.Columns.Add(ReturnedCheck)
            Dim PrintedFDTU As DataColumn
            PrintedFDTU = New DataColumn("Printed FDTU", GetType(DateTime))
            mDataTable.Columns.Add(PrintedFDTU)
            Dim OriginalPayAmount As DataColumn
            OriginalPayAmount = New DataColumn("Original Pay Amount", GetType(Decimal))
            mDataTable.Columns.Add(OriginalPayAmount)
            Dim AdjustedPayAmount As DataColumn
            AdjustedPayAmount = New DataColumn("Adjusted Pay Amount", GetType(Decimal))
            mDataTable.Columns.Add(AdjustedPayAmount)
            Dim dtst As New DataSet
            dtst.Tables.Add(mDataTable)
            Me.ugChecksApproved.DataSource = dtst
            AddData()

        Catch ex As Exception
            Throw ex
        End Try
    End Sub
    ''' <summary>
    ''' Adds one grid row per check in mFoodCheckBundle.Checks, resolving each positive
    ''' FoodIntrumentId back to its serial number through the food instrument service. A lookup that
    ''' returns empty XML or an instrument with id 0 throws and aborts the whole fill; for example,
    ''' id 42 gives "The FoodInstrumentId Number: 42 is invalid". Fields that are unset, or amounts
    ''' that are not positive, are left as DBNull so their cells show blank.
    ''' </summary>
    Private Sub AddData()
        Try
            For Each ReturnedCheck As WIC.Vendor.ReturnedCheck In Me.mFoodCheckBundle.Checks
                Dim dtr As DataRow = Me.mDataTable.NewRow
                Dim mFoodInstrument As New WIC.FoodInstruments.FoodInstrument
                Dim errorMsg As String = "The FoodInstrumentId Number: [FoodInstrumentId] is invalid"
                Dim rpt As New DRALENIA.BPDS.DataAccess.Translator
                Dim FoodInstrumentXml As String
                ' A check with no positive id, such as the blank check seeded in add mode, gets no
                ' lookup and leaves Benefit Number empty.
                If (ReturnedCheck.FoodIntrumentId > 0) Then
                    FoodInstrumentXml = WIC.ServiceAgents.ServiceInstance.FoodInstrumentServices.GetFoodInstrumentByID(CStr(ReturnedCheck.FoodIntrumentId))
                    If FoodInstrumentXml = "" Then
                        errorMsg = errorMsg.Replace("[FoodInstrumentId]", CStr(ReturnedCheck.FoodIntrumentId))
                        Throw New Exception(errorMsg)
                    End If
                    rpt.fromXML(FoodInstrumentXml, mFoodInstrument)
                    If mFoodInstrument Is Nothing OrElse mFoodInstrument.FoodinstrumentId = 0 Then
                        errorMsg = errorMsg.Replace("[FoodInstrumentId]", CStr(ReturnedCheck.FoodIntrumentId))
                        Throw New Exception(errorMsg)
                    End If
                    ' Pads to the eight digits of the Benefit Number mask, so serial "1234"
                    ' becomes "00001234"; a blank serial leaves the cell empty.
                    If mFoodInstrument.SerialNo.Trim.Length > 0 Then
                        dtr("Benefit Number") = mFoodInstrument.SerialNo.ToString.PadLeft(8, "0")
                    End If
                End If
                ' The date is formatted as MM/dd/yyyy text and stored into the DateTime column,
                ' which converts it back to a date.
                If ReturnedCheck.PrintedFDTU <> Date.MinValue Then
                    dtr("Printed FDTU") = FormatNULLDate(ReturnedCheck.PrintedFDTU.ToString("MM/dd/yyyy"))
                End If
                ' Only positive amounts are written; zero or negative leaves the cell blank rather
                ' than showing 0.
                If ReturnedCheck.OriginalPayAmount > 0 Then
                    dtr("Original Pay Amount") = ReturnedCheck.OriginalPayAmount
                End If
                If ReturnedCheck.AdjustedPayAmount > 0 Then
                    dtr("Adjusted Pay Amount") = ReturnedCheck.AdjustedPayAmount
                End If
                Me.mDataTable.Rows.Add(dtr)
                ' Marks each added row as unchanged, so the loaded rows do not count as pending
                ' edits in the table.
                Me.mDataTable.AcceptChanges()
            Next

        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Maps "01/01/0001", the MM/dd/yyyy text of Date.MinValue, to an empty string so unset dates
    ''' display blank; any other text is returned unchanged.
    ''' </summary>
    Private Function FormatNULLDate(ByVal dt As String) As String
        Try
            If dt = "01/01/0001" Then
                Return ""
            Else
                Return dt
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' Shows Print and Close in view-only mode and OK and Cancel otherwise; in the editable case it
    ''' also defaults Date Received to today. Load calls this before reading any data, so in
    ''' view-only mode the control is filled afterwards from the saved bundle.
    ''' </summary>
    Private Sub SetButtons()
        Try
            If IsViewOnly Then
                btnPrint.Visible = True
                btnClose.Visible = True
                btnOK.Visible = False
                btnCancel.Visible = False
            Else
                btnPrint.Visible = False
                btnClose.Visible = False
                btnOK.Visible = True
                btnCancel.Visible = True
                uccDateReceived.Value = Today
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Collects every validation error as a rule and, in Finally, throws them together as one
    ''' FormVerificationException, so the caller sees either no exception or all findings at once.
    ''' Any other exception raised during the checks is caught, turned into a rule with its message
    ''' and thrown the same way. The local checks (date received, blank or zero benefit numbers,
    ''' non-date FDTU) run first. The service lookups that resolve serials, compare FDTU dates and
    ''' detect duplicates run only when those local checks added no rule.
    ''' </summary>
    Private Sub Verify()
        Dim myRules As New DRALENIA.BPDS.Rules
        Try
            myRules.Clear()
            ClearHalo()
            Dim resourceMgr As New ResourceManager
            ' An empty date control is a required-field error, and a date after today is rejected
            ' with a different message; each message has {Control Label} replaced by the label's
            ' text.
            If uccDateReceived.Value Is DBNull.Value Then
                myRules.Add(Rule.LevelTypeEnum.Error, resourceMgr.GetString(10032).Replace("{Control Label}", lblDateReceived.Text), "", "DateReceived")
            ElseIf uccDateReceived.Value > Today Then
                myRules.Add(Rule.LevelTypeEnum.Error, resourceMgr.GetString(10516).Replace("{Control Label}", lblDateReceived.Text), "", "DateReceived")
            End If
            ' When rows exist, the active cell's pending text is normalised before the scans below
            ' read cell text: the serial is zero-padded and a non-date FDTU edit is cancelled.
            If ugChecksApproved.Rows.Count = 0 Then
                myRules.Add(Rule.LevelTypeEnum.Error, resourceMgr.GetString(10405), "", "ApprovedChecks")
            ElseIf Not ugChecksApproved.ActiveCell Is Nothing Then
                Select Case ugChecksApproved.ActiveCell.Column.Index
                    Case 0
                        ' The mask prompt "_" is trimmed first, so "123_____" becomes "123" and
                        ' then "00000123"; empty text or a full eight digits is left alone.
                        If ugChecksApproved.ActiveCell.Text.Trim("_").Length > 0 And ugChecksApproved.ActiveCell.Text.Trim("_").Length < 8 Then
                            ugChecksApproved.ActiveCell.Value = ugChecksApproved.ActiveCell.Text.Trim("_").PadLeft(8, "0")
                        End If
                End Select
                Select Case ugChecksApproved.ActiveCell.Column.Index
                    Case 1
                        ' Resets add-new to Yes, which the KeyPress handler may have switched to
                        ' FixedAddRowOnTop.
                        ugChecksApproved.DisplayLayout.Override.AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.Yes
                        If Not IsDate(ugChecksApproved.ActiveCell.Text) Then
                            ugChecksApproved.ActiveCell.CancelUpdate()
                        End If
                End Select
            End If

            Dim blankSerialnoFlag As Boolean = False

            Dim blankFoodIncomePamount As Boolean
            Dim iCntr As Integer = 0

            For iCntr = 0 To ugChecksApproved.Rows.Count - 1
                If ugChecksApproved.Rows(iCntr).Cells(0).Text.Trim("_").Equals(String.Empty) Then
                    blankSerialnoFlag = True
                End If
                If blankSerialnoFlag = True And ugChecksApproved.Rows(iCntr).Cells(1).Text.Replace("/", "_").Trim("_") = String.Empty And ugChecksApproved.Rows(iCntr).Cells(2).Text <> String.Empty And ugChecksApproved.Rows(iCntr).Cells(3).Text <> String.Empty Then
                    blankFoodIncomePamount = True
                    Exit For
                End If

            Next
            ' A row counts as having data if any of its four cells is non-empty. The FDTU text has
            ' "/" turned into "_" before trimming, so an untouched date mask such as "__/__/____"
            ' counts as empty. If no row has data, the same error as for an empty grid is raised.
            Dim atleastoneRowDataFlag As Boolean = False
            If ugChecksApproved.Rows.Count > 0 Then
                For iCntr = 0 To ugChecksApproved.Rows.Count - 1
                    ' check only SerialNo, printed FDTU, OriginalPay, AdjustedPay cell
                    If ugChecksApproved.Rows(iCntr).Cells(0).Text.Trim("_") <> String.Empty Or ugChecksApproved.Rows(iCntr).Cells(1).Text.Replace("/", "_").Trim("_") <> String.Empty Or ugChecksApproved.Rows(iCntr).Cells(2).Text <> String.Empty Or ugChecksApproved.Rows(iCntr).Cells(3).Text <> String.Empty Then
                        atleastoneRowDataFlag = True
                        Exit For
                    End If
                Next
            End If

            If atleastoneRowDataFlag = False Then
                myRules.Add(Rule.LevelTypeEnum.Error, resourceMgr.GetString(10405), "", "ApprovedChecks")
            Else
                ' Adds one rule per offending row without stopping, so every blank or zero benefit
                ' number and every non-date FDTU is reported.
                For iCntr = 0 To ugChecksApproved.Rows.Count - 1
                    ' Blank, "0" and "00000000" are all rejected. A zero value is rewritten to "0"
                    ' in the cell, while a blank one stays blank.
                    If ugChecksApproved.Rows(iCntr).Cells(0).Text.Trim("_") = String.Empty Or ugChecksApproved.Rows(iCntr).Cells(0).Text.Trim("_").Equals("0") Or ugChecksApproved.Rows(iCntr).Cells(0).Text.Trim("_").Equals("00000000") Then
                        If ugChecksApproved.Rows(iCntr).Cells(0).Text.Trim("_").Length > 0 Then
                            ugChecksApproved.Rows(iCntr).Cells(0).Value = "0"
                        End If
                        myRules.Add(Rule.LevelTypeEnum.Error, resourceMgr.GetString(10024).Replace("{Control Label}", "Benefit Number"), "", "ApprovedChecks")
                    End If

                    If Not IsDate(ugChecksApproved.Rows(iCntr).Cells(1).Text) Or ugChecksApproved.Rows(iCntr).Cells(1).Text Is Nothing Then
                        myRules.Add(Rule.LevelTypeEnum.Error, resourceMgr.GetString(10032).Replace("{Control Label}", "Printed FDTU"), "", "ApprovedChecks")
                    End If
                Next

                ' Resolves each row's serial to a food instrument, then loads that instrument's
                ' set and requires its PrintedFDTU to equal the date typed in the row. Unlike the
                ' checks above, this loop stops at the first failure. Each row that passes becomes
                ' a ReturnedCheck in foodInstrumentList, which the duplicate check below searches.
                If myRules.Count.Equals(0) Then
                    Dim foodInstrumentList As New WIC.Vendor.ReturnedChecks
                    For iCntr = 0 To ugChecksApproved.Rows.Count - 1
                        Dim ReturnedCheck As WIC.Vendor.ReturnedCheck = New WIC.Vendor.ReturnedCheck
                        Dim rpt As New DRALENIA.BPDS.DataAccess.Translator
                        Dim errorMsg As String = "The Benefit Number is invalid."
                        Dim FoodinstrumentXml As String
                        Dim mFoodInstrument As New WIC.FoodInstruments.FoodInstrument
                        Dim SerialNo As String = ugChecksApproved.Rows(iCntr).Cells(0).Text
                        FoodinstrumentXml = WIC.ServiceAgents.ServiceInstance.FoodInstrumentServices.GetFoodInstrument(SerialNo)
                        If FoodinstrumentXml = "" Then
                            errorMsg = errorMsg.Replace("[SerialNo]", SerialNo)
                            myRules.Add(Rule.LevelTypeEnum.Error, errorMsg, "", "ApprovedChecks")
                            Exit For
                        End If
                        rpt.fromXML(FoodinstrumentXml, mFoodInstrument)
                        If mFoodInstrument Is Nothing OrElse mFoodInstrument.FoodinstrumentId = 0 Then
                            errorMsg = errorMsg.Replace("[SerialNo]", SerialNo)
                            myRules.Add(Rule.LevelTypeEnum.Error, errorMsg, "", "ApprovedChecks")
                            Exit For
                        End If
                        Dim mFoodInstrumentSet As New WIC.FoodInstruments.FoodInstrumentSet

                        'Verify data of previously take benfit(Food Instrument) to be taken back with the 'Printed FDTU' column
                        Dim PrintedFDTU As DateTime = CType(ugChecksApproved.Rows(iCntr).Cells(1).Text, DateTime)
                        ' The set is read by the instrument's FoodinstrumentSetId; if no set is
                        ' returned, the same mismatch message is reported.
                        FoodinstrumentXml = WIC.ServiceAgents.ServiceInstance.VendorServices.GetFoodInstrumentSet(mFoodInstrument.FoodinstrumentSetId)
                        If FoodinstrumentXml = "" Then
                            myRules.Add(Rule.LevelTypeEnum.Error, "The Printed FDTU does not match the date on the benefit.", "", "ApprovedChecks")
                            Exit For
                        End If
                        rpt.fromXML(FoodinstrumentXml, mFoodInstrumentSet)
                        ' Whole DateTime values are compared, so the typed date must equal the
                        ' set's date including its time part.
                        If PrintedFDTU <> mFoodInstrumentSet.PrintedFDTU Then
                            myRules.Add(Rule.LevelTypeEnum.Error, "The Printed FDTU does not match the date on the benefit.", "", "ApprovedChecks")
                            Exit For
                        End If
                        ReturnedCheck.FoodIntrumentId = mFoodInstrument.FoodinstrumentId
                        If IsDate(ugChecksApproved.Rows(iCntr).Cells(1).Text) Then
                            ReturnedCheck.PrintedFDTU = CType(ugChecksApproved.Rows(iCntr).Cells(1).Text, DateTime)
                        End If

                        foodInstrumentList.Add(ReturnedCheck)
                        ReturnedCheck = Nothing
                    Next

                    ' Runs only when every row passed the lookups above. Each non-blank row is
                    ' resolved again, and foodInstrumentList is searched for checks with the same
                    ' FoodIntrumentId. Two rows that resolve to the same instrument id both sit in
                    ' the list, so the search made for the first of them returns 2 and raises the
                    ' duplicate error.
                    If myRules.Count.Equals(0) Then
                        For iCntr = 0 To ugChecksApproved.Rows.Count - 1
                            If Not ugChecksApproved.Rows(iCntr).Cells(0).Text = String.Empty Then
                                'Check for duplicate benefits
                                Dim mObjectFilters As New Filters

                                Dim ReturnedChecks As New WIC.Vendor.ReturnedChecks

                                Dim rpt As New DRALENIA.BPDS.DataAccess.Translator
                                Dim errorMsg As String = "The Benefit Number is invalid."
                                Dim FoodinstrumentXml As String
                                Dim mFoodInstrument As New WIC.FoodInstruments.FoodInstrument
                                Dim SerialNo As String = ugChecksApproved.Rows(iCntr).Cells(0).Text
                                FoodinstrumentXml = WIC.ServiceAgents.ServiceInstance.FoodInstrumentServices.GetFoodInstrument(SerialNo)
                                If FoodinstrumentXml = "" Then
                                    errorMsg = errorMsg.Replace("[SerialNo]", SerialNo)
                                    myRules.Add(Rule.LevelTypeEnum.Error, errorMsg, "", "ApprovedChecks")
                                    Exit For
                                End If
                                rpt.fromXML(FoodinstrumentXml, mFoodInstrument)
                                If mFoodInstrument Is Nothing OrElse mFoodInstrument.FoodinstrumentId = 0 Then
                                    errorMsg = errorMsg.Replace("[SerialNo]", SerialNo)
                                    myRules.Add(Rule.LevelTypeEnum.Error, errorMsg, "", "ApprovedChecks")
                                    Exit For
                                End If
                                mObjectFilters.Add(New Filter("FoodIntrumentId", OperatorType.Equal, mFoodInstrument.FoodinstrumentId), ComparerType.And)
                                ' Search returns the checks that match the filter: one entry for
                                ' each row that resolved to this id.
                                ReturnedChecks = CType(foodInstrumentList.Search(mObjectFilters), WIC.Vendor.ReturnedChecks)
                                If ReturnedChecks.Count > 1 Then
                                    myRules.Add(Rule.LevelTypeEnum.Error, resourceMgr.GetString(10407), "", "ApprovedChecks")
                                    Exit For
                                End If
                                mObjectFilters = Nothing
                                ReturnedChecks = Nothing
                            End If
                        Next
                        foodInstrumentList = Nothing
                    End If

                End If

            End If
        Catch ex As Exception
            ' Turns any unexpected failure, such as a service error, into a rule so that it
            ' reaches the caller inside the FormVerificationException thrown below.
            myRules.Add(Rule.LevelTypeEnum.Error, ex.Message, "", "")
        Finally
            'If there are errors, throw the exception
            If myRules.Count > 0 Then
                Throw New FormVerificationException(myRules)
            End If
        End Try
    End Sub
    ''' <summary>
    ''' Resolves a serial number to its food instrument id as a string, using the same empty-XML and
    ''' zero-id checks as Verify and btnOK_Click. On failure the exception is shown through
    ''' HandleException and the function returns the String.Empty it was initialised with, so an
    ''' empty result means the serial was not found.
    ''' </summary>
    Private Function GetFoodInstrumentBySerialNo(ByVal SerialNo As String) As String
        GetFoodInstrumentBySerialNo = String.Empty
        Dim rpt As New DRALENIA.BPDS.DataAccess.Translator
        Dim errorMsg As String = "The Benefit Number is invalid."
        Dim FoodinstrumentXml As String
        Dim mFoodInstrument As New WIC.FoodInstruments.FoodInstrument
        Try
            FoodinstrumentXml = WIC.ServiceAgents.ServiceInstance.FoodInstrumentServices.GetFoodInstrument(SerialNo)
            If FoodinstrumentXml = "" Then
                errorMsg = errorMsg.Replace("[SerialNo]", SerialNo)
                Throw New Exception(errorMsg)
            End If
            rpt.fromXML(FoodinstrumentXml, mFoodInstrument)
            If mFoodInstrument Is Nothing OrElse mFoodInstrument.FoodinstrumentId = 0 Then
                errorMsg = errorMsg.Replace("[SerialNo]", SerialNo)
                Throw New Exception(errorMsg)
            End If

            Return CStr(mFoodInstrument.FoodinstrumentId)
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Function
    ''' <summary>
    ''' Shows a view-only bundle in the plain DataGrid: the UltraGrid is hidden and the DataGrid is
    ''' placed over its location and width. The table style's MappingName and the new table's
    ''' TableName are both the ReturnedChecks type name, which is how the DataGrid matches the
    ''' style, with its captions, widths and read-only columns, to the table. Nothing is built when
    ''' the bundle has no checks.
    ''' </summary>
    Private Sub ApprovedChecksGridInReadonlyMode()
        Dim ts As New DataGridTableStyle
        Try
            ugChecksApproved.Visible = False
            Me.grpApprovedChecks.Height = Me.ugChecksApproved.Height
            ts.AllowSorting = False
            ts.MappingName = GetType(WIC.Vendor.ReturnedChecks).Name
            ts.ReadOnly = True
            ts.RowHeadersVisible = False
            GuiUtils.AddColumnToTableStyle(ts, "SerialNumber", "Benefit Number", 100, "", HorizontalAlignment.Center, False)
            GuiUtils.AddColumnToTableStyle(ts, "PrintedFDTU", "Printed FDTU", 100, "MM/dd/yyyy", HorizontalAlignment.Center, False)
            GuiUtils.AddColumnToTableStyle(ts, "OriginalPayAmount", "Original Pay Amount", 145, "", HorizontalAlignment.Center, False)
            GuiUtils.AddColumnToTableStyle(ts, "AdjustedPayAmount", "Adjusted Pay Amount", 145, "", HorizontalAlignment.Center, False)
            If Me.mFoodCheckBundle.Checks.Count > 0 Then
                mDataTable = New DataTable
                mDataTable.TableName = GetType(WIC.Vendor.ReturnedChecks).Name
                ' All columns are strings because the values are stored already formatted: the
                ' padded serial, the MM/dd/yyyy date or blank, and currency text.
                mDataTable.Columns.Add(New DataColumn("SerialNumber", System.Type.GetType("System.String")))
                mDataTable.Columns.Add(New DataColumn("PrintedFDTU", System.Type.GetType("System.String")))
                mDataTable.Columns.Add(New DataColumn("OriginalPayAmount", System.Type.GetType("System.String")))
                mDataTable.Columns.Add(New DataColumn("AdjustedPayAmount", System.Type.GetType("System.String")))
                If Not mFoodCheckBundle.Checks Is Nothing Then
                    For Each ReturnedCheck As WIC.Vendor.ReturnedCheck In Me.mFoodCheckBundle.Checks
                        Dim dtr As DataRow = Me.mDataTable.NewRow
                        With ReturnedCheck
                            Dim FoodIntrument As New WIC.FoodInstruments.FoodInstrument
                            Dim errorMsg As String = "The FoodInstrumentId Number: [FoodInstrumentId] is invalid"
                            Dim rpt As New DRALENIA.BPDS.DataAccess.Translator
                            Dim FoodInstrumentXml As String
                            If ReturnedCheck.FoodIntrumentId > 0 Then
                                FoodInstrumentXml = WIC.ServiceAgents.ServiceInstance.FoodInstrumentServices.GetFoodInstrumentByID(CStr(ReturnedCheck.FoodIntrumentId))
                                If FoodInstrumentXml = "" Then
                                    errorMsg = errorMsg.Replace("[FoodInstrumentId]", CStr(ReturnedCheck.FoodIntrumentId))
                                    Throw New Exception(errorMsg)
                                End If
                                rpt.fromXML(FoodInstrumentXml, FoodIntrument)
                                If FoodIntrument Is Nothing OrElse FoodIntrument.FoodinstrumentId = 0 Then
                                    errorMsg = errorMsg.Replace("[FoodInstrumentId]", CStr(ReturnedCheck.FoodIntrumentId))
                                    Throw New Exception(errorMsg)
                                End If
                                If FoodIntrument.SerialNo.Trim.Length > 0 Then
                                    dtr(0) = FoodIntrument.SerialNo.ToString.PadLeft(8, "0")
                                End If
                            End If
                            dtr(1) = FormatNULLDate(.PrintedFDTU.ToString("MM/dd/yyyy"))
                            ' Unlike AddData, amounts are always written, zero included, through
                            ' Visual Basic's FormatCurrency in the current culture; under US
                            ' English, 1234.5 shows as $1,234.50.
                            dtr(2) = FormatCurrency(.OriginalPayAmount.ToString)
                            dtr(3) = FormatCurrency(.AdjustedPayAmount.ToString)
                        End With
                        Me.mDataTable.Rows.Add(dtr)
                    Next
                End If
                ' Stops the DataGrid from offering a blank new row.
                Me.mDataTable.DefaultView.AllowNew = False
                With dgChecksApproved
                    dgChecksApproved.Refresh()
                    .ColumnHeadersVisible = True
                    .RowHeadersVisible = False
                    .AllowNavigation = False
                    .AllowSorting = False
                    .Visible = True
                    .Width = ugChecksApproved.Width

                    .Height = ugChecksApproved.Height - 20
                    .Location = ugChecksApproved.Location
                    .ReadOnly = True

                    ' A new BindingContext gives this grid its own currency manager for the table.
                    .BindingContext = New BindingContext
                    .TableStyles.Add(ts)
                    .DataSource = Me.mDataTable
                End With
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

#End Region

#Region "Event Procedures"
    ''' <summary>
    ''' Sets up help and the caption, then loads by mode. View-only fetches the saved bundle for the
    ''' current occurrence and shows it in the read-only DataGrid. Add seeds the bundle with one
    ''' blank check so that SetControls yields one empty editable row. The two mode checks are
    ''' independent, and when neither flag is set, neither grid is filled here. Errors are shown
    ''' through HandleException, and the cursor is always restored.
    ''' </summary>
    Private Sub frmChecksApproved_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Cursor = Cursors.WaitCursor
        Dim resourceMgr As New ResourceManager

        HelpProvider1.HelpNamespace = System.AppDomain.CurrentDomain.BaseDirectory & WIC.Common.HelpIntegration.GetHelpPath(WIC.Common.HelpIntegration.MainExecutableEnum.WIC, WIC.Common.HelpIntegration.MainExecutableModeEnum.Vendor)
        HelpProvider1.SetHelpNavigator(Me, HelpNavigator.TopicId)
        HelpProvider1.SetHelpKeyword(Me, "21500")

        Dim rpt As New DRALENIA.BPDS.DataAccess.Translator
        Try
            Icon = resourceMgr.GetIcon(4069)
            Me.Text = FormTitle
            SetButtons()
            If IsViewOnly Then
                ' The received date is copied only when deserialization left a bundle object.
                mFoodCheckBundleXml = WIC.ServiceAgents.ServiceInstance.VendorServices.GetFoodCheckBundle(Me.mOccurence.OccurenceID)
                rpt.fromXML(mFoodCheckBundleXml, mFoodCheckBundle)
                If Not mFoodCheckBundle Is Nothing Then
                    uccDateReceived.Value = Me.mFoodCheckBundle.ReceivedDate
                End If
                uccDateReceived.Enabled = False

                ApprovedChecksGridInReadonlyMode()
                ugChecksApproved.Enabled = False
                dgChecksApproved.Enabled = True
            End If
            If IsAdd Then
                ' One blank ReturnedCheck gives the bound grid a single empty row to type into;
                ' btnOK_Click drops it later when it rebuilds the list.
                mFoodCheckBundle.Checks = New WIC.Vendor.ReturnedChecks
                Dim ReturnedCheck As WIC.Vendor.ReturnedCheck
                ReturnedCheck = New WIC.Vendor.ReturnedCheck
                mFoodCheckBundle.Checks.Add(ReturnedCheck)
                SetControls()
                dgChecksApproved.Enabled = False
                ugChecksApproved.Enabled = True
            End If
            ' Escape is mapped to Close only when Close is visible and enabled, which SetButtons
            ' arranges only in view-only mode.
            If Me.btnClose.Enabled And Me.btnClose.Visible Then
                Me.CancelButton = btnClose
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub
    ''' <summary>
    ''' Saves the bundle. Verify runs first and throws on any error, in which case nothing below
    ''' runs and HandleException shows the rules. Each grid row is then resolved again from its
    ''' serial to a food instrument id and copied into a new ReturnedCheck; a failed lookup throws
    ''' and stops the save. After saving, the returned event replaces mOccurence, so the letter form
    ''' opened next is tied to the saved event.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Cursor = Cursors.WaitCursor
        Try
            Dim rpt As New DRALENIA.BPDS.DataAccess.Translator
            Verify()
            mFoodCheckBundle.ReceivedDate = uccDateReceived.Value
            ' mVendorInfo is the vendor object stored by the constructor.
            mFoodCheckBundle.VendorId = mVendorInfo.Vendor.VendorId

            Dim i As Integer
            Dim ReturnedCheck As WIC.Vendor.ReturnedCheck
            Dim errorMsg As String
            Dim FoodInstrument As WIC.FoodInstruments.FoodInstrument
            Dim FoodinstrumentXml As String
            Dim serialNo As String

            For i = 0 To Me.ugChecksApproved.Rows.Count - 1
                ReturnedCheck = New WIC.Vendor.ReturnedCheck
                errorMsg = "The Benefit Number is invalid."
                FoodInstrument = New WIC.FoodInstruments.FoodInstrument
                serialNo = Me.ugChecksApproved.Rows(i).Cells(0).Text
                FoodinstrumentXml = WIC.ServiceAgents.ServiceInstance.FoodInstrumentServices.GetFoodInstrument(serialNo)
                If FoodinstrumentXml = "" Then
                    errorMsg = errorMsg.Replace("[SerialNo]", serialNo)
                    Throw New Exception(errorMsg)
                End If
                rpt.fromXML(FoodinstrumentXml, FoodInstrument)
                If FoodInstrument Is Nothing OrElse FoodInstrument.FoodinstrumentId = 0 Then
                    errorMsg = errorMsg.Replace("[SerialNo]", serialNo)
                    Throw New Exception(errorMsg)
                End If
                ReturnedCheck.FoodIntrumentId = FoodInstrument.FoodinstrumentId

                ' Blank FDTU text leaves the check's date at whatever the new object holds; any
                ' other text is converted implicitly to a date.
                If Me.ugChecksApproved.Rows(i).Cells(1).Text <> String.Empty Then
                    ReturnedCheck.PrintedFDTU = Me.ugChecksApproved.Rows(i).Cells(1).Text
                End If
                ' Amount text that IsNumeric rejects, such as an empty cell, is stored as 0; any
                ' other text is converted implicitly to the amount.
                If Not (IsNumeric(Me.ugChecksApproved.Rows(i).Cells(2).Text.Trim)) Then
                    ReturnedCheck.OriginalPayAmount = 0
                Else
                    ReturnedCheck.OriginalPayAmount = Me.ugChecksApproved.Rows(i).Cells(2).Text
                End If
                If Not (IsNumeric(Me.ugChecksApproved.Rows(i).Cells(3).Text.Trim)) Then
                    ReturnedCheck.AdjustedPayAmount = 0
                Else
                    ReturnedCheck.AdjustedPayAmount = Me.ugChecksApproved.Rows(i).Cells(3).Text
                End If

                ' Load seeds Checks with one blank check whose FoodIntrumentId is 0. The first
                ' grid row starts a new list, dropping that placeholder and any checks from an
                ' earlier attempt, and every later row is added after it.
                If i = 0 Then
                    Me.mFoodCheckBundle.Checks = New WIC.Vendor.ReturnedChecks
                End If
                Me.mFoodCheckBundle.Checks.Add(ReturnedCheck)

                ReturnedCheck = Nothing
            Next

            Dim [Event] As New WIC.Vendor.VendorEvent
            ' The serialized bundle goes into mFoodCheckBundleXml, which SaveFoodCheckBundle
            ' receives together with the occurrence's type, description and start date.
            rpt.toXML(mFoodCheckBundle, mFoodCheckBundleXml)
            Dim vendorEventXML As String = WIC.ServiceAgents.ServiceInstance.VendorServices.SaveFoodCheckBundle(mFoodCheckBundleXml, CStr(mOccurence.Type), mOccurence.Description, mOccurence.StartDate)
            rpt.fromXML(vendorEventXML, [Event])
            mOccurence = [Event]
            Dim Letter As frmSendLetters
            Letter = New frmSendLetters(Me.mOccurence, mVendorInfo, WIC.Vendor.VendorLetterTypeEnum.ReturningChecks, LetterWindowTitle, mFoodCheckBundle)
            Letter.ShowDialog()
            Letter.Dispose()
            ' Setting DialogResult closes the form when it was opened with ShowDialog.
            DialogResult = DialogResult.OK

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Opens the letter form for the current occurrence and bundle with an empty title, in View
    ''' mode when this form is view-only. After the letter form closes, it sets DialogResult to OK.
    ''' </summary>
    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        Dim Letter As frmSendLetters
        Letter = New frmSendLetters(Me.mOccurence, mVendorInfo, WIC.Vendor.VendorLetterTypeEnum.ReturningChecks, "", mFoodCheckBundle)
        If Me.IsViewOnly = True Then
            Letter.Mode = Common.FormModeTypeEnum.View
        End If
        Letter.ShowDialog()
        Letter.Dispose()
        DialogResult = DialogResult.OK
    End Sub

    ''' <summary>
    ''' Configures the editable grid's columns by header name, so these names must match those
    ''' created in SetControls. Benefit Number takes exactly eight digit positions and keeps Raw
    ''' data, so the stored value excludes prompt characters while the display includes them; that
    ''' is why other code trims "_" from cell text. Printed FDTU is edited through the
    ''' uccPrintedFDTU control.
    ''' </summary>
    Private Sub ugChecksApproved_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles ugChecksApproved.InitializeLayout
        Me.Cursor = Cursors.WaitCursor
        Try

            With e
                .Layout.AutoFitStyle = AutoFitStyle.ExtendLastColumn

                'Serial No.
                With .Layout.Bands(0).Columns("Benefit Number")
                    .MaskInput = "nnnnnnnn"
                    .MaskDataMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw
                    .MaskClipMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeBoth
                    .MaskDisplayMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeBoth
                    .CellAppearance.TextHAlign = Infragistics.Win.HAlign.Center
                End With

                'Printed FDTU
                With .Layout.Bands(0).Columns("Printed FDTU")
                    .MaskDataMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeBoth
                    .MaskClipMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeBoth
                    .MaskDisplayMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeBoth
                    .CellAppearance.TextHAlign = Infragistics.Win.HAlign.Center
                    .EditorControl = Me.uccPrintedFDTU
                End With

                'Original Pay Amount
                With .Layout.Bands(0).Columns("Original Pay Amount")
                    .MaskInput = CurrencyFormat
                    .MaskDataMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw
                    .MaskClipMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeBoth
                    .MaskDisplayMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeBoth
                    .CellAppearance.TextHAlign = Infragistics.Win.HAlign.Center
                    ' An empty prompt character keeps unfilled amount positions from showing "_".
                    .PromptChar = Char.MinValue
                End With

                'Adjusted Pay Amount
                With .Layout.Bands(0).Columns("Adjusted Pay Amount")
                    .MaskInput = CurrencyFormat
                    .MaskDataMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw
                    .MaskClipMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeBoth
                    .MaskDisplayMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeBoth
                    .CellAppearance.TextHAlign = Infragistics.Win.HAlign.Center
                    .PromptChar = Char.MinValue
                End With

                .Layout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ExtendLastColumn
                .Layout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
                .Layout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToLastItem

                ' Template, active and selected rows all use the same white-on-black colours, so
                ' no row looks highlighted.
                .Layout.Override.TemplateAddRowAppearance.BackColor = Drawing.Color.White
                .Layout.Override.TemplateAddRowAppearance.ForeColor = Drawing.Color.Black
                .Layout.Override.ActiveRowAppearance.BackColor = Drawing.Color.White
                .Layout.Override.ActiveRowAppearance.ForeColor = Drawing.Color.Black
                .Layout.Override.SelectedRowAppearance.BackColor = Drawing.Color.White
                .Layout.Override.SelectedRowAppearance.ForeColor = Drawing.Color.Black
                .Layout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.False

            End With
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Enter runs the same path as OK, and Escape the same path as Close.
    ''' </summary>
    Private Sub frmChecksApprovedAdjustedPayAmount_Keydown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Select Case e.KeyData
            Case Keys.Enter
                btnOK_Click(sender, e)
            Case Keys.Escape
                btnClose_Click(sender, e)
        End Select
    End Sub

    ''' <summary>
    ''' When a cell is left, a Benefit Number of one to seven digits is zero-padded to eight, so
    ''' "56" becomes "00000056", and an all-prompt value is stored as an empty string. Leaving any
    ''' column but the last, outside the add-row, resets add-new to Yes.
    ''' </summary>
    Private Sub ugChecksApproved_BeforeCellDeactivate(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ugChecksApproved.BeforeCellDeactivate
        Try
            If Not ugChecksApproved.ActiveCell Is Nothing Then
                If ugChecksApproved.ActiveCell.Column.Index.Equals(0) Then
                    If ugChecksApproved.ActiveCell.Text.Trim("_").Length > 0 And ugChecksApproved.ActiveCell.Text.Trim("_").Length < 8 Then
                        ugChecksApproved.ActiveCell.Value = ugChecksApproved.ActiveCell.Text.Trim("_").PadLeft(8, "0")
                    End If
                    If ugChecksApproved.ActiveCell.Text.Trim("_").Length.Equals(0) Then
                        ugChecksApproved.ActiveCell.Value = ""
                    End If
                End If
                If Not ugChecksApproved.ActiveCell.Column.Index.Equals(3) Then
                    If Not ugChecksApproved.ActiveRow.IsAddRow Then
                        ugChecksApproved.DisplayLayout.Override.AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.Yes
                    End If
                    If ugChecksApproved.ActiveCell.Column.Index.Equals(2) Then
                        mTriggerKeyPress = False
                    End If
                End If
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
        End Try
    End Sub

    ''' <summary>
    ''' Typing outside the last column keeps add-new set to Yes. Typing in Adjusted Pay Amount
    ''' switches add-new to FixedAddRowOnTop if any of the grid's key mappings uses Tab. This
    ''' applies only when the row's serial, FDTU and both amounts are filled and the active cell has
    ''' text.
    ''' </summary>
    Private Sub ugChecksApproved_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ugChecksApproved.KeyPress
        Dim ActiveRowsKey As GridKeyActionMapping
        Try
            If Not ugChecksApproved.ActiveCell Is Nothing Then
                If Not ugChecksApproved.ActiveCell.Column.Index.Equals(3) Then
                    ugChecksApproved.DisplayLayout.Override.AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.Yes
                    Cnt += 1
                Else
                    'Check if last row is filled in
                    If ugChecksApproved.ActiveCell.Column.Index.Equals(3) And ugChecksApproved.ActiveRow.Cells(0).Text.Trim("_") <> String.Empty And ugChecksApproved.ActiveRow.Cells(1).Text.Replace("/", "_").Trim("_") <> String.Empty And ugChecksApproved.ActiveRow.Cells(2).Text.Trim(Dollar) <> "." And ugChecksApproved.ActiveRow.Cells(3).Text.Trim(Dollar) <> "." Then
                        If Not ugChecksApproved.ActiveCell.Text.Trim = String.Empty Then

                            For Each ActiveRowsKey In ugChecksApproved.KeyActionMappings
                                If ActiveRowsKey.KeyCode = Keys.Tab Then
                                    ugChecksApproved.DisplayLayout.Override.AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.FixedAddRowOnTop
                                End If
                            Next
                        End If
                    End If
                End If
                mTriggerKeyPress = True
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' Before any grid action, such as moving out of the cell, a Printed FDTU cell whose text is
    ''' not a date has its edit cancelled so that the previous value returns. Add-new is reset to
    ''' Yes in that case and whenever the active column is not the last.
    ''' </summary>
    Private Sub ugChecksApproved_BeforePerformAction(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.BeforeUltraGridPerformActionEventArgs) Handles ugChecksApproved.BeforePerformAction
        Try
            If Not ugChecksApproved.ActiveCell Is Nothing Then

                'If this is the Printed FDTU Column
                If ugChecksApproved.ActiveCell.Column.Index.Equals(1) Then
                    'If the cell is not a date then cancel the cell update
                    If Not IsDate(ugChecksApproved.ActiveCell.Text) Then
                        ugChecksApproved.DisplayLayout.Override.AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.Yes
                        ugChecksApproved.ActiveCell.CancelUpdate()
                    End If
                End If
                If Not ugChecksApproved.ActiveCell.Column.Index.Equals(3) Then
                    ugChecksApproved.DisplayLayout.Override.AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.Yes
                End If
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' Makes every key press start editing the active cell and turns the four arrow keys into
    ''' cell-to-cell moves. Each arrow is marked handled, leaves edit mode, moves to the
    ''' neighbouring cell and activates it. With no active cell, the first cell of the active row is
    ''' activated first. For Right in columns 0 to 2, the current cell is activated again before
    ''' edit mode starts, and NextCell then moves on.
    ''' </summary>
    Private Sub ugChecksApproved_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ugChecksApproved.KeyDown
        Try
            If ugChecksApproved.ActiveCell Is Nothing Then
                ugChecksApproved.ActiveCell = ugChecksApproved.ActiveRow.Cells(0)
            ElseIf (ugChecksApproved.ActiveCell.Column.Index.Equals(0)) And (e.KeyCode = Keys.Right) Then
                ugChecksApproved.ActiveCell = ugChecksApproved.ActiveRow.Cells(0)
            ElseIf (ugChecksApproved.ActiveCell.Column.Index.Equals(1)) And (e.KeyCode = Keys.Right) Then
                ugChecksApproved.ActiveCell = ugChecksApproved.ActiveRow.Cells(1)
            ElseIf (ugChecksApproved.ActiveCell.Column.Index.Equals(2)) And (e.KeyCode = Keys.Right) Then
                ugChecksApproved.ActiveCell = ugChecksApproved.ActiveRow.Cells(2)
            End If
            ugChecksApproved.PerformAction(UltraGridAction.EnterEditMode)
            If e.KeyCode = Keys.Down Then
                e.Handled = True
                ugChecksApproved.PerformAction(UltraGridAction.ExitEditMode, False, False)
                ugChecksApproved.PerformAction(UltraGridAction.BelowCell, False, False)
                ugChecksApproved.PerformAction(UltraGridAction.ActivateCell, False, False)
            ElseIf e.KeyCode = Keys.Up Then
                e.Handled = True
                ugChecksApproved.PerformAction(UltraGridAction.ExitEditMode, False, False)
                ugChecksApproved.PerformAction(UltraGridAction.AboveCell, False, False)
                ugChecksApproved.PerformAction(UltraGridAction.ActivateCell, False, False)
            ElseIf e.KeyCode = Keys.Right Then
                e.Handled = True
                ugChecksApproved.PerformAction(UltraGridAction.ExitEditMode, False, False)
                ugChecksApproved.PerformAction(UltraGridAction.NextCell, False, False)
                ugChecksApproved.PerformAction(UltraGridAction.ActivateCell, False, False)
            ElseIf e.KeyCode = Keys.Left Then
                e.Handled = True
                ugChecksApproved.PerformAction(UltraGridAction.ExitEditMode, False, False)
                ugChecksApproved.PerformAction(UltraGridAction.PrevCell, False, False)
                ugChecksApproved.PerformAction(UltraGridAction.ActivateCell, False, False)
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' After a cell's dropdown closes, a row with any blank cell (serial, FDTU or either amount)
    ''' has add-new set back to Yes.
    ''' </summary>
    Private Sub ugChecksApproved_AfterCellListCloseUp(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles ugChecksApproved.AfterCellListCloseUp
        Try

            'Check if last row is blank
            If ugChecksApproved.ActiveRow.Cells(0).Text.Trim("_") = String.Empty Or ugChecksApproved.ActiveRow.Cells(1).Text.Replace("/", "_").Trim("_") = String.Empty Or ugChecksApproved.ActiveRow.Cells(2).Text.Trim(Dollar) = "." Or ugChecksApproved.ActiveRow.Cells(3).Text.Trim(Dollar) = "." Then
                ugChecksApproved.DisplayLayout.Override.AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.Yes
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' Disposes the form directly rather than setting a DialogResult; the Escape key in the form's
    ''' KeyDown handler also lands here.
    ''' </summary>
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Try
            Me.Dispose()
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' With no recorded edits, the form closes with Cancel. After an edit the user is asked whether
    ''' to save: Yes runs OK's click, No closes with Cancel, and Cancel leaves the form open.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        If mDataGridUpdated = True Then
            Select Case MsgBox("Would you like to save your changes?", MsgBoxStyle.Question + MsgBoxStyle.AbortRetryIgnore + MsgBoxStyle.OkCancel, Me.Text)
                Case MsgBoxResult.Yes
                    Me.btnOK.PerformClick()
                Case MsgBoxResult.Cancel
                Case MsgBoxResult.No
                    Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
                    Me.Close()
            End Select
        Else
            Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
            Me.Close()
        End If
    End Sub

    Private Sub ugChecksApproved_AfterCellUpdate(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles ugChecksApproved.AfterCellUpdate
        ' Marks the grid as changed so that btnCancel_Click asks about saving.
        mDataGridUpdated = True

    End Sub


#End Region

End Class
