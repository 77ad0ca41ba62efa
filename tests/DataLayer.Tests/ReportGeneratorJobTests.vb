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

End Class
