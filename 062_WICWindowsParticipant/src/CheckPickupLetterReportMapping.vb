' Maps the clinic site's contact fields and the household's mailing fields for the check pickup
' letter onto CheckPickupLetter_ttx. The pairs are collected in a list, so no fixed array bound
' has to be kept in step.
Imports WIC.Reporting

Public Class CheckPickupLetterReportMapping
    Inherits TTXTableMapping

    Public Sub New()
        MyBase.New("CheckPickupLetter_ttx", "CheckPickupListItem")

        'Define the Columns
        Dim fields As New List(Of TTXFieldMapping)
        ' List order becomes mapping order, so entries appended later land after MailZip.
        fields.Add(New TTXFieldMapping("ServiceSiteName", "ServiceSiteName"))
        fields.Add(New TTXFieldMapping("ServiceSiteAddress", "ServiceSiteAddress"))
        fields.Add(New TTXFieldMapping("ServiceSiteCity", "ServiceSiteCity"))
        fields.Add(New TTXFieldMapping("ServiceSiteState", "ServiceSiteState"))
        fields.Add(New TTXFieldMapping("ServiceSiteZip", "ServiceSiteZip"))
        fields.Add(New TTXFieldMapping("ServiceSiteTelephone", "ServiceSiteTelephone"))
        fields.Add(New TTXFieldMapping("StateWicId", "StateWicId"))
        fields.Add(New TTXFieldMapping("HouseholdId", "HouseholdId"))
        fields.Add(New TTXFieldMapping("LastName", "LastName"))
        fields.Add(New TTXFieldMapping("FirstName", "FirstName"))
        ' The four mailing fields drop the Mail prefix on the second name: MailAddress becomes
        ' Address, MailCity becomes City, and so on through MailZip.
        fields.Add(New TTXFieldMapping("MailAddress", "Address"))
        fields.Add(New TTXFieldMapping("MailCity", "City"))
        fields.Add(New TTXFieldMapping("MailState", "State"))
        fields.Add(New TTXFieldMapping("MailZip", "Zip"))

        'Assign the column mapping fields array to the own field.
        TTXFieldMappings = fields.ToArray
    End Sub

End Class
