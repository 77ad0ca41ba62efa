' Sorts printers into three kinds, Check (1), Document (2) and Report (3), plus None (0), and
' gives each kind many alias names that share its value. Aliases compare equal to their base, and
' ToString on a value shared by several names may return any of them.
Namespace Settings
    ''' <summary>
    ''' Starts at 1, so the default value 0 matches no member.
    ''' </summary>
    Public Enum PrinterType
        Check = 1
        Document = 2
        Report = 3
        ''' <summary>
        ''' Because plural and prefixed names share their base value, a Select Case on Check also
        ''' matches Checks, Epson or DotMatrix.
        ''' </summary>
        Checks = Check
        Documents = Document
        Reports = Report
        PrinterType_Report = Report
        REPORT_PRINTER = Report
        ' Checks go to the impact printer, documents to the laser, reports (the default) on letter paper.
        DefaultImpact = Check
        DefaultLaser = Document
        DefaultLetter = Report
        ''' <summary>
        ''' Laser-named members split between kinds: LaserJet and Laser are Report, while HPLaser
        ''' and LaserPrinter are Document, so check the value rather than the name before changing
        ''' one.
        ''' </summary>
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
        ANSI_A_SIZE = Report
        AddressLabelPrinter = Document
        ClerkReportPrinter = Report
        Color = Report
        Copy = Report
        DEFAULT_PRINTER = Report
        DotMatrix = Check
        Epson = Check
        FoodInstrumentPrinter = Check
        FullSheet = Report
        HPLaser = Document
        HighQuality = Document
        HighSpeed = Report
        LETTERHEADPRINTER = Document
        LaserPrinter = Document
        Letter = Report
        RegularPrinter = Report
        RptReportPrinter = Report
        State = Report
        Text = Report
        ''' <summary>
        ''' Unknown is Report, so it cannot be told apart from a real report printer.
        ''' </summary>
        Unknown = Report
        ptLaserPrinter = Document
        [Default] = Report
        DocumentPrinter = Document
        Main = Report
        Primary = Report
        LaserDuplex = Document
        StandardTractor = Check
        ParticipantList = Report
        ''' <summary>
        ''' An uninitialized PrinterType holds 0 and therefore reads as None.
        ''' </summary>
        None = 0
        LaserOutputPrinter = Report
    End Enum
End Namespace
