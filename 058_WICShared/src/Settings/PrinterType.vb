Namespace Settings
    ''' <summary>
    ''' Starts at 1, so the default value 0 matches no member.
    ''' </summary>
    Public Enum PrinterType
        Check = 1
        Document = 2
        Report = 3
    End Enum
End Namespace
