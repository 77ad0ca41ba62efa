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

    ''' <summary>A report dialog's year box (061 WindowsFormUtilities.ValidateNumericUpDownYear): a digit typed over the whole selected year is taken.</summary>
    <Fact>
    Public Sub ADigitTypedOverTheSelectedYearIsTaken()
        Using form As New DRALENIA.BPDS.Windows.Forms.Form(), box As New NumericUpDown() With {.Minimum = 1900, .Maximum = 3000, .Value = 2024}
            form.Controls.Add(box)
            form.Show()
            box.Controls.OfType(Of TextBox)().Single().SelectAll()
            Dim key As New KeyPressEventArgs("2"c)

            WIC.Windows.Common.WindowsFormUtilities.ValidateNumericUpDownYear(box, key)

            Assert.False(key.Handled)
        End Using
    End Sub

    ''' <summary>The one month/year report dialog with Excel output (062 frmReportDialogOneMonthYearWithExcel): a digit typed over the whole selected year is taken.</summary>
    <Fact>
    Public Sub TheExcelReportDialogTakesADigitTypedOverTheSelectedYear()
        Using dialog As New WIC.Windows.Participant.frmReportDialogOneMonthYearWithExcel()
            Dim box As NumericUpDown = CType(dialog.Controls.Find("nudYear", True).Single(), NumericUpDown)
            box.Controls.OfType(Of TextBox)().Single().SelectAll()
            Dim key As New KeyPressEventArgs("2"c)

            GetType(Control).GetMethod("OnKeyPress", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(box, {key})

            Assert.False(key.Handled)
        End Using
    End Sub

End Class
