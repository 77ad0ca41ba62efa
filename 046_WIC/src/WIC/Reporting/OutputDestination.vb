Namespace WIC.Reporting

    ''' <summary>
    ''' Where a report goes: the printer, the on-screen viewer, a file (PDF) or an Excel workbook.
    ''' Printer is 100, the value the report lists compare with as MaxReportType. The other names
    ''' are the ones the report dialogs and invokers use for the same four destinations.
    ''' </summary>
    Public Enum OutputDestination
        NotSet = 0
        Printer = 100
        Viewer = 101
        File = 102
        Excel = 103

        SendToPrinter = Printer
        ToPrinter = Printer
        ExportToPrinter = Printer
        DefaultPrinter = Printer
        odPrinter = Printer
        odDefaultPrinter = Printer
        wicPrint = Printer
        CrystalReportQtPrinter = Printer
        PrinterLandscape = Printer

        Screen = Viewer
        ScreenViewer = Viewer
        Preview = Viewer
        PrintPreview = Viewer
        GridPreview = Viewer
        ViewPreviewScreen = Viewer
        Display = Viewer
        DisplayOnScreen = Viewer
        ViewOnScreen = Viewer
        ViewScreen = Viewer
        PrintToScreen = Viewer
        Monitor = Viewer
        DialogBoxViewer = Viewer
        PersistentViewer = Viewer
        ViewerTabWindow = Viewer
        ReportViewer = Viewer
        WindowsReportViewer = Viewer
        CrystalViewer = Viewer
        ExportToReportViewer = Viewer
        odViewer = Viewer
        odScreen = Viewer
        wicScreen = Viewer
        CrystalReportQtScreen = Viewer

        ExportToFile = File
        SendToFile = File
        PrinterFile = File
        Disk = File
        PDF = File
        PDFFile = File
        SaveAsPDF = File
        FileFormatPDF = File
        MultipleFileFormats = File
        WordDocument = File
        odReportFile = File
        odPDF = File
        wicPdf = File
        CrystalReportQtPdf = File

        Spreadsheet = Excel
        ExcelFile = Excel
        ExcelExport = Excel
        SendToExcel = Excel
        MicrosoftExcel = Excel
        MSExcel = Excel
        RawData = Excel
        RawDataExcel = Excel
        Data = Excel
        App = Excel
        odExcel = Excel
        CrystalReportQtExcel = Excel
    End Enum

End Namespace
