Imports System.Windows.Forms

''' <summary>P9 Local Agency Outreach (016 frmAgencyList, frmAgencyDetails): an agency's nine-digit ZIP, which the list shows as
''' "99002 - 1234" (one that starts with zero as "01234 - 5678"), comes back whole in Edit's ZIP box (it came back as "99002- 123" and was saved so).</summary>
Public Class OutreachAgencyZipTests

    <Fact>
    Public Sub AnAgencyEditedKeepsItsNineDigitZip()
        Using details As New WIC.AgencyOutreach.frmAgencyDetails()
            Dim agency As New WIC.Utilities.OutreachAgency()
            agency.OrganizationName = "FOOD BANK" : agency.ZipCode = "99002 - 1234" : agency.Telephone = "(555) 012 - 3456"
            details.OutreachAgency = agency
            details.StateCode = "ZZ"

            GetType(WIC.AgencyOutreach.frmAgencyDetails).GetMethod("LoadInEditMode", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(details, Nothing)

            Dim zip = CType(details.Controls.Find("umeZip", True).Single(), Infragistics.Win.UltraWinMaskedEdit.UltraMaskedEdit)
            Assert.Equal("990021234", zip.GetText(Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw))
        End Using
    End Sub

    <Fact>
    Public Sub AnAgencyWhoseZipStartsWithZeroIsListedAndEditedWhole()
        ' As the list formats a nine-digit ZIP before showing it.
        Dim zipFormat = CStr(GetType(WIC.AgencyOutreach.frmAgencyList).GetField("ZipFormat", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Static).GetValue(Nothing))
        Dim shown As String = CDbl("012345678").ToString(zipFormat)
        Assert.Equal("01234 - 5678", shown)

        Using details As New WIC.AgencyOutreach.frmAgencyDetails()
            Dim agency As New WIC.Utilities.OutreachAgency()
            agency.OrganizationName = "FOOD BANK" : agency.ZipCode = shown : agency.Telephone = "(555) 012 - 3456"
            details.OutreachAgency = agency
            details.StateCode = "ZZ"

            GetType(WIC.AgencyOutreach.frmAgencyDetails).GetMethod("LoadInEditMode", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(details, Nothing)

            Dim zip = CType(details.Controls.Find("umeZip", True).Single(), Infragistics.Win.UltraWinMaskedEdit.UltraMaskedEdit)
            Assert.Equal("012345678", zip.GetText(Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw))
        End Using
    End Sub

End Class
