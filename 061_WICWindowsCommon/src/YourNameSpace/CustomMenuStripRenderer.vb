' Draws tool strip item text with its access-key letter underlined, by clearing HidePrefix before
' the system renderer draws it.
Imports System
Imports System.Windows.Forms

Namespace YourNameSpace
Class CustomMenuStripRenderer
    Inherits ToolStripSystemRenderer

    Public Sub New()

    End Sub

    Protected Overrides Sub OnRenderItemText(ByVal e As ToolStripItemTextRenderEventArgs)
        e.TextFormat = (e.TextFormat And Not TextFormatFlags.HidePrefix)
        MyBase.OnRenderItemText(e)
    End Sub
End Class
End Namespace
