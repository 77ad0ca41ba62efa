' Shows a participant's certification periods in a grid and prints a participant summary for the
' one the user picks. Load fetches the periods for StateWicId, merges periods that share a start
' date and binds them newest first. Clicking a column header re-sorts the grid. OK checks that a
' row is selected and reads its three dates by column position. It then fetches the summary with
' those dates, looks up the staff member's name and sends the report to the printer with five
' named parameters.
Imports DRALENIA.BPDS.Windows.Forms
Imports DRALENIA.BPDS
Imports WIC.Participant
Imports WIC.ServiceAgents
Imports WIC.Windows.Common
Imports WIC.Windows.Reporting
Imports WIC.Common

Partial Public Class frmPrintSummary

    ''' <summary>
    ''' Sort state handed to GuiUtils.SortDataGrid on each header click; nothing else in this form
    ''' reads or sets these two fields.
    ''' </summary>
    Private mSortDirection As DRALENIA.BPDS.DataAccess.SortDirection
    Private mSortColumn As String
    Private mStateWicId As String
    ''' <summary>
    ''' Collects Verify's errors; it is cleared at the start of each Verify so rules from an earlier
    ''' OK click do not linger.
    ''' </summary>
    Private mBrokenRules As New Rules
    Private mStaffMemberName As String

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    Public Property StateWicId() As String
        Get
            Return mStateWicId
        End Get
        Set(ByVal Value As String)
            mStateWicId = Value
        End Set
    End Property


    Private Sub BindSummaryDisplay()
        Try

            Dim dtStyle As New DataGridTableStyle

            dtStyle.RowHeadersVisible = False
            ' MappingName must match the bound list's type name, CertificationSummaryListItems, or
            ' the grid ignores this style and its column order.
            dtStyle.MappingName = "CertificationSummaryListItems"

            ' Column order fixes the indexes btnOK_Click reads: 0 is CertEffectiveDate, 1 is
            ' EndDate, 2 is StartDate, so reordering these lines changes which dates are sent.
            GuiUtils.AddColumnToTableStyle(dtStyle, "CertEffectiveDate", "Start Date", 135, "MM/dd/yyyy", HorizontalAlignment.Left, False)
            GuiUtils.AddColumnToTableStyle(dtStyle, "EndDate", "End Date", 135, "MM/dd/yyyy", HorizontalAlignment.Left, False)
            ' A width of 1 keeps StartDate effectively hidden while it can still be read through
            ' Item(row, 2).
            GuiUtils.AddColumnToTableStyle(dtStyle, "StartDate", "Cert Start Date", 1, "MM/dd/yyyy", HorizontalAlignment.Left, False)



            dgParticipantSummary.TableStyles.Add(dtStyle)
            dgParticipantSummary.AllowSorting = True
        Catch ex As Exception
            Throw ex
        Finally
        End Try
    End Sub

    ''' <summary>
    ''' Throws FormVerificationException when no row is selected; any exception raised while
    ''' checking is also turned into a rule, so a caller sees one exception type.
    ''' </summary>
    Private Sub Verify()
        Dim resources As New WIC.Common.ResourceManager
        Try
            mBrokenRules.Clear()
            ClearHalo()

            If dgParticipantSummary.CurrentCell.RowNumber < 0 Then
                mBrokenRules.Add(Rule.LevelTypeEnum.Error, resources.GetString(10030D), "", "CertPeriod")
            End If
        Catch ex As Exception
            mBrokenRules.Add(Rule.LevelTypeEnum.Error, ex.Message, "", "")
        Finally
            resources = Nothing
            Cursor = Cursors.Default
        End Try


        If mBrokenRules.Count() > 0 Then Throw New FormVerificationException(mBrokenRules)
    End Sub

    Private Sub SelectRow(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles dgParticipantSummary.MouseUp
        Cursor = Cursors.WaitCursor
        Dim pt As New Drawing.Point(e.X, e.Y)

        Try
            Dim hti As System.Windows.Forms.DataGrid.HitTestInfo = CType(sender, System.Windows.Forms.DataGrid).HitTest(pt)
            ' Only header clicks sort, and the clicked column's MappingName names the property to
            ' sort by.
            If hti.Type = System.Windows.Forms.DataGrid.HitTestType.ColumnHeader Then
                GuiUtils.SortDataGrid(dgParticipantSummary, dgParticipantSummary.TableStyles(0).GridColumnStyles(hti.Column).MappingName, mSortColumn, mSortDirection)
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            pt = Nothing
            Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Dispose()
    End Sub

    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOK.Click

        Cursor = Cursors.WaitCursor
        Dim reportEngine As New ReportEngine
        Dim printSettings As New PrintSettings
        Dim repParam As New WIC.Reporting.ReportParameter
        Dim authManager As New WIC.Shared.Security.AuthenticationManager
        Dim objCursor() As WIC.Reporting.ReportParameter
        Dim mSummary As WIC.Participant.ParticipantSummaryInfo
        Try
            ' A failed Verify throws into the Catch below, so nothing is fetched or printed.
            Verify()
            Dim mStartDate As Date = dgParticipantSummary.Item(dgParticipantSummary.CurrentCell.RowNumber, 2)

            Dim mEndDate As Date
            ' Nothing for a Date is its default value, 01/01/0001, so a row with that end date is
            ' treated as open-ended and parToDate is sent empty.
            If CDate(dgParticipantSummary.Item(dgParticipantSummary.CurrentCell.RowNumber, 1)) <> Nothing Then
                mEndDate = CType(dgParticipantSummary.Item(dgParticipantSummary.CurrentCell.RowNumber, 1), Date)
            Else
                mEndDate = Nothing
            End If

            Dim CertDate As Date = dgParticipantSummary.Item(dgParticipantSummary.CurrentCell.RowNumber, 0)
            ' The fourth argument is the row's CertEffectiveDate from column 0.
            mSummary = WIC.ServiceAgents.Instance.ParticipantServicesAgent().GetParticipantSummaryInfo(mStartDate, mEndDate, mStateWicId, CertDate)

            objCursor = CType(Array.CreateInstance(repParam.GetType, 5), WIC.Reporting.ReportParameter())
            ' Must run before slot 0 is filled, since it sets mStaffMemberName.
            StaffMember()
            objCursor(0) = New WIC.Reporting.ReportParameter
            objCursor(0).Name = "parUserName"
            objCursor(0).Value = mStaffMemberName.ToString
            objCursor(1) = New WIC.Reporting.ReportParameter
            objCursor(1).Name = "parFromDate"
            objCursor(1).Value = mStartDate.ToString("MM/dd/yyyy")
            objCursor(2) = New WIC.Reporting.ReportParameter
            objCursor(2).Name = "parToDate"
            If mEndDate <> Nothing Then
                objCursor(2).Value = mEndDate.ToString("MM/dd/yyyy")
            Else
                objCursor(2).Value = String.Empty
            End If

            objCursor(3) = New WIC.Reporting.ReportParameter
            objCursor(3).Name = "parReportHeading"
            objCursor(3).Value = WIC.LocalCache.BusinessRules.GetReportHeading()
            objCursor(4) = New WIC.Reporting.ReportParameter
            objCursor(4).Name = "parSystemName"
            objCursor(4).Value = System.Environment.MachineName
            ReportManager.SendReportToPrinter(New ParticipantSummaryReportDefinition(mSummary, objCursor), WIC.Shared.Settings.PrinterType.LaserDuplex, 1, WIC.Reporting.PaperOrientation.Portrait, WIC.Reporting.DuplexSetting.Simplex)

            ' Set only after the report is sent, so any failure leaves the result unset.
            DialogResult = DialogResult.OK
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            reportEngine = Nothing
            printSettings = Nothing
            authManager = Nothing
            mSummary = Nothing
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    Private Sub StaffMember()
        Dim authManager As New WIC.Shared.Security.AuthenticationManager
        Dim staffProfile As New WIC.Security.UserProfile

        Try
            staffProfile = WIC.ServiceAgents.Instance.SecurityServicesAgent().GetUserProfile(authManager.CurrentUser.UserId)
            mStaffMemberName = staffProfile.StaffMember
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            authManager = Nothing
            staffProfile = Nothing
        End Try

    End Sub


    Private Sub frmPrintSummary_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Cursor = Cursors.WaitCursor

        Me.HelpProvider1.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory & "..\help\Clinic.chm"

        Dim resources As New WIC.Common.ResourceManager
        Dim mCertSummaries As New CertificationSummaryListItems

        Try
            mCertSummaries = WIC.ServiceAgents.Instance.ParticipantServicesAgent().GetCertificationSummaryListItems(StateWicId)
            Me.Text = "Produce Participant Summary"
            Me.Icon = resources.GetIcon(4014D)
            Me.BindSummaryDisplay()
            ' Ascending order puts every period sharing a start date next to each other, which the
            ' merge loop below relies on.
            mCertSummaries.Sort("StartDate", DataAccess.SortDirection.Ascending)

            Dim SummDisplay As New CertificationSummaryListItem
            Dim CertSummariesNew As New CertificationSummaryListItems
            Dim SummaryCurrent As CertificationSummaryListItem
            ' Each new start date begins a copied display row; later rows with the same start date
            ' only widen it, taking the earlier CertEffectiveDate and the later EndDate. For
            ' example, two rows starting 01/01 with effective dates 01/05 and 01/03 and end dates
            ' 06/30 and 12/31 merge into one row running 01/03 to 12/31.
            For Each SummaryCurrent In mCertSummaries
                If SummaryCurrent.StartDate > SummDisplay.StartDate Then
                    SummDisplay = New CertificationSummaryListItem
                    SummDisplay = CType(SummaryCurrent.Copy(), CertificationSummaryListItem)
                    CertSummariesNew.Add(SummDisplay)
                Else
                    If SummaryCurrent.CertEffectiveDate < SummDisplay.CertEffectiveDate Then
                        SummDisplay.CertEffectiveDate = SummaryCurrent.CertEffectiveDate
                    End If
                    If SummaryCurrent.EndDate > SummDisplay.EndDate Then
                        SummDisplay.EndDate = SummaryCurrent.EndDate
                    End If
                End If
            Next

            ' Newest period first for display; this sort comes after the merge, which needs
            ' ascending order.
            CertSummariesNew.Sort("StartDate", DataAccess.SortDirection.Descending)
            Me.dgParticipantSummary.DataSource = CertSummariesNew
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            resources = Nothing
            mCertSummaries = Nothing
            Cursor = Cursors.Default
        End Try
    End Sub

End Class
