' NonWicWomanInfantListItem is a flat row holding a woman's name, address and phone alongside one
' infant's name and birth date. NonWicMananger's GetNonWicWomen searches fill it through
' NonWicWomanInfantListItemMapping. Its setters store values untrimmed, exactly as given. Two
' read-only properties format the stored telephone and ZIP code for display without changing the
' stored values.
Option Explicit On
Option Strict On

Imports System
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess

Public Class NonWicWomanInfantListItem
    Inherits BusinessObject

#Region " Private Class Data "
    ''' <summary>
    ''' InitObject sets every one of these to empty, zero or Date.MinValue, which the formatting
    ''' properties rely on when they read Length.
    ''' </summary>
    Private mLastName As String
    Private mInfantDOB As Date
    Private mTelephone As String
    Private mZipCode As String
    Private mNonWicWomanId As Integer
    Private mMiddleInitial As String
    Private mInfantMiddleInitial As String
    Private mCity As String
    Private mFirstName As String
    Private mAddress As String
    Private mState As String
    Private mInfantFirstName As String
    Private mInfantLastName As String
#End Region

#Region " Public Properties "


    Public Property LastName() As String
        Get
            Return mLastName
        End Get

        Set(ByVal Value As String)
            mLastName = Value
        End Set
    End Property


    ''' <summary>
    ''' InfantDOB is the value the date overload of GetNonWicWomen filters on, and it starts as
    ''' Date.MinValue.
    ''' </summary>
    Public Property InfantDOB() As Date
        Get
            Return mInfantDOB
        End Get

        Set(ByVal Value As Date)
            mInfantDOB = Value
        End Set
    End Property
    Public Property Telephone() As String
        Get
            Return mTelephone
        End Get
        Set(ByVal Value As String)
            mTelephone = Value
        End Set
    End Property
    Public Property ZipCode() As String
        Get
            Return mZipCode
        End Get
        Set(ByVal Value As String)
            mZipCode = Value
        End Set
    End Property
    Public Property NonWicWomanId() As Integer
        Get
            Return mNonWicWomanId
        End Get
        Set(ByVal value As Integer)
            mNonWicWomanId = value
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
    Public Property InfantMiddleInitial() As String
        Get
            Return mInfantMiddleInitial
        End Get
        Set(ByVal Value As String)
            mInfantMiddleInitial = Value
        End Set
    End Property
    Public Property City() As String
        Get
            Return mCity
        End Get
        Set(ByVal Value As String)
            mCity = Value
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
    Public Property Address() As String
        Get
            Return mAddress
        End Get
        Set(ByVal Value As String)
            mAddress = Value
        End Set
    End Property
    Public Property State() As String
        Get
            Return mState
        End Get
        Set(ByVal Value As String)
            mState = Value
        End Set
    End Property
    Public Property InfantFirstName() As String
        Get
            Return mInfantFirstName
        End Get
        Set(ByVal Value As String)
            mInfantFirstName = Value
        End Set
    End Property
    Public Property InfantLastName() As String
        Get
            Return mInfantLastName
        End Get
        Set(ByVal Value As String)
            mInfantLastName = Value
        End Set
    End Property
#End Region


    ''' <summary>
    ''' A value of six or more characters gets a hyphen at index 3 and then another at index 7 of
    ''' the already lengthened string. For example, "5551234567" becomes "555-1234567" and then
    ''' "555-123-4567". Shorter values are returned unchanged, and an empty value returns
    ''' String.Empty.
    ''' </summary>
    Public ReadOnly Property TelephoneFormatted() As String
        Get
            If mTelephone.Length = 0 Then
                Return String.Empty
            Else
                If mTelephone.Length >= 6 Then
                    Dim mTempTelephone As String
                    mTempTelephone = mTelephone
                    mTempTelephone = mTempTelephone.Insert(3, "-")
                    mTempTelephone = mTempTelephone.Insert(7, "-")
                    Return mTempTelephone
                Else
                    Return mTelephone
                End If
            End If
        End Get
    End Property

    ''' <summary>
    ''' A value of five or more characters gets a hyphen after its fifth character, so "123456789"
    ''' becomes "12345-6789"; shorter values come back unchanged.
    ''' </summary>
    Public ReadOnly Property ZipCodeFormatted() As String
        Get
            If mZipCode.Length = 0 Then
                Return String.Empty
            Else
                If mZipCode.Length >= 5 Then
                    Return mZipCode.Insert(5, "-")
                Else
                    Return mZipCode
                End If
            End If

        End Get
    End Property

    Public Sub New()
        InitObject()
    End Sub


#Region " BusinessObject methods "

    ''' <summary>
    ''' The mappings are assigned before FieldValues.Load, which takes them as its argument, and
    ''' then every field is reset.
    ''' </summary>
    Protected Overrides Sub InitObject()
        ' Set the field value and field mappings
        FieldMappings = WIC.NonWicApp.Mapping.NonWicWomanInfantListItemMapping.GetMappings

        FieldValues.Load(FieldMappings)

        mLastName = String.Empty
        mInfantDOB = Date.MinValue
        mTelephone = String.Empty
        mZipCode = String.Empty
        mNonWicWomanId = 0
        mMiddleInitial = String.Empty
        mInfantMiddleInitial = String.Empty
        mCity = String.Empty
        mFirstName = String.Empty
        mAddress = String.Empty
        mState = String.Empty
        mInfantFirstName = String.Empty
        mInfantLastName = String.Empty
    End Sub

    ''' <summary>
    ''' Adds no rules, so list items never fail validation.
    ''' </summary>
    Public Overrides Sub Verify()
    End Sub

#End Region

End Class
