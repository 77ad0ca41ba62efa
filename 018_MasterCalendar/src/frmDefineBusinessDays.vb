' A Windows form that collects a date range and a set of selected days and weeks, checks them, and
' sends them to the calendar service's SaveBusinessDays call for the agency and clinic held in its
' properties. OK and Apply both run Verify and then DisplayLog. Verify throws a
' FormVerificationException carrying every broken rule, so the save never runs on rejected input.
' DisplayLog saves, sets Flag and shows the returned log in a modal viewer. OK then disposes the
' form, while Apply clears the day and week selections for another entry.
Imports System.Text
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.Domain
Imports DRALENIA.BPDS.DataAccess
Imports WIC.Common


Public Class frmDefineBusinessDays
    Inherits DRALENIA.BPDS.Windows.Forms.Form
    Implements WIC.Common.IReset

#Region "Members (Variables)"

    Private mAgencyId As String
    Private mClinicId As String
    Private mClinicName As String
    ''' <summary>
    ''' Rule list for the current check, emptied at the start of each Verify call and thrown as a
    ''' whole when it is not empty.
    ''' </summary>
    Private mBrokenRules As New Rules
    ''' <summary>
    ''' Set to True once the save service has returned and never set back to False here, so through
    ''' Flag a caller can tell that at least one save was sent.
    ''' </summary>
    Private mFlag As Boolean

#End Region

#Region "Constants"

    Private Const FormTitle As String = "Define Business Days"
    Private Const EventLogTitle As String = "Event Log - Define Business Days"
    ''' <summary>
    ''' Asc gives 13 for the Enter key's carriage return; VB converts this string to match that
    ''' integer in the KeyPress comparison.
    ''' </summary>
    Private Const EnterKey As String = "13"

#End Region

#Region "Properties"

    Public Property AgencyId() As String
        Get
            Return mAgencyId
        End Get
        Set(ByVal Value As String)
            mAgencyId = Value
        End Set
    End Property

    Public Property ClinicId() As String
        Get
            Return mClinicId
        End Get
        Set(ByVal Value As String)
            mClinicId = Value
        End Set
    End Property

    Public Property ClinicName() As String
        Get
            Return mClinicName
        End Get
        Set(ByVal Value As String)
            mClinicName = Value
        End Set
    End Property

    Public Property Flag() As Boolean
        Get
            Return mFlag
        End Get
        Set(ByVal Value As Boolean)
            mFlag = Value
        End Set
    End Property
#End Region

#Region " IReset "

    ''' <summary>
    ''' Clears only the day and week selections; the date range and the service site label stay, so
    ''' Apply keeps the dates for the next entry.
    ''' </summary>
    Public Sub Reset() Implements IReset.Reset
        CtlDaysSelection.ClearAll()
        CtlWeeksSelection.ClearAll()
    End Sub

#End Region

