''' <summary>
''' P12 batch issue: the options window's month columns (frmBatchIssueOptions.GetMonthSeqNumber) place a
''' period of the next year after this month when the batch's earliest second period is a January.
''' </summary>
Public Class BatchIssueOptionsMonthColumnTests

    <Fact>
    Public Sub ANextYearsJanuaryPeriodGetsAMonthColumnAfterThisMonth()
        Dim form = Runtime.Serialization.FormatterServices.GetUninitializedObject(GetType(ParticipantList.frmBatchIssueOptions))
        Dim flags = Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance
        GetType(ParticipantList.frmBatchIssueOptions).GetField("mFirstMonth", flags).SetValue(form, 1)

        Dim column = CInt(GetType(ParticipantList.frmBatchIssueOptions).GetMethod("GetMonthSeqNumber", flags).Invoke(form, New Object() {New Date(Today.Year + 1, 1, 1)}))

        Assert.Equal(Math.Min(4, 14 - Today.Month), column)
    End Sub
End Class
