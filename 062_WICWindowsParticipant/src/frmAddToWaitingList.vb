''' <summary>
''' A modal dialog that shows a priority and lets the caller choose between adding to a waiting list
''' and continuing the current step. The caller should set Priority and InvokedByPrescreening before
''' showing it, because Load reads both. Afterwards the caller reads DialogResult (Yes means add, No
''' means continue) and CreateWaitingList.
''' </summary>
Public Class frmAddToWaitingList

    Private mPriority As Char
    Private mInvokedByPrescreening As Boolean
    Const ContinuePrescreening As String = "Continue Prescreening"
    Const ContinueCertification As String = "Continue Certification"

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

#Region "Properties"

    Public Property Priority() As Char
        Get
            Return mPriority
        End Get

        Set(ByVal Value As Char)
            mPriority = Value
        End Set
    End Property

    Public Property InvokedByPrescreening() As Boolean
        Get
            Return mInvokedByPrescreening
        End Get

        Set(ByVal Value As Boolean)
            mInvokedByPrescreening = Value
        End Set
    End Property

    Public ReadOnly Property CreateWaitingList() As Boolean
        Get
            Return chkCreateWaitingList.Checked
        End Get
    End Property

#End Region

#Region "Event Handlers"

    Private Sub btnAddToWaitingList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddToWaitingList.Click
        ' On a modal form, setting DialogResult closes the dialog and returns Yes from ShowDialog.
        DialogResult = DialogResult.Yes
    End Sub

    Private Sub btnContinue_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnContinue.Click
        DialogResult = DialogResult.No
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' Cancel sets neither Yes nor No and disposes the form directly.
        Dispose()
    End Sub

    Private Sub frmAddToWaitingList_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.Cursor = Cursors.WaitCursor
        ' The help file path is built from the application base directory, one folder up.
        HelpProvider1.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory + "..\help\Clinic.chm"

        Try
            ' If Priority was never set, this shows the default Char value.
            lblPriority.Text = mPriority.ToString()

            ' The continue button's caption names the workflow that opened the dialog.
            If InvokedByPrescreening Then
                btnContinue.Text = ContinuePrescreening
            Else
                btnContinue.Text = ContinueCertification
            End If

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            ' The Finally block restores the cursor even when an exception was handled.
            Me.Cursor = Cursors.Default
        End Try

    End Sub

#End Region

End Class
