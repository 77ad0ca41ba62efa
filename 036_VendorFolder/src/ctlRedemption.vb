' Shows one vendor's monthly redemption history for a chosen fiscal year in a grid, totals the
' redeemed amount, and prints the rows as a report. Initialize sets the year spinner from the
' vendor's fiscal years, or from the process-control calendar year when there are none, then hooks
' the year-change handler, builds the grid columns and loads the rows. Each year change unbinds
' the grid, clears and rebuilds its columns and reloads, so mRedemptionHistoryItems holds the rows
' for the year last loaded. Printing copies vendor identity onto those rows and passes them, with
' heading, user name and year parameters, to the report definition.
Imports WIC.LocalCache
Imports WIC.ServiceAgents
Imports WIC.Vendor
Imports WIC.Common
Imports DRALENIA.BPDS.DataAccess
Imports WIC.Reporting
Imports WIC.Windows.Common
Imports WIC.Windows.Reporting
Imports WIC.Shared
Imports WIC.Utilities
Imports WIC.Security

''' <summary>
''' A vendor tab whose CheckPreConditionsOK override decides whether the tab may be shown.
''' </summary>
Public Class ctlRedemption
    Inherits WIC.Windows.Vendor.ctlTabBase

#Region "DataGridView Constants"

    ''' <summary>
    ''' Each mapping constant names a RedemptionHistoryItem property that a grid column binds to.
    ''' YearHeaderText is also the property name used when binding the spinner to the fiscal years
    ''' list.
    ''' </summary>
    Private Const MonthMappingColumn As String = "CurrentMonth"
    Private Const MonthHeaderText As String = "Month"
    Private Const MonthColumnWidth As Integer = 60
    Private Const YearMappingColumn As String = "CurrentYear"
    Private Const YearHeaderText As String = "Year"
    Private Const YearColumnWidth As Integer = 5
    Private Const NumberOfChecksMappingColumn As String = "FoodInstrumentsRedeemedCount"
    Private Const NumberOfChecksHeaderText As String = "Number of Benefits"
    Private Const NumberOfChecksColumnWidth As Integer = 75
    Private Const AmountOfChecksMappingColumn As String = "FoodInstrumentsRedeemedAmount"
    Private Const AmountOfChecksHeaderText As String = "Redemption Amount"
    Private Const AmountOfChecksColumnWidth As Integer = 75
    Private Const NumberOfChecksFiscalMappingColumn As String = "FiscalYearChecksCount"
    Private Const NumberOfChecksFiscalHeaderText As String = "Number of Benefits Fiscal Year"
    Private Const NumberOfChecksFiscalColumnWidth As Integer = 115
    Private Const AmountOfChecksFiscalMappingColumn As String = "FiscalYearCheckAmount"
    Private Const AmountOfChecksFiscalHeaderText As String = "Redemption Amount Fiscal Year"
    Private Const AmountOfChecksFiscalColumnWidth As Integer = 115

#End Region

#Region "Public Properties"

    ''' <summary>
    ''' Must be set before Initialize, since every service call in this control passes it.
    ''' </summary>
    Private mVendorId As String

    Public Property VendorId As String
        Get
            Return mVendorId
        End Get
        Set(ByVal Value As String)
            mVendorId = Value
        End Set
    End Property

#End Region

#Region "Private Member Variables"

    ''' <summary>
    ''' Rows for the selected year, shared by loading, printing and report output. It is set to
    ''' Nothing on a year change until the reload replaces it.
    ''' </summary>
    Private mRedemptionHistoryItems As RedemptionHistoryItems
    ''' <summary>
    ''' Reused for each XML-to-object translation; report output replaces it with a fresh instance.
    ''' </summary>
    Private Translator As New Translator

#End Region

