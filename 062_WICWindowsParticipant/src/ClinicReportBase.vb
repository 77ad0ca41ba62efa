''' <summary>
''' Base of the clinic and state office report generators. TypeOfFilterOptionEnum is the scope a
''' report is run for; its values are those of StateOfficeReportEnum, which the report services
''' take as the scope.
''' </summary>
Public MustInherit Class ClinicReportBase

    Public Enum TypeOfFilterOptionEnum As Integer
        ByAgency = StateOfficeReportEnum.Agency
        StateWide = StateOfficeReportEnum.State
        byClinic = StateOfficeReportEnum.Clinic
        All = StateOfficeReportEnum.All
        ByGrantee = StateOfficeReportEnum.Grantee
    End Enum

End Class
