' Shows a block of log text handed in by the caller, writes it to the event log through the system
' services agent unless ViewOnly is set, and can print it. The caller sets TextToDisplay,
' CallingModule, CallingProcess, AgencyId, ClinicId and ViewOnly before the form is shown, because
' frmViewLog_Load reads them all once. Load also picks the icon, title and help file.
' btnPrint_Click starts a print job, and pdoc_PrintPage lays the text box contents out page by
' page, keeping its place in a static offset between calls.
Option Strict On
Option Explicit On
Imports System.Drawing.Printing
Imports WIC.[Shared].Settings
Imports WIC.[Shared].Security
Imports WIC.Common

Public Class frmViewLog

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

#Region "Class level Variables "
    ''' <summary>
    ''' Declared WithEvents so that pdoc_PrintPage receives its PrintPage events. btnPrint_Click
    ''' disposes it after each print attempt.
    ''' </summary>
    Private WithEvents PrintDocument As New System.Drawing.Printing.PrintDocument
    Private mTextToDisplay As String
    Private mCallingModule As CallingModuleTypeEnum
    Private mCallingProcess As String
    Private mAgencyId As String
    Private mClinicId As String
    Private mViewOnly As Boolean
    Const DlgTitleBarText As String = "Event Log"
    Const ScheduledJobLogWindowTitle As String = "WIC Scheduled Job Administration View Log"

#End Region


#Region "Properties"
    Public Property TextToDisplay() As String
        Get
            Return mTextToDisplay
        End Get
        Set(ByVal Value As String)
            mTextToDisplay = Value
        End Set
    End Property
    Public Property CallingModule() As CallingModuleTypeEnum
        Get
            Return mCallingModule
        End Get
        Set(ByVal Value As CallingModuleTypeEnum)
            mCallingModule = Value
        End Set
    End Property
    Public Property CallingProcess() As String
        Get
            Return mCallingProcess
        End Get
        Set(ByVal Value As String)
            mCallingProcess = Value
        End Set
    End Property
    Public Property AgencyId() As String
        Get
            Return mAgencyId
        End Get
        Set(ByVal Value As String)
            mAgencyId = Value
        End Set
    End Property
    Public Property ClinicId() As String
        Get
            Return mClinicId
        End Get
        Set(ByVal Value As String)
            mClinicId = Value
        End Set
    End Property
    Public Property ViewOnly() As Boolean
        Get
            Return mViewOnly
        End Get
        Set(ByVal Value As Boolean)
            mViewOnly = Value
        End Set
    End Property
#End Region

