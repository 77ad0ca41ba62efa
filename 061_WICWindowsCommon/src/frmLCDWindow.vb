' Sizes a window so its client area exactly fits the LCD interface control it hosts.
Imports WIC.Security.Shared
Imports WIC.Common
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinEditors
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinSchedule
Imports WIC.FinancialManagement.Shared
Imports crypto = System.Security.Cryptography

Partial Friend Class frmLCDWindow

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    Private Sub frmLCDWindow_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        CtlTopazLcdInterface1.Top = 0
        CtlTopazLcdInterface1.Left = 0
        ' Outer height minus client height is the title bar and border thickness, so adding it to
        ' the control's height makes the client area match the control; for example, a form 300
        ' high with client 270 has 30 of frame, so a 200-high control gives 230.
        Me.Height = CtlTopazLcdInterface1.Height + (Me.Height - Me.ClientSize.Height)
        Me.Width = CtlTopazLcdInterface1.Width + (Me.Width - Me.ClientSize.Width)

    End Sub
End Class
