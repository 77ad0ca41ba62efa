' Maps the name and mailing address fields of AddressLabel_ttx for TerminationNoticeListItem rows;
' TerminationNoticeAddressLabelsReportDefinition uses it whichever label layout is chosen.
Option Strict On
Option Explicit On

Imports WIC.Reporting


Public Class TerminationNoticeAddressLabelsMapping
    Inherits TTXTableMapping

    Public Sub New()

        'this needs to match the table name in ttx
        MyBase.New("AddressLabel_ttx", "TerminationNoticeListItem")

        ' The four address pairs are the only ones with a different name on each side: the
        ' Household-prefixed names are paired with MailAddress, MailCity, MailState and MailZip,
        ' the same names TerminationNoticeReportMapping maps for this list item type.
        TTXFieldMappings = New TTXFieldMapping() _
                           {New TTXFieldMapping("StateWicId", "StateWicId"), _
                            New TTXFieldMapping("FirstName", "FirstName"), _
                            New TTXFieldMapping("MiddleInitial", "MiddleInitial"), _
                            New TTXFieldMapping("LastName", "LastName"), _
                            New TTXFieldMapping("HouseholdAddress", "MailAddress"), _
                            New TTXFieldMapping("HouseholdCity", "MailCity"), _
                            New TTXFieldMapping("HouseholdState", "MailState"), _
                            New TTXFieldMapping("HouseholdZip", "MailZip")}
    End Sub

End Class
