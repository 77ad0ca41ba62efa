Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.Base
Imports WIC.CaseloadMgmt.Data
Imports WIC.CaseloadMgmt.Mapping

''' <summary>
''' One flat row of a dual participation file. It holds a single client's identity, address,
''' certification dates, status, and benefit use and payment dates. Unlike the enrollment report
''' items, it describes one client, not a numbered pair.
''' </summary>
Public Class DualParticipationFileListItem

    Inherits BusinessObject


#Region " Member Variables "
    Dim mStateWicId As String
    Dim mLastName As String
    Dim mFirstName As String
    Dim mMiddleInitial As String
    Dim mDateOfBirth As DateTime
    Dim mAddress As String
    Dim mCity As String
    Dim mState As String
    Dim mEffectiveDate As DateTime
    Dim mEndDate As DateTime
    Dim mTerminationDate As DateTime
    Dim mWICStatus As String
    Dim mFirstUseDate As DateTime
    Dim mLastUseDate As DateTime
    Dim mIssuedDate As DateTime
    ''' <summary>
    ''' Unlike every other date in this class, this one is held as a String. It is therefore
    ''' never parsed or checked when assigned.
    ''' </summary>
    Dim mParticipationdate As String
    Dim mPaidDate As DateTime
    Dim mPaidAmt As Decimal
    Dim mNextPUDueDate As DateTime

#End Region

#Region " Public Properties "

    Public Property StateWicId() As String
        Get
            ' Return the value of the StateWicId
            Return mStateWicId
        End Get

        Set(ByVal Value As String)
            ' Set the value of StateWicId
            mStateWicId = Value
        End Set
    End Property
    Public Property LastName() As String
        Get
            ' Return the value of the Client Last Name
            Return mLastName
        End Get

        Set(ByVal Value As String)
            ' Set the Client LastName
            mLastName = Value
        End Set
    End Property

    Public Property FirstName() As String
        Get
            ' Return the value of the Client FirstName
            Return mFirstName
        End Get

        Set(ByVal Value As String)
            ' Set the Client First Name
            mFirstName = Value
        End Set
    End Property

    Public Property MiddleInitial() As String
        Get
            ' Return the value of the Client MiddleInitial
            Return mMiddleInitial
        End Get

        Set(ByVal Value As String)
            ' Set the Client MiddleInitial
            mMiddleInitial = Value
        End Set
    End Property

    Public Property DateOfBirth() As DateTime
        Get
            ' Return the value of the Client DateOfBirth
            Return mDateOfBirth
        End Get

        Set(ByVal Value As DateTime)
            ' Set the Client DateOfBirth
            mDateOfBirth = Value
        End Set
    End Property

    Public Property Address() As String
        Get
            ' Return the value of the Client Address
            Return mAddress
        End Get

        Set(ByVal Value As String)
            ' Set the Client Address
            mAddress = Value
        End Set
    End Property

    Public Property City() As String
        Get
            ' Return the value of the Client City
            Return mCity
        End Get

        Set(ByVal Value As String)
            ' Set the Client City
            mCity = Value
        End Set
    End Property
    Public Property State() As String
        Get
            ' Return the value of the Client State
            Return mState
        End Get

        Set(ByVal Value As String)
            ' Set the Client State
            mState = Value
        End Set
    End Property

    Public Property EffectiveDate() As DateTime
        Get
            ' Return the value of the Effective Date
            Return mEffectiveDate
        End Get

        Set(ByVal Value As DateTime)
            ' Set the effective date
            mEffectiveDate = Value
        End Set
    End Property

    Public Property EndDate() As DateTime
        Get
            ' Return the value of the end date
            Return mEndDate
        End Get

        Set(ByVal Value As DateTime)
            ' Set the end date
            mEndDate = Value
        End Set
    End Property

    Public Property TerminationDate() As DateTime
        Get
            ' Return the value of the termination
            Return mTerminationDate
        End Get

        Set(ByVal Value As DateTime)
            ' Set the termination date
            mTerminationDate = Value
        End Set
    End Property

    Public Property WICStatus() As String
        Get
            ' Return the WIC AGency status
            Return mWICStatus
        End Get

        Set(ByVal Value As String)
            ' Set the wic agency status
            mWICStatus = Value
        End Set
    End Property

    Public Property FirstUseDate() As DateTime
        Get
            ' Return the value of the Client first used date
            Return mFirstUseDate
        End Get

        Set(ByVal Value As DateTime)
            ' Set the first used date
            mFirstUseDate = Value
        End Set
    End Property

    Public Property LastUseDate() As DateTime
        Get
            ' Return the value of the Client lastused date
            Return mLastUseDate
        End Get

        Set(ByVal Value As DateTime)
            ' Set the last used date
            mLastUseDate = Value
        End Set
    End Property

    Public Property IssuedDate() As DateTime
        Get
            ' Return the value of the Client issued  date
            Return mIssuedDate
        End Get

        Set(ByVal Value As DateTime)
            ' Set the issued date
            mIssuedDate = Value
        End Set
    End Property
    ''' <summary>
    ''' Returns the text exactly as stored. Callers that need a date must parse it themselves,
    ''' and must also handle the default text that InitObject sets.
    ''' </summary>
    Public Property Participationdate() As String
        Get
            ' Return the value of the Client participation date
            Return mParticipationdate
        End Get

        Set(ByVal Value As String)
            ' Set the participation date
            mParticipationdate = Value
        End Set
    End Property
    Public Property PaidDate() As DateTime
        Get
            ' Return the value of the Client paid  date
            Return mPaidDate
        End Get

        Set(ByVal Value As DateTime)
            ' Set the  paid date
            mPaidDate = Value
        End Set
    End Property

    Public Property NextPUDueDate() As DateTime
        Get
            ' Return the value of the Client next pick-up due date
            Return mNextPUDueDate
        End Get

        Set(ByVal Value As DateTime)
            ' Set the next pick-up due date
            mNextPUDueDate = Value
        End Set
    End Property


#End Region


#Region " Construction / Destruction "

#Region " Construction / Destruction "

    Public Sub New()
        InitObject()
    End Sub


#End Region

#End Region

#Region " Methods "

    ''' <summary>
    ''' FieldMappings must be assigned before FieldValues.Load, because Load reads the mappings
    ''' just set. Every field below must be reset here when a field is added to the class, or it
    ''' keeps its type default.
    ''' </summary>
    Protected Overloads Overrides Sub InitObject()
        'Set the mapping
        MyBase.FieldMappings = DualParticipationFileListItemMapping.GetMappings()
        MyBase.FieldValues.Load(MyBase.FieldMappings)

        'Need to update these as needed when there are changes to the class
        mStateWicId = ""
        mLastName = ""
        mFirstName = ""
        mMiddleInitial = ""
        ' Nothing assigned to a DateTime gives DateTime.MinValue. Code that tests for an unset
        ' date in this class must therefore compare with MinValue.
        mDateOfBirth = Nothing
        mAddress = ""
        mCity = ""
        mState = ""
        mEffectiveDate = Nothing
        mEndDate = Nothing
        mTerminationDate = Nothing
        mWICStatus = ""
        mFirstUseDate = Nothing
        mLastUseDate = Nothing
        mIssuedDate = Nothing
        ' CStr formats DateTime.MinValue with the current culture, so this default text
        ' differs between machines with different regional settings. Compare it against
        ' CStr(DateTime.MinValue) produced under the same culture, not against a fixed
        ' literal.
        mParticipationdate = CStr(DateTime.MinValue)
        mPaidDate = Nothing
        mNextPUDueDate = Nothing

    End Sub

    ''' <summary>
    ''' No checks run, so any property values are accepted.
    ''' </summary>
    Public Overrides Sub Verify()

    End Sub

#End Region

End Class
'end DualParticipationFileListItem

Public Class DualParticipationFileListItems
    Inherits BusinessObjectCollection

#Region " Construction / Destruction "

    Public Sub New()

    End Sub

#End Region

#Region " Public Properties "

    ''' <summary>
    ''' This is Shadows, not Overrides, so a BusinessObjectCollection reference returns the
    ''' untyped item. DirectCast throws InvalidCastException if the stored object is not a
    ''' DualParticipationFileListItem.
    ''' </summary>
    Public Shadows ReadOnly Property Item(ByVal index As Integer) As DualParticipationFileListItem
        Get
            Return DirectCast(MyBase.Item(index), DualParticipationFileListItem)
        End Get
    End Property

#End Region

#Region " Methods "

#End Region

End Class
