Namespace WIC.Reporting

    ''' <summary>
    ''' Page orientation of a printed report. The values are the report engine's own
    ''' (default 0, portrait 1, landscape 2; the printer's DMORIENT values too), because the
    ''' setting is handed to the engine by number.
    ''' </summary>
    Public Enum PaperOrientation
        [Default] = 0
        Portrait = 1
        Landscape = 2

        DefaultPaperOrientation = [Default]
        LetterPortrait = Portrait
        poPortrait = Portrait
        DMORIENT_PORTRAIT = Portrait
        LetterLandscape = Landscape
        DMORIENT_LANDSCAPE = Landscape
    End Enum

End Namespace
