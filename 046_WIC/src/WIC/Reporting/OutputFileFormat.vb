Namespace WIC.Reporting

    ''' <summary>
    ''' Format of a report written to a file: PDF or Excel. The values are the report engine's
    ''' export formats (Excel 4, PDF 5), because the format is handed to the engine by number. The
    ''' other names are the ones the report dialogs use for a report saved to a file.
    ''' </summary>
    Public Enum OutputFileFormat
        None = 0
        ExcelFile = 4
        PDFFile = 5

        Excel = ExcelFile
        xls = ExcelFile
        XLSX = ExcelFile

        PDF = PDFFile
        PortableDocFormat = PDFFile
        PortableDocFormatFile = PDFFile
        PortableDocumentFileFormat = PDFFile
        CrystalReport = PDFFile
        CrystaLReportFile = PDFFile
        native = PDFFile
        rptf = PDFFile
        Extract = PDFFile
        ExportToText = PDFFile
        Text = PDFFile
        Csv = PDFFile
        RTF = PDFFile
        HTML32 = PDFFile
    End Enum

End Namespace
