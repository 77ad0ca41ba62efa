Imports WIC.Common

Public Class frmSplash
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' Chooses the splash logo by matching the configured service address against up to three
    ''' optional app settings.
    ''' </summary>
    Protected Overrides Sub OnLoad(ByVal e As EventArgs)
        Control.CheckForIllegalCrossThreadCalls = False

        Dim SynevelWicServicesUrl, WelnobexWicServicesUrl, VelvirexWicServicesUrl As String
        SynevelWicServicesUrl = ""

        ' A missing key leaves the address empty. The value is lowercased so the substring test
        ' below ignores case.
        If Not System.Configuration.ConfigurationManager.AppSettings("SynevelURL") Is Nothing Then
            SynevelWicServicesUrl = System.Configuration.ConfigurationManager.AppSettings("SynevelURL").ToLower
        End If

        WelnobexWicServicesUrl = ""
        If Not System.Configuration.ConfigurationManager.AppSettings("RalsavioURL") Is Nothing Then
            WelnobexWicServicesUrl = System.Configuration.ConfigurationManager.AppSettings("RalsavioURL").ToLower
        End If

        VelvirexWicServicesUrl = ""
        If Not System.Configuration.ConfigurationManager.AppSettings("VelvirexURL") Is Nothing Then
            VelvirexWicServicesUrl = System.Configuration.ConfigurationManager.AppSettings("VelvirexURL").ToLower
        End If

        Dim res As WIC.Common.ResourceManager

        res = New WIC.Common.ResourceManager

        Dim SessionSettings As WIC.Common.SessionSettings
        SessionSettings = SessionSettings.Load()

        ' Only the first match wins, so if one configured address is a substring of another, the
        ' earlier branch takes it. The length test stops a blank setting from matching everything,
        ' since IndexOf finds an empty string at position 0.
        If SessionSettings.WicServicesURL.ToLower.IndexOf(SynevelWicServicesUrl) >= 0 And _
            SynevelWicServicesUrl.Trim.Length > 0 Then
            Me.PictureBox1.Image = res.GetImage(90)
        ElseIf SessionSettings.WicServicesURL.ToLower.IndexOf(WelnobexWicServicesUrl) >= 0 And _
            WelnobexWicServicesUrl.Trim.Length > 0 Then
            Me.PictureBox1.Image = res.GetImage(93)
            ' This logo is widened to span the progress bars (632 wide at x=16).
            Me.PictureBox1.Width = 632
            Me.PictureBox1.Height = 176
            Me.PictureBox1.Location = New Point(16, 16)
        ElseIf SessionSettings.WicServicesURL.ToLower.IndexOf(VelvirexWicServicesUrl) >= 0 And _
            VelvirexWicServicesUrl.Trim.Length > 0 Then
            Me.PictureBox1.Image = res.GetImage(94)
            ' This logo nearly fills the 680-wide client area, so it starts at x=0.
            Me.PictureBox1.Width = 675
            Me.PictureBox1.Height = 176
            Me.PictureBox1.Location = New Point(0, 16)
        Else
            ' Used when no configured address matches.
            Me.PictureBox1.Image = res.GetImage(36)
        End If
    End Sub

#End Region

    ' <summary>
    ' Update the display with current step values in the primiary progress status area.
    ' </summary>
    ' <param name="currentStep">The current step number of the total number of steps.</param>
    ' <param name="totalSteps">The total number of expected steps in the process.</param>
    Public Sub PrimaryProgressUpdate(ByVal currentStep As Integer, _
                ByVal totalSteps As Integer, ByVal msg As String)

        ' A new primary step always starts with the secondary area hidden.
        SecondaryProgressClear()

        With ProgressBar1
            If Not .Visible Then
                .Visible = True
            End If
            ' With a minimum of 1, currentStep must lie in 1..totalSteps, or setting Value throws.
            .Minimum = 1
            .Maximum = totalSteps
            .Value = currentStep
        End With

        With Label1
            If Not .Visible Then
                .Visible = True
            End If
            .Text = msg
        End With

        ' Repaints now, because the caller may hold the UI thread until loading finishes.
        Me.Update()

    End Sub

    ' <summary>
    ' Update the display with current step values in the secondary progress status area.
    ' </summary>
    ' <param name="currentStep">The current step number of the total number of steps.</param>
    ' <param name="totalSteps">The total number of expected steps in the process.</param>
    Public Sub SecondaryProgressUpdate(ByVal currentStep As Integer, _
                ByVal totalSteps As Integer, ByVal msg As String)

        With ProgressBar2
            If Not .Visible Then
                .Visible = True
            End If
            .Minimum = 1
            .Maximum = totalSteps
            .Value = currentStep
        End With

        With Label2
            If Not .Visible Then
                .Visible = True
            End If
            .Text = msg
        End With

        Me.Update()

    End Sub

    ' <summary>
    ' Resets the Primary Progress bar status to zero with an empty message and invisible.
    ' </summary>
    Public Sub PrimaryProgressClear()

        With ProgressBar1
            .Minimum = 0
            .Maximum = 0
            .Value = 0
            .Visible = False
        End With

        With Label1
            .Text = ""
            .Visible = False
        End With

        Me.Update()

    End Sub

    ' <summary>
    ' Resets the Secondary Progress bar status to zero with an empty message and invisible.
    ' </summary>
    Public Sub SecondaryProgressClear()

        With ProgressBar2
            .Minimum = 0
            .Maximum = 0
            .Value = 0
            .Visible = False
        End With

        With Label2
            .Text = ""
            .Visible = False
        End With

        Me.Update()

    End Sub
End Class