#Region "Helper Functions"

    Private Sub DisplayLog()
        Dim lForm As New WIC.Windows.Common.frmViewLog
        Dim lLog As New WIC.Common.Log
        Dim lTranslator As New DRALENIA.BPDS.DataAccess.Translator
        Dim lStringBuilder As New StringBuilder
        Dim lSelectedWeeks As String = String.Empty
        Dim lSelectedDays As String = String.Empty
        Dim lReturnXML As String
        Try
            ' Drops the last character of each non-empty selection string before sending it, so a
            ' value such as "1,3," would go as "1,3"; an empty selection stays empty, though
            ' Verify normally rejects that first.
            If CtlWeeksSelection.SelectedWeeks.Length > 0 Then
                lSelectedWeeks = CtlWeeksSelection.SelectedWeeks.Substring(0, CtlWeeksSelection.SelectedWeeks.Length - 1)
            End If
            If CtlDaysSelection.SelectedDays.Length > 0 Then
                lSelectedDays = CtlDaysSelection.SelectedDays.Substring(0, CtlDaysSelection.SelectedDays.Length - 1)
            End If
            ' This is the actual save; its reply is XML that is read into lLog and shown as text
            ' in the log viewer.
            lReturnXML = WIC.ServiceAgents.ServiceInstance.CalendarServices.SaveBusinessDays(AgencyId, ClinicId, CtlDateRange.StartDate, CtlDateRange.EndDate, lSelectedDays, lSelectedWeeks)
            ' Set straight after the service returns and before the reply is translated, so a
            ' failure while showing the log still leaves the save recorded.
            mFlag = True
            lTranslator.fromXML(lReturnXML, lLog)
            lForm.TextToDisplay = lLog.ToString
            lForm.Text = EventLogTitle
            lForm.CallingModule = CallingModuleTypeEnum.Calendar
            lForm.CallingProcess = "4"
            lForm.AgencyId = mAgencyId
            lForm.ClinicId = mClinicId
            lForm.ShowDialog()
        Catch ex As Exception
            Throw ex
        Finally
            lLog = Nothing
            lTranslator = Nothing
            ' Runs even when the save throws, so the log form is disposed whether or not it was
            ' shown.
            lForm.Dispose()
        End Try
    End Sub

    Private Sub Verify()
        Dim lResources As New WIC.Common.ResourceManager
        Try
            mBrokenRules.Clear()
            ' Clears the markers left by a previous failed check before new rules are added.
            ClearHalo()
            'Compose From Date Range
            If CtlDateRange.StartDate = Nothing Then
                mBrokenRules.Add(Rule.LevelTypeEnum.Transition, lResources.GetString(10032).Replace("{Control Label}", "Apply From Date"), "", "From")
            End If
            If CtlDateRange.StartDate <> Nothing Then
                ' Today itself is allowed; only a start date before today is rejected.
                If CtlDateRange.StartDate < Date.Today() Then
                    mBrokenRules.Add(Rule.LevelTypeEnum.Transition, lResources.GetString(10135), "", "From")
                End If

            End If
            'Compose To Date Range
            If CtlDateRange.EndDate = Nothing Then
                mBrokenRules.Add(Rule.LevelTypeEnum.Transition, lResources.GetString(10032).Replace("{Control Label}", "Apply To Date"), "", "To")
            End If
            If CtlDateRange.EndDate <> Nothing Then
                ' The end date may be at most one year ahead: if today is the 10th of a month, the
                ' 11th of that month next year is rejected.
                If (CtlDateRange.EndDate > Date.Today.AddYears(1)) Then
                    mBrokenRules.Add(Rule.LevelTypeEnum.Transition, lResources.GetString(10211), "", "To")
                End If
            End If
            If CtlDateRange.EndDate <> Nothing And CtlDateRange.StartDate <> Nothing Then
                If CtlDateRange.EndDate < CtlDateRange.StartDate Then
                    mBrokenRules.Add(Rule.LevelTypeEnum.Transition, lResources.GetString(10210), "", "To")
                End If
            End If

            'Check if atleast one day/week has been selected.

            If CtlWeeksSelection.SelectedWeeks = String.Empty Then
                mBrokenRules.Add(Rule.LevelTypeEnum.Transition, lResources.GetString(10215), "", "")
            End If
            If CtlDaysSelection.SelectedDays = String.Empty Then
                mBrokenRules.Add(Rule.LevelTypeEnum.Transition, lResources.GetString(10216), "", "")
            End If
        Catch ex As Exception
            ' Any error raised while checking becomes one more rule, so it reaches the user
            ' through the same verification exception.
            mBrokenRules.Add(Rule.LevelTypeEnum.Transition, ex.Message, "", "")
        Finally
            lResources = Nothing
            ' Throwing here, after all checks have run, reports every broken rule together. The
            ' button handlers catch it and skip the save.
            If mBrokenRules.Count > 0 Then
                Throw New DRALENIA.BPDS.FormVerificationException(mBrokenRules)
            End If
        End Try
    End Sub

    Private Sub Initialize()
        lblServiceSiteValue.Text = Me.ClinicName
        lblServiceSiteValue.ForeColor = System.Drawing.SystemColors.Highlight
    End Sub

#End Region

#Region "Event Procedures"

    Private Sub frmDefineBusinessDays_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Cursor = Cursors.WaitCursor
        Me.HelpProvider1.HelpNamespace = System.AppDomain.CurrentDomain.BaseDirectory & WIC.Common.HelpIntegration.GetHelpPath(WIC.Common.HelpIntegration.MainExecutableEnum.WicUI, WIC.Common.HelpIntegration.MainExecutableModeEnum.Windows)
        Dim lResources As New WIC.Common.ResourceManager
        Try
            Me.Icon = lResources.GetIcon(4044)
            Me.Text = FormTitle
            Initialize()
            'At load time no date should be displayed in the MaskedEdit controls
            Me.CtlDateRange.uccFrom.Text = ""
            Me.CtlDateRange.uccTo.Text = ""
            CtlDateRange.uccFrom.NullDateLabel = ""
            CtlDateRange.uccTo.NullDateLabel = ""
            Me.CtlDateRange.Select()
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            lResources = Nothing
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            Verify()
            DisplayLog()
            ' Reached only after a successful check, the save and the closed log viewer; on any
            ' failure the form stays open with its input.
            Me.Dispose()
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub btnApply_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnApply.Click
        Me.Cursor = Cursors.WaitCursor

        Try
            Verify()
            DisplayLog()
            ' Clears the selections only after a successful save, so a failed Apply keeps what the
            ' user entered.
            Reset()
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Dispose()
    End Sub

    Private Sub frmDefineBusinessDays_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        ' Enter pressed on the form acts as the OK button, with the same check, save and close.
        If Asc(e.KeyChar) = EnterKey Then
            btnOK_Click(sender, e)
        End If
    End Sub

    Private Sub CtlDateRange_FromDateChanged() Handles CtlDateRange.FromDateChanged
        'Set "To Date" to "From Date" if it is not populated.
        If CtlDateRange.StartDate <> Nothing And CtlDateRange.EndDate = Nothing Then
            CtlDateRange.EndDate = CtlDateRange.StartDate
        End If
    End Sub

#End Region

End Class
