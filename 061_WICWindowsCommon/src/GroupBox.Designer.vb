Partial Class GroupBox
    Inherits System.Windows.Forms.GroupBox

    ''' --------------------------------------------------------------------------------
    ''' <summary>
    ''' Disposes used resources.
    ''' </summary>
    ''' <param name="disposing">Indicates if the call is from Disposable interface or
    ''' from destructor.</param>
    ''' --------------------------------------------------------------------------------
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    ''' --------------------------------------------------------------------------------
    ''' <summary>
    ''' Required by the designer.
    ''' </summary>
    ''' --------------------------------------------------------------------------------
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        components = New System.ComponentModel.Container
    End Sub

    Private components As System.ComponentModel.IContainer

End Class
