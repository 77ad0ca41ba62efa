' Collects a From and To date for the cost containment certification report and locks the form
' while the report is built. Date changes flow through DetectCriteria into SetCriteria, which copy
' valid dates into mCriteria and enable OK. OK validates with ValidateForm, disables the date
' group and the window's close item, stores the dates and raises CriteriaProvided. Outside code
' can fetch the BackgroundWorker through GetCriteriaWorker and a save path through
' GetDestinationPath, and the worker's progress and completion events come back here to update the
' label and bar and then either close the form or unlock it.
Option Explicit On

Public Class frmCostContainmentCertificationCriteria
    Inherits DRALENIA.BPDS.Windows.Forms.Form

    '******************************************************************************
    ' When a date changes, detect whether the criteria are complete and accurate.
    ' If they are, store their values in mCriteria. The CriteriaProvided event is
    ' raised with the chosen criteria when OK is clicked.
    '******************************************************************************

#Region "Class Level Variables"

    ' Determine whether CriteriaDetected should react to change in a controls value.
    Private mBlockingEntry As Boolean = True

    ' declare a ReportCiteria object to keep track of chosen selections 
    Private mCriteria As CostContainmentCertificationReportGenerator.ReportCriteria

    ''' <summary>
    ''' Set by DisableCloseButton and cleared by EnableCloseButton or by a successful run; while
    ''' True, FormClosing cancels any close whose reason is UserClosing.
    ''' </summary>
    Private mUserNotAllowedToClose As Boolean = False

#End Region

