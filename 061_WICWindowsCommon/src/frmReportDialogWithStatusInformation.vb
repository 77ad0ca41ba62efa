''' <summary>
''' Notice dialog (clinics, date range, address labels, destination) with a Refresh button that
''' asks the caller, through OnRefresh, how many records the current choice gives and shows the
''' count.
''' </summary>
Public Class frmReportDialogWithStatusInformation

    Private mReportFlag As Integer

    ''' <summary>
    ''' Raised by Refresh once clinics and both dates are chosen; the handler sets
    ''' e.ResultCollectionCount.
    ''' </summary>
    Public Event OnRefresh(ByVal Sender As Object, ByVal e As WIC.Common.ReportDialogEventArgs)

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' Which of the caller's notices the dialog was opened for.
    ''' </summary>
    Public Property ReportFlag() As Integer
        Get
            Return mReportFlag
        End Get
        Set(ByVal value As Integer)
            mReportFlag = value
        End Set
    End Property

    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        Dim rde As New WIC.Common.ReportDialogEventArgs

        Me.Cursor = Cursors.WaitCursor
        Try
            Verify()

            ' The count is asked for only when clinics and both dates are chosen.
            If SelectedClinicIds.Length > 0 AndAlso StartDate > Date.MinValue AndAlso EndDate > Date.MinValue Then
                rde.SelectedClinicIds = SelectedClinicIds
                rde.StartDate = StartDate
                rde.EndDate = EndDate
                rde.ResultCollectionCount = 0

                RaiseEvent OnRefresh(Me, rde)

                lblStatusInformation.Text = "Records found: " & rde.ResultCollectionCount.ToString()
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

End Class
