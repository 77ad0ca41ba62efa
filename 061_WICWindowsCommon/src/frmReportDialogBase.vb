Imports WIC.Common
Imports WIC.Reporting

''' <summary>
''' Report dialog built from CtlReportInputBase: the rows shown follow the invoker's interface
''' style, or the report type's default style when the dialog is opened by type. OK closes the
''' dialog once the shown entries pass the input panel's checks; the caller then reads the
''' selection from the properties below.
''' </summary>
Public Class frmReportDialogBase

    Private mReportInvoker As ReportInvokerBase

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' A dialog for the invoker's report: its name as title, its icon, its style and its help.
    ''' </summary>
    Public Sub New(ByVal invoker As ReportInvokerBase)
        Me.New()

        mReportInvoker = invoker
        If invoker IsNot Nothing Then
            Me.Text = invoker.ReportName
            If invoker.ReportIcon IsNot Nothing Then Me.Icon = invoker.ReportIcon
            ctlReportInput.ReportInvoker = invoker
            SetHelp(invoker.HelpTopicID, invoker.HelpKeyword)
        End If
    End Sub

    ''' <summary>
    ''' A dialog for a report opened by type: the type's title and default style.
    ''' </summary>
    Public Sub New(ByVal icon As System.Drawing.Icon, ByVal reportType As CrystalReportTypeEnum)
        Me.New()

        If icon IsNot Nothing Then Me.Icon = icon
        Me.ReportType = reportType
    End Sub

