' Shows a household's aggregated EBT food benefit issuances, one grid per issuance, and lets staff
' record on-site redemptions against the first issuance, send the issuance, and print a benefits
' report. Before the form loads, the caller sets EBTIssuanceMode and the data that mode needs
' (EBTIssuance, AggregatedFIIssuanceList or OrginalFIIssuanceList, ComplianceBuy). Load calls
' SetUp, which reshapes that data into mAggregatedFIIssuanceList and the EBTIssuance Aggregated
' table. SetUp then builds the labels and grids, fetches remaining benefits and fills the grids.
' Redemptions collect in mRedeemedFoodInstrumentItems, and Send passes them with the aggregated
' list. The shared ControlBypass flag stops grid selection handlers from running while code fills
' or clears grids.
Imports WIC.Windows.Common
Imports WIC.Common
Imports WIC.Vendor
Imports WIC.Common.Utilities
Imports WIC.Participant
Imports WIC.FoodInstruments
Imports WIC.[Shared].Security
Imports WIC.Reporting.Templates


Public Class frmEBTIssuance
    Inherits DRALENIA.BPDS.Windows.Forms.Form

    ''' <summary>
    ''' Grid cells are read by these column names, so each string must match a column name in the
    ''' grids that EBTIssuance.InitDataGridView sets up, or the Cells lookups fail.
    ''' </summary>
    Private Class dgvcols
        Public Shared CatSubCatDesc As String = "CatSubCatDesc"
        Public Shared HouseholdTotal As String = "HouseholdTotal"
        Public Shared QtyRedeemed As String = "QtyRedeemed"
        Public Shared AllowClnRdmptn As String = "AllowClnRdmptn"
        Public Shared FoodDistId As String = "FoodDistId"
        Public Shared OnStRdmptnPrc As String = "OnStRdmptnPrc"
    End Class

#Region "Class-level Fields"
    Private mResourceManager As New ResourceManager
    ''' <summary>
    ''' The issuance data set. In every mode except ComplianceBuy the caller supplies it, and SetUp
    ''' may import rows into its Aggregated table. ComplianceBuy mode replaces it with a new
    ''' instance.
    ''' </summary>
    Private mEBTIssuance As EBTIssuance
    ''' <summary>
    ''' Send transmits this list, btnRedeem_Click searches it, and btnPrint_Click converts it for
    ''' the report. SetUp rebuilds it in the HouseholdMove, Offline, Subsequent and ComplianceBuy
    ''' modes. The other accepted modes use it exactly as the caller set it.
    ''' </summary>
    Private mAggregatedFIIssuanceList As FoodInstrumentIssuanceList
    Private mOrginalFIIssuanceList As FoodInstrumentIssuanceList
    ''' <summary>
    ''' Created by SetUp. btnPrint_Click also uses it to rebuild the aggregated table for the
    ''' report.
    ''' </summary>
    Private mCheckProcess As CheckProcess
    ''' <summary>
    ''' Result of the last Send call, exposed to the caller through SendReturnCode. It keeps the
    ''' enum's default value until Send runs.
    ''' </summary>
    Private mSendReturnCode As EBTIssuanceReturnCode
    Private mEBTbenefitmessageMode As EBTBenefitMessageMode
    Private mComplianceBuy As ComplianceBuy
    ''' <summary>
    ''' Remaining benefits passed to the report. It stays Nothing when there are no aggregated rows
    ''' or when the lookup raised an error.
    ''' </summary>
    Private mdsExisting As dsEBTAccountBalance = Nothing
    Private mHasClinicRedeemedItems As Boolean = False
    ''' <summary>
    ''' Redemptions entered on this form, looked up by participant State WIC ID and food
    ''' distribution id. Send passes the whole collection with the issuance.
    ''' </summary>
    Private mRedeemedFoodInstrumentItems As New ServiceSiteItems
    Private mParticipants As New List(Of ServiceSiteParticipant)
#End Region

#Region "Class-level Constant Fields"
    ''' <summary>
    ''' Set by the caller before the form loads. It only chooses which help file the form uses.
    ''' </summary>
    Public IsComplianceBuy As Boolean = False
    ''' <summary>
    ''' Read from the current staff member's location when the form is created. These ids feed
    ''' CheckProcess, the sender and the remaining-benefits lookup.
    ''' </summary>
    Private mAgencyID As String = ApplicationManager.CurrentStaffMember.Location.AgencyId
    Private mClinicID As String = ApplicationManager.CurrentStaffMember.Location.ClinicId

    Private Const FormTitle As String = "Aggregated Issuance for EBT Account"

    ''' <summary>
    ''' The status label's text also acts as state: the grid 1 selection handler compares it with
    ''' EBTStatusMsgSuccess to keep redemption locked after a successful send.
    ''' </summary>
    Const EBTStatusMsgNormal As String = "Awaiting Command"
    Const EBTStatusMsgSend As String = "Sending EBT Issuance "

    Const EBTStatusMsgDTError As String = "DT Error Received, Issuance Failed!"
    Const EBTStatusMsgCommError As String = "Communication Error, Issuance Failed!"
    Const EBTStatusMsgSuccess As String = "Issuance Received, Success!"

#End Region

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' SetUp branches on this value, so it must be set before the form loads. An unlisted mode
    ''' makes SetUp fail with "Missing Issuance Data".
    ''' </summary>
    Public Property EBTIssuanceMode() As EBTBenefitMessageMode
        Get
            Return mEBTbenefitmessageMode
        End Get
        Set(ByVal Value As EBTBenefitMessageMode)
            mEBTbenefitmessageMode = Value
        End Set
    End Property

    ''' <summary>
    ''' Must be supplied in the ReceiptSubsequent and ElectronicRedemptionOffset modes. SetUp
    ''' overwrites it in the other modes.
    ''' </summary>
    Public Property AggregatedFIIssuanceList() As FoodInstrumentIssuanceList
        Get
            Return mAggregatedFIIssuanceList
        End Get
        Set(ByVal Value As FoodInstrumentIssuanceList)
            mAggregatedFIIssuanceList = Value
        End Set
    End Property

    ''' <summary>
    ''' Read only in ComplianceBuy mode, where SetUp aggregates its milk to gallons to build the
    ''' working aggregated list.
    ''' </summary>
    Public Property OrginalFIIssuanceList() As FoodInstrumentIssuanceList
        Get
            Return mOrginalFIIssuanceList
        End Get
        Set(ByVal Value As FoodInstrumentIssuanceList)
            mOrginalFIIssuanceList = Value
        End Set
    End Property

    ''' <summary>
    ''' Must be set before the form loads in every mode except ComplianceBuy, because SetUp reads
    ''' its DataSet.
    ''' </summary>
    Public Property EBTIssuance() As EBTIssuance
        Get
            Return mEBTIssuance
        End Get
        Set(ByVal Value As EBTIssuance)
            mEBTIssuance = Value
        End Set
    End Property

    Public Property ComplianceBuy() As ComplianceBuy
        Get
            Return mComplianceBuy
        End Get
        Set(ByVal Value As ComplianceBuy)
            mComplianceBuy = Value
        End Set
    End Property

    ''' <summary>
    ''' Read-only, so the caller can inspect the outcome of Send after the dialog closes.
    ''' </summary>
    Public ReadOnly Property SendReturnCode() As EBTIssuanceReturnCode
        Get
            Return mSendReturnCode
        End Get
    End Property
