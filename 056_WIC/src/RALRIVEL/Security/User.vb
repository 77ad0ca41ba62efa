' Represents an application user as both an identity and a mapped business object, holding login
' id, password, active state and name parts. The name setters trim their input and rebuild the
' full name at once, so FullName stays current only through them. The Friend constructor and
' SetAuthenticationType mark the user authenticated, while the public constructor leaves it
' unauthenticated. Verify checks the id and password formats and throws on the first failure after
' recording that broken rule.
Option Strict On
Option Explicit On 

Imports System
Imports System.Runtime.InteropServices
Imports System.Security.Principal
Imports System.Text.RegularExpressions
Imports DRALENIA.BPDS

Namespace WIC.Security
    <Serializable()> _
    Public Class User
        Inherits BusinessObject
        Implements IUser

#Region "	Fields	"

        Private Shared ReadOnly DefaultUserIdRegEx As Regex

        Private Shared ReadOnly DefaultPasswordRegEx As Regex

        Private mAuthenticationType As String
        ''' <summary>
        ''' Set to True only by the Friend constructor and SetAuthenticationType; InitObject sets it
        ''' back to False.
        ''' </summary>
        Private mAuthenticated As Boolean
        Private mUserId As String
        Private mUserName As String
        Private mPassword As String
        Private mInActiveDate As DateTime
        Private mIsInActive As Boolean
        Private mFullName As String
        Private mLastName As String
        Private mFirstName As String
        Private mMiddleInitial As String

#End Region

#Region "	Read-Only Properties	"

        Public ReadOnly Property AuthenticationType() As String Implements IIdentity.AuthenticationType
            Get
                Return Me.mAuthenticationType
            End Get
        End Property

        Public ReadOnly Property IsAuthenticated() As Boolean Implements IIdentity.IsAuthenticated
            Get
                Return Me.mAuthenticated
            End Get
        End Property

        ''' <summary>
        ''' Name returns the user id, not mUserName. A user made by UserFactory.Create("jsmith")
        ''' therefore has Name "" until UserId is set.
        ''' </summary>
        Public ReadOnly Property Name() As String Implements IIdentity.Name
            Get
                Return Me.mUserId
            End Get
        End Property

#End Region