#Region "Private Methods"

    Private Sub frmViewLog_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim log As EventLogItem
        Dim resourceManager As ResourceManager
        Try
            resourceManager = New ResourceManager
            Me.Icon = resourceManager.GetIcon(WindowIconEnum.LogIcon)
            ' A title set by the caller is kept. The ServerAdmin case below replaces any title.
            If Me.Text = "" Then
                Me.Text = DlgTitleBarText
            End If
            ' Each listed module gets its help file path, built from the application base
            ' directory plus the path from HelpIntegration. Any other module leaves HelpNamespace
            ' as it was.
            Select Case mCallingModule
                Case CallingModuleTypeEnum.CaseManagement
                    HelpProvider1.HelpNamespace = System.AppDomain.CurrentDomain.BaseDirectory & WIC.Common.HelpIntegration.GetHelpPath(WIC.Common.HelpIntegration.MainExecutableEnum.WBWIC, WIC.Common.HelpIntegration.MainExecutableModeEnum.CASELOAD_MGMT)
                Case CallingModuleTypeEnum.WICCashierModule
                    HelpProvider1.HelpNamespace = System.AppDomain.CurrentDomain.BaseDirectory & WIC.Common.HelpIntegration.GetHelpPath(WIC.Common.HelpIntegration.MainExecutableEnum.WBWIC, WIC.Common.HelpIntegration.MainExecutableModeEnum.FINANCIAL_MGMT)
                Case CallingModuleTypeEnum.InstrumentManagement
                    HelpProvider1.HelpNamespace = System.AppDomain.CurrentDomain.BaseDirectory & WIC.Common.HelpIntegration.GetHelpPath(WIC.Common.HelpIntegration.MainExecutableEnum.WBLOCAL, WIC.Common.HelpIntegration.MainExecutableModeEnum.NONE)
                Case CallingModuleTypeEnum.ReportManagement
                    HelpProvider1.HelpNamespace = System.AppDomain.CurrentDomain.BaseDirectory & WIC.Common.HelpIntegration.GetHelpPath(WIC.Common.HelpIntegration.MainExecutableEnum.WBWIC, WIC.Common.HelpIntegration.MainExecutableModeEnum.REPORTING)
                Case CallingModuleTypeEnum.ServerAdmin
                    HelpProvider1.HelpNamespace = System.AppDomain.CurrentDomain.BaseDirectory & WIC.Common.HelpIntegration.GetHelpPath(WIC.Common.HelpIntegration.MainExecutableEnum.WICTOOLS, WIC.Common.HelpIntegration.MainExecutableModeEnum.NONE)
                    Me.Text = ScheduledJobLogWindowTitle
            End Select
            ' Only these four process codes get a help topic id. Any other code leaves the form
            ' without a help navigator or keyword.
            Select Case CallingProcess
                    'Event log for financial module
                Case "E"
                    HelpProvider1.SetHelpNavigator(Me, HelpNavigator.TopicId)
                    HelpProvider1.SetHelpKeyword(Me, "21571")
                    'Event log for Food Instrument module
                Case "J"
                    HelpProvider1.SetHelpNavigator(Me, HelpNavigator.TopicId)
                    HelpProvider1.SetHelpKeyword(Me, "96300")
                    'Event log for Local Agency module Participant file
                Case "L"
                    HelpProvider1.SetHelpNavigator(Me, HelpNavigator.TopicId)
                    HelpProvider1.SetHelpKeyword(Me, "6860")
                    'Event log for Local Agency module Food Instrument file
                Case "K"
                    HelpProvider1.SetHelpNavigator(Me, HelpNavigator.TopicId)
                    HelpProvider1.SetHelpKeyword(Me, "6865")
            End Select
            ' Turns every line break into CrLf without doubling existing ones, so the text box
            ' shows separate lines. For example "a CrLf b Lf c" first becomes "a Lf b Lf c", then
            ' "a CrLf b CrLf c". If TextToDisplay was never set, this call throws, and the Catch
            ' below reports it, so nothing is logged.
            txtEventLog.Text = mTextToDisplay.ToString.Replace(vbCrLf, vbLf).Replace(vbLf, vbCrLf)

            log = New EventLogItem()
            ' The stored text keeps bare Lf line breaks only.
            log.LogText = mTextToDisplay.ToString.Replace(vbCrLf, vbLf)
            log.ProcessCode = mCallingProcess
            ' A missing or all-blank agency id falls back to the agency of the current staff
            ' member's location. The clinic id below does the same.
            If mAgencyId Is Nothing OrElse mAgencyId.Trim.Length = 0 Then
                log.AgencyId = ApplicationManager.CurrentStaffMember.Location.AgencyId
            Else
                log.AgencyId = mAgencyId
            End If

            If mClinicId Is Nothing OrElse mClinicId.Trim.Length = 0 Then
                log.ServiceSiteId = ApplicationManager.CurrentStaffMember.Location.ClinicId
            Else
                log.ServiceSiteId = mClinicId
            End If
            ' With ViewOnly set, the text is only shown and no event log item is saved.
            If Not mViewOnly Then
                log = ServiceAgents.Instance.SystemServicesAgent.SaveEventLogItem(log)
            End If

        Catch ex As Exception
            ' Any failure during loading is passed to HandleException with the window title.
            HandleException(ex, Me.Text)
        Finally
            resourceManager = Nothing
        End Try
    End Sub

    Private Sub btnPrint_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        ' The wait cursor is put back in the Finally block, whether or not printing succeeds.
        Cursor = Cursors.WaitCursor

        Try
            Dim printer As New PrinterSetting
            Dim printerName As String
            Dim pageSettings As New PageSettings

            ' Reads the report printer configured for this workstation. When no setting comes
            ' back, the Else branch raises an error. The name "[None]" skips printing silently.
            printer = frmDefaultPrinters.GetReportPrinterName(PrinterType.PrinterType_Report)

            If Not printer Is Nothing Then
                printerName = printer.PrinterName
                If printerName <> "[None]" Then

                    'Get the tray number.
                    pageSettings.PaperSource = PrintDocument.PrinterSettings.PaperSources.Item(frmDefaultPrinters.GetReportPrinterName(PrinterType.PrinterType_Report).TrayNumber)
                    'Set the default printer.
                    PrintDocument.PrinterSettings.PrinterName = printerName
                    ' The tray comes from TrayNumber, used as an index into the printer's paper
                    ' sources.
                    PrintDocument.DefaultPageSettings.PaperSource = pageSettings.PaperSource 'set the paper tray.
                    ' Print the report.
                    PrintDocument.Print()
                End If
            Else
                Throw New Exception("No printer has been specified for this workstation.")
            End If

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            ' The document is disposed after every click, even when nothing was printed.
            PrintDocument.Dispose()
            Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub btnClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClose.Click
        ' Closing disposes the form outright. Escape in frmViewLog_KeyDown does the same.
        Me.Dispose()
    End Sub

    Private Sub pdoc_PrintPage(ByVal sender As Object, ByVal e As PrintPageEventArgs) Handles PrintDocument.PrintPage
        ' A Static local keeps the character offset into the text box text across PrintPage calls,
        ' so each page starts where the previous one stopped. It is reset to 0 after the last
        ' page.
        Static m_CurrentPos As Integer

        Try
            Const FONT_NAME As String = "Microsoft Sans Serif"
            Dim charsFitted As Integer
            Dim f As Font = New Font(FONT_NAME, 10)
            Dim pagesetupinfo As PageSettings = PrintDocument.DefaultPageSettings
            Dim x As Integer
            Dim temp As Integer
            Dim linesPerPage As Integer
            Dim HorizLimit As Integer
            Dim rlength As Integer
            Dim xPos As Integer
            Dim yPos As Integer

            ' Get the height and width of the page and also the left and right margins you want for your report.

            rlength = pagesetupinfo.PaperSize.Height - pagesetupinfo.Margins.Top - pagesetupinfo.Margins.Bottom
            ' The printable area is the paper size minus the margins. For a page 850 by 1100 with
            ' margins of 100, the height limit is 900 and the width limit is 650. In landscape the
            ' two are swapped.
            HorizLimit = pagesetupinfo.PaperSize.Width - pagesetupinfo.Margins.Left - pagesetupinfo.Margins.Right
            xPos = pagesetupinfo.Margins.Left
            yPos = pagesetupinfo.Margins.Top
            pagesetupinfo = Nothing
            ' If the report is in landscape you reverse the height and width or it won't print correctly.
            If PrintDocument.DefaultPageSettings.Landscape Then
                temp = rlength
                rlength = HorizLimit
                HorizLimit = temp
            End If
            x = CInt(rlength / f.Height) ' the number of lines that will fit on one page

            'The portion of the shape you are printing on.
            Dim rect As New RectangleF(xPos, yPos, HorizLimit, rlength)
            'printing formats
            Dim sformat As New StringFormat(StringFormatFlags.LineLimit)
            ' With LineLimit, MeasureString returns in charsFitted how many characters fit as
            ' whole lines inside the area. Mid is 1-based, so m_CurrentPos + 1 starts just after
            ' the text already printed. DrawString then draws the same substring in the same area
            ' with the same format, so the drawn text matches the count.
            e.Graphics.MeasureString(Mid(Me.txtEventLog.Text, m_CurrentPos + 1), f, New SizeF(HorizLimit, rlength), sformat, charsFitted, linesPerPage)
            'print the contents of txtEventLog with the imaginary rectangle as its template.
            e.Graphics.DrawString(Mid(Me.txtEventLog.Text, m_CurrentPos + 1), f, Brushes.Black, rect, sformat)
            ' For example, with 5000 characters and 3200 fitting on page one, the offset becomes
            ' 3200 and another page is requested. If page two fits the remaining 1800, the offset
            ' reaches 5000, printing stops, and the offset goes back to 0 for the next job.
            m_CurrentPos = m_CurrentPos + charsFitted
            If m_CurrentPos < Me.txtEventLog.Text.Length Then
                e.HasMorePages = True
            Else
                e.HasMorePages = False
                m_CurrentPos = 0
            End If

        Catch ex As Exception
            ' The error goes back out through PrintDocument.Print, where the Catch in
            ' btnPrint_Click reports it.
            Throw ex
        End Try
    End Sub

    Private Sub frmViewLog_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        ' Escape closes the form the same way as the Close button.
        If e.KeyCode = Keys.Escape Then
            Dispose()
        End If
    End Sub

#End Region

End Class
