Imports System.Drawing

''' <summary>
''' Provides a Windows label control.
''' </summary>
Public Class CenteredLabelControl
    Inherits WIC.Windows.Common.LabelControl

#Region "Constructors"
	''' <summary>
	''' Initializes a new instance of the <see cref="CenteredLabelControl"/> class.
	''' </summary>
	Public Sub New()
		MyBase.New()
	End Sub
#End Region

#Region "Properties"
    ''' <summary>
    ''' Returns MiddleCenter as the default text alignment; every other member comes from
    ''' LabelControl.
    ''' </summary>
    Protected Overrides ReadOnly Property DefaultTextAlign() As ContentAlignment
        Get
            Return ContentAlignment.MiddleCenter
        End Get
    End Property
#End Region

End Class
