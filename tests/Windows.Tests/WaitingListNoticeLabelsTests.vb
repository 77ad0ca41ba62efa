''' <summary>P6 Print All Queued Notices (062 frmPrintWaitingListActivationNotices): labels from a starting position past 1 put
''' blank labels ahead of the applicants; position 2 cleared the first applicant's name and address instead, on her label
''' and on her activation notice.</summary>
Public Class WaitingListNoticeLabelsTests

    <Fact>
    Public Sub LabelsFromPositionTwoLeaveTheFirstApplicantsNotice()
        Dim items As New WIC.Participant.WaitingListActivationListItems
        For Each name In {"NINA", "TESS"}
            Dim item As New WIC.Participant.WaitingListActivationListItem With {.FirstName = name, .HouseholdAddress = "3 Aspen Way"}
            items.Add(item)
        Next
        Using form As New WIC.Windows.Participant.frmPrintWaitingListActivationNotices With {.WaitingListActivationListItems = items},
              user As New System.Windows.Forms.Timer With {.Interval = 300}
            With CType(form.Controls.Find("CtlAddressLabels", True)(0), WIC.Windows.Common.ctlAddressLabels)
                .chkGenerateLabelsFirst.Checked = True
                .cboLabelPrinters.BindingContext = New System.Windows.Forms.BindingContext : .cboLabelPrinters.DataSource = {"WIC_Printer"} : .cboLabelPrinters.SelectedIndex = 0
                .cboLabelType.BindingContext = New System.Windows.Forms.BindingContext : .cboLabelType.DataSource = {"Avery5163"} : .cboLabelType.SelectedIndex = 0
                .txtStartingLabelPosition.Text = "2"
            End With
            ' The user cancels both print dialogs (labels, then notices).
            AddHandler user.Tick, Sub()
                                      For Each dialog In System.Windows.Forms.Application.OpenForms.Cast(Of System.Windows.Forms.Form)().ToList()
                                          Dim cancel = Controls(dialog).OfType(Of System.Windows.Forms.Button)().FirstOrDefault(Function(b) b.Text = "Cancel")
                                          If cancel IsNot Nothing Then cancel.PerformClick()
                                      Next
                                  End Sub
            user.Start()
            Try
                form.GenerateReport()
            Catch ex As NullReferenceException
                ' Mono's print dialog finds no printer where the printing stand-in (start.sh's bin/printer) is not loaded.
            End Try
        End Using

        Assert.Equal({"NINA 3 Aspen Way", "TESS 3 Aspen Way"}, items.Cast(Of WIC.Participant.WaitingListActivationListItem)().Select(Function(i) i.FirstName & " " & i.HouseholdAddress))
    End Sub

    Private Shared Function Controls(parent As System.Windows.Forms.Control) As IEnumerable(Of System.Windows.Forms.Control)
        Return parent.Controls.Cast(Of System.Windows.Forms.Control)().SelectMany(Function(c) {c}.Concat(Controls(c)))
    End Function

End Class
