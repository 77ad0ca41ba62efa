''' <summary>
''' R1 The Report Generator's tables and fields (023 ctlReportFilter / ctlReportColumnSelect through SystemManager.GetTables
''' and GetTableFields, on the SQL Server catalogue the database answers).
''' </summary>
Public Class ReportGeneratorJobTests
    Inherits ClinicJobTestBase
    Implements IClassFixture(Of StandInServer)

    Public Sub New(server As StandInServer)
        MyBase.New(server)
    End Sub

    <Fact>
    Public Sub ARebateReportOffersTheSuppliersTableWithItsFieldsAndTheirLengths()
        Dim manager As New WIC.Utilities.SystemManager()

        Assert.Contains("REBATESUPPLIER", manager.GetTables("SUPPLIERID").Cast(Of String)())
        Dim city = manager.GetTableFields("SUPPLIERID", "REBATESUPPLIER").Cast(Of WIC.Utilities.ColumnInfo)().Single(Function(c) c.ColumnName = "CITY")
        Assert.Equal(30, city.ColumnLength)
    End Sub

    ''' <summary>
    ''' The export of a long text (SystemManager.GetReportDefinition wraps a value of more than 180 characters into lines
    ''' through WordWrapper): a note typed with two spaces after each sentence comes out word for word, no line
    ''' starting inside the text already written.
    ''' </summary>
    <Fact>
    Public Sub ALongNoteWithTwoSpacesAfterEachSentenceIsExportedWordForWord()
        Dim note As String = String.Join("  ", Enumerable.Repeat("The vendor was visited and the shelves were stocked.", 5))
        Dim column As New WIC.Utilities.ColumnInfo()
        column.ColumnName = "NOTES.NOTE"
        column.ColumnHeading = "Note"
        column.ColumnWidth = 180
        column.ColumnLength = 500
        column.ColumnDataType = "varchar"
        column.TableName = "NOTES"
        Dim columns As New WIC.Utilities.ColumnInfoItems()
        columns.Add(column)

        Dim doc As New Xml.XmlDocument()
        doc.LoadXml(New WIC.Utilities.SystemManager().GetReportDefinition(columns, "SELECT '" & note & "' AS NOTE"))

        Dim lines = doc.SelectNodes("//Rows/Row/Cell").Cast(Of Xml.XmlNode)().Select(Function(c) c.InnerText)
        Assert.Equal(note.Split({" "c}, StringSplitOptions.RemoveEmptyEntries), String.Join(" ", lines).Split({" "c}, StringSplitOptions.RemoveEmptyEntries))
    End Sub

End Class
