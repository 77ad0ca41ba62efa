''' <summary>
''' Takes every location property from frmSelectClinicLocation and adds nothing.
''' </summary>
Public Class frmSelectAgencyLocation

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

#Region "Event Handlers"
    Private Sub frmSelectAgencyLocation_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub
#End Region

End Class