#End Region

#Region "Setup & Initialization"
    ''' <summary>
    ''' Prepares the form's data for the current mode, then builds the screen. Any exception is
    ''' reported here and not rethrown, which leaves Send and Print disabled.
    ''' </summary>
    Public Sub SetUp()
        Try

            ' A new CheckProcess with EBT issuance type is created on each call. Every conversion
            ' and aggregation below goes through it.
            mCheckProcess = New CheckProcess(mClinicID, mAgencyID)
            mCheckProcess.IssuanceType = CheckProcess.IssuanceTypeEnum.EBT

            ' Each accepted mode must leave both mAggregatedFIIssuanceList and
            ' mEBTIssuance.DataSet.Aggregated filled, because the three steps after the Select
            ' read them.
            Select Case mEBTbenefitmessageMode
                Case EBTBenefitMessageMode.ReceiptSubsequent
                    ' In these two modes the list and aggregated rows come ready from the caller,
                    ' so the code only checks that they are present.
                    If mAggregatedFIIssuanceList Is Nothing Or mEBTIssuance.DataSet.Aggregated.Rows.Count <= 0 Then
                        Throw New Exception("Missing Issuance Data")
                    End If
                Case EBTBenefitMessageMode.ElectronicRedemptionOffset
                    If mAggregatedFIIssuanceList Is Nothing Or mEBTIssuance.DataSet.Aggregated.Rows.Count <= 0 Then
                        Throw New Exception("Missing Issuance Data")
                    End If
                Case EBTBenefitMessageMode.HouseholdMove
                    If mEBTIssuance.DataSet.IssuanceList.Rows.Count <= 0 Then
                        Throw New Exception("Missing Issuance Data")
                    End If

                    ' The new first date comes from today. The last date and member come from the
                    ' first IssuanceList row, so every row is treated as belonging to that
                    ' household's cycle.
                    Dim fdtu As Date = Date.Today
                    Dim ldtu As Date = mEBTIssuance.DataSet.IssuanceList(0).LDTU
                    Dim statewicid As String = mEBTIssuance.DataSet.IssuanceList(0).StateWICID

                    'change fdtu to today's date
                    For Each dr As dsEBTIssuance.IssuanceListRow In mEBTIssuance.DataSet.IssuanceList
                        ' FDTU is overwritten on every row before conversion, so all converted
                        ' issuances start today.
                        dr("FDTU") = fdtu
                    Next
                    ' Asks CheckProcess for an extra household move issuance for the first row's
                    ' member, ending at that row's LDTU. A Nothing result simply adds nothing.
                    Dim member As Member = ServiceAgents.Instance.ParticipantServicesAgent.GetMember(statewicid)
                    Dim fi As FoodInstrumentIssuance = mCheckProcess.GetEBTHouseholdMoveIssuance(member, ldtu)

                    'Need to get FIIssuanceList that has Qty aggregated to Gallons. Of course all other Unit are not included.
                    mAggregatedFIIssuanceList = mCheckProcess.ConvertEBTIssuanceListToFIIssuanceList(mEBTIssuance.DataSet)

                    If fi IsNot Nothing Then
                        mAggregatedFIIssuanceList.Add(fi)
                    End If

                    ' Milk is aggregated after the extra issuance is added, so its milk is
                    ' combined with the converted rows.
                    mAggregatedFIIssuanceList = mCheckProcess.AggregateMilkToGallons(mAggregatedFIIssuanceList)


                    ' The converted rows are imported into the existing Aggregated table rather
                    ' than replacing the DataSet, so any rows the caller already had stay in it.
                    Dim dsLocal As dsEBTIssuance = mCheckProcess.ConvertFIIssuanceListToEBTIssuanceAggregatedTable(mAggregatedFIIssuanceList)
                    For Each drLocal As DataRow In dsLocal.Aggregated.Rows
                        mEBTIssuance.DataSet.Aggregated.ImportRow(drLocal)
                    Next

                ' The Offline and Subsequent branches do the same thing: convert IssuanceList to
                ' issuances, then import the aggregated rows. An empty conversion result counts as
                ' missing data.
                Case EBTBenefitMessageMode.Offline
                    If mEBTIssuance.DataSet.IssuanceList.Rows.Count <= 0 Then
                        Throw New Exception("Missing Issuance Data")
                    End If

                    mAggregatedFIIssuanceList = mCheckProcess.ConvertEBTIssuanceListToFIIssuanceList(mEBTIssuance.DataSet)
                    If Not mAggregatedFIIssuanceList Is Nothing AndAlso mAggregatedFIIssuanceList.Count > 0 Then

                        Dim dsLocal As dsEBTIssuance = mCheckProcess.ConvertFIIssuanceListToEBTIssuanceAggregatedTable(mAggregatedFIIssuanceList)
                        For Each drLocal As DataRow In dsLocal.Aggregated.Rows

                            mEBTIssuance.DataSet.Aggregated.ImportRow(drLocal)

                        Next
                    Else
                        Throw New Exception("Missing Issuance Data")
                    End If

                Case EBTBenefitMessageMode.Subsequent
                    If mEBTIssuance.DataSet.IssuanceList.Rows.Count <= 0 Then
                        Throw New Exception("Missing Issuance Data")
                    End If

                    mAggregatedFIIssuanceList = mCheckProcess.ConvertEBTIssuanceListToFIIssuanceList(mEBTIssuance.DataSet)
                    If Not mAggregatedFIIssuanceList Is Nothing AndAlso mAggregatedFIIssuanceList.Count > 0 Then

                        Dim dsLocal As dsEBTIssuance = mCheckProcess.ConvertFIIssuanceListToEBTIssuanceAggregatedTable(mAggregatedFIIssuanceList)
                        For Each drLocal As DataRow In dsLocal.Aggregated.Rows

                            mEBTIssuance.DataSet.Aggregated.ImportRow(drLocal)

                        Next
                    Else
                        Throw New Exception("Missing Issuance Data")
                    End If

                ' Builds everything from the caller's OrginalFIIssuanceList. The service site
                ' redemption group is hidden because this mode does not offer on-site redemption.
                Case EBTBenefitMessageMode.ComplianceBuy
                    If mComplianceBuy Is Nothing Then
                        Throw New Exception("Missing Compliance Buy Issuance Data")
                    End If
                    gbServiceSiteRedemption.Visible = False
                    mCheckProcess.IssuanceType = CheckProcess.IssuanceTypeEnum.EBT
                    mAggregatedFIIssuanceList = mCheckProcess.AggregateMilkToGallons(OrginalFIIssuanceList)

                    ' Stamps the buy id on each aggregated issuance so that Send carries it.
                    For Each issuance As FoodInstrumentIssuance In mAggregatedFIIssuanceList
                        issuance.ComplianceBuyId = mComplianceBuy.ComplianceBuyId
                    Next


                    ' A fresh EBTIssuance replaces any supplied one. It only gets a DataSet when
                    ' the conversion yields rows, and otherwise SetUp fails.
                    mEBTIssuance = New EBTIssuance
                    Dim dsLocal As dsEBTIssuance = mCheckProcess.ConvertFIIssuanceListToEBTIssuanceAggregatedTable(mAggregatedFIIssuanceList)
                    If dsLocal.Aggregated.Rows.Count > 0 Then
                        mEBTIssuance.DataSet = dsLocal
                    Else
                        Throw New Exception("No Compliance Buy Issuance Data Found!")
                    End If
                Case Else
                    Throw New Exception("Missing Issuance Data")
            End Select

            ' The order matters. InitializeInterface needs the Aggregated table for the
            ' participant list and IssuanceCount for the grids. GetRemainingEbtBenefits reads the
            ' first aggregated row. DisplayAggregatedIssuances fills the grids that
            ' InitializeInterface prepared.
            InitializeInterface()
            GetRemainingEbtBenefits()
            DisplayAggregatedIssuances()

        Catch ex As Exception

            ' Any setup failure disables Send and Print, so incomplete data can be neither sent
            ' nor printed.
            btnSend.Enabled = False
            btnPrint.Enabled = False

            HandleException(ex, Me.Text)

        End Try

    End Sub
