Imports WIC.Windows.Common
Imports WIC.Common

Public Class frmReportDialogBenefitPickup
    Inherits WIC.Windows.Common.frmReportDialogWithAddressLabels

    Private Const StartingLabelPosition As String = "Starting Label Position"
    Private Const AddressLabelPrinter As String = "Address Label Printer"
    Private Const LabelType As String = "Label Type"
    Private Const PendingTerminationNoticeswillbegenerated As String = "Official Notification will be generated."
    Private Const NonParticipantionReminderNotices As String = "Non-participation Reminder Notices will be generated."
    Private Const IneligibilityNoticesText As String = "Ineligibility Notices will be generated."

    ''' <summary>
    ''' Gets as of date
    ''' </summary>
    ''' <value>as of date</value>
    ''' <remarks>
    '''  Exceptions: None
    ''' </remarks>
    ''' <history>
    ''' 10/27/2006    Added to property to return value
    ''' </history>
    Public ReadOnly Property AsOfDate() As Date
        Get
            Try
                ' Any value that will not convert to a date, including the empty initial value, is
                ' swallowed here and falls through to MinValue below.
                Return CDate(CType(uccAsOf.Value, String))
            Catch
            End Try
            ' MinValue stands for "no date"; Verify reports it as a missing As of Date.
            Return System.DateTime.MinValue
        End Get
    End Property

    ''' <summary>
    ''' Get report destination
    ''' </summary>
    ''' <value>report destination</value>
    ''' <remarks>
    '''  Exceptions: None
    ''' </remarks>
    ''' <history>
    ''' 09/09/2006    Added to property to return value
    ''' </history>
    Public ReadOnly Property ReportDestination() As WIC.Reporting.OutputDestination
        Get
            ' The destination is read from the Excel-capable control, not the base destination
            ' control.
            Return CtlReportDestinationWithExcel1.OutputDestination
        End Get
    End Property

    ''' <summary>
    '''   Performs actions when the Cancel button is clicked.
    ''' </summary>
    ''' <remarks>
    ''' Exceptions: None.
    ''' </remarks>
    ''' <history>
    ''' 07/28/2006      Hack - Fix for disabling Address Label grid
    ''' </history>
    Public Overrides Sub OnCancel_Click()
    End Sub

    ''' <summary>
    '''   Performs actions when the OK button is clicked.
    ''' </summary>
    ''' <remarks>
    ''' Exceptions: None.
    ''' </remarks>
    ''' <history>
    ''' 07/28/2006      Hack- Fix for disabling Address Label grid
    ''' </history>
    Public Overrides Sub OnOK_Click()
        MyBase.OnOK_Click()
    End Sub

    ''' <summary>
    '''   Runs validation checks on the report dialog.
    ''' </summary>
    ''' <remarks>
    '''   Exceptions: Possibly a FormVerificationException.  However, due to Try-Catch
    '''               and batching of Rules, that exception is handled.
    ''' </remarks>
    ''' <history>
    ''' 5/18/2006    Initial version.
    ''' </history>
    Public Overrides Sub Verify()

        Dim objRules As New DRALENIA.BPDS.Rules()
        Dim intMaxLabels As Integer
        Dim strLabelType As String

        Dim rsc As New WIC.Common.ResourceManager
        strLabelType = String.Empty

        Try

            ' Results from the previous run are cleared so old errors and highlights do not carry
            ' over.
            objRules.Clear()
            ClearHalo()

            If SelectedClinicIds.Length = 0 Then
                ' The placeholder in the message is filled with the clinic group's caption.
                objRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, rsc.GetString(10122D).Replace("{Control Label}", CtlAvailableClinics.grpServiceSite.Text), String.Empty, "Clinic(s)")
            End If

            If AsOfDate = System.DateTime.MinValue Then
                Dim strError As String = WIC.Common.ResourceManager.GetString(10603D, "As of Date")
                objRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, strError, String.Empty, "As of")
            ElseIf AsOfDate < System.DateTime.Today Then
                objRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, "The As of Date must be greater than or equal to today's date.", String.Empty, "As of")
            End If

            ' Check if Address Labels need to be verified
            If CtlAddressLabels.GenerateLabelsFirst = True Then

                'verify the  Address Label Printer
                If CtlAddressLabels.SelectedPrinter = String.Empty Then
                    objRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, rsc.GetString(10122D).Replace("{Control Label}", AddressLabelPrinter), String.Empty, CStr(CtlAddressLabels.cboLabelPrinters.Tag))
                    ' Leaving here still runs the Finally block, so the printer error is thrown at
                    ' once and the label type and starting position checks are skipped.
                    Return
                Else
                    ' The label type is kept only when labels come first and a printer is chosen;
                    ' otherwise intMaxLabels stays 0.
                    strLabelType = CtlAddressLabels.LabelType
                End If

                'verify the Label Type
                If CtlAddressLabels.LabelType = String.Empty Then
                    objRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, rsc.GetString(10032D).Replace("{Control Label}", LabelType), String.Empty, CStr(CtlAddressLabels.cboLabelType.Tag))
                End If
            End If

            ' If the type matches none of the three names, intMaxLabels stays 0. Any starting
            ' position then fails the range check, and the message reads "0" in place of "xx".
            If strLabelType <> String.Empty Then
                Dim objAddressLabels As New WIC.Common.AddressLabelSettings
                If strLabelType = "Avery4013" Then
                    intMaxLabels = objAddressLabels.GetMaxLablesPerSheet(WIC.Common.AddressLabelSettings.lteLabelTypeEnumType.Avery4013)
                ElseIf strLabelType = "Avery5160" Then
                    intMaxLabels = objAddressLabels.GetMaxLablesPerSheet(WIC.Common.AddressLabelSettings.lteLabelTypeEnumType.Avery5160)
                ElseIf strLabelType = "Avery5163" Then
                    intMaxLabels = objAddressLabels.GetMaxLablesPerSheet(WIC.Common.AddressLabelSettings.lteLabelTypeEnumType.Avery5163)
                End If
                objAddressLabels = Nothing
            End If

            If CtlAddressLabels.txtStartingLabelPosition.Text.Trim = String.Empty And CtlAddressLabels.txtStartingLabelPosition.Enabled = True Then
                objRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, rsc.GetString(10032D).Replace("{Control Label}", StartingLabelPosition), String.Empty, CStr(CtlAddressLabels.txtStartingLabelPosition.Tag))
            End If

            If CtlAddressLabels.txtStartingLabelPosition.Enabled = True Then
                ' This range check runs whenever the position box is enabled, even if labels are
                ' not generated first. Example: with a sheet of 30, positions 1 to 30 pass, while
                ' 0 and 31 fail.
                If CtlAddressLabels.StartingLabelPosition > intMaxLabels Or CtlAddressLabels.StartingLabelPosition < 1 Then
                    objRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, rsc.GetString(10165D).Replace("xx", intMaxLabels.ToString), String.Empty, StartingLabelPosition)
                End If
            End If

        Catch oException As Exception

            ' Unexpected errors become rules, so callers only see a FormVerificationException from
            ' this method.
            objRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, oException.Message, String.Empty, String.Empty)
        Finally
            rsc = Nothing
            ' Every collected rule is raised together in one exception, so the user sees all
            ' failures at once.
            If objRules.Count > 0 Then
                Throw New DRALENIA.BPDS.FormVerificationException(objRules)
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Provides notification for when the refresh button associated with this dialog is pressed.
    ''' 
    ''' 09/12/2006 added verify call to add_click event
    ''' 12/06/2006 added check for both startdate and enddate to be valid datetimes and not null
    ''' </summary>
    ''' <remarks></remarks>
    Public Event OnRefresh(ByVal Sender As Object, ByVal e As WIC.Common.ReportDialogEventArgs)

    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Dim rde As New WIC.Common.ReportDialogEventArgs
        Dim rsc As New WIC.Common.ResourceManager

        Cursor = Cursors.WaitCursor

        Try

            ' Verify throws when any rule fails, so the refresh event is not raised and the catch
            ' below shows the errors.
            Verify()

            ' The event also needs both range dates set past MinValue.
            If SelectedClinicIds.Length > 0 And StartDate > System.DateTime.MinValue.Date And EndDate > System.DateTime.MinValue.Date Then

                rde.SelectedClinicIds = SelectedClinicIds
                rde.StartDate = StartDate
                rde.EndDate = EndDate

                RaiseEvent OnRefresh(Me, rde)

            End If

        Catch ex As Exception

            HandleException(ex, Me.Text)

        Finally
            rsc = Nothing
            rde = Nothing
            Cursor = Cursors.Default

        End Try
    End Sub

    Private Sub radReport5_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radReport5.CheckedChanged
        ' Excel output is offered again only for reports.
        If radReport5.Checked Then
            CtlReportDestinationWithExcel1.rdoSaveasExcel.Enabled = True
        End If
    End Sub

    ''' <summary>Handles the radLetter5's CheckedChanged event.</summary>
    ''' <remarks>Disables excel report generation for letters</remarks>
    ''' <history>
    ''' 09/25/2007    Created.
    ''' 06/07/2010    checks return destination to prevent issue where button was checked when it is disabled
    ''' </history>
    Private Sub radLetter5_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radLetter5.CheckedChanged

        If radLetter5.Checked Then

            If CtlReportDestinationWithExcel1.rdoSaveasExcel.Checked Then
                ' The selection moves to on-screen display before Excel is disabled, so a disabled
                ' option is never left checked.
                CtlReportDestinationWithExcel1.rdoDisplayOnScreen.PerformClick()
            End If

            CtlReportDestinationWithExcel1.rdoSaveasExcel.Enabled = False

        End If

    End Sub

End Class
