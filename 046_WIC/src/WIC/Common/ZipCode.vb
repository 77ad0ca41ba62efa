Namespace WIC.Common

	''' <summary>
	''' Represents a US zip code.  Use the ToStringmethod to get the value in the proper USPS
	''' format (i.e. #####-####) which is a 5 digit code, dash, 4 digit code.  The standard 5-character
	''' zipcode is typically obtained from the ZipCodeInput property on the ZipCode instance.
	''' </summary>
	''' <remarks>
	''' The property CVFacility._Zip is stored as char(5) and assumes a standard 5-digit 
	''' zip code without the 4-digit extension.  In order to achieve the best of both worlds,
	''' the CVFacility._Zip property has been implemented using this class.  It provides
	''' access to the actual raw input value, creating the object instance with the raw input.
	''' The standard 5-digit zip code can be truncates and saved in the database.  Upon 
	''' rebuilding the object instance, the raw value is parsed using the rules below when
	''' the ToString object is needed, such as the address labels for the checks, clinic 
	''' demographics report, address book report, etc.
	'''
	''' Examples of valid input:
	'''     18706
	'''     eighteen seventy-six
	'''     12345-6789
	'''     543211234
	'''     45678-0546
	''' </remarks>
	Public Class ZipCode

		#Region "Member Variables"

		Private mZipCode As String
		Private mZipCodeInput As String

		#End Region

		#Region "Constructors"

		''' <summary>
		''' Creates a default instance of ZipCode
		''' </summary>
		''' <remarks></remarks>
		Public Sub New()
			MyBase.New()
		End Sub

		''' <summary>
		''' Creates a ZipCode with the user's input
		''' </summary>
		''' <param name="ZipInput">value that is minimally parsed (see remarks)</param>
		''' <remarks>
		''' This is a minimal parse, but tries to determine if the field input is a 
		''' legitimate value.
		''' </remarks>
		Public Sub New(ByVal ZipInput As String)
			' The raw input is kept next to the parsed form, so the 5-digit column can be stored
			' while the full value stays available.
			mZipCodeInput = ZipInput
			mZipCode = ParseInput(ZipInput)
		End Sub

		#End Region

		#Region "Methods"

		''' <summary>
		''' Returns the truncated (5-digit) zip code
		''' </summary>
		''' <param name="ZipInput"></param>
		''' <returns></returns>
		''' <remarks>
		''' This is a minimal parse, but tries to return 5 chars.  The database
		''' column CVFacility._Zip is char(5).
		''' </remarks>
		Private Function ParseInput(ByVal ZipInput As String) As String

			' Nothing is treated as empty, so it falls into the short-input branch and gives
			' "00000-0000".
			If ZipInput Is Nothing Then ZipInput = ""
			' A dash takes priority over length rules. Characters are not checked to be digits;
			' only the lengths are adjusted. Example: "123-45" gives "00123-4500".
			If ZipInput.Contains("-") Then
				Dim i As Integer = ZipInput.IndexOf("-")
				Dim pre As String = ZipInput.Substring(0, i)
				Dim post As String = ZipInput.Substring(i + 1)
				If pre.Length < 5 Then pre = pre.PadLeft(5, "0"c)
				If pre.Length > 5 Then pre = pre.Substring(0, 5)
				If post.Length < 4 Then post = post.PadRight(4, "0"c)
				If post.Length > 4 Then post = post.Substring(0, 4)
				Return pre & "-" & post
			ElseIf ZipInput.Length = 9 Then
				Return ZipInput.Substring(0, 5) & "-" & ZipInput.Substring(5)
			ElseIf ZipInput.Length = 5 Then
				Return ZipInput.Substring(0, 5) & "-" & "0000"
			ElseIf ZipInput.Length < 5 Then
				Return ZipInput.PadLeft(5, "0"c) & "-" & "0000"
			ElseIf ZipInput.Length > 9 Then
				Return ZipInput.Substring(0, 5) & "-" & ZipInput.Substring(5, 4)
			ElseIf ZipInput.Length > 5 AndAlso ZipInput.Length < 9 Then
				Return ZipInput.Substring(0, 5) & "-" & ZipInput.Substring(5).PadRight(4, "0"c)
			Else
				Return "00000-0000"
			End If

		End Function

		''' <summary>
		''' After the parameterless constructor this returns Nothing, because only the input
		''' constructor sets the parsed value.
		''' </summary>
		Public Overrides Function ToString() As String
			Return mZipCode
		End Function

		#End Region

	End Class
End Namespace
