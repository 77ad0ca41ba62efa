' A ComboBox that drops every WM_KEYUP message before the base window procedure sees it, so key-up
' handling never runs for it.
Imports System.Windows.Forms
Public Class NoKeyUpCombo
	Inherits ComboBox

	Private WM_KEYUP As Integer = 257
	Protected Overrides Sub WndProc(ByRef m As Message)
		'ignore KeyUp messages
		If m.Msg = WM_KEYUP Then Return

		MyBase.WndProc(m)
	End Sub
End Class
