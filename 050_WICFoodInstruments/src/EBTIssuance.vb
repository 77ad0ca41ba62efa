' Holds an EBT issuance dataset and answers questions about it, and records issuance numbers and
' pending-household state in the database. The in-memory side works mainly on the Aggregated
' table, falling back to IssuanceList for the two counts. Issuances are addressed by a 1-based
' index into the sorted distinct FDTU, LDTU or printed FDTU values, and participants by a 1-based
' index into the sorted distinct StateWICIDs; InitDataGridView uses the latter to build one grid
' column per participant. The database methods build SQL text and run it through DBHelper, and
' each closes the shared connection on exit only when no DBHelper transaction is open, so a
' caller's transaction keeps it open across calls.
Imports WIC.Common.BusinessObjects
Imports WIC.Common.Utilities
Imports System.Windows.Forms


Public Class EBTIssuance
    Inherits WIC.Common.BusinessManagerBase

    ''' <summary>
    ''' Dataset read by every count, lookup and grid method. The default constructor leaves it
    ''' Nothing, so DataSet must be assigned before those members are used, or the Copy and query
    ''' calls fail.
    ''' </summary>
    Private mDs As dsEBTIssuance
    Private mUserID As String
    Private mComputerName As String
    Private mIssuanceCount As Integer
    Private mParticipantCount As Integer
    Private mFIIssuanceList As FoodInstrumentIssuanceList

    Public Property DataSet() As dsEBTIssuance
        Get
            Return mDs
        End Get
        Set(ByVal value As dsEBTIssuance)
            mDs = value

        End Set
    End Property

    ''' <summary>
    ''' Recomputed on every read, so the value always reflects the dataset's current rows. It counts
    ''' distinct FDTU values, one per issuance period. For example, Aggregated rows with FDTU values
    ''' A, A, B give 2.
    ''' </summary>
    Public ReadOnly Property IssuanceCount() As Integer
        Get
            Dim dt As DataTable
            Dim dv As DataView
            Dim dtmp As DataTable
            Dim ds As dsEBTIssuance

            mIssuanceCount = 0
            ' The work is done on a copy so that touching DefaultView here does not change the
            ' view other code has on the shared dataset.
            ds = DirectCast(mDs.Copy(), dsEBTIssuance)
            If ds.Aggregated.Rows.Count > 0 Then
                dv = ds.Aggregated.DefaultView
                dt = dv.ToTable(True, "FDTU")
                mIssuanceCount = dt.Rows.Count
                ds = Nothing
                dt = Nothing
            Else
                'this is used when submitting to EBT then we do not get aggregated
                If mIssuanceCount = 0 Then
                    ' When Aggregated is empty, the distinct FDTU count is taken from IssuanceList
                    ' instead, using the same distinct-column projection.
                    dv = ds.IssuanceList.DefaultView
                    dtmp = dv.ToTable(True, "FDTU")
                    mIssuanceCount = dtmp.Rows.Count
                    ds = Nothing
                    dtmp = Nothing
                End If
            End If

            Return mIssuanceCount
        End Get


    End Property

    ''' <summary>
    ''' Same pattern as IssuanceCount, but it counts distinct StateWICID values, one per
    ''' participant. InitDataGridView loops from 1 to this count to create the participant columns.
    ''' </summary>
    Public ReadOnly Property ParticipantCount() As Integer
        Get
            Dim dt As DataTable
            Dim dv As DataView
            Dim dtmp As DataTable
            Dim ds As dsEBTIssuance

            mParticipantCount = 0
            ds = DirectCast(mDs.Copy(), dsEBTIssuance)
            If ds.Aggregated.Rows.Count > 0 Then
                dv = ds.Aggregated.DefaultView
                dt = dv.ToTable(True, "StateWICID")
                mParticipantCount = dt.Rows.Count
                ds = Nothing
                dt = Nothing
            Else
                'this is used when submitting to EBT then we do not get aggregated
                If mParticipantCount = 0 Then
                    ' This fallback can report participants that GetIssuanceStateWICID, which
                    ' reads only Aggregated, cannot return. For such an index that method gives an
                    ' empty string.
                    dv = ds.IssuanceList.DefaultView
                    dtmp = dv.ToTable(True, "StateWICID")
                    mParticipantCount = dtmp.Rows.Count
                    ds = Nothing
                    dtmp = Nothing
                End If
            End If

            Return mParticipantCount
        End Get

    End Property

    Public ReadOnly Property FoodInstrumentIssuanceList() As FoodInstrumentIssuanceList
        Get
            Return mFIIssuanceList
        End Get
    End Property

    Public Sub New()
        'default
    End Sub

    Public Sub New(ByVal EBTIssuanceDataSet As dsEBTIssuance)
        mDs = EBTIssuanceDataSet
    End Sub

    ''' <summary>
    ''' Derives the participation date from the issuance's LDTU by adding one day and then
    ''' subtracting one month. For example, an LDTU on the 30th of a 30-day month becomes the 1st of
    ''' the next month, and then the 1st of the LDTU's own month. If the LDTU is Date.MinValue,
    ''' subtracting a month is out of range and throws.
    ''' </summary>
    Public Function GetIssuanceParticipationDate(ByVal IssuanceIndex As Integer) As Date
        Dim participationDate As Date = GetIssuanceLDTU(IssuanceIndex)
        'change of requirement.  Reduce LDTU by 1 mo so aging of FDTU starts from LDTU.
        participationDate = DateAdd(DateInterval.Month, -1, DateAdd(DateInterval.Day, 1, participationDate))

        Return participationDate
    End Function

    ''' <summary>
    ''' Returns the printed FDTU for a 1-based issuance index, taken from the sorted distinct
    ''' dtPrintedFDTU values. The date must be later than the previous issuance's LDTU, otherwise
    ''' today's date is returned. An index past the end of the list returns Date.MinValue.
    ''' </summary>
    Public Function GetIssuancePrintedFDTU(ByVal IssuanceIndex As Integer) As Date
        Dim lstPrintedFDTU As List(Of Date) = (From R As dsEBTIssuance.AggregatedRow In mDs.Aggregated.Rows Select R.dtPrintedFDTU Order By dtPrintedFDTU Distinct).ToList
        'set to date so obtained date is always > than this
        Dim dtLDTU As New Date
        ' For index 1 no earlier issuance exists, so dtLDTU stays at the default Date, the minimum
        ' value, and any printed date passes the check below.
        If IssuanceIndex > 1 Then
            dtLDTU = GetIssuanceLDTU(IssuanceIndex - 1)
        End If

        If lstPrintedFDTU.Count > 0 AndAlso lstPrintedFDTU.Count >= IssuanceIndex Then
            'The PrintedFDTU from Aggregated table should be greater than the LDTU
            'in which case its the first PrintedDates, else its the current date
            If lstPrintedFDTU(IssuanceIndex - 1) > dtLDTU Then
                Return lstPrintedFDTU(IssuanceIndex - 1)
            Else
                Return Date.Today
            End If
        Else
            Return Date.MinValue
        End If


    End Function

    ''' <summary>
    ''' Index 1 is the earliest distinct FDTU in Aggregated. Unlike GetIssuanceLDTU, an index past
    ''' the end of the list gives Date.MinValue rather than the last value.
    ''' </summary>
    Public Function GetIssuanceFDTU(ByVal IssuanceIndex As Integer) As Date
        Dim lstFDTU As List(Of Date) = (From R As dsEBTIssuance.AggregatedRow In mDs.Aggregated.Rows Select R.dtFDTU Order By dtFDTU Distinct).ToList

        If lstFDTU.Count > 0 AndAlso lstFDTU.Count >= IssuanceIndex Then
            Return lstFDTU(IssuanceIndex - 1)
        Else
            Return Date.MinValue
        End If


    End Function

    ''' <summary>
    ''' Returns the LDTU at a 1-based index into the sorted distinct values. An index past the end
    ''' falls back to the last (latest) LDTU; for example, with three distinct LDTUs, index 5
    ''' returns the third. Only an empty table gives Date.MinValue.
    ''' </summary>
    Public Function GetIssuanceLDTU(ByVal IssuanceIndex As Integer) As Date
        Dim lstLDTU As List(Of Date) = (From R As dsEBTIssuance.AggregatedRow In mDs.Aggregated.Rows Select R.dtLDTU Order By dtLDTU Distinct).ToList

        If lstLDTU.Count > 0 AndAlso lstLDTU.Count >= IssuanceIndex Then
            Return lstLDTU(IssuanceIndex - 1)
        Else
            If lstLDTU.Count > 0 Then
                Return lstLDTU.Last()
            Else
                Return Date.MinValue
            End If

        End If


    End Function

    ''' <summary>
    ''' Maps a 1-based participant index to a StateWICID in ascending order, matching the column
    ''' order that InitDataGridView builds. An out-of-range index, or an empty Aggregated table,
    ''' returns an empty string.
    ''' </summary>
    Public Function GetIssuanceStateWICID(ByVal ParticipantIndex As Integer) As String
        Dim dt As DataTable
        Dim dv As DataView
        Dim StateWICID As String = ""

        Dim ds As dsEBTIssuance = DirectCast(Me.mDs.Copy(), dsEBTIssuance)
        With ds.Aggregated
            dv = .DefaultView
            dv.Sort = "StateWICID asc"
            ' Passing True to ToTable removes duplicate values, and the resulting table keeps the
            ' view's sort order, so row N-1 is the Nth participant in ascending order.
            dt = dv.ToTable(True, "StateWICID")
            If (dt.Rows.Count > 0) AndAlso (dt.Rows.Count >= ParticipantIndex) Then
                StateWICID = CStr(dt.Rows(ParticipantIndex - 1).Item("StateWICID"))
            End If
        End With
        ds = Nothing
        dv = Nothing
        dt = Nothing
        Return StateWICID
    End Function

    ''' <summary>
    ''' Folds every participant's Aggregated rows for one FDTU into household-level rows, one per
    ''' category and subcategory, with quantities summed. The method returns Nothing when nothing
    ''' matches.
    ''' </summary>
    Public Function GetHouseholdAggrDataView(ByVal IssuanceFDTU As Date) As DataView
        Dim ds As dsEBTIssuance
        Dim dv As DataView
        Dim dsHouseHoldAggr As New dsEBTIssuance
        Dim dvHouseholdAggr As New DataView

        ds = DirectCast(mDs.Copy(), dsEBTIssuance)
        dv = ds.Aggregated.DefaultView
        ' The date is concatenated in its default string form, so the filter matches only rows
        ' whose FDTU compares equal to that text as the DataView parses it.
        dv.RowFilter = "FDTU = '" & IssuanceFDTU & "'"

        If dv.Count > 0 Then

            ' Placeholder key values written to every household row. All participants are merged
            ' into a single StateWICID and a ParticipantIndex of 0.
            Dim StateWICID As String = "00000000"
            Dim AllowClnRdmptn As String = "N"
            Dim BenefitType As String = "A"
            Dim ParticipantIndex As Integer = 0
            Dim FDTU As Date = IssuanceFDTU
            ' Never assigned, so every household row carries the default Date. This keeps the
            ' lookup key the same for all rows in the loop.
            Dim LDTU As Date
            Dim Category As String = ""
            Dim SubCat As String = ""
            Dim Desc As String = ""
            Dim Qty As Decimal = 0
            Dim Units As String = ""
            Dim AllowOnStRdmptn As Boolean = False
            Dim FoodDistId As String = ""
            Dim OnSiteRdmptnPrc As String = ""


            Dim drAggrItemRow As dsEBTIssuance.AggregatedRow = Nothing

            For Each dr As DataRowView In dv
                drAggrItemRow = DirectCast(dr.Row, dsEBTIssuance.AggregatedRow)
                'category, subcategory
                Category = drAggrItemRow.Cat
                SubCat = drAggrItemRow.SubCat
                Desc = drAggrItemRow.Desc
                Qty = drAggrItemRow.Qty
                Units = drAggrItemRow.Units
                AllowOnStRdmptn = drAggrItemRow.AllowOnStRdmptn
                FoodDistId = drAggrItemRow.FoodDistId
                OnSiteRdmptnPrc = drAggrItemRow.OnSiteRdmptnPrc
                ' The lookup key is StateWICID, FDTU, LDTU, Cat and SubCat. The first three are
                ' fixed within this call, so rows only differ by category and subcategory.
                Dim drHouseholdAggr As dsEBTIssuance.AggregatedRow = dsHouseHoldAggr.Aggregated.FindByStateWICIDFDTULDTUCatSubCat(StateWICID, FDTU, LDTU, Category, SubCat)

                ' The first row for a category and subcategory adds a row, and later rows only add
                ' to its Qty. For example, two participants with 2.0 and 1.5 of the same item give
                ' a single row of 3.5. Desc, Units and the redemption fields keep the values from
                ' the first row seen.
                If drHouseholdAggr Is Nothing Then
                    dsHouseHoldAggr.Aggregated.AddAggregatedRow(StateWICID, AllowClnRdmptn, BenefitType, ParticipantIndex, FDTU, LDTU, Category, SubCat, Desc, Qty, Units, FDTU, AllowOnStRdmptn, FoodDistId, OnSiteRdmptnPrc)
                Else
                    drHouseholdAggr.Qty += Convert.ToDouble(Qty)
                End If
            Next

        End If

        If dsHouseHoldAggr.Aggregated.Count > 0 Then
            dvHouseholdAggr = dsHouseHoldAggr.Aggregated.DefaultView
        Else
            dvHouseholdAggr = Nothing
        End If

        ds = Nothing
        dv = Nothing

        Return dvHouseholdAggr
    End Function

    ''' <summary>
    ''' Configures a read-only, single-row-select grid and adds its columns in a fixed order. The
    ''' order is the item description, then one column per participant (named by StateWICID, headed
    ''' by full name), then HouseholdTotal, then four hidden columns. DataPropertyName is not set on
    ''' any column, so the caller must fill cells by column name.
    ''' </summary>
    Public Sub InitDataGridView(ByVal DGView As DataGridView)
        Dim textColumn As DataGridViewTextBoxColumn
        Dim hdr As String
        Dim i As Integer

        With DGView
            .Width = 350
            .AutoGenerateColumns = False
            .RowHeadersVisible = False
            .ColumnHeadersVisible = True
            .MultiSelect = False
            .ShowCellToolTips = True
            .ReadOnly = True

            .SelectionMode = DataGridViewSelectionMode.FullRowSelect

            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            .AllowUserToResizeRows = False


        End With

        ' The description column has an empty header and no numeric format, unlike the quantity
        ' columns that follow.
        textColumn = SetDGViewTextColumn("CatSubCatDesc", "", 300, True)
        textColumn.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

        DGView.Columns.Add(textColumn)

        Dim ParicipantStateWICID As String

        ' ParticipantCount and GetIssuanceStateWICID are each computed again on every pass, and
        ' each works on a new copy of the dataset.
        For i = 1 To Me.ParticipantCount()
            ParicipantStateWICID = Me.GetIssuanceStateWICID(i)
            hdr = Me.GetFullNameByStateWICID(ParicipantStateWICID)
            textColumn = SetDGViewTextColumn(ParicipantStateWICID, hdr, 100, True)
            textColumn.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            textColumn.DefaultCellStyle.Format = "0.00"
            DGView.Columns.Add(textColumn)
        Next

        textColumn = SetDGViewTextColumn("HouseholdTotal", "HOUSEHOLD TOTAL", 200, True)
        textColumn.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        textColumn.DefaultCellStyle.Format = "0.00"
        DGView.Columns.Add(textColumn)

        ' This column and the three after it are hidden. They give the caller a place to keep
        ' per-row redemption data alongside the visible totals.
        textColumn = SetDGViewTextColumn("QtyRedeemed", "QTY. REDEEMED", 200, False)
        textColumn.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        textColumn.DefaultCellStyle.Format = "0.00"
        DGView.Columns.Add(textColumn)

        textColumn = SetDGViewTextColumn("AllowClnRdmptn", "AllowClnRdmptn", 200, False)
        textColumn.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        DGView.Columns.Add(textColumn)

        textColumn = SetDGViewTextColumn("FoodDistId", "FoodDistId", 200, False)
        textColumn.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        DGView.Columns.Add(textColumn)

        textColumn = SetDGViewTextColumn("OnStRdmptnPrc", "OnStRdmptnPrc", 200, False)
        textColumn.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        textColumn.DefaultCellStyle.Format = "0.00"
        DGView.Columns.Add(textColumn)

    End Sub
    ''' <summary>
    ''' Builds "FirstName LastName" from the first Aggregated row with this StateWICID, or returns
    ''' an empty string if none is found.
    ''' </summary>
    Private Function GetFullNameByStateWICID(ByVal StateWICID As String) As String
        Dim dv As DataView
        Dim FullName As String = ""

        Dim ds As dsEBTIssuance = DirectCast(Me.mDs.Copy(), dsEBTIssuance)

        dv = ds.Aggregated.DefaultView
        ' PadLeft(8) pads shorter IDs with leading spaces to eight characters. With no wildcard in
        ' the pattern, LIKE matches only that exact padded text.
        dv.RowFilter = "StateWICID LIKE '" + StateWICID.PadLeft(8) + "'"
        If dv.Count > 0 Then
            Dim FirstName As String = CStr(dv(0).Row.Item("FirstName"))
            Dim LastName As String = CStr(dv(0).Row.Item("LastName"))
            FullName = FirstName + " " + LastName

        End If

        ds = Nothing
        dv = Nothing

        Return FullName
    End Function

    ''' <summary>
    ''' Looks up the issuance number already assigned to a participant's period.
    ''' Aggregated.IssuanceID is tried first, then EBTBenefitMessage.IssuanceNumber. Any value below
    ''' 100 counts as not assigned and becomes 0, and callers treat 0 as needing another lookup or a
    ''' new number.
    ''' </summary>
    Private Function GetSentIssuanceID(ByVal StateWICID As String, ByVal IssuanceFDTU As Date, ByVal IssuanceLDTU As Date) As Integer
        Dim dv As DataView
        Dim IssuanceID As Integer = 0

        Dim ds As dsEBTIssuance = DirectCast(Me.mDs.Copy(), dsEBTIssuance)

        dv = ds.Aggregated.DefaultView

        dv.RowFilter = "StateWICID LIKE '" + StateWICID.PadLeft(8) + "' and FDTU = '" & IssuanceFDTU & "' and LDTU = '" & IssuanceLDTU & "'"
        If dv.Count > 0 Then

            IssuanceID = CInt(dv(0).Row.Item("IssuanceID"))
            If IssuanceID < 100 Then
                IssuanceID = 0
            End If

        End If

        ' This second source is consulted whenever the first one gave nothing usable, either no
        ' matching row or a value below 100.
        If IssuanceID < 100 Then

            dv = ds.EBTBenefitMessage.DefaultView
            dv.RowFilter = "StateWICID LIKE '" + StateWICID.PadLeft(8) + "' and FDTU = '" & IssuanceFDTU & "' and LDTU = '" & IssuanceLDTU & "'"
            If dv.Count > 0 Then
                IssuanceID = CInt(dv(0).Row.Item("IssuanceNumber"))
                If IssuanceID < 100 Then
                    IssuanceID = 0
                End If

            End If
        End If
        ds = Nothing
        dv = Nothing

        Return IssuanceID
    End Function



    ''' <summary>
    ''' Any exception raised while setting the column properties is thrown again to the caller.
    ''' Otherwise the new column is returned.
    ''' </summary>
    Private Function SetDGViewTextColumn(ByVal Name As String, ByVal Header As String, ByVal Width As Int16, ByVal Visible As Boolean) As DataGridViewTextBoxColumn
        Dim column As New DataGridViewTextBoxColumn
        Try
            With column
                .HeaderText = Header
                .Name = Name
                .Width = Width
                .Visible = Visible

            End With
        Catch ex As Exception
            Throw ex

        End Try
        Return column

    End Function

    ''' <summary>
    ''' Creates a cross-reference row and returns the EBTISSUANCENBR the database assigned to it.
    ''' The row is read back by set ID, user and creation time. A transaction is opened and
    ''' committed here only if the caller has none open, so inside a caller's transaction the new
    ''' number is not permanent until the caller commits.
    ''' </summary>
    Public Function GetNewIssuanceID(ByVal FISetID As Integer, ByVal MachineName As String) As Integer
        Dim cmd As String
        Dim issuanceID As Integer = 0
        Dim startedTrans As Boolean = False

        Try
            Dim lastUpdatedDate As Date = Date.Now()
            ' Trimmed to 20 characters because the value is written to both the create and the
            ' modify user columns.
            If MachineName.Length > 20 Then
                MachineName = MachineName.Substring(0, 20)
            End If
            Dim lastUpdateUser As String = MachineName
            If DBHelper.Transaction Is Nothing Then
                DBHelper.BeginTrans()
                startedTrans = True
            End If

            'Force reinsert if row exists with this modifydttm
            Dim dttmToForceReinsert As Long = Date.Now().Ticks

            ' Spins until at least 500 ticks (0.05 ms) have passed since dttmToForceReinsert was
            ' taken. This ensures a following call in this thread captures a later Date.Now than
            ' the lastUpdatedDate stored here.
            Do
            Loop While Date.Now().Ticks < dttmToForceReinsert + 500


            'Insert a dummy record to get the IssuanceID
            cmd = "insert into EBTISSUANCECROSSREF (FOODINSTRUMENTSETID, CREATEUSERID, CREATEDTTM, MODIFYUSERID, MODIFYDTTM) values(" & FISetID & ", '" & Replace(lastUpdateUser, "'", "''") & "', '" & lastUpdatedDate.ToString & "', '" & Replace(lastUpdateUser, "'", "''") & "', '" & lastUpdatedDate.ToString & "') "
            issuanceID = DBHelper.ExecuteNonQuery(cmd)


            ' The select uses the same FISetID, user and timestamp text as the insert, so it finds
            ' the row just added. The value returned by ExecuteNonQuery above is replaced by this
            ' result.
            cmd = "select EBTISSUANCENBR from EBTISSUANCECROSSREF where FOODINSTRUMENTSETID = " & FISetID & " AND CREATEUSERID = '" & Replace(lastUpdateUser, "'", "''") & "' AND CREATEDTTM = '" & lastUpdatedDate.ToString & "'"
            issuanceID = CInt(DBHelper.ExecuteScalar(cmd))
            If startedTrans Then
                DBHelper.CommitTrans()
            End If

        Catch ex As Exception
            If startedTrans Then
                DBHelper.RollbackTrans()
            End If
            Throw ex
        Finally
            ' A transaction started here has already been committed or rolled back by this point.
            ' The connection is closed only when none remains open, so a caller's transaction
            ' keeps its connection.
            If DBHelper.inTransaction = False Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If
        End Try

        Return issuanceID


    End Function

    ''' <summary>
    ''' Returns the EBTISSUANCENBR from the first cross-reference row for the set. It reads the
    ''' connection state only and does not open a transaction.
    ''' </summary>
    Public Function FindSentIssuanceID(ByVal FISetID As Integer) As Integer
        Dim issuanceID As Integer = 0
        Dim cmd As String = ""

        Try

            cmd = "select EBTISSUANCENBR from EBTISSUANCECROSSREF where FOODINSTRUMENTSETID = " & FISetID
            issuanceID = CInt(DBHelper.ExecuteScalar(cmd))


            Return issuanceID
        Finally
            If DBHelper.inTransaction = False Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If
        End Try
    End Function

    ''' <summary>
    ''' Builds a readable message in the form "description (original code)". Six-character codes are
    ''' looked up as their last four characters under transaction type "0000". For example, "XY1234"
    ''' is looked up as "1234" and reported as "... (XY1234)".
    ''' </summary>
    Public Function GetQualatiaErrorCodeDescription(ByVal TransactionType As String, ByVal ErrorCode As String) As String
        Dim ResponseCode As String = ""
        Dim cmd As String = ""

        Try

            Dim tempErrorCode As String = ErrorCode

            ' We sent through error codes that are only 4 char's
            If ErrorCode.Length = 6 Then
                TransactionType = "0000"
                ErrorCode = ErrorCode.Substring(2, 4)
            End If

            cmd = "SELECT Description FROM QualatiaTransactionErrorCodes WHERE TransactionType = '" & Replace(TransactionType, "'", "''") & _
                    "'   AND ErrorCode = '" & Replace(ErrorCode, "'", "''") & "'"
            ResponseCode = CType(DBHelper.ExecuteScalar(cmd), String)
            ' In VB a Nothing string compares equal to "", so both a missing row and an empty
            ' description get the placeholder text.
            If ResponseCode = "" Then
                ResponseCode = "Error not defined."
            End If
            ResponseCode = ResponseCode + " (" + tempErrorCode + ")"

            Return ResponseCode
        Finally
            If DBHelper.inTransaction = False Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If
        End Try

    End Function

    ''' <summary>
    ''' For each food instrument set, finds its issuance number and points that cross-reference row
    ''' at the set ID. All update statements are built before any of them runs, so every lookup
    ''' completes first. No transaction is started here; atomicity depends on the caller's.
    ''' </summary>
    Public Sub UpdateEBTIssuanceCrossRef(ByVal FIIssuanceList As FoodInstrumentIssuanceList, ByVal dsEbtIss As dsEBTIssuance)

        Dim cmd As String = ""
        Dim FISetID As Integer = 0
        Dim issuanceID As Integer = 0
        Dim cmds As New ArrayList
        Dim EBTIss As New EBTIssuance(dsEbtIss)

        Try
            For Each fii As FoodInstrumentIssuance In FIIssuanceList
                For Each fis As FoodInstrumentSet In fii.FoodInstrumentSets

                    FISetID = fis.FoodInstrumentSetID
                    ' GetSentIssuanceID is private but reachable here because the call stays
                    ' within this class. It reads the dataset passed in, not this instance's mDs.
                    issuanceID = EBTIss.GetSentIssuanceID(fis.StateWicId, fis.FirstUseDate, fis.LastUseDate)
                    If issuanceID = 0 Then

                        'This household/issuance was a rerun, need to get the issuance ID from previous run
                        cmd = "select EBTISSUANCENBR from EBTPENDING_HOUSEHOLDS where FOODINSTRUMENTSETID = " + FISetID.ToString()
                        issuanceID = CInt(DBHelper.ExecuteScalar(cmd))

                    End If

                    cmd = "update EBTISSUANCECROSSREF set FOODINSTRUMENTSETID = " & FISetID & "where EBTISSUANCENBR = " & issuanceID
                    cmds.Add(cmd)

                Next
            Next

            'Execute the update statements.
            For i As Integer = 0 To cmds.Count - 1
                DBHelper.ExecuteNonQuery(CType(cmds(i), String))
            Next
        Finally
            If DBHelper.inTransaction = False Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If
        End Try

    End Sub

    ''' <summary>
    ''' Records each food instrument set as pending with the given error code. The set's issuance
    ''' number is found or created, and any earlier pending row for the same StateWICID and set is
    ''' replaced. The delete and insert statements are queued and then run in order, so each delete
    ''' always executes before its matching insert.
    ''' </summary>
    Public Sub LogAsEBTPending(ByVal ErrorCode As String, ByVal FIIssuanceList As FoodInstrumentIssuanceList, ByVal dsEbtIss As dsEBTIssuance)

        Dim cmd As String = ""
        Dim FISetID As Integer = 0
        Dim issuanceID As Integer = 0
        Dim errId As Integer = 1
        Dim cmds As New ArrayList
        Dim EBTIss As New EBTIssuance(dsEbtIss)

        Try
            Dim suid As String = DBHelper.User

            ' An empty or blank DBHelper user is recorded as "BATCHUSER" in the create and modify
            ' columns.
            If suid.Trim.Length = 0 Then
                suid = "BATCHUSER"
            End If

            For Each fii As FoodInstrumentIssuance In FIIssuanceList
                For Each fis As FoodInstrumentSet In fii.FoodInstrumentSets

                    FISetID = fis.FoodInstrumentSetID
                    issuanceID = EBTIss.GetSentIssuanceID(fis.StateWicId, fis.FirstUseDate, fis.LastUseDate)
                    'Insert a dummy record to get the IssuanceID
                    If issuanceID = 0 Then
                        ' Creating a new number commits its own insert before the pending rows
                        ' below are written, unless a caller's transaction is already open.
                        issuanceID = EBTIss.GetNewIssuanceID(FISetID, System.Environment.UserName)
                    End If

                    'If household is re exported, use compliance buy, not date within a year
                    If fis.IsComplianceBuy Then
                        ' Compliance-buy sets take their household ID from COMPLIANCEBUY, and the
                        ' other sets take it from MEMBER. Each SQL batch declares its own @HHid
                        ' variable, so the variables do not clash between statements.
                        cmd = " delete from EBTPENDING_HOUSEHOLDS where STATEWICID = '" + Replace(fis.StateWicId, "'", "''") + "' and FOODINSTRUMENTSETID = " & FISetID
                        cmds.Add(cmd)

                        cmd = " declare @HHid varchar(8) set @HHid = (select HOUSEHOLDID from COMPLIANCEBUY where COMPLIANCEBUY.STATEWICID = '" + Replace(fis.StateWicId, "'", "''") + "')"
                        cmd = cmd + " insert into EBTPENDING_HOUSEHOLDS (HOUSEHOLDID, STATEWICID, FOODINSTRUMENTSETID, EBTISSUANCENBR, ERRORCODE, CREATEUSERID, CREATEDTTM, MODIFYUSERID, MODIFYDTTM) " & _
                        " values ( @HHid, '" + Replace(fis.StateWicId, "'", "''") + "', " & FISetID & ", " & issuanceID & ", '" & Replace(ErrorCode, "'", "''") & "', '" & Replace(suid, "'", "''") & "',Getdate(), '" & Replace(suid, "'", "''") & "', GetDate())"
                        cmds.Add(cmd)
                    Else
                        cmd = " delete from EBTPENDING_HOUSEHOLDS where STATEWICID = '" + Replace(fis.StateWicId, "'", "''") + "' and FOODINSTRUMENTSETID = " & FISetID
                        cmds.Add(cmd)
                        cmd = " declare @HHid varchar(8) set @HHid = (select HOUSEHOLDID from MEMBER where MEMBER.STATEWICID = '" + Replace(fis.StateWicId, "'", "''") + "')"
                        cmd = cmd + " insert into EBTPENDING_HOUSEHOLDS (HOUSEHOLDID, STATEWICID, FOODINSTRUMENTSETID, EBTISSUANCENBR, ERRORCODE, CREATEUSERID, CREATEDTTM, MODIFYUSERID, MODIFYDTTM) " & _
