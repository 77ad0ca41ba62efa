''' <summary>
''' Report dialog that asks only where the report goes: screen, printer, PDF file or Excel. The
''' caller may set the icon itself (SkipSetIconOnLoad) and set the help through
''' SetHelpProviderOnFromLoad, raised when the dialog loads.
''' </summary>
Public Class frmReportDialogWithDestinationInclExcel

    ''' <summary>
    ''' Raised on Load with the dialog's help provider; a handler that sets the help up sets
    ''' pHandled to True.
    ''' </summary>
    Public Event SetHelpProviderOnFromLoad(ByRef pHelpProvider As HelpProvider, ByRef pHandled As Boolean)

    Private mSkipSetIconOnLoad As Boolean = False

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

    ''' <summary>
    ''' True when the caller sets the icon; otherwise Load gives the dialog the report icon.
    ''' </summary>
    Public Property SkipSetIconOnLoad() As Boolean
        Get
            Return mSkipSetIconOnLoad
        End Get
        Set(ByVal value As Boolean)
            mSkipSetIconOnLoad = value
        End Set
    End Property

#End Region

#Region " Events "

    Private Sub frmReportDialogWithDestinationInclExcel_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            If Not mSkipSetIconOnLoad Then
                Me.Icon = WIC.Common.ResourceManager.GetIcon(4042D)
            End If
            Dim handled As Boolean = False
            RaiseEvent SetHelpProviderOnFromLoad(HelpProvider1, handled)
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
    End Sub

#End Region

End Class