#Region "Methods"

    ''' <summary>
    ''' Order matters: the year must be set before loading because the load reads nudYear.Value. The
    ''' handler is attached only after the spinner is populated, so setting its initial Value does
    ''' not trigger a second column build and load.
    ''' </summary>
    Public Sub Initialize()
        Try
            btnPrint.Visible = True

            PopulateVendorFiscalYears()
            AddHandler nudYear.ValueChanged, AddressOf YearValueChanged

            AddRedemptionHistoryColumnsToDatagrid()

            LoadRedemptionHistory()

        Catch ex As Exception
            HandleException(ex)
        End Try

    End Sub

    Private Sub PopulateVendorFiscalYears()
        Dim fiscalYears As New FiscalYears
        Dim fiscalYear As New FiscalYear
        Dim xmlResults As String
        Dim processControl As New ProcessControl

        Dim fiscalYearCountTotal As Int16 = 0
        Try
            'Grab all of the fiscal years for this vendor
            xmlResults = ServiceAgents.ServiceInstance.VendorServices().GetVendorFiscalYears(mVendorId)
            Translator.fromXML(xmlResults, fiscalYears)
            fiscalYearCountTotal = fiscalYears.Count

            'Force final year to be the current fiscal year
            If fiscalYearCountTotal > 0 Then
                ' Binds the spinner's Value to the Year property of the fiscal years list, writing
                ' back on every property change.
                nudYear.DataBindings.Add("Value", fiscalYears, YearHeaderText, True, DataSourceUpdateMode.OnPropertyChanged)
                ' Item 0 supplies the maximum and the last item the minimum, so the list is
                ' expected newest first; with three items the range runs from item 2's year to
                ' item 0's, and the spinner starts at item 0's year.
                nudYear.Maximum = fiscalYears(0).Year
                nudYear.Minimum = fiscalYears(fiscalYearCountTotal - 1).Year
                nudYear.Value = nudYear.Maximum
            Else
                ' With no fiscal years a wide fixed range is allowed, and the start is the year of
                ' the process-control calendar start date.
                nudYear.Maximum = 2099
                nudYear.Minimum = 1999
                Translator.fromXML(ServiceAgents.ServiceInstance.SystemServices().GetProcessControlInfo(), processControl)
                nudYear.Value = processControl.CalendarCurrentYearStartDate.Year
            End If

        Catch ex As Exception
            HandleException(ex)
        Finally
            fiscalYears = Nothing
            fiscalYear = Nothing
            processControl = Nothing
        End Try

    End Sub

    ''' <summary>
    ''' Fetches rows for the vendor and the spinner's year, replaces month codes with descriptions,
    ''' binds them, and writes the summed redemption amount to the total label.
    ''' </summary>
    Public Sub LoadRedemptionHistory()
        Dim xmlResults As String
        Dim RedemptionTotal As Decimal

        Try
            xmlResults = ServiceAgents.ServiceInstance.VendorServices().GetRedemptionHistory(mVendorId, Convert.ToInt32(nudYear.Value))
            mRedemptionHistoryItems = New RedemptionHistoryItems
            'translate results into object
            Translator.fromXML(xmlResults, mRedemptionHistoryItems)

            ' When no rows come back, nothing is bound and the total label keeps its previous
            ' text.
            If Not mRedemptionHistoryItems Is Nothing And mRedemptionHistoryItems.Count > 0 Then
                For Each redemptionHistoryItem As RedemptionHistoryItem In mRedemptionHistoryItems
                    ' CurrentMonth arrives as a numeric code; Val turns it into a number and the
                    ' MonthCode dictionary entry's description overwrites it in place.
                    redemptionHistoryItem.CurrentMonth = Dictionary.GetListItemDescription(Dictionary.DictionaryCategoryEnum.MonthCode, Val(redemptionHistoryItem.CurrentMonth), False)
                Next

                dgRedemptionHistory.Refresh()
                ' A new BindingContext gives the grid its own currency manager for this list,
                ' apart from the form's.
                dgRedemptionHistory.BindingContext = New BindingContext()
                dgRedemptionHistory.DataSource = mRedemptionHistoryItems
                dgRedemptionHistory.Refresh()
                dgRedemptionHistory.AutoResizeColumns()
                dgRedemptionHistory.ClearSelection()

                ' Adds only the monthly amounts, not the fiscal-year columns; amounts 10.50 and
                ' 4.25 give 14.75, shown through Decimal.ToString without currency formatting.
                For i As Integer = 0 To mRedemptionHistoryItems.Count - 1
                    RedemptionTotal = RedemptionTotal + mRedemptionHistoryItems.Item(i).FoodInstrumentsRedeemedAmount
                Next
                lblTotalAmount.Text = RedemptionTotal.ToString
            End If

            '****** Note: Grid should be made read only here, so make all columns read only.
            Dim col As DataGridViewColumn
            ' Runs whether or not rows were loaded, so the columns are read-only either way.
            For Each col In dgRedemptionHistory.Columns
                col.ReadOnly = True
            Next col

        Catch ex As Exception
            HandleException(ex)
        Finally
        End Try
    End Sub

    ''' <summary>
    ''' With automatic generation off, only the six columns added here appear. Each is bound by
    ''' property name and is added after the year-change handler clears the columns, so none are
    ''' duplicated.
    ''' </summary>
    Public Sub AddRedemptionHistoryColumnsToDatagrid()

        dgRedemptionHistory.AutoGenerateColumns = False

        dgRedemptionHistory.Columns.Add(GuiUtils.SetDGViewTextColumn(MonthMappingColumn, MonthColumnWidth, True, 0, MonthHeaderText, DataGridViewContentAlignment.MiddleLeft, DataGridViewContentAlignment.MiddleCenter))
        dgRedemptionHistory.Columns.Add(GuiUtils.SetDGViewTextColumn(YearMappingColumn, YearColumnWidth, True, 0, YearHeaderText, DataGridViewContentAlignment.MiddleCenter, DataGridViewContentAlignment.MiddleCenter))
        dgRedemptionHistory.Columns.Add(GuiUtils.SetDGViewTextColumn(NumberOfChecksMappingColumn, NumberOfChecksColumnWidth, True, 0, NumberOfChecksHeaderText, DataGridViewContentAlignment.MiddleRight, DataGridViewContentAlignment.MiddleCenter))
        dgRedemptionHistory.Columns.Add(GuiUtils.SetDGViewTextColumn(AmountOfChecksMappingColumn, AmountOfChecksColumnWidth, True, 0, AmountOfChecksHeaderText, DataGridViewContentAlignment.MiddleRight, DataGridViewContentAlignment.MiddleCenter))
        dgRedemptionHistory.Columns.Add(GuiUtils.SetDGViewTextColumn(NumberOfChecksFiscalMappingColumn, NumberOfChecksFiscalColumnWidth, True, 0, NumberOfChecksFiscalHeaderText, DataGridViewContentAlignment.MiddleRight, DataGridViewContentAlignment.MiddleCenter))
        dgRedemptionHistory.Columns.Add(GuiUtils.SetDGViewTextColumn(AmountOfChecksFiscalMappingColumn, AmountOfChecksFiscalColumnWidth, True, 0, AmountOfChecksFiscalHeaderText, DataGridViewContentAlignment.MiddleRight, DataGridViewContentAlignment.MiddleCenter))


        dgRedemptionHistory.Refresh()
        dgRedemptionHistory.AutoResizeColumns()

    End Sub

    ''' <summary>
    ''' The report uses mRedemptionHistoryItems as loaded, so vendor id, name and stamp number must
    ''' already be copied onto the rows, as btnPrint_Click does.
    ''' </summary>
    Public Sub GenerateVendorRedemptionHistoryOutput()
        Dim parameter As New ReportParameter
        Dim parameters() As ReportParameter
        Dim redemptionHistoryItem As New RedemptionHistoryItem
        Dim resourceManager As New ResourceManager

        Try
            Dim user As New UserProfile
            Dim userProfileXML As String

            Translator = New Translator
            ' The printed user name comes from the profile of the staff member currently signed
            ' in.
            userProfileXML = ServiceAgents.ServiceInstance.SystemServices().GetUserProfile(ApplicationManager.CurrentStaffMember.Identity.Name)
            Translator.fromXML(userProfileXML, user)

            ' Creates a three-slot ReportParameter array; the slots are filled by name below.
            parameters = Array.CreateInstance(parameter.GetType(), 3)

            parameters(0) = New ReportParameter
            parameters(0).Name = "RPTHEADING"
            parameters(0).Value = BusinessRules.GetReportHeading

            parameters(1) = New ReportParameter
            parameters(1).Name = "parUserName"
            parameters(1).Value = user.FirstName & " " & user.LastName

            parameters(2) = New ReportParameter
            parameters(2).Name = "parFiscalYear"
            ' The fiscal year parameter is the spinner value, which matches the rows only if a
            ' load followed the last change.
            parameters(2).Value = nudYear.Value

            'set the report definition for given report
            Dim redemptionReportDefinition As IReportDefinition = New VendorRedemptionHistoryReportDefinition(mRedemptionHistoryItems, parameters)

            'send report to printer
            ReportManager.SendReportToPrinter(redemptionReportDefinition, PrinterType.Reports, 1, PaperOrientation.Portrait, DuplexSetting.Simplex)
        Catch ex As Exception
            HandleException(ex)
        Finally
            resourceManager = Nothing
            parameters = Nothing
            redemptionHistoryItem = Nothing
        End Try

    End Sub

    ''' <summary>
    ''' Requires permission 678 for the tab's requested access. Without it a business exception is
    ''' raised using message 5109 formatted with "view" and "Redemption".
    ''' </summary>
    Public Overrides Function CheckPreConditionsOK() As Boolean
        Try
            If ApplicationManager.CurrentStaffMember.HasPermission(RequestedAccess, 678) = False Then
                'Without permission, raise a business exception.
                Dim msg As String = String.Format(ResourceManager.GetString(5109), "view", "Redemption")
                RaiseBusinessException(msg, Nothing)
            End If
        Catch ex As Exception
            ' On any exception the tab is hidden, the error is handled, and False is returned;
            ' otherwise True.
            If Visible = True Then
                Visible = False
            End If
            HandleException(ex)
            Return False
        End Try
        Return True
    End Function

