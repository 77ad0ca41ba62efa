''' <summary>
''' Report dialog that asks where the report goes (screen, printer, PDF) and, where a report sends
''' notices, whether as letters or postcards. Derived dialogs add their own criteria, check them in
''' Verify and read them in OnOK_Click.
''' </summary>
Public Class frmReportDialogWithDestination

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

#Region " Properties "

    ''' <summary>
    ''' The destination chosen in the report destination control.
    ''' </summary>
    Public ReadOnly Property ReportDestination() As WIC.Reporting.OutputDestination
        Get
            Return CtlReportDestination.OutputDestination
        End Get
    End Property

    Public Property ShowReportDestination() As Boolean
        Get
            Return CtlReportDestination.Visible
        End Get
        Set(ByVal value As Boolean)
            CtlReportDestination.Visible = value
        End Set
    End Property

    Public Property ShowNoticeType() As Boolean
        Get
            Return CtlNoticeType.Visible
        End Get
        Set(ByVal value As Boolean)
            CtlNoticeType.Visible = value
        End Set
    End Property

    ''' <summary>
    ''' Help keyword (page) of the dialog.
    ''' </summary>
    Public WriteOnly Property HelpProvider() As String
        Set(ByVal Value As String)
            Me.HelpProvider1.SetHelpKeyword(Me, Value)
        End Set
    End Property

    ''' <summary>
    ''' Help file of the dialog, relative to the application's base directory.
    ''' </summary>
    Public WriteOnly Property HelpNameSpace() As String
        Set(ByVal Value As String)
            Me.HelpProvider1.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory & Value
        End Set
    End Property

#End Region

#Region " Overridables "

    ''' <summary>
    ''' Checks the dialog's entries; throws a FormVerificationException holding the broken rules.
    ''' The destination always has a choice, so there is nothing to check here.
    ''' </summary>
    Public Overridable Sub Verify()
    End Sub

    ''' <summary>
    ''' Closes the dialog with OK once Verify passes; otherwise shows the broken rules and stays open.
    ''' </summary>
    Public Overridable Sub OnOK_Click()
        Me.Cursor = Cursors.WaitCursor
        Try
            Verify()
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Public Overridable Sub OnCancel_Click()
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
    End Sub

#End Region

#Region " Events "

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        OnOK_Click()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        OnCancel_Click()
    End Sub

#End Region

End Class
