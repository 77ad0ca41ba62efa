''' <summary>
''' Holds one command to run after an update: the executable path, its argument string, a version
''' and a description. Each is a plain string property with no validation or default.
''' </summary>
Public Class PostUpdateCmd
	Private mExecutableFile As String
	Private mArguments As String
	Private mVersion As String
	Private mDescription As String

	Public Property ExecutableFile() As String
		Get
			Return mExecutableFile
		End Get
		Set(ByVal Value As String)
			mExecutableFile = Value
		End Set
	End Property

	Public Property Arguments() As String
		Get
			Return mArguments
		End Get
		Set(ByVal Value As String)
			mArguments = Value
		End Set
	End Property

	Public Property Description() As String
		Get
			Return mDescription
		End Get
		Set(ByVal Value As String)
			mDescription = Value
		End Set
	End Property

	Public Property Version() As String
		Get
			Return mVersion
		End Get
		Set(ByVal Value As String)
			mVersion = Value
		End Set
	End Property

End Class
