' Confirms that an appointment was kept and reports it to the calendar service. The caller sets
' ApptId, ApptDate and OnPremisesDate before the form loads, because Load reads them to build the
' time label and to decide whether the remove-participant checkbox is offered. Yes sends the id
' and that checkbox state to the service agent and returns OK, while No disposes the form without
' any call.
Namespace WIC.Windows.Calendar
Public Class frmMarkApptKept
    Inherits DRALENIA.BPDS.Windows.Forms.Form

    Private mApptId As Integer
    Private mApptDate As Date
    Private mOnPremisesDate As Date

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

#Region "Public Interface"


    Public Property ApptId() As Integer
        Get
            Return mApptId
        End Get
        Set(ByVal Value As Integer)
            mApptId = Value
        End Set
    End Property

    Public Property ApptDate() As Date
        Get
            Return mApptDate
        End Get
        Set(ByVal Value As Date)
            mApptDate = Value
        End Set
    End Property

    Public Property OnPremisesDate() As Date
        Get
            Return mOnPremisesDate
        End Get
        Set(ByVal Value As Date)
            mOnPremisesDate = Value
        End Set
    End Property

#End Region

#Region "Event Handlers"

    Private Sub frmMarkAppasKept_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        HelpProvider1.HelpNamespace = System.AppDomain.CurrentDomain.BaseDirectory & "..\help\Clinic.chm"
        Me.Text = "Mark Appointment as Kept"
        lblAppTimeDate.ForeColor = SystemColors.Highlight

        Dim apptDateTime As New System.Text.StringBuilder

        Try
            ' A Date compared with Nothing means its default value, so an unset date leaves out
            ' the weekday part, yet the time is still appended, giving " at 12:00 AM".
            If mApptDate <> Nothing Then

                apptDateTime.Append(Format(mApptDate, "dddd, MMMM dd"))
            End If

            apptDateTime.Append(" at ")
            ' The time shown is taken from mApptDate.
            apptDateTime.Append(Format(mApptDate, "hh:mm tt"))

            lblAppTimeDate.Text = apptDateTime.ToString

            chkRmvParticipant.Enabled = False
            chkRmvParticipant.Checked = False

            ' The checkbox starts disabled and cleared, and is enabled and ticked only when an
            ' on-premises date was supplied.
            If mOnPremisesDate <> Nothing Then
                chkRmvParticipant.Enabled = True
                chkRmvParticipant.Checked = True
            End If


        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally

            apptDateTime = Nothing
        End Try


    End Sub

    Private Sub btnYes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnYes.Click
        Cursor = Cursors.WaitCursor
        Try

            Dim rmvParticipant As Boolean

            If chkRmvParticipant.Checked Then
                rmvParticipant = True
                ' Clearing the property lets the caller read back an empty on-premises date once
                ' the participant is removed.
                OnPremisesDate = Nothing
            Else
                rmvParticipant = False
            End If

            ServiceAgents.Instance.CalendarServicesAgent.MarkApptKept(mApptId, rmvParticipant)

            ' Setting DialogResult closes a modal dialog; if the service call throws, this is
            ' skipped and the form stays open.
            Me.DialogResult = DialogResult.OK


        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub btnNo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNo.Click
        Me.Dispose()
    End Sub

#End Region

End Class
End Namespace
