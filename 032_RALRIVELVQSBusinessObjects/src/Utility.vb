' EnCrypt and DeCrypt apply the same character-wise XOR against a repeating key. GetParts reads
' ralrivel.dat and slices two strings out of it at fixed offsets, returning them through its ByRef
' arguments.
Imports System.IO

Public Class Utility
	Public Shared Function EnCrypt(ByVal strCryptThis, ByVal strKey) As String
		Dim intKeyPos, intCryptThis, intKey, intEncrypted, intLenKey

		Dim strKeyContinued, strEncrypted : strKeyContinued = strKey

		For intCryptThis = 1 To Len(strCryptThis)
			' The key index is (position Mod key length) + 1, so with a 3-character key, input
			' characters 1, 2, 3 and 4 use key characters 2, 3, 1 and 2.
			intKey = Asc(Mid(strKeyContinued, (intCryptThis Mod Len(strKey)) + 1, 1))
			intKeyPos = Asc(Mid(strCryptThis, intCryptThis, 1))

			' XOR with the same key character is its own inverse, so DeCrypt with the same key
			' restores what EnCrypt produced.
			intEncrypted = intKey Xor intKeyPos

			strEncrypted = strEncrypted & Chr(intEncrypted)
		Next

		EnCrypt = strEncrypted
	End Function

	Public Shared Function DeCrypt(ByVal strEncrypted, ByVal strKey) As String

		Dim intKeyPos, intEncrypted, intKey, intDecrypted, intLenKey

		Dim strKeyContinued, strDecrypted : strKeyContinued = strKey

		For intEncrypted = 1 To Len(strEncrypted)
			intKey = Asc(Mid(strKeyContinued, (intEncrypted Mod Len(strKey)) + 1, 1))
			intKeyPos = Asc(Mid(strEncrypted, intEncrypted, 1))

			intDecrypted = intKey Xor intKeyPos

			strDecrypted = strDecrypted & Chr(intDecrypted)
		Next

		DeCrypt = strDecrypted
	End Function

	Public Shared Function GetParts(ByRef p1 As String, ByRef p2 As String)
		Try
			Dim path As String
			' The SettingsPath app setting names the folder when present; otherwise the file is
			' looked for beside the executing assembly.
			If Not System.Configuration.ConfigurationSettings.AppSettings("SettingsPath") Is Nothing Then
				path = System.IO.Path.Combine(System.Configuration.ConfigurationSettings.AppSettings("SettingsPath"), "ralrivel.dat")
			Else
				path = System.IO.Path.Combine(System.IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly().Location), "ralrivel.dat")
			End If

			If System.IO.File.Exists(path) Then
				Dim myFile As TextReader = System.IO.File.OpenText(path)

				Dim reader As String = myFile.ReadToEnd()
				myFile.Close()
				' p1 is 32 characters (10 from offset 4, 11 from 22, 11 from 49) and p2 is 12 (6
				' from 106, 6 from 127). A file shorter than 133 characters makes Substring throw.
				p1 = reader.Substring(4, 10) + reader.Substring(22, 11) + reader.Substring(49, 11)
				p2 = reader.Substring(106, 6) + reader.Substring(127, 6)
			Else
				Throw New System.Exception("Cannot find file: " + path)
			End If
		Catch ex As System.Exception
			' Any failure, including the missing-file one, is rethrown as a plain Exception with
			' the same message.
			Throw New System.Exception(ex.Message)
		End Try
	End Function
End Class
