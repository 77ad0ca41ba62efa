' Lists the food instruments redeemed at one vendor over a date range, and opens the disposition
' detail for a selected row. The constructor stores the vendor ID and dates and fills the vendor
' labels from a deserialized vendor record. It then binds the grid and formats it. Columns are
' looked up by the data column names held in dgvCols. The detail button takes the selected row's
' benefit number, fetches its disposition through GetFIDetails and shows it in a modal form.
Imports DRALENIA.BPDS.DataAccess
Imports WIC.Common
Imports WIC.FoodInstruments

Public Class frmHiRisk_FoodInstRedeemed : Inherits DRALENIA.BPDS.Windows.Forms.Form
  'Declarations
  Private mVendorID As String = "0"
  Private mDateStart As DateTime
  Private mDateEnd As DateTime
  Friend HelpProvider1 As New System.Windows.Forms.HelpProvider

  Public Sub New(ByVal vendorID As String, ByVal DateStart As DateTime, ByVal DateEnd As DateTime)
    ' The wait cursor is reset in Finally, so it is cleared even when a service call fails. Errors
    ' go to HandleException rather than out of the constructor, so the form can still open with
    ' blank labels or an empty grid.
    Me.Cursor = Cursors.WaitCursor
    Try
      'This call is required by the Windows Form Designer.
      InitializeComponent()
      'Help Provider
      HelpProvider1.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory() + WIC.Common.HelpIntegration.GetHelpPath(WIC.Common.HelpIntegration.MainExecutableEnum.HiRiskVendors, WIC.Common.HelpIntegration.MainExecutableModeEnum.Primary)
      HelpProvider1.SetHelpNavigator(Me, HelpNavigator.TopicId)
      ' With the TopicId navigator, F1 on this form opens topic "31400" in the help file found
      ' under the application's base directory.
      HelpProvider1.SetHelpKeyword(Me, "31400")

      mVendorID = vendorID
      mDateEnd = DateEnd
      mDateStart = DateStart
      Dim vndInfo As WIC.Vendor.VendorInfo = GetVendorInfo(vendorID)
      lblVendor.Text = vndInfo.Vendor.TradeName
      lblVendorID.Text = vndInfo.Vendor.VendorId
      lblStampNumber.Text = vndInfo.Vendor.StampNumber
      ' LoadGrid must run before SetUpGrid, because the formatting needs the columns that data
      ' binding creates.
      LoadGrid()
      SetUpGrid()
    Catch ex As Exception
      HandleException(ex, Me.Text)
    Finally
      Me.Cursor = Cursors.Default
    End Try
  End Sub


  Private Sub btnViewDetail_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnViewDetail.Click
    Dim foodInstDetail As WIC.Windows.FoodInstruments.frmFoodInstrumentDetail = New WIC.Windows.FoodInstruments.frmFoodInstrumentDetail
    Me.Cursor = Cursors.WaitCursor
    Try
      ' The placeholder is replaced only when a row is selected. Otherwise the user gets the
      ' message and no service call is made.
      Dim benefitNum As String = "NOTFOUND"
      If dgv.SelectedRows.Count > 0 Then
        benefitNum = CStr(dgv.SelectedRows(0).Cells(dgvCols.BenefitNumber).Value)
        foodInstDetail.FIDispositionListItem = GetFIDetails(benefitNum)
        foodInstDetail.ShowDialog()
      Else
        MsgBox("Please select a valid row.", MsgBoxStyle.Exclamation, Me.Text)
      End If


    Catch ex As Exception
      HandleException(ex, Me.Text)
    Finally
      ' The detail form is created before the Try, so it is disposed here whether it was shown,
      ' never shown, or failed.
      foodInstDetail.Dispose()
    End Try
    Me.Cursor = Cursors.Default
  End Sub

  Private Sub LoadGrid()
    dgv.Rows.Clear()
    Dim fiDs As DataSet = ServiceAgents.Instance.VendorServicesAgent.GetRedeemedFoodInstrumentsByVendor(mVendorID, mDateStart, mDateEnd)
    ' If the service returns no tables, DataSource is never set and the grid has no columns, which
    ' SetUpGrid checks for.
    If fiDs.Tables.Count > 0 Then
      dgv.DataSource = fiDs.Tables(0)
    End If
  End Sub


  Private Sub SetUpGrid()
    dgv.RowHeadersVisible = False
    dgv.ColumnHeadersHeight = 35
    dgv.AllowUserToResizeRows = False
    dgv.AllowUserToAddRows = False
    dgv.AllowUserToOrderColumns = False
    dgv.SelectionMode = DataGridViewSelectionMode.FullRowSelect
    dgv.MultiSelect = False
    dgv.ReadOnly = True

    ' Returns before any lookup by column name, because an unbound grid has no columns to look up.
    If dgv.Columns.Count = 0 Then Exit Sub
    dgv.Columns(dgvCols.BenefitNumber).HeaderText = "Benefit Number"
    dgv.Columns(dgvCols.PaidDate).HeaderText = "Paid Date"
    dgv.Columns(dgvCols.Household).HeaderText = "Household ID"
    dgv.Columns(dgvCols.PaidAmt).HeaderText = "Paid Amount"
    dgv.Columns(dgvCols.PresentmentAmt).HeaderText = "Presentment Amount"
    dgv.Columns(dgvCols.StateWicID).HeaderText = "State WIC ID"
    dgv.Columns(dgvCols.Name).HeaderText = "Participant Name"

    ' Every column gets right-aligned cells and a MinimumWidth of 25. Hidden columns skip the
    ' header wrap and width settings.
    For Each col As DataGridViewColumn In dgv.Columns
      col.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
      If col.HeaderText <> "Participant Name" Then
        col.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
      Else 'Align Participant Name to Left
        col.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
      End If
      col.MinimumWidth = 25
      If Not col.Visible Then Continue For

      col.HeaderCell.Style.WrapMode = DataGridViewTriState.False
      ' Each visible column is sized to 110% of its preferred width over all cells. For example, a
      ' preferred width of 80 becomes 88.
      col.Width = col.GetPreferredWidth(DataGridViewAutoSizeColumnMode.AllCells, True) * 1.1
      dgv.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.None
    Next
    ' The loop above right-aligned every column's cells, so the participant name is switched back
    ' to left here.
    dgv.Columns(dgvCols.Name).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

    dgv.StandardTab = True
  End Sub

  Private Function GetVendorInfo(ByVal vendorID As String) As WIC.Vendor.VendorInfo
    Dim vndInfo As New WIC.Vendor.VendorInfo
    Try
      ' The service returns the vendor as XML, which is deserialized into the VendorInfo type.
      Dim xmlInfo As String = ServiceAgents.ServiceInstance.VendorServices.GetVendorInfo(vendorID)
      vndInfo = CType( _
        WIC.Common.Utilities.FromXMLToObject(xmlInfo, vndInfo.GetType), _
        WIC.Vendor.VendorInfo)
    Catch ex As Exception
      Throw ex
    End Try

    Return vndInfo
  End Function

  Private Function GetFIDetails(ByVal serialNum As String) As WIC.FoodInstruments.FIDispositionListItem
    'Create the service
    Dim resourceMgr As New WIC.Common.ResourceManager()
    Dim vTranslator As New Translator()
    Dim fiDetailListCollection As WIC.FoodInstruments.FIDispositionListItems = New WIC.FoodInstruments.FIDispositionListItems()
    Dim fiDetailListXML As String = ""
    Dim foodInstrumentService As ServiceAgents.FoodInstrumentServices.FoodInstrumentService = New ServiceAgents.FoodInstrumentServices.FoodInstrumentService()
    Dim appSession As New WIC.Common.SessionSettings()
    appSession = WIC.Common.SessionSettings.Load
    foodInstrumentService = New ServiceAgents.FoodInstrumentServices.FoodInstrumentService()
    ' Keeps the page name of the proxy's built-in URL but puts the services address from the saved
    ' session settings in front of it.
    foodInstrumentService.Url = System.IO.Path.Combine(appSession.WicServicesURL, System.IO.Path.GetFileName(foodInstrumentService.Url))
    'Set up Web Service Credentials to be the same as the current thread
    'When the web service statement is executed on the server side, the code will read from the thread to get user
    foodInstrumentService.PreAuthenticate = True
    foodInstrumentService.Credentials = Security.CredentialProvider.GetCredentials(System.Threading.Thread.CurrentPrincipal.Identity)
    Try
      ' Searches by the trimmed benefit number, with both dates left at DateTime.MinValue.
      fiDetailListXML = foodInstrumentService.GetFoodInstrumentDisposition(ServiceAgents.FoodInstrumentServices.FIDispositionSearchByTypeEnum.BenefitNumber, serialNum.Trim, DateTime.MinValue, DateTime.MinValue, 1)
      vTranslator.fromXML(fiDetailListXML, fiDetailListCollection)

      Dim fiDetailListItem As New WIC.FoodInstruments.FIDispositionListItem
      ' When nothing is found, a new empty item is returned instead of Nothing, so the detail form
      ' still gets an object.
      If fiDetailListCollection.Count > 0 Then
        fiDetailListItem = fiDetailListCollection(0)
      End If
      Return fiDetailListItem
    Catch ex As Exception
      Throw ex
    Finally
      vTranslator = Nothing
    End Try
  End Function

  Private Sub dgv_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dgv.KeyDown
    Try
      Select Case e.KeyCode
        ' Enter or Escape in the grid closes the form with a Cancel result.
        Case Keys.Escape, Keys.Enter
          Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
          Me.Close()
      End Select
    Catch ex As Exception
      HandleException(ex, Me.Text)
    End Try
  End Sub

#Region "Enum Datagrid Config"
  ''' <summary>
  ''' Holds the data column names used as grid column keys. They must match the names in the table
  ''' the vendor service returns, or the lookups in SetUpGrid and btnViewDetail_Click fail.
  ''' </summary>
  Private Class dgvCols
    Public Shared BenefitNumber As String = "Benefit_Number"
    Public Shared StateWicID As String = "StateWicId"
    Public Shared Name As String = "Name"
    Public Shared Household As String = "HouseholdId"
    Public Shared PaidDate As String = "PaidDate"
    Public Shared PaidAmt As String = "PaidAmount"
    Public Shared PresentmentAmt As String = "PresentmentAmt"
  End Class

#End Region

End Class
