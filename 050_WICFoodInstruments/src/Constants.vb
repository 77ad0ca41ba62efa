''' <summary>
''' Names of the table and column of dsReferenceReport.
''' </summary>
Friend NotInheritable Class Constants
    Public Const TABLE_ReferenceReportList As String = "ReferenceReportList"
    Public Const COLUMN_SQLTEXTXML As String = "SQLTEXTXML"
End Class
