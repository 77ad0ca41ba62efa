''' <summary>
''' Creates a DataSet with one table, named TABLE_ReferenceReportList, holding a String column
''' COLUMN_SQLTEXTXML; SQLTEXTXML returns that column's index in the table.
''' </summary>
Public Class dsReferenceReport
    Inherits DataSet

    Public Sub New()
        Me.DataSetName = "dsReferenceReport"
        Me.Tables.Add(Constants.TABLE_ReferenceReportList)
        Me.Tables.Item(Constants.TABLE_ReferenceReportList).Columns.Add(Constants.COLUMN_SQLTEXTXML, GetType(String))
    End Sub

    Public ReadOnly Property SQLTEXTXML() As Integer
        Get
            Return MyBase.Tables(Constants.TABLE_ReferenceReportList).Columns.IndexOf(Constants.COLUMN_SQLTEXTXML)
        End Get
    End Property
End Class
