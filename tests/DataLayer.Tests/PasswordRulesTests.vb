' Runs the password-change form's private Verify check through reflection and reads which rules a
' candidate password breaks. The test seeds a user profile and one earlier password, logs that
' user in, and then calls BrokenRules once per candidate. BrokenRules fills the form, runs Verify,
' and returns the broken rules' messages joined with '|', or an empty string when none break.
Imports System.Reflection
Imports WIC.Shared.Security

''' <summary>The rules frmSetPassword checks before PasswordChanger saves a new password (the security settings of
''' db/referencedata.sql: at least 8 characters, upper, lower and numeric, none of the last 5 passwords).</summary>
Public Class PasswordRulesTests
    Implements IClassFixture(Of StandInServer)

    Private ReadOnly mServer As StandInServer

    Public Sub New(server As StandInServer)
        mServer = server
        mServer.UseAsLocalDatabase()
    End Sub

    ''' <summary>
    ''' Reflection wraps whatever Verify throws in a TargetInvocationException. Its inner exception
    ''' is cast to BusinessObjectException, so a failure of any other type surfaces as a cast error
    ''' rather than as a list of rules.
    ''' </summary>
    Private Function BrokenRules(newPassword As String) As String
        Dim form As New WIC.Windows.Common.frmSetPassword
        form.UserId = "clerk6"
        ' The form's current password is the same encrypted value that the test stores for the
        ' user in USERPROFILE.
        form.Password = New ApplicationManager().Encrypt("Secret123")
        ' The new and confirm boxes are reached by reflection, since they may be non-public, and
        ' both are set to the same text.
        For Each name As String In {"txtNewPassword", "txtConfirmNewPassword"}
            CType(form.GetType().GetProperty(name, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public).GetValue(form), System.Windows.Forms.TextBox).Text = newPassword
        Next
        Try
            form.GetType().GetMethod("Verify", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(form, Nothing)
            Return String.Empty
        Catch ex As TargetInvocationException
            Dim messages As New List(Of String)
            For Each rule As DRALENIA.BPDS.Rule In CType(ex.InnerException, DRALENIA.BPDS.BusinessObjectException).BrokenRules
                messages.Add(rule.Message)
            Next
            Return String.Join("|", messages)
        End Try
    End Function

    <Fact>
    Public Sub ANewPasswordNeedsTheLengthTheCharacterKindsAndNoRecentReuse()
        mServer.NewHelper().ExecuteNonQuery(String.Format("INSERT INTO USERPROFILE (USERID, PASSWORD, FIRSTNAME, LASTNAME, INACTIVEDATE, PASSWORDSETDATE) VALUES ('clerk6', '{0}', 'Ann', 'Lee', '{1:MM/dd/yyyy}', '{2:MM/dd/yyyy}')", New ApplicationManager().Encrypt("Secret123"), Today.AddYears(1), Today))
        ' This history row is what makes the reuse check fail for Earlier42 below.
        mServer.NewHelper().ExecuteNonQuery(String.Format("INSERT INTO PASSWORDHISTORY (PASSWORDHISTORYID, USERID, PASSWORD, CREATEDTTM) VALUES (9001, 'clerk6', '{0}', '{1:MM/dd/yyyy}')", New ApplicationManager().Encrypt("Earlier42"), Today.AddDays(-30)))
        ApplicationManager.LoginAutomatically("clerk6", "Secret123")

        ' Only the digit 8 in the length message is checked, not its wording.
        Assert.Contains("8", BrokenRules("Ab1"))
        Assert.Equal("The password must contain at least one upper case letter.", BrokenRules("lower1234"))
        Assert.Equal("The password must contain at least one numeric character.", BrokenRules("NoDigitsHere"))
        ' StartsWith is used because only the opening sentence of the reuse message is checked.
        Assert.StartsWith("The password has been used previously.", BrokenRules("Earlier42"))
        ' Ten characters with upper case, lower case and digits, and not in the history, so no
        ' rule breaks and the result is empty.
        Assert.Equal(String.Empty, BrokenRules("Fresh2024x"))
    End Sub

End Class
