' Static entry points that send a report to a printer, to a PDF or Excel file, or to an on-screen
' viewer, all through one shared ReportEngine. Each path builds a settings object: PrintSettings,
' an IFileOutputSettings, or ScreenViewerSettings wrapping a new frmDefaultReportViewer. For
' printer and viewer output, the printer name and tray come from the workstation defaults looked
' up through frmDefaultPrinters. The settings go to reportEngine.CreateReport with either a report
' definition or a dataset, parameter array and report path. CreateReport and SendReport choose the
' path from an OutputDestination value.
Imports RALRIVEL.Reporting
Imports RALRIVEL.Shared.Settings
Imports RALRIVEL.Shared.Security
Imports RALRIVEL.Windows.Common

Namespace WIC.Windows.Reporting
Public Class ReportManager

    ''' <summary>
    ''' One engine instance serves every method of this class.
    ''' </summary>
    Private Shared reportEngine As ReportEngine = New ReportEngine

    ''' <summary>
    ''' Printer output here always prints one copy, File output is always PDF and always prompts
    ''' with a save dialog because no path is passed, and Viewer output ignores duplexValue and
    ''' shows all viewer options. Any other destination, such as Excel, matches no case and does
    ''' nothing.
    ''' </summary>
    Public Shared Sub SendReport(ByVal reportDefinition As WIC.Reporting.IReportDefinition, ByVal outputDest As WIC.Reporting.OutputDestination, ByVal printerType As PrinterType, Optional ByVal paperOrientation As PaperOrientation = PaperOrientation.Default, Optional ByVal duplexValue As DuplexSetting = DuplexSetting.Simplex)
        Select Case outputDest
            Case OutputDestination.Printer
                SendReportToPrinter(reportDefinition, printerType, 1, paperOrientation, duplexValue)
            Case OutputDestination.File
                SendReportToFile(reportDefinition, OutputFileFormat.PDFFile)
            Case OutputDestination.Viewer
                SendReportToViewer(reportDefinition, printerType, 1, paperOrientation, False)
        End Select
    End Sub

    Public Shared Sub SendReportToPrinter(ByVal reportDefinition As WIC.Reporting.IReportDefinition, Optional ByVal printerType As PrinterType = PrinterType.DefaultLetter, Optional ByVal Copies As Integer = 1, Optional ByVal papertype As PaperOrientation = PaperOrientation.Default, Optional ByVal duplexValue As DuplexSetting = DuplexSetting.Simplex)
        Dim authMngr As New AuthenticationManager
        Dim sm As SettingsManager = New SettingsManager
        Dim us As UserSettings = New UserSettings

        Dim printSettings As PrintSettings = New PrintSettings


        Try

            printSettings.Copies = Copies

            printSettings.PaperOrientation = papertype
            printSettings.DuplexSetting = duplexValue

            ' The printer type chooses which workstation default to look up. A Nothing result
            ' means no printer is configured, and an ApplicationException stops the method before
            ' any output. A type outside these three leaves PrinterName and Tray at their
            ' PrintSettings defaults.
            If printerType = PrinterType.DefaultLaser Then
                If frmDefaultPrinters.GetReportPrinterName(PrinterType.DefaultLaser) Is Nothing Then
                    Throw New System.ApplicationException("No printer has been specified for this workstation.")
                Else
                    printSettings.PrinterName = frmDefaultPrinters.GetReportPrinterName(PrinterType.DefaultLaser).PrinterName
                End If

                ' The tray comes from the same printer type's default, so printer and tray always
                ' belong together.
                printSettings.Tray = frmDefaultPrinters.GetReportTrayKind(PrinterType.DefaultLaser)
            ElseIf printerType = PrinterType.DefaultImpact Then
                If frmDefaultPrinters.GetReportPrinterName(PrinterType.DefaultImpact) Is Nothing Then
                    Throw New System.ApplicationException("No printer has been specified for this workstation.")
                Else
                    printSettings.PrinterName = frmDefaultPrinters.GetReportPrinterName(PrinterType.DefaultImpact).PrinterName
                End If

                printSettings.Tray = frmDefaultPrinters.GetReportTrayKind(PrinterType.DefaultImpact)
            ElseIf printerType = PrinterType.DefaultLetter Then
                If frmDefaultPrinters.GetReportPrinterName(PrinterType.DefaultLetter) Is Nothing Then
                    Throw New System.ApplicationException("No printer has been specified for this workstation.")
                Else
                    printSettings.PrinterName = frmDefaultPrinters.GetReportPrinterName(PrinterType.DefaultLetter).PrinterName
                End If

                printSettings.Tray = frmDefaultPrinters.GetReportTrayKind(PrinterType.DefaultLetter)
            End If


            ' Only reached after every lookup succeeded, so the engine always receives a resolved
            ' printer for the three known types.
            reportEngine.CreateReport(reportDefinition, printSettings)

        Catch ex As Exception
            Throw ex
        Finally
            authMngr = Nothing
            sm = Nothing
            printSettings = Nothing
            If Not us Is Nothing Then
                us = Nothing
            End If

        End Try
    End Sub

    ''' <summary>
    ''' Same printer selection as the definition overload, but the engine builds the report from the
    ''' given report path, parameters and dataset.
    ''' </summary>
    Public Shared Sub SendReportToPrinter(ByVal ds As DataSet, ByVal reportParameters() As ReportParameter, ByVal path As String,
    Optional ByVal printerType As PrinterType = PrinterType.DefaultLetter, Optional ByVal Copies As Integer = 1, Optional ByVal papertype As PaperOrientation = PaperOrientation.Default, Optional ByVal duplexValue As DuplexSetting = DuplexSetting.Simplex)
        Dim sm As SettingsManager = New SettingsManager
        Dim us As UserSettings = New UserSettings
        Dim printSettings As PrintSettings = New PrintSettings


        Try
            printSettings.Copies = Copies

            printSettings.PaperOrientation = papertype
            printSettings.DuplexSetting = duplexValue

            If printerType = PrinterType.DefaultLaser Then
                If frmDefaultPrinters.GetReportPrinterName(PrinterType.DefaultLaser) Is Nothing Then
                    Throw New System.ApplicationException("No printer has been specified for this workstation.")
                Else
                    printSettings.PrinterName = frmDefaultPrinters.GetReportPrinterName(PrinterType.DefaultLaser).PrinterName
                End If

                printSettings.Tray = frmDefaultPrinters.GetReportTrayKind(PrinterType.DefaultLaser)
            ElseIf printerType = PrinterType.DefaultImpact Then
                If frmDefaultPrinters.GetReportPrinterName(PrinterType.DefaultImpact) Is Nothing Then
                    Throw New System.ApplicationException("No printer has been specified for this workstation.")
                Else
                    printSettings.PrinterName = frmDefaultPrinters.GetReportPrinterName(PrinterType.DefaultImpact).PrinterName
                End If

                printSettings.Tray = frmDefaultPrinters.GetReportTrayKind(PrinterType.DefaultImpact)
            ElseIf printerType = PrinterType.DefaultLetter Then
                If frmDefaultPrinters.GetReportPrinterName(PrinterType.DefaultLetter) Is Nothing Then
                    Throw New System.ApplicationException("No printer has been specified for this workstation.")
                Else
                    printSettings.PrinterName = frmDefaultPrinters.GetReportPrinterName(PrinterType.DefaultLetter).PrinterName
                End If

                printSettings.Tray = frmDefaultPrinters.GetReportTrayKind(PrinterType.DefaultLetter)
            End If


            ' The argument order differs from the file and viewer calls, where the dataset comes
            ' before the settings object.
            reportEngine.CreateReport(reportParameters, path, printSettings, ds)

        Catch ex As Exception
            Throw ex
        Finally
            sm = Nothing
            printSettings = Nothing
            If Not us Is Nothing Then
                us = Nothing
            End If

        End Try
    End Sub

    Public Shared Sub SendReportToFile(ByVal ds As DataSet, ByVal reportParameters() As ReportParameter, ByVal path As String, ByVal fileFormat As OutputFileFormat, Optional ByVal filePath As String = "")

        Dim fileOutputSettings As IFileOutputSettings = Nothing

        Try
            ' Only PDF and Excel create a settings object. Any other format leaves
            ' fileOutputSettings as Nothing, so the member call below raises a
            ' NullReferenceException.
            Select Case fileFormat
                Case OutputFileFormat.PDFFile
                    fileOutputSettings = New PDFOutputSettings
                Case OutputFileFormat.ExcelFile
                    fileOutputSettings = New ExcelOutputSettings
            End Select

            ' Here an empty string means "ask the user". The save dialog fills DestinationPath,
            ' and Cancel returns without writing anything.
            If filePath = "" Then
                If fileOutputSettings.ShowSaveDialog() = DialogResult.OK Then
                    reportEngine.CreateReport(reportParameters, path, ds, fileOutputSettings)
                End If
            Else
                fileOutputSettings.DestinationPath = filePath
                reportEngine.CreateReport(reportParameters, path, ds, fileOutputSettings)
            End If

        Catch ex As Exception
            Throw ex
        End Try

    End Sub

    ''' <summary>
    ''' Unlike the dataset overload, only Nothing triggers the save dialog. An empty string is
    ''' assigned as DestinationPath unchanged.
    ''' </summary>
    Public Shared Sub SendReportToFile(ByVal reportDefinition As WIC.Reporting.IReportDefinition, Optional ByVal fileFormat As OutputFileFormat = OutputFileFormat.PDFFile, Optional ByVal filePath As String = Nothing)

        Dim fileOutputSettings As IFileOutputSettings = Nothing
        Try

            Select Case fileFormat
                Case OutputFileFormat.PDFFile
                    fileOutputSettings = New PDFOutputSettings
                Case OutputFileFormat.ExcelFile
                    fileOutputSettings = New ExcelOutputSettings
            End Select

            If filePath Is Nothing Then
                ' Cancelling the dialog leaves the method before the engine is called, so no file
                ' is produced.
                If fileOutputSettings.ShowSaveDialog() <> DialogResult.OK Then
                    Exit Sub
                End If
            Else
                fileOutputSettings.DestinationPath = filePath
            End If

            reportEngine.CreateReport(reportDefinition, fileOutputSettings)

        Catch ex As Exception
            Throw ex
        End Try

    End Sub

    Public Shared Sub SendReportToViewer(ByVal reportDefinition As WIC.Reporting.IReportDefinition, Optional ByVal printerType As PrinterType = PrinterType.DefaultLetter, Optional ByVal Copies As Integer = 1, Optional ByVal papertype As PaperOrientation = PaperOrientation.Default, Optional ByVal hideOptions As Boolean = False)
        ' Each call creates a new viewer form; the settings object carries it to the engine, which
        ' displays the report through it.
        Dim screenViewerSettings As New ScreenViewerSettings(New frmDefaultReportViewer)

        Try
            ' The printer lookup happens even for screen output so that printing from the viewer
            ' uses the workstation default printer and tray. A missing default still stops the
            ' preview with an ApplicationException.
            If printerType = PrinterType.DefaultLaser Then
                If frmDefaultPrinters.GetReportPrinterName(PrinterType.DefaultLaser) Is Nothing Then
                    Throw New System.ApplicationException("No printer has been specified for this workstation.")
                Else
                    screenViewerSettings.PrinterName = frmDefaultPrinters.GetReportPrinterName(PrinterType.DefaultLaser).PrinterName
                End If

                screenViewerSettings.Tray = frmDefaultPrinters.GetReportTrayKind(PrinterType.DefaultLaser)
            ElseIf printerType = PrinterType.DefaultImpact Then
                If frmDefaultPrinters.GetReportPrinterName(PrinterType.DefaultImpact) Is Nothing Then
                    Throw New System.ApplicationException("No printer has been specified for this workstation.")
                Else
                    screenViewerSettings.PrinterName = frmDefaultPrinters.GetReportPrinterName(PrinterType.DefaultImpact).PrinterName
                End If

                screenViewerSettings.Tray = frmDefaultPrinters.GetReportTrayKind(PrinterType.DefaultImpact)
            ElseIf printerType = PrinterType.DefaultLetter Then
                If frmDefaultPrinters.GetReportPrinterName(PrinterType.DefaultLetter) Is Nothing Then
                    Throw New System.ApplicationException("No printer has been specified for this workstation.")
                Else
                    screenViewerSettings.PrinterName = frmDefaultPrinters.GetReportPrinterName(PrinterType.DefaultLetter).PrinterName
                End If

                screenViewerSettings.Tray = frmDefaultPrinters.GetReportTrayKind(PrinterType.DefaultLetter)
            End If

            screenViewerSettings.Copies = Copies
            screenViewerSettings.PaperOrientation = papertype
            ' Duplex is always Simplex for viewer output, since this method takes no duplex
            ' argument.
            screenViewerSettings.DuplexSetting = DuplexSetting.Simplex
            ' hideOptions is passed through so the engine can hide the viewer's toolbar options.
            reportEngine.CreateReport(reportDefinition, screenViewerSettings, hideOptions)
        Catch ex As Exception
            ' Errors go through Rethrow here, while the other send methods use Throw ex.
            WIC.Common.Utilities.Rethrow(ex)
        Finally
            screenViewerSettings = Nothing
        End Try

    End Sub

    ''' <summary>
    ''' Dataset form of the viewer path. reportName is passed to the engine with the other
    ''' arguments, and the printer setup matches the definition overload.
    ''' </summary>
    Public Shared Sub SendReportToViewer(ByVal ds As DataSet, ByVal reportParameters() As ReportParameter, ByVal path As String, Optional ByVal printerType As PrinterType = PrinterType.DefaultLetter, Optional ByVal reportName As String = Nothing, Optional ByVal Copies As Integer = 1, Optional ByVal papertype As PaperOrientation = PaperOrientation.Default, Optional ByVal hideOptions As Boolean = False)

        Dim screenViewerSettings As New ScreenViewerSettings(New frmDefaultReportViewer)

        Try
            If printerType = PrinterType.DefaultLaser Then
                If frmDefaultPrinters.GetReportPrinterName(PrinterType.DefaultLaser) Is Nothing Then
                    Throw New System.ApplicationException("No printer has been specified for this workstation.")
                Else
                    screenViewerSettings.PrinterName = frmDefaultPrinters.GetReportPrinterName(PrinterType.DefaultLaser).PrinterName
                End If

                screenViewerSettings.Tray = frmDefaultPrinters.GetReportTrayKind(PrinterType.DefaultLaser)
            ElseIf printerType = PrinterType.DefaultImpact Then
                If frmDefaultPrinters.GetReportPrinterName(PrinterType.DefaultImpact) Is Nothing Then
                    Throw New System.ApplicationException("No printer has been specified for this workstation.")
                Else
                    screenViewerSettings.PrinterName = frmDefaultPrinters.GetReportPrinterName(PrinterType.DefaultImpact).PrinterName
                End If

                screenViewerSettings.Tray = frmDefaultPrinters.GetReportTrayKind(PrinterType.DefaultImpact)
            ElseIf printerType = PrinterType.DefaultLetter Then
                If frmDefaultPrinters.GetReportPrinterName(PrinterType.DefaultLetter) Is Nothing Then
                    Throw New System.ApplicationException("No printer has been specified for this workstation.")
                Else
                    screenViewerSettings.PrinterName = frmDefaultPrinters.GetReportPrinterName(PrinterType.DefaultLetter).PrinterName
                End If

                screenViewerSettings.Tray = frmDefaultPrinters.GetReportTrayKind(PrinterType.DefaultLetter)
            End If

            screenViewerSettings.Copies = Copies
            screenViewerSettings.PaperOrientation = papertype
            screenViewerSettings.DuplexSetting = DuplexSetting.Simplex

            ' In this engine call the dataset comes before the settings, unlike the dataset
            ' printer call.
            reportEngine.CreateReport(reportParameters, path, ds, screenViewerSettings, hideOptions, reportName)
        Catch ex As Exception
            Throw ex
        Finally
            screenViewerSettings = Nothing
        End Try

    End Sub

    ''' <summary>
    ''' Routes a definition by its own OutputDestination and returns quietly on Nothing. Viewer and
    ''' Printer always use the DefaultLetter workstation printer. Printer output is one Simplex copy
    ''' in the definition's paper orientation. File output is always PDF to
    ''' ReportDefinition.OutputPath, and a Nothing path opens the save dialog.
    ''' </summary>
    Public Shared Sub CreateReport(ByVal ReportDefinition As WIC.Reporting.TTXReportDefinition)
        If ReportDefinition Is Nothing Then
            Exit Sub
        End If

        Select Case ReportDefinition.OutputDestination
            Case OutputDestination.Viewer
                SendReportToViewer(ReportDefinition, PrinterType.DefaultLetter)
            Case OutputDestination.File
                SendReportToFile(ReportDefinition, OutputFileFormat.PDFFile, ReportDefinition.OutputPath)
            Case OutputDestination.Printer
                SendReportToPrinter(ReportDefinition, PrinterType.DefaultLetter, 1, ReportDefinition.PaperOrientation, WIC.Reporting.DuplexSetting.Simplex)
            ' Excel output skips the ReportEngine and is written by ExportToExcel from the
            ' definition directly.
            Case OutputDestination.Excel
                Dim eap As ExportToExcel = New ExportToExcel
                eap.SaveAsExcel(ReportDefinition)
        End Select

    End Sub

End Class
End Namespace
