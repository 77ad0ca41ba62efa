' Shows a vendor's cost containment figures against a peer group and records an approve or deny
' decision for the occurrence. In Review mode, loading the peer groups selects the vendor's own
' group, and that selection fetches food items whose filtered row counts fill the price,
' over-average and percentage labels. In any other mode the editing controls are disabled, and the
' labels come from a stored summary for the occurrence instead. SaveDecision reads the counts back
' from those labels, so they must be filled before Approve or Deny is clicked. Denied reports the
' outcome once the dialog has closed with OK.
Option Strict On

Imports WIC.Common.ResourceManager

Public Class frmCostContainmentVerification
    Inherits WIC.Windows.Vendor.frmDialogBase

    Private mPeerGroups As WIC.Vendor.PeerGroups
    Private mTranslator As New DRALENIA.BPDS.DataAccess.Translator
    Private ds As DataSet
    ''' <summary>
    ''' Set only after a decision is saved; it stays False when the dialog is cancelled or the save
    ''' throws.
    ''' </summary>
    Private mDenied As Boolean

    Public Sub New(ByVal vendorInfo As WIC.Vendor.VendorInfo)
        MyBase.New()
        Me.InitializeComponent()

        Me.mVendorInfo = vendorInfo
    End Sub

    Public ReadOnly Property Denied() As Boolean
        Get
            Return Me.mDenied
        End Get
    End Property

    Private Sub frmCostContainmentVerification_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.Icon = Icons(IconResourceLocatorTypeEnum.VendorClaims)

        Me.HelpProvider1.HelpNamespace = System.AppDomain.CurrentDomain.BaseDirectory() + WIC.Common.HelpIntegration.GetHelpPath(WIC.Common.HelpIntegration.MainExecutableEnum.Vendor, WIC.Common.HelpIntegration.MainExecutableModeEnum.None)
        Me.HelpProvider1.SetHelpNavigator(Me, HelpNavigator.TopicId)
        Me.HelpProvider1.SetHelpKeyword(Me, "27600")

        Dim myStyle As New DataGridViewCellStyle
        myStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        Me.colDescription.HeaderCell.Style = myStyle

        Me.dgvFoodItems.AutoGenerateColumns = False

        Me.lblVendorID.Text = Me.mVendorInfo.Vendor.VendorId
        Me.lblVendor.Text = Me.mVendorInfo.Vendor.TradeName

        ' The combo is hidden in every mode; the selected group's text is copied into lblPeerGroup
        ' at the end of Load.
        Me.cboPeerGroups.Visible = False

        Select Case Me.mFormMode
            Case Common.FormModeTypeEnum.Review
                Me.chkSendLetter.Visible = True

            Case Else
                ' Disabling the combo makes its SelectedIndexChanged handler skip the food item
                ' fetch, so the summary figures below are not overwritten.
                Me.cboPeerGroups.Enabled = False
                Me.dgvFoodItems.Enabled = False

                Me.btnApprove.Enabled = False
                Me.btnDeny.Enabled = False
                Me.btnCancel.Text = "Close"

                Me.chkSendLetter.Visible = False
                ' Row 0 holds the price count in column 0 and the over-average count in column 1;
                ' for example 40 and 10 give 25.0%.
                Me.ds = ServiceAgents.ServiceInstance.VendorServices.GetCostContainmentSummary(CType(Me.mOccurence.OccurenceID, String))
                If Me.ds.Tables(0).Rows.Count > 0 Then
                    Me.lblPriceCount.Text = CType(Me.ds.Tables(0).Rows(0).Item(0), String)
                    Me.lblOverAverageCount.Text = CType(Me.ds.Tables(0).Rows(0).Item(1), String)
                    ' A zero price count would divide by zero, so the percentage is shown as 0
                    ' formatted with P1 instead.
                    If CDbl(Me.lblPriceCount.Text) > 0 Then
                        Me.lblPercentOverAverage.Text = (CDbl(Me.lblOverAverageCount.Text) / CDbl(Me.lblPriceCount.Text)).ToString("P1")
                    Else
                        Me.lblPercentOverAverage.Text = 0.ToString("P1")
                    End If
                End If
                If mOccurence.Description.ToString.Trim.Length > 0 Then
                    Me.Text = String.Concat(Me.Text, " - ", mOccurence.Description)
                End If
        End Select

        ' Runs after the mode setup so that the Enabled state decided above controls whether food
        ' items are fetched.
        Me.LoadPeerGroups()

        Me.lblPeerGroup.Text = Me.cboPeerGroups.Text
    End Sub 'frmCostContainmentVerification_Load

    Private Sub cboPeerGroups_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboPeerGroups.SelectedIndexChanged
        ' Skips events raised before the control exists, in read-only modes, or while
        ' SelectedValue is not yet a numeric code during binding.
        If ((Me.cboPeerGroups.Created) AndAlso (Me.cboPeerGroups.Enabled) AndAlso IsNumeric(Me.cboPeerGroups.SelectedValue)) Then

            Me.ds = ServiceAgents.ServiceInstance.VendorServices.GetCostContainmentFoodItems(Me.mVendorInfo.Vendor.VendorId, CInt(Me.cboPeerGroups.SelectedValue))

            Me.dgvFoodItems.DataSource = Me.ds.Tables(0)
            ' The table's DefaultView is filtered twice only to count rows: priced items, then
            ' items above average. For example, 30 priced rows with 12 over average show 40.0%.
            Me.ds.Tables(0).DefaultView.RowFilter = "SurveyPrice > 0"
            Me.lblPriceCount.Text = CType(Me.ds.Tables(0).DefaultView.Count, String)
            Me.ds.Tables(0).DefaultView.RowFilter = "PercentDifference > 0"
            Me.lblOverAverageCount.Text = CType(Me.ds.Tables(0).DefaultView.Count, String)
            ' The grid is bound to this table, so clearing the filter makes it show every row
            ' again.
            Me.ds.Tables(0).DefaultView.RowFilter = ""
            If CDbl(Me.lblPriceCount.Text) > 0 Then
                Me.lblPercentOverAverage.Text = (CDbl(Me.lblOverAverageCount.Text) / CDbl(Me.lblPriceCount.Text)).ToString("P1")
            Else
                Me.lblPercentOverAverage.Text = 0.ToString("P1")
            End If
        End If
    End Sub 'cboPeerGroups_SelectedIndexChanged

    Private Sub btnApprove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnApprove.Click
        Me.SaveDecision(True)
    End Sub 'btnApprove_Click

    Private Sub btnDeny_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeny.Click
        Me.SaveDecision(False)
    End Sub 'btnDeny_Click

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
    End Sub 'btnCancel_Click

    Private Sub LoadPeerGroups()
        Try
            Me.mPeerGroups = New WIC.Vendor.PeerGroups
            Me.mTranslator.fromXML(ServiceAgents.ServiceInstance.VendorServices.GetPeerGroups, CType(Me.mPeerGroups, DRALENIA.BPDS.BusinessObjectCollection))

            If Me.mPeerGroups.Count > 0 Then
                Me.mPeerGroups.Sort("PeerGroupCode", DRALENIA.BPDS.DataAccess.SortDirection.Ascending)

                ' Detaching the handler keeps the binding from fetching food items for whichever
                ' group happens to be first.
                RemoveHandler Me.cboPeerGroups.SelectedIndexChanged, AddressOf Me.cboPeerGroups_SelectedIndexChanged
                Me.cboPeerGroups.DataSource = Me.mPeerGroups
                AddHandler Me.cboPeerGroups.SelectedIndexChanged, AddressOf Me.cboPeerGroups_SelectedIndexChanged

                ' Changing the index here fires the reattached handler, which loads the grid for
                ' the vendor's group.
                Me.cboPeerGroups.SelectedValue = Me.mVendorInfo.Vendor.PeerGroupCode

                ' If the vendor's group was already selected after binding, no index change fired,
                ' so the handler is called directly.
                If IsNothing(Me.dgvFoodItems.DataSource) Then
                    Me.cboPeerGroups_SelectedIndexChanged(Nothing, Nothing)
                End If
            Else
                Me.cboPeerGroups.DataSource = Nothing
            End If

        Catch ex As Exception
            Throw ex
        End Try
    End Sub 'LoadPeerGroups

    Private Sub SaveDecision(ByVal Approved As Boolean)
        Dim response As String
        Dim Translator As DRALENIA.BPDS.DataAccess.Translator
        Dim priceCount As Integer
        Dim overAverageCount As Integer

        Try
            Translator = New DRALENIA.BPDS.DataAccess.Translator
            response = Nothing
            priceCount = 0
            overAverageCount = 0

            ' A label that does not hold a number is sent as 0.
            If IsNumeric(Me.lblPriceCount.Text) Then
                priceCount = CInt(Me.lblPriceCount.Text)
            End If

            If IsNumeric(Me.lblOverAverageCount.Text) Then
                overAverageCount = CInt(Me.lblOverAverageCount.Text)
            End If

            response = ServiceAgents.ServiceInstance.VendorServices.SaveCostContainmentDecision(Me.mOccurence.StartDate, Me.mParentId, Me.mParentIsAnEvent, Me.mVendorInfo.Vendor.VendorId, Approved, priceCount, overAverageCount)
            ' The service's XML response is read back into the current occurrence object.
            Translator.ReadXMLResponse(response, CObj(Me.mOccurence), "", "")
            Translator = Nothing

            Me.mDenied = Not Approved

            ' OK is set only after a successful save; on an exception HandleException runs and the
            ' dialog stays open.
            Me.DialogResult = System.Windows.Forms.DialogResult.OK

        Catch ex As Exception
            Me.HandleException(ex, Me.Text)
        End Try
    End Sub 'SaveDecision
End Class
