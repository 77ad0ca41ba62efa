Imports DRALENIA.BPDS.Security
Imports DRALENIA.BPDS
Imports System.Net

Namespace WIC.Security
	Public Class CredentialProvider

		''' <summary>
		''' GetParts must fill both values before Decrypt uses them as its second and third
		''' arguments.
		''' </summary>
		Public Overloads Shared Function GetCredentials(ByVal user As IUser) As System.Net.ICredentials
			Dim credentialPassword As String = String.Empty
			Dim credentialUsername As String = String.Empty

			Common.Utilities.GetParts(credentialPassword, credentialUsername)

			Dim x As New CryptographicProvider
			Dim u As New System.Net.NetworkCredential(user.UserId, x.Decrypt(user.Password, credentialPassword, credentialUsername))
			Return u
		End Function

		''' <summary>
		''' Name and password are passed through unchanged, with no decryption.
		''' </summary>
		Public Overloads Shared Function GetCredentials(ByVal credentials As ISecurityCredentials) As System.Net.ICredentials

			Dim u As New System.Net.NetworkCredential(credentials.UserName, credentials.Password)
			Return u

		End Function

		''' <summary>
		''' Credentials of an identity: a WIC user or a credentials holder as above; any other identity
		''' (a Windows logon) calls as the process's default credentials.
		''' </summary>
		Public Overloads Shared Function GetCredentials(ByVal identity As System.Security.Principal.IIdentity) As System.Net.ICredentials
			If TypeOf identity Is IUser Then Return GetCredentials(DirectCast(identity, IUser))
			If TypeOf identity Is ISecurityCredentials Then Return GetCredentials(DirectCast(identity, ISecurityCredentials))
			Return CredentialCache.DefaultCredentials
		End Function
	End Class
End Namespace
