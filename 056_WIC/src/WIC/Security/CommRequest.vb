' Holds the named settings of one communication process as a BPDS business object. These cover the
' process, system and server names; a login name and password; send and receive directories;
' inbound and outbound folders with their post and error folders; a log file name; send and
' receive file masks; a destination URL; and email settings. CommRequests is the typed collection
' of these. Every value is a plain string, SendEmail included. The constructor's call to
' InitObject attaches the CommRequestMapping field mappings, loads FieldValues from them, and sets
' all eighteen members to an empty string.
Imports System
Imports DRALENIA.BPDS

Namespace WIC.Security

	Public Class CommRequest
		Inherits DRALENIA.BPDS.BusinessObject

		Private mProcessName As String
		Private mSystemName As String
		Private mServerName As String
		Private mCommUserID As String
		''' <summary>
		''' The password is stored as given, like every other setting; nothing in this class
		''' transforms it.
		''' </summary>
		Private mCommPassword As String
		''' <summary>
		''' The field's name differs from its property, ReceiveFromDirectory, so a rename or search
		''' needs to cover both spellings.
		''' </summary>
		Private mReceiverFromDirectory As String
		Private mSendToDirectory As String
		Private mOutBoundFolder As String
		Private mOutBoundErrorFolder As String
		Private mOutBoundPostFolder As String
		Private mInBoundFolder As String
		Private mInBoundPostFolder As String
		Private mLogFileName As String
		''' <summary>
		''' SendEmail is a string rather than a Boolean, so callers decide what values count as on
		''' or off.
		''' </summary>
		Private mSendEmail As String
		''' <summary>
		''' Both file masks are stored as given; their pattern syntax is not checked here.
		''' </summary>
		Private mSendFileMask As String
		Private mReceiveFileMask As String
		Private mDestinationURL As String
		Private mFromEmailAddress As String

		Property ProcessName() As String
			Get
				ProcessName = mProcessName
			End Get
			Set(ByVal Value As String)
				mProcessName = Value
			End Set
		End Property

		Property SystemName() As String
			Get
				SystemName = mSystemName
			End Get
			Set(ByVal Value As String)
				mSystemName = Value
			End Set
		End Property

		Property ServerName() As String
			Get
				ServerName = mServerName
			End Get
			Set(ByVal Value As String)
				mServerName = Value
			End Set
		End Property

		Property CommUserID() As String
			Get
				CommUserID = mCommUserID
			End Get
			Set(ByVal Value As String)
				mCommUserID = Value
			End Set
		End Property

		Property CommPassword() As String
			Get
				CommPassword = mCommPassword
			End Get
			Set(ByVal Value As String)
				mCommPassword = Value
			End Set
		End Property

		Property ReceiveFromDirectory() As String
			Get
				ReceiveFromDirectory = mReceiverFromDirectory
			End Get
			Set(ByVal Value As String)
				mReceiverFromDirectory = Value
			End Set
		End Property

		Property SendToDirectory() As String
			Get
				SendToDirectory = mSendToDirectory
			End Get
			Set(ByVal Value As String)
				mSendToDirectory = Value
			End Set
		End Property

		Property OutBoundFolder() As String
			Get
				OutBoundFolder = mOutBoundFolder
			End Get
			Set(ByVal Value As String)
				mOutBoundFolder = Value
			End Set
		End Property

		Property OutBoundErrorFolder() As String
			Get
				OutBoundErrorFolder = mOutBoundErrorFolder
			End Get
			Set(ByVal Value As String)
				mOutBoundErrorFolder = Value
			End Set
		End Property

		Property OutBoundPostFolder() As String
			Get
				OutBoundPostFolder = mOutBoundPostFolder
			End Get
			Set(ByVal Value As String)
				mOutBoundPostFolder = Value
			End Set
		End Property

		Property InBoundFolder() As String
			Get
				InBoundFolder = mInBoundFolder
			End Get
			Set(ByVal Value As String)
				mInBoundFolder = Value
			End Set
		End Property

		Property InBoundPostFolder() As String
			Get
				InBoundPostFolder = mInBoundPostFolder
			End Get
			Set(ByVal Value As String)
				mInBoundPostFolder = Value
			End Set
		End Property

		Property LogFileName() As String
			Get
				LogFileName = mLogFileName
			End Get
			Set(ByVal Value As String)
				mLogFileName = Value
			End Set
		End Property

		Property SendEmail() As String
			Get
				SendEmail = mSendEmail
			End Get
			Set(ByVal Value As String)
				mSendEmail = Value
			End Set
		End Property

		Property SendFileMask() As String
			Get
				SendFileMask = mSendFileMask
			End Get
			Set(ByVal Value As String)
				mSendFileMask = Value
			End Set
		End Property

		Property ReceiveFileMask() As String
			Get
				ReceiveFileMask = mReceiveFileMask
			End Get
			Set(ByVal Value As String)
				mReceiveFileMask = Value
			End Set
		End Property

		Property DestinationURL() As String
			Get
				DestinationURL = mDestinationURL
			End Get
			Set(ByVal Value As String)
				mDestinationURL = Value
			End Set
		End Property

		Property FromEmailAddress() As String
			Get
				FromEmailAddress = mFromEmailAddress
			End Get
			Set(ByVal Value As String)
				mFromEmailAddress = Value
			End Set
		End Property


		Public Sub New()
			MyBase.New()
			' Runs InitObject on every new instance, so each setting starts as an empty string
			' rather than Nothing.
			Me.InitObject()
		End Sub

		Protected Overrides Sub InitObject()
			Me.FieldMappings = Mapping.CommRequestMapping.GetMappings()
			' Loads FieldValues from the mappings set on the line above; reversing the two lines
			' would load from whatever FieldMappings held before.
			Me.FieldValues.Load(Me.FieldMappings)

			mProcessName = ""
			mSystemName = ""
			mServerName = ""
			mCommUserID = ""
			mCommPassword = ""
			mReceiverFromDirectory = ""
			mSendToDirectory = ""
			mOutBoundFolder = ""
			mOutBoundErrorFolder = ""
			mOutBoundPostFolder = ""
			mInBoundFolder = ""
			mInBoundPostFolder = ""
			mLogFileName = ""
			mSendEmail = ""
			mSendFileMask = ""
			mReceiveFileMask = ""
			mDestinationURL = ""
			mFromEmailAddress = ""

		End Sub

		Public Overrides Sub Verify()

		End Sub

	End Class

	Public Class CommRequests
		Inherits DRALENIA.BPDS.BusinessObjectCollection

		Default Public Overloads ReadOnly Property Item(ByVal index As Integer) As Security.CommRequest
			Get
				' The cast throws InvalidCastException if the element at that index is not a
				' CommRequest.
				Return CType(MyBase.Item(index), Security.CommRequest)
			End Get
		End Property

	End Class

End Namespace