#Region " Properties "

    Public Property ReportType() As CrystalReportTypeEnum
        Get
            Return ctlReportInput.ReportType
        End Get
        Set(ByVal value As CrystalReportTypeEnum)
            ctlReportInput.ReportType = value
            If mReportInvoker Is Nothing Then
                Me.Text = WIC.Common.ResourceManager.GetReportTitle(value)
            End If
        End Set
    End Property

    Public ReadOnly Property Year() As String
        Get
            Return ctlReportInput.Year
        End Get
    End Property

    Public ReadOnly Property Month() As String
        Get
            Return ctlReportInput.Month
        End Get
    End Property

    Public ReadOnly Property YearMonth() As String
        Get
            Return ctlReportInput.YearMonth
        End Get
    End Property

    Public ReadOnly Property GranteeIDs() As String
        Get
            Return ctlReportInput.GranteeIDs
        End Get
    End Property

    Public ReadOnly Property AgencyIDs() As String
        Get
            Return ctlReportInput.AgencyIDs
        End Get
    End Property

    Public ReadOnly Property ServiceSiteIDs() As String
        Get
            Return ctlReportInput.ServiceSiteIDs
        End Get
    End Property

    Public ReadOnly Property CurrentServiceSiteIDs() As String
        Get
            Return ctlReportInput.CurrentServiceSiteIDs
        End Get
    End Property

    Public ReadOnly Property ApplicationFromDate() As Date
        Get
            Return ctlReportInput.ApplicationFromDate
        End Get
    End Property

    Public ReadOnly Property ApplicationToDate() As Date
        Get
            Return ctlReportInput.ApplicationToDate
        End Get
    End Property

    Public ReadOnly Property ReportBy() As StateOfficeReportEnum
        Get
            Return ctlReportInput.ReportBy
        End Get
    End Property

    ''' <summary>
    ''' The report-by choice as its number.
    ''' </summary>
    Public ReadOnly Property ReportByRank() As Integer
        Get
            Return CInt(ctlReportInput.ReportBy)
        End Get
    End Property

    Public ReadOnly Property ReportTypeDetailOrSummary() As String
        Get
            Return ctlReportInput.ReportTypeDetailOrSummary
        End Get
    End Property

    Public ReadOnly Property IsSummary() As Boolean
        Get
            Return ctlReportInput.IsSummary
        End Get
    End Property

    Public ReadOnly Property WicCategoryIDs() As String
        Get
            Return ctlReportInput.WicCategoryIDs
        End Get
    End Property

    Public ReadOnly Property MidCertificationFilterMode() As Enums.MidCertificationFilterMode
        Get
            Return ctlReportInput.MidCertificationFilterMode
        End Get
    End Property

    Public ReadOnly Property OutputDestination() As OutputDestination
        Get
            Return ctlReportInput.OutputDestination
        End Get
    End Property

    Public ReadOnly Property ReportSubTitle() As String
        Get
            Return ctlReportInput.ReportSubTitle
        End Get
    End Property

    Public ReadOnly Property GenericRadioButtonIndex() As Integer
        Get
            Return ctlReportInput.GenericRadioButtonIndex
        End Get
    End Property

    ''' <summary>
    ''' The chosen dates as the reports print them, e.g. "01/01/2024 - 01/31/2024".
    ''' </summary>
    Public ReadOnly Property DisplayDateRange() As String
        Get
            Return ApplicationFromDate.ToString("MM\/dd\/yyyy") & " - " & ApplicationToDate.ToString("MM\/dd\/yyyy")
        End Get
    End Property

    ''' <summary>
    ''' The chosen months, e.g. "January 2024 - March 2024".
    ''' </summary>
    Public ReadOnly Property DisplayMonthRange() As String
        Get
            Return ApplicationFromDate.ToString("MMMM yyyy") & " - " & ApplicationToDate.ToString("MMMM yyyy")
        End Get
    End Property

    ''' <summary>
    ''' The chosen month and year, e.g. "March 2024".
    ''' </summary>
    Public ReadOnly Property DisplayMonthYear() As String
        Get
            Return SelectedMonth().ToString("MMMM yyyy")
        End Get
    End Property

    ''' <summary>
    ''' The quarter ending with the chosen month, e.g. "January 2024 - March 2024".
    ''' </summary>
    Public ReadOnly Property DisplayQuarterMonthYear() As String
        Get
            Dim quarterEnd As Date = SelectedMonth()
            Return quarterEnd.AddMonths(-2).ToString("MMMM yyyy") & " - " & quarterEnd.ToString("MMMM yyyy")
        End Get
    End Property

    Private Function SelectedMonth() As Date
        Return New Date(CInt(Year), CInt(Month), 1)
    End Function

#End Region

#Region " Help "

    ''' <summary>
    ''' Help of the report's dialog from the program's help file: by topic id, or else by page.
    ''' </summary>
    Private Sub SetHelp(ByVal helpTopicID As String, ByVal helpKeyword As String)
        If String.IsNullOrEmpty(helpTopicID) AndAlso String.IsNullOrEmpty(helpKeyword) Then Exit Sub
        HelpProvider1.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory & HelpIntegration.GetHelpPath(HelpIntegration.GetMainModuleArguments())
        If Not String.IsNullOrEmpty(helpTopicID) Then
            HelpProvider1.SetHelpNavigator(Me, HelpNavigator.TopicId)
            HelpProvider1.SetHelpKeyword(Me, helpTopicID)
        Else
            HelpProvider1.SetHelpNavigator(Me, HelpNavigator.Topic)
            HelpProvider1.SetHelpKeyword(Me, helpKeyword)
        End If
    End Sub

#End Region

#Region " Events "

    Private Sub frmReportDialogBase_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' The dialog is as tall as the rows the report shows.
        Dim inputHeight As Integer = ctlReportInput.DefaultHeight
        If inputHeight > 0 Then
            Me.ClientSize = New System.Drawing.Size(Me.ClientSize.Width, inputHeight + pnlOKCancel.Height)
        End If
    End Sub

    ''' <summary>
    ''' Closes with OK when the shown entries are complete; otherwise shows the broken rules and
    ''' haloes their controls.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            ClearHalo()
            Dim brokenRules As New DRALENIA.BPDS.Rules
            ctlReportInput.OnVerifyControls(brokenRules)
            If brokenRules.Count > 0 Then
                Throw New DRALENIA.BPDS.FormVerificationException(brokenRules)
            End If
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

#End Region

End Class
