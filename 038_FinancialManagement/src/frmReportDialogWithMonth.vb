' Dialog for choosing a month from the current month and the twelve before it, plus a report
' output destination. On load the month list is filled newest first. OK runs Verify, which throws
' a verification exception if no month is picked, and sets DialogResult to OK only when that check
' passes. Callers read SelectedMonthYear and ReportDestination afterwards, and can set the help
' keyword and namespace before showing it.
#Region "Namespaces"
Imports System.Windows.Forms
Imports System.ComponentModel
Imports System.Text
Imports DRALENIA.BPDS.Windows.Forms
Imports WIC.Windows.Common
Imports WIC.Common

#End Region

Public Class frmReportDialogWithMonth
    Inherits DRALENIA.BPDS.Windows.Forms.Form 'BPDSWindowsForm (Verify, ErrorProvider, etc)

#Region "Public Class Methods"
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub


    ''' <summary>
    ''' The caption becomes the window title, which is also the title passed to HandleException for
    ''' errors on this form.
    ''' </summary>
    Public Sub New(ByVal caption As String)
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        Me.Text = caption

    End Sub

#End Region

#Region "Member Variables/Properties"

    Private mReportBy As WIC.Common.StateOfficeReportEnum

#End Region

#Region "Public Properties"

    ''' <summary>
    ''' Gives the combo text as it stands: a two-digit month, a slash and a four-digit year.
    ''' </summary>
    Public ReadOnly Property SelectedMonthYear() As String
        Get
            Return Convert.ToString(cboMonthOf.Text)
        End Get
    End Property

    Public ReadOnly Property ReportDestination() As WIC.Reporting.OutputDestination
        Get
            Return CtlReportDestination.OutputDestination
        End Get
    End Property

    ' Property for setting Help Keyword from WIC Form
    Public WriteOnly Property HelpProvider() As String

        Set(ByVal Value As String)

            ' Set help keyword
            Me.HelpProvider1.SetHelpKeyword(Me, Value)

        End Set

    End Property

    ''' <summary>
    ''' The given help file name is resolved against the application's base directory.
    ''' </summary>
    Public WriteOnly Property HelpNameSpace() As String

        Set(ByVal Value As String)

            ' Set help NameSpaces
            Me.HelpProvider1.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory & Value

        End Set

    End Property

#End Region

#Region "Private Methods"

    Private Sub LoadMonthYear()

        Dim i As Integer
        Dim todayDt As Date

        'Today's date.
        todayDt = Today.Date

        'Loop through this month and the previous 12 months.
        For i = 1 To 13

            ' PadLeft turns a single-digit month such as 1 into "01".
            Me.cboMonthOf.Items.Add(todayDt.Month.ToString.PadLeft(2, "0"c) & "/" & todayDt.Year.ToString)
            ' Stepping back one month from January gives December of the previous year, so the
            ' year in each entry stays correct across the year boundary.
            todayDt = todayDt.AddMonths(-1)

        Next i

    End Sub

    ''' <summary>
    ''' Collects failed checks as rules; the Finally block throws them all as one
    ''' FormVerificationException, so btnOK_Click stops before setting DialogResult.
    ''' </summary>
    Private Sub Verify()

        Dim oRules As New DRALENIA.BPDS.Rules
        Dim oWicResourceManager As New WIC.Common.ResourceManager

        Try

            ClearHalo()

            If Me.cboMonthOf.SelectedIndex = -1 Then

                oRules.Add(New DRALENIA.BPDS.Rule(DRALENIA.BPDS.Rule.LevelTypeEnum.Halt, _
                        oWicResourceManager.GetString(10041D).Replace("{Control Label}", _
                            Me.lblMonthOf.Text), "", CStr(Me.cboMonthOf.Tag)))
            End If

        Catch ex As Exception
            ' An unexpected error becomes a Halt rule, so it is raised through the same
            ' verification exception.
            oRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Halt, ex.Message, "", "")

        Finally
            If oRules.Count > 0 Then
                Throw New DRALENIA.BPDS.FormVerificationException(oRules)
            End If
        End Try

    End Sub
#End Region

#Region "Event Handlers"
    Private Sub frmGenerateWICCloseoutSummaryReport_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Try

            LoadMonthYear()

        Catch Exp As Exception

            HandleException(Exp, Me.Text)

        End Try

    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click

        Me.Cursor = Cursors.WaitCursor

        Try

            Verify()

            ' Reached only when Verify did not throw; otherwise DialogResult is left unset and the
            ' dialog stays open.
            Me.DialogResult = DialogResult.OK

        Catch Exp As Exception

            HandleException(Exp, Me.Text)

        Finally

            ' Restore the cursor back to a default cursor
            Me.Cursor = Cursors.Default

        End Try
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Try

            'cancel the dialog.
            Dispose()

        Catch Exp As Exception

            HandleException(Exp, Me.Text)

        End Try
    End Sub
#End Region

End Class