#End Region

#Region "Public Send Routine"
    ''' <summary>
    ''' Sends the aggregated issuance with the redemptions and updates the status label from the
    ''' return code. Exceptions go on to btnSend_Click.
    ''' </summary>
    Public Sub Send()
        Try

            lblStatusMsg.Text = EBTStatusMsgSend

            ' A new sender is built for each send, using the clinic and agency ids captured when
            ' the form was created.
            Dim ebtIssuanceSender As New EBTIssuanceSender(mClinicID, mAgencyID)
            mSendReturnCode = ebtIssuanceSender.SendEBTIssuance(mAggregatedFIIssuanceList, mEBTbenefitmessageMode, mRedeemedFoodInstrumentItems)

            Select Case mSendReturnCode
                ' On NoReply or Rejected only the label changes. btnSend stays disabled because
                ' btnSend_Click switched it off before calling Send.
                Case EBTIssuanceReturnCode.NoReply
                    lblStatusMsg.Text = EBTStatusMsgCommError
                    lblStatusMsg.ForeColor = Color.Red
                    Exit Sub
                Case EBTIssuanceReturnCode.Rejected
                    lblStatusMsg.Text = EBTStatusMsgDTError
                    lblStatusMsg.ForeColor = Color.Red
                    Exit Sub
                ' On acceptance, redemption controls are locked and zeroed and printing is
                ' enabled. The success text also keeps the grid 1 handler from re-enabling
                ' redemption.
                Case EBTIssuanceReturnCode.Accepted
                    cbSvcSiteRdmptnParticipant.Enabled = False
                    nudClnRdmptnQty.Enabled = False
                    nudClnRdmptnQty.Text = 0
                    btnRedeem.Enabled = False

                    lblStatusMsg.Text = EBTStatusMsgSuccess
                    btnPrint.Enabled = True
                    btnCancel.Text = "Close"
                    Exit Sub
            End Select
        Catch ex As Exception
            Throw
        End Try
    End Sub
#End Region

