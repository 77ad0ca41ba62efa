' Shows the detail of one EBT transaction summary row in a form. The constructor fills the header
' labels from the summary row and looks up the staff name by issuance number. It then calls
' LoadGrid. LoadGrid picks the matching history rows, builds a TransactionDetails table with
' category, quantity and UPC descriptions, and binds it to the redemptions grid or the
' transactions grid. All fields must be set before LoadGrid runs, because LoadGrid reads them.
Imports DRALENIA.BPDS.Windows
Imports WIC.FoodInstruments
Imports WIC.Common
Imports WIC.Participant

Public Class frmEBTTransactionHistoryDetail
    Inherits DRALENIA.BPDS.Windows.Forms.Form

#Region " Private Data Members "

    ''' <summary>
    ''' Decides which of the two grids LoadGrid shows and binds.
    ''' </summary>
    Private mIsRedeemed As Boolean
    Private mDetailTable As DataTable
    Private mTransactionHistory As EBTTransactionHistory
    Private mParticipant As WIC.Participant.Participant
    Private mFoodDS As dsFoodInstruments
    Private mSummaryRow As dsEBTTransactionHistory.TransactionSummaryRow
    Private mUPCs As UPCs

#End Region

#Region " Public Properties "

#End Region

#Region " Declarations "

#End Region

#Region " Constructors "

#End Region

#Region " Events "

    Public Sub New(ByRef houseHoldID As String, ByRef cardHolder As String, ByRef transactionHistory As EBTTransactionHistory, _
    ByRef participant As WIC.Participant.Participant, ByRef foodDS As dsFoodInstruments, ByRef summaryRow As dsEBTTransactionHistory.TransactionSummaryRow, ByRef Upcs As UPCs)
        ' This call is required by the Win Form Designer.
        InitializeComponent()

        ' With auto-generation off, binding the details table shows only the columns defined in
        ' the designer.
        dgvTransactions.AutoGenerateColumns = False
        dgvRedemptions.AutoGenerateColumns = False

        ' Add any initialization after the InitializeComponent() call.
        mTransactionHistory = transactionHistory
        mSummaryRow = summaryRow
        mParticipant = participant
        mFoodDS = foodDS

        mIsRedeemed = mSummaryRow.IsRedemption

        mUPCs = Upcs


        ' A summary row with no state WIC ID is shown as an EBT system message, with its
        ' participant first-name value as the message text.
        If mSummaryRow.IsParticipantStateWicIdNull Then
            'adding label for EBT system message input

            lblParticipantName.Text = "EBT System Message"
            lblStateWicId.Visible = False
            lblWicId.Visible = False
            lblStaff.Visible = False
            lblStaffMember.Visible = False

            lblParticipant.Text = If(mSummaryRow.IsParticipantFirstNameNull, String.Empty, mSummaryRow.ParticipantFirstName)

        Else
            lblWicId.Text = If(mSummaryRow.IsParticipantStateWicIdNull, String.Empty, mSummaryRow.ParticipantStateWicId)
            ' The initial is trimmed and followed by ". ", so "Ann", "B ", "Lee" gives "Ann B.
            ' Lee". With no initial the result is "Ann Lee".
            Dim mi As String = If(mSummaryRow.IsParticipantMiddleInitialNull, String.Empty, mSummaryRow.ParticipantMiddleInitial.Trim & ". ")
            lblParticipant.Text = If(mSummaryRow.IsParticipantFirstNameNull, String.Empty, mSummaryRow.ParticipantFirstName) + " " + mi + If(mSummaryRow.IsParticipantLastNameNull, String.Empty, mSummaryRow.ParticipantLastName)

            lblTransaction.Text = mSummaryRow.GetTransactionDescription

            Dim staffName As String
            'for transaction/benefit without EBT card fix
            If mSummaryRow.GetTransactionDescription.Contains("Targeted Recovery") Then
                staffName = (From row In mTransactionHistory.HistoryDataset.TransactionHistoryDetails Where row.IssuanceNumber = mSummaryRow.IssuanceNumber Select If(row.IsVoidUserFirstNameNull, row.IssuerFirstName, row.VoidUserFirstName) + " " + If(row.IsVoidUserLastNameNull, row.IssuerLastName, row.VoidUserLastName)).FirstOrDefault
            Else
                staffName = (From row In mTransactionHistory.HistoryDataset.TransactionHistoryDetails Where row.IssuanceNumber = mSummaryRow.IssuanceNumber Select row.IssuerFirstName + " " + row.IssuerLastName).FirstOrDefault
            End If

            lblStaffMember.Text = staffName

            ' The benefit dates are appended to the panel caption after two spaces.
            pnlDGV.Text &= "  " & If(mSummaryRow.IsBenefitDatesNull, String.Empty, mSummaryRow.BenefitDates)
        End If

        lblHouseHoldID.Text = houseHoldID
        lblCardHolder.Text = cardHolder

        ' LoadGrid must run after mSummaryRow, mIsRedeemed, mFoodDS and mUPCs are assigned above.
        LoadGrid()

        Icon = WIC.Common.ResourceManager.GetIcon(WIC.Common.ResourceManager.IconResourceLocatorTypeEnum.FormTitle, WIC.Common.ResourceManager.IconDimension.X16)
        ' The help file is found relative to the application base directory, one folder up.
        HelpProvider1.HelpNamespace = System.AppDomain.CurrentDomain.BaseDirectory() & "..\help\Clinic.chm"
        HelpProvider1.SetHelpNavigator(Me, HelpNavigator.TopicId)
        HelpProvider1.SetHelpKeyword(Me, "500800")
    End Sub

#End Region

#Region " Methods "

    Private Sub LoadGrid()
        'set redom/trans datagrids
        dgvRedemptions.Visible = mIsRedeemed
        dgvTransactions.Visible = Not mIsRedeemed
        ' Both grids fill the panel, and only the visible one is seen.
        dgvRedemptions.Dock = DockStyle.Fill
        dgvTransactions.Dock = DockStyle.Fill


        ' Rows match the summary row on code, issuance number, date and time, all compared as
        ' strings.
        Dim trans = From dt In mTransactionHistory.HistoryDataset.TransactionHistory _
        Where dt.Field(Of String)("TransactionCode") = mSummaryRow.TransactionCode _
        AndAlso dt.Field(Of String)("IssuanceNumber") = mSummaryRow.IssuanceNumber _
        AndAlso dt.Field(Of String)("TransactionDate") = mSummaryRow.TransactionDate _
        AndAlso dt.Field(Of String)("TransactionTime") = mSummaryRow.TransactionTime

        Dim distinctDt As New dsEBTTransactionHistory.TransactionDetailsDataTable
        ' Holds the summary-key hash of every row already added, so later code 208 rows can be
        ' checked against it.
        Dim hashList As New List(Of Integer)

        For Each transrow As dsEBTTransactionHistory.TransactionHistoryRow In trans
            Dim currentTransHash As Integer = transrow.GetSummaryKeyHash
            'add distinct rows to datatable
            Dim addRow As Boolean
            ' Rows with a code other than 208 are always added. A 208 row is skipped if any
            ' earlier added row had the same hash, so of two 208 rows with equal hashes only the
            ' first appears.
            addRow = transrow.TransactionCode <> "208" 'need to add 208 transactions as is for void checks
            If transrow.TransactionCode = "208" AndAlso Not hashList.Contains(currentTransHash) Then addRow = True

            If addRow Then
                ' The row is added with default values first and filled in below.
                Dim row As dsEBTTransactionHistory.TransactionDetailsRow = distinctDt.Rows.Add
                'Look up cat/subcat description
                Dim catRow As dsFoodInstruments.EbtCatSubcatsRow = mFoodDS.EbtCatSubcats.GetRowByCatSubcat(transrow.Category, transrow.SubCategory)
                ' With no category match, category "02" and quantity 3 become "02 unknown" and "3
                ' units".
                If catRow Is Nothing Then
                    row.CategoryDescription = transrow.Category & " unknown"
                    row.SubCategoryDescription = transrow.SubCategory & " unknown"
                    row.QuantityDescription = transrow.Quantity & " units"
                Else
                    row.CategoryDescription = transrow.Category & " " & catRow.CatDescription
                    row.SubCategoryDescription = transrow.SubCategory & " " & catRow.SubcatDescription
                    ' When UoM is "$$$" no unit is appended. Otherwise quantity 5 with UoM "oz"
                    ' gives "5 oz".
                    row.QuantityDescription = transrow.Quantity & If(catRow.UoM = "$$$", "", " " & catRow.UoM)
                End If

                ' UPC columns are filled only when the history row has a UPC code.
                If Not transrow.IsUpcCdNull Then
                    row.UpcDesc = mUPCs.GetDescriptionByUpcCd(transrow.UpcCd)
                    row.UpcCd = transrow.UpcCd
                End If

                hashList.Add(currentTransHash)
            End If
        Next

        ' Only the grid made visible in LoadGrid receives the table.
        If mIsRedeemed Then
            dgvRedemptions.DataSource = distinctDt
        Else
            dgvTransactions.DataSource = distinctDt
        End If

    End Sub

#End Region

End Class
