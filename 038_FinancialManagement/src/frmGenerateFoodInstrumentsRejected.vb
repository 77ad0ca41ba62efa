' A modal dialog that collects a report month and an output destination for the caller to read
' through its two read-only properties. On load, it fills the month list with the current month
' and the twelve months before it. OK runs Verify, which raises a FormVerificationException when
' no month is picked. Only when no exception occurs is DialogResult set to OK. Cancel disposes the
' form without setting a result.
Imports Wic.Common.HelpIntegration.MainExecutableEnum
Imports Wic.Common
Imports Wic.Common.HelpIntegration.MainExecutableModeEnum

Public Class frmGenerateFoodInstrumentsRejected

#Region " Properties "
    Public ReadOnly Property MonthOf() As String
        Get
            ' The value has the form MM/yyyy, as built by LoadMonthOf.
            Return cboMonthOf.Text.Trim
        End Get
    End Property

    Public ReadOnly Property ReportDestination() As WIC.Reporting.OutputDestination
        Get
            Return ctlReportDestination.OutputDestination
        End Get
    End Property
#End Region

#Region " Private Methods "
    Private Sub LoadMonthOf()
        Dim dtmTodayDate As Date = Today.Date
        Dim i As Integer
        ' Thirteen passes run newest first, so the list starts at the current month and ends at
        ' the same month one year earlier.
        For i = 0 To 12 'from the current month back to the same month of the prior yr
            cboMonthOf.Items.Add(dtmTodayDate.Month.ToString.PadLeft(2, "0"c) & "/" & dtmTodayDate.Year.ToString)
            dtmTodayDate = dtmTodayDate.AddMonths(-1)
        Next
    End Sub

    Private Sub Verify()

        Const VERIFY_CONTROL_LABEL As Decimal = 10024
        Dim rulViolations As DRALENIA.BPDS.Rules
        Dim objResourceManager As New WIC.Common.ResourceManager

        'use this objResourceManager.GetString to get the Verificaiton message when throwing an exception without the message
        rulViolations = New DRALENIA.BPDS.Rules

        Try
            rulViolations.Clear()

            Call ClearHalo()

            ' An index of -1 means no list entry is selected. The control's Tag supplies the label
            ' placed in the message.
            If cboMonthOf.SelectedIndex = -1 Then

                rulViolations.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, _
                                  objResourceManager.GetString(VERIFY_CONTROL_LABEL).Replace("{Control Label}", CType(cboMonthOf.Tag, String)), _
                                  "", CType(cboMonthOf.Tag, String))

            End If


        Catch exExceptionObj As Exception
            ' Any unexpected error becomes a violation too, so the Finally block reports it the
            ' same way.
            rulViolations.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, exExceptionObj.Message, "", "")

        Finally
            objResourceManager = Nothing

            ' The throw sits in Finally, so the caller receives all collected violations in one
            ' FormVerificationException.
            If rulViolations.Count > 0 Then
                Throw New DRALENIA.BPDS.FormVerificationException(rulViolations)
            End If
        End Try

    End Sub

#End Region

#Region " Event Procedures "

    'cancel button clicked
    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click

        Try

            Me.Dispose()

        Catch exExceptionObj As Exception

            Call HandleException(exExceptionObj, Me.Text)
        End Try

    End Sub

    Private Sub frmGenerateFoodInstrumentsRejected_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Cursor = Cursors.WaitCursor
        HelpProvider1.HelpNamespace = HelpIntegration.GetHelpPath(FinanceMgtModule, StandAlone)
        Dim objResourceManager As New WIC.Common.ResourceManager
        Try
            Me.Icon = objResourceManager.GetIcon(4126D)
            'load all the month of combo boxes.
            LoadMonthOf()
        Catch exExceptionObj As Exception
            Call HandleException(exExceptionObj, Me.Text)
        Finally
            objResourceManager = Nothing
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Me.Cursor = Cursors.WaitCursor
        Dim objFilters As New DRALENIA.BPDS.DataAccess.Filters
        Try

            ' If Verify throws, DialogResult stays unset, so the dialog remains open after
            ' HandleException reports the problem.
            Call Verify()
            Me.DialogResult = System.Windows.Forms.DialogResult.OK

        Catch exExceptionObj As Exception

            Call HandleException(exExceptionObj, Me.Text)
        Finally
            objFilters = Nothing
            Me.Cursor = Cursors.Default
        End Try
    End Sub

#End Region


End Class
