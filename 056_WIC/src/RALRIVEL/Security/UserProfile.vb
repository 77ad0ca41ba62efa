' Holds one user's profile as a business object: login id and password, names, audit stamps,
' password-policy flags, lock-out state, a default view and a list of location and role items. The
' constructor runs the overridden InitObject, which assigns FieldMappings from GetMappings, loads
' them into FieldValues and then resets most backing fields to an empty string, DateTime.MinValue,
' False or 0, with PwdExpires the only flag that starts True. Nearly every property is a plain get
' and set pair over one field. StaffMember and FullName are read-only and are rebuilt from the
' name fields on each read, so they always reflect the current names.
Imports System
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess
Imports WIC.Security.Mapping.UserProfileMapping
Imports System.Text

Namespace WIC.Security
    Public Class UserProfile
        Inherits BusinessObject

#Region " Class Members "
        ''' <summary>
        ''' After construction each of these strings holds "" rather than Nothing, because
        ''' InitObject clears them, and FullName relies on this when it trims the middle initial.
        ''' </summary>
        Private mUserId, mPassword, mLastName, mFirstName, mMiddleInitial, mParticipantListDefaultView As String
        ''' <summary>
        ''' Starts at DateTime.MinValue after InitObject, so a new profile reports that value until
        ''' a date is assigned.
        ''' </summary>
        Private mInactiveDate As DateTime
        ''' <summary>
        ''' Created along with the object, so the list is never Nothing unless the setter is given
        ''' Nothing.
        ''' </summary>
        Private mUserLocationRoleListItems As New UserLocationRoleListItems()
        ''' <summary>
        ''' Audit values are only stored here. Nothing in this class fills them in, so whoever saves
        ''' the profile has to set them.
        ''' </summary>
        Private mCreateUserId, mModifyUserId As String
        ''' <summary>
        ''' Both dates start at DateTime.MinValue, like every other DateTime field in the class.
        ''' </summary>
        Private mCreateDate, mModifyDate As DateTime
        Private mIsActive As Boolean
        Private mStaffMember As String

#Region "added for passwords"
        ''' <summary>
        ''' The password-policy fields are independent stored values. The class never derives one
        ''' from another or from PasswordSetDate.
        ''' </summary>
        Private mPasswordSetDate As DateTime
        Private mPwdChangeNextLogin As Boolean
        Private mPwdExpires As Boolean
        Private mPwdDefaultVariable As String

        ''' <summary>
        ''' The lock-out fields are set separately. For example, IsLockedOut can be True while
        ''' LockedOutDtTm is still DateTime.MinValue, since no code here links them.
        ''' </summary>
        Private mIsLockedOut As Boolean
        Private mSetLockedOutDtTm As Boolean
        Private mLockedOutDtTm As DateTime
        Private mLockedOutMinutesLeft As Integer
        ''' <summary>
        ''' Held beside mPassword so a caller can carry both the old and the new value on one
        ''' object. It starts as "".
        ''' </summary>
        Private mOldPassword As String
#End Region
#End Region

#Region " Properties "
        ''' <summary>
        ''' True means active, which is the opposite sense of User.IsInActive.
        ''' </summary>
        Public Property IsActive() As Boolean
            Get
                Return mIsActive
            End Get
            Set(ByVal Value As Boolean)
                mIsActive = Value
            End Set
        End Property

        Public Property UserId() As String
            Get
                Return mUserId
            End Get
            Set(ByVal Value As String)
                mUserId = Value
            End Set
        End Property


        ''' <summary>
        ''' Stores and returns the value unchanged. Verify is empty, so no password rule runs on
        ''' this object.
        ''' </summary>
        Public Property Password() As String
            Get
                Return mPassword
            End Get
            Set(ByVal Value As String)
                mPassword = Value
            End Set
        End Property


        ''' <summary>
        ''' Set and read only by callers. Nothing in this class compares it with Password.
        ''' </summary>
        Public Property OldPassword() As String
            Get
                Return mOldPassword
            End Get
            Set(ByVal Value As String)
                mOldPassword = Value
            End Set
        End Property
        Public Property LastName() As String
            Get
                Return mLastName
            End Get
            Set(ByVal Value As String)
                mLastName = Value
            End Set
        End Property


        Public Property FirstName() As String
            Get
                Return mFirstName
            End Get
            Set(ByVal Value As String)
                mFirstName = Value
            End Set
        End Property

        Public Property MiddleInitial() As String
            Get
                Return mMiddleInitial
            End Get
            Set(ByVal Value As String)
                mMiddleInitial = Value
            End Set
        End Property


        Public Property InactiveDate() As DateTime
            Get
                Return mInactiveDate
            End Get
            Set(ByVal Value As DateTime)
                mInactiveDate = Value
            End Set
        End Property

        ''' <summary>
        ''' The setter swaps the whole list reference. Items changed through the getter change this
        ''' profile's own list, because the reference itself is returned.
        ''' </summary>
        Public Property UserLocationRoleListItems() As UserLocationRoleListItems
            Get
                Return mUserLocationRoleListItems
            End Get
            Set(ByVal Value As UserLocationRoleListItems)
                mUserLocationRoleListItems = Value
            End Set
        End Property
        Public Property CreateUserId() As String
            Get
                Return mCreateUserId
            End Get
            Set(ByVal Value As String)
                mCreateUserId = Value
            End Set
        End Property

        Public Property CreateDate() As Date
            Get
                Return mCreateDate
            End Get
            Set(ByVal Value As Date)
                mCreateDate = Value
            End Set
        End Property

        Public Property ModifyUserId() As String
            Get
                Return mModifyUserId
            End Get
            Set(ByVal Value As String)
                mModifyUserId = Value
            End Set
        End Property

        Public Property ModifyDate() As Date
            Get
                Return mModifyDate
            End Get
            Set(ByVal Value As Date)
                mModifyDate = Value
            End Set
        End Property
        ''' <summary>
        ''' Starts at DateTime.MinValue. It is a stored value and is not updated when Password
        ''' changes.
        ''' </summary>
        Public Property PasswordSetDate() As DateTime
            Get
                Return mPasswordSetDate
            End Get
            Set(ByVal Value As DateTime)
                mPasswordSetDate = Value
            End Set
        End Property
        ''' <summary>
        ''' Starts False after InitObject and is never changed by this class itself.
        ''' </summary>
        Public Property PwdChangeNextLogin() As Boolean
            Get
                Return mPwdChangeNextLogin
            End Get
            Set(ByVal Value As Boolean)
                mPwdChangeNextLogin = Value
            End Set
        End Property

        ''' <summary>
        ''' InitObject sets this to True, so passwords expire unless it is turned off.
        ''' </summary>
        Public Property PwdExpires() As Boolean
            Get
                Return mPwdExpires
            End Get
            Set(ByVal Value As Boolean)
                mPwdExpires = Value
            End Set
        End Property

        ''' <summary>
        ''' Starts as "" and is stored as given.
        ''' </summary>
        Public Property PwdDefaultVariable() As String
            Get
                Return mPwdDefaultVariable
            End Get
            Set(ByVal Value As String)
                mPwdDefaultVariable = Value
            End Set
        End Property


