' Lets a user pick one of four inventory reports, optionally narrow it to one UPC code and a date
' range, and send it to the screen, a PDF file or a printer. The caller sets ReportType,
' LocationID, ClinicID and ClinicName before the form loads. The Load handler then calls
' InitializeInterface, which titles the form, loads the location's inventory into an Inventory
' object and shows or hides the date pickers. OK reads the destination radio buttons and runs
' Verify for the two dated reports. It then asks the Inventory object for the report data set and
' hands it to the matching Generate method, which builds the named report parameters and calls
' ReportManager.
Imports WIC.LocalCache
Imports WIC.Common
Imports WIC.Shared.Security
Imports WIC.Reporting
Imports WIC.Shared.Settings
Imports WIC.Windows.Common
Imports WIC.Windows.Reporting
Imports WIC.ServiceAgents
Imports WIC.DirectDistribution

Public Class frmInventoryReports

#Region "Class Level Declarations"

    ''' <summary>
    ''' Collects the validation failures found by Verify; it is cleared at the start of each call so
    ''' failures from an earlier click do not carry over.
    ''' </summary>
    Private mBrokenRules As DRALENIA.BPDS.Rules = New DRALENIA.BPDS.Rules
    Private mResourceManager As ResourceManager
    ''' <summary>
    ''' Built in InitializeInterface from the location's data set. It stays Nothing when the report
    ''' type matches no case, and the report calls and the search dialog all read from it.
    ''' </summary>
    Private mInventory As Inventory
    ''' <summary>
    ''' Passed to the InventoryManager load calls, so it must be set before the form loads.
    ''' </summary>
    Private mLocationID As Integer
    Private mInventoryManager As New InventoryManager
    ''' <summary>
    ''' Drives the title, the data load and the date-control visibility in InitializeInterface, and
    ''' the branch taken on OK. Set it before showing the form, since Load reads it once.
    ''' </summary>
    Private mReportType As Inventory.ReportType
    ''' <summary>
    ''' Filled from the search dialog on OK; only the UPC code reaches the combo box and so the
    ''' report filter.
    ''' </summary>
    Private mSelectedUPCCode As String
    Private mSelectedDescription As String
    Private mSelectedDateRecieved As Date
    Private mSelectedUOM As String
    ''' <summary>
    ''' Joined with ClinicName as "ID - Name" into the LOCATIONNAME parameter of every report.
    ''' </summary>
    Private mClinicID As String
    Private mClinicName As String
    Private mUtil As WIC.Common.Utilities

#End Region

#Region "Const Levels"

    ''' <summary>
    ''' Shared ReadOnly paths are fixed once per application domain and resolved against the parent
    ''' of the executable's base folder, so the Reports folder must sit beside the program's folder.
    ''' </summary>
    Private Shared ReadOnly CurrentInventoryReportPath As String = AppDomain.CurrentDomain.BaseDirectory + "..\Reports\CVBCurrentInventory.rpt"
    Private Shared ReadOnly InventoryBalancesReportPath As String = AppDomain.CurrentDomain.BaseDirectory + "..\Reports\CVBInventoryBalances.rpt"
    Private Shared ReadOnly InventoryAdjustmentsReportPath As String = AppDomain.CurrentDomain.BaseDirectory + "..\Reports\CVBInventoryAdjustments.rpt"
    Private Shared ReadOnly PriceListReportPath As String = AppDomain.CurrentDomain.BaseDirectory + "..\Reports\CVBPriceList.rpt"

    ''' <summary>
    ''' Values start at 1, so an unset ReportOutput variable (0) matches none of the Select Case
    ''' branches in the Generate methods and no output is produced.
    ''' </summary>
    Private Enum ReportOutput
        Viewer = 1
        File = 2
        Print = 3
    End Enum

#End Region

