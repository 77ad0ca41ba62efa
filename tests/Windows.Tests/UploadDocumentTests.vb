Imports System.Windows.Forms

''' <summary>Upload Document (064 frmUploadDocument), OK with a path to no file: the message, and the dialog stays
''' open with the path typed (Mono closed it as OK's own DialogResult was set, before btnOK_Click's reset to None).</summary>
Public Class UploadDocumentTests

    <Fact>
    Public Sub OkOnAMissingFileSaysSoAndKeepsThePathTyped()
        Dim told As Integer, kept As String = Nothing
        ' The dialog runs on a thread of its own, as in its program: a quit that another test's loop left on the runner's
        ' thread ended it unseen there.
        Dim program As New Threading.Thread(
            Sub()
                Dim seen As Form = Nothing, waited As New Diagnostics.Stopwatch()
                Dim earlier = Application.OpenForms.Cast(Of Form)().ToList()
                Using upload As New WIC.Windows.Vendor.frmUploadDocument(Nothing, "Upload Document", "help", "25000", "", 100000), user As New Timer With {.Interval = 300}
                    Dim path As Control = upload.Controls.Find("txtPath", True)(0)
                    ' The user starts once the dialog is up (a tick before could close it unseen and leave the box up for ever).
                    AddHandler upload.Shown, Sub()
                                                 path.Text = "/tmp/no-such-lease.pdf"
                                                 upload.BeginInvoke(New Action(AddressOf CType(upload.Controls.Find("btnOK", True)(0), Button).PerformClick))
                                                 waited.Start()
                                                 user.Start()
                                             End Sub
                    ' Any other form up that was not open before (another test's may be) is the box, whatever Mono names it: told once,
                    ' closed by its first button. The dialog is closed once the box is gone, or after 60 s (the first tick can come
                    ' late, once the box is up).
                    AddHandler user.Tick, Sub()
                                              Dim box = Application.OpenForms.Cast(Of Form)().Concat({Form.ActiveForm}).FirstOrDefault(Function(f) f IsNot Nothing AndAlso f IsNot upload AndAlso f.Visible AndAlso Not earlier.Contains(f))
                                              Dim late As Boolean = waited.ElapsedMilliseconds > 60000
                                              If box IsNot Nothing Then
                                                  If box IsNot seen Then told += 1
                                                  seen = box
                                                  box.Controls.OfType(Of Button)().First().PerformClick()
                                              End If
                                              If late OrElse (box Is Nothing AndAlso (told > 0 OrElse Not upload.Visible)) Then
                                                  If upload.Visible AndAlso Not late Then kept = path.Text
                                                  user.Stop()
                                                  upload.Close()
                                              End If
                                          End Sub
                    upload.ShowDialog()
                End Using
            End Sub)
        program.SetApartmentState(Threading.ApartmentState.STA)
        program.IsBackground = True
        program.Start()
        Assert.True(program.Join(90000))
        Assert.Equal(1, told)
        Assert.Equal("/tmp/no-such-lease.pdf", kept)
    End Sub

End Class
