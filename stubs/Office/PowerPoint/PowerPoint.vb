' A plain stand-in for PowerPoint (Microsoft.Office.Interop.PowerPoint), written for this
' project's runs and tests: there is no PowerPoint here. The code only starts and closes it.

Namespace Microsoft.Office.Interop.PowerPoint

    Public Class Application
        Public ReadOnly Property Presentations() As New Presentations

        Public Sub Quit()
            Presentations.List.Clear()
        End Sub
    End Class

    Public Class ApplicationClass
        Inherits Application
    End Class

    Public Class Presentations
        Implements IEnumerable

        Friend ReadOnly List As New List(Of PresentationClass)

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return List.ToArray().GetEnumerator()
        End Function
    End Class

    Public Class PresentationClass
        Public Sub Close()
        End Sub
    End Class

End Namespace