#Region "added for passwords"
        Public Property IsLockedOut() As Boolean
            Get
                Return mIsLockedOut
            End Get
            Set(ByVal Value As Boolean)
                mIsLockedOut = Value
            End Set
        End Property
        ''' <summary>
        ''' A Boolean flag, not a date. LockedOutDtTm holds the time.
        ''' </summary>
        Public Property SetLockedOutDtTm() As Boolean
            Get
                Return mSetLockedOutDtTm
            End Get
            Set(ByVal Value As Boolean)
                mSetLockedOutDtTm = Value
            End Set
        End Property

        Public Property LockedOutDtTm() As DateTime
            Get
                Return mLockedOutDtTm
            End Get
            Set(ByVal Value As DateTime)
                mLockedOutDtTm = Value
            End Set
        End Property

        ''' <summary>
        ''' A stored count, not one computed from LockedOutDtTm. It starts at 0 and changes only
        ''' when a caller sets it.
        ''' </summary>
        Public Property LockedOutMinutesLeft() As Integer
            Get
                Return mLockedOutMinutesLeft
            End Get
            Set(ByVal Value As Integer)
                mLockedOutMinutesLeft = Value
            End Set
        End Property


#End Region

        ''' <summary>
        ''' Stored in the participant list default view field.
        ''' </summary>
        Public Property DefaultView() As String
            Get
                Return mParticipantListDefaultView
            End Get
            Set(ByVal Value As String)
                mParticipantListDefaultView = Value
            End Set
        End Property
        ''' <summary>
        ''' First and last name joined by one space, e.g. "Ann Lee". The middle initial is left out.
        ''' </summary>
        Public ReadOnly Property StaffMember() As String
            Get
                ' Reads the public name properties on every call, so a later name change shows at
                ' once. On a new profile both names are "", and the result is a single space " ".
                Dim str As New StringBuilder
                str.Append(FirstName)
                str.Append(" ")
                str.Append(LastName)
                Return str.ToString
            End Get
        End Property

        ''' <summary>
        ''' Puts a period after the initial, e.g. "Ann B. Lee", unlike User.FullName. The middle
        ''' initial must not be Nothing here, because it is trimmed.
        ''' </summary>
        Public ReadOnly Property FullName() As String
            Get

                Dim nameBuilder As New StringBuilder
                nameBuilder.Append(mFirstName)
                ' Only a blank initial takes this branch. An initial of "  " trims to length 0 and
                ' gives "Ann Lee", while "B" gives "Ann B. Lee". In the blank case the untrimmed
                ' initial is not appended at all.
                If (mMiddleInitial.Trim.Length = 0) Then
                    nameBuilder.Append(" ")
                Else
                    nameBuilder.Append(" ")
                    nameBuilder.Append(mMiddleInitial)
                    nameBuilder.Append(". ")
                End If
                ' With an empty first name the result begins with a space, e.g. " Lee", because
                ' the separator is always added.
                nameBuilder.Append(mLastName)

                Return nameBuilder.ToString()
            End Get
        End Property

#End Region

#Region " Constructors "

        ''' <summary>
        ''' Every new profile runs through InitObject, so all the reset values below hold before any
        ''' property is read.
        ''' </summary>
        Public Sub New()
            InitObject()
        End Sub
#End Region

#Region " Overrides "

        Protected Overrides Sub InitObject()

            ' The mappings load first and every field is reset afterwards. The role list keeps the
            ' instance made by its field initialiser.
            FieldMappings = GetMappings()
            ' Uses the same mapping set that was just stored in FieldMappings, which is why the
            ' assignment must come first.
            FieldValues.Load(FieldMappings)

            ' Clearing the strings to "" instead of leaving them Nothing lets StaffMember and
            ' FullName build a name on a new object without failing on a missing value.
            mUserId = ""
            mParticipantListDefaultView = ""
            mPassword = ""
            mLastName = ""
            mFirstName = ""
            mMiddleInitial = ""
            ' DateTime.MinValue stands for an unset date in every date field reset here.
            mInactiveDate = DateTime.MinValue
            mCreateUserId = ""
            mCreateDate = DateTime.MinValue
            mModifyUserId = ""
            mModifyDate = DateTime.MinValue
            ' A new profile starts inactive and stays so until IsActive is set to True.
            mIsActive = False
            mPasswordSetDate = DateTime.MinValue
            mPwdChangeNextLogin = False
            mPwdExpires = True
            mPwdDefaultVariable = ""
            ' The three lock-out values start cleared together, so a new profile is neither locked
            ' nor flagged for a lock-out time.
            mIsLockedOut = False
            mSetLockedOutDtTm = False
            mLockedOutDtTm = DateTime.MinValue
            ' Lock-out starts cleared, with no minutes left.
            mLockedOutMinutesLeft = 0
            ' Reset last, matching mPassword, so both password fields begin as "".
            mOldPassword = ""
        End Sub


        ''' <summary>
        ''' Nothing is checked here, so the user id and password rules in User do not run for a
        ''' profile.
        ''' </summary>
        Public Overrides Sub Verify()
        End Sub
#End Region

    End Class

End Namespace
