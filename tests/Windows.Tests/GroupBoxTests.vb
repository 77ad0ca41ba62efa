' One test paints the background of WIC.Windows.Common.GroupBox into a bitmap. The box should take
' its parent form's BackColor, and the Graphics should still accept drawing afterwards. A nested
' subclass exposes the protected OnPaintBackground so the test can call it.
Imports System.Drawing
Imports System.Windows.Forms

''' <summary>061's GroupBox shows its parent's background (uxtheme's DrawThemeParentBackground; under Mono the stand-in of stubs/Win32).</summary>
Public Class GroupBoxTests

    Private Class PaintedBox
        Inherits WIC.Windows.Common.GroupBox

        Public Sub PaintBackgroundInto(graphics As Graphics)
            ' The paint area is the box's client rectangle, which covers the bitmap because the
            ' box is sized to the image.
            OnPaintBackground(New PaintEventArgs(graphics, ClientRectangle))
        End Sub
    End Class

    <Fact>
    Public Sub TheBoxPaintsItsParentsBackColourAndLeavesTheGraphicsFreeToDrawOn()
        Using form As New Form(), box As New PaintedBox(), image As New Bitmap(40, 30)
            form.BackColor = Color.LightBlue
            box.FlatStyle = FlatStyle.System
            box.Size = image.Size
            form.Controls.Add(box)

            Using graphics As Graphics = Graphics.FromImage(image)
                box.PaintBackgroundInto(graphics)
                ' A red pixel drawn after the background paint shows that the Graphics still draws
                ' once the box has finished with it.
                graphics.FillRectangle(Brushes.Red, 0, 0, 1, 1)
            End Using

            ' (20, 15) is the centre of the 40 by 30 image, so it checks the parent's colour away
            ' from any border.
            Assert.Equal(Color.LightBlue.ToArgb(), image.GetPixel(20, 15).ToArgb())
            Assert.Equal(Color.Red.ToArgb(), image.GetPixel(0, 0).ToArgb())
        End Using
    End Sub

End Class
