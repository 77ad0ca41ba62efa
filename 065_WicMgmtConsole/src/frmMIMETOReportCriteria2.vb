' Dialog that collects a from/to date range and an output destination for a report. Load creates
' the resource manager, sets the help file and, when modCommon.ShowTestWindow returns True,
' attaches a date-range test helper. OK runs Verify, which gathers every broken date rule and
' throws them together, so the dialog result is set to OK only when validation passes. The caller
' then reads ReportDestination and GetToDateTimeFromControlFORSQL.
Imports System.Reflection

Public Class frmMIMETOReportCriteria2

#Region " Class-level Variables "

    Private Shared mTS As New TraceSource(MethodInfo.GetCurrentMethod.DeclaringType.FullName, _
                     SourceLevels.All)
    ''' <summary>
    ''' Created in the Load handler, so Verify depends on Load having run first.
    ''' </summary>
    Dim mResourceManager As WIC.Common.ResourceManager
    Private mBrokenRules As New DRALENIA.BPDS.Rules
    ''' <summary>
    ''' Created only in LoadTester, so it stays Nothing unless the test window is enabled.
    ''' </summary>
    Private WithEvents mTester As modCommon.TestFromToReportDateRanges
#End Region

#Region " Constructors "

    Public Sub New(ByVal pIcon As Global.System.Drawing.Icon)
        MyBase.New()

        InitializeComponent()
        mTS.TraceInformation("{0} New()", Now)
        Me.Icon = pIcon.Clone
    End Sub

#End Region
#Region " Appointment Date Range "

    Private Sub LoadTester()
        mTester = New modCommon.TestFromToReportDateRanges
        mTester.ctlFrom = uccFrom
        mTester.ctlTo = uccTo
        mTester.BuildTestWindow(Me)
    End Sub

    Public Function GetToDateTimeFromControlFORSQL() As DateTime
        If IsDBNull(uccTo.Value) Then
            ' An empty To date gives the end of 31 Dec 2199, so the range has no practical upper
            ' limit.
            Return New DateTime(2199, 12, 31).AddDays(1).AddTicks(-1)
        Else
            ' The short-date round trip drops the time. Adding one day and subtracting one tick
            ' then gives the last instant of that day, so 5 Mar becomes 5 Mar 23:59:59.9999999 and
            ' a less-or-equal comparison covers the whole day.
            Return CDate(uccTo.Value.ToShortDateString).AddDays(1).AddTicks(-1)
        End If
    End Function

#End Region

#Region " Properties "

    Public ReadOnly Property ReportDestination() As WIC.Reporting.OutputDestination
        Get
            ' When no radio button is checked, no branch returns and the property yields the
            ' enum's default value.
            If Me.rdoDisplayOnScreen.Checked Then
                Return WIC.Reporting.OutputDestination.Screen
            ElseIf Me.rdoSendToPrinter.Checked Then
                Return WIC.Reporting.OutputDestination.Printer
            ElseIf Me.rdoSaveAsPDF.Checked Then
                Return WIC.Reporting.OutputDestination.PDF
            ElseIf Me.rdoSaveAsExcel.Checked Then
                Return WIC.Reporting.OutputDestination.Excel
            End If
        End Get
    End Property
#End Region

#Region " btnOk_Click "

    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        Try
            ' On broken rules Verify throws, so the next line is skipped and DialogResult stays
            ' unset.
            Verify()
            Me.DialogResult = Windows.Forms.DialogResult.OK
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    Private Sub Verify()
        Dim fromDateHasValue As Boolean = False
        Dim toDateHasValue As Boolean = False

        Try
            'clear the broken rules
            mBrokenRules.Clear()
            ClearHalo()


            ' An empty date counts as missing only while the control is enabled. A disabled, empty
            ' control passes without a rule.
            If uccFrom.Enabled And uccFrom.Value Is System.DBNull.Value Then
                mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Low, mResourceManager.GetString(10011D).Replace("{Control Label}", uccFrom.Tag), "", uccFrom.Tag) 'Enter From Date
            Else
                If Not uccFrom.Value Is System.DBNull.Value Then    'check for future dates only
                    ' Today is accepted and only later dates are rejected.
                    If uccFrom.Value > Date.Today Then
                        mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Low, mResourceManager.GetString(10096D).Replace("{Control Label}", uccFrom.Tag), "", uccFrom.Tag)
                    Else
                        fromDateHasValue = True
                    End If
                End If
            End If


            If uccTo.Enabled And uccTo.Value Is System.DBNull.Value Then
                mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Low, mResourceManager.GetString(10010D).Replace("{Control Label}", uccTo.Tag), "", uccTo.Tag)
            Else
                If Not uccTo.Value Is System.DBNull.Value Then    'check for future dates only
                    If uccTo.Value > Date.Today Then
                        ' The message uses the literal label "To Date", while the rule is still
                        ' keyed to uccTo.Tag.
                        mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Low, mResourceManager.GetString(10096D).Replace("{Control Label}", "To Date"), "", uccTo.Tag)
                    Else
                        toDateHasValue = True
                    End If
                End If
            End If

           
            ''To date cannot be less than From Date
            If fromDateHasValue And toDateHasValue Then
                ' The order check runs only when both dates are present and not in the future. For
                ' example, From 10 Mar and To 5 Mar adds rule 10269.
                If (Convert.ToDateTime(uccFrom.Value) > Convert.ToDateTime(uccTo.Value)) Then
                    mBrokenRules.Add(New DRALENIA.BPDS.Rule(DRALENIA.BPDS.Rule.LevelTypeEnum.Low, mResourceManager.GetString(10269D).Replace("{Control Label}", lblFrom.Text), "", uccTo.Tag))
                End If
            End If

        Catch ex As Exception
            ' Unexpected errors become rules, so they are reported through the same exception.
            mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Low, ex.Message, "", "")
        Finally
            ' Runs on both paths, so every collected rule is thrown as a single
            ' FormVerificationException.
            If mBrokenRules.Count > 0 Then
                Throw New DRALENIA.BPDS.FormVerificationException(mBrokenRules)
            End If
        End Try
    End Sub

#End Region

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Try
            Me.Close()
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    Private Sub frmMIMETOReportCriteria2_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        mResourceManager = New WIC.Common.ResourceManager
        Try
            'add help provider
            HelpProvider1.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory & _
                WIC.Common.HelpIntegration.GetHelpPath(WIC.Common.HelpIntegration.MainExecutableEnum.ManagementConsole, WIC.Common.HelpIntegration.MainExecutableModeEnum.Management)

            If (modCommon.ShowTestWindow()) Then
                LoadTester()
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub
End Class
