Imports WIC.Common.Utilities
Imports System.IO
Imports WIC.Common
Imports WIC.Vendor
Imports WIC.Windows.Common

Public Class frmEBTRedemption
  Inherits DRALENIA.BPDS.Windows.Forms.Form

#Region "Private Class"

  ''' <summary>
  ''' Combo item pairing a label with a PurchaseType. ToString supplies the text shown.
  ''' </summary>
  Private Class PurchaseTypeSelection

#Region "Private Member Variables"

    Private mDisplayedPurchase As String
    Private mPurchaseValue As WIC.Common.Utilities.PurchaseType

#End Region

#Region "Public Methods"

    ''' <summary>
    ''' Data structure used to setup the purchase combo box
    ''' </summary>
    ''' <param name="displayString"></param>
    ''' <param name="purchaseValue"></param>
    ''' <remarks></remarks>
    Public Sub New(ByVal displayString As String, _
                   ByVal purchaseValue As PurchaseType)

      mDisplayedPurchase = displayString
      mPurchaseValue = purchaseValue

    End Sub

#End Region

#Region "Public Properties"

    Public ReadOnly Property DisplayedPurchase() As String
      Get

        Return mDisplayedPurchase

      End Get
    End Property

    Public ReadOnly Property PurchaseValue() As WIC.Common.Utilities.PurchaseType
      Get

        Return mPurchaseValue

      End Get
    End Property

#End Region

#Region "Public Overrides"

    ''' <summary>
    ''' Displays the data structure
    ''' </summary>
    ''' <remarks></remarks>
    Public Overrides Function ToString() As String

      Return DisplayedPurchase

    End Function

#End Region

  End Class
#End Region

#Region "Private Constants"

  Private Const formTitle As String = "EBT Redemption Data"

#End Region

#Region "Public Class"
  ''' <summary>
  ''' Item type for the subcategory combo, which binds to the Display and Value properties by name.
  ''' </summary>
  Public Class AddValue

#Region "Private Member Variables"

    Private mDisplay As String
    Private mValue As String

#End Region

#Region "Public Methods"

    ''' <summary>
    ''' Creates a new subcategory structure
    ''' </summary>
    ''' <param name="Display">A string representing the display value (i.e., P - Produce)</param>
    ''' <param name="Value">The subcategory (i.e., P)</param>
    ''' <remarks></remarks>
    Public Sub New(ByVal Display As String, ByVal Value As String)
      mDisplay = Display
      mValue = Value
    End Sub

#End Region

#Region "Public Properties"

    ''' <summary>
    ''' Get the Display value
    ''' </summary>
    ''' <value>String</value>
    ''' <returns>String</returns>
    ''' <remarks></remarks>
    Public ReadOnly Property Display() As String
      Get
        Return mDisplay
      End Get
    End Property

    ''' <summary>
    ''' Get the subcategory
    ''' </summary>
    ''' <value>String</value>
    ''' <returns>String</returns>
    ''' <remarks></remarks>
    Public ReadOnly Property Value() As String
      Get
        Return mValue
      End Get
    End Property

#End Region

  End Class

#End Region

#Region "Private Member Variables"

  Private mEBTRedemption As EBTRedemption
  ''' <summary>
  ''' Keys are the display strings shown in both list boxes and saved in Parameters.xml. Changing
  ''' one breaks lookups for saved parameters.
  ''' </summary>
  Private columnRelation As New Dictionary(Of String, EBTQueryColumns)
  ''' <summary>
  ''' Maps the summary columns the other way, to their display headers.
  ''' </summary>
  Private sumCountColRel As New Dictionary(Of EBTQueryColumns, String)
  ''' <summary>
  ''' Holds the last search result, or Nothing when the last search returned no tables. The
  ''' spreadsheet export reads it.
  ''' </summary>
  Private currentDataSet As System.Data.DataSet = Nothing
  Private mCats As WIC.FoodInstruments.EbtCategories = Nothing
  ''' <summary>
  ''' True until the first category change has seeded the subcategory combo, or Load has finished.
  ''' </summary>
  Private mInitialLoad As Boolean = True

#End Region

