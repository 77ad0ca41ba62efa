Imports RALRIVEL.Reporting

Namespace WIC.Windows.Reporting
''' <summary>
''' DestinationPath must be set before the engine writes the file, either directly or through
''' ShowSaveDialog. ReportManager sets it directly when given a path and otherwise relies on the
''' dialog.
''' </summary>
Public Interface IFileOutputSettings
    Inherits IOutputSettings

    ''' <summary>
    ''' OutputFileFormat property
    ''' </summary>
    ''' <value>OutputFileFormat</value>
    ''' <returns>OutputFileFormat</returns>
    ''' <remarks></remarks>
    ReadOnly Property OutputFileFormat() As OutputFileFormat

    ''' <summary>
    ''' Path to the destination file (including file name).
    ''' </summary>
    ''' <remarks></remarks>
    Property DestinationPath() As String

    ''' <summary>
    ''' This method is an abstraction for the DialogResult .NET framework class. It allows to prompt user with 
    ''' a native Save File dialog and will return DialogResult.OK if user confirmed the saving. It will also 
    ''' set the value DestinationPath property to whatever path is returned by the dialog.
    ''' </summary>
    ''' <remarks></remarks>
    Function ShowSaveDialog() As System.Windows.Forms.DialogResult

End Interface

End Namespace
