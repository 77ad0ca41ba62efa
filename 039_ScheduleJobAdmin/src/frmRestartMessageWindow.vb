' Shows a prompt about a failed process and returns the user's Yes or No as the dialog result. The
' caller sets the four properties before the form loads, because the Load handler copies them into
' the labels only once. A required process gets its own panel showing the start period and no
' Cancel button. Otherwise an optional panel shows the process name three times along with the
' start and end periods.
Imports RALRIVEL.Common

Public Class frmRestartMessageWindow
    Inherits DRALENIA.BPDS.Windows.Forms.Form

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Chooses the layout at load. True shows the required-process panel and hides Cancel.
    ''' </summary>
    Private mIsRequiredProcess As Boolean
    Private mFailedProcessName As String
    Private mStartMonthYr As String
    ''' <summary>
    ''' Only displayed in the optional-process case.
    ''' </summary>
    Private mEndMonthYr As String

    Public Property IsRequiredProcess() As Boolean
        Get
            Return mIsRequiredProcess
        End Get
        Set(ByVal Value As Boolean)
            mIsRequiredProcess = Value
        End Set
    End Property
    Public Property FailedProcessName() As String
        Get
            Return mFailedProcessName
        End Get
        Set(ByVal Value As String)
            mFailedProcessName = Value
        End Set
    End Property

    Public Property StartMonthYr() As String
        Get
            Return mStartMonthYr
        End Get
        Set(ByVal Value As String)
            mStartMonthYr = Value
        End Set
    End Property
    Public Property EndMonthYr() As String
        Get
            Return mEndMonthYr
        End Get
        Set(ByVal Value As String)
            mEndMonthYr = Value
        End Set
    End Property

    Private Sub frmRestartMessageWindow_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The Finally block restores the default cursor even if loading the icon or filling the
        ' labels throws.
        Me.Cursor = Cursors.WaitCursor
        Dim oResourceManager As New ResourceManager
        Try


            Me.Icon = oResourceManager.GetIcon(4030D)

            If mIsRequiredProcess Then
                pnlRequiredProcess.Visible = True
                btnCancel.Visible = False
                lblRequiredProcess.Text = FailedProcessName
                lblRequiedYrMonth.Text = mStartMonthYr
            Else
                pnlOptionalProcess.Visible = True
                btnCancel.Visible = True
                lblOptionalProcess.Text = FailedProcessName
                lblOptionalYrMonth.Text = mStartMonthYr
                lblOptionalProcess1.Text = FailedProcessName
                lblOptionalProcess2.Text = FailedProcessName
                lblOptionalYrMonthEnd.Text = mEndMonthYr
            End If
        Catch ex As Exception
            ' Errors go to HandleException with the form's caption instead of stopping the load.
            HandleException(ex, Me.Text)
        Finally
            oResourceManager = Nothing
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub btnYes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnYes.Click
        ' Setting DialogResult on a form shown with ShowDialog closes it and hands Yes back to the
        ' caller.
        Me.DialogResult = DialogResult.Yes
    End Sub

    Private Sub btnNo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNo.Click
        ' Closes the form the same way but returns No.
        Me.DialogResult = DialogResult.No
    End Sub
End Class
