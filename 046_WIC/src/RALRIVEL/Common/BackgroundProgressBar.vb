Imports System.Windows.Forms

Namespace WIC.Common
''' <summary>
''' The progress bar of BackgroundProgressDialog. It is set only on the dialog's own thread, as
''' the dialog's Set* methods do.
''' </summary>
Public Class BackgroundProgressBar
    Inherits ProgressBar

End Class
End Namespace
