Imports WIC.Participant

''' <summary>The stand-in as a clinic's local database holding the state's business rules (db/referencedata.sql has UseLocalMIMETOServer).</summary>
Public Class StateRulesServer
    Inherits StandInServer

    Public Sub New()
        Dim helper = NewHelper()
        helper.ExecuteNonQuery("UPDATE STATEBUSINESSRULES SET VALUE = 'Y' WHERE CATEGORYID IN ('CERTTOMONTHEND', 'ENDCERTBEFOREWEEKEND')")
    End Sub

End Class

''' <summary>
''' The state's business rules as an offline workstation reads them: from STATEBUSINESSRULES of the local database
''' that SessionSettings' T1-T4 name.
''' </summary>
Public Class BusinessRulesTests
    Implements IClassFixture(Of StateRulesServer)

    Private ReadOnly mServer As StateRulesServer

    Public Sub New(server As StateRulesServer)
        mServer = server
        mServer.UseAsLocalDatabase()
    End Sub

    <Fact>
    Public Sub TheLocalServerRuleIsReadFromTheStatesBusinessRules()
        Assert.True(WIC.LocalCache.BusinessRules.TheStateUsesLocalMIMETOServers())
    End Sub

    ''' <summary>
    ''' Every category that GetCategoryName names has its row in db/referencedata.sql (a getter throws for one without),
    ''' and the external search the Participant List asks about first is off.
    ''' </summary>
    <Fact>
    Public Sub EveryRuleTheCodeReadsIsInTheShippedDataAndTheExternalSearchIsOff()
        Dim flags = Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Static
        Dim rulesType = GetType(WIC.LocalCache.BusinessRules)
        Dim categoryName = rulesType.GetMethod("GetCategoryName", flags, Nothing, {GetType(WIC.LocalCache.BusinessRules.BusinessRulesTypeEnum)}, Nothing)
        Dim readRule = rulesType.GetMethod("GetBusinessRule", flags, Nothing, {GetType(WIC.LocalCache.BusinessRules.BusinessRulesTypeEnum), GetType(Boolean), GetType(Boolean)}, Nothing)
        Dim missing As New List(Of String)
        For Each category As WIC.LocalCache.BusinessRules.BusinessRulesTypeEnum In [Enum].GetValues(GetType(WIC.LocalCache.BusinessRules.BusinessRulesTypeEnum))
            Dim name As String
            Try
                name = CStr(categoryName.Invoke(Nothing, {category}))
            Catch ex As Reflection.TargetInvocationException
                Continue For ' a member with no category
            End Try
            If readRule.Invoke(Nothing, {category, True, False}) Is Nothing Then missing.Add(name)
        Next

        Assert.Empty(missing)
        Assert.False(WIC.LocalCache.BusinessRules.IsExternalSearchEnabled())
    End Sub

    ''' <summary>A state whose rules have no CAPTURETRIBE row asks for no tribe.</summary>
    <Fact>
    Public Sub WithoutATribeRuleNoTribeIsAskedFor()
        Dim helper = mServer.NewHelper()
        helper.ExecuteNonQuery("DELETE FROM STATEBUSINESSRULES WHERE CATEGORYID = 'CAPTURETRIBE'")
        Try
            Assert.False(WIC.LocalCache.BusinessRules.GetCaptureTribe())
        Finally
            helper.ExecuteNonQuery("INSERT INTO STATEBUSINESSRULES (CATEGORYID, VALUE, DESCRIPTION) VALUES ('CAPTURETRIBE', 'N', 'No tribe is asked')")
        End Try
    End Sub

    ''' <summary>A blank batch-issuance look-ahead is its default of 20 days.</summary>
    <Fact>
    Public Sub ABlankBatchIssuanceLookAheadIsTwentyDays()
        Dim helper = mServer.NewHelper()
        helper.ExecuteNonQuery("UPDATE STATEBUSINESSRULES SET VALUE = '' WHERE CATEGORYID = 'BatchIssuanceLdtuLookAheadDays'")
        Try
            Assert.Equal(20, WIC.LocalCache.BusinessRules.BatchIssuanceLdtuLookAheadDays())
        Finally
            helper.ExecuteNonQuery("UPDATE STATEBUSINESSRULES SET VALUE = '20' WHERE CATEGORYID = 'BatchIssuanceLdtuLookAheadDays'")
        End Try
    End Sub

    <Fact>
    Public Sub APostpartumCertificationRunsSixMonthsToTheMonthEndAndStopsBeforeTheWeekend()
        Dim participant As New Participant()
        participant.Member = New Member()
        participant.Member.DateOfBirth = #5/2/1990#
        participant.Certification = New Certification()
        participant.Certification.WicStatusCode = WIC.Common.Enums.WicStatusCode.NonBreastFeeding
        participant.Postpartum = New Postpartum()
        participant.Postpartum.ActualDeliveryDate = #2/10/2024#
        Dim endDate As Date

        participant.DetermineCertEndDate(endDate)

        ' 8/10/2024, moved to the month's end (Saturday 8/31), then back to Friday.
        Assert.Equal(#8/30/2024#, endDate)
    End Sub

End Class
