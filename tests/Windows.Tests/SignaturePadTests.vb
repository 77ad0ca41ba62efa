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

    ''' <summary>
    ''' F5/F7/N2/V13: a stroke dragged across the pad's ink area, then OK touched: the pad gives the signature data and its
    ''' image, and the data given back (as a saved signature is read) is drawn again.
    ''' </summary>
    <Fact>
    Public Sub AStrokeDrawnOnThePadIsTheSignatureAndItsDataIsDrawnAgain()
        Dim pad As New WIC.Windows.Common.SignatureDeviceController()
        Dim pressed As New Threading.ManualResetEventSlim()
        AddHandler pad.ButtonPressed, Sub(b) pressed.Set()
        pad.ShowLCDWindow = True
        pad.OpenDevice()
        pad.ShowScreen(New WIC.Windows.Common.Screen() With {.ScreenType = WIC.Windows.Common.Screen.ScreenTypeEnum.Graphic})
        ' On the 4x3 pad's 240x128 LCD the ink area is 6,8 228x88 and OK's hot spot 6,103 60x20.
        Dim face As System.Windows.Forms.Form = pad.Device.FindForm()
        Dim mouse = Sub(name As String, x As Integer, y As Integer)
                        Dim at As Drawing.Point = pad.Device.PointToClient(face.PointToScreen(New Drawing.Point(x * face.ClientSize.Width \ 240, y * face.ClientSize.Height \ 128)))
                        GetType(System.Windows.Forms.Control).GetMethod(name, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(pad.Device, {New System.Windows.Forms.MouseEventArgs(System.Windows.Forms.MouseButtons.Left, 1, at.X, at.Y, 0)})
                    End Sub
        mouse("OnMouseDown", 40, 30)
        mouse("OnMouseMove", 120, 80)
        mouse("OnMouseMove", 200, 30)
        mouse("OnMouseUp", 200, 30)
        mouse("OnMouseDown", 36, 113)

        Assert.True(pressed.Wait(5000))
        Assert.NotEqual("", pad.SignatureData)
        Assert.NotNull(pad.SignatureImage)
        Dim again As Drawing.Bitmap = CType(New WIC.Windows.Common.SignatureDeviceController().GetSignatureImage(pad.SignatureData, 208, 48), Drawing.Bitmap)
        Assert.Equal(New Drawing.Size(208, 48), again.Size)
        Assert.True(System.Linq.Enumerable.Range(0, 208).Any(Function(x) again.GetPixel(x, 24).GetBrightness() < 0.5F))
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
