Namespace WIC.Windows.Reporting
Public Class PDFOutputSettings : Inherits FileOutputSettings
    Public Sub New()
        MyBase.New()
    End Sub

    Public Sub New(ByVal destinationPath As String)
        MyBase.New(destinationPath)
    End Sub

    Public Overloads Overrides ReadOnly Property OutputFileFormat() As WIC.Reporting.OutputFileFormat
        Get
            Return WIC.Reporting.OutputFileFormat.PortableDocFormat
        End Get
    End Property

    Protected Overrides ReadOnly Property FileExtension() As String
        Get
            Return ".pdf"
        End Get
    End Property

    Protected Overrides ReadOnly Property DialogFileFilter() As String
        Get
            ' The filter uses the description|pattern form of Windows Forms file dialogs.
            Return "PDF files (*.pdf)|*.pdf"
        End Get
    End Property
End Class
End Namespace
