Namespace FormManager
''' <summary>
''' A class that asks, through CloseRequested, for the window it serves to be closed.
''' </summary>
Public Interface ICloseRequestListener
	Event CloseRequested(sender As Object, e As EventArgs)
End Interface
End Namespace
