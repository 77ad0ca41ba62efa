''' <summary>
''' The state office's month and year report dialog for the participant high risk and breastfeeding
''' summary reports: the clinic report dialog, over the clinics of the staff member's agency, that
''' makes the report named by ReportNameType for the chosen month and sends it where chosen.
''' </summary>
Public Class frmReportDialogAgencyClinicMonthYear
    Inherits frmReportDialogWithClinicReportType

End Class
