Imports RALRIVEL.Reporting

Namespace WIC.Windows.Reporting
''' <summary>
''' Settings for printed output. Tray is a Crystal Reports paper source number and 0 means the
''' default source, so values are passed on without mapping. Collate only matters when Copies is
''' more than one.
''' </summary>
Public Interface IPrintSettings
    Inherits IOutputSettings

    ''' <summary>
    ''' DuplexSetting property
    ''' </summary>
    ''' <value>DuplexSetting</value>
    ''' <returns>DuplexSetting</returns>
    ''' <remarks></remarks>
    Property DuplexSetting() As DuplexSetting

    ''' <summary>
    ''' PaperOrientation property
    ''' </summary>
    ''' <value>PaperOrientation</value>
    ''' <returns>PaperOrientation</returns>
    ''' <remarks></remarks>
    Property PaperOrientation() As PaperOrientation


    ''' <summary>
    ''' Specifies name of the printer to use.
    ''' </summary>
    ''' <remarks></remarks>
    Property PrinterName() As String

    ''' <summary>
    ''' Specifies number of copies to print.
    ''' </summary>
    ''' <remarks></remarks>
    Property Copies() As Integer

    ''' <summary>
    ''' Specifies which paper tray to use. This value corresponds to Crystal Reports paper source definitions.
    ''' Default tray is always 0 (DefaultPaperSource).
    ''' </summary>
    ''' <remarks></remarks>
    Property Tray() As Integer

    ''' <summary>
    ''' Specifies Collate option (used when printing multiple copies).
    ''' </summary>
    ''' <remarks></remarks>
    Property Collate() As Boolean

    ''' <summary>
    ''' This method is an abstraction for the DialogResult .NET framework class. It allows to prompt user with 
    ''' a native Print dialog and will return DialogResult.OK if user confirmed the printing.
    ''' </summary>
    ''' <remarks></remarks>
    Function ShowPrintDialog() As System.Windows.Forms.DialogResult


End Interface

End Namespace
