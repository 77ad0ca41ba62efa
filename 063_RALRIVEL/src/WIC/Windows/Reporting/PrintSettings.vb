' Holds the printer choices for sending a report to a printer: duplex, orientation, printer name,
' copies, collate and tray. ShowPrintDialog fills a Windows Forms PrintDialog from these fields.
' It copies the dialog's choices back only when the user clicks OK, so cancelling leaves every
' field as it was. ReportEngine reads the same properties when it prints, so values set in code or
' by the dialog both reach the printed output.
Imports System.Drawing.Printing
Namespace WIC.Windows.Reporting
Public Class PrintSettings : Inherits OutputSettings : Implements IPrintSettings
    Public Property DuplexSetting() As WIC.Reporting.DuplexSetting Implements IPrintSettings.DuplexSetting
        Get
            Return m_DuplexSetting
        End Get
        Set(ByVal value As WIC.Reporting.DuplexSetting)
            m_DuplexSetting = value
        End Set
    End Property

    Public Property PaperOrientation() As WIC.Reporting.PaperOrientation Implements IPrintSettings.PaperOrientation
        Get
            Return m_PaperOrientation
        End Get
        Set(ByVal value As WIC.Reporting.PaperOrientation)
            m_PaperOrientation = value
        End Set
    End Property

    Public Property PrinterName() As String Implements IPrintSettings.PrinterName
        Get
            Return m_PrinterName
        End Get
        Set(ByVal value As String)
            m_PrinterName = value
        End Set
    End Property

    Public Property Copies() As Integer Implements IPrintSettings.Copies
        Get
            Return m_Copies
        End Get
        Set(ByVal value As Integer)
            ' Zero and negative counts are rejected. The five-argument constructor sets Copies
            ' through this property, so it also throws ArgumentOutOfRangeException for a copies
            ' argument below 1.
            If value < 1 Then
                Throw New ArgumentOutOfRangeException("Copies", "The value for this property must be greater than zero.")
            End If

            m_Copies = value
        End Set
    End Property

    ''' <summary>
    ''' ReportEngine compares Tray with a paper source's RawKind when it prints. ShowPrintDialog
    ''' neither reads nor changes it.
    ''' </summary>
    Private mTray As Integer = 7
    Public Property Tray() As Integer Implements IPrintSettings.Tray
        Get
            Return mTray
        End Get
        Set(ByVal Value As Integer)
            mTray = Value
        End Set
    End Property

    Public Property Collate() As Boolean Implements IPrintSettings.Collate
        Get
            Return m_Collate
        End Get
        Set(ByVal value As Boolean)
            m_Collate = value
        End Set
    End Property

    Public Overrides ReadOnly Property OutputDestination() As WIC.Reporting.OutputDestination
        Get
            Return WIC.Reporting.OutputDestination.Printer
        End Get
    End Property

    Private m_DuplexSetting As WIC.Reporting.DuplexSetting = WIC.Reporting.DuplexSetting.Default
    Private m_PaperOrientation As WIC.Reporting.PaperOrientation = WIC.Reporting.PaperOrientation.Default
    Private m_PrinterName As String
    Private m_Copies As Integer = 1
    Private m_Collate As Boolean = True

    Public Sub New()
        ' Intentionally left blank.
    End Sub

    Public Sub New(ByVal duplexSetting As WIC.Reporting.DuplexSetting, ByVal paperOrientation As WIC.Reporting.PaperOrientation, ByVal printerName As String, ByVal copies As Integer, ByVal collate As Boolean)
        Me.DuplexSetting = duplexSetting
        Me.PaperOrientation = paperOrientation
        Me.PrinterName = printerName
        Me.Copies = copies
        Me.Collate = collate
    End Sub

    Public Function ShowPrintDialog() As DialogResult Implements IPrintSettings.ShowPrintDialog
        Dim dialog As New PrintDialog
        Try
        dialog.PrinterSettings = New PrinterSettings
        dialog.AllowPrintToFile = False
        dialog.AllowSelection = False
        dialog.AllowSomePages = False
        dialog.ShowHelp = False

        ' Set default values.
        dialog.PrinterSettings.Duplex = If(m_DuplexSetting = WIC.Reporting.DuplexSetting.Default, Duplex.Default, CType(m_DuplexSetting, Duplex))
        ' Only LetterLandscape opens the dialog in landscape. Default and any other orientation
        ' open it in portrait.
        dialog.PrinterSettings.DefaultPageSettings.Landscape = m_PaperOrientation = WIC.Reporting.PaperOrientation.LetterLandscape
        dialog.PrinterSettings.PrinterName = m_PrinterName
        dialog.PrinterSettings.Copies = CShort(m_Copies)
        dialog.PrinterSettings.Collate = m_Collate

        ' UseEXDialog fixes a stack overflow error in Windows Forms dialog.
        dialog.UseEXDialog = True

        Dim result As DialogResult = dialog.ShowDialog()
        If result = DialogResult.OK Then
            ' Duplex goes into the dialog by numeric cast but comes back by name. DuplexSetting
            ' therefore needs members whose names match the Duplex values, or Enum.Parse throws
            ' ArgumentException.
            m_DuplexSetting = System.Enum.Parse(GetType(WIC.Reporting.DuplexSetting), dialog.PrinterSettings.Duplex.ToString)
            ' After OK the orientation is always LetterLandscape or LetterPortrait, so a Default
            ' setting does not survive an accepted dialog.
            m_PaperOrientation = IIf(dialog.PrinterSettings.DefaultPageSettings.Landscape, WIC.Reporting.PaperOrientation.LetterLandscape, WIC.Reporting.PaperOrientation.LetterPortrait)
            m_PrinterName = dialog.PrinterSettings.PrinterName
            m_Copies = dialog.PrinterSettings.Copies
            m_Collate = dialog.PrinterSettings.Collate
        End If

        ' The caller uses the result to decide whether to go on. The Finally disposes the dialog
        ' even if ShowDialog or the copy-back throws.
        Return result
        Finally
            dialog.Dispose()
        End Try
    End Function

End Class
End Namespace