#Region "	Properties	"

        Public Property UserId() As String Implements IUser.UserId
            Get
                Return Me.mUserId
            End Get
            Set(ByVal value As String)
                Me.mUserId = value
            End Set
        End Property

        Public Property Password() As String Implements IUser.Password
            Get
                Return Me.mPassword
            End Get
            Set(ByVal value As String)
                Me.mPassword = value
            End Set
        End Property

        Public Property InActiveDate() As DateTime
            Get
                Return Me.mInActiveDate
            End Get
            Set(ByVal value As DateTime)
                Me.mInActiveDate = value
            End Set
        End Property

        Public Property IsInActive() As Boolean
            Get
                Return Me.mIsInActive
            End Get
            Set(ByVal value As Boolean)
                Me.mIsInActive = value
            End Set
        End Property

        ''' <summary>
        ''' Inverse view of the same field as IsInActive, so setting either one changes both.
        ''' </summary>
        Public Property IsActive() As Boolean
            Get
                Return Not Me.mIsInActive
            End Get
            Set(ByVal value As Boolean)
                Me.mIsInActive = Not value
            End Set
        End Property

        ''' <summary>
        ''' True when the user is active, or inactive from an inactive date later than the local time
        ''' now (an active user has no inactive date, as the management console saves it).
        ''' </summary>
        Public ReadOnly Property HasAllowedToLogin() As Boolean
            Get
                ' For an inactive user still holding the default Date.MinValue date, the
                ' comparison is False and login is refused.
                Return Not mIsInActive OrElse mInActiveDate > DateTime.Now
            End Get
        End Property

        Public ReadOnly Property FullName() As String Implements IUser.FullName
            Get
                ' Starts empty and changes only when a name setter calls SetFullName.
                Return Me.mFullName
            End Get
        End Property

        Public Property FirstName() As String
            Get
                Return Me.mFirstName
            End Get

            Set(ByVal value As String)
                ' value must not be Nothing, because Trim is called on it before the full name is
                ' rebuilt.
                Me.mFirstName = value.Trim
                Me.SetFullName()
            End Set
        End Property

        Public Property LastName() As String
            Get
                Return Me.mLastName
            End Get

            Set(ByVal value As String)
                Me.mLastName = value.Trim
                Me.SetFullName()
            End Set
        End Property

        Public Property MiddleInitial() As String
            Get
                Return Me.mMiddleInitial
            End Get

            Set(ByVal value As String)
                Me.mMiddleInitial = value.Trim
                Me.SetFullName()
            End Set
        End Property
#End Region

#Region "	Public Methods	"

        Public Sub New()
            Me.mAuthenticated = False
            InitObject()
        End Sub

        Friend Sub New(ByVal userName As String, _
                       ByVal authenticationType As String)
            Me.mAuthenticated = False

            ' InitObject must run before the arguments are stored, because it resets mUserName and
            ' mAuthenticationType to "" and would wipe them.
            InitObject()

            Me.mUserName = userName
            Me.mAuthenticationType = authenticationType
            Me.mAuthenticated = True
        End Sub

        ''' <summary>
        ''' Sets the type and the authenticated flag together. Only InitObject clears the flag
        ''' again.
        ''' </summary>
        Friend Sub SetAuthenticationType(ByVal authenticationType As String)
            Me.mAuthenticationType = authenticationType
            Me.mAuthenticated = True
        End Sub

#End Region

#Region "	Overrides	"

        Protected Overrides Sub InitObject()
            mAuthenticationType = ""
            mUserName = ""
            mPassword = ""
            mUserId = ""
            mAuthenticated = False

            ' Date.MinValue together with mIsInActive False stands for an active user with no
            ' inactive date.
            mInActiveDate = Date.MinValue
            mIsInActive = False

            mFirstName = String.Empty
            mLastName = String.Empty
            mMiddleInitial = String.Empty
            mFullName = String.Empty

            FieldMappings = Mapping.UserMapping.GetMappings()
            FieldValues.Load(FieldMappings)
        End Sub

        Public Overrides Sub Verify()
            Dim brokenRule As Rule

            ' The pattern is anchored. Only a value of six to fifteen non-space characters
            ' passes, e.g. "abcdef", while a 20-character id or "abc de" fails.
            If Not Regex.IsMatch(UserId, "^\S{6,15}$") Then
                ' The rule carries the rejected id as its value. The password rule below passes ""
                ' instead.
                brokenRule = New Rule(Rule.LevelTypeEnum.ltError, "Invalid User Id", "", UserId)
                Me.BrokenRules.Add(brokenRule)
                Throw New BusinessObjectException(Me.BrokenRules)

            End If

            ' This pattern is not anchored, so any password containing six non-space characters in
            ' a row passes. For example, "ab cdefgh" matches on "cdefgh" and a 30-character
            ' password also passes, while "ab cd" fails.
            If Not Regex.IsMatch(Password, "\S{6,15}") Then
                brokenRule = New Rule(Rule.LevelTypeEnum.ltError, "Invalid Password Format", "", "")
                Me.BrokenRules.Add(brokenRule)
                Throw New BusinessObjectException(Me.BrokenRules)
            End If
        End Sub

        Private Sub SetFullName()
            ' For example, "Ann", "" and "Lee" give "Ann Lee", and middle "B" gives "Ann B Lee".
            ' An empty first name leaves a leading space, as in " Lee".
            If Me.mMiddleInitial.Trim.Length = 0 Then
                Me.mFullName = Me.mFirstName & " " & Me.mLastName
            Else
                Me.mFullName = Me.mFirstName & " " & Me.mMiddleInitial & " " & Me.mLastName
            End If
        End Sub

#End Region
    End Class
End Namespace