#End Region

#Region "Event Handlers"

    ''' <summary>
    ''' Unbinds the grid before clearing its columns, drops the old rows, then rebuilds columns and
    ''' reloads for the new year. Finally restores the wait cursor even when loading fails.
    ''' </summary>
    Private Sub YearValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        Try
            With dgRedemptionHistory
                .DataSource = Nothing
                .Columns.Clear()
                mRedemptionHistoryItems = Nothing
            End With
            AddRedemptionHistoryColumnsToDatagrid()
            LoadRedemptionHistory()
        Catch ex As Exception
            HandleException(ex)
        Finally
            Me.Cursor = System.Windows.Forms.Cursors.Default
        End Try
    End Sub

    Private Sub nudYear_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles nudYear.KeyPress
        Try
            ' Key validation is delegated to the shared year-spinner helper.
            WindowsFormUtilities.ValidateNumericUpDownYear(nudYear, e)
        Catch ex As Exception
            HandleException(ex)
        Finally
            Me.Cursor = System.Windows.Forms.Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Fetches the vendor record and stamps its id, trade name and stamp number onto every loaded
    ''' row before building the report.
    ''' </summary>
    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        Dim vendor As New Vendor_App
        Dim redemptionHistoryItem As RedemptionHistoryItem
        Dim xmlResults As String

        Try
            xmlResults = ServiceAgents.ServiceInstance.VendorServices().GetVendor(mVendorId)
            ' Deserializes with Utilities.FromXMLToObject rather than the Translator, casting the
            ' result back to Vendor_App.
            vendor = CType(Utilities.FromXMLToObject(xmlResults, vendor.GetType), Vendor_App)

            For Each redemptionHistoryItem In mRedemptionHistoryItems
                redemptionHistoryItem.VendorId = vendor.VendorId
                redemptionHistoryItem.VendorName = vendor.TradeName
                redemptionHistoryItem.StampNumber = vendor.StampNumber
            Next

            GenerateVendorRedemptionHistoryOutput()

        Catch ex As Exception
            HandleException(ex)
        Finally
            vendor = Nothing
            Me.Cursor = System.Windows.Forms.Cursors.Default
        End Try
    End Sub
#End Region

End Class
