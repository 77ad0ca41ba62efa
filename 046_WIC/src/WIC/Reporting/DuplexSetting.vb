Namespace WIC.Reporting

    ''' <summary>
    ''' Two-sided printing of a report. The values are the report engine's printer duplex values
    ''' (default 0, simplex 1, vertical 2, horizontal 3; the printer's DMDUP values too), because
    ''' the setting is handed to the engine by number. Default and the application names leave
    ''' the printer's own setting.
    ''' </summary>
    Public Enum DuplexSetting
        [Default] = 0
        Simplex = 1
        Vertical = 2
        Horizontal = 3

        UseApplication = [Default]
        UseAppDefault = [Default]
        [Single] = Simplex
        OneSide = Simplex
        NotDuplexed = Simplex
        None = Simplex
        dsSimplex = Simplex
        SimplexEmulation = Simplex
        DMDUP_SIMPLEX = Simplex
        Duplex = Vertical
        VerticalDuplex = Vertical
        TumbleHorizontally = Horizontal
    End Enum

End Namespace
