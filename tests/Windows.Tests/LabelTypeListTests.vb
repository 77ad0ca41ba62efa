''' <summary>The Label Type list of the address label options (061 ctlAddressLabels) that the outreach listing and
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

    ''' <summary>The benefits' address label dialog (009 frmGenerateAddressLabelForChecks, opened by
    ''' CheckProcess.GenerateAddressLabels) opens with its label printer and stock to choose.</summary>
    <Fact>
    Public Sub TheBenefitsAddressLabelDialogOpensWithThePrinterAndStockToChoose()
        Using dialog As New WIC.Windows.Common.frmGenerateAddressLabelForChecks()
            dialog.Show()

            Assert.True(dialog.CtlAddressLabels.cboLabelPrinters.Enabled AndAlso dialog.CtlAddressLabels.cboLabelType.Enabled)
        End Using
    End Sub

End Class