#Region "Private Methods"
    ''' <summary>
    ''' Sets the status label, loads the participant combo box, and shows one labelled grid per
    ''' issuance, for one to four issuances.
    ''' </summary>
    Private Sub InitializeInterface()
        Try

            lblStatusMsg.Text = EBTStatusMsgNormal

            LoadServiceSiteRedemptionParticipantsComboBox()
            ' Redemption controls start disabled. Only selecting a qualifying row in grid 1 turns
            ' them on.
            cbSvcSiteRdmptnParticipant.Enabled = False
            nudClnRdmptnQty.Enabled = False
            btnRedeem.Enabled = False

            ' Each label shows the participation month name plus the printed FDTU and the LDTU.
            ' With a count of 2, for example, labels 1 and 2 are filled, splitCont2's second panel
            ' collapses, and grids 1 and 2 are initialised.
            Select Case mEBTIssuance.IssuanceCount
                Case 1
                    lblIssuance1.Text = mEBTIssuance.GetIssuanceParticipationDate(1).ToString("MMMM") & ": " & mEBTIssuance.GetIssuancePrintedFDTU(1).ToString("MM/dd/yyyy") & " thru " & mEBTIssuance.GetIssuanceLDTU(1).ToString("MM/dd/yyyy")
                    splitCont1.Panel2Collapsed = True
                    splitCont1.Panel1MinSize = 242
                    mEBTIssuance.InitDataGridView(dgvIssuance1)
                Case 2
                    lblIssuance1.Text = mEBTIssuance.GetIssuanceParticipationDate(1).ToString("MMMM") & ": " & mEBTIssuance.GetIssuancePrintedFDTU(1).ToString("MM/dd/yyyy") & " thru " & mEBTIssuance.GetIssuanceLDTU(1).ToString("MM/dd/yyyy")
                    lblIssuance2.Text = mEBTIssuance.GetIssuanceParticipationDate(2).ToString("MMMM") & ": " & mEBTIssuance.GetIssuancePrintedFDTU(2).ToString("MM/dd/yyyy") & " thru " & mEBTIssuance.GetIssuanceLDTU(2).ToString("MM/dd/yyyy")
                    splitCont2.Panel2Collapsed = True
                    splitCont1.Panel1MinSize = 242
                    mEBTIssuance.InitDataGridView(dgvIssuance1)
                    mEBTIssuance.InitDataGridView(dgvIssuance2)
                Case 3
                    lblIssuance1.Text = mEBTIssuance.GetIssuanceParticipationDate(1).ToString("MMMM") & ": " & mEBTIssuance.GetIssuancePrintedFDTU(1).ToString("MM/dd/yyyy") & " thru " & mEBTIssuance.GetIssuanceLDTU(1).ToString("MM/dd/yyyy")
                    lblIssuance2.Text = mEBTIssuance.GetIssuanceParticipationDate(2).ToString("MMMM") & ": " & mEBTIssuance.GetIssuancePrintedFDTU(2).ToString("MM/dd/yyyy") & " thru " & mEBTIssuance.GetIssuanceLDTU(2).ToString("MM/dd/yyyy")
                    lblIssuance3.Text = mEBTIssuance.GetIssuanceParticipationDate(3).ToString("MMMM") & ": " & mEBTIssuance.GetIssuancePrintedFDTU(3).ToString("MM/dd/yyyy") & " thru " & mEBTIssuance.GetIssuanceLDTU(3).ToString("MM/dd/yyyy")
                    splitCont3.Panel2Collapsed = True
                    splitCont1.Panel1MinSize = 162
                    splitCont2.Panel1MinSize = 161
                    mEBTIssuance.InitDataGridView(dgvIssuance1)
                    mEBTIssuance.InitDataGridView(dgvIssuance2)
                    mEBTIssuance.InitDataGridView(dgvIssuance3)
                Case 4
                    lblIssuance1.Text = mEBTIssuance.GetIssuanceParticipationDate(1).ToString("MMMM") & ": " & mEBTIssuance.GetIssuancePrintedFDTU(1).ToString("MM/dd/yyyy") & " thru " & mEBTIssuance.GetIssuanceLDTU(1).ToString("MM/dd/yyyy")
                    lblIssuance2.Text = mEBTIssuance.GetIssuanceParticipationDate(2).ToString("MMMM") & ": " & mEBTIssuance.GetIssuancePrintedFDTU(2).ToString("MM/dd/yyyy") & " thru " & mEBTIssuance.GetIssuanceLDTU(2).ToString("MM/dd/yyyy")
                    lblIssuance3.Text = mEBTIssuance.GetIssuanceParticipationDate(3).ToString("MMMM") & ": " & mEBTIssuance.GetIssuancePrintedFDTU(3).ToString("MM/dd/yyyy") & " thru " & mEBTIssuance.GetIssuanceLDTU(3).ToString("MM/dd/yyyy")
                    lblIssuance4.Text = mEBTIssuance.GetIssuanceParticipationDate(4).ToString("MMMM") & ": " & mEBTIssuance.GetIssuancePrintedFDTU(4).ToString("MM/dd/yyyy") & " thru " & mEBTIssuance.GetIssuanceLDTU(4).ToString("MM/dd/yyyy")
                    splitCont1.Panel1MinSize = 110
                    splitCont2.Panel1MinSize = 110
                    splitCont3.Panel1MinSize = 110
                    mEBTIssuance.InitDataGridView(dgvIssuance1)
                    mEBTIssuance.InitDataGridView(dgvIssuance2)
                    mEBTIssuance.InitDataGridView(dgvIssuance3)
                    mEBTIssuance.InitDataGridView(dgvIssuance4)
                ' Zero issuances, or more than four, raise exceptions that propagate to SetUp's
                ' catch.
                Case 0
                    Throw New Exception("No issuances found!")
                Case Else
                    Throw New Exception("Attempting to send 5 or more issuances with different FDTU!")
            End Select

        Catch ex As Exception
            Throw ex
        End Try

    End Sub

    ''' <summary>
    ''' Fills each issuance's grid with one row per household aggregated food line, split into
    ''' per-participant quantities.
    ''' </summary>
    Private Sub DisplayAggregatedIssuances()
        Try

            ' Issuance ids are 1-based and map to grids 1 to 4.
            For issuanceid As Integer = 1 To mEBTIssuance.IssuanceCount

                Dim fdtu As Date = mEBTIssuance.GetIssuanceFDTU(issuanceid)
                Dim ldtu As Date = mEBTIssuance.GetIssuanceLDTU(issuanceid)


                ' The view returns household-level aggregated rows for this issuance's FDTU. Each
                ' view row becomes one grid row.
                Dim AggrView As DataView = mEBTIssuance.GetHouseholdAggrDataView(fdtu)

                Dim DGV As DataGridView = Nothing

                ' The Case Else fallback to grid 1 is not reached in practice, because
                ' InitializeInterface already rejects counts above four.
                Select Case issuanceid
                    Case 1
                        DGV = dgvIssuance1
                    Case 2
                        DGV = dgvIssuance2
                    Case 3
                        DGV = dgvIssuance3
                    Case 4
                        DGV = dgvIssuance4
                    Case Else
                        DGV = dgvIssuance1
                End Select

                Dim dr As dsEBTIssuance.AggregatedRow = Nothing

                ' Selection handlers are suppressed while rows are added, so they do not read
                ' half-built rows or enable redemption controls.
                ControlBypass = True

                For Each drv As DataRowView In AggrView

                    ' Cells are added in a fixed order: description, one per participant,
                    ' household total, redeemed quantity, allow flag, distribution id and price.
                    ' This order must line up with the columns InitDataGridView creates.
                    Dim newrow As New DataGridViewRow
                    dr = drv.Row
                    Dim cell As New DataGridViewTextBoxCell

                    cell.Value = dr.Desc
                    newrow.Cells.Add(cell)
                    ' For each participant index, this looks up that participant's own row by
                    ' State WIC ID, FDTU, LDTU, Cat and SubCat, and shows 0 if there is none. For
                    ' example, a household total of 3 where participant 1 has 2 and participant 2
                    ' has none gives cells 2, 0, then 3.
                    For dist As Integer = 1 To Me.mEBTIssuance.ParticipantCount
                        cell = New DataGridViewTextBoxCell

                        Dim bildr As dsEBTIssuance.AggregatedRow = mEBTIssuance.DataSet.Aggregated.FindByStateWICIDFDTULDTUCatSubCat(mEBTIssuance.GetIssuanceStateWICID(dist), fdtu, ldtu, dr.Cat, dr.SubCat)

                        If bildr Is Nothing Then
                            cell.Value = 0.0
                        Else
                            cell.Value = CType(bildr.Qty, Decimal)
                        End If

                        newrow.Cells.Add(cell)
                    Next dist

                    cell = New DataGridViewTextBoxCell
                    cell.Value = CType(dr.Qty, Decimal)
                    newrow.Cells.Add(cell)

                    cell = New DataGridViewTextBoxCell
                    cell.Value = "0"
                    newrow.Cells.Add(cell)

                    cell = New DataGridViewTextBoxCell
                    cell.Value = dr.AllowOnStRdmptn
                    newrow.Cells.Add(cell)

                    cell = New DataGridViewTextBoxCell
                    cell.Value = dr.FoodDistId
                    newrow.Cells.Add(cell)

                    cell = New DataGridViewTextBoxCell
                    cell.Value = dr.OnSiteRdmptnPrc
                    newrow.Cells.Add(cell)

                    DGV.Rows.Add(newrow)

                Next drv

                ' Clearing the selection after filling means no row starts selected. The bypass is
                ' still on at that point, so the clear fires no handler.
                DGV.AutoResizeColumns(DataGridViewAutoSizeColumnsMode.AllCells)
                DGV.ClearSelection()

                ControlBypass = False
            Next issuanceid

        Catch ex As Exception
            Throw ex
        End Try
    End Sub
    ''' <summary>
    ''' Loads the household's remaining EBT benefits into mdsExisting for the report, if any
    ''' aggregated rows exist.
    ''' </summary>
    Private Sub GetRemainingEbtBenefits()
        Try
            If mEBTIssuance.DataSet.Aggregated.Rows.Count > 0 Then
                ' Outside compliance buy, the first aggregated row supplies the State WIC ID used
                ' for the lookup.
                Dim dr As WIC.FoodInstruments.dsEBTIssuance.AggregatedRow = mEBTIssuance.DataSet.Aggregated(0)

                If mEBTbenefitmessageMode = EBTBenefitMessageMode.ComplianceBuy Then
                    ' Compliance buy mode takes the household, participant, site and agency ids
                    ' from the buy rather than from the aggregated row.
                    mdsExisting = ServiceAgents.Instance.FoodInstrumentServiceAgent.GetRemainingEbtBenefits(mComplianceBuy.HouseHoldID, mComplianceBuy.StateWicId, mComplianceBuy.ServiceSiteId, mComplianceBuy.AgencyId, True, "000000000000000")
                Else
                    mdsExisting = ServiceAgents.Instance.FoodInstrumentServiceAgent.GetRemainingEbtBenefits(dr.StateWICID, mClinicID, mAgencyID)
                End If


            End If
        Catch ex As Exception

            ' Errors are shown to the user unless the message contains "DT68", in which case they
            ' are ignored silently. Either way the error is not rethrown, so SetUp goes on to fill
            ' the grids.
            If Not ex.Message.Contains("DT68") Then
                MsgBox(ex.Message, MsgBoxStyle.OkOnly, Me.Text)
            End If

        End Try

    End Sub
    ''' <summary>
    ''' Set while code changes grid contents or selection, so the SelectionChanged handlers return
    ''' immediately.
    ''' </summary>
    Private ControlBypass As Boolean = False


