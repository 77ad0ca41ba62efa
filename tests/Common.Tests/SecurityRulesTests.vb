' Tests what a Role grants by access level and feature, and which user ids and passwords
' User.Verify accepts.
Imports DRALENIA.BPDS
Imports WIC.Security

Public Class SecurityRulesTests

    <Fact>
    Public Sub ARoleGrantsItsLevelAndTheLevelsBelowForItsFeatureOnly()
        Dim items As New FeaturePermissionListItems()
        items.Add(New FeaturePermissionListItem(AccessLevelTypeEnum.altAdd, FeatureTypeEnum.ftVendor_LogApplication))
        Dim clerk As New Role("Clerk", items)

        Assert.True(clerk.HasPermission(AccessLevelTypeEnum.altView, FeatureTypeEnum.ftVendor_LogApplication))
        Assert.True(clerk.HasPermission(AccessLevelTypeEnum.altAdd, FeatureTypeEnum.ftVendor_LogApplication))
        Assert.False(clerk.HasPermission(AccessLevelTypeEnum.altFull, FeatureTypeEnum.ftVendor_LogApplication))
        Assert.False(clerk.HasPermission(AccessLevelTypeEnum.altView, FeatureTypeEnum.ft_None))
    End Sub

    <Fact>
    Public Sub AUserNeedsAnIdAndPasswordOfSixToFifteenCharacters()
        Dim user As New User()
        user.UserId = "clerk1"
        user.Password = "secret1"
        ' "clerk1" and "secret1" pass; each change below breaks one field while the other stays
        ' valid.
        user.Verify()

        user.UserId = "abc"
        Assert.Throws(Of BusinessObjectException)(Sub() user.Verify())
        user.UserId = "clerk1"
        ' "abc de" has six characters, inside the allowed length, so Verify refuses it for its
        ' content rather than its size.
        user.Password = "abc de"
        Assert.Throws(Of BusinessObjectException)(Sub() user.Verify())
    End Sub

End Class
