' A plain stand-in for the Crystal Reports renderer (CrystalDecisions.Shared), written for this
' project's runs and tests: there is no Crystal Reports here. Export and print settings, and
' parameter values. The enumerations keep Crystal's values, since the code hands its own enums
' over by number.

Namespace CrystalDecisions.[Shared]

    Public Enum ExportFormatType
        NoFormat = 0
        CrystalReport = 1
        RichText = 2
        WordForWindows = 3
        Excel = 4
        PortableDocFormat = 5
        HTML32 = 6
        HTML40 = 7
        ExcelRecord = 8
        Text = 9
        CharacterSeparatedValues = 10
        TabSeperatedText = 11
        EditableRTF = 12
        Xml = 13
        RPTR = 14
        ExcelWorkbook = 15
    End Enum

    Public Enum ExportDestinationType
        NoDestination = 0
        DiskFile = 1
        ExchangeFolder = 2
        MicrosoftMail = 3
    End Enum

    Public Enum PaperOrientation
        DefaultPaperOrientation = 0
        Portrait = 1
        Landscape = 2
    End Enum

    Public Enum PrinterDuplex
        [Default] = 0
        Simplex = 1
        Vertical = 2
        Horizontal = 3
    End Enum

    Public Enum PaperSource
        Upper = 1
        Lower = 2
        Middle = 3
        Manual = 4
        Envelope = 5
        EnvManual = 6
        Auto = 7
        Tractor = 8
        SmallFmt = 9
        LargeFmt = 10
        LargeCapacity = 11
        Cassette = 14
        FormSource = 15
    End Enum

    Public Enum ReportObjectKind
        FieldObject = 1
        TextObject = 2
        LineObject = 3
        BoxObject = 4
        SubreportObject = 5
        PictureObject = 8
    End Enum

    Public Class ExportOptions
        Public Property ExportDestinationType() As ExportDestinationType
        Public Property ExportFormatType() As ExportFormatType
        Public Property DestinationOptions() As Object
        Public Property FormatOptions() As Object
    End Class

    Public Class DiskFileDestinationOptions
        Public Property DiskFileName() As String
    End Class

    ''' <summary>Kept; the columns of the written table are as wide as their text.</summary>
    Public Class ExcelFormatOptions
        Public Property ExcelUseConstantColumnWidth() As Boolean
        Public Property ExcelConstantColumnWidth() As Double
    End Class

    Public MustInherit Class ParameterValue
    End Class

    Public Class ParameterDiscreteValue
        Inherits ParameterValue

        Public Property Value() As Object
    End Class

    Public Class ParameterValues
        Inherits List(Of ParameterValue)
    End Class

    ''' <summary>A parameter of a report, as the typed report classes hand it out.</summary>
    Public Interface IParameterField
        ReadOnly Property Name() As String
    End Interface

    ''' <summary>Who asks for a cached report (not used by the stand-in).</summary>
    Public Class RequestContext
    End Class

End Namespace
