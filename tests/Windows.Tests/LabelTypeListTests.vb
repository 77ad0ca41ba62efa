''' <summary>Issue 75: the Label Type list of the address label options (061 ctlAddressLabels) that the outreach listing and
''' the appointment notices show offers the three stocks their dialogs print (it offered every name of the label type
''' enum, and "Type5160" gave "Invalid Label Type").</summary>
Public Class LabelTypeListTests

    <Fact>
    Public Sub TheLabelTypeListOffersTheThreeStocksOnly()
        Using form As New DRALENIA.BPDS.Windows.Forms.Form(), labels As New WIC.Windows.Common.ctlAddressLabels()
            form.Controls.Add(labels)
            form.Show()

            Assert.Equal({"Avery4013", "Avery5160", "Avery5163"}, labels.cboLabelType.Items.Cast(Of Object)().Select(Function(item) labels.cboLabelType.GetItemText(item)))
        End Using
    End Sub

End Class