#Region "Service Site Redemption Methods"
    ''' <summary>
    ''' Shadows hides any base member with the same name. Returns the combo box's selected item as a
    ''' ServiceSiteParticipant.
    ''' </summary>
    Private Shadows ReadOnly Property SelectedParticipant As ServiceSiteParticipant
        Get
            Return cbSvcSiteRdmptnParticipant.SelectedItem
        End Get
    End Property
    ''' <summary>
    ''' Groups the aggregated rows by State WIC ID and name, giving one combo entry per distinct
    ''' participant. The combo box binds its value to StateWicId and shows FormattedName.
    ''' </summary>
    Private Sub LoadServiceSiteRedemptionParticipantsComboBox()
        Dim sites As IList = (From subset In mEBTIssuance.DataSet.Aggregated
                              Group subset By subset.StateWICID, subset.FirstName, subset.LastName
                              Into Group
                              Select StateWICID, FirstName, LastName, Group).ToList
        Dim participants As List(Of ServiceSiteParticipant) = (From site In sites
                      Select New ServiceSiteParticipant(site.StateWicId, site.FirstName, site.LastName)).ToList

        cbSvcSiteRdmptnParticipant.DataSource = participants
        cbSvcSiteRdmptnParticipant.ValueMember = "StateWicId"
        cbSvcSiteRdmptnParticipant.DisplayMember = "FormattedName"
    End Sub

    ''' <summary>
    ''' Sets the quantity spinner's limit from the first aggregated row for this participant and
    ''' food distribution whose printed FDTU month number equals the current or previous month. For
    ''' example, a Qty of "2" gives a Maximum of 2, a Value of 0, and enables the spinner and Redeem
    ''' button.
    ''' </summary>
    Private Sub SetServiceSiteRedemptionQuantityMaxValue(ByVal StateWicId As String, ByVal FoodDistributionId As String)
        Dim qty As String = (From row In mEBTIssuance.DataSet.Aggregated.Where(Function(as1) as1.FoodDistId = FoodDistributionId AndAlso as1.StateWICID = StateWicId AndAlso (as1.dtPrintedFDTU.Month = Date.Now.Month OrElse as1.dtPrintedFDTU.Month = Date.Now.AddMonths(-1).Month))
                Select rowQty = row.Qty).FirstOrDefault

        ' A missing, empty or unparseable quantity sets the limit to zero and disables redemption.
        If Not qty Is Nothing AndAlso qty.Count > 0 Then
            Dim dblResult As Double
            If Double.TryParse(qty, dblResult) Then
                nudClnRdmptnQty.Value = Decimal.Zero
                nudClnRdmptnQty.Maximum = dblResult
                nudClnRdmptnQty.Enabled = True
                btnRedeem.Enabled = True
            Else
                nudClnRdmptnQty.Maximum = Decimal.Zero
                nudClnRdmptnQty.Enabled = False
                btnRedeem.Enabled = False
            End If
        Else
            nudClnRdmptnQty.Maximum = Decimal.Zero
            nudClnRdmptnQty.Enabled = False
            btnRedeem.Enabled = False
        End If

        ' Restores the amount already recorded for this participant and food, so switching back
        ' shows the earlier entry instead of zero.
        Dim existingSvcsiteItem As ServiceSiteItem = mRedeemedFoodInstrumentItems.Find(StateWicId, FoodDistributionId)
        If Not existingSvcsiteItem Is Nothing AndAlso existingSvcsiteItem.ItemQuantity > Decimal.Zero Then
            nudClnRdmptnQty.Value = Convert.ToDouble(existingSvcsiteItem.ItemQuantity)
        End If
    End Sub
