' Shows a Screen in one shared area, either as text in the text box or as the Topaz signature
' control laid over the same spot. Load stacks both controls at the top-left corner, sizes this
' control to the text box and starts on the text view.
Imports WIC.FinancialManagement

Public Class ctlTopazLcdInterface

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
    End Sub

    Public ReadOnly Property SigControl() As Topaz.SigPlusNET
        Get
            Return Me.SigPlusNET1
        End Get
    End Property

    Public Sub ShowScreen(ByVal s As Screen)
        ' A screen of any type other than Text or Signature leaves both controls as they are.
        If s.ScreenType = Screen.ScreenTypeEnum.Text Then
            Me.TextBox1.Visible = True
            Me.SigPlusNET1.Visible = False

            Dim lineNo As Integer
            Dim textToDisplay As New System.Text.StringBuilder

            ' build up text
            For lineNo = 1 To 9
                textToDisplay.Append(s(lineNo) & ControlChars.NewLine)
            Next

            Me.TextBox1.Text = textToDisplay.ToString

        ElseIf s.ScreenType = Screen.ScreenTypeEnum.Signature Then
            Me.TextBox1.Visible = False
            Me.SigPlusNET1.Visible = True
        End If
    End Sub

    Private Sub ctlTopazLcdInterface_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.TextBox1.Top = 0
        Me.TextBox1.Left = 0
        ' The control takes the text box's size, so the signature control shares that area.
        Me.Height = TextBox1.Height
        Me.Width = TextBox1.Width

        Me.SigPlusNET1.Top = 0
        Me.SigPlusNET1.Left = 0
        Me.TextBox1.Visible = True
    End Sub

End Class
