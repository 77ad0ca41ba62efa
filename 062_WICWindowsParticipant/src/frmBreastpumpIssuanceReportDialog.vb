' A Windows Forms dialog collects the options for one of six breastfeeding reports: clinics, a
' date range, breast pump use and type, summary or detail, and an output destination. The caller
' sets the report type, which also sets the caption, and the staff name, and can ask for one
' agency's clinics, all before the form loads. On Load the form fills the use and type combos from
' the local dictionary cache and then rearranges its layout for the report type. On OK or Enter,
' Verify throws a single exception listing every rule broken, or the generator for the report type
' runs. That generator translates the service's XML into list objects, filters or expands the
' rows, builds named report parameters and hands a report definition to the report manager. Each
' generator catches its own errors and shows them through HandleException with the form caption.
Imports DRALENIA.BPDS.DataAccess
Imports WIC.Reporting

Public Class frmBreastpumpIssuanceReportDialog

#Region " Types "

#End Region

#Region " Constants "
    ''' <summary>
    ''' The KeyPress handler compares this with the character code from Asc. VB converts the string
    ''' to a number for that comparison, so it matches character code 13, the carriage return that
    ''' the Enter key produces.
    ''' </summary>
    Private Const EnterKey As String = "13"
#End Region

#Region " Class Members "

    Private mShowReportDate As Boolean
    Private mShowReportType As Boolean
    Private mShowSubclassGroupbox As Boolean
    ''' <summary>
    ''' Resource strings for validation messages. Verify uses this shared instance for the clinic
    ''' rule and its own local instance for the date and subclass rules.
    ''' </summary>
    Private mResource As New WIC.Common.ResourceManager
    Private mReportmanager As New Windows.Reporting.ReportManager
    ''' <summary>
    ''' Drives everything that differs between reports: the caption, the help topic, the layout in
    ''' Initialise, the date rules in Verify and the generator chosen in btnOK_Click.
    ''' </summary>
    Private mBreastpumpReportTypeEnum As WIC.Breastfeeding.BreastpumpReportTypeEnum
    ''' <summary>
    ''' Sent as the parStaffMember report parameter. It starts empty so the parameter has a value
    ''' even when the caller never sets a name. The inventory report overwrites it with the current
    ''' staff identity before it builds its parameters.
    ''' </summary>
    Private mStaffMember As String = String.Empty
    ''' <summary>
    ''' Read only in the Load handler. When it is true, the clinic list is loaded for mAgencyID
    ''' before the combos are filled.
    ''' </summary>
    Private mShowClinicsForAgency As Boolean
    Private mAgencyID As String
#End Region

#Region " Constructors "

    ''' <summary>
    ''' Designer constructor. The typed constructor chains here first, so the controls exist before
    ''' the report type setter writes the caption.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()
        'Add any initialization after the InitializeComponent() call
    End Sub


    ''' <summary>
    ''' The order matters here. Me.New() must build the controls before the report type setter
    ''' assigns Me.Text, and the staff name only fills the field that the generators read later.
    ''' </summary>
    Public Sub New(ByVal reportType As WIC.Breastfeeding.BreastpumpReportTypeEnum, ByVal staffMemberName As String)
        Me.New()
        Me.BreastpumpReportTypeEnum = reportType
        Me.StaffMemberName = staffMemberName
    End Sub


#End Region

#Region " Properties "

    ''' <summary>
    ''' Setting the report type also sets the window caption. A value outside the six listed cases
    ''' leaves the caption as it was, and both Initialise and btnOK_Click throw "Invalid Report
    ''' Selection." for such a value.
    ''' </summary>
    Public Property BreastpumpReportTypeEnum() As WIC.Breastfeeding.BreastpumpReportTypeEnum
        Get
            Return Me.mBreastpumpReportTypeEnum
        End Get
        Set(ByVal Value As WIC.Breastfeeding.BreastpumpReportTypeEnum)
            Me.mBreastpumpReportTypeEnum = Value

            Select Case Value
                Case WIC.Breastfeeding.BreastpumpReportTypeEnum.BreastpumpInventory
                    Me.Text = "Generate Breast Pump Inventory Report"
                Case WIC.Breastfeeding.BreastpumpReportTypeEnum.BreastpumpIssuance
                    Me.Text = "Generate Breast Pump Issuance Report"
                Case WIC.Breastfeeding.BreastpumpReportTypeEnum.BreastpumpIssuanceToBFCounselor
                    Me.Text = "Generate Breast Pump Issuance to Breastfeeding Counselors Report"
                Case WIC.Breastfeeding.BreastpumpReportTypeEnum.BreastpumpLoanedLocations
                    Me.Text = "Generate Breast Pumps Loaned to Locations Report"
                Case WIC.Breastfeeding.BreastpumpReportTypeEnum.BreastpumpReturnedToManufacturer
                    Me.Text = "Generate Breast Pumps Returned to Manufacturer Report"
                Case WIC.Breastfeeding.BreastpumpReportTypeEnum.BreastfeedingSuppliesIssuance
                    Me.Text = "Generate Breastfeeding Supplies Issuance Report"

            End Select
        End Set
    End Property

    ''' <summary>
    ''' Must be set before the form loads to have any effect, because only the Load handler reads
    ''' it.
    ''' </summary>
    Public Property ShowClinicsForAgency() As Boolean
        Get
            Return mShowClinicsForAgency
        End Get
        Set(ByVal Value As Boolean)
            mShowClinicsForAgency = Value
        End Set
    End Property

    ''' <summary>
    ''' The agency passed to LoadLocalClinics when ShowClinicsForAgency is true. It is not checked
    ''' for Nothing here.
    ''' </summary>
    Public Property AgencyId() As String
        Get
            Return mAgencyID
        End Get
        Set(ByVal Value As String)
            mAgencyID = Value
        End Set
    End Property

    ''' <summary>
    ''' Reads the date control directly. The generators in this class also read uccFromDate and
    ''' uccToDate themselves rather than going through these properties.
    ''' </summary>
    Public ReadOnly Property FromDate() As Date
        Get
            Return Me.uccFromDate.Value
        End Get
    End Property

    Public ReadOnly Property ToDate() As Date
        Get
            Return Me.uccToDate.Value
        End Get
    End Property

    ''' <summary>
    ''' A comma-separated string. The breastfeeding generators split it on commas into the id array
    ''' their service calls take, while the inventory and issuance reports pass SelectedClinicKeys
    ''' instead.
    ''' </summary>
    Public ReadOnly Property SelectedClinicIds() As String
        Get
            Return Me.CtlAvailableClinics.SelectedClinicIds
        End Get
    End Property

    Public ReadOnly Property ReportDestination() As OutputDestination
        Get
            Return CtlReportDestination.OutputDestination
        End Get
    End Property

    Public ReadOnly Property ReportType() As Common.ReportTypeEnum
        Get
            Return Me.CtlReportType.SelectedReportType
        End Get
    End Property

    Public Property ShowReportDate() As Boolean
        Get
            Return mShowReportDate
        End Get
        Set(ByVal Value As Boolean)
            mShowReportDate = Value
        End Set
    End Property

    Public Property ShowReportType() As Boolean
        Get
            Return mShowReportType
        End Get
        Set(ByVal Value As Boolean)
            mShowReportType = Value
        End Set
    End Property

    Public Property ShowSubclassGroupbox() As Boolean
        Get
            Return Me.mShowSubclassGroupbox
        End Get
        Set(ByVal Value As Boolean)
            mShowSubclassGroupbox = Value
        End Set
    End Property

    ''' <summary>
    ''' Write-only. Only the generators read the stored name, through the parStaffMember parameter.
    ''' </summary>
    Public WriteOnly Property StaffMemberName() As String
        Set(ByVal Value As String)
            mStaffMember = Value
        End Set
    End Property

