Imports System.Windows.Forms

''' <summary>F4: a modal dialog of the base form (017) closed by its Cancel button is not validated, as on Windows (Mono's
''' close validated its children after the dialog's closing: the height/weight dialog's date check ran on its released rules).</summary>
Public Class ModalCloseTests

    <Fact>
    Public Sub ADialogClosedByItsCancelButtonIsNotValidated()
        Dim validated As Integer = 0, result As DialogResult
        ' On a thread of its own, as AnExitCalledFromTheClosingOfAWindowRaisesItsClosingOnce: a quit that another test's loop
        ' left on the runner's thread ends no dialog here.
        Dim program As New Threading.Thread(
            Sub()
                Using dialog As New DRALENIA.BPDS.Windows.Forms.Form(), box As New TextBox(), cancel As New Button(), clock As New Timer()
                    cancel.CausesValidation = False
                    cancel.DialogResult = DialogResult.Cancel
                    cancel.Top = 40
                    dialog.Controls.Add(box)
                    dialog.Controls.Add(cancel)
                    AddHandler box.Validating, Sub() validated += 1
                    AddHandler cancel.Click, Sub() dialog.Close()
                    AddHandler dialog.Shown, Sub()
                                                 box.Focus()
                                                 clock.Start()
                                             End Sub
                    clock.Interval = 100
                    AddHandler clock.Tick, Sub()
                                               clock.Stop()
                                               cancel.PerformClick()
                                           End Sub
                    result = dialog.ShowDialog()
                End Using
            End Sub)
        program.SetApartmentState(Threading.ApartmentState.STA)
        program.IsBackground = True
        program.Start()
        Assert.True(program.Join(30000))
        Assert.Equal(DialogResult.Cancel, result)
        Assert.Equal(0, validated)
    End Sub

    ''' <summary>A folder closed validates its active control alone, as on Windows (Mono's close validated every
    ''' child: the Health Information page never loaded gave 'Object reference not set' before the save prompt).</summary>
    <Fact>
    Public Sub AFormClosedValidatesOnlyItsActiveControl()
        Dim validated As String = ""
        ' On a thread of its own, the folder its loop's main form (a loop of no form ends on a quit Mono sends to the thread
        ' that first drew a window, which may be another).
        Dim program As New Threading.Thread(
            Sub()
                Using folder As New DRALENIA.BPDS.Windows.Forms.Form(), active As New TextBox(), page As New Panel(), unloaded As New TextBox(), clock As New Timer()
                    page.Top = 40
                    page.Visible = False
                    page.Controls.Add(unloaded)
                    folder.Controls.Add(active)
                    folder.Controls.Add(page)
                    AddHandler active.Validating, Sub() validated &= "active "
                    AddHandler unloaded.Validating, Sub() validated &= "unloaded "
                    AddHandler folder.Shown, Sub()
                                                 active.Focus()
                                                 clock.Start()
                                             End Sub
                    clock.Interval = 100
                    AddHandler clock.Tick, Sub()
                                               clock.Stop()
                                               folder.Close()
                                           End Sub
                    Application.Run(folder)
                End Using
            End Sub)
        program.SetApartmentState(Threading.ApartmentState.STA)
        program.IsBackground = True
        program.Start()
        Assert.True(program.Join(30000))
        Assert.Equal("active ", validated)
    End Sub

    ''' <summary>A main window whose Closing calls Application.Exit (ParticipantList's CloseClinicApplication) closes:
    ''' Mono's Application.Exit raised that Closing again and again until the stack overflowed. On a thread of its own, so
    ''' the exit's quit message ends no other test's loop.</summary>
    <Fact>
    Public Sub AnExitCalledFromTheClosingOfAWindowRaisesItsClosingOnce()
        Dim closings As Integer = 0
        Dim program As New Threading.Thread(
            Sub()
                Using list As New DRALENIA.BPDS.Windows.Forms.Form(), clock As New Timer()
                    AddHandler list.Closing, Sub()
                                                 closings += 1
                                                 If closings < 3 Then Application.Exit()
                                             End Sub
                    AddHandler list.Shown, Sub() clock.Start()
                    clock.Interval = 100
                    AddHandler clock.Tick, Sub()
                                               clock.Stop()
                                               list.Close()
                                           End Sub
                    Application.Run(list)
                End Using
            End Sub)
        program.SetApartmentState(Threading.ApartmentState.STA)
        program.Start()
        Assert.True(program.Join(30000))
        Assert.Equal(1, closings)
    End Sub

    ''' <summary>062 frmPotentialDuplicateApplicant's Complete Prescreening closes the dialog with OK and leaves it to its caller
    ''' (030 frmPrescreenApplicant reads its SelectedIndex, then disposes it).</summary>
    <Fact>
    Public Sub CompletePrescreeningClosesThePotentialDuplicateDialogWithOk()
        Dim result As DialogResult, disposed As Boolean = True
        Dim program As New Threading.Thread(
            Sub()
                Using dialog As New WIC.Windows.Participant.frmPotentialDuplicateApplicant(), clock As New Timer()
                    dialog.ParticipantListItems = New WIC.Participant.ParticipantListItems
                    AddHandler dialog.Shown, Sub() clock.Start()
                    clock.Interval = 100
                    AddHandler clock.Tick, Sub()
                                               clock.Stop()
                                               CType(dialog.Controls.Find("btnCompletePrescreening", True).Single(), Button).PerformClick()
                                           End Sub
                    result = dialog.ShowDialog()
                    disposed = dialog.IsDisposed
                End Using
            End Sub)
        program.SetApartmentState(Threading.ApartmentState.STA)
        program.IsBackground = True
        program.Start()
        Assert.True(program.Join(30000))
        Assert.Equal(DialogResult.OK, result)
        Assert.False(disposed)
    End Sub

End Class