#Region "Private Enumerations"


    ''' <summary>
    ''' Passed through DetectCriteria to SetCriteria to say which date control caused the check.
    ''' </summary>
    Private Enum CriteriaTrigger
        BeginDateChanged
        EndDateChanged
    End Enum

#End Region

#Region "Event Handlers"

    '************************************************************************************
    'Generate event that can be handled by the local class.
    '************************************************************************************

    Friend Event CriteriaProvided As EventHandler

    '************************************************************************************
    'Perform processing needed when the form is loaded.
    '************************************************************************************

    Private Sub frmGenerateVendorCostContainmentCert_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Icon = WIC.Common.ResourceManager.Icons(WIC.Common.ResourceManager.IconResourceLocatorTypeEnum.NewVendorForm)

        'open the compiled help file associated with the current form
        HelpProvider1.HelpNamespace = String.Concat(AppDomain.CurrentDomain.BaseDirectory, "..\help\Vendor.chm")
        ' The help file path is taken relative to the application's base directory, one folder up,
        ' and F1 on the form opens the topic whose ID is set next.
        HelpProvider1.SetHelpNavigator(Me, HelpNavigator.TopicId)
        HelpProvider1.SetHelpKeyword(Me, "17400")
        ' Now it's okay to react to changes in the date controls.
        mBlockingEntry = False
    End Sub

    '************************************************************************************
    'Validate the information that was entered on the form.
    '************************************************************************************

    Private Sub ValidateForm()
        Dim rules As DRALENIA.BPDS.Rules = Nothing
        Dim fromDateIsValid As Boolean
        Dim toDateIsValid As Boolean

        fromDateIsValid = True
        toDateIsValid = True

        Try
            'clear any previous halos
            ClearHalo()

            'create a new instance of the rules collection class
            rules = New DRALENIA.BPDS.Rules

            ' A value counts as missing when it is DBNull, Nothing or an empty string; otherwise
            ' CDate converts it and compares it to Now, so a date later than the current moment is
            ' rejected, and a non-empty string that is not a date makes CDate throw into the
            ' Catch.
            If TypeOf uccFrom.Value Is DBNull OrElse uccFrom.Value Is Nothing OrElse TypeOf uccFrom.Value Is String AndAlso uccFrom.Value = "" Then
                rules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Fatal, "An entry is required for the From date.", "", CStr(uccFrom.Tag))
                fromDateIsValid = False
            ElseIf CDate(uccFrom.Value) > Now Then
                rules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Fatal, "The From date must be less than or equal to today's date.", "", CStr(uccFrom.Tag))
                fromDateIsValid = False
            End If

            If TypeOf uccTo.Value Is DBNull OrElse uccTo.Value Is Nothing OrElse TypeOf uccTo.Value Is String AndAlso uccTo.Value = "" Then
                rules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Fatal, "An entry is required for the To date.", "", CStr(uccTo.Tag))
                toDateIsValid = False
            ElseIf CDate(uccTo.Value) > Now Then
                rules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Fatal, "The To date must be less than or equal to today's date.", "", CStr(uccTo.Tag))
                toDateIsValid = False
            End If

            ' The order check runs only when both values are strings or both are DateTime, so a
            ' mixed pair skips it; the rule carries the To control's Tag. Example: a From date one
            ' week after the To date adds one Fatal rule here.
            If TypeOf uccFrom.Value Is String AndAlso uccFrom.Value <> "" And TypeOf uccTo.Value Is String AndAlso uccTo.Value <> "" Then
                If CDate(uccFrom.Value) > CDate(uccTo.Value) Then
                    rules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Fatal, "The From date must be less than or equal to the To date.", "", CStr(uccTo.Tag))
                    toDateIsValid = False
                End If
            ElseIf TypeOf uccFrom.Value Is DateTime And TypeOf uccTo.Value Is DateTime AndAlso CDate(uccFrom.Value) > CDate(uccTo.Value) Then
                rules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Fatal, "The From date must be less than or equal to the To date.", "", CStr(uccTo.Tag))
                toDateIsValid = False
            End If

            ' btnOK_Click disabled both buttons before calling here, so they are re-enabled
            ' before throwing.
            If rules.Count > 0 Then
                Me.Focus()
                btnOK.Enabled = True
                btnCancel.Enabled = True
                ' All collected rules travel in one exception so every problem is reported
                ' together; btnOK_Click's Catch receives it.
                Throw New DRALENIA.BPDS.FormVerificationException(rules)
            End If
        Catch ex As Exception
            Throw ex

        Finally
            rules = Nothing
        End Try
    End Sub

    Private Sub frmGenerateVendorCostContainmentCert_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Only UserClosing is checked, so other close reasons such as a Windows shutdown are not
        ' cancelled here.
        If e.CloseReason = CloseReason.UserClosing AndAlso mUserNotAllowedToClose Then
            e.Cancel = True
        End If
    End Sub

    ''' <summary>
    ''' Undoes DisableCloseButton: passing True to GetSystemMenu restores the default window menu
    ''' with its Close item, and clearing the flag lets FormClosing allow user closes again.
    ''' </summary>
    Private Sub EnableCloseButton(ByVal handle As IntPtr)

        ' Reset (enable) the system menu so the form can be closed again
        GetSystemMenu(handle, True)

        'tell windows to redraw the titlebar 
        DrawMenuBar(handle)

        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog

        mUserNotAllowedToClose = False
    End Sub

    ''' <summary>
    ''' Removes the last item of the window menu by position, which on a default window menu is
    ''' Close, then sets the flag so FormClosing also cancels Alt+F4 and other user closes.
    ''' </summary>
    Private Sub DisableCloseButton(ByVal handle As IntPtr)
        Const MF_BYPOSITION As Integer = &H400
        Const MF_DISABLED As Integer = &H2
        Dim hMenu As Object
        Dim n As Object


        hMenu = GetSystemMenu(handle, False)
        n = GetMenuItemCount(hMenu)
        ' The count is read first because MF_BYPOSITION takes a zero-based index, so with n items
        ' the last one is at n - 1.
        RemoveMenu(hMenu, CInt(n - 1), MF_DISABLED Or MF_BYPOSITION)

        'tell windows to redraw the titlebar 
        DrawMenuBar(handle)

        mUserNotAllowedToClose = True

    End Sub

#End Region

#Region "Private Methods"


    ''' <summary>
    ''' Shows a save dialog seeded with destinationPath and filtered to the extension of reportName,
    ''' writing the chosen path back through ByRef. Example: a reportName ending in .xlsx gives the
    ''' filter "Excel Workbook (*.xlsx)|*.xlsx". Returns False only on Cancel, after unlocking the
    ''' date group, the Cancel button and the close box; OK stays disabled until a date change
    ''' re-enables it through DetectCriteria.
    ''' </summary>
    Public Function GetDestinationPath(ByRef destinationPath As String, ByRef reportName As String) As Boolean
        Dim myDialog As New SaveFileDialog
        Dim fileExtension As String
        Dim result As DialogResult

        With myDialog
            .FileName = destinationPath
            fileExtension = System.IO.Path.GetExtension(reportName)
            ' set filter
            .Filter = "Excel Workbook (*" & fileExtension & ")|*" & fileExtension
            result = .ShowDialog(Me)
            destinationPath = .FileName
        End With

        If result = System.Windows.Forms.DialogResult.Cancel Then
            gbSelectDates.Enabled = True
            btnOK.Enabled = False
            btnCancel.Enabled = True

            Call EnableCloseButton(Me.Handle)
            Refresh()
        End If

        Return result <> System.Windows.Forms.DialogResult.Cancel
    End Function
   