#Region "Public Methods"

  ''' <summary>
  ''' Initializes the EBT Redemption form
  ''' </summary>
  ''' <param name="FormIcon"></param>
  ''' <remarks></remarks>
  Public Sub New(ByVal FormIcon As Drawing.Icon)

    ' This call is required by the Windows Form Designer.
    InitializeComponent()

    ' A Nothing icon stays Nothing. Otherwise the form keeps its own copy.
    Me.Icon = FormIcon?.Clone

    ' Add any initialization after the InitializeComponent() call.
    cboComplianceBuy.Enabled = WIC.[Shared].Security.ApplicationManager.CurrentStaffMember.HasPermission(WIC.Security.AccessLevelTypeEnum.Create, WIC.Security.FeatureTypeEnum.Vendor_frmEBTRedemption_Command_btnSave_CboEBTCompBuy)

  End Sub

#End Region

#Region "Private Methods"

  ''' <summary>
  ''' Get all possible columns for the batch file.
  ''' </summary>
  ''' <remarks></remarks>
  Private Sub GetColumns()
    ' Builds the name-to-column map from every EBTQueryColumns value and fills both field lists.
    ' The display list starts with the default columns in enum order. It must run only once,
    ' because Dictionary.Add throws on a repeated key.
    Dim columnString As String = String.Empty

    For Each eBTQueryColumnName As EBTQueryColumns In [Enum].GetValues(GetType(EBTQueryColumns))
      Select Case eBTQueryColumnName
        Case EBTQueryColumns.CardNumber
          columnString = "Card Number"
          columnRelation.Add(columnString, eBTQueryColumnName)
          'Default the Card Number to display for the user.
          lbReportFields.Items.Add(columnString)
        Case EBTQueryColumns.ClaimAmount
          columnString = "Claim Amount"
          columnRelation.Add(columnString, eBTQueryColumnName)
          'Default the Claim Amount to display for the user.
          lbReportFields.Items.Add(columnString)
        Case EBTQueryColumns.ItemCatCode
          columnString = "Category"
          columnRelation.Add(columnString, eBTQueryColumnName)
          'Default the Category to display for the user.
          lbReportFields.Items.Add(columnString)
        Case EBTQueryColumns.ItemSubCategoryCode
          columnString = "Subcategory"
          columnRelation.Add(columnString, eBTQueryColumnName)
          'Default the Subcategory to display for the user.
          lbReportFields.Items.Add(columnString)
        Case EBTQueryColumns.PaidAmount
          columnString = "Paid Amount"
          columnRelation.Add(columnString, eBTQueryColumnName)
          'Default the Paid Amount to display for the user.
          lbReportFields.Items.Add(columnString)
        Case EBTQueryColumns.PurchaseDatetime
          columnString = "Purchase Datetime"
          columnRelation.Add(columnString, eBTQueryColumnName)
          'Default the Purchase Datetime to display for the user.
          lbReportFields.Items.Add(columnString)
        Case EBTQueryColumns.RedeemedQuantity
          columnString = "Redeemed Qty"
          columnRelation.Add(columnString, eBTQueryColumnName)
          'Default the Redeemed Qty to display for the user.
          lbReportFields.Items.Add(columnString)
        Case EBTQueryColumns.TradeName
          columnString = "Vendor name"
          columnRelation.Add(columnString, eBTQueryColumnName)
          'Default the Vendor name to display for the user.
          lbReportFields.Items.Add(columnString)
        Case EBTQueryColumns.UPCCode
          columnString = "UPC"
          columnRelation.Add(columnString, eBTQueryColumnName)
          'Default the UPC to display for the user.
          lbReportFields.Items.Add(columnString)
        Case EBTQueryColumns.UPCPackageSizeUnits
          columnString = "UPC Package Size Units"
          columnRelation.Add(columnString, eBTQueryColumnName)
          'Default the UPC Package Size Units to display for the user.
          lbReportFields.Items.Add(columnString)
        Case EBTQueryColumns.ComplianceBuy
          columnString = "Compliance Buy"
          columnRelation.Add(columnString, eBTQueryColumnName)
          lbAvailableFields.Items.Add(columnString)
        Case EBTQueryColumns.DistItemID
          columnString = "Dist Item ID"
          columnRelation.Add(columnString, eBTQueryColumnName)
          lbAvailableFields.Items.Add(columnString)
        Case EBTQueryColumns.Filename
          columnString = "File Name"
          columnRelation.Add(columnString, eBTQueryColumnName)
          lbAvailableFields.Items.Add(columnString)
        Case EBTQueryColumns.FoodInstrumentID
          columnString = "Food Instrument ID"
          columnRelation.Add(columnString, eBTQueryColumnName)
          lbAvailableFields.Items.Add(columnString)
        Case EBTQueryColumns.PurchaseDate
          columnString = "Purchase Dt"
          columnRelation.Add(columnString, eBTQueryColumnName)
          lbAvailableFields.Items.Add(columnString)
        Case EBTQueryColumns.RedItemID
          columnString = "Red Item ID"
          columnRelation.Add(columnString, eBTQueryColumnName)
          lbAvailableFields.Items.Add(columnString)
        Case EBTQueryColumns.TransCode
          columnString = "Transaction Code"
          columnRelation.Add(columnString, eBTQueryColumnName)
          lbAvailableFields.Items.Add(columnString)
        Case EBTQueryColumns.VendorID
          columnString = "Vendor ID"
          columnRelation.Add(columnString, eBTQueryColumnName)
          lbAvailableFields.Items.Add(columnString)
        Case EBTQueryColumns.ParticipationMonth
          columnString = "Participation Month"
          columnRelation.Add(columnString, eBTQueryColumnName)
          lbAvailableFields.Items.Add(columnString)
        ' Summary columns are kept only in sumCountColRel. They are never offered in the lists and
        ' reach a query only through the summary radio buttons.
        Case EBTQueryColumns.SumPaidAmount
          sumCountColRel.Add(EBTQueryColumns.SumPaidAmount, "Sum Paid Amount")
        Case EBTQueryColumns.SumClaimedAmount
          sumCountColRel.Add(EBTQueryColumns.SumClaimedAmount, "Sum Claimed Amount")
        Case EBTQueryColumns.SumRedeemedQty
          sumCountColRel.Add(EBTQueryColumns.SumRedeemedQty, "Sum Redeemed Qty")
        Case EBTQueryColumns.UPCCount
          sumCountColRel.Add(EBTQueryColumns.UPCCount, "UPC Count")
        Case EBTQueryColumns.DiffClaimedPaid
          sumCountColRel.Add(EBTQueryColumns.DiffClaimedPaid, "Diff Claimed Paid")
        Case EBTQueryColumns.ItemDescription
          columnString = "UPC Description"
          columnRelation.Add(columnString, eBTQueryColumnName)
          lbAvailableFields.Items.Add(columnString)
        ' PaidDatetime is mapped but put in neither list.
        Case EBTQueryColumns.PaidDatetime
          columnString = "PaidDate"
          columnRelation.Add(columnString, eBTQueryColumnName)
        ' Every enum value not listed above maps under the same "Unknown Column" key, so a second
        ' such value throws on the duplicate key.
        Case Else
          columnRelation.Add("Unknown Column", eBTQueryColumnName)
      End Select
    Next

    ' Sorting is switched on after filling, so the available list is alphabetical and fields
    ' returned to it later land in their sorted place. The display list is not sorted, because its
    ' order is the column order.
    lbAvailableFields.Sorted = True

  End Sub

  ''' <summary>
  ''' Get the EBT Redemption Data
  ''' </summary>
  ''' <remarks></remarks>
  Private Sub GetRedemptionData()
    Dim columnsDisplayed As String
    Dim columnsDisplayString As String
    Dim redemptionData As String = String.Empty
    Dim redemptionColumns As New List(Of EBTQueryColumns)
    Dim redemptionDisplayColumns As New List(Of String)
    Dim itemValue As Object
    Dim participationMonth As String
    Dim splitArray() As String

    Dim stringReader As StringReader
    Dim translater As WIC.Common.DataSetTranslator
    Dim categoryString As String = String.Empty
    Dim subcategoryString As String = String.Empty

    ' Reset the report grid
    dgvRedemptionData.DataSource = Nothing
    dgvRedemptionData.Columns.Clear()
    dgvRedemptionData.ColumnCount = 0

    'Create a list of the report columns to display
    For Each itemValue In lbReportFields.Items
      redemptionDisplayColumns.Add(itemValue.ToString)
      ' Every entry in the display list must be a key of columnRelation. A name that is not, such
      ' as one read back from Parameters.xml after a display string was renamed, throws
      ' KeyNotFoundException here.
      redemptionColumns.Add(columnRelation(itemValue.ToString))
    Next

    'Check to what summary radio button was checked,
    'Add the extra column to the list to display.
    If Not rbNone.Checked Then
      ' The summary columns are appended after the display fields. Both lists grow in step, so the
      ' nth display name labels the nth query column. Claimed vs Paid, the final Else, adds three
      ' columns: sum paid, sum claimed and their difference.
      If rbPaidAmt.Checked Then
        'Add to display.
        redemptionDisplayColumns.Add(sumCountColRel(EBTQueryColumns.SumPaidAmount))
        'Add to query.
        redemptionColumns.Add(EBTQueryColumns.SumPaidAmount)
      ElseIf rbClaimedAmt.Checked Then
        'Add to display.
        redemptionDisplayColumns.Add(sumCountColRel(EBTQueryColumns.SumClaimedAmount))
        'Add to query.
        redemptionColumns.Add(EBTQueryColumns.SumClaimedAmount)
      ElseIf rbRedeemedQty.Checked Then
        'Add to display.
        redemptionDisplayColumns.Add(sumCountColRel(EBTQueryColumns.SumRedeemedQty))
        'Add to query.
        redemptionColumns.Add(EBTQueryColumns.SumRedeemedQty)
      ElseIf rbUPCCt.Checked Then
        'Add to display.
        redemptionDisplayColumns.Add(sumCountColRel(EBTQueryColumns.UPCCount))
        'Add to query.
        redemptionColumns.Add(EBTQueryColumns.UPCCount)
      Else
        'Add to display and to query.
        redemptionDisplayColumns.Add(sumCountColRel(EBTQueryColumns.SumPaidAmount))
        redemptionColumns.Add(EBTQueryColumns.SumPaidAmount)
        redemptionDisplayColumns.Add(sumCountColRel(EBTQueryColumns.SumClaimedAmount))
        redemptionColumns.Add(EBTQueryColumns.SumClaimedAmount)
        redemptionDisplayColumns.Add(sumCountColRel(EBTQueryColumns.DiffClaimedPaid))
        redemptionColumns.Add(EBTQueryColumns.DiffClaimedPaid)
      End If
    End If

    'Convert the list to XML strings to send the list of columns to display
    'and the list of the columns to collect.
    columnsDisplayed = FromObjectToXML(redemptionDisplayColumns)
    columnsDisplayString = FromObjectToXML(redemptionColumns)


    'Set Category if one is selected
    categoryString = IIf(String.IsNullOrEmpty(cboCategory.SelectedValue), String.Empty, cboCategory.SelectedValue)

    'Set Subcategory if one is selected
    subcategoryString = IIf(String.IsNullOrEmpty(cboSubcategory.SelectedValue), String.Empty, cboSubcategory.SelectedValue)

    ' An untouched mask shows only "/", the designer's initial text. Both that and an empty string
    ' mean no month was entered, and an empty string is sent.
    If umeParticipationMonth.Text <> String.Empty AndAlso umeParticipationMonth.Text <> "/" Then
      participationMonth = umeParticipationMonth.Text
      splitArray = umeParticipationMonth.Text.Split("/")
      ' The mask 99/9999 gives text in the form "MM/YYYY". It is split on the slash into {"MM",
      ' "YYYY"} and rejoined as "YYYYMM", so the month moves after the year.
      participationMonth = splitArray(1) & splitArray(0)
    Else
      participationMonth = String.Empty
    End If

    'Execute the search
    redemptionData = ServiceAgents.ServiceInstance.VendorServices().GetRedemptionData( _
                         columnsDisplayed, _
                         columnsDisplayString, _
                         cccStartDate.Value, _
                         cccEnddate.Value, _
                         cboVendor.SelectedValue.ToString(), _
                         cboComplianceBuy.SelectedItem.PurchaseValue, _
                         umeCardNumber.Text, _
                         umeUPCCode.Text, _
                         categoryString, _
                         subcategoryString, _
                         participationMonth, _
                         cbApplyCutOff.Checked)

    translater = New DataSetTranslator()
    ' Runs before the current data set is disposed, so a failure here leaves currentDataSet
    ' holding the previous result, although the grid has already been cleared above.
    translater.CheckForException(redemptionData)
    stringReader = New StringReader(redemptionData)

    'Dispose the current dataset first.
    If currentDataSet IsNot Nothing Then
      currentDataSet.Dispose()
    End If

    currentDataSet = New System.Data.DataSet
    currentDataSet.ReadXml(stringReader)

    'Make sure we have data to show
    If currentDataSet.Tables.Count = 0 Then
      currentDataSet.Dispose()
      MsgBox("No results found.", MsgBoxStyle.Exclamation, formTitle)
      currentDataSet = Nothing
    Else
      'Show the data in the grid
      dgvRedemptionData.DataSource = currentDataSet.Tables.Item(0)
      dgvRedemptionData.Refresh()
    End If

  End Sub

  ''' <summary>
  ''' Gets the summary option from the selected radio button
  ''' </summary>
  ''' <remarks></remarks>
  Private Function SummaryOptionFromRadioButtons() As EBTRedemptionParameter.SummaryOptions

    ' Exactly one radio button is expected to be checked. Anything other than the first five is
    ' treated as Claimed vs Paid.
    If rbNone.Checked Then
      Return EBTRedemptionParameter.SummaryOptions.None
    ElseIf rbPaidAmt.Checked Then
      Return EBTRedemptionParameter.SummaryOptions.PaidAmount
    ElseIf rbClaimedAmt.Checked Then
      Return EBTRedemptionParameter.SummaryOptions.ClaimedAmount
    ElseIf rbRedeemedQty.Checked Then
      Return EBTRedemptionParameter.SummaryOptions.RedeemedQuantity
    ElseIf rbUPCCt.Checked Then
      Return EBTRedemptionParameter.SummaryOptions.UPCCount
    Else
      Return EBTRedemptionParameter.SummaryOptions.ClaimedVsPaid
    End If

  End Function

  ''' <summary>
  ''' Displays a dialog box for saving a file
  ''' </summary>
  ''' <returns>String represents the new file path</returns>
  ''' <remarks></remarks>
  Private Function GetExportFilepath(ByVal defaultFileName As String, ByVal filter As String) As String

    Dim saveFile As New Global.System.Windows.Forms.SaveFileDialog
    Dim dlgResult As Global.System.Windows.Forms.DialogResult
    Dim filepath As String

    Try
      ' Set the dialog properties
      With saveFile
        .CheckPathExists = True
        .Filter = filter
        .ValidateNames = True
        .Title = "Save File As"
        .OverwritePrompt = True
        .AddExtension = True
        .FileName = defaultFileName

        ' Show the dialog to the user
        dlgResult = .ShowDialog()

        ' Process the results
        If dlgResult = Global.System.Windows.Forms.DialogResult.OK Then
          filepath = .FileName
        Else
          ' An empty path means the dialog was cancelled. Both callers test Length > 0.
          filepath = ""
        End If
      End With

      Return filepath

    Catch ex As Exception
      Throw ex

    End Try

  End Function

  ''' <summary>
  ''' Exports data to an Excel File
  ''' </summary>
  ''' <param name="filename">The name of the file to be exported</param>
  ''' <remarks></remarks>
  Private Sub ExportRedemptionDataExcelFile(ByVal filename As String)

    Dim sheets() As String = New String() {"Redemption Data File"}

    If currentDataSet Is Nothing Then
      MsgBox("There is no data to export to Excel.", MsgBoxStyle.Exclamation, formTitle)
      Return
    End If

    Me.Cursor = Cursors.WaitCursor
    Try
      CreateExcelWorkbook(filename, sheets, currentDataSet, True)
    Finally
      Me.Cursor = Cursors.Default
    End Try

  End Sub

  ''' <summary>
  ''' Exports data to a CSV file
  ''' </summary>
  ''' <remarks></remarks>
  Private Sub ExportRedemptionDataCSVFile()

    Dim filename As String
    Dim data As String

    ' The CSV export works from the grid rows, while the spreadsheet export works from
    ' currentDataSet.
    If dgvRedemptionData.Rows Is Nothing OrElse dgvRedemptionData.RowCount = 0 Then
      MsgBox("There is no data to export to CSV file.", MsgBoxStyle.Exclamation, formTitle)
      Return
    End If

    ' AddExtension appends .CSV when the user types a name without it.
    filename = GetExportFilepath("RedemptionData", "*.CSV|*.CSV")
    If filename.Length > 0 Then
      data = dgvRedemptionData.ConvertToCsvText()
      File.WriteAllText(filename, data)
      MsgBox("Redemption Data file successfully exported to: " + ControlChars.NewLine + ControlChars.NewLine + filename, MsgBoxStyle.Information, formTitle)
    End If

  End Sub

  ''' <summary>
  ''' Checks the datetime fields
  ''' </summary>
  ''' <returns></returns>
  ''' <remarks></remarks>
  Private Function FormValidatesOk() As Boolean

    ' A cleared calendar control can report Nothing or DBNull, so both are checked before CDate.
    If cccStartDate.Value Is Nothing OrElse cccStartDate.Value Is DBNull.Value Then
      MsgBox("An entry is required for Purchase Start Dt.", MsgBoxStyle.Exclamation, formTitle)
      Return False
    ElseIf cccEnddate.Value Is Nothing OrElse cccEnddate.Value Is DBNull.Value Then
      MsgBox("An entry is required for Purchase End Dt.", MsgBoxStyle.Exclamation, formTitle)
      Return False
    ElseIf CDate(cccStartDate.Value) > CDate(cccEnddate.Value) Then
      MsgBox("The Purchase End Dt must be greater than or equal to the Purchase Start Dt.", MsgBoxStyle.Exclamation, formTitle)
      Return False
    ElseIf lbReportFields.Items.Count = 0 Then
      ' At least one display field is required. Summary columns alone are never queried.
      MsgBox("Please specify search criteria.", MsgBoxStyle.Exclamation, formTitle)
      Return False
    End If

    Return True

  End Function

  ''' <summary>
  ''' This routine checks to see if a certain column is displayed in the list
  ''' if it is then warn the user that this column might not display correctly.
  ''' </summary>
  ''' <param name="colValue"></param>
  ''' <param name="radioButtonName"></param>
  ''' <remarks></remarks>
  Private Sub CheckColumnsDisplayed(ByVal colValue As EBTQueryColumns, ByVal radioButtonName As String)
    Dim itemValue As Object

    'Run through list of available fields to report and see if there is a warning.
    For Each itemValue In lbReportFields.Items
      ' Stops after the first match, so one call gives at most one warning. The radio handlers
      ' call it once for each column they check.
      If columnRelation(itemValue.ToString) = colValue Then
        DisplayActionWarning("Selecting the " & radioButtonName & " radio button while the """ & itemValue.ToString & """ field is displayed")
        Exit For
      End If
    Next

  End Sub

  ''' <summary>
  ''' With the Column just added the user, need to see
  ''' if a radio button is selected that does not display
  ''' correctly.
  ''' </summary>
  ''' <param name="columnName"></param>
  ''' <remarks></remarks>
  Private Sub CheckRadioButtons(ByVal columnName As String)
    Dim displayWarning As Boolean = False
    Dim warningString As String = String.Empty

    If Not rbNone.Checked Then
      ' A Purchase Datetime field warns under any summary option, so it is tested before the
      ' per-button cases.
      If columnRelation(columnName) = EBTQueryColumns.PurchaseDatetime Then
        displayWarning = True
        warningString = "any except the None"
      ElseIf rbPaidAmt.Checked Then
        If columnRelation(columnName) = EBTQueryColumns.PaidAmount Then
          displayWarning = True
          warningString = "the Paid Amount"
        End If
      ElseIf rbClaimedAmt.Checked Then
        If columnRelation(columnName) = EBTQueryColumns.ClaimAmount Then
          displayWarning = True
          warningString = "the Claimed Amount"
        End If
      ElseIf rbRedeemedQty.Checked Then
        If columnRelation(columnName) = EBTQueryColumns.RedeemedQuantity Then
          displayWarning = True
          warningString = "the Redeemed Quantity"
        End If
      ElseIf rbUPCCt.Checked Then
        If columnRelation(columnName) = EBTQueryColumns.UPCCode Then
          displayWarning = True
          warningString = "the UPC Count"
        End If
      ElseIf rbClaimedVsPaid.Checked Then
        Select Case columnRelation(columnName)
          Case EBTQueryColumns.PaidAmount, EBTQueryColumns.ClaimAmount
            displayWarning = True
            warningString = "the Claimed Vs Paid"
        End Select
      End If
    End If

    'Display the warnings to the user
    If displayWarning Then
      DisplayActionWarning("Displaying field """ & columnName & """ while " & warningString & " radio button is selected")
    End If

  End Sub

  ''' <summary>
  ''' Displays the action warning message for the user
  ''' </summary>
  ''' <param name="warningString">String displayed</param>
  ''' <remarks></remarks>
  Private Sub DisplayActionWarning(ByVal warningString As String)

    MsgBox(warningString & " is not recommended." & ControlChars.CrLf & "The search results may not be meaningful.", MsgBoxStyle.Exclamation, formTitle)

  End Sub

  ''' <summary>
  ''' Initializes the EBT redemption vendor data
  ''' </summary>
  ''' <remarks></remarks>
  Private Sub Initialize()

    ' Vendor data is fetched once here. The combo binds to its Vendor table at the end of Load.
    mEBTRedemption = New EBTRedemption(GetEBTRedemption)

  End Sub

  ''' <summary>
  ''' Retrieves the EBT Redemption data
  ''' </summary>
  ''' <returns>A dsEBTRedemption dataset containing the vendor data</returns>
  ''' <remarks></remarks>
  Private Function GetEBTRedemption() As dsEBTRedemption

    Dim vendorsXml As String = String.Empty
    Dim stringReader As StringReader
    Dim dataset As dsEBTRedemption

    vendorsXml = ServiceAgents.ServiceInstance.VendorServices().GetRedemptionVendors()

    Dim myTranslator As New DataSetTranslator
    myTranslator.CheckForException(vendorsXml)

    'put the xml into a dataset
    stringReader = New StringReader(vendorsXml)
    dataset = New dsEBTRedemption
    dataset.ReadXml(stringReader)

    Return dataset

  End Function

#Region "Event Handlers"

  ''' <summary>
  ''' Move the list box selection up one
  ''' </summary>
  ''' <param name="sender">Object sending event</param>
  ''' <param name="e">Event variable from sender</param>
  ''' <remarks></remarks>
  Private Sub btnUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUp.Click

    Dim i As Integer
    Dim strTemp As Object

    ' Once the selection moves to i - 1, later iterations no longer match, so each click moves the
    ' item one place.
    Try
      'For each item in the list...
      For i = 0 To lbReportFields.Items.Count - 1
        'If the item is selected...
        If lbReportFields.SelectedIndex = i Then
          'If the item is not the first item in the list...
          If i > 0 Then
            'Remove the item, hold the value in a temp variable
            strTemp = lbReportFields.Items(i)
            ' Items are removed by value, which moves the right entry only while list entries are
            ' unique. The display names from GetColumns are unique.
            lbReportFields.Items.Remove(strTemp)
            'Insert the item, with temp variable above the selected item
            lbReportFields.Items.Insert(i - 1, strTemp)
            'Point to the newly moved item
            lbReportFields.SelectedIndex = i - 1
          End If
        End If
      Next

    Catch ex As Exception
      HandleException(ex, Me.Text)

    End Try

  End Sub

  ''' <summary>
  ''' Move the list box selection down one
  ''' </summary>
  ''' <param name="sender">Object sending the event</param>
  ''' <param name="e">Variable containing 'sender' properties</param>
  ''' <remarks></remarks>
  Private Sub btnDown_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDown.Click

    Dim strTemp As Object

    Try
      'If the item is not the last item in the list
      'and the item is selected...
      If lbReportFields.SelectedIndex >= 0 AndAlso lbReportFields.SelectedIndex < lbReportFields.Items.Count - 1 Then
        'Remove the item below the selected, hold the value in a temp variable
        strTemp = lbReportFields.Items(lbReportFields.SelectedIndex + 1)
        ' Moving the entry below the selection up one place is what moves the selected entry down.
        ' Removal is by value, as in btnUp_Click.
        lbReportFields.Items.Remove(strTemp)
        'Place the item above the selected one
        lbReportFields.Items.Insert(lbReportFields.SelectedIndex, strTemp)
      End If

    Catch ex As Exception
      HandleException(ex, Me.Text)

    End Try

  End Sub

  ''' <summary>
  ''' Load the search criteria parameters
  ''' </summary>
  ''' <param name="sender">Control sending the event</param>
  ''' <param name="e">Variant sent from the sender object</param>
  ''' <remarks></remarks>
  Private Sub btnLoadParameters_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLoadParameters.Click

    Try
      ' Load and save share Parameters.xml in the application's startup folder.
      If Not FileIO.FileSystem.FileExists(Application.StartupPath & "\Parameters.xml") Then
        MsgBox("There are no parameters to load.", MsgBoxStyle.Exclamation, formTitle)
        Return
      End If

      Dim frm As New frmEBTLoadParameters(Me.Icon)
      Try
      If frm.ShowDialog = DialogResult.OK AndAlso frm.SelectedParameter IsNot Nothing Then
        ' Both lists are replaced from the file. Entries must be display names known to
        ' columnRelation, or the next search fails.
        lbAvailableFields.Items.Clear()
        For Each value In frm.SelectedParameter.AvailableFields
          lbAvailableFields.Items.Add(value)
        Next

        lbReportFields.Items.Clear()
        For Each value In frm.SelectedParameter.DisplayFields
          lbReportFields.Items.Add(value)
        Next

        cccStartDate.Value = frm.SelectedParameter.StartDate
        cccEnddate.Value = frm.SelectedParameter.EndDate

        ' A saved index past the end of the current vendor list throws
        ' ArgumentOutOfRangeException, which is reported by the handler below.
        cboVendor.SelectedIndex = frm.SelectedParameter.VendorSelectIndex
        ' The purchase type is restored only for users allowed to change it. Others keep the
        ' default set at load.
        If cboComplianceBuy.Enabled Then
          For Each purchaseType As PurchaseTypeSelection In cboComplianceBuy.Items
            If purchaseType.PurchaseValue = frm.SelectedParameter.PurchaseSelection Then
              cboComplianceBuy.SelectedItem = purchaseType
              Exit For
            End If
          Next
        End If
        umeCardNumber.Text = frm.SelectedParameter.CardNumber
        umeUPCCode.Text = frm.SelectedParameter.UPCCode

        cbApplyCutOff.Checked = frm.SelectedParameter.ApplyCutoff

        umeParticipationMonth.Text = frm.SelectedParameter.ParticipationMonth

        ' Setting a radio button raises its CheckedChanged handler, so loading parameters can show
        ' the same column warnings as clicking.
        Select Case frm.SelectedParameter.SummaryOption
          Case EBTRedemptionParameter.SummaryOptions.None
            rbNone.Checked = True
          Case EBTRedemptionParameter.SummaryOptions.PaidAmount
            rbPaidAmt.Checked = True
          Case EBTRedemptionParameter.SummaryOptions.ClaimedAmount
            rbClaimedAmt.Checked = True
          Case EBTRedemptionParameter.SummaryOptions.RedeemedQuantity
            rbRedeemedQty.Checked = True
          Case EBTRedemptionParameter.SummaryOptions.UPCCount
            rbUPCCt.Checked = True
          Case Else
            rbClaimedVsPaid.Checked = True
        End Select

      End If
      Finally
        frm.Dispose()
        frm = Nothing
      End Try

    Catch ex As Exception
      HandleException(ex, Me.Text)

    End Try

  End Sub

  ''' <summary>
  ''' Save the current parameters
  ''' </summary>
  ''' <param name="sender">Control sending the event</param>
  ''' <param name="e">Variant sent from the sender object</param>
  ''' <remarks></remarks>
  Private Sub btnSaveParameters_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPaveParameters.Click

    Dim saveParameterForm As New frmEBTSaveParameters
    Dim newParameter As EBTRedemptionParameter
    Dim existingParameters As New List(Of EBTRedemptionParameter)
    Dim parameterValid As Boolean = False
    Dim tempName As String = String.Empty

    saveParameterForm.StartPosition = FormStartPosition.CenterParent

    ' Parameters can only be saved when they would pass the search validation.
    If FormValidatesOk() Then

      Try

        'Get the list of existing parameters
        Dim xmlSerializer As New System.Xml.Serialization.XmlSerializer(existingParameters.GetType)
        If FileIO.FileSystem.FileExists(Application.StartupPath & "\Parameters.xml") Then
          Dim FromFileStream As New System.IO.StreamReader(Application.StartupPath & "\Parameters.xml")
          ' A file that cannot be deserialized throws here. The error is reported and nothing is
          ' saved.
          Try
            existingParameters = CType(xmlSerializer.Deserialize(FromFileStream), List(Of EBTRedemptionParameter))
          Finally
            FromFileStream.Close()
          End Try
        End If

        ' The name dialog is shown again until a usable name is entered or the user cancels. On
        ' cancel parameterValid is always False, because a True value leaves the loop through Exit
        ' Do.
        Do While saveParameterForm.ShowDialog = DialogResult.OK
          'Get the name of the new parameter
          tempName = saveParameterForm.textParameterName.Text.Trim
          parameterValid = True
          If tempName = String.Empty Then
            MsgBox("An entry is required for the Parameter.", MsgBoxStyle.Exclamation, formTitle)
            parameterValid = False
          Else

            For Each parameter As EBTRedemptionParameter In existingParameters
              If parameter.Name = tempName Then
                If MsgBox("A parameter with the name " & tempName & " already exists." & ControlChars.NewLine & "Do you want to replace it?", MsgBoxStyle.Exclamation Or MsgBoxStyle.YesNo, formTitle) = MsgBoxResult.Yes Then
                  ' Removing inside For Each is followed at once by Exit For, so the enumerator
                  ' never moves over the changed list.
                  existingParameters.Remove(parameter)
                  Exit For
                Else
                  ' Declining the replacement clears the name and shows the dialog again.
                  saveParameterForm.textParameterName.Text = String.Empty
                  parameterValid = False
                  Exit For
                End If
              End If
            Next

          End If
          If parameterValid Then
            Exit Do
          End If
        Loop

        'If there were no problems then lets build the parameter
        'set it up with the current selections
        If parameterValid Then
          'Start building the new parameters
          newParameter = New EBTRedemptionParameter

          newParameter.Name = tempName

          ' Both field lists are stored, so loading restores the available list as well as the
          ' display list and its order.
          newParameter.AvailableFields = New List(Of Object)

          For Each item As Object In lbAvailableFields.Items
            newParameter.AvailableFields.Add(item)
          Next

          newParameter.DisplayFields = New List(Of Object)
          For Each item As Object In lbReportFields.Items
            newParameter.DisplayFields.Add(item)
          Next

          newParameter.StartDate = cccStartDate.Value
          newParameter.EndDate = cccEnddate.Value

          ' The vendor is stored by list position, not by VendorID. It restores the same vendor
          ' only while the vendor list keeps the same order.
          newParameter.VendorSelectIndex = cboVendor.SelectedIndex

          newParameter.PurchaseSelection = cboComplianceBuy.SelectedItem.PurchaseValue

          newParameter.CardNumber = umeCardNumber.Text
          newParameter.UPCCode = umeUPCCode.Text

          newParameter.ApplyCutoff = cbApplyCutOff.Checked

          newParameter.ParticipationMonth = umeParticipationMonth.Text

          newParameter.SummaryOption = SummaryOptionFromRadioButtons()

          existingParameters.Add(newParameter)

          ' The whole list, including the replaced or new entry, is rewritten to the same file the
          ' load button reads.
          Dim ToFileStream As New System.IO.StreamWriter(Application.StartupPath & "\Parameters.xml")
          xmlSerializer.Serialize(ToFileStream, existingParameters)
          ToFileStream.Close()

        End If

      Catch ex As Exception
        HandleException(ex, Me.Text)

      Finally
        If saveParameterForm IsNot Nothing Then
          saveParameterForm.Dispose()
          saveParameterForm = Nothing
        End If

      End Try

    End If

  End Sub

  ''' <summary>
  ''' Adds an item from the available field list to the display 
  ''' field list 
  ''' </summary>
  ''' <param name="sender">Object sending event</param>
  ''' <param name="e">Event variable from sender</param>
  ''' <remarks></remarks>
  Private Sub btnAddField_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddField.Click

    Try
      If Not lbAvailableFields.SelectedItem Is Nothing Then
        Dim fieldName As String
        Dim lastSelectedIndex As Integer

        'Add the item above the selected one to the display field list
        fieldName = lbAvailableFields.SelectedItem.ToString

        ' A new field goes above the selected display field, or at the end when none is selected.
        If lbReportFields.SelectedIndex >= 0 Then
          lbReportFields.Items.Insert(lbReportFields.SelectedIndex, lbAvailableFields.SelectedItem)
        Else
          lbReportFields.Items.Add(lbAvailableFields.SelectedItem)
        End If

        'Remove the item from the available fields and keep it selected
        lastSelectedIndex = lbAvailableFields.SelectedIndex
        lbAvailableFields.Items.RemoveAt(lbAvailableFields.SelectedIndex)

        'If the last item in the list wasn't selected just select the next
        'item in the list. If the last item was removed keep the last item
        'selected.
        If lastSelectedIndex < lbAvailableFields.Items.Count Then
          lbAvailableFields.SelectedIndex = lastSelectedIndex
        End If

        'If the radio button in a certain state
        'the user might get a warning message.
        CheckRadioButtons(fieldName)

      End If

    Catch ex As Exception
      HandleException(ex, Me.Text)

    End Try

  End Sub

  ''' <summary>
  ''' Removes a selected item from the search criteria field list
  ''' </summary>
  ''' <param name="sender">Object sending event</param>
  ''' <param name="e">Event variable from sender</param>
  ''' <remarks></remarks>
  Private Sub btnRemoveField_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRemoveField.Click

    Try
      If Not lbReportFields.SelectedItem Is Nothing Then
        Dim lastSelectedIndex As Integer

        ' The available list is sorted, so the field returns to its alphabetical place.
        lbAvailableFields.Items.Add(lbReportFields.SelectedItem)

        lastSelectedIndex = lbReportFields.SelectedIndex
        lbReportFields.Items.RemoveAt(lbReportFields.SelectedIndex)

        'If the last item in the list wasn't selected just select the next
        'item in the list. If the last item was removed keep the last item
        'selected.
        If lastSelectedIndex < lbReportFields.Items.Count Then
          lbReportFields.SelectedIndex = lastSelectedIndex
        End If
      End If

    Catch ex As Exception
      HandleException(ex, Me.Text)

    End Try

  End Sub

  ''' <summary>
  ''' Gets the EBT Redemption data
  ''' </summary>
  ''' <param name="sender">Object sending event</param>
  ''' <param name="e">Event variable from sender</param>
  ''' <remarks></remarks>
  Private Sub btnBatchFileSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBatchFileSearch.Click

    If FormValidatesOk() Then
      Me.Cursor = Cursors.WaitCursor
      Try
        GetRedemptionData()
      Catch ex As Exception
        HandleException(ex, Me.Text)
      Finally
        Me.Cursor = Cursors.Default
      End Try
    End If

  End Sub

  ''' <summary>
  ''' Execute the Form Load Event
  ''' </summary>
  ''' <param name="sender">Object sending event</param>
  ''' <param name="e">Event variable from sender</param>
  ''' <remarks></remarks>
  Private Sub frmEBTRedemption_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    Dim eBTCats As WIC.FoodInstruments.dsFoodInstruments
    Dim eBTcat As WIC.FoodInstruments.dsFoodInstruments.EbtCatSubcatsRow

    'Populate the column name to display.
    GetColumns()

    'This default the Time frame to a month before Today's date.
    cccStartDate.Value = Date.Today.AddMonths(-1)
    cccEnddate.Value = Date.Today

    Me.Cursor = Cursors.WaitCursor
    ' The help file is looked up in a help folder one level above the application's base
    ' directory.
    HelpProvider1.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory & "..\help\" & "Vendor.chm"
    HelpProvider1.SetHelpNavigator(Me, HelpNavigator.TopicId)
    HelpProvider1.SetHelpKeyword(Me, "50800")

    ' The designer's plain-string items are replaced with PurchaseTypeSelection objects because
    ' the search and the save read SelectedItem.PurchaseValue late-bound. A plain string item
    ' would fail there.
    cboComplianceBuy.Items.Clear()
    cboComplianceBuy.Items.Add(New PurchaseTypeSelection("All Purchases", PurchaseType.AllPurchases))
    cboComplianceBuy.Items.Add(New PurchaseTypeSelection("Part Purchases Only", PurchaseType.AllParticipant))
    cboComplianceBuy.Items.Add(New PurchaseTypeSelection("Comp Buys Only", PurchaseType.CompBuy))
    ' Index 1 makes "Part Purchases Only" the default. It stays the default after loading
    ' parameters when the combo is disabled.
    cboComplianceBuy.SelectedIndex = 1

    cboCategory.Items.Clear()

    eBTCats = WIC.ServiceAgents.Instance.FoodInstrumentServiceAgent().GetEbtCatSubcatDataset(False)
    mCats = New WIC.FoodInstruments.EbtCategories(eBTCats)

    eBTcat = eBTCats.EbtCatSubcats.NewRow()
    eBTcat.Cat = "--"
    eBTcat.Subcat = "---"
    eBTcat.CatDescription = "EMPTY"
    eBTcat.SubcatDescription = "EMPTY"
    eBTcat.CatDisplay = String.Empty
    eBTcat.SubcatDisplay = String.Empty
    eBTcat.Display = String.Empty
    eBTcat.UoM = String.Empty
    eBTcat.Active = String.Empty
    eBTcat.Mapped = String.Empty
    eBTcat.Flag = String.Empty
    eBTcat.ShortDesc = String.Empty
    eBTcat.IssuedTo = String.Empty
    ' eBTcat was created from eBTCats' table, and a DataRow can only be inserted into the table
    ' that created it, so this requires mCats.DataSet to be eBTCats itself. Position 0 makes the
    ' placeholder the first category, which is selected below. Its empty Active value keeps it out
    ' of the "Active = 'Y'" subcategory filter.
    mCats.DataSet.Tables("EbtCatSubcats").Rows.InsertAt(eBTcat, 0)

    mCats.Fill(cboCategory)
    cboCategory.DisplayMember = mCats.TextField
    cboCategory.ValueMember = mCats.ValueField
    cboCategory.SelectedIndex = 0
    Dim imageResMgr As New WIC.Common.ResourceManager
    Try
      Initialize()

      btnAddField.Image = imageResMgr.GetImage(WIC.Common.ResourceManager.Images.FixedForward)
      btnRemoveField.Image = imageResMgr.GetImage(WIC.Common.ResourceManager.Images.FixedBackward)
      btnUp.Image = imageResMgr.GetImage(WIC.Common.ResourceManager.Images.ArrowFirst)
      btnDown.Image = imageResMgr.GetImage(WIC.Common.ResourceManager.Images.ArrowLast)

    Catch ex As Exception
      HandleException(ex, Me.Text)

    Finally
      Me.Cursor = Cursors.Default

      ' DisplayMember and ValueMember are set before DataSource, so SelectedValue is the VendorID
      ' from the first binding. If Initialize failed, mEBTRedemption stays Nothing and the combo
      ' is left unbound.
      cboVendor.DisplayMember = "TradeName"
      cboVendor.ValueMember = "VendorID"

      If Not mEBTRedemption Is Nothing Then
        cboVendor.DataSource = mEBTRedemption.VendorDataSet.Vendor
      End If

      ' Cleared here even if no category change was raised.
      mInitialLoad = False

    End Try

  End Sub

  ''' <summary>
  ''' Exports selected data to an Excel file
  ''' </summary>
  ''' <param name="sender">Object sending event</param>
  ''' <param name="e">Event variable from sender</param>
  ''' <remarks></remarks>
  Private Sub btnBatchFileExportExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBatchFileExportExcel.Click

    Dim filename As String

    Try
      filename = GetExportFilepath("RedemptionData", "*.xls|*.xls")
      If filename.Length > 0 Then
        ExportRedemptionDataExcelFile(filename)
        MsgBox("Redemption Data file successfully exported to: " + ControlChars.NewLine + ControlChars.NewLine + filename,
               MsgBoxStyle.Information, formTitle)
      End If

    Catch ex As Exception
      HandleException(ex, Me.Text)

    End Try

  End Sub

  ''' <summary>
  ''' Exports selected data to a CSV file
  ''' </summary>
  ''' <param name="sender">Object sending event</param>
  ''' <param name="e">Event variable from sender</param>
  ''' <remarks></remarks>
  Private Sub btnSaveAsCSV_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveAsCSV.Click

    Try
      ExportRedemptionDataCSVFile()

    Catch ex As Exception
      HandleException(ex, Me.Text)

    End Try

  End Sub

  ''' <summary>
  ''' Check to see if the columns being displayed match to summary type
  ''' </summary>
  ''' <param name="sender">Object sending event</param>
  ''' <param name="e">Event variable passed from sender</param>
  ''' <remarks></remarks>
  Private Sub rbPaidAmt_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbPaidAmt.CheckedChanged

    Try
      If rbPaidAmt.Checked Then
        CheckColumnsDisplayed(EBTQueryColumns.PaidAmount, "Paid Amount")
        CheckColumnsDisplayed(EBTQueryColumns.PurchaseDatetime, "Paid Amount")
      End If
    Catch ex As Exception
      HandleException(ex, Me.Text)

    End Try

  End Sub

  ''' <summary>
  ''' Check to see if the columns being displayed match to summary type
  ''' </summary>
  ''' <param name="sender">Object sending event</param>
  ''' <param name="e">Event variable passed from sender</param>
  ''' <remarks></remarks>
  Private Sub rbClaimedAmt_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbClaimedAmt.CheckedChanged

    Try
      If rbClaimedAmt.Checked Then
        CheckColumnsDisplayed(EBTQueryColumns.ClaimAmount, "Claimed Amount")
        CheckColumnsDisplayed(EBTQueryColumns.PurchaseDatetime, "Claimed Amount")
      End If
    Catch ex As Exception
      HandleException(ex, Me.Text)

    End Try

  End Sub

  ''' <summary>
  ''' Check to see if the columns being displayed match to summary type
  ''' </summary>
  ''' <param name="sender">Object sending event</param>
  ''' <param name="e">Event variable passed from sender</param>
  ''' <remarks></remarks>
  Private Sub rbRedeemedQty_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbRedeemedQty.CheckedChanged

    Try
      If rbRedeemedQty.Checked Then
        CheckColumnsDisplayed(EBTQueryColumns.RedeemedQuantity, "Redeemed Quantity")
        CheckColumnsDisplayed(EBTQueryColumns.PurchaseDatetime, "Redeemed Quantity")
      End If
    Catch ex As Exception
      HandleException(ex, Me.Text)

    End Try

  End Sub

  ''' <summary>
  ''' Check to see if the columns being displayed match to summary type
  ''' </summary>
  ''' <param name="sender">Object sending event</param>
  ''' <param name="e">Event variable passed from sender</param>
  ''' <remarks></remarks>
  Private Sub rbUPCCt_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbUPCCt.CheckedChanged

    Try
      If rbUPCCt.Checked Then
        CheckColumnsDisplayed(EBTQueryColumns.UPCCode, "UPC Count")
        CheckColumnsDisplayed(EBTQueryColumns.PurchaseDatetime, "UPC Count")
      End If
    Catch ex As Exception
      HandleException(ex, Me.Text)

    End Try

  End Sub

  ''' <summary>
  ''' Check to see if the columns being displayed match to summary type
  ''' </summary>
  ''' <param name="sender">Object sending event</param>
  ''' <param name="e">Event variable passed from sender</param>
  ''' <remarks></remarks>
  Private Sub rbClaimedVsPaid_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbClaimedVsPaid.CheckedChanged

    Try
      If rbClaimedVsPaid.Checked Then
        CheckColumnsDisplayed(EBTQueryColumns.PaidAmount, "Claimed Vs Paid")
        CheckColumnsDisplayed(EBTQueryColumns.ClaimAmount, "Claimed Vs Paid")
        CheckColumnsDisplayed(EBTQueryColumns.PurchaseDatetime, "Claimed Vs Paid")
      End If
    Catch ex As Exception
      HandleException(ex, Me.Text)

    End Try

  End Sub

#End Region

  Private Sub cboCategory_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboCategory.SelectedIndexChanged
    Dim filteredSubcats As DataView
    Dim index As Integer
    Dim subcatList As ArrayList

    Try
      ' The first category change, raised while the form is loading, only seeds the subcategory
      ' combo with a single blank entry. The flag is also cleared at the end of Load, so every
      ' later change filters.
      If mInitialLoad Then
        subcatList = New ArrayList
        subcatList.Add(New AddValue(String.Empty, String.Empty))

        cboSubcategory.DataSource = subcatList
        ' These member names must match the AddValue property names.
        cboSubcategory.DisplayMember = "Display"
        cboSubcategory.ValueMember = "Value"
        cboSubcategory.SelectedIndex = 0
        mInitialLoad = False
        Return
      End If
      ' Only a string category code drives the filter. Any other SelectedValue, such as a bound
      ' row object, leaves the subcategory list untouched.
      If cboCategory.SelectedValue.GetType().ToString.ToLower = "system.string" Then
        'get data for selected category and add blank first row
        filteredSubcats = mCats.DataSet.Tables("EbtCatSubcats").DefaultView
        ' RowFilter and Sort are set on the table's shared DefaultView and stay there after this
        ' handler returns.
        filteredSubcats.RowFilter = "Cat = '" & cboCategory.SelectedValue & "' AND Active = 'Y'"
        filteredSubcats.Sort = "Display ASC"

        ' The subcategory list is replaced only when at least one active subcategory matches.
        ' Otherwise the previous list and selection stay.
        If filteredSubcats.Count > 0 Then
          cboSubcategory.DataSource = Nothing

          subcatList = New ArrayList
          subcatList.Add(New AddValue(String.Empty, String.Empty))

          For index = 0 To filteredSubcats.Count - 1

            subcatList.Add(New AddValue(filteredSubcats.Item(index)("SubcatDisplay"), filteredSubcats.Item(index)("Subcat")))

          Next

          cboSubcategory.DataSource = subcatList
          cboSubcategory.DisplayMember = "Display"
          cboSubcategory.ValueMember = "Value"
          cboSubcategory.SelectedIndex = 0
        End If

      End If
    Catch ex As Exception
      HandleException(ex, Me.Text)
    End Try
  End Sub
#End Region

End Class
