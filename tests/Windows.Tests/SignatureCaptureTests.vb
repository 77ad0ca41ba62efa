''' <summary>
''' F6 (009 frmCaptureSignature, Add/Replace Set after an issuance signed the same day): each Capture makes a new
''' pad controller; after a capture with a stroke, the next capture's pad holds no ink and its OK touched with no stroke
''' gives no signature data (Save then answers "Signature is required to proceed.").
''' </summary>
Public Class SignatureCaptureTests

    ''' <summary>Opens the pad as Capture does and shows its signature screen; the mouse on the 4x3 pad's 240x128 LCD.</summary>
    Private Shared Function OpenPad(pressed As Threading.ManualResetEventSlim, ByRef mouse As Action(Of String, Integer, Integer)) As WIC.Windows.Common.SignatureDeviceController
        Dim pad As New WIC.Windows.Common.SignatureDeviceController()
        AddHandler pad.ButtonPressed, Sub(b) pressed.Set()
        pad.ShowLCDWindow = True
        pad.OpenDevice()
        pad.ShowScreen(New WIC.Windows.Common.Screen() With {.ScreenType = WIC.Windows.Common.Screen.ScreenTypeEnum.Graphic})
        Dim face As System.Windows.Forms.Form = pad.Device.FindForm()
        mouse = Sub(name As String, x As Integer, y As Integer)
                    Dim at As Drawing.Point = pad.Device.PointToClient(face.PointToScreen(New Drawing.Point(x * face.ClientSize.Width \ 240, y * face.ClientSize.Height \ 128)))
                    GetType(System.Windows.Forms.Control).GetMethod(name, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(pad.Device, {New System.Windows.Forms.MouseEventArgs(System.Windows.Forms.MouseButtons.Left, 1, at.X, at.Y, 0)})
                End Sub
        Return pad
    End Function

    <Fact>
    Public Sub ASecondCaptureStartsEmptyAndItsOkWithNoStrokeGivesNoSignature()
        Dim pressed As New Threading.ManualResetEventSlim(), mouse As Action(Of String, Integer, Integer) = Nothing
        Dim first = OpenPad(pressed, mouse)
        mouse("OnMouseDown", 40, 30)
        mouse("OnMouseMove", 120, 80)
        mouse("OnMouseUp", 120, 80)
        mouse("OnMouseDown", 36, 113)
        Assert.True(pressed.Wait(5000))
        Assert.NotEqual("", first.SignatureData)
        first.CloseDevice()

        pressed.Reset()
        Dim second = OpenPad(pressed, mouse)
        Assert.Equal(0, second.Device.NumberOfTabletPoints())
        mouse("OnMouseDown", 36, 113)
        Assert.True(pressed.Wait(5000))
        Assert.Equal("", second.SignatureData)
        second.CloseDevice()
    End Sub

End Class
