Option Strict On
Option Explicit On

Partial Public Class frmEOMCheckList
    Inherits DRALENIA.BPDS.Windows.Forms.Form

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    Public Property RunDate() As String
        Get
            Return mRunDate
        End Get
        Set(ByVal Value As String)
            mRunDate = Value
        End Set
    End Property


    Private mRunDate As String

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Try
            ' btnOK has no DialogResult in the designer, so setting it here closes the modal
            ' dialog with OK.
            DialogResult = CType(System.Windows.Forms.DialogResult.OK, System.Windows.Forms.DialogResult) 'This will close the form
        Catch ex As Exception
            HandleException(ex, Text)
        End Try

    End Sub

    ''' <summary>
    ''' RunDate must be set before the form is shown; both labels copy it only once, on Load.
    ''' </summary>
    Private Sub frmEOMCheckList_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        lblEOMProcessValue.Text = RunDate
        lblScheduleEndOfMonthValue.Text = RunDate

    End Sub

End Class