#End Region

#Region " Methods "

    ''' <summary>
    ''' Builds the inventory report from two service calls. The first returns received-pump rows for
    ''' the selected clinic keys, use, type and date range. The second returns inventory info for
    ''' subclass "P" with the same use and type, and that info holds the product rows and their
    ''' receipts. In detail mode each product becomes one row per receipt. In summary mode the
    ''' product rows go to the report as they are.
    ''' </summary>
    Private Sub GenerateBreastpumpInventoryReport()
        Dim lobjBPInventoryReportListItems As Inventory.BPInventoryReportListItems
        Dim lobjInventoryInfo As New Inventory.InventoryInfo
        Dim lobjInventoryReportListItems As Inventory.InventoryReportListItems
        Dim lobjBPInventoryReceivedItems As Inventory.InventoryReceivedItems
        Dim lstrBPInventoryReportListItems As String
        Dim lintRowIndex As Integer
        Dim lstrInventoryInfo As String
        Dim objFilters As Filters
        Dim lobjInventoryInfoReportListItems As Inventory.InventoryReportListItems


        ' This empty list is only filled in detail mode. Summary mode replaces it with the product
        ' rows from the inventory info.
        lobjInventoryReportListItems = New Inventory.InventoryReportListItems
        lobjBPInventoryReportListItems = New Inventory.BPInventoryReportListItems

        Try
            Dim objTranslator As New Translator
            ' For this report the combos carry an "ALL" entry whose value is an empty string.
            ' Picking ALL therefore passes "" for use or type, while a real pick passes that
            ' entry's ExternalID.
            lstrBPInventoryReportListItems = ServiceAgents.ServiceInstance.InventoryServices.GetBPInventoryReportListItems(Me.CtlAvailableClinics.SelectedClinicKeys, Me.cboSubClassUse.SelectedValue, Me.cboSubClassType.SelectedValue, Me.uccFromDate.Value, Me.uccToDate.Value)
            objTranslator.fromXML(lstrBPInventoryReportListItems, lobjBPInventoryReportListItems)


            ' The same "P" subclass literal is passed to the report below as parSubClass, so the
            ' data and the heading agree.
            lstrInventoryInfo = ServiceAgents.ServiceInstance.InventoryServices.GetInventoryInfo("P", Me.cboSubClassUse.SelectedValue, Me.cboSubClassType.SelectedValue)
            objTranslator.fromXML(lstrInventoryInfo, lobjInventoryInfo)

            lobjInventoryInfoReportListItems = lobjInventoryInfo.InventoryReportListItems
            lobjBPInventoryReceivedItems = lobjInventoryInfo.InventoryReceivedItems

            'expand list to addtional row for each receipt (breastpump).
            If Me.CtlReportType.radDetail.Checked Then
                ' Detail expansion: each product's receipts are found by matching ProductId. For
                ' example, a product with three receipts yields three rows, each with its own
                ' ReceivedDate and UnitsReceived. Only the first of those rows carries the
                ' product's stock, order and description columns. A product with no receipts
                ' yields no row at all in detail mode.
                For Each lobjInventoryReportListItem As Inventory.InventoryReportListItem In lobjInventoryInfoReportListItems
                    lintRowIndex = 0
                    objFilters = New Filters
                    objFilters.Add(New Filter("ProductId", OperatorType.Equal, lobjInventoryReportListItem.ProductId), ComparerType.And)
                    Dim lobjInvetoryReceivedItemsCurrentInventory As Inventory.InventoryReceivedItems = lobjBPInventoryReceivedItems.Search(objFilters)
                    For Each lobjInventoryReceivedItem As Inventory.InventoryReceivedItem In lobjInvetoryReceivedItemsCurrentInventory
                        Dim lobjInventoryReportListItemExtRow As New Inventory.InventoryReportListItem
                        lobjInventoryReportListItemExtRow.ProductId = lobjInventoryReportListItem.ProductId
                        ' lintRowIndex is reset to 0 for each product, so the stock figures are
                        ' written once per product. Repeating them on every receipt row would
                        ' repeat them in the report.
                        If lintRowIndex = 0 Then 'First row then build list '
                            lobjInventoryReportListItemExtRow.PendingReceipt = lobjInventoryReportListItem.PendingReceipt
                            lobjInventoryReportListItemExtRow.UnitsConsigned = lobjInventoryReportListItem.UnitsConsigned
                            lobjInventoryReportListItemExtRow.UnitsOnHand = lobjInventoryReportListItem.UnitsOnHand
                            lobjInventoryReportListItemExtRow.UnitsOrdered = lobjInventoryReportListItem.UnitsOrdered
                            lobjInventoryReportListItemExtRow.SubClass = lobjInventoryReportListItem.SubClass
                            lobjInventoryReportListItemExtRow.SubClassTypeDescription = lobjInventoryReportListItem.SubClassTypeDescription
                            lobjInventoryReportListItemExtRow.SubClassUseCode = lobjInventoryReportListItem.SubClassUseCode
                            lobjInventoryReportListItemExtRow.SubClassUseDescription = lobjInventoryReportListItem.SubClassUseDescription
                            lobjInventoryReportListItemExtRow.SubClassUseType = lobjInventoryReportListItem.SubClassUseType
                            lobjInventoryReportListItemExtRow.Quantity = lobjInventoryReportListItem.Quantity
                            lobjInventoryReportListItemExtRow.ManufacturerName = lobjInventoryReportListItem.ManufacturerName
                            lobjInventoryReportListItemExtRow.Brand = lobjInventoryReportListItem.Brand
                            lobjInventoryReportListItemExtRow.BrandType = lobjInventoryReportListItem.BrandType


                        End If
                        lobjInventoryReportListItemExtRow.ReceivedDate = lobjInventoryReceivedItem.ReceivedDate
                        lobjInventoryReportListItemExtRow.UnitsReceived = lobjInventoryReceivedItem.Quantity
                        lobjInventoryReportListItems.Add(lobjInventoryReportListItemExtRow)
                        lintRowIndex = lintRowIndex + 1
                    Next
                Next
            Else
                lobjInventoryReportListItems = lobjInventoryInfoReportListItems
            End If


            Dim lParticipantSecurityManager As New Wic.Shared.Security.ApplicationManager()
            ' The caller's staff name is replaced here, so this report shows the current security
            ' identity rather than the name given to the constructor.
            Me.mStaffMember = Wic.Shared.Security.ApplicationManager.CurrentStaffMember.Identity.Name
            Dim listReportParamters As New List(Of Wic.Reporting.ReportParameter)
            listReportParamters.Add(New Wic.Reporting.ReportParameter("RPTHEADING", Wic.LocalCache.BusinessRules.GetReportHeading))
            listReportParamters.Add(New Wic.Reporting.ReportParameter("parSubClass", "P"))
            listReportParamters.Add(New Wic.Reporting.ReportParameter("USERNAME", Me.mStaffMember))
            ' The detail layout gets the raw date values as parFrom and parTo. The summary layout
            ' gets a fixed RPTNAME and no dates.
            If CtlReportType.radDetail.Checked Then
                listReportParamters.Add(New Wic.Reporting.ReportParameter("parFrom", Me.uccFromDate.Value))
                listReportParamters.Add(New Wic.Reporting.ReportParameter("parTo", Me.uccToDate.Value))
            Else
                listReportParamters.Add(New Wic.Reporting.ReportParameter("RPTNAME", "Breastpump Inventory Report - Summary"))
            End If
            ' Receives both the received-pump list and the built row list, plus the detail flag,
            ' so the definition can choose its layout from that flag.
            Dim brPumpInvRptDef As WIC.Reporting.IReportDefinition = New BreastpumpInventoryReportDefinition(lobjBPInventoryReportListItems, lobjInventoryReportListItems, listReportParamters.ToArray, Me.CtlReportType.radDetail.Checked)
            ' Unlike the other generators, this report goes through a single SendReport call that
            ' takes the destination, instead of branching on printer, file or viewer.
            Windows.Reporting.ReportManager.SendReport(brPumpInvRptDef, CtlReportDestination.OutputDestination, Wic.Shared.Settings.PrinterType.ReportPrinter, WIC.Reporting.PaperOrientation.Landscape, WIC.Reporting.DuplexSetting.Vertical)
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            lobjInventoryInfoReportListItems = Nothing
            lobjInventoryInfo = Nothing
            objFilters = Nothing
            lobjInventoryReportListItems = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Builds the returned-to-manufacturer report for the selected clinic ids and date range. An
    ''' empty result shows an information message instead of a report. Otherwise four text
    ''' parameters are built and the report is sent to the chosen destination.
    ''' </summary>
    Private Sub GenerateReturnToManufactuer()
        Dim lstrBrastpumpReturnedToManufacturerListItems As String
        Dim lobjBPReturnToManufact As New WIC.Breastfeeding.BreastpumpReturnedToManufacturerListItems
        Dim lobjParameters() As WIC.Reporting.ReportParameter
        Dim lobjParameter As New Wic.Reporting.ReportParameter
        Dim lobjTranslator As New Translator
        Dim lstrClinicWicIds() As String
        Dim rm As New WIC.Common.ResourceManager

        Try
            ' For example, "101,102" becomes {"101","102"}. Verify rejects a blank selection
            ' before this runs, so the array is never built from an empty string here.
            lstrClinicWicIds = CtlAvailableClinics.SelectedClinicIds().Split(",")
            lstrBrastpumpReturnedToManufacturerListItems = ServiceAgents.ServiceInstance.BreastfeedingServices.GetBreastpumpReturnedToManufacturerListItems(lstrClinicWicIds, uccFromDate.Value, uccToDate.Value)
            lobjTranslator.fromXML(lstrBrastpumpReturnedToManufacturerListItems, lobjBPReturnToManufact)
            lobjTranslator = Nothing

            'if no records returned then display message
            If lobjBPReturnToManufact.Count = 0 Then
                MessageBox.Show(rm.GetString(10204D), Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
                ' Exit Sub still runs the Finally block. btnOK_Click then sets DialogResult to OK
                ' even though no report was sent.
                Exit Sub
            End If

            ' ReDim with an upper bound of 3 makes four elements, indices 0 to 3, one for each
            ' parameter set below.
            ReDim lobjParameters(3)
            lobjParameters(0) = New Wic.Reporting.ReportParameter
            lobjParameters(0).Name = "parReportName"
            lobjParameters(0).Value = Wic.LocalCache.BusinessRules.GetReportHeading

            lobjParameters(1) = New Wic.Reporting.ReportParameter
            lobjParameters(1).Name = "parStaffMember"
            lobjParameters(1).Value = Me.mStaffMember

            lobjParameters(2) = New Wic.Reporting.ReportParameter
            lobjParameters(2).Name = "parFrom"
            ' The dates are passed as text in the current culture's short date format, unlike the
            ' inventory report, which passes the control values themselves.
            lobjParameters(2).Value = CType(uccFromDate.Value, Date).ToShortDateString

            lobjParameters(3) = New Wic.Reporting.ReportParameter
            lobjParameters(3).Name = "parTo"
            lobjParameters(3).Value = CType(uccToDate.Value, Date).ToShortDateString


            ' Printer output is one copy, landscape and vertical duplex. File output is HTML32. A
            ' destination that is none of the three sends nothing and raises no error.
            If CtlReportDestination.OutputDestination = OutputDestination.Printer Then
                Windows.Reporting.ReportManager.SendReportToPrinter(New BreastpumpReturnedToManufacturerReportDefinition(lobjBPReturnToManufact, lobjParameters), Wic.Shared.Settings.PrinterType.ReportPrinter, 1, WIC.Reporting.PaperOrientation.Landscape, WIC.Reporting.DuplexSetting.Vertical)
            ElseIf CtlReportDestination.OutputDestination = OutputDestination.File Then
                Windows.Reporting.ReportManager.SendReportToFile(New BreastpumpReturnedToManufacturerReportDefinition(lobjBPReturnToManufact, lobjParameters), Wic.Reporting.OutputFileFormat.HTML32, Nothing)
            ElseIf CtlReportDestination.OutputDestination = OutputDestination.Viewer Then
                Windows.Reporting.ReportManager.SendReportToViewer(New BreastpumpReturnedToManufacturerReportDefinition(lobjBPReturnToManufact, lobjParameters), Wic.Shared.Settings.PrinterType.ReportPrinter, 1, Wic.Reporting.PaperOrientation.Landscape, False)
            End If

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            lobjParameter = Nothing
        End Try

    End Sub

    ''' <summary>
    ''' Builds the loaned-to-locations report for the selected clinic ids. This report takes no date
    ''' range and only two parameters. Rows are kept only for breast pumps with the allowed use and
    ''' type codes.
    ''' </summary>
    Private Sub GenerateBreastpumpLoanedLocation()
        Dim lstrBreastpumpLoanedLocations As String
        Dim lobjBreastpumpLoanedLocations As New WIC.Breastfeeding.BreastpumpLoanedLocations
        Dim lobjParameters() As WIC.Reporting.ReportParameter
        Dim lobjParameter As New Wic.Reporting.ReportParameter
        Dim lobjTranslator As New Translator
        Dim lstrClinicWicIds() As String
        Try
            Dim lobjBreastpumpLoanedLocationsAll As New WIC.Breastfeeding.BreastpumpLoanedLocations
            lstrClinicWicIds = CtlAvailableClinics.SelectedClinicIds().Split(",")
            lstrBreastpumpLoanedLocations = ServiceAgents.ServiceInstance.BreastfeedingServices.GetBreastpumpLoanedLocations(lstrClinicWicIds)
            lobjTranslator.fromXML(lstrBreastpumpLoanedLocations, lobjBreastpumpLoanedLocationsAll)
            lobjTranslator = Nothing

            For Each lobjBreastpumpLoanedLocation As WIC.Breastfeeding.BreastpumpLoanedLocation In lobjBreastpumpLoanedLocationsAll
                ' Keeps class "BF", subclass "P", use "M" or "S", and type "M" or "E". For
                ' example, use "S" with type "E" is kept, while use "S" with type "X" is dropped.
                If lobjBreastpumpLoanedLocation.ProductClass = "BF" And lobjBreastpumpLoanedLocation.ProductSubClass = "P" AndAlso (lobjBreastpumpLoanedLocation.ProductSubClassUse = "M" Or lobjBreastpumpLoanedLocation.ProductSubClassUse = "S") AndAlso (lobjBreastpumpLoanedLocation.ProductSubClassType = "M" Or lobjBreastpumpLoanedLocation.ProductSubClassType = "E") Then
                    ' Each kept row gets the descriptions that match its own use and type codes
                    ' in the dictionary lists the combos are loaded from.
                    lobjBreastpumpLoanedLocation.ProductSubClassUseDesc = WIC.LocalCache.Dictionary.GetListItemDescription(WIC.LocalCache.Dictionary.DictionaryCategoryEnum.BreastPumpSetType, lobjBreastpumpLoanedLocation.ProductSubClassUse)
                    lobjBreastpumpLoanedLocation.ProductSubClassTypeDesc = WIC.LocalCache.Dictionary.GetListItemDescription(WIC.LocalCache.Dictionary.DictionaryCategoryEnum.BreastPumpBrandType, lobjBreastpumpLoanedLocation.ProductSubClassType)
                    lobjBreastpumpLoanedLocations.Add(lobjBreastpumpLoanedLocation)
                End If
            Next

            ' Only the heading and the staff member are passed, because this report has no date
            ' range.
            ReDim lobjParameters(1)
            lobjParameters(0) = New Wic.Reporting.ReportParameter
            lobjParameters(0).Name = "parReportName"
            lobjParameters(0).Value = Wic.LocalCache.BusinessRules.GetReportHeading

            lobjParameters(1) = New Wic.Reporting.ReportParameter
            lobjParameters(1).Name = "parStaffMember"
            lobjParameters(1).Value = Me.mStaffMember

            If CtlReportDestination.OutputDestination = OutputDestination.Printer Then
                Windows.Reporting.ReportManager.SendReportToPrinter(New BreastpumpLoanedLocationReportDefinition(lobjBreastpumpLoanedLocations, lobjParameters), Wic.Shared.Settings.PrinterType.ReportPrinter, 1, WIC.Reporting.PaperOrientation.Landscape, WIC.Reporting.DuplexSetting.Vertical)
            ElseIf CtlReportDestination.OutputDestination = OutputDestination.File Then
                Windows.Reporting.ReportManager.SendReportToFile(New BreastpumpLoanedLocationReportDefinition(lobjBreastpumpLoanedLocations, lobjParameters), Wic.Reporting.OutputFileFormat.HTML32, Nothing)
            ElseIf CtlReportDestination.OutputDestination = OutputDestination.Viewer Then
                Windows.Reporting.ReportManager.SendReportToViewer(New BreastpumpLoanedLocationReportDefinition(lobjBreastpumpLoanedLocations, lobjParameters), Wic.Shared.Settings.PrinterType.ReportPrinter, 1, Wic.Reporting.PaperOrientation.Landscape, False)
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            lobjParameter = Nothing
            lobjBreastpumpLoanedLocations = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Builds the issuance-to-counselors report from the clinic ids, the selected use and type
    ''' values, and the date range. It applies the same pump filter as the loaned-locations report
    ''' and sends four parameters.
    ''' </summary>
    Private Sub GenerateBreastpumpIssuanceCounselor()
        Dim lstrBrastpumpIssueToBFCounselorsListItems As String
        Dim lstrClinicWicIds() As String
        Dim lobjBPIssueToBfCounselorsListItemsFiltered As New WIC.Breastfeeding.BreastpumpIssueToBFCounselorsListItems()
        Dim lobjBPIssueToBFCounselorsListItems As New WIC.Breastfeeding.BreastpumpIssueToBFCounselorsListItems()
        Dim lobjParameters() As WIC.Reporting.ReportParameter
        Dim lobjParameter As New Wic.Reporting.ReportParameter
        Dim lobjTranslator As New Translator
        Try
            lstrClinicWicIds = CtlAvailableClinics.SelectedClinicIds().Split(",")
            ' SelectedValue.ToString needs both combos to have a selection. Verify requires that
            ' for this report, and the Load handler clears the type combo so the user must choose
            ' one.
            lstrBrastpumpIssueToBFCounselorsListItems = ServiceAgents.ServiceInstance.BreastfeedingServices.GetBreastpumpIssueToBFCounselorsListItems(lstrClinicWicIds, Me.cboSubClassUse.SelectedValue.ToString, Me.cboSubClassType.SelectedValue.ToString, Me.uccFromDate.Value, Me.uccToDate.Value)
            lobjTranslator.fromXML(lstrBrastpumpIssueToBFCounselorsListItems, lobjBPIssueToBFCounselorsListItems)

            For Each lobjBreastpumpIssueToBFCounselorsListItem As WIC.Breastfeeding.BreastpumpIssueToBFCounselorsListItem In lobjBPIssueToBFCounselorsListItems
                If lobjBreastpumpIssueToBFCounselorsListItem.ProductClass = "BF" And lobjBreastpumpIssueToBFCounselorsListItem.ProductSubClass = "P" AndAlso (lobjBreastpumpIssueToBFCounselorsListItem.ProductSubClassUse = "M" Or lobjBreastpumpIssueToBFCounselorsListItem.ProductSubClassUse = "S") AndAlso (lobjBreastpumpIssueToBFCounselorsListItem.ProductSubClassType = "M" Or lobjBreastpumpIssueToBFCounselorsListItem.ProductSubClassType = "E") Then
                    ' Every kept row gets the same combo display text, trimmed. These descriptions
                    ' are not looked up per row from the dictionary as in the loaned-locations
                    ' report.
                    lobjBreastpumpIssueToBFCounselorsListItem.SubClassUseDescription = Me.cboSubClassUse.Text.Trim
                    lobjBreastpumpIssueToBFCounselorsListItem.SubClassTypeDescription = Me.cboSubClassType.Text.Trim
                    lobjBPIssueToBfCounselorsListItemsFiltered.Add(lobjBreastpumpIssueToBFCounselorsListItem)
                End If
            Next

            ReDim lobjParameters(3)
            lobjParameters(0) = New Wic.Reporting.ReportParameter
            lobjParameters(0).Name = "parReportName"
            lobjParameters(0).Value = Wic.LocalCache.BusinessRules.GetReportHeading

            lobjParameters(1) = New Wic.Reporting.ReportParameter
            lobjParameters(1).Name = "parStaffMember"
            lobjParameters(1).Value = Me.mStaffMember

            lobjParameters(2) = New Wic.Reporting.ReportParameter
            lobjParameters(2).Name = "parFrom"
            lobjParameters(2).Value = CType(uccFromDate.Value, Date).ToShortDateString

            lobjParameters(3) = New Wic.Reporting.ReportParameter
            lobjParameters(3).Name = "parTo"
            lobjParameters(3).Value = CType(uccToDate.Value, Date).ToShortDateString


            If CtlReportDestination.OutputDestination = OutputDestination.Printer Then
                Windows.Reporting.ReportManager.SendReportToPrinter(New BreastpumpIssuanceToBreastfeedingCounselorsReportDefinition(lobjBPIssueToBfCounselorsListItemsFiltered, lobjParameters), Wic.Shared.Settings.PrinterType.ReportPrinter, 1, WIC.Reporting.PaperOrientation.Landscape, WIC.Reporting.DuplexSetting.Vertical)
            ElseIf CtlReportDestination.OutputDestination = OutputDestination.File Then
                Windows.Reporting.ReportManager.SendReportToFile(New BreastpumpIssuanceToBreastfeedingCounselorsReportDefinition(lobjBPIssueToBfCounselorsListItemsFiltered, lobjParameters), Wic.Reporting.OutputFileFormat.HTML32, Nothing)
            ElseIf CtlReportDestination.OutputDestination = OutputDestination.Viewer Then
                Windows.Reporting.ReportManager.SendReportToViewer(New BreastpumpIssuanceToBreastfeedingCounselorsReportDefinition(lobjBPIssueToBfCounselorsListItemsFiltered, lobjParameters), Wic.Shared.Settings.PrinterType.ReportPrinter, 1, Wic.Reporting.PaperOrientation.Landscape, False)
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            lobjParameter = Nothing
            lobjTranslator = Nothing
            lobjBPIssueToBFCounselorsListItems = Nothing
            lobjBPIssueToBfCounselorsListItemsFiltered = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Builds the supplies issuance report from the clinic ids and date range. It keeps only class
    ''' "BF", subclass "S" rows and passes the detail flag into the definition so one data set
    ''' serves both layouts.
    ''' </summary>
    Private Sub GenerateBreastfeedingSuppliesIssuance()

        Dim lobjBFSupplyIssueListItemsFiltered As New WIC.Breastfeeding.BFSupplyIssueListItems
        Dim lstrBFSupplyIssueListItems As String
        Dim lobjBFSupplyIssueListItems As New WIC.Breastfeeding.BFSupplyIssueListItems
        Dim lobjParameters() As WIC.Reporting.ReportParameter
        Dim lobjParameter As New Wic.Reporting.ReportParameter
        Dim lobjTranslator As New Translator
        Dim lstrClinicWicIds() As String
        Try
            lstrClinicWicIds = CtlAvailableClinics.SelectedClinicIds().Split(",")
            lstrBFSupplyIssueListItems = ServiceAgents.ServiceInstance.BreastfeedingServices.GetBFSupplyIssueListItems(lstrClinicWicIds, uccFromDate.Value, uccToDate.Value)
            lobjTranslator.fromXML(lstrBFSupplyIssueListItems, lobjBFSupplyIssueListItems)

            For Each lobjBFSupplyIssueListItem As WIC.Breastfeeding.BFSupplyIssueListItem In lobjBFSupplyIssueListItems
                ' No use or type filter applies here. The subclass combos are hidden for this
                ' report by Initialise.
                If lobjBFSupplyIssueListItem.ProductClass = "BF" And lobjBFSupplyIssueListItem.ProductSubClass = "S" Then
                    lobjBFSupplyIssueListItemsFiltered.Add(lobjBFSupplyIssueListItem)
                End If
            Next

            ReDim lobjParameters(3)
            lobjParameters(0) = New Wic.Reporting.ReportParameter
            lobjParameters(0).Name = "parReportName"
            lobjParameters(0).Value = Wic.LocalCache.BusinessRules.GetReportHeading

            lobjParameters(1) = New Wic.Reporting.ReportParameter
            lobjParameters(1).Name = "parStaffMember"
            lobjParameters(1).Value = Me.mStaffMember

            lobjParameters(2) = New Wic.Reporting.ReportParameter
            lobjParameters(2).Name = "parFrom"
            lobjParameters(2).Value = CType(uccFromDate.Value, Date).ToShortDateString

            lobjParameters(3) = New Wic.Reporting.ReportParameter
            lobjParameters(3).Name = "parTo"
            lobjParameters(3).Value = CType(uccToDate.Value, Date).ToShortDateString

            If CtlReportDestination.OutputDestination = OutputDestination.Printer Then
                Windows.Reporting.ReportManager.SendReportToPrinter(New BFSupplyIssueListItemReportDefinition(lobjBFSupplyIssueListItemsFiltered, lobjParameters, CtlReportType.radDetail.Checked), Wic.Shared.Settings.PrinterType.ReportPrinter, 1, WIC.Reporting.PaperOrientation.Landscape, WIC.Reporting.DuplexSetting.Vertical)
            ElseIf CtlReportDestination.OutputDestination = OutputDestination.File Then
                Windows.Reporting.ReportManager.SendReportToFile(New BFSupplyIssueListItemReportDefinition(lobjBFSupplyIssueListItemsFiltered, lobjParameters, CtlReportType.radDetail.Checked), Wic.Reporting.OutputFileFormat.HTML32, Nothing)
            ElseIf CtlReportDestination.OutputDestination = OutputDestination.Viewer Then
                ' The final viewer argument is True here, while the other generators pass False.
                Windows.Reporting.ReportManager.SendReportToViewer(New BFSupplyIssueListItemReportDefinition(lobjBFSupplyIssueListItemsFiltered, lobjParameters, CtlReportType.radDetail.Checked), Wic.Shared.Settings.PrinterType.ReportPrinter, 1, Wic.Reporting.PaperOrientation.Landscape, True)
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            lobjTranslator = Nothing
            lobjParameter = Nothing
            lobjBFSupplyIssueListItems = Nothing
            lobjBFSupplyIssueListItemsFiltered = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Builds the pump issuance report. IncludeNonWicWomen comes from the checkbox that the Load
    ''' handler shows only for this report type. It is passed to the service and also picks the
    ''' heading of the ID column in detail mode.
    ''' </summary>
    Private Sub GenerateBreastPumpIssuance(ByVal IncludeNonWicWomen As Boolean)
        Dim lobjBPIssueListItems As New WIC.Breastfeeding.BreastpumpIssueListItems
        Dim lstrBPIssueListItems As String
        Dim lobjParameters() As WIC.Reporting.ReportParameter
        Dim lobjParameter As New Wic.Reporting.ReportParameter
        Dim lobjTranslator As New Translator
        Dim lobjBPIssueListItemsFiltered As New WIC.Breastfeeding.BreastpumpIssueListItems

        Try
            ' This call uses clinic keys rather than ids. It also takes the type value before the
            ' use value, the reverse of the inventory call.
            lstrBPIssueListItems = ServiceAgents.ServiceInstance.BreastfeedingServices.GetBreastpumpIssueListItems(Me.CtlAvailableClinics.SelectedClinicKeys, Me.cboSubClassType.SelectedValue.ToString, Me.cboSubClassUse.SelectedValue.ToString, Me.uccFromDate.Value, Me.uccToDate.Value, IncludeNonWicWomen)
            lobjTranslator.fromXML(lstrBPIssueListItems, lobjBPIssueListItems)

            For Each lobjBPIssueListItem As WIC.Breastfeeding.BreastpumpIssueListItem In lobjBPIssueListItems
                If lobjBPIssueListItem.ProductClass = "BF" And lobjBPIssueListItem.ProductSubClass = "P" AndAlso (lobjBPIssueListItem.ProductSubClassUse = "M" Or lobjBPIssueListItem.ProductSubClassUse = "S") AndAlso (lobjBPIssueListItem.ProductSubClassType = "M" Or lobjBPIssueListItem.ProductSubClassType = "E") Then
                    lobjBPIssueListItem.SubClassUseDescription = Me.cboSubClassUse.Text.Trim
                    lobjBPIssueListItem.SubClassTypeDescription = Me.cboSubClassType.Text.Trim
                    ' A row with a blank or all-space StateWicId shows the NonWicWomanId in its
                    ' place. For example, "   " trims to length 0, so the outreach id fills the ID
                    ' column.
                    If lobjBPIssueListItem.StateWicId.Trim().Length = 0 Then
                        lobjBPIssueListItem.StateWicId = lobjBPIssueListItem.NonWicWomanId
                    End If
                    lobjBPIssueListItemsFiltered.Add(lobjBPIssueListItem)
                End If

            Next

            ' Detail mode needs a sixth parameter, parIdHeader, so the array bound is 5. Summary
            ' mode stops at parSystemName with a bound of 4.
            If CtlReportType.radDetail.Checked Then
                ReDim lobjParameters(5)
            Else
                ReDim lobjParameters(4)
            End If
            lobjParameters(0) = New Wic.Reporting.ReportParameter
            lobjParameters(0).Name = "parReportName"
            lobjParameters(0).Value = Wic.LocalCache.BusinessRules.GetReportHeading

            lobjParameters(1) = New Wic.Reporting.ReportParameter
            lobjParameters(1).Name = "parStaffMember"
            lobjParameters(1).Value = Me.mStaffMember

            lobjParameters(2) = New Wic.Reporting.ReportParameter
            lobjParameters(2).Name = "parFrom"
            lobjParameters(2).Value = CType(uccFromDate.Value, Date).ToShortDateString

            lobjParameters(3) = New Wic.Reporting.ReportParameter
            lobjParameters(3).Name = "parTo"
            lobjParameters(3).Value = CType(uccToDate.Value, Date).ToShortDateString

            lobjParameters(4) = New Wic.Reporting.ReportParameter
            lobjParameters(4).Name = "parSystemName"
            ' The report receives the workstation name from System.Environment.MachineName.
            lobjParameters(4).Value = System.Environment.MachineName

            If CtlReportType.radDetail.Checked Then
                lobjParameters(5) = New Wic.Reporting.ReportParameter
                lobjParameters(5).Name = "parIdHeader"
                ' Gives "WIC Outreach ID" when non-WIC women are included and "State WIC ID"
                ' otherwise. This matches the substitution of NonWicWomanId above.
                If IncludeNonWicWomen Then
                    lobjParameters(5).Value = "WIC Outreach ID"

                Else
                    lobjParameters(5).Value = ("State WIC ID")
                End If
            End If

            If CtlReportDestination.OutputDestination = OutputDestination.Printer Then
                Windows.Reporting.ReportManager.SendReportToPrinter(New BreastPumpIssuanceDetailReportDefinition(lobjBPIssueListItemsFiltered, lobjParameters, CtlReportType.radDetail.Checked), Wic.Shared.Settings.PrinterType.ReportPrinter, 1, WIC.Reporting.PaperOrientation.Landscape, WIC.Reporting.DuplexSetting.Vertical)
            ElseIf CtlReportDestination.OutputDestination = OutputDestination.File Then
                Windows.Reporting.ReportManager.SendReportToFile(New BreastPumpIssuanceDetailReportDefinition(lobjBPIssueListItemsFiltered, lobjParameters, CtlReportType.radDetail.Checked), Wic.Reporting.OutputFileFormat.HTML32, Nothing)
            ElseIf CtlReportDestination.OutputDestination = OutputDestination.Viewer Then
                Windows.Reporting.ReportManager.SendReportToViewer(New BreastPumpIssuanceDetailReportDefinition(lobjBPIssueListItemsFiltered, lobjParameters, CtlReportType.radDetail.Checked), Wic.Shared.Settings.PrinterType.ReportPrinter, 1, Wic.Reporting.PaperOrientation.Landscape, False)
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            lobjTranslator = Nothing
            lobjParameter = Nothing
            lobjBPIssueListItems = Nothing
            lobjBPIssueListItemsFiltered = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Binds the use combo to the BreastPumpSetType dictionary list and the type combo to the
    ''' BreastPumpBrandType list, with ExternalID as the value. For the inventory report only, an
    ''' "ALL" entry with an empty ExternalID goes first, and both combos start with nothing
    ''' selected.
    ''' </summary>
    Private Sub LoadBreastPumpSubClasses()
        Dim lobjDictionaryListItem As LocalCache.DictionaryListItem
        Dim lObjDictionaryListItems As LocalCache.DictionaryListItems
        Dim objException As Exception
        Try
            lObjDictionaryListItems = WIC.LocalCache.Dictionary.GetList(WIC.LocalCache.Dictionary.DictionaryCategoryEnum.BreastPumpSetType, False, False)
            If (BreastpumpReportTypeEnum = WIC.Breastfeeding.BreastpumpReportTypeEnum.BreastpumpInventory) Then

                lobjDictionaryListItem = New LocalCache.DictionaryListItem
                lobjDictionaryListItem.ExternalID = ""
                lobjDictionaryListItem.Description = "ALL"
                ' Inserting at index 0 puts ALL at the top. Once the selection is cleared, the
                ' user must still pick it deliberately, because Verify rejects index -1.
                Call lObjDictionaryListItems.Insert(0, lobjDictionaryListItem)
            End If
            ' An empty dictionary list leaves the combo unbound. Verify then reports it as blank
            ' for the reports that require it.
            If lObjDictionaryListItems.Count > 0 Then
                With cboSubClassUse
                    ' A new BindingContext gives each combo its own currency manager, so its
                    ' selection is not tied to the form's shared binding context.
                    .BindingContext = New BindingContext()
                    .DataSource = lObjDictionaryListItems
                    .ValueMember = "ExternalID"
                    .DisplayMember = "Description"
                End With
                If (BreastpumpReportTypeEnum = WIC.Breastfeeding.BreastpumpReportTypeEnum.BreastpumpInventory) Then
                    ' Clearing the selection stops the inventory report from running with whatever
                    ' item binding selected first.
                    cboSubClassUse.SelectedIndex = -1
                End If

            End If
            lObjDictionaryListItems = New LocalCache.DictionaryListItems
            lObjDictionaryListItems = WIC.LocalCache.Dictionary.GetList(WIC.LocalCache.Dictionary.DictionaryCategoryEnum.BreastPumpBrandType, False, False)
            If (BreastpumpReportTypeEnum = WIC.Breastfeeding.BreastpumpReportTypeEnum.BreastpumpInventory) Then

                lobjDictionaryListItem = New LocalCache.DictionaryListItem
                lobjDictionaryListItem.ExternalID = ""
                lobjDictionaryListItem.Description = "ALL"
                Call lObjDictionaryListItems.Insert(0, lobjDictionaryListItem)
            End If
            If lObjDictionaryListItems.Count > 0 Then
                With cboSubClassType
                    .BindingContext = New BindingContext()
                    .DataSource = lObjDictionaryListItems
                    .ValueMember = "ExternalID"
                    .DisplayMember = "Description"
                End With

            End If
            ' This check sits outside the Count test, so it runs even when the type list was
            ' empty. Clearing an unbound combo has no effect.
            If (BreastpumpReportTypeEnum = WIC.Breastfeeding.BreastpumpReportTypeEnum.BreastpumpInventory) Then
                cboSubClassType.SelectedIndex = -1
            End If

        Catch ex As Exception
            objException = ex
            ' The exception reaches the Load handler, which shows it. Initialise is then skipped,
            ' so the layout is not adjusted for the report type.
            Throw objException
        Finally



            lObjDictionaryListItems = Nothing

        End Try
    End Sub

    ''' <summary>
    ''' Collects every validation failure as a rule instead of stopping at the first one. The
    ''' Finally block then throws one FormVerificationException that carries all the rules, which
    ''' btnOK_Click relies on to skip generation.
    ''' </summary>
    Private Sub Verify()

        Dim lobjRules As New DRALENIA.BPDS.Rules
        Dim lRm As New WIC.Common.ResourceManager
        Dim objException As Exception

        Try
            Call lobjRules.Clear()
            Call Me.ClearHalo()

            '--------------------------------------------------------------------------------------------------
            'VALIDATE BLANK ENTRIES
            '--------------------------------------------------------------------------------------------------
            'If blank
            If CtlAvailableClinics.SelectedClinicIds().Trim = String.Empty Then
                ' The clinic selection is required for every report type.
                lobjRules.Add(New DRALENIA.BPDS.Rule(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, mResource.GetString(10041D).Replace("{Control Label}", "Clinic(s)"), "", CtlAvailableClinics.Tag))
            End If

            ' The date rules apply only while the date range group is visible. Each date control
            ' is checked only while it is enabled.
            If Me.grpDateRange.Visible Then
                If Me.uccFromDate.Enabled And (Me.uccFromDate.Value Is System.DBNull.Value) Then
                    Call lobjRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, lRm.GetString(10032D).Replace("{Control Label}", "From"), "", Me.uccFromDate.Tag)
                End If
                If Me.uccToDate.Enabled And (Me.uccToDate.Value Is System.DBNull.Value) Then
                    Call lobjRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, lRm.GetString(10032D).Replace("{Control Label}", "To"), "", Me.uccToDate.Tag)
                End If


                ' Issuance, counselor and returned reports reject a From or To date after today.
                ' All other report types instead reject a To date before today. For example, a To
                ' date of tomorrow fails for the counselor report, and a To date of yesterday
                ' fails for the supplies report.
                Select Case BreastpumpReportTypeEnum
                    Case Wic.Breastfeeding.BreastpumpReportTypeEnum.BreastpumpIssuance, Wic.Breastfeeding.BreastpumpReportTypeEnum.BreastpumpIssuanceToBFCounselor, WIC.Breastfeeding.BreastpumpReportTypeEnum.BreastpumpReturnedToManufacturer
                        If (Not Me.uccFromDate.Value Is System.DBNull.Value And Me.uccFromDate.Enabled() AndAlso Me.uccFromDate.Value > Date.Today) Then
                            lobjRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, lRm.GetString(10005D), "", Me.uccFromDate.Tag)
                        End If
                        If (Not Me.uccToDate.Value Is System.DBNull.Value And Me.uccToDate.Enabled()) Then
                            If (Me.uccToDate.Value > Date.Today) Then
                                lobjRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, lRm.GetString(10005D), String.Empty, Me.uccToDate.Tag)
                            End If
                        End If
                    Case Else
                        If Not Me.uccToDate.Value Is System.DBNull.Value And Me.uccToDate.Enabled() Then
                            If Me.uccToDate.Value < Date.Today Then
                                lobjRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, lRm.GetString(10061D), String.Empty, Me.uccToDate.Tag)
                            End If
                        End If
                End Select
                ' Applies when both dates are present and enabled. A To date earlier than the From
                ' date adds an error, and that error is tied to the To control.
                If Not Me.uccFromDate.Value Is System.DBNull.Value And Not Me.uccToDate.Value Is System.DBNull.Value And Me.uccFromDate.Enabled And Me.uccToDate.Enabled AndAlso Me.uccToDate.Value < Me.uccFromDate.Value Then
                    Call lobjRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, lRm.GetString(10012D), String.Empty, Me.uccToDate.Tag)
                End If

            End If

            ' The use and type combos are required for the inventory, counselor and issuance
            ' reports. For inventory, choosing ALL counts as a selection because its index is 0.
            If Me.BreastpumpReportTypeEnum = WIC.Breastfeeding.BreastpumpReportTypeEnum.BreastpumpInventory Or mBreastpumpReportTypeEnum = Breastfeeding.BreastpumpReportTypeEnum.BreastpumpIssuanceToBFCounselor Or mBreastpumpReportTypeEnum = Breastfeeding.BreastpumpReportTypeEnum.BreastpumpIssuance Then
                If cboSubClassUse.SelectedIndex = -1 Then
                    lobjRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, lRm.GetString(10041D).Replace("{Control Label}", Me.lblSubClass.Text), "", cboSubClassUse.Tag)
                End If
                If cboSubClassType.SelectedIndex = -1 Then
                    lobjRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, lRm.GetString(10041D).Replace("{Control Label}", Me.lblSubClassType.Text), "", cboSubClassType.Tag)
                End If
            End If
        Catch ex As Exception
            ' An unexpected error during the checks becomes an error rule carrying its message.
            ' The caller therefore still gets a FormVerificationException rather than the raw
            ' exception.
            objException = ex
            lobjRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, objException.Message, "", "")
        Finally

            lRm = Nothing

            ' The throw comes from the Finally block, so it replaces the normal exit. Rules added
            ' in the Catch block are included in it.
            If lobjRules.Count > 0 Then
                Throw New DRALENIA.BPDS.FormVerificationException(lobjRules)
            End If
        End Try

    End Sub

    ''' <summary>
    ''' Adapts the designer layout to the report type. Supplies hides the pump group and stacks the
    ''' date range, destination, report type and buttons below the clinic list. Returned and loaned
    ''' reports also hide the report type control. The counselor report only hides the report type
    ''' control and trims the height. Issuance and inventory keep the designer layout, and any other
    ''' type throws.
    ''' </summary>
    Private Sub Initialise()
        Select Case mBreastpumpReportTypeEnum
            Case WIC.Breastfeeding.BreastpumpReportTypeEnum.BreastpumpIssuance

            Case WIC.Breastfeeding.BreastpumpReportTypeEnum.BreastfeedingSuppliesIssuance
                Me.grpBreastPump.Visible = False
                ' Worked example: with clinics 200, destination 60, button 23 and date range 50,
                ' the height is 200+60+23+80+50 = 413. The date range sits at y=208, the
                ' destination at y=260, the report type at y=318 and both buttons at y=342.
                MyBase.Height = Me.CtlAvailableClinics.Height + Me.CtlReportDestination.Height + Me.btnOK.Height + 80 + Me.grpDateRange.Height
                Me.grpDateRange.Location = New System.Drawing.Point(14, (Me.CtlAvailableClinics.Height + 8))
                Me.CtlReportDestination.Location = New System.Drawing.Point(8, (Me.CtlAvailableClinics.Height + Me.grpDateRange.Height + 10))
                Me.CtlReportType.Location = New System.Drawing.Point(14, (Me.CtlAvailableClinics.Height + Me.CtlReportDestination.Height + Me.grpDateRange.Height + 8))
                Me.btnOK.Location = New System.Drawing.Point(228, (Me.CtlAvailableClinics.Height + Me.CtlReportDestination.Height + Me.grpDateRange.Height + 32))
                Me.btnCancel.Location = New System.Drawing.Point(312, (Me.CtlAvailableClinics.Height + Me.CtlReportDestination.Height + Me.grpDateRange.Height + 32))

            Case WIC.Breastfeeding.BreastpumpReportTypeEnum.BreastpumpIssuanceToBFCounselor
                Me.CtlReportType.Visible = False
                ' Only the height changes here, to 100 pixels below the OK button's top. The other
                ' controls keep their designer positions.
                MyBase.Height = Me.btnOK.Top + 100

            Case WIC.Breastfeeding.BreastpumpReportTypeEnum.BreastpumpReturnedToManufacturer
                Me.grpBreastPump.Visible = False
                Me.CtlReportType.Visible = False
                MyBase.Height = Me.CtlAvailableClinics.Height + Me.CtlReportDestination.Height + Me.btnOK.Height + 80 + Me.grpDateRange.Height
                Me.grpDateRange.Location = New System.Drawing.Point(14, (Me.CtlAvailableClinics.Height + 8))
                Me.CtlReportDestination.Location = New System.Drawing.Point(8, (Me.CtlAvailableClinics.Height + Me.grpDateRange.Height + 10))
                Me.btnOK.Location = New System.Drawing.Point(228, (Me.CtlAvailableClinics.Height + Me.CtlReportDestination.Height + Me.grpDateRange.Height + 32))
                Me.btnCancel.Location = New System.Drawing.Point(312, (Me.CtlAvailableClinics.Height + Me.CtlReportDestination.Height + Me.grpDateRange.Height + 32))

            Case WIC.Breastfeeding.BreastpumpReportTypeEnum.BreastpumpLoanedLocations
                Me.grpBreastPump.Visible = False
                Me.CtlReportType.Visible = False
                MyBase.Height = Me.CtlAvailableClinics.Height + Me.CtlReportDestination.Height + Me.btnOK.Height + 80 + Me.grpDateRange.Height
                Me.grpDateRange.Location = New System.Drawing.Point(14, (Me.CtlAvailableClinics.Height + 8))
                Me.CtlReportDestination.Location = New System.Drawing.Point(8, (Me.CtlAvailableClinics.Height + Me.grpDateRange.Height + 10))
                Me.btnOK.Location = New System.Drawing.Point(228, (Me.CtlAvailableClinics.Height + Me.CtlReportDestination.Height + Me.grpDateRange.Height + 32))
                Me.btnCancel.Location = New System.Drawing.Point(312, (Me.CtlAvailableClinics.Height + Me.CtlReportDestination.Height + Me.grpDateRange.Height + 32))

            Case WIC.Breastfeeding.BreastpumpReportTypeEnum.BreastpumpInventory

            Case Else
                Throw New Exception("Invalid Report Selection.")
        End Select

    End Sub
#End Region

#Region " Event Handlers "

    ''' <summary>
    ''' Shows a wait cursor while it sets the help file for the application mode and the help topic
    ''' for the report type. It then loads the agency clinics if asked, the combos and the layout,
    ''' in that order. Errors are shown through HandleException, and the cursor is restored
    ''' afterwards in every case.
    ''' </summary>
    Private Sub frmBreastpumpIssuanceReportDialog_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Cursor = Cursors.WaitCursor

        ' Only the autonomous and connected local clinic modes set a help file. In any other mode
        ' HelpNamespace keeps its designer value.
        If Wic.Common.Utilities.ApplicationMode = Wic.Common.Utilities.ApplicationModeType.LocalClinicAutonomous Then
            HelpProvider1.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory & WIC.Common.HelpIntegration.GetHelpPath(WIC.Common.HelpIntegration.MainExecutableEnum.Participant, WIC.Common.HelpIntegration.MainExecutableModeEnum.Autonomous)
        ElseIf Wic.Common.Utilities.ApplicationMode = Wic.Common.Utilities.ApplicationModeType.LocalClinicConnected Then
            HelpProvider1.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory & WIC.Common.HelpIntegration.GetHelpPath(WIC.Common.HelpIntegration.MainExecutableEnum.Participant, WIC.Common.HelpIntegration.MainExecutableModeEnum.Connected)
        End If
        ' The non-WIC checkbox is visible only for the issuance report, the only generator that
        ' reads it.
        Me.ckIncludeNonWic.Visible = mBreastpumpReportTypeEnum = Breastfeeding.BreastpumpReportTypeEnum.BreastpumpIssuance

        Select Case mBreastpumpReportTypeEnum
            Case Breastfeeding.BreastpumpReportTypeEnum.BreastpumpIssuance
                Me.HelpProvider1.SetHelpKeyword(Me, "Common\Generate_Breastpump_Issuance_Report_SCREEN.htm")
            Case Breastfeeding.BreastpumpReportTypeEnum.BreastfeedingSuppliesIssuance
                Me.HelpProvider1.SetHelpKeyword(Me, "Common\Generate_Breastfeeding_Supplies_Issuance_Report_SCREEN.htm")
            Case Breastfeeding.BreastpumpReportTypeEnum.BreastpumpIssuanceToBFCounselor
                Me.HelpProvider1.SetHelpKeyword(Me, "Common\Generate_Breastpump_Issuance_to_Breastfeeding_Counselors_Report_SCREEN.htm")
            Case Breastfeeding.BreastpumpReportTypeEnum.BreastpumpReturnedToManufacturer
                Me.HelpProvider1.SetHelpKeyword(Me, "Common\Generate_Breastpumps_Returned_to_Manufacturer_Report_SCREEN.htm")
            Case Breastfeeding.BreastpumpReportTypeEnum.BreastpumpLoanedLocations
                Me.HelpProvider1.SetHelpKeyword(Me, "SO\Generate_Breastpumps_Loaned_to_Locations_Report_SCREEN.htm")
            Case Breastfeeding.BreastpumpReportTypeEnum.BreastpumpInventory
                Me.HelpProvider1.SetHelpKeyword(Me, "Common\Generate_Breastpump_Inventory_Report_SCREEN.htm")

        End Select
        Try
            If Me.ShowClinicsForAgency Then
                CtlAvailableClinics.LoadLocalClinics(Me.AgencyId)
            End If

            ' LoadBreastPumpSubClasses must run before Initialise, because an exception from it
            ' skips Initialise and leaves the designer layout.
            LoadBreastPumpSubClasses()
            Initialise()


            ' Clearing only the type combo forces the user to choose a type for these two reports
            ' before Verify will pass. The use combo keeps its first item.
            If mBreastpumpReportTypeEnum = WIC.Breastfeeding.BreastpumpReportTypeEnum.BreastpumpIssuanceToBFCounselor Or mBreastpumpReportTypeEnum = WIC.Breastfeeding.BreastpumpReportTypeEnum.BreastpumpIssuance Then
                Me.cboSubClassType.SelectedIndex = -1
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
        Me.Cursor = Cursors.Default

    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click

        ' Setting DialogResult closes the form when it is shown modally.
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel

    End Sub

    ''' <summary>
    ''' Verify runs first. Its FormVerificationException lands in the Catch block here, so
    ''' DialogResult stays unset and the dialog stays open for corrections. Once Verify passes, the
    ''' result is set to OK, because each generator catches and shows its own errors.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Me.Cursor = Cursors.WaitCursor

        Try
            Call Verify()
            Select Case mBreastpumpReportTypeEnum
                Case WIC.Breastfeeding.BreastpumpReportTypeEnum.BreastpumpIssuance
                    GenerateBreastPumpIssuance(ckIncludeNonWic.Checked)
                Case WIC.Breastfeeding.BreastpumpReportTypeEnum.BreastfeedingSuppliesIssuance
                    GenerateBreastfeedingSuppliesIssuance()
                Case WIC.Breastfeeding.BreastpumpReportTypeEnum.BreastpumpIssuanceToBFCounselor
                    GenerateBreastpumpIssuanceCounselor()
                Case WIC.Breastfeeding.BreastpumpReportTypeEnum.BreastpumpReturnedToManufacturer
                    GenerateReturnToManufactuer()
                Case WIC.Breastfeeding.BreastpumpReportTypeEnum.BreastpumpLoanedLocations
                    GenerateBreastpumpLoanedLocation()
                Case WIC.Breastfeeding.BreastpumpReportTypeEnum.BreastpumpInventory
                    GenerateBreastpumpInventoryReport()
                Case Else
                    Throw New Exception("Invalid Report Selection.")
            End Select

            Me.DialogResult = System.Windows.Forms.DialogResult.OK

        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
        Me.Cursor = Cursors.Default

    End Sub

    Private Sub frmBreastpumpIssuanceReportDialog_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        ' Pressing Enter follows the same path as the OK button, passing the KeyPressEventArgs
        ' where the handler expects plain EventArgs.
        If Asc(e.KeyChar) = EnterKey Then
            btnOK_Click(sender, e)
        End If
    End Sub

#End Region


End Class
