' WicServicesStandIn: a plain stand-in of the central web services server for this project's runs and tests.
' Operations.SecurityServices: the operations of SecurityServices whose callers read an answer that 056 SecurityManager
' does not give, written from those callers: a user profile saved (065 frmUserProfile, 031 Startup's online lockout)
' answers the profile as the Translator's XML, deleted (065 frmMain) nothing, either one's error as
' <ERROR Type="...">message</ERROR>; the security settings saved (065 frmSettings) answer nothing, or the error's message.

Namespace Global.WicServicesStandIn.Operations

    Public Class SecurityServices

        Public Function SaveUserProfile(ByVal userProfile As WIC.Security.UserProfile) As String
            Try
                Call New WIC.Security.SecurityManager().SaveUserProfile(userProfile)
                Dim xml As String = Nothing
                Call New DRALENIA.BPDS.DataAccess.Translator().toXML(userProfile, xml)
                Return xml
            Catch ex As Exception
                Return ErrorAnswer(ex)
            End Try
        End Function

        Public Function DeleteUserProfile(ByVal userId As String) As String
            Try
                Call New WIC.Security.SecurityManager().DeleteUserProfile(userId)
                Return ""
            Catch ex As Exception
                Return ErrorAnswer(ex)
            End Try
        End Function

        Public Function SaveSecuritySetting(ByVal securitySetting As WIC.Common.SecuritySetting) As String
            Try
                Call New WIC.Security.SecurityManager().SaveSecuritySetting(securitySetting)
                Return ""
            Catch ex As Exception
                Return ex.Message
            End Try
        End Function

        Private Shared Function ErrorAnswer(ByVal ex As Exception) As String
            Return "<ERROR Type=""" & ex.GetType().Name & """>" & Security.SecurityElement.Escape(ex.Message) & "</ERROR>"
        End Function

    End Class

End Namespace