#End Region

#End Region

#Region " Control Event Handlers "
    ''' <summary>
    ''' Picks the help file for compliance buy or normal use, sets the icon, then runs SetUp. SetUp
    ''' reports its own errors.
    ''' </summary>
    Private Sub frmEBTIssuance_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Set the help provider for this form
        If IsComplianceBuy Then
            'this form is used in the Compliance Buy process
            Me.HelpProvider1.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory & HelpIntegration.GetHelpPath(HelpIntegration.MainExecutableEnum.Offline, HelpIntegration.MainExecutableModeEnum.ComplianceBuy)
        Else
            Me.HelpProvider1.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory & HelpIntegration.GetHelpPath(HelpIntegration.MainExecutableEnum.Windows)
        End If

        Me.HelpProvider1.SetHelpNavigator(Me, HelpNavigator.TopicId)
        Me.HelpProvider1.SetHelpKeyword(Me, "33200")


        Me.Icon = mResourceManager.Icons(ResourceManager.IconResourceLocatorTypeEnum.FIPrintOptionsIcon)

        Try

            SetUp()

        Catch ex As Exception

            HandleException(ex, "Issue Benefits")

        Finally

            Me.Cursor = Cursors.Default

        End Try

    End Sub

    ''' <summary>
    ''' Builds the report from a table converted from mAggregatedFIIssuanceList, plus the remaining
    ''' benefits in mdsExisting.
    ''' </summary>
    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click

        Try

            Dim ds As dsEBTIssuance = mEBTIssuance.DataSet
            ds = mCheckProcess.ConvertFIIssuanceListToEBTIssuanceAggregatedTable(mAggregatedFIIssuanceList)

            Dim rptEBTBenefitsIssuance As New frmEBTBenefitIssuanceReport(ds.Aggregated, mdsExisting)
            ' The cardholder member comes from the first aggregated row's State WIC ID. It is an
            ' empty string when there are no rows.
            Dim statewicid As String = ""
            If Me.mEBTIssuance.DataSet.Aggregated.Rows.Count > 0 Then
                Dim drAggr As dsEBTIssuance.AggregatedRow = mEBTIssuance.DataSet.Aggregated(0)
                statewicid = drAggr.StateWICID
            End If

            Dim mbr As Member = ServiceAgents.Instance.ParticipantServicesAgent.GetMember(statewicid)

            rptEBTBenefitsIssuance.PrimaryCardHolder = mbr.FirstName & " " & mbr.LastName
            rptEBTBenefitsIssuance.PrimaryCardHolderID = mbr.StateWicId

            ' Outside compliance buy, the household's EBT primary cardholder, when set, replaces
            ' the member as the cardholder on the report. In compliance buy mode, names and ids
            ' come from the buy itself.
            If ComplianceBuy Is Nothing Then
                Dim hh As Household = ServiceAgents.Instance.ParticipantServicesAgent.GetHousehold(mbr.HouseholdId)
                rptEBTBenefitsIssuance.HouseholdID = hh.HouseholdId
                rptEBTBenefitsIssuance.StateWicID = statewicid
                If hh.EbtPrimaryCardholderID <> "" Then
                    rptEBTBenefitsIssuance.PrimaryCardHolderID = hh.EbtPrimaryCardholderID
                    Dim pmember As Member = ServiceAgents.Instance.ParticipantServicesAgent.GetMember(hh.EbtPrimaryCardholderID)
                    rptEBTBenefitsIssuance.PrimaryCardHolder = pmember.FirstName & " " & pmember.LastName
                End If
            Else
                rptEBTBenefitsIssuance.PrimaryCardHolder = ComplianceBuy.FirstName & " " & ComplianceBuy.LastName
                rptEBTBenefitsIssuance.PrimaryCardHolderID = ComplianceBuy.StateWicId
                rptEBTBenefitsIssuance.HouseholdID = ComplianceBuy.HouseHoldID
            End If

            rptEBTBenefitsIssuance.ShowDialog()
            rptEBTBenefitsIssuance.Dispose()

        Catch ex As Exception

            HandleException(ex, "Issue Benefits")

        Finally

            Me.Cursor = Cursors.Default

        End Try
    End Sub

    ''' <summary>
    ''' Send is disabled before sending so a second click cannot send again. Only an accepted send
    ''' changes the other buttons.
    ''' </summary>
    Private Sub btnSend_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSend.Click

        Try

            Me.Cursor = Cursors.WaitCursor

            btnSend.Enabled = False
            Send()

        Catch ex As Exception

            HandleException(ex, "Issue Benefits")

        Finally

            Me.Cursor = Cursors.Default

        End Try

    End Sub