#End Region

#Region "Public Properties"

    ''' <summary>
    ''' Holds the dates last stored by SetCriteria or btnOK_Click, which are the ones current when
    ''' CriteriaProvided is raised.
    ''' </summary>
    <CLSCompliant(False)> _
    Public ReadOnly Property Criteria() As CostContainmentCertificationReportGenerator.ReportCriteria
        Get
            Return mCriteria
        End Get
    End Property

#End Region

#Region "Control Event Handlers"

    ''' <summary>
    ''' Buttons are disabled before validation so a second click cannot start another run, and a
    ''' validation failure jumps to the Catch, which unlocks everything and reports through
    ''' HandleException. Only after validation passes are the inputs and close box locked, the dates
    ''' copied and CriteriaProvided raised.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click

        Try

            btnOK.Enabled = False
            btnCancel.Enabled = False

            ValidateForm()

            gbSelectDates.Enabled = False

            Call DisableCloseButton(Me.Handle)
            Refresh()

            ' Parsed from Text rather than Value, overwriting whatever SetCriteria stored, so
            ' mCriteria matches what the controls showed when OK was accepted.
            mCriteria.BeginDate = CDate(uccFrom.Text)
            mCriteria.EndDate = CDate(uccTo.Text)

            RaiseEvent CriteriaProvided(Me, EventArgs.Empty)

        Catch ex As Exception
            gbSelectDates.Enabled = True
            btnOK.Enabled = True
            btnCancel.Enabled = True
            Call EnableCloseButton(Me.Handle)
            Refresh()
            HandleException(ex, Me.Text)
        End Try

    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' CloseUp checks the criteria without consulting mBlockingEntry, while the ValueChanged
    ''' handlers skip the check during load and while SetCriteria runs.
    ''' </summary>
    Private Sub dtpBeginDate_CloseUp(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            DetectCriteria(CriteriaTrigger.BeginDateChanged)
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try

    End Sub

    Private Sub dtpBeginDate_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            If Not mBlockingEntry Then
                DetectCriteria(CriteriaTrigger.BeginDateChanged)
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    Private Sub dtpEndDate_CloseUp(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            DetectCriteria(CriteriaTrigger.EndDateChanged)
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    Private Sub dtpEndDate_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            If Not mBlockingEntry Then
                DetectCriteria(CriteriaTrigger.EndDateChanged)
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

#End Region

#Region "Private Methods"

    '******************************************************************************
    ' Detect whether the From date and To date were entered in the proper format and in
    ' proper relation to each other. If so, enable OK and store them in the mCriteria object.
    '******************************************************************************

    Private Sub DetectCriteria(ByVal trigger As CriteriaTrigger)
        Try

            ' IsDate on the text guards the CDate calls. If either date is missing or From is
            ' later than To, OK keeps its current state and mCriteria keeps its last values; equal
            ' dates pass because the test is <=.
            If IsDate(uccFrom.Text) AndAlso IsDate(uccTo.Text) Then
                If CDate(uccFrom.Text) <= CDate(uccTo.Text) Then
                    btnOK.Enabled = True
                    SetCriteria(trigger)
                End If
            End If

        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    '******************************************************************************
    ' Store the dates in mCriteria and hide the current step label.
    '******************************************************************************

    Private Sub SetCriteria(ByVal trigger As CriteriaTrigger)
        ' The flag is raised around the copy so any ValueChanged fired meanwhile does not re-enter
        ' DetectCriteria.
        mBlockingEntry = True
        ' Value is cast to a nullable DateTime here, unlike btnOK_Click, which parses Text.
        mCriteria.BeginDate = CType(uccFrom.Value, DateTime?)
        mCriteria.EndDate = CType(uccTo.Value, DateTime?)

        lblCurrentStep.Hide()
        mBlockingEntry = False
    End Sub

    ''' <summary>
    ''' Hands out the form's worker so other code can run it; its progress and completion events
    ''' still arrive at the handlers below.
    ''' </summary>
    Public Function GetCriteriaWorker() As System.ComponentModel.BackgroundWorker
        Return bwCriteriaWorker
    End Function

    ''' <summary>
    ''' UserState becomes the step text and ProgressPercentage fills the bar; a percentage outside
    ''' the bar's Minimum to Maximum range makes the Value setter throw, which goes to
    ''' HandleException.
    ''' </summary>
    Private Sub bwCriteriaWorker_ProgressChanged(ByVal sender As Object, ByVal e As System.ComponentModel.ProgressChangedEventArgs) Handles bwCriteriaWorker.ProgressChanged
        Try
            With lblCurrentStep
                .Text = CStr(e.UserState)
                .Show()
            End With

            With pbProgress
                .Value = e.ProgressPercentage
                .Show()
            End With
            Refresh()
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    Private Sub bwCriteriaWorker_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles bwCriteriaWorker.RunWorkerCompleted
        Try
            Dim isReportValid As Boolean = False
            If Not e.Error Is Nothing Then
                lblCurrentStep.Hide()

                Dim errorMessage As String = String.Empty
                Dim entry As DictionaryEntry
                ' The message is built from the error's Data entries, one value per line, skipping
                ' any key equal to "stack trace" in any letter case; the original error is kept as
                ' the inner exception.
                For Each entry In e.Error.Data
                    If entry.Key.ToString().ToLower() <> "stack trace" Then
                        errorMessage &= entry.Value.ToString() & vbCrLf
                    End If
                Next

                ' An error whose Data yields no text falls back to a generic message.
                If errorMessage = "" Then
                    errorMessage = "There was an error generating the report."
                End If

                HandleException(New Exception(errorMessage, e.Error), Me.Text)
            ElseIf Not e.Cancelled Then
                isReportValid = CType(e.Result, Boolean)
            End If

            If isReportValid Then
                ' Cleared before Close so FormClosing does not cancel this close.
                mUserNotAllowedToClose = False
                Me.Close()
            Else
                ' On failure, error or cancel, unlock the inputs, buttons and close box and hide
                ' the bar so the user can change the dates and try again.
                gbSelectDates.Enabled = True
                btnOK.Enabled = True
                btnCancel.Enabled = True
                Call EnableCloseButton(Me.Handle)
                pbProgress.Hide()
                Refresh()
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' Win32 user32 functions used by the close-box helpers to edit and redraw the window menu.
    ''' </summary>
    Private Declare Function GetSystemMenu Lib "user32" (ByVal hWnd As IntPtr, ByVal bRevert As Boolean) As IntPtr
    Private Declare Function GetMenuItemCount Lib "user32" (ByVal hMenu As IntPtr) As Integer
    Private Declare Function RemoveMenu Lib "user32" (ByVal hMenu As IntPtr, ByVal nPosition As Integer, ByVal wFlags As Integer) As IntPtr
    Private Declare Function DrawMenuBar Lib "user32" (ByVal hWnd As IntPtr) As Boolean
#End Region

End Class