#Region " Public Properties "

    ''' <summary>
    ''' Read only at load and on OK; changing it after Load does not re-run InitializeInterface.
    ''' </summary>
    Public Property ReportType() As Inventory.ReportType
        Get
            Return mReportType
        End Get
        Set(ByVal Value As Inventory.ReportType)
            mReportType = Value
        End Set
    End Property

    Public Property LocationID() As Integer
        Get
            Return mLocationID
        End Get
        Set(ByVal Value As Integer)
            mLocationID = Value
        End Set
    End Property

    Public Property ClinicID() As String
        Get
            Return mClinicID
        End Get
        Set(ByVal Value As String)
            mClinicID = Value
        End Set
    End Property

    Public Property ClinicName() As String
        Get
            Return mClinicName
        End Get
        Set(ByVal Value As String)
            mClinicName = Value
        End Set
    End Property

#End Region

#Region "Private Methods"

    ''' <summary>
    ''' Sets the title and picks the loader for mReportType: active inventory for the current and
    ''' price-list reports, complete inventory for balances and adjustments. It also decides whether
    ''' the date pickers show. Adjustments keeps the pickers visible but sets no default range.
    ''' </summary>
    Private Sub InitializeInterface()
        Try
            Dim ds As dsInventory = Nothing

            Select Case mReportType
                Case Inventory.ReportType.CurrentInventory
                    Me.Text = "Current Inventory"
                    ds = mInventoryManager.LoadActiveInventory(mLocationID)
                    ' Current inventory has no period, so both pickers and labels are hidden and
                    ' disabled; OK never calls Verify for this type.
                    uccStartDate.Enabled = False
                    uccStartDate.Visible = False
                    uccEndDate.Enabled = False
                    uccEndDate.Visible = False
                    lblEndDate.Visible = False
                    lblStartDate.Visible = False

                Case Inventory.ReportType.InventoryBalances
                    Me.Text = "Inventory Balances"
                    ds = mInventoryManager.LoadCompleteInventory(mLocationID)
                    ' Default range is the whole previous month. On the 15th, going back 14 days
                    ' lands on the 1st, and then going back a month. The end adds that month's day count minus
                    ' 1, so a 30-day month ends on the 1st plus 29 days, the 30th.
                    Dim startDate As Date = Date.Today.AddDays(((Date.Today.Day * -1) + 1))
                    startDate = startDate.AddMonths(-1)
                    uccStartDate.Value = startDate
                    ' In January the AddMonths(-1) step moves to December of the previous year,
                    ' and DaysInMonth then gives 31, so the range runs from the 1st to the 31st of
                    ' that December.
                    uccEndDate.Value = startDate.AddDays((Date.DaysInMonth(startDate.Year, startDate.Month) - 1))

                Case Inventory.ReportType.InventoryAdjustments
                    Me.Text = "Inventory Adjustments"
                    ds = mInventoryManager.LoadCompleteInventory(mLocationID)

                Case Inventory.ReportType.PriceList
                    Me.Text = "Price List"
                    ds = mInventoryManager.LoadActiveInventory(mLocationID)
                    uccStartDate.Enabled = False
                    uccStartDate.Visible = False
                    uccEndDate.Enabled = False
                    uccEndDate.Visible = False
                    lblEndDate.Visible = False
                    lblStartDate.Visible = False
                ' An unknown type closes the form; ds stays Nothing, so the combo and mInventory
                ' are left unset.
                Case Else
                    Me.Close()
            End Select

            ' {All} at index 0 is the default filter text that OK passes to the Inventory report
            ' methods.
            If ds IsNot Nothing Then
                cboSelectedCode.Items.Add("{All}")
                cboSelectedCode.SelectedIndex = 0
                mInventory = New Inventory(ds)
            End If
        Catch ex As Exception
            ' Any failure goes back to frmInventoryReports_Load, which shows it through
            ' HandleException.
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Builds five named parameters (user, heading, subheading, report ID DD001, location) and
    ''' sends ds with the current-inventory layout in landscape to the chosen destination. Errors
    ''' are shown through HandleException here, not rethrown, so btnOK_Click still goes on to set
    ''' DialogResult.
    ''' </summary>
    Private Sub GenerateCurrentInventoryReport(ByVal ds As DataSet, ByVal output As ReportOutput)

        Dim rptParameter As New ReportParameter
        Dim authenticationMgr As New AuthenticationManager
        Cursor = Cursors.WaitCursor
        Dim rptParameters() As ReportParameter
        Try
            Dim subHeading As String = "Current Inventory"
            ' Array.CreateInstance with the parameter's runtime type and length 5 gives slots 0 to
            ' 4. Each slot is then filled with a fresh ReportParameter that the report matches by
            ' Name.
            rptParameters = CType(Array.CreateInstance(rptParameter.GetType, 5), ReportParameter())
            rptParameters(0) = New ReportParameter
            rptParameters(0).Name = "USERNAME"
            rptParameters(0).Value = authenticationMgr.CurrentUser.FullName
            rptParameters(1) = New ReportParameter
            rptParameters(1).Name = "RPTHEADING"
            rptParameters(1).Value = BusinessRules.GetReportHeading
            rptParameters(2) = New ReportParameter
            rptParameters(2).Name = "RPTSUBHEADING"
            rptParameters(2).Value = subHeading
            rptParameters(3) = New ReportParameter
            rptParameters(3).Name = "RPTID"
            rptParameters(3).Value = "DD001"
            rptParameters(4) = New ReportParameter
            rptParameters(4).Name = "LOCATIONNAME"
            rptParameters(4).Value = mClinicID & " - " & mClinicName

            Select Case output
                Case ReportOutput.Viewer
                    ReportManager.SendReportToViewer(ds, rptParameters, CurrentInventoryReportPath, PrinterType.Laser, subHeading, 1, PaperOrientation.Landscape, False)

                Case ReportOutput.File
                    ReportManager.SendReportToFile(ds, rptParameters, CurrentInventoryReportPath, OutputFileFormat.pdf, "")

                Case ReportOutput.Print
                    ReportManager.SendReportToPrinter(ds, rptParameters, CurrentInventoryReportPath, PrinterType.Laser, 1, PaperOrientation.Landscape, DuplexSetting.Simplex)

            End Select

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            rptParameters = Nothing
            rptParameter = Nothing
            ' Restores the cursor set at entry whether sending succeeded or failed.
            Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' Follows the same pattern as the current-inventory report, but with six parameters:
    ''' RPTSUBHEADING2 shows the picked period and the report ID is DD002.
    ''' </summary>
    Private Sub GenerateInventoryBalancesReport(ByVal ds As DataSet, ByVal output As ReportOutput)

        Dim rptParameter As New ReportParameter
        Dim authenticationMgr As New AuthenticationManager
        Cursor = Cursors.WaitCursor
        Dim rptParameters() As ReportParameter
        Try
            Dim subHeading As String = "Inventory Balances"
            rptParameters = CType(Array.CreateInstance(rptParameter.GetType, 6), ReportParameter())
            rptParameters(0) = New ReportParameter
            rptParameters(0).Name = "USERNAME"
            rptParameters(0).Value = authenticationMgr.CurrentUser.FullName
            rptParameters(1) = New ReportParameter
            rptParameters(1).Name = "RPTHEADING"
            rptParameters(1).Value = BusinessRules.GetReportHeading
            rptParameters(2) = New ReportParameter
            rptParameters(2).Name = "RPTSUBHEADING"
            rptParameters(2).Value = subHeading
            rptParameters(3) = New ReportParameter
            rptParameters(3).Name = "RPTSUBHEADING2"
            ' CDate assumes both pickers hold dates. btnOK_Click runs Verify first, which throws
            ' when either is DBNull, so this line is reached only with both values set. The text
            ' is the start and end day, each in MM/dd/yyyy form, joined by " - ".
            rptParameters(3).Value = Format(CDate(uccStartDate.Value), "MM/dd/yyyy") & " - " & Format(CDate(uccEndDate.Value), "MM/dd/yyyy")
            rptParameters(4) = New ReportParameter
            rptParameters(4).Name = "RPTID"
            rptParameters(4).Value = "DD002"
            rptParameters(5) = New ReportParameter
            rptParameters(5).Name = "LOCATIONNAME"
            rptParameters(5).Value = mClinicID & " - " & mClinicName

            Select Case output
                Case ReportOutput.Viewer
                    ReportManager.SendReportToViewer(ds, rptParameters, InventoryBalancesReportPath, PrinterType.Laser, subHeading, 1, PaperOrientation.Landscape, False)

                Case ReportOutput.File
                    ReportManager.SendReportToFile(ds, rptParameters, InventoryBalancesReportPath, OutputFileFormat.pdf, "")

                Case ReportOutput.Print
                    ReportManager.SendReportToPrinter(ds, rptParameters, InventoryBalancesReportPath, PrinterType.Laser, 1, PaperOrientation.Landscape, DuplexSetting.Simplex)

            End Select

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            rptParameters = Nothing
            rptParameter = Nothing
            Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' Mirrors the balances report, with report ID DD003 and the adjustments layout; the period
    ''' text again comes from the pickers that Verify checked.
    ''' </summary>
    Private Sub GenerateInventoryAdjustmentsReport(ByVal ds As DataSet, ByVal output As ReportOutput)

        Dim rptParameter As New ReportParameter
        Dim authenticationMgr As New AuthenticationManager
        Cursor = Cursors.WaitCursor
        Dim rptParameters() As ReportParameter
        Try
            Dim subHeading As String = "Inventory Adjustments"
            rptParameters = CType(Array.CreateInstance(rptParameter.GetType, 6), ReportParameter())
            rptParameters(0) = New ReportParameter
            rptParameters(0).Name = "USERNAME"
            rptParameters(0).Value = authenticationMgr.CurrentUser.FullName
            rptParameters(1) = New ReportParameter
            rptParameters(1).Name = "RPTHEADING"
            rptParameters(1).Value = BusinessRules.GetReportHeading
            rptParameters(2) = New ReportParameter
            rptParameters(2).Name = "RPTSUBHEADING"
            rptParameters(2).Value = subHeading
            rptParameters(3) = New ReportParameter
            rptParameters(3).Name = "RPTSUBHEADING2"
            rptParameters(3).Value = Format(CDate(uccStartDate.Value), "MM/dd/yyyy") & " - " & Format(CDate(uccEndDate.Value), "MM/dd/yyyy")
            rptParameters(4) = New ReportParameter
            rptParameters(4).Name = "RPTID"
            rptParameters(4).Value = "DD003"
            rptParameters(5) = New ReportParameter
            rptParameters(5).Name = "LOCATIONNAME"
            rptParameters(5).Value = mClinicID & " - " & mClinicName

            Select Case output
                Case ReportOutput.Viewer
                    ReportManager.SendReportToViewer(ds, rptParameters, InventoryAdjustmentsReportPath, PrinterType.Laser, subHeading, 1, PaperOrientation.Landscape, False)

                Case ReportOutput.File
                    ReportManager.SendReportToFile(ds, rptParameters, InventoryAdjustmentsReportPath, OutputFileFormat.pdf, "")

                Case ReportOutput.Print
                    ReportManager.SendReportToPrinter(ds, rptParameters, InventoryAdjustmentsReportPath, PrinterType.Laser, 1, PaperOrientation.Landscape, DuplexSetting.Simplex)

            End Select

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            rptParameters = Nothing
            rptParameter = Nothing
            Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' Uses portrait orientation for both viewer and printer, unlike the other three. Its second
    ''' subheading is today's date rather than the hidden pickers.
    ''' </summary>
    Private Sub GeneratePriceListReport(ByVal ds As DataSet, ByVal output As ReportOutput)

        Dim rptParameter As New ReportParameter
        Dim authenticationMgr As New AuthenticationManager
        Cursor = Cursors.WaitCursor
        Dim rptParameters() As ReportParameter
        Try
            Dim subHeading As String = "Price List"
            rptParameters = CType(Array.CreateInstance(rptParameter.GetType, 6), ReportParameter())
            rptParameters(0) = New ReportParameter
            rptParameters(0).Name = "USERNAME"
            rptParameters(0).Value = authenticationMgr.CurrentUser.FullName
            rptParameters(1) = New ReportParameter
            rptParameters(1).Name = "RPTHEADING"
            rptParameters(1).Value = BusinessRules.GetReportHeading
            rptParameters(2) = New ReportParameter
            rptParameters(2).Name = "RPTSUBHEADING"
            rptParameters(2).Value = subHeading
            rptParameters(3) = New ReportParameter
            rptParameters(3).Name = "RPTSUBHEADING2"
            rptParameters(3).Value = "As of " & Format(Date.Today, "MM/dd/yyyy")
            rptParameters(4) = New ReportParameter
            rptParameters(4).Name = "RPTID"
            rptParameters(4).Value = "DD004"
            rptParameters(5) = New ReportParameter
            rptParameters(5).Name = "LOCATIONNAME"
            rptParameters(5).Value = mClinicID & " - " & mClinicName

            Select Case output
                Case ReportOutput.Viewer
                    ReportManager.SendReportToViewer(ds, rptParameters, PriceListReportPath, PrinterType.Laser, subHeading, 1, PaperOrientation.Portrait, False)

                Case ReportOutput.File
                    ReportManager.SendReportToFile(ds, rptParameters, PriceListReportPath, OutputFileFormat.pdf, "")

                Case ReportOutput.Print
                    ReportManager.SendReportToPrinter(ds, rptParameters, PriceListReportPath, PrinterType.Laser, 1, PaperOrientation.Portrait, DuplexSetting.Simplex)

            End Select

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            rptParameters = Nothing
            rptParameter = Nothing
            Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' Checks that both pickers are filled and that the range is in order. It collects every
    ''' failure before throwing a single FormVerificationException, so one message can list all of
    ''' them. It is only called for the two dated reports.
    ''' </summary>
    Private Sub Verify()
        ClearHalo()
        mBrokenRules.Clear()
        mResourceManager = New ResourceManager

        'Start Date
        If uccStartDate.Value Is System.DBNull.Value Then
            mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.CriticalError, _
                mResourceManager.GetString(10032).Replace("{Control Label}", lblStartDate.Text), _
                "", CType(uccStartDate.Tag, String))
        End If

        'End Date
        If uccEndDate.Value Is System.DBNull.Value Then
            mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.CriticalError, _
                mResourceManager.GetString(10032).Replace("{Control Label}", lblEndDate.Text), _
                "", CType(uccEndDate.Tag, String))
        End If

        ' The order test runs only when both dates are present, so an empty picker yields just the
        ' missing-date rule, not an order error as well. Equal dates pass.
        If uccEndDate.Value IsNot System.DBNull.Value And uccStartDate.Value IsNot System.DBNull.Value Then
            If uccEndDate.Value < uccStartDate.Value Then
                mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.CriticalError, _
                    "Start Date must be less than or equal to the End Date.", _
                    "", CType(uccStartDate.Tag, String))
            End If
        End If

        ' The thrown exception is caught by btnOK_Click, which reports it and skips setting
        ' DialogResult, so the form stays open for correction.
        If mBrokenRules.Count > 0 Then
            Throw New DRALENIA.BPDS.FormVerificationException(mBrokenRules)
        End If

    End Sub
#End Region

#Region "Control Events"

    ''' <summary>
    ''' Points F1 help at topic 801200 of the help file in the help folder next to the program's
    ''' folder, then sets up the interface. Any failure from InitializeInterface is shown here
    ''' instead of ending the load.
    ''' </summary>
    Private Sub frmInventoryReports_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Cursor = Cursors.WaitCursor

        Try

            HelpProvider1.HelpNamespace() = AppDomain.CurrentDomain.BaseDirectory & "..\help\directd.chm"
            HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.TopicId)
            HelpProvider1.SetHelpKeyword(Me, "801200")

            InitializeInterface()

            mResourceManager = New ResourceManager
            Me.Icon = mResourceManager.GetIcon(4196)

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Opens frmUpcPluSearch in select mode over the same Inventory object. On OK the combo is
    ''' rebuilt to {All} plus the chosen code, and Items.Add returns 1 for that code, so it becomes
    ''' the selection.
    ''' </summary>
    Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        Cursor = Cursors.WaitCursor
        Try
            Dim frmSearch As New frmUpcPluSearch
            frmSearch.Inventory = mInventory
            frmSearch.DialogMode = Inventory.DialogMode.Select
            Dim rslt As DialogResult = frmSearch.ShowDialog
            If rslt = Windows.Forms.DialogResult.OK Then
                mSelectedUPCCode = frmSearch.SelectedUPCCode
                mSelectedDescription = frmSearch.SelectedDescription
                mSelectedDateRecieved = frmSearch.SelectedDateRecieved
                mSelectedUOM = frmSearch.SelectedUOM
                cboSelectedCode.Items.Clear()
                cboSelectedCode.Items.Add("{All}")
                cboSelectedCode.SelectedIndex = cboSelectedCode.Items.Add(mSelectedUPCCode)
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Maps the destination radio buttons to a ReportOutput, then fetches the filtered data from
    ''' mInventory and generates the report for mReportType. For the dated reports Verify runs
    ''' before any data fetch, so an invalid range stops here without querying.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click

        Cursor = Cursors.WaitCursor
        Try

            Dim ds As DataSet
            Dim outputFormat As ReportOutput

            If CtlReportDestination1.rdoDisplayOnScreen.Checked Then
                outputFormat = ReportOutput.Viewer
            ElseIf CtlReportDestination1.rdoSaveAsPDF.Checked Then
                outputFormat = ReportOutput.File
            ElseIf CtlReportDestination1.rdoSendToPrinter.Checked Then
                outputFormat = ReportOutput.Print
            End If

            Select Case mReportType
                Case Inventory.ReportType.CurrentInventory
                    ' cboSelectedCode.Text is {All}, the single code picked in the search dialog,
                    ' or characters typed past the KeyPress filter.
                    ds = mInventory.ReportCurrentInventory(cboSelectedCode.Text)
                    GenerateCurrentInventoryReport(ds, outputFormat)

                Case Inventory.ReportType.InventoryBalances
                    Verify()
                    ds = mInventory.ReportInventoryBalances(cboSelectedCode.Text, CDate(uccStartDate.Value), CDate(uccEndDate.Value))
                    GenerateInventoryBalancesReport(ds, outputFormat)

                Case Inventory.ReportType.InventoryAdjustments
                    Verify()
                    ds = mInventory.ReportInventoryAdjustments(cboSelectedCode.Text, CDate(uccStartDate.Value), CDate(uccEndDate.Value))
                    GenerateInventoryAdjustmentsReport(ds, outputFormat)

                Case Inventory.ReportType.PriceList
                    ds = mInventory.ReportPriceList(cboSelectedCode.Text)
                    GeneratePriceListReport(ds, outputFormat)
            End Select

            ' Reached only when Verify and the data fetch did not throw; setting DialogResult
            ' closes the form when it was shown with ShowDialog.
            Me.DialogResult = Windows.Forms.DialogResult.OK
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' Marks any key that IsNumericCharacter rejects as handled, which keeps it out of the combo's
    ''' text, so typed filters hold only the characters that check allows.
    ''' </summary>
    Private Sub cboSelectedCode_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboSelectedCode.KeyPress
        Try
            e.Handled = Not WIC.Common.Utilities.IsNumericCharacter(AscW(e.KeyChar))
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

#End Region

End Class
