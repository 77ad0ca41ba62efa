''' <summary>
''' The report list of a local office: the clinic report list, told that it runs in the current
''' application mode.
''' </summary>
Public Class frmReportsSelection
    Inherits frmGenerateReports

    Public Sub New()
        MyBase.New()
        Me.ApplicationMode = WIC.Common.Utilities.ApplicationMode
    End Sub

End Class
