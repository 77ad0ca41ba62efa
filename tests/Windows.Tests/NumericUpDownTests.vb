Imports System.Reflection
Imports System.Windows.Forms

''' <summary>A number typed into a window's up-down box (C3 configuration group's certifications of history) is taken.</summary>
Public Class NumericUpDownTests

    <Fact>
    Public Sub ANumberTypedIntoTheBoxIsItsValueOnLeavingIt()
        Using form As New DRALENIA.BPDS.Windows.Forms.Form(), box As New NumericUpDown()
            form.Controls.Add(box)
            form.Show()

            box.Controls.OfType(Of TextBox)().Single().Text = "4"
            GetType(Control).GetMethod("OnValidating", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(box, {New System.ComponentModel.CancelEventArgs()})

            Assert.Equal(4D, box.Value)
        End Using
    End Sub

End Class
