' Exposes installed printer names and a printer's paper trays through one shared PrinterSettings
' object, which GetPrinterTrays repoints at the requested printer before reading its paper
' sources.
Imports System.Drawing.Printing

Public Class PrinterInfo
    ''' <summary>
    ''' Shared by all calls, so PrinterName stays set to whichever printer was queried last.
    ''' </summary>
    Private Shared mPrinterSettings As System.Drawing.Printing.PrinterSettings = New System.Drawing.Printing.PrinterSettings

    Public Enum psePrinterStyleEnumType As Integer
        DotMatrix = 1
        Laser = 2
    End Enum

    Public Shared ReadOnly Property InstalledPrinterNames() As System.Collections.ICollection
        Get
            Return System.Drawing.Printing.PrinterSettings.InstalledPrinters
        End Get
    End Property

    Public Shared Function GetPrinterTrays(ByVal printerName As String) As PrinterSettings.PaperSourceCollection
        mPrinterSettings.PrinterName = printerName
        Dim IsValidPrinterName As Boolean = mPrinterSettings.IsValid
        Return mPrinterSettings.PaperSources
    End Function

End Class
