' Declares a caseload report type that adds nothing beyond CaseLoadReportBase.
Imports WIC.Reporting
Imports WIC.Common
Imports WIC.Common.Utilities

Public Class EnrollmentByAgeRaceEthinicity
    Inherits CaseLoadReportBase

End Class ' End EnrollmentByAgeRaceEthinicity class
