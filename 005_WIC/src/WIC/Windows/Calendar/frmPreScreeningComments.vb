' Shows follow-up comments in a dialog. The caller sets FollowupComments (and StateWicId) before
' showing the form, and Load copies the comments into the text box. Nothing copies the text box
' back to the property.
Imports DRALENIA.BPDS.Windows
Imports WIC.Shared

Namespace WIC.Windows.Calendar
Public Class frmPreScreeningComments
#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

#End Region

    Private mStateWicId As String
    Private mFollowupComments As String

    Public Property StateWicId() As String
        Get
            Return mStateWicId
        End Get
        Set(ByVal Value As String)
            mStateWicId = Value
        End Set
    End Property

    Public Property FollowupComments() As String
        Get
            Return mFollowupComments
        End Get
        Set(ByVal Value As String)
            mFollowupComments = Value
        End Set
    End Property
 
#Region "Form Initialization"

    Private Sub frmPreScreeningComments_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Cursor = Cursors.WaitCursor
        Dim rsrc As New WIC.Common.ResourceManager
        Try
            Me.Icon = rsrc.GetIcon(4122D)
            ' Loaded inside the Try, so a failure goes to HandleException and the cursor is still
            ' reset in Finally.
            txtComments.Text = mFollowupComments
        Catch ex As Exception
            HandleException(ex, Text)
        Finally
            rsrc = Nothing
            Me.Cursor = Cursors.Default
        End Try
    End Sub

#End Region

#Region "Command Button Processing"

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        ' Dispose closes the form and releases it without setting a DialogResult, so a caller gets
        ' no OK or Cancel signal from this button.
        Dispose()
    End Sub

#End Region

End Class
End Namespace