" values ( @HHid, '" + Replace(fis.StateWicId, "'", "''") + "', " & FISetID & ", " & issuanceID & ", '" & Replace(ErrorCode, "'", "''") & "', '" & Replace(suid, "'", "''") & "',Getdate(), '" & Replace(suid, "'", "''") & "', GetDate())"
                        cmds.Add(cmd)

                    End If

                    errId += 1
                Next
            Next

            'Execute the insert statements.
            For i As Integer = 0 To cmds.Count - 1
                DBHelper.ExecuteNonQuery(CType(cmds(i), String))
            Next
        Finally
            If DBHelper.inTransaction = False Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If
        End Try


    End Sub

    ''' <summary>
    ''' Removes all pending rows for one food instrument set in a single batch. Only the first
    ''' FOODINSTRUMENTID returned for the set is used for the deletes keyed by instrument ID.
    ''' </summary>
    Public Sub ClearAsEBTPending(ByVal fisetID As Integer)


        Dim cmd As String
        Dim fiID As Integer = 0
        Try

            cmd = " select FOODINSTRUMENTID from EBTPENDING_FOODINSTRUMENT where FOODINSTRUMENTSETID = " & fisetID

            fiID = CType(DBHelper.ExecuteScalar(cmd), Integer)

            ' The instrument ID was read before any delete ran, so the item, detail and
            ' compliance-buy deletes can still use it after the instrument rows are removed later
            ' in the same batch.
            cmd = " delete from EBTPENDING_FOODINSTRUMENTITEM where FOODINSTRUMENTID = " & fiID
            cmd = cmd + " delete from EBTPENDING_FOODINSTRUMENTITEMDETAIL where FOODINSTRUMENTID = " & fiID
            cmd = cmd + " delete from EBTPENDING_FOODINSTRUMENT where FOODINSTRUMENTSETID = " & fisetID
            cmd = cmd + " delete from EBTPENDING_FOODINSTRUMENTSET where FOODINSTRUMENTSETID = " & fisetID
            cmd = cmd + " delete from EBTPENDING_COMPLIANCEBUYFI where FOODINSTRUMENTID = " & fiID
            cmd = cmd + " delete from EBTPENDING_HOUSEHOLDS where FOODINSTRUMENTSETID = " & fisetID
            DBHelper.ExecuteNonQuery(cmd)

        Finally
            If DBHelper.inTransaction = False Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If
        End Try
    End Sub


    ''' <summary>
    ''' Same clean-up as the single-set overload, applied to every set in the list. All
    ''' instrument-ID lookups run while the delete statements are still only being queued, so each
    ''' lookup sees the table before anything is deleted.
    ''' </summary>
    Public Sub ClearAsEBTPending(ByVal FIIssuanceList As FoodInstrumentIssuanceList)

        Dim cmd As String = ""
        Dim FISetID As Integer = 0
        Dim fiID As Integer = 0
        Dim cmds As New ArrayList

        Try
            ' suid is computed here but not used by any statement below.
            Dim suid As String = DBHelper.User
            If suid.Trim.Length = 0 Then
                suid = "BATCHUSER"
            End If

            For Each fii As FoodInstrumentIssuance In FIIssuanceList
                For Each fis As FoodInstrumentSet In fii.FoodInstrumentSets

                    FISetID = fis.FoodInstrumentSetID

                    cmd = " select FOODINSTRUMENTID from EBTPENDING_FOODINSTRUMENT where FOODINSTRUMENTSETID = " & FISetID
                    fiID = CType(DBHelper.ExecuteScalar(cmd), Integer)

                    cmd = " delete from EBTPENDING_FOODINSTRUMENTITEM where FOODINSTRUMENTID = " & fiID
                    cmd = cmd + " delete from EBTPENDING_FOODINSTRUMENTITEMDETAIL where FOODINSTRUMENTID = " & fiID
                    cmd = cmd + " delete from EBTPENDING_FOODINSTRUMENT where FOODINSTRUMENTSETID = " & FISetID
                    cmd = cmd + " delete from EBTPENDING_FOODINSTRUMENTSET where FOODINSTRUMENTSETID = " & FISetID
                    cmd = cmd + " delete from EBTPENDING_COMPLIANCEBUYFI where FOODINSTRUMENTID = " & fiID
                    cmd = cmd + " delete from EBTPENDING_HOUSEHOLDS where FOODINSTRUMENTSETID = " & FISetID
                    cmds.Add(cmd)

                Next
            Next

            'Execute the delete statements.
            For i As Integer = 0 To cmds.Count - 1
                DBHelper.ExecuteNonQuery(CType(cmds(i), String))
            Next
        Finally
            If DBHelper.inTransaction = False Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If
        End Try


    End Sub

    ''' <summary>
    ''' Returns the pending mode of a household from its EBTPENDING_HOUSEHOLDS error code. A
    ''' returned code is matched against the string form of each listed EBTBenefitMessageMode
    ''' member; any other code gives Other, and no result gives NotPending.
    ''' </summary>
    Public Function IsHouseholdPendingByHHID(ByVal HHid As String) As EBTBenefitMessageMode
        Dim cmd As String
        Dim rValue As Object

        Try

            cmd = " select ERRORCODE from EBTPENDING_HOUSEHOLDS where HOUSEHOLDID = '" + Replace(HHid, "'", "''") + "'"

            rValue = DBHelper.ExecuteScalar(cmd)

            If Not rValue = Nothing Then
                Select Case CStr(rValue)
                    Case CStr(EBTBenefitMessageMode.AddAccount)
                        Return EBTBenefitMessageMode.AddAccount
                    Case CStr(EBTBenefitMessageMode.CloseAccount)
                        Return EBTBenefitMessageMode.CloseAccount
                    Case CStr(EBTBenefitMessageMode.TransferAccount)
                        Return EBTBenefitMessageMode.TransferAccount
                    Case CStr(EBTBenefitMessageMode.Verification)
                        Return EBTBenefitMessageMode.Verification
                    Case CStr(EBTBenefitMessageMode.UpdateAccount)
                        Return EBTBenefitMessageMode.UpdateAccount
                    Case CStr(EBTBenefitMessageMode.Void_Reissue)
                        Return EBTBenefitMessageMode.Void_Reissue

                    Case Else
                        Return EBTBenefitMessageMode.Other
                End Select
            End If
            Return EBTBenefitMessageMode.NotPending
        Finally
            If DBHelper.inTransaction = False Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If
        End Try


    End Function

    ''' <summary>
    ''' Resolves the participant's household through MEMBER and checks it for a pending row, using
    ''' the same code-to-mode mapping as IsHouseholdPendingByHHID.
    ''' </summary>
    Public Function IsHouseholdPendingByStateWICID(ByVal StateWICID As String) As EBTBenefitMessageMode
        Dim cmd As String
        Dim rValue As Object

        Try

            'EBT Pending table contains household id so must query through household member to get household id
            cmd = "declare @HHid varchar(8) "
            cmd += "set @HHid = (select HOUSEHOLDID from MEMBER where MEMBER.STATEWICID = '" + Replace(StateWICID, "'", "''") + "') "
            cmd += " select ERRORCODE from EBTPENDING_HOUSEHOLDS where HOUSEHOLDID = @HHid"

            rValue = DBHelper.ExecuteScalar(cmd)

            If Not rValue = Nothing Then
                Select Case CStr(rValue)
                    Case CStr(EBTBenefitMessageMode.AddAccount)
                        Return EBTBenefitMessageMode.AddAccount
                    Case CStr(EBTBenefitMessageMode.CloseAccount)
                        Return EBTBenefitMessageMode.CloseAccount
                    Case CStr(EBTBenefitMessageMode.TransferAccount)
                        Return EBTBenefitMessageMode.TransferAccount
                    Case CStr(EBTBenefitMessageMode.Verification)
                        Return EBTBenefitMessageMode.Verification
                    Case CStr(EBTBenefitMessageMode.UpdateAccount)
                        Return EBTBenefitMessageMode.UpdateAccount
                    Case CStr(EBTBenefitMessageMode.Void_Reissue)
                        Return EBTBenefitMessageMode.Void_Reissue
                    Case Else
                        Return EBTBenefitMessageMode.Other
                End Select
            Else

                'check for household change pending purchase for the new household
                cmd = "declare @HHid varchar(8) "
                cmd += "set @HHid = (select HOUSEHOLDID from MEMBER where MEMBER.STATEWICID = '" + Replace(StateWICID, "'", "''") + "') "
                cmd += "Select ERRORCODE from EBTPENDING_HOUSEHOLDS where HOUSEHOLDID in (select distinct(hc.OLDHOUSEHOLDID)" & Chr(13) & Chr(10)
                cmd += "from HOUSEHOLDCHANGE hc " & Chr(13) & Chr(10)
                cmd += "join GSCHANGEHOUSEHOLDID gs on gs.HOUSEHOLDCHANGEEBTID = hc.HOUSEHOLDCHANGEID " & Chr(13) & Chr(10)
                cmd += "where hc.NEWHOUSEHOLDID = @HHid " & Chr(13) & Chr(10)
                cmd += "and gs.ADDBENEFITSNEWHOUSEHOLD = 'N') " & Chr(13) & Chr(10)
                rValue = DBHelper.ExecuteScalar(cmd)
                If Not rValue = Nothing Then
                    Select Case CStr(rValue)
                        Case CStr(EBTBenefitMessageMode.AddAccount)
                            Return EBTBenefitMessageMode.AddAccount
                        Case CStr(EBTBenefitMessageMode.CloseAccount)
                            Return EBTBenefitMessageMode.CloseAccount
                        Case CStr(EBTBenefitMessageMode.TransferAccount)
                            Return EBTBenefitMessageMode.TransferAccount
                        Case CStr(EBTBenefitMessageMode.Verification)
                            Return EBTBenefitMessageMode.Verification
                        Case CStr(EBTBenefitMessageMode.UpdateAccount)
                            Return EBTBenefitMessageMode.UpdateAccount
                        Case CStr(EBTBenefitMessageMode.Void_Reissue)
                            Return EBTBenefitMessageMode.Void_Reissue
                        Case Else
                            Return EBTBenefitMessageMode.Other
                    End Select
                Else
                    Return EBTBenefitMessageMode.NotPending
                End If
            End If

        Finally
            If DBHelper.inTransaction = False Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If
        End Try


    End Function

    ''' <summary>
    ''' Returns the pending issuance number for a participant's benefit period. The pending
    ''' household row is joined to the pending set row by set ID, and both first- and last-use dates
    ''' must match the values given.
    ''' </summary>
    Public Function IssuancePending(ByVal StateWICID As String, ByVal FDTU As Date, ByVal LDTU As Date) As Integer
        Dim cmd As String
        Dim issuanceID As Integer = 0

        Try
            cmd = "select EBTISSUANCENBR from EBTPENDING_HOUSEHOLDS EH join EBTPENDING_FOODINSTRUMENTSET EF on EH.FOODINSTRUMENTSETID = EF.FOODINSTRUMENTSETID"
            ' The dates are concatenated in their default string form, so the match relies on the
            ' server parsing that text back to the stored dates.
            cmd = cmd + " where EF.STATEWICID = '" & Replace(StateWICID, "'", "''") & "' and EF.FIRSTUSEDATE = '" & FDTU & "' and EF.LASTUSEDATE = '" & LDTU & "'"
            issuanceID = CInt(DBHelper.ExecuteScalar(cmd))
            Return issuanceID
        Finally
            If DBHelper.inTransaction = False Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If
        End Try

    End Function
End Class
