Namespace Settings
    ''' <summary>
    ''' Starts at 1, so the default value 0 matches no member.
    ''' </summary>
    Public Enum PrinterType
        Check = 1
        Document = 2
        Report = 3
        Checks = Check
        Documents = Document
        Reports = Report
        PrinterType_Report = Report
        REPORT_PRINTER = Report
        ' Checks go to the impact printer, documents to the laser, reports (the default) on letter paper.
        DefaultImpact = Check
        DefaultLaser = Document
        DefaultLetter = Report
        LaserJet = Report
        Laser = Report
        WICReports = Report
        ReportPrinter = Report
        NarrowReport = Report
        WICAddressLabels = Document
        Local = Document
        StandardPrinter = Document
        ptClassEnrollmentReport = Document
        CheckFoodInstrumentPrinter = Check
        BenefitPrinting = Check
        Label = Document
    End Enum
End Namespace