#Region "Data Grid Selection"

    ''' <summary>
    ''' Grid 1 is the only grid that allows on-site redemption. The selected row must allow it, the
    ''' issuance must not be sent successfully yet, and the first issuance's printed FDTU must fall
    ''' in the current or previous month.
    ''' </summary>
    Private Sub dgvIssuance1_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvIssuance1.SelectionChanged
        If ControlBypass Then Exit Sub

        Try

            If TypeOf sender Is DataGridView Then

                ' The quantity is reset on every selection change, before deciding whether
                ' redemption is allowed.
                nudClnRdmptnQty.Value = Decimal.Zero

                If CType(sender, DataGridView).SelectedRows.Count > 0 AndAlso CType(CType(sender, DataGridView).SelectedRows(0).Cells(dgvcols.AllowClnRdmptn).Value, Boolean) AndAlso lblStatusMsg.Text <> EBTStatusMsgSuccess Then

                    If mEBTIssuance.GetIssuancePrintedFDTU(1).Month = Date.Now.Month OrElse mEBTIssuance.GetIssuancePrintedFDTU(1).Month = Date.Now.AddMonths(-1).Month Then
                        cbSvcSiteRdmptnParticipant.Enabled = True
                        nudClnRdmptnQty.Enabled = True
                        btnRedeem.Enabled = True
                        ' This call can disable the controls again when there is no matching row
                        ' or no parseable quantity.
                        SetServiceSiteRedemptionQuantityMaxValue(SelectedParticipant.StateWicId, dgvIssuance1.SelectedRows(0).Cells(dgvcols.FoodDistId).Value.ToString)
                    Else
                        cbSvcSiteRdmptnParticipant.Enabled = False
                        nudClnRdmptnQty.Enabled = False
                        btnRedeem.Enabled = False
                    End If
                Else
                    cbSvcSiteRdmptnParticipant.Enabled = False
                    nudClnRdmptnQty.Enabled = False
                    btnRedeem.Enabled = False
                End If

                ' Clears the other grids so only one grid has a selection. The bypass stops their
                ' handlers from running and disabling the controls just enabled.
                ControlBypass = True

                dgvIssuance2.ClearSelection()
                dgvIssuance3.ClearSelection()
                dgvIssuance4.ClearSelection()

                ControlBypass = False

            End If

        Catch ex As Exception

            HandleException(ex, "EBT Issuance Grid Selection Changed")

        End Try
    End Sub

    ''' <summary>
    ''' Grids 2 to 4 never allow redemption. Selecting in one disables the redemption controls and
    ''' clears the other grids' selections.
    ''' </summary>
    Private Sub dgvIssuance2_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvIssuance2.SelectionChanged
        If ControlBypass Then Exit Sub

        Try

            cbSvcSiteRdmptnParticipant.Enabled = False
            nudClnRdmptnQty.Value = Decimal.Zero
            nudClnRdmptnQty.Enabled = False
            btnRedeem.Enabled = False

            ControlBypass = True

            dgvIssuance1.ClearSelection()
            dgvIssuance3.ClearSelection()
            dgvIssuance4.ClearSelection()

            ControlBypass = False

        Catch ex As Exception

            HandleException(ex, "EBT Issuance Grid Selection Changed")

        End Try
    End Sub
    Private Sub dgvIssuance3_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvIssuance3.SelectionChanged

        If ControlBypass Then Exit Sub

        Try

            cbSvcSiteRdmptnParticipant.Enabled = False
            nudClnRdmptnQty.Value = Decimal.Zero
            nudClnRdmptnQty.Enabled = False
            btnRedeem.Enabled = False

            ControlBypass = True

            dgvIssuance1.ClearSelection()
            dgvIssuance2.ClearSelection()
            dgvIssuance4.ClearSelection()

            ControlBypass = False

        Catch ex As Exception

            HandleException(ex, "EBT Issuance Grid Selection Changed")

        End Try
    End Sub

    Private Sub dgvIssuance4_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvIssuance4.SelectionChanged

        If ControlBypass Then Exit Sub

        Try

            cbSvcSiteRdmptnParticipant.Enabled = False
            nudClnRdmptnQty.Value = Decimal.Zero
            nudClnRdmptnQty.Enabled = False
            btnRedeem.Enabled = False

            ControlBypass = True

            dgvIssuance1.ClearSelection()
            dgvIssuance2.ClearSelection()
            dgvIssuance3.ClearSelection()

            ControlBypass = False

        Catch ex As Exception

            HandleException(ex, "EBT Issuance Grid Selection Changed")

        End Try
    End Sub
#End Region

#Region "Service Site Redemption Item Control Event Handlers"
    ''' <summary>
    ''' Records the spinner quantity as an on-site redemption of the selected grid 1 food for the
    ''' selected participant. It then refreshes that row's redeemed total and the column's
    ''' visibility.
    ''' </summary>
    Private Sub btnRedeem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnRedeem.Click

        Try

            Me.Cursor = Cursors.WaitCursor

            Dim DistId As Integer
            Dim StatewicId As String
            Dim OnStRdmptnPrvPrc As Decimal
            Dim OnStRdmptnPrc As String = CType(dgvIssuance1.SelectedRows(0).Cells(dgvcols.OnStRdmptnPrc).Value(), String)

            DistId = CType(dgvIssuance1.SelectedRows(0).Cells(dgvcols.FoodDistId).Value(), Integer)
            StatewicId = SelectedParticipant.StateWicId

            Dim fdtu As Date = mEBTIssuance.GetIssuanceFDTU(1)

            Dim fii As New FoodInstrumentItem
            ' The search stops at the first issuance whose first set belongs to the participant.
            ' If no issuance matches, fii stays the empty item created above. If that set's last
            ' searched instrument lacks the distribution id, FirstOrDefault leaves fii as Nothing.
            For Each fi As FoodInstrumentIssuance In mAggregatedFIIssuanceList
                If fi.FoodInstrumentSets(0).StateWicId = StatewicId Then
                    For Each finstr As FoodInstrument In fi.FoodInstrumentSets(0).FoodInstruments
                        fii = (From fiItem In finstr.FoodInstrumentItems.Cast(Of FoodInstrumentItem)()
                               Where fiItem.DistributionItemId = DistId).FirstOrDefault
                        If Not fii Is Nothing Then
                            Exit For
                        End If
                    Next
                    Exit For
                End If
            Next

            ' An existing entry for the same participant and food gets its quantity replaced, not
            ' added to, so redeeming twice keeps only the last amount.
            Dim existingSvcSiteItem As ServiceSiteItem = mRedeemedFoodInstrumentItems.Find(SelectedParticipant.StateWicId, DistId)
            If existingSvcSiteItem Is Nothing Then
                Dim newItem As New ServiceSiteItem(fii)
                newItem.ItemQuantity = nudClnRdmptnQty.Value
                newItem.OnStRdmptnPrc = OnStRdmptnPrc
                newItem.StatewicID = SelectedParticipant.StateWicId
                newItem.FDTU = fdtu
                mRedeemedFoodInstrumentItems.Add(newItem)
                newItem = Nothing
            Else
                existingSvcSiteItem.ItemQuantity = nudClnRdmptnQty.Value
            End If

            ' The redeemed cell is recalculated as the sum over every participant's entry for this
            ' distribution id. For example, 1 for one participant and 2 for another shows 3.
            dgvIssuance1.SelectedRows(0).Cells(dgvcols.QtyRedeemed).Value = 0
            For Each myRedeemedFoodInstrumentItem As ServiceSiteItem In mRedeemedFoodInstrumentItems.List
                If myRedeemedFoodInstrumentItem.DistributionItemId = DistId Then
                    dgvIssuance1.SelectedRows(0).Cells(dgvcols.QtyRedeemed).Value += myRedeemedFoodInstrumentItem.ItemQuantity
                End If
            Next

            ' The redeemed column is shown only while some grid 1 row has a redeemed quantity
            ' above zero. The assignment after the loop also hides it when all rows are zero.
            mHasClinicRedeemedItems = False
            For Each myRow As DataGridViewRow In dgvIssuance1.Rows
                If myRow.Cells(dgvcols.QtyRedeemed).Value > 0 Then
                    dgvIssuance1.Columns(dgvcols.QtyRedeemed).Visible = True
                    mHasClinicRedeemedItems = True
                    Exit For
                End If
            Next

            dgvIssuance1.Columns(dgvcols.QtyRedeemed).Visible = mHasClinicRedeemedItems

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Non-digit keys pass only if IsNumericCharacter accepts their code. Digit keys are dropped
    ''' when the text's character count is greater than the spinner's Maximum value.
    ''' </summary>
    Private Sub nudClnRdmptnQty_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles nudClnRdmptnQty.KeyPress
        If Not IsNumeric(e.KeyChar) Then
            e.Handled = Not IsNumericCharacter(AscW(e.KeyChar))
        Else
            If Asc(e.KeyChar) <> 8 Then
                e.Handled = nudClnRdmptnQty.Text.Length > nudClnRdmptnQty.Maximum
            End If
        End If
    End Sub

    ''' <summary>
    ''' Only marks the key as handled when the value exceeds Maximum. The value itself is left
    ''' unchanged.
    ''' </summary>
    Private Sub nudClnRdmptnQty_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles nudClnRdmptnQty.KeyUp
        If nudClnRdmptnQty.Value > nudClnRdmptnQty.Maximum Then
            e.Handled = True
        End If
    End Sub
#End Region
    ''' <summary>
    ''' Changing the participant recomputes the quantity limit for the selected grid 1 row. Nothing
    ''' happens when grid 1 has no selected row.
    ''' </summary>
    Private Sub cbSvcSiteRdmptnParticipant_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbSvcSiteRdmptnParticipant.SelectedIndexChanged
        If dgvIssuance1.SelectedRows.Count > 0 Then
            SetServiceSiteRedemptionQuantityMaxValue(SelectedParticipant.StateWicId, dgvIssuance1.SelectedRows(0).Cells(dgvcols.FoodDistId).Value.ToString)
        End If
    End Sub
#End Region
End Class
