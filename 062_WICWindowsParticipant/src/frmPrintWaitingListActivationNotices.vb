' Lets the user print a queue of waiting-list activation notices, optionally preceded by address
' labels on a partly used sheet. The item list must be assigned through the
' WaitingListActivationListItems property before the form loads, because Load shows its count and
' GenerateReport prints from it. btnOK runs Verify, which gathers every broken rule about the
' label printer, label type and starting position and throws them together as one
' FormVerificationException; only a clean check sets DialogResult to OK. GenerateReport prints the
' labels first, optionally pauses, then prints either letters split by language code or postcards.
Option Strict On

Imports WIC.Common
Imports WIC.Common.AddressLabelSettings
Imports WIC.Participant

Public Class frmPrintWaitingListActivationNotices
    Inherits DRALENIA.BPDS.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    ''' <summary>
    ''' Shared by Load, which shows its count, and GenerateReport, which prints from it; Nothing
    ''' until the property is set.
    ''' </summary>
    Private mWaitingListActivationListItems As WaitingListActivationListItems
    ''' <summary>
    ''' Cleared at the start of each Verify call, so rules from an earlier click are not shown
    ''' again.
    ''' </summary>
    Private mBrokenRules As New DRALENIA.BPDS.Rules
    ''' <summary>
    ''' These texts replace "{Control Label}" in the shared required-field message;
    ''' StartingLabelPosition is also passed as the control tag of the range rule.
    ''' </summary>
    Private Const StartingLabelPosition As String = "Starting Label Position"
    Private Const AddressLabelPrinter As String = "Address Label Printer"
    Private Const LabelType As String = "Label Type"

#End Region

 
#Region "   Porperties    "
    Public Property WaitingListActivationListItems() As WaitingListActivationListItems
        Set(ByVal Value As WaitingListActivationListItems)
            mWaitingListActivationListItems = Value
        End Set
        Get
            Return mWaitingListActivationListItems
        End Get
    End Property

#End Region

