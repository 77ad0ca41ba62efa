''' <summary>
''' Report dialog asking for either one day or one month of a year, and where the report goes.
''' cboMonth's SelectedValue is the month number (1 to 12) and its text the month's name.
''' </summary>
Public Class frmReportDialogDayorMonthYear

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        Dim months As New List(Of KeyValuePair(Of Integer, String))
        For month As Integer = 1 To 12
            months.Add(New KeyValuePair(Of Integer, String)(month, Globalization.DateTimeFormatInfo.CurrentInfo.GetMonthName(month)))
        Next
        cboMonth.DisplayMember = "Value"
        cboMonth.ValueMember = "Key"
        cboMonth.DataSource = months
        cboMonth.SelectedValue = Date.Today.Month
        nudYear.Value = Date.Today.Year
        dtpDay.Value = Date.Today
        rbDate.Checked = True
        EnableChoices()
    End Sub

    ''' <summary>
    ''' Only the entries of the chosen kind of period can be changed.
    ''' </summary>
    Private Sub EnableChoices()
        dtpDay.Enabled = rbDate.Checked
        cboMonth.Enabled = rbMonth.Checked
        nudYear.Enabled = rbMonth.Checked
    End Sub

    Private Sub rbDate_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbDate.CheckedChanged, rbMonth.CheckedChanged
        EnableChoices()
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
    End Sub

End Class
