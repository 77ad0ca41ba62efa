' A label that shows its text in the system highlight color and picks its default alignment from
' its height.
Imports WIC.Windows.Common
Namespace Global.WIC.Windows.Common
Public Class ValueLabelControl
    Inherits LabelControl

#Region " Overrides "

    Protected Overrides ReadOnly Property DefaultTextAlign() As System.Drawing.ContentAlignment
        Get
            ' Up to 4 pixels over the default height, text is centred vertically; taller, it
            ' starts at the top.
            Return If(MyBase.Height <= Me.DefaultHeight + 4, System.Drawing.ContentAlignment.MiddleLeft, System.Drawing.ContentAlignment.TopLeft)
        End Get
    End Property

    Protected Overrides ReadOnly Property DefaultForeColor() As System.Drawing.Color
        Get
            Return System.Drawing.SystemColors.Highlight
        End Get
    End Property

#End Region

End Class
End Namespace
