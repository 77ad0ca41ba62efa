''' <summary>N2 (028 frmCaptureSignature, a breast pump issued): the pad is connected and holds no ink; its OK touched on the signature screen.</summary>
Public Class SignaturePadTests

    <Fact>
    Public Sub OkTouchedWithNoInkGivesTheOkButtonAndAnEmptySignature()
        Dim pad As New WIC.Windows.Common.SignatureDeviceController()
        Dim pressed As New Threading.ManualResetEventSlim(), button As Integer = -1
        AddHandler pad.ButtonPressed, Sub(b)
                                          button = b
                                          pressed.Set()
                                      End Sub
        pad.ShowLCDWindow = True
        pad.OpenDevice()
        pad.ShowScreen(New WIC.Windows.Common.Screen() With {.ScreenType = WIC.Windows.Common.Screen.ScreenTypeEnum.Graphic})
        ' The OK hot spot of the 4x3 pad (model 1) lies at 6,103 60x20 on its 240x128 LCD.
        Dim face As System.Windows.Forms.Form = pad.Device.FindForm()
        Dim at As Drawing.Point = pad.Device.PointToClient(face.PointToScreen(New Drawing.Point(36 * face.ClientSize.Width \ 240, 113 * face.ClientSize.Height \ 128)))
        GetType(System.Windows.Forms.Control).GetMethod("OnMouseDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(pad.Device, {New System.Windows.Forms.MouseEventArgs(System.Windows.Forms.MouseButtons.Left, 1, at.X, at.Y, 0)})

        Assert.True(pressed.Wait(5000))
        Assert.Equal(CInt(WIC.Windows.Common.Screen.ButtonTypeEnum.ButtonOk), button)
        Assert.Equal("", pad.SignatureData)
        Assert.Null(pad.SignatureImage)
        pad.CloseDevice()
    End Sub

    ''' <summary>F2/F5 (009 frmCaptureSignature): the pad's window goes when the pad is closed from its timer thread (the OK handler), not only from the window's.</summary>
    <Fact>
    Public Sub ThePadsWindowGoesWhenThePadIsClosedFromItsTimerThread()
        Dim pad As New WIC.Windows.Common.SignatureDeviceController()
        pad.ShowLCDWindow = True
        pad.OpenDevice()
        Dim face As System.Windows.Forms.Form = pad.Device.FindForm()
        Dim closing = Threading.Tasks.Task.Run(Sub() pad.CloseDevice())
        While Not closing.IsCompleted
            System.Windows.Forms.Application.DoEvents()
        End While
        Assert.False(face.Visible)
    End Sub

End Class