#Region "   Private methods "

    ''' <summary>
    ''' Every check adds a rule instead of stopping at the first fault, and the Finally block throws
    ''' all of them at once; an Exit Sub still passes through Finally, so the printer rule is thrown
    ''' too.
    ''' </summary>
    Private Sub Verify()
        Dim labelsPerSheet As Integer
        Dim rm As New ResourceManager
        Dim labelTypeValue As String = String.Empty

        Try
            mBrokenRules.Clear()
            ClearHalo()
            ' Label settings are checked only when labels are printed first; a missing printer
            ' ends the checks, so label type and position are not reported as well.
            If Me.CtlAddressLabels.GenerateLabelsFirst Then
                If Me.CtlAddressLabels.SelectedPrinter = String.Empty Then
                    mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Broken, rm.GetString(10032).Replace("{Control Label}", AddressLabelPrinter), "", CStr(Me.CtlAddressLabels.cboLabelPrinters.Tag))
                    Exit Sub
                End If
                ' Stays empty when labels are not generated, which leaves labelsPerSheet at 0.
                labelTypeValue = Me.CtlAddressLabels.LabelType
                If Me.CtlAddressLabels.LabelType = String.Empty Then
                    mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Broken, rm.GetString(10032).Replace("{Control Label}", LabelType), "", CStr(Me.CtlAddressLabels.cboLabelType.Tag))
                End If
            End If

            If labelTypeValue <> String.Empty Then
                Dim AddrLabelSettings As New WIC.Common.AddressLabelSettings

                ' StartsWith accepts type names with extra text after them; an unknown name leaves
                ' labelsPerSheet at 0.
                If labelTypeValue.StartsWith("Avery4013") Then
                    labelsPerSheet = AddrLabelSettings.GetMaxLablesPerSheet(lteLabelTypeEnumType.Avery4013)
                ElseIf labelTypeValue.StartsWith("Avery5160") Then
                    labelsPerSheet = AddrLabelSettings.GetMaxLablesPerSheet(lteLabelTypeEnumType.Avery5160)
                ElseIf labelTypeValue.StartsWith("Avery5163") Then
                    labelsPerSheet = AddrLabelSettings.GetMaxLablesPerSheet(lteLabelTypeEnumType.Avery5163)
                End If
                AddrLabelSettings = Nothing
            End If
            'checking for starting label position
            If CtlAddressLabels.txtStartingLabelPosition.Text.Trim = String.Empty And CtlAddressLabels.txtStartingLabelPosition.Enabled Then
                mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Broken, rm.GetString(10032).Replace("{Control Label}", StartingLabelPosition), "", CStr(CtlAddressLabels.txtStartingLabelPosition.Tag))
            End If
            If CtlAddressLabels.txtStartingLabelPosition.Enabled Then
                ' With a sheet maximum of 10, positions 1 to 10 pass and 0 or 11 fail; when
                ' labelsPerSheet is 0, every enabled position fails, and "xx" in the message shows
                ' that maximum.
                If Me.CtlAddressLabels.StartingLabelPosition > labelsPerSheet Or Me.CtlAddressLabels.StartingLabelPosition < 1 Then
                    mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Broken, rm.GetString(10165).Replace("xx", labelsPerSheet.ToString), "", StartingLabelPosition)
                End If
            End If
        Catch ex As Exception
            ' Unexpected errors are turned into a rule, so callers still get a single verification
            ' exception.
            mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Broken, ex.Message, "", "")
        Finally
            rm = Nothing
            If mBrokenRules.Count > 0 Then
                Throw New DRALENIA.BPDS.FormVerificationException(mBrokenRules)
            End If
        End Try
    End Sub


    Public Sub GenerateReport()

        'local vars
        Dim rm As New ResourceManager
        Dim RE As New Reporting.ReportEngine
        Dim PrintDoc As New Reporting.PrintSettings
        Dim i As Integer

        Try
            'Address Label
            If Me.CtlAddressLabels.GenerateLabelsFirst Then
                ' print address Label
                Dim printCount As Integer
                ' Stays Nothing when the starting position is 0 or less, and that Nothing goes to
                ' the label report.
                Dim addLabels As WaitingListActivationListItems = Nothing
                ' Positions before the starting one are already used on the sheet. With a start of
                ' 4, three blank labels go ahead of the applicants' labels, which begin at position 4.
                If CtlAddressLabels.StartingLabelPosition > 0 Then
                    ' The copy keeps the blank entries out of the form's own list.
                    addLabels = New WaitingListActivationListItems
                    addLabels.AddRange(Me.mWaitingListActivationListItems)
                    'print a blank label here
                    Do While printCount < CtlAddressLabels.StartingLabelPosition - 1
                        ' Each blank is put at the front; since they are all alike, a start of 4
                        ' gives three blanks ahead of the real labels.
                        Dim address As New WaitingListActivationListItem
                        addLabels.Insert(0, address)
                        DirectCast(address, WaitingListBase).StateWicId = ""
                        address.HouseholdAddress = ""
                        address.HouseholdCity = ""
                        address.HouseholdState = ""
                        address.HouseholdZip = ""
                        address.LastName = ""
                        address.MiddleInitial = ""
                        address.FirstName = ""

                        printCount = printCount + 1
                    Loop
                End If
                ' Suggests the printer picked in the label control; cancelling this dialog skips
                ' the labels but notice printing still goes on.
                PrintDoc.PrinterName = Me.CtlAddressLabels.cboLabelPrinters.Text
                If PrintDoc.ShowPrintDialog = DialogResult.OK Then
                    ' An exact match is needed here, while Verify used StartsWith, so a longer
                    ' type name passes Verify but prints no labels.
                    If Me.CtlAddressLabels.LabelType = "Avery5160" Then
                        RE.CreateReport(New WaitingListNoticeDocumentAddressLabelsReportDefinition(addLabels, lteLabelTypeEnumType.Avery5160), PrintDoc)
                    ElseIf Me.CtlAddressLabels.LabelType = "Avery5163" Then
                        RE.CreateReport(New WaitingListNoticeDocumentAddressLabelsReportDefinition(addLabels, lteLabelTypeEnumType.Avery5163), PrintDoc)
                    ElseIf Me.CtlAddressLabels.LabelType = "Avery4013" Then
                        RE.CreateReport(New WaitingListNoticeDocumentAddressLabelsReportDefinition(addLabels, lteLabelTypeEnumType.Avery4013), PrintDoc)
                    End If
                End If
                addLabels = Nothing
            End If

            ' Shown even when no labels were printed, giving the user time to change paper before
            ' the notices.
            If Me.CtlAddressLabels.PauseAfterPrintingLabels Then
                MsgBox(rm.GetString(10164), MsgBoxStyle.OkOnly, Me.Text)
            End If

            If Me.radLetter.Checked Then
                PrintDoc.PaperOrientation = WIC.Reporting.PaperOrientation.Portrait
            Else
                PrintDoc.PaperOrientation = WIC.Reporting.PaperOrientation.Portrait
            End If

            ' The same PrintSettings object is reused, so the printer name set for labels is the
            ' one offered here.
            If PrintDoc.ShowPrintDialog = DialogResult.OK Then
                If Me.radLetter.Checked Then

                    Dim lteItemsEng, lteItemsSpan As WaitingListActivationListItems

                    lteItemsEng = New WaitingListActivationListItems
                    lteItemsSpan = New WaitingListActivationListItems

                    ' Items with code "A" go to the first list, printed with True; every other
                    ' code, including empty, goes to the second, printed with False.
                    For i = 0 To WaitingListActivationListItems.Count - 1
                        If WaitingListActivationListItems.Item(i).LanguagePreferenceCode = "A" Then
                            lteItemsEng.Add(WaitingListActivationListItems.Item(i))
                        Else
                            lteItemsSpan.Add(WaitingListActivationListItems.Item(i))
                        End If
                    Next

                    ' Skipping an empty group avoids starting a report with no pages.
                    If lteItemsEng.Count > 0 Then
                        RE.CreateReport(New WaitingListActivationNoticeLetterReportDefinition(lteItemsEng, True), PrintDoc)
                    End If
                    If lteItemsSpan.Count > 0 Then
                        RE.CreateReport(New WaitingListActivationNoticeLetterReportDefinition(lteItemsSpan, False), PrintDoc)
                    End If

                    lteItemsEng = Nothing
                    lteItemsSpan = Nothing

                Else
                    ' Postcards take the whole list with no language split.
                    RE.CreateReport(New WaitingListActivationNoticePostCardReportDefinition(WaitingListActivationListItems), PrintDoc)
                End If
                
            End If
        Catch ex As Exception
            Throw ex
        Finally
            rm = Nothing
            PrintDoc = Nothing
            RE = Nothing
        End Try

    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' Closes the form without setting DialogResult to OK.
        Me.Dispose()
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            Verify()
            ' Reached only when Verify throws nothing; for a modal dialog this also closes the
            ' form.
            Me.DialogResult = DialogResult.OK
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default

        End Try

    End Sub

    Private Sub frmPrintWaitingListActivationNotices_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The help file path is built from the application base directory.
        HelpProvider1.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory & "..\help\Clinic.chm"
        Try
            ' If the list was never assigned, this throws, and the error is shown through
            ' HandleException.
            Me.lblCountOfQueuedActivationNoticesVAL.Text = Me.mWaitingListActivationListItems.Count.ToString
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' Removes validation highlights left on the label control when its option changes.
    ''' </summary>
    Private Sub CtlAddressLabels_WaitingList_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CtlAddressLabels.WaitingList_CheckedChanged
        ClearHalo()
    End Sub
#End Region

End Class
