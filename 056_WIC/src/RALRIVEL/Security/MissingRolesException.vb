Option Strict On
Option Explicit On

Namespace WIC.Security

    ''' ---
    ''' <summary>
    ''' Indicates a failure to find a role for a given user.
    ''' </summary>
    Public Class MissingRolesException
        Inherits SecurityException

        ''' <summary>
        ''' The staff member passed to the constructor, stored as given with no Nothing check.
        ''' </summary>
        Public ReadOnly Property StaffMemeber() As IStaffMember
            Get
                Return mStaffMember
            End Get
        End Property
        Private mStaffMember As IStaffMember

        ''' ---
        ''' <summary>
        ''' Constructs a MissingRolesException for a given staff member.
        ''' </summary>
        Sub New(ByVal staffMember As IStaffMember)
            ' Each constructor first builds the SecurityException base, then stores the staff
            ' member.
            MyBase.New()
            mStaffMember = staffMember
        End Sub

        ''' ---
        ''' <summary>
        ''' Constructs a MissingRolesException for a given staff member with a given message.
        ''' </summary>
        Sub New(ByVal staffMember As IStaffMember, ByVal message As String)
            MyBase.New(message)
            mStaffMember = staffMember
        End Sub

        ''' ---
        ''' <summary>
        ''' Constructs a MissingRolesException for a given staff member with a given message and inner exception.
        ''' </summary>
        Sub New(ByVal staffMember As IStaffMember, ByVal message As String, ByVal innerException As Exception)
            ' The message and inner exception go to the base; only the staff member is kept here.
            MyBase.New(message, innerException)
            mStaffMember = staffMember
        End Sub

    End Class

End Namespace
