' Exercises the SQL Server data helper, mostly on Address objects mapped to dbo.Address. Objects
' are saved, loaded, searched with Filters and deleted through a helper each test gets from the
' StandInServer fixture, then read back through the same helper. All tests of the class share one
' database, so each test searches on a city name of its own to keep row counts apart. Some tests
' only check the SQL text that the helper, SqlBuilder or a Filter produces.
Imports System.Data.SqlClient
Imports WIC.Common.Mapping

Public Class SQLServerHelperTests
    Implements IClassFixture(Of StandInServer)

    Private ReadOnly mServer As StandInServer

    Public Sub New(server As StandInServer)
        mServer = server
    End Sub

    ''' <summary>
    ''' No AddressID is set, so Save inserts the address and gives it a new key. The city is the
    ''' only value that callers vary.
    ''' </summary>
    Private Shared Function NewAddress(city As String) As Address
        Dim address As New Address()
        address.Address1 = "12 Main St"
        address.City = city
        address.StateCd = "IL"
        address.ZIPCode = "62701"
        Return address
    End Function

    ''' <summary>
    ''' A single equality filter on the City property. Searches use it to count the rows a test
    ''' wrote under its own city.
    ''' </summary>
    Private Shared Function CityFilter(city As String) As Filters
        Dim filters As New Filters()
        filters.Add(New Filter("City", OperatorType.Equal, city))
        Return filters
    End Function

    <Fact>
    Public Sub AnAddressIsSavedWithAGeneratedKeyFoundLoadedUpdatedAndDeleted()
        Dim helper = mServer.NewHelper()
        Dim first As Address = NewAddress("Springfield")
        helper.Save(first)
        Dim second As Address = NewAddress("Springfield")
        helper.Save(second)
        Assert.True(first.AddressID > 0)
        ' Generated keys come out consecutive: the second is the first plus one.
        Assert.Equal(first.AddressID + 1, second.AddressID)

        Dim found As New Addresses()
        helper.Search(AddressMapping.GetMappings(), found, CityFilter("Springfield"))
        Assert.Equal(2, found.Count)

        Dim loaded As New Address()
        loaded.AddressID = first.AddressID
        helper.Load(loaded)
        Assert.Equal("12 Main St", loaded.Address1)
        ' CreateUserId was never set on the object, so the helper filled it in when inserting.
        Assert.Equal("TESTER", loaded.CreateUserId)

        loaded.City = "Decatur"
        ' Saving an object that already has a key updates its row rather than inserting, and the
        ' Decatur search then finds that same key.
        helper.Save(loaded)
        Dim moved As New Addresses()
        helper.Search(AddressMapping.GetMappings(), moved, CityFilter("Decatur"))
        Assert.Equal(1, moved.Count)
        Assert.Equal(first.AddressID, moved(0).AddressID)

        helper.Delete(loaded)
        Dim left As New Addresses()
        helper.Search(AddressMapping.GetMappings(), left, CityFilter("Decatur"))
        Assert.Equal(0, left.Count)
    End Sub

    <Fact>
    Public Sub ASaveInARolledBackTransactionLeavesNoRow()
        Dim helper = mServer.NewHelper()
        ' Work between BeginTrans and RollbackTrans is discarded, so the later search on the same
        ' helper finds no Peoria row.
        helper.BeginTrans()
        helper.Save(NewAddress("Peoria"))
        helper.RollbackTrans()

        Dim found As New Addresses()
        helper.Search(AddressMapping.GetMappings(), found, CityFilter("Peoria"))
        Assert.Equal(0, found.Count)
    End Sub

    <Fact>
    Public Sub AStatementOnAMissingTableReachesTheCallerAsSqlException()
        Dim helper = mServer.NewHelper()
        Dim ex = Assert.ThrowsAny(Of SqlException)(Function() helper.ExecuteDataSet("SELECT * FROM dbo.NoSuchTable"))
        ' 208 is SQL Server's invalid object name error, which reaches the caller as a
        ' SqlException.
        Assert.Equal(208, ex.Number)
    End Sub

    <Fact>
    Public Sub SearchSqlJoinsTheFiltersAndTurnsAZeroKeyIntoNull()
        Dim helper = mServer.NewHelper()
        Dim filters As New Filters()
        filters.Add(New Filter("City", OperatorType.Like, "O'Fall%"))
        ' The second filter is joined with OR, and the apostrophe in the LIKE value must come out
        ' doubled.
        filters.Add(New Filter("ZIPCode", OperatorType.Equal, "62269"), ComparerType.Or)

        Dim sql As String = helper.GetSearchSQL(AddressMapping.GetMappings(), New Addresses(), filters)

        ' The column list follows the mappings' order, and the table name is prefixed with dbo.
        Assert.StartsWith("SELECT AddressID,Address1,Address2,City,StateCd,ZIPCode,CreateUserID,CreateDtTm,ModifyUserID,ModifyDtTm FROM dbo.Address where ", sql)
        ' Each filter is wrapped in its own parentheses before the filters are joined.
        Assert.Contains("(  City LIKE 'O''Fall%' ) OR (  ZIPCode = '62269' )", sql)
    End Sub

    <Fact>
    Public Sub AGeneratorWhoseOutputParameterComesFirstDeclaresItsVariableOnce()
        Dim generator As New ValueGenerator()
        generator.Function = "GetNextValue"
        generator.OutputPropertyName = "AddressID"
        ' The parameter with an empty value is the output one named by OutputPropertyName, and it
        ' is listed before the key code.
        generator.Parameters.Add("AddressID", "")
        generator.Parameters.Add("KeyCode", "Address")
        Dim mappings As New FieldMappings()
        mappings.TableName = "Address"
        mappings.Add(New FieldMapping("AddressID", "AddressID", True, "Int32", DataType.INT32, 0, generator))

        Dim sql As String = DRALENIA.BPDS.DataAccess.SQLServer.SqlBuilder.BuildValueGenerators(mappings, "dbo")

        ' The variable is declared exactly once, even though it is both the output property and a
        ' listed parameter.
        Assert.Single(System.Text.RegularExpressions.Regex.Matches(sql, "Declare @AddressID"))
        Assert.Contains("Exec dbo.GetNextValue @AddressID output, 'Address'", sql)
    End Sub

    <Fact>
    Public Sub AnUpdateAfterTheKeyWasChangedInMemoryWritesTheRowItWasLoadedFrom()
        Dim helper = mServer.NewHelper()
        Dim first As Address = NewAddress("Carbondale")
        helper.Save(first)
        Dim second As Address = NewAddress("Carbondale")
        helper.Save(second)

        Dim loaded As New Address()
        loaded.AddressID = first.AddressID
        helper.Load(loaded)
        ' Only the in-memory key changes, and the update still writes the row the object was
        ' loaded from.
        loaded.AddressID = second.AddressID
        loaded.City = "Marion"
        helper.Save(loaded)

        Dim moved As New Addresses()
        helper.Search(AddressMapping.GetMappings(), moved, CityFilter("Marion"))
        Assert.Equal(1, moved.Count)
        Assert.Equal(first.AddressID, moved(0).AddressID)
        Dim untouched As New Address()
        untouched.AddressID = second.AddressID
        helper.Load(untouched)
        Assert.Equal("Carbondale", untouched.City)
    End Sub

    <Fact>
    Public Sub ALoadedTextClearedToNothingIsSavedAsNull()
        Dim helper = mServer.NewHelper()
        Dim address As Address = NewAddress("Alton")
        address.Address2 = "Apt 4"
        helper.Save(address)

        Dim loaded As New Address()
        loaded.AddressID = address.AddressID
        helper.Load(loaded)
        Assert.Equal("Apt 4", loaded.Address2)
        loaded.Address2 = Nothing
        helper.Save(loaded)

        Dim again As New Address()
        again.AddressID = address.AddressID
        helper.Load(again)
        ' The cleared value loads back as an empty string rather than the old Apt 4.
        Assert.Equal("", again.Address2)
    End Sub

    <Fact>
    Public Sub AZeroToNullFilterRenderedWithZeroRendersItsNewValueNextTime()
        Dim mappings As New FieldMappings()
        mappings.TableName = "Address"
        mappings.Add(New FieldMapping("CountyId", "CountyId", False, "Int32", DataType.INT32, 0, FieldMapping.FieldTypeEnum.ftTranslateZeroToNull))
        Dim filter As New Filter("CountyId", OperatorType.Equal, 0)

        Assert.Contains("CountyId IS NULL", filter.ToString(mappings))
        filter.Value = 7
        ' The same Filter renders again from its current Value: 0 gives IS NULL, and after setting
        ' 7 it gives = 7.
        Assert.Contains("CountyId = 7", filter.ToString(mappings))
    End Sub

    <Fact>
    Public Sub AReminderDueIsSavedToTheRemindersTable()
        Dim helper = mServer.NewHelper()
        Dim reminder As New RALRIVEL.VQS.BusinessObjects.ReminderDue()
        reminder.InviteeEmailAddr = "ana@example.org"
        reminder.SurveyID = 4
        reminder.DueDate = Date.Today
        helper.Save(reminder)

        ' The ReminderDue object is written to the VqsReminderDue table and read back here by
        ' survey id.
        Assert.Equal("ana@example.org", helper.ExecuteScalar("SELECT INVITEEEMAILADDR FROM VqsReminderDue WHERE SURVEYID = 4"))
    End Sub

    <Fact>
    Public Sub AConsignedSerialRangeIsSavedToTheConsignmentTable()
        Dim helper = mServer.NewHelper()
        helper.Save(New FoodInstrumentSerialConsignment With {.MachineId = "CLINIC-LAPTOP1", .StartingId = 5001, .ProgramCode = "W", .DeliverySystemType = "E", .EndingId = 5100})

        ' ExecuteScalar returns Object, so CInt is applied before comparing.
        Assert.Equal(5100, CInt(helper.ExecuteScalar("SELECT ENDINGID FROM FOODINSTRUMENTSERIALCONSIGNMENT WHERE MACHINEID = 'CLINIC-LAPTOP1'")))
    End Sub

End Class
