' Lets the signed-in user choose a new password in frmSetPassword and then writes it to the stores
' the session uses. On OK, ChangePassword saves the changed profile through the security service
' agent using the old credentials. It then updates the current user and the thread principal, and
' resets the service credentials. In states that use local servers, an offline session also writes
' the profile to the server through a batch-user web service call, and an online session writes it
' to the local database. LastDialogResult keeps the dialog's result for callers.
Imports System.Windows.Forms
Imports WIC.LocalCache
Imports WIC.Utilities
Imports WIC.Common
Imports WIC.Security
Imports WIC.Shared.Security
Imports WIC.Participant

Public Class PasswordChanger
	''' <summary>
	''' When True, the saved profile has PwdChangeNextLogin cleared. When False, the flag is saved
	''' as it was loaded.
	''' </summary>
	Private mResetPwdChangeNextLogin As Boolean = False

	''' <summary>
	''' Stays None if ChangePassword fails before the dialog is shown. Otherwise it holds the
	''' dialog's result, Cancel included.
	''' </summary>
	Private mLastDialogResult As System.Windows.Forms.DialogResult = System.Windows.Forms.DialogResult.None

	Public ReadOnly Property LastDialogResult() As System.Windows.Forms.DialogResult
		Get
			Return mLastDialogResult
		End Get
	End Property

	Public Property ResetPwdChangeNextLogin() As Boolean
		Get
			Return mResetPwdChangeNextLogin
		End Get
		Set(ByVal Value As Boolean)
			mResetPwdChangeNextLogin = Value
		End Set
	End Property

	''' <summary>
	''' When brokenRules is given, non-web exceptions are added to it instead of being rethrown. A
	''' WebException is always logged and rethrown. Anything thrown before the Try, such as reading
	''' the current user, reaches the caller directly.
	''' </summary>
	Public Sub ChangePassword(Optional ByVal brokenRules As DRALENIA.BPDS.Rules = Nothing)
		'-- Will throw to the caller
		WIC.Common.Logger.Write("Beginning PasswordChanger.ChangePassword")

		Dim mAuthenticationManager As New WIC.Shared.Security.AuthenticationManager()
		Dim pPwd As New frmSetPassword

		Dim sUser As String = mAuthenticationManager.CurrentUser.UserId
		Dim tmpUserProfile As New Security.UserProfile
		Dim User As New Security.User

		Dim sOldPwd As String = ""
		Dim sNewPwd As String = ""

		Dim sPwdExpireDate As String = String.Empty

		Dim sXml As String

		Try
			pPwd.UserId = sUser
			pPwd.Password = mAuthenticationManager.CurrentUser.Password
			' The current password is kept before the dialog runs, because pPwd.Password holds the
			' new one after OK.
			sOldPwd = pPwd.Password
			WIC.Common.Logger.Write("Prompting For New Password dlgSetPassword")
			mLastDialogResult = pPwd.ShowDialog()
			If mLastDialogResult = System.Windows.Forms.DialogResult.OK Then
				WIC.Common.Logger.Write("dlgSetPassword=DialogResult.OK")
				'-- gets the new password
				sNewPwd = pPwd.Password

				' The credentials are built from the old password, since the new one is only saved
				' further down.
				Dim newCredentials As SecurityCredentials
				Dim mSecurityServicesAgent As WIC.ServiceAgents.SecurityServicesAgent

				WIC.Common.Logger.Write("SecurityCredentialsAndAgent")

				'-- Using the Wic.Security BusinessObject
				'---- Needs the UserProfile as well
				newCredentials = Security.SecurityCredentialsFactory.Create(sUser, sOldPwd)

				mSecurityServicesAgent = ServiceAgents.Instance.SecurityServicesAgent(newCredentials)
				User = CType(mSecurityServicesAgent.GetUser(sUser), WIC.Security.User)
				tmpUserProfile = mSecurityServicesAgent.GetUserProfile(sUser)

				' OldPassword takes the stored password before Password is overwritten. The set
				' date is today's short date string in the current culture.
				tmpUserProfile.OldPassword = tmpUserProfile.Password
				tmpUserProfile.Password = sNewPwd
				tmpUserProfile.PasswordSetDate = Today.ToShortDateString

				If Me.ResetPwdChangeNextLogin Then
					WIC.Common.Logger.Write("Setting PwdChangeNextLogin = False")
					tmpUserProfile.PwdChangeNextLogin = False
				End If

				' If this save throws, nothing below runs, so the in-memory user and principal
				' keep the old password.
				mSecurityServicesAgent.SaveUserPassword(tmpUserProfile)


				'-- Reset this with the User Business Object Information
				User.Password = sNewPwd
				Dim mSessionSettings As New WIC.Common.SessionSettings
				mSessionSettings = WIC.Common.SessionSettings.Load
				' The current user is replaced here only when online. Offline, it is replaced only
				' if the batch-user path reaches its save.
				If mSessionSettings.IsOnLine Then
					mAuthenticationManager.CurrentUser = User
				End If
				' Roles come from the existing principal cast to IStaffMember. A principal of
				' another type makes the cast throw into the Catch below.
				If ApplicationManager.CurrentStaffMember.Location IsNot Nothing Then
					'-- Updates the Thread.Current Principal Information
					WIC.Common.Logger.Write("Updating Thread.CurrentPrincipal Using Location Information")
					Dim sAssignedRoles As Security.Roles = CType(System.Threading.Thread.CurrentPrincipal, Security.IStaffMember).Roles
					System.Threading.Thread.CurrentPrincipal = Security.StaffMemberFactory.Create(User, sAssignedRoles, ApplicationManager.CurrentStaffMember.Location)
				Else
					'-- Updates the Thread.Current Principal Information
					WIC.Common.Logger.Write("Updating Thread.CurrentPrincipal Using User Information")
					System.Threading.Thread.CurrentPrincipal = Security.StaffMemberFactory.Create(User)
				End If

				'-- Now Reset the Security Credentials on the Service with the new password
				' Moved this call here so that both agencies pick up the new credentials
				ServiceAgents.ServiceInstance.ResetSecurityCredentials()

				Dim bUpdateOfflineDatabase As Boolean = False
				Dim bUpdateOnlineDBUsingBatchUser As Boolean = False
				' Only states with local servers keep a second copy: online sessions update the
				' local database, and offline ones update the server through the batch user.
				WIC.Common.Logger.Write("LocalCache.BusinessRules.TheStateUsesLocalMIMETOServers=" & LocalCache.BusinessRules.TheStateUsesLocalMIMETOServers())
				If LocalCache.BusinessRules.TheStateUsesLocalMIMETOServers Then
					WIC.Common.Logger.Write("SessionSettings.IsOnLine=" & mSessionSettings.IsOnLine)
					If mSessionSettings.IsOnLine Then
						bUpdateOfflineDatabase = True
					Else
						bUpdateOnlineDBUsingBatchUser = True
					End If
				End If
				WIC.Common.Logger.Write("bUpdateOnlineDBUsingBatchUser=" & bUpdateOnlineDBUsingBatchUser)
				If bUpdateOnlineDBUsingBatchUser Then
					' If the web service does not answer, the server copy is left unchanged and no
					' error is raised.
					If ServiceAgents.Instance.SystemServicesAgent.PingWebService() Then
						WIC.Common.Logger.Write("Instance.SystemServicesAgent.PingWebService=True")

						Dim sUserID As String = ""
						Dim sPwd As String = ""

						Dim cryptoProvider As New DRALENIA.BPDS.Security.CryptographicProvider
						WIC.Common.Utilities.GetParts(sUserID, sPwd)
						Dim mSecurityWebServices As New ServiceAgents.SecurityServices.SecurityServices

						Dim oBatchUser As New WIC.Security.User
						oBatchUser = New Security.User
						oBatchUser.UserId = "batchuser"
						oBatchUser.Password = "<batch-user-password>"

						' Reset the credentials for the both Security and System Webservices.
						mSecurityWebServices.Url = System.IO.Path.Combine(mSessionSettings.WicServicesURL, System.IO.Path.GetFileName(mSecurityWebServices.Url))
						' The URL above keeps the service's file name but takes its base from
						' WicServicesURL. With an infinite timeout, the call waits until the
						' server answers.
						mSecurityWebServices.PreAuthenticate = True
						mSecurityWebServices.Timeout = System.Threading.Timeout.Infinite
						mSecurityWebServices.Credentials = Security.CredentialProvider.GetCredentials(CType(oBatchUser, Security.IUser))
						Dim sUserProfile As String = ""
						' The server's profile is fetched as XML and deserialised. It is then
						' given the new password fields and a fresh ModifyDate, and serialised
						' back for the save.
						sUserProfile = mSecurityWebServices.GetUserProfile(sUser)

						Dim tmpProfile As New Security.UserProfile
						Dim myTranslator As New DRALENIA.BPDS.DataAccess.Translator()

						myTranslator.FromXML(sUserProfile, CType(tmpProfile, DRALENIA.BPDS.BusinessObject))
						tmpProfile.OldPassword = tmpUserProfile.OldPassword
						tmpProfile.Password = tmpUserProfile.Password
						tmpProfile.PasswordSetDate = tmpUserProfile.PasswordSetDate
						tmpProfile.PwdChangeNextLogin = tmpUserProfile.PwdChangeNextLogin
						tmpProfile.ModifyDate = Now
						WIC.Common.Logger.Write("UserProfile.PwdChangeNextLogin:" & tmpProfile.PwdChangeNextLogin.ToString)
						myTranslator = New DRALENIA.BPDS.DataAccess.Translator()
						sUserProfile = ""
						myTranslator.ToXML(tmpProfile, sUserProfile)
						mSecurityWebServices.SaveUserPassword(sUserProfile)
						mAuthenticationManager.CurrentUser = User


					End If
				End If

				WIC.Common.Logger.Write("bUpdateOfflineDatabase=" & bUpdateOfflineDatabase)
				If bUpdateOfflineDatabase Then
					Dim mySystemManager As New Utilities.SystemManager
					' Save the password locally as well
					Dim localConnection As New System.Data.SqlClient.SqlConnection
					localConnection = Utilities.SystemManager.GetConnectionToLocalDB
					' The connection only confirms that the local database is reachable. It is
					' closed at once, and SecurityManager.SaveUserPassword then gets the same
					' profile that was sent to the server.
					If Not (localConnection Is Nothing) Then
						localConnection.Close()
						localConnection.Dispose()
						Dim mSecurityManager As New SecurityManager
						WIC.Common.Logger.Write("Performing SecurityManager.SaveUserPassword")
						mSecurityManager.SaveUserPassword(tmpUserProfile)
					End If
				End If
			End If
		Catch wex As System.Net.WebException
			WIC.Common.Logger.Write("EXCEPTION:" & wex.Message)
			Throw
		Catch ex As Exception
			' With a rules collection the error is only recorded, and the method goes on to log
			' its end.
			If brokenRules IsNot Nothing Then
				brokenRules.Add(ex)
			Else
				WIC.Common.Logger.Write("EXCEPTION:" & ex.Message)
				Throw
			End If
		Finally
			pPwd = Nothing
		End Try

		WIC.Common.Logger.Write("End PasswordChanger.ChangePassword")
	End Sub

	''' <summary>
	''' Decrypts sEnc with the user id and password pair that GetParts fills in.
	''' </summary>
	Private Function DecryptPassword(ByVal sEnc As String) As String
		Dim crpt As New DRALENIA.BPDS.Security.CryptographicProvider
		Dim sUserID As String = String.Empty
		Dim sPwd As String = String.Empty
		Dim sDec As String

		WIC.Common.Utilities.GetParts(sUserID, sPwd)
		sDec = crpt.Decrypt(sEnc, sUserID, sPwd)
		DecryptPassword = sDec

	End Function
End Class
