' Holds one caption row (id, agency, WIC status, description, position, in-use flag, required
' code, reset time and audit fields) and derives display and sort text from it. InitObject loads
' field values only if mappings were already assigned, then resets every member to an empty, zero
' or Nothing default. DisplayDescription feeds DescriptionAndCaptionID, and Ordinalposition drives
' both OrdinalPositionText and Sort1, which treat only positions 1 to 6 as in use. IsRequired
' turns the stored Required code into a yes or no answer that can depend on whether a
' certification attempt is under way.
Imports System
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.Base
Public Class UseCaption
    Inherits BusinessObject

#Region " Class Member Declarations "
    Private mCaptionId As Integer
    Private mAgencyId As String
    Private mWicStatus As String
    Private mDescription As String
    ''' <summary>
    ''' Only values 1 to 6 count as a real position; OrdinalPositionText and Sort1 treat anything
    ''' else, including the default 0, as not in use.
    ''' </summary>
    Private mOrdinalposition As Integer
    Private mInuse As Boolean
    Private mCreateUserId As String
    Private mCreateDate As Date
    Private mModifyUserId As String
    Private mModifyDate As Date
    ''' <summary>
    ''' Code read by IsRequired, where only "AWS" and "CGS" mean required; any other value means not
    ''' required.
    ''' </summary>
    Private mRequired As String
    ''' <summary>
    ''' Nothing here is DateTime.MinValue, which DateResetFormatted takes to mean no reset time and
    ''' turns into an empty string.
    ''' </summary>
    Private mDateReset As DateTime
#End Region

#Region "New Methods"
    Public Property CaptionId() As Integer
        Get
            Return mCaptionId
        End Get
        Set(ByVal Value As Integer)
            mCaptionId = Value
        End Set
    End Property

    Public Property AgencyId() As String
        Get
            Return mAgencyId
        End Get
        Set(ByVal Value As String)
            mAgencyId = Value
        End Set
    End Property

    Public Property WicStatus() As String
        Get
            Return mWicStatus
        End Get
        Set(ByVal Value As String)
            mWicStatus = Value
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

    Public Property Ordinalposition() As Integer
        Get
            Return mOrdinalposition
        End Get
        Set(ByVal Value As Integer)
            mOrdinalposition = Value
        End Set
    End Property

    Public Property IsInUse() As Boolean
        Get
            Return mInuse
        End Get
        Set(ByVal Value As Boolean)
            mInuse = Value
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

    Public Property Required() As String
        Get
            Return mRequired
        End Get
        Set(ByVal value As String)
            mRequired = value
        End Set
    End Property

    Public Property DateReset() As DateTime
        Get
            Return mDateReset
        End Get
        Set(ByVal value As DateTime)
            mDateReset = value
        End Set
    End Property

    Public Sub New()
    End Sub

    Protected Overrides Sub InitObject()
        ' This class never assigns FieldMappings itself, so the load is skipped unless mappings
        ' were set beforehand.
        If Not Me.FieldMappings Is Nothing Then FieldValues.Load(Me.FieldMappings)
        mCaptionId = 0
        mWicStatus = ""
        mDescription = ""
        mOrdinalposition = 0
        mInuse = False
        mAgencyId = ""
        mCreateUserId = ""
        mCreateDate = Nothing
        mModifyUserId = ""
        mModifyDate = Nothing
        mRequired = ""
        mDateReset = Nothing
    End Sub

    Public Overrides Sub Verify()

    End Sub

    Public ReadOnly Property DisplayDescription() As String
        Get
            ' Prefixing String.Empty makes a Nothing description count as empty text, and doubling
            ' each ampersand lets controls that read & as an access-key marker show it literally,
            ' so "Milk & Eggs" becomes "Milk && Eggs".
            Return Replace(String.Empty + Description, "&", "&&")
        End Get
    End Property

    Public ReadOnly Property DescriptionAndCaptionID() As String
        Get
            ' Builds on the escaped text, so description "Milk & Eggs" with CaptionId 12 gives
            ' "Milk && Eggs (12)".
            Return DisplayDescription & " (" & CaptionId & ")"
        End Get
    End Property

    Public ReadOnly Property OrdinalPositionText() As String
        Get
            Dim ordinal As String
            ' Zero, negative and above-6 positions all fall to the literal "Not in Use".
            If (Me.Ordinalposition >= 1 AndAlso Me.Ordinalposition <= 6) Then
                ' Call utility to return text ("first", "second" ...)
                ordinal = WIC.Common.Utilities.ConvertNumberToOrdinalWords(CInt(Me.Ordinalposition))
            Else
                ordinal = "Not in Use"
            End If
            Return ordinal
        End Get
    End Property

    Public ReadOnly Property DateResetFormatted() As String
        Get
            Dim returnStr As String = ""
            ' Comparing with Nothing compares with DateTime.MinValue, so only a reset time later
            ' than the default is formatted.
            If Me.DateReset > Nothing Then
                ' Formatting uses the current culture, so the date separator and the AM/PM
                ' designator follow that culture.
                returnStr = Me.DateReset.ToString(Me.DateResetFormat)
            End If
            Return returnStr
        End Get
    End Property

    Public ReadOnly Property DateResetFormat() As String
        Get
            Return "MM/dd/yyyy h:mm:ss tt"
        End Get
    End Property

    Public ReadOnly Property Sort1() As String
        Get
            ' Sort Value = WICStatus (R,P,N or no value) + 4-digit ordinal (given that position value is 1 to 6) / description
            Dim sortStr As String
            ' WicStatus
            If Not String.IsNullOrEmpty(Me.WicStatus) Then
                ' Only the first character is kept, so statuses sharing a first letter group
                ' together and are then ordered by position.
                sortStr = Me.WicStatus.Substring(0, 1)
            Else
                ' In sort order any WicStatus is less than "Z"
                sortStr = "Z"
            End If
            ' Position - change to 4 character priority with leading zeros (1 -> "0001" etc)
            If (Me.Ordinalposition >= 1 AndAlso Me.Ordinalposition <= 6) Then
                sortStr = String.Concat(sortStr, Me.Ordinalposition.ToString("0000"))
            Else
                ' All "not in use" items at end of list
                sortStr = String.Concat(sortStr, "9999")
            End If
            ' Description                
            sortStr = String.Concat(sortStr, Me.Description)

            ' Example: status "P", position 2 and description "Milk" give "P0002Milk"; an empty
            ' status with position 0 and description "Eggs" gives "Z9999Eggs".
            Return sortStr
        End Get
    End Property

    Public ReadOnly Property IsRequired(ByVal duringCertAttempt As Boolean) As Boolean
        Get
            ' An empty or unset Required matches no case and reports not required.
            Select Case mRequired
                Case "AWS"
                    Return True
                Case "CGS"
                    ' "CGS" is required only while the caller says a certification attempt is in
                    ' progress; "AWS" is required either way.
                    Return duringCertAttempt
                Case Else
                    Return False
            End Select
        End Get

    End Property
#End Region
End Class
