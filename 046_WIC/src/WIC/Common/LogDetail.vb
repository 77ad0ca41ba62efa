' A business object holding five descriptive strings for one logged event: application domain,
' machine, message, process and title.
Imports System.Xml.Serialization
Imports DRALENIA.BPDS

Namespace WIC.Common

  Public Class LogDetail
    Inherits BusinessObject

#Region " Properties "

    ''' <summary>
    ''' Every backing field starts as "", so a new instance reports empty strings instead of
    ''' Nothing. A setter can still store Nothing, and the getter then returns it.
    ''' </summary>
    Private mAppDomainName As String = ""
    Public Property AppDomainName() As String
      Get
        Return mAppDomainName
      End Get
      Set(ByVal Value As String)
        mAppDomainName = Value
      End Set
    End Property

    Private mMachineName As String = ""
    Public Property MachineName() As String
      Get
        Return mMachineName
      End Get
      Set(ByVal Value As String)
        mMachineName = Value
      End Set
    End Property

    Private mMessage As String = ""
    Public Property Message() As String
      Get
        Return mMessage
      End Get
      Set(ByVal Value As String)
        mMessage = Value
      End Set
    End Property

    Private mProcessName As String = ""
    Public Property ProcessName() As String
      Get
        Return mProcessName
      End Get
      Set(ByVal Value As String)
        mProcessName = Value
      End Set
    End Property

    Private mTitle As String = ""
    Public Property Title() As String
      Get
        Return mTitle
      End Get
      Set(ByVal Value As String)
        mTitle = Value
      End Set
    End Property

#End Region

#Region " Constructor "

    ''' <summary>
    ''' Does nothing; the defaults come from the field initializers above.
    ''' </summary>
    Public Sub New()
    End Sub

#End Region

#Region " Implementation "

    ''' <summary>
    ''' Performs no checks, so any combination of property values, including empty or Nothing,
    ''' counts as valid.
    ''' </summary>
    Public Overloads Overrides Sub Verify()
      'Assume properties are set and is a valid LogDetail
    End Sub

#End Region

  End Class

End Namespace
